Imports System.Data.Odbc
Imports System.Web.UI.WebControls
Partial Public Class ClsCheck

    ''' <summary>
    ''' Runs the form 7-A consistency checks for one year and prefecture code. With g選択 = 0 it
    ''' checks the single current insurer; with g選択 = 1 it checks every insurer whose SEL flag is 1.
    ''' Each matching insurer row adds one column to HJERRW holding 79 check slots, each with a
    ''' code, two values and a mark. Failure is reported by exception, not by the return value.
    ''' </summary>
    Public Function H07CHK(g選択 As Integer) As Boolean
        ' objReader starts as Nothing so that the Finally block can test it. If ExecuteSql2 throws
        ' before it returns, the variable stays Nothing and Finally has nothing to dispose.
        Dim objReader As OdbcDataReader = Nothing
        ' strSQL holds the whole statement as one string. The year, the prefecture code, the
        ' insurer number and g選択 are all written straight into its WHERE text rather than passed
        ' separately.
        Dim strSQL As String = ""
        ' i is used only by the loop that prefills the thirty pHJERR slots with "0" before each
        ' row's optional values are read.
        Dim i As Integer

        strSQL = ""
        ' Every selected value gets an alias of the form tbN_COLUMN, and the reader below fetches
        ' each value by that alias, never by position. The order of the select list therefore has
        ' no effect on the results. Renaming an alias means changing every Item call that uses it.
        strSQL = "SELECT "
        ' NENDO, TUKI, TCD and HCD of tb1 fill header rows 0 to 3 of each result column, in that
        ' order.
        strSQL &= " tb1.NENDO As tb1_NENDO"
        strSQL &= ", tb1.TUKI As tb1_TUKI"
        strSQL &= ", tb1.TCD As tb1_TCD"
        strSQL &= ", tb1.HCD As tb1_HCD"
        ' H1211 and H1213 are the form-side values of EH07001 and EH07002, compared with tb4 H0052
        ' and H0074. H1211 also decides whether EH07004 carries its code: zero or below leaves it
        ' blank.
        strSQL &= ", tb1.H1211 As tb1_H1211"
        strSQL &= ", tb1.H1213 As tb1_H1213"
        ' H1022 and H1032 make up the four shares that EH07004 requires to total exactly 1. The
        ' other two are the fifteen-term H1042 sum and the tb15 sum.
        strSQL &= ", tb1.H1022 As tb1_H1022"
        strSQL &= ", tb1.H1032 As tb1_H1032"
        ' In SQL, a sum with any NULL operand is NULL. One NULL column among these fifteen makes
        ' the whole tb1_H1042 NULL rather than a partial total. The same holds for every summed or
        ' netted alias below.
        strSQL &= ", tb1.H104201+tb1.H104202+tb1.H104203+tb1.H104204+tb1.H104205+tb1.H104206+tb1.H104207+tb1.H104208+tb1.H104209+tb1.H104210+tb1.H104211+tb1.H104212+tb1.H104213+tb1.H104214+tb1.H104215 As tb1_H1042"
        ' H1021 and H1031 are the form-side values of EH07005 and EH07006, compared with the two
        ' tb5 net figures.
        strSQL &= ", tb1.H1021 As tb1_H1021"
        strSQL &= ", tb1.H1031 As tb1_H1031"
        ' H1201 is added to the tb15 H1201 to form the left side of EH07007. H1207 on the next
        ' line is one of the four values that decide whether EH07029, EH07030 and EH07079 carry a
        ' code.
        strSQL &= ", tb1.H1201 As tb1_H1201"
        strSQL &= ", tb1.H1207 As tb1_H1207"
        ' H0012 and H0016 are the denominators of p被保佔率 and p国保佔率. Their numerators are tb2 H4304
        ' and H4308.
        strSQL &= ", tb1.H0012 As tb1_H0012"
        strSQL &= ", tb1.H0016 As tb1_H0016"
        ' These sixty tb1 columns form fifteen blocks, numbered 01 to 15 by their last two digits.
        ' In each block, the H1040 column is the text whose emptiness decides the code. The H1044,
        ' H1048 and H1049 columns are the three numbers that decide the mark. Block 01 feeds
        ' EH07031, and block 15 feeds EH07045.
        strSQL &= ", tb1.H104001 As tb1_H104001"
        strSQL &= ", tb1.H104401 As tb1_H104401"
        strSQL &= ", tb1.H104801 As tb1_H104801"
        strSQL &= ", tb1.H104901 As tb1_H104901"
        strSQL &= ", tb1.H104002 As tb1_H104002"
        strSQL &= ", tb1.H104402 As tb1_H104402"
        strSQL &= ", tb1.H104802 As tb1_H104802"
        strSQL &= ", tb1.H104902 As tb1_H104902"
        strSQL &= ", tb1.H104003 As tb1_H104003"
        strSQL &= ", tb1.H104403 As tb1_H104403"
        strSQL &= ", tb1.H104803 As tb1_H104803"
        strSQL &= ", tb1.H104903 As tb1_H104903"
        strSQL &= ", tb1.H104004 As tb1_H104004"
        strSQL &= ", tb1.H104404 As tb1_H104404"
        strSQL &= ", tb1.H104804 As tb1_H104804"
        strSQL &= ", tb1.H104904 As tb1_H104904"
        strSQL &= ", tb1.H104005 As tb1_H104005"
        strSQL &= ", tb1.H104405 As tb1_H104405"
        strSQL &= ", tb1.H104805 As tb1_H104805"
        strSQL &= ", tb1.H104905 As tb1_H104905"
        strSQL &= ", tb1.H104006 As tb1_H104006"
        strSQL &= ", tb1.H104406 As tb1_H104406"
        strSQL &= ", tb1.H104806 As tb1_H104806"
        strSQL &= ", tb1.H104906 As tb1_H104906"
        strSQL &= ", tb1.H104007 As tb1_H104007"
        strSQL &= ", tb1.H104407 As tb1_H104407"
        strSQL &= ", tb1.H104807 As tb1_H104807"
        strSQL &= ", tb1.H104907 As tb1_H104907"
        strSQL &= ", tb1.H104008 As tb1_H104008"
        strSQL &= ", tb1.H104408 As tb1_H104408"
        strSQL &= ", tb1.H104808 As tb1_H104808"
        strSQL &= ", tb1.H104908 As tb1_H104908"
        strSQL &= ", tb1.H104009 As tb1_H104009"
        strSQL &= ", tb1.H104409 As tb1_H104409"
        strSQL &= ", tb1.H104809 As tb1_H104809"
        strSQL &= ", tb1.H104909 As tb1_H104909"
        strSQL &= ", tb1.H104010 As tb1_H104010"
        strSQL &= ", tb1.H104410 As tb1_H104410"
        strSQL &= ", tb1.H104810 As tb1_H104810"
        strSQL &= ", tb1.H104910 As tb1_H104910"
        strSQL &= ", tb1.H104011 As tb1_H104011"
        strSQL &= ", tb1.H104411 As tb1_H104411"
        strSQL &= ", tb1.H104811 As tb1_H104811"
        strSQL &= ", tb1.H104911 As tb1_H104911"
        strSQL &= ", tb1.H104012 As tb1_H104012"
        strSQL &= ", tb1.H104412 As tb1_H104412"
        strSQL &= ", tb1.H104812 As tb1_H104812"
        strSQL &= ", tb1.H104912 As tb1_H104912"
        strSQL &= ", tb1.H104013 As tb1_H104013"
        strSQL &= ", tb1.H104413 As tb1_H104413"
        strSQL &= ", tb1.H104813 As tb1_H104813"
        strSQL &= ", tb1.H104913 As tb1_H104913"
        strSQL &= ", tb1.H104014 As tb1_H104014"
        strSQL &= ", tb1.H104414 As tb1_H104414"
        strSQL &= ", tb1.H104814 As tb1_H104814"
        strSQL &= ", tb1.H104914 As tb1_H104914"
        strSQL &= ", tb1.H104015 As tb1_H104015"
        strSQL &= ", tb1.H104415 As tb1_H104415"
        strSQL &= ", tb1.H104815 As tb1_H104815"
        strSQL &= ", tb1.H104915 As tb1_H104915"
        ' tb2 H1191 and H2191 are compared with tb4 H0351 and H0352 in EH07003 and EH07010. Two of
        ' the four groups therefore draw one value from tb2 even though their other values come
        ' from tb1 or tb3.
        strSQL &= ", tb2.H1191 As tb2_H1191"
        strSQL &= ", tb2.H2191 As tb2_H2191"
        ' The H3 columns of tb2 feed EH07015 to EH07021. The H4 columns further down feed EH07022
        ' to EH07028. Both groups follow the same pattern as tb1 does for EH07001 to EH07007.
        strSQL &= ", tb2.H3211 As tb2_H3211"
        strSQL &= ", tb2.H3213 As tb2_H3213"
        strSQL &= ", tb2.H3191 As tb2_H3191"
        strSQL &= ", tb2.H3022 As tb2_H3022"
        strSQL &= ", tb2.H3032 As tb2_H3032"
        ' Each tb2 share sum has nine terms, H304201 to H304209 here and H404201 to H404209 below,
        ' against fifteen for tb1 and tb3. This matches the nine text blocks selected for each of
        ' the H3 and H4 groups.
        strSQL &= ", tb2.H304201+tb2.H304202+tb2.H304203+tb2.H304204+tb2.H304205+tb2.H304206+tb2.H304207+tb2.H304208+tb2.H304209 As tb2_H3042"
        strSQL &= ", tb2.H3021 As tb2_H3021"
        strSQL &= ", tb2.H3031 As tb2_H3031"
        strSQL &= ", tb2.H3201 As tb2_H3201"
        strSQL &= ", tb2.H4211 As tb2_H4211"
        strSQL &= ", tb2.H4213 As tb2_H4213"
        strSQL &= ", tb2.H4191 As tb2_H4191"
        strSQL &= ", tb2.H4022 As tb2_H4022"
        strSQL &= ", tb2.H4032 As tb2_H4032"
        strSQL &= ", tb2.H404201+tb2.H404202+tb2.H404203+tb2.H404204+tb2.H404205+tb2.H404206+tb2.H404207+tb2.H404208+tb2.H404209 As tb2_H4042"
        strSQL &= ", tb2.H4021 As tb2_H4021"
        strSQL &= ", tb2.H4031 As tb2_H4031"
        strSQL &= ", tb2.H4201 As tb2_H4201"
        ' H3207 and H4207 complete the four values tested for EH07029, EH07030 and EH07079. H4304
        ' and H4308 are the numerators of the first two ratios.
        strSQL &= ", tb2.H3207 As tb2_H3207"
        strSQL &= ", tb2.H4207 As tb2_H4207"
        strSQL &= ", tb2.H4304 As tb2_H4304"
        strSQL &= ", tb2.H4308 As tb2_H4308"
        ' tb2 text blocks are selected in two runs: H304 and H404 blocks 01 to 07 first, then
        ' blocks 08 and 09 further down. The split has no effect on the query. The slot order
        ' below decides where each block lands.
        strSQL &= ", tb2.H304001 As tb2_H304001"
        strSQL &= ", tb2.H304401 As tb2_H304401"
        strSQL &= ", tb2.H304801 As tb2_H304801"
        strSQL &= ", tb2.H304901 As tb2_H304901"
        strSQL &= ", tb2.H304002 As tb2_H304002"
        strSQL &= ", tb2.H304402 As tb2_H304402"
        strSQL &= ", tb2.H304802 As tb2_H304802"
        strSQL &= ", tb2.H304902 As tb2_H304902"
        strSQL &= ", tb2.H304003 As tb2_H304003"
        strSQL &= ", tb2.H304403 As tb2_H304403"
        strSQL &= ", tb2.H304803 As tb2_H304803"
        strSQL &= ", tb2.H304903 As tb2_H304903"
        strSQL &= ", tb2.H304004 As tb2_H304004"
        strSQL &= ", tb2.H304404 As tb2_H304404"
        strSQL &= ", tb2.H304804 As tb2_H304804"
        strSQL &= ", tb2.H304904 As tb2_H304904"
        strSQL &= ", tb2.H304005 As tb2_H304005"
        strSQL &= ", tb2.H304405 As tb2_H304405"
        strSQL &= ", tb2.H304805 As tb2_H304805"
        strSQL &= ", tb2.H304905 As tb2_H304905"
        strSQL &= ", tb2.H304006 As tb2_H304006"
        strSQL &= ", tb2.H304406 As tb2_H304406"
        strSQL &= ", tb2.H304806 As tb2_H304806"
        strSQL &= ", tb2.H304906 As tb2_H304906"
        strSQL &= ", tb2.H304007 As tb2_H304007"
        strSQL &= ", tb2.H304407 As tb2_H304407"
        strSQL &= ", tb2.H304807 As tb2_H304807"
        strSQL &= ", tb2.H304907 As tb2_H304907"
        strSQL &= ", tb2.H404001 As tb2_H404001"
        strSQL &= ", tb2.H404401 As tb2_H404401"
        strSQL &= ", tb2.H404801 As tb2_H404801"
        strSQL &= ", tb2.H404901 As tb2_H404901"
        strSQL &= ", tb2.H404002 As tb2_H404002"
        strSQL &= ", tb2.H404402 As tb2_H404402"
        strSQL &= ", tb2.H404802 As tb2_H404802"
        strSQL &= ", tb2.H404902 As tb2_H404902"
        strSQL &= ", tb2.H404003 As tb2_H404003"
        strSQL &= ", tb2.H404403 As tb2_H404403"
        strSQL &= ", tb2.H404803 As tb2_H404803"
        strSQL &= ", tb2.H404903 As tb2_H404903"
        strSQL &= ", tb2.H404004 As tb2_H404004"
        strSQL &= ", tb2.H404404 As tb2_H404404"
        strSQL &= ", tb2.H404804 As tb2_H404804"
        strSQL &= ", tb2.H404904 As tb2_H404904"
        strSQL &= ", tb2.H404005 As tb2_H404005"
        strSQL &= ", tb2.H404405 As tb2_H404405"
        strSQL &= ", tb2.H404805 As tb2_H404805"
        strSQL &= ", tb2.H404905 As tb2_H404905"
        strSQL &= ", tb2.H404006 As tb2_H404006"
        strSQL &= ", tb2.H404406 As tb2_H404406"
        strSQL &= ", tb2.H404806 As tb2_H404806"
        strSQL &= ", tb2.H404906 As tb2_H404906"
        strSQL &= ", tb2.H404007 As tb2_H404007"
        strSQL &= ", tb2.H404407 As tb2_H404407"
        strSQL &= ", tb2.H404807 As tb2_H404807"
        strSQL &= ", tb2.H404907 As tb2_H404907"
        ' tb2 blocks 08 and 09 of the H3 and H4 groups land in slots 74 to 77 as EH07069 to
        ' EH07072, after tb3 blocks 08 and 09.
        strSQL &= ", tb2.H304008 As tb2_H304008"
        strSQL &= ", tb2.H304408 As tb2_H304408"
        strSQL &= ", tb2.H304808 As tb2_H304808"
        strSQL &= ", tb2.H304908 As tb2_H304908"
        strSQL &= ", tb2.H304009 As tb2_H304009"
        strSQL &= ", tb2.H304409 As tb2_H304409"
        strSQL &= ", tb2.H304809 As tb2_H304809"
        strSQL &= ", tb2.H304909 As tb2_H304909"
        strSQL &= ", tb2.H404008 As tb2_H404008"
        strSQL &= ", tb2.H404408 As tb2_H404408"
        strSQL &= ", tb2.H404808 As tb2_H404808"
        strSQL &= ", tb2.H404908 As tb2_H404908"
        strSQL &= ", tb2.H404009 As tb2_H404009"
        strSQL &= ", tb2.H404409 As tb2_H404409"
        strSQL &= ", tb2.H404809 As tb2_H404809"
        strSQL &= ", tb2.H404909 As tb2_H404909"
        ' H0023 and H4310 form the third ratio, p老人佔率. H0023 also blanks the EH07079 code when it
        ' is 0.
        strSQL &= ", tb2.H0023 As tb2_H0023"
        strSQL &= ", tb2.H4310 As tb2_H4310"
        ' tb3 plays the same part for the H2 group that tb1 plays for H1. H2211, H2213, the
        ' shares, H2021, H2031 and H2201 feed EH07008, EH07009 and EH07011 to EH07014.
        strSQL &= ", tb3.H2211 As tb3_H2211"
        strSQL &= ", tb3.H2213 As tb3_H2213"
        strSQL &= ", tb3.H2022 As tb3_H2022"
        strSQL &= ", tb3.H2032 As tb3_H2032"
        strSQL &= ", tb3.H204201+tb3.H204202+tb3.H204203+tb3.H204204+tb3.H204205+tb3.H204206+tb3.H204207+tb3.H204208+tb3.H204209+tb3.H204210+tb3.H204211+tb3.H204212+tb3.H204213+tb3.H204214+tb3.H204215 As tb3_H2042"
        strSQL &= ", tb3.H2021 As tb3_H2021"
        strSQL &= ", tb3.H2031 As tb3_H2031"
        strSQL &= ", tb3.H2201 As tb3_H2201"
        strSQL &= ", tb3.H2207 As tb3_H2207"
        ' tb3 text blocks 01 to 07 feed EH07046 to EH07052, blocks 08 and 09 feed EH07067 and
        ' EH07068, and blocks 10 to 15 feed EH07073 to EH07078.
        strSQL &= ", tb3.H204001 As tb3_H204001"
        strSQL &= ", tb3.H204401 As tb3_H204401"
        strSQL &= ", tb3.H204801 As tb3_H204801"
        strSQL &= ", tb3.H204901 As tb3_H204901"
        strSQL &= ", tb3.H204002 As tb3_H204002"
        strSQL &= ", tb3.H204402 As tb3_H204402"
        strSQL &= ", tb3.H204802 As tb3_H204802"
        strSQL &= ", tb3.H204902 As tb3_H204902"
        strSQL &= ", tb3.H204003 As tb3_H204003"
        strSQL &= ", tb3.H204403 As tb3_H204403"
        strSQL &= ", tb3.H204803 As tb3_H204803"
        strSQL &= ", tb3.H204903 As tb3_H204903"
        strSQL &= ", tb3.H204004 As tb3_H204004"
        strSQL &= ", tb3.H204404 As tb3_H204404"
        strSQL &= ", tb3.H204804 As tb3_H204804"
        strSQL &= ", tb3.H204904 As tb3_H204904"
        strSQL &= ", tb3.H204005 As tb3_H204005"
        strSQL &= ", tb3.H204405 As tb3_H204405"
        strSQL &= ", tb3.H204805 As tb3_H204805"
        strSQL &= ", tb3.H204905 As tb3_H204905"
        strSQL &= ", tb3.H204006 As tb3_H204006"
        strSQL &= ", tb3.H204406 As tb3_H204406"
        strSQL &= ", tb3.H204806 As tb3_H204806"
        strSQL &= ", tb3.H204906 As tb3_H204906"
        strSQL &= ", tb3.H204007 As tb3_H204007"
        strSQL &= ", tb3.H204407 As tb3_H204407"
        strSQL &= ", tb3.H204807 As tb3_H204807"
        strSQL &= ", tb3.H204907 As tb3_H204907"
        strSQL &= ", tb3.H204008 As tb3_H204008"
        strSQL &= ", tb3.H204408 As tb3_H204408"
        strSQL &= ", tb3.H204808 As tb3_H204808"
        strSQL &= ", tb3.H204908 As tb3_H204908"
        strSQL &= ", tb3.H204009 As tb3_H204009"
        strSQL &= ", tb3.H204409 As tb3_H204409"
        strSQL &= ", tb3.H204809 As tb3_H204809"
        strSQL &= ", tb3.H204909 As tb3_H204909"
        strSQL &= ", tb3.H204010 As tb3_H204010"
        strSQL &= ", tb3.H204410 As tb3_H204410"
        strSQL &= ", tb3.H204810 As tb3_H204810"
        strSQL &= ", tb3.H204910 As tb3_H204910"
        strSQL &= ", tb3.H204011 As tb3_H204011"
        strSQL &= ", tb3.H204411 As tb3_H204411"
        strSQL &= ", tb3.H204811 As tb3_H204811"
        strSQL &= ", tb3.H204911 As tb3_H204911"
        strSQL &= ", tb3.H204012 As tb3_H204012"
        strSQL &= ", tb3.H204412 As tb3_H204412"
        strSQL &= ", tb3.H204812 As tb3_H204812"
        strSQL &= ", tb3.H204912 As tb3_H204912"
        strSQL &= ", tb3.H204013 As tb3_H204013"
        strSQL &= ", tb3.H204413 As tb3_H204413"
        strSQL &= ", tb3.H204813 As tb3_H204813"
        strSQL &= ", tb3.H204913 As tb3_H204913"
        strSQL &= ", tb3.H204014 As tb3_H204014"
        strSQL &= ", tb3.H204414 As tb3_H204414"
        strSQL &= ", tb3.H204814 As tb3_H204814"
        strSQL &= ", tb3.H204914 As tb3_H204914"
        strSQL &= ", tb3.H204015 As tb3_H204015"
        strSQL &= ", tb3.H204415 As tb3_H204415"
        strSQL &= ", tb3.H204815 As tb3_H204815"
        strSQL &= ", tb3.H204915 As tb3_H204915"
        ' The twelve tb4 columns form four triples, one per group. Each triple is compared with
        ' that group's H..211, H..213 and H..191 values. The first triple meets tb1 H1211, tb1
        ' H1213 and tb2 H1191, and the last meets tb2 H4211, H4213 and H4191.
        strSQL &= ", tb4.H0052 As tb4_H0052"
        strSQL &= ", tb4.H0074 As tb4_H0074"
        strSQL &= ", tb4.H0351 As tb4_H0351"
        strSQL &= ", tb4.H0112 As tb4_H0112"
        strSQL &= ", tb4.H0184 As tb4_H0184"
        strSQL &= ", tb4.H0352 As tb4_H0352"
        strSQL &= ", tb4.H0212 As tb4_H0212"
        strSQL &= ", tb4.H0284 As tb4_H0284"
        strSQL &= ", tb4.H0353 As tb4_H0353"
        strSQL &= ", tb4.H0292 As tb4_H0292"
        strSQL &= ", tb4.H0314 As tb4_H0314"
        strSQL &= ", tb4.H0354 As tb4_H0354"
        ' Each W alias is a net figure. In each pair, the column ending in 4 is subtracted from
        ' the column ending in 1. For example, (100-10)+(50-5)+(20-0) gives 155.
        strSQL &= ", tb5.H0011-tb5.H0014+tb5.H0071-tb5.H0074+tb5.H0171-tb5.H0174 As tb5_H0011W"
        ' H0031W nets five pairs: H0031 and H0034, H0051 and H0054, H0091 and H0094, H0111 and
        ' H0114, H0161 and H0164. For example, (40-4)+(30-0)+(10-1)+(5-5)+(2-0) gives 36+30+9+0+2
        ' = 77.
        strSQL &= ", tb5.H0031-tb5.H0034+tb5.H0051-tb5.H0054+tb5.H0091-tb5.H0094+tb5.H0111-tb5.H0114+tb5.H0161-tb5.H0164 As tb5_H0031W"
        ' H1501W nets one pair for each of the four leading digits 1 to 4, the column ending in
        ' 501 less the one ending in 504. The same expression is taken from tb9, tb10 and tb16.
        strSQL &= ", tb6.H1501-tb6.H1504+tb6.H2501-tb6.H2504+tb6.H3501-tb6.H3504+tb6.H4501-tb6.H4504 As tb6_H1501W"
        ' tb7's fifteen-term share sum becomes pA211, the extra term in EH07011. Its H2201 on the
        ' next line is added to tb3 H2201 for the left side of EH07014.
        strSQL &= ", tb7.H204201+tb7.H204202+tb7.H204203+tb7.H204204+tb7.H204205+tb7.H204206+tb7.H204207+tb7.H204208+tb7.H204209+tb7.H204210+tb7.H204211+tb7.H204212+tb7.H204213+tb7.H204214+tb7.H204215 As tb7_H2042"
        strSQL &= ", tb7.H2201 As tb7_H2201"
        ' tb8's two net figures become pA213 and pA214. They are compared with tb3 H2021 and H2031
        ' in EH07012 and EH07013.
        strSQL &= ", tb8.H0011-tb8.H0014+tb8.H0071-tb8.H0074+tb8.H0171-tb8.H0174 As tb8_H0011W"
        strSQL &= ", tb8.H0031-tb8.H0034+tb8.H0051-tb8.H0054+tb8.H0091-tb8.H0094+tb8.H0111-tb8.H0114+tb8.H0161-tb8.H0164 As tb8_H0031W"
        ' The tb9 and tb10 net figures are only used together, as their sum pA263 on the right
        ' side of EH07014.
        strSQL &= ", tb9.H1501-tb9.H1504+tb9.H2501-tb9.H2504+tb9.H3501-tb9.H3504+tb9.H4501-tb9.H4504 As tb9_H1501W"
        strSQL &= ", tb10.H1501-tb10.H1504+tb10.H2501-tb10.H2504+tb10.H3501-tb10.H3504+tb10.H4501-tb10.H4504 As tb10_H1501W"
        ' tb11's two net figures and tb12's H1141W feed EH07019 to EH07021 for the H3 group.
        ' H1141W nets the pairs ending in 141 and 144 across the four leading digits.
        strSQL &= ", tb11.H0011-tb11.H0014+tb11.H0071-tb11.H0074+tb11.H0171-tb11.H0174 As tb11_H0011W"
        strSQL &= ", tb11.H0031-tb11.H0034+tb11.H0051-tb11.H0054+tb11.H0091-tb11.H0094+tb11.H0111-tb11.H0114+tb11.H0161-tb11.H0164 As tb11_H0031W"
        strSQL &= ", tb12.H1141-tb12.H1144+tb12.H2141-tb12.H2144+tb12.H3141-tb12.H3144+tb12.H4141-tb12.H4144 As tb12_H1141W"
        ' tb13's two net figures and tb14's H1141W feed EH07026 to EH07028 for the H4 group, the
        ' same way tb11 and tb12 serve H3.
        strSQL &= ", tb13.H0011-tb13.H0014+tb13.H0071-tb13.H0074+tb13.H0171-tb13.H0174 As tb13_H0011W"
        strSQL &= ", tb13.H0031-tb13.H0034+tb13.H0051-tb13.H0054+tb13.H0091-tb13.H0094+tb13.H0111-tb13.H0114+tb13.H0161-tb13.H0164 As tb13_H0031W"
        strSQL &= ", tb14.H1141-tb14.H1144+tb14.H2141-tb14.H2144+tb14.H3141-tb14.H3144+tb14.H4141-tb14.H4144 As tb14_H1141W"
        ' tb15 contributes two values. Its fifteen-term share sum is added into EH07004 as pA111,
        ' and its H1201 is added to tb1 H1201 for EH07007.
        strSQL &= ", tb15.H104201+tb15.H104202+tb15.H104203+tb15.H104204+tb15.H104205+tb15.H104206+tb15.H104207+tb15.H104208+tb15.H104209+tb15.H104210+tb15.H104211+tb15.H104212+tb15.H104213+tb15.H104214+tb15.H104215 As tb15_H1042"
        strSQL &= ", tb15.H1201 As tb15_H1201"
        ' tb16's net figure is added to tb6's to form pA163, the right side of EH07007.
        strSQL &= ", tb16.H1501-tb16.H1504+tb16.H2501-tb16.H2504+tb16.H3501-tb16.H3504+tb16.H4501-tb16.H4504 As tb16_H1501W"
        ' HENY08001 drives the query. Every other table is matched to it on year, prefecture code
        ' and insurer code, so there is at most one result column per tb1 row.
        strSQL &= " FROM HENY08001 As tb1 "
        ' Every LEFT JOIN table is optional. When its row is missing, all of its columns come back
        ' as NULL, and so does every expression built from them. They are later counted as zero.
        strSQL &= " LEFT JOIN HENY071 As tb4"
        ' Each join matches on the same three keys. The row count stays at one per tb1 row only
        ' while each joined table holds at most one row per year, TCD and HCD. A second matching
        ' row would repeat the tb1 row, and the loop would then append a second column for the
        ' same insurer.
        strSQL &= " ON(tb4.NENDO=tb1.NENDO AND tb4.TCD=tb1.TCD AND tb4.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY091 As tb5"
        strSQL &= " ON(tb5.NENDO=tb1.NENDO AND tb5.TCD=tb1.TCD AND tb5.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY09F12 As tb6"
        strSQL &= " ON(tb6.NENDO=tb1.NENDO AND tb6.TCD=tb1.TCD AND tb6.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY08003A As tb7"
        strSQL &= " ON(tb7.NENDO=tb1.NENDO AND tb7.TCD=tb1.TCD AND tb7.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY0912 As tb8"
        strSQL &= " ON(tb8.NENDO=tb1.NENDO AND tb8.TCD=tb1.TCD AND tb8.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY09F22 As tb9"
        strSQL &= " ON(tb9.NENDO=tb1.NENDO AND tb9.TCD=tb1.TCD AND tb9.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY092F22 As tb10"
        strSQL &= " ON(tb10.NENDO=tb1.NENDO AND tb10.TCD=tb1.TCD AND tb10.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY0913 As tb11"
        strSQL &= " ON(tb11.NENDO=tb1.NENDO AND tb11.TCD=tb1.TCD AND tb11.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY09F32 As tb12"
        strSQL &= " ON(tb12.NENDO=tb1.NENDO AND tb12.TCD=tb1.TCD AND tb12.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY0914 As tb13"
        strSQL &= " ON(tb13.NENDO=tb1.NENDO AND tb13.TCD=tb1.TCD AND tb13.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY09F42 As tb14"
        strSQL &= " ON(tb14.NENDO=tb1.NENDO AND tb14.TCD=tb1.TCD AND tb14.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY08001A As tb15"
        strSQL &= " ON(tb15.NENDO=tb1.NENDO AND tb15.TCD=tb1.TCD AND tb15.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY092F12 As tb16"
        strSQL &= " ON(tb16.NENDO=tb1.NENDO AND tb16.TCD=tb1.TCD AND tb16.HCD=tb1.HCD)"
        ' These INNER JOINs come after the LEFT JOINs, but they still drop any tb1 row that has no
        ' matching HENY08002 or HENY08003 row. Such an insurer gets no result column at all,
        ' rather than a column of failed checks.
        strSQL &= " INNER JOIN HENY08002 As tb2 On tb1.NENDO =  tb2.NENDO AND tb1.TCD =  tb2.TCD AND tb1.HCD =  tb2.HCD"
        ' Every join condition refers only to tb1 and the joined table. Placing these INNER JOINs
        ' after the LEFT JOINs therefore changes neither which rows survive nor the values they
        ' carry.
        strSQL &= " INNER JOIN HENY08003 As tb3 On tb1.NENDO =  tb3.NENDO AND tb1.TCD =  tb3.TCD AND tb1.HCD =  tb3.HCD"
        ' SQL binds AND tighter than OR, so rows are selected when either (HCD equals the current
        ' insurer number and g選択 is 0) or (that insurer's SEL in 保険者マスタ is 1 and g選択 is 1). Any
        ' other g選択 value matches no rows. The scalar subquery expects at most one master row per
        ' TCD and HCD. In both modes HCD must also fall between 1 and 299, so an insurer number
        ' outside that range returns nothing, even when it is asked for directly.
        strSQL &= " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 001 AND 299 "

        H07CHK = False
        ' Everything from running the query to writing the last mark is inside Try. A failure in
        ' any late-bound comparison or conversion below therefore surfaces as the wrapped
        ' exception, not as a partial column being skipped.
        Try
            ' The reader returned by ExecuteSql2 is read forward once. Every value for a column is
            ' taken from the current row before Read moves on.
            objReader = dbj.ExecuteSql2(strSQL)
            ' With no matching rows, nothing is appended, OUTCNT is left unchanged, and the method
            ' still returns True.
            If objReader.HasRows Then

                ' One pass of this loop builds one complete result column. It gathers the thirty
                ' optional values, derives the compared figures and ratios, widens HJERRW, and
                ' then fills rows 0 to 324 of the new column.
                Do While objReader.Read
                    Dim DPG番号 As DateTime = objReader.Item("tb1_NENDO")
                    ' There are thirty slots, one per value taken from a LEFT JOIN table. Each is
                    ' prefilled with "0", so an unmatched row leaves zero instead of DBNull. Val
                    ' turns each slot back into a number further down.
                    Dim pHJERR(29) As String
                    ' Slot numbers follow the order in which the LEFT JOIN values are read below:
                    ' tb4 in slots 0 to 11, tb5 in 12 and 13, tb6 in 14, and so on up to tb16 in
                    ' slot 29.
                    For i = 0 To 29
                        pHJERR(i) = "0"
                    Next
                    If objReader.HasRows = True Then
                        ' Each non-null value is stored as text and turned back into a number by
                        ' Val further down. Every optional value therefore passes through a string
                        ' before it is compared or displayed.
                        If Not IsDBNull(objReader.Item("tb4_H0052")) Then
                            pHJERR(0) = objReader.Item("tb4_H0052")
                        End If
                        If Not IsDBNull(objReader.Item("tb4_H0074")) Then
                            pHJERR(1) = objReader.Item("tb4_H0074")
                        End If
                        If Not IsDBNull(objReader.Item("tb4_H0351")) Then
                            pHJERR(2) = objReader.Item("tb4_H0351")
                        End If
                        If Not IsDBNull(objReader.Item("tb4_H0112")) Then
                            pHJERR(3) = objReader.Item("tb4_H0112")
                        End If
                        If Not IsDBNull(objReader.Item("tb4_H0184")) Then
                            pHJERR(4) = objReader.Item("tb4_H0184")
                        End If
                        If Not IsDBNull(objReader.Item("tb4_H0352")) Then
                            pHJERR(5) = objReader.Item("tb4_H0352")
                        End If
                        If Not IsDBNull(objReader.Item("tb4_H0212")) Then
                            pHJERR(6) = objReader.Item("tb4_H0212")
                        End If
                        If Not IsDBNull(objReader.Item("tb4_H0284")) Then
                            pHJERR(7) = objReader.Item("tb4_H0284")
                        End If
                        If Not IsDBNull(objReader.Item("tb4_H0353")) Then
                            pHJERR(8) = objReader.Item("tb4_H0353")
                        End If
                        If Not IsDBNull(objReader.Item("tb4_H0292")) Then
                            pHJERR(9) = objReader.Item("tb4_H0292")
                        End If
                        If Not IsDBNull(objReader.Item("tb4_H0314")) Then
                            pHJERR(10) = objReader.Item("tb4_H0314")
                        End If
                        If Not IsDBNull(objReader.Item("tb4_H0354")) Then
                            pHJERR(11) = objReader.Item("tb4_H0354")
                        End If
                        ' Slots 12 and 13 hold tb5's net figures, and slot 14 holds tb6's. Slots
                        ' 15 to 29 then follow the select order for tb7 to tb16.
                        If Not IsDBNull(objReader.Item("tb5_H0011W")) Then
                            pHJERR(12) = objReader.Item("tb5_H0011W")
                        End If
                        If Not IsDBNull(objReader.Item("tb5_H0031W")) Then
                            pHJERR(13) = objReader.Item("tb5_H0031W")
                        End If
                        If Not IsDBNull(objReader.Item("tb6_H1501W")) Then
                            pHJERR(14) = objReader.Item("tb6_H1501W")
                        End If
                        If Not IsDBNull(objReader.Item("tb7_H2042")) Then
                            pHJERR(15) = objReader.Item("tb7_H2042")
                        End If
                        If Not IsDBNull(objReader.Item("tb7_H2201")) Then
                            pHJERR(16) = objReader.Item("tb7_H2201")
                        End If
                        If Not IsDBNull(objReader.Item("tb8_H0011W")) Then
                            pHJERR(17) = objReader.Item("tb8_H0011W")
                        End If
                        If Not IsDBNull(objReader.Item("tb8_H0031W")) Then
                            pHJERR(18) = objReader.Item("tb8_H0031W")
                        End If
                        ' Slots 19 and 20 hold the tb9 and tb10 net figures, which are only ever
                        ' added together.
                        If Not IsDBNull(objReader.Item("tb9_H1501W")) Then
                            pHJERR(19) = objReader.Item("tb9_H1501W")
                        End If
                        If Not IsDBNull(objReader.Item("tb10_H1501W")) Then
                            pHJERR(20) = objReader.Item("tb10_H1501W")
                        End If
                        If Not IsDBNull(objReader.Item("tb11_H0011W")) Then
                            pHJERR(21) = objReader.Item("tb11_H0011W")
                        End If
                        If Not IsDBNull(objReader.Item("tb11_H0031W")) Then
                            pHJERR(22) = objReader.Item("tb11_H0031W")
                        End If
                        If Not IsDBNull(objReader.Item("tb12_H1141W")) Then
                            pHJERR(23) = objReader.Item("tb12_H1141W")
                        End If
                        If Not IsDBNull(objReader.Item("tb13_H0011W")) Then
                            pHJERR(24) = objReader.Item("tb13_H0011W")
                        End If
                        If Not IsDBNull(objReader.Item("tb13_H0031W")) Then
                            pHJERR(25) = objReader.Item("tb13_H0031W")
                        End If
                        If Not IsDBNull(objReader.Item("tb14_H1141W")) Then
                            pHJERR(26) = objReader.Item("tb14_H1141W")
                        End If

                        ' tb15 and tb16 fill the last three slots, 27 to 29, even though their
                        ' values feed EH07004 and EH07007, which come early in the result column.
                        If Not IsDBNull(objReader.Item("tb15_H1042")) Then
                            pHJERR(27) = objReader.Item("tb15_H1042")
                        End If
                        If Not IsDBNull(objReader.Item("tb15_H1201")) Then
                            pHJERR(28) = objReader.Item("tb15_H1201")
                        End If
                        If Not IsDBNull(objReader.Item("tb16_H1501W")) Then
                            pHJERR(29) = objReader.Item("tb16_H1501W")
                        End If
                    End If
                    ' Slot numbers follow the order of the reads above, not the variable names.
                    ' pA111 comes from slot 27 (tb15), pA113 and pA114 from 12 and 13 (tb5), pA411
                    ' to pA414 from 24 to 26, and pH0052 to pH0354 from 0 to 11.
                    Dim pH0052 As Decimal = Val(pHJERR(0))
                    ' Slots 0 to 2 give the first tb4 triple. It is compared in EH07001 and
                    ' EH07002 with tb1 values, and in EH07003 with a tb2 value.
                    Dim pH0074 As Decimal = Val(pHJERR(1))
                    Dim pH0351 As Decimal = Val(pHJERR(2))
                    Dim pA111 As Decimal = Val(pHJERR(27))
                    ' pA113 and pA114 are the right sides of EH07005 and EH07006. Either one is 0
                    ' when tb5 has no row.
                    Dim pA113 As Decimal = Val(pHJERR(12))
                    Dim pA114 As Decimal = Val(pHJERR(13))
                    ' tb1_H1201 here and tb3_H2201 below are read directly, with no DBNull
                    ' fallback. Only the joined-table term added to each one defaults to zero.
                    Dim pA1201 As Decimal = objReader.Item("tb1_H1201") + Val(pHJERR(28))
                    ' Both sides of EH07007 combine two sources. For example, 500 plus a tb15
                    ' value of 20 is compared with tb6 480 plus tb16 40, so both sides are 520 and
                    ' the mark is ○. A missing tb15 or tb16 row adds 0.
                    Dim pA163 As Decimal = Val(pHJERR(14)) + Val(pHJERR(29))
                    ' Slots 3 to 5 give the second tb4 triple, used in EH07008 to EH07010. pA211
                    ' to pA214 below serve EH07011 to EH07013.
                    Dim pH0112 As Decimal = Val(pHJERR(3))
                    Dim pH0184 As Decimal = Val(pHJERR(4))
                    Dim pH0352 As Decimal = Val(pHJERR(5))
                    Dim pA211 As Decimal = Val(pHJERR(15))
                    Dim pA213 As Decimal = Val(pHJERR(17))
                    Dim pA214 As Decimal = Val(pHJERR(18))
                    ' This uses the same pattern for EH07014. tb3 plus the tb7 term is compared
                    ' with the combined tb9 and tb10 net figures.
                    Dim pA2201 As Decimal = objReader.Item("tb3_H2201") + Val(pHJERR(16))
                    Dim pA263 As Decimal = Val(pHJERR(19)) + Val(pHJERR(20))
                    ' Slots 6 to 8 give the third tb4 triple, used in EH07015 to EH07017. pA311
                    ' and pA313 come from tb11, and pA314 comes from tb12 in slot 23.
                    Dim pH0212 As Decimal = Val(pHJERR(6))
                    Dim pH0284 As Decimal = Val(pHJERR(7))
                    Dim pH0353 As Decimal = Val(pHJERR(8))
                    Dim pA311 As Decimal = Val(pHJERR(21))
                    Dim pA313 As Decimal = Val(pHJERR(22))
                    Dim pA314 As Decimal = Val(pHJERR(23))
                    ' Slots 9 to 11 give the last tb4 triple, used in EH07022 to EH07024. pA411
                    ' and pA413 come from tb13, and pA414 comes from tb14, for EH07026 to EH07028.
                    Dim pH0292 As Decimal = Val(pHJERR(9))
                    Dim pH0314 As Decimal = Val(pHJERR(10))
                    Dim pH0354 As Decimal = Val(pHJERR(11))
                    Dim pA411 As Decimal = Val(pHJERR(24))
                    Dim pA413 As Decimal = Val(pHJERR(25))
                    Dim pA414 As Decimal = Val(pHJERR(26))
                    ' Each ratio falls back to 0 when its denominator is 0, which avoids a
                    ' division by zero. VB's / operator does not truncate, so 3 / 200 gives 0.015,
                    ' not 0.
                    Dim p被保佔率 As Decimal = If(objReader.Item("tb1_H0012") <> 0, objReader.Item("tb2_H4304") / objReader.Item("tb1_H0012"), 0)
                    ' p国保佔率 divides tb2 H4308 by tb1 H0016 and is reported by EH07030. p老人佔率
                    ' divides tb2 H4310 by tb2 H0023 and is reported by EH07079.
                    Dim p国保佔率 As Decimal = If(objReader.Item("tb1_H0016") <> 0, objReader.Item("tb2_H4308") / objReader.Item("tb1_H0016"), 0)
                    Dim p老人佔率 As Decimal = If(objReader.Item("tb2_H0023") <> 0, objReader.Item("tb2_H4310") / objReader.Item("tb2_H0023"), 0)

                    ' HJERRW and OUTCNT belong to the class and are only appended to here; each
                    ' insurer row adds one column. ReDim Preserve can resize only the last
                    ' dimension, so the first must stay at 400. Because OUTCNT is incremented
                    ' before use, the first row written lands at one past its value on entry.
                    OUTCNT += 1
                    ' ReDim Preserve allocates an array one column wider and copies the earlier
                    ' columns into it. Columns written for earlier rows of this loop are therefore
                    ' kept.
                    ReDim Preserve HJERRW(400, OUTCNT)

                    ' Layout of one result column: 0 holds the year, 1 the month, 2 TCD, 3 HCD, 4
                    ' the fixed value 20, and 5 the form name. Check slots run from 6 to 84. For
                    ' slot k, the code is at k, the form-side value at k+80, the compared value at
                    ' k+160 and the mark at k+240. EH07001 uses 6, 86, 166 and 246; the last slot,
                    ' 84, puts its mark at 324.
                    HJERRW(0, OUTCNT) = objReader.Item("tb1_NENDO")
                    ' Only the month has a DBNull fallback, and it becomes an empty string. Year,
                    ' TCD and HCD are copied as read.
                    If Not IsDBNull(objReader.Item("tb1_TUKI")) Then
                        HJERRW(1, OUTCNT) = objReader.Item("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    ' TCD and HCD go into rows 2 and 3 exactly as the reader returns them, with no
                    ' formatting.
                    HJERRW(2, OUTCNT) = objReader.Item("tb1_TCD")
                    HJERRW(3, OUTCNT) = objReader.Item("tb1_HCD")
                    HJERRW(4, OUTCNT) = 20
                    ' Row 5 carries the same form name in every column this method writes. It
                    ' labels the 79 check slots that follow.
                    HJERRW(5, OUTCNT) = "様式第７－Ａ"
                    ' From here on, every check writes all four of its rows (code, form-side
                    ' value, compared value and mark), whether or not its code ends up blank.
                    HJERRW(6, OUTCNT) = "EH07001"
                    ' Adding 0 makes the late-bound expression numeric, so the equality below
                    ' compares numbers. The "#,0" format shows no decimals, so 1234567.6 displays
                    ' as 1,234,568, but the mark uses the full value.
                    HJERRW(86, OUTCNT) = Val(objReader.Item("tb1_H1211") + 0).ToString("#,0")
                    HJERRW(166, OUTCNT) = Val(pH0052).ToString("#,0")
                    ' When the tb4 row is missing, pH0052 is 0. A tb1 H1211 of 1200 then gives ×,
                    ' and only an H1211 of 0 gives ○.
                    HJERRW(246, OUTCNT) = If(objReader.Item("tb1_H1211") + 0 = pH0052, "○", "×")
                    HJERRW(7, OUTCNT) = "EH07002"
                    HJERRW(87, OUTCNT) = Val(objReader.Item("tb1_H1213") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(pH0074).ToString("#,0")
                    ' EH07002 and EH07003 follow the same pattern, with H1213 against pH0074 and
                    ' tb2 H1191 against pH0351.
                    HJERRW(247, OUTCNT) = If(objReader.Item("tb1_H1213") + 0 = pH0074, "○", "×")
                    HJERRW(8, OUTCNT) = "EH07003"
                    HJERRW(88, OUTCNT) = Val(objReader.Item("tb2_H1191") + 0).ToString("#,0")
                    HJERRW(168, OUTCNT) = Val(pH0351).ToString("#,0")
                    HJERRW(248, OUTCNT) = If(objReader.Item("tb2_H1191") + 0 = pH0351, "○", "×")
                    ' An empty code marks the check as not applicable, here when H1211 is zero or
                    ' below. The values and the mark are still written in that case.
                    HJERRW(9, OUTCNT) = If(objReader.Item("tb1_H1211") <= 0, "", "EH07004")
                    ' The four shares must total exactly 1. The display is rounded to four
                    ' decimals, but the comparison is not. 0.3333+0.3333+0.3334 gives ○, while
                    ' 0.333+0.333+0.333 = 0.999 gives ×. A total of 0.99999 displays as 1.0000
                    ' next to ×.
                    HJERRW(89, OUTCNT) = Val(objReader.Item("tb1_H1022") + objReader.Item("tb1_H1032") + objReader.Item("tb1_H1042") + pA111).ToString("#,0.0000")
                    ' The compared value is the constant 1, shown as 1.0000.
                    HJERRW(169, OUTCNT) = Val(1).ToString("#,0.0000")
                    ' For example, shares of 0.5, 0.3 and 0.1 plus a tb15 sum of 0.1 total 1 and
                    ' give ○. If tb15 has no row, pA111 is 0, the total is 0.9, and the mark is ×.
                    HJERRW(249, OUTCNT) = If(objReader.Item("tb1_H1022") + objReader.Item("tb1_H1032") + objReader.Item("tb1_H1042") + pA111 = 1, "○", "×")
                    HJERRW(10, OUTCNT) = "EH07005"
                    HJERRW(90, OUTCNT) = Val(objReader.Item("tb1_H1021") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(pA113).ToString("#,0")
                    ' EH07005 compares tb1 H1021 with the tb5 net figure H0011W. For example, an
                    ' H1021 of 300 against a net figure of 290 gives ×.
                    HJERRW(250, OUTCNT) = If(objReader.Item("tb1_H1021") + 0 = pA113, "○", "×")
                    HJERRW(11, OUTCNT) = "EH07006"
                    HJERRW(91, OUTCNT) = Val(objReader.Item("tb1_H1031") + 0).ToString("#,0")
                    HJERRW(171, OUTCNT) = Val(pA114).ToString("#,0")
                    ' EH07006 does the same with tb1 H1031 and the five-pair tb5 net figure
                    ' H0031W.
                    HJERRW(251, OUTCNT) = If(objReader.Item("tb1_H1031") + 0 = pA114, "○", "×")

                    HJERRW(12, OUTCNT) = "EH07007"
                    HJERRW(92, OUTCNT) = Val(pA1201).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(pA163).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(pA1201 = pA163, "○", "×")

                    HJERRW(13, OUTCNT) = "EH07008"
                    ' EH07008 to EH07010 repeat EH07001 to EH07003 for the H2 group. They set tb3
                    ' H2211, tb3 H2213 and tb2 H2191 against the second tb4 triple.
                    HJERRW(93, OUTCNT) = Val(objReader.Item("tb3_H2211") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(pH0112).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(objReader.Item("tb3_H2211") + 0 = pH0112, "○", "×")
                    HJERRW(14, OUTCNT) = "EH07009"
                    HJERRW(94, OUTCNT) = Val(objReader.Item("tb3_H2213") + 0).ToString("#,0")
                    HJERRW(174, OUTCNT) = Val(pH0184).ToString("#,0")
                    HJERRW(254, OUTCNT) = If(objReader.Item("tb3_H2213") + 0 = pH0184, "○", "×")
                    HJERRW(15, OUTCNT) = "EH07010"
                    HJERRW(95, OUTCNT) = Val(objReader.Item("tb2_H2191") + 0).ToString("#,0")
                    HJERRW(175, OUTCNT) = Val(pH0352).ToString("#,0")
                    HJERRW(255, OUTCNT) = If(objReader.Item("tb2_H2191") + 0 = pH0352, "○", "×")
                    ' EH07011 goes blank when tb3 H2211 is zero or below, the H2 counterpart of
                    ' the EH07004 rule.
                    HJERRW(16, OUTCNT) = If(objReader.Item("tb3_H2211") <= 0, "", "EH07011")
                    HJERRW(96, OUTCNT) = Val(objReader.Item("tb3_H2022") + objReader.Item("tb3_H2032") + objReader.Item("tb3_H2042") + pA211).ToString("#,0.0000")
                    HJERRW(176, OUTCNT) = Val(1).ToString("#,0.0000")
                    ' For example, tb3 shares of 0.6, 0.2 and 0.1 plus a tb7 sum of 0.1 total 1
                    ' and give ○. When tb7 has no row, pA211 is 0 and the same shares give ×.
                    HJERRW(256, OUTCNT) = If(objReader.Item("tb3_H2022") + objReader.Item("tb3_H2032") + objReader.Item("tb3_H2042") + pA211 = 1, "○", "×")
                    HJERRW(17, OUTCNT) = "EH07012"
                    ' EH07012 and EH07013 compare tb3 H2021 and H2031 with the tb8 net figures
                    ' pA213 and pA214.
                    HJERRW(97, OUTCNT) = Val(objReader.Item("tb3_H2021") + 0).ToString("#,0")
                    HJERRW(177, OUTCNT) = Val(pA213).ToString("#,0")
                    HJERRW(257, OUTCNT) = If(objReader.Item("tb3_H2021") + 0 = pA213, "○", "×")
                    HJERRW(18, OUTCNT) = "EH07013"
                    HJERRW(98, OUTCNT) = Val(objReader.Item("tb3_H2031") + 0).ToString("#,0")
                    HJERRW(178, OUTCNT) = Val(pA214).ToString("#,0")
                    HJERRW(258, OUTCNT) = If(objReader.Item("tb3_H2031") + 0 = pA214, "○", "×")

                    HJERRW(19, OUTCNT) = "EH07014"
                    HJERRW(99, OUTCNT) = Val(pA2201).ToString("#,0")
                    HJERRW(179, OUTCNT) = Val(pA263).ToString("#,0")
                    HJERRW(259, OUTCNT) = If(pA2201 = pA263, "○", "×")

                    HJERRW(20, OUTCNT) = "EH07015"
                    ' EH07015 to EH07017 repeat the triple check for the H3 group. All three
                    ' form-side values come from tb2 and are set against the third tb4 triple.
                    HJERRW(100, OUTCNT) = Val(objReader.Item("tb2_H3211") + 0).ToString("#,0")
                    HJERRW(180, OUTCNT) = Val(pH0212).ToString("#,0")
                    HJERRW(260, OUTCNT) = If(objReader.Item("tb2_H3211") + 0 = pH0212, "○", "×")
                    HJERRW(21, OUTCNT) = "EH07016"
                    HJERRW(101, OUTCNT) = Val(objReader.Item("tb2_H3213") + 0).ToString("#,0")
                    HJERRW(181, OUTCNT) = Val(pH0284).ToString("#,0")
                    HJERRW(261, OUTCNT) = If(objReader.Item("tb2_H3213") + 0 = pH0284, "○", "×")
                    HJERRW(22, OUTCNT) = "EH07017"
                    HJERRW(102, OUTCNT) = Val(objReader.Item("tb2_H3191") + 0).ToString("#,0")
                    HJERRW(182, OUTCNT) = Val(pH0353).ToString("#,0")
                    HJERRW(262, OUTCNT) = If(objReader.Item("tb2_H3191") + 0 = pH0353, "○", "×")
                    ' EH07018 goes blank when tb2 H3211 is zero or below, the same rule as EH07004
                    ' and EH07011.
                    HJERRW(23, OUTCNT) = If(objReader.Item("tb2_H3211") <= 0, "", "EH07018")
                    ' Unlike EH07004 and EH07011, this check and EH07025 add only the three tb2
                    ' shares, with no joined-table term.
                    HJERRW(103, OUTCNT) = Val(objReader.Item("tb2_H3022") + objReader.Item("tb2_H3032") + objReader.Item("tb2_H3042")).ToString("#,0.0000")
                    HJERRW(183, OUTCNT) = Val(1).ToString("#,0.0000")
                    HJERRW(263, OUTCNT) = If(objReader.Item("tb2_H3022") + objReader.Item("tb2_H3032") + objReader.Item("tb2_H3042") = 1, "○", "×")
                    HJERRW(24, OUTCNT) = "EH07019"
                    ' EH07019 and EH07020 compare tb2 H3021 and H3031 with the two tb11 net
                    ' figures.
                    HJERRW(104, OUTCNT) = Val(objReader.Item("tb2_H3021") + 0).ToString("#,0")
                    HJERRW(184, OUTCNT) = Val(pA311).ToString("#,0")
                    HJERRW(264, OUTCNT) = If(objReader.Item("tb2_H3021") + 0 = pA311, "○", "×")
                    HJERRW(25, OUTCNT) = "EH07020"
                    HJERRW(105, OUTCNT) = Val(objReader.Item("tb2_H3031") + 0).ToString("#,0")
                    HJERRW(185, OUTCNT) = Val(pA313).ToString("#,0")
                    HJERRW(265, OUTCNT) = If(objReader.Item("tb2_H3031") + 0 = pA313, "○", "×")
                    HJERRW(26, OUTCNT) = "EH07021"
                    ' EH07021 compares tb2 H3201 with pA314, the tb12 H1141W net figure.
                    HJERRW(106, OUTCNT) = Val(objReader.Item("tb2_H3201") + 0).ToString("#,0")
                    HJERRW(186, OUTCNT) = Val(pA314).ToString("#,0")
                    HJERRW(266, OUTCNT) = If(objReader.Item("tb2_H3201") + 0 = pA314, "○", "×")
                    HJERRW(27, OUTCNT) = "EH07022"
                    ' EH07022 to EH07024 repeat the triple check for the H4 group against the last
                    ' tb4 triple.
                    HJERRW(107, OUTCNT) = Val(objReader.Item("tb2_H4211") + 0).ToString("#,0")
                    HJERRW(187, OUTCNT) = Val(pH0292).ToString("#,0")
                    HJERRW(267, OUTCNT) = If(objReader.Item("tb2_H4211") + 0 = pH0292, "○", "×")
                    HJERRW(28, OUTCNT) = "EH07023"
                    HJERRW(108, OUTCNT) = Val(objReader.Item("tb2_H4213") + 0).ToString("#,0")
                    HJERRW(188, OUTCNT) = Val(pH0314).ToString("#,0")
                    HJERRW(268, OUTCNT) = If(objReader.Item("tb2_H4213") + 0 = pH0314, "○", "×")
                    HJERRW(29, OUTCNT) = "EH07024"
                    HJERRW(109, OUTCNT) = Val(objReader.Item("tb2_H4191") + 0).ToString("#,0")
                    HJERRW(189, OUTCNT) = Val(pH0354).ToString("#,0")
                    HJERRW(269, OUTCNT) = If(objReader.Item("tb2_H4191") + 0 = pH0354, "○", "×")

                    ' EH07025 goes blank when tb2 H4211 is zero or below. For example, H4 shares
                    ' of 0.5, 0.25 and 0.25 give ○.
                    HJERRW(30, OUTCNT) = If(objReader.Item("tb2_H4211") <= 0, "", "EH07025")
                    HJERRW(110, OUTCNT) = Val(objReader.Item("tb2_H4022") + objReader.Item("tb2_H4032") + objReader.Item("tb2_H4042")).ToString("#,0.0000")
                    HJERRW(190, OUTCNT) = Val(1).ToString("#,0.0000")
                    HJERRW(270, OUTCNT) = If(objReader.Item("tb2_H4022") + objReader.Item("tb2_H4032") + objReader.Item("tb2_H4042") = 1, "○", "×")
                    HJERRW(31, OUTCNT) = "EH07026"
                    ' EH07026 to EH07028 compare tb2 H4021, H4031 and H4201 with the tb13 and tb14
                    ' net figures, just as EH07019 to EH07021 use tb11 and tb12.
                    HJERRW(111, OUTCNT) = Val(objReader.Item("tb2_H4021") + 0).ToString("#,0")
                    HJERRW(191, OUTCNT) = Val(pA411).ToString("#,0")
                    HJERRW(271, OUTCNT) = If(objReader.Item("tb2_H4021") + 0 = pA411, "○", "×")
                    HJERRW(32, OUTCNT) = "EH07027"
                    HJERRW(112, OUTCNT) = Val(objReader.Item("tb2_H4031") + 0).ToString("#,0")
                    HJERRW(192, OUTCNT) = Val(pA413).ToString("#,0")
                    HJERRW(272, OUTCNT) = If(objReader.Item("tb2_H4031") + 0 = pA413, "○", "×")
                    HJERRW(33, OUTCNT) = "EH07028"
                    HJERRW(113, OUTCNT) = Val(objReader.Item("tb2_H4201") + 0).ToString("#,0")
                    HJERRW(193, OUTCNT) = Val(pA414).ToString("#,0")
                    HJERRW(273, OUTCNT) = If(objReader.Item("tb2_H4201") + 0 = pA414, "○", "×")
                    ' EH07029 applies when any of the four H..07 values is above zero. Its
                    ' denominator H0012 plays no part in that test, so a zero H0012 leaves the
                    ' ratio at 0, and the mark is × while the code stays set.
                    HJERRW(34, OUTCNT) = If(objReader.Item("tb1_H1207") <= 0 And objReader.Item("tb3_H2207") <= 0 And objReader.Item("tb2_H3207") <= 0 And objReader.Item("tb2_H4207") <= 0, "", "EH07029")
                    HJERRW(114, OUTCNT) = Val(p被保佔率).ToString("0.00000000")
                    ' The compared row always shows the threshold 0.01 to eight decimals, as
                    ' 0.01000000.
                    HJERRW(194, OUTCNT) = 0.01.ToString("0.00000000")
                    ' The test is strictly greater than. 2 / 200 = 0.01 gives ×, and 3 / 200 =
                    ' 0.015 gives ○. The ratio is shown to eight decimals.
                    HJERRW(274, OUTCNT) = If(p被保佔率 > 0.01, "○", "×")
                    ' EH07030 uses the same H..07 condition as EH07029. It also goes blank when
                    ' its own denominator H0016 is 0, so a zero ratio here is never reported with
                    ' a code.
                    HJERRW(35, OUTCNT) = If(objReader.Item("tb1_H0016") = 0 Or (objReader.Item("tb1_H1207") <= 0 And objReader.Item("tb3_H2207") <= 0 And objReader.Item("tb2_H3207") <= 0 And objReader.Item("tb2_H4207") <= 0), "", "EH07030")
                    ' EH07030 also needs its ratio strictly above 0.01. For example, 5 / 400 =
                    ' 0.0125 gives ○, while 4 / 400 = 0.01 gives ×.
                    HJERRW(115, OUTCNT) = Val(p国保佔率).ToString("0.00000000")
                    HJERRW(195, OUTCNT) = 0.01.ToString("0.00000000")
                    HJERRW(275, OUTCNT) = If(p国保佔率 > 0.01, "○", "×")
                    ' From here to EH07078, each check pairs one text column with three numeric
                    ' columns of the same block. The code is set only when the text is non-empty.
                    ' The text itself is the shown value, and the compared value is left blank.
                    ' The mark is ○ if any of the three numbers is non-zero, otherwise △
                    ' (warning). The mark is written even when the code is blank.
                    HJERRW(36, OUTCNT) = If(objReader.Item("tb1_H104001") = "", "", "EH07031")
                    ' The text is copied into the form-side row as read, with no number
                    ' formatting. That is why the compared row of each text check is left empty.
                    HJERRW(116, OUTCNT) = objReader.Item("tb1_H104001")
                    HJERRW(196, OUTCNT) = ""
                    ' For example, numbers 0, 0 and 5 give ○, while 0, 0 and 0 give △. A block
                    ' whose text is empty still gets a mark, so a blank code can sit next to △.
                    HJERRW(276, OUTCNT) = If(objReader.Item("tb1_H104401") <> 0 Or objReader.Item("tb1_H104801") <> 0 Or objReader.Item("tb1_H104901") <> 0, "○", "△")
                    HJERRW(37, OUTCNT) = If(objReader.Item("tb1_H104002") = "", "", "EH07032")
                    HJERRW(117, OUTCNT) = objReader.Item("tb1_H104002")
                    HJERRW(197, OUTCNT) = ""
                    HJERRW(277, OUTCNT) = If(objReader.Item("tb1_H104402") <> 0 Or objReader.Item("tb1_H104802") <> 0 Or objReader.Item("tb1_H104902") <> 0, "○", "△")
                    HJERRW(38, OUTCNT) = If(objReader.Item("tb1_H104003") = "", "", "EH07033")
                    HJERRW(118, OUTCNT) = objReader.Item("tb1_H104003")
                    HJERRW(198, OUTCNT) = ""
                    HJERRW(278, OUTCNT) = If(objReader.Item("tb1_H104403") <> 0 Or objReader.Item("tb1_H104803") <> 0 Or objReader.Item("tb1_H104903") <> 0, "○", "△")
                    HJERRW(39, OUTCNT) = If(objReader.Item("tb1_H104004") = "", "", "EH07034")
                    HJERRW(119, OUTCNT) = objReader.Item("tb1_H104004")
                    HJERRW(199, OUTCNT) = ""
                    HJERRW(279, OUTCNT) = If(objReader.Item("tb1_H104404") <> 0 Or objReader.Item("tb1_H104804") <> 0 Or objReader.Item("tb1_H104904") <> 0, "○", "△")
                    HJERRW(40, OUTCNT) = If(objReader.Item("tb1_H104005") = "", "", "EH07035")
                    HJERRW(120, OUTCNT) = objReader.Item("tb1_H104005")
                    HJERRW(200, OUTCNT) = ""
                    HJERRW(280, OUTCNT) = If(objReader.Item("tb1_H104405") <> 0 Or objReader.Item("tb1_H104805") <> 0 Or objReader.Item("tb1_H104905") <> 0, "○", "△")
                    HJERRW(41, OUTCNT) = If(objReader.Item("tb1_H104006") = "", "", "EH07036")
                    HJERRW(121, OUTCNT) = objReader.Item("tb1_H104006")
                    HJERRW(201, OUTCNT) = ""
                    HJERRW(281, OUTCNT) = If(objReader.Item("tb1_H104406") <> 0 Or objReader.Item("tb1_H104806") <> 0 Or objReader.Item("tb1_H104906") <> 0, "○", "△")
                    HJERRW(42, OUTCNT) = If(objReader.Item("tb1_H104007") = "", "", "EH07037")
                    HJERRW(122, OUTCNT) = objReader.Item("tb1_H104007")
                    HJERRW(202, OUTCNT) = ""
                    HJERRW(282, OUTCNT) = If(objReader.Item("tb1_H104407") <> 0 Or objReader.Item("tb1_H104807") <> 0 Or objReader.Item("tb1_H104907") <> 0, "○", "△")
                    HJERRW(43, OUTCNT) = If(objReader.Item("tb1_H104008") = "", "", "EH07038")
                    HJERRW(123, OUTCNT) = objReader.Item("tb1_H104008")
                    HJERRW(203, OUTCNT) = ""
                    HJERRW(283, OUTCNT) = If(objReader.Item("tb1_H104408") <> 0 Or objReader.Item("tb1_H104808") <> 0 Or objReader.Item("tb1_H104908") <> 0, "○", "△")
                    HJERRW(44, OUTCNT) = If(objReader.Item("tb1_H104009") = "", "", "EH07039")
                    HJERRW(124, OUTCNT) = objReader.Item("tb1_H104009")
                    HJERRW(204, OUTCNT) = ""
                    HJERRW(284, OUTCNT) = If(objReader.Item("tb1_H104409") <> 0 Or objReader.Item("tb1_H104809") <> 0 Or objReader.Item("tb1_H104909") <> 0, "○", "△")
                    HJERRW(45, OUTCNT) = If(objReader.Item("tb1_H104010") = "", "", "EH07040")
                    HJERRW(125, OUTCNT) = objReader.Item("tb1_H104010")
                    HJERRW(205, OUTCNT) = ""
                    HJERRW(285, OUTCNT) = If(objReader.Item("tb1_H104410") <> 0 Or objReader.Item("tb1_H104810") <> 0 Or objReader.Item("tb1_H104910") <> 0, "○", "△")
                    HJERRW(46, OUTCNT) = If(objReader.Item("tb1_H104011") = "", "", "EH07041")
                    HJERRW(126, OUTCNT) = objReader.Item("tb1_H104011")
                    HJERRW(206, OUTCNT) = ""
                    HJERRW(286, OUTCNT) = If(objReader.Item("tb1_H104411") <> 0 Or objReader.Item("tb1_H104811") <> 0 Or objReader.Item("tb1_H104911") <> 0, "○", "△")
                    HJERRW(47, OUTCNT) = If(objReader.Item("tb1_H104012") = "", "", "EH07042")
                    HJERRW(127, OUTCNT) = objReader.Item("tb1_H104012")
                    HJERRW(207, OUTCNT) = ""
                    HJERRW(287, OUTCNT) = If(objReader.Item("tb1_H104412") <> 0 Or objReader.Item("tb1_H104812") <> 0 Or objReader.Item("tb1_H104912") <> 0, "○", "△")
                    HJERRW(48, OUTCNT) = If(objReader.Item("tb1_H104013") = "", "", "EH07043")
                    HJERRW(128, OUTCNT) = objReader.Item("tb1_H104013")
                    HJERRW(208, OUTCNT) = ""
                    HJERRW(288, OUTCNT) = If(objReader.Item("tb1_H104413") <> 0 Or objReader.Item("tb1_H104813") <> 0 Or objReader.Item("tb1_H104913") <> 0, "○", "△")
                    HJERRW(49, OUTCNT) = If(objReader.Item("tb1_H104014") = "", "", "EH07044")
                    HJERRW(129, OUTCNT) = objReader.Item("tb1_H104014")
                    HJERRW(209, OUTCNT) = ""
                    HJERRW(289, OUTCNT) = If(objReader.Item("tb1_H104414") <> 0 Or objReader.Item("tb1_H104814") <> 0 Or objReader.Item("tb1_H104914") <> 0, "○", "△")
                    HJERRW(50, OUTCNT) = If(objReader.Item("tb1_H104015") = "", "", "EH07045")
                    HJERRW(130, OUTCNT) = objReader.Item("tb1_H104015")
                    HJERRW(210, OUTCNT) = ""
                    HJERRW(290, OUTCNT) = If(objReader.Item("tb1_H104415") <> 0 Or objReader.Item("tb1_H104815") <> 0 Or objReader.Item("tb1_H104915") <> 0, "○", "△")
                    ' The tb3 blocks start here. Blocks 01 to 07 give EH07046 to EH07052 in slots
                    ' 51 to 57, using the same text-and-three-numbers rule as the tb1 blocks.
                    HJERRW(51, OUTCNT) = If(objReader.Item("tb3_H204001") = "", "", "EH07046")
                    HJERRW(131, OUTCNT) = objReader.Item("tb3_H204001")
                    HJERRW(211, OUTCNT) = ""
                    HJERRW(291, OUTCNT) = If(objReader.Item("tb3_H204401") <> 0 Or objReader.Item("tb3_H204801") <> 0 Or objReader.Item("tb3_H204901") <> 0, "○", "△")
                    HJERRW(52, OUTCNT) = If(objReader.Item("tb3_H204002") = "", "", "EH07047")
                    HJERRW(132, OUTCNT) = objReader.Item("tb3_H204002")
                    HJERRW(212, OUTCNT) = ""
                    HJERRW(292, OUTCNT) = If(objReader.Item("tb3_H204402") <> 0 Or objReader.Item("tb3_H204802") <> 0 Or objReader.Item("tb3_H204902") <> 0, "○", "△")
                    HJERRW(53, OUTCNT) = If(objReader.Item("tb3_H204003") = "", "", "EH07048")
                    HJERRW(133, OUTCNT) = objReader.Item("tb3_H204003")
                    HJERRW(213, OUTCNT) = ""
                    HJERRW(293, OUTCNT) = If(objReader.Item("tb3_H204403") <> 0 Or objReader.Item("tb3_H204803") <> 0 Or objReader.Item("tb3_H204903") <> 0, "○", "△")
                    HJERRW(54, OUTCNT) = If(objReader.Item("tb3_H204004") = "", "", "EH07049")
                    HJERRW(134, OUTCNT) = objReader.Item("tb3_H204004")
                    HJERRW(214, OUTCNT) = ""
                    HJERRW(294, OUTCNT) = If(objReader.Item("tb3_H204404") <> 0 Or objReader.Item("tb3_H204804") <> 0 Or objReader.Item("tb3_H204904") <> 0, "○", "△")
                    HJERRW(55, OUTCNT) = If(objReader.Item("tb3_H204005") = "", "", "EH07050")
                    HJERRW(135, OUTCNT) = objReader.Item("tb3_H204005")
                    HJERRW(215, OUTCNT) = ""
                    HJERRW(295, OUTCNT) = If(objReader.Item("tb3_H204405") <> 0 Or objReader.Item("tb3_H204805") <> 0 Or objReader.Item("tb3_H204905") <> 0, "○", "△")
                    HJERRW(56, OUTCNT) = If(objReader.Item("tb3_H204006") = "", "", "EH07051")
                    HJERRW(136, OUTCNT) = objReader.Item("tb3_H204006")
                    HJERRW(216, OUTCNT) = ""
                    HJERRW(296, OUTCNT) = If(objReader.Item("tb3_H204406") <> 0 Or objReader.Item("tb3_H204806") <> 0 Or objReader.Item("tb3_H204906") <> 0, "○", "△")
                    HJERRW(57, OUTCNT) = If(objReader.Item("tb3_H204007") = "", "", "EH07052")
                    HJERRW(137, OUTCNT) = objReader.Item("tb3_H204007")
                    HJERRW(217, OUTCNT) = ""
                    HJERRW(297, OUTCNT) = If(objReader.Item("tb3_H204407") <> 0 Or objReader.Item("tb3_H204807") <> 0 Or objReader.Item("tb3_H204907") <> 0, "○", "△")
                    ' tb2 H3 blocks 01 to 07 give EH07053 to EH07059 in slots 58 to 64.
                    HJERRW(58, OUTCNT) = If(objReader.Item("tb2_H304001") = "", "", "EH07053")
                    HJERRW(138, OUTCNT) = objReader.Item("tb2_H304001")
                    HJERRW(218, OUTCNT) = ""
                    HJERRW(298, OUTCNT) = If(objReader.Item("tb2_H304401") <> 0 Or objReader.Item("tb2_H304801") <> 0 Or objReader.Item("tb2_H304901") <> 0, "○", "△")
                    HJERRW(59, OUTCNT) = If(objReader.Item("tb2_H304002") = "", "", "EH07054")
                    HJERRW(139, OUTCNT) = objReader.Item("tb2_H304002")
                    HJERRW(219, OUTCNT) = ""
                    HJERRW(299, OUTCNT) = If(objReader.Item("tb2_H304402") <> 0 Or objReader.Item("tb2_H304802") <> 0 Or objReader.Item("tb2_H304902") <> 0, "○", "△")
                    HJERRW(60, OUTCNT) = If(objReader.Item("tb2_H304003") = "", "", "EH07055")
                    HJERRW(140, OUTCNT) = objReader.Item("tb2_H304003")
                    HJERRW(220, OUTCNT) = ""
                    HJERRW(300, OUTCNT) = If(objReader.Item("tb2_H304403") <> 0 Or objReader.Item("tb2_H304803") <> 0 Or objReader.Item("tb2_H304903") <> 0, "○", "△")
                    HJERRW(61, OUTCNT) = If(objReader.Item("tb2_H304004") = "", "", "EH07056")
                    HJERRW(141, OUTCNT) = objReader.Item("tb2_H304004")
                    HJERRW(221, OUTCNT) = ""
                    HJERRW(301, OUTCNT) = If(objReader.Item("tb2_H304404") <> 0 Or objReader.Item("tb2_H304804") <> 0 Or objReader.Item("tb2_H304904") <> 0, "○", "△")
                    HJERRW(62, OUTCNT) = If(objReader.Item("tb2_H304005") = "", "", "EH07057")
                    HJERRW(142, OUTCNT) = objReader.Item("tb2_H304005")
                    HJERRW(222, OUTCNT) = ""
                    HJERRW(302, OUTCNT) = If(objReader.Item("tb2_H304405") <> 0 Or objReader.Item("tb2_H304805") <> 0 Or objReader.Item("tb2_H304905") <> 0, "○", "△")
                    HJERRW(63, OUTCNT) = If(objReader.Item("tb2_H304006") = "", "", "EH07058")
                    HJERRW(143, OUTCNT) = objReader.Item("tb2_H304006")
                    HJERRW(223, OUTCNT) = ""
                    HJERRW(303, OUTCNT) = If(objReader.Item("tb2_H304406") <> 0 Or objReader.Item("tb2_H304806") <> 0 Or objReader.Item("tb2_H304906") <> 0, "○", "△")
                    HJERRW(64, OUTCNT) = If(objReader.Item("tb2_H304007") = "", "", "EH07059")
                    HJERRW(144, OUTCNT) = objReader.Item("tb2_H304007")
                    HJERRW(224, OUTCNT) = ""
                    HJERRW(304, OUTCNT) = If(objReader.Item("tb2_H304407") <> 0 Or objReader.Item("tb2_H304807") <> 0 Or objReader.Item("tb2_H304907") <> 0, "○", "△")
                    ' tb2 H4 blocks 01 to 07 give EH07060 to EH07066 in slots 65 to 71.
                    HJERRW(65, OUTCNT) = If(objReader.Item("tb2_H404001") = "", "", "EH07060")
                    HJERRW(145, OUTCNT) = objReader.Item("tb2_H404001")
                    HJERRW(225, OUTCNT) = ""
                    HJERRW(305, OUTCNT) = If(objReader.Item("tb2_H404401") <> 0 Or objReader.Item("tb2_H404801") <> 0 Or objReader.Item("tb2_H404901") <> 0, "○", "△")
                    HJERRW(66, OUTCNT) = If(objReader.Item("tb2_H404002") = "", "", "EH07061")
                    HJERRW(146, OUTCNT) = objReader.Item("tb2_H404002")
                    HJERRW(226, OUTCNT) = ""
                    HJERRW(306, OUTCNT) = If(objReader.Item("tb2_H404402") <> 0 Or objReader.Item("tb2_H404802") <> 0 Or objReader.Item("tb2_H404902") <> 0, "○", "△")
                    HJERRW(67, OUTCNT) = If(objReader.Item("tb2_H404003") = "", "", "EH07062")
                    HJERRW(147, OUTCNT) = objReader.Item("tb2_H404003")
                    HJERRW(227, OUTCNT) = ""
                    HJERRW(307, OUTCNT) = If(objReader.Item("tb2_H404403") <> 0 Or objReader.Item("tb2_H404803") <> 0 Or objReader.Item("tb2_H404903") <> 0, "○", "△")
                    HJERRW(68, OUTCNT) = If(objReader.Item("tb2_H404004") = "", "", "EH07063")
                    HJERRW(148, OUTCNT) = objReader.Item("tb2_H404004")
                    HJERRW(228, OUTCNT) = ""
                    HJERRW(308, OUTCNT) = If(objReader.Item("tb2_H404404") <> 0 Or objReader.Item("tb2_H404804") <> 0 Or objReader.Item("tb2_H404904") <> 0, "○", "△")
                    HJERRW(69, OUTCNT) = If(objReader.Item("tb2_H404005") = "", "", "EH07064")
                    HJERRW(149, OUTCNT) = objReader.Item("tb2_H404005")
                    HJERRW(229, OUTCNT) = ""
                    HJERRW(309, OUTCNT) = If(objReader.Item("tb2_H404405") <> 0 Or objReader.Item("tb2_H404805") <> 0 Or objReader.Item("tb2_H404905") <> 0, "○", "△")
                    HJERRW(70, OUTCNT) = If(objReader.Item("tb2_H404006") = "", "", "EH07065")
                    HJERRW(150, OUTCNT) = objReader.Item("tb2_H404006")
                    HJERRW(230, OUTCNT) = ""
                    HJERRW(310, OUTCNT) = If(objReader.Item("tb2_H404406") <> 0 Or objReader.Item("tb2_H404806") <> 0 Or objReader.Item("tb2_H404906") <> 0, "○", "△")
                    HJERRW(71, OUTCNT) = If(objReader.Item("tb2_H404007") = "", "", "EH07066")
                    HJERRW(151, OUTCNT) = objReader.Item("tb2_H404007")
                    HJERRW(231, OUTCNT) = ""
                    HJERRW(311, OUTCNT) = If(objReader.Item("tb2_H404407") <> 0 Or objReader.Item("tb2_H404807") <> 0 Or objReader.Item("tb2_H404907") <> 0, "○", "△")
                    ' Slot order is: tb1 blocks 01 to 15, then tb3 01 to 07, tb2 H3 01 to 07 and
                    ' tb2 H4 01 to 07. Next come blocks 08 and 09 of tb3, then of H3, then of H4,
                    ' and finally tb3 10 to 15. Codes follow slot order, not column number, so
                    ' inserting a block shifts every later code and slot.
                    HJERRW(72, OUTCNT) = If(objReader.Item("tb3_H204008") = "", "", "EH07067")
                    HJERRW(152, OUTCNT) = objReader.Item("tb3_H204008")
                    HJERRW(232, OUTCNT) = ""
                    HJERRW(312, OUTCNT) = If(objReader.Item("tb3_H204408") <> 0 Or objReader.Item("tb3_H204808") <> 0 Or objReader.Item("tb3_H204908") <> 0, "○", "△")
                    HJERRW(73, OUTCNT) = If(objReader.Item("tb3_H204009") = "", "", "EH07068")
                    HJERRW(153, OUTCNT) = objReader.Item("tb3_H204009")
                    HJERRW(233, OUTCNT) = ""
                    HJERRW(313, OUTCNT) = If(objReader.Item("tb3_H204409") <> 0 Or objReader.Item("tb3_H204809") <> 0 Or objReader.Item("tb3_H204909") <> 0, "○", "△")
                    ' tb2 H3 blocks 08 and 09 give EH07069 and EH07070 in slots 74 and 75. The H4
                    ' blocks 08 and 09 that follow give EH07071 and EH07072.
                    HJERRW(74, OUTCNT) = If(objReader.Item("tb2_H304008") = "", "", "EH07069")
                    HJERRW(154, OUTCNT) = objReader.Item("tb2_H304008")
                    HJERRW(234, OUTCNT) = ""
                    HJERRW(314, OUTCNT) = If(objReader.Item("tb2_H304408") <> 0 Or objReader.Item("tb2_H304808") <> 0 Or objReader.Item("tb2_H304908") <> 0, "○", "△")
                    HJERRW(75, OUTCNT) = If(objReader.Item("tb2_H304009") = "", "", "EH07070")
                    HJERRW(155, OUTCNT) = objReader.Item("tb2_H304009")
                    HJERRW(235, OUTCNT) = ""
                    HJERRW(315, OUTCNT) = If(objReader.Item("tb2_H304409") <> 0 Or objReader.Item("tb2_H304809") <> 0 Or objReader.Item("tb2_H304909") <> 0, "○", "△")
                    HJERRW(76, OUTCNT) = If(objReader.Item("tb2_H404008") = "", "", "EH07071")
                    HJERRW(156, OUTCNT) = objReader.Item("tb2_H404008")
                    HJERRW(236, OUTCNT) = ""
                    HJERRW(316, OUTCNT) = If(objReader.Item("tb2_H404408") <> 0 Or objReader.Item("tb2_H404808") <> 0 Or objReader.Item("tb2_H404908") <> 0, "○", "△")
                    HJERRW(77, OUTCNT) = If(objReader.Item("tb2_H404009") = "", "", "EH07072")
                    HJERRW(157, OUTCNT) = objReader.Item("tb2_H404009")
                    HJERRW(237, OUTCNT) = ""
                    HJERRW(317, OUTCNT) = If(objReader.Item("tb2_H404409") <> 0 Or objReader.Item("tb2_H404809") <> 0 Or objReader.Item("tb2_H404909") <> 0, "○", "△")
                    ' tb3 blocks 10 to 15 give EH07073 to EH07078 in slots 78 to 83, the last of
                    ' the text checks.
                    HJERRW(78, OUTCNT) = If(objReader.Item("tb3_H204010") = "", "", "EH07073")
                    HJERRW(158, OUTCNT) = objReader.Item("tb3_H204010")
                    HJERRW(238, OUTCNT) = ""
                    HJERRW(318, OUTCNT) = If(objReader.Item("tb3_H204410") <> 0 Or objReader.Item("tb3_H204810") <> 0 Or objReader.Item("tb3_H204910") <> 0, "○", "△")
                    HJERRW(79, OUTCNT) = If(objReader.Item("tb3_H204011") = "", "", "EH07074")
                    HJERRW(159, OUTCNT) = objReader.Item("tb3_H204011")
                    HJERRW(239, OUTCNT) = ""
                    HJERRW(319, OUTCNT) = If(objReader.Item("tb3_H204411") <> 0 Or objReader.Item("tb3_H204811") <> 0 Or objReader.Item("tb3_H204911") <> 0, "○", "△")
                    HJERRW(80, OUTCNT) = If(objReader.Item("tb3_H204012") = "", "", "EH07075")
                    HJERRW(160, OUTCNT) = objReader.Item("tb3_H204012")
                    HJERRW(240, OUTCNT) = ""
                    HJERRW(320, OUTCNT) = If(objReader.Item("tb3_H204412") <> 0 Or objReader.Item("tb3_H204812") <> 0 Or objReader.Item("tb3_H204912") <> 0, "○", "△")
                    HJERRW(81, OUTCNT) = If(objReader.Item("tb3_H204013") = "", "", "EH07076")
                    HJERRW(161, OUTCNT) = objReader.Item("tb3_H204013")
                    HJERRW(241, OUTCNT) = ""
                    HJERRW(321, OUTCNT) = If(objReader.Item("tb3_H204413") <> 0 Or objReader.Item("tb3_H204813") <> 0 Or objReader.Item("tb3_H204913") <> 0, "○", "△")
                    HJERRW(82, OUTCNT) = If(objReader.Item("tb3_H204014") = "", "", "EH07077")
                    HJERRW(162, OUTCNT) = objReader.Item("tb3_H204014")
                    HJERRW(242, OUTCNT) = ""
                    HJERRW(322, OUTCNT) = If(objReader.Item("tb3_H204414") <> 0 Or objReader.Item("tb3_H204814") <> 0 Or objReader.Item("tb3_H204914") <> 0, "○", "△")
                    HJERRW(83, OUTCNT) = If(objReader.Item("tb3_H204015") = "", "", "EH07078")
                    HJERRW(163, OUTCNT) = objReader.Item("tb3_H204015")
                    HJERRW(243, OUTCNT) = ""
                    HJERRW(323, OUTCNT) = If(objReader.Item("tb3_H204415") <> 0 Or objReader.Item("tb3_H204815") <> 0 Or objReader.Item("tb3_H204915") <> 0, "○", "△")
                    ' EH07079 follows the EH07030 rule, with H0023 as the denominator. The code is
                    ' blank when H0023 is 0 or when none of the four H..07 values is above zero.
                    HJERRW(84, OUTCNT) = If(objReader.Item("tb2_H0023") = 0 Or (objReader.Item("tb1_H1207") <= 0 And objReader.Item("tb3_H2207") <= 0 And objReader.Item("tb2_H3207") <= 0 And objReader.Item("tb2_H4207") <= 0), "", "EH07079")
                    ' p老人佔率 is tb2 H4310 divided by tb2 H0023. For example, 30 / 1000 = 0.03 gives
                    ' ○, and 10 / 1000 = 0.01 gives ×.
                    HJERRW(164, OUTCNT) = Val(p老人佔率).ToString("0.00000000")
                    HJERRW(244, OUTCNT) = 0.01.ToString("0.00000000")
                    ' This mark in row 324 is the highest row written. Rows 325 to 400 of each new
                    ' column are never assigned by this method.
                    HJERRW(324, OUTCNT) = If(p老人佔率 > 0.01, "○", "×")
                Loop
            End If
            ' The reader is cleared after disposal so that Finally does not dispose it a second
            ' time. If an exception is thrown, Finally disposes it instead.
            objReader.Dispose()
            objReader = Nothing
        Catch ex As Exception
            ' The exception is rethrown with the method name prefixed, and the original is kept as
            ' the inner exception. Columns already appended to HJERRW before the failure stay
            ' there, because nothing here removes them.
            Throw New Exception("H07CHK" & " " & ex.Message, ex)
        Finally
            If objReader IsNot Nothing Then
                objReader.Dispose()
            End If
        End Try
        ' The method only ever returns True. The False assigned at the start is always replaced,
        ' either by this return or by a thrown exception, so callers detect failure only through
        ' the exception.
        Return True
    End Function

End Class
