' Builds yearly summary rows in HB03071 from HENY08032 through two work tables, for the year in
' gﾈﾝﾄﾞ and the code in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. HB37集1 fills HENY08WK from seven numbered column sets, and
' HB37集2 groups it into HENY08WK2. HB37集3 adds one HB03071 row with HCD 888 for each NENDO, TCD
' and H0002 found in HENY08WK, and HB37集4 adds each matching HENY08WK2 total onto those rows. The
' calls must run in that order, since each reads tables an earlier one wrote. Every method returns
' True on success or throws an exception prefixed with its own name.
Partial Public Class ClsSum
    Public Function HB37集1() As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing

        Dim pblnRet As Boolean = False
        Dim strSQL As String
        Dim strIns As String
        Dim strDIV As String = "71"
        Dim strCHKKEY As String

        ' HENY08WK is emptied first, so each run rebuilds it from this run's rows alone.
        strSQL = "delete from HENY08WK"
        Try
            db.ExecuteSql(strSQL)
            ' idx1 picks a column set by its two-digit suffix: idx1 = 3 reads H300103, H300203 and
            ' so on. Every set is aliased to the same tb1_ names, so one insert serves all seven
            ' passes, and one source row can yield up to seven work rows.
            For idx1 As Integer = 1 To 7
                strSQL = "select "
                strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
                strSQL = strSQL & ",tb1.TUKI as tb1_TUKI"
                strSQL = strSQL & ",tb1.TCD as tb1_TCD"
                strSQL = strSQL & ",tb1.HCD as tb1_HCD"
                strSQL = strSQL & ",tb1.CHKKEY as tb1_CHKKEY"

                strSQL = strSQL & ",tb1.H3001" & idx1.ToString("d2") & " as tb1_H3001"
                strSQL = strSQL & ",tb1.H3002" & idx1.ToString("d2") & " as tb1_H3002"
                strSQL = strSQL & ",tb1.H3003" & idx1.ToString("d2") & " as tb1_H3003"
                strSQL = strSQL & ",tb1.H3004" & idx1.ToString("d2") & " as tb1_H3004"
                strSQL = strSQL & ",tb1.H3040" & idx1.ToString("d2") & " as tb1_H3040"
                strSQL = strSQL & ",tb1.H3043" & idx1.ToString("d2") & " as tb1_H3043"
                strSQL = strSQL & ",tb1.H3047" & idx1.ToString("d2") & " as tb1_H3047"
                strSQL = strSQL & " from HENY08032 as tb1"
                ' A row is kept only when this pass's H3043 column is nonzero, HCD lies in 300 to
                ' 887, and 報告マスタ has H_ADD = 1 for the same TCD and HCD. As a scalar subquery, it
                ' must find at most one 報告マスタ row per pair.
                strSQL = strSQL + "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                                & "  and " _
                                & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                & " and " _
                                & "  tb1.H3043" & idx1.ToString("d2") & "<>0 " _
                                & " and " _
                                & " tb1.HCD between 300 and 887 " _
                                & " and " _
                                & "  (select H_ADD from 報告マスタ where " _
                                & " TCD = tb1.TCD " _
                                & " and " _
                                & " HCD = tb1.HCD" _
                                & ") " _
                                & " = 1"
                dr = CType(db.ExecuteSql2(strSQL), Odbc.OdbcDataReader)
                If dr.HasRows Then
                    Do While (dr.Read())
                        ' The key is the year of gﾈﾝﾄﾞ, six zeros, TCD in two digits, HCD in three
                        ' and 71. For example, year 2020, TCD 5 and HCD 312 give
                        ' 20200000000531271.
                        strCHKKEY = gﾈﾝﾄﾞ.ToString("yyyy") & "000000" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & String.Format("{0:000}", dr("tb1_HCD")) & "71"

                        strIns = "insert into HENY08WK("
                        strIns = strIns & "  NENDO"
                        strIns = strIns & " ,TUKI"
                        strIns = strIns & " ,TCD"
                        strIns = strIns & " ,HCD"
                        strIns = strIns & " ,DIV"
                        strIns = strIns & " ,CHKKEY"

                        strIns = strIns & " ,H0001"
                        strIns = strIns & " ,H0002"
                        strIns = strIns & " ,H0003"
                        strIns = strIns & " ,H0004"
                        strIns = strIns & " ,H0040"
                        strIns = strIns & " ,H0042"
                        strIns = strIns & " ,H0043"
                        strIns = strIns & " ,H0044"
                        strIns = strIns & " ,H0047"
                        strIns = strIns & " ,H0048"

                        strIns = strIns & ")"

                        strIns = strIns & " values("
                        strIns = strIns & " '" & dr("tb1_NENDO") & "'"
                        ' TUKI is left null, so nothing in the work row records which of the seven
                        ' passes produced it.
                        strIns = strIns & ",null"
                        strIns = strIns & "," & dr("tb1_TCD")
                        strIns = strIns & "," & dr("tb1_HCD")
                        strIns = strIns & "," & strDIV
                        strIns = strIns & ",'" & strCHKKEY & "'"

                        ' Text values are quoted with single quotes doubled. H3043 and H3047 go
                        ' unquoted into H0044 and H0048, and H0042, H0043 and H0047 are fixed at
                        ' 0.
                        strIns = strIns & ",'" & dr("tb1_H3001").ToString().Replace("'", "''") & "'"
                        strIns = strIns & ",'" & dr("tb1_H3002").ToString().Replace("'", "''") & "'"
                        strIns = strIns & ",'" & dr("tb1_H3003").ToString().Replace("'", "''") & "'"
                        strIns = strIns & ",'" & dr("tb1_H3004").ToString().Replace("'", "''") & "'"
                        strIns = strIns & ",'" & dr("tb1_H3040").ToString().Replace("'", "''") & "'"
                        strIns = strIns & "," & 0
                        strIns = strIns & "," & 0
                        strIns = strIns & "," & dr("tb1_H3043")
                        strIns = strIns & "," & 0
                        strIns = strIns & "," & dr("tb1_H3047")
                        strIns = strIns & ");"
                        db.ExecuteSql(strIns)

                    Loop
                End If

                ' Each pass disposes its reader before the next query replaces dr, and the Finally
                ' block disposes whichever reader is still held at the end.
                dr.Dispose()

            Next
            pblnRet = True
        Catch ex As Exception
            ' Any failure is rethrown with the method name in front and the original kept as the
            ' inner exception.
            Throw New Exception("HB37集1 " + ex.Message(), ex)
        Finally
            If dr IsNot Nothing Then dr.Dispose()
        End Try

        Return pblnRet

    End Function
    Public Function HB37集2() As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing

        Dim pblnRet As Boolean = False
        Dim strSQL As String
        Dim strIns As String

        Dim dec0044 As Decimal
        Dim dec0048 As Decimal

        ' HENY08WK2 is rebuilt from scratch on each call.
        strSQL = "delete from HENY08WK2"
        Try
            db.ExecuteSql(strSQL)

            strSQL = "select "
            strSQL = strSQL & " NENDO as tb1_NENDO "
            strSQL = strSQL & ",TCD   as tb1_TCD "
            strSQL = strSQL & ",HCD   as tb1_HCD "
            strSQL = strSQL & ",DIV   as tb1_DIV "
            strSQL = strSQL & ",CHKKEY   as tb1_CHKKEY "
            strSQL = strSQL & ",H0002 as tb1_H0002"
            strSQL = strSQL & ",sum(H0044) as tb1_H0044"
            strSQL = strSQL & ",sum(H0048) as tb1_H0048"
            strSQL = strSQL & " from HENY08WK"
            ' Grouping on every column but the amounts merges the rows HB37集1 wrote for the same
            ' HCD, CHKKEY and H0002 across its seven passes, and it sums H0044 and H0048 for each
            ' group.
            strSQL = strSQL & " group by nendo, tcd, hcd, div, chkkey, H0002;"
            dr = CType(db.ExecuteSql2(strSQL), Odbc.OdbcDataReader)
            If dr.HasRows Then
                Do While (dr.Read())

                    dec0044 = dr("tb1_H0044")
                    dec0048 = dr("tb1_H0048")

                    strIns = "insert into HENY08WK2("
                    strIns = strIns & "  NENDO"
                    strIns = strIns & " ,TUKI"
                    strIns = strIns & " ,TCD"
                    strIns = strIns & " ,HCD"
                    strIns = strIns & " ,DIV"
                    strIns = strIns & " ,CHKKEY"

                    strIns = strIns & " ,H0001"
                    strIns = strIns & " ,H0002"
                    strIns = strIns & " ,H0003"
                    strIns = strIns & " ,H0004"
                    strIns = strIns & " ,H0040"
                    strIns = strIns & " ,H0041"
                    strIns = strIns & " ,H0042"
                    strIns = strIns & " ,H0043"
                    strIns = strIns & " ,H0044"
                    strIns = strIns & " ,H0045"
                    strIns = strIns & " ,H0047"
                    strIns = strIns & " ,H0048"

                    strIns = strIns & ")"

                    strIns = strIns & " values("
                    strIns = strIns & " '" & dr("tb1_NENDO") & "'"
                    strIns = strIns & ",null"
                    strIns = strIns & "," & dr("tb1_TCD")
                    strIns = strIns & "," & dr("tb1_HCD")
                    strIns = strIns & "," & dr("tb1_DIV")
                    strIns = strIns & ",'" & dr("tb1_CHKKEY") & "'"

                    ' Of the text columns, only H0002 is carried over. H0001, H0003, H0004 and
                    ' H0040 become empty strings, and every other numeric column is 0.
                    strIns = strIns & ",''"
                    strIns = strIns & ",'" & dr("tb1_H0002").ToString().Replace("'", "''") & "'"
                    strIns = strIns & ",''"
                    strIns = strIns & ",''"
                    strIns = strIns & ",''"
                    strIns = strIns & "," & 0
                    strIns = strIns & "," & 0
                    strIns = strIns & "," & 0

                    strIns = strIns & "," & dr("tb1_H0044") '刑務所
                    strIns = strIns & "," & 0
                    strIns = strIns & "," & 0
                    strIns = strIns & "," & dr("tb1_H0048") '少年院

                    strIns = strIns & ");"
                    db.ExecuteSql(strIns)

                Loop
            End If

            pblnRet = True
        Catch ex As Exception
            Throw New Exception("HB37集2 " + ex.Message(), ex)
        Finally
            If dr IsNot Nothing Then dr.Dispose()
        End Try

        Return pblnRet

    End Function

    Public Function HB37集3() As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing

        Dim pblnRet As Boolean = False
        Dim strSQL As String
        Dim strIns As String
        Dim sqlstr As String
        ' Both hold 888, the HCD given to every summary row, which lies outside the 300 to 887
        ' range that HB37集1 copies.
        Dim intKEKA As Integer = 888
        Dim pkseq As Decimal = 888

        strSQL = "select "
        strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.H0002 as tb1_H0002"
        strSQL = strSQL & ",tb1.NENDO  as tb1_NENDO "
        strSQL = strSQL & " from HENY08WK as tb1"
        ' Reads HENY08WK as HB37集1 left it, one row for each distinct NENDO, TCD and H0002.
        ' HB03071 is not cleared here, so a second call inserts the summary rows again.
        strSQL = strSQL & " group by tb1.NENDO , tb1.TCD , tb1.H0002;"
        Try
            dr = db.ExecuteSql2(strSQL)
            If dr.HasRows Then
                Do While (dr.Read())
                    pkseq = 888
                    strIns = "insert into HB03071("
                    strIns = strIns & "  NENDO"
                    strIns = strIns & " ,TCD"
                    strIns = strIns & " ,HCD"
                    strIns = strIns & " ,DIV"
                    strIns = strIns & " ,CHKKEY"

                    strIns = strIns & " ,HB0001"
                    strIns = strIns & " ,HB0002"
                    strIns = strIns & " ,HB0010"
                    strIns = strIns & " ,HB0011"
                    strIns = strIns & " ,HB0012"
                    strIns = strIns & " ,HB0013"
                    strIns = strIns & " ,HB0014"

                    strIns = strIns & ")"

                    strIns = strIns & " values("
                    strIns = strIns & " '" & dr("tb1_NENDO") & "'"
                    strIns = strIns & "," & dr("tb1_TCD")
                    strIns = strIns & "," & intKEKA
                    strIns = strIns & "," & 0
                    ' CHKKEY joins the first four characters of NENDO, six zeros, TCD through
                    ' {0:00}, 888 and H0002 through {0:00}. For example, NENDO 2020, TCD 5 and a
                    ' numeric H0002 of 3 give 20200000000588803. Substring throws when NENDO has
                    ' fewer than four characters.
                    strIns = strIns & ",'" & dr("tb1_NENDO").ToString().Substring(0, 4) & "000000" & String.Format("{0:00}", dr("tb1_TCD")) & String.Format("{0:000}", pkseq) & String.Format("{0:00}", dr("tb1_H0002")).Replace("'", "''") & "'"

                    strIns = strIns & ",''"
                    strIns = strIns & ",'" & dr("tb1_H0002").ToString().Replace("'", "''") & "'"

                    ' The filter names the 附表大区分 row with this NENDO, 区分 1 and 大CD equal to H0002.
                    ' It goes to Refer with that table and the column 大名称, and the result is
                    ' placed in HB0010 inside quotes without doubling any quote.
                    sqlstr = "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "区分" & " = " & "1" & " And " & "大CD" & " = " & "'" & dr("tb1_H0002").ToString().Replace("'", "''") & "'"

                    strIns = strIns & ",'" & Refer("附表大区分", "大名称", sqlstr, "") & "'"

                    ' HB0011 to HB0014 start at 0 here and are accumulated only by HB37集4.
                    strIns = strIns & "," & 0
                    strIns = strIns & "," & 0
                    strIns = strIns & "," & 0
                    strIns = strIns & "," & 0
                    strIns = strIns & ");"
                    db.ExecuteSql(strIns)

                Loop
            End If
            pblnRet = True
        Catch ex As Exception
            Throw New Exception("HB37集3 " + ex.Message(), ex)
        Finally
            If dr IsNot Nothing Then dr.Dispose()
        End Try

        Return pblnRet

    End Function

    Public Function HB37集4() As Boolean
        Dim dr1 As Odbc.OdbcDataReader = Nothing
        Dim dr2 As Odbc.OdbcDataReader = Nothing
        Dim pblnRet As Boolean = False
        Dim strSQL As String
        Dim strUpd As String
        Dim dec0012 As Decimal
        Dim dec0013 As Decimal

        strSQL = "select "
        strSQL = strSQL & " tb1.PKSEQ as tb1_PKSEQ"
        strSQL = strSQL & ",tb2.H0044 as tb2_H0044"
        strSQL = strSQL & ",tb2.H0048 as tb2_H0048"

        strSQL = strSQL & " from HB03071 as tb1"

        ' Each HB03071 row pairs with every HENY08WK2 row of the same NENDO, TCD and category
        ' (HB0002 = H0002), so one PKSEQ appears once for each HCD group in that category.
        strSQL = strSQL & " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HB0002 =  tb2.H0002"

        strSQL = strSQL + "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                        & "  and " _
                        & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                        & " and " _
                        & " tb1.NENDO = tb2.NENDO " _
                        & " and " _
                        & " tb1.TCD = tb2.TCD " _
                        & " and " _
                        & " tb1.HB0002 = tb2.H0002 " _
                        & " and " _
                        & " tb1.DIV = 0"


        Try
            dr1 = CType(db.ExecuteSql2(strSQL), Odbc.OdbcDataReader)
            If dr1.HasRows Then
                Do While (dr1.Read())
                    strSQL = "select "
                    strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
                    strSQL = strSQL & ",tb1.TCD as tb1_TCD"
                    strSQL = strSQL & ",tb1.HCD as tb1_HCD"
                    strSQL = strSQL & ",tb1.DIV as tb1_DIV"
                    strSQL = strSQL & ",tb1.CHKKEY as tb1_CHKKEY"

                    strSQL = strSQL & ",tb1.HB0001 as tb1_HB0001"
                    strSQL = strSQL & ",tb1.HB0002 as tb1_HB0002"
                    strSQL = strSQL & ",tb1.HB0010 as tb1_HB0010"
                    strSQL = strSQL & ",tb1.HB0011 as tb1_HB0011"
                    strSQL = strSQL & ",tb1.HB0012 as tb1_HB0012"
                    strSQL = strSQL & ",tb1.HB0013 as tb1_HB0013"
                    strSQL = strSQL & ",tb1.HB0014 as tb1_HB0014"

                    strSQL = strSQL & " from HB03071 as tb1"
                    ' The target row is re-read for every joined pair because the same PKSEQ
                    ' repeats, and each update must start from the totals the previous one left.
                    strSQL = strSQL & " where PKSEQ = " & dr1("tb1_PKSEQ") & ";"
                    dr2 = CType(db.ExecuteSql2(strSQL), Odbc.OdbcDataReader)
                    dr2.Read()

                    dec0012 = dr2("tb1_HB0012") + dr1("tb2_H0044")
                    dec0013 = dr2("tb1_HB0013") + dr1("tb2_H0048")

                    strUpd = "UPDATE HB03071 SET "

                    ' HB0011 counts the HENY08WK2 rows added, HB0012 and HB0013 accumulate H0044
                    ' and H0048, and HB0014 is their new difference. Starting from zero, the pairs
                    ' (5, 2) and then (3, 1) leave 1, 5, 2, 3 and then 2, 8, 3, 5.
                    strUpd = strUpd + " HB0011 =  " & (dr2("tb1_HB0011") + 1)
                    ' Arithmetic + binds tighter than &, so the two values are added as numbers
                    ' before the sum is appended to the text. Changing + to & would join their
                    ' digits instead.
                    strUpd = strUpd + ",HB0012 =  " & dr2("tb1_HB0012") + dr1("tb2_H0044")
                    strUpd = strUpd + ",HB0013 =  " & dr2("tb1_HB0013") + dr1("tb2_H0048")
                    strUpd = strUpd + ",HB0014 =  " & dec0012 - dec0013
                    strUpd = strUpd + " where PKSEQ = " & dr1("tb1_PKSEQ") & ";"
                    db.ExecuteSql(strUpd)

                    ' Only dr2 is closed per pass; dr1 stays open across the update so the loop
                    ' can continue reading it.
                    dr2.Dispose()

                Loop
            End If
            pblnRet = True
        Catch ex As Exception
            Throw New Exception("HB37集4 " + ex.Message(), ex)
        Finally
            If dr2 IsNot Nothing Then dr2.Dispose()
            If dr1 IsNot Nothing Then dr1.Dispose()
        End Try

        Return pblnRet

    End Function


End Class
