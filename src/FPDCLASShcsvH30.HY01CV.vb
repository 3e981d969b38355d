' Exports one CSV of HENY01 rows for a given year and prefecture code, either for a single insurer
' or for every insurer whose 保険者マスタ row has SEL=1. HY01CV builds the query, opens the output file,
' writes a quoted header row, and then streams each reader row into one comma-joined line. Its
' Finally block closes the writer and disposes the reader. If no data line was written, it deletes
' the file; otherwise it adds the count to the class-level HENCNT, so callers can total rows
' across several exports.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Web
Imports System.Runtime.InteropServices

Partial Public Class FPDCLASShcsvH30
    ''' <summary>
    ''' g選択 picks the filter mode (0 means a single insurer, 1 means insurers selected in the
    ''' master). pPATH is overwritten on every call. Returns True whenever it completes; any failure
    ''' inside the Try is rethrown instead.
    ''' </summary>
    Public Function HY01CV(g選択 As Integer, pPATH As String, pﾈﾝﾄﾞ As String, pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Declared outside the Try so the Finally block can dispose it even when the query or a
        ' row read fails.
        Dim DR As OdbcDataReader = Nothing
        ' SQL発行用
        Dim SS As String = ""
        ' 出力データ整理用
        Dim s As String = ""
        ' Tracks whether sw still needs closing, so the Finally block closes it only on the
        ' exception path and never twice.
        Dim fileOpened As Boolean = False

        ' Counts data lines only, not the header. A count of 0 makes the Finally block delete the
        ' file.
        Dim 書込件数 As Integer = 0

        ' Every column gets a tb1_ alias, and the row loop reads the fields back by those aliases.
        SS = "SELECT "
        ' 1-0.メイン（ヘッダー）取得カラム
        SS += " tb1.TCD As tb1_TCD"
        SS += ",tb1.NENDO As tb1_NENDO"
        SS += ",tb1.HCD As tb1_HCD"
        SS += ",tb1.H0021 As tb1_H0021"
        SS += ",tb1.H0022 As tb1_H0022"
        SS += ",tb1.H0031 As tb1_H0031"
        SS += ",tb1.H0038 As tb1_H0038"
        SS += ",tb1.H0039 As tb1_H0039"
        SS += ",tb1.H0040 As tb1_H0040"
        SS += ",tb1.H0042 As tb1_H0042"
        SS += ",tb1.H0043 As tb1_H0043"
        SS += ",tb1.H0044 As tb1_H0044"
        SS += ",tb1.H0101_A As tb1_H0101_A"
        SS += ",tb1.H0111 As tb1_H0111"
        SS += ",tb1.H0131 As tb1_H0131"
        SS += ",tb1.H0134 As tb1_H0134"
        SS += ",tb1.H0132 As tb1_H0132"
        SS += ",tb1.H0133 As tb1_H0133"
        SS += ",tb1.H0136 As tb1_H0136"
        SS += ",tb1.H0137 As tb1_H0137"
        SS += ",tb1.H0138 As tb1_H0138"
        SS += ",tb1.H0139 As tb1_H0139"
        SS += ",tb1.H0051 As tb1_H0051"
        SS += ",tb1.H0052 As tb1_H0052"
        SS += ",tb1.H0053 As tb1_H0053"
        SS += ",tb1.H0160 As tb1_H0160"
        SS += ",tb1.H0061 As tb1_H0061"
        SS += ",tb1.H0062 As tb1_H0062"
        SS += ",tb1.H0063 As tb1_H0063"
        SS += ",tb1.H0064 As tb1_H0064"
        SS += ",tb1.H0065 As tb1_H0065"
        SS += ",tb1.H0071 As tb1_H0071"
        SS += ",tb1.H0073 As tb1_H0073"
        SS += ",tb1.H0074 As tb1_H0074"
        SS += ",tb1.H0075 As tb1_H0075"
        SS += ",tb1.H0066 As tb1_H0066"
        SS += ",tb1.H0081 As tb1_H0081"
        SS += ",tb1.H0082 As tb1_H0082"
        SS += ",tb1.H0083 As tb1_H0083"
        SS += ",tb1.H0084 As tb1_H0084"
        SS += ",tb1.H0085 As tb1_H0085"
        SS += ",tb1.H0091 As tb1_H0091"
        SS += ",tb1.H0092 As tb1_H0092"
        SS += ",tb1.H0093 As tb1_H0093"
        SS += ",tb1.H0094 As tb1_H0094"
        SS += ",tb1.H0095 As tb1_H0095"
        SS += ",tb1.H0141 As tb1_H0141"
        SS += ",tb1.H0142 As tb1_H0142"
        SS += ",tb1.H0143 As tb1_H0143"
        SS += ",tb1.H0144 As tb1_H0144"
        SS += ",tb1.H0145 As tb1_H0145"
        SS += ",tb1.H0121 As tb1_H0121"
        SS += ",tb1.H0122 As tb1_H0122"
        SS += ",tb1.H0123 As tb1_H0123"
        SS += ",tb1.H0124 As tb1_H0124"
        SS += ",tb1.H0125 As tb1_H0125"
        SS += ",tb1.H0171 As tb1_H0171"
        SS += ",tb1.H0172 As tb1_H0172"
        SS += ",tb1.H0173 As tb1_H0173"
        SS += ",tb1.H0174 As tb1_H0174"
        SS += ",tb1.H0175 As tb1_H0175"
        SS += ",tb1.H0309 As tb1_H0309"
        SS += " from HENY01 As tb1 "
        ' The year is quoted with single quotes doubled, so O'X becomes 'O''X'. The two codes go
        ' through Val, so only their numeric value reaches the SQL, and "abc" becomes 0. With
        ' g選択=0 and insurer "12", the first branch is HCD=12 and 0=0. With g選択=1 the first branch
        ' is false (1=0), so the insurer argument is ignored and rows whose master SEL equals 1
        ' are kept instead.
        SS = SS + " where tb1.NENDO='" + Replace(pﾈﾝﾄﾞ, "'", "''") + "' " _
                + " and " _
                 + " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " _
                 + " and " _
                 + " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0)" _
                 + " or " _
                 + " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " _
                 + " and " & g選択 & "=1))" _
                 + " and tb1.HCD between 001 and 887 " _
             & ""
        ' Rows come out grouped by year and then by ascending insurer code, which is the order
        ' they are written to the file.
        SS += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' This is overwritten by True at the end. Any exception is rethrown and never returns
        ' False.
        HY01CV = False
        ' ファイルオープン
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' Code page 932 is Shift_JIS, and False overwrites any existing file. The writer is
        ' created before the Try, so a failure to open it propagates without the HY01CV prefix,
        ' and no cleanup runs.
        Dim sw As StreamWriter = New StreamWriter(pPATH, False, enc)

        ' The writer is now open, so the Finally block is responsible for closing it from here on.
        fileOpened = True

        Try
            s = ""
            ' Every header label is wrapped in double quotes.
            s += """年度"""
            s += ",""保険者番号"""
            s += ",""保険者名"""
            s += ",""H0021"""
            s += ",""H0031"""
            s += ",""H0022"""
            s += ",""H0032"""
            s += ",""H0023"""
            s += ",""H0024"""
            s += ",""H0034"""
            s += ",""H0035"""
            s += ",""H0036"""
            s += ",""H0101"""
            s += ",""H0111"""
            s += ",""H0131"""
            s += ",""H0134"""
            s += ",""H0132"""
            s += ",""H0133"""
            s += ",""H0136"""
            s += ",""H0137"""
            s += ",""H0138"""
            s += ",""H0139"""
            s += ",""H0041"""
            s += ",""H0042"""
            s += ",""H0043"""
            s += ",""H0160"""
            s += ",""H0051"""
            s += ",""H0052"""
            s += ",""H0053"""
            s += ",""H0054"""
            s += ",""H0055"""
            s += ",""H0061"""
            s += ",""H0063"""
            s += ",""H0064"""
            s += ",""H0065"""
            s += ",""H0066"""
            s += ",""H0071"""
            s += ",""H0072"""
            s += ",""H0073"""
            s += ",""H0074"""
            s += ",""H0075"""
            s += ",""H0081"""
            s += ",""H0082"""
            s += ",""H0083"""
            s += ",""H0084"""
            s += ",""H0085"""
            s += ",""H0141"""
            s += ",""H0142"""
            s += ",""H0143"""
            s += ",""H0144"""
            s += ",""H0145"""
            s += ",""H0121"""
            s += ",""H0122"""
            s += ",""H0123"""
            s += ",""H0124"""
            s += ",""H0125"""
            s += ",""H0171"""
            s += ",""H0172"""
            s += ",""H0173"""
            s += ",""H0174"""
            s += ",""H0175"""
            s += ",""H0309"""
            sw.WriteLine(s)

            ' The -1 argument is passed through unchanged. DR is assigned here so the Finally
            ' block can dispose it.
            DR = DBJ.ExecuteSql2(SS, -1)
            If DR.HasRows = True Then
                Do While DR.Read
                    s = ""
                    ' NENDO is converted with GetWareki2 using the format ggJJ年度, and the result
                    ' is quoted.
                    s += """" + GetWareki2(CStr(DR("tb1_NENDO")), "ggJJ年度") + """"
                    ' The insurer code is zero-padded to three digits, so 5 becomes "005".
                    s += "," + Val(DR("tb1_HCD")).ToString("000")
                    ' Looks up HNM for this row's TCD and HCD up to three times. A DBNull or empty
                    ' name yields an empty field; any other name is written in double quotes.
                    s += "," + If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & DR("tb1_TCD") & " AND " & "HCD" & "=" & DR("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & DR("tb1_TCD") & " AND " & "HCD" & "=" & DR("tb1_HCD")) <> "", """" + Refer("保険者マスタ", "HNM", "TCD=" & DR("tb1_TCD") & " AND " & "HCD" & "=" & DR("tb1_HCD")) + """", ""))
                    s &= "," & DR("tb1_H0021")
                    s &= "," & DR("tb1_H0022")
                    s &= "," & DR("tb1_H0031")
                    s &= "," & DR("tb1_H0038")
                    ' Like H0132 and H0309, this field is quoted only when it is non-null and
                    ' non-empty; otherwise it is written as an empty field. The other columns are
                    ' appended unquoted.
                    s &= "," & If(Not IsDBNull(DR("tb1_H0039")) AndAlso DR("tb1_H0039").Length > 0, """" & DR("tb1_H0039") & """", "")
                    s &= "," & DR("tb1_H0040")
                    s &= "," & DR("tb1_H0042")
                    s &= "," & DR("tb1_H0043")
                    s &= "," & DR("tb1_H0044")
                    s &= "," & DR("tb1_H0101_A")
                    s &= "," & DR("tb1_H0111")
                    s &= "," & DR("tb1_H0131")
                    s &= "," & DR("tb1_H0134")
                    s &= "," & If(Not IsDBNull(DR("tb1_H0132")) AndAlso DR("tb1_H0132").Length > 0, """" & DR("tb1_H0132") & """", "")
                    s &= "," & DR("tb1_H0133")
                    s &= "," & DR("tb1_H0136")
                    s &= "," & DR("tb1_H0137")
                    s &= "," & DR("tb1_H0138")
                    s &= "," & DR("tb1_H0139")
                    s &= "," & DR("tb1_H0051")
                    s &= "," & DR("tb1_H0052")
                    s &= "," & DR("tb1_H0053")
                    s &= "," & DR("tb1_H0160")
                    s &= "," & DR("tb1_H0061")
                    s &= "," & DR("tb1_H0062")
                    s &= "," & DR("tb1_H0063")
                    s &= "," & DR("tb1_H0064")
                    s &= "," & DR("tb1_H0065")
                    s &= "," & DR("tb1_H0071")
                    s &= "," & DR("tb1_H0073")
                    s &= "," & DR("tb1_H0074")
                    s &= "," & DR("tb1_H0075")
                    s &= "," & DR("tb1_H0066")
                    s &= "," & DR("tb1_H0081")
                    s &= "," & DR("tb1_H0082")
                    s &= "," & DR("tb1_H0083")
                    s &= "," & DR("tb1_H0084")
                    s &= "," & DR("tb1_H0085")
                    s &= "," & DR("tb1_H0091")
                    s &= "," & DR("tb1_H0092")
                    s &= "," & DR("tb1_H0093")
                    s &= "," & DR("tb1_H0094")
                    s &= "," & DR("tb1_H0095")
                    s &= "," & DR("tb1_H0141")
                    s &= "," & DR("tb1_H0142")
                    s &= "," & DR("tb1_H0143")
                    s &= "," & DR("tb1_H0144")
                    s &= "," & DR("tb1_H0145")
                    s &= "," & DR("tb1_H0121")
                    s &= "," & DR("tb1_H0122")
                    s &= "," & DR("tb1_H0123")
                    s &= "," & DR("tb1_H0124")
                    s &= "," & DR("tb1_H0125")
                    s &= "," & DR("tb1_H0171")
                    s &= "," & DR("tb1_H0172")
                    s &= "," & DR("tb1_H0173")
                    s &= "," & DR("tb1_H0174")
                    s &= "," & DR("tb1_H0175")
                    s &= "," & If(Not IsDBNull(DR("tb1_H0309")) AndAlso DR("tb1_H0309").Length > 0, """" & DR("tb1_H0309") & """", "")
                    ' The assembled line passes through CNM_CUT before it is written. Only after
                    ' the write succeeds does the counter increase.
                    sw.WriteLine(CNM_CUT(s))
                    書込件数 = 書込件数 + 1
                Loop
            End If
            ' ファイルクローズ
            sw.Close()
            ' Clearing the flag after a normal close keeps the Finally block from closing the
            ' writer a second time.
            fileOpened = False

        Catch ex As Exception
            ' Prefixes the message with the method name and keeps the original exception as the
            ' inner exception.
            Throw New Exception("HY01CV " + ex.Message, ex)
        Finally
            ' Reached with the flag still set only when an exception interrupted the Try.
            If fileOpened = True Then
                sw.Close()
            End If
            ' A file holding only the header is removed. This also happens when the query returned
            ' no rows or an error struck before the first data line.
            If 書込件数 = 0 And System.IO.File.Exists(pPATH) = True Then
                System.IO.File.Delete(pPATH)
            Else
                ' Runs even on the exception path, so lines written before a failure are still
                ' added to HENCNT.
                HENCNT = HENCNT + 書込件数
            End If
            ' DR stays Nothing if the SQL call itself failed, so it is checked before disposal.
            If DR IsNot Nothing Then
                DR.Dispose()
            End If
        End Try
        ' Reached only when no exception escaped, including when zero rows were written and the
        ' file was deleted.
        HY01CV = True
    End Function
End Class
