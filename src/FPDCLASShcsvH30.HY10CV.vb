Imports System.Data.Odbc
Imports System.IO
Imports System.Text

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' Writes one CSV of per-insurer figures for a fiscal year and prefecture. With g選択 = 0 it
    ''' exports only the insurer pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. With g選択 = 1 it exports every insurer whose SEL is 1
    ''' in the 保険者マスタ table. Failures surface as an exception, so True is returned only on success.
    ''' </summary>
    Function HY10CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean

        ' Exports HENY11 rows for insurer numbers 1 to 299 into a Shift-JIS CSV file, following
        ' the same pattern as HY1002CV and HY11CV. A SELECT string with aliased columns is built
        ' first. The writer is then opened and a quoted header is written. DBJ.ExecuteSql2 returns
        ' a reader whose rows are formatted one per line and passed through CNM_CUT. The header,
        ' the SELECT list and the row builder must list the columns in the same order. In Finally
        ' the writer is closed, and a file with no detail rows is deleted; otherwise the row count
        ' is added to the class-level HENCNT that these exports share.
        Dim RS As OdbcDataReader = Nothing
        Dim SQLtxt As String = ""
        Dim wLine As String = ""
        Dim fileOpen As Boolean = False
        ' Counts only the detail lines written by this call. It is added to HENCNT once, in
        ' Finally, so the shared total is not changed row by row.
        Dim WHENCNT As Integer = 0
        ' Each column gets a tb1_ alias, and the row loop reads values by those alias names, so
        ' renaming a column here means changing the matching RS lookup as well.
        SQLtxt = "SELECT "
        SQLtxt = SQLtxt & " tb1.TCD As tb1_TCD"
        SQLtxt = SQLtxt & ",tb1.NENDO As tb1_NENDO"
        SQLtxt = SQLtxt & ",tb1.HCD As tb1_HCD"
        SQLtxt = SQLtxt & ",tb1.H0111 As tb1_H0111"
        SQLtxt = SQLtxt & ",tb1.H0112 As tb1_H0112"
        SQLtxt = SQLtxt & ",tb1.H0113 As tb1_H0113"
        SQLtxt = SQLtxt & ",tb1.H0121 As tb1_H0121"
        SQLtxt = SQLtxt & ",tb1.H0122 As tb1_H0122"
        SQLtxt = SQLtxt & ",tb1.H0123 As tb1_H0123"
        SQLtxt = SQLtxt & ",tb1.H0131 As tb1_H0131"
        SQLtxt = SQLtxt & ",tb1.H0132 As tb1_H0132"
        SQLtxt = SQLtxt & ",tb1.H0133 As tb1_H0133"
        SQLtxt = SQLtxt & ",tb1.H0134 As tb1_H0134"
        SQLtxt = SQLtxt & ",tb1.H0135 As tb1_H0135"
        ' H0161 and H0162 come after H0135 in the first block, and each later block likewise ends
        ' with its xx61 and xx62 pair. HY1002CV, which reads HENY112, has no such pair.
        SQLtxt = SQLtxt & ",tb1.H0161 As tb1_H0161"
        SQLtxt = SQLtxt & ",tb1.H0162 As tb1_H0162"
        SQLtxt = SQLtxt & ",tb1.H0211 As tb1_H0211"
        SQLtxt = SQLtxt & ",tb1.H0212 As tb1_H0212"
        SQLtxt = SQLtxt & ",tb1.H0213 As tb1_H0213"
        SQLtxt = SQLtxt & ",tb1.H0221 As tb1_H0221"
        SQLtxt = SQLtxt & ",tb1.H0222 As tb1_H0222"
        SQLtxt = SQLtxt & ",tb1.H0223 As tb1_H0223"
        SQLtxt = SQLtxt & ",tb1.H0231 As tb1_H0231"
        SQLtxt = SQLtxt & ",tb1.H0232 As tb1_H0232"
        SQLtxt = SQLtxt & ",tb1.H0233 As tb1_H0233"
        SQLtxt = SQLtxt & ",tb1.H0234 As tb1_H0234"
        SQLtxt = SQLtxt & ",tb1.H0235 As tb1_H0235"
        SQLtxt = SQLtxt & ",tb1.H0261 As tb1_H0261"
        SQLtxt = SQLtxt & ",tb1.H0262 As tb1_H0262"
        SQLtxt = SQLtxt & ",tb1.H0311 As tb1_H0311"
        SQLtxt = SQLtxt & ",tb1.H0312 As tb1_H0312"
        SQLtxt = SQLtxt & ",tb1.H0313 As tb1_H0313"
        SQLtxt = SQLtxt & ",tb1.H0321 As tb1_H0321"
        SQLtxt = SQLtxt & ",tb1.H0322 As tb1_H0322"
        SQLtxt = SQLtxt & ",tb1.H0323 As tb1_H0323"
        SQLtxt = SQLtxt & ",tb1.H0331 As tb1_H0331"
        SQLtxt = SQLtxt & ",tb1.H0332 As tb1_H0332"
        SQLtxt = SQLtxt & ",tb1.H0333 As tb1_H0333"
        SQLtxt = SQLtxt & ",tb1.H0334 As tb1_H0334"
        SQLtxt = SQLtxt & ",tb1.H0335 As tb1_H0335"
        SQLtxt = SQLtxt & ",tb1.H0361 As tb1_H0361"
        SQLtxt = SQLtxt & ",tb1.H0362 As tb1_H0362"
        SQLtxt = SQLtxt & ",tb1.H0411 As tb1_H0411"
        SQLtxt = SQLtxt & ",tb1.H0412 As tb1_H0412"
        SQLtxt = SQLtxt & ",tb1.H0413 As tb1_H0413"
        SQLtxt = SQLtxt & ",tb1.H0421 As tb1_H0421"
        SQLtxt = SQLtxt & ",tb1.H0422 As tb1_H0422"
        SQLtxt = SQLtxt & ",tb1.H0423 As tb1_H0423"
        SQLtxt = SQLtxt & ",tb1.H0431 As tb1_H0431"
        SQLtxt = SQLtxt & ",tb1.H0432 As tb1_H0432"
        SQLtxt = SQLtxt & ",tb1.H0433 As tb1_H0433"
        SQLtxt = SQLtxt & ",tb1.H0434 As tb1_H0434"
        SQLtxt = SQLtxt & ",tb1.H0435 As tb1_H0435"
        SQLtxt = SQLtxt & ",tb1.H0461 As tb1_H0461"
        SQLtxt = SQLtxt & ",tb1.H0462 As tb1_H0462"
        SQLtxt = SQLtxt & ",tb1.H0511 As tb1_H0511"
        SQLtxt = SQLtxt & ",tb1.H0512 As tb1_H0512"
        SQLtxt = SQLtxt & ",tb1.H0513 As tb1_H0513"
        SQLtxt = SQLtxt & ",tb1.H0521 As tb1_H0521"
        SQLtxt = SQLtxt & ",tb1.H0522 As tb1_H0522"
        SQLtxt = SQLtxt & ",tb1.H0523 As tb1_H0523"
        SQLtxt = SQLtxt & ",tb1.H0531 As tb1_H0531"
        SQLtxt = SQLtxt & ",tb1.H0532 As tb1_H0532"
        SQLtxt = SQLtxt & ",tb1.H0533 As tb1_H0533"
        SQLtxt = SQLtxt & ",tb1.H0534 As tb1_H0534"
        SQLtxt = SQLtxt & ",tb1.H0535 As tb1_H0535"
        SQLtxt = SQLtxt & ",tb1.H0561 As tb1_H0561"
        SQLtxt = SQLtxt & ",tb1.H0562 As tb1_H0562"
        ' Eleven trailing columns, H0051 through H0082, follow the five numbered blocks. With 13
        ' columns per block, the data part totals 5 × 13 + 11 = 76 fields.
        SQLtxt = SQLtxt & ",tb1.H0051 As tb1_H0051"
        SQLtxt = SQLtxt & ",tb1.H0052 As tb1_H0052"
        SQLtxt = SQLtxt & ",tb1.H0053 As tb1_H0053"
        SQLtxt = SQLtxt & ",tb1.H0061 As tb1_H0061"
        SQLtxt = SQLtxt & ",tb1.H0062 As tb1_H0062"
        SQLtxt = SQLtxt & ",tb1.H0063 As tb1_H0063"
        SQLtxt = SQLtxt & ",tb1.H0071 As tb1_H0071"
        SQLtxt = SQLtxt & ",tb1.H0072 As tb1_H0072"
        SQLtxt = SQLtxt & ",tb1.H0073 As tb1_H0073"
        SQLtxt = SQLtxt & ",tb1.H0081 As tb1_H0081"
        SQLtxt = SQLtxt & ",tb1.H0082 As tb1_H0082"
        ' The table read here is HENY11. The filter below keeps HCD between 1 and 299, while
        ' HY1002CV covers 300 through 887 from HENY112.
        SQLtxt = SQLtxt & " from HENY11 As tb1 "
        ' TCD and HCD go through Val, so text that is not a number becomes 0 and matches no row.
        ' g選択 is inserted as a literal, so the SQL reads "0=0" or "1=1". Any value other than 0 or
        ' 1 selects nothing, and the file is then deleted.
        SQLtxt = SQLtxt & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " _
                        & " and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " _
                        & " and  ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0)" _
                        & " or  ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " _
                        & " and " & g選択 & "=1))" _
                        & " and tb1.HCD between 001 and 299 "
        ' Rows come out by year and then by insurer number, which fixes the CSV row order.
        SQLtxt = SQLtxt & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' The return value starts as False and is set to True only at the end, which is reached
        ' only when no exception left the method.
        HY10CV = False

        Dim EncShiftJIS As Encoding = Encoding.GetEncoding(932)
        ' Append is False, so an existing file at pPATH is overwritten. Code page 932 is
        ' Shift-JIS, the encoding the CSV consumer reads.
        Dim writer As New StreamWriter(pPATH, False, EncShiftJIS)
        ' Tracks whether the writer still needs closing, so Finally does not close it a second
        ' time after the normal path closed it.
        fileOpen = True
        Try
            'ヘッダー
            wLine = ""
            ' The header gives three leading fields (year, insurer number and insurer name), then
            ' the 76 data column names, each in double quotes, for 79 fields in all.
            wLine = wLine & """年度"""
            wLine = wLine & ",""保険者番号"""
            wLine = wLine & ",""保険者名"""
            wLine = wLine & ",""H0111"""
            wLine = wLine & ",""H0112"""
            wLine = wLine & ",""H0113"""
            wLine = wLine & ",""H0121"""
            wLine = wLine & ",""H0122"""
            wLine = wLine & ",""H0123"""
            wLine = wLine & ",""H0131"""
            wLine = wLine & ",""H0132"""
            wLine = wLine & ",""H0133"""
            wLine = wLine & ",""H0134"""
            wLine = wLine & ",""H0135"""
            wLine = wLine & ",""H0161"""
            wLine = wLine & ",""H0162"""
            wLine = wLine & ",""H0211"""
            wLine = wLine & ",""H0212"""
            wLine = wLine & ",""H0213"""
            wLine = wLine & ",""H0221"""
            wLine = wLine & ",""H0222"""
            wLine = wLine & ",""H0223"""
            wLine = wLine & ",""H0231"""
            wLine = wLine & ",""H0232"""
            wLine = wLine & ",""H0233"""
            wLine = wLine & ",""H0234"""
            wLine = wLine & ",""H0235"""
            wLine = wLine & ",""H0261"""
            wLine = wLine & ",""H0262"""
            wLine = wLine & ",""H0311"""
            wLine = wLine & ",""H0312"""
            wLine = wLine & ",""H0313"""
            wLine = wLine & ",""H0321"""
            wLine = wLine & ",""H0322"""
            wLine = wLine & ",""H0323"""
            wLine = wLine & ",""H0331"""
            wLine = wLine & ",""H0332"""
            wLine = wLine & ",""H0333"""
            wLine = wLine & ",""H0334"""
            wLine = wLine & ",""H0335"""
            wLine = wLine & ",""H0361"""
            wLine = wLine & ",""H0362"""
            wLine = wLine & ",""H0411"""
            wLine = wLine & ",""H0412"""
            wLine = wLine & ",""H0413"""
            wLine = wLine & ",""H0421"""
            wLine = wLine & ",""H0422"""
            wLine = wLine & ",""H0423"""
            wLine = wLine & ",""H0431"""
            wLine = wLine & ",""H0432"""
            wLine = wLine & ",""H0433"""
            wLine = wLine & ",""H0434"""
            wLine = wLine & ",""H0435"""
            wLine = wLine & ",""H0461"""
            wLine = wLine & ",""H0462"""
            wLine = wLine & ",""H0511"""
            wLine = wLine & ",""H0512"""
            wLine = wLine & ",""H0513"""
            wLine = wLine & ",""H0521"""
            wLine = wLine & ",""H0522"""
            wLine = wLine & ",""H0523"""
            wLine = wLine & ",""H0531"""
            wLine = wLine & ",""H0532"""
            wLine = wLine & ",""H0533"""
            wLine = wLine & ",""H0534"""
            wLine = wLine & ",""H0535"""
            wLine = wLine & ",""H0561"""
            wLine = wLine & ",""H0562"""
            wLine = wLine & ",""H0051"""
            wLine = wLine & ",""H0052"""
            wLine = wLine & ",""H0053"""
            wLine = wLine & ",""H0061"""
            wLine = wLine & ",""H0062"""
            wLine = wLine & ",""H0063"""
            wLine = wLine & ",""H0071"""
            wLine = wLine & ",""H0072"""
            wLine = wLine & ",""H0073"""
            wLine = wLine & ",""H0081"""
            wLine = wLine & ",""H0082"""
            ' The header is written before the query runs. If the query fails, the file holds only
            ' this line, and Finally deletes it because WHENCNT is still zero.
            writer.WriteLine(wLine)

            '明細
            RS = DBJ.ExecuteSql2(SQLtxt, -1)
            ' With no rows, only the header has been written, and Finally deletes the file.
            If RS.HasRows = True Then
                ' Read is called at the top of each pass, so the loop ends as soon as Read returns
                ' False. HasRows guards the loop, but Read alone would also stop it on an empty
                ' result.
                Do Until RS.Read <> True
                    wLine = ""
                    ' This one tested year-start value is moved five months forward before
                    ' conversion, so the era name in its 年度 label comes from that later date.
                    If RS("tb1_NENDO") = "2019/01/01" Then
                        ' For example, 2019/01/01 plus five months with the "M" interval gives
                        ' 2019/06/01, and that later date is what GetWareki2 receives.
                        wLine = wLine & """" & GetWareki2(DateAdd("M", 5, RS("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' Every other stored year goes to GetWareki2 as read, and the resulting
                        ' label is wrapped in double quotes just as in the shifted case.
                        wLine = wLine & """" & GetWareki2(RS("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    ' Pads the insurer number to three digits, for example 7 becomes "007".
                    wLine = wLine & "," & [Val](RS("tb1_HCD")).ToString("000")

                    ' The name comes from 保険者マスタ by TCD and HCD. It is quoted only when it is
                    ' neither null nor empty. Otherwise the field is left blank, which keeps the
                    ' column count intact.
                    wLine = wLine & "," & If((Not IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")))), If(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) & """", ""), "")

                    ' Data fields are appended as the reader returns them, unquoted, in the same
                    ' order as the header and the SELECT list.
                    wLine = wLine & "," & RS("tb1_H0111")
                    wLine = wLine & "," & RS("tb1_H0112")
                    wLine = wLine & "," & RS("tb1_H0113")
                    wLine = wLine & "," & RS("tb1_H0121")
                    wLine = wLine & "," & RS("tb1_H0122")
                    wLine = wLine & "," & RS("tb1_H0123")
                    wLine = wLine & "," & RS("tb1_H0131")
                    wLine = wLine & "," & RS("tb1_H0132")
                    wLine = wLine & "," & RS("tb1_H0133")
                    ' The *34 columns are printed with four decimals, for example 0.5 gives
                    ' "0.5000". The value must parse as a number. Otherwise the exception ends the
                    ' export.
                    wLine = wLine & "," & Decimal.Parse(RS("tb1_H0134")).ToString("0.0000")
                    wLine = wLine & "," & RS("tb1_H0135")
                    ' The xx61 and xx62 pair follows xx35 in every block, matching where the
                    ' header placed H0161 and H0162.
                    wLine = wLine & "," & RS("tb1_H0161")
                    wLine = wLine & "," & RS("tb1_H0162")
                    wLine = wLine & "," & RS("tb1_H0211")
                    wLine = wLine & "," & RS("tb1_H0212")
                    wLine = wLine & "," & RS("tb1_H0213")
                    wLine = wLine & "," & RS("tb1_H0221")
                    wLine = wLine & "," & RS("tb1_H0222")
                    wLine = wLine & "," & RS("tb1_H0223")
                    wLine = wLine & "," & RS("tb1_H0231")
                    wLine = wLine & "," & RS("tb1_H0232")
                    wLine = wLine & "," & RS("tb1_H0233")
                    ' Only the xx34 values in the five blocks go through Decimal.Parse and the
                    ' four-decimal format. Every other data field is concatenated as it stands.
                    wLine = wLine & "," & Decimal.Parse(RS("tb1_H0234")).ToString("0.0000")
                    wLine = wLine & "," & RS("tb1_H0235")
                    wLine = wLine & "," & RS("tb1_H0261")
                    wLine = wLine & "," & RS("tb1_H0262")
                    wLine = wLine & "," & RS("tb1_H0311")
                    wLine = wLine & "," & RS("tb1_H0312")
                    wLine = wLine & "," & RS("tb1_H0313")
                    wLine = wLine & "," & RS("tb1_H0321")
                    wLine = wLine & "," & RS("tb1_H0322")
                    wLine = wLine & "," & RS("tb1_H0323")
                    wLine = wLine & "," & RS("tb1_H0331")
                    wLine = wLine & "," & RS("tb1_H0332")
                    wLine = wLine & "," & RS("tb1_H0333")
                    wLine = wLine & "," & Decimal.Parse(RS("tb1_H0334")).ToString("0.0000")
                    wLine = wLine & "," & RS("tb1_H0335")
                    wLine = wLine & "," & RS("tb1_H0361")
                    wLine = wLine & "," & RS("tb1_H0362")
                    wLine = wLine & "," & RS("tb1_H0411")
                    wLine = wLine & "," & RS("tb1_H0412")
                    wLine = wLine & "," & RS("tb1_H0413")
                    wLine = wLine & "," & RS("tb1_H0421")
                    wLine = wLine & "," & RS("tb1_H0422")
                    wLine = wLine & "," & RS("tb1_H0423")
                    wLine = wLine & "," & RS("tb1_H0431")
                    wLine = wLine & "," & RS("tb1_H0432")
                    wLine = wLine & "," & RS("tb1_H0433")
                    wLine = wLine & "," & Decimal.Parse(RS("tb1_H0434")).ToString("0.0000")
                    wLine = wLine & "," & RS("tb1_H0435")
                    wLine = wLine & "," & RS("tb1_H0461")
                    wLine = wLine & "," & RS("tb1_H0462")
                    wLine = wLine & "," & RS("tb1_H0511")
                    wLine = wLine & "," & RS("tb1_H0512")
                    wLine = wLine & "," & RS("tb1_H0513")
                    wLine = wLine & "," & RS("tb1_H0521")
                    wLine = wLine & "," & RS("tb1_H0522")
                    wLine = wLine & "," & RS("tb1_H0523")
                    wLine = wLine & "," & RS("tb1_H0531")
                    wLine = wLine & "," & RS("tb1_H0532")
                    wLine = wLine & "," & RS("tb1_H0533")
                    wLine = wLine & "," & Decimal.Parse(RS("tb1_H0534")).ToString("0.0000")
                    wLine = wLine & "," & RS("tb1_H0535")
                    wLine = wLine & "," & RS("tb1_H0561")
                    wLine = wLine & "," & RS("tb1_H0562")
                    ' The trailing H00xx group closes the line, bringing it to 79 fields to match
                    ' the header.
                    wLine = wLine & "," & RS("tb1_H0051")
                    wLine = wLine & "," & RS("tb1_H0052")
                    wLine = wLine & "," & RS("tb1_H0053")
                    wLine = wLine & "," & RS("tb1_H0061")
                    wLine = wLine & "," & RS("tb1_H0062")
                    wLine = wLine & "," & RS("tb1_H0063")
                    wLine = wLine & "," & RS("tb1_H0071")
                    wLine = wLine & "," & RS("tb1_H0072")
                    wLine = wLine & "," & RS("tb1_H0073")
                    wLine = wLine & "," & RS("tb1_H0081")
                    wLine = wLine & "," & RS("tb1_H0082")
                    ' CNM_CUT is applied to detail lines only. The header is written unchanged.
                    writer.WriteLine(CNM_CUT(wLine))
                    ' Counts written rows. Zero triggers deletion, and a nonzero count is added to
                    ' HENCNT.
                    WHENCNT += 1
                Loop
            End If

            ' Closing here flushes buffered lines to disk before fileOpen is cleared. If the loop
            ' throws, this line is skipped and Finally closes the writer instead.
            writer.Close()
            fileOpen = False

        Catch ex As Exception
            ' Prefixes the function name and keeps the original as the inner exception. Finally
            ' still runs before the exception leaves.
            Throw New Exception("HY10CV " & ex.Message, ex)
        Finally
            ' This runs only on the error path, because the normal path has already cleared
            ' fileOpen. It makes sure the file is no longer held open when File.Delete runs below.
            If fileOpen = True Then
                writer.Close()
            End If
            '対象データ無しの場合、ファイル削除
            If WHENCNT = 0 And System.IO.File.Exists(pPATH) Then
                ' With zero rows the file holds only the header and is removed. After an exception
                ' partway through, WHENCNT is above zero, so the partial file stays and its rows
                ' still count toward HENCNT.
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT is a class member that HY1002CV and HY11CV also add to, so it totals
                ' detail rows across these exports on the same instance.
                HENCNT += WHENCNT
            End If
            ' The reader is disposed last, after the file work, and only when ExecuteSql2 was
            ' reached and returned one.
            If RS IsNot Nothing Then RS.Dispose()
        End Try
        ' This is reached only when the Try block finished without an exception, since the Catch
        ' always rethrows.
        HY10CV = True
    End Function

End Class
