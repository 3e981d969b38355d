' Copies values from the work table HENY08WK into the matching HENY08001A rows, issuing one UPDATE
' per joined row. The method first runs a select that joins the two tables on NENDO, TCD and HCD
' and keeps only work rows whose DIV is between 16 and 30. It then loops over the reader and
' writes each work row's values into the tb1 slot columns numbered by that DIV minus 15. The
' filter values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and the connection object db are read when
' the method runs, so they must hold the intended values before the call.
Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 picks the set of tb1 rows to touch. With 0, only rows whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
    ''' are updated. With 1, every HCD whose 保険者マスタ row has SEL = 1 is updated. Any other value
    ''' matches no rows, so nothing is updated and the method still returns True.
    ''' </summary>
    Public Function H07Z更12(ByVal gikbn1 As Integer) As Boolean
        Dim sql As String = ""
        Dim dbRead As System.Data.Odbc.OdbcDataReader = Nothing
        Dim up_sql As String

        ' The result starts as False, but every normal exit sets it to True and every failure
        ' throws. Callers therefore see either True or an exception.
        H07Z更12 = False

        ' Every tb1 column gets a tb1_ alias and every tb2 column a tb2_ alias. Both tables have
        ' NENDO, TCD, HCD and DIV, and the loop reads values by these prefixed names to tell the
        ' two tables apart.
        sql = "select "
        sql &= " tb1.PKSEQ as tb1_PKSEQ"
        sql &= ",tb1.NENDO as tb1_NENDO"
        sql &= ",tb1.TUKI as tb1_TUKI"
        sql &= ",tb1.TCD as tb1_TCD"
        sql &= ",tb1.HCD as tb1_HCD"
        sql &= ",tb1.DIV as tb1_DIV"
        sql &= ",tb1.CHKKEY as tb1_CHKKEY"
        sql &= ",tb1.H100101 as tb1_H100101"
        sql &= ",tb1.H100102 as tb1_H100102"
        sql &= ",tb1.H100103 as tb1_H100103"
        sql &= ",tb1.H100104 as tb1_H100104"
        sql &= ",tb1.H100105 as tb1_H100105"
        sql &= ",tb1.H100106 as tb1_H100106"
        sql &= ",tb1.H100107 as tb1_H100107"
        sql &= ",tb1.H100108 as tb1_H100108"
        sql &= ",tb1.H100109 as tb1_H100109"
        sql &= ",tb1.H100110 as tb1_H100110"
        sql &= ",tb1.H100111 as tb1_H100111"
        sql &= ",tb1.H100112 as tb1_H100112"
        sql &= ",tb1.H100113 as tb1_H100113"
        sql &= ",tb1.H100114 as tb1_H100114"
        sql &= ",tb1.H100115 as tb1_H100115"
        sql &= ",tb1.H100201 as tb1_H100201"
        sql &= ",tb1.H100202 as tb1_H100202"
        sql &= ",tb1.H100203 as tb1_H100203"
        sql &= ",tb1.H100204 as tb1_H100204"
        sql &= ",tb1.H100205 as tb1_H100205"
        sql &= ",tb1.H100206 as tb1_H100206"
        sql &= ",tb1.H100207 as tb1_H100207"
        sql &= ",tb1.H100208 as tb1_H100208"
        sql &= ",tb1.H100209 as tb1_H100209"
        sql &= ",tb1.H100210 as tb1_H100210"
        sql &= ",tb1.H100211 as tb1_H100211"
        sql &= ",tb1.H100212 as tb1_H100212"
        sql &= ",tb1.H100213 as tb1_H100213"
        sql &= ",tb1.H100214 as tb1_H100214"
        sql &= ",tb1.H100215 as tb1_H100215"
        sql &= ",tb1.H100301 as tb1_H100301"
        sql &= ",tb1.H100302 as tb1_H100302"
        sql &= ",tb1.H100303 as tb1_H100303"
        sql &= ",tb1.H100304 as tb1_H100304"
        sql &= ",tb1.H100305 as tb1_H100305"
        sql &= ",tb1.H100306 as tb1_H100306"
        sql &= ",tb1.H100307 as tb1_H100307"
        sql &= ",tb1.H100308 as tb1_H100308"
        sql &= ",tb1.H100309 as tb1_H100309"
        sql &= ",tb1.H100310 as tb1_H100310"
        sql &= ",tb1.H100311 as tb1_H100311"
        sql &= ",tb1.H100312 as tb1_H100312"
        sql &= ",tb1.H100313 as tb1_H100313"
        sql &= ",tb1.H100314 as tb1_H100314"
        sql &= ",tb1.H100315 as tb1_H100315"
        sql &= ",tb1.H100401 as tb1_H100401"
        sql &= ",tb1.H100402 as tb1_H100402"
        sql &= ",tb1.H100403 as tb1_H100403"
        sql &= ",tb1.H100404 as tb1_H100404"
        sql &= ",tb1.H100405 as tb1_H100405"
        sql &= ",tb1.H100406 as tb1_H100406"
        sql &= ",tb1.H100407 as tb1_H100407"
        sql &= ",tb1.H100408 as tb1_H100408"
        sql &= ",tb1.H100409 as tb1_H100409"
        sql &= ",tb1.H100410 as tb1_H100410"
        sql &= ",tb1.H100411 as tb1_H100411"
        sql &= ",tb1.H100412 as tb1_H100412"
        sql &= ",tb1.H100413 as tb1_H100413"
        sql &= ",tb1.H100414 as tb1_H100414"
        sql &= ",tb1.H100415 as tb1_H100415"
        sql &= ",tb1.H104001 as tb1_H104001"
        sql &= ",tb1.H104002 as tb1_H104002"
        sql &= ",tb1.H104003 as tb1_H104003"
        sql &= ",tb1.H104004 as tb1_H104004"
        sql &= ",tb1.H104005 as tb1_H104005"
        sql &= ",tb1.H104006 as tb1_H104006"
        sql &= ",tb1.H104007 as tb1_H104007"
        sql &= ",tb1.H104008 as tb1_H104008"
        sql &= ",tb1.H104009 as tb1_H104009"
        sql &= ",tb1.H104010 as tb1_H104010"
        sql &= ",tb1.H104011 as tb1_H104011"
        sql &= ",tb1.H104012 as tb1_H104012"
        sql &= ",tb1.H104013 as tb1_H104013"
        sql &= ",tb1.H104014 as tb1_H104014"
        sql &= ",tb1.H104015 as tb1_H104015"
        sql &= ",tb1.H104101 as tb1_H104101"
        sql &= ",tb1.H104102 as tb1_H104102"
        sql &= ",tb1.H104103 as tb1_H104103"
        sql &= ",tb1.H104104 as tb1_H104104"
        sql &= ",tb1.H104105 as tb1_H104105"
        sql &= ",tb1.H104106 as tb1_H104106"
        sql &= ",tb1.H104107 as tb1_H104107"
        sql &= ",tb1.H104108 as tb1_H104108"
        sql &= ",tb1.H104109 as tb1_H104109"
        sql &= ",tb1.H104110 as tb1_H104110"
        sql &= ",tb1.H104111 as tb1_H104111"
        sql &= ",tb1.H104112 as tb1_H104112"
        sql &= ",tb1.H104113 as tb1_H104113"
        sql &= ",tb1.H104114 as tb1_H104114"
        sql &= ",tb1.H104115 as tb1_H104115"
        sql &= ",tb1.H104201 as tb1_H104201"
        sql &= ",tb1.H104202 as tb1_H104202"
        sql &= ",tb1.H104203 as tb1_H104203"
        sql &= ",tb1.H104204 as tb1_H104204"
        sql &= ",tb1.H104205 as tb1_H104205"
        sql &= ",tb1.H104206 as tb1_H104206"
        sql &= ",tb1.H104207 as tb1_H104207"
        sql &= ",tb1.H104208 as tb1_H104208"
        sql &= ",tb1.H104209 as tb1_H104209"
        sql &= ",tb1.H104210 as tb1_H104210"
        sql &= ",tb1.H104211 as tb1_H104211"
        sql &= ",tb1.H104212 as tb1_H104212"
        sql &= ",tb1.H104213 as tb1_H104213"
        sql &= ",tb1.H104214 as tb1_H104214"
        sql &= ",tb1.H104215 as tb1_H104215"
        sql &= ",tb1.H104301 as tb1_H104301"
        sql &= ",tb1.H104302 as tb1_H104302"
        sql &= ",tb1.H104303 as tb1_H104303"
        sql &= ",tb1.H104304 as tb1_H104304"
        sql &= ",tb1.H104305 as tb1_H104305"
        sql &= ",tb1.H104306 as tb1_H104306"
        sql &= ",tb1.H104307 as tb1_H104307"
        sql &= ",tb1.H104308 as tb1_H104308"
        sql &= ",tb1.H104309 as tb1_H104309"
        sql &= ",tb1.H104310 as tb1_H104310"
        sql &= ",tb1.H104311 as tb1_H104311"
        sql &= ",tb1.H104312 as tb1_H104312"
        sql &= ",tb1.H104313 as tb1_H104313"
        sql &= ",tb1.H104314 as tb1_H104314"
        sql &= ",tb1.H104315 as tb1_H104315"
        sql &= ",tb1.H104401 as tb1_H104401"
        sql &= ",tb1.H104402 as tb1_H104402"
        sql &= ",tb1.H104403 as tb1_H104403"
        sql &= ",tb1.H104404 as tb1_H104404"
        sql &= ",tb1.H104405 as tb1_H104405"
        sql &= ",tb1.H104406 as tb1_H104406"
        sql &= ",tb1.H104407 as tb1_H104407"
        sql &= ",tb1.H104408 as tb1_H104408"
        sql &= ",tb1.H104409 as tb1_H104409"
        sql &= ",tb1.H104410 as tb1_H104410"
        sql &= ",tb1.H104411 as tb1_H104411"
        sql &= ",tb1.H104412 as tb1_H104412"
        sql &= ",tb1.H104413 as tb1_H104413"
        sql &= ",tb1.H104414 as tb1_H104414"
        sql &= ",tb1.H104415 as tb1_H104415"
        sql &= ",tb1.H104601 as tb1_H104601"
        sql &= ",tb1.H104602 as tb1_H104602"
        sql &= ",tb1.H104603 as tb1_H104603"
        sql &= ",tb1.H104604 as tb1_H104604"
        sql &= ",tb1.H104605 as tb1_H104605"
        sql &= ",tb1.H104606 as tb1_H104606"
        sql &= ",tb1.H104607 as tb1_H104607"
        sql &= ",tb1.H104608 as tb1_H104608"
        sql &= ",tb1.H104609 as tb1_H104609"
        sql &= ",tb1.H104610 as tb1_H104610"
        sql &= ",tb1.H104611 as tb1_H104611"
        sql &= ",tb1.H104612 as tb1_H104612"
        sql &= ",tb1.H104613 as tb1_H104613"
        sql &= ",tb1.H104614 as tb1_H104614"
        sql &= ",tb1.H104615 as tb1_H104615"
        sql &= ",tb1.H104701 as tb1_H104701"
        sql &= ",tb1.H104702 as tb1_H104702"
        sql &= ",tb1.H104703 as tb1_H104703"
        sql &= ",tb1.H104704 as tb1_H104704"
        sql &= ",tb1.H104705 as tb1_H104705"
        sql &= ",tb1.H104706 as tb1_H104706"
        sql &= ",tb1.H104707 as tb1_H104707"
        sql &= ",tb1.H104708 as tb1_H104708"
        sql &= ",tb1.H104709 as tb1_H104709"
        sql &= ",tb1.H104710 as tb1_H104710"
        sql &= ",tb1.H104711 as tb1_H104711"
        sql &= ",tb1.H104712 as tb1_H104712"
        sql &= ",tb1.H104713 as tb1_H104713"
        sql &= ",tb1.H104714 as tb1_H104714"
        sql &= ",tb1.H104715 as tb1_H104715"
        sql &= ",tb1.H104801 as tb1_H104801"
        sql &= ",tb1.H104802 as tb1_H104802"
        sql &= ",tb1.H104803 as tb1_H104803"
        sql &= ",tb1.H104804 as tb1_H104804"
        sql &= ",tb1.H104805 as tb1_H104805"
        sql &= ",tb1.H104806 as tb1_H104806"
        sql &= ",tb1.H104807 as tb1_H104807"
        sql &= ",tb1.H104808 as tb1_H104808"
        sql &= ",tb1.H104809 as tb1_H104809"
        sql &= ",tb1.H104810 as tb1_H104810"
        sql &= ",tb1.H104811 as tb1_H104811"
        sql &= ",tb1.H104812 as tb1_H104812"
        sql &= ",tb1.H104813 as tb1_H104813"
        sql &= ",tb1.H104814 as tb1_H104814"
        sql &= ",tb1.H104815 as tb1_H104815"
        sql &= ",tb1.H104901 as tb1_H104901"
        sql &= ",tb1.H104902 as tb1_H104902"
        sql &= ",tb1.H104903 as tb1_H104903"
        sql &= ",tb1.H104904 as tb1_H104904"
        sql &= ",tb1.H104905 as tb1_H104905"
        sql &= ",tb1.H104906 as tb1_H104906"
        sql &= ",tb1.H104907 as tb1_H104907"
        sql &= ",tb1.H104908 as tb1_H104908"
        sql &= ",tb1.H104909 as tb1_H104909"
        sql &= ",tb1.H104910 as tb1_H104910"
        sql &= ",tb1.H104911 as tb1_H104911"
        sql &= ",tb1.H104912 as tb1_H104912"
        sql &= ",tb1.H104913 as tb1_H104913"
        sql &= ",tb1.H104914 as tb1_H104914"
        sql &= ",tb1.H104915 as tb1_H104915"
        sql &= ",tb1.H1201 as tb1_H1201"
        sql &= ",tb1.H1203 as tb1_H1203"
        sql &= ",tb1.H1204 as tb1_H1204"
        sql &= ",tb1.H1207 as tb1_H1207"
        sql &= ",tb1.H1208 as tb1_H1208"
        sql &= ",tb1.H1209 as tb1_H1209"

        ' These are the work-table values that are copied into the slot columns. tb2_DIV picks the
        ' slot, and the H00xx columns supply the new contents.
        sql &= ",tb2.DIV as tb2_DIV"
        sql &= ",tb2.H0001 as tb2_H0001"
        sql &= ",tb2.H0002 as tb2_H0002"
        sql &= ",tb2.H0003 as tb2_H0003"
        sql &= ",tb2.H0004 as tb2_H0004"
        sql &= ",tb2.H0040 as tb2_H0040"
        sql &= ",tb2.H0042 as tb2_H0042"
        sql &= ",tb2.H0047 as tb2_H0047"

        sql &= " from HENY08001A as tb1"
        ' The join gives one result row per pair of tb1 and tb2 rows that share NENDO, TCD and
        ' HCD. A tb1 row with several matching work rows therefore appears once for each of them.
        sql &= " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' NENDO is compared as a quoted string, while TCD and HCD are put into the text unquoted
        ' and so are compared as numbers.
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        sql &= "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 is written into the SQL as a literal, so only one branch can be true. For
        ' example, with 0 the text reads "... and 0 = 0) or (... = 1 and 0= 1)", which leaves only
        ' the HCD test. The subquery reads SEL for the row's own TCD and HCD.
        sql &= "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))"
        sql &= " and  tb1.NENDO = tb2.NENDO  and  tb1.TCD = tb2.TCD  and  tb1.HCD = tb2.HCD"
        ' Limiting DIV to 16..30 makes DIV minus 15 fall in 1..15. Those are exactly the two-digit
        ' suffixes 01..15 that the slot columns use.
        sql &= "  and  tb2.DIV >= 16  and  tb2.DIV <= 30"

        Try
            ' The reader comes from the shared db object and stays open for the whole loop. The
            ' Finally block below disposes of it.
            dbRead = db.ExecuteSql2(sql)

            ' When the join finds no rows, no UPDATE is issued and the method still returns True.
            If dbRead.HasRows = True Then
                While dbRead.Read
                    ' A fresh statement is built for each reader row, so each row's changes are
                    ' sent on their own.
                    up_sql = "UPDATE HENY08001A SET "
                    ' NENDO, TCD, HCD, DIV and CHKKEY are written back with the values just read
                    ' from the same tb1 row, so they keep their current contents. Text values go
                    ' through SqlText and are quoted, while numeric values are added to the text
                    ' as they are.
                    up_sql = up_sql & " NENDO =  '" & SqlText(dbRead.Item("tb1_NENDO")) & "'"
                    up_sql = up_sql & ",TCD =  " & dbRead.Item("tb1_TCD")
                    up_sql = up_sql & ",HCD =  " & dbRead.Item("tb1_HCD")
                    up_sql = up_sql & ",DIV =  " & dbRead.Item("tb1_DIV")
                    up_sql = up_sql & ",CHKKEY =  '" & SqlText(dbRead.Item("tb1_CHKKEY")) & "'"

                    ' The work row's DIV becomes the slot number. For example, DIV 16 gives 1,
                    ' which "d2" formats as "01", so the first assignment targets H100101. DIV 30
                    ' gives 15, which targets H100115. Only that one slot in each column family
                    ' changes, and the other fourteen slots keep their values.
                    Dim ｷｰ1 As Integer = dbRead.Item("tb2_DIV") - 15
                    ' Each column family name is joined to the two-digit slot suffix to form the
                    ' target column. Here H0001 fills H1001xx, and the next lines fill H1002xx,
                    ' H1003xx, H1004xx and H1040xx from H0002, H0003, H0004 and H0040.
                    up_sql = up_sql & ",H1001" & ｷｰ1.ToString("d2") & "='" & SqlText(dbRead.Item("tb2_H0001")) & "'"
                    up_sql = up_sql & ",H1002" & ｷｰ1.ToString("d2") & "='" & SqlText(dbRead.Item("tb2_H0002")) & "'"
                    up_sql = up_sql & ",H1003" & ｷｰ1.ToString("d2") & "='" & SqlText(dbRead.Item("tb2_H0003")) & "'"
                    up_sql = up_sql & ",H1004" & ｷｰ1.ToString("d2") & "='" & SqlText(dbRead.Item("tb2_H0004")) & "'"
                    up_sql = up_sql & ",H1040" & ｷｰ1.ToString("d2") & "='" & SqlText(dbRead.Item("tb2_H0040")) & "'"
                    ' These two copies cross numbering: H0042 goes into H1041xx and H0047 into
                    ' H1046xx. Both are inserted without quotes, so they are written as numbers.
                    up_sql = up_sql & ",H1041" & ｷｰ1.ToString("d2") & "=" & dbRead.Item("tb2_H0042")
                    up_sql = up_sql & ",H1046" & ｷｰ1.ToString("d2") & "=" & dbRead.Item("tb2_H0047")

                    ' H1201 through H1209 are copied back from the same tb1 row, so their values
                    ' stay the same after the update.
                    up_sql = up_sql & ",H1201 =  " & dbRead.Item("tb1_H1201")
                    up_sql = up_sql & ",H1203 =  " & dbRead.Item("tb1_H1203")
                    up_sql = up_sql & ",H1204 =  " & dbRead.Item("tb1_H1204")
                    up_sql = up_sql & ",H1207 =  " & dbRead.Item("tb1_H1207")
                    up_sql = up_sql & ",H1208 =  " & dbRead.Item("tb1_H1208")
                    up_sql = up_sql & ",H1209 =  " & dbRead.Item("tb1_H1209")

                    ' PKSEQ picks the single tb1 row to change. When several work rows with
                    ' different DIV values match one tb1 row, that PKSEQ receives several updates,
                    ' each one filling its own slot.
                    up_sql = up_sql & " where PKSEQ = " & dbRead.Item("tb1_PKSEQ") & ";"
                    ' Updates run inside the read loop while dbRead is still open. If one fails,
                    ' the loop stops and the exception is rethrown below, but the updates for
                    ' earlier rows have already been issued.
                    db.ExecuteSql(up_sql)
                End While
            End If

            ' This is reached only after every joined row has been updated, or at once when no
            ' rows matched.
            H07Z更12 = True
        Catch ex As Exception
            ' The rethrown exception's message gets the method name as a prefix, and the original
            ' exception is kept as the inner exception for diagnosis.
            Throw New Exception("H07Z更12 " & ex.Message, ex)
        Finally
            ' Finally runs on both success and failure. dbRead is still Nothing if ExecuteSql2
            ' threw, which is why this check comes before Dispose.
            If dbRead IsNot Nothing Then
                dbRead.Dispose()
            End If
        End Try
    End Function

End Class
