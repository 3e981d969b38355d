' Recomputes the allocation columns of selected HENY08022 rows and writes each row back in place.
' The one function selects rows for gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. For each row it gets two totals from
' HENY10114 and the amount H4183 from HENY072, splits H4183 across seven slots in proportion to
' the row's slot amounts, and issues one UPDATE keyed by PKSEQ. It reads the shared values gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and the class members db, cm and Refer2, and no computed value
' carries over from one row to the next.
Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsKousin

#Region "ﾃｰﾌﾞﾙ更新処理（予約併用備考なし）"

    ''' <summary>
    ''' Returns True once every matching row has been updated; any failure is rethrown, so a caller
    ''' never receives False. Rows processed before an error have already been written by their own
    ''' ExecuteSql calls.
    ''' </summary>
    Public Function H0702更43(ByVal gikbn1 As Integer) As Boolean
        Dim dr1 As OdbcDataReader = Nothing
        Dim Ret As Boolean = False
        Dim SQL As String
        Try
            SQL = "select "
            SQL += " tb1.PKSEQ as tb1_PKSEQ"
            SQL += ",tb1.NENDO as tb1_NENDO"
            SQL += ",tb1.TUKI as tb1_TUKI"
            SQL += ",tb1.TCD as tb1_TCD"
            SQL += ",tb1.HCD as tb1_HCD"
            SQL += ",tb1.DIV as tb1_DIV"
            SQL += ",tb1.CHKKEY as tb1_CHKKEY"
            SQL += ",tb1.H4021 as tb1_H4021"
            SQL += ",tb1.H4022 as tb1_H4022"
            SQL += ",tb1.H4023 as tb1_H4023"
            SQL += ",tb1.H4031 as tb1_H4031"
            SQL += ",tb1.H4032 as tb1_H4032"
            SQL += ",tb1.H4033 as tb1_H4033"
            SQL += ",tb1.H404101 as tb1_H404101"
            SQL += ",tb1.H404102 as tb1_H404102"
            SQL += ",tb1.H404103 as tb1_H404103"
            SQL += ",tb1.H404104 as tb1_H404104"
            SQL += ",tb1.H404105 as tb1_H404105"
            SQL += ",tb1.H404106 as tb1_H404106"
            SQL += ",tb1.H404107 as tb1_H404107"
            SQL += ",tb1.H404201 as tb1_H404201"
            SQL += ",tb1.H404202 as tb1_H404202"
            SQL += ",tb1.H404203 as tb1_H404203"
            SQL += ",tb1.H404204 as tb1_H404204"
            SQL += ",tb1.H404205 as tb1_H404205"
            SQL += ",tb1.H404206 as tb1_H404206"
            SQL += ",tb1.H404207 as tb1_H404207"
            SQL += ",tb1.H404301 as tb1_H404301"
            SQL += ",tb1.H404302 as tb1_H404302"
            SQL += ",tb1.H404303 as tb1_H404303"
            SQL += ",tb1.H404304 as tb1_H404304"
            SQL += ",tb1.H404305 as tb1_H404305"
            SQL += ",tb1.H404306 as tb1_H404306"
            SQL += ",tb1.H404307 as tb1_H404307"
            SQL += ",tb1.H404601 as tb1_H404601"
            SQL += ",tb1.H404602 as tb1_H404602"
            SQL += ",tb1.H404603 as tb1_H404603"
            SQL += ",tb1.H404604 as tb1_H404604"
            SQL += ",tb1.H404605 as tb1_H404605"
            SQL += ",tb1.H404606 as tb1_H404606"
            SQL += ",tb1.H404607 as tb1_H404607"
            SQL += ",tb1.H404701 as tb1_H404701"
            SQL += ",tb1.H404702 as tb1_H404702"
            SQL += ",tb1.H404703 as tb1_H404703"
            SQL += ",tb1.H404704 as tb1_H404704"
            SQL += ",tb1.H404705 as tb1_H404705"
            SQL += ",tb1.H404706 as tb1_H404706"
            SQL += ",tb1.H404707 as tb1_H404707"
            SQL += ",tb1.H4171 as tb1_H4171"
            SQL += ",tb1.H4173 as tb1_H4173"
            SQL += ",tb1.H4177 as tb1_H4177"
            SQL += ",tb1.H4181 as tb1_H4181"
            SQL += ",tb1.H4183 as tb1_H4183"
            SQL += ",tb1.H4187 as tb1_H4187"
            SQL += " from HENY08022 as tb1"
            ' gikbn1 picks the filter: 0 limits rows to HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 takes every HCD
            ' whose 保険者マスタ row has SEL = 1, and any other value matches nothing because both
            ' branches compare it as a literal. HCD is also confined to 300 through 887, and all
            ' values are concatenated into the text rather than bound as parameters.
            SQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD" & ")  = 1 " & " and " & "  " & gikbn1.ToString & "= 1))" & " and " & " tb1.HCD between 300 and 887 "

            ' With no matching rows the loop is skipped and the function still returns True.
            dr1 = db.ExecuteSql2(SQL)
            If dr1.HasRows = True Then
                While dr1.Read = True
                    Dim H4021 As Decimal '前年度以前
                    ' H4021 combines three column differences (H0011-H0014, H0071-H0074,
                    ' H0171-H0174) from the HENY10114 row with the same NENDO, TCD and HCD, as
                    ' evaluated by Refer2.
                    H4021 = Refer2("HENY10114", "H0011-H0014+H0071-H0074+H0171-H0174", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")

                    Dim H4031 As Decimal '当年度年間
                    ' H4031 combines five such differences from the same row. Whether H4021 or
                    ' H4031 is nonzero decides the mode below: plain rounded ratios when either is
                    ' nonzero, otherwise a mode in which slot 1 absorbs the rounding remainders.
                    H4031 = Refer2("HENY10114", "H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")

                    Dim tb1_H404101 As Decimal
                    Dim tb1_H404102 As Decimal
                    Dim tb1_H404103 As Decimal
                    Dim tb1_H404104 As Decimal
                    Dim tb1_H404105 As Decimal
                    Dim tb1_H404106 As Decimal
                    Dim tb1_H404107 As Decimal
                    ' Option Strict Off lets these Object values from the reader convert
                    ' implicitly to Decimal. H404101 to H404107 are the slot amounts, and H404601
                    ' to H404607 below are the per-slot multipliers used later.
                    tb1_H404101 = dr1("tb1_H404101")
                    tb1_H404102 = dr1("tb1_H404102")
                    tb1_H404103 = dr1("tb1_H404103")
                    tb1_H404104 = dr1("tb1_H404104")
                    tb1_H404105 = dr1("tb1_H404105")
                    tb1_H404106 = dr1("tb1_H404106")
                    tb1_H404107 = dr1("tb1_H404107")

                    Dim tb1_H404601 As Decimal
                    Dim tb1_H404602 As Decimal
                    Dim tb1_H404603 As Decimal
                    Dim tb1_H404604 As Decimal
                    Dim tb1_H404605 As Decimal
                    Dim tb1_H404606 As Decimal
                    Dim tb1_H404607 As Decimal
                    tb1_H404601 = dr1("tb1_H404601")
                    tb1_H404602 = dr1("tb1_H404602")
                    tb1_H404603 = dr1("tb1_H404603")
                    tb1_H404604 = dr1("tb1_H404604")
                    tb1_H404605 = dr1("tb1_H404605")
                    tb1_H404606 = dr1("tb1_H404606")
                    tb1_H404607 = dr1("tb1_H404607")

                    Dim H4171 As Decimal
                    ' H4171 totals the seven slot amounts; H4181 adds the two HENY10114 totals and
                    ' becomes the denominator of every ratio below.
                    H4171 = tb1_H404101 + tb1_H404102 + tb1_H404103 + tb1_H404104 + tb1_H404105 + tb1_H404106 + tb1_H404107
                    Dim H4181 As Decimal
                    H4181 = H4021 + H4031 + H4171

                    Dim H4183 As Decimal
                    ' H4183, column H0314 of the HENY072 row with the same key, is the amount
                    ' distributed across the seven slots.
                    H4183 = Refer2("HENY072", "H0314", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")

                    Dim wk1 As Decimal
                    ' Each wkN is slot N's share of H4181, rounded to four places with midpoints
                    ' away from zero; a zero denominator yields 0 instead of a division error.
                    wk1 = cm.Round(If(H4181 = 0, 0, tb1_H404101 / H4181), 4, MidpointRounding.AwayFromZero)

                    Dim wk2 As Decimal
                    wk2 = cm.Round(If(H4181 = 0, 0, tb1_H404102 / H4181), 4, MidpointRounding.AwayFromZero)

                    Dim wk3 As Decimal
                    wk3 = cm.Round(If(H4181 = 0, 0, tb1_H404103 / H4181), 4, MidpointRounding.AwayFromZero)

                    Dim wk4 As Decimal
                    wk4 = cm.Round(If(H4181 = 0, 0, tb1_H404104 / H4181), 4, MidpointRounding.AwayFromZero)

                    Dim wk5 As Decimal
                    wk5 = cm.Round(If(H4181 = 0, 0, tb1_H404105 / H4181), 4, MidpointRounding.AwayFromZero)

                    Dim wk6 As Decimal
                    wk6 = cm.Round(If(H4181 = 0, 0, tb1_H404106 / H4181), 4, MidpointRounding.AwayFromZero)

                    Dim wk7 As Decimal
                    wk7 = cm.Round(If(H4181 = 0, 0, tb1_H404107 / H4181), 4, MidpointRounding.AwayFromZero)

                    Dim wk8 As Decimal
                    ' wk8 gives slot 1 whatever the six rounded shares leave of 1, so the shares
                    ' sum exactly to 1. With slot amounts 1,1,1,0,0,0,0 and H4021 = H4031 = 0,
                    ' H4181 = 3, wk2 = wk3 = 0.3333 and wk8 = 0.3334.
                    wk8 = 1 - (wk2 + wk3 + wk4 + wk5 + wk6 + wk7)

                    Dim wk11 As Decimal
                    ' wk11 to wk16 are plain copies of wk2 to wk7, giving the selection below one
                    ' alternative per slot.
                    wk11 = wk2

                    Dim wk12 As Decimal
                    wk12 = wk3

                    Dim wk13 As Decimal
                    wk13 = wk4

                    Dim wk14 As Decimal
                    wk14 = wk5

                    Dim wk15 As Decimal
                    wk15 = wk6

                    Dim wk16 As Decimal
                    wk16 = wk7

                    Dim wk41 As Decimal
                    ' wk41 to wk47, stored in H404201 to H404207, are all 0 when H4181 is 0, the
                    ' direct shares when H4021 or H4031 is nonzero, and otherwise the
                    ' remainder-adjusted set: 0.3334, 0.3333, 0.3333, 0, 0, 0, 0 in the example.
                    wk41 = If(H4181 = 0, 0, (If(H4021 <> 0 Or H4031 <> 0, wk1, wk8)))

                    Dim wk42 As Decimal
                    wk42 = If(H4181 = 0, 0, (If(H4021 <> 0 Or H4031 <> 0, wk2, wk11)))

                    Dim wk43 As Decimal
                    wk43 = If(H4181 = 0, 0, (If(H4021 <> 0 Or H4031 <> 0, wk3, wk12)))

                    Dim wk44 As Decimal
                    wk44 = If(H4181 = 0, 0, (If(H4021 <> 0 Or H4031 <> 0, wk4, wk13)))

                    Dim wk45 As Decimal
                    wk45 = If(H4181 = 0, 0, (If(H4021 <> 0 Or H4031 <> 0, wk5, wk14)))

                    Dim wk46 As Decimal
                    wk46 = If(H4181 = 0, 0, (If(H4021 <> 0 Or H4031 <> 0, wk6, wk15)))

                    Dim wk47 As Decimal
                    wk47 = If(H4181 = 0, 0, (If(H4021 <> 0 Or H4031 <> 0, wk7, wk16)))

                    Dim wk51 As Decimal
                    ' Each wk5N applies its ratio to H4183 and rounds to a whole number; a zero
                    ' ratio falls back to the slot's own amount instead of 0. With H4183 = 1000
                    ' the example gives wk52 = wk53 = 333, and wk54 to wk57 keep their amounts of
                    ' 0.
                    wk51 = cm.Round(If(wk41 = 0, tb1_H404101, H4183 * wk41), 0, MidpointRounding.AwayFromZero)

                    Dim wk52 As Decimal
                    wk52 = cm.Round(If(wk42 = 0, tb1_H404102, H4183 * wk42), 0, MidpointRounding.AwayFromZero)

                    Dim wk53 As Decimal
                    wk53 = cm.Round(If(wk43 = 0, tb1_H404103, H4183 * wk43), 0, MidpointRounding.AwayFromZero)

                    Dim wk54 As Decimal
                    wk54 = cm.Round(If(wk44 = 0, tb1_H404104, H4183 * wk44), 0, MidpointRounding.AwayFromZero)

                    Dim wk55 As Decimal
                    wk55 = cm.Round(If(wk45 = 0, tb1_H404105, H4183 * wk45), 0, MidpointRounding.AwayFromZero)

                    Dim wk56 As Decimal
                    wk56 = cm.Round(If(wk46 = 0, tb1_H404106, H4183 * wk46), 0, MidpointRounding.AwayFromZero)

                    Dim wk57 As Decimal
                    wk57 = cm.Round(If(wk47 = 0, tb1_H404107, H4183 * wk47), 0, MidpointRounding.AwayFromZero)

                    Dim wk58 As Decimal '単価差額
                    ' wk58 gives slot 1 the part of H4183 not taken by slots 2 to 7, so rounding
                    ' loses nothing: 1000 − 666 = 334 in the example.
                    wk58 = H4183 - (wk52 + wk53 + wk54 + wk55 + wk56 + wk57)

                    Dim wk61 As Decimal
                    wk61 = wk52

                    Dim wk62 As Decimal
                    wk62 = wk53

                    Dim wk63 As Decimal
                    wk63 = wk54

                    Dim wk64 As Decimal
                    wk64 = wk55

                    Dim wk65 As Decimal
                    wk65 = wk56

                    Dim wk66 As Decimal
                    wk66 = wk57

                    Dim wk71 As Decimal
                    ' wk71 to wk77, stored in H404301 to H404307, follow the same mode choice as
                    ' the ratios: rounded products when H4021 or H4031 is nonzero, otherwise the
                    ' set with slot 1 holding the remainder.
                    wk71 = If(H4021 <> 0 Or H4031 <> 0, wk51, wk58)

                    Dim wk72 As Decimal
                    wk72 = If(H4021 <> 0 Or H4031 <> 0, wk52, wk61)

                    Dim wk73 As Decimal
                    wk73 = If(H4021 <> 0 Or H4031 <> 0, wk53, wk62)

                    Dim wk74 As Decimal
                    wk74 = If(H4021 <> 0 Or H4031 <> 0, wk54, wk63)

                    Dim wk75 As Decimal
                    wk75 = If(H4021 <> 0 Or H4031 <> 0, wk55, wk64)

                    Dim wk76 As Decimal
                    wk76 = If(H4021 <> 0 Or H4031 <> 0, wk56, wk65)

                    Dim wk77 As Decimal
                    wk77 = If(H4021 <> 0 Or H4031 <> 0, wk57, wk66)

                    Dim H4173 As Decimal '当年度年間本件組合金額計
                    ' H4173 totals the seven distributed slot amounts: 334 + 333 + 333 = 1000 in
                    ' the example.
                    H4173 = wk71 + wk72 + wk73 + wk74 + wk75 + wk76 + wk77

                    Dim wk101 As Decimal
                    ' Each distributed slot amount times that slot's multiplier, rounded to a
                    ' whole number, is stored in H404701 to H404707 and summed into H4177.
                    wk101 = cm.Round(wk71 * tb1_H404601, 0, MidpointRounding.AwayFromZero)

                    Dim wk102 As Decimal
                    wk102 = cm.Round(wk72 * tb1_H404602, 0, MidpointRounding.AwayFromZero)

                    Dim wk103 As Decimal
                    wk103 = cm.Round(wk73 * tb1_H404603, 0, MidpointRounding.AwayFromZero)

                    Dim wk104 As Decimal
                    wk104 = cm.Round(wk74 * tb1_H404604, 0, MidpointRounding.AwayFromZero)

                    Dim wk105 As Decimal
                    wk105 = cm.Round(wk75 * tb1_H404605, 0, MidpointRounding.AwayFromZero)

                    Dim wk106 As Decimal
                    wk106 = cm.Round(wk76 * tb1_H404606, 0, MidpointRounding.AwayFromZero)

                    Dim wk107 As Decimal
                    wk107 = cm.Round(wk77 * tb1_H404607, 0, MidpointRounding.AwayFromZero)

                    Dim H4177 As Decimal '給付費
                    H4177 = wk101 + wk102 + wk103 + wk104 + wk105 + wk106 + wk107

                    Dim wk111 As Decimal
                    ' With H4021 nonzero, wk111 is H4031 / H4181, or 0 when H4181 is 0. Otherwise
                    ' it is 0 when H4031 is 0, else 1 minus the seven ratios. Example: H4021 =
                    ' 200, H4031 = 300 and slot 1 = 500 give H4181 = 1000, wk41 = 0.5 and wk111 =
                    ' 0.3.
                    wk111 = cm.Round(If(H4021 <> 0, If(H4181 <> 0, H4031 / H4181, 0), If(H4031 = 0, 0, 1 - (wk41 + wk42 + wk43 + wk44 + wk45 + wk46 + wk47))), 4, MidpointRounding.AwayFromZero)

                    Dim H4187 As Decimal
                    ' With H4021 nonzero this is H4183 × wk111, or H4031 itself when wk111 rounded
                    ' to 0. Otherwise it is 0 when H4031 is 0, else H4183 minus H4173. With H4183
                    ' = 2000 the example gives 600.
                    H4187 = cm.Round(If(H4021 <> 0, If(wk111 = 0, H4031, H4183 * wk111), If(H4031 = 0, 0, H4183 - H4173)), 0, MidpointRounding.AwayFromZero)

                    Dim H4023 As Decimal '差引未使用額
                    ' H4023 is what remains of H4183 after H4187 and the slot amounts, kept only
                    ' when H4021 is nonzero: 2000 − 600 − 1000 = 400 in the example.
                    H4023 = If(H4021 = 0, 0, H4183 - H4187 - H4173)

                    SQL = "UPDATE HENY08022 SET "

                    ' The key columns are rewritten with the values just read, and the WHERE on
                    ' PKSEQ limits each UPDATE to the row its values came from.
                    SQL += " NENDO =  '" & dr1("tb1_NENDO") & "'"
                    SQL += ",TCD =  " & dr1("tb1_TCD")
                    SQL += ",HCD =  " & dr1("tb1_HCD")
                    SQL += ",DIV =  " & dr1("tb1_DIV")
                    SQL += ",CHKKEY =  '" & dr1("tb1_CHKKEY") & "'"
                    SQL += ",H4021 =  " & H4021.ToString
                    ' H4022 is the leftover ratio matching H4023, 1 − 0.3 − 0.5 = 0.2 in the
                    ' example, and 0.2 × 2000 equals the 400 above.
                    SQL += ",H4022 =  " & If(H4021 = 0, 0, 1 - wk111 - (wk41 + wk42 + wk43 + wk44 + wk45 + wk46 + wk47)).ToString
                    SQL += ",H4023 =  " & H4023.ToString
                    SQL += ",H4031 =  " & H4031.ToString
                    SQL += ",H4032 =  " & wk111.ToString
                    SQL += ",H4033 =  " & H4187.ToString
                    SQL += ",H404101 =  " & tb1_H404101.ToString
                    SQL += ",H404102 =  " & tb1_H404102.ToString
                    SQL += ",H404103 =  " & tb1_H404103.ToString
                    SQL += ",H404104 =  " & tb1_H404104.ToString
                    SQL += ",H404105 =  " & tb1_H404105.ToString
                    SQL += ",H404106 =  " & tb1_H404106.ToString
                    SQL += ",H404107 =  " & tb1_H404107.ToString
                    SQL += ",H404201 =  " & wk41.ToString
                    SQL += ",H404202 =  " & wk42.ToString
                    SQL += ",H404203 =  " & wk43.ToString
                    SQL += ",H404204 =  " & wk44.ToString
                    SQL += ",H404205 =  " & wk45.ToString
                    SQL += ",H404206 =  " & wk46.ToString
                    SQL += ",H404207 =  " & wk47.ToString
                    SQL += ",H404301 =  " & wk71.ToString
                    SQL += ",H404302 =  " & wk72.ToString
                    SQL += ",H404303 =  " & wk73.ToString
                    SQL += ",H404304 =  " & wk74.ToString
                    SQL += ",H404305 =  " & wk75.ToString
                    SQL += ",H404306 =  " & wk76.ToString
                    SQL += ",H404307 =  " & wk77.ToString
                    SQL += ",H404601 =  " & tb1_H404601.ToString
                    SQL += ",H404602 =  " & tb1_H404602.ToString
                    SQL += ",H404603 =  " & tb1_H404603.ToString
                    SQL += ",H404604 =  " & tb1_H404604.ToString
                    SQL += ",H404605 =  " & tb1_H404605.ToString
                    SQL += ",H404606 =  " & tb1_H404606.ToString
                    SQL += ",H404607 =  " & tb1_H404607.ToString
                    SQL += ",H404701 =  " & wk101.ToString
                    SQL += ",H404702 =  " & wk102.ToString
                    SQL += ",H404703 =  " & wk103.ToString
                    SQL += ",H404704 =  " & wk104.ToString
                    SQL += ",H404705 =  " & wk105.ToString
                    SQL += ",H404706 =  " & wk106.ToString
                    SQL += ",H404707 =  " & wk107.ToString
                    SQL += ",H4171 =  " & H4171.ToString
                    SQL += ",H4173 =  " & H4173.ToString
                    SQL += ",H4177 =  " & H4177.ToString
                    SQL += ",H4181 =  " & H4181.ToString
                    SQL += ",H4183 =  " & H4183.ToString
                    ' Column H4187 receives H4023 plus the local H4187 plus H4177; the local H4187
                    ' alone goes to column H4033.
                    SQL += ",H4187 =  " & (H4023 + H4187 + H4177).ToString
                    SQL += " where PKSEQ = " & dr1("tb1_PKSEQ") & ";"

                    ' Each UPDATE runs while the reader is still open on the next rows, so db has
                    ' to accept a second command during the read.
                    db.ExecuteSql(SQL)

                End While
            End If
            Ret = True
        Catch ex As Exception
            ' The name prefix shows which step failed, and the original exception is kept as the
            ' inner exception.
            Throw New Exception("H0702更43 " & ex.Message, ex)
        Finally
            ' The reader is disposed whether the loop finished or threw.
            If dr1 IsNot Nothing Then
                dr1.Dispose()
            End If
        End Try

        Return Ret
    End Function

#End Region

End Class
