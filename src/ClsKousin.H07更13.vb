Imports System.Data.Odbc
Imports System.Math
Partial Public Class ClsKousin
    ''' <summary>
    ''' Recalculates shares and allocated amounts for each selected HENY08001 row and writes them
    ''' back to that row. gikbn1 = 0 handles only the current insurer. gikbn1 = 1 handles every
    ''' insurer whose SEL in 保険者マスタ is 1. Any other value matches no rows. Returns True when every
    ''' row is written; any failure surfaces as an exception, not as False.
    ''' </summary>
    Public Function H07更13(ByVal gikbn1 As Integer) As Boolean
        ' The reader starts as Nothing so the Finally block can tell whether the query ever
        ' returned one before it disposes it. It shares the name tb1 with the SQL table alias, but
        ' the two are unrelated: one is the .NET reader, the other only exists inside the select
        ' text.
        Dim tb1 As OdbcDataReader = Nothing
        ' Starts False and is set True only after the last row's UPDATE has run.
        Dim blnRet As Boolean = False
        ' Each selected column gets a tb1_ alias, and the loop reads values only through those
        ' aliases. Renaming a column here therefore means renaming every tb1("tb1_…") read that
        ' uses it, or the read fails at run time rather than at compile time.
        Dim strSQL As String = "select "
        ' PKSEQ identifies the row that the UPDATE at the end of each pass rewrites.
        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        ' NENDO, TCD and HCD are reused as the filter of every Refer2 call below and are written
        ' back with the values read.
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        ' DIV and CHKKEY are only copied back. None of the lookups filters on DIV, so every DIV
        ' row of one insurer in one year sees the same looked-up totals, shares and H0074.
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        ' H0012, H0013 and H0016 are copied back unchanged; only H0013 is written as a quoted text
        ' literal.
        strSQL += ",tb1.H0012 as tb1_H0012"
        strSQL += ",tb1.H0013 as tb1_H0013"
        strSQL += ",tb1.H0016 as tb1_H0016"
        ' H1021 to H1033 are replaced in the UPDATE with the computed component totals, shares and
        ' amounts.
        strSQL += ",tb1.H1021 as tb1_H1021"
        strSQL += ",tb1.H1022 as tb1_H1022"
        strSQL += ",tb1.H1023 as tb1_H1023"
        strSQL += ",tb1.H1031 as tb1_H1031"
        strSQL += ",tb1.H1032 as tb1_H1032"
        strSQL += ",tb1.H1033 as tb1_H1033"
        ' Fifteen slots, numbered 01 to 15, run through each H10xxnn family. Slot nn of one family
        ' is always combined with slot nn of the others below, so a change to one slot's formula
        ' has to be repeated on the fourteen parallel lines.
        strSQL += ",tb1.H104101 as tb1_H104101"
        strSQL += ",tb1.H104102 as tb1_H104102"
        strSQL += ",tb1.H104103 as tb1_H104103"
        strSQL += ",tb1.H104104 as tb1_H104104"
        strSQL += ",tb1.H104105 as tb1_H104105"
        strSQL += ",tb1.H104106 as tb1_H104106"
        strSQL += ",tb1.H104107 as tb1_H104107"
        strSQL += ",tb1.H104108 as tb1_H104108"
        strSQL += ",tb1.H104109 as tb1_H104109"
        strSQL += ",tb1.H104110 as tb1_H104110"
        strSQL += ",tb1.H104111 as tb1_H104111"
        strSQL += ",tb1.H104112 as tb1_H104112"
        strSQL += ",tb1.H104113 as tb1_H104113"
        strSQL += ",tb1.H104114 as tb1_H104114"
        strSQL += ",tb1.H104115 as tb1_H104115"
        ' This row's H1042xx shares are replaced in the UPDATE by the newly computed shares.
        strSQL += ",tb1.H104201 as tb1_H104201"
        strSQL += ",tb1.H104202 as tb1_H104202"
        strSQL += ",tb1.H104203 as tb1_H104203"
        strSQL += ",tb1.H104204 as tb1_H104204"
        strSQL += ",tb1.H104205 as tb1_H104205"
        strSQL += ",tb1.H104206 as tb1_H104206"
        strSQL += ",tb1.H104207 as tb1_H104207"
        strSQL += ",tb1.H104208 as tb1_H104208"
        strSQL += ",tb1.H104209 as tb1_H104209"
        strSQL += ",tb1.H104210 as tb1_H104210"
        strSQL += ",tb1.H104211 as tb1_H104211"
        strSQL += ",tb1.H104212 as tb1_H104212"
        strSQL += ",tb1.H104213 as tb1_H104213"
        strSQL += ",tb1.H104214 as tb1_H104214"
        strSQL += ",tb1.H104215 as tb1_H104215"
        ' This row's H1043xx amounts are replaced in the UPDATE by the newly allocated amounts.
        strSQL += ",tb1.H104301 as tb1_H104301"
        strSQL += ",tb1.H104302 as tb1_H104302"
        strSQL += ",tb1.H104303 as tb1_H104303"
        strSQL += ",tb1.H104304 as tb1_H104304"
        strSQL += ",tb1.H104305 as tb1_H104305"
        strSQL += ",tb1.H104306 as tb1_H104306"
        strSQL += ",tb1.H104307 as tb1_H104307"
        strSQL += ",tb1.H104308 as tb1_H104308"
        strSQL += ",tb1.H104309 as tb1_H104309"
        strSQL += ",tb1.H104310 as tb1_H104310"
        strSQL += ",tb1.H104311 as tb1_H104311"
        strSQL += ",tb1.H104312 as tb1_H104312"
        strSQL += ",tb1.H104313 as tb1_H104313"
        strSQL += ",tb1.H104314 as tb1_H104314"
        strSQL += ",tb1.H104315 as tb1_H104315"
        ' H1044xx values are summed into H1204 and written back; no share or amount depends on
        ' them.
        strSQL += ",tb1.H104401 as tb1_H104401"
        strSQL += ",tb1.H104402 as tb1_H104402"
        strSQL += ",tb1.H104403 as tb1_H104403"
        strSQL += ",tb1.H104404 as tb1_H104404"
        strSQL += ",tb1.H104405 as tb1_H104405"
        strSQL += ",tb1.H104406 as tb1_H104406"
        strSQL += ",tb1.H104407 as tb1_H104407"
        strSQL += ",tb1.H104408 as tb1_H104408"
        strSQL += ",tb1.H104409 as tb1_H104409"
        strSQL += ",tb1.H104410 as tb1_H104410"
        strSQL += ",tb1.H104411 as tb1_H104411"
        strSQL += ",tb1.H104412 as tb1_H104412"
        strSQL += ",tb1.H104413 as tb1_H104413"
        strSQL += ",tb1.H104414 as tb1_H104414"
        strSQL += ",tb1.H104415 as tb1_H104415"
        ' H1046xx are the per-slot multipliers applied to each final allocated amount to get
        ' H1047xx.
        strSQL += ",tb1.H104601 as tb1_H104601"
        strSQL += ",tb1.H104602 as tb1_H104602"
        strSQL += ",tb1.H104603 as tb1_H104603"
        strSQL += ",tb1.H104604 as tb1_H104604"
        strSQL += ",tb1.H104605 as tb1_H104605"
        strSQL += ",tb1.H104606 as tb1_H104606"
        strSQL += ",tb1.H104607 as tb1_H104607"
        strSQL += ",tb1.H104608 as tb1_H104608"
        strSQL += ",tb1.H104609 as tb1_H104609"
        strSQL += ",tb1.H104610 as tb1_H104610"
        strSQL += ",tb1.H104611 as tb1_H104611"
        strSQL += ",tb1.H104612 as tb1_H104612"
        strSQL += ",tb1.H104613 as tb1_H104613"
        strSQL += ",tb1.H104614 as tb1_H104614"
        strSQL += ",tb1.H104615 as tb1_H104615"
        ' H1047xx are recomputed from the allocated amounts and the H1046xx multipliers and
        ' replaced in the UPDATE.
        strSQL += ",tb1.H104701 as tb1_H104701"
        strSQL += ",tb1.H104702 as tb1_H104702"
        strSQL += ",tb1.H104703 as tb1_H104703"
        strSQL += ",tb1.H104704 as tb1_H104704"
        strSQL += ",tb1.H104705 as tb1_H104705"
        strSQL += ",tb1.H104706 as tb1_H104706"
        strSQL += ",tb1.H104707 as tb1_H104707"
        strSQL += ",tb1.H104708 as tb1_H104708"
        strSQL += ",tb1.H104709 as tb1_H104709"
        strSQL += ",tb1.H104710 as tb1_H104710"
        strSQL += ",tb1.H104711 as tb1_H104711"
        strSQL += ",tb1.H104712 as tb1_H104712"
        strSQL += ",tb1.H104713 as tb1_H104713"
        strSQL += ",tb1.H104714 as tb1_H104714"
        strSQL += ",tb1.H104715 as tb1_H104715"
        ' H1048xx values are only summed into H1208 and written back.
        strSQL += ",tb1.H104801 as tb1_H104801"
        strSQL += ",tb1.H104802 as tb1_H104802"
        strSQL += ",tb1.H104803 as tb1_H104803"
        strSQL += ",tb1.H104804 as tb1_H104804"
        strSQL += ",tb1.H104805 as tb1_H104805"
        strSQL += ",tb1.H104806 as tb1_H104806"
        strSQL += ",tb1.H104807 as tb1_H104807"
        strSQL += ",tb1.H104808 as tb1_H104808"
        strSQL += ",tb1.H104809 as tb1_H104809"
        strSQL += ",tb1.H104810 as tb1_H104810"
        strSQL += ",tb1.H104811 as tb1_H104811"
        strSQL += ",tb1.H104812 as tb1_H104812"
        strSQL += ",tb1.H104813 as tb1_H104813"
        strSQL += ",tb1.H104814 as tb1_H104814"
        strSQL += ",tb1.H104815 as tb1_H104815"
        ' H1049xx values are only summed into H1209 and written back.
        strSQL += ",tb1.H104901 as tb1_H104901"
        strSQL += ",tb1.H104902 as tb1_H104902"
        strSQL += ",tb1.H104903 as tb1_H104903"
        strSQL += ",tb1.H104904 as tb1_H104904"
        strSQL += ",tb1.H104905 as tb1_H104905"
        strSQL += ",tb1.H104906 as tb1_H104906"
        strSQL += ",tb1.H104907 as tb1_H104907"
        strSQL += ",tb1.H104908 as tb1_H104908"
        strSQL += ",tb1.H104909 as tb1_H104909"
        strSQL += ",tb1.H104910 as tb1_H104910"
        strSQL += ",tb1.H104911 as tb1_H104911"
        strSQL += ",tb1.H104912 as tb1_H104912"
        strSQL += ",tb1.H104913 as tb1_H104913"
        strSQL += ",tb1.H104914 as tb1_H104914"
        strSQL += ",tb1.H104915 as tb1_H104915"
        ' Of these H12xx columns, H1214, H1218 and H1219 are copied back as read; the others are
        ' recalculated.
        strSQL += ",tb1.H1201 as tb1_H1201"
        strSQL += ",tb1.H1203 as tb1_H1203"
        strSQL += ",tb1.H1204 as tb1_H1204"
        strSQL += ",tb1.H1207 as tb1_H1207"
        strSQL += ",tb1.H1208 as tb1_H1208"
        strSQL += ",tb1.H1209 as tb1_H1209"
        strSQL += ",tb1.H1211 as tb1_H1211"
        strSQL += ",tb1.H1213 as tb1_H1213"
        strSQL += ",tb1.H1214 as tb1_H1214"
        strSQL += ",tb1.H1217 as tb1_H1217"
        strSQL += ",tb1.H1218 as tb1_H1218"
        strSQL += ",tb1.H1219 as tb1_H1219"
        ' HENY08001 is the table rewritten here. The similarly named HENY08001A is only read in
        ' this method, through Refer2, and supplies the H1042xx, H1043xx, H1201, H1203 and H1207
        ' locals.
        strSQL += " from HENY08001 as tb1"
        ' The year, prefecture and insurer come from the shared g values. The HCD range 1–299
        ' applies to both branches of the gikbn1 test. gikbn1 is placed in the SQL as a literal,
        ' so exactly one branch can be true.
        strSQL += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and  " & "tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and  " & "((tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and  " & " " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and  " & " " & gikbn1.ToString & "= 1))  and  " & "tb1.HCD between 001 and 299 "
        ' The query, every lookup, every Decimal conversion and every UPDATE sit inside this Try,
        ' so a failure at any row stops the run at that row.
        Try
            ' The select runs once, and its rows are then read forward only through the reader.
            tb1 = db.ExecuteSql2(strSQL)
            ' With no matching rows nothing is written and the method still returns True.
            If tb1.HasRows Then
                ' Each pass handles one HENY08001 row on its own. The only thing reused across
                ' passes is strSQL, which is rebuilt from scratch before each UPDATE. Each row
                ' makes 36 Refer2 calls, all filtered on the same year, prefecture and insurer.
                While tb1.Read
                    ' First component total for the insurer, taken from HENY091 for the same year,
                    ' prefecture and HCD. Together with the second total it decides which branch
                    ' every share and amount below follows.
                    Dim H0011_0014__0071_0074__0171_0174 As Decimal = Refer2("HENY091", "H0011-H0014+H0071-H0074+H0171-H0174", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    ' Second component total from the same HENY091 filter. Example: H0031 400,
                    ' H0034 100, H0051 300 and every other term 0 give 600.
                    Dim H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 As Decimal = Refer2("HENY091", "H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")

                    ' Converting a database null to Decimal throws, so these H1041xx through
                    ' H1049xx columns must be non-null. One null aborts the run at that row.
                    Dim H104101 As Decimal = tb1("tb1_H104101")
                    Dim H104102 As Decimal = tb1("tb1_H104102")
                    Dim H104103 As Decimal = tb1("tb1_H104103")
                    Dim H104104 As Decimal = tb1("tb1_H104104")
                    Dim H104105 As Decimal = tb1("tb1_H104105")
                    Dim H104106 As Decimal = tb1("tb1_H104106")
                    Dim H104107 As Decimal = tb1("tb1_H104107")
                    Dim H104108 As Decimal = tb1("tb1_H104108")
                    Dim H104109 As Decimal = tb1("tb1_H104109")
                    Dim H104110 As Decimal = tb1("tb1_H104110")
                    Dim H104111 As Decimal = tb1("tb1_H104111")
                    Dim H104112 As Decimal = tb1("tb1_H104112")
                    Dim H104113 As Decimal = tb1("tb1_H104113")
                    Dim H104114 As Decimal = tb1("tb1_H104114")
                    Dim H104115 As Decimal = tb1("tb1_H104115")
                    ' The fifteen H1044xx values are read only to be summed into H1204 and written
                    ' back.
                    Dim H104401 As Decimal = tb1("tb1_H104401")
                    Dim H104402 As Decimal = tb1("tb1_H104402")
                    Dim H104403 As Decimal = tb1("tb1_H104403")
                    Dim H104404 As Decimal = tb1("tb1_H104404")
                    Dim H104405 As Decimal = tb1("tb1_H104405")
                    Dim H104406 As Decimal = tb1("tb1_H104406")
                    Dim H104407 As Decimal = tb1("tb1_H104407")
                    Dim H104408 As Decimal = tb1("tb1_H104408")
                    Dim H104409 As Decimal = tb1("tb1_H104409")
                    Dim H104410 As Decimal = tb1("tb1_H104410")
                    Dim H104411 As Decimal = tb1("tb1_H104411")
                    Dim H104412 As Decimal = tb1("tb1_H104412")
                    Dim H104413 As Decimal = tb1("tb1_H104413")
                    Dim H104414 As Decimal = tb1("tb1_H104414")
                    Dim H104415 As Decimal = tb1("tb1_H104415")
                    ' H1046xx multipliers, read from this row, are applied to the final allocated
                    ' amounts further down.
                    Dim H104601 As Decimal = tb1("tb1_H104601")
                    Dim H104602 As Decimal = tb1("tb1_H104602")
                    Dim H104603 As Decimal = tb1("tb1_H104603")
                    Dim H104604 As Decimal = tb1("tb1_H104604")
                    Dim H104605 As Decimal = tb1("tb1_H104605")
                    Dim H104606 As Decimal = tb1("tb1_H104606")
                    Dim H104607 As Decimal = tb1("tb1_H104607")
                    Dim H104608 As Decimal = tb1("tb1_H104608")
                    Dim H104609 As Decimal = tb1("tb1_H104609")
                    Dim H104610 As Decimal = tb1("tb1_H104610")
                    Dim H104611 As Decimal = tb1("tb1_H104611")
                    Dim H104612 As Decimal = tb1("tb1_H104612")
                    Dim H104613 As Decimal = tb1("tb1_H104613")
                    Dim H104614 As Decimal = tb1("tb1_H104614")
                    Dim H104615 As Decimal = tb1("tb1_H104615")
                    ' H1048xx values feed only the H1208 total and the write-back.
                    Dim H104801 As Decimal = tb1("tb1_H104801")
                    Dim H104802 As Decimal = tb1("tb1_H104802")
                    Dim H104803 As Decimal = tb1("tb1_H104803")
                    Dim H104804 As Decimal = tb1("tb1_H104804")
                    Dim H104805 As Decimal = tb1("tb1_H104805")
                    Dim H104806 As Decimal = tb1("tb1_H104806")
                    Dim H104807 As Decimal = tb1("tb1_H104807")
                    Dim H104808 As Decimal = tb1("tb1_H104808")
                    Dim H104809 As Decimal = tb1("tb1_H104809")
                    Dim H104810 As Decimal = tb1("tb1_H104810")
                    Dim H104811 As Decimal = tb1("tb1_H104811")
                    Dim H104812 As Decimal = tb1("tb1_H104812")
                    Dim H104813 As Decimal = tb1("tb1_H104813")
                    Dim H104814 As Decimal = tb1("tb1_H104814")
                    Dim H104815 As Decimal = tb1("tb1_H104815")
                    ' H1049xx values feed only the H1209 total and the write-back.
                    Dim H104901 As Decimal = tb1("tb1_H104901")
                    Dim H104902 As Decimal = tb1("tb1_H104902")
                    Dim H104903 As Decimal = tb1("tb1_H104903")
                    Dim H104904 As Decimal = tb1("tb1_H104904")
                    Dim H104905 As Decimal = tb1("tb1_H104905")
                    Dim H104906 As Decimal = tb1("tb1_H104906")
                    Dim H104907 As Decimal = tb1("tb1_H104907")
                    Dim H104908 As Decimal = tb1("tb1_H104908")
                    Dim H104909 As Decimal = tb1("tb1_H104909")
                    Dim H104910 As Decimal = tb1("tb1_H104910")
                    Dim H104911 As Decimal = tb1("tb1_H104911")
                    Dim H104912 As Decimal = tb1("tb1_H104912")
                    Dim H104913 As Decimal = tb1("tb1_H104913")
                    Dim H104914 As Decimal = tb1("tb1_H104914")
                    Dim H104915 As Decimal = tb1("tb1_H104915")

                    ' Sum of the fifteen H1041xx slot amounts. It goes into H1211 and is written
                    ' back as H1201.
                    Dim H104101__H104102__H104103__H104104__H104105__H104106__H104107__H104108__H104109__H104110__H104111__H104112__H104113__H104114__H104115 As Decimal = H104101 + H104102 + H104103 + H104104 + H104105 + H104106 + H104107 + H104108 + H104109 + H104110 + H104111 + H104112 + H104113 + H104114 + H104115
                    ' H0074 is read from HENY071, not HENY091. It is the amount every share is
                    ' multiplied by and is stored as H1213. Like the other lookups it ignores DIV,
                    ' so all DIV rows of an insurer split the same H0074, for example 1,000,000.
                    Dim H0074 As Decimal = Refer2("HENY071", "H0074", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    ' These H1042xx, H1043xx and H1201 locals are read from HENY08001A for the
                    ' same year, prefecture and insurer, not from the row being updated. The row's
                    ' own columns with these names are overwritten further down, so changing which
                    ' table feeds these locals changes every share and amount computed below.
                    Dim H104201 As Decimal = Refer2("HENY08001A", "H104201", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    ' The fifteen H1042xx values from HENY08001A are never used as this row's
                    ' shares. They are subtracted from 1 in the slot 01 remainder share, in H1032
                    ' and in H1022. Example: with the first total 0 and the second nonzero, slot
                    ' shares totalling 0.5000 and these totalling 0.1000 give H1032 0.4000.
                    Dim H104202 As Decimal = Refer2("HENY08001A", "H104202", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104203 As Decimal = Refer2("HENY08001A", "H104203", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104204 As Decimal = Refer2("HENY08001A", "H104204", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104205 As Decimal = Refer2("HENY08001A", "H104205", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104206 As Decimal = Refer2("HENY08001A", "H104206", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104207 As Decimal = Refer2("HENY08001A", "H104207", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104208 As Decimal = Refer2("HENY08001A", "H104208", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104209 As Decimal = Refer2("HENY08001A", "H104209", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104210 As Decimal = Refer2("HENY08001A", "H104210", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104211 As Decimal = Refer2("HENY08001A", "H104211", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104212 As Decimal = Refer2("HENY08001A", "H104212", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104213 As Decimal = Refer2("HENY08001A", "H104213", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104214 As Decimal = Refer2("HENY08001A", "H104214", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104215 As Decimal = Refer2("HENY08001A", "H104215", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    ' The fifteen H1043xx amounts from HENY08001A are used only in the slot 01
                    ' remainder amount, where they are subtracted from H0074. They are not part of
                    ' any share.
                    Dim H104301 As Decimal = Refer2("HENY08001A", "H104301", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104302 As Decimal = Refer2("HENY08001A", "H104302", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104303 As Decimal = Refer2("HENY08001A", "H104303", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104304 As Decimal = Refer2("HENY08001A", "H104304", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104305 As Decimal = Refer2("HENY08001A", "H104305", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104306 As Decimal = Refer2("HENY08001A", "H104306", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104307 As Decimal = Refer2("HENY08001A", "H104307", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104308 As Decimal = Refer2("HENY08001A", "H104308", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104309 As Decimal = Refer2("HENY08001A", "H104309", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104310 As Decimal = Refer2("HENY08001A", "H104310", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104311 As Decimal = Refer2("HENY08001A", "H104311", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104312 As Decimal = Refer2("HENY08001A", "H104312", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104313 As Decimal = Refer2("HENY08001A", "H104313", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104314 As Decimal = Refer2("HENY08001A", "H104314", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H104315 As Decimal = Refer2("HENY08001A", "H104315", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    ' This HENY08001A H1201 is added into the denominator H1211, so a nonzero
                    ' value lowers every share of this row. Example: totals 1,200 and 600, slot
                    ' amounts 1,200 and H1201 1,000 make H1211 4,000, so slot 01's 750 gets 0.1875
                    ' instead of 0.2500.
                    Dim H1201 As Decimal = Refer2("HENY08001A", "H1201", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")

                    ' Denominator for every share: both component totals, the slot total, and
                    ' H1201 from HENY08001A.
                    Dim H1211 As Decimal = H0011_0014__0071_0074__0171_0174 + H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 + H104101__H104102__H104103__H104104__H104105__H104106__H104107__H104108__H104109__H104110__H104111__H104112__H104113__H104114__H104115 + H1201

                    ' Each slot share is its H1041xx amount over H1211, rounded to 4 decimals, and
                    ' 0 when H1211 is 0. Example: 750 over 3,000 gives 0.2500.
                    Dim H104201_R As Decimal = cm.Round(If(H1211 = 0, 0, H104101 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104202_R As Decimal = cm.Round(If(H1211 = 0, 0, H104102 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104203_R As Decimal = cm.Round(If(H1211 = 0, 0, H104103 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104204_R As Decimal = cm.Round(If(H1211 = 0, 0, H104104 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104205_R As Decimal = cm.Round(If(H1211 = 0, 0, H104105 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104206_R As Decimal = cm.Round(If(H1211 = 0, 0, H104106 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104207_R As Decimal = cm.Round(If(H1211 = 0, 0, H104107 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104208_R As Decimal = cm.Round(If(H1211 = 0, 0, H104108 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104209_R As Decimal = cm.Round(If(H1211 = 0, 0, H104109 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104210_R As Decimal = cm.Round(If(H1211 = 0, 0, H104110 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104211_R As Decimal = cm.Round(If(H1211 = 0, 0, H104111 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104212_R As Decimal = cm.Round(If(H1211 = 0, 0, H104112 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104213_R As Decimal = cm.Round(If(H1211 = 0, 0, H104113 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104214_R As Decimal = cm.Round(If(H1211 = 0, 0, H104114 / H1211), 4, MidpointRounding.AwayFromZero)
                    Dim H104215_R As Decimal = cm.Round(If(H1211 = 0, 0, H104115 / H1211), 4, MidpointRounding.AwayFromZero)

                    ' H1203 and H1207 here come from HENY08001A and feed the remainder amounts and
                    ' H1217. They are not the values this method writes to the H1203 and H1207
                    ' columns.
                    Dim H1203 As Decimal = Refer2("HENY08001A", "H1203", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")
                    Dim H1207 As Decimal = Refer2("HENY08001A", "H1207", "NENDO = '" & tb1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1("tb1_TCD") & " And " & "HCD" & " = " & tb1("tb1_HCD"), "")

                    ' Remainder share for slot 01. It is one minus this row's slot 02–15 ratios
                    ' and the fifteen H1042xx ratios held in HENY08001A, so the shares add up to
                    ' 1. Example: slots 02–15 total 0.6000 and HENY08001A ratios total 0.3000, so
                    ' slot 01 gets 0.1000. It is used only when both component totals are zero.
                    Dim H1204__H1208__H1209__H1212 As Decimal = 1 - (H104202_R + H104203_R + H104204_R + H104205_R + H104206_R + H104207_R + H104208_R + H104209_R + H104210_R + H104211_R + H104212_R + H104213_R + H104214_R + H104215_R _
                                                                + H104201 + H104202 + H104203 + H104204 + H104205 + H104206 + H104207 + H104208 + H104209 + H104210 + H104211 + H104212 + H104213 + H104214 + H104215)

                    ' These copies equal the _R shares. They are the values to change if slots
                    ' 02–15 should get something else when both component totals are zero.
                    Dim H104202_R_S As Decimal = H104202_R
                    Dim H104203_R_S As Decimal = H104203_R
                    Dim H104204_R_S As Decimal = H104204_R
                    Dim H104205_R_S As Decimal = H104205_R
                    Dim H104206_R_S As Decimal = H104206_R
                    Dim H104207_R_S As Decimal = H104207_R
                    Dim H104208_R_S As Decimal = H104208_R
                    Dim H104209_R_S As Decimal = H104209_R
                    Dim H104210_R_S As Decimal = H104210_R
                    Dim H104211_R_S As Decimal = H104211_R
                    Dim H104212_R_S As Decimal = H104212_R
                    Dim H104213_R_S As Decimal = H104213_R
                    Dim H104214_R_S As Decimal = H104214_R
                    Dim H104215_R_S As Decimal = H104215_R

                    ' The condition only changes slot 01. When both component totals are zero it
                    ' takes the remainder share instead of its own ratio. Slots 02–15 end up with
                    ' their _R value either way, because their _S copies hold the same number. A
                    ' zero H1211 forces every share to 0 before that test is made.
                    Dim H104201_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104201_R, H1204__H1208__H1209__H1212))
                    Dim H104202_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104202_R, H104202_R_S))
                    Dim H104203_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104203_R, H104203_R_S))
                    Dim H104204_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104204_R, H104204_R_S))
                    Dim H104205_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104205_R, H104205_R_S))
                    Dim H104206_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104206_R, H104206_R_S))
                    Dim H104207_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104207_R, H104207_R_S))
                    Dim H104208_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104208_R, H104208_R_S))
                    Dim H104209_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104209_R, H104209_R_S))
                    Dim H104210_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104210_R, H104210_R_S))
                    Dim H104211_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104211_R, H104211_R_S))
                    Dim H104212_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104212_R, H104212_R_S))
                    Dim H104213_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104213_R, H104213_R_S))
                    Dim H104214_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104214_R, H104214_R_S))
                    Dim H104215_R_0 As Decimal = If(H1211 = 0, 0, If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104215_R, H104215_R_S))

                    ' Allocated amount is H0074 times the slot's share, rounded to a whole number.
                    ' When the share is 0 the slot keeps its own H1041xx amount instead, so a zero
                    ' H1211 does not wipe the amounts out. Example: H0074 1,000,000 at share
                    ' 0.2500 gives 250,000.
                    Dim H104301_2 As Decimal = cm.Round(If(H104201_R_0 = 0, H104101, H0074 * H104201_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104302_2 As Decimal = cm.Round(If(H104202_R_0 = 0, H104102, H0074 * H104202_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104303_2 As Decimal = cm.Round(If(H104203_R_0 = 0, H104103, H0074 * H104203_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104304_2 As Decimal = cm.Round(If(H104204_R_0 = 0, H104104, H0074 * H104204_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104305_2 As Decimal = cm.Round(If(H104205_R_0 = 0, H104105, H0074 * H104205_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104306_2 As Decimal = cm.Round(If(H104206_R_0 = 0, H104106, H0074 * H104206_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104307_2 As Decimal = cm.Round(If(H104207_R_0 = 0, H104107, H0074 * H104207_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104308_2 As Decimal = cm.Round(If(H104208_R_0 = 0, H104108, H0074 * H104208_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104309_2 As Decimal = cm.Round(If(H104209_R_0 = 0, H104109, H0074 * H104209_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104310_2 As Decimal = cm.Round(If(H104210_R_0 = 0, H104110, H0074 * H104210_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104311_2 As Decimal = cm.Round(If(H104211_R_0 = 0, H104111, H0074 * H104211_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104312_2 As Decimal = cm.Round(If(H104212_R_0 = 0, H104112, H0074 * H104212_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104313_2 As Decimal = cm.Round(If(H104213_R_0 = 0, H104113, H0074 * H104213_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104314_2 As Decimal = cm.Round(If(H104214_R_0 = 0, H104114, H0074 * H104214_R_0), 0, MidpointRounding.AwayFromZero)
                    Dim H104315_2 As Decimal = cm.Round(If(H104215_R_0 = 0, H104115, H0074 * H104215_R_0), 0, MidpointRounding.AwayFromZero)

                    ' Remainder amount for slot 01. It is H0074 minus this row's slot 02–15
                    ' amounts and the fifteen H1043xx amounts from HENY08001A. Example: H0074
                    ' 1,000,000, slots 02–15 total 600,000 and HENY08001A amounts total 300,000,
                    ' so slot 01 gets 100,000. The allocated amounts then add up exactly to H0074.
                    Dim H104301_ZAN As Decimal = H0074 - (H104302_2 + H104303_2 + H104304_2 + H104305_2 + H104306_2 + H104307_2 + H104308_2 + H104309_2 + H104310_2 + H104311_2 + H104312_2 + H104313_2 + H104314_2 + H104315_2 _
                                                    + H104301 + H104302 + H104303 + H104304 + H104305 + H104306 + H104307 + H104308 + H104309 + H104310 + H104311 + H104312 + H104313 + H104314 + H104315)

                    ' As with the shares, these copies equal the computed amounts, so in both
                    ' branches below slots 02–15 keep their _2 amounts. For example, a slot 02
                    ' amount of 150,000 stays 150,000 whether or not the component totals are
                    ' zero.
                    Dim H104302_2_S As Decimal = H104302_2
                    Dim H104303_2_S As Decimal = H104303_2
                    Dim H104304_2_S As Decimal = H104304_2
                    Dim H104305_2_S As Decimal = H104305_2
                    Dim H104306_2_S As Decimal = H104306_2
                    Dim H104307_2_S As Decimal = H104307_2
                    Dim H104308_2_S As Decimal = H104308_2
                    Dim H104309_2_S As Decimal = H104309_2
                    Dim H104310_2_S As Decimal = H104310_2
                    Dim H104311_2_S As Decimal = H104311_2
                    Dim H104312_2_S As Decimal = H104312_2
                    Dim H104313_2_S As Decimal = H104313_2
                    Dim H104314_2_S As Decimal = H104314_2
                    Dim H104315_2_S As Decimal = H104315_2

                    ' Same rule as the shares: slot 01 takes the remainder amount only when both
                    ' component totals are zero. Unlike the shares there is no H1211 guard here,
                    ' so a zero H1211 still falls through to the amounts worked out above.
                    Dim H104301_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104301_2, H104301_ZAN)
                    Dim H104302_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104302_2, H104302_2_S)
                    Dim H104303_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104303_2, H104303_2_S)
                    Dim H104304_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104304_2, H104304_2_S)
                    Dim H104305_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104305_2, H104305_2_S)
                    Dim H104306_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104306_2, H104306_2_S)
                    Dim H104307_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104307_2, H104307_2_S)
                    Dim H104308_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104308_2, H104308_2_S)
                    Dim H104309_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104309_2, H104309_2_S)
                    Dim H104310_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104310_2, H104310_2_S)
                    Dim H104311_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104311_2, H104311_2_S)
                    Dim H104312_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104312_2, H104312_2_S)
                    Dim H104313_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104313_2, H104313_2_S)
                    Dim H104314_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104314_2, H104314_2_S)
                    Dim H104315_0 As Decimal = If(H0011_0014__0071_0074__0171_0174 <> 0 Or H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 <> 0, H104315_2, H104315_2_S)

                    ' H1047xx is the allocated amount times the slot's H1046xx rate, rounded to a
                    ' whole number. Example: 250,000 × 0.3 = 75,000.
                    Dim H104701 As Decimal = cm.Round(H104301_0 * H104601, 0, MidpointRounding.AwayFromZero)
                    Dim H104702 As Decimal = cm.Round(H104302_0 * H104602, 0, MidpointRounding.AwayFromZero)
                    Dim H104703 As Decimal = cm.Round(H104303_0 * H104603, 0, MidpointRounding.AwayFromZero)
                    Dim H104704 As Decimal = cm.Round(H104304_0 * H104604, 0, MidpointRounding.AwayFromZero)
                    Dim H104705 As Decimal = cm.Round(H104305_0 * H104605, 0, MidpointRounding.AwayFromZero)
                    Dim H104706 As Decimal = cm.Round(H104306_0 * H104606, 0, MidpointRounding.AwayFromZero)
                    Dim H104707 As Decimal = cm.Round(H104307_0 * H104607, 0, MidpointRounding.AwayFromZero)
                    Dim H104708 As Decimal = cm.Round(H104308_0 * H104608, 0, MidpointRounding.AwayFromZero)
                    Dim H104709 As Decimal = cm.Round(H104309_0 * H104609, 0, MidpointRounding.AwayFromZero)
                    Dim H104710 As Decimal = cm.Round(H104310_0 * H104610, 0, MidpointRounding.AwayFromZero)
                    Dim H104711 As Decimal = cm.Round(H104311_0 * H104611, 0, MidpointRounding.AwayFromZero)
                    Dim H104712 As Decimal = cm.Round(H104312_0 * H104612, 0, MidpointRounding.AwayFromZero)
                    Dim H104713 As Decimal = cm.Round(H104313_0 * H104613, 0, MidpointRounding.AwayFromZero)
                    Dim H104714 As Decimal = cm.Round(H104314_0 * H104614, 0, MidpointRounding.AwayFromZero)
                    Dim H104715 As Decimal = cm.Round(H104315_0 * H104615, 0, MidpointRounding.AwayFromZero)

                    ' Total of the fifteen rate-applied amounts. It is written as H1207 and added
                    ' into H1217. Example: 75,000 and 25,000 with the other slots 0 give 100,000.
                    Dim H1047_SUM As Decimal = H104701 + H104702 + H104703 + H104704 + H104705 + H104706 + H104707 + H104708 + H104709 + H104710 + H104711 + H104712 + H104713 + H104714 + H104715
                    ' Written as H1203 and subtracted in the remainder amounts above.
                    Dim H1043_SUM As Decimal = H104301_0 + H104302_0 + H104303_0 + H104304_0 + H104305_0 + H104306_0 + H104307_0 + H104308_0 + H104309_0 + H104310_0 + H104311_0 + H104312_0 + H104313_0 + H104314_0 + H104315_0

                    ' Share of the second component. If the first component is nonzero, it is the
                    ' second total over H1211 (0 when H1211 is 0). Otherwise it is 0 when the
                    ' second total is also 0, or else whatever is left after the slot shares and
                    ' the HENY08001A shares. Example: second total 600 over H1211 3,000 gives
                    ' 0.2000.
                    Dim H1032 As Decimal = cm.Round(If(H0011_0014__0071_0074__0171_0174 <> 0, If(H1211 <> 0, H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 / H1211, 0), If(H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 = 0, 0, 1 - (H104201_R_0 + H104202_R_0 + H104203_R_0 + H104204_R_0 + H104205_R_0 + H104206_R_0 + H104207_R_0 + H104208_R_0 + H104209_R_0 + H104210_R_0 + H104211_R_0 + H104212_R_0 + H104213_R_0 + H104214_R_0 + H104215_R_0) _
                                                    - (H104201 + H104202 + H104203 + H104204 + H104205 + H104206 + H104207 + H104208 + H104209 + H104210 + H104211 + H104212 + H104213 + H104214 + H104215))), 4, MidpointRounding.AwayFromZero)
                    ' Amount for the second component. With a nonzero first component it is H0074
                    ' times H1032, or the raw second total when H1032 is 0. Otherwise it is the
                    ' remainder H0074 minus slot amounts minus the H1203 read from HENY08001A.
                    ' Example: 1,000,000 × 0.2000 = 200,000.
                    Dim H1033 As Decimal = cm.Round(If(H0011_0014__0071_0074__0171_0174 <> 0, If(H1032 = 0, H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164, H0074 * H1032), If(H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164 = 0, 0, H0074 - H1043_SUM - H1203)), 0, MidpointRounding.AwayFromZero)
                    ' Amount left for the first component, so that all parts add up to H0074.
                    ' Example: 1,000,000 − 200,000 − 500,000 slot amounts − 100,000 HENY08001A
                    ' H1203 = 200,000. It is 0 whenever the first component total is 0.
                    Dim H1023 As Decimal = If(H0011_0014__0071_0074__0171_0174 = 0, 0, H0074 - H1033 - H1043_SUM - H1203)

                    ' The key and pass-through columns are set to the values just read, so only
                    ' the computed columns change. The row is found by PKSEQ. Numbers are turned
                    ' into text with the current culture, so it must use '.' as its decimal
                    ' separator for the SQL to parse.
                    strSQL = "UPDATE HENY08001 SET "
                    ' NENDO and CHKKEY are spliced in single quotes as text, while TCD, HCD and
                    ' DIV go in bare as numbers.
                    strSQL += " NENDO = " & " '" & tb1("tb1_NENDO") & "'"
                    strSQL += ",TCD = " & " " & tb1("tb1_TCD")
                    strSQL += ",HCD = " & " " & tb1("tb1_HCD")
                    strSQL += ",DIV = " & " " & tb1("tb1_DIV")
                    strSQL += ",CHKKEY = " & " '" & tb1("tb1_CHKKEY") & "'"
                    ' H0012 and H0016 are spliced unquoted, so the text they turn into must read
                    ' as a number in SQL.
                    strSQL += ",H0012 = " & " " & tb1("tb1_H0012")
                    ' H0013 is the only pass-through column checked for null. A null in the other
                    ' spliced columns leaves an empty value and the statement fails.
                    If Not IsDBNull(tb1("tb1_H0013")) Then
                        ' When H0013 is null its assignment is left out of the SET list, so the
                        ' stored column keeps its current value instead of being changed.
                        strSQL += ",H0013 = " & " '" & tb1("tb1_H0013") & "'"
                    End If
                    strSQL += ",H0016 = " & " " & tb1("tb1_H0016")

                    ' Worked through with these inputs: first total 1,200, second 600, slot
                    ' amounts 750 and 450 with the rest 0, HENY08001A H1201, H1203 and H1042xx all
                    ' 0, and H0074 1,000,000. They give H1211 3,000, shares 0.2500, 0.1500 and
                    ' H1032 0.2000, and amounts 250,000, 150,000 and H1033 200,000. Then H1023 is
                    ' 400,000 and H1022 is 0.4000.
                    strSQL += ",H1021 = " & " " & H0011_0014__0071_0074__0171_0174
                    ' First component's share is computed as a remainder and is not rounded, so
                    ' H1022, H1032, the slot shares and the HENY08001A shares add up to exactly 1.
                    ' It is 0 when the first component total is 0.
                    strSQL += ",H1022 = " & " " & If(H0011_0014__0071_0074__0171_0174 = 0, 0, 1 - H1032 - (H104201_R_0 + H104202_R_0 + H104203_R_0 + H104204_R_0 + H104205_R_0 + H104206_R_0 + H104207_R_0 + H104208_R_0 + H104209_R_0 + H104210_R_0 + H104211_R_0 + H104212_R_0 + H104213_R_0 + H104214_R_0 + H104215_R_0) _
                                                                - (H104201 + H104202 + H104203 + H104204 + H104205 + H104206 + H104207 + H104208 + H104209 + H104210 + H104211 + H104212 + H104213 + H104214 + H104215))
                    ' Across the three cases exactly one value takes the remainder of H0074. It is
                    ' H1023 when the first component total is nonzero, H1033 when only the second
                    ' is nonzero, and slot 01's amount when both are zero.
                    strSQL += ",H1023 = " & " " & H1023
                    ' H1031 stores the second component total as looked up, whichever branch was
                    ' taken.
                    strSQL += ",H1031 = " & " " & H0031_0034__0051_0054__0091_0094__0111_0114__0161_0164
                    ' The shares follow the same pattern. H1022 takes the remainder share when the
                    ' first total is nonzero, and H1032 when only the second is. When both are
                    ' zero, slot 01 takes it, unless H1211 is 0, which makes every slot share 0.
                    strSQL += ",H1032 = " & " " & H1032
                    strSQL += ",H1033 = " & " " & H1033

                    ' The H1041xx amounts are the inputs to every share and are written back as
                    ' read, never replaced by results.
                    strSQL += ",H104101 = " & " " & H104101
                    strSQL += ",H104102 = " & " " & H104102
                    strSQL += ",H104103 = " & " " & H104103
                    strSQL += ",H104104 = " & " " & H104104
                    strSQL += ",H104105 = " & " " & H104105
                    strSQL += ",H104106 = " & " " & H104106
                    strSQL += ",H104107 = " & " " & H104107
                    strSQL += ",H104108 = " & " " & H104108
                    strSQL += ",H104109 = " & " " & H104109
                    strSQL += ",H104110 = " & " " & H104110
                    strSQL += ",H104111 = " & " " & H104111
                    strSQL += ",H104112 = " & " " & H104112
                    strSQL += ",H104113 = " & " " & H104113
                    strSQL += ",H104114 = " & " " & H104114
                    strSQL += ",H104115 = " & " " & H104115
                    ' The H1042xx columns receive the final shares and the H1043xx columns the
                    ' final amounts. The H1044xx, H1046xx, H1048xx and H1049xx columns are written
                    ' back with the values read.
                    strSQL += ",H104201 = " & " " & H104201_R_0
                    strSQL += ",H104202 = " & " " & H104202_R_0
                    strSQL += ",H104203 = " & " " & H104203_R_0
                    strSQL += ",H104204 = " & " " & H104204_R_0
                    strSQL += ",H104205 = " & " " & H104205_R_0
                    strSQL += ",H104206 = " & " " & H104206_R_0
                    strSQL += ",H104207 = " & " " & H104207_R_0
                    strSQL += ",H104208 = " & " " & H104208_R_0
                    strSQL += ",H104209 = " & " " & H104209_R_0
                    strSQL += ",H104210 = " & " " & H104210_R_0
                    strSQL += ",H104211 = " & " " & H104211_R_0
                    strSQL += ",H104212 = " & " " & H104212_R_0
                    strSQL += ",H104213 = " & " " & H104213_R_0
                    strSQL += ",H104214 = " & " " & H104214_R_0
                    strSQL += ",H104215 = " & " " & H104215_R_0
                    ' Final amounts: slot 01 may hold H104301_ZAN. Each other slot holds H0074
                    ' times its share, or its own H1041xx amount when its share is 0.
                    strSQL += ",H104301 = " & " " & H104301_0
                    strSQL += ",H104302 = " & " " & H104302_0
                    strSQL += ",H104303 = " & " " & H104303_0
                    strSQL += ",H104304 = " & " " & H104304_0
                    strSQL += ",H104305 = " & " " & H104305_0
                    strSQL += ",H104306 = " & " " & H104306_0
                    strSQL += ",H104307 = " & " " & H104307_0
                    strSQL += ",H104308 = " & " " & H104308_0
                    strSQL += ",H104309 = " & " " & H104309_0
                    strSQL += ",H104310 = " & " " & H104310_0
                    strSQL += ",H104311 = " & " " & H104311_0
                    strSQL += ",H104312 = " & " " & H104312_0
                    strSQL += ",H104313 = " & " " & H104313_0
                    strSQL += ",H104314 = " & " " & H104314_0
                    strSQL += ",H104315 = " & " " & H104315_0
                    strSQL += ",H104401 = " & " " & H104401
                    strSQL += ",H104402 = " & " " & H104402
                    strSQL += ",H104403 = " & " " & H104403
                    strSQL += ",H104404 = " & " " & H104404
                    strSQL += ",H104405 = " & " " & H104405
                    strSQL += ",H104406 = " & " " & H104406
                    strSQL += ",H104407 = " & " " & H104407
                    strSQL += ",H104408 = " & " " & H104408
                    strSQL += ",H104409 = " & " " & H104409
                    strSQL += ",H104410 = " & " " & H104410
                    strSQL += ",H104411 = " & " " & H104411
                    strSQL += ",H104412 = " & " " & H104412
                    strSQL += ",H104413 = " & " " & H104413
                    strSQL += ",H104414 = " & " " & H104414
                    strSQL += ",H104415 = " & " " & H104415
                    ' The H1046xx multipliers go back unchanged, so running this method again on
                    ' the same row applies the same rates.
                    strSQL += ",H104601 = " & " " & H104601
                    strSQL += ",H104602 = " & " " & H104602
                    strSQL += ",H104603 = " & " " & H104603
                    strSQL += ",H104604 = " & " " & H104604
                    strSQL += ",H104605 = " & " " & H104605
                    strSQL += ",H104606 = " & " " & H104606
                    strSQL += ",H104607 = " & " " & H104607
                    strSQL += ",H104608 = " & " " & H104608
                    strSQL += ",H104609 = " & " " & H104609
                    strSQL += ",H104610 = " & " " & H104610
                    strSQL += ",H104611 = " & " " & H104611
                    strSQL += ",H104612 = " & " " & H104612
                    strSQL += ",H104613 = " & " " & H104613
                    strSQL += ",H104614 = " & " " & H104614
                    strSQL += ",H104615 = " & " " & H104615
                    ' These rate-applied amounts add up to the H1047_SUM written as H1207 below.
                    strSQL += ",H104701 = " & " " & H104701
                    strSQL += ",H104702 = " & " " & H104702
                    strSQL += ",H104703 = " & " " & H104703
                    strSQL += ",H104704 = " & " " & H104704
                    strSQL += ",H104705 = " & " " & H104705
                    strSQL += ",H104706 = " & " " & H104706
                    strSQL += ",H104707 = " & " " & H104707
                    strSQL += ",H104708 = " & " " & H104708
                    strSQL += ",H104709 = " & " " & H104709
                    strSQL += ",H104710 = " & " " & H104710
                    strSQL += ",H104711 = " & " " & H104711
                    strSQL += ",H104712 = " & " " & H104712
                    strSQL += ",H104713 = " & " " & H104713
                    strSQL += ",H104714 = " & " " & H104714
                    strSQL += ",H104715 = " & " " & H104715

                    strSQL += ",H104801 = " & " " & H104801
                    strSQL += ",H104802 = " & " " & H104802
                    strSQL += ",H104803 = " & " " & H104803
                    strSQL += ",H104804 = " & " " & H104804
                    strSQL += ",H104805 = " & " " & H104805
                    strSQL += ",H104806 = " & " " & H104806
                    strSQL += ",H104807 = " & " " & H104807
                    strSQL += ",H104808 = " & " " & H104808
                    strSQL += ",H104809 = " & " " & H104809
                    strSQL += ",H104810 = " & " " & H104810
                    strSQL += ",H104811 = " & " " & H104811
                    strSQL += ",H104812 = " & " " & H104812
                    strSQL += ",H104813 = " & " " & H104813
                    strSQL += ",H104814 = " & " " & H104814
                    strSQL += ",H104815 = " & " " & H104815
                    strSQL += ",H104901 = " & " " & H104901
                    strSQL += ",H104902 = " & " " & H104902
                    strSQL += ",H104903 = " & " " & H104903
                    strSQL += ",H104904 = " & " " & H104904
                    strSQL += ",H104905 = " & " " & H104905
                    strSQL += ",H104906 = " & " " & H104906
                    strSQL += ",H104907 = " & " " & H104907
                    strSQL += ",H104908 = " & " " & H104908
                    strSQL += ",H104909 = " & " " & H104909
                    strSQL += ",H104910 = " & " " & H104910
                    strSQL += ",H104911 = " & " " & H104911
                    strSQL += ",H104912 = " & " " & H104912
                    strSQL += ",H104913 = " & " " & H104913
                    strSQL += ",H104914 = " & " " & H104914
                    strSQL += ",H104915 = " & " " & H104915

                    ' Stores this row's own slot total. The H1201 added into H1211 is the separate
                    ' HENY08001A value.
                    strSQL += ",H1201 = " & " " & H104101__H104102__H104103__H104104__H104105__H104106__H104107__H104108__H104109__H104110__H104111__H104112__H104113__H104114__H104115
                    ' H1203 gets the sum of this row's final allocated amounts, including slot
                    ' 01's remainder amount when both component totals are zero.
                    strSQL += ",H1203 = " & " " & H1043_SUM
                    ' The sum is taken before it is joined to the text, because + binds tighter
                    ' than & in Visual Basic. Putting the terms in separate & pieces would write
                    ' the digits side by side instead of their total.
                    strSQL += ",H1204 = " & " " & H104401 + H104402 + H104403 + H104404 + H104405 + H104406 + H104407 + H104408 + H104409 + H104410 + H104411 + H104412 + H104413 + H104414 + H104415
                    strSQL += ",H1207 = " & " " & H1047_SUM
                    ' Same rule about + before & as H1204: fifteen H1048xx values of 10 each write
                    ' 150, not a run of digits.
                    strSQL += ",H1208 = " & " " & H104801 + H104802 + H104803 + H104804 + H104805 + H104806 + H104807 + H104808 + H104809 + H104810 + H104811 + H104812 + H104813 + H104814 + H104815
                    strSQL += ",H1209 = " & " " & H104901 + H104902 + H104903 + H104904 + H104905 + H104906 + H104907 + H104908 + H104909 + H104910 + H104911 + H104912 + H104913 + H104914 + H104915

                    ' Stores the denominator, so a stored slot share is its H1041xx amount over
                    ' this value. The exceptions are slot 01 in the zero-components case and every
                    ' slot when H1211 is 0.
                    strSQL += ",H1211 = " & " " & H1211
                    ' H1213 records the HENY071 H0074 that the amounts were split from.
                    strSQL += ",H1213 = " & " " & H0074
                    ' H1214, H1218 and H1219 are copied back unquoted from the values read.
                    strSQL += ",H1214 = " & " " & tb1("tb1_H1214")
                    ' This H1207 is the value read from HENY08001A, not the H1047_SUM just written
                    ' to the H1207 column. The statement relies on + binding before &.
                    strSQL += ",H1217 = " & " " & H1023 + H1033 + H1047_SUM + H1207
                    strSQL += ",H1218 = " & " " & tb1("tb1_H1218")
                    strSQL += ",H1219 = " & " " & tb1("tb1_H1219")

                    ' The WHERE uses only PKSEQ; the NENDO, TCD and HCD values set above are not
                    ' part of the match.
                    strSQL += " where PKSEQ = " & tb1("tb1_PKSEQ") & ";"
                    ' Each row is written while the reader is still open. This method opens no
                    ' transaction, so a failure partway leaves the earlier rows already rewritten.
                    db.ExecuteSql(strSQL)
                End While
            End If
            ' Only reached once the loop has finished without an exception.
            blnRet = True
            ' Exit Try leaves the block at once. The Finally still disposes the reader before
            ' control reaches the Return below.
            Exit Try
        Catch ex As Exception
            ' The message is prefixed with the method name and the original exception is kept as
            ' the inner exception.
            Throw New Exception("H07更13 " & ex.Message, ex)
        Finally
            ' The reader is disposed whether the loop finishes or throws.
            If tb1 IsNot Nothing Then tb1.Dispose()
        End Try
        Return blnRet
    End Function
End Class
