Imports System.Data.Odbc

Partial Public Class ClsKousin

    ' PHASE2対応
    ' 包括更新
    '   DB更新関数(H07更22)
    ' Add 2012/10/24
    Public Function H07更22(ByVal gikbn1 As Integer) As Boolean
        ' myReader starts as Nothing so that the Finally block can skip Dispose when ExecuteSql2
        ' throws before it returns a reader.
        Dim myReader As OdbcDataReader = Nothing         ' DataReaderオブジェクト
        ' res stays False until the loop has finished. Every failure is rethrown, so a normal
        ' return always carries True.
        Dim res As Boolean = False

        ' Each column gets an alias, and the loop reads the reader only by those aliases. Renaming
        ' an alias here breaks the matching myReader(...) lookup below at run time, not at compile
        ' time.
        Dim mySql As String = "select "
        ' PKSEQ is read only to build the WHERE clause that locates the HENY08003 row.
        mySql += " tb1.PKSEQ as tb1_PKSEQ"
        mySql += ",tb1.NENDO as tb1_NENDO"
        mySql += ",tb1.TUKI as tb1_TUKI"
        mySql += ",tb1.TCD as tb1_TCD"
        mySql += ",tb1.HCD as tb1_HCD"
        mySql += ",tb1.DIV as tb1_DIV"
        mySql += ",tb1.CHKKEY as tb1_CHKKEY"
        ' H2021 through H2033 are written back unchanged by the UPDATE, so they must stay in this
        ' list.
        mySql += ",tb1.H2021 as tb1_H2021"
        mySql += ",tb1.H2022 as tb1_H2022"
        mySql += ",tb1.H2023 as tb1_H2023"
        mySql += ",tb1.H2031 as tb1_H2031"
        mySql += ",tb1.H2032 as tb1_H2032"
        mySql += ",tb1.H2033 as tb1_H2033"
        ' The two-digit suffixes 01 to 15 on these column groups follow the same numbering that
        ' tb2.DIV selects when the UPDATE picks its target columns.
        mySql += ",tb1.H200101 as tb1_H200101"
        mySql += ",tb1.H200102 as tb1_H200102"
        mySql += ",tb1.H200103 as tb1_H200103"
        mySql += ",tb1.H200104 as tb1_H200104"
        mySql += ",tb1.H200105 as tb1_H200105"
        mySql += ",tb1.H200106 as tb1_H200106"
        mySql += ",tb1.H200107 as tb1_H200107"
        mySql += ",tb1.H200108 as tb1_H200108"
        mySql += ",tb1.H200109 as tb1_H200109"
        mySql += ",tb1.H200110 as tb1_H200110"
        mySql += ",tb1.H200111 as tb1_H200111"
        mySql += ",tb1.H200112 as tb1_H200112"
        mySql += ",tb1.H200113 as tb1_H200113"
        mySql += ",tb1.H200114 as tb1_H200114"
        mySql += ",tb1.H200115 as tb1_H200115"
        mySql += ",tb1.H200201 as tb1_H200201"
        mySql += ",tb1.H200202 as tb1_H200202"
        mySql += ",tb1.H200203 as tb1_H200203"
        mySql += ",tb1.H200204 as tb1_H200204"
        mySql += ",tb1.H200205 as tb1_H200205"
        mySql += ",tb1.H200206 as tb1_H200206"
        mySql += ",tb1.H200207 as tb1_H200207"
        mySql += ",tb1.H200208 as tb1_H200208"
        mySql += ",tb1.H200209 as tb1_H200209"
        mySql += ",tb1.H200210 as tb1_H200210"
        mySql += ",tb1.H200211 as tb1_H200211"
        mySql += ",tb1.H200212 as tb1_H200212"
        mySql += ",tb1.H200213 as tb1_H200213"
        mySql += ",tb1.H200214 as tb1_H200214"
        mySql += ",tb1.H200215 as tb1_H200215"
        mySql += ",tb1.H200301 as tb1_H200301"
        mySql += ",tb1.H200302 as tb1_H200302"
        mySql += ",tb1.H200303 as tb1_H200303"
        mySql += ",tb1.H200304 as tb1_H200304"
        mySql += ",tb1.H200305 as tb1_H200305"
        mySql += ",tb1.H200306 as tb1_H200306"
        mySql += ",tb1.H200307 as tb1_H200307"
        mySql += ",tb1.H200308 as tb1_H200308"
        mySql += ",tb1.H200309 as tb1_H200309"
        mySql += ",tb1.H200310 as tb1_H200310"
        mySql += ",tb1.H200311 as tb1_H200311"
        mySql += ",tb1.H200312 as tb1_H200312"
        mySql += ",tb1.H200313 as tb1_H200313"
        mySql += ",tb1.H200314 as tb1_H200314"
        mySql += ",tb1.H200315 as tb1_H200315"

        mySql += ",tb1.H200401 as tb1_H200401"
        mySql += ",tb1.H200402 as tb1_H200402"
        mySql += ",tb1.H200403 as tb1_H200403"
        mySql += ",tb1.H200404 as tb1_H200404"
        mySql += ",tb1.H200405 as tb1_H200405"
        mySql += ",tb1.H200406 as tb1_H200406"
        mySql += ",tb1.H200407 as tb1_H200407"
        mySql += ",tb1.H200408 as tb1_H200408"
        mySql += ",tb1.H200409 as tb1_H200409"
        mySql += ",tb1.H200410 as tb1_H200410"
        mySql += ",tb1.H200411 as tb1_H200411"
        mySql += ",tb1.H200412 as tb1_H200412"
        mySql += ",tb1.H200413 as tb1_H200413"
        mySql += ",tb1.H200414 as tb1_H200414"
        mySql += ",tb1.H200415 as tb1_H200415"

        mySql += ",tb1.H204001 as tb1_H204001"
        mySql += ",tb1.H204002 as tb1_H204002"
        mySql += ",tb1.H204003 as tb1_H204003"
        mySql += ",tb1.H204004 as tb1_H204004"
        mySql += ",tb1.H204005 as tb1_H204005"
        mySql += ",tb1.H204006 as tb1_H204006"
        mySql += ",tb1.H204007 as tb1_H204007"
        mySql += ",tb1.H204008 as tb1_H204008"
        mySql += ",tb1.H204009 as tb1_H204009"
        mySql += ",tb1.H204010 as tb1_H204010"
        mySql += ",tb1.H204011 as tb1_H204011"
        mySql += ",tb1.H204012 as tb1_H204012"
        mySql += ",tb1.H204013 as tb1_H204013"
        mySql += ",tb1.H204014 as tb1_H204014"
        mySql += ",tb1.H204015 as tb1_H204015"

        mySql += ",tb1.H204101 as tb1_H204101"
        mySql += ",tb1.H204102 as tb1_H204102"
        mySql += ",tb1.H204103 as tb1_H204103"
        mySql += ",tb1.H204104 as tb1_H204104"
        mySql += ",tb1.H204105 as tb1_H204105"
        mySql += ",tb1.H204106 as tb1_H204106"
        mySql += ",tb1.H204107 as tb1_H204107"
        mySql += ",tb1.H204108 as tb1_H204108"
        mySql += ",tb1.H204109 as tb1_H204109"
        mySql += ",tb1.H204110 as tb1_H204110"
        mySql += ",tb1.H204111 as tb1_H204111"
        mySql += ",tb1.H204112 as tb1_H204112"
        mySql += ",tb1.H204113 as tb1_H204113"
        mySql += ",tb1.H204114 as tb1_H204114"
        mySql += ",tb1.H204115 as tb1_H204115"

        mySql += ",tb1.H204201 as tb1_H204201"
        mySql += ",tb1.H204202 as tb1_H204202"
        mySql += ",tb1.H204203 as tb1_H204203"
        mySql += ",tb1.H204204 as tb1_H204204"
        mySql += ",tb1.H204205 as tb1_H204205"
        mySql += ",tb1.H204206 as tb1_H204206"
        mySql += ",tb1.H204207 as tb1_H204207"
        mySql += ",tb1.H204208 as tb1_H204208"
        mySql += ",tb1.H204209 as tb1_H204209"
        mySql += ",tb1.H204210 as tb1_H204210"
        mySql += ",tb1.H204211 as tb1_H204211"
        mySql += ",tb1.H204212 as tb1_H204212"
        mySql += ",tb1.H204213 as tb1_H204213"
        mySql += ",tb1.H204214 as tb1_H204214"
        mySql += ",tb1.H204215 as tb1_H204215"

        mySql += ",tb1.H204301 as tb1_H204301"
        mySql += ",tb1.H204302 as tb1_H204302"
        mySql += ",tb1.H204303 as tb1_H204303"
        mySql += ",tb1.H204304 as tb1_H204304"
        mySql += ",tb1.H204305 as tb1_H204305"
        mySql += ",tb1.H204306 as tb1_H204306"
        mySql += ",tb1.H204307 as tb1_H204307"
        mySql += ",tb1.H204308 as tb1_H204308"
        mySql += ",tb1.H204309 as tb1_H204309"
        mySql += ",tb1.H204310 as tb1_H204310"
        mySql += ",tb1.H204311 as tb1_H204311"
        mySql += ",tb1.H204312 as tb1_H204312"
        mySql += ",tb1.H204313 as tb1_H204313"
        mySql += ",tb1.H204314 as tb1_H204314"
        mySql += ",tb1.H204315 as tb1_H204315"

        mySql += ",tb1.H204401 as tb1_H204401"
        mySql += ",tb1.H204402 as tb1_H204402"
        mySql += ",tb1.H204403 as tb1_H204403"
        mySql += ",tb1.H204404 as tb1_H204404"
        mySql += ",tb1.H204405 as tb1_H204405"
        mySql += ",tb1.H204406 as tb1_H204406"
        mySql += ",tb1.H204407 as tb1_H204407"
        mySql += ",tb1.H204408 as tb1_H204408"
        mySql += ",tb1.H204409 as tb1_H204409"
        mySql += ",tb1.H204410 as tb1_H204410"
        mySql += ",tb1.H204411 as tb1_H204411"
        mySql += ",tb1.H204412 as tb1_H204412"
        mySql += ",tb1.H204413 as tb1_H204413"
        mySql += ",tb1.H204414 as tb1_H204414"
        mySql += ",tb1.H204415 as tb1_H204415"

        mySql += ",tb1.H204601 as tb1_H204601"
        mySql += ",tb1.H204602 as tb1_H204602"
        mySql += ",tb1.H204603 as tb1_H204603"
        mySql += ",tb1.H204604 as tb1_H204604"
        mySql += ",tb1.H204605 as tb1_H204605"
        mySql += ",tb1.H204606 as tb1_H204606"
        mySql += ",tb1.H204607 as tb1_H204607"
        mySql += ",tb1.H204608 as tb1_H204608"
        mySql += ",tb1.H204609 as tb1_H204609"
        mySql += ",tb1.H204610 as tb1_H204610"
        mySql += ",tb1.H204611 as tb1_H204611"
        mySql += ",tb1.H204612 as tb1_H204612"
        mySql += ",tb1.H204613 as tb1_H204613"
        mySql += ",tb1.H204614 as tb1_H204614"
        mySql += ",tb1.H204615 as tb1_H204615"

        mySql += ",tb1.H204701 as tb1_H204701"
        mySql += ",tb1.H204702 as tb1_H204702"
        mySql += ",tb1.H204703 as tb1_H204703"
        mySql += ",tb1.H204704 as tb1_H204704"
        mySql += ",tb1.H204705 as tb1_H204705"
        mySql += ",tb1.H204706 as tb1_H204706"
        mySql += ",tb1.H204707 as tb1_H204707"
        mySql += ",tb1.H204708 as tb1_H204708"
        mySql += ",tb1.H204709 as tb1_H204709"
        mySql += ",tb1.H204710 as tb1_H204710"
        mySql += ",tb1.H204711 as tb1_H204711"
        mySql += ",tb1.H204712 as tb1_H204712"
        mySql += ",tb1.H204713 as tb1_H204713"
        mySql += ",tb1.H204714 as tb1_H204714"
        mySql += ",tb1.H204715 as tb1_H204715"

        mySql += ",tb1.H204801 as tb1_H204801"
        mySql += ",tb1.H204802 as tb1_H204802"
        mySql += ",tb1.H204803 as tb1_H204803"
        mySql += ",tb1.H204804 as tb1_H204804"
        mySql += ",tb1.H204805 as tb1_H204805"
        mySql += ",tb1.H204806 as tb1_H204806"
        mySql += ",tb1.H204807 as tb1_H204807"
        mySql += ",tb1.H204808 as tb1_H204808"
        mySql += ",tb1.H204809 as tb1_H204809"
        mySql += ",tb1.H204810 as tb1_H204810"
        mySql += ",tb1.H204811 as tb1_H204811"
        mySql += ",tb1.H204812 as tb1_H204812"
        mySql += ",tb1.H204813 as tb1_H204813"
        mySql += ",tb1.H204814 as tb1_H204814"
        mySql += ",tb1.H204815 as tb1_H204815"

        mySql += ",tb1.H204901 as tb1_H204901"
        mySql += ",tb1.H204902 as tb1_H204902"
        mySql += ",tb1.H204903 as tb1_H204903"
        mySql += ",tb1.H204904 as tb1_H204904"
        mySql += ",tb1.H204905 as tb1_H204905"
        mySql += ",tb1.H204906 as tb1_H204906"
        mySql += ",tb1.H204907 as tb1_H204907"
        mySql += ",tb1.H204908 as tb1_H204908"
        mySql += ",tb1.H204909 as tb1_H204909"
        mySql += ",tb1.H204910 as tb1_H204910"
        mySql += ",tb1.H204911 as tb1_H204911"
        mySql += ",tb1.H204912 as tb1_H204912"
        mySql += ",tb1.H204913 as tb1_H204913"
        mySql += ",tb1.H204914 as tb1_H204914"
        mySql += ",tb1.H204915 as tb1_H204915"

        ' These twelve totals are echoed back unchanged by the UPDATE. H07更23 later recomputes
        ' several of them, such as H2201, H2203 and H2207, from the per-division columns.
        mySql += ",tb1.H2201 as tb1_H2201"
        mySql += ",tb1.H2203 as tb1_H2203"
        mySql += ",tb1.H2204 as tb1_H2204"
        mySql += ",tb1.H2207 as tb1_H2207"
        mySql += ",tb1.H2208 as tb1_H2208"
        mySql += ",tb1.H2209 as tb1_H2209"
        mySql += ",tb1.H2211 as tb1_H2211"
        mySql += ",tb1.H2213 as tb1_H2213"
        mySql += ",tb1.H2214 as tb1_H2214"
        mySql += ",tb1.H2217 as tb1_H2217"
        mySql += ",tb1.H2218 as tb1_H2218"
        mySql += ",tb1.H2219 as tb1_H2219"
        ' These tb2 values come from HENY08WK, which H07更21 empties and refills for the same year
        ' and prefecture. This method therefore depends on H07更21 having run first. If the work
        ' table is empty, the inner join returns nothing.
        mySql += ",tb2.DIV as tb2_DIV"
        mySql += ",tb2.H0001 as tb2_H0001"
        mySql += ",tb2.H0002 as tb2_H0002"
        mySql += ",tb2.H0003 as tb2_H0003"
        mySql += ",tb2.H0004 as tb2_H0004"
        ' In H07更21's insert, HENY08WK.H0040 receives HENY09F21.H0010, which H07更21 only takes
        ' when it is not empty.
        mySql += ",tb2.H0040 as tb2_H0040"
        ' In H07更21's insert, H0042 receives the computed sum (H0011 - H0014) plus the paired
        ' row's (H0011 - H0014). For example, (500 - 200) + (300 - 100) = 500.
        mySql += ",tb2.H0042 as tb2_H0042"
        ' In H07更21's insert, H0047 receives HENY09F21.H0017 plus 0.
        mySql += ",tb2.H0047 as tb2_H0047"

        ' HENY08003 is the table being updated. Its rows are matched by year, prefecture and
        ' insurer to the work-table rows.
        mySql += " from HENY08003 as tb1"
        ' The join is on year, prefecture and insurer only. One HENY08003 row therefore comes back
        ' once for each of its work-table divisions, and each pass updates the same PKSEQ with a
        ' different column set.
        mySql += " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' gikbn1 here is the parameter, which hides the field of the same name. With 0, only the
        ' insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is matched. With 1, every insurer of the prefecture whose
        ' 保険者マスタ.SEL is 1 is matched. Any other value matches no row, and the function still
        ' returns True. tb2.DIV <= 15 keeps the suffix within the 01 to 15 column sets listed
        ' above.
        mySql += " " & " where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and   " & gikbn1.ToString() & " = 0)" & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))" & " and  tb1.NENDO = tb2.NENDO  and  tb1.TCD = tb2.TCD  and  tb1.HCD = tb2.HCD  and  tb2.DIV <= 15"

        ' The query text is built before the Try, so only the database calls and the row
        ' conversions are covered by the wrapping rethrow below.
        Try
            'DBよりレセプト情報を取得する
            myReader = db.ExecuteSql2(mySql)
            ' sSql is rebuilt from scratch for each row, so nothing carries over from the previous
            ' division.
            Dim sSql As String

            ' An empty result updates nothing and still counts as success.
            If myReader.HasRows() Then
                ' Read advances the reader one joined row at a time and returns False after the
                ' last one, which ends the loop.
                Do Until myReader.Read = False
                    ' One UPDATE is built for each joined row, that is, for each combination of a
                    ' HENY08003 row and a work-table division.
                    sSql = "UPDATE HENY08003 SET "
                    ' The key columns are set back to the values just read, so they do not change;
                    ' the row is located by PKSEQ alone.
                    sSql += " NENDO =  '" & myReader("tb1_NENDO") & "'"
                    ' TCD, HCD and DIV are concatenated unquoted as numbers, while NENDO and
                    ' CHKKEY are wrapped in quotes as text.
                    sSql += ",TCD =  " & myReader("tb1_TCD")
                    sSql += ",HCD =  " & myReader("tb1_HCD")
                    ' This DIV is HENY08003's own DIV, written back as read. The division that
                    ' chooses the target columns is tb2_DIV, read below.
                    sSql += ",DIV =  " & myReader("tb1_DIV")
                    sSql += ",CHKKEY =  '" & SqlText(myReader("tb1_CHKKEY")) & "'"
                    ' The checkup and result columns H2021 to H2033 are copied back exactly as
                    ' selected, so this method does not change them.
                    sSql += ",H2021 =  " & myReader("tb1_H2021")
                    sSql += ",H2022 =  " & myReader("tb1_H2022")
                    sSql += ",H2023 =  " & myReader("tb1_H2023")
                    sSql += ",H2031 =  " & myReader("tb1_H2031")
                    sSql += ",H2032 =  " & myReader("tb1_H2032")
                    sSql += ",H2033 =  " & myReader("tb1_H2033")
                    ' db is late-bound as Object, so ExecuteSql2 and ExecuteSql are resolved at
                    ' run time, and this conversion to Integer happens at run time too.
                    Dim div As Integer = myReader("tb2_DIV")
                    ' DIV picks which column set is written. ToString("d2") pads it to two digits,
                    ' so DIV 7 writes H200107, H200207 and so on, and DIV 12 writes H200112. Only
                    ' these seven columns take new values; the rest of the row is rewritten with
                    ' the values just read.
                    sSql += ",H2001" & div.ToString("d2") & "='" & SqlText(myReader("tb2_H0001")) & "'"
                    ' Like H2001dd, these three columns take HENY08WK's H0002 to H0004 text
                    ' through SqlText inside quotes. For example, DIV 4 writes H200204, H200304
                    ' and H200404.
                    sSql += ",H2002" & div.ToString("d2") & "='" & SqlText(myReader("tb2_H0002")) & "'"
                    sSql += ",H2003" & div.ToString("d2") & "='" & SqlText(myReader("tb2_H0003")) & "'"
                    sSql += ",H2004" & div.ToString("d2") & "='" & SqlText(myReader("tb2_H0004")) & "'"
                    ' H2040dd receives the text that H07更21 copied from HENY09F21.H0010.
                    sSql += ",H2040" & div.ToString("d2") & "='" & SqlText(myReader("tb2_H0040")) & "'"
                    ' The source and target numbers differ from here on: H0042 goes to H2041dd and
                    ' H0047 to H2046dd. These two are written unquoted as numbers, while the five
                    ' above are written as quoted text.
                    sSql += ",H2041" & div.ToString("d2") & "=" & myReader("tb2_H0042")
                    ' H2041dd receives the summed difference from H07更21. For example, DIV 3 with
                    ' H0042 = 500 sets H204103 = 500. H07更23 later reads H204101 to H204115 as its
                    ' fifteen base amounts. H2046dd receives H0017 by way of H0047.
                    sSql += ",H2046" & div.ToString("d2") & "=" & myReader("tb2_H0047")

                    ' H2201 to H2219 are set back to their selected values. This keeps the totals
                    ' as they were until H07更23 recalculates them.
                    sSql += ",H2201 =  " & myReader("tb1_H2201")
                    sSql += ",H2203 =  " & myReader("tb1_H2203")
                    sSql += ",H2204 =  " & myReader("tb1_H2204")
                    sSql += ",H2207 =  " & myReader("tb1_H2207")
                    sSql += ",H2208 =  " & myReader("tb1_H2208")
                    sSql += ",H2209 =  " & myReader("tb1_H2209")
                    sSql += ",H2211 =  " & myReader("tb1_H2211")
                    sSql += ",H2213 =  " & myReader("tb1_H2213")
                    sSql += ",H2214 =  " & myReader("tb1_H2214")
                    sSql += ",H2217 =  " & myReader("tb1_H2217")
                    sSql += ",H2218 =  " & myReader("tb1_H2218")
                    sSql += ",H2219 =  " & myReader("tb1_H2219")
                    ' The SET list names only the current division's seven dd columns. Suppose an
                    ' earlier pass for the same PKSEQ wrote DIV 2 and this pass writes DIV 5. The
                    ' DIV 2 columns then keep the values from that earlier pass.
                    sSql += " where PKSEQ = " & myReader("tb1_PKSEQ") & ";"

                    ' Each row is sent as its own statement with no transaction. An exception
                    ' part-way through leaves the rows already updated as they are.
                    db.ExecuteSql(sSql)
                Loop
            End If

            ' This line is reached only after the loop has ended, whether or not any rows matched.
            res = True

        Catch ex As Exception
            ' Any failure, including one from a single row's update, is rethrown with the function
            ' name in front, so res is only returned once every row has been written.
            Throw New Exception("H07更22 " & ex.Message, ex)
        Finally
            ' The check is needed because ExecuteSql2 may throw before myReader is ever assigned.
            If myReader IsNot Nothing Then
                ' This runs on success and on error, so the reader is closed even when an update
                ' throws.
                myReader.Dispose()                   ' DataReaderオブジェクト破棄
            End If
        End Try

        ' Assigning to the function name sets the value that is returned when End Function is
        ' reached, so this works like Return res.
        H07更22 = res
    End Function

End Class
