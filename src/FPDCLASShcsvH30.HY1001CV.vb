' Exports rows of table HENY111 for one NENDO and TCD to a CSV file encoded in code page 932.
' HY1001CV builds the query text and opens the writer, then writes a quoted header line. It then
' reads the rows through DBJ.ExecuteSql2, formats each one, and writes it through CNM_CUT. In
' Finally it closes the writer if it is still open and disposes the reader. A file with no data
' rows is deleted; otherwise the row count is added to the shared HENCNT field.
#Region "Imports"
Imports System
Imports System.IO
Imports System.Data.Odbc
Imports System.Text
Imports System.Math
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports Microsoft.VisualBasic
#End Region

Partial Public Class FPDCLASShcsvH30

#Region "Declarations"

#End Region
    ''' <summary>
    ''' g選択 picks the row filter. With 0, only the HCD equal to Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) is exported. With
    ''' 1, every HCD whose 保険者マスタ.SEL is 1 for the same TCD is exported. Any other value matches no
    ''' rows. The function either returns True or throws; it never returns False to the caller.
    ''' </summary>
    Public Function HY1001CV(ByVal g選択 As Integer, ByVal pPATH As String, _
                             ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, _
                             ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Starts as Nothing so Finally can tell whether a reader was ever returned before
        ' disposing it.
        Dim dr As OdbcDataReader = Nothing
        Dim 医療機関SQL, str出力 As String
        ' True only while the writer is open and not yet closed inside Try, so Finally closes it
        ' exactly once.
        Dim fileOpen As Boolean = False
        ' Counts data rows written, excluding the header. Finally uses it to delete an empty file
        ' or add to HENCNT.
        Dim CNT As Integer = 0

        ' The query selects TCD, NENDO, HCD and 64 H columns in the same order as the header and
        ' the output row; the tb1_ aliases are what the reader is indexed by. pﾈﾝﾄﾞ is quoted with
        ' single quotes doubled. The two codes go through Val, so "12a" becomes 12 and non-numeric
        ' text becomes 0. g選択 is inlined as a literal, making a test such as "0=0" choose the
        ' branch. HCD is also limited to 300–887, and rows are ordered by NENDO, then HCD.
        str出力 = ""
        医療機関SQL = "SELECT "
        医療機関SQL &= " tb1.TCD As tb1_TCD"
        医療機関SQL &= ",tb1.NENDO As tb1_NENDO"
        医療機関SQL &= ",tb1.HCD As tb1_HCD"
        医療機関SQL &= ",tb1.H0111 As tb1_H0111"
        医療機関SQL &= ",tb1.H0112 As tb1_H0112"
        医療機関SQL &= ",tb1.H0113 As tb1_H0113"
        医療機関SQL &= ",tb1.H0121 As tb1_H0121"
        医療機関SQL &= ",tb1.H0122 As tb1_H0122"
        医療機関SQL &= ",tb1.H0123 As tb1_H0123"
        医療機関SQL &= ",tb1.H0131 As tb1_H0131"
        医療機関SQL &= ",tb1.H0132 As tb1_H0132"
        医療機関SQL &= ",tb1.H0133 As tb1_H0133"
        医療機関SQL &= ",tb1.H0134 As tb1_H0134"
        医療機関SQL &= ",tb1.H0135 As tb1_H0135"
        医療機関SQL &= ",tb1.H0211 As tb1_H0211"
        医療機関SQL &= ",tb1.H0212 As tb1_H0212"
        医療機関SQL &= ",tb1.H0213 As tb1_H0213"
        医療機関SQL &= ",tb1.H0221 As tb1_H0221"
        医療機関SQL &= ",tb1.H0222 As tb1_H0222"
        医療機関SQL &= ",tb1.H0223 As tb1_H0223"
        医療機関SQL &= ",tb1.H0231 As tb1_H0231"
        医療機関SQL &= ",tb1.H0232 As tb1_H0232"
        医療機関SQL &= ",tb1.H0233 As tb1_H0233"
        医療機関SQL &= ",tb1.H0234 As tb1_H0234"
        医療機関SQL &= ",tb1.H0235 As tb1_H0235"
        医療機関SQL &= ",tb1.H0311 As tb1_H0311"
        医療機関SQL &= ",tb1.H0312 As tb1_H0312"
        医療機関SQL &= ",tb1.H0313 As tb1_H0313"
        医療機関SQL &= ",tb1.H0321 As tb1_H0321"
        医療機関SQL &= ",tb1.H0322 As tb1_H0322"
        医療機関SQL &= ",tb1.H0323 As tb1_H0323"
        医療機関SQL &= ",tb1.H0331 As tb1_H0331"
        医療機関SQL &= ",tb1.H0332 As tb1_H0332"
        医療機関SQL &= ",tb1.H0333 As tb1_H0333"
        医療機関SQL &= ",tb1.H0334 As tb1_H0334"
        医療機関SQL &= ",tb1.H0335 As tb1_H0335"
        医療機関SQL &= ",tb1.H0411 As tb1_H0411"
        医療機関SQL &= ",tb1.H0412 As tb1_H0412"
        医療機関SQL &= ",tb1.H0413 As tb1_H0413"
        医療機関SQL &= ",tb1.H0421 As tb1_H0421"
        医療機関SQL &= ",tb1.H0422 As tb1_H0422"
        医療機関SQL &= ",tb1.H0423 As tb1_H0423"
        医療機関SQL &= ",tb1.H0431 As tb1_H0431"
        医療機関SQL &= ",tb1.H0432 As tb1_H0432"
        医療機関SQL &= ",tb1.H0433 As tb1_H0433"
        医療機関SQL &= ",tb1.H0434 As tb1_H0434"
        医療機関SQL &= ",tb1.H0435 As tb1_H0435"
        医療機関SQL &= ",tb1.H0511 As tb1_H0511"
        医療機関SQL &= ",tb1.H0512 As tb1_H0512"
        医療機関SQL &= ",tb1.H0513 As tb1_H0513"
        医療機関SQL &= ",tb1.H0521 As tb1_H0521"
        医療機関SQL &= ",tb1.H0522 As tb1_H0522"
        医療機関SQL &= ",tb1.H0523 As tb1_H0523"
        医療機関SQL &= ",tb1.H0531 As tb1_H0531"
        医療機関SQL &= ",tb1.H0532 As tb1_H0532"
        医療機関SQL &= ",tb1.H0533 As tb1_H0533"
        医療機関SQL &= ",tb1.H0534 As tb1_H0534"
        医療機関SQL &= ",tb1.H0535 As tb1_H0535"
        医療機関SQL &= ",tb1.H0051 As tb1_H0051"
        医療機関SQL &= ",tb1.H0052 As tb1_H0052"
        医療機関SQL &= ",tb1.H0053 As tb1_H0053"
        医療機関SQL &= ",tb1.H0061 As tb1_H0061"
        医療機関SQL &= ",tb1.H0062 As tb1_H0062"
        医療機関SQL &= ",tb1.H0063 As tb1_H0063"
        医療機関SQL &= ",tb1.H0071 As tb1_H0071"
        医療機関SQL &= ",tb1.H0072 As tb1_H0072"
        医療機関SQL &= ",tb1.H0073 As tb1_H0073"
        医療機関SQL &= " from HENY111 As tb1 "
        医療機関SQL &= " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " & " and " & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " & _
                                        " and " & " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or " & _
                                                    " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1)) and tb1.HCD between 300 and 887 "
        医療機関SQL &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' Stays False until the final assignment, which is reached only when no exception escapes.
        HY1001CV = False

        Dim sw_f As StreamWriter
        ' During encoding, characters outside code page 932 are replaced by the encoder's fallback
        ' character rather than raising an error.
        Dim enc As Encoding = Encoding.GetEncoding(932)         'Shift Jis
        Dim str As String
        Dim sCNM As String
        Dim stSPACE As String
        Dim s As String
        ' Passing False for append overwrites any existing file at pPATH. The writer is opened
        ' before Try, so a failure to open it propagates without running Finally.
        sw_f = New StreamWriter(pPATH, False, enc)
        fileOpen = True
        '-------------------------------------------------------------------------------------------------
        Try
            'ヘッダ行追加
            str出力 = ""
            ' The header has 67 quoted fields: 年度, 保険者番号 and 保険者名, then the 64 H column names.
            ' Adding or moving a column means changing the SELECT list, this header and the row
            ' builder together.
            str出力 &= """年度"""
            str出力 &= ",""保険者番号"""
            str出力 &= ",""保険者名"""
            str出力 &= ",""H0111"""
            str出力 &= ",""H0112"""
            str出力 &= ",""H0113"""
            str出力 &= ",""H0121"""
            str出力 &= ",""H0122"""
            str出力 &= ",""H0123"""
            str出力 &= ",""H0131"""
            str出力 &= ",""H0132"""
            str出力 &= ",""H0133"""
            str出力 &= ",""H0134"""
            str出力 &= ",""H0135"""
            str出力 &= ",""H0211"""
            str出力 &= ",""H0212"""
            str出力 &= ",""H0213"""
            str出力 &= ",""H0221"""
            str出力 &= ",""H0222"""
            str出力 &= ",""H0223"""
            str出力 &= ",""H0231"""
            str出力 &= ",""H0232"""
            str出力 &= ",""H0233"""
            str出力 &= ",""H0234"""
            str出力 &= ",""H0235"""
            str出力 &= ",""H0311"""
            str出力 &= ",""H0312"""
            str出力 &= ",""H0313"""
            str出力 &= ",""H0321"""
            str出力 &= ",""H0322"""
            str出力 &= ",""H0323"""
            str出力 &= ",""H0331"""
            str出力 &= ",""H0332"""
            str出力 &= ",""H0333"""
            str出力 &= ",""H0334"""
            str出力 &= ",""H0335"""
            str出力 &= ",""H0411"""
            str出力 &= ",""H0412"""
            str出力 &= ",""H0413"""
            str出力 &= ",""H0421"""
            str出力 &= ",""H0422"""
            str出力 &= ",""H0423"""
            str出力 &= ",""H0431"""
            str出力 &= ",""H0432"""
            str出力 &= ",""H0433"""
            str出力 &= ",""H0434"""
            str出力 &= ",""H0435"""
            str出力 &= ",""H0511"""
            str出力 &= ",""H0512"""
            str出力 &= ",""H0513"""
            str出力 &= ",""H0521"""
            str出力 &= ",""H0522"""
            str出力 &= ",""H0523"""
            str出力 &= ",""H0531"""
            str出力 &= ",""H0532"""
            str出力 &= ",""H0533"""
            str出力 &= ",""H0534"""
            str出力 &= ",""H0535"""
            str出力 &= ",""H0051"""
            str出力 &= ",""H0052"""
            str出力 &= ",""H0053"""
            str出力 &= ",""H0061"""
            str出力 &= ",""H0062"""
            str出力 &= ",""H0063"""
            str出力 &= ",""H0071"""
            str出力 &= ",""H0072"""
            str出力 &= ",""H0073"""
            sw_f.WriteLine(str出力)

            ' When there are no rows, only the header is written and CNT stays 0, so Finally
            ' deletes the file.
            dr = DBJ.ExecuteSql2(医療機関SQL, -1)        ' SQL を実行して結果返却
            If (dr.HasRows) Then
                While dr.Read
                    str出力 = ""
                    ' NENDO is compared as text. The single value 2019/01/01 is moved forward 5
                    ' months (to 2019/06/01) before GetWareki2 formats it with "ggJJ年度"; every
                    ' other year is formatted as read.
                    If (dr("tb1_NENDO") = "2019/01/01") Then
                        str出力 &= """" & GetWareki2(CStr(DateAdd("M", 5, dr("tb1_NENDO"))), "ggJJ年度") & """"
                    Else
                        str出力 &= """" & GetWareki2(dr("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    ' HCD is padded to three digits, for example 305 gives "305". The name comes
                    ' from Refer on 保険者マスタ with the same TCD/HCD condition, evaluated up to three
                    ' times. DBNull or an empty name leaves the field empty; otherwise it is
                    ' wrapped in double quotes.
                    str出力 &= "," & Val(dr("tb1_HCD")).ToString("000")
                    '保険者名を取得
                    str出力 &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))) = True, _
                                         "", If(Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD")) <> "", _
                                                     """" & Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD")) & """", ""))
                    ' Most H values are appended unquoted, using their default string conversion.
                    str出力 &= "," & dr("tb1_H0111")
                    str出力 &= "," & dr("tb1_H0112")
                    str出力 &= "," & dr("tb1_H0113")
                    str出力 &= "," & dr("tb1_H0121")
                    str出力 &= "," & dr("tb1_H0122")
                    str出力 &= "," & dr("tb1_H0123")
                    str出力 &= "," & dr("tb1_H0131")
                    str出力 &= "," & dr("tb1_H0132")
                    str出力 &= "," & dr("tb1_H0133")
                    ' H0134, H0234, H0334, H0434 and H0534 are parsed as Decimal and always shown
                    ' with four decimals, for example 0.5 becomes "0.5000". A null or non-numeric
                    ' value makes this step throw, which ends the export through Catch.
                    str出力 &= "," & Decimal.Parse(dr("tb1_H0134")).ToString("0.0000")
                    str出力 &= "," & dr("tb1_H0135")
                    str出力 &= "," & dr("tb1_H0211")
                    str出力 &= "," & dr("tb1_H0212")
                    str出力 &= "," & dr("tb1_H0213")
                    str出力 &= "," & dr("tb1_H0221")
                    str出力 &= "," & dr("tb1_H0222")
                    str出力 &= "," & dr("tb1_H0223")
                    str出力 &= "," & dr("tb1_H0231")
                    str出力 &= "," & dr("tb1_H0232")
                    str出力 &= "," & dr("tb1_H0233")
                    str出力 &= "," & Decimal.Parse(dr("tb1_H0234")).ToString("0.0000")
                    str出力 &= "," & dr("tb1_H0235")
                    str出力 &= "," & dr("tb1_H0311")
                    str出力 &= "," & dr("tb1_H0312")
                    str出力 &= "," & dr("tb1_H0313")
                    str出力 &= "," & dr("tb1_H0321")
                    str出力 &= "," & dr("tb1_H0322")
                    str出力 &= "," & dr("tb1_H0323")
                    str出力 &= "," & dr("tb1_H0331")
                    str出力 &= "," & dr("tb1_H0332")
                    str出力 &= "," & dr("tb1_H0333")
                    str出力 &= "," & Decimal.Parse(dr("tb1_H0334")).ToString("0.0000")
                    str出力 &= "," & dr("tb1_H0335")
                    str出力 &= "," & dr("tb1_H0411")
                    str出力 &= "," & dr("tb1_H0412")
                    str出力 &= "," & dr("tb1_H0413")
                    str出力 &= "," & dr("tb1_H0421")
                    str出力 &= "," & dr("tb1_H0422")
                    str出力 &= "," & dr("tb1_H0423")
                    str出力 &= "," & dr("tb1_H0431")
                    str出力 &= "," & dr("tb1_H0432")
                    str出力 &= "," & dr("tb1_H0433")
                    str出力 &= "," & Decimal.Parse(dr("tb1_H0434")).ToString("0.0000")
                    str出力 &= "," & dr("tb1_H0435")
                    str出力 &= "," & dr("tb1_H0511")
                    str出力 &= "," & dr("tb1_H0512")
                    str出力 &= "," & dr("tb1_H0513")
                    str出力 &= "," & dr("tb1_H0521")
                    str出力 &= "," & dr("tb1_H0522")
                    str出力 &= "," & dr("tb1_H0523")
                    str出力 &= "," & dr("tb1_H0531")
                    str出力 &= "," & dr("tb1_H0532")
                    str出力 &= "," & dr("tb1_H0533")
                    str出力 &= "," & Decimal.Parse(dr("tb1_H0534")).ToString("0.0000")
                    str出力 &= "," & dr("tb1_H0535")
                    str出力 &= "," & dr("tb1_H0051")
                    str出力 &= "," & dr("tb1_H0052")
                    str出力 &= "," & dr("tb1_H0053")
                    str出力 &= "," & dr("tb1_H0061")
                    str出力 &= "," & dr("tb1_H0062")
                    str出力 &= "," & dr("tb1_H0063")
                    str出力 &= "," & dr("tb1_H0071")
                    str出力 &= "," & dr("tb1_H0072")
                    str出力 &= "," & dr("tb1_H0073")

                    ' CNM_CUT is applied only to data lines; the header line is written unchanged.
                    sw_f.WriteLine(CNM_CUT(str出力))
                    CNT = CNT + 1
                End While
            End If
            ' Closing here and clearing fileOpen keeps Finally from closing the writer a second
            ' time.
            sw_f.Close()
            fileOpen = False
        Catch ex As Exception
            ' Prefixes the method name to the message and keeps the original exception as the
            ' inner exception.
            Throw New Exception("HY1001CV " & ex.Message, ex)
        Finally
            ' Reached with fileOpen True only when an exception left Try before the normal close.
            If (fileOpen = True) Then
                sw_f.Close()
            End If
            '0件ファイル削除
            If (CNT = 0 And System.IO.File.Exists(pPATH) = True) Then
                ' A failure after some rows leaves CNT above 0, so that partial file is kept and
                ' counted even though the exception still propagates.
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT is a class-level total that grows with each call writing at least one
                ' row.
                HENCNT = HENCNT + CNT
            End If

            ' The reader is disposed after the file is handled. It is still Nothing if ExecuteSql2
            ' was never reached.
            If dr IsNot Nothing Then
                dr.Dispose()                                '••• ADD 2016/5/9
            End If
        End Try

        ' Reached only when Try completed and Finally did not throw.
        HY1001CV = True
        Exit Function

    End Function



End Class
