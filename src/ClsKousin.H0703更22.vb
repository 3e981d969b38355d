' Copies detail rows from the HENY08WK table into numbered slot columns of the matching HENY08031
' rows. One SELECT joins the two tables on NENDO, TCD and HCD and filters them by the shared
' values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and by the gikbn1 switch. Each joined row is then
' written back with one UPDATE keyed on PKSEQ, and tb2.DIV picks which slot receives the values.
' Option Strict Off is what lets the reader's Object fields be concatenated and converted to
' Integer without explicit casts.
Option Strict Off
Imports System.Data.Odbc

Imports System.Web
Imports System.Web.HttpContext

Partial Public Class ClsKousin

    ''' <summary>
    ''' The function returns True once every joined row has been processed; any failure surfaces as
    ''' an exception instead, because the Catch block always rethrows. gikbn1 chooses the row set: 0
    ''' keeps one HCD, 1 keeps every HCD whose SEL is 1, and any other value matches no rows and
    ''' returns True having changed nothing.
    ''' </summary>
    Public Function H0703更22(ByVal gikbn1 As Integer) As Boolean

        ' Declared outside the Try so the Finally block can dispose the reader even if the query
        ' fails.
        Dim ds As OdbcDataReader = Nothing
        H0703更22 = False

        ' Each column is aliased with a tb1_ or tb2_ prefix because both tables have DIV, and the
        ' reader looks fields up by these aliases.
        Dim strSQL As String = "select "
        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL += ",tb1.H2021 as tb1_H2021"
        strSQL += ",tb1.H2023 as tb1_H2023"
        strSQL += ",tb1.H2031 as tb1_H2031"
        strSQL += ",tb1.H2033 as tb1_H2033"
        strSQL += ",tb1.H200101 as tb1_H200101"
        strSQL += ",tb1.H200102 as tb1_H200102"
        strSQL += ",tb1.H200103 as tb1_H200103"
        strSQL += ",tb1.H200104 as tb1_H200104"
        strSQL += ",tb1.H200105 as tb1_H200105"
        strSQL += ",tb1.H200106 as tb1_H200106"
        strSQL += ",tb1.H200107 as tb1_H200107"
        strSQL += ",tb1.H200108 as tb1_H200108"
        strSQL += ",tb1.H200109 as tb1_H200109"
        strSQL += ",tb1.H200201 as tb1_H200201"
        strSQL += ",tb1.H200202 as tb1_H200202"
        strSQL += ",tb1.H200203 as tb1_H200203"
        strSQL += ",tb1.H200204 as tb1_H200204"
        strSQL += ",tb1.H200205 as tb1_H200205"
        strSQL += ",tb1.H200206 as tb1_H200206"
        strSQL += ",tb1.H200207 as tb1_H200207"
        strSQL += ",tb1.H200208 as tb1_H200208"
        strSQL += ",tb1.H200209 as tb1_H200209"
        strSQL += ",tb1.H200301 as tb1_H200301"
        strSQL += ",tb1.H200302 as tb1_H200302"
        strSQL += ",tb1.H200303 as tb1_H200303"
        strSQL += ",tb1.H200304 as tb1_H200304"
        strSQL += ",tb1.H200305 as tb1_H200305"
        strSQL += ",tb1.H200306 as tb1_H200306"
        strSQL += ",tb1.H200307 as tb1_H200307"
        strSQL += ",tb1.H200308 as tb1_H200308"
        strSQL += ",tb1.H200309 as tb1_H200309"
        strSQL += ",tb1.H200401 as tb1_H200401"
        strSQL += ",tb1.H200402 as tb1_H200402"
        strSQL += ",tb1.H200403 as tb1_H200403"
        strSQL += ",tb1.H200404 as tb1_H200404"
        strSQL += ",tb1.H200405 as tb1_H200405"
        strSQL += ",tb1.H200406 as tb1_H200406"
        strSQL += ",tb1.H200407 as tb1_H200407"
        strSQL += ",tb1.H200408 as tb1_H200408"
        strSQL += ",tb1.H200409 as tb1_H200409"
        strSQL += ",tb1.H204001 as tb1_H204001"
        strSQL += ",tb1.H204002 as tb1_H204002"
        strSQL += ",tb1.H204003 as tb1_H204003"
        strSQL += ",tb1.H204004 as tb1_H204004"
        strSQL += ",tb1.H204005 as tb1_H204005"
        strSQL += ",tb1.H204006 as tb1_H204006"
        strSQL += ",tb1.H204007 as tb1_H204007"
        strSQL += ",tb1.H204008 as tb1_H204008"
        strSQL += ",tb1.H204009 as tb1_H204009"
        strSQL += ",tb1.H204101 as tb1_H204101"
        strSQL += ",tb1.H204102 as tb1_H204102"
        strSQL += ",tb1.H204103 as tb1_H204103"
        strSQL += ",tb1.H204104 as tb1_H204104"
        strSQL += ",tb1.H204105 as tb1_H204105"
        strSQL += ",tb1.H204106 as tb1_H204106"
        strSQL += ",tb1.H204107 as tb1_H204107"
        strSQL += ",tb1.H204108 as tb1_H204108"
        strSQL += ",tb1.H204109 as tb1_H204109"
        strSQL += ",tb1.H204301 as tb1_H204301"
        strSQL += ",tb1.H204302 as tb1_H204302"
        strSQL += ",tb1.H204303 as tb1_H204303"
        strSQL += ",tb1.H204304 as tb1_H204304"
        strSQL += ",tb1.H204305 as tb1_H204305"
        strSQL += ",tb1.H204306 as tb1_H204306"
        strSQL += ",tb1.H204307 as tb1_H204307"
        strSQL += ",tb1.H204308 as tb1_H204308"
        strSQL += ",tb1.H204309 as tb1_H204309"
        strSQL += ",tb1.H204401 as tb1_H204401"
        strSQL += ",tb1.H204402 as tb1_H204402"
        strSQL += ",tb1.H204403 as tb1_H204403"
        strSQL += ",tb1.H204404 as tb1_H204404"
        strSQL += ",tb1.H204405 as tb1_H204405"
        strSQL += ",tb1.H204406 as tb1_H204406"
        strSQL += ",tb1.H204407 as tb1_H204407"
        strSQL += ",tb1.H204408 as tb1_H204408"
        strSQL += ",tb1.H204409 as tb1_H204409"
        strSQL += ",tb1.H204601 as tb1_H204601"
        strSQL += ",tb1.H204602 as tb1_H204602"
        strSQL += ",tb1.H204603 as tb1_H204603"
        strSQL += ",tb1.H204604 as tb1_H204604"
        strSQL += ",tb1.H204605 as tb1_H204605"
        strSQL += ",tb1.H204606 as tb1_H204606"
        strSQL += ",tb1.H204607 as tb1_H204607"
        strSQL += ",tb1.H204608 as tb1_H204608"
        strSQL += ",tb1.H204609 as tb1_H204609"
        strSQL += ",tb1.H204701 as tb1_H204701"
        strSQL += ",tb1.H204702 as tb1_H204702"
        strSQL += ",tb1.H204703 as tb1_H204703"
        strSQL += ",tb1.H204704 as tb1_H204704"
        strSQL += ",tb1.H204705 as tb1_H204705"
        strSQL += ",tb1.H204706 as tb1_H204706"
        strSQL += ",tb1.H204707 as tb1_H204707"
        strSQL += ",tb1.H204708 as tb1_H204708"
        strSQL += ",tb1.H204709 as tb1_H204709"
        strSQL += ",tb1.H204801 as tb1_H204801"
        strSQL += ",tb1.H204802 as tb1_H204802"
        strSQL += ",tb1.H204803 as tb1_H204803"
        strSQL += ",tb1.H204804 as tb1_H204804"
        strSQL += ",tb1.H204805 as tb1_H204805"
        strSQL += ",tb1.H204806 as tb1_H204806"
        strSQL += ",tb1.H204807 as tb1_H204807"
        strSQL += ",tb1.H204808 as tb1_H204808"
        strSQL += ",tb1.H204809 as tb1_H204809"
        strSQL += ",tb1.H204901 as tb1_H204901"
        strSQL += ",tb1.H204902 as tb1_H204902"
        strSQL += ",tb1.H204903 as tb1_H204903"
        strSQL += ",tb1.H204904 as tb1_H204904"
        strSQL += ",tb1.H204905 as tb1_H204905"
        strSQL += ",tb1.H204906 as tb1_H204906"
        strSQL += ",tb1.H204907 as tb1_H204907"
        strSQL += ",tb1.H204908 as tb1_H204908"
        strSQL += ",tb1.H204909 as tb1_H204909"
        strSQL += ",tb1.H2171 as tb1_H2171"
        strSQL += ",tb1.H2173 as tb1_H2173"
        strSQL += ",tb1.H2174 as tb1_H2174"
        strSQL += ",tb1.H2177 as tb1_H2177"
        strSQL += ",tb1.H2178 as tb1_H2178"
        strSQL += ",tb1.H2179 as tb1_H2179"
        strSQL += ",tb1.H2181 as tb1_H2181"
        strSQL += ",tb1.H2183 as tb1_H2183"
        strSQL += ",tb1.H2184 as tb1_H2184"
        strSQL += ",tb1.H2187 as tb1_H2187"
        strSQL += ",tb1.H2188 as tb1_H2188"
        strSQL += ",tb1.H2189 as tb1_H2189"
        strSQL += ",tb2.DIV as tb2_DIV"
        strSQL += ",tb2.H0001 as tb2_H0001"
        strSQL += ",tb2.H0002 as tb2_H0002"
        strSQL += ",tb2.H0003 as tb2_H0003"
        strSQL += ",tb2.H0004 as tb2_H0004"
        strSQL += ",tb2.H0040 as tb2_H0040"
        strSQL += ",tb2.H0042 as tb2_H0042"
        strSQL += ",tb2.H0044 as tb2_H0044"
        strSQL += ",tb2.H0047 as tb2_H0047"
        strSQL += ",tb2.H0048 as tb2_H0048"

        ' HENY08031 is both the source here and the target of the UPDATEs below, with PKSEQ
        ' identifying the row to rewrite.
        strSQL += " from HENY08031 as tb1"
        strSQL += " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' NENDO is compared as quoted text, while TCD is compared as a bare number.
        strSQL += " " & " where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & " and " & " ("

        ' gikbn1 is placed literally into the SQL, so exactly one branch can match. With gikbn1 =
        ' 0, "0 = 0" is true and only HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ qualifies. With gikbn1 = 1, the subquery
        ' must find SEL = 1 in 保険者マスタ for the row's TCD and HCD.
        strSQL += "(tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & " and " & "  " & "" & gikbn1.ToString() & "" & " = 0) or ( " &
            "(select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD)" &
            "  = 1 " & " and " & "  " & "" & gikbn1.ToString() & "" & "= 1))"

        ' Limiting tb2.DIV to 9 or less keeps the suffix built below at two digits for
        ' non-negative values, matching the 01 to 09 column endings listed in the SELECT.
        strSQL += "" & " and " & " tb1.NENDO = tb2.NENDO " & " and " & " tb1.TCD = tb2.TCD " & " and " & " tb1.HCD = tb2.HCD " & " and " & " tb2.DIV <= 9" & ""

        Try
            ' The result comes back as Object and is cast to OdbcDataReader, so a different result
            ' type fails the cast and is reported through the Catch block.
            ds = CType(db.ExecuteSql2(strSQL), OdbcDataReader)

            If ds.HasRows Then

                ' One UPDATE is issued per joined row. A HENY08031 row matched by several HENY08WK
                ' rows is therefore updated once per DIV value.
                While ds.Read()
                    ' strSQL is reused: the SELECT text is no longer needed once the reader is
                    ' open.
                    strSQL = "UPDATE HENY08031 SET "

                    ' The tb1 columns are written back with the values just read from the same
                    ' row. Only the slot columns chosen by suffix change, so slots filled by earlier
                    ' rows for this PKSEQ are kept.
                    strSQL += " NENDO =  '" & Replace(ds("tb1_NENDO") & "", "'", "''") & "'"
                    ' Numeric fields are appended without quotes or escaping, while text fields
                    ' have single quotes doubled.
                    strSQL += ",TCD =  " & ds("tb1_TCD")
                    strSQL += ",HCD =  " & ds("tb1_HCD")
                    strSQL += ",DIV =  " & ds("tb1_DIV")
                    strSQL += ",CHKKEY =  '" & Replace(ds("tb1_CHKKEY") & "", "'", "''") & "'"
                    strSQL += ",H2021 =  " & ds("tb1_H2021")
                    strSQL += ",H2023 =  " & ds("tb1_H2023")
                    strSQL += ",H2031 =  " & ds("tb1_H2031")
                    strSQL += ",H2033 =  " & ds("tb1_H2033")

                    ' For example, DIV 3 is formatted with "d2" as "03", so the next lines target
                    ' H200103, H200203 and so on. DIV 10 or more cannot occur because of the WHERE
                    ' filter.
                    Dim suffix As Integer = ds("tb2_DIV")

                    ' The first five slot columns receive quoted text from H0001 to H0004 and
                    ' H0040.
                    strSQL += ",H2001" & suffix.ToString("d2") & "='" & Replace(ds("tb2_H0001") & "", "'", "''") & "'"
                    strSQL += ",H2002" & suffix.ToString("d2") & "='" & Replace(ds("tb2_H0002") & "", "'", "''") & "'"
                    strSQL += ",H2003" & suffix.ToString("d2") & "='" & Replace(ds("tb2_H0003") & "", "'", "''") & "'"
                    strSQL += ",H2004" & suffix.ToString("d2") & "='" & Replace(ds("tb2_H0004") & "", "'", "''") & "'"
                    strSQL += ",H2040" & suffix.ToString("d2") & "='" & Replace(ds("tb2_H0040") & "", "'", "''") & "'"
                    ' The source and target numbers differ: H0042 goes to H2041xx, H0044 to
                    ' H2043xx, H0047 to H2046xx and H0048 to H2047xx. These four are written
                    ' unquoted as numbers.
                    strSQL += ",H2041" & suffix.ToString("d2") & "=" & ds("tb2_H0042") & ""
                    strSQL += ",H2043" & suffix.ToString("d2") & "=" & ds("tb2_H0044") & ""
                    strSQL += ",H2046" & suffix.ToString("d2") & "=" & ds("tb2_H0047") & ""
                    strSQL += ",H2047" & suffix.ToString("d2") & "=" & ds("tb2_H0048") & ""

                    ' These trailing tb1 columns are also written back with the values read from
                    ' this same row.
                    strSQL += ",H2171 =  " & ds("tb1_H2171")
                    strSQL += ",H2173 =  " & ds("tb1_H2173")
                    strSQL += ",H2174 =  " & ds("tb1_H2174")
                    strSQL += ",H2177 =  " & ds("tb1_H2177")
                    strSQL += ",H2178 =  " & ds("tb1_H2178")
                    strSQL += ",H2179 =  " & ds("tb1_H2179")
                    strSQL += ",H2181 =  " & ds("tb1_H2181")
                    strSQL += ",H2183 =  " & ds("tb1_H2183")
                    strSQL += ",H2184 =  " & ds("tb1_H2184")
                    strSQL += ",H2187 =  " & ds("tb1_H2187")
                    strSQL += ",H2188 =  " & ds("tb1_H2188")
                    strSQL += ",H2189 =  " & ds("tb1_H2189")

                    ' PKSEQ comes from tb1, so each statement rewrites exactly the HENY08031 row
                    ' that produced this joined record.
                    strSQL += " where PKSEQ = " & ds("tb1_PKSEQ") & ";"

                    ' Each UPDATE runs immediately inside the read loop, while the reader is still
                    ' open. A failure partway through leaves the earlier rows already updated.
                    db.ExecuteSql(strSQL)

                End While

            End If

            ' Reached only when the query and every UPDATE complete, including the case where no
            ' rows matched.
            H0703更22 = True

        Catch ex As Exception
            ' The method name is prefixed to the message, and the original exception is kept as
            ' InnerException.
            Throw New Exception("H0703更22 " & ex.Message, ex)
        Finally
            ' The reader is disposed on success and on failure alike.
            If ds IsNot Nothing Then ds.Dispose()
        End Try

    End Function

End Class
