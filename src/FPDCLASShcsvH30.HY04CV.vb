' Exports rows of HENY051 for one year and one prefecture code to a Shift_JIS CSV file. Each row
' holds a formatted year, a zero-padded insurer code, the insurer name looked up in 保険者マスタ, and
' the 45 H columns as stored. HY04CV builds the query, writes a header, streams the reader's rows
' through CNM_CUT into the file, and adds the number of rows written to the shared HENCNT. When no
' data row is written the file is deleted, so a caller finds either a file with data or no file.
Imports System.Data.Odbc

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' Returns True when the export finishes. Failures inside the Try are rethrown with a HY04CV
    ''' prefix, so a caller never sees False. g選択 = 0 exports the single insurer pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and
    ''' g選択 = 1 exports every insurer whose SEL is 1 in 保険者マスタ. Any other value matches neither
    ''' branch, so it yields no rows and leaves no file.
    ''' </summary>
    Public Function HY04CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Dim dr As System.Data.Odbc.OdbcDataReader = Nothing

        Dim msg As String = ""
        Dim sData As String = ""
        Dim w出力 As Boolean = False
        ' Count of data rows written; Finally uses it to decide whether the file is kept and how
        ' much HENCNT grows.
        Dim w件数 As Integer = 0

        ' The H columns run 0011 to 0153, three per group for groups 01 to 15. They are aliased
        ' with a tb1_ prefix that the reader loop uses by name, so the header and row lists below
        ' must keep this same order.
        msg = "SELECT "
        msg &= " tb1.TCD As tb1_TCD"
        msg &= ",tb1.NENDO As tb1_NENDO"
        msg &= ",tb1.HCD As tb1_HCD"
        msg &= ",tb1.H0011 As tb1_H0011"
        msg &= ",tb1.H0012 As tb1_H0012"
        msg &= ",tb1.H0013 As tb1_H0013"
        msg &= ",tb1.H0021 As tb1_H0021"
        msg &= ",tb1.H0022 As tb1_H0022"
        msg &= ",tb1.H0023 As tb1_H0023"
        msg &= ",tb1.H0031 As tb1_H0031"
        msg &= ",tb1.H0032 As tb1_H0032"
        msg &= ",tb1.H0033 As tb1_H0033"
        msg &= ",tb1.H0041 As tb1_H0041"
        msg &= ",tb1.H0042 As tb1_H0042"
        msg &= ",tb1.H0043 As tb1_H0043"
        msg &= ",tb1.H0051 As tb1_H0051"
        msg &= ",tb1.H0052 As tb1_H0052"
        msg &= ",tb1.H0053 As tb1_H0053"
        msg &= ",tb1.H0061 As tb1_H0061"
        msg &= ",tb1.H0062 As tb1_H0062"
        msg &= ",tb1.H0063 As tb1_H0063"
        msg &= ",tb1.H0071 As tb1_H0071"
        msg &= ",tb1.H0072 As tb1_H0072"
        msg &= ",tb1.H0073 As tb1_H0073"
        msg &= ",tb1.H0081 As tb1_H0081"
        msg &= ",tb1.H0082 As tb1_H0082"
        msg &= ",tb1.H0083 As tb1_H0083"
        msg &= ",tb1.H0091 As tb1_H0091"
        msg &= ",tb1.H0092 As tb1_H0092"
        msg &= ",tb1.H0093 As tb1_H0093"
        msg &= ",tb1.H0101 As tb1_H0101"
        msg &= ",tb1.H0102 As tb1_H0102"
        msg &= ",tb1.H0103 As tb1_H0103"
        msg &= ",tb1.H0111 As tb1_H0111"
        msg &= ",tb1.H0112 As tb1_H0112"
        msg &= ",tb1.H0113 As tb1_H0113"
        msg &= ",tb1.H0121 As tb1_H0121"
        msg &= ",tb1.H0122 As tb1_H0122"
        msg &= ",tb1.H0123 As tb1_H0123"
        msg &= ",tb1.H0131 As tb1_H0131"
        msg &= ",tb1.H0132 As tb1_H0132"
        msg &= ",tb1.H0133 As tb1_H0133"
        msg &= ",tb1.H0141 As tb1_H0141"
        msg &= ",tb1.H0142 As tb1_H0142"
        msg &= ",tb1.H0143 As tb1_H0143"
        msg &= ",tb1.H0151 As tb1_H0151"
        msg &= ",tb1.H0152 As tb1_H0152"
        msg &= ",tb1.H0153 As tb1_H0153"

        msg &= " from HENY051 As tb1 "

        ' The year is quoted with its single quotes doubled. Both codes go through Val, so
        ' non-numeric text becomes 0 and text such as "45x" becomes 45. The g選択 literal is
        ' compared to 0 or 1 inside the SQL itself. In both modes insurer codes are limited to
        ' 300–887.
        msg = msg & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " & " and " & " tb1.TCD=" & CStr(Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ)) & " " & " and " & " ((tb1.HCD=" & CStr(Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ)) & " " & " and " & CStr(g選択) & "=0) or " _
            & " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & CStr(g選択) & "=1)) " _
            & "and tb1.HCD between 300 and 887 "

        msg &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        HY04CV = False
        ' Code page 932 is Shift_JIS. Passing False overwrites any existing file at pPATH.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        Dim sw As New System.IO.StreamWriter(pPATH, False, enc)
        ' Marks the writer as open, so Finally closes it if an exception leaves the Try before the
        ' normal Close.
        w出力 = True
        Try
            'title
            sData = ""

            sData &= """年度"""
            sData &= ",""保険者番号"""
            sData &= ",""保険者名"""
            sData &= ",""H0011"""
            sData &= ",""H0012"""
            sData &= ",""H0013"""
            sData &= ",""H0021"""
            sData &= ",""H0022"""
            sData &= ",""H0023"""
            sData &= ",""H0031"""
            sData &= ",""H0032"""
            sData &= ",""H0033"""
            sData &= ",""H0041"""
            sData &= ",""H0042"""
            sData &= ",""H0043"""
            sData &= ",""H0051"""
            sData &= ",""H0052"""
            sData &= ",""H0053"""
            sData &= ",""H0061"""
            sData &= ",""H0062"""
            sData &= ",""H0063"""
            sData &= ",""H0071"""
            sData &= ",""H0072"""
            sData &= ",""H0073"""
            sData &= ",""H0081"""
            sData &= ",""H0082"""
            sData &= ",""H0083"""
            sData &= ",""H0091"""
            sData &= ",""H0092"""
            sData &= ",""H0093"""
            sData &= ",""H0101"""
            sData &= ",""H0102"""
            sData &= ",""H0103"""
            sData &= ",""H0111"""
            sData &= ",""H0112"""
            sData &= ",""H0113"""
            sData &= ",""H0121"""
            sData &= ",""H0122"""
            sData &= ",""H0123"""
            sData &= ",""H0131"""
            sData &= ",""H0132"""
            sData &= ",""H0133"""
            sData &= ",""H0141"""
            sData &= ",""H0142"""
            sData &= ",""H0143"""
            sData &= ",""H0151"""
            sData &= ",""H0152"""
            sData &= ",""H0153"""
            sw.WriteLine(sData)

            dr = DBJ.ExecuteSql2(msg, -1)
            ' With no rows only the header has been written, w件数 stays 0, and Finally deletes the
            ' file.
            If dr.HasRows Then
                Do While dr.Read()
                    '取得したデータをもとにCSVファイルを書き込む
                    sData = ""
                    ' The year value 2019/01/01 is moved five months forward to 2019/06/01 before
                    ' GetWareki2 converts it; every other year is converted as read.
                    If dr("tb1_NENDO") = "2019/01/01" Then
                        sData &= """" & GetWareki2(DateAdd("M", 5, dr("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        sData &= """" & GetWareki2(dr("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    ' Val then ToString("000") pads the code to three digits. Because the query
                    ' keeps codes within 300–887, the output is the plain number, e.g. 305 gives
                    ' "305".
                    sData &= "," & Val(dr("tb1_HCD")).ToString("000")
                    ' Refer is called up to three times with the same condition. A DBNull or empty
                    ' name leaves the field blank; otherwise the name is wrapped in double quotes,
                    ' unlike the H values that follow.
                    sData &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))) = False, If(Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD")) & """", ""), "")
                    sData &= "," & dr("tb1_H0011")
                    sData &= "," & dr("tb1_H0012")
                    sData &= "," & dr("tb1_H0013")
                    sData &= "," & dr("tb1_H0021")
                    sData &= "," & dr("tb1_H0022")
                    sData &= "," & dr("tb1_H0023")
                    sData &= "," & dr("tb1_H0031")
                    sData &= "," & dr("tb1_H0032")
                    sData &= "," & dr("tb1_H0033")
                    sData &= "," & dr("tb1_H0041")
                    sData &= "," & dr("tb1_H0042")
                    sData &= "," & dr("tb1_H0043")
                    sData &= "," & dr("tb1_H0051")
                    sData &= "," & dr("tb1_H0052")
                    sData &= "," & dr("tb1_H0053")
                    sData &= "," & dr("tb1_H0061")
                    sData &= "," & dr("tb1_H0062")
                    sData &= "," & dr("tb1_H0063")
                    sData &= "," & dr("tb1_H0071")
                    sData &= "," & dr("tb1_H0072")
                    sData &= "," & dr("tb1_H0073")
                    sData &= "," & dr("tb1_H0081")
                    sData &= "," & dr("tb1_H0082")
                    sData &= "," & dr("tb1_H0083")
                    sData &= "," & dr("tb1_H0091")
                    sData &= "," & dr("tb1_H0092")
                    sData &= "," & dr("tb1_H0093")
                    sData &= "," & dr("tb1_H0101")
                    sData &= "," & dr("tb1_H0102")
                    sData &= "," & dr("tb1_H0103")
                    sData &= "," & dr("tb1_H0111")
                    sData &= "," & dr("tb1_H0112")
                    sData &= "," & dr("tb1_H0113")
                    sData &= "," & dr("tb1_H0121")
                    sData &= "," & dr("tb1_H0122")
                    sData &= "," & dr("tb1_H0123")
                    sData &= "," & dr("tb1_H0131")
                    sData &= "," & dr("tb1_H0132")
                    sData &= "," & dr("tb1_H0133")
                    sData &= "," & dr("tb1_H0141")
                    sData &= "," & dr("tb1_H0142")
                    sData &= "," & dr("tb1_H0143")
                    sData &= "," & dr("tb1_H0151")
                    sData &= "," & dr("tb1_H0152")
                    sData &= "," & dr("tb1_H0153")
                    ' Only data rows pass through CNM_CUT; the header row was written as built.
                    sw.WriteLine(CNM_CUT(sData))
                    w件数 += 1
                Loop
            End If
            sw.Close()
            ' Cleared after the normal Close so that Finally does not close the writer a second
            ' time.
            w出力 = False
        Catch ex As Exception
            ' Keeps the original exception as the inner one and prefixes the method name to its
            ' message.
            Throw New Exception("HY04CV " & ex.Message, ex)
        Finally
            If w出力 = True Then
                sw.Close()
            End If
            ' A file holding only the header is removed. Otherwise the rows written are added to
            ' HENCNT, which this method adds to but never resets.
            If w件数 = 0 And System.IO.File.Exists(pPATH) = True Then
                System.IO.File.Delete(pPATH)
            Else
                HENCNT = HENCNT + w件数
            End If
            ' dr is still Nothing if the failure came before ExecuteSql2 returned.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try
        ' Reached only when no exception escaped the Try.
        HY04CV = True
    End Function

End Class
