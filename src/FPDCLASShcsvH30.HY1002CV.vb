' Writes a CSV file of one prefecture's yearly table rows to pPATH, encoded with code page 932.
' The function builds a single SQL query against HENY112, writes a fixed quoted header row, and
' then writes one line per returned row: a Japanese-era year label, a three-digit HCD, a name
' looked up from 保険者マスタ, and 55 value columns. If no data rows are written, the file is deleted.
' Otherwise the number of rows written is added to the shared HENCNT counter. Query failures and
' row errors are rethrown with the function name prepended.
Imports System.Data.Odbc
Imports System.IO

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' H30年度表出力処理
    ''' </summary>
    Public Function HY1002CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Dim Reader As OdbcDataReader = Nothing
        Dim SQLtxt As String = ""
        Dim HENSU As String = ""
        Dim fileOpen As Boolean = False
        ' Counts the data lines written, not including the header. After the Try, this count
        ' decides whether the file is kept and how much HENCNT grows.
        Dim CNT As Integer = 0
        '年度表
        SQLtxt = "SELECT "
        ' The column aliases use a tb1_ prefix, and the row loop reads fields back by exactly
        ' these names. A column renamed here must also be renamed in the matching Reader.Item
        ' call.
        SQLtxt += " tb1.TCD As tb1_TCD"
        SQLtxt += ",tb1.NENDO As tb1_NENDO"
        SQLtxt += ",tb1.HCD As tb1_HCD"
        SQLtxt += ",tb1.H0111 As tb1_H0111"
        SQLtxt += ",tb1.H0112 As tb1_H0112"
        SQLtxt += ",tb1.H0113 As tb1_H0113"
        SQLtxt += ",tb1.H0121 As tb1_H0121"
        SQLtxt += ",tb1.H0122 As tb1_H0122"
        SQLtxt += ",tb1.H0123 As tb1_H0123"
        SQLtxt += ",tb1.H0131 As tb1_H0131"
        SQLtxt += ",tb1.H0132 As tb1_H0132"
        SQLtxt += ",tb1.H0133 As tb1_H0133"
        SQLtxt += ",tb1.H0134 As tb1_H0134"
        SQLtxt += ",tb1.H0135 As tb1_H0135"
        SQLtxt += ",tb1.H0211 As tb1_H0211"
        SQLtxt += ",tb1.H0212 As tb1_H0212"
        SQLtxt += ",tb1.H0213 As tb1_H0213"
        SQLtxt += ",tb1.H0221 As tb1_H0221"
        SQLtxt += ",tb1.H0222 As tb1_H0222"
        SQLtxt += ",tb1.H0223 As tb1_H0223"
        SQLtxt += ",tb1.H0231 As tb1_H0231"
        SQLtxt += ",tb1.H0232 As tb1_H0232"
        SQLtxt += ",tb1.H0233 As tb1_H0233"
        SQLtxt += ",tb1.H0234 As tb1_H0234"
        SQLtxt += ",tb1.H0235 As tb1_H0235"
        SQLtxt += ",tb1.H0311 As tb1_H0311"
        SQLtxt += ",tb1.H0312 As tb1_H0312"
        SQLtxt += ",tb1.H0313 As tb1_H0313"
        SQLtxt += ",tb1.H0321 As tb1_H0321"
        SQLtxt += ",tb1.H0322 As tb1_H0322"
        SQLtxt += ",tb1.H0323 As tb1_H0323"
        SQLtxt += ",tb1.H0331 As tb1_H0331"
        SQLtxt += ",tb1.H0332 As tb1_H0332"
        SQLtxt += ",tb1.H0333 As tb1_H0333"
        SQLtxt += ",tb1.H0334 As tb1_H0334"
        SQLtxt += ",tb1.H0335 As tb1_H0335"
        SQLtxt += ",tb1.H0411 As tb1_H0411"
        SQLtxt += ",tb1.H0412 As tb1_H0412"
        SQLtxt += ",tb1.H0413 As tb1_H0413"
        SQLtxt += ",tb1.H0421 As tb1_H0421"
        SQLtxt += ",tb1.H0422 As tb1_H0422"
        SQLtxt += ",tb1.H0423 As tb1_H0423"
        SQLtxt += ",tb1.H0431 As tb1_H0431"
        SQLtxt += ",tb1.H0432 As tb1_H0432"
        SQLtxt += ",tb1.H0433 As tb1_H0433"
        SQLtxt += ",tb1.H0434 As tb1_H0434"
        SQLtxt += ",tb1.H0435 As tb1_H0435"
        SQLtxt += ",tb1.H0511 As tb1_H0511"
        SQLtxt += ",tb1.H0512 As tb1_H0512"
        SQLtxt += ",tb1.H0513 As tb1_H0513"
        SQLtxt += ",tb1.H0521 As tb1_H0521"
        SQLtxt += ",tb1.H0522 As tb1_H0522"
        SQLtxt += ",tb1.H0523 As tb1_H0523"
        SQLtxt += ",tb1.H0531 As tb1_H0531"
        SQLtxt += ",tb1.H0532 As tb1_H0532"
        SQLtxt += ",tb1.H0533 As tb1_H0533"
        SQLtxt += ",tb1.H0534 As tb1_H0534"
        SQLtxt += ",tb1.H0535 As tb1_H0535"
        SQLtxt += " from HENY112 As tb1 "
        ' Quotes in the year are doubled before it is embedded. TCD and HCD go through CLng, so a
        ' non-numeric argument throws here, before the output file is created. With g選択=0, only
        ' the row whose HCD equals pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is returned. With g選択=1, the HCD argument is
        ' ignored and every row whose 保険者マスタ SEL is 1 is returned. In both modes, HCD must lie
        ' between 300 and 887.
        SQLtxt += " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " _
                    & " and " _
                    & " tb1.TCD=" & CLng(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " _
                    & " and " _
                    & " ((tb1.HCD=" & CLng(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) " _
                    & "or " _
                    & " (" _
                    & "(select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " _
                    & " and " & g選択 & "=1" _
                    & ")) " _
                    & "and tb1.HCD between 300 and 887 "
        ' Rows come back grouped by year and then by HCD, so the CSV lines appear in that order.
        SQLtxt += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' The function returns True only when control reaches the end of the method. Any failure
        ' leaves by an exception, so the False set here is never what a caller receives.
        HY1002CV = False                        'パラメータＯＫ

        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' The writer is created outside the Try. If it cannot open the path, the exception is not
        ' wrapped, and the Finally block, the count check and the Reader cleanup do not run.
        Dim reStream As New StreamWriter(pPATH, False, enc)
        ' fileOpen stays True while the writer is open, so Finally closes it only when the normal
        ' Close was not reached.
        fileOpen = True
        Try

            HENSU = ""
            ' The header has 3 descriptive columns followed by 55 H columns in the same order as
            ' the SELECT list. Each data line must produce these 58 fields in the same sequence.
            HENSU += """年度"""                      '1
            HENSU += ",""保険者番号"""
            HENSU += ",""保険者名"""
            HENSU += ",""H0111"""
            HENSU += ",""H0112"""
            HENSU += ",""H0113"""
            HENSU += ",""H0121"""
            HENSU += ",""H0122"""
            HENSU += ",""H0123"""
            HENSU += ",""H0131"""
            HENSU += ",""H0132"""
            HENSU += ",""H0133"""
            HENSU += ",""H0134"""
            HENSU += ",""H0135"""
            HENSU += ",""H0211"""
            HENSU += ",""H0212"""
            HENSU += ",""H0213"""
            HENSU += ",""H0221"""
            HENSU += ",""H0222"""
            HENSU += ",""H0223"""
            HENSU += ",""H0231"""
            HENSU += ",""H0232"""
            HENSU += ",""H0233"""
            HENSU += ",""H0234"""
            HENSU += ",""H0235"""
            HENSU += ",""H0311"""
            HENSU += ",""H0312"""
            HENSU += ",""H0313"""
            HENSU += ",""H0321"""
            HENSU += ",""H0322"""
            HENSU += ",""H0323"""
            HENSU += ",""H0331"""
            HENSU += ",""H0332"""
            HENSU += ",""H0333"""
            HENSU += ",""H0334"""
            HENSU += ",""H0335"""
            HENSU += ",""H0411"""
            HENSU += ",""H0412"""
            HENSU += ",""H0413"""
            HENSU += ",""H0421"""
            HENSU += ",""H0422"""
            HENSU += ",""H0423"""
            HENSU += ",""H0431"""
            HENSU += ",""H0432"""
            HENSU += ",""H0433"""
            HENSU += ",""H0434"""
            HENSU += ",""H0435"""
            HENSU += ",""H0511"""
            HENSU += ",""H0512"""
            HENSU += ",""H0513"""
            HENSU += ",""H0521"""
            HENSU += ",""H0522"""
            HENSU += ",""H0523"""
            HENSU += ",""H0531"""
            HENSU += ",""H0532"""
            HENSU += ",""H0533"""
            HENSU += ",""H0534"""
            HENSU += ",""H0535"""
            reStream.WriteLine(HENSU)
            ' The query runs only after the header has been written. So even when the query
            ' returns no rows, a header-only file exists until the Finally block removes it.
            Reader = DBJ.ExecuteSql2(SQLtxt, -1)          'SQL実行
            ' With no rows, the loop is skipped and CNT stays 0, which makes the Finally block
            ' delete the file.
            If Reader.HasRows Then
                Do While Reader.Read()
                    HENSU = ""
                    ' Only the one year value compared here is moved forward five months before
                    ' conversion, so its era label is computed from the shifted date. Every other
                    ' year is converted as stored.
                    If Reader.Item("tb1_NENDO") = "2019/01/01" Then
                        HENSU += """" & GetWareki2(CStr(DateAdd("M", 5, Reader.Item("tb1_NENDO"))), "ggJJ年度") & """"
                    Else
                        HENSU += """" & GetWareki2(CStr(Reader.Item("tb1_NENDO")), "ggJJ年度") & """"
                    End If
                    ' Val followed by the "000" format pads the code to three digits, for example
                    ' 7 becomes "007". Values inside the queried range already have three digits.
                    HENSU += "," & Val(Reader.Item("tb1_HCD")).ToString("000")
                    ' The name is written in double quotes only when the lookup on TCD and HCD
                    ' returns a non-null, non-empty value. A DBNull result or an empty name leaves
                    ' the field empty and unquoted, so the column count stays the same.
                    HENSU += "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & Reader.Item("tb1_TCD") & " AND " & "HCD" & "=" & Reader.Item("tb1_HCD"))) = False, If(Refer("保険者マスタ", "HNM", "TCD=" & Reader.Item("tb1_TCD") & " AND " & "HCD" & "=" & Reader.Item("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & Reader.Item("tb1_TCD") & " AND " & "HCD" & "=" & Reader.Item("tb1_HCD")) & """", ""), "")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0111")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0112")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0113")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0121")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0122")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0123")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0131")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0132")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0133")
                    ' The 34 column of each group is parsed as a Decimal and written with exactly
                    ' four decimal places, for example 1.5 becomes "1.5000". The other value
                    ' columns are written as the reader returns them.
                    HENSU = HENSU & "," & Decimal.Parse(CStr(Reader.Item("tb1_H0134"))).ToString("0.0000")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0135")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0211")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0212")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0213")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0221")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0222")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0223")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0231")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0232")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0233")
                    HENSU = HENSU & "," & Decimal.Parse(CStr(Reader.Item("tb1_H0234"))).ToString("0.0000")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0235")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0311")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0312")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0313")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0321")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0322")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0323")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0331")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0332")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0333")
                    HENSU = HENSU & "," & Decimal.Parse(CStr(Reader.Item("tb1_H0334"))).ToString("0.0000")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0335")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0411")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0412")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0413")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0421")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0422")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0423")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0431")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0432")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0433")
                    HENSU = HENSU & "," & Decimal.Parse(CStr(Reader.Item("tb1_H0434"))).ToString("0.0000")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0435")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0511")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0512")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0513")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0521")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0522")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0523")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0531")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0532")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0533")
                    HENSU = HENSU & "," & Decimal.Parse(CStr(Reader.Item("tb1_H0534"))).ToString("0.0000")
                    HENSU = HENSU & "," & Reader.Item("tb1_H0535")

                    ' Each assembled line passes through CNM_CUT before it is written. The counter
                    ' is incremented only after the write call has returned.
                    reStream.WriteLine(CNM_CUT(HENSU))
                    CNT = CNT + 1

                Loop
            End If
            ' On the normal path the writer is closed here and fileOpen is cleared, which stops
            ' the Finally block from closing it a second time.
            reStream.Close()
            fileOpen = False
        Catch ex As Exception
            ' The original exception is kept as InnerException. The message gets the function name
            ' as a prefix so the caller can tell which table output failed.
            Throw New Exception("HY1002CV " & ex.Message, ex)
        Finally
            ' This close is reached only when an exception left the Try before the normal Close
            ' ran.
            If fileOpen = True Then
                reStream.Close()
            End If
            ' This check also runs while an exception is propagating. If the failure happened
            ' after some rows were written, the partial file is kept and those rows are still
            ' added to HENCNT. If no rows were written, the file is removed, so a caller sees no
            ' file for an empty result.
            If CNT = 0 And System.IO.File.Exists(pPATH) = True Then
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT accumulates across calls. With two successful calls writing 4 and 3 rows,
                ' it grows by 7. A call that writes nothing leaves it unchanged.
                HENCNT = HENCNT + CNT
            End If
            ' The reader stays Nothing if the query was never reached, for example when the header
            ' write failed. This check prevents a null dereference during cleanup.
            If Reader IsNot Nothing Then
                Reader.Dispose()
            End If
        End Try
        ' True is returned for both outcomes: a written file and an empty result whose file was
        ' deleted. Callers must use HENCNT or File.Exists to tell these two cases apart.
        HY1002CV = True
    End Function

End Class
