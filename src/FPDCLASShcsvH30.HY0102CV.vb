' Exports rows of the HENY012 table for one fiscal year and one prefecture code to a Shift_JIS CSV
' file, adding a year label and an insurer name to each row. The query is built first, the file is
' opened before the reader runs, and the Finally block decides whether the written file is kept.
' The number of rows written is added to the shared class counter HENCNT; when no data row is
' written, the file is deleted instead.
Imports System.Data.Odbc
Imports System.IO

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' Returns True whenever it finishes; any error is rethrown as an exception, so a caller does
    ''' not receive False. g選択 picks the insurer filter: 0 means the single insurer number passed
    ''' in, and 1 means every insurer flagged SEL=1 in 保険者マスタ.
    ''' </summary>
    Public Function HY0102CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim 出力項目 As String = ""
        Dim w_open As Boolean = False
        ' Counts data rows only; the header is not counted, so zero means the file holds just a
        ' header.
        Dim iFILCNT As Integer = 0

        SQL = "SELECT "
        SQL = SQL & " tb1.TCD As tb1_TCD"
        SQL = SQL & ",tb1.NENDO As tb1_NENDO"
        SQL = SQL & ",tb1.HCD As tb1_HCD"
        SQL = SQL & ",tb1.H0061 As tb1_H0061"
        SQL = SQL & ",tb1.H0063 As tb1_H0063"
        SQL = SQL & ",tb1.H0064 As tb1_H0064"
        SQL = SQL & ",tb1.H0065 As tb1_H0065"
        SQL = SQL & ",tb1.H0066 As tb1_H0066"
        SQL = SQL & ",tb1.H0071 As tb1_H0071"
        SQL = SQL & ",tb1.H0072 As tb1_H0072"
        SQL = SQL & ",tb1.H0073 As tb1_H0073"
        SQL = SQL & ",tb1.H0074 As tb1_H0074"
        SQL = SQL & ",tb1.H0075 As tb1_H0075"
        SQL = SQL & ",tb1.H0081 As tb1_H0081"
        SQL = SQL & ",tb1.H0082 As tb1_H0082"
        SQL = SQL & ",tb1.H0083 As tb1_H0083"
        SQL = SQL & ",tb1.H0084 As tb1_H0084"
        SQL = SQL & ",tb1.H0085 As tb1_H0085"
        SQL = SQL & ",tb1.H0141 As tb1_H0141"
        SQL = SQL & ",tb1.H0142 As tb1_H0142"
        SQL = SQL & ",tb1.H0143 As tb1_H0143"
        SQL = SQL & ",tb1.H0144 As tb1_H0144"
        SQL = SQL & ",tb1.H0145 As tb1_H0145"
        SQL = SQL & ",tb1.H0121 As tb1_H0121"
        SQL = SQL & ",tb1.H0122 As tb1_H0122"
        SQL = SQL & ",tb1.H0123 As tb1_H0123"
        SQL = SQL & ",tb1.H0124 As tb1_H0124"
        SQL = SQL & ",tb1.H0125 As tb1_H0125"
        SQL = SQL & ",tb1.H0171 As tb1_H0171"
        SQL = SQL & ",tb1.H0172 As tb1_H0172"
        SQL = SQL & ",tb1.H0173 As tb1_H0173"
        SQL = SQL & ",tb1.H0174 As tb1_H0174"
        SQL = SQL & ",tb1.H0175 As tb1_H0175"
        SQL = SQL & " from HENY012 As tb1 "
        ' Only the year is embedded as text, with apostrophes doubled so a quote in pﾈﾝﾄﾞ cannot
        ' end the literal.
        SQL = SQL & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' "
        ' Val turns the code into a number before it is inlined, e.g. "07" becomes 7; text that is
        ' not numeric becomes 0.
        SQL = SQL & " and  tb1.TCD=" & CStr(Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ)) & " "
        ' g選択 is inlined as a literal, so the database evaluates "0=0" or "1=1" to choose a
        ' branch; any other value makes both branches false and returns no rows.
        SQL = SQL & " and  ((tb1.HCD=" & CStr(Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ)) & " and " & g選択 & "=0) or "
        SQL = SQL & " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 and " & g選択 & "=1)) "
        ' An insurer input that Val turns into 0 falls outside this range and matches nothing.
        SQL = SQL & " and tb1.HCD between 300 and 887 "
        ' Rows are written in this order: by year, then by insurer number.
        SQL = SQL & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        HY0102CV = False
        'ﾃｷｽﾄﾌｧｲﾙ設定
        Dim sjisEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)

        ' Append is False, so an existing file at pPATH is overwritten; code page 932 is
        ' Shift_JIS.
        Dim sw1 As StreamWriter = New StreamWriter(pPATH, False, sjisEnc)
        ' w_open tells the Finally block whether the writer still needs closing after an
        ' exception.
        w_open = True

        Try
            Dim wrstr As String = ""
            wrstr = ""
            wrstr = wrstr & """年度"""
            wrstr = wrstr & ",""保険者番号"""
            wrstr = wrstr & ",""保険者名"""
            wrstr = wrstr & ",""H0061"""
            wrstr = wrstr & ",""H0063"""
            wrstr = wrstr & ",""H0064"""
            wrstr = wrstr & ",""H0065"""
            wrstr = wrstr & ",""H0066"""
            wrstr = wrstr & ",""H0071"""
            wrstr = wrstr & ",""H0072"""
            wrstr = wrstr & ",""H0073"""
            wrstr = wrstr & ",""H0074"""
            wrstr = wrstr & ",""H0075"""
            wrstr = wrstr & ",""H0081"""
            wrstr = wrstr & ",""H0082"""
            wrstr = wrstr & ",""H0083"""
            wrstr = wrstr & ",""H0084"""
            wrstr = wrstr & ",""H0085"""
            wrstr = wrstr & ",""H0141"""
            wrstr = wrstr & ",""H0142"""
            wrstr = wrstr & ",""H0143"""
            wrstr = wrstr & ",""H0144"""
            wrstr = wrstr & ",""H0145"""
            wrstr = wrstr & ",""H0121"""
            wrstr = wrstr & ",""H0122"""
            wrstr = wrstr & ",""H0123"""
            wrstr = wrstr & ",""H0124"""
            wrstr = wrstr & ",""H0125"""
            wrstr = wrstr & ",""H0171"""
            wrstr = wrstr & ",""H0172"""
            wrstr = wrstr & ",""H0173"""
            wrstr = wrstr & ",""H0174"""
            wrstr = wrstr & ",""H0175"""
            ' The header has 33 columns: year, insurer number, insurer name and the 30 H columns,
            ' in the same order as the SELECT and the row builder below.
            sw1.WriteLine(wrstr)

            dr = DBJ.ExecuteSql2(SQL, -1)

            If dr.HasRows = True Then
                ' Each row holds the year as an era-style label, the insurer number padded to
                ' three digits (5 would become "005"), and the insurer name. The name is quoted
                ' when the lookup returns a non-null, non-empty value and is an empty field
                ' otherwise. The 30 values follow unquoted.
                While dr.Read
                    出力項目 = ""
                    出力項目 &= """" & GetWareki2(dr("tb1_NENDO"), "ggJJ年度") & """"
                    出力項目 &= "," & Val(dr("tb1_HCD")).ToString("000")
                    出力項目 &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))) = False,
                                        If(Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD")) <> "",
                                        """" & Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD")) & """", ""), "")
                    出力項目 &= "," & dr("tb1_H0061")
                    出力項目 &= "," & dr("tb1_H0063")
                    出力項目 &= "," & dr("tb1_H0064")
                    出力項目 &= "," & dr("tb1_H0065")
                    出力項目 &= "," & dr("tb1_H0066")
                    出力項目 &= "," & dr("tb1_H0071")
                    出力項目 &= "," & dr("tb1_H0072")
                    出力項目 &= "," & dr("tb1_H0073")
                    出力項目 &= "," & dr("tb1_H0074")
                    出力項目 &= "," & dr("tb1_H0075")
                    出力項目 &= "," & dr("tb1_H0081")
                    出力項目 &= "," & dr("tb1_H0082")
                    出力項目 &= "," & dr("tb1_H0083")
                    出力項目 &= "," & dr("tb1_H0084")
                    出力項目 &= "," & dr("tb1_H0085")
                    出力項目 &= "," & dr("tb1_H0141")
                    出力項目 &= "," & dr("tb1_H0142")
                    出力項目 &= "," & dr("tb1_H0143")
                    出力項目 &= "," & dr("tb1_H0144")
                    出力項目 &= "," & dr("tb1_H0145")
                    出力項目 &= "," & dr("tb1_H0121")
                    出力項目 &= "," & dr("tb1_H0122")
                    出力項目 &= "," & dr("tb1_H0123")
                    出力項目 &= "," & dr("tb1_H0124")
                    出力項目 &= "," & dr("tb1_H0125")
                    出力項目 &= "," & dr("tb1_H0171")
                    出力項目 &= "," & dr("tb1_H0172")
                    出力項目 &= "," & dr("tb1_H0173")
                    出力項目 &= "," & dr("tb1_H0174")
                    出力項目 &= "," & dr("tb1_H0175")

                    sw1.WriteLine(CNM_CUT(出力項目))

                    iFILCNT += 1
                End While
            End If

            ' Closing here flushes the file before Finally inspects it; clearing w_open stops
            ' Finally from closing it a second time.
            sw1.Close()
            w_open = False

        Catch e As Exception
            ' The original exception is kept as InnerException, and the message names which export
            ' failed.
            Throw New Exception("HY0102CV " + e.Message, e)
        Finally
            ' This block runs on success and on failure alike, so the cleanup and counting below
            ' happen either way.
            If w_open = True Then
                sw1.Close()
            End If

            'データがＯＦＦでファイルが存在したら
            If iFILCNT = 0 And File.Exists(pPATH) Then
                'ファイル削除
                File.Delete(pPATH)
            Else
                ' This branch also runs when an exception came after some rows were written, so
                ' the file and the count from those rows are kept.
                HENCNT = HENCNT + iFILCNT
            End If
            ' The reader is disposed last, after the file has been dealt with.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        ' Reached only when no exception was raised.
        HY0102CV = True

    End Function

End Class
