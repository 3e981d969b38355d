' Resets part of each matching HENY08001 row for one NENDO and TCD, chosen by gikbn1, while
' keeping that row's identifying columns and selected H104 groups. H07更CL1 first builds one SELECT
' over the key columns and thirteen column groups of fifteen columns each. It then walks the
' reader it gets back and builds one UPDATE per row, keyed by PKSEQ. Each UPDATE sets the H1001 to
' H1004 and H1040 groups to empty strings and the H1041 to H1043, H1046 and H1047 groups to zero.
' It writes the H1044, H1048 and H1049 groups back with the values just read. The filter values
' come from gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, which must already be set before the call.
Option Explicit On
Imports System.Data.Odbc

Imports SELNETIX.ClsCommon
Imports SELNETIX.ClsImportData
Imports SELNETIX.ClsMain
Imports SELNETIX.ClsKousin
Imports SELNETIX.ClsGenerate
Imports SELNETIX.ClsExport


Partial Public Class ClsKousin

#Region "H07 更新"

    '更新を実施
    Public Function H07更CL1(ByVal gikbn1 As Integer) As Boolean
        ' The reader stays Nothing until the query returns, so the Finally block can tell whether
        ' there is anything to dispose.
        Dim drs As OdbcDataReader = Nothing
        ' The function name is used as its result variable and starts as False. Any failure is
        ' rethrown below rather than returned, so callers get either True or an exception.
        H07更CL1 = False
        ' One string holds the SELECT text first and is then reused for each UPDATE inside the
        ' loop. The SELECT text is no longer needed once the reader has been opened.
        Dim lstrSql As String = ""

        ' The query is built by plain concatenation. Each column line begins with a comma so that
        ' only the first column follows "select " directly.
        lstrSql = ""
        lstrSql = lstrSql & "select "
        ' Every column gets a "tb1_" alias, and the loop reads values only through these aliases.
        ' Renaming a column here means changing the matching drs("tb1_...") lookup in the UPDATE
        ' builder, or the lookup will fail at run time.
        lstrSql = lstrSql & " tb1.PKSEQ as tb1_PKSEQ"
        lstrSql = lstrSql & ",tb1.NENDO as tb1_NENDO"
        ' TUKI is read but never appears in the SET list below, so it keeps its stored value.
        lstrSql = lstrSql & ",tb1.TUKI as tb1_TUKI"
        lstrSql = lstrSql & ",tb1.TCD as tb1_TCD"
        lstrSql = lstrSql & ",tb1.HCD as tb1_HCD"
        lstrSql = lstrSql & ",tb1.DIV as tb1_DIV"
        ' The H1001 group, like every H group here, holds fifteen columns numbered 01 to 15. The
        ' UPDATE below handles each group as a whole, so all fifteen columns of a group get the
        ' same kind of value.
        lstrSql = lstrSql & ",tb1.H100101 as tb1_H100101"
        lstrSql = lstrSql & ",tb1.H100102 as tb1_H100102"
        lstrSql = lstrSql & ",tb1.H100103 as tb1_H100103"
        lstrSql = lstrSql & ",tb1.H100104 as tb1_H100104"
        lstrSql = lstrSql & ",tb1.H100105 as tb1_H100105"
        lstrSql = lstrSql & ",tb1.H100106 as tb1_H100106"
        lstrSql = lstrSql & ",tb1.H100107 as tb1_H100107"
        lstrSql = lstrSql & ",tb1.H100108 as tb1_H100108"
        lstrSql = lstrSql & ",tb1.H100109 as tb1_H100109"
        lstrSql = lstrSql & ",tb1.H100110 as tb1_H100110"
        lstrSql = lstrSql & ",tb1.H100111 as tb1_H100111"
        lstrSql = lstrSql & ",tb1.H100112 as tb1_H100112"
        lstrSql = lstrSql & ",tb1.H100113 as tb1_H100113"
        lstrSql = lstrSql & ",tb1.H100114 as tb1_H100114"
        lstrSql = lstrSql & ",tb1.H100115 as tb1_H100115"
        lstrSql = lstrSql & ",tb1.H100201 as tb1_H100201"
        lstrSql = lstrSql & ",tb1.H100202 as tb1_H100202"
        lstrSql = lstrSql & ",tb1.H100203 as tb1_H100203"
        lstrSql = lstrSql & ",tb1.H100204 as tb1_H100204"
        lstrSql = lstrSql & ",tb1.H100205 as tb1_H100205"
        lstrSql = lstrSql & ",tb1.H100206 as tb1_H100206"
        lstrSql = lstrSql & ",tb1.H100207 as tb1_H100207"
        lstrSql = lstrSql & ",tb1.H100208 as tb1_H100208"
        lstrSql = lstrSql & ",tb1.H100209 as tb1_H100209"
        lstrSql = lstrSql & ",tb1.H100210 as tb1_H100210"
        lstrSql = lstrSql & ",tb1.H100211 as tb1_H100211"
        lstrSql = lstrSql & ",tb1.H100212 as tb1_H100212"
        lstrSql = lstrSql & ",tb1.H100213 as tb1_H100213"
        lstrSql = lstrSql & ",tb1.H100214 as tb1_H100214"
        lstrSql = lstrSql & ",tb1.H100215 as tb1_H100215"
        ' The H1003 and H1004 groups are cleared to empty strings by the update, just like H1001
        ' and H1002.
        lstrSql = lstrSql & ",tb1.H100301 as tb1_H100301"
        lstrSql = lstrSql & ",tb1.H100302 as tb1_H100302"
        lstrSql = lstrSql & ",tb1.H100303 as tb1_H100303"
        lstrSql = lstrSql & ",tb1.H100304 as tb1_H100304"
        lstrSql = lstrSql & ",tb1.H100305 as tb1_H100305"
        lstrSql = lstrSql & ",tb1.H100306 as tb1_H100306"
        lstrSql = lstrSql & ",tb1.H100307 as tb1_H100307"
        lstrSql = lstrSql & ",tb1.H100308 as tb1_H100308"
        lstrSql = lstrSql & ",tb1.H100309 as tb1_H100309"
        lstrSql = lstrSql & ",tb1.H100310 as tb1_H100310"
        lstrSql = lstrSql & ",tb1.H100311 as tb1_H100311"
        lstrSql = lstrSql & ",tb1.H100312 as tb1_H100312"
        lstrSql = lstrSql & ",tb1.H100313 as tb1_H100313"
        lstrSql = lstrSql & ",tb1.H100314 as tb1_H100314"
        lstrSql = lstrSql & ",tb1.H100315 as tb1_H100315"
        lstrSql = lstrSql & ",tb1.H100401 as tb1_H100401"
        lstrSql = lstrSql & ",tb1.H100402 as tb1_H100402"
        lstrSql = lstrSql & ",tb1.H100403 as tb1_H100403"
        lstrSql = lstrSql & ",tb1.H100404 as tb1_H100404"
        lstrSql = lstrSql & ",tb1.H100405 as tb1_H100405"
        lstrSql = lstrSql & ",tb1.H100406 as tb1_H100406"
        lstrSql = lstrSql & ",tb1.H100407 as tb1_H100407"
        lstrSql = lstrSql & ",tb1.H100408 as tb1_H100408"
        lstrSql = lstrSql & ",tb1.H100409 as tb1_H100409"
        lstrSql = lstrSql & ",tb1.H100410 as tb1_H100410"
        lstrSql = lstrSql & ",tb1.H100411 as tb1_H100411"
        lstrSql = lstrSql & ",tb1.H100412 as tb1_H100412"
        lstrSql = lstrSql & ",tb1.H100413 as tb1_H100413"
        lstrSql = lstrSql & ",tb1.H100414 as tb1_H100414"
        lstrSql = lstrSql & ",tb1.H100415 as tb1_H100415"
        ' The H1040 group is the last one the update clears with an empty string literal. From
        ' H1041 onward it writes either a numeric zero or the value read from the row.
        lstrSql = lstrSql & ",tb1.H104001 as tb1_H104001"
        lstrSql = lstrSql & ",tb1.H104002 as tb1_H104002"
        lstrSql = lstrSql & ",tb1.H104003 as tb1_H104003"
        lstrSql = lstrSql & ",tb1.H104004 as tb1_H104004"
        lstrSql = lstrSql & ",tb1.H104005 as tb1_H104005"
        lstrSql = lstrSql & ",tb1.H104006 as tb1_H104006"
        lstrSql = lstrSql & ",tb1.H104007 as tb1_H104007"
        lstrSql = lstrSql & ",tb1.H104008 as tb1_H104008"
        lstrSql = lstrSql & ",tb1.H104009 as tb1_H104009"
        lstrSql = lstrSql & ",tb1.H104010 as tb1_H104010"
        lstrSql = lstrSql & ",tb1.H104011 as tb1_H104011"
        lstrSql = lstrSql & ",tb1.H104012 as tb1_H104012"
        lstrSql = lstrSql & ",tb1.H104013 as tb1_H104013"
        lstrSql = lstrSql & ",tb1.H104014 as tb1_H104014"
        lstrSql = lstrSql & ",tb1.H104015 as tb1_H104015"
        ' H1041 through H1043 are reset to the number 0 in the update.
        lstrSql = lstrSql & ",tb1.H104101 as tb1_H104101"
        lstrSql = lstrSql & ",tb1.H104102 as tb1_H104102"
        lstrSql = lstrSql & ",tb1.H104103 as tb1_H104103"
        lstrSql = lstrSql & ",tb1.H104104 as tb1_H104104"
        lstrSql = lstrSql & ",tb1.H104105 as tb1_H104105"
        lstrSql = lstrSql & ",tb1.H104106 as tb1_H104106"
        lstrSql = lstrSql & ",tb1.H104107 as tb1_H104107"
        lstrSql = lstrSql & ",tb1.H104108 as tb1_H104108"
        lstrSql = lstrSql & ",tb1.H104109 as tb1_H104109"
        lstrSql = lstrSql & ",tb1.H104110 as tb1_H104110"
        lstrSql = lstrSql & ",tb1.H104111 as tb1_H104111"
        lstrSql = lstrSql & ",tb1.H104112 as tb1_H104112"
        lstrSql = lstrSql & ",tb1.H104113 as tb1_H104113"
        lstrSql = lstrSql & ",tb1.H104114 as tb1_H104114"
        lstrSql = lstrSql & ",tb1.H104115 as tb1_H104115"
        lstrSql = lstrSql & ",tb1.H104201 as tb1_H104201"
        lstrSql = lstrSql & ",tb1.H104202 as tb1_H104202"
        lstrSql = lstrSql & ",tb1.H104203 as tb1_H104203"
        lstrSql = lstrSql & ",tb1.H104204 as tb1_H104204"
        lstrSql = lstrSql & ",tb1.H104205 as tb1_H104205"
        lstrSql = lstrSql & ",tb1.H104206 as tb1_H104206"
        lstrSql = lstrSql & ",tb1.H104207 as tb1_H104207"
        lstrSql = lstrSql & ",tb1.H104208 as tb1_H104208"
        lstrSql = lstrSql & ",tb1.H104209 as tb1_H104209"
        lstrSql = lstrSql & ",tb1.H104210 as tb1_H104210"
        lstrSql = lstrSql & ",tb1.H104211 as tb1_H104211"
        lstrSql = lstrSql & ",tb1.H104212 as tb1_H104212"
        lstrSql = lstrSql & ",tb1.H104213 as tb1_H104213"
        lstrSql = lstrSql & ",tb1.H104214 as tb1_H104214"
        lstrSql = lstrSql & ",tb1.H104215 as tb1_H104215"
        lstrSql = lstrSql & ",tb1.H104301 as tb1_H104301"
        lstrSql = lstrSql & ",tb1.H104302 as tb1_H104302"
        lstrSql = lstrSql & ",tb1.H104303 as tb1_H104303"
        lstrSql = lstrSql & ",tb1.H104304 as tb1_H104304"
        lstrSql = lstrSql & ",tb1.H104305 as tb1_H104305"
        lstrSql = lstrSql & ",tb1.H104306 as tb1_H104306"
        lstrSql = lstrSql & ",tb1.H104307 as tb1_H104307"
        lstrSql = lstrSql & ",tb1.H104308 as tb1_H104308"
        lstrSql = lstrSql & ",tb1.H104309 as tb1_H104309"
        lstrSql = lstrSql & ",tb1.H104310 as tb1_H104310"
        lstrSql = lstrSql & ",tb1.H104311 as tb1_H104311"
        lstrSql = lstrSql & ",tb1.H104312 as tb1_H104312"
        lstrSql = lstrSql & ",tb1.H104313 as tb1_H104313"
        lstrSql = lstrSql & ",tb1.H104314 as tb1_H104314"
        lstrSql = lstrSql & ",tb1.H104315 as tb1_H104315"
        ' The H1044 group is one of three groups the update writes back unchanged from the values
        ' read here. It must stay in this select list or its drs lookups below will fail.
        lstrSql = lstrSql & ",tb1.H104401 as tb1_H104401"
        lstrSql = lstrSql & ",tb1.H104402 as tb1_H104402"
        lstrSql = lstrSql & ",tb1.H104403 as tb1_H104403"
        lstrSql = lstrSql & ",tb1.H104404 as tb1_H104404"
        lstrSql = lstrSql & ",tb1.H104405 as tb1_H104405"
        lstrSql = lstrSql & ",tb1.H104406 as tb1_H104406"
        lstrSql = lstrSql & ",tb1.H104407 as tb1_H104407"
        lstrSql = lstrSql & ",tb1.H104408 as tb1_H104408"
        lstrSql = lstrSql & ",tb1.H104409 as tb1_H104409"
        lstrSql = lstrSql & ",tb1.H104410 as tb1_H104410"
        lstrSql = lstrSql & ",tb1.H104411 as tb1_H104411"
        lstrSql = lstrSql & ",tb1.H104412 as tb1_H104412"
        lstrSql = lstrSql & ",tb1.H104413 as tb1_H104413"
        lstrSql = lstrSql & ",tb1.H104414 as tb1_H104414"
        lstrSql = lstrSql & ",tb1.H104415 as tb1_H104415"
        ' The H1046 and H1047 groups are zeroed in the update.
        lstrSql = lstrSql & ",tb1.H104601 as tb1_H104601"
        lstrSql = lstrSql & ",tb1.H104602 as tb1_H104602"
        lstrSql = lstrSql & ",tb1.H104603 as tb1_H104603"
        lstrSql = lstrSql & ",tb1.H104604 as tb1_H104604"
        lstrSql = lstrSql & ",tb1.H104605 as tb1_H104605"
        lstrSql = lstrSql & ",tb1.H104606 as tb1_H104606"
        lstrSql = lstrSql & ",tb1.H104607 as tb1_H104607"
        lstrSql = lstrSql & ",tb1.H104608 as tb1_H104608"
        lstrSql = lstrSql & ",tb1.H104609 as tb1_H104609"
        lstrSql = lstrSql & ",tb1.H104610 as tb1_H104610"
        lstrSql = lstrSql & ",tb1.H104611 as tb1_H104611"
        lstrSql = lstrSql & ",tb1.H104612 as tb1_H104612"
        lstrSql = lstrSql & ",tb1.H104613 as tb1_H104613"
        lstrSql = lstrSql & ",tb1.H104614 as tb1_H104614"
        lstrSql = lstrSql & ",tb1.H104615 as tb1_H104615"
        lstrSql = lstrSql & ",tb1.H104701 as tb1_H104701"
        lstrSql = lstrSql & ",tb1.H104702 as tb1_H104702"
        lstrSql = lstrSql & ",tb1.H104703 as tb1_H104703"
        lstrSql = lstrSql & ",tb1.H104704 as tb1_H104704"
        lstrSql = lstrSql & ",tb1.H104705 as tb1_H104705"
        lstrSql = lstrSql & ",tb1.H104706 as tb1_H104706"
        lstrSql = lstrSql & ",tb1.H104707 as tb1_H104707"
        lstrSql = lstrSql & ",tb1.H104708 as tb1_H104708"
        lstrSql = lstrSql & ",tb1.H104709 as tb1_H104709"
        lstrSql = lstrSql & ",tb1.H104710 as tb1_H104710"
        lstrSql = lstrSql & ",tb1.H104711 as tb1_H104711"
        lstrSql = lstrSql & ",tb1.H104712 as tb1_H104712"
        lstrSql = lstrSql & ",tb1.H104713 as tb1_H104713"
        lstrSql = lstrSql & ",tb1.H104714 as tb1_H104714"
        lstrSql = lstrSql & ",tb1.H104715 as tb1_H104715"
        ' H1048 and H1049 are read here so the update can write them back as they were.
        lstrSql = lstrSql & ",tb1.H104801 as tb1_H104801"
        lstrSql = lstrSql & ",tb1.H104802 as tb1_H104802"
        lstrSql = lstrSql & ",tb1.H104803 as tb1_H104803"
        lstrSql = lstrSql & ",tb1.H104804 as tb1_H104804"
        lstrSql = lstrSql & ",tb1.H104805 as tb1_H104805"
        lstrSql = lstrSql & ",tb1.H104806 as tb1_H104806"
        lstrSql = lstrSql & ",tb1.H104807 as tb1_H104807"
        lstrSql = lstrSql & ",tb1.H104808 as tb1_H104808"
        lstrSql = lstrSql & ",tb1.H104809 as tb1_H104809"
        lstrSql = lstrSql & ",tb1.H104810 as tb1_H104810"
        lstrSql = lstrSql & ",tb1.H104811 as tb1_H104811"
        lstrSql = lstrSql & ",tb1.H104812 as tb1_H104812"
        lstrSql = lstrSql & ",tb1.H104813 as tb1_H104813"
        lstrSql = lstrSql & ",tb1.H104814 as tb1_H104814"
        lstrSql = lstrSql & ",tb1.H104815 as tb1_H104815"
        lstrSql = lstrSql & ",tb1.H104901 as tb1_H104901"
        lstrSql = lstrSql & ",tb1.H104902 as tb1_H104902"
        lstrSql = lstrSql & ",tb1.H104903 as tb1_H104903"
        lstrSql = lstrSql & ",tb1.H104904 as tb1_H104904"
        lstrSql = lstrSql & ",tb1.H104905 as tb1_H104905"
        lstrSql = lstrSql & ",tb1.H104906 as tb1_H104906"
        lstrSql = lstrSql & ",tb1.H104907 as tb1_H104907"
        lstrSql = lstrSql & ",tb1.H104908 as tb1_H104908"
        lstrSql = lstrSql & ",tb1.H104909 as tb1_H104909"
        lstrSql = lstrSql & ",tb1.H104910 as tb1_H104910"
        lstrSql = lstrSql & ",tb1.H104911 as tb1_H104911"
        lstrSql = lstrSql & ",tb1.H104912 as tb1_H104912"
        lstrSql = lstrSql & ",tb1.H104913 as tb1_H104913"
        lstrSql = lstrSql & ",tb1.H104914 as tb1_H104914"
        lstrSql = lstrSql & ",tb1.H104915 as tb1_H104915"
        ' The select list has six key columns plus 13 groups of 15, so 195 grouped columns. Each
        ' grouped column has exactly one matching assignment in the UPDATE.
        lstrSql = lstrSql & " from HENY08001 as tb1"
        ' NENDO is compared as a quoted string. gﾈﾝﾄﾞ is pasted into the text as it stands.
        lstrSql = lstrSql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        ' TCD is compared as an unquoted number, using the text form of gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.
        lstrSql = lstrSql & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        ' gikbn1 is pasted in as a literal, so the database sees a constant test like "0 = 0" that
        ' turns one branch on or off. With gikbn1 = 0, this first branch keeps only rows whose HCD
        ' equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and the second branch below is off.
        lstrSql = lstrSql & "  and  (" & "(" & "tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0" & ")"
        ' With gikbn1 = 1, the first branch's "1 = 0" is false and this branch keeps every row
        ' whose 保険者マスタ SEL is 1 for the same TCD and HCD. A row with no master entry compares NULL
        ' = 1 and is left out. For any other gikbn1 both constant tests fail, no rows match and
        ' nothing is updated.
        lstrSql = lstrSql & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " & " and  HCD = tb1.HCD)  = 1 " & " and   " & gikbn1.ToString() & "= 1)" & ")" & " "

        ' The Try block covers both the query and every UPDATE, so the first failing statement
        ' stops the loop and is reported through the same wrapped exception.
        Try
            ' The whole SELECT text goes to ExecuteSql2, and the returned reader is kept in drs so
            ' the Finally block can release it.
            drs = db.ExecuteSql2(lstrSql)
            ' When nothing matches, the loop is skipped and the function still reports success.
            If drs.HasRows Then
                ' Each Read moves to the next matching row. The UPDATE is built and run before the
                ' next Read, so each row is handled in full before the next one is fetched.
                Do While drs.Read()

                    ' A new statement text replaces the previous row's text on every pass. Because
                    ' of this, no SET clause carries over from one row to the next.
                    lstrSql = "UPDATE HENY08001 SET "
                    ' NENDO is written back as a quoted copy of the value just read, so this
                    ' column's stored value stays as it was.
                    lstrSql += " NENDO =  " & "'" & drs("tb1_NENDO") & "'"
                    ' TCD, HCD and DIV are also written back from the row itself without quotes.
                    ' Together with NENDO, they are the only columns outside the H groups that
                    ' appear in the SET list.
                    lstrSql += "," &
                               "TCD =  " & drs("tb1_TCD")
                    lstrSql += "," &
                              "HCD =  " & drs("tb1_HCD")
                    lstrSql += "," &
                              "DIV =  " & drs("tb1_DIV")
                    ' Every H1001 to H1004 column in the row is set to the empty string literal
                    ' ''.
                    lstrSql += ",H100101 =  " & "''"
                    lstrSql += ",H100102 =  " & "''"
                    lstrSql += ",H100103 =  " & "''"
                    lstrSql += ",H100104 =  " & "''"
                    lstrSql += ",H100105 =  " & "''"
                    lstrSql += ",H100106 =  " & "''"
                    lstrSql += ",H100107 =  " & "''"
                    lstrSql += ",H100108 =  " & "''"
                    lstrSql += ",H100109 =  " & "''"
                    lstrSql += ",H100110 =  " & "''"
                    lstrSql += ",H100111 =  " & "''"
                    lstrSql += ",H100112 =  " & "''"
                    lstrSql += ",H100113 =  " & "''"
                    lstrSql += ",H100114 =  " & "''"
                    lstrSql += ",H100115 =  " & "''"
                    lstrSql += ",H100201 =  " & "''"
                    lstrSql += ",H100202 =  " & "''"
                    lstrSql += ",H100203 =  " & "''"
                    lstrSql += ",H100204 =  " & "''"
                    lstrSql += ",H100205 =  " & "''"
                    lstrSql += ",H100206 =  " & "''"
                    lstrSql += ",H100207 =  " & "''"
                    lstrSql += ",H100208 =  " & "''"
                    lstrSql += ",H100209 =  " & "''"
                    lstrSql += ",H100210 =  " & "''"
                    lstrSql += ",H100211 =  " & "''"
                    lstrSql += ",H100212 =  " & "''"
                    lstrSql += ",H100213 =  " & "''"
                    lstrSql += ",H100214 =  " & "''"
                    lstrSql += ",H100215 =  " & "''"
                    lstrSql += ",H100301 =  " & "''"
                    lstrSql += ",H100302 =  " & "''"
                    lstrSql += ",H100303 =  " & "''"
                    lstrSql += ",H100304 =  " & "''"
                    lstrSql += ",H100305 =  " & "''"
                    lstrSql += ",H100306 =  " & "''"
                    lstrSql += ",H100307 =  " & "''"
                    lstrSql += ",H100308 =  " & "''"
                    lstrSql += ",H100309 =  " & "''"
                    lstrSql += ",H100310 =  " & "''"
                    lstrSql += ",H100311 =  " & "''"
                    lstrSql += ",H100312 =  " & "''"
                    lstrSql += ",H100313 =  " & "''"
                    lstrSql += ",H100314 =  " & "''"
                    lstrSql += ",H100315 =  " & "''"
                    lstrSql += ",H100401 =  " & "''"
                    lstrSql += ",H100402 =  " & "''"
                    lstrSql += ",H100403 =  " & "''"
                    lstrSql += ",H100404 =  " & "''"
                    lstrSql += ",H100405 =  " & "''"
                    lstrSql += ",H100406 =  " & "''"
                    lstrSql += ",H100407 =  " & "''"
                    lstrSql += ",H100408 =  " & "''"
                    lstrSql += ",H100409 =  " & "''"
                    lstrSql += ",H100410 =  " & "''"
                    lstrSql += ",H100411 =  " & "''"
                    lstrSql += ",H100412 =  " & "''"
                    lstrSql += ",H100413 =  " & "''"
                    lstrSql += ",H100414 =  " & "''"
                    lstrSql += ",H100415 =  " & "''"
                    ' The H1040 group is also set to '', which ends the text-valued part of the
                    ' SET list.
                    lstrSql += ",H104001 =  " & "''"
                    lstrSql += ",H104002 =  " & "''"
                    lstrSql += ",H104003 =  " & "''"
                    lstrSql += ",H104004 =  " & "''"
                    lstrSql += ",H104005 =  " & "''"
                    lstrSql += ",H104006 =  " & "''"
                    lstrSql += ",H104007 =  " & "''"
                    lstrSql += ",H104008 =  " & "''"
                    lstrSql += ",H104009 =  " & "''"
                    lstrSql += ",H104010 =  " & "''"
                    lstrSql += ",H104011 =  " & "''"
                    lstrSql += ",H104012 =  " & "''"
                    lstrSql += ",H104013 =  " & "''"
                    lstrSql += ",H104014 =  " & "''"
                    lstrSql += ",H104015 =  " & "''"
                    ' From here on the resets use the number 0, which VB concatenates as the digit
                    ' "0" with no quotes. H1041 through H1043 get this value.
                    lstrSql += ",H104101 =  " & 0
                    lstrSql += ",H104102 =  " & 0
                    lstrSql += ",H104103 =  " & 0
                    lstrSql += ",H104104 =  " & 0
                    lstrSql += ",H104105 =  " & 0
                    lstrSql += ",H104106 =  " & 0
                    lstrSql += ",H104107 =  " & 0
                    lstrSql += ",H104108 =  " & 0
                    lstrSql += ",H104109 =  " & 0
                    lstrSql += ",H104110 =  " & 0
                    lstrSql += ",H104111 =  " & 0
                    lstrSql += ",H104112 =  " & 0
                    lstrSql += ",H104113 =  " & 0
                    lstrSql += ",H104114 =  " & 0
                    lstrSql += ",H104115 =  " & 0
                    lstrSql += ",H104201 =  " & 0
                    lstrSql += ",H104202 =  " & 0
                    lstrSql += ",H104203 =  " & 0
                    lstrSql += ",H104204 =  " & 0
                    lstrSql += ",H104205 =  " & 0
                    lstrSql += ",H104206 =  " & 0
                    lstrSql += ",H104207 =  " & 0
                    lstrSql += ",H104208 =  " & 0
                    lstrSql += ",H104209 =  " & 0
                    lstrSql += ",H104210 =  " & 0
                    lstrSql += ",H104211 =  " & 0
                    lstrSql += ",H104212 =  " & 0
                    lstrSql += ",H104213 =  " & 0
                    lstrSql += ",H104214 =  " & 0
                    lstrSql += ",H104215 =  " & 0
                    lstrSql += ",H104301 =  " & 0
                    lstrSql += ",H104302 =  " & 0
                    lstrSql += ",H104303 =  " & 0
                    lstrSql += ",H104304 =  " & 0
                    lstrSql += ",H104305 =  " & 0
                    lstrSql += ",H104306 =  " & 0
                    lstrSql += ",H104307 =  " & 0
                    lstrSql += ",H104308 =  " & 0
                    lstrSql += ",H104309 =  " & 0
                    lstrSql += ",H104310 =  " & 0
                    lstrSql += ",H104311 =  " & 0
                    lstrSql += ",H104312 =  " & 0
                    lstrSql += ",H104313 =  " & 0
                    lstrSql += ",H104314 =  " & 0
                    lstrSql += ",H104315 =  " & 0
                    ' The H1044 values are pasted back unquoted in their text form. For example, a
                    ' stored 250 becomes "H104401 =  250", so the column keeps its value.
                    lstrSql += ",H104401 =  " & drs("tb1_H104401")
                    lstrSql += ",H104402 =  " & drs("tb1_H104402")
                    lstrSql += ",H104403 =  " & drs("tb1_H104403")
                    lstrSql += ",H104404 =  " & drs("tb1_H104404")
                    lstrSql += ",H104405 =  " & drs("tb1_H104405")
                    lstrSql += ",H104406 =  " & drs("tb1_H104406")
                    lstrSql += ",H104407 =  " & drs("tb1_H104407")
                    lstrSql += ",H104408 =  " & drs("tb1_H104408")
                    lstrSql += ",H104409 =  " & drs("tb1_H104409")
                    lstrSql += ",H104410 =  " & drs("tb1_H104410")
                    lstrSql += ",H104411 =  " & drs("tb1_H104411")
                    lstrSql += ",H104412 =  " & drs("tb1_H104412")
                    lstrSql += ",H104413 =  " & drs("tb1_H104413")
                    lstrSql += ",H104414 =  " & drs("tb1_H104414")
                    lstrSql += ",H104415 =  " & drs("tb1_H104415")
                    ' The H1046 group is zeroed, like H1041 to H1043.
                    lstrSql += ",H104601 =  " & 0
                    lstrSql += ",H104602 =  " & 0
                    lstrSql += ",H104603 =  " & 0
                    lstrSql += ",H104604 =  " & 0
                    lstrSql += ",H104605 =  " & 0
                    lstrSql += ",H104606 =  " & 0
                    lstrSql += ",H104607 =  " & 0
                    lstrSql += ",H104608 =  " & 0
                    lstrSql += ",H104609 =  " & 0
                    lstrSql += ",H104610 =  " & 0
                    lstrSql += ",H104611 =  " & 0
                    lstrSql += ",H104612 =  " & 0
                    lstrSql += ",H104613 =  " & 0
                    lstrSql += ",H104614 =  " & 0
                    lstrSql += ",H104615 =  " & 0
                    ' The H1047 group is zeroed as well.
                    lstrSql += ",H104701 =  " & 0
                    lstrSql += ",H104702 =  " & 0
                    lstrSql += ",H104703 =  " & 0
                    lstrSql += ",H104704 =  " & 0
                    lstrSql += ",H104705 =  " & 0
                    lstrSql += ",H104706 =  " & 0
                    lstrSql += ",H104707 =  " & 0
                    lstrSql += ",H104708 =  " & 0
                    lstrSql += ",H104709 =  " & 0
                    lstrSql += ",H104710 =  " & 0
                    lstrSql += ",H104711 =  " & 0
                    lstrSql += ",H104712 =  " & 0
                    lstrSql += ",H104713 =  " & 0
                    lstrSql += ",H104714 =  " & 0
                    lstrSql += ",H104715 =  " & 0
                    ' The H1048 group is copied back from the reader in the same unquoted way as
                    ' H1044.
                    lstrSql += ",H104801 =  " & drs("tb1_H104801")
                    lstrSql += ",H104802 =  " & drs("tb1_H104802")
                    lstrSql += ",H104803 =  " & drs("tb1_H104803")
                    lstrSql += ",H104804 =  " & drs("tb1_H104804")
                    lstrSql += ",H104805 =  " & drs("tb1_H104805")
                    lstrSql += ",H104806 =  " & drs("tb1_H104806")
                    lstrSql += ",H104807 =  " & drs("tb1_H104807")
                    lstrSql += ",H104808 =  " & drs("tb1_H104808")
                    lstrSql += ",H104809 =  " & drs("tb1_H104809")
                    lstrSql += ",H104810 =  " & drs("tb1_H104810")
                    lstrSql += ",H104811 =  " & drs("tb1_H104811")
                    lstrSql += ",H104812 =  " & drs("tb1_H104812")
                    lstrSql += ",H104813 =  " & drs("tb1_H104813")
                    lstrSql += ",H104814 =  " & drs("tb1_H104814")
                    lstrSql += ",H104815 =  " & drs("tb1_H104815")
                    ' The H1049 group is the last one copied back, and its last column ends the
                    ' SET list just before the WHERE clause.
                    lstrSql += ",H104901 =  " & drs("tb1_H104901")
                    lstrSql += ",H104902 =  " & drs("tb1_H104902")
                    lstrSql += ",H104903 =  " & drs("tb1_H104903")
                    lstrSql += ",H104904 =  " & drs("tb1_H104904")
                    lstrSql += ",H104905 =  " & drs("tb1_H104905")
                    lstrSql += ",H104906 =  " & drs("tb1_H104906")
                    lstrSql += ",H104907 =  " & drs("tb1_H104907")
                    lstrSql += ",H104908 =  " & drs("tb1_H104908")
                    lstrSql += ",H104909 =  " & drs("tb1_H104909")
                    lstrSql += ",H104910 =  " & drs("tb1_H104910")
                    lstrSql += ",H104911 =  " & drs("tb1_H104911")
                    lstrSql += ",H104912 =  " & drs("tb1_H104912")
                    lstrSql += ",H104913 =  " & drs("tb1_H104913")
                    lstrSql += ",H104914 =  " & drs("tb1_H104914")
                    lstrSql += ",H104915 =  " & drs("tb1_H104915")
                    ' Only the row just read is targeted, through its PKSEQ. For a row with PKSEQ
                    ' 5, the statement ends in " where PKSEQ = 5;".
                    lstrSql += " where PKSEQ = " & drs("tb1_PKSEQ") & ";"

                    ' Each row's UPDATE runs right away while the reader is still open on the same
                    ' table. The loop issues one statement per matching row, so ten matches give
                    ' ten separate UPDATE calls.
                    db.ExecuteSql(lstrSql)
                Loop
            End If
            ' This is reached only after every matching row has been updated, or at once when
            ' there were no matches.
            H07更CL1 = True
        Catch ex As Exception
            ' The error is rethrown with the function name in front of its message, and the
            ' original exception is kept as the inner exception. This lets a caller see which
            ' update routine failed without losing the details.
            Throw New Exception("H07更CL1 " & ex.Message, ex)
        Finally
            ' drs is still Nothing if ExecuteSql2 itself threw, so this check stops Dispose from
            ' being called on nothing. In every other case the reader is released, whether the
            ' function succeeded or failed.
            If drs IsNot Nothing Then
                drs.Dispose()
            End If
        End Try
    End Function

#End Region

End Class
