' Recalculates and rewrites selected rows of HENY08003 one at a time. A select over HENY08003
' chooses rows by the NENDO, TCD and HCD filters, with gikbn1 deciding how HCD is chosen. For each
' row, the row's own columns are combined with figures that Refer2 fetches from HENY0912, HENY071
' and HENY08003A under the same NENDO/TCD/HCD key. From these the method derives four-place
' ratios, then amounts that share out the HENY071 base value, then totals, and writes everything
' back with an UPDATE keyed on PKSEQ. Each UPDATE is passed to db.ExecuteSql inside the read loop
' while the reader dr is still open, and the reader is disposed in Finally.
Imports System.Web
Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 0 limits the select to the single HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 takes every HCD whose
    ''' 保険者マスタ row has SEL = 1. Any other value makes both halves of the OR false, so no rows are
    ''' selected. The method returns True or throws; it has no path that returns False.
    ''' </summary>
    Public Function H07更23(ByVal gikbn1 As Integer) As Boolean
        ' dr is declared outside Try and starts as Nothing so that Finally can test it and dispose
        ' it even when ExecuteSql2 fails before assigning it.
        Dim dr As Odbc.OdbcDataReader = Nothing
        ' blnRet becomes True only after the loop finishes. The Catch always throws, so the final
        ' Return never sees False.
        Dim blnRet As Boolean = False

        ' Every column gets a tb1_ alias, and the loop reads dr only through these aliases.
        ' Renaming or dropping a column here means changing the matching dr("tb1_...") lookup, or
        ' that lookup fails at run time.
        Dim SqlString As String = "select "
        SqlString += " tb1.PKSEQ as tb1_PKSEQ"
        SqlString += ",tb1.NENDO as tb1_NENDO"
        SqlString += ",tb1.TUKI as tb1_TUKI"
        SqlString += ",tb1.TCD as tb1_TCD"
        SqlString += ",tb1.HCD as tb1_HCD"
        SqlString += ",tb1.DIV as tb1_DIV"
        SqlString += ",tb1.CHKKEY as tb1_CHKKEY"
        SqlString += ",tb1.H2021 as tb1_H2021"
        SqlString += ",tb1.H2022 as tb1_H2022"
        SqlString += ",tb1.H2023 as tb1_H2023"
        SqlString += ",tb1.H2031 as tb1_H2031"
        SqlString += ",tb1.H2032 as tb1_H2032"
        SqlString += ",tb1.H2033 as tb1_H2033"
        SqlString += ",tb1.H204101 as tb1_H204101"
        SqlString += ",tb1.H204102 as tb1_H204102"
        SqlString += ",tb1.H204103 as tb1_H204103"
        SqlString += ",tb1.H204104 as tb1_H204104"
        SqlString += ",tb1.H204105 as tb1_H204105"
        SqlString += ",tb1.H204106 as tb1_H204106"
        SqlString += ",tb1.H204107 as tb1_H204107"
        SqlString += ",tb1.H204108 as tb1_H204108"
        SqlString += ",tb1.H204109 as tb1_H204109"
        SqlString += ",tb1.H204110 as tb1_H204110"
        SqlString += ",tb1.H204111 as tb1_H204111"
        SqlString += ",tb1.H204112 as tb1_H204112"
        SqlString += ",tb1.H204113 as tb1_H204113"
        SqlString += ",tb1.H204114 as tb1_H204114"
        SqlString += ",tb1.H204115 as tb1_H204115"
        SqlString += ",tb1.H204201 as tb1_H204201"
        SqlString += ",tb1.H204202 as tb1_H204202"
        SqlString += ",tb1.H204203 as tb1_H204203"
        SqlString += ",tb1.H204204 as tb1_H204204"
        SqlString += ",tb1.H204205 as tb1_H204205"
        SqlString += ",tb1.H204206 as tb1_H204206"
        SqlString += ",tb1.H204207 as tb1_H204207"
        SqlString += ",tb1.H204208 as tb1_H204208"
        SqlString += ",tb1.H204209 as tb1_H204209"
        SqlString += ",tb1.H204210 as tb1_H204210"
        SqlString += ",tb1.H204211 as tb1_H204211"
        SqlString += ",tb1.H204212 as tb1_H204212"
        SqlString += ",tb1.H204213 as tb1_H204213"
        SqlString += ",tb1.H204214 as tb1_H204214"
        SqlString += ",tb1.H204215 as tb1_H204215"
        SqlString += ",tb1.H204301 as tb1_H204301"
        SqlString += ",tb1.H204302 as tb1_H204302"
        SqlString += ",tb1.H204303 as tb1_H204303"
        SqlString += ",tb1.H204304 as tb1_H204304"
        SqlString += ",tb1.H204305 as tb1_H204305"
        SqlString += ",tb1.H204306 as tb1_H204306"
        SqlString += ",tb1.H204307 as tb1_H204307"
        SqlString += ",tb1.H204308 as tb1_H204308"
        SqlString += ",tb1.H204309 as tb1_H204309"
        SqlString += ",tb1.H204310 as tb1_H204310"
        SqlString += ",tb1.H204311 as tb1_H204311"
        SqlString += ",tb1.H204312 as tb1_H204312"
        SqlString += ",tb1.H204313 as tb1_H204313"
        SqlString += ",tb1.H204314 as tb1_H204314"
        SqlString += ",tb1.H204315 as tb1_H204315"
        SqlString += ",tb1.H204401 as tb1_H204401"
        SqlString += ",tb1.H204402 as tb1_H204402"
        SqlString += ",tb1.H204403 as tb1_H204403"
        SqlString += ",tb1.H204404 as tb1_H204404"
        SqlString += ",tb1.H204405 as tb1_H204405"
        SqlString += ",tb1.H204406 as tb1_H204406"
        SqlString += ",tb1.H204407 as tb1_H204407"
        SqlString += ",tb1.H204408 as tb1_H204408"
        SqlString += ",tb1.H204409 as tb1_H204409"
        SqlString += ",tb1.H204410 as tb1_H204410"
        SqlString += ",tb1.H204411 as tb1_H204411"
        SqlString += ",tb1.H204412 as tb1_H204412"
        SqlString += ",tb1.H204413 as tb1_H204413"
        SqlString += ",tb1.H204414 as tb1_H204414"
        SqlString += ",tb1.H204415 as tb1_H204415"
        SqlString += ",tb1.H204601 as tb1_H204601"
        SqlString += ",tb1.H204602 as tb1_H204602"
        SqlString += ",tb1.H204603 as tb1_H204603"
        SqlString += ",tb1.H204604 as tb1_H204604"
        SqlString += ",tb1.H204605 as tb1_H204605"
        SqlString += ",tb1.H204606 as tb1_H204606"
        SqlString += ",tb1.H204607 as tb1_H204607"
        SqlString += ",tb1.H204608 as tb1_H204608"
        SqlString += ",tb1.H204609 as tb1_H204609"
        SqlString += ",tb1.H204610 as tb1_H204610"
        SqlString += ",tb1.H204611 as tb1_H204611"
        SqlString += ",tb1.H204612 as tb1_H204612"
        SqlString += ",tb1.H204613 as tb1_H204613"
        SqlString += ",tb1.H204614 as tb1_H204614"
        SqlString += ",tb1.H204615 as tb1_H204615"
        SqlString += ",tb1.H204701 as tb1_H204701"
        SqlString += ",tb1.H204702 as tb1_H204702"
        SqlString += ",tb1.H204703 as tb1_H204703"
        SqlString += ",tb1.H204704 as tb1_H204704"
        SqlString += ",tb1.H204705 as tb1_H204705"
        SqlString += ",tb1.H204706 as tb1_H204706"
        SqlString += ",tb1.H204707 as tb1_H204707"
        SqlString += ",tb1.H204708 as tb1_H204708"
        SqlString += ",tb1.H204709 as tb1_H204709"
        SqlString += ",tb1.H204710 as tb1_H204710"
        SqlString += ",tb1.H204711 as tb1_H204711"
        SqlString += ",tb1.H204712 as tb1_H204712"
        SqlString += ",tb1.H204713 as tb1_H204713"
        SqlString += ",tb1.H204714 as tb1_H204714"
        SqlString += ",tb1.H204715 as tb1_H204715"
        SqlString += ",tb1.H204801 as tb1_H204801"
        SqlString += ",tb1.H204802 as tb1_H204802"
        SqlString += ",tb1.H204803 as tb1_H204803"
        SqlString += ",tb1.H204804 as tb1_H204804"
        SqlString += ",tb1.H204805 as tb1_H204805"
        SqlString += ",tb1.H204806 as tb1_H204806"
        SqlString += ",tb1.H204807 as tb1_H204807"
        SqlString += ",tb1.H204808 as tb1_H204808"
        SqlString += ",tb1.H204809 as tb1_H204809"
        SqlString += ",tb1.H204810 as tb1_H204810"
        SqlString += ",tb1.H204811 as tb1_H204811"
        SqlString += ",tb1.H204812 as tb1_H204812"
        SqlString += ",tb1.H204813 as tb1_H204813"
        SqlString += ",tb1.H204814 as tb1_H204814"
        SqlString += ",tb1.H204815 as tb1_H204815"
        SqlString += ",tb1.H204901 as tb1_H204901"
        SqlString += ",tb1.H204902 as tb1_H204902"
        SqlString += ",tb1.H204903 as tb1_H204903"
        SqlString += ",tb1.H204904 as tb1_H204904"
        SqlString += ",tb1.H204905 as tb1_H204905"
        SqlString += ",tb1.H204906 as tb1_H204906"
        SqlString += ",tb1.H204907 as tb1_H204907"
        SqlString += ",tb1.H204908 as tb1_H204908"
        SqlString += ",tb1.H204909 as tb1_H204909"
        SqlString += ",tb1.H204910 as tb1_H204910"
        SqlString += ",tb1.H204911 as tb1_H204911"
        SqlString += ",tb1.H204912 as tb1_H204912"
        SqlString += ",tb1.H204913 as tb1_H204913"
        SqlString += ",tb1.H204914 as tb1_H204914"
        SqlString += ",tb1.H204915 as tb1_H204915"
        ' H2214, H2218 and H2219 are read here only to be written back unchanged. The other H22xx
        ' columns in this list are overwritten by the UPDATE with newly computed values.
        SqlString += ",tb1.H2201 as tb1_H2201"
        SqlString += ",tb1.H2203 as tb1_H2203"
        SqlString += ",tb1.H2204 as tb1_H2204"
        SqlString += ",tb1.H2207 as tb1_H2207"
        SqlString += ",tb1.H2208 as tb1_H2208"
        SqlString += ",tb1.H2209 as tb1_H2209"
        SqlString += ",tb1.H2211 as tb1_H2211"
        SqlString += ",tb1.H2213 as tb1_H2213"
        SqlString += ",tb1.H2214 as tb1_H2214"
        SqlString += ",tb1.H2217 as tb1_H2217"
        SqlString += ",tb1.H2218 as tb1_H2218"
        SqlString += ",tb1.H2219 as tb1_H2219"
        ' The tb1 alias is needed because the correlated subquery in the where clause refers to
        ' tb1.TCD and tb1.HCD.
        SqlString += " from HENY08003 as tb1"
        ' NENDO is compared as quoted text, while TCD and HCD are compared as bare numbers, so 001
        ' and 299 are just 1 and 299. With gikbn1 = 0 the filter reduces to "(HCD = n and 0 = 0)
        ' or (... and 0 = 1)", which is HCD = n. With 1 it reduces to the 保険者マスタ SEL = 1 test.
        ' When that subquery finds no row, its result is NULL, the comparison is not true, and the
        ' row is left out.
        SqlString += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " = 0)" & " or " & "( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and  " & " " & gikbn1.ToString & "= 1)" & ")" & " " & " and " & " tb1.HCD between 001 and 299 "
        Try
            ' The select result arrives as an OdbcDataReader, which is read forward only. Every
            ' computed value below must therefore come from the current row, a Refer2 lookup or a
            ' local variable.
            dr = db.ExecuteSql2(SqlString)

            ' These two are declared outside the loop but reassigned on every row before use, so
            ' no value carries over from one row to the next.
            Dim 健診時負担 As Decimal
            Dim 結果時負担 As Decimal

            ' With no rows, the loop is skipped and the method still returns True without issuing
            ' any UPDATE.
            If dr.HasRows = True Then
                ' Each pass handles one HENY08003 row. Both Refer2 calls that follow pass an
                ' arithmetic expression over HENY0912 columns and the row's own NENDO/TCD/HCD as
                ' the condition. In all, each row makes 36 Refer2 calls before its single UPDATE.
                While dr.Read
                    健診時負担 = Refer2("HENY0912", "H0011-H0014+H0071-H0074+H0171-H0174", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    結果時負担 = Refer2("HENY0912", "H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' The tb1 values go into Decimal locals through implicit conversion. A DBNull
                    ' or non-numeric value throws at this point, and the Catch reports it with the
                    ' method-name prefix.
                    Dim 主食医科入院 As Decimal = dr("tb1_H204101")
                    Dim 主食医科入院外 As Decimal = dr("tb1_H204102")
                    Dim 主食医科調剤 As Decimal = dr("tb1_H204103")
                    Dim 主食医科訪問看護 As Decimal = dr("tb1_H204104")
                    Dim 主食特定薬剤 As Decimal = dr("tb1_H204105")
                    Dim 主食歯科 As Decimal = dr("tb1_H204106")
                    Dim 主食歯科訪問看護 As Decimal = dr("tb1_H204107")
                    Dim 主食柔整 As Decimal = dr("tb1_H204108")
                    Dim 主食鍼灸 As Decimal = dr("tb1_H204109")
                    Dim 主食あんま As Decimal = dr("tb1_H204110")
                    Dim 主食訪問リハ As Decimal = dr("tb1_H204111")
                    Dim 主食療養 As Decimal = dr("tb1_H204112")
                    Dim 主食移送 As Decimal = dr("tb1_H204113")
                    Dim 主食出産育児一時金 As Decimal = dr("tb1_H204114")
                    Dim 主食葬祭費 As Decimal = dr("tb1_H204115")
                    ' These come from the H2044xx and H2046xx columns. All of them are written
                    ' back unchanged. The H2046xx values, plus H204615, are also the multipliers
                    ' for the 補正 amounts further down.
                    Dim 主食後医療費 As Decimal = dr("tb1_H204401")
                    Dim 主食後医療費特定 As Decimal = dr("tb1_H204402")
                    Dim 主食後医療費入院 As Decimal = dr("tb1_H204403")
                    Dim 主食後医療費入院特定 As Decimal = dr("tb1_H204404")
                    Dim 主食後医療費入院外 As Decimal = dr("tb1_H204405")
                    Dim 主食後医療費調剤 As Decimal = dr("tb1_H204406")
                    Dim 主食後医療費調剤容易 As Decimal = dr("tb1_H204407")
                    Dim 主食後医療費訪問看護 As Decimal = dr("tb1_H204408")
                    Dim 主食後医療費訪問看護容易 As Decimal = dr("tb1_H204409")
                    Dim 主食後医療費特定薬剤 As Decimal = dr("tb1_H204410")
                    Dim 主食後歯科 As Decimal = dr("tb1_H204411")
                    Dim 主食後歯科容易 As Decimal = dr("tb1_H204412")
                    Dim 主食後歯科訪問看護 As Decimal = dr("tb1_H204413")
                    Dim 主食後柔整 As Decimal = dr("tb1_H204414")
                    Dim 主食後柔整容易 As Decimal = dr("tb1_H204415")
                    Dim 主食後鍼灸 As Decimal = dr("tb1_H204601")
                    Dim 主食後鍼灸容易 As Decimal = dr("tb1_H204602")
                    Dim 主食後あんま As Decimal = dr("tb1_H204603")
                    Dim 主食後あんま容易 As Decimal = dr("tb1_H204604")
                    Dim 主食後訪問リハ As Decimal = dr("tb1_H204605")
                    Dim 主食後訪問リハ容易 As Decimal = dr("tb1_H204606")
                    Dim 主食後療養 As Decimal = dr("tb1_H204607")
                    Dim 主食後療養容易 As Decimal = dr("tb1_H204608")
                    Dim 主食後移送 As Decimal = dr("tb1_H204609")
                    Dim 主食後移送容易 As Decimal = dr("tb1_H204610")
                    Dim 主食後出産育児一時金 As Decimal = dr("tb1_H204611")
                    Dim 主食後出産育児一時金容易 As Decimal = dr("tb1_H204612")
                    Dim 主食後葬祭費 As Decimal = dr("tb1_H204613")
                    Dim 主食後葬祭費容易 As Decimal = dr("tb1_H204614")
                    Dim 主食後情報提供分 As Decimal = dr("tb1_H204615")
                    ' The H2048xx and H2049xx values are not used in any calculation. They are
                    ' written back unchanged and summed into H2208 and H2209.
                    Dim 所食医科入院 As Decimal = dr("tb1_H204801")
                    Dim 所食医科入院外 As Decimal = dr("tb1_H204802")
                    Dim 所食医科調剤 As Decimal = dr("tb1_H204803")
                    Dim 所食医科訪問看護 As Decimal = dr("tb1_H204804")
                    Dim 所食特定薬剤 As Decimal = dr("tb1_H204805")
                    Dim 所食歯科 As Decimal = dr("tb1_H204806")
                    Dim 所食歯科訪問看護 As Decimal = dr("tb1_H204807")
                    Dim 所食柔整 As Decimal = dr("tb1_H204808")
                    Dim 所食鍼灸 As Decimal = dr("tb1_H204809")
                    Dim 所食あんま As Decimal = dr("tb1_H204810")
                    Dim 所食訪問リハ As Decimal = dr("tb1_H204811")
                    Dim 所食療養 As Decimal = dr("tb1_H204812")
                    Dim 所食移送 As Decimal = dr("tb1_H204813")
                    Dim 所食出産育児一時金 As Decimal = dr("tb1_H204814")
                    Dim 所食葬祭費 As Decimal = dr("tb1_H204815")
                    Dim 所食後医療費 As Decimal = dr("tb1_H204901")
                    Dim 所食後医療費特定 As Decimal = dr("tb1_H204902")
                    Dim 所食後医療費入院 As Decimal = dr("tb1_H204903")
                    Dim 所食後医療費入院特定 As Decimal = dr("tb1_H204904")
                    Dim 所食後医療費入院外 As Decimal = dr("tb1_H204905")
                    Dim 所食後医療費調剤 As Decimal = dr("tb1_H204906")
                    Dim 所食後医療費調剤容易 As Decimal = dr("tb1_H204907")
                    Dim 所食後医療費訪問看護 As Decimal = dr("tb1_H204908")
                    Dim 所食後医療費訪問看護容易 As Decimal = dr("tb1_H204909")
                    Dim 所食後医療費特定薬剤 As Decimal = dr("tb1_H204910")
                    Dim 所食後歯科 As Decimal = dr("tb1_H204911")
                    Dim 所食後歯科容易 As Decimal = dr("tb1_H204912")
                    Dim 所食後歯科訪問看護 As Decimal = dr("tb1_H204913")
                    Dim 所食後柔整 As Decimal = dr("tb1_H204914")
                    Dim 所食後柔整容易 As Decimal = dr("tb1_H204915")

                    ' 主食計 adds all fifteen H2041xx values. It is stored in H2201 and is one of the
                    ' four parts of 合計.
                    Dim 主食計 As Decimal = 主食医科入院 + 主食医科入院外 + 主食医科調剤 + 主食医科訪問看護 + 主食特定薬剤 + 主食歯科 + 主食歯科訪問看護 + 主食柔整 + 主食鍼灸 + 主食あんま + 主食訪問リハ + 主食療養 + 主食移送 + 主食出産育児一時金 + 主食葬祭費
                    ' The value from HENY071 column H0184 is the base amount. The per-category
                    ' ratios below split it, and the remainders are taken from it.
                    Dim 主食補正率健診時有 As Decimal = Refer2("HENY071", "H0184", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' These fifteen values come from the H2042xx columns of HENY08003A, not from
                    ' the current row, with one Refer2 call each. They are always subtracted as
                    ' one group, both in 所食後医療費構成割合 and in the remainder ratios for 結果時構成割合 and
                    ' H2022.
                    Dim 自己負担額 As Decimal = Refer2("HENY08003A", "H204201", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 医療給付費 As Decimal = Refer2("HENY08003A", "H204202", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 移送給付費 As Decimal = Refer2("HENY08003A", "H204203", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 出産育児一時金 As Decimal = Refer2("HENY08003A", "H204204", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 葬祭費 As Decimal = Refer2("HENY08003A", "H204205", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 合計1 As Decimal = Refer2("HENY08003A", "H204206", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 葬祭費2 As Decimal = Refer2("HENY08003A", "H204207", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 概算額療養 As Decimal = Refer2("HENY08003A", "H204208", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 概算額移送 As Decimal = Refer2("HENY08003A", "H204209", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 概算額後期療養 As Decimal = Refer2("HENY08003A", "H204210", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 概算額葬祭費 As Decimal = Refer2("HENY08003A", "H204211", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim その他葬祭費 As Decimal = Refer2("HENY08003A", "H204212", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim その他葬祭費2 As Decimal = Refer2("HENY08003A", "H204213", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 合計2 As Decimal = Refer2("HENY08003A", "H204214", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 概算額合計 As Decimal = Refer2("HENY08003A", "H204215", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' These fifteen values come from the H2043xx columns of HENY08003A. Their only
                    ' use is the subtraction that produces 所食合計.
                    Dim 老医科入院 As Decimal = Refer2("HENY08003A", "H204301", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老医科入院外 As Decimal = Refer2("HENY08003A", "H204302", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老医科調剤 As Decimal = Refer2("HENY08003A", "H204303", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老医科訪問看護 As Decimal = Refer2("HENY08003A", "H204304", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老特定薬剤 As Decimal = Refer2("HENY08003A", "H204305", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老歯科 As Decimal = Refer2("HENY08003A", "H204306", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老歯科訪問看護 As Decimal = Refer2("HENY08003A", "H204307", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老柔整 As Decimal = Refer2("HENY08003A", "H204308", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老鍼灸 As Decimal = Refer2("HENY08003A", "H204309", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老あんま As Decimal = Refer2("HENY08003A", "H204310", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老訪問リハ As Decimal = Refer2("HENY08003A", "H204311", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老療養 As Decimal = Refer2("HENY08003A", "H204312", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老移送 As Decimal = Refer2("HENY08003A", "H204313", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老出産育児一時金 As Decimal = Refer2("HENY08003A", "H204314", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 老葬祭費 As Decimal = Refer2("HENY08003A", "H204315", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' This value is read from H2201 of HENY08003A, not from this row's H2201. It
                    ' is added into 合計.
                    Dim 療養費給付費計 As Decimal = Refer2("HENY08003A", "H2201", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' 合計 is the shared denominator for every 主食 ratio. For example, 健診時負担 100 +
                    ' 結果時負担 200 + 主食計 600 + 療養費給付費計 100 gives 1000.
                    Dim 合計 As Decimal = 健診時負担 + 結果時負担 + 主食計 + 療養費給付費計
                    ' Each of these fifteen ratios divides one 主食 value by 合計 and passes the
                    ' quotient to cm.Round with 4 and AwayFromZero. When 合計 is 0 the ratio is set
                    ' to 0 instead, so no division happens. For example, 主食医科入院 250 with 合計 1000
                    ' gives 0.25.
                    Dim 主食医科入院構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食医科入院 / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食医科入院外構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食医科入院外 / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食医科調剤構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食医科調剤 / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食医科訪問看護構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食医科訪問看護 / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食特定薬剤構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食特定薬剤 / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食歯科構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食歯科 / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食歯科訪問看護構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食歯科訪問看護 / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食柔整構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食柔整 / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食鍼灸構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食鍼灸 / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食あんま構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食あんま / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食訪問リハ構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食訪問リハ / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食療養構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食療養 / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食移送構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食移送 / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食出産育児一時金構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食出産育児一時金 / 合計), 4, MidpointRounding.AwayFromZero)
                    Dim 主食葬祭費構成割合健診時有 As Decimal = cm.Round(If(合計 = 0, 0, 主食葬祭費 / 合計), 4, MidpointRounding.AwayFromZero)

                    ' 参照後医療費計 (H2203 of HENY08003A) is subtracted in the remainder formulas for
                    ' 結果時額 and 健診時額. 参照所食後医療費計 (H2207) is only added into H2217.
                    Dim 参照後医療費計 As Decimal = Refer2("HENY08003A", "H2203", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 参照所食後医療費計 As Decimal = Refer2("HENY08003A", "H2207", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' The first term subtracts fourteen ratios (every category except 医科入院) and
                    ' then the fifteen HENY08003A H2042xx values. The result is used only as the
                    ' 医科入院 ratio when both 健診時負担 and 結果時負担 are 0. For example, ratios summing to
                    ' 0.6 and lookups summing to 0.1 give 0.3.
                    Dim 所食後医療費構成割合 As Decimal = 1 - (主食医科入院外構成割合健診時有 + 主食医科調剤構成割合健診時有 + 主食医科訪問看護構成割合健診時有 + 主食特定薬剤構成割合健診時有 + 主食歯科構成割合健診時有 + 主食歯科訪問看護構成割合健診時有 + 主食柔整構成割合健診時有 + 主食鍼灸構成割合健診時有 + 主食あんま構成割合健診時有 + 主食訪問リハ構成割合健診時有 + 主食療養構成割合健診時有 + 主食移送構成割合健診時有 + 主食出産育児一時金構成割合健診時有 + 主食葬祭費構成割合健診時有 + 自己負担額 + 医療給付費 + 移送給付費 + 出産育児一時金 + 葬祭費 + 合計1 + 葬祭費2 + 概算額療養 + 概算額移送 + 概算額後期療養 + 概算額葬祭費 + その他葬祭費 + その他葬祭費2 + 合計2 + 概算額合計)

                    ' Each of these copies equals its 主食 ratio. Both branches of the matching 構成割合
                    ' choice below therefore give the same value, and only 医科入院 can differ between
                    ' the two cases.
                    Dim 所食医科入院外構成割合 As Decimal = 主食医科入院外構成割合健診時有
                    Dim 所食医科調剤構成割合 As Decimal = 主食医科調剤構成割合健診時有
                    Dim 所食医科訪問看護構成割合 As Decimal = 主食医科訪問看護構成割合健診時有
                    Dim 所食特定薬剤構成割合 As Decimal = 主食特定薬剤構成割合健診時有
                    Dim 所食歯科構成割合 As Decimal = 主食歯科構成割合健診時有
                    Dim 所食歯科訪問看護構成割合 As Decimal = 主食歯科訪問看護構成割合健診時有
                    Dim 所食柔整構成割合 As Decimal = 主食柔整構成割合健診時有
                    Dim 所食鍼灸構成割合 As Decimal = 主食鍼灸構成割合健診時有
                    Dim 所食あんま構成割合 As Decimal = 主食あんま構成割合健診時有
                    Dim 所食訪問リハ構成割合 As Decimal = 主食訪問リハ構成割合健診時有
                    Dim 所食療養構成割合 As Decimal = 主食療養構成割合健診時有
                    Dim 所食移送構成割合 As Decimal = 主食移送構成割合健診時有
                    Dim 所食出産育児一時金構成割合 As Decimal = 主食出産育児一時金構成割合健診時有
                    Dim 所食葬祭費構成割合 As Decimal = 主食葬祭費構成割合健診時有

                    ' The rule for all fifteen: 合計 = 0 gives 0. If either 健診時負担 or 結果時負担 is
                    ' nonzero, the 主食 ratio is used. Otherwise the fallback is used. These ratios
                    ' are written to H2042xx.
                    Dim 構成割合医科入院 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食医科入院構成割合健診時有, 所食後医療費構成割合))
                    Dim 構成割合医科入院外 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食医科入院外構成割合健診時有, 所食医科入院外構成割合))
                    Dim 構成割合医科調剤 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食医科調剤構成割合健診時有, 所食医科調剤構成割合))
                    Dim 構成割合医科訪問看護 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食医科訪問看護構成割合健診時有, 所食医科訪問看護構成割合))
                    Dim 構成割合特定薬剤 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食特定薬剤構成割合健診時有, 所食特定薬剤構成割合))
                    Dim 構成割合歯科 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食歯科構成割合健診時有, 所食歯科構成割合))
                    Dim 構成割合歯科訪問看護 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食歯科訪問看護構成割合健診時有, 所食歯科訪問看護構成割合))
                    Dim 構成割合柔整 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食柔整構成割合健診時有, 所食柔整構成割合))
                    Dim 構成割合鍼灸 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食鍼灸構成割合健診時有, 所食鍼灸構成割合))
                    Dim 構成割合あんま As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食あんま構成割合健診時有, 所食あんま構成割合))
                    Dim 構成割合訪問リハ As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食訪問リハ構成割合健診時有, 所食訪問リハ構成割合))
                    Dim 構成割合療養 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食療養構成割合健診時有, 所食療養構成割合))
                    Dim 構成割合移送 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食移送構成割合健診時有, 所食移送構成割合))
                    Dim 構成割合出産育児一時金 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食出産育児一時金構成割合健診時有, 所食出産育児一時金構成割合))
                    Dim 構成割合葬祭費 As Decimal = If(合計 = 0, 0, If(健診時負担 <> 0 Or 結果時負担 <> 0, 主食葬祭費構成割合健診時有, 所食葬祭費構成割合))

                    ' Each amount is the base times its ratio, passed to cm.Round with 0 places. A
                    ' ratio of 0 (for example when 合計 is 0) takes the row's raw 主食 value instead.
                    ' For example, base 50000 × 0.25 = 12500, while ratio 0 with 主食医科入院 300 gives
                    ' 300.
                    Dim 所食医科入院額 As Decimal = cm.Round(If(構成割合医科入院 = 0, 主食医科入院, 主食補正率健診時有 * 構成割合医科入院), 0, MidpointRounding.AwayFromZero)
                    Dim 所食医科入院外額 As Decimal = cm.Round(If(構成割合医科入院外 = 0, 主食医科入院外, 主食補正率健診時有 * 構成割合医科入院外), 0, MidpointRounding.AwayFromZero)
                    Dim 所食医科調剤額 As Decimal = cm.Round(If(構成割合医科調剤 = 0, 主食医科調剤, 主食補正率健診時有 * 構成割合医科調剤), 0, MidpointRounding.AwayFromZero)
                    Dim 所食医科訪問看護額 As Decimal = cm.Round(If(構成割合医科訪問看護 = 0, 主食医科訪問看護, 主食補正率健診時有 * 構成割合医科訪問看護), 0, MidpointRounding.AwayFromZero)
                    Dim 所食特定薬剤額 As Decimal = cm.Round(If(構成割合特定薬剤 = 0, 主食特定薬剤, 主食補正率健診時有 * 構成割合特定薬剤), 0, MidpointRounding.AwayFromZero)
                    Dim 所食歯科額 As Decimal = cm.Round(If(構成割合歯科 = 0, 主食歯科, 主食補正率健診時有 * 構成割合歯科), 0, MidpointRounding.AwayFromZero)
                    Dim 所食歯科訪問看護額 As Decimal = cm.Round(If(構成割合歯科訪問看護 = 0, 主食歯科訪問看護, 主食補正率健診時有 * 構成割合歯科訪問看護), 0, MidpointRounding.AwayFromZero)
                    Dim 所食柔整額 As Decimal = cm.Round(If(構成割合柔整 = 0, 主食柔整, 主食補正率健診時有 * 構成割合柔整), 0, MidpointRounding.AwayFromZero)
                    Dim 所食鍼灸額 As Decimal = cm.Round(If(構成割合鍼灸 = 0, 主食鍼灸, 主食補正率健診時有 * 構成割合鍼灸), 0, MidpointRounding.AwayFromZero)
                    Dim 所食あんま額 As Decimal = cm.Round(If(構成割合あんま = 0, 主食あんま, 主食補正率健診時有 * 構成割合あんま), 0, MidpointRounding.AwayFromZero)
                    Dim 所食訪問リハ額 As Decimal = cm.Round(If(構成割合訪問リハ = 0, 主食訪問リハ, 主食補正率健診時有 * 構成割合訪問リハ), 0, MidpointRounding.AwayFromZero)
                    Dim 所食療養額 As Decimal = cm.Round(If(構成割合療養 = 0, 主食療養, 主食補正率健診時有 * 構成割合療養), 0, MidpointRounding.AwayFromZero)
                    Dim 所食移送額 As Decimal = cm.Round(If(構成割合移送 = 0, 主食移送, 主食補正率健診時有 * 構成割合移送), 0, MidpointRounding.AwayFromZero)
                    Dim 所食出産育児一時金額 As Decimal = cm.Round(If(構成割合出産育児一時金 = 0, 主食出産育児一時金, 主食補正率健診時有 * 構成割合出産育児一時金), 0, MidpointRounding.AwayFromZero)
                    Dim 所食葬祭費額 As Decimal = cm.Round(If(構成割合葬祭費 = 0, 主食葬祭費, 主食補正率健診時有 * 構成割合葬祭費), 0, MidpointRounding.AwayFromZero)
                    ' 所食合計 is what is left of the base after the fourteen non-入院 amounts and the
                    ' fifteen 老 values are taken out. For example, base 50000 − 30000 − 5000 =
                    ' 15000. It becomes the 医科入院 amount when both 健診時負担 and 結果時負担 are 0.
                    Dim 所食合計 As Decimal = 主食補正率健診時有 - (所食医科入院外額 + 所食医科調剤額 + 所食医科訪問看護額 + 所食特定薬剤額 + 所食歯科額 + 所食歯科訪問看護額 + 所食柔整額 + 所食鍼灸額 + 所食あんま額 + 所食訪問リハ額 + 所食療養額 + 所食移送額 + 所食出産育児一時金額 + 所食葬祭費額 + 老医科入院 + 老医科入院外 + 老医科調剤 + 老医科訪問看護 + 老特定薬剤 + 老歯科 + 老歯科訪問看護 + 老柔整 + 老鍼灸 + 老あんま + 老訪問リハ + 老療養 + 老移送 + 老出産育児一時金 + 老葬祭費)

                    ' Each 按分 value is a copy of its 所食 amount. As a result, in the 確定 choice
                    ' below only 確定医科入院額 depends on the 健診時負担/結果時負担 test.
                    Dim 按分医科入院外額 As Decimal = 所食医科入院外額
                    Dim 按分医科調剤額 As Decimal = 所食医科調剤額
                    Dim 按分医科訪問看護額 As Decimal = 所食医科訪問看護額
                    Dim 按分特定薬剤額 As Decimal = 所食特定薬剤額
                    Dim 按分歯科額 As Decimal = 所食歯科額
                    Dim 按分歯科訪問看護額 As Decimal = 所食歯科訪問看護額
                    Dim 按分柔整額 As Decimal = 所食柔整額
                    Dim 按分鍼灸額 As Decimal = 所食鍼灸額
                    Dim 按分あんま額 As Decimal = 所食あんま額
                    Dim 按分訪問リハ額 As Decimal = 所食訪問リハ額
                    Dim 按分療養額 As Decimal = 所食療養額
                    Dim 按分移送額 As Decimal = 所食移送額
                    Dim 按分出産育児一時金額 As Decimal = 所食出産育児一時金額
                    Dim 按分葬祭費額 As Decimal = 所食葬祭費額

                    ' The fifteen 確定 amounts are written to H2043xx. Their sum, 確定額計, goes to
                    ' H2203 and is subtracted when computing 結果時額 and 健診時額.
                    Dim 確定医科入院額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食医科入院額, 所食合計)
                    Dim 確定医科入院外額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食医科入院外額, 按分医科入院外額)
                    Dim 確定医科調剤額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食医科調剤額, 按分医科調剤額)
                    Dim 確定医科訪問看護額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食医科訪問看護額, 按分医科訪問看護額)
                    Dim 確定特定薬剤額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食特定薬剤額, 按分特定薬剤額)
                    Dim 確定歯科額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食歯科額, 按分歯科額)
                    Dim 確定歯科訪問看護額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食歯科訪問看護額, 按分歯科訪問看護額)
                    Dim 確定柔整額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食柔整額, 按分柔整額)
                    Dim 確定鍼灸額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食鍼灸額, 按分鍼灸額)
                    Dim 確定あんま額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食あんま額, 按分あんま額)
                    Dim 確定訪問リハ額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食訪問リハ額, 按分訪問リハ額)
                    Dim 確定療養額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食療養額, 按分療養額)
                    Dim 確定移送額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食移送額, 按分移送額)
                    Dim 確定出産育児一時金額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食出産育児一時金額, 按分出産育児一時金額)
                    Dim 確定葬祭費額 As Decimal = If(健診時負担 <> 0 Or 結果時負担 <> 0, 所食葬祭費額, 按分葬祭費額)

                    ' Each 確定 amount is multiplied by the factor in the same position of H204601
                    ' through H204615, so 医科入院 pairs with H204601 and 葬祭費 with H204615. The
                    ' product is passed to cm.Round with 0 places. For example, 12500 × 0.9 =
                    ' 11250. The results are written to H2047xx.
                    Dim 補正医科入院額 As Decimal = cm.Round(確定医科入院額 * 主食後鍼灸, 0, MidpointRounding.AwayFromZero)
                    Dim 補正医科入院外額 As Decimal = cm.Round(確定医科入院外額 * 主食後鍼灸容易, 0, MidpointRounding.AwayFromZero)
                    Dim 補正医科調剤額 As Decimal = cm.Round(確定医科調剤額 * 主食後あんま, 0, MidpointRounding.AwayFromZero)
                    Dim 補正医科訪問看護額 As Decimal = cm.Round(確定医科訪問看護額 * 主食後あんま容易, 0, MidpointRounding.AwayFromZero)
                    Dim 補正特定薬剤額 As Decimal = cm.Round(確定特定薬剤額 * 主食後訪問リハ, 0, MidpointRounding.AwayFromZero)
                    Dim 補正歯科額 As Decimal = cm.Round(確定歯科額 * 主食後訪問リハ容易, 0, MidpointRounding.AwayFromZero)
                    Dim 補正歯科訪問看護額 As Decimal = cm.Round(確定歯科訪問看護額 * 主食後療養, 0, MidpointRounding.AwayFromZero)
                    Dim 補正柔整額 As Decimal = cm.Round(確定柔整額 * 主食後療養容易, 0, MidpointRounding.AwayFromZero)
                    Dim 補正鍼灸額 As Decimal = cm.Round(確定鍼灸額 * 主食後移送, 0, MidpointRounding.AwayFromZero)
                    Dim 補正あんま額 As Decimal = cm.Round(確定あんま額 * 主食後移送容易, 0, MidpointRounding.AwayFromZero)
                    Dim 補正訪問リハ額 As Decimal = cm.Round(確定訪問リハ額 * 主食後出産育児一時金, 0, MidpointRounding.AwayFromZero)
                    Dim 補正療養額 As Decimal = cm.Round(確定療養額 * 主食後出産育児一時金容易, 0, MidpointRounding.AwayFromZero)
                    Dim 補正移送額 As Decimal = cm.Round(確定移送額 * 主食後葬祭費, 0, MidpointRounding.AwayFromZero)
                    Dim 補正出産育児一時金額 As Decimal = cm.Round(確定出産育児一時金額 * 主食後葬祭費容易, 0, MidpointRounding.AwayFromZero)
                    Dim 補正葬祭費額 As Decimal = cm.Round(確定葬祭費額 * 主食後情報提供分, 0, MidpointRounding.AwayFromZero)

                    ' 確定額計 goes to H2203 and is used in the remainder formulas. 補正額計 goes to H2207
                    ' and into the H2217 total.
                    Dim 確定額計 As Decimal = 確定医科入院額 + 確定医科入院外額 + 確定医科調剤額 + 確定医科訪問看護額 + 確定特定薬剤額 + 確定歯科額 + 確定歯科訪問看護額 + 確定柔整額 + 確定鍼灸額 + 確定あんま額 + 確定訪問リハ額 + 確定療養額 + 確定移送額 + 確定出産育児一時金額 + 確定葬祭費額
                    Dim 補正額計 As Decimal = 補正医科入院額 + 補正医科入院外額 + 補正医科調剤額 + 補正医科訪問看護額 + 補正特定薬剤額 + 補正歯科額 + 補正歯科訪問看護額 + 補正柔整額 + 補正鍼灸額 + 補正あんま額 + 補正訪問リハ額 + 補正療養額 + 補正移送額 + 補正出産育児一時金額 + 補正葬祭費額

                    ' When 健診時負担 is nonzero, this is 結果時負担 / 合計 (0 if 合計 is 0); for example, 200 /
                    ' 1000 = 0.2. When 健診時負担 is 0 and 結果時負担 is also 0, it is 0. Otherwise it is 1
                    ' minus the fifteen 構成割合 ratios minus the fifteen H2042xx lookups. The result
                    ' goes to cm.Round with 4 places.
                    Dim 結果時構成割合 As Decimal = cm.Round(If(健診時負担 <> 0, If(合計 <> 0, 結果時負担 / 合計, 0), If(結果時負担 = 0, 0, (1 - (構成割合医科入院 + 構成割合医科入院外 + 構成割合医科調剤 + 構成割合医科訪問看護 + 構成割合特定薬剤 + 構成割合歯科 + 構成割合歯科訪問看護 + 構成割合柔整 + 構成割合鍼灸 + 構成割合あんま + 構成割合訪問リハ + 構成割合療養 + 構成割合移送 + 構成割合出産育児一時金 + 構成割合葬祭費)) - (自己負担額 + 医療給付費 + 移送給付費 + 出産育児一時金 + 葬祭費 + 合計1 + 葬祭費2 + 概算額療養 + 概算額移送 + 概算額後期療養 + 概算額葬祭費 + その他葬祭費 + その他葬祭費2 + 合計2 + 概算額合計))), 4, MidpointRounding.AwayFromZero)
                    ' When 健診時負担 is nonzero, this is the base times 結果時構成割合, or the raw 結果時負担 when
                    ' that ratio is 0; for example, 50000 × 0.2 = 10000. When 健診時負担 is 0 and 結果時負担
                    ' is 0 too, it is 0. Otherwise it is whatever the base leaves after 確定額計 and
                    ' 参照後医療費計.
                    Dim 結果時額 As Decimal = cm.Round(If(健診時負担 <> 0, If(結果時構成割合 = 0, 結果時負担, 主食補正率健診時有 * 結果時構成割合), If(結果時負担 = 0, 0, 主食補正率健診時有 - 確定額計 - 参照後医療費計)), 0, MidpointRounding.AwayFromZero)
                    ' 健診時額 takes the remainder and is not passed to cm.Round. Whenever 健診時負担 is
                    ' nonzero, 健診時額 + 結果時額 + 確定額計 + 参照後医療費計 equals the base exactly. For example,
                    ' 50000 − 10000 − 35000 − 3000 = 2000.
                    Dim 健診時額 As Decimal = If(健診時負担 = 0, 0, 主食補正率健診時有 - 結果時額 - 確定額計 - 参照後医療費計)

                    Dim SQL As String

                    ' The statement is built by concatenation. Text values (NENDO, CHKKEY) are
                    ' wrapped in quotes and numbers are appended bare. NENDO, TCD, HCD, DIV and
                    ' CHKKEY are set to the values just read, so the row keeps its identity.
                    SQL = "UPDATE HENY08003 SET "
                    SQL += " NENDO =  '" & dr("tb1_NENDO") & "'"
                    SQL += ",TCD =  " & dr("tb1_TCD")
                    SQL += ",HCD =  " & dr("tb1_HCD")
                    SQL += ",DIV =  " & dr("tb1_DIV")
                    SQL += ",CHKKEY =  '" & dr("tb1_CHKKEY") & "'"
                    SQL += ",H2021 =  " & 健診時負担
                    ' H2022 is computed inline. It is 0 when 健診時負担 is 0. Otherwise it is 1 −
                    ' 結果時構成割合 − the fifteen 構成割合 ratios − the fifteen H2042xx lookups, not passed
                    ' to cm.Round. For example, 1 − 0.2 − 0.7 − 0 = 0.1.
                    SQL += ",H2022 =  " & If(健診時負担 = 0, 0, 1 - 結果時構成割合 - (構成割合医科入院 + 構成割合医科入院外 + 構成割合医科調剤 + 構成割合医科訪問看護 + 構成割合特定薬剤 + 構成割合歯科 + 構成割合歯科訪問看護 + 構成割合柔整 + 構成割合鍼灸 + 構成割合あんま + 構成割合訪問リハ + 構成割合療養 + 構成割合移送 + 構成割合出産育児一時金 + 構成割合葬祭費) - (自己負担額 + 医療給付費 + 移送給付費 + 出産育児一時金 + 葬祭費 + 合計1 + 葬祭費2 + 概算額療養 + 概算額移送 + 概算額後期療養 + 概算額葬祭費 + その他葬祭費 + その他葬祭費2 + 合計2 + 概算額合計))
                    SQL += ",H2023 =  " & 健診時額
                    SQL += ",H2031 =  " & 結果時負担
                    SQL += ",H2032 =  " & 結果時構成割合
                    SQL += ",H2033 =  " & 結果時額
                    ' The H2041xx values are written back exactly as read. Only the columns from
                    ' H204201 on receive computed results.
                    SQL += ",H204101 =  " & 主食医科入院
                    SQL += ",H204102 =  " & 主食医科入院外
                    SQL += ",H204103 =  " & 主食医科調剤
                    SQL += ",H204104 =  " & 主食医科訪問看護
                    SQL += ",H204105 =  " & 主食特定薬剤
                    SQL += ",H204106 =  " & 主食歯科
                    SQL += ",H204107 =  " & 主食歯科訪問看護
                    SQL += ",H204108 =  " & 主食柔整
                    SQL += ",H204109 =  " & 主食鍼灸
                    SQL += ",H204110 =  " & 主食あんま
                    SQL += ",H204111 =  " & 主食訪問リハ
                    SQL += ",H204112 =  " & 主食療養
                    SQL += ",H204113 =  " & 主食移送
                    SQL += ",H204114 =  " & 主食出産育児一時金
                    SQL += ",H204115 =  " & 主食葬祭費
                    ' The row's own H2042xx columns now receive the chosen ratios. The
                    ' subtractions above used the H2042xx values of HENY08003A, not these.
                    SQL += ",H204201 =  " & 構成割合医科入院
                    SQL += ",H204202 =  " & 構成割合医科入院外
                    SQL += ",H204203 =  " & 構成割合医科調剤
                    SQL += ",H204204 =  " & 構成割合医科訪問看護
                    SQL += ",H204205 =  " & 構成割合特定薬剤
                    SQL += ",H204206 =  " & 構成割合歯科
                    SQL += ",H204207 =  " & 構成割合歯科訪問看護
                    SQL += ",H204208 =  " & 構成割合柔整
                    SQL += ",H204209 =  " & 構成割合鍼灸
                    SQL += ",H204210 =  " & 構成割合あんま
                    SQL += ",H204211 =  " & 構成割合訪問リハ
                    SQL += ",H204212 =  " & 構成割合療養
                    SQL += ",H204213 =  " & 構成割合移送
                    SQL += ",H204214 =  " & 構成割合出産育児一時金
                    SQL += ",H204215 =  " & 構成割合葬祭費
                    SQL += ",H204301 =  " & 確定医科入院額
                    SQL += ",H204302 =  " & 確定医科入院外額
                    SQL += ",H204303 =  " & 確定医科調剤額
                    SQL += ",H204304 =  " & 確定医科訪問看護額
                    SQL += ",H204305 =  " & 確定特定薬剤額
                    SQL += ",H204306 =  " & 確定歯科額
                    SQL += ",H204307 =  " & 確定歯科訪問看護額
                    SQL += ",H204308 =  " & 確定柔整額
                    SQL += ",H204309 =  " & 確定鍼灸額
                    SQL += ",H204310 =  " & 確定あんま額
                    SQL += ",H204311 =  " & 確定訪問リハ額
                    SQL += ",H204312 =  " & 確定療養額
                    SQL += ",H204313 =  " & 確定移送額
                    SQL += ",H204314 =  " & 確定出産育児一時金額
                    SQL += ",H204315 =  " & 確定葬祭費額
                    ' The H2044xx and H2046xx factors are written back unchanged, so a later run
                    ' reads the same multipliers.
                    SQL += ",H204401 =  " & 主食後医療費
                    SQL += ",H204402 =  " & 主食後医療費特定
                    SQL += ",H204403 =  " & 主食後医療費入院
                    SQL += ",H204404 =  " & 主食後医療費入院特定
                    SQL += ",H204405 =  " & 主食後医療費入院外
                    SQL += ",H204406 =  " & 主食後医療費調剤
                    SQL += ",H204407 =  " & 主食後医療費調剤容易
                    SQL += ",H204408 =  " & 主食後医療費訪問看護
                    SQL += ",H204409 =  " & 主食後医療費訪問看護容易
                    SQL += ",H204410 =  " & 主食後医療費特定薬剤
                    SQL += ",H204411 =  " & 主食後歯科
                    SQL += ",H204412 =  " & 主食後歯科容易
                    SQL += ",H204413 =  " & 主食後歯科訪問看護
                    SQL += ",H204414 =  " & 主食後柔整
                    SQL += ",H204415 =  " & 主食後柔整容易
                    SQL += ",H204601 =  " & 主食後鍼灸
                    SQL += ",H204602 =  " & 主食後鍼灸容易
                    SQL += ",H204603 =  " & 主食後あんま
                    SQL += ",H204604 =  " & 主食後あんま容易
                    SQL += ",H204605 =  " & 主食後訪問リハ
                    SQL += ",H204606 =  " & 主食後訪問リハ容易
                    SQL += ",H204607 =  " & 主食後療養
                    SQL += ",H204608 =  " & 主食後療養容易
                    SQL += ",H204609 =  " & 主食後移送
                    SQL += ",H204610 =  " & 主食後移送容易
                    SQL += ",H204611 =  " & 主食後出産育児一時金
                    SQL += ",H204612 =  " & 主食後出産育児一時金容易
                    SQL += ",H204613 =  " & 主食後葬祭費
                    SQL += ",H204614 =  " & 主食後葬祭費容易
                    SQL += ",H204615 =  " & 主食後情報提供分
                    ' The H2047xx columns store the 補正 amounts; they are not read from the row
                    ' anywhere in this method.
                    SQL += ",H204701 =  " & 補正医科入院額
                    SQL += ",H204702 =  " & 補正医科入院外額
                    SQL += ",H204703 =  " & 補正医科調剤額
                    SQL += ",H204704 =  " & 補正医科訪問看護額
                    SQL += ",H204705 =  " & 補正特定薬剤額
                    SQL += ",H204706 =  " & 補正歯科額
                    SQL += ",H204707 =  " & 補正歯科訪問看護額
                    SQL += ",H204708 =  " & 補正柔整額
                    SQL += ",H204709 =  " & 補正鍼灸額
                    SQL += ",H204710 =  " & 補正あんま額
                    SQL += ",H204711 =  " & 補正訪問リハ額
                    SQL += ",H204712 =  " & 補正療養額
                    SQL += ",H204713 =  " & 補正移送額
                    SQL += ",H204714 =  " & 補正出産育児一時金額
                    SQL += ",H204715 =  " & 補正葬祭費額
                    SQL += ",H204801 =  " & 所食医科入院
                    SQL += ",H204802 =  " & 所食医科入院外
                    SQL += ",H204803 =  " & 所食医科調剤
                    SQL += ",H204804 =  " & 所食医科訪問看護
                    SQL += ",H204805 =  " & 所食特定薬剤
                    SQL += ",H204806 =  " & 所食歯科
                    SQL += ",H204807 =  " & 所食歯科訪問看護
                    SQL += ",H204808 =  " & 所食柔整
                    SQL += ",H204809 =  " & 所食鍼灸
                    SQL += ",H204810 =  " & 所食あんま
                    SQL += ",H204811 =  " & 所食訪問リハ
                    SQL += ",H204812 =  " & 所食療養
                    SQL += ",H204813 =  " & 所食移送
                    SQL += ",H204814 =  " & 所食出産育児一時金
                    SQL += ",H204815 =  " & 所食葬祭費
                    SQL += ",H204901 =  " & 所食後医療費
                    SQL += ",H204902 =  " & 所食後医療費特定
                    SQL += ",H204903 =  " & 所食後医療費入院
                    SQL += ",H204904 =  " & 所食後医療費入院特定
                    SQL += ",H204905 =  " & 所食後医療費入院外
                    SQL += ",H204906 =  " & 所食後医療費調剤
                    SQL += ",H204907 =  " & 所食後医療費調剤容易
                    SQL += ",H204908 =  " & 所食後医療費訪問看護
                    SQL += ",H204909 =  " & 所食後医療費訪問看護容易
                    SQL += ",H204910 =  " & 所食後医療費特定薬剤
                    SQL += ",H204911 =  " & 所食後歯科
                    SQL += ",H204912 =  " & 所食後歯科容易
                    SQL += ",H204913 =  " & 所食後歯科訪問看護
                    SQL += ",H204914 =  " & 所食後柔整
                    SQL += ",H204915 =  " & 所食後柔整容易
                    SQL += ",H2201 =  " & 主食計
                    SQL += ",H2203 =  " & 確定額計
                    ' H2204 is the sum of the fifteen values from H204401 through H204415.
                    SQL += ",H2204 =  " & (主食後医療費 + 主食後医療費特定 + 主食後医療費入院 + 主食後医療費入院特定 + 主食後医療費入院外 + 主食後医療費調剤 + 主食後医療費調剤容易 + 主食後医療費訪問看護 + 主食後医療費訪問看護容易 + 主食後医療費特定薬剤 + 主食後歯科 + 主食後歯科容易 + 主食後歯科訪問看護 + 主食後柔整 + 主食後柔整容易)
                    SQL += ",H2207 =  " & 補正額計
                    ' H2208 and H2209 sum the fifteen H2048xx and fifteen H2049xx values; both
                    ' groups are written back unchanged.
                    SQL += ",H2208 =  " & (所食医科入院 + 所食医科入院外 + 所食医科調剤 + 所食医科訪問看護 + 所食特定薬剤 + 所食歯科 + 所食歯科訪問看護 + 所食柔整 + 所食鍼灸 + 所食あんま + 所食訪問リハ + 所食療養 + 所食移送 + 所食出産育児一時金 + 所食葬祭費)
                    SQL += ",H2209 =  " & (所食後医療費 + 所食後医療費特定 + 所食後医療費入院 + 所食後医療費入院特定 + 所食後医療費入院外 + 所食後医療費調剤 + 所食後医療費調剤容易 + 所食後医療費訪問看護 + 所食後医療費訪問看護容易 + 所食後医療費特定薬剤 + 所食後歯科 + 所食後歯科容易 + 所食後歯科訪問看護 + 所食後柔整 + 所食後柔整容易)
                    ' H2211 stores the denominator 合計, and H2213 stores the base amount taken from
                    ' HENY071.
                    SQL += ",H2211 =  " & 合計
                    SQL += ",H2213 =  " & 主食補正率健診時有
                    ' These H22xx values are passed straight from the read row into the UPDATE.
                    SQL += ",H2214 =  " & dr("tb1_H2214")
                    ' H2217 adds 健診時額, 結果時額, 補正額計 and 参照所食後医療費計.
                    SQL += ",H2217 =  " & (健診時額 + 結果時額 + 補正額計 + 参照所食後医療費計)
                    SQL += ",H2218 =  " & dr("tb1_H2218")
                    SQL += ",H2219 =  " & dr("tb1_H2219")
                    ' PKSEQ is the only filter, so each UPDATE targets exactly the row that was
                    ' just read.
                    SQL += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"

                    ' The UPDATE is sent while dr is still positioned on the current row, one
                    ' statement per row in read order.
                    db.ExecuteSql(SQL)
                End While
            End If

            blnRet = True
        Catch ex As Exception
            ' The new exception adds the method name in front of the message and keeps the
            ' original as InnerException. Rows already passed to db.ExecuteSql before the failure
            ' are not touched again here.
            Throw New Exception("H07更23 " & ex.Message, ex)
        Finally
            ' The Nothing check covers a failure inside ExecuteSql2, where dr was never assigned.
            ' Otherwise the reader is disposed whether the loop finished or threw.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        ' Only reachable when no exception escaped, so the value returned here is True.
        Return blnRet
    End Function

End Class
