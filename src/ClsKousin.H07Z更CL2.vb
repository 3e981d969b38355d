' Resets a block of columns in table HENY08003A for the year in gﾈﾝﾄﾞ and the code in
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, and limits the rows either to the single HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ (gikbn1 = 0) or to
' every HCD whose 保険者マスタ row has SEL = 1 (gikbn1 = 1). A SELECT reads the matching rows through
' db.ExecuteSql2. For each row, an UPDATE keyed by PKSEQ is built and sent through db.ExecuteSql
' while the reader is still open. The UPDATE sets the H2001xx–H2004xx and H2040xx columns to empty
' text and zeroes the H2041xx–H2043xx, H2046xx and H2047xx columns. It writes the H2044xx, H2048xx
' and H2049xx columns, and NENDO, TCD, HCD and DIV, back with the values it just read. The
' function either returns True or throws. It has no path that returns False.
Option Explicit On

Partial Public Class ClsKousin

    '---------------------------------------------------------------------------
    '機能：更CL2
    '
    '引数：gikbn1  :0=本人、1=全て　　　
    '
    '戻値：True=取得成功、False=取得失敗
    '
    '---------------------------------------------------------------------------

    Public Function H07Z更CL2(gikbn1 As Integer) As Boolean

        ' Starts as Nothing so the Finally block can tell whether a reader was ever opened. If
        ' ExecuteSql2 throws, rrs stays Nothing and nothing is disposed.
        Dim rrs As Odbc.OdbcDataReader = Nothing

        ' Stays False until the whole loop has finished. Because the Catch block rethrows, the
        ' initial False never reaches a caller.
        Dim rtn As Boolean = False

        ' This one string variable holds the SELECT first. Inside the loop it is reused for each
        ' UPDATE, because the reader already holds the query's results.
        Dim SQL As String

        ' Every selected column gets a tb1_ alias, and the UPDATE below reads its values only
        ' through those alias names, such as rrs("tb1_H204401"). Renaming an alias here means
        ' changing the matching rrs lookups too, or the reader raises an error for the unknown
        ' column name.
        SQL = "select "
        SQL += " tb1.PKSEQ as tb1_PKSEQ"
        SQL += ",tb1.NENDO as tb1_NENDO"
        SQL += ",tb1.TUKI as tb1_TUKI"
        SQL += ",tb1.TCD as tb1_TCD"
        SQL += ",tb1.HCD as tb1_HCD"
        SQL += ",tb1.DIV as tb1_DIV"
        ' The columns are read in groups of fifteen, with suffixes 01 to 15. Each group keeps the
        ' same order in the UPDATE below, so a group added here needs a matching group of
        ' assignments there.
        SQL += ",tb1.H200101 as tb1_H200101"
        SQL += ",tb1.H200102 as tb1_H200102"
        SQL += ",tb1.H200103 as tb1_H200103"
        SQL += ",tb1.H200104 as tb1_H200104"
        SQL += ",tb1.H200105 as tb1_H200105"
        SQL += ",tb1.H200106 as tb1_H200106"
        SQL += ",tb1.H200107 as tb1_H200107"
        SQL += ",tb1.H200108 as tb1_H200108"
        SQL += ",tb1.H200109 as tb1_H200109"
        SQL += ",tb1.H200110 as tb1_H200110"
        SQL += ",tb1.H200111 as tb1_H200111"
        SQL += ",tb1.H200112 as tb1_H200112"
        SQL += ",tb1.H200113 as tb1_H200113"
        SQL += ",tb1.H200114 as tb1_H200114"
        SQL += ",tb1.H200115 as tb1_H200115"
        SQL += ",tb1.H200201 as tb1_H200201"
        SQL += ",tb1.H200202 as tb1_H200202"
        SQL += ",tb1.H200203 as tb1_H200203"
        SQL += ",tb1.H200204 as tb1_H200204"
        SQL += ",tb1.H200205 as tb1_H200205"
        SQL += ",tb1.H200206 as tb1_H200206"
        SQL += ",tb1.H200207 as tb1_H200207"
        SQL += ",tb1.H200208 as tb1_H200208"
        SQL += ",tb1.H200209 as tb1_H200209"
        SQL += ",tb1.H200210 as tb1_H200210"
        SQL += ",tb1.H200211 as tb1_H200211"
        SQL += ",tb1.H200212 as tb1_H200212"
        SQL += ",tb1.H200213 as tb1_H200213"
        SQL += ",tb1.H200214 as tb1_H200214"
        SQL += ",tb1.H200215 as tb1_H200215"
        SQL += ",tb1.H200301 as tb1_H200301"
        SQL += ",tb1.H200302 as tb1_H200302"
        SQL += ",tb1.H200303 as tb1_H200303"
        SQL += ",tb1.H200304 as tb1_H200304"
        SQL += ",tb1.H200305 as tb1_H200305"
        SQL += ",tb1.H200306 as tb1_H200306"
        SQL += ",tb1.H200307 as tb1_H200307"
        SQL += ",tb1.H200308 as tb1_H200308"
        SQL += ",tb1.H200309 as tb1_H200309"
        SQL += ",tb1.H200310 as tb1_H200310"
        SQL += ",tb1.H200311 as tb1_H200311"
        SQL += ",tb1.H200312 as tb1_H200312"
        SQL += ",tb1.H200313 as tb1_H200313"
        SQL += ",tb1.H200314 as tb1_H200314"
        SQL += ",tb1.H200315 as tb1_H200315"
        SQL += ",tb1.H200401 as tb1_H200401"
        SQL += ",tb1.H200402 as tb1_H200402"
        SQL += ",tb1.H200403 as tb1_H200403"
        SQL += ",tb1.H200404 as tb1_H200404"
        SQL += ",tb1.H200405 as tb1_H200405"
        SQL += ",tb1.H200406 as tb1_H200406"
        SQL += ",tb1.H200407 as tb1_H200407"
        SQL += ",tb1.H200408 as tb1_H200408"
        SQL += ",tb1.H200409 as tb1_H200409"
        SQL += ",tb1.H200410 as tb1_H200410"
        SQL += ",tb1.H200411 as tb1_H200411"
        SQL += ",tb1.H200412 as tb1_H200412"
        SQL += ",tb1.H200413 as tb1_H200413"
        SQL += ",tb1.H200414 as tb1_H200414"
        SQL += ",tb1.H200415 as tb1_H200415"
        SQL += ",tb1.H204001 as tb1_H204001"
        SQL += ",tb1.H204002 as tb1_H204002"
        SQL += ",tb1.H204003 as tb1_H204003"
        SQL += ",tb1.H204004 as tb1_H204004"
        SQL += ",tb1.H204005 as tb1_H204005"
        SQL += ",tb1.H204006 as tb1_H204006"
        SQL += ",tb1.H204007 as tb1_H204007"
        SQL += ",tb1.H204008 as tb1_H204008"
        SQL += ",tb1.H204009 as tb1_H204009"
        SQL += ",tb1.H204010 as tb1_H204010"
        SQL += ",tb1.H204011 as tb1_H204011"
        SQL += ",tb1.H204012 as tb1_H204012"
        SQL += ",tb1.H204013 as tb1_H204013"
        SQL += ",tb1.H204014 as tb1_H204014"
        SQL += ",tb1.H204015 as tb1_H204015"
        SQL += ",tb1.H204101 as tb1_H204101"
        SQL += ",tb1.H204102 as tb1_H204102"
        SQL += ",tb1.H204103 as tb1_H204103"
        SQL += ",tb1.H204104 as tb1_H204104"
        SQL += ",tb1.H204105 as tb1_H204105"
        SQL += ",tb1.H204106 as tb1_H204106"
        SQL += ",tb1.H204107 as tb1_H204107"
        SQL += ",tb1.H204108 as tb1_H204108"
        SQL += ",tb1.H204109 as tb1_H204109"
        SQL += ",tb1.H204110 as tb1_H204110"
        SQL += ",tb1.H204111 as tb1_H204111"
        SQL += ",tb1.H204112 as tb1_H204112"
        SQL += ",tb1.H204113 as tb1_H204113"
        SQL += ",tb1.H204114 as tb1_H204114"
        SQL += ",tb1.H204115 as tb1_H204115"
        SQL += ",tb1.H204201 as tb1_H204201"
        SQL += ",tb1.H204202 as tb1_H204202"
        SQL += ",tb1.H204203 as tb1_H204203"
        SQL += ",tb1.H204204 as tb1_H204204"
        SQL += ",tb1.H204205 as tb1_H204205"
        SQL += ",tb1.H204206 as tb1_H204206"
        SQL += ",tb1.H204207 as tb1_H204207"
        SQL += ",tb1.H204208 as tb1_H204208"
        SQL += ",tb1.H204209 as tb1_H204209"
        SQL += ",tb1.H204210 as tb1_H204210"
        SQL += ",tb1.H204211 as tb1_H204211"
        SQL += ",tb1.H204212 as tb1_H204212"
        SQL += ",tb1.H204213 as tb1_H204213"
        SQL += ",tb1.H204214 as tb1_H204214"
        SQL += ",tb1.H204215 as tb1_H204215"
        SQL += ",tb1.H204301 as tb1_H204301"
        SQL += ",tb1.H204302 as tb1_H204302"
        SQL += ",tb1.H204303 as tb1_H204303"
        SQL += ",tb1.H204304 as tb1_H204304"
        SQL += ",tb1.H204305 as tb1_H204305"
        SQL += ",tb1.H204306 as tb1_H204306"
        SQL += ",tb1.H204307 as tb1_H204307"
        SQL += ",tb1.H204308 as tb1_H204308"
        SQL += ",tb1.H204309 as tb1_H204309"
        SQL += ",tb1.H204310 as tb1_H204310"
        SQL += ",tb1.H204311 as tb1_H204311"
        SQL += ",tb1.H204312 as tb1_H204312"
        SQL += ",tb1.H204313 as tb1_H204313"
        SQL += ",tb1.H204314 as tb1_H204314"
        SQL += ",tb1.H204315 as tb1_H204315"
        SQL += ",tb1.H204401 as tb1_H204401"
        SQL += ",tb1.H204402 as tb1_H204402"
        SQL += ",tb1.H204403 as tb1_H204403"
        SQL += ",tb1.H204404 as tb1_H204404"
        SQL += ",tb1.H204405 as tb1_H204405"
        SQL += ",tb1.H204406 as tb1_H204406"
        SQL += ",tb1.H204407 as tb1_H204407"
        SQL += ",tb1.H204408 as tb1_H204408"
        SQL += ",tb1.H204409 as tb1_H204409"
        SQL += ",tb1.H204410 as tb1_H204410"
        SQL += ",tb1.H204411 as tb1_H204411"
        SQL += ",tb1.H204412 as tb1_H204412"
        SQL += ",tb1.H204413 as tb1_H204413"
        SQL += ",tb1.H204414 as tb1_H204414"
        SQL += ",tb1.H204415 as tb1_H204415"
        SQL += ",tb1.H204601 as tb1_H204601"
        SQL += ",tb1.H204602 as tb1_H204602"
        SQL += ",tb1.H204603 as tb1_H204603"
        SQL += ",tb1.H204604 as tb1_H204604"
        SQL += ",tb1.H204605 as tb1_H204605"
        SQL += ",tb1.H204606 as tb1_H204606"
        SQL += ",tb1.H204607 as tb1_H204607"
        SQL += ",tb1.H204608 as tb1_H204608"
        SQL += ",tb1.H204609 as tb1_H204609"
        SQL += ",tb1.H204610 as tb1_H204610"
        SQL += ",tb1.H204611 as tb1_H204611"
        SQL += ",tb1.H204612 as tb1_H204612"
        SQL += ",tb1.H204613 as tb1_H204613"
        SQL += ",tb1.H204614 as tb1_H204614"
        SQL += ",tb1.H204615 as tb1_H204615"
        SQL += ",tb1.H204701 as tb1_H204701"
        SQL += ",tb1.H204702 as tb1_H204702"
        SQL += ",tb1.H204703 as tb1_H204703"
        SQL += ",tb1.H204704 as tb1_H204704"
        SQL += ",tb1.H204705 as tb1_H204705"
        SQL += ",tb1.H204706 as tb1_H204706"
        SQL += ",tb1.H204707 as tb1_H204707"
        SQL += ",tb1.H204708 as tb1_H204708"
        SQL += ",tb1.H204709 as tb1_H204709"
        SQL += ",tb1.H204710 as tb1_H204710"
        SQL += ",tb1.H204711 as tb1_H204711"
        SQL += ",tb1.H204712 as tb1_H204712"
        SQL += ",tb1.H204713 as tb1_H204713"
        SQL += ",tb1.H204714 as tb1_H204714"
        SQL += ",tb1.H204715 as tb1_H204715"
        SQL += ",tb1.H204801 as tb1_H204801"
        SQL += ",tb1.H204802 as tb1_H204802"
        SQL += ",tb1.H204803 as tb1_H204803"
        SQL += ",tb1.H204804 as tb1_H204804"
        SQL += ",tb1.H204805 as tb1_H204805"
        SQL += ",tb1.H204806 as tb1_H204806"
        SQL += ",tb1.H204807 as tb1_H204807"
        SQL += ",tb1.H204808 as tb1_H204808"
        SQL += ",tb1.H204809 as tb1_H204809"
        SQL += ",tb1.H204810 as tb1_H204810"
        SQL += ",tb1.H204811 as tb1_H204811"
        SQL += ",tb1.H204812 as tb1_H204812"
        SQL += ",tb1.H204813 as tb1_H204813"
        SQL += ",tb1.H204814 as tb1_H204814"
        SQL += ",tb1.H204815 as tb1_H204815"
        SQL += ",tb1.H204901 as tb1_H204901"
        SQL += ",tb1.H204902 as tb1_H204902"
        SQL += ",tb1.H204903 as tb1_H204903"
        SQL += ",tb1.H204904 as tb1_H204904"
        SQL += ",tb1.H204905 as tb1_H204905"
        SQL += ",tb1.H204906 as tb1_H204906"
        SQL += ",tb1.H204907 as tb1_H204907"
        SQL += ",tb1.H204908 as tb1_H204908"
        SQL += ",tb1.H204909 as tb1_H204909"
        SQL += ",tb1.H204910 as tb1_H204910"
        SQL += ",tb1.H204911 as tb1_H204911"
        SQL += ",tb1.H204912 as tb1_H204912"
        SQL += ",tb1.H204913 as tb1_H204913"
        SQL += ",tb1.H204914 as tb1_H204914"
        SQL += ",tb1.H204915 as tb1_H204915"
        SQL += " from HENY08003A as tb1"
        ' NENDO is compared as quoted text built from gﾈﾝﾄﾞ. TCD is compared unquoted, so
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString must produce a numeric literal the database accepts.
        SQL += "  where tb1.NENDO =  " & Chr(39) & gﾈﾝﾄﾞ & Chr(39)
        SQL += "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 is pasted in as a literal, and that makes one branch of the OR always true or
        ' always false. Example: with gikbn1 = 0 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 5, the text reads "(tb1.HCD =
        ' 5 and 0 = 0) or (... and 0= 1)", so only rows with HCD 5 qualify. Any value other than 0
        ' or 1 makes both branches false, so no rows are read and the function still returns True.
        SQL += "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)"
        ' The scalar subquery looks up SEL for the row's own TCD and HCD in 保険者マスタ. It must return
        ' at most one row, or the database reports an error. If there is no master row, the
        ' subquery yields NULL, the "= 1" test is not true, and the row is left out. With gikbn1 =
        ' 1, the SEL flag alone decides which HCDs are included.
        SQL += " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " & " and  HCD = tb1.HCD)  = 1 " & " and   " & gikbn1.ToString & "= 1)) "


        ' Any failure in the query, the reading or any UPDATE lands in the single Catch below, and
        ' the reader is disposed in Finally.
        Try

            ' ExecuteSql2 belongs to db and returns an open OdbcDataReader over the rows that
            ' match.
            rrs = db.ExecuteSql2(SQL)

            ' When no row matches, the loop is skipped and rtn still becomes True. An empty
            ' selection counts as success.
            If rrs.HasRows = True Then

                ' One UPDATE is built and executed per row read. If a later row fails, the earlier
                ' rows' UPDATEs have already been sent, and nothing in this method undoes them.
                While rrs.Read


                    ' The statement is rebuilt from scratch for each row, so values from one row
                    ' never carry into the next.
                    SQL = "UPDATE HENY08003A SET "

                    ' NENDO, TCD, HCD and DIV are set to the values just read from the same row,
                    ' so these key columns keep their contents. NENDO is quoted as text, while
                    ' TCD, HCD and DIV are pasted unquoted and so must read back as numeric text.
                    SQL += " NENDO =  " & Chr(39) & rrs("tb1_NENDO") & Chr(39)
                    SQL += ",TCD =  " & rrs("tb1_TCD")
                    SQL += ",HCD =  " & rrs("tb1_HCD")
                    SQL += ",DIV =  " & rrs("tb1_DIV")

                    ' These fifteen H2001xx columns, and the H2002xx, H2003xx, H2004xx and H2040xx
                    ' groups after them, are set to the empty string literal ''. That is 75 text
                    ' columns cleared for each row.
                    SQL += ",H200101 =  " & Chr(39) & Chr(39)
                    SQL += ",H200102 =  " & Chr(39) & Chr(39)
                    SQL += ",H200103 =  " & Chr(39) & Chr(39)
                    SQL += ",H200104 =  " & Chr(39) & Chr(39)
                    SQL += ",H200105 =  " & Chr(39) & Chr(39)
                    SQL += ",H200106 =  " & Chr(39) & Chr(39)
                    SQL += ",H200107 =  " & Chr(39) & Chr(39)
                    SQL += ",H200108 =  " & Chr(39) & Chr(39)
                    SQL += ",H200109 =  " & Chr(39) & Chr(39)
                    SQL += ",H200110 =  " & Chr(39) & Chr(39)
                    SQL += ",H200111 =  " & Chr(39) & Chr(39)
                    SQL += ",H200112 =  " & Chr(39) & Chr(39)
                    SQL += ",H200113 =  " & Chr(39) & Chr(39)
                    SQL += ",H200114 =  " & Chr(39) & Chr(39)
                    SQL += ",H200115 =  " & Chr(39) & Chr(39)

                    SQL += ",H200201 =  " & Chr(39) & Chr(39)
                    SQL += ",H200202 =  " & Chr(39) & Chr(39)
                    SQL += ",H200203 =  " & Chr(39) & Chr(39)
                    SQL += ",H200204 =  " & Chr(39) & Chr(39)
                    SQL += ",H200205 =  " & Chr(39) & Chr(39)
                    SQL += ",H200206 =  " & Chr(39) & Chr(39)
                    SQL += ",H200207 =  " & Chr(39) & Chr(39)
                    SQL += ",H200208 =  " & Chr(39) & Chr(39)
                    SQL += ",H200209 =  " & Chr(39) & Chr(39)
                    SQL += ",H200210 =  " & Chr(39) & Chr(39)
                    SQL += ",H200211 =  " & Chr(39) & Chr(39)
                    SQL += ",H200212 =  " & Chr(39) & Chr(39)
                    SQL += ",H200213 =  " & Chr(39) & Chr(39)
                    SQL += ",H200214 =  " & Chr(39) & Chr(39)
                    SQL += ",H200215 =  " & Chr(39) & Chr(39)

                    SQL += ",H200301 =  " & Chr(39) & Chr(39)
                    SQL += ",H200302 =  " & Chr(39) & Chr(39)
                    SQL += ",H200303 =  " & Chr(39) & Chr(39)
                    SQL += ",H200304 =  " & Chr(39) & Chr(39)
                    SQL += ",H200305 =  " & Chr(39) & Chr(39)
                    SQL += ",H200306 =  " & Chr(39) & Chr(39)
                    SQL += ",H200307 =  " & Chr(39) & Chr(39)
                    SQL += ",H200308 =  " & Chr(39) & Chr(39)
                    SQL += ",H200309 =  " & Chr(39) & Chr(39)
                    SQL += ",H200310 =  " & Chr(39) & Chr(39)
                    SQL += ",H200311 =  " & Chr(39) & Chr(39)
                    SQL += ",H200312 =  " & Chr(39) & Chr(39)
                    SQL += ",H200313 =  " & Chr(39) & Chr(39)
                    SQL += ",H200314 =  " & Chr(39) & Chr(39)
                    SQL += ",H200315 =  " & Chr(39) & Chr(39)

                    SQL += ",H200401 =  " & Chr(39) & Chr(39)
                    SQL += ",H200402 =  " & Chr(39) & Chr(39)
                    SQL += ",H200403 =  " & Chr(39) & Chr(39)
                    SQL += ",H200404 =  " & Chr(39) & Chr(39)
                    SQL += ",H200405 =  " & Chr(39) & Chr(39)
                    SQL += ",H200406 =  " & Chr(39) & Chr(39)
                    SQL += ",H200407 =  " & Chr(39) & Chr(39)
                    SQL += ",H200408 =  " & Chr(39) & Chr(39)
                    SQL += ",H200409 =  " & Chr(39) & Chr(39)
                    SQL += ",H200410 =  " & Chr(39) & Chr(39)
                    SQL += ",H200411 =  " & Chr(39) & Chr(39)
                    SQL += ",H200412 =  " & Chr(39) & Chr(39)
                    SQL += ",H200413 =  " & Chr(39) & Chr(39)
                    SQL += ",H200414 =  " & Chr(39) & Chr(39)
                    SQL += ",H200415 =  " & Chr(39) & Chr(39)

                    SQL += ",H204001 =  " & Chr(39) & Chr(39)
                    SQL += ",H204002 =  " & Chr(39) & Chr(39)
                    SQL += ",H204003 =  " & Chr(39) & Chr(39)
                    SQL += ",H204004 =  " & Chr(39) & Chr(39)
                    SQL += ",H204005 =  " & Chr(39) & Chr(39)
                    SQL += ",H204006 =  " & Chr(39) & Chr(39)
                    SQL += ",H204007 =  " & Chr(39) & Chr(39)
                    SQL += ",H204008 =  " & Chr(39) & Chr(39)
                    SQL += ",H204009 =  " & Chr(39) & Chr(39)
                    SQL += ",H204010 =  " & Chr(39) & Chr(39)
                    SQL += ",H204011 =  " & Chr(39) & Chr(39)
                    SQL += ",H204012 =  " & Chr(39) & Chr(39)
                    SQL += ",H204013 =  " & Chr(39) & Chr(39)
                    SQL += ",H204014 =  " & Chr(39) & Chr(39)
                    SQL += ",H204015 =  " & Chr(39) & Chr(39)

                    ' These fifteen H2041xx columns, and the H2042xx and H2043xx groups after
                    ' them, are set to the literal number 0. The & operator turns 0 into the text
                    ' "0", with no quotes.
                    SQL += ",H204101 =  " & 0
                    SQL += ",H204102 =  " & 0
                    SQL += ",H204103 =  " & 0
                    SQL += ",H204104 =  " & 0
                    SQL += ",H204105 =  " & 0
                    SQL += ",H204106 =  " & 0
                    SQL += ",H204107 =  " & 0
                    SQL += ",H204108 =  " & 0
                    SQL += ",H204109 =  " & 0
                    SQL += ",H204110 =  " & 0
                    SQL += ",H204111 =  " & 0
                    SQL += ",H204112 =  " & 0
                    SQL += ",H204113 =  " & 0
                    SQL += ",H204114 =  " & 0
                    SQL += ",H204115 =  " & 0

                    SQL += ",H204201 =  " & 0
                    SQL += ",H204202 =  " & 0
                    SQL += ",H204203 =  " & 0
                    SQL += ",H204204 =  " & 0
                    SQL += ",H204205 =  " & 0
                    SQL += ",H204206 =  " & 0
                    SQL += ",H204207 =  " & 0
                    SQL += ",H204208 =  " & 0
                    SQL += ",H204209 =  " & 0
                    SQL += ",H204210 =  " & 0
                    SQL += ",H204211 =  " & 0
                    SQL += ",H204212 =  " & 0
                    SQL += ",H204213 =  " & 0
                    SQL += ",H204214 =  " & 0
                    SQL += ",H204215 =  " & 0

                    SQL += ",H204301 =  " & 0
                    SQL += ",H204302 =  " & 0
                    SQL += ",H204303 =  " & 0
                    SQL += ",H204304 =  " & 0
                    SQL += ",H204305 =  " & 0
                    SQL += ",H204306 =  " & 0
                    SQL += ",H204307 =  " & 0
                    SQL += ",H204308 =  " & 0
                    SQL += ",H204309 =  " & 0
                    SQL += ",H204310 =  " & 0
                    SQL += ",H204311 =  " & 0
                    SQL += ",H204312 =  " & 0
                    SQL += ",H204313 =  " & 0
                    SQL += ",H204314 =  " & 0
                    SQL += ",H204315 =  " & 0

                    ' The H2044xx group is written back with its own value from the reader,
                    ' unquoted. The column therefore keeps its contents, as long as the value's
                    ' text form is a literal the database accepts. VB's & formats numbers using
                    ' the current culture.
                    SQL += ",H204401 =  " & rrs("tb1_H204401")
                    SQL += ",H204402 =  " & rrs("tb1_H204402")
                    SQL += ",H204403 =  " & rrs("tb1_H204403")
                    SQL += ",H204404 =  " & rrs("tb1_H204404")
                    SQL += ",H204405 =  " & rrs("tb1_H204405")
                    SQL += ",H204406 =  " & rrs("tb1_H204406")
                    SQL += ",H204407 =  " & rrs("tb1_H204407")
                    SQL += ",H204408 =  " & rrs("tb1_H204408")
                    SQL += ",H204409 =  " & rrs("tb1_H204409")
                    SQL += ",H204410 =  " & rrs("tb1_H204410")
                    SQL += ",H204411 =  " & rrs("tb1_H204411")
                    SQL += ",H204412 =  " & rrs("tb1_H204412")
                    SQL += ",H204413 =  " & rrs("tb1_H204413")
                    SQL += ",H204414 =  " & rrs("tb1_H204414")
                    SQL += ",H204415 =  " & rrs("tb1_H204415")

                    ' The H2046xx group is zeroed, the same way as the H2041xx–H2043xx groups.
                    SQL += ",H204601 =  " & 0
                    SQL += ",H204602 =  " & 0
                    SQL += ",H204603 =  " & 0
                    SQL += ",H204604 =  " & 0
                    SQL += ",H204605 =  " & 0
                    SQL += ",H204606 =  " & 0
                    SQL += ",H204607 =  " & 0
                    SQL += ",H204608 =  " & 0
                    SQL += ",H204609 =  " & 0
                    SQL += ",H204610 =  " & 0
                    SQL += ",H204611 =  " & 0
                    SQL += ",H204612 =  " & 0
                    SQL += ",H204613 =  " & 0
                    SQL += ",H204614 =  " & 0
                    SQL += ",H204615 =  " & 0

                    ' The H2047xx group is zeroed as well. Together with H2041xx–H2043xx and
                    ' H2046xx, that makes 75 numeric columns set to 0 for each row.
                    SQL += ",H204701 =  " & 0
                    SQL += ",H204702 =  " & 0
                    SQL += ",H204703 =  " & 0
                    SQL += ",H204704 =  " & 0
                    SQL += ",H204705 =  " & 0
                    SQL += ",H204706 =  " & 0
                    SQL += ",H204707 =  " & 0
                    SQL += ",H204708 =  " & 0
                    SQL += ",H204709 =  " & 0
                    SQL += ",H204710 =  " & 0
                    SQL += ",H204711 =  " & 0
                    SQL += ",H204712 =  " & 0
                    SQL += ",H204713 =  " & 0
                    SQL += ",H204714 =  " & 0
                    SQL += ",H204715 =  " & 0

                    ' The H2048xx group is copied back from the reader unchanged, like H2044xx.
                    SQL += ",H204801 =  " & rrs("tb1_H204801")
                    SQL += ",H204802 =  " & rrs("tb1_H204802")
                    SQL += ",H204803 =  " & rrs("tb1_H204803")
                    SQL += ",H204804 =  " & rrs("tb1_H204804")
                    SQL += ",H204805 =  " & rrs("tb1_H204805")
                    SQL += ",H204806 =  " & rrs("tb1_H204806")
                    SQL += ",H204807 =  " & rrs("tb1_H204807")
                    SQL += ",H204808 =  " & rrs("tb1_H204808")
                    SQL += ",H204809 =  " & rrs("tb1_H204809")
                    SQL += ",H204810 =  " & rrs("tb1_H204810")
                    SQL += ",H204811 =  " & rrs("tb1_H204811")
                    SQL += ",H204812 =  " & rrs("tb1_H204812")
                    SQL += ",H204813 =  " & rrs("tb1_H204813")
                    SQL += ",H204814 =  " & rrs("tb1_H204814")
                    SQL += ",H204815 =  " & rrs("tb1_H204815")

                    ' The H2049xx group is also copied back unchanged. After this group, the SET
                    ' list ends with no trailing comma, because every assignment begins with its
                    ' own comma.
                    SQL += ",H204901 =  " & rrs("tb1_H204901")
                    SQL += ",H204902 =  " & rrs("tb1_H204902")
                    SQL += ",H204903 =  " & rrs("tb1_H204903")
                    SQL += ",H204904 =  " & rrs("tb1_H204904")
                    SQL += ",H204905 =  " & rrs("tb1_H204905")
                    SQL += ",H204906 =  " & rrs("tb1_H204906")
                    SQL += ",H204907 =  " & rrs("tb1_H204907")
                    SQL += ",H204908 =  " & rrs("tb1_H204908")
                    SQL += ",H204909 =  " & rrs("tb1_H204909")
                    SQL += ",H204910 =  " & rrs("tb1_H204910")
                    SQL += ",H204911 =  " & rrs("tb1_H204911")
                    SQL += ",H204912 =  " & rrs("tb1_H204912")
                    SQL += ",H204913 =  " & rrs("tb1_H204913")
                    SQL += ",H204914 =  " & rrs("tb1_H204914")
                    SQL += ",H204915 =  " & rrs("tb1_H204915")

                    ' PKSEQ comes from the row that was just read, so each UPDATE touches exactly
                    ' that one record, and only if PKSEQ is unique in the table. The value is
                    ' pasted unquoted, so it must be numeric.
                    SQL += " where PKSEQ = " & rrs("tb1_PKSEQ") & ";"

                    ' The UPDATE runs through ExecuteSql while rrs is still open and positioned on
                    ' this row. The next Read then moves on to the following selected row.
                    db.ExecuteSql(SQL)

                End While

            End If

            ' This is reached only after every selected row has had its UPDATE executed, or
            ' straight after an empty result.
            rtn = True

        Catch ex As Exception
            ' The original exception is kept as InnerException, and its message gets the function
            ' name as a prefix so a caller can see where it failed. Because the exception is
            ' rethrown, callers see either True or an exception.
            Throw New Exception("H07Z更CL2 " & ex.Message, ex)
        Finally
            ' The reader is disposed on both the success path and the error path. The Nothing
            ' check covers a failure before ExecuteSql2 returned.
            If rrs IsNot Nothing Then
                rrs.Dispose()
            End If
        End Try

        ' On the normal path this is True. The error path leaves through the rethrow above and
        ' never gets here.
        Return rtn

    End Function

End Class
