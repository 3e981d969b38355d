' Recomputes a set of ratio and allocation columns for selected HENY08011 rows and writes them
' back to the same rows. Rows are chosen by year, TCD and either one HCD or every HCD flagged in
' 保険者マスタ. For each row, two base amounts and a contribution amount are fetched through Refer2 from
' HENY091 and HENY071. Nine ratios are then derived from the row's H10410x values, and the
' contribution is spread across them. When both base amounts are zero, slot 1 absorbs the rounding
' remainder, so the nine ratios add up to 1 and the nine amounts add up to the contribution. Each
' row's UPDATE, keyed by PKSEQ, is issued inside the read loop before the next row is read.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc
Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 picks the selection mode. With 0, only rows whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ are read.
    ''' With 1, rows are read for every HCD whose 保険者マスタ SEL is 1. Any other value satisfies neither
    ''' branch, so nothing is read and True is still returned.
    ''' </summary>
    Public Function H0701更13(ByVal gikbn1 As Integer) As Boolean
        Dim selstr As String
        Dim updstr As String = ""
        Dim dr As OdbcDataReader = Nothing

        ' False is only a starting value. The Catch always rethrows, so a caller receives either
        ' True or an exception.
        H0701更13 = False
        ' The select lists every column that the UPDATE writes, but the loop reads back only
        ' PKSEQ, the key columns, H10410x and H10460x. The dr(...) lookups below use the tb1_
        ' aliases, so renaming an alias needs the matching change there.
        selstr = "select "
        selstr = selstr & " tb1.PKSEQ as tb1_PKSEQ"
        selstr = selstr & ",tb1.NENDO as tb1_NENDO"
        selstr = selstr & ",tb1.TUKI as tb1_TUKI"
        selstr = selstr & ",tb1.TCD as tb1_TCD"
        selstr = selstr & ",tb1.HCD as tb1_HCD"
        selstr = selstr & ",tb1.DIV as tb1_DIV"
        selstr = selstr & ",tb1.CHKKEY as tb1_CHKKEY"
        selstr = selstr & ",tb1.H1021 as tb1_H1021"
        selstr = selstr & ",tb1.H1022 as tb1_H1022"
        selstr = selstr & ",tb1.H1023 as tb1_H1023"
        selstr = selstr & ",tb1.H1031 as tb1_H1031"
        selstr = selstr & ",tb1.H1032 as tb1_H1032"
        selstr = selstr & ",tb1.H1033 as tb1_H1033"
        selstr = selstr & ",tb1.H104101 as tb1_H104101"
        selstr = selstr & ",tb1.H104102 as tb1_H104102"
        selstr = selstr & ",tb1.H104103 as tb1_H104103"
        selstr = selstr & ",tb1.H104104 as tb1_H104104"
        selstr = selstr & ",tb1.H104105 as tb1_H104105"
        selstr = selstr & ",tb1.H104106 as tb1_H104106"
        selstr = selstr & ",tb1.H104107 as tb1_H104107"
        selstr = selstr & ",tb1.H104108 as tb1_H104108"
        selstr = selstr & ",tb1.H104109 as tb1_H104109"
        selstr = selstr & ",tb1.H104201 as tb1_H104201"
        selstr = selstr & ",tb1.H104202 as tb1_H104202"
        selstr = selstr & ",tb1.H104203 as tb1_H104203"
        selstr = selstr & ",tb1.H104204 as tb1_H104204"
        selstr = selstr & ",tb1.H104205 as tb1_H104205"
        selstr = selstr & ",tb1.H104206 as tb1_H104206"
        selstr = selstr & ",tb1.H104207 as tb1_H104207"
        selstr = selstr & ",tb1.H104208 as tb1_H104208"
        selstr = selstr & ",tb1.H104209 as tb1_H104209"
        selstr = selstr & ",tb1.H104301 as tb1_H104301"
        selstr = selstr & ",tb1.H104302 as tb1_H104302"
        selstr = selstr & ",tb1.H104303 as tb1_H104303"
        selstr = selstr & ",tb1.H104304 as tb1_H104304"
        selstr = selstr & ",tb1.H104305 as tb1_H104305"
        selstr = selstr & ",tb1.H104306 as tb1_H104306"
        selstr = selstr & ",tb1.H104307 as tb1_H104307"
        selstr = selstr & ",tb1.H104308 as tb1_H104308"
        selstr = selstr & ",tb1.H104309 as tb1_H104309"
        selstr = selstr & ",tb1.H104601 as tb1_H104601"
        selstr = selstr & ",tb1.H104602 as tb1_H104602"
        selstr = selstr & ",tb1.H104603 as tb1_H104603"
        selstr = selstr & ",tb1.H104604 as tb1_H104604"
        selstr = selstr & ",tb1.H104605 as tb1_H104605"
        selstr = selstr & ",tb1.H104606 as tb1_H104606"
        selstr = selstr & ",tb1.H104607 as tb1_H104607"
        selstr = selstr & ",tb1.H104608 as tb1_H104608"
        selstr = selstr & ",tb1.H104609 as tb1_H104609"
        selstr = selstr & ",tb1.H104701 as tb1_H104701"
        selstr = selstr & ",tb1.H104702 as tb1_H104702"
        selstr = selstr & ",tb1.H104703 as tb1_H104703"
        selstr = selstr & ",tb1.H104704 as tb1_H104704"
        selstr = selstr & ",tb1.H104705 as tb1_H104705"
        selstr = selstr & ",tb1.H104706 as tb1_H104706"
        selstr = selstr & ",tb1.H104707 as tb1_H104707"
        selstr = selstr & ",tb1.H104708 as tb1_H104708"
        selstr = selstr & ",tb1.H104709 as tb1_H104709"
        selstr = selstr & ",tb1.H1171 as tb1_H1171"
        selstr = selstr & ",tb1.H1173 as tb1_H1173"
        selstr = selstr & ",tb1.H1177 as tb1_H1177"
        selstr = selstr & ",tb1.H1181 as tb1_H1181"
        selstr = selstr & ",tb1.H1183 as tb1_H1183"
        selstr = selstr & ",tb1.H1187 as tb1_H1187"
        selstr = selstr & " from HENY08011 as tb1"

        ' gﾈﾝﾄﾞ is quoted as text, while TCD and HCD go in unquoted as numbers. gikbn1 is inlined
        ' as a literal, so each branch becomes "0 = 0" or "1 = 1" in SQL. If the 保険者マスタ subquery
        ' finds no row, its comparison is not true and the row is excluded. The 300 to 887 HCD
        ' range applies in both modes.
        selstr = selstr & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                        & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                        & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                        & "  and   " _
                        & gikbn1.ToString _
                        & " = 0)" _
                        & " or " _
                        & "( (select SEL from 保険者マスタ" _
                        & " where  TCD = tb1.TCD " _
                        & " and  HCD = tb1.HCD) " _
                        & " = 1 " _
                        & " and   " _
                        & gikbn1.ToString _
                        & "= 1))" _
                        & "  and  tb1.HCD between 300 and 887 "
        Try
            ' The reader stays open for the whole loop, and rows are handled one at a time.
            dr = db.ExecuteSql2(selstr)
            If dr.HasRows = True Then
                While dr.Read = True
                    '均等割額Ｈ１１
                    Dim w_H11均等額 As Decimal = Refer2("HENY091", "H0011-H0014+H0071-H0074+H0171-H0174", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " _
                                     & "TCD" & " = " & dr("tb1_TCD") & " And " _
                                     & "HCD" & " = " & dr("tb1_HCD"), "")
                    '均等割額Ｈ１２
                    Dim w_H12均等額 As Decimal = Refer2("HENY091", "H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " _
                                     & "TCD" & " = " & dr("tb1_TCD") & " And " _
                                     & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' These are the nine slot values that drive every ratio. A column value that
                    ' CDec cannot convert raises an exception, which the Catch below wraps.
                    Dim w_被保険者1 As Decimal = CDec(dr("tb1_H104101"))
                    Dim w_被保険者2 As Decimal = CDec(dr("tb1_H104102"))
                    Dim w_被保険者3 As Decimal = CDec(dr("tb1_H104103"))
                    Dim w_被保険者4 As Decimal = CDec(dr("tb1_H104104"))
                    Dim w_被保険者5 As Decimal = CDec(dr("tb1_H104105"))
                    Dim w_被保険者6 As Decimal = CDec(dr("tb1_H104106"))
                    Dim w_被保険者7 As Decimal = CDec(dr("tb1_H104107"))
                    Dim w_被保険者8 As Decimal = CDec(dr("tb1_H104108"))
                    Dim w_被保険者9 As Decimal = CDec(dr("tb1_H104109"))

                    ' The H10460x values are used only as multipliers for w_拠出金1 to 9, and they
                    ' are written back unchanged.
                    Dim w_対象人数1 As Decimal = CDec(dr("tb1_H104601"))
                    Dim w_対象人数2 As Decimal = CDec(dr("tb1_H104602"))
                    Dim w_対象人数3 As Decimal = CDec(dr("tb1_H104603"))
                    Dim w_対象人数4 As Decimal = CDec(dr("tb1_H104604"))
                    Dim w_対象人数5 As Decimal = CDec(dr("tb1_H104605"))
                    Dim w_対象人数6 As Decimal = CDec(dr("tb1_H104606"))
                    Dim w_対象人数7 As Decimal = CDec(dr("tb1_H104607"))
                    Dim w_対象人数8 As Decimal = CDec(dr("tb1_H104608"))
                    Dim w_対象人数9 As Decimal = CDec(dr("tb1_H104609"))

                    ' The total of the nine slots is stored in H1171 and also forms part of the
                    ' denominator.
                    Dim w_被保険者計 As Decimal = w_被保険者1 + w_被保険者2 + w_被保険者3 + w_被保険者4 + w_被保険者5 + w_被保険者6 + w_被保険者7 + w_被保険者8 + w_被保険者9

                    ' w_全体計 is the common denominator for every ratio below. When it is zero, all
                    ' nine ratios are forced to 0.
                    Dim w_全体計 As Decimal = w_H11均等額 + w_H12均等額 + w_被保険者計

                    ' This is the amount being distributed. It is looked up in HENY071 column
                    ' H0074 for the same NENDO, TCD and HCD as the current row.
                    Dim w_拠出金額 As Decimal = Refer2("HENY071", "H0074", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " _
                                     & "TCD" & " = " & dr("tb1_TCD") & " And " _
                                     & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' Each ratio is the slot value divided by w_全体計, passed to cm.Round with 4 and
                    ' AwayFromZero. A zero total yields 0 rather than dividing by zero. Example:
                    ' both base amounts are 0 and slots 1 to 3 hold 2, 1 and 1. The total is 4, so
                    ' the ratios are 0.5, 0.25 and 0.25.
                    Dim w_乗率1 As Decimal = cm.Round(If(w_全体計 = 0, 0, w_被保険者1 / w_全体計), 4, MidpointRounding.AwayFromZero)
                    Dim w_乗率2 As Decimal = cm.Round(If(w_全体計 = 0, 0, w_被保険者2 / w_全体計), 4, MidpointRounding.AwayFromZero)
                    Dim w_乗率3 As Decimal = cm.Round(If(w_全体計 = 0, 0, w_被保険者3 / w_全体計), 4, MidpointRounding.AwayFromZero)
                    Dim w_乗率4 As Decimal = cm.Round(If(w_全体計 = 0, 0, w_被保険者4 / w_全体計), 4, MidpointRounding.AwayFromZero)
                    Dim w_乗率5 As Decimal = cm.Round(If(w_全体計 = 0, 0, w_被保険者5 / w_全体計), 4, MidpointRounding.AwayFromZero)
                    Dim w_乗率6 As Decimal = cm.Round(If(w_全体計 = 0, 0, w_被保険者6 / w_全体計), 4, MidpointRounding.AwayFromZero)
                    Dim w_乗率7 As Decimal = cm.Round(If(w_全体計 = 0, 0, w_被保険者7 / w_全体計), 4, MidpointRounding.AwayFromZero)
                    Dim w_乗率8 As Decimal = cm.Round(If(w_全体計 = 0, 0, w_被保険者8 / w_全体計), 4, MidpointRounding.AwayFromZero)
                    Dim w_乗率9 As Decimal = cm.Round(If(w_全体計 = 0, 0, w_被保険者9 / w_全体計), 4, MidpointRounding.AwayFromZero)

                    ' The remainder is 1 minus the ratios of slots 2 to 9, so slot 1 can take
                    ' whatever is left after those eight. In the example this is 1 - (0.25 + 0.25)
                    ' = 0.5.
                    Dim w_残り乗率 As Decimal = 1 - (w_乗率2 + w_乗率3 + w_乗率4 + w_乗率5 + w_乗率6 + w_乗率7 + w_乗率8 + w_乗率9)

                    Dim w_代替乗率2 As Decimal = w_乗率2
                    Dim w_代替乗率3 As Decimal = w_乗率3
                    Dim w_代替乗率4 As Decimal = w_乗率4
                    Dim w_代替乗率5 As Decimal = w_乗率5
                    Dim w_代替乗率6 As Decimal = w_乗率6
                    Dim w_代替乗率7 As Decimal = w_乗率7
                    Dim w_代替乗率8 As Decimal = w_乗率8
                    Dim w_代替乗率9 As Decimal = w_乗率9

                    ' Slot 1 takes the remainder ratio only when both base amounts are zero, which
                    ' makes the nine ratios sum to exactly 1. Otherwise part of the total belongs
                    ' to the base amounts, and the computed ratio is kept. A zero total makes
                    ' every ratio 0.
                    Dim w_按分乗率1 As Decimal = If(w_全体計 = 0, 0, If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_乗率1, w_残り乗率))
                    Dim w_按分乗率2 As Decimal = If(w_全体計 = 0, 0, If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_乗率2, w_代替乗率2))
                    Dim w_按分乗率3 As Decimal = If(w_全体計 = 0, 0, If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_乗率3, w_代替乗率3))
                    Dim w_按分乗率4 As Decimal = If(w_全体計 = 0, 0, If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_乗率4, w_代替乗率4))
                    Dim w_按分乗率5 As Decimal = If(w_全体計 = 0, 0, If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_乗率5, w_代替乗率5))
                    Dim w_按分乗率6 As Decimal = If(w_全体計 = 0, 0, If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_乗率6, w_代替乗率6))
                    Dim w_按分乗率7 As Decimal = If(w_全体計 = 0, 0, If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_乗率7, w_代替乗率7))
                    Dim w_按分乗率8 As Decimal = If(w_全体計 = 0, 0, If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_乗率8, w_代替乗率8))
                    Dim w_按分乗率9 As Decimal = If(w_全体計 = 0, 0, If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_乗率9, w_代替乗率9))

                    ' A slot whose ratio is 0 takes its own w_被保険者 value. Any other slot takes
                    ' w_拠出金額 times its ratio, passed to cm.Round with 0 digits. Example: w_拠出金額
                    ' 1000 with ratios 0.5, 0.25 and 0.25 gives 500, 250 and 250. Remaining slots
                    ' with ratio 0 and value 0 give 0.
                    Dim w_按分額1 As Decimal = cm.Round(If(w_按分乗率1 = 0, w_被保険者1, w_拠出金額 * w_按分乗率1), 0, MidpointRounding.AwayFromZero)
                    Dim w_按分額2 As Decimal = cm.Round(If(w_按分乗率2 = 0, w_被保険者2, w_拠出金額 * w_按分乗率2), 0, MidpointRounding.AwayFromZero)
                    Dim w_按分額3 As Decimal = cm.Round(If(w_按分乗率3 = 0, w_被保険者3, w_拠出金額 * w_按分乗率3), 0, MidpointRounding.AwayFromZero)
                    Dim w_按分額4 As Decimal = cm.Round(If(w_按分乗率4 = 0, w_被保険者4, w_拠出金額 * w_按分乗率4), 0, MidpointRounding.AwayFromZero)
                    Dim w_按分額5 As Decimal = cm.Round(If(w_按分乗率5 = 0, w_被保険者5, w_拠出金額 * w_按分乗率5), 0, MidpointRounding.AwayFromZero)
                    Dim w_按分額6 As Decimal = cm.Round(If(w_按分乗率6 = 0, w_被保険者6, w_拠出金額 * w_按分乗率6), 0, MidpointRounding.AwayFromZero)
                    Dim w_按分額7 As Decimal = cm.Round(If(w_按分乗率7 = 0, w_被保険者7, w_拠出金額 * w_按分乗率7), 0, MidpointRounding.AwayFromZero)
                    Dim w_按分額8 As Decimal = cm.Round(If(w_按分乗率8 = 0, w_被保険者8, w_拠出金額 * w_按分乗率8), 0, MidpointRounding.AwayFromZero)
                    Dim w_按分額9 As Decimal = cm.Round(If(w_按分乗率9 = 0, w_被保険者9, w_拠出金額 * w_按分乗率9), 0, MidpointRounding.AwayFromZero)

                    ' This follows the same pattern as the ratios. The contribution minus slots 2
                    ' to 9 is 1000 - (250 + 250) = 500 in the example.
                    Dim w_残り按分額 As Decimal = w_拠出金額 - (w_按分額2 + w_按分額3 + w_按分額4 + w_按分額5 + w_按分額6 + w_按分額7 + w_按分額8 + w_按分額9)

                    ' These are again plain copies, so for slots 2 to 9 the If below returns w_按分額
                    ' either way.
                    Dim w_代替按分額2 As Decimal = w_按分額2
                    Dim w_代替按分額3 As Decimal = w_按分額3
                    Dim w_代替按分額4 As Decimal = w_按分額4
                    Dim w_代替按分額5 As Decimal = w_按分額5
                    Dim w_代替按分額6 As Decimal = w_按分額6
                    Dim w_代替按分額7 As Decimal = w_按分額7
                    Dim w_代替按分額8 As Decimal = w_按分額8
                    Dim w_代替按分額9 As Decimal = w_按分額9

                    ' When both base amounts are zero, slot 1 takes the remainder, so the nine
                    ' values add up to exactly w_拠出金額. Otherwise the rounded slot 1 share is kept.
                    Dim w_増減用按分額1 As Decimal = If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_按分額1, w_残り按分額)
                    Dim w_増減用按分額2 As Decimal = If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_按分額2, w_代替按分額2)
                    Dim w_増減用按分額3 As Decimal = If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_按分額3, w_代替按分額3)
                    Dim w_増減用按分額4 As Decimal = If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_按分額4, w_代替按分額4)
                    Dim w_増減用按分額5 As Decimal = If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_按分額5, w_代替按分額5)
                    Dim w_増減用按分額6 As Decimal = If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_按分額6, w_代替按分額6)
                    Dim w_増減用按分額7 As Decimal = If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_按分額7, w_代替按分額7)
                    Dim w_増減用按分額8 As Decimal = If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_按分額8, w_代替按分額8)
                    Dim w_増減用按分額9 As Decimal = If(w_H11均等額 <> 0 Or w_H12均等額 <> 0, w_按分額9, w_代替按分額9)

                    ' Each slot amount is multiplied by its H10460x value and passed to cm.Round
                    ' with 0 digits. For example, 250 × 3 gives 750.
                    Dim w_拠出金1 As Decimal = cm.Round(w_増減用按分額1 * w_対象人数1, 0, MidpointRounding.AwayFromZero)
                    Dim w_拠出金2 As Decimal = cm.Round(w_増減用按分額2 * w_対象人数2, 0, MidpointRounding.AwayFromZero)
                    Dim w_拠出金3 As Decimal = cm.Round(w_増減用按分額3 * w_対象人数3, 0, MidpointRounding.AwayFromZero)
                    Dim w_拠出金4 As Decimal = cm.Round(w_増減用按分額4 * w_対象人数4, 0, MidpointRounding.AwayFromZero)
                    Dim w_拠出金5 As Decimal = cm.Round(w_増減用按分額5 * w_対象人数5, 0, MidpointRounding.AwayFromZero)
                    Dim w_拠出金6 As Decimal = cm.Round(w_増減用按分額6 * w_対象人数6, 0, MidpointRounding.AwayFromZero)
                    Dim w_拠出金7 As Decimal = cm.Round(w_増減用按分額7 * w_対象人数7, 0, MidpointRounding.AwayFromZero)
                    Dim w_拠出金8 As Decimal = cm.Round(w_増減用按分額8 * w_対象人数8, 0, MidpointRounding.AwayFromZero)
                    Dim w_拠出金9 As Decimal = cm.Round(w_増減用按分額9 * w_対象人数9, 0, MidpointRounding.AwayFromZero)

                    ' w_増減用按分額計 is used below to derive the equal share and the other share.
                    ' w_拠出金計 feeds H1177 and H1187.
                    Dim w_増減用按分額計 As Decimal = w_増減用按分額1 + w_増減用按分額2 + w_増減用按分額3 + w_増減用按分額4 + w_増減用按分額5 + w_増減用按分額6 + w_増減用按分額7 + w_増減用按分額8 + w_増減用按分額9
                    Dim w_拠出金計 As Decimal = w_拠出金1 + w_拠出金2 + w_拠出金3 + w_拠出金4 + w_拠出金5 + w_拠出金6 + w_拠出金7 + w_拠出金8 + w_拠出金9

                    ' There are three cases. If H11 is nonzero, the ratio is H12 over the total,
                    ' or 0 when the total is 0. If both base amounts are zero, it is 0. If only
                    ' H12 is nonzero, it is 1 minus the nine slot ratios, so the H12 part takes
                    ' the remainder. Example: H11 100, H12 50 and slot 1 850 give a total of 1000
                    ' and a ratio of 50 / 1000 = 0.05, with slot 1 at 0.85.
                    Dim w_均等乗率 As Decimal = cm.Round(If(w_H11均等額 <> 0, If(w_全体計 <> 0, w_H12均等額 / w_全体計, 0),
                                                   If(w_H12均等額 = 0, 0, 1 - (w_按分乗率1 + w_按分乗率2 + w_按分乗率3 + w_按分乗率4 + w_按分乗率5 + w_按分乗率6 + w_按分乗率7 + w_按分乗率8 + w_按分乗率9))), 4, MidpointRounding.AwayFromZero)

                    ' If H11 is nonzero, the equal share is the contribution times w_均等乗率, or H12
                    ' itself when that ratio is 0. Otherwise it is the contribution minus the nine
                    ' slot amounts, or 0 when H12 is also zero. Continuing the example with a
                    ' contribution of 2000: 2000 × 0.05 = 100.
                    Dim w_均等按分額 As Decimal = cm.Round(If(w_H11均等額 <> 0, If(w_均等乗率 = 0, w_H12均等額, w_拠出金額 * w_均等乗率),
                                                   If(w_H12均等額 = 0, 0, w_拠出金額 - w_増減用按分額計)), 0, MidpointRounding.AwayFromZero)

                    ' When H11 is nonzero, the other share is whatever the equal share and the
                    ' slots leave. In the example this is 2000 - 100 - 1700 = 200. It is 0 when
                    ' H11 is zero.
                    Dim w_その他按分額 As Decimal = If(w_H11均等額 = 0, 0, w_拠出金額 - w_均等按分額 - w_増減用按分額計)

                    ' The UPDATE is rebuilt for each row, with every value concatenated into the
                    ' SQL text as a literal.
                    updstr = "UPDATE HENY08011 SET "

                    ' The key columns are set to the values just read, so they stay as they were.
                    ' Only NENDO and CHKKEY are quoted.
                    updstr += " NENDO =  '" & dr("tb1_NENDO") & "'"
                    updstr += ",TCD =  " & dr("tb1_TCD")
                    updstr += ",HCD =  " & dr("tb1_HCD")
                    updstr += ",DIV =  " & dr("tb1_DIV")
                    updstr += ",CHKKEY =  '" & dr("tb1_CHKKEY") & "'"
                    updstr += ",H1021 =  " & w_H11均等額
                    ' This is the ratio left for the H11 part after the equal ratio and the nine
                    ' slot ratios. In the example it is 1 - 0.05 - 0.85 = 0.10, and it is 0 when
                    ' H11 is zero.
                    updstr += ",H1022 =  " & If(w_H11均等額 = 0, 0, 1 - w_均等乗率 - (w_按分乗率1 + w_按分乗率2 + w_按分乗率3 + w_按分乗率4 + w_按分乗率5 + w_按分乗率6 + w_按分乗率7 + w_按分乗率8 + w_按分乗率9))
                    updstr += ",H1023 =  " & w_その他按分額
                    updstr += ",H1031 =  " & w_H12均等額
                    updstr += ",H1032 =  " & w_均等乗率
                    updstr += ",H1033 =  " & w_均等按分額
                    updstr += ",H104101 =  " & w_被保険者1
                    updstr += ",H104102 =  " & w_被保険者2
                    updstr += ",H104103 =  " & w_被保険者3
                    updstr += ",H104104 =  " & w_被保険者4
                    updstr += ",H104105 =  " & w_被保険者5
                    updstr += ",H104106 =  " & w_被保険者6
                    updstr += ",H104107 =  " & w_被保険者7
                    updstr += ",H104108 =  " & w_被保険者8
                    updstr += ",H104109 =  " & w_被保険者9
                    updstr += ",H104201 =  " & w_按分乗率1
                    updstr += ",H104202 =  " & w_按分乗率2
                    updstr += ",H104203 =  " & w_按分乗率3
                    updstr += ",H104204 =  " & w_按分乗率4
                    updstr += ",H104205 =  " & w_按分乗率5
                    updstr += ",H104206 =  " & w_按分乗率6
                    updstr += ",H104207 =  " & w_按分乗率7
                    updstr += ",H104208 =  " & w_按分乗率8
                    updstr += ",H104209 =  " & w_按分乗率9
                    updstr += ",H104301 =  " & w_増減用按分額1
                    updstr += ",H104302 =  " & w_増減用按分額2
                    updstr += ",H104303 =  " & w_増減用按分額3
                    updstr += ",H104304 =  " & w_増減用按分額4
                    updstr += ",H104305 =  " & w_増減用按分額5
                    updstr += ",H104306 =  " & w_増減用按分額6
                    updstr += ",H104307 =  " & w_増減用按分額7
                    updstr += ",H104308 =  " & w_増減用按分額8
                    updstr += ",H104309 =  " & w_増減用按分額9
                    updstr += ",H104601 =  " & w_対象人数1
                    updstr += ",H104602 =  " & w_対象人数2
                    updstr += ",H104603 =  " & w_対象人数3
                    updstr += ",H104604 =  " & w_対象人数4
                    updstr += ",H104605 =  " & w_対象人数5
                    updstr += ",H104606 =  " & w_対象人数6
                    updstr += ",H104607 =  " & w_対象人数7
                    updstr += ",H104608 =  " & w_対象人数8
                    updstr += ",H104609 =  " & w_対象人数9
                    updstr += ",H104701 =  " & w_拠出金1
                    updstr += ",H104702 =  " & w_拠出金2
                    updstr += ",H104703 =  " & w_拠出金3
                    updstr += ",H104704 =  " & w_拠出金4
                    updstr += ",H104705 =  " & w_拠出金5
                    updstr += ",H104706 =  " & w_拠出金6
                    updstr += ",H104707 =  " & w_拠出金7
                    updstr += ",H104708 =  " & w_拠出金8
                    updstr += ",H104709 =  " & w_拠出金9
                    updstr += ",H1171 =  " & w_被保険者計
                    updstr += ",H1173 =  " & w_増減用按分額計
                    updstr += ",H1177 =  " & w_拠出金計
                    updstr += ",H1181 =  " & w_全体計
                    updstr += ",H1183 =  " & w_拠出金額
                    ' H1187 adds the multiplied per-slot amounts, not w_増減用按分額計. It therefore need
                    ' not equal w_拠出金額 when any H10460x differs from 1.
                    updstr += ",H1187 =  " & (w_その他按分額 + w_均等按分額 + w_拠出金計)
                    ' PKSEQ from the current row limits the update to that row.
                    updstr += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"

                    ' The update runs before the next Read, while dr is still open.
                    db.ExecuteSql(updstr)
                End While
            End If
            ' This is also reached when no row matched.
            H0701更13 = True
        Catch ex As Exception
            ' The original exception is kept as the inner exception, and the method name is
            ' prefixed to its message.
            Throw New Exception("H0701更13 " & ex.Message, ex)
        Finally
            ' The reader is disposed on both success and failure. It is still Nothing if
            ' ExecuteSql2 threw.
            If dr IsNot Nothing Then dr.Dispose()
        End Try
    End Function
End Class
