' Recomputes the burden figures stored in HENY08021 for one year and one prefecture code, for
' either one insurer or every insurer flagged in 保険者マスタ. H0702更23 reads the matching rows and, for
' each one, pulls further totals through Refer2 from HENY10112, HENY072 and HENY08021A. From these
' it derives nine rates, nine apportioned amounts, nine factor products and the municipal and
' special-grant figures. It then writes all of them back with one UPDATE per row, keyed by PKSEQ.
' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must already be set before the call, because they are
' read straight into the WHERE clause.
Imports SELNETIX.ClsCommon
Imports System.Data.Odbc

Partial Public Class ClsKousin
    ''' <summary>
    ''' 事業所別負担額調査提出書
    ''' </summary>
    ''' <returns></returns>
    Public Function H0702更23(ByVal gikbn1 As Integer) As Boolean
        ' Declared outside the Try so the Finally block can dispose it even when the query itself
        ' throws; it stays Nothing in that case, which the Finally block checks for.
        Dim dr As OdbcDataReader = Nothing
        ' Stays False only on paths that throw, so a caller never actually receives False: the
        ' method either returns True or raises.
        Dim res As Boolean = False

        ' The alias prefix tb1_ on every column is how the loop below looks values up by name, so
        ' a column added here must be read as "tb1_" plus its name.
        Dim sql As String = "select "
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & ",tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql & ",tb1.H2021 as tb1_H2021"
        sql = sql & ",tb1.H2022 as tb1_H2022"
        sql = sql & ",tb1.H2023 as tb1_H2023"
        sql = sql & ",tb1.H2031 as tb1_H2031"
        sql = sql & ",tb1.H2032 as tb1_H2032"
        sql = sql & ",tb1.H2033 as tb1_H2033"
        sql = sql & ",tb1.H204101 as tb1_H204101"
        sql = sql & ",tb1.H204102 as tb1_H204102"
        sql = sql & ",tb1.H204103 as tb1_H204103"
        sql = sql & ",tb1.H204104 as tb1_H204104"
        sql = sql & ",tb1.H204105 as tb1_H204105"
        sql = sql & ",tb1.H204106 as tb1_H204106"
        sql = sql & ",tb1.H204107 as tb1_H204107"
        sql = sql & ",tb1.H204108 as tb1_H204108"
        sql = sql & ",tb1.H204109 as tb1_H204109"
        sql = sql & ",tb1.H204201 as tb1_H204201"
        sql = sql & ",tb1.H204202 as tb1_H204202"
        sql = sql & ",tb1.H204203 as tb1_H204203"
        sql = sql & ",tb1.H204204 as tb1_H204204"
        sql = sql & ",tb1.H204205 as tb1_H204205"
        sql = sql & ",tb1.H204206 as tb1_H204206"
        sql = sql & ",tb1.H204207 as tb1_H204207"
        sql = sql & ",tb1.H204208 as tb1_H204208"
        sql = sql & ",tb1.H204209 as tb1_H204209"
        sql = sql & ",tb1.H204301 as tb1_H204301"
        sql = sql & ",tb1.H204302 as tb1_H204302"
        sql = sql & ",tb1.H204303 as tb1_H204303"
        sql = sql & ",tb1.H204304 as tb1_H204304"
        sql = sql & ",tb1.H204305 as tb1_H204305"
        sql = sql & ",tb1.H204306 as tb1_H204306"
        sql = sql & ",tb1.H204307 as tb1_H204307"
        sql = sql & ",tb1.H204308 as tb1_H204308"
        sql = sql & ",tb1.H204309 as tb1_H204309"
        sql = sql & ",tb1.H204601 as tb1_H204601"
        sql = sql & ",tb1.H204602 as tb1_H204602"
        sql = sql & ",tb1.H204603 as tb1_H204603"
        sql = sql & ",tb1.H204604 as tb1_H204604"
        sql = sql & ",tb1.H204605 as tb1_H204605"
        sql = sql & ",tb1.H204606 as tb1_H204606"
        sql = sql & ",tb1.H204607 as tb1_H204607"
        sql = sql & ",tb1.H204608 as tb1_H204608"
        sql = sql & ",tb1.H204609 as tb1_H204609"
        sql = sql & ",tb1.H204701 as tb1_H204701"
        sql = sql & ",tb1.H204702 as tb1_H204702"
        sql = sql & ",tb1.H204703 as tb1_H204703"
        sql = sql & ",tb1.H204704 as tb1_H204704"
        sql = sql & ",tb1.H204705 as tb1_H204705"
        sql = sql & ",tb1.H204706 as tb1_H204706"
        sql = sql & ",tb1.H204707 as tb1_H204707"
        sql = sql & ",tb1.H204708 as tb1_H204708"
        sql = sql & ",tb1.H204709 as tb1_H204709"
        sql = sql & ",tb1.H2171 as tb1_H2171"
        sql = sql & ",tb1.H2173 as tb1_H2173"
        sql = sql & ",tb1.H2177 as tb1_H2177"
        sql = sql & ",tb1.H2181 as tb1_H2181"
        sql = sql & ",tb1.H2183 as tb1_H2183"
        sql = sql & ",tb1.H2187 as tb1_H2187"
        sql = sql & " from HENY08021 as tb1"
        ' gikbn1 picks the insurer scope: 0 keeps only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and
        ' 1 keeps every HCD whose 保険者マスタ SEL is 1 for the same TCD. Any other value satisfies
        ' neither branch and selects no rows. NENDO is compared as a quoted string while TCD and
        ' HCD are compared unquoted as numbers, and HCD is further limited to the range 300 to 887
        ' inclusive.
        sql = sql & "  where tb1.NENDO =  " & Chr(39) & gﾈﾝﾄﾞ & Chr(39) & " " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))" & " and " & " tb1.HCD between 300 and 887 "

        Try
            Dim usql As String
            ' The reader stays open for the whole loop, and each row's UPDATE is issued while it
            ' is still being read.
            dr = db.ExecuteSql2(sql)
            ' With no matching rows the loop is skipped, nothing is written, and the method still
            ' returns True.
            If dr.HasRows = True Then
                Do While dr.Read() = True

                    '地方単独事業費
                    Dim chihouTandoku1 As Decimal = Refer2("HENY10112", "H0011-H0014+H0071-H0074+H0171-H0174", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    '国補対象事業費
                    Dim kokuho1 As Decimal = Refer2("HENY10112", "H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' Each dr(...) value is converted implicitly from Object to Decimal, so a
                    ' DBNull in any of these columns raises InvalidCastException. The Catch block
                    ' then wraps it, and rows already updated earlier in the loop are not undone
                    ' by this method.
                    Dim kokuhi_g_spa1 As Decimal = dr("tb1_H204101")
                    Dim kokuhi_g_yu1a As Decimal = dr("tb1_H204102")
                    Dim kokuhi_g_koukak1 As Decimal = dr("tb1_H204103")
                    Dim kokuhi_h_a1 As Decimal = dr("tb1_H204104")
                    Dim kokuhi_h_b1 As Decimal = dr("tb1_H204105")
                    Dim kokuhi_h_koukak1 As Decimal = dr("tb1_H204106")
                    Dim kokuhi_h_kouzai1 As Decimal = dr("tb1_H204107")
                    Dim kokuhi_h_koukak2 As Decimal = dr("tb1_H204108")
                    Dim kokuhi_h_kouzai2 As Decimal = dr("tb1_H204109")

                    Dim kokuhi_t_cha1a As Decimal = dr("tb1_H204601")
                    Dim kokuhi_t_cha2a As Decimal = dr("tb1_H204602")
                    Dim kokuhi_t_kaku1b As Decimal = dr("tb1_H204603")
                    Dim kokuhi_t_kaku2b As Decimal = dr("tb1_H204604")
                    Dim kokuhi_t_kai1c As Decimal = dr("tb1_H204605")
                    Dim kokuhi_t_kai2c As Decimal = dr("tb1_H204606")
                    Dim kokuhi_t_cha1d As Decimal = dr("tb1_H204607")
                    Dim kokuhi_t_cha2d As Decimal = dr("tb1_H204608")
                    Dim kokuhi_t_kaku1e As Decimal = dr("tb1_H204609")

                    ' kokuhi_gokei is the sum of the nine H2041xx amounts; it feeds 事業費合計 below
                    ' and is written to H2171.
                    Dim kokuhi_gokei As Decimal = kokuhi_g_spa1 + kokuhi_g_yu1a + kokuhi_g_koukak1 + kokuhi_h_a1 + kokuhi_h_b1 + kokuhi_h_koukak1 + kokuhi_h_kouzai1 + kokuhi_h_koukak2 + kokuhi_h_kouzai2

                    ' kokuhi_f is the base amount that every rate below is applied to, looked up
                    ' by the same NENDO/TCD/HCD key as the current row.
                    Dim kokuhi_f As Decimal = Refer2("HENY072", "H0184", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' sisyutukin6 to sisyutukin14 are the nine H2042xx rates stored in HENY08021A,
                    ' not in the row being updated. They are subtracted wherever a remainder rate
                    ' is formed.
                    Dim sisyutukin6 As Decimal = Refer2("HENY08021A", "H204201", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin7 As Decimal = Refer2("HENY08021A", "H204202", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin8 As Decimal = Refer2("HENY08021A", "H204203", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin9 As Decimal = Refer2("HENY08021A", "H204204", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin10 As Decimal = Refer2("HENY08021A", "H204205", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin11 As Decimal = Refer2("HENY08021A", "H204206", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin12 As Decimal = Refer2("HENY08021A", "H204207", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin13 As Decimal = Refer2("HENY08021A", "H204208", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin14 As Decimal = Refer2("HENY08021A", "H204209", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' sisyutukin15 to sisyutukin23 are the nine H2043xx amounts from HENY08021A.
                    ' They are subtracted only when forming the remainder amount futanGaku1zan.
                    Dim sisyutukin15 As Decimal = Refer2("HENY08021A", "H204301", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin16 As Decimal = Refer2("HENY08021A", "H204302", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin17 As Decimal = Refer2("HENY08021A", "H204303", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin18 As Decimal = Refer2("HENY08021A", "H204304", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin19 As Decimal = Refer2("HENY08021A", "H204305", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin20 As Decimal = Refer2("HENY08021A", "H204306", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin21 As Decimal = Refer2("HENY08021A", "H204307", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin22 As Decimal = Refer2("HENY08021A", "H204308", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim sisyutukin23 As Decimal = Refer2("HENY08021A", "H204309", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' These three values come from HENY08021A. Only 現年度の起債と補助合計 enters the rate
                    ' denominator, 他財源 is subtracted in the municipal and special-grant figures,
                    ' and 現年度自己負担国費以外 only enters H2187.
                    Dim 現年度の起債と補助合計 As Decimal = Refer2("HENY08021A", "H2171", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 他財源 As Decimal = Refer2("HENY08021A", "H2173", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 現年度自己負担国費以外 As Decimal = Refer2("HENY08021A", "H2177", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' This is the denominator for every ritsu value. For example, chihouTandoku1
                    ' 0, kokuho1 0, amounts of 200 and 300 and 現年度の起債と補助合計 500 give a total of
                    ' 1000.
                    Dim 事業費合計 As Decimal = chihouTandoku1 + kokuho1 + kokuhi_gokei + 現年度の起債と補助合計

                    ' Each rate is its amount divided by 事業費合計, rounded to four places with
                    ' midpoints away from zero, and forced to 0 when the total is 0 so no division
                    ' by zero occurs. With the total of 1000, 200 gives 0.2 and 300 gives 0.3,
                    ' while 1/3 would give 0.3333.
                    Dim ritsu1 As Decimal = cm.Round(If(事業費合計 = 0, 0, kokuhi_g_spa1 / 事業費合計), 4, MidpointRounding.AwayFromZero)
                    Dim ritsu2 As Decimal = cm.Round(If(事業費合計 = 0, 0, kokuhi_g_yu1a / 事業費合計), 4, MidpointRounding.AwayFromZero)
                    Dim ritsu3 As Decimal = cm.Round(If(事業費合計 = 0, 0, kokuhi_g_koukak1 / 事業費合計), 4, MidpointRounding.AwayFromZero)
                    Dim ritsu4 As Decimal = cm.Round(If(事業費合計 = 0, 0, kokuhi_h_a1 / 事業費合計), 4, MidpointRounding.AwayFromZero)
                    Dim ritsu5 As Decimal = cm.Round(If(事業費合計 = 0, 0, kokuhi_h_b1 / 事業費合計), 4, MidpointRounding.AwayFromZero)
                    Dim ritsu6 As Decimal = cm.Round(If(事業費合計 = 0, 0, kokuhi_h_koukak1 / 事業費合計), 4, MidpointRounding.AwayFromZero)
                    Dim ritsu7 As Decimal = cm.Round(If(事業費合計 = 0, 0, kokuhi_h_kouzai1 / 事業費合計), 4, MidpointRounding.AwayFromZero)
                    Dim ritsu8 As Decimal = cm.Round(If(事業費合計 = 0, 0, kokuhi_h_koukak2 / 事業費合計), 4, MidpointRounding.AwayFromZero)
                    Dim ritsu9 As Decimal = cm.Round(If(事業費合計 = 0, 0, kokuhi_h_kouzai2 / 事業費合計), 4, MidpointRounding.AwayFromZero)
                    ' The remainder for item 1 leaves out ritsu1 itself. It subtracts rates 2 to 9
                    ' and all nine HENY08021A rates from 1. With ritsu2 at 0.3, the others at 0
                    ' and the HENY08021A rates summing to 0.1, it is 1 - 0.4 = 0.6.
                    Dim ritsu1zan As Decimal = 1 - (ritsu2 + ritsu3 + ritsu4 + ritsu5 + ritsu6 + ritsu7 + ritsu8 + ritsu9 + sisyutukin6 + sisyutukin7 + sisyutukin8 + sisyutukin9 + sisyutukin10 + sisyutukin11 + sisyutukin12 + sisyutukin13 + sisyutukin14)
                    ' The b copies hold exactly the same values as ritsu2 to ritsu9, so in the
                    ' choice below only item 1 differs between its two branches.
                    Dim ritsu2b As Decimal = ritsu2
                    Dim ritsu3b As Decimal = ritsu3
                    Dim ritsu4b As Decimal = ritsu4
                    Dim ritsu5b As Decimal = ritsu5
                    Dim ritsu6b As Decimal = ritsu6
                    Dim ritsu7b As Decimal = ritsu7
                    Dim ritsu8b As Decimal = ritsu8
                    Dim ritsu9b As Decimal = ritsu9

                    ' When 事業費合計 is 0 every rate is 0. Otherwise item 1 uses its own ratio if
                    ' chihouTandoku1 or kokuho1 is nonzero, and the remainder ritsu1zan only when
                    ' both are 0. In the example, both are 0, so futanRitsu1 is 0.6 rather than
                    ' 0.2.
                    Dim futanRitsu1 As Decimal = If(事業費合計 = 0, 0, If(chihouTandoku1 <> 0 Or kokuho1 <> 0, ritsu1, ritsu1zan))
                    Dim futanRitsu2 As Decimal = If(事業費合計 = 0, 0, If(chihouTandoku1 <> 0 Or kokuho1 <> 0, ritsu2, ritsu2b))
                    Dim futanRitsu3 As Decimal = If(事業費合計 = 0, 0, If(chihouTandoku1 <> 0 Or kokuho1 <> 0, ritsu3, ritsu3b))
                    Dim futanRitsu4 As Decimal = If(事業費合計 = 0, 0, If(chihouTandoku1 <> 0 Or kokuho1 <> 0, ritsu4, ritsu4b))
                    Dim futanRitsu5 As Decimal = If(事業費合計 = 0, 0, If(chihouTandoku1 <> 0 Or kokuho1 <> 0, ritsu5, ritsu5b))
                    Dim futanRitsu6 As Decimal = If(事業費合計 = 0, 0, If(chihouTandoku1 <> 0 Or kokuho1 <> 0, ritsu6, ritsu6b))
                    Dim futanRitsu7 As Decimal = If(事業費合計 = 0, 0, If(chihouTandoku1 <> 0 Or kokuho1 <> 0, ritsu7, ritsu7b))
                    Dim futanRitsu8 As Decimal = If(事業費合計 = 0, 0, If(chihouTandoku1 <> 0 Or kokuho1 <> 0, ritsu8, ritsu8b))
                    Dim futanRitsu9 As Decimal = If(事業費合計 = 0, 0, If(chihouTandoku1 <> 0 Or kokuho1 <> 0, ritsu9, ritsu9b))

                    ' A zero rate keeps the row's own amount unchanged instead of producing 0;
                    ' otherwise kokuhi_f times the rate is rounded to a whole number. With
                    ' kokuhi_f at 5000, rate 0.6 gives 3000 and rate 0.3 gives 1500, while a rate
                    ' of 0 with an amount of 0 stays 0.
                    Dim futanGaku1 As Decimal = cm.Round(If(futanRitsu1 = 0, kokuhi_g_spa1, kokuhi_f * futanRitsu1), 0, MidpointRounding.AwayFromZero)
                    Dim futanGaku2 As Decimal = cm.Round(If(futanRitsu2 = 0, kokuhi_g_yu1a, kokuhi_f * futanRitsu2), 0, MidpointRounding.AwayFromZero)
                    Dim futanGaku3 As Decimal = cm.Round(If(futanRitsu3 = 0, kokuhi_g_koukak1, kokuhi_f * futanRitsu3), 0, MidpointRounding.AwayFromZero)
                    Dim futanGaku4 As Decimal = cm.Round(If(futanRitsu4 = 0, kokuhi_h_a1, kokuhi_f * futanRitsu4), 0, MidpointRounding.AwayFromZero)
                    Dim futanGaku5 As Decimal = cm.Round(If(futanRitsu5 = 0, kokuhi_h_b1, kokuhi_f * futanRitsu5), 0, MidpointRounding.AwayFromZero)
                    Dim futanGaku6 As Decimal = cm.Round(If(futanRitsu6 = 0, kokuhi_h_koukak1, kokuhi_f * futanRitsu6), 0, MidpointRounding.AwayFromZero)
                    Dim futanGaku7 As Decimal = cm.Round(If(futanRitsu7 = 0, kokuhi_h_kouzai1, kokuhi_f * futanRitsu7), 0, MidpointRounding.AwayFromZero)
                    Dim futanGaku8 As Decimal = cm.Round(If(futanRitsu8 = 0, kokuhi_h_koukak2, kokuhi_f * futanRitsu8), 0, MidpointRounding.AwayFromZero)
                    Dim futanGaku9 As Decimal = cm.Round(If(futanRitsu9 = 0, kokuhi_h_kouzai2, kokuhi_f * futanRitsu9), 0, MidpointRounding.AwayFromZero)
                    ' Item 1's remainder amount is kokuhi_f minus amounts 2 to 9 and the nine
                    ' HENY08021A amounts. In the example, 5000 - (1500 + 400) = 3100 when those
                    ' HENY08021A amounts total 400.
                    Dim futanGaku1zan As Decimal = kokuhi_f - (futanGaku2 + futanGaku3 + futanGaku4 + futanGaku5 + futanGaku6 + futanGaku7 + futanGaku8 + futanGaku9 + sisyutukin15 + sisyutukin16 + sisyutukin17 + sisyutukin18 + sisyutukin19 + sisyutukin20 + sisyutukin21 + sisyutukin22 + sisyutukin23)
                    Dim futanGaku2b As Decimal = futanGaku2
                    Dim futanGaku3b As Decimal = futanGaku3
                    Dim futanGaku4b As Decimal = futanGaku4
                    Dim futanGaku5b As Decimal = futanGaku5
                    Dim futanGaku6b As Decimal = futanGaku6
                    Dim futanGaku7b As Decimal = futanGaku7
                    Dim futanGaku8b As Decimal = futanGaku8
                    Dim futanGaku9b As Decimal = futanGaku9

                    ' Mirrors the rate choice: item 1 takes the remainder amount only when
                    ' chihouTandoku1 and kokuho1 are both 0. Items 2 to 9 get the same value in
                    ' either branch.
                    Dim futan1 As Decimal = If(chihouTandoku1 <> 0 Or kokuho1 <> 0, futanGaku1, futanGaku1zan)
                    Dim futan2 As Decimal = If(chihouTandoku1 <> 0 Or kokuho1 <> 0, futanGaku2, futanGaku2b)
                    Dim futan3 As Decimal = If(chihouTandoku1 <> 0 Or kokuho1 <> 0, futanGaku3, futanGaku3b)
                    Dim futan4 As Decimal = If(chihouTandoku1 <> 0 Or kokuho1 <> 0, futanGaku4, futanGaku4b)
                    Dim futan5 As Decimal = If(chihouTandoku1 <> 0 Or kokuho1 <> 0, futanGaku5, futanGaku5b)
                    Dim futan6 As Decimal = If(chihouTandoku1 <> 0 Or kokuho1 <> 0, futanGaku6, futanGaku6b)
                    Dim futan7 As Decimal = If(chihouTandoku1 <> 0 Or kokuho1 <> 0, futanGaku7, futanGaku7b)
                    Dim futan8 As Decimal = If(chihouTandoku1 <> 0 Or kokuho1 <> 0, futanGaku8, futanGaku8b)
                    Dim futan9 As Decimal = If(chihouTandoku1 <> 0 Or kokuho1 <> 0, futanGaku9, futanGaku9b)

                    ' Each product multiplies an apportioned amount by the matching H2046xx factor
                    ' read from the row, rounded to a whole number. For example, 1500 times 0.5
                    ' gives 750.
                    Dim kake1 As Decimal = cm.Round(futan1 * kokuhi_t_cha1a, 0, MidpointRounding.AwayFromZero)
                    Dim kake2 As Decimal = cm.Round(futan2 * kokuhi_t_cha2a, 0, MidpointRounding.AwayFromZero)
                    Dim kake3 As Decimal = cm.Round(futan3 * kokuhi_t_kaku1b, 0, MidpointRounding.AwayFromZero)
                    Dim kake4 As Decimal = cm.Round(futan4 * kokuhi_t_kaku2b, 0, MidpointRounding.AwayFromZero)
                    Dim kake5 As Decimal = cm.Round(futan5 * kokuhi_t_kai1c, 0, MidpointRounding.AwayFromZero)
                    Dim kake6 As Decimal = cm.Round(futan6 * kokuhi_t_kai2c, 0, MidpointRounding.AwayFromZero)
                    Dim kake7 As Decimal = cm.Round(futan7 * kokuhi_t_cha1d, 0, MidpointRounding.AwayFromZero)
                    Dim kake8 As Decimal = cm.Round(futan8 * kokuhi_t_cha2d, 0, MidpointRounding.AwayFromZero)
                    Dim kake9 As Decimal = cm.Round(futan9 * kokuhi_t_kaku1e, 0, MidpointRounding.AwayFromZero)

                    ' These two totals are written to H2173 and H2177. futanGokei is also
                    ' subtracted in both the municipal and special-grant amounts below.
                    Dim futanGokei As Decimal = futan1 + futan2 + futan3 + futan4 + futan5 + futan6 + futan7 + futan8 + futan9
                    Dim kakeGokei As Decimal = kake1 + kake2 + kake3 + kake4 + kake5 + kake6 + kake7 + kake8 + kake9

                    ' There are three cases, each rounded to four places. If chihouTandoku1 is
                    ' nonzero, the rate is kokuho1 over 事業費合計, or 0 when that total is 0; for
                    ' example, 300 over 1000 gives 0.3. If chihouTandoku1 is 0 and kokuho1 is 0,
                    ' the rate is 0. Otherwise it is 1 minus the nine futan rates minus the nine
                    ' HENY08021A rates.
                    Dim 市区町村負担率 As Decimal = cm.Round(If(chihouTandoku1 <> 0, If(事業費合計 <> 0, kokuho1 / 事業費合計, 0), If(kokuho1 = 0, 0, 1 - (futanRitsu1 + futanRitsu2 + futanRitsu3 + futanRitsu4 + futanRitsu5 + futanRitsu6 + futanRitsu7 + futanRitsu8 + futanRitsu9) - (sisyutukin6 + sisyutukin7 + sisyutukin8 + sisyutukin9 + sisyutukin10 + sisyutukin11 + sisyutukin12 + sisyutukin13 + sisyutukin14))), 4, MidpointRounding.AwayFromZero)
                    ' When chihouTandoku1 is nonzero, a zero rate falls back to kokuho1 itself;
                    ' otherwise the amount is kokuhi_f times the rate, so 5000 times 0.3 gives
                    ' 1500. When chihouTandoku1 is 0, the amount is 0 if kokuho1 is 0, else
                    ' kokuhi_f minus futanGokei minus 他財源. The result is rounded to a whole
                    ' number.
                    Dim F市区町村負担金 As Decimal = cm.Round(If(chihouTandoku1 <> 0, If(市区町村負担率 = 0, kokuho1, kokuhi_f * 市区町村負担率), If(kokuho1 = 0, 0, kokuhi_f - futanGokei - 他財源)), 0, MidpointRounding.AwayFromZero)
                    ' The special grant exists only when chihouTandoku1 is nonzero. It is what is
                    ' left of kokuhi_f after the municipal amount, the item amounts and 他財源, for
                    ' example 5000 - 1500 - 2000 - 100 = 1400. It is not rounded here.
                    Dim F特別交付税額 As Decimal = If(chihouTandoku1 = 0, 0, kokuhi_f - F市区町村負担金 - futanGokei - 他財源)

                    '同一テーブル内の項目を使ってアップデートできなかった。よって以下に示す、見た目はいかついコードを発行してアップデートするアクションをとった

                    usql = "UPDATE HENY08021 SET "
                    ' The key and identity columns are set back to the values just read, so they
                    ' stay as they were; NENDO and CHKKEY are quoted, while TCD, HCD and DIV are
                    ' written unquoted.
                    usql += " NENDO =  " & Chr(39) & dr("tb1_NENDO") & Chr(39)
                    usql += ",TCD =  " & dr("tb1_TCD")
                    usql += ",HCD =  " & dr("tb1_HCD")
                    usql += ",DIV =  " & dr("tb1_DIV")
                    usql += ",CHKKEY =  " & Chr(39) & dr("tb1_CHKKEY") & Chr(39)
                    ' H2021 to H2023 hold the single-project figures and H2031 to H2033 the
                    ' subsidised-project figures. All the values are concatenated into the SQL
                    ' text as strings.
                    usql += ",H2021 =  " & chihouTandoku1
                    ' The remaining rate is 1 minus the municipal rate, the nine futan rates and
                    ' the nine HENY08021A rates, or 0 when chihouTandoku1 is 0. It is not rounded,
                    ' so it keeps every digit the subtraction produces.
                    usql += ",H2022 =  " & If(chihouTandoku1 = 0, 0, 1 - 市区町村負担率 - (futanRitsu1 + futanRitsu2 + futanRitsu3 + futanRitsu4 + futanRitsu5 + futanRitsu6 + futanRitsu7 + futanRitsu8 + futanRitsu9) - (sisyutukin6 + sisyutukin7 + sisyutukin8 + sisyutukin9 + sisyutukin10 + sisyutukin11 + sisyutukin12 + sisyutukin13 + sisyutukin14))
                    usql += ",H2023 =  " & F特別交付税額
                    usql += ",H2031 =  " & kokuho1
                    usql += ",H2032 =  " & 市区町村負担率
                    usql += ",H2033 =  " & F市区町村負担金
                    ' The nine H2041xx amounts and, further down, the nine H2046xx factors are
                    ' written back exactly as they were read.
                    usql += ",H204101 =  " & kokuhi_g_spa1
                    usql += ",H204102 =  " & kokuhi_g_yu1a
                    usql += ",H204103 =  " & kokuhi_g_koukak1
                    usql += ",H204104 =  " & kokuhi_h_a1
                    usql += ",H204105 =  " & kokuhi_h_b1
                    usql += ",H204106 =  " & kokuhi_h_koukak1
                    usql += ",H204107 =  " & kokuhi_h_kouzai1
                    usql += ",H204108 =  " & kokuhi_h_koukak2
                    usql += ",H204109 =  " & kokuhi_h_kouzai2

                    ' These are the chosen rates, so item 1 receives the remainder rate when
                    ' chihouTandoku1 and kokuho1 are both 0.
                    usql += ",H204201 =  " & futanRitsu1
                    usql += ",H204202 =  " & futanRitsu2
                    usql += ",H204203 =  " & futanRitsu3
                    usql += ",H204204 =  " & futanRitsu4
                    usql += ",H204205 =  " & futanRitsu5
                    usql += ",H204206 =  " & futanRitsu6
                    usql += ",H204207 =  " & futanRitsu7
                    usql += ",H204208 =  " & futanRitsu8
                    usql += ",H204209 =  " & futanRitsu9

                    ' These are the apportioned amounts after the item 1 choice, and they are the
                    ' values that were multiplied into the products written below.
                    usql += ",H204301 =  " & futan1
                    usql += ",H204302 =  " & futan2
                    usql += ",H204303 =  " & futan3
                    usql += ",H204304 =  " & futan4
                    usql += ",H204305 =  " & futan5
                    usql += ",H204306 =  " & futan6
                    usql += ",H204307 =  " & futan7
                    usql += ",H204308 =  " & futan8
                    usql += ",H204309 =  " & futan9

                    usql += ",H204601 =  " & kokuhi_t_cha1a
                    usql += ",H204602 =  " & kokuhi_t_cha2a
                    usql += ",H204603 =  " & kokuhi_t_kaku1b
                    usql += ",H204604 =  " & kokuhi_t_kaku2b
                    usql += ",H204605 =  " & kokuhi_t_kai1c
                    usql += ",H204606 =  " & kokuhi_t_kai2c
                    usql += ",H204607 =  " & kokuhi_t_cha1d
                    usql += ",H204608 =  " & kokuhi_t_cha2d
                    usql += ",H204609 =  " & kokuhi_t_kaku1e

                    ' The rounded products of each amount and its factor.
                    usql += ",H204701 =  " & kake1
                    usql += ",H204702 =  " & kake2
                    usql += ",H204703 =  " & kake3
                    usql += ",H204704 =  " & kake4
                    usql += ",H204705 =  " & kake5
                    usql += ",H204706 =  " & kake6
                    usql += ",H204707 =  " & kake7
                    usql += ",H204708 =  " & kake8
                    usql += ",H204709 =  " & kake9

                    ' The H2171, H2173 and H2177 columns of HENY08021 receive sums computed here,
                    ' while the same-named values read above came from HENY08021A, so the two
                    ' tables can differ.
                    usql += ",H2171 =  " & kokuhi_gokei
                    usql += ",H2173 =  " & futanGokei
                    usql += ",H2177 =  " & kakeGokei
                    usql += ",H2181 =  " & 事業費合計
                    usql += ",H2183 =  " & kokuhi_f
                    ' The grand total adds the special grant, the municipal amount, the product
                    ' total and HENY08021A's H2177 value. For example, 1400 + 1500 + 750 + 0 gives
                    ' 3150.
                    usql += ",H2187 =  " & F特別交付税額 + F市区町村負担金 + kakeGokei + 現年度自己負担国費以外
                    ' PKSEQ alone identifies the row, so each loop pass updates exactly the row it
                    ' read.
                    usql += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"

                    ' Each row is written as soon as it is computed, so a failure in a later row
                    ' leaves earlier rows already changed.
                    db.ExecuteSql(usql)
                Loop
            End If
            ' Reached after the loop finishes, whether zero or many rows were processed.
            res = True

        Catch ex As Exception
            ' The method name is prefixed to the message and the original exception is kept as the
            ' inner exception, so callers can still see the underlying ODBC or cast error.
            Throw New Exception("H0702更23 " & ex.Message, ex)
        Finally
            ' Runs on both success and failure, so the reader is released even when an UPDATE or a
            ' conversion throws mid-loop.
            If dr IsNot Nothing Then dr.Dispose()
        End Try

        ' Only reached without an exception, so the value returned here is always True.
        Return res
    End Function

End Class
