' Recalculates the derived total columns of HENY08031 rows for the current year and prefecture,
' then writes each row back with its own UPDATE keyed by PKSEQ. H0703更13 opens one reader over the
' selected rows. For each row it refreshes four columns from the matching HENY08011 and HENY08021
' rows through Refer2, sums the nine 案 columns of six groups into their totals, and derives three
' grand totals from those results. The filter reads the shared values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and uses the db object, so these must be set before the call. The method either
' returns True or throws.
Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 selects the scope. A value of 0 limits the work to the single insurer number in
    ''' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 covers every insurer whose 保険者マスタ row has SEL = 1. Any other value
    ''' satisfies neither branch of the WHERE clause, so no row is read and the method still returns
    ''' True.
    ''' </summary>
    Public Function H0703更13(ByVal gikbn1 As Integer) As Boolean
        ' dr starts as Nothing so the Finally block can tell whether a reader was ever opened.
        Dim dr As Odbc.OdbcDataReader = Nothing
        ' Result becomes True only after the whole loop has run without an exception.
        Dim Result As Boolean = False

        Dim strSQL As String
        Dim strUpdateSQL As String

        ' Every column is aliased with a tb1_ prefix, and the loop reads values only through these
        ' aliases. A column added here must be read below under the same alias.
        strSQL = "select "
        strSQL = strSQL & " tb1.PKSEQ as tb1_PKSEQ"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TUKI as tb1_TUKI"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.DIV as tb1_DIV"
        strSQL = strSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL = strSQL & ",tb1.H0012 as tb1_H0012"
        strSQL = strSQL & ",tb1.H0013 as tb1_H0013"
        strSQL = strSQL & ",tb1.H0016 as tb1_H0016"
        strSQL = strSQL & ",tb1.H0020 as tb1_H0020"
        strSQL = strSQL & ",tb1.H0023 as tb1_H0023"
        strSQL = strSQL & ",tb1.H1021 as tb1_H1021"
        strSQL = strSQL & ",tb1.H1023 as tb1_H1023"
        strSQL = strSQL & ",tb1.H1031 as tb1_H1031"
        strSQL = strSQL & ",tb1.H1033 as tb1_H1033"
        strSQL = strSQL & ",tb1.H104101 as tb1_H104101"
        strSQL = strSQL & ",tb1.H104102 as tb1_H104102"
        strSQL = strSQL & ",tb1.H104103 as tb1_H104103"
        strSQL = strSQL & ",tb1.H104104 as tb1_H104104"
        strSQL = strSQL & ",tb1.H104105 as tb1_H104105"
        strSQL = strSQL & ",tb1.H104106 as tb1_H104106"
        strSQL = strSQL & ",tb1.H104107 as tb1_H104107"
        strSQL = strSQL & ",tb1.H104108 as tb1_H104108"
        strSQL = strSQL & ",tb1.H104109 as tb1_H104109"
        strSQL = strSQL & ",tb1.H104301 as tb1_H104301"
        strSQL = strSQL & ",tb1.H104302 as tb1_H104302"
        strSQL = strSQL & ",tb1.H104303 as tb1_H104303"
        strSQL = strSQL & ",tb1.H104304 as tb1_H104304"
        strSQL = strSQL & ",tb1.H104305 as tb1_H104305"
        strSQL = strSQL & ",tb1.H104306 as tb1_H104306"
        strSQL = strSQL & ",tb1.H104307 as tb1_H104307"
        strSQL = strSQL & ",tb1.H104308 as tb1_H104308"
        strSQL = strSQL & ",tb1.H104309 as tb1_H104309"
        strSQL = strSQL & ",tb1.H104401 as tb1_H104401"
        strSQL = strSQL & ",tb1.H104402 as tb1_H104402"
        strSQL = strSQL & ",tb1.H104403 as tb1_H104403"
        strSQL = strSQL & ",tb1.H104404 as tb1_H104404"
        strSQL = strSQL & ",tb1.H104405 as tb1_H104405"
        strSQL = strSQL & ",tb1.H104406 as tb1_H104406"
        strSQL = strSQL & ",tb1.H104407 as tb1_H104407"
        strSQL = strSQL & ",tb1.H104408 as tb1_H104408"
        strSQL = strSQL & ",tb1.H104409 as tb1_H104409"
        strSQL = strSQL & ",tb1.H104601 as tb1_H104601"
        strSQL = strSQL & ",tb1.H104602 as tb1_H104602"
        strSQL = strSQL & ",tb1.H104603 as tb1_H104603"
        strSQL = strSQL & ",tb1.H104604 as tb1_H104604"
        strSQL = strSQL & ",tb1.H104605 as tb1_H104605"
        strSQL = strSQL & ",tb1.H104606 as tb1_H104606"
        strSQL = strSQL & ",tb1.H104607 as tb1_H104607"
        strSQL = strSQL & ",tb1.H104608 as tb1_H104608"
        strSQL = strSQL & ",tb1.H104609 as tb1_H104609"
        strSQL = strSQL & ",tb1.H104701 as tb1_H104701"
        strSQL = strSQL & ",tb1.H104702 as tb1_H104702"
        strSQL = strSQL & ",tb1.H104703 as tb1_H104703"
        strSQL = strSQL & ",tb1.H104704 as tb1_H104704"
        strSQL = strSQL & ",tb1.H104705 as tb1_H104705"
        strSQL = strSQL & ",tb1.H104706 as tb1_H104706"
        strSQL = strSQL & ",tb1.H104707 as tb1_H104707"
        strSQL = strSQL & ",tb1.H104708 as tb1_H104708"
        strSQL = strSQL & ",tb1.H104709 as tb1_H104709"
        strSQL = strSQL & ",tb1.H104801 as tb1_H104801"
        strSQL = strSQL & ",tb1.H104802 as tb1_H104802"
        strSQL = strSQL & ",tb1.H104803 as tb1_H104803"
        strSQL = strSQL & ",tb1.H104804 as tb1_H104804"
        strSQL = strSQL & ",tb1.H104805 as tb1_H104805"
        strSQL = strSQL & ",tb1.H104806 as tb1_H104806"
        strSQL = strSQL & ",tb1.H104807 as tb1_H104807"
        strSQL = strSQL & ",tb1.H104808 as tb1_H104808"
        strSQL = strSQL & ",tb1.H104809 as tb1_H104809"
        strSQL = strSQL & ",tb1.H104901 as tb1_H104901"
        strSQL = strSQL & ",tb1.H104902 as tb1_H104902"
        strSQL = strSQL & ",tb1.H104903 as tb1_H104903"
        strSQL = strSQL & ",tb1.H104904 as tb1_H104904"
        strSQL = strSQL & ",tb1.H104905 as tb1_H104905"
        strSQL = strSQL & ",tb1.H104906 as tb1_H104906"
        strSQL = strSQL & ",tb1.H104907 as tb1_H104907"
        strSQL = strSQL & ",tb1.H104908 as tb1_H104908"
        strSQL = strSQL & ",tb1.H104909 as tb1_H104909"
        strSQL = strSQL & ",tb1.H1171 as tb1_H1171"
        strSQL = strSQL & ",tb1.H1173 as tb1_H1173"
        strSQL = strSQL & ",tb1.H1174 as tb1_H1174"
        strSQL = strSQL & ",tb1.H1177 as tb1_H1177"
        strSQL = strSQL & ",tb1.H1178 as tb1_H1178"
        strSQL = strSQL & ",tb1.H1179 as tb1_H1179"
        strSQL = strSQL & ",tb1.H1181 as tb1_H1181"
        strSQL = strSQL & ",tb1.H1183 as tb1_H1183"
        strSQL = strSQL & ",tb1.H1184 as tb1_H1184"
        strSQL = strSQL & ",tb1.H1187 as tb1_H1187"
        strSQL = strSQL & ",tb1.H1188 as tb1_H1188"
        strSQL = strSQL & ",tb1.H1189 as tb1_H1189"
        strSQL = strSQL & " from HENY08031 as tb1"
        ' NENDO is compared as a quoted string with its single quotes doubled, while TCD and HCD
        ' are inserted as bare numbers.
        strSQL = strSQL & "  where tb1.NENDO =  '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' "
        strSQL = strSQL & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        '----20220615----未---保険者系は保険者番号、その他は国保連
        strSQL = strSQL & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)"
        ' gikbn1 is pasted in as a literal, so each branch ends in a constant test. With gikbn1 =
        ' 0, the first branch reads "HCD = n and 0 = 0" and the second ends in "0= 1", which is
        ' false. With gikbn1 = 1, only the subquery branch can hold. As a scalar subquery, it
        ' needs at most one 保険者マスタ row per TCD and HCD pair.
        strSQL = strSQL & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1)) "
        ' The HCD range of 300 to 887 applies to both branches. Even the single-insurer case gets
        ' no row when gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ lies outside that range.
        strSQL = strSQL & " and  tb1.HCD between 300 and 887 "


        Try
            ' ExecuteSql2 returns the reader that the loop walks, and each UPDATE below is issued
            ' while this reader is still open.
            dr = db.ExecuteSql2(strSQL)

            ' When no rows match, the loop is skipped and the method still reports success, having
            ' changed nothing.
            If dr.HasRows Then
                While dr.Read
                    '-----------------------------------------------------------------------------------
                    '１　再計算
                    '--入力項目計　１１６行目　１２５行目　１３４行目
                    Dim H03_1_1_9 As Decimal
                    Dim H03_1_2_9 As Decimal
                    ' Each of these four values is one column read through Refer2 from HENY08011
                    ' and from HENY08021 for this row's NENDO, TCD and HCD, with the two results
                    ' added. For example, an H1021 of 10 in HENY08011 and 4 in HENY08021 gives
                    ' H03_1_1_9 = 14, which later replaces H1021 in this row. Each row costs eight
                    ' lookups.
                    H03_1_1_9 = Refer2("HENY08011", "H1021", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY08021", "H1021", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H03_1_2_9 = Refer2("HENY08011", "H1023", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY08021", "H1023", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    '--入力項目計　１１８行目　１２７行目　１３６行目
                    Dim H03_1_3_9 As Decimal
                    Dim H03_1_4_9 As Decimal
                    ' H1031 and H1033 follow the same two-table pattern. These four sums are
                    ' written to their own columns and also feed the grand totals H1181, H1183 and
                    ' H1187.
                    H03_1_3_9 = Refer2("HENY08011", "H1031", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY08021", "H1031", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H03_1_4_9 = Refer2("HENY08011", "H1033", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY08021", "H1033", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    '--入力項目　登録数（時間）　１１９行目　案Ａ
                    Dim H03_1_3 As Decimal = dr("tb1_H104101")
                    '--入力項目　登録数（時間）　１２０行目　案Ｂ
                    Dim H03_1_4 As Decimal = dr("tb1_H104102")
                    '--入力項目　登録数（時間）　１２１行目　案Ｃ
                    Dim H03_1_5 As Decimal = dr("tb1_H104103")
                    '--入力項目　登録数（時間）　１２２行目　案Ｄ
                    Dim H03_1_6 As Decimal = dr("tb1_H104104")
                    '--入力項目　登録数（時間）　１２３行目　案Ｅ
                    Dim H03_1_7 As Decimal = dr("tb1_H104105")
                    '--入力項目　登録数（時間）　１２４行目　案Ｆ
                    Dim H03_1_8 As Decimal = dr("tb1_H104106")
                    '--入力項目　登録数（時間）　１２５行目　案Ｇ
                    Dim H03_1_9 As Decimal = dr("tb1_H104107")
                    '--入力項目　登録数（時間）　１２６行目　案Ｈ
                    Dim H03_1_10 As Decimal = dr("tb1_H104108")
                    '--入力項目　登録数（時間）　１２７行目　案Ｉ
                    Dim H03_1_11 As Decimal = dr("tb1_H104109")
                    '--入力項目　登録数（時間）　１３１行目　案Ａ
                    Dim H03_2_3 As Decimal = dr("tb1_H104301")
                    '--入力項目　登録数（時間）　１３２行目　案Ｂ
                    Dim H03_2_4 As Decimal = dr("tb1_H104302")
                    '--入力項目　登録数（時間）　１３３行目　案Ｃ
                    Dim H03_2_5 As Decimal = dr("tb1_H104303")
                    '--入力項目　登録数（時間）　１３４行目　案Ｄ
                    Dim H03_2_6 As Decimal = dr("tb1_H104304")
                    '--入力項目　登録数（時間）　１３５行目　案Ｅ
                    Dim H03_2_7 As Decimal = dr("tb1_H104305")
                    '--入力項目　登録数（時間）　１３６行目　案Ｆ
                    Dim H03_2_8 As Decimal = dr("tb1_H104306")
                    '--入力項目　登録数（時間）　１３７行目　案Ｇ
                    Dim H03_2_9 As Decimal = dr("tb1_H104307")
                    '--入力項目　登録数（時間）　１３８行目　案Ｈ
                    Dim H03_2_10 As Decimal = dr("tb1_H104308")
                    '--入力項目　登録数（時間）　１３９行目　案Ｉ
                    Dim H03_2_11 As Decimal = dr("tb1_H104309")
                    '--入力項目　登録数（時間）　１４３行目　案Ａ
                    Dim H03_3_3 As Decimal = dr("tb1_H104401")
                    '--入力項目　登録数（時間）　１４４行目　案Ｂ
                    Dim H03_3_4 As Decimal = dr("tb1_H104402")
                    '--入力項目　登録数（時間）　１４５行目　案Ｃ
                    Dim H03_3_5 As Decimal = dr("tb1_H104403")
                    '--入力項目　登録数（時間）　１４６行目　案Ｄ
                    Dim H03_3_6 As Decimal = dr("tb1_H104404")
                    '--入力項目　登録数（時間）　１４７行目　案Ｅ
                    Dim H03_3_7 As Decimal = dr("tb1_H104405")
                    '--入力項目　登録数（時間）　１４８行目　案Ｆ
                    Dim H03_3_8 As Decimal = dr("tb1_H104406")
                    '--入力項目　登録数（時間）　１４９行目　案Ｇ
                    Dim H03_3_9 As Decimal = dr("tb1_H104407")
                    '--入力項目　登録数（時間）　１５０行目　案Ｈ
                    Dim H03_3_10 As Decimal = dr("tb1_H104408")
                    '--入力項目　登録数（時間）　１５１行目　案Ｉ
                    Dim H03_3_11 As Decimal = dr("tb1_H104409")
                    '--入力項目　登録数（時間）　１６３行目　案Ａ
                    Dim H03_6_3 As Decimal = dr("tb1_H104701")
                    '--入力項目　登録数（時間）　１６４行目　案Ｂ
                    Dim H03_6_4 As Decimal = dr("tb1_H104702")
                    '--入力項目　登録数（時間）　１６５行目　案Ｃ
                    Dim H03_6_5 As Decimal = dr("tb1_H104703")
                    '--入力項目　登録数（時間）　１６６行目　案Ｄ
                    Dim H03_6_6 As Decimal = dr("tb1_H104704")
                    '--入力項目　登録数（時間）　１６７行目　案Ｅ
                    Dim H03_6_7 As Decimal = dr("tb1_H104705")
                    '--入力項目　登録数（時間）　１６８行目　案Ｆ
                    Dim H03_6_8 As Decimal = dr("tb1_H104706")
                    '--入力項目　登録数（時間）　１６９行目　案Ｇ
                    Dim H03_6_9 As Decimal = dr("tb1_H104707")
                    '--入力項目　登録数（時間）　１７０行目　案Ｈ
                    Dim H03_6_10 As Decimal = dr("tb1_H104708")
                    '--入力項目　登録数（時間）　１７１行目　案Ｉ
                    Dim H03_6_11 As Decimal = dr("tb1_H104709")
                    '--入力項目　登録数（時間）　１７５行目　案Ａ
                    Dim H03_7_3 As Decimal = dr("tb1_H104801")
                    '--入力項目　登録数（時間）　１７６行目　案Ｂ
                    Dim H03_7_4 As Decimal = dr("tb1_H104802")
                    '--入力項目　登録数（時間）　１７７行目　案Ｃ
                    Dim H03_7_5 As Decimal = dr("tb1_H104803")
                    '--入力項目　登録数（時間）　１７８行目　案Ｄ
                    Dim H03_7_6 As Decimal = dr("tb1_H104804")
                    '--入力項目　登録数（時間）　１７９行目　案Ｅ
                    Dim H03_7_7 As Decimal = dr("tb1_H104805")
                    '--入力項目　登録数（時間）　１８０行目　案Ｆ
                    Dim H03_7_8 As Decimal = dr("tb1_H104806")
                    '--入力項目　登録数（時間）　１８１行目　案Ｇ
                    Dim H03_7_9 As Decimal = dr("tb1_H104807")
                    '--入力項目　登録数（時間）　１８２行目　案Ｈ
                    Dim H03_7_10 As Decimal = dr("tb1_H104808")
                    '--入力項目　登録数（時間）　１８３行目　案Ｉ
                    Dim H03_7_11 As Decimal = dr("tb1_H104809")
                    '--入力項目　登録数（時間）　１８７行目　案Ａ
                    Dim H03_8_3 As Decimal = dr("tb1_H104901")
                    '--入力項目　登録数（時間）　１８８行目　案Ｂ
                    Dim H03_8_4 As Decimal = dr("tb1_H104902")
                    '--入力項目　登録数（時間）　１８９行目　案Ｃ
                    Dim H03_8_5 As Decimal = dr("tb1_H104903")
                    '--入力項目　登録数（時間）　１９０行目　案Ｄ
                    Dim H03_8_6 As Decimal = dr("tb1_H104904")
                    '--入力項目　登録数（時間）　１９１行目　案Ｅ
                    Dim H03_8_7 As Decimal = dr("tb1_H104905")
                    '--入力項目　登録数（時間）　１９２行目　案Ｆ
                    Dim H03_8_8 As Decimal = dr("tb1_H104906")
                    '--入力項目　登録数（時間）　１９３行目　案Ｇ
                    Dim H03_8_9 As Decimal = dr("tb1_H104907")
                    '--入力項目　登録数（時間）　１９４行目　案Ｈ
                    Dim H03_8_10 As Decimal = dr("tb1_H104908")
                    '--入力項目　登録数（時間）　１９５行目　案Ｉ
                    Dim H03_8_11 As Decimal = dr("tb1_H104909")
                    '--入力項目計
                    Dim H03_1_12 As Decimal = H03_1_3 + H03_1_4 + H03_1_5 + H03_1_6 + H03_1_7 + H03_1_8 + H03_1_9 + H03_1_10 + H03_1_11
                    ' Each group's nine 案 values, read from the reader as Decimals, are summed
                    ' unchanged. H1041xx goes into H03_1_12, H1043xx into H03_2_12 and H1047xx
                    ' into H03_6_12, while the H1044, H1048 and H1049 groups are summed inline in
                    ' the SET clause. For example, H104101 through H104109 holding 1 through 9
                    ' give H03_1_12 = 45. A DBNull in any of these columns cannot become a
                    ' Decimal, so such a row ends in the Catch.
                    Dim H03_2_12 As Decimal = H03_2_3 + H03_2_4 + H03_2_5 + H03_2_6 + H03_2_7 + H03_2_8 + H03_2_9 + H03_2_10 + H03_2_11
                    ' H03_6_12 is kept in a variable because it feeds both H1177 and the grand
                    ' total H1187.
                    Dim H03_6_12 As Decimal = H03_6_3 + H03_6_4 + H03_6_5 + H03_6_6 + H03_6_7 + H03_6_8 + H03_6_9 + H03_6_10 + H03_6_11

                    ' The UPDATE rewrites every selected column except PKSEQ, mostly with the
                    ' value just read. In effect, only the recalculated columns change.
                    strUpdateSQL = "UPDATE HENY08031 SET "
                    ' NENDO and CHKKEY are turned into strings with & "" before their single
                    ' quotes are doubled, while TCD, HCD and DIV are written unquoted.
                    strUpdateSQL = strUpdateSQL + " NENDO =  '" & Replace(dr("tb1_NENDO") & "", "'", "''") & "'"
                    strUpdateSQL = strUpdateSQL + ",TCD =  " & dr("tb1_TCD")
                    strUpdateSQL = strUpdateSQL + ",HCD =  " & dr("tb1_HCD")
                    strUpdateSQL = strUpdateSQL + ",DIV =  " & dr("tb1_DIV")
                    strUpdateSQL = strUpdateSQL + ",CHKKEY =  '" & Replace(dr("tb1_CHKKEY") & "", "'", "''") & "'"
                    strUpdateSQL = strUpdateSQL + ",H0012 =  " & dr("tb1_H0012")
                    ' When H0013 is NULL, it is left out of the SET list, so the column keeps its
                    ' NULL instead of receiving text. H0020 below follows the same rule.
                    If Not IsDBNull(dr("tb1_H0013")) Then
                        strUpdateSQL = strUpdateSQL + ",H0013 =  '" & Replace(dr("tb1_H0013") & "", "'", "''") & "'"
                    End If
                    strUpdateSQL = strUpdateSQL + ",H0016 =  " & dr("tb1_H0016")
                    If Not IsDBNull(dr("tb1_H0020")) Then
                        strUpdateSQL = strUpdateSQL + ",H0020 =  '" & Replace(dr("tb1_H0020") & "", "'", "''") & "'"
                    End If
                    strUpdateSQL = strUpdateSQL + ",H0023 =  " & dr("tb1_H0023")
                    ' The four Refer2 sums replace H1021, H1023, H1031 and H1033, so this row's
                    ' stored values give way to those from the two other tables.
                    strUpdateSQL = strUpdateSQL + ",H1021 =  " & H03_1_1_9.ToString
                    strUpdateSQL = strUpdateSQL + ",H1023 =  " & H03_1_2_9.ToString
                    strUpdateSQL = strUpdateSQL + ",H1031 =  " & H03_1_3_9.ToString
                    strUpdateSQL = strUpdateSQL + ",H1033 =  " & H03_1_4_9.ToString
                    ' The 案 values go back exactly as they were read; only the totals built from
                    ' them change.
                    strUpdateSQL = strUpdateSQL + ",H104101 =  " & H03_1_3.ToString
                    strUpdateSQL = strUpdateSQL + ",H104102 =  " & H03_1_4.ToString
                    strUpdateSQL = strUpdateSQL + ",H104103 =  " & H03_1_5.ToString
                    strUpdateSQL = strUpdateSQL + ",H104104 =  " & H03_1_6.ToString
                    strUpdateSQL = strUpdateSQL + ",H104105 =  " & H03_1_7.ToString
                    strUpdateSQL = strUpdateSQL + ",H104106 =  " & H03_1_8.ToString
                    strUpdateSQL = strUpdateSQL + ",H104107 =  " & H03_1_9.ToString
                    strUpdateSQL = strUpdateSQL + ",H104108 =  " & H03_1_10.ToString
                    strUpdateSQL = strUpdateSQL + ",H104109 =  " & H03_1_11.ToString
                    strUpdateSQL = strUpdateSQL + ",H104301 =  " & H03_2_3.ToString
                    strUpdateSQL = strUpdateSQL + ",H104302 =  " & H03_2_4.ToString
                    strUpdateSQL = strUpdateSQL + ",H104303 =  " & H03_2_5.ToString
                    strUpdateSQL = strUpdateSQL + ",H104304 =  " & H03_2_6.ToString
                    strUpdateSQL = strUpdateSQL + ",H104305 =  " & H03_2_7.ToString
                    strUpdateSQL = strUpdateSQL + ",H104306 =  " & H03_2_8.ToString
                    strUpdateSQL = strUpdateSQL + ",H104307 =  " & H03_2_9.ToString
                    strUpdateSQL = strUpdateSQL + ",H104308 =  " & H03_2_10.ToString
                    strUpdateSQL = strUpdateSQL + ",H104309 =  " & H03_2_11.ToString
                    strUpdateSQL = strUpdateSQL + ",H104401 =  " & H03_3_3.ToString
                    strUpdateSQL = strUpdateSQL + ",H104402 =  " & H03_3_4.ToString
                    strUpdateSQL = strUpdateSQL + ",H104403 =  " & H03_3_5.ToString
                    strUpdateSQL = strUpdateSQL + ",H104404 =  " & H03_3_6.ToString
                    strUpdateSQL = strUpdateSQL + ",H104405 =  " & H03_3_7.ToString
                    strUpdateSQL = strUpdateSQL + ",H104406 =  " & H03_3_8.ToString
                    strUpdateSQL = strUpdateSQL + ",H104407 =  " & H03_3_9.ToString
                    strUpdateSQL = strUpdateSQL + ",H104408 =  " & H03_3_10.ToString
                    strUpdateSQL = strUpdateSQL + ",H104409 =  " & H03_3_11.ToString
                    ' The H1046xx group is copied straight from the reader and is not counted in
                    ' any total.
                    strUpdateSQL = strUpdateSQL + ",H104601 =  " & dr("tb1_H104601")
                    strUpdateSQL = strUpdateSQL + ",H104602 =  " & dr("tb1_H104602")
                    strUpdateSQL = strUpdateSQL + ",H104603 =  " & dr("tb1_H104603")
                    strUpdateSQL = strUpdateSQL + ",H104604 =  " & dr("tb1_H104604")
                    strUpdateSQL = strUpdateSQL + ",H104605 =  " & dr("tb1_H104605")
                    strUpdateSQL = strUpdateSQL + ",H104606 =  " & dr("tb1_H104606")
                    strUpdateSQL = strUpdateSQL + ",H104607 =  " & dr("tb1_H104607")
                    strUpdateSQL = strUpdateSQL + ",H104608 =  " & dr("tb1_H104608")
                    strUpdateSQL = strUpdateSQL + ",H104609 =  " & dr("tb1_H104609")
                    strUpdateSQL = strUpdateSQL + ",H104701 =  " & H03_6_3.ToString
                    strUpdateSQL = strUpdateSQL + ",H104702 =  " & H03_6_4.ToString
                    strUpdateSQL = strUpdateSQL + ",H104703 =  " & H03_6_5.ToString
                    strUpdateSQL = strUpdateSQL + ",H104704 =  " & H03_6_6.ToString
                    strUpdateSQL = strUpdateSQL + ",H104705 =  " & H03_6_7.ToString
                    strUpdateSQL = strUpdateSQL + ",H104706 =  " & H03_6_8.ToString
                    strUpdateSQL = strUpdateSQL + ",H104707 =  " & H03_6_9.ToString
                    strUpdateSQL = strUpdateSQL + ",H104708 =  " & H03_6_10.ToString
                    strUpdateSQL = strUpdateSQL + ",H104709 =  " & H03_6_11.ToString
                    strUpdateSQL = strUpdateSQL + ",H104801 =  " & H03_7_3.ToString
                    strUpdateSQL = strUpdateSQL + ",H104802 =  " & H03_7_4.ToString
                    strUpdateSQL = strUpdateSQL + ",H104803 =  " & H03_7_5.ToString
                    strUpdateSQL = strUpdateSQL + ",H104804 =  " & H03_7_6.ToString
                    strUpdateSQL = strUpdateSQL + ",H104805 =  " & H03_7_7.ToString
                    strUpdateSQL = strUpdateSQL + ",H104806 =  " & H03_7_8.ToString
                    strUpdateSQL = strUpdateSQL + ",H104807 =  " & H03_7_9.ToString
                    strUpdateSQL = strUpdateSQL + ",H104808 =  " & H03_7_10.ToString
                    strUpdateSQL = strUpdateSQL + ",H104809 =  " & H03_7_11.ToString
                    strUpdateSQL = strUpdateSQL + ",H104901 =  " & H03_8_3.ToString
                    strUpdateSQL = strUpdateSQL + ",H104902 =  " & H03_8_4.ToString
                    strUpdateSQL = strUpdateSQL + ",H104903 =  " & H03_8_5.ToString
                    strUpdateSQL = strUpdateSQL + ",H104904 =  " & H03_8_6.ToString
                    strUpdateSQL = strUpdateSQL + ",H104905 =  " & H03_8_7.ToString
                    strUpdateSQL = strUpdateSQL + ",H104906 =  " & H03_8_8.ToString
                    strUpdateSQL = strUpdateSQL + ",H104907 =  " & H03_8_9.ToString
                    strUpdateSQL = strUpdateSQL + ",H104908 =  " & H03_8_10.ToString
                    strUpdateSQL = strUpdateSQL + ",H104909 =  " & H03_8_11.ToString
                    ' The six group totals are written in order: H1171, H1173, H1174, H1177, H1178
                    ' and H1179 receive the sums of the H1041, H1043, H1044, H1047, H1048 and
                    ' H1049 groups.
                    strUpdateSQL = strUpdateSQL + ",H1171 =  " & H03_1_12.ToString
                    strUpdateSQL = strUpdateSQL + ",H1173 =  " & H03_2_12.ToString
                    ' The H1044 group total is computed here inline because no later column reuses
                    ' it. H1178 and H1179 below work the same way.
                    strUpdateSQL = strUpdateSQL + ",H1174 =  " & (H03_3_3 + H03_3_4 + H03_3_5 + H03_3_6 + H03_3_7 + H03_3_8 + H03_3_9 + H03_3_10 + H03_3_11).ToString
                    strUpdateSQL = strUpdateSQL + ",H1177 =  " & H03_6_12.ToString
                    strUpdateSQL = strUpdateSQL + ",H1178 =  " & (H03_7_3 + H03_7_4 + H03_7_5 + H03_7_6 + H03_7_7 + H03_7_8 + H03_7_9 + H03_7_10 + H03_7_11).ToString
                    strUpdateSQL = strUpdateSQL + ",H1179 =  " & (H03_8_3 + H03_8_4 + H03_8_5 + H03_8_6 + H03_8_7 + H03_8_8 + H03_8_9 + H03_8_10 + H03_8_11).ToString
                    ' In Visual Basic, + binds tighter than &, so the three Decimals are added
                    ' before the result is appended, and the SQL text holds one number. For
                    ' example, with H03_1_1_9 = 14, H03_1_3_9 = 6 and H03_1_12 = 45, H1181 becomes
                    ' 65.
                    strUpdateSQL = strUpdateSQL + ",H1181 =  " & H03_1_1_9 + H03_1_3_9 + H03_1_12
                    ' H1183 adds the H1023 and H1033 sums to the H1043 group total.
                    strUpdateSQL = strUpdateSQL + ",H1183 =  " & H03_1_2_9 + H03_1_4_9 + H03_2_12
                    ' H1184, H1188 and H1189 are written back unchanged rather than recomputed.
                    strUpdateSQL = strUpdateSQL + ",H1184 =  " & dr("tb1_H1184")
                    ' H1187 uses the same H1023 and H1033 sums as H1183 but adds the H1047 group
                    ' total instead.
                    strUpdateSQL = strUpdateSQL + ",H1187 =  " & H03_1_2_9 + H03_1_4_9 + H03_6_12
                    strUpdateSQL = strUpdateSQL + ",H1188 =  " & dr("tb1_H1188")
                    strUpdateSQL = strUpdateSQL + ",H1189 =  " & dr("tb1_H1189")

                    ' PKSEQ alone selects the target row, so each UPDATE touches only the row just
                    ' read.
                    strUpdateSQL = strUpdateSQL + " where PKSEQ = " & dr("tb1_PKSEQ") & ";"

                    ' Each row is written as soon as it is computed. If a later row fails, this
                    ' method does not undo the rows already updated.
                    db.ExecuteSql(strUpdateSQL)

                End While
            End If

            ' Reaching this line means every matching row was updated. Because every failure is
            ' rethrown, callers see either True or an exception.
            Result = True
        Catch ex As Exception
            ' The method name is prefixed to the message, and the original exception is kept as
            ' the inner exception.
            Throw New Exception("H0703更13 " & ex.Message, ex)
        Finally
            ' This runs on success and failure alike. dr is still Nothing when ExecuteSql2 itself
            ' threw, so it is disposed only if a reader was obtained.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

Exit_Renamed:
        Return Result

    End Function


End Class
