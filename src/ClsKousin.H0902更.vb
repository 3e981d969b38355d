' Recomputes the derived settlement columns of selected HENY10112 rows and writes them back one
' row at a time. H0902更 first picks the rows: the year is gﾈﾝﾄﾞ and TCD is gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. With
' gikbn1 = 0 it takes the row(s) whose HCD is gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and with gikbn1 = 1 it takes every HCD
' whose SEL in 保険者マスタ is 1; both modes are limited to HCD 300 to 887. For each row it combines the
' row's own amounts, values fetched through Refer2 from HENY101F22 and HENY102F22, and a rate from
' the 基礎率 table. From these it builds ten settlement pairs, four subtotals and a grand total, then
' issues one UPDATE keyed by PKSEQ. Option Strict Off lets the reader's Object values convert to
' Decimal implicitly, so a DBNull in a used column raises an exception, which the method wraps and
' rethrows.
Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' Returns True once every selected row has been recalculated and updated, including when
    ''' nothing matches. Failures are rethrown rather than reported as False. gikbn1 chooses the
    ''' selection mode (0 or 1), and any other value makes both SQL branches false, so no row is
    ''' touched.
    ''' </summary>
    Public Function H0902更(gikbn1 As Integer) As Boolean
        ' Declared outside the Try so the Finally block can dispose it; it is still Nothing if the
        ' query call throws.
        Dim dr As OdbcDataReader = Nothing
        Dim blnRtn As Boolean = False
        ' Holds only the SELECT; each row's UPDATE is built separately in 更新SQL.
        Dim SQL As String

        ' Rate read from the 基礎率 table for gﾈﾝﾄﾞ and 区分コード 05, rounded to four places with
        ' banker's rounding. It is used by settlements 07 and 09 and written to H0001.
        Dim 基礎率 As Decimal

        ' Source amounts copied from the current row. The first digit is the group, and the
        ' suffixes follow a fixed column pattern, e.g. H1105, H1109, H1110, H1111 and H1112 come
        ' from H0011, H0012, H0014, H0015 and H0016.
        Dim H1105, H1109, H1110, H1111, H1112 As Decimal
        ' The 48 and 49 values are not row columns. Each is fetched through Refer2 from HENY101F22
        ' and from HENY102F22 for the same NENDO, TCD and HCD, and the two results are combined
        ' with +. The 48 values join the amount subtotals and the 49 values join the rate
        ' subtotals.
        Dim H1148, H1149 As Decimal
        Dim H2105, H2109, H2110, H2111, H2112 As Decimal
        Dim H2148, H2149 As Decimal
        Dim H3105, H3109, H3110, H3111, H3112 As Decimal
        ' The H7 group is read from H0071 to H0075 and supplies settlement 04.
        Dim H7105, H7109, H7110, H7111 As Decimal
        Dim H3148, H3149 As Decimal
        Dim H4105, H4109, H4110, H4111 As Decimal
        Dim H4148, H4149 As Decimal
        ' H1121 to H5126 come from the later column blocks H0111 to H0176 and supply settlements
        ' 06 to 10, one group per settlement.
        Dim H1121, H1122, H1124, H1125 As Decimal
        Dim H2121, H2122, H2124, H2125, H2126 As Decimal
        Dim H3121, H3122, H3124, H3125, H3126 As Decimal
        Dim H4121, H4122, H4124, H4125, H4126 As Decimal
        Dim H5121, H5122, H5124, H5125, H5126 As Decimal

        ' Each settlement has an amount (_額) and a rate total (_率計). When the row's matching 入力フラグ
        ' is 0 both are computed from the source amounts. Otherwise both are taken from the row's
        ' own stored pair, which is then written back unchanged.
        Dim 決算額01_額, 決算額01_率計 As Decimal
        Dim 決算額02_額, 決算額02_率計 As Decimal
        Dim 決算額03_額, 決算額03_率計 As Decimal
        ' Subtotal 1 covers settlements 01 to 03 plus the 48/49 lookups of groups 1 and 2.
        ' Subtotal 2 covers 04 to 06 plus those of groups 3 and 4. Subtotal 3 covers 07 and 08,
        ' and subtotal 4 covers 09 and 10.
        Dim 小計1_額, 小計1_率計 As Decimal
        Dim 決算額04_額, 決算額04_率計 As Decimal
        Dim 決算額05_額, 決算額05_率計 As Decimal
        Dim 決算額06_額, 決算額06_率計 As Decimal
        Dim 小計2_額, 小計2_率計 As Decimal
        Dim 決算額07_額, 決算額07_率計 As Decimal
        Dim 決算額08_額, 決算額08_率計 As Decimal
        Dim 小計3_額, 小計3_率計 As Decimal
        Dim 決算額09_額, 決算額09_率計 As Decimal
        Dim 決算額10_額, 決算額10_率計 As Decimal
        Dim 小計4_額, 小計4_率計 As Decimal
        ' Grand totals of the four subtotals. H0193 receives 率 divided by 額, rounded to four
        ' places away from zero, or 0 when the amount total is 0 (the typed If evaluates only the
        ' chosen branch, so there is no division by zero). For example, 923 over 1000 gives 0.923.
        Dim 総括表_額, 総括表_率 As Decimal

        ' Rebuilt from scratch for every row read, so no SET clause carries over between rows.
        Dim 更新SQL As String

        ' The tb1_ aliases are the keys the loop passes to dr(...), so renaming a selected column
        ' means changing the matching reader key as well.
        SQL = "select "
        SQL += " tb1.PKSEQ as tb1_PKSEQ"
        SQL += ",tb1.NENDO as tb1_NENDO"
        SQL += ",tb1.TUKI as tb1_TUKI"
        SQL += ",tb1.TCD as tb1_TCD"
        SQL += ",tb1.HCD as tb1_HCD"
        SQL += ",tb1.DIV as tb1_DIV"
        SQL += ",tb1.CHKKEY as tb1_CHKKEY"
        ' H0001 is selected but only overwritten below, with the rate from the 基礎率 table.
        SQL += ",tb1.H0001 as tb1_H0001"
        SQL += ",tb1.H0011 as tb1_H0011"
        SQL += ",tb1.H0012 as tb1_H0012"
        SQL += ",tb1.H0013 as tb1_H0013"
        SQL += ",tb1.H0014 as tb1_H0014"
        SQL += ",tb1.H0015 as tb1_H0015"
        SQL += ",tb1.H0016 as tb1_H0016"
        SQL += ",tb1.H0017 as tb1_H0017"
        SQL += ",tb1.H0018 as tb1_H0018"
        SQL += ",tb1.H0021 as tb1_H0021"
        SQL += ",tb1.H0022 as tb1_H0022"
        SQL += ",tb1.H0023 as tb1_H0023"
        SQL += ",tb1.H0024 as tb1_H0024"
        SQL += ",tb1.H0025 as tb1_H0025"
        SQL += ",tb1.H0026 as tb1_H0026"
        SQL += ",tb1.H0027 as tb1_H0027"
        SQL += ",tb1.H0028 as tb1_H0028"
        SQL += ",tb1.H0031 as tb1_H0031"
        SQL += ",tb1.H0032 as tb1_H0032"
        SQL += ",tb1.H0033 as tb1_H0033"
        SQL += ",tb1.H0034 as tb1_H0034"
        SQL += ",tb1.H0035 as tb1_H0035"
        SQL += ",tb1.H0036 as tb1_H0036"
        SQL += ",tb1.H0037 as tb1_H0037"
        SQL += ",tb1.H0038 as tb1_H0038"
        SQL += ",tb1.H0041 as tb1_H0041"
        SQL += ",tb1.H0042 as tb1_H0042"
        SQL += ",tb1.H0043 as tb1_H0043"
        SQL += ",tb1.H0044 as tb1_H0044"
        SQL += ",tb1.H0045 as tb1_H0045"
        SQL += ",tb1.H0046 as tb1_H0046"
        SQL += ",tb1.H0047 as tb1_H0047"
        SQL += ",tb1.H0048 as tb1_H0048"
        SQL += ",tb1.H0051 as tb1_H0051"
        SQL += ",tb1.H0052 as tb1_H0052"
        SQL += ",tb1.H0053 as tb1_H0053"
        SQL += ",tb1.H0054 as tb1_H0054"
        SQL += ",tb1.H0055 as tb1_H0055"
        SQL += ",tb1.H0056 as tb1_H0056"
        SQL += ",tb1.H0057 as tb1_H0057"
        SQL += ",tb1.H0058 as tb1_H0058"
        SQL += ",tb1.H0061 as tb1_H0061"
        SQL += ",tb1.H0062 as tb1_H0062"
        SQL += ",tb1.H0071 as tb1_H0071"
        SQL += ",tb1.H0072 as tb1_H0072"
        SQL += ",tb1.H0073 as tb1_H0073"
        SQL += ",tb1.H0074 as tb1_H0074"
        SQL += ",tb1.H0075 as tb1_H0075"
        SQL += ",tb1.H0077 as tb1_H0077"
        SQL += ",tb1.H0078 as tb1_H0078"
        SQL += ",tb1.H0081 as tb1_H0081"
        SQL += ",tb1.H0082 as tb1_H0082"
        SQL += ",tb1.H0083 as tb1_H0083"
        SQL += ",tb1.H0084 as tb1_H0084"
        SQL += ",tb1.H0085 as tb1_H0085"
        SQL += ",tb1.H0087 as tb1_H0087"
        SQL += ",tb1.H0088 as tb1_H0088"
        SQL += ",tb1.H0091 as tb1_H0091"
        SQL += ",tb1.H0092 as tb1_H0092"
        SQL += ",tb1.H0093 as tb1_H0093"
        SQL += ",tb1.H0094 as tb1_H0094"
        SQL += ",tb1.H0095 as tb1_H0095"
        SQL += ",tb1.H0097 as tb1_H0097"
        SQL += ",tb1.H0098 as tb1_H0098"
        SQL += ",tb1.H0101 as tb1_H0101"
        SQL += ",tb1.H0102 as tb1_H0102"
        SQL += ",tb1.H0103 as tb1_H0103"
        SQL += ",tb1.H0104 as tb1_H0104"
        SQL += ",tb1.H0105 as tb1_H0105"
        SQL += ",tb1.H0107 as tb1_H0107"
        SQL += ",tb1.H0108 as tb1_H0108"
        SQL += ",tb1.H0111 as tb1_H0111"
        SQL += ",tb1.H0112 as tb1_H0112"
        SQL += ",tb1.H0113 as tb1_H0113"
        SQL += ",tb1.H0114 as tb1_H0114"
        SQL += ",tb1.H0115 as tb1_H0115"
        SQL += ",tb1.H0117 as tb1_H0117"
        SQL += ",tb1.H0118 as tb1_H0118"
        SQL += ",tb1.H0121 as tb1_H0121"
        SQL += ",tb1.H0122 as tb1_H0122"
        SQL += ",tb1.H0131 as tb1_H0131"
        SQL += ",tb1.H0132 as tb1_H0132"
        SQL += ",tb1.H0133 as tb1_H0133"
        SQL += ",tb1.H0134 as tb1_H0134"
        SQL += ",tb1.H0135 as tb1_H0135"
        SQL += ",tb1.H0136 as tb1_H0136"
        SQL += ",tb1.H0137 as tb1_H0137"
        SQL += ",tb1.H0138 as tb1_H0138"
        SQL += ",tb1.H0141 as tb1_H0141"
        SQL += ",tb1.H0142 as tb1_H0142"
        SQL += ",tb1.H0143 as tb1_H0143"
        SQL += ",tb1.H0144 as tb1_H0144"
        SQL += ",tb1.H0145 as tb1_H0145"
        SQL += ",tb1.H0146 as tb1_H0146"
        SQL += ",tb1.H0147 as tb1_H0147"
        SQL += ",tb1.H0148 as tb1_H0148"
        SQL += ",tb1.H0151 as tb1_H0151"
        SQL += ",tb1.H0152 as tb1_H0152"
        SQL += ",tb1.H0161 as tb1_H0161"
        SQL += ",tb1.H0162 as tb1_H0162"
        SQL += ",tb1.H0163 as tb1_H0163"
        SQL += ",tb1.H0164 as tb1_H0164"
        SQL += ",tb1.H0165 as tb1_H0165"
        SQL += ",tb1.H0166 as tb1_H0166"
        SQL += ",tb1.H0167 as tb1_H0167"
        SQL += ",tb1.H0168 as tb1_H0168"
        SQL += ",tb1.H0171 as tb1_H0171"
        SQL += ",tb1.H0172 as tb1_H0172"
        SQL += ",tb1.H0173 as tb1_H0173"
        SQL += ",tb1.H0174 as tb1_H0174"
        SQL += ",tb1.H0175 as tb1_H0175"
        SQL += ",tb1.H0176 as tb1_H0176"
        SQL += ",tb1.H0177 as tb1_H0177"
        SQL += ",tb1.H0178 as tb1_H0178"
        SQL += ",tb1.H0181 as tb1_H0181"
        SQL += ",tb1.H0182 as tb1_H0182"
        SQL += ",tb1.H0191 as tb1_H0191"
        SQL += ",tb1.H0192 as tb1_H0192"
        SQL += ",tb1.H0193 as tb1_H0193"
        ' The ten input flags choose, per settlement, between the computed value (flag 0) and the
        ' stored override columns such as H0017/H0018.
        SQL += ",tb1.入力フラグ01 as tb1_入力フラグ01"
        SQL += ",tb1.入力フラグ02 as tb1_入力フラグ02"
        SQL += ",tb1.入力フラグ03 as tb1_入力フラグ03"
        SQL += ",tb1.入力フラグ04 as tb1_入力フラグ04"
        SQL += ",tb1.入力フラグ05 as tb1_入力フラグ05"
        SQL += ",tb1.入力フラグ06 as tb1_入力フラグ06"
        SQL += ",tb1.入力フラグ07 as tb1_入力フラグ07"
        SQL += ",tb1.入力フラグ08 as tb1_入力フラグ08"
        SQL += ",tb1.入力フラグ09 as tb1_入力フラグ09"
        SQL += ",tb1.入力フラグ10 as tb1_入力フラグ10"
        ' Only HENY10112 is read in bulk; the other tables are queried one value at a time through
        ' Refer2 inside the loop.
        SQL += " from HENY10112 as tb1"
        SQL += " "
        ' The year is embedded as a quoted literal with single quotes doubled. TCD, HCD and gikbn1
        ' are appended unquoted, as the text from ToString.
        SQL += " where tb1.NENDO = " & " '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' "
        SQL += " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Mode 0 branch: the literal comparison, e.g. "0 = 0", is true only when gikbn1 is 0, and
        ' it restricts rows to HCD gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.
        SQL += "  and  " & "((" & "tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        SQL += "  and  " & " " & gikbn1.ToString & " = 0)"
        SQL += " or "
        ' Mode 1 branch: the correlated subquery reads SEL for the row's own TCD and HCD. If
        ' 保険者マスタ has no such row, it yields NULL, the comparison is not true, and the row is
        ' skipped.
        SQL += "( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1"
        SQL += "  and  " & " " & gikbn1.ToString & "= 1))"
        ' Sits outside the OR group, so it applies in both modes: an HCD outside 300 to 887 is
        ' never updated, even when gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ names it.
        SQL += "  and  " & "tb1.HCD between 300 and 887 "

        ' The query and all updates share this one Try, so the first failure ends the loop. Rows
        ' already updated stay updated, because each UPDATE is sent on its own.
        Try
            ' The reader stays open for the whole loop, while Refer2 lookups and db.ExecuteSql
            ' updates run between reads.
            dr = db.ExecuteSql2(SQL)

            ' With no matching rows the loop is skipped and the method still returns True.
            If dr.HasRows Then
                ' Each iteration recomputes one row completely. Every local is reassigned before
                ' it is read, so nothing from the previous row carries into the next.
                While dr.Read()
                    ' Group 1 feeds settlement 01: amount H1105 - H1110, rate total H1109 + H1112,
                    ' with no 80 percent step. The residual H1105 - H1109 - H1110 - H1111 goes to
                    ' H0013.
                    H1105 = dr("tb1_H0011")
                    H1109 = dr("tb1_H0012")
                    H1110 = dr("tb1_H0014")
                    H1111 = dr("tb1_H0015")
                    H1112 = dr("tb1_H0016")

                    ' The same NENDO/TCD/HCD filter is rebuilt for every lookup. H1148 is written
                    ' to H0027 and H1149 to H0028, besides joining subtotal 1.
                    H1148 = Refer2("HENY101F22", "H1148", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H1148", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H1149 = Refer2("HENY101F22", "H1149", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H1149", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' Group 2 feeds settlement 02, whose rate total is 80 percent of the amount,
                    ' rounded to whole units, plus H2112. Example: H2105 1234, H2110 34 and H2112
                    ' 10 give amount 1200 and rate total 960 + 10 = 970.
                    H2105 = dr("tb1_H0031")
                    H2109 = dr("tb1_H0032")
                    H2110 = dr("tb1_H0034")
                    H2111 = dr("tb1_H0035")
                    H2112 = dr("tb1_H0036")

                    H2148 = Refer2("HENY101F22", "H2148", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H2148", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H2149 = Refer2("HENY101F22", "H2149", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H2149", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' Group 3 feeds settlement 03, computed the same way as 02 but with H3112.
                    H3105 = dr("tb1_H0051")
                    H3109 = dr("tb1_H0052")
                    H3110 = dr("tb1_H0054")
                    H3111 = dr("tb1_H0055")
                    H3112 = dr("tb1_H0056")

                    ' The H7 values feed settlement 04 (amount H7105 - H7110), whose rate total is
                    ' H7109 alone, with no adjustment term.
                    H7105 = dr("tb1_H0071")
                    H7109 = dr("tb1_H0072")
                    H7110 = dr("tb1_H0074")
                    H7111 = dr("tb1_H0075")

                    ' Group 3 lookups, written to H0087/H0088 and added into subtotal 2 rather
                    ' than subtotal 1.
                    H3148 = Refer2("HENY101F22", "H3148", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H3148", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H3149 = Refer2("HENY101F22", "H3149", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H3149", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' Group 4 feeds settlement 05: amount H4105 - H4110, rate total H4109 alone.
                    H4105 = dr("tb1_H0091")
                    H4109 = dr("tb1_H0092")
                    H4110 = dr("tb1_H0094")
                    H4111 = dr("tb1_H0095")

                    H4148 = Refer2("HENY101F22", "H4148", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H4148", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H4149 = Refer2("HENY101F22", "H4149", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H4149", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' These feed settlement 06: amount H1121 - H1124, rate total H1122.
                    H1121 = dr("tb1_H0111")
                    H1122 = dr("tb1_H0112")
                    H1124 = dr("tb1_H0114")
                    H1125 = dr("tb1_H0115")

                    ' Settlement 07's amount is H2121 - H2124. Its rate total rounds 80 percent of
                    ' the amount and the amount times 基礎率 separately, then adds them. H2126 takes
                    ' no part in that formula and is only written back to H0136.
                    H2121 = dr("tb1_H0131")
                    H2122 = dr("tb1_H0132")
                    H2124 = dr("tb1_H0134")
                    H2125 = dr("tb1_H0135")
                    H2126 = dr("tb1_H0136")

                    ' Settlement 08: amount H3121 - H3124, rate total H3122 + H3126.
                    H3121 = dr("tb1_H0141")
                    H3122 = dr("tb1_H0142")
                    H3124 = dr("tb1_H0144")
                    H3125 = dr("tb1_H0145")
                    H3126 = dr("tb1_H0146")

                    ' Settlement 09 (amount H4121 - H4124) rounds once, over amount times (0.8 +
                    ' 基礎率), computed through Double and converted with CDec. With amount 1001 and
                    ' 基礎率 0.1234 it gives 924, while settlement 07's two separate roundings on the
                    ' same figures give 801 + 124 = 925. H4126 is written back to H0166.
                    H4121 = dr("tb1_H0161")
                    H4122 = dr("tb1_H0162")
                    H4124 = dr("tb1_H0164")
                    H4125 = dr("tb1_H0165")
                    H4126 = dr("tb1_H0166")

                    ' Settlement 10: amount H5121 - H5124, rate total H5122 + H5126.
                    H5121 = dr("tb1_H0171")
                    H5122 = dr("tb1_H0172")
                    H5124 = dr("tb1_H0174")
                    H5125 = dr("tb1_H0175")
                    ' The 基礎率 lookup right after these reads uses only gﾈﾝﾄﾞ and a fixed 区分コード, so
                    ' every row in one call gets the same rate.
                    H5126 = dr("tb1_H0176")

                    基礎率 = Math.Round(Refer2("基礎率", "率", "年度 = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' And 区分コード = 05", ""), 4, MidpointRounding.ToEven)

                    '決算額（額）・決算額（率計）
                    決算額01_額 = If(dr("tb1_入力フラグ01") = 0, H1105 - H1110, dr("tb1_H0017"))
                    決算額01_率計 = If(dr("tb1_入力フラグ01") = 0, H1109 + H1112, dr("tb1_H0018"))
                    決算額02_額 = If(dr("tb1_入力フラグ02") = 0, H2105 - H2110, dr("tb1_H0037"))
                    決算額02_率計 = If(dr("tb1_入力フラグ02") = 0, Math.Round(決算額02_額 * 8 / 10, 0, MidpointRounding.AwayFromZero) + H2112, dr("tb1_H0038"))
                    決算額03_額 = If(dr("tb1_入力フラグ03") = 0, H3105 - H3110, dr("tb1_H0057"))
                    決算額03_率計 = If(dr("tb1_入力フラグ03") = 0, Math.Round(決算額03_額 * 8 / 10, 0, MidpointRounding.AwayFromZero) + H3112, dr("tb1_H0058"))

                    小計1_額 = 決算額01_額 + H1148 + 決算額02_額 + H2148 + 決算額03_額
                    小計1_率計 = 決算額01_率計 + H1149 + 決算額02_率計 + H2149 + 決算額03_率計

                    決算額04_額 = If(dr("tb1_入力フラグ04") = 0, H7105 - H7110, dr("tb1_H0077"))
                    決算額04_率計 = If(dr("tb1_入力フラグ04") = 0, H7109, dr("tb1_H0078"))
                    決算額05_額 = If(dr("tb1_入力フラグ05") = 0, H4105 - H4110, dr("tb1_H0097"))
                    決算額05_率計 = If(dr("tb1_入力フラグ05") = 0, H4109, dr("tb1_H0098"))
                    決算額06_額 = If(dr("tb1_入力フラグ06") = 0, H1121 - H1124, dr("tb1_H0117"))
                    決算額06_率計 = If(dr("tb1_入力フラグ06") = 0, H1122, dr("tb1_H0118"))

                    小計2_額 = 決算額04_額 + H3148 + 決算額05_額 + H4148 + 決算額06_額
                    小計2_率計 = 決算額04_率計 + H3149 + 決算額05_率計 + H4149 + 決算額06_率計

                    決算額07_額 = If(dr("tb1_入力フラグ07") = 0, H2121 - H2124, dr("tb1_H0137"))
                    決算額07_率計 = If(dr("tb1_入力フラグ07") = 0, Math.Round(決算額07_額 * 8 / 10, 0, MidpointRounding.AwayFromZero) + Math.Round(決算額07_額 * 基礎率, 0, MidpointRounding.AwayFromZero), dr("tb1_H0138"))
                    決算額08_額 = If(dr("tb1_入力フラグ08") = 0, H3121 - H3124, dr("tb1_H0147"))
                    決算額08_率計 = If(dr("tb1_入力フラグ08") = 0, H3122 + H3126, dr("tb1_H0148"))

                    小計3_額 = 決算額07_額 + 決算額08_額
                    小計3_率計 = 決算額07_率計 + 決算額08_率計

                    決算額09_額 = If(dr("tb1_入力フラグ09") = 0, H4121 - H4124, dr("tb1_H0167"))
                    決算額09_率計 = If(dr("tb1_入力フラグ09") = 0, Math.Round(CDec(決算額09_額 * (0.8 + 基礎率)), 0, MidpointRounding.AwayFromZero), dr("tb1_H0168"))
                    決算額10_額 = If(dr("tb1_入力フラグ10") = 0, H5121 - H5124, dr("tb1_H0177"))
                    決算額10_率計 = If(dr("tb1_入力フラグ10") = 0, H5122 + H5126, dr("tb1_H0178"))

                    小計4_額 = 決算額09_額 + 決算額10_額
                    小計4_率計 = 決算額09_率計 + 決算額10_率計

                    '決算額（計）
                    総括表_額 = 小計1_額 + 小計2_額 + 小計3_額 + 小計4_額
                    総括表_率 = 小計1_率計 + 小計2_率計 + 小計3_率計 + 小計4_率計

                    更新SQL = "UPDATE HENY10112 SET "
                    更新SQL += " H0001 = " & " " & Math.Round(基礎率, 4, MidpointRounding.ToEven)
                    更新SQL += ",H0013 = " & " " & H1105 - H1109 - H1110 - H1111
                    更新SQL += ",H0017 = " & " " & 決算額01_額
                    更新SQL += ",H0018 = " & " " & 決算額01_率計
                    更新SQL += ",H0021 = " & " " & Refer2("HENY101F22", "H1141", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H1141", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0022 = " & " " & Refer2("HENY101F22", "H1142", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H1142", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0023 = " & " " & Refer2("HENY101F22", "H1143", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H1143", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0024 = " & " " & Refer2("HENY101F22", "H1144", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H1144", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0025 = " & " " & Refer2("HENY101F22", "H1145", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H1145", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0026 = " & " " & Refer2("HENY101F22", "H1146", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H1146", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0027 = " & " " & H1148
                    更新SQL += ",H0028 = " & " " & H1149
                    更新SQL += ",H0033 = " & " " & H2105 - H2109 - H2110 - H2111
                    更新SQL += ",H0037 = " & " " & 決算額02_額
                    更新SQL += ",H0038 = " & " " & 決算額02_率計
                    更新SQL += ",H0041 = " & " " & Refer2("HENY101F22", "H2141", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H2141", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0042 = " & " " & Refer2("HENY101F22", "H2142", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H2142", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0043 = " & " " & Refer2("HENY101F22", "H2143", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H2143", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0044 = " & " " & Refer2("HENY101F22", "H2144", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H2144", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0045 = " & " " & Refer2("HENY101F22", "H2145", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H2145", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0046 = " & " " & Refer2("HENY101F22", "H2146", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H2146", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0047 = " & " " & H2148
                    更新SQL += ",H0048 = " & " " & H2149
                    更新SQL += ",H0053 = " & " " & H3105 - H3109 - H3110 - H3111
                    更新SQL += ",H0057 = " & " " & 決算額03_額
                    更新SQL += ",H0058 = " & " " & 決算額03_率計
                    更新SQL += ",H0061 = " & " " & 小計1_額
                    更新SQL += ",H0062 = " & " " & 小計1_率計
                    更新SQL += ",H0073 = " & " " & H7105 - H7109 - H7110 - H7111
                    更新SQL += ",H0077 = " & " " & 決算額04_額
                    更新SQL += ",H0078 = " & " " & 決算額04_率計
                    更新SQL += ",H0081 = " & " " & Refer2("HENY101F22", "H3141", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H3141", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0082 = " & " " & Refer2("HENY101F22", "H3142", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H3142", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0083 = " & " " & Refer2("HENY101F22", "H3143", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H3143", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0084 = " & " " & Refer2("HENY101F22", "H3144", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H3144", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0085 = " & " " & Refer2("HENY101F22", "H3145", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H3145", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0087 = " & " " & H3148
                    更新SQL += ",H0088 = " & " " & H3149
                    更新SQL += ",H0093 = " & " " & H4105 - H4109 - H4110 - H4111
                    更新SQL += ",H0097 = " & " " & 決算額05_額
                    更新SQL += ",H0098 = " & " " & 決算額05_率計
                    更新SQL += ",H0101 = " & " " & Refer2("HENY101F22", "H4141", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H4141", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0102 = " & " " & Refer2("HENY101F22", "H4142", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H4142", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0103 = " & " " & Refer2("HENY101F22", "H4143", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H4143", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0104 = " & " " & Refer2("HENY101F22", "H4144", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H4144", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0105 = " & " " & Refer2("HENY101F22", "H4145", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY102F22", "H4145", "NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    更新SQL += ",H0107 = " & " " & H4148
                    更新SQL += ",H0108 = " & " " & H4149
                    更新SQL += ",H0113 = " & " " & H1121 - H1122 - H1124 - H1125
                    更新SQL += ",H0117 = " & " " & 決算額06_額
                    更新SQL += ",H0118 = " & " " & 決算額06_率計
                    更新SQL += ",H0121 = " & " " & 小計2_額
                    更新SQL += ",H0122 = " & " " & 小計2_率計
                    更新SQL += ",H0133 = " & " " & H2121 - H2122 - H2124 - H2125
                    更新SQL += ",H0136 = " & " " & H2126
                    更新SQL += ",H0137 = " & " " & 決算額07_額
                    更新SQL += ",H0138 = " & " " & 決算額07_率計
                    更新SQL += ",H0143 = " & " " & H3121 - H3122 - H3124 - H3125
                    更新SQL += ",H0147 = " & " " & 決算額08_額
                    更新SQL += ",H0148 = " & " " & 決算額08_率計
                    更新SQL += ",H0151 = " & " " & 小計3_額
                    更新SQL += ",H0152 = " & " " & 小計3_率計
                    更新SQL += ",H0163 = " & " " & H4121 - H4122 - H4124 - H4125
                    更新SQL += ",H0166 = " & " " & H4126
                    更新SQL += ",H0167 = " & " " & 決算額09_額
                    更新SQL += ",H0168 = " & " " & Math.Round(決算額09_率計, 0, MidpointRounding.AwayFromZero)
                    更新SQL += ",H0173 = " & " " & H5121 - H5122 - H5124 - H5125
                    更新SQL += ",H0177 = " & " " & 決算額10_額
                    更新SQL += ",H0178 = " & " " & 決算額10_率計
                    更新SQL += ",H0181 = " & " " & 小計4_額
                    更新SQL += ",H0182 = " & " " & 小計4_率計
                    更新SQL += ",H0191 = " & " " & 総括表_額
                    更新SQL += ",H0192 = " & " " & 総括表_率
                    更新SQL += ",H0193 = " & " " & Math.Round(If(総括表_額 <> 0, 総括表_率 / 総括表_額, 0), 4, MidpointRounding.AwayFromZero)

                    更新SQL += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    ' Sends this row's UPDATE before the next Read. For each group the SET list
                    ' writes the residual x05 - x09 - x10 - x11 (the subtraction binds before &),
                    ' the settlement pair, the 41 to 46 lookups combined from both F22 tables, the
                    ' subtotals and the totals. H0168 is rounded again, which only affects a
                    ' stored value used when 入力フラグ09 is nonzero.
                    db.ExecuteSql(更新SQL)

                End While
            End If
            ' Reached only when the query and every UPDATE succeeded.
            blnRtn = True
        Catch ex As Exception
            ' Adds the method name to the message and keeps the original as InnerException, so
            ' callers can tell which recalculation failed.
            Throw New Exception("H0902更 " & ex.Message, ex)
        Finally
            ' Closes the reader on both success and failure.
            If dr IsNot Nothing Then dr.Dispose()
        End Try
        ' Always True here, because the only path that leaves blnRtn False throws instead.
        Return blnRtn
    End Function

End Class
