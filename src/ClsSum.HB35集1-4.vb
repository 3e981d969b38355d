' Builds the HB35 summary in four passes that depend on each other's tables. HB35集1 refills the
' work table HENY08WK with one row per qualifying HENY08031 record and per column slot 01–09.
' HB35集2 refills HENY08WK2 with those rows totalled per key and H0002. HB35集3 adds one HCD 888 row
' to HB03051 per NENDO, TCD and H0002 found in HENY08WK, and HB35集4 adds each matching HENY08WK2
' total into that row. All SQL is built by concatenation and run through the shared db object.
' Each method returns True on success; on any error it throws a new exception whose message starts
' with its own name.
Partial Public Class ClsSum


    ''' <summary>
    ''' 集計処理(HB35目次)　明細集計１
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function HB35集1() As Boolean
        ' Copies HENY08031 rows for the year gﾈﾝﾄﾞ and TCD gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ into HENY08WK. One
        ' reader variable is reused for all nine queries, and Finally also disposes it, so an
        ' exception in the middle of a pass still closes it.
        Dim myReader1 As Odbc.OdbcDataReader = Nothing
        Dim SQLSTR As String
        Dim SQL_insert As String
        Dim result As Boolean = False
        Dim wk_pkREC As String
        Dim wk_div As String

        ' Every row this method inserts gets this DIV value. The CHKKEY built in the loop ends
        ' with the same 71 written as a literal, so the two must change together.
        wk_div = "71"

        SQLSTR = "delete from HENY08WK"

        Try

            ' The work table is emptied before filling, so HB35集2 and HB35集3, which read all of
            ' it, see only this run's rows.
            db.ExecuteSql(SQLSTR)

            ' Each pass reads a different set of HENY08031 columns. CntL is formatted to two
            ' digits and appended to the base name, so pass 3 reads H100103, H100203 … H104703.
            ' The columns are aliased back to fixed names such as tb1_H1001, which lets the insert
            ' code below stay the same for every pass.
            For CntL = 1 To 9
                SQLSTR = "select "
                SQLSTR += " tb1.NENDO as tb1_NENDO"
                SQLSTR += ",tb1.TUKI as tb1_TUKI"
                SQLSTR += ",tb1.TCD as tb1_TCD"
                SQLSTR += ",tb1.HCD as tb1_HCD"
                SQLSTR += ",tb1.CHKKEY as tb1_CHKKEY"
                SQLSTR += ",tb1.H1001" & CntL.ToString("d2") & " as tb1_H1001"
                SQLSTR += ",tb1.H1002" & CntL.ToString("d2") & " as tb1_H1002"
                SQLSTR += ",tb1.H1003" & CntL.ToString("d2") & " as tb1_H1003"
                SQLSTR += ",tb1.H1004" & CntL.ToString("d2") & " as tb1_H1004"
                SQLSTR += ",tb1.H1040" & CntL.ToString("d2") & " as tb1_H1040"
                SQLSTR += ",tb1.H1043" & CntL.ToString("d2") & " as tb1_H1043"
                SQLSTR += ",tb1.H1047" & CntL.ToString("d2") & " as tb1_H1047"
                SQLSTR += " from HENY08031 as tb1"
                SQLSTR += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
                SQLSTR += "   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
                ' Only records whose H1043 value for this slot is non-zero are copied. HCD is
                ' limited to 300–887, and to codes whose 報告マスタ row for the same TCD has H_ADD = 1.
                SQLSTR += " and   tb1.H1043" & CntL.ToString("d2") & "<>0"
                SQLSTR += "  and  tb1.HCD between 300 and 887"

                SQLSTR += "  and   (select H_ADD from 報告マスタ where " _
                        & " TCD = tb1.TCD " _
                        & " and " & " HCD = tb1.HCD" _
                        & ")" & "  = 1"


                myReader1 = db.ExecuteSql2(SQLSTR)

                If myReader1.HasRows = True Then
                    Do Until myReader1.Read <> True

                        'INSERT
                        wk_pkREC = gﾈﾝﾄﾞ.ToString("yyyy") & "000000" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & String.Format("{0:000}", myReader1("tb1_HCD")) & "71"
                        ' The CHKKEY computed just above joins five parts: the four-digit year of
                        ' gﾈﾝﾄﾞ, six zeros, TCD as two digits, HCD as three digits, and 71. For
                        ' TCD 5 and HCD 312 it is the year followed by 00000005312 and 71. The
                        ' global TCD is used here and matches tb1_TCD because of the where clause.
                        SQL_insert = "insert into HENY08WK("
                        SQL_insert += "  NENDO"
                        SQL_insert += " ,TUKI"
                        SQL_insert += " ,TCD"
                        SQL_insert += " ,HCD"
                        SQL_insert += " ,DIV"
                        SQL_insert += " ,CHKKEY"
                        SQL_insert += " ,H0001"
                        SQL_insert += " ,H0002"
                        SQL_insert += " ,H0003"
                        SQL_insert += " ,H0004"
                        SQL_insert += " ,H0040"
                        SQL_insert += " ,H0042"
                        SQL_insert += " ,H0043"
                        SQL_insert += " ,H0044"
                        SQL_insert += " ,H0047"
                        SQL_insert += " ,H0048"
                        SQL_insert += ")"
                        SQL_insert += " values("
                        SQL_insert += " " & "'" & SqlText(myReader1("tb1_NENDO")) & "'"
                        ' TUKI is left null in every work row, so nothing in HENY08WK records
                        ' which pass a row came from.
                        SQL_insert += ",null"
                        SQL_insert += "," & myReader1("tb1_TCD")
                        SQL_insert += "," & myReader1("tb1_HCD")
                        SQL_insert += "," & wk_div
                        SQL_insert += "," & "'" & SqlText(wk_pkREC) & "'"
                        ' Text columns are quoted and passed through SqlText. TCD, HCD and the two
                        ' amounts are concatenated unquoted.
                        SQL_insert += "," & "'" & SqlText(myReader1("tb1_H1001")) & "'"
                        SQL_insert += "," & "'" & SqlText(myReader1("tb1_H1002")) & "'"
                        SQL_insert += "," & "'" & SqlText(myReader1("tb1_H1003")) & "'"
                        SQL_insert += "," & "'" & SqlText(myReader1("tb1_H1004")) & "'"
                        SQL_insert += "," & "'" & SqlText(myReader1("tb1_H1040")) & "'"
                        SQL_insert += "," & 0
                        SQL_insert += "," & 0
                        ' The slot's H1043 goes to H0044 and its H1047 goes to H0048; these are
                        ' the two amounts that HB35集2 totals. H0042, H0043 and H0047 are written
                        ' as 0.
                        SQL_insert += "," & myReader1("tb1_H1043")    'H0044
                        SQL_insert += "," & 0
                        SQL_insert += "," & myReader1("tb1_H1047")
                        SQL_insert += ");"
                        db.ExecuteSql(SQL_insert)
                    Loop
                End If
                ' Disposed at the end of each pass because the next pass assigns a new reader to
                ' the same variable.
                myReader1.Dispose()
            Next

            result = True
            Exit Try

        Catch ex As Exception
            Throw New Exception("HB35集1 " & ex.Message, ex)
        Finally
            '終了処理
            If myReader1 IsNot Nothing Then myReader1.Dispose()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' 集計処理(HB35目次)　明細集計2
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function HB35集2() As Boolean
        ' Collapses HENY08WK into HENY08WK2 with one row per NENDO, TCD, HCD, DIV, CHKKEY and
        ' H0002. An HCD found in several of HB35集1's passes therefore becomes a single row.
        Dim myReader1 As Odbc.OdbcDataReader = Nothing
        Dim SQLSTR As String
        Dim SQL_delete As String
        Dim SQL_insert As String
        Dim result As Boolean = False

        Dim wk_H0044 As Decimal
        Dim wk_H0048 As Decimal

        SQL_delete = "delete from HENY08WK2"

        SQLSTR = "select "
        SQLSTR += " NENDO as tb1_NENDO "
        SQLSTR += ",TCD   as tb1_TCD "
        SQLSTR += ",HCD   as tb1_HCD "
        SQLSTR += ",DIV   as tb1_DIV "
        SQLSTR += ",CHKKEY   as tb1_CHKKEY "
        SQLSTR += ",H0002 as tb1_H0002"
        ' For example, if HCD 312 with H0002 01 came from passes 1 and 4, with H0044 of 100 and 50
        ' and H0048 of 30 and 0, the group gives H0044 150 and H0048 30.
        SQLSTR += ",sum(H0044) as tb1_H0044"
        SQLSTR += ",sum(H0048) as tb1_H0048"
        SQLSTR += " from HENY08WK"
        SQLSTR += " group by nendo, tcd, hcd, div, chkkey, H0002;"

        Try

            ' The delete runs before the select so that HENY08WK2 holds only this run's totals,
            ' which HB35集4 joins against.
            db.ExecuteSql(SQL_delete)

            myReader1 = db.ExecuteSql2(SQLSTR)
            If myReader1.HasRows = True Then
                Do Until myReader1.Read <> True

                    wk_H0044 = myReader1("tb1_H0044")
                    wk_H0048 = myReader1("tb1_H0048")

                    'INSERT
                    SQL_insert = "insert into HENY08WK2("
                    SQL_insert += "  NENDO"
                    SQL_insert += " ,TUKI"
                    SQL_insert += " ,TCD"
                    SQL_insert += " ,HCD"
                    SQL_insert += " ,DIV"
                    SQL_insert += " ,CHKKEY"
                    SQL_insert += " ,H0001"
                    SQL_insert += " ,H0002"
                    SQL_insert += " ,H0003"
                    SQL_insert += " ,H0004"
                    SQL_insert += " ,H0040"
                    SQL_insert += " ,H0041"
                    SQL_insert += " ,H0042"
                    SQL_insert += " ,H0043"
                    SQL_insert += " ,H0044"
                    SQL_insert += " ,H0045"
                    SQL_insert += " ,H0047"
                    SQL_insert += " ,H0048"
                    SQL_insert += ")"
                    SQL_insert += " values("
                    SQL_insert += " " & "'" & SqlText(myReader1("tb1_NENDO")) & "'"
                    SQL_insert += ",null"
                    SQL_insert += "," & myReader1("tb1_TCD")
                    SQL_insert += "," & myReader1("tb1_HCD")
                    SQL_insert += "," & myReader1("tb1_DIV")
                    SQL_insert += "," & "'" & SqlText(myReader1("tb1_CHKKEY")) & "'"
                    ' H0001, H0003, H0004 and H0040 are not among the grouped columns, so they are
                    ' written as empty strings. H0041–H0043, H0045 and H0047 are written as 0.
                    SQL_insert += ",''"
                    SQL_insert += "," & "'" & SqlText(myReader1("tb1_H0002")) & "'"
                    SQL_insert += ",''"
                    SQL_insert += ",''"
                    SQL_insert += ",''"
                    SQL_insert += "," & 0
                    SQL_insert += "," & 0
                    SQL_insert += "," & 0
                    SQL_insert += "," & myReader1("tb1_H0044")
                    SQL_insert += "," & 0
                    SQL_insert += "," & 0
                    SQL_insert += "," & myReader1("tb1_H0048")
                    SQL_insert += ");"
                    db.ExecuteSql(SQL_insert)

                Loop
            End If
            result = True
            Exit Try

        Catch ex As Exception
            Throw New Exception("HB35集2 " & ex.Message, ex)
        Finally
            '終了処理
            If myReader1 IsNot Nothing Then myReader1.Dispose()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' 集計処理(HB35目次)　明細集計3
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function HB35集3() As Boolean
        ' Inserts one row into HB03051 for each distinct NENDO, TCD and H0002 in HENY08WK. Rows
        ' already in HB03051 are not removed by this method.
        Dim myReader1 As Odbc.OdbcDataReader = Nothing
        Dim SQLSTR As String
        Dim SQL_insert As String
        Dim result As Boolean = False

        SQLSTR = "select "
        SQLSTR += " tb1.NENDO as tb1_NENDO"
        SQLSTR += ",tb1.TCD as tb1_TCD"
        SQLSTR += ",tb1.H0002 as tb1_H0002"
        SQLSTR += ",tb1.NENDO  as tb1_NENDO "
        SQLSTR += " from HENY08WK as tb1"
        SQLSTR += " group by tb1.NENDO , tb1.TCD , tb1.H0002;"

        Try

            myReader1 = db.ExecuteSql2(SQLSTR)
            If myReader1.HasRows = True Then
                Do Until myReader1.Read <> True

                    Dim iHCD As Decimal
                    ' Every row inserted here gets HCD 888, one above the 300–887 range that
                    ' HB35集1 copies, and DIV 0, which HB35集4 filters on.
                    iHCD = 888

                    SQL_insert = "insert into HB03051("
                    SQL_insert += "  NENDO"
                    SQL_insert += " ,TCD"
                    SQL_insert += " ,HCD"
                    SQL_insert += " ,DIV"
                    SQL_insert += " ,CHKKEY"
                    SQL_insert += " ,HB0001"
                    SQL_insert += " ,HB0002"
                    SQL_insert += " ,HB0010"
                    SQL_insert += " ,HB0011"
                    SQL_insert += " ,HB0012"
                    SQL_insert += " ,HB0013"
                    SQL_insert += " ,HB0014"
                    SQL_insert += ")"
                    SQL_insert += " values("
                    SQL_insert += " " & "'" & SqlText(myReader1("tb1_NENDO")) & "'"
                    SQL_insert += "," & myReader1("tb1_TCD")
                    SQL_insert += "," & 888
                    SQL_insert += "," & 0
                    ' This CHKKEY has five parts: the first four characters of NENDO as text, six
                    ' zeros, TCD through {0:00}, 888, and H0002 through {0:00}, which pads only
                    ' numeric values. For TCD 13 and a numeric H0002 of 2, the key ends in 000000
                    ' 13 888 02.
                    SQL_insert += ",'" & SqlText(myReader1("tb1_NENDO").ToString.Substring(0, 4) _
                            & "000000" _
                            & String.Format("{0:00}", myReader1("tb1_TCD")) _
                            & String.Format("{0:000}", iHCD) _
                            & String.Format("{0:00}", myReader1("tb1_H0002"))) _
                            & "'"

                    SQL_insert += ",''"
                    SQL_insert += "," & "'" & SqlText(myReader1("tb1_H0002")) & "'"
                    ' HB0010 is the 大名称 that Refer returns from 附表大区分 for this NENDO, with 区分 1
                    ' and 大CD equal to H0002.
                    SQL_insert += ",'" & SqlText(Refer("附表大区分", "大名称",
                                                "NENDO = '" & SqlText(myReader1("tb1_NENDO")) & "'" _
                                                & " And " & "区分" & " = " & "1" _
                                                & " And " & "大CD" & " = " & "'" & SqlText(myReader1("tb1_H0002")) & "'",
                                                "")) & "'"      'HB0010

                    ' The count and the three amounts start at zero; HB35集4 accumulates into them.
                    SQL_insert += "," & 0      'HB0011
                    SQL_insert += "," & 0      'HB0012
                    SQL_insert += "," & 0      'HB0013
                    SQL_insert += "," & 0      'HB0014
                    SQL_insert += ");"
                    db.ExecuteSql(SQL_insert)

                Loop
            End If
            result = True
            Exit Try

        Catch ex As Exception
            Throw New Exception("HB35集3 " & ex.Message, ex)
        Finally
            '終了処理
            If myReader1 IsNot Nothing Then myReader1.Dispose()
        End Try
        Return result
    End Function

    Public Function HB35集4() As Boolean
        Dim myReader1 As Odbc.OdbcDataReader = Nothing
        ' A second reader that re-reads the current HB03051 row inside the loop. It is disposed in
        ' each iteration and again in Finally.
        Dim myRD As Odbc.OdbcDataReader = Nothing
        Dim SQLSTR As String
        Dim SQL_insert As String
        Dim result As Boolean = False

        '情報取得
        SQLSTR = "select "
        SQLSTR += " tb1.PKSEQ as tb1_PKSEQ"
        SQLSTR += ",tb2.H0044 as tb2_H0044"
        SQLSTR += ",tb2.H0048 as tb2_H0048"
        SQLSTR += " from HB03051 as tb1"

        ' Each HENY08WK2 row joins to the HB03051 row with the same NENDO, TCD and H0002. An
        ' HB03051 row therefore appears once for every HCD total that shares its H0002.
        SQLSTR += " inner join HENY08WK2 as tb2 on "
        SQLSTR += "tb1.NENDO = " & " tb2.NENDO"
        SQLSTR += " and tb1.TCD = " & " tb2.TCD"
        SQLSTR += " and tb1.HB0002 = " & " tb2.H0002"

        SQLSTR += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        SQLSTR += "   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString

        SQLSTR += " and  tb1.NENDO = tb2.NENDO"
        SQLSTR += "  and  tb1.TCD = tb2.TCD"
        SQLSTR += "  and  tb1.HB0002 = tb2.H0002"
        ' DIV = 0 limits the match to rows such as those inserted by HB35集3.
        SQLSTR += "  and  tb1.DIV = 0"

        Try

            myReader1 = db.ExecuteSql2(SQLSTR)
            '対象データあり
            If myReader1.HasRows = True Then
                Do Until myReader1.Read <> True

                    '集計対象取得　最後のデータをUPDATE
                    SQLSTR = "select "
                    SQLSTR += " tb1.NENDO as tb1_NENDO"
                    SQLSTR += ",tb1.TCD as tb1_TCD"
                    SQLSTR += ",tb1.HCD as tb1_HCD"
                    SQLSTR += ",tb1.DIV as tb1_DIV"
                    SQLSTR += ",tb1.CHKKEY as tb1_CHKKEY"
                    SQLSTR += ",tb1.HB0001 as tb1_HB0001"
                    SQLSTR += ",tb1.HB0002 as tb1_HB0002"
                    SQLSTR += ",tb1.HB0010 as tb1_HB0010"
                    SQLSTR += ",tb1.HB0011 as tb1_HB0011"
                    SQLSTR += ",tb1.HB0012 as tb1_HB0012"
                    SQLSTR += ",tb1.HB0013 as tb1_HB0013"
                    SQLSTR += ",tb1.HB0014 as tb1_HB0014"
                    SQLSTR += " from HB03051 as tb1"
                    ' The counters are read again by PKSEQ rather than taken from the join. An
                    ' earlier iteration may already have updated the same row, and re-reading
                    ' keeps the totals cumulative.
                    SQLSTR += " where PKSEQ = " & myReader1("tb1_PKSEQ") & ";"

                    myRD = db.ExecuteSql2(SQLSTR)
                    myRD.Read()

                    Dim wkH0044 As Decimal
                    Dim wkH0048 As Decimal
                    Dim wkH0014 As Decimal

                    wkH0044 = myRD("tb1_HB0012") + myReader1("tb2_H0044")
                    wkH0048 = myRD("tb1_HB0013") + myReader1("tb2_H0048")
                    ' HB0014 is the new HB0012 minus the new HB0013. For example, a row at 0/0/0/0
                    ' matched by totals (150, 30) and then (20, 10) becomes 1/150/30/120, then
                    ' 2/170/40/130.
                    wkH0014 = wkH0044 - wkH0048


                    'UPDATE
                    'HB0014を計算式に変更
                    '①HB0011：データ件数をインクリメント
                    '②HB0012：対象科目（C金額）を合算
                    '③HB0013：対象科目（E金額）を合算
                    SQL_insert = "UPDATE HB03051 SET "
                    SQL_insert = SQL_insert & " HB0011 =  " & myRD("tb1_HB0011") + 1
                    SQL_insert = SQL_insert & ",HB0012 =  " & myRD("tb1_HB0012") + myReader1("tb2_H0044")
                    SQL_insert = SQL_insert & ",HB0013 =  " & myRD("tb1_HB0013") + myReader1("tb2_H0048")
                    SQL_insert = SQL_insert & ",HB0014 =  " & wkH0014
                    SQL_insert = SQL_insert & " where PKSEQ = " & myReader1("tb1_PKSEQ") & ";"
                    db.ExecuteSql(SQL_insert)
                    ' Disposed before the next iteration assigns a new reader to myRD.
                    myRD.Dispose()

                Loop
            End If
            result = True
            Exit Try

        Catch ex As Exception
            Throw New Exception("HB35集4 " & ex.Message, ex)
        Finally
            '終了処理
            If myRD IsNot Nothing Then myRD.Dispose()
            If myReader1 IsNot Nothing Then myReader1.Dispose()
        End Try
        Return result
    End Function

End Class
