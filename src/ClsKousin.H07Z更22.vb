' Copies household values from the work table HENY08WK into numbered column slots of the
' application table HENY08003A, one row at a time. H07Z更22 builds one joined SELECT keyed by
' NENDO, TCD and HCD. The query is scoped by the instance fields gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. The method then walks the reader and issues one UPDATE per row through
' db.ExecuteSql, finding each target row by PKSEQ. The work row's DIV chooses which of the fifteen
' two-digit slot suffixes receives the copied values. Those fields and db must be set on the
' instance before the call.
Imports System.Data.Odbc
Partial Public Class ClsKousin

    '*** 共通変数 ***

    Public Function H07Z更22(gikbn1 As Integer) As Boolean
        ' The reader is declared outside the Try so the Finally block can dispose it whether the
        ' query succeeds, fails partway or is never opened.
        Dim wkdr As OdbcDataReader = Nothing
        ' The result starts as False and becomes True only after the whole loop finishes. Errors
        ' are rethrown instead of returned, so a caller sees False only if it catches the
        ' exception itself.
        H07Z更22 = False
        ' Every selected column gets a table prefix (tb1_ or tb2_) as its alias. This lets DIV,
        ' which exists in both tables, be read from the reader by name without ambiguity.
        Dim wk As String = "select "
        wk &= " tb1.PKSEQ as tb1_PKSEQ"
        wk &= ",tb1.NENDO as tb1_NENDO"
        wk &= ",tb1.TUKI as tb1_TUKI"
        wk &= ",tb1.TCD as tb1_TCD"
        wk &= ",tb1.HCD as tb1_HCD"
        wk &= ",tb1.DIV as tb1_DIV"
        wk &= ",tb1.CHKKEY as tb1_CHKKEY"
        wk &= ",tb1.H200101 as tb1_H200101"
        wk &= ",tb1.H200102 as tb1_H200102"
        wk &= ",tb1.H200103 as tb1_H200103"
        wk &= ",tb1.H200104 as tb1_H200104"
        wk &= ",tb1.H200105 as tb1_H200105"
        wk &= ",tb1.H200106 as tb1_H200106"
        wk &= ",tb1.H200107 as tb1_H200107"
        wk &= ",tb1.H200108 as tb1_H200108"
        wk &= ",tb1.H200109 as tb1_H200109"
        wk &= ",tb1.H200110 as tb1_H200110"
        wk &= ",tb1.H200111 as tb1_H200111"
        wk &= ",tb1.H200112 as tb1_H200112"
        wk &= ",tb1.H200113 as tb1_H200113"
        wk &= ",tb1.H200114 as tb1_H200114"
        wk &= ",tb1.H200115 as tb1_H200115"
        wk &= ",tb1.H200201 as tb1_H200201"
        wk &= ",tb1.H200202 as tb1_H200202"
        wk &= ",tb1.H200203 as tb1_H200203"
        wk &= ",tb1.H200204 as tb1_H200204"
        wk &= ",tb1.H200205 as tb1_H200205"
        wk &= ",tb1.H200206 as tb1_H200206"
        wk &= ",tb1.H200207 as tb1_H200207"
        wk &= ",tb1.H200208 as tb1_H200208"
        wk &= ",tb1.H200209 as tb1_H200209"
        wk &= ",tb1.H200210 as tb1_H200210"
        wk &= ",tb1.H200211 as tb1_H200211"
        wk &= ",tb1.H200212 as tb1_H200212"
        wk &= ",tb1.H200213 as tb1_H200213"
        wk &= ",tb1.H200214 as tb1_H200214"
        wk &= ",tb1.H200215 as tb1_H200215"
        wk &= ",tb1.H200301 as tb1_H200301"
        wk &= ",tb1.H200302 as tb1_H200302"
        wk &= ",tb1.H200303 as tb1_H200303"
        wk &= ",tb1.H200304 as tb1_H200304"
        wk &= ",tb1.H200305 as tb1_H200305"
        wk &= ",tb1.H200306 as tb1_H200306"
        wk &= ",tb1.H200307 as tb1_H200307"
        wk &= ",tb1.H200308 as tb1_H200308"
        wk &= ",tb1.H200309 as tb1_H200309"
        wk &= ",tb1.H200310 as tb1_H200310"
        wk &= ",tb1.H200311 as tb1_H200311"
        wk &= ",tb1.H200312 as tb1_H200312"
        wk &= ",tb1.H200313 as tb1_H200313"
        wk &= ",tb1.H200314 as tb1_H200314"
        wk &= ",tb1.H200315 as tb1_H200315"
        wk &= ",tb1.H200401 as tb1_H200401"
        wk &= ",tb1.H200402 as tb1_H200402"
        wk &= ",tb1.H200403 as tb1_H200403"
        wk &= ",tb1.H200404 as tb1_H200404"
        wk &= ",tb1.H200405 as tb1_H200405"
        wk &= ",tb1.H200406 as tb1_H200406"
        wk &= ",tb1.H200407 as tb1_H200407"
        wk &= ",tb1.H200408 as tb1_H200408"
        wk &= ",tb1.H200409 as tb1_H200409"
        wk &= ",tb1.H200410 as tb1_H200410"
        wk &= ",tb1.H200411 as tb1_H200411"
        wk &= ",tb1.H200412 as tb1_H200412"
        wk &= ",tb1.H200413 as tb1_H200413"
        wk &= ",tb1.H200414 as tb1_H200414"
        wk &= ",tb1.H200415 as tb1_H200415"
        wk &= ",tb1.H204001 as tb1_H204001"
        wk &= ",tb1.H204002 as tb1_H204002"
        wk &= ",tb1.H204003 as tb1_H204003"
        wk &= ",tb1.H204004 as tb1_H204004"
        wk &= ",tb1.H204005 as tb1_H204005"
        wk &= ",tb1.H204006 as tb1_H204006"
        wk &= ",tb1.H204007 as tb1_H204007"
        wk &= ",tb1.H204008 as tb1_H204008"
        wk &= ",tb1.H204009 as tb1_H204009"
        wk &= ",tb1.H204010 as tb1_H204010"
        wk &= ",tb1.H204011 as tb1_H204011"
        wk &= ",tb1.H204012 as tb1_H204012"
        wk &= ",tb1.H204013 as tb1_H204013"
        wk &= ",tb1.H204014 as tb1_H204014"
        wk &= ",tb1.H204015 as tb1_H204015"
        wk &= ",tb1.H204101 as tb1_H204101"
        wk &= ",tb1.H204102 as tb1_H204102"
        wk &= ",tb1.H204103 as tb1_H204103"
        wk &= ",tb1.H204104 as tb1_H204104"
        wk &= ",tb1.H204105 as tb1_H204105"
        wk &= ",tb1.H204106 as tb1_H204106"
        wk &= ",tb1.H204107 as tb1_H204107"
        wk &= ",tb1.H204108 as tb1_H204108"
        wk &= ",tb1.H204109 as tb1_H204109"
        wk &= ",tb1.H204110 as tb1_H204110"
        wk &= ",tb1.H204111 as tb1_H204111"
        wk &= ",tb1.H204112 as tb1_H204112"
        wk &= ",tb1.H204113 as tb1_H204113"
        wk &= ",tb1.H204114 as tb1_H204114"
        wk &= ",tb1.H204115 as tb1_H204115"
        wk &= ",tb1.H204201 as tb1_H204201"
        wk &= ",tb1.H204202 as tb1_H204202"
        wk &= ",tb1.H204203 as tb1_H204203"
        wk &= ",tb1.H204204 as tb1_H204204"
        wk &= ",tb1.H204205 as tb1_H204205"
        wk &= ",tb1.H204206 as tb1_H204206"
        wk &= ",tb1.H204207 as tb1_H204207"
        wk &= ",tb1.H204208 as tb1_H204208"
        wk &= ",tb1.H204209 as tb1_H204209"
        wk &= ",tb1.H204210 as tb1_H204210"
        wk &= ",tb1.H204211 as tb1_H204211"
        wk &= ",tb1.H204212 as tb1_H204212"
        wk &= ",tb1.H204213 as tb1_H204213"
        wk &= ",tb1.H204214 as tb1_H204214"
        wk &= ",tb1.H204215 as tb1_H204215"
        wk &= ",tb1.H204301 as tb1_H204301"
        wk &= ",tb1.H204302 as tb1_H204302"
        wk &= ",tb1.H204303 as tb1_H204303"
        wk &= ",tb1.H204304 as tb1_H204304"
        wk &= ",tb1.H204305 as tb1_H204305"
        wk &= ",tb1.H204306 as tb1_H204306"
        wk &= ",tb1.H204307 as tb1_H204307"
        wk &= ",tb1.H204308 as tb1_H204308"
        wk &= ",tb1.H204309 as tb1_H204309"
        wk &= ",tb1.H204310 as tb1_H204310"
        wk &= ",tb1.H204311 as tb1_H204311"
        wk &= ",tb1.H204312 as tb1_H204312"
        wk &= ",tb1.H204313 as tb1_H204313"
        wk &= ",tb1.H204314 as tb1_H204314"
        wk &= ",tb1.H204315 as tb1_H204315"
        wk &= ",tb1.H204401 as tb1_H204401"
        wk &= ",tb1.H204402 as tb1_H204402"
        wk &= ",tb1.H204403 as tb1_H204403"
        wk &= ",tb1.H204404 as tb1_H204404"
        wk &= ",tb1.H204405 as tb1_H204405"
        wk &= ",tb1.H204406 as tb1_H204406"
        wk &= ",tb1.H204407 as tb1_H204407"
        wk &= ",tb1.H204408 as tb1_H204408"
        wk &= ",tb1.H204409 as tb1_H204409"
        wk &= ",tb1.H204410 as tb1_H204410"
        wk &= ",tb1.H204411 as tb1_H204411"
        wk &= ",tb1.H204412 as tb1_H204412"
        wk &= ",tb1.H204413 as tb1_H204413"
        wk &= ",tb1.H204414 as tb1_H204414"
        wk &= ",tb1.H204415 as tb1_H204415"
        wk &= ",tb1.H204601 as tb1_H204601"
        wk &= ",tb1.H204602 as tb1_H204602"
        wk &= ",tb1.H204603 as tb1_H204603"
        wk &= ",tb1.H204604 as tb1_H204604"
        wk &= ",tb1.H204605 as tb1_H204605"
        wk &= ",tb1.H204606 as tb1_H204606"
        wk &= ",tb1.H204607 as tb1_H204607"
        wk &= ",tb1.H204608 as tb1_H204608"
        wk &= ",tb1.H204609 as tb1_H204609"
        wk &= ",tb1.H204610 as tb1_H204610"
        wk &= ",tb1.H204611 as tb1_H204611"
        wk &= ",tb1.H204612 as tb1_H204612"
        wk &= ",tb1.H204613 as tb1_H204613"
        wk &= ",tb1.H204614 as tb1_H204614"
        wk &= ",tb1.H204615 as tb1_H204615"
        wk &= ",tb1.H204701 as tb1_H204701"
        wk &= ",tb1.H204702 as tb1_H204702"
        wk &= ",tb1.H204703 as tb1_H204703"
        wk &= ",tb1.H204704 as tb1_H204704"
        wk &= ",tb1.H204705 as tb1_H204705"
        wk &= ",tb1.H204706 as tb1_H204706"
        wk &= ",tb1.H204707 as tb1_H204707"
        wk &= ",tb1.H204708 as tb1_H204708"
        wk &= ",tb1.H204709 as tb1_H204709"
        wk &= ",tb1.H204710 as tb1_H204710"
        wk &= ",tb1.H204711 as tb1_H204711"
        wk &= ",tb1.H204712 as tb1_H204712"
        wk &= ",tb1.H204713 as tb1_H204713"
        wk &= ",tb1.H204714 as tb1_H204714"
        wk &= ",tb1.H204715 as tb1_H204715"
        wk &= ",tb1.H204801 as tb1_H204801"
        wk &= ",tb1.H204802 as tb1_H204802"
        wk &= ",tb1.H204803 as tb1_H204803"
        wk &= ",tb1.H204804 as tb1_H204804"
        wk &= ",tb1.H204805 as tb1_H204805"
        wk &= ",tb1.H204806 as tb1_H204806"
        wk &= ",tb1.H204807 as tb1_H204807"
        wk &= ",tb1.H204808 as tb1_H204808"
        wk &= ",tb1.H204809 as tb1_H204809"
        wk &= ",tb1.H204810 as tb1_H204810"
        wk &= ",tb1.H204811 as tb1_H204811"
        wk &= ",tb1.H204812 as tb1_H204812"
        wk &= ",tb1.H204813 as tb1_H204813"
        wk &= ",tb1.H204814 as tb1_H204814"
        wk &= ",tb1.H204815 as tb1_H204815"
        wk &= ",tb1.H204901 as tb1_H204901"
        wk &= ",tb1.H204902 as tb1_H204902"
        wk &= ",tb1.H204903 as tb1_H204903"
        wk &= ",tb1.H204904 as tb1_H204904"
        wk &= ",tb1.H204905 as tb1_H204905"
        wk &= ",tb1.H204906 as tb1_H204906"
        wk &= ",tb1.H204907 as tb1_H204907"
        wk &= ",tb1.H204908 as tb1_H204908"
        wk &= ",tb1.H204909 as tb1_H204909"
        wk &= ",tb1.H204910 as tb1_H204910"
        wk &= ",tb1.H204911 as tb1_H204911"
        wk &= ",tb1.H204912 as tb1_H204912"
        wk &= ",tb1.H204913 as tb1_H204913"
        wk &= ",tb1.H204914 as tb1_H204914"
        wk &= ",tb1.H204915 as tb1_H204915"
        wk &= ",tb1.H2201 as tb1_H2201"
        wk &= ",tb1.H2203 as tb1_H2203"
        wk &= ",tb1.H2204 as tb1_H2204"
        wk &= ",tb1.H2207 as tb1_H2207"
        wk &= ",tb1.H2208 as tb1_H2208"
        wk &= ",tb1.H2209 as tb1_H2209"
        ' These work-table columns supply the slot number (DIV) and the values that are copied
        ' into the application row.
        wk &= ",tb2.DIV as tb2_DIV"
        wk &= ",tb2.H0001 as tb2_H0001"
        wk &= ",tb2.H0002 as tb2_H0002"
        wk &= ",tb2.H0003 as tb2_H0003"
        wk &= ",tb2.H0004 as tb2_H0004"
        wk &= ",tb2.H0040 as tb2_H0040"
        wk &= ",tb2.H0042 as tb2_H0042"
        wk &= ",tb2.H0047 as tb2_H0047"

        '横展開の対象＝補助対象世帯 を横展開に置き換える
        wk &= " from HENY08003A as tb1"
        ' Because this is an inner join, an application row with no work row for the same NENDO,
        ' TCD and HCD is never selected, so it is never updated.
        wk &= " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' NENDO is quoted as text, while TCD and HCD are inserted as bare numbers. gikbn1 picks
        ' the scope by turning one branch into a constant test. With gikbn1 = 0 the clause becomes
        ' "0 = 0", so only rows whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ match. With gikbn1 = 1, every HCD
        ' whose 保険者マスタ row has SEL = 1 matches. Any other value satisfies neither branch. The DIV
        ' bounds of 16 to 30 keep the slot number computed below between 1 and 15.
        wk &= " " & " where tb1.NENDO =  " & "'" & Me.gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and  ((tb1.HCD =  " & Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and   " & gikbn1.ToString & " = 0) or (" & _
                                            " (select SEL from 保険者マスタ where " & " TCD = tb1.TCD" & " " & " and " & " HCD = tb1.HCD" & ")" & _
                                            " " & " = 1" & " " & " and   " & gikbn1.ToString & "= 1)) and " & _
                                             " tb1.NENDO = tb2.NENDO" & " " & " and " & " tb1.TCD = tb2.TCD" & _
                                             " " & " and " & " tb1.HCD = tb2.HCD" & " " & " and " & " tb2.DIV >= 16" & " " & " and " & " tb2.DIV <= 30"


        Try

            ' The object returned by ExecuteSql2 is cast to OdbcDataReader. If it is some other
            ' type, the cast throws, and the Catch below wraps that error.
            wkdr = CType(db.ExecuteSql2(wk), OdbcDataReader)

            ' When no rows match, no UPDATE is issued and the method still returns True.
            If wkdr.HasRows = True Then
                Do Until wkdr.Read = False

                    '申請書情報
                    wk = "UPDATE HENY08003A SET "
                    ' NENDO, TCD, HCD, DIV and CHKKEY are written back with the values just read
                    ' from the same row, so these columns keep their current values. In text
                    ' values each single quote is doubled so it stays inside the SQL literal.
                    wk += " NENDO =  " & "'" & wkdr.Item("tb1_NENDO").ToString.Replace("'", "''") & "'"
                    wk += ",TCD =  " & wkdr.Item("tb1_TCD")
                    wk += ",HCD =  " & wkdr.Item("tb1_HCD")
                    wk += ",DIV =  " & wkdr.Item("tb1_DIV")
                    wk += ",CHKKEY =  " & "'" & wkdr.Item("tb1_CHKKEY").ToString.Replace("'", "''") & "'"
                    ' The slot number is the work row's DIV minus 15. For example, DIV 18 gives ci
                    ' = 3, which "d2" formats as "03". The columns then become H200103, H200203
                    ' and so on. DIV 30 gives "15", the highest suffix selected above.
                    Dim ci As Integer = CInt(wkdr.Item("tb2_DIV") - 15)
                    '補助対象世帯
                    wk += ",H2001" & ci.ToString("d2") & "=" & "'" & wkdr.Item("tb2_H0001").ToString.Replace("'", "''") & "'"
                    wk += ",H2002" & ci.ToString("d2") & "=" & "'" & wkdr.Item("tb2_H0002").ToString.Replace("'", "''") & "'"
                    wk += ",H2003" & ci.ToString("d2") & "=" & "'" & wkdr.Item("tb2_H0003").ToString.Replace("'", "''") & "'"
                    wk += ",H2004" & ci.ToString("d2") & "=" & "'" & wkdr.Item("tb2_H0004").ToString.Replace("'", "''") & "'"
                    ' Source and target column numbers do not line up: H2040 takes H0040, H2041
                    ' takes H0042 and H2046 takes H0047. Any change must follow this list rather
                    ' than a numeric rule. The last two values are inserted unquoted, as numbers.
                    wk += ",H2040" & ci.ToString("d2") & "=" & "'" & wkdr.Item("tb2_H0040").ToString.Replace("'", "''") & "'"
                    wk += ",H2041" & ci.ToString("d2") & "=" & wkdr.Item("tb2_H0042")
                    wk += ",H2046" & ci.ToString("d2") & "=" & wkdr.Item("tb2_H0047")

                    '第１計算
                    wk += ",H2201 =  " & wkdr.Item("tb1_H2201")
                    ' Like the key columns, the H22xx columns are assigned their own current
                    ' values from tb1, so the update leaves them as they were.
                    wk += ",H2203 =  " & wkdr.Item("tb1_H2203")
                    wk += ",H2204 =  " & wkdr.Item("tb1_H2204")

                    '第２計算
                    wk += ",H2207 =  " & wkdr.Item("tb1_H2207")

                    ' H2208 and H2209 are also copied back from the same row unchanged.
                    wk += ",H2208 =  " & wkdr.Item("tb1_H2208")
                    wk += ",H2209 =  " & wkdr.Item("tb1_H2209")

                    ' PKSEQ comes from the selected application row, so each UPDATE touches
                    ' exactly that row. The trailing semicolon ends the statement.
                    wk += " where PKSEQ = " & wkdr.Item("tb1_PKSEQ") & ";"

                    ' One UPDATE runs per reader row while the reader is still open. An earlier
                    ' row's update is not rolled back here if a later one fails.
                    db.ExecuteSql(wk)

                Loop
            End If
            ' This point is reached after the loop ends normally, whether zero or many rows were
            ' updated.
            H07Z更22 = True

        Catch ex As Exception
            ' The new message is prefixed with the method name so the failing step can be
            ' identified, and the original exception is kept as the inner exception.
            Throw New Exception("H07Z更22 " & ex.Message, ex)
        Finally
            ' Disposing the reader frees the open query result on success and on error, because
            ' Finally runs in both cases.
            If wkdr IsNot Nothing Then
                wkdr.Dispose()
            End If
        End Try
        ' Only a completed run reaches here, so the value returned is True.
        Return H07Z更22

    End Function

End Class
