' Resets selected columns of HENY08003 rows that match the class-level values gﾈﾝﾄﾞ and
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, together with either gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ (when gikbn1 is 0) or every HCD whose 保険者マスタ
' row has SEL = 1 (when gikbn1 is 1). H07更CL3 first builds one SELECT and reads the matching rows
' through db. For each row it then builds and runs an UPDATE keyed on that row's PKSEQ. Each
' UPDATE writes empty strings to five column groups and zeros to five more, and writes the
' just-read values back into three groups. The function returns True after the last update; any
' failure is rethrown with the method name prefixed, and the reader is disposed in every case.
Option Strict Off
Imports System.Web.HttpContext

Partial Public Class ClsKousin

    '請求情報用汎用更新（個人レセプト：情報)
    Function H07更CL3(ByVal gikbn1 As Integer) As Boolean
        ' Starts as Nothing so the Finally block can tell whether ExecuteSql2 ever returned a
        ' reader; if building or running the SELECT fails first, there is nothing to dispose.
        Dim Reader As System.Data.Odbc.OdbcDataReader = Nothing

        ' A normal exit always passes the True assignment after the loop, and every error path
        ' throws, so callers never actually receive this False; it only fixes the value before any
        ' work is done.
        H07更CL3 = False
        ' The select list is the six key columns followed by thirteen groups of fifteen numbered
        ' columns (01 to 15), 195 data columns in all. Each column is aliased with a tb1_ prefix,
        ' and the Reader("tb1_...") lookups in the loop depend on these exact alias spellings, so
        ' renaming one here breaks the matching lookup.
        Dim sSql As String = "select "
        sSql += " tb1.PKSEQ as tb1_PKSEQ"
        sSql += ",tb1.NENDO as tb1_NENDO"
        sSql += ",tb1.TUKI as tb1_TUKI"
        sSql += ",tb1.TCD as tb1_TCD"
        sSql += ",tb1.HCD as tb1_HCD"
        sSql += ",tb1.DIV as tb1_DIV"
        ' The H2001 to H2004 groups are fetched, but the UPDATE never reads them; it overwrites
        ' all sixty with empty strings.
        sSql += ",tb1.H200101 as tb1_H200101"
        sSql += ",tb1.H200102 as tb1_H200102"
        sSql += ",tb1.H200103 as tb1_H200103"
        sSql += ",tb1.H200104 as tb1_H200104"
        sSql += ",tb1.H200105 as tb1_H200105"
        sSql += ",tb1.H200106 as tb1_H200106"
        sSql += ",tb1.H200107 as tb1_H200107"
        sSql += ",tb1.H200108 as tb1_H200108"
        sSql += ",tb1.H200109 as tb1_H200109"
        sSql += ",tb1.H200110 as tb1_H200110"
        sSql += ",tb1.H200111 as tb1_H200111"
        sSql += ",tb1.H200112 as tb1_H200112"
        sSql += ",tb1.H200113 as tb1_H200113"
        sSql += ",tb1.H200114 as tb1_H200114"
        sSql += ",tb1.H200115 as tb1_H200115"
        sSql += ",tb1.H200201 as tb1_H200201"
        sSql += ",tb1.H200202 as tb1_H200202"
        sSql += ",tb1.H200203 as tb1_H200203"
        sSql += ",tb1.H200204 as tb1_H200204"
        sSql += ",tb1.H200205 as tb1_H200205"
        sSql += ",tb1.H200206 as tb1_H200206"
        sSql += ",tb1.H200207 as tb1_H200207"
        sSql += ",tb1.H200208 as tb1_H200208"
        sSql += ",tb1.H200209 as tb1_H200209"
        sSql += ",tb1.H200210 as tb1_H200210"
        sSql += ",tb1.H200211 as tb1_H200211"
        sSql += ",tb1.H200212 as tb1_H200212"
        sSql += ",tb1.H200213 as tb1_H200213"
        sSql += ",tb1.H200214 as tb1_H200214"
        sSql += ",tb1.H200215 as tb1_H200215"
        sSql += ",tb1.H200301 as tb1_H200301"
        sSql += ",tb1.H200302 as tb1_H200302"
        sSql += ",tb1.H200303 as tb1_H200303"
        sSql += ",tb1.H200304 as tb1_H200304"
        sSql += ",tb1.H200305 as tb1_H200305"
        sSql += ",tb1.H200306 as tb1_H200306"
        sSql += ",tb1.H200307 as tb1_H200307"
        sSql += ",tb1.H200308 as tb1_H200308"
        sSql += ",tb1.H200309 as tb1_H200309"
        sSql += ",tb1.H200310 as tb1_H200310"
        sSql += ",tb1.H200311 as tb1_H200311"
        sSql += ",tb1.H200312 as tb1_H200312"
        sSql += ",tb1.H200313 as tb1_H200313"
        sSql += ",tb1.H200314 as tb1_H200314"
        sSql += ",tb1.H200315 as tb1_H200315"
        sSql += ",tb1.H200401 as tb1_H200401"
        sSql += ",tb1.H200402 as tb1_H200402"
        sSql += ",tb1.H200403 as tb1_H200403"
        sSql += ",tb1.H200404 as tb1_H200404"
        sSql += ",tb1.H200405 as tb1_H200405"
        sSql += ",tb1.H200406 as tb1_H200406"
        sSql += ",tb1.H200407 as tb1_H200407"
        sSql += ",tb1.H200408 as tb1_H200408"
        sSql += ",tb1.H200409 as tb1_H200409"
        sSql += ",tb1.H200410 as tb1_H200410"
        sSql += ",tb1.H200411 as tb1_H200411"
        sSql += ",tb1.H200412 as tb1_H200412"
        sSql += ",tb1.H200413 as tb1_H200413"
        sSql += ",tb1.H200414 as tb1_H200414"
        sSql += ",tb1.H200415 as tb1_H200415"
        ' The H2040 group is also only fetched; the UPDATE overwrites it with empty strings like
        ' the H2001 to H2004 groups.
        sSql += ",tb1.H204001 as tb1_H204001"
        sSql += ",tb1.H204002 as tb1_H204002"
        sSql += ",tb1.H204003 as tb1_H204003"
        sSql += ",tb1.H204004 as tb1_H204004"
        sSql += ",tb1.H204005 as tb1_H204005"
        sSql += ",tb1.H204006 as tb1_H204006"
        sSql += ",tb1.H204007 as tb1_H204007"
        sSql += ",tb1.H204008 as tb1_H204008"
        sSql += ",tb1.H204009 as tb1_H204009"
        sSql += ",tb1.H204010 as tb1_H204010"
        sSql += ",tb1.H204011 as tb1_H204011"
        sSql += ",tb1.H204012 as tb1_H204012"
        sSql += ",tb1.H204013 as tb1_H204013"
        sSql += ",tb1.H204014 as tb1_H204014"
        sSql += ",tb1.H204015 as tb1_H204015"
        ' The H2041, H2042 and H2043 groups are fetched but then overwritten with 0 in the UPDATE.
        sSql += ",tb1.H204101 as tb1_H204101"
        sSql += ",tb1.H204102 as tb1_H204102"
        sSql += ",tb1.H204103 as tb1_H204103"
        sSql += ",tb1.H204104 as tb1_H204104"
        sSql += ",tb1.H204105 as tb1_H204105"
        sSql += ",tb1.H204106 as tb1_H204106"
        sSql += ",tb1.H204107 as tb1_H204107"
        sSql += ",tb1.H204108 as tb1_H204108"
        sSql += ",tb1.H204109 as tb1_H204109"
        sSql += ",tb1.H204110 as tb1_H204110"
        sSql += ",tb1.H204111 as tb1_H204111"
        sSql += ",tb1.H204112 as tb1_H204112"
        sSql += ",tb1.H204113 as tb1_H204113"
        sSql += ",tb1.H204114 as tb1_H204114"
        sSql += ",tb1.H204115 as tb1_H204115"
        sSql += ",tb1.H204201 as tb1_H204201"
        sSql += ",tb1.H204202 as tb1_H204202"
        sSql += ",tb1.H204203 as tb1_H204203"
        sSql += ",tb1.H204204 as tb1_H204204"
        sSql += ",tb1.H204205 as tb1_H204205"
        sSql += ",tb1.H204206 as tb1_H204206"
        sSql += ",tb1.H204207 as tb1_H204207"
        sSql += ",tb1.H204208 as tb1_H204208"
        sSql += ",tb1.H204209 as tb1_H204209"
        sSql += ",tb1.H204210 as tb1_H204210"
        sSql += ",tb1.H204211 as tb1_H204211"
        sSql += ",tb1.H204212 as tb1_H204212"
        sSql += ",tb1.H204213 as tb1_H204213"
        sSql += ",tb1.H204214 as tb1_H204214"
        sSql += ",tb1.H204215 as tb1_H204215"
        sSql += ",tb1.H204301 as tb1_H204301"
        sSql += ",tb1.H204302 as tb1_H204302"
        sSql += ",tb1.H204303 as tb1_H204303"
        sSql += ",tb1.H204304 as tb1_H204304"
        sSql += ",tb1.H204305 as tb1_H204305"
        sSql += ",tb1.H204306 as tb1_H204306"
        sSql += ",tb1.H204307 as tb1_H204307"
        sSql += ",tb1.H204308 as tb1_H204308"
        sSql += ",tb1.H204309 as tb1_H204309"
        sSql += ",tb1.H204310 as tb1_H204310"
        sSql += ",tb1.H204311 as tb1_H204311"
        sSql += ",tb1.H204312 as tb1_H204312"
        sSql += ",tb1.H204313 as tb1_H204313"
        sSql += ",tb1.H204314 as tb1_H204314"
        sSql += ",tb1.H204315 as tb1_H204315"
        ' The H2044 group is one of the three groups whose read values are written back unchanged
        ' by the UPDATE. No H2045 group appears in either statement, so those columns are neither
        ' read nor written here.
        sSql += ",tb1.H204401 as tb1_H204401"
        sSql += ",tb1.H204402 as tb1_H204402"
        sSql += ",tb1.H204403 as tb1_H204403"
        sSql += ",tb1.H204404 as tb1_H204404"
        sSql += ",tb1.H204405 as tb1_H204405"
        sSql += ",tb1.H204406 as tb1_H204406"
        sSql += ",tb1.H204407 as tb1_H204407"
        sSql += ",tb1.H204408 as tb1_H204408"
        sSql += ",tb1.H204409 as tb1_H204409"
        sSql += ",tb1.H204410 as tb1_H204410"
        sSql += ",tb1.H204411 as tb1_H204411"
        sSql += ",tb1.H204412 as tb1_H204412"
        sSql += ",tb1.H204413 as tb1_H204413"
        sSql += ",tb1.H204414 as tb1_H204414"
        sSql += ",tb1.H204415 as tb1_H204415"
        ' The H2046 and H2047 groups are fetched but then overwritten with 0 in the UPDATE.
        sSql += ",tb1.H204601 as tb1_H204601"
        sSql += ",tb1.H204602 as tb1_H204602"
        sSql += ",tb1.H204603 as tb1_H204603"
        sSql += ",tb1.H204604 as tb1_H204604"
        sSql += ",tb1.H204605 as tb1_H204605"
        sSql += ",tb1.H204606 as tb1_H204606"
        sSql += ",tb1.H204607 as tb1_H204607"
        sSql += ",tb1.H204608 as tb1_H204608"
        sSql += ",tb1.H204609 as tb1_H204609"
        sSql += ",tb1.H204610 as tb1_H204610"
        sSql += ",tb1.H204611 as tb1_H204611"
        sSql += ",tb1.H204612 as tb1_H204612"
        sSql += ",tb1.H204613 as tb1_H204613"
        sSql += ",tb1.H204614 as tb1_H204614"
        sSql += ",tb1.H204615 as tb1_H204615"
        sSql += ",tb1.H204701 as tb1_H204701"
        sSql += ",tb1.H204702 as tb1_H204702"
        sSql += ",tb1.H204703 as tb1_H204703"
        sSql += ",tb1.H204704 as tb1_H204704"
        sSql += ",tb1.H204705 as tb1_H204705"
        sSql += ",tb1.H204706 as tb1_H204706"
        sSql += ",tb1.H204707 as tb1_H204707"
        sSql += ",tb1.H204708 as tb1_H204708"
        sSql += ",tb1.H204709 as tb1_H204709"
        sSql += ",tb1.H204710 as tb1_H204710"
        sSql += ",tb1.H204711 as tb1_H204711"
        sSql += ",tb1.H204712 as tb1_H204712"
        sSql += ",tb1.H204713 as tb1_H204713"
        sSql += ",tb1.H204714 as tb1_H204714"
        sSql += ",tb1.H204715 as tb1_H204715"
        ' The H2048 and H2049 groups, the last two groups, are read here and written back from the
        ' reader in the UPDATE.
        sSql += ",tb1.H204801 as tb1_H204801"
        sSql += ",tb1.H204802 as tb1_H204802"
        sSql += ",tb1.H204803 as tb1_H204803"
        sSql += ",tb1.H204804 as tb1_H204804"
        sSql += ",tb1.H204805 as tb1_H204805"
        sSql += ",tb1.H204806 as tb1_H204806"
        sSql += ",tb1.H204807 as tb1_H204807"
        sSql += ",tb1.H204808 as tb1_H204808"
        sSql += ",tb1.H204809 as tb1_H204809"
        sSql += ",tb1.H204810 as tb1_H204810"
        sSql += ",tb1.H204811 as tb1_H204811"
        sSql += ",tb1.H204812 as tb1_H204812"
        sSql += ",tb1.H204813 as tb1_H204813"
        sSql += ",tb1.H204814 as tb1_H204814"
        sSql += ",tb1.H204815 as tb1_H204815"
        sSql += ",tb1.H204901 as tb1_H204901"
        sSql += ",tb1.H204902 as tb1_H204902"
        sSql += ",tb1.H204903 as tb1_H204903"
        sSql += ",tb1.H204904 as tb1_H204904"
        sSql += ",tb1.H204905 as tb1_H204905"
        sSql += ",tb1.H204906 as tb1_H204906"
        sSql += ",tb1.H204907 as tb1_H204907"
        sSql += ",tb1.H204908 as tb1_H204908"
        sSql += ",tb1.H204909 as tb1_H204909"
        sSql += ",tb1.H204910 as tb1_H204910"
        sSql += ",tb1.H204911 as tb1_H204911"
        sSql += ",tb1.H204912 as tb1_H204912"
        sSql += ",tb1.H204913 as tb1_H204913"
        sSql += ",tb1.H204914 as tb1_H204914"
        sSql += ",tb1.H204915 as tb1_H204915"

        ' The same table is both read here and updated in the loop, with the reader still open
        ' while each UPDATE runs.
        sSql += " from HENY08003 as tb1"

        ' The filter is always NENDO and TCD, then an OR of two branches. Each branch carries a
        ' constant test on gikbn1, so exactly one branch can apply for a given call.
        sSql += "  where "
        ' NENDO is compared as a quoted string literal. Any single quote inside gﾈﾝﾄﾞ is doubled
        ' first, so a value such as 20'1 becomes '20''1' in the SQL text and stays one literal.
        sSql = sSql & "tb1.NENDO =  " & "'" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "'" & " "
        sSql = sSql & " and "
        ' TCD is inserted without quotes as the text of gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so the SQL compares it as
        ' a bare value, not as a string literal.
        sSql = sSql & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        sSql = sSql & " and "
        sSql = sSql & " (("
        ' First branch: a single HCD taken from gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, again inserted unquoted.
        sSql = sSql & "tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " "
        sSql = sSql & " and "
        ' The argument itself becomes a literal in the SQL. With gikbn1 = 0 this reads "0 = 0", so
        ' the first branch reduces to the HCD test. In the second branch the same value yields "0=
        ' 1", which is false.
        sSql = sSql & "  " & gikbn1.ToString() & " = 0"
        sSql = sSql & ") or ( "
        ' Second branch: a scalar subquery looks up SEL in 保険者マスタ for the current row's own TCD
        ' and HCD. If no master row matches, the subquery yields NULL, NULL = 1 is not true, and
        ' that HENY08003 row is left out.
        sSql = sSql & "(select SEL from 保険者マスタ where "
        sSql = sSql & " TCD = tb1.TCD "
        sSql = sSql & " and "
        sSql = sSql & " HCD = tb1.HCD"
        sSql = sSql & ")"
        sSql = sSql & "  = 1 "
        sSql = sSql & " and "
        ' With gikbn1 = 1 the first branch becomes "1 = 0" and fails, so rows are chosen only
        ' through the SEL flag. Any other value, for example 2, makes both branches false; the
        ' SELECT then returns no rows and the function still returns True.
        sSql = sSql & "  " & gikbn1.ToString() & "= 1"
        sSql = sSql & ")) "

        Try

            ' Runs the assembled SELECT through db, which hands back an ODBC reader over the
            ' matching rows.
            Reader = db.ExecuteSql2(sSql)
            ' With no matching rows the loop is skipped entirely and control goes straight to the
            ' True assignment.
            If Reader.HasRows Then
                ' Each row read produces exactly one UPDATE, run before the next row is read, so
                ' rows are changed one at a time in reader order.
                Do While Reader.Read()
                    '更新
                    Dim strSql As String = "UPDATE HENY08003 SET "
                    ' The four key columns are set to the values just read from the same row, so
                    ' they end up as they were. NENDO is re-quoted with the same quote doubling
                    ' used in the WHERE clause, while TCD, HCD and DIV go in as their unquoted
                    ' text.
                    strSql = strSql & " NENDO =  " & "'" & Replace(Reader("tb1_NENDO").ToString(), "'", "''") & "'"
                    strSql = strSql & ",TCD =  " & Reader("tb1_TCD")
                    strSql = strSql & ",HCD =  " & Reader("tb1_HCD")
                    strSql = strSql & ",DIV =  " & Reader("tb1_DIV")
                    ' From here on, all sixty H2001 to H2004 columns receive the empty string
                    ' literal '' rather than their previous contents.
                    strSql = strSql & ",H200101 =  " & "''"
                    strSql = strSql & ",H200102 =  " & "''"
                    strSql = strSql & ",H200103 =  " & "''"
                    strSql = strSql & ",H200104 =  " & "''"
                    strSql = strSql & ",H200105 =  " & "''"
                    strSql = strSql & ",H200106 =  " & "''"
                    strSql = strSql & ",H200107 =  " & "''"
                    strSql = strSql & ",H200108 =  " & "''"
                    strSql = strSql & ",H200109 =  " & "''"
                    strSql = strSql & ",H200110 =  " & "''"
                    strSql = strSql & ",H200111 =  " & "''"
                    strSql = strSql & ",H200112 =  " & "''"
                    strSql = strSql & ",H200113 =  " & "''"
                    strSql = strSql & ",H200114 =  " & "''"
                    strSql = strSql & ",H200115 =  " & "''"
                    strSql = strSql & ",H200201 =  " & "''"
                    strSql = strSql & ",H200202 =  " & "''"
                    strSql = strSql & ",H200203 =  " & "''"
                    strSql = strSql & ",H200204 =  " & "''"
                    strSql = strSql & ",H200205 =  " & "''"
                    strSql = strSql & ",H200206 =  " & "''"
                    strSql = strSql & ",H200207 =  " & "''"
                    strSql = strSql & ",H200208 =  " & "''"
                    strSql = strSql & ",H200209 =  " & "''"
                    strSql = strSql & ",H200210 =  " & "''"
                    strSql = strSql & ",H200211 =  " & "''"
                    strSql = strSql & ",H200212 =  " & "''"
                    strSql = strSql & ",H200213 =  " & "''"
                    strSql = strSql & ",H200214 =  " & "''"
                    strSql = strSql & ",H200215 =  " & "''"
                    strSql = strSql & ",H200301 =  " & "''"
                    strSql = strSql & ",H200302 =  " & "''"
                    strSql = strSql & ",H200303 =  " & "''"
                    strSql = strSql & ",H200304 =  " & "''"
                    strSql = strSql & ",H200305 =  " & "''"
                    strSql = strSql & ",H200306 =  " & "''"
                    strSql = strSql & ",H200307 =  " & "''"
                    strSql = strSql & ",H200308 =  " & "''"
                    strSql = strSql & ",H200309 =  " & "''"
                    strSql = strSql & ",H200310 =  " & "''"
                    strSql = strSql & ",H200311 =  " & "''"
                    strSql = strSql & ",H200312 =  " & "''"
                    strSql = strSql & ",H200313 =  " & "''"
                    strSql = strSql & ",H200314 =  " & "''"
                    strSql = strSql & ",H200315 =  " & "''"
                    strSql = strSql & ",H200401 =  " & "''"
                    strSql = strSql & ",H200402 =  " & "''"
                    strSql = strSql & ",H200403 =  " & "''"
                    strSql = strSql & ",H200404 =  " & "''"
                    strSql = strSql & ",H200405 =  " & "''"
                    strSql = strSql & ",H200406 =  " & "''"
                    strSql = strSql & ",H200407 =  " & "''"
                    strSql = strSql & ",H200408 =  " & "''"
                    strSql = strSql & ",H200409 =  " & "''"
                    strSql = strSql & ",H200410 =  " & "''"
                    strSql = strSql & ",H200411 =  " & "''"
                    strSql = strSql & ",H200412 =  " & "''"
                    strSql = strSql & ",H200413 =  " & "''"
                    strSql = strSql & ",H200414 =  " & "''"
                    strSql = strSql & ",H200415 =  " & "''"
                    ' The H2040 group is also blanked with '', bringing the number of blanked
                    ' columns to seventy-five.
                    strSql = strSql & ",H204001 =  " & "''"
                    strSql = strSql & ",H204002 =  " & "''"
                    strSql = strSql & ",H204003 =  " & "''"
                    strSql = strSql & ",H204004 =  " & "''"
                    strSql = strSql & ",H204005 =  " & "''"
                    strSql = strSql & ",H204006 =  " & "''"
                    strSql = strSql & ",H204007 =  " & "''"
                    strSql = strSql & ",H204008 =  " & "''"
                    strSql = strSql & ",H204009 =  " & "''"
                    strSql = strSql & ",H204010 =  " & "''"
                    strSql = strSql & ",H204011 =  " & "''"
                    strSql = strSql & ",H204012 =  " & "''"
                    strSql = strSql & ",H204013 =  " & "''"
                    strSql = strSql & ",H204014 =  " & "''"
                    strSql = strSql & ",H204015 =  " & "''"
                    ' The H2041, H2042 and H2043 groups, forty-five columns in all, are set to the
                    ' number 0 as unquoted text.
                    strSql = strSql & ",H204101 =  " & 0
                    strSql = strSql & ",H204102 =  " & 0
                    strSql = strSql & ",H204103 =  " & 0
                    strSql = strSql & ",H204104 =  " & 0
                    strSql = strSql & ",H204105 =  " & 0
                    strSql = strSql & ",H204106 =  " & 0
                    strSql = strSql & ",H204107 =  " & 0
                    strSql = strSql & ",H204108 =  " & 0
                    strSql = strSql & ",H204109 =  " & 0
                    strSql = strSql & ",H204110 =  " & 0
                    strSql = strSql & ",H204111 =  " & 0
                    strSql = strSql & ",H204112 =  " & 0
                    strSql = strSql & ",H204113 =  " & 0
                    strSql = strSql & ",H204114 =  " & 0
                    strSql = strSql & ",H204115 =  " & 0
                    strSql = strSql & ",H204201 =  " & 0
                    strSql = strSql & ",H204202 =  " & 0
                    strSql = strSql & ",H204203 =  " & 0
                    strSql = strSql & ",H204204 =  " & 0
                    strSql = strSql & ",H204205 =  " & 0
                    strSql = strSql & ",H204206 =  " & 0
                    strSql = strSql & ",H204207 =  " & 0
                    strSql = strSql & ",H204208 =  " & 0
                    strSql = strSql & ",H204209 =  " & 0
                    strSql = strSql & ",H204210 =  " & 0
                    strSql = strSql & ",H204211 =  " & 0
                    strSql = strSql & ",H204212 =  " & 0
                    strSql = strSql & ",H204213 =  " & 0
                    strSql = strSql & ",H204214 =  " & 0
                    strSql = strSql & ",H204215 =  " & 0
                    strSql = strSql & ",H204301 =  " & 0
                    strSql = strSql & ",H204302 =  " & 0
                    strSql = strSql & ",H204303 =  " & 0
                    strSql = strSql & ",H204304 =  " & 0
                    strSql = strSql & ",H204305 =  " & 0
                    strSql = strSql & ",H204306 =  " & 0
                    strSql = strSql & ",H204307 =  " & 0
                    strSql = strSql & ",H204308 =  " & 0
                    strSql = strSql & ",H204309 =  " & 0
                    strSql = strSql & ",H204310 =  " & 0
                    strSql = strSql & ",H204311 =  " & 0
                    strSql = strSql & ",H204312 =  " & 0
                    strSql = strSql & ",H204313 =  " & 0
                    strSql = strSql & ",H204314 =  " & 0
                    strSql = strSql & ",H204315 =  " & 0
                    ' The H2044 group is copied from the reader, so each column is written with
                    ' the value it held when read.
                    strSql = strSql & ",H204401 =  " & Reader("tb1_H204401")
                    strSql = strSql & ",H204402 =  " & Reader("tb1_H204402")
                    strSql = strSql & ",H204403 =  " & Reader("tb1_H204403")
                    strSql = strSql & ",H204404 =  " & Reader("tb1_H204404")
                    strSql = strSql & ",H204405 =  " & Reader("tb1_H204405")
                    strSql = strSql & ",H204406 =  " & Reader("tb1_H204406")
                    strSql = strSql & ",H204407 =  " & Reader("tb1_H204407")
                    strSql = strSql & ",H204408 =  " & Reader("tb1_H204408")
                    strSql = strSql & ",H204409 =  " & Reader("tb1_H204409")
                    strSql = strSql & ",H204410 =  " & Reader("tb1_H204410")
                    strSql = strSql & ",H204411 =  " & Reader("tb1_H204411")
                    strSql = strSql & ",H204412 =  " & Reader("tb1_H204412")
                    strSql = strSql & ",H204413 =  " & Reader("tb1_H204413")
                    strSql = strSql & ",H204414 =  " & Reader("tb1_H204414")
                    strSql = strSql & ",H204415 =  " & Reader("tb1_H204415")
                    ' The H2046 and H2047 groups, thirty columns, are set to 0, which brings the
                    ' zeroed total to seventy-five.
                    strSql = strSql & ",H204601 =  " & 0
                    strSql = strSql & ",H204602 =  " & 0
                    strSql = strSql & ",H204603 =  " & 0
                    strSql = strSql & ",H204604 =  " & 0
                    strSql = strSql & ",H204605 =  " & 0
                    strSql = strSql & ",H204606 =  " & 0
                    strSql = strSql & ",H204607 =  " & 0
                    strSql = strSql & ",H204608 =  " & 0
                    strSql = strSql & ",H204609 =  " & 0
                    strSql = strSql & ",H204610 =  " & 0
                    strSql = strSql & ",H204611 =  " & 0
                    strSql = strSql & ",H204612 =  " & 0
                    strSql = strSql & ",H204613 =  " & 0
                    strSql = strSql & ",H204614 =  " & 0
                    strSql = strSql & ",H204615 =  " & 0
                    strSql = strSql & ",H204701 =  " & 0
                    strSql = strSql & ",H204702 =  " & 0
                    strSql = strSql & ",H204703 =  " & 0
                    strSql = strSql & ",H204704 =  " & 0
                    strSql = strSql & ",H204705 =  " & 0
                    strSql = strSql & ",H204706 =  " & 0
                    strSql = strSql & ",H204707 =  " & 0
                    strSql = strSql & ",H204708 =  " & 0
                    strSql = strSql & ",H204709 =  " & 0
                    strSql = strSql & ",H204710 =  " & 0
                    strSql = strSql & ",H204711 =  " & 0
                    strSql = strSql & ",H204712 =  " & 0
                    strSql = strSql & ",H204713 =  " & 0
                    strSql = strSql & ",H204714 =  " & 0
                    strSql = strSql & ",H204715 =  " & 0
                    ' The H2048 group is copied back from the reader, like the H2044 group.
                    strSql = strSql & ",H204801 =  " & Reader("tb1_H204801")
                    strSql = strSql & ",H204802 =  " & Reader("tb1_H204802")
                    strSql = strSql & ",H204803 =  " & Reader("tb1_H204803")
                    strSql = strSql & ",H204804 =  " & Reader("tb1_H204804")
                    strSql = strSql & ",H204805 =  " & Reader("tb1_H204805")
                    strSql = strSql & ",H204806 =  " & Reader("tb1_H204806")
                    strSql = strSql & ",H204807 =  " & Reader("tb1_H204807")
                    strSql = strSql & ",H204808 =  " & Reader("tb1_H204808")
                    strSql = strSql & ",H204809 =  " & Reader("tb1_H204809")
                    strSql = strSql & ",H204810 =  " & Reader("tb1_H204810")
                    strSql = strSql & ",H204811 =  " & Reader("tb1_H204811")
                    strSql = strSql & ",H204812 =  " & Reader("tb1_H204812")
                    strSql = strSql & ",H204813 =  " & Reader("tb1_H204813")
                    strSql = strSql & ",H204814 =  " & Reader("tb1_H204814")
                    strSql = strSql & ",H204815 =  " & Reader("tb1_H204815")
                    ' The H2049 group is also copied back, so forty-five columns in all keep the
                    ' values read.
                    strSql = strSql & ",H204901 =  " & Reader("tb1_H204901")
                    strSql = strSql & ",H204902 =  " & Reader("tb1_H204902")
                    strSql = strSql & ",H204903 =  " & Reader("tb1_H204903")
                    strSql = strSql & ",H204904 =  " & Reader("tb1_H204904")
                    strSql = strSql & ",H204905 =  " & Reader("tb1_H204905")
                    strSql = strSql & ",H204906 =  " & Reader("tb1_H204906")
                    strSql = strSql & ",H204907 =  " & Reader("tb1_H204907")
                    strSql = strSql & ",H204908 =  " & Reader("tb1_H204908")
                    strSql = strSql & ",H204909 =  " & Reader("tb1_H204909")
                    strSql = strSql & ",H204910 =  " & Reader("tb1_H204910")
                    strSql = strSql & ",H204911 =  " & Reader("tb1_H204911")
                    strSql = strSql & ",H204912 =  " & Reader("tb1_H204912")
                    strSql = strSql & ",H204913 =  " & Reader("tb1_H204913")
                    strSql = strSql & ",H204914 =  " & Reader("tb1_H204914")
                    strSql = strSql & ",H204915 =  " & Reader("tb1_H204915")
                    ' PKSEQ from the same reader row limits the UPDATE to the one row just read.
                    ' The trailing semicolon ends the statement text passed to db.ExecuteSql.
                    strSql = strSql & " where " & "PKSEQ = " & Reader("tb1_PKSEQ") & ";"
                    '実行
                    db.ExecuteSql(strSql)

                Loop
            End If



            ' Reached only after every row has been read and its UPDATE has returned without
            ' throwing.
            H07更CL3 = True

        Catch ex As Exception
            ' Rethrows with the method name in front of the original message and keeps the
            ' original exception as the inner exception. Updates already run for earlier rows are
            ' not undone by anything in this method.
            Throw New Exception("H07更CL3 " & ex.Message, ex)
        Finally
            ' Runs on success and on failure, releasing the reader whenever ExecuteSql2 returned
            ' one.
            If Reader IsNot Nothing Then
                Reader.Dispose()
            End If
        End Try
    End Function

End Class
