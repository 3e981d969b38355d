' Exports the HENY071 rows for one year and one prefecture code to a CSV file in code page 932: a
' header line, then one line per insurer row. HY0601CV builds the SELECT, opens the file and
' writes the header, then reads rows through DBJ.ExecuteSql2. Each row is formatted, passed
' through CNM_CUT and written. When it finishes, the file is deleted if no data line was written;
' otherwise the number of lines is added to the class-level counter HENCNT. Errors raised inside
' the Try are rethrown with the method name in front.
Partial Public Class FPDCLASShcsvH30
    ''' <summary>
    ''' 変換-002 H301
    ''' </summary>
    Public Function HY0601CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Starts as Nothing so the Finally block disposes the reader only if the query actually
        ' returned one.
        Dim RR As System.Data.Odbc.OdbcDataReader = Nothing
        Dim SQLSTR As String = ""
        Dim OUTrecord As String = ""
        ' True while SW is open and not yet closed, so the Finally block closes it on the error
        ' path but does not close it a second time after a normal close.
        Dim ファイル書込み As Boolean = False
        ' Counts the data lines written (the header is not counted); the Finally block uses it to
        ' choose between deleting the file and adding to HENCNT.
        Dim cnt As Integer = 0

        ' Every column is selected under a tb1_ alias, and the read loop looks values up by these
        ' aliases, so a rename must be made in both places.
        SQLSTR = "SELECT "
        SQLSTR = SQLSTR & " tb1.TCD As tb1_TCD"
        SQLSTR = SQLSTR & ",tb1.NENDO As tb1_NENDO"
        SQLSTR = SQLSTR & ",tb1.HCD As tb1_HCD"
        SQLSTR = SQLSTR & ",tb1.H0011 As tb1_H0011"
        SQLSTR = SQLSTR & ",tb1.H0012 As tb1_H0012"
        SQLSTR = SQLSTR & ",tb1.H0013 As tb1_H0013"
        SQLSTR = SQLSTR & ",tb1.H0021 As tb1_H0021"
        SQLSTR = SQLSTR & ",tb1.H0031 As tb1_H0031"
        SQLSTR = SQLSTR & ",tb1.H0032 As tb1_H0032"
        SQLSTR = SQLSTR & ",tb1.H0033 As tb1_H0033"
        SQLSTR = SQLSTR & ",tb1.H0041 As tb1_H0041"
        SQLSTR = SQLSTR & ",tb1.H0043 As tb1_H0043"
        SQLSTR = SQLSTR & ",tb1.H0051 As tb1_H0051"
        SQLSTR = SQLSTR & ",tb1.H0052 As tb1_H0052"
        SQLSTR = SQLSTR & ",tb1.H0053 As tb1_H0053"
        SQLSTR = SQLSTR & ",tb1.H0061 As tb1_H0061"
        SQLSTR = SQLSTR & ",tb1.H0071 As tb1_H0071"
        SQLSTR = SQLSTR & ",tb1.H0073 As tb1_H0073"
        SQLSTR = SQLSTR & ",tb1.H0074 As tb1_H0074"
        ' Read as H0081_A here, but the header labels this column H0081.
        SQLSTR = SQLSTR & ",tb1.H0081_A As tb1_H0081_A"
        SQLSTR = SQLSTR & ",tb1.H0092 As tb1_H0092"
        SQLSTR = SQLSTR & ",tb1.H0372 As tb1_H0372"
        SQLSTR = SQLSTR & ",tb1.H0102 As tb1_H0102"
        SQLSTR = SQLSTR & ",tb1.H0112 As tb1_H0112"
        SQLSTR = SQLSTR & ",tb1.H0122 As tb1_H0122"
        SQLSTR = SQLSTR & ",tb1.H0134 As tb1_H0134"
        SQLSTR = SQLSTR & ",tb1.H0144 As tb1_H0144"
        SQLSTR = SQLSTR & ",tb1.H0154 As tb1_H0154"
        SQLSTR = SQLSTR & ",tb1.H0164 As tb1_H0164"
        SQLSTR = SQLSTR & ",tb1.H0174 As tb1_H0174"
        SQLSTR = SQLSTR & ",tb1.H0184 As tb1_H0184"
        SQLSTR = SQLSTR & ",tb1.H0192 As tb1_H0192"
        SQLSTR = SQLSTR & ",tb1.H0382 As tb1_H0382"
        SQLSTR = SQLSTR & ",tb1.H0202 As tb1_H0202"
        SQLSTR = SQLSTR & ",tb1.H0212 As tb1_H0212"
        SQLSTR = SQLSTR & ",tb1.H0222 As tb1_H0222"
        SQLSTR = SQLSTR & ",tb1.H0234 As tb1_H0234"
        SQLSTR = SQLSTR & ",tb1.H0244 As tb1_H0244"
        SQLSTR = SQLSTR & ",tb1.H0254 As tb1_H0254"
        SQLSTR = SQLSTR & ",tb1.H0264 As tb1_H0264"
        SQLSTR = SQLSTR & ",tb1.H0274 As tb1_H0274"
        SQLSTR = SQLSTR & ",tb1.H0284 As tb1_H0284"
        SQLSTR = SQLSTR & ",tb1.H0291 As tb1_H0291"
        SQLSTR = SQLSTR & ",tb1.H0292 As tb1_H0292"
        SQLSTR = SQLSTR & ",tb1.H0293 As tb1_H0293"
        SQLSTR = SQLSTR & ",tb1.H0301 As tb1_H0301"
        SQLSTR = SQLSTR & ",tb1.H0311 As tb1_H0311"
        SQLSTR = SQLSTR & ",tb1.H0313 As tb1_H0313"
        SQLSTR = SQLSTR & ",tb1.H0314 As tb1_H0314"
        SQLSTR = SQLSTR & ",tb1.H0321 As tb1_H0321"
        SQLSTR = SQLSTR & ",tb1.H0331 As tb1_H0331"
        SQLSTR = SQLSTR & ",tb1.H0332 As tb1_H0332"
        SQLSTR = SQLSTR & ",tb1.H0333 As tb1_H0333"
        SQLSTR = SQLSTR & ",tb1.H0334 As tb1_H0334"
        SQLSTR = SQLSTR & ",tb1.H0341 As tb1_H0341"
        SQLSTR = SQLSTR & ",tb1.H0342 As tb1_H0342"
        SQLSTR = SQLSTR & ",tb1.H0343 As tb1_H0343"
        SQLSTR = SQLSTR & ",tb1.H0344 As tb1_H0344"
        SQLSTR = SQLSTR & ",tb1.H0351 As tb1_H0351"
        SQLSTR = SQLSTR & ",tb1.H0352 As tb1_H0352"
        SQLSTR = SQLSTR & ",tb1.H0353 As tb1_H0353"
        SQLSTR = SQLSTR & ",tb1.H0354 As tb1_H0354"

        SQLSTR = SQLSTR & " from HENY071 As tb1 "
        ' The year is compared as a quoted string, with any single quote doubled so it stays
        ' inside the literal.
        SQLSTR = SQLSTR & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' "
        ' Val turns the text into a number before it goes into the SQL, so "13" becomes 13 and
        ' text with no leading digits becomes 0.
        SQLSTR = SQLSTR & " and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ).ToString() & " "
        ' g選択 is written into the SQL as a literal. With 0, only the single insurer number passed
        ' in matches. With 1, every insurer whose 保険者マスタ row for the same TCD and HCD has SEL=1
        ' matches. With any other value neither branch is true and no rows come back. Both modes
        ' are also limited to HCD 300 through 887 inclusive.
        SQLSTR = SQLSTR & " and  ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ).ToString() & "  and " & g選択 & "=0) or " _
                     & " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " _
                     & " and " & g選択 & "=1))" _
                     & " and tb1.HCD between 300 and 887 "
        ' Rows come out ordered by year and then by insurer number, and are written in that order.
        SQLSTR = SQLSTR & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' Stays False until the last line; failures leave by exception rather than by returning
        ' False.
        HY0601CV = False

        ' The second argument False overwrites any existing file. The writer is created outside
        ' the Try, so a failure to open the path is not prefixed with the method name.
        Dim SW As New System.IO.StreamWriter(pPATH, False, System.Text.Encoding.GetEncoding(932))
        ファイル書込み = True
        Try

            '文字列項目分編集()
            '見出し作成
            Dim ITM As String = ""
            '年度()
            ITM = ITM & ("""年度""")
            '保険者番号()
            ITM = ITM & (",""保険者番号""")
            '保険者名()
            ITM = ITM & (",""保険者名""")

            ' The 59 labels from here onward must line up one for one with the 59 values appended
            ' in the read loop, after the three leading year, number and name columns.
            ITM = ITM & (",""H0011""")
            ITM = ITM & (",""H0012""")
            ITM = ITM & (",""H0013""")
            ITM = ITM & (",""H0021""")
            ITM = ITM & (",""H0031""")
            ITM = ITM & (",""H0032""")
            ITM = ITM & (",""H0033""")
            ITM = ITM & (",""H0041""")
            ITM = ITM & (",""H0043""")
            ITM = ITM & (",""H0051""")
            ITM = ITM & (",""H0052""")
            ITM = ITM & (",""H0053""")
            ITM = ITM & (",""H0061""")
            ITM = ITM & (",""H0071""")
            ITM = ITM & (",""H0073""")
            ITM = ITM & (",""H0074""")
            ITM = ITM & (",""H0081""")
            ITM = ITM & (",""H0092""")
            ITM = ITM & (",""H0372""")
            ITM = ITM & (",""H0102""")
            ITM = ITM & (",""H0112""")
            ITM = ITM & (",""H0122""")
            ITM = ITM & (",""H0134""")
            ITM = ITM & (",""H0144""")
            ITM = ITM & (",""H0154""")
            ITM = ITM & (",""H0164""")
            ITM = ITM & (",""H0174""")
            ITM = ITM & (",""H0184""")
            ITM = ITM & (",""H0192""")
            ITM = ITM & (",""H0382""")
            ITM = ITM & (",""H0202""")
            ITM = ITM & (",""H0212""")
            ITM = ITM & (",""H0222""")
            ITM = ITM & (",""H0234""")
            ITM = ITM & (",""H0244""")
            ITM = ITM & (",""H0254""")
            ITM = ITM & (",""H0264""")
            ITM = ITM & (",""H0274""")
            ITM = ITM & (",""H0284""")
            ITM = ITM & (",""H0291""")
            ITM = ITM & (",""H0292""")
            ITM = ITM & (",""H0293""")
            ITM = ITM & (",""H0301""")
            ITM = ITM & (",""H0311""")
            ITM = ITM & (",""H0313""")
            ITM = ITM & (",""H0314""")
            ITM = ITM & (",""H0321""")
            ITM = ITM & (",""H0331""")
            ITM = ITM & (",""H0332""")
            ITM = ITM & (",""H0333""")
            ITM = ITM & (",""H0334""")
            ITM = ITM & (",""H0341""")
            ITM = ITM & (",""H0342""")
            ITM = ITM & (",""H0343""")
            ITM = ITM & (",""H0344""")
            ITM = ITM & (",""H0351""")
            ITM = ITM & (",""H0352""")
            ITM = ITM & (",""H0353""")
            ITM = ITM & (",""H0354""")

            ' The header is written before the query runs, so the file always exists at this
            ' point; the Finally block removes it if no data lines follow.
            SW.WriteLine(ITM)


            ' Nothing in this method explains the -1 argument; it is passed through as is.
            RR = DBJ.ExecuteSql2(SQLSTR, -1)
            ' With no rows the loop is skipped and cnt stays 0, which leads to the file being
            ' deleted.
            If (RR.HasRows = True) Then
                '件数カウント（書込み有）
                Do Until RR.Read = False

                    OUTrecord = ""
                    ' Only the stored value 2019/01/01 is shifted, by five months to 2019/06/01,
                    ' before being converted with the ggJJ年度 format. Every other year value is
                    ' converted unchanged.
                    If (RR("tb1_NENDO") = "2019/01/01") Then
                        OUTrecord = OUTrecord & """" & GetWareki2(DateAdd("M", 5, RR("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        OUTrecord = OUTrecord & """" & GetWareki2(RR("tb1_NENDO"), "ggJJ年度") & """"
                    End If

                    ' The insurer number is written unquoted and padded to three digits, so 5
                    ' gives "005" and 312 gives "312".
                    OUTrecord = OUTrecord & "," & Val(RR("tb1_HCD")).ToString("000")

                    ' Looks up the insurer name in 保険者マスタ by TCD and HCD and quotes it. A DBNull
                    ' or empty name gives an empty, unquoted field. Refer can run up to three
                    ' times for the same key.
                    OUTrecord = OUTrecord & "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & RR("tb1_TCD") & " AND " & "HCD" & "=" & RR("tb1_HCD"))), "" _
                                             , If(Refer("保険者マスタ", "HNM", "TCD=" & RR("tb1_TCD") & " AND " & "HCD" & "=" & RR("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & RR("tb1_TCD") & " AND " & "HCD" & "=" & RR("tb1_HCD")) & """", ""))

                    ' These values are appended as they come from the reader, with no quoting or
                    ' formatting.
                    OUTrecord = OUTrecord & "," & RR("tb1_H0011")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0012")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0013")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0021")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0031")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0032")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0033")
                    ' H0041 and H0043 are parsed as Decimal and written with exactly three
                    ' decimals, so 1.5 becomes "1.500". A value that does not parse throws, which
                    ' ends up in the Catch block.
                    OUTrecord = OUTrecord & "," & Decimal.Parse(RR("tb1_H0041")).ToString("0.000")
                    OUTrecord = OUTrecord & "," & Decimal.Parse(RR("tb1_H0043")).ToString("0.000")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0051")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0052")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0053")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0061")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0071")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0073")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0074")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0081_A")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0092")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0372")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0102")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0112")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0122")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0134")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0144")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0154")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0164")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0174")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0184")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0192")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0382")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0202")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0212")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0222")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0234")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0244")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0254")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0264")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0274")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0284")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0291")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0292")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0293")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0301")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0311")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0313")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0314")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0321")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0331")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0332")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0333")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0334")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0341")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0342")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0343")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0344")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0351")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0352")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0353")
                    OUTrecord = OUTrecord & "," & RR("tb1_H0354")

                    ' CNM_CUT is applied to data lines only; the header line is written without
                    ' it.
                    SW.WriteLine(CNM_CUT(OUTrecord))
                    cnt = cnt + 1
                Loop
            End If
            ' On the normal path the writer is closed here and the flag is cleared, so the Finally
            ' block skips its own close.
            SW.Close()
            ファイル書込み = False

        Catch ex As Exception
            ' The original exception is kept as the inner exception; only the message gets the
            ' method name prefix.
            Throw New Exception("HY0601CV " & ex.Message, ex)
        Finally
            ' Runs only on the error path, so the file handle is released before the delete check
            ' below.
            If ファイル書込み = True Then
                SW.Close()
            End If
            ' If there are no data lines, the file is deleted even on the error path. If an
            ' exception occurs after some lines, the partial file stays and those lines are still
            ' added to HENCNT.
            If cnt = 0 And System.IO.File.Exists(pPATH) = True Then
                System.IO.File.Delete(pPATH)
            Else
                HENCNT = HENCNT + cnt
            End If
            ' The reader is disposed whether the loop finished or stopped on an exception.
            If RR IsNot Nothing Then
                RR.Dispose()
            End If
        End Try

        ' True is returned both when rows were written and when none matched and the file was
        ' deleted; callers can tell these apart only through HENCNT or whether the file exists.
        HY0601CV = True

    End Function

End Class
