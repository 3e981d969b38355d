' Recomputes the stored allocation figures of the HENY08022 rows for the current year (gﾈﾝﾄﾞ) and
' prefecture number (gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ), limited to HCD 300 to 887. For each selected row it gets two
' summed totals from HENY10113 and one total (H0284) from HENY072 through Refer2. It then splits
' the HENY072 total over seven categories in proportion to the row's own amounts H304101 to
' H304107. Each share is multiplied by its factor H304601 to H304607. The results go back into the
' same row with an UPDATE keyed by PKSEQ, one row at a time, while the reader stays open.
Option Strict Off
Option Explicit On
Imports System.Data.Odbc


Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 chooses which rows are processed: 0 means the single HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 means
    ''' every HCD whose 保険者マスタ entry has SEL = 1. Any other value matches no row, and the function
    ''' still returns True. Failures are rethrown rather than returned, so a normal return is always
    ''' True.
    ''' </summary>
    Function H0702更33(gikbn1 As Integer) As Boolean
        ' Starts as Nothing so the Finally block can tell whether ExecuteSql2 ever returned a
        ' reader before an exception.
        Dim MyReader As OdbcDataReader = Nothing
        Dim Sql As String
        Dim SSQL2 As String

        ' Becomes True only after every row has been updated.
        Dim ret As Boolean = False

        ' Every column is aliased with a tb1_ prefix, and the loop reads the values back by those
        ' aliases, so a renamed column needs both places changed.
        Sql = "select "
        Sql = Sql & " tb1.PKSEQ as tb1_PKSEQ"
        Sql = Sql & ",tb1.NENDO as tb1_NENDO"
        Sql = Sql & ",tb1.TUKI as tb1_TUKI"
        Sql = Sql & ",tb1.TCD as tb1_TCD"
        Sql = Sql & ",tb1.HCD as tb1_HCD"
        Sql = Sql & ",tb1.DIV as tb1_DIV"
        Sql = Sql & ",tb1.CHKKEY as tb1_CHKKEY"
        Sql = Sql & ",tb1.H3021 as tb1_H3021"
        Sql = Sql & ",tb1.H3022 as tb1_H3022"
        Sql = Sql & ",tb1.H3023 as tb1_H3023"
        Sql = Sql & ",tb1.H3031 as tb1_H3031"
        Sql = Sql & ",tb1.H3032 as tb1_H3032"
        Sql = Sql & ",tb1.H3033 as tb1_H3033"
        Sql = Sql & ",tb1.H304101 as tb1_H304101"
        Sql = Sql & ",tb1.H304102 as tb1_H304102"
        Sql = Sql & ",tb1.H304103 as tb1_H304103"
        Sql = Sql & ",tb1.H304104 as tb1_H304104"
        Sql = Sql & ",tb1.H304105 as tb1_H304105"
        Sql = Sql & ",tb1.H304106 as tb1_H304106"
        Sql = Sql & ",tb1.H304107 as tb1_H304107"
        Sql = Sql & ",tb1.H304201 as tb1_H304201"
        Sql = Sql & ",tb1.H304202 as tb1_H304202"
        Sql = Sql & ",tb1.H304203 as tb1_H304203"
        Sql = Sql & ",tb1.H304204 as tb1_H304204"
        Sql = Sql & ",tb1.H304205 as tb1_H304205"
        Sql = Sql & ",tb1.H304206 as tb1_H304206"
        Sql = Sql & ",tb1.H304207 as tb1_H304207"
        Sql = Sql & ",tb1.H304301 as tb1_H304301"
        Sql = Sql & ",tb1.H304302 as tb1_H304302"
        Sql = Sql & ",tb1.H304303 as tb1_H304303"
        Sql = Sql & ",tb1.H304304 as tb1_H304304"
        Sql = Sql & ",tb1.H304305 as tb1_H304305"
        Sql = Sql & ",tb1.H304306 as tb1_H304306"
        Sql = Sql & ",tb1.H304307 as tb1_H304307"
        Sql = Sql & ",tb1.H304601 as tb1_H304601"
        Sql = Sql & ",tb1.H304602 as tb1_H304602"
        Sql = Sql & ",tb1.H304603 as tb1_H304603"
        Sql = Sql & ",tb1.H304604 as tb1_H304604"
        Sql = Sql & ",tb1.H304605 as tb1_H304605"
        Sql = Sql & ",tb1.H304606 as tb1_H304606"
        Sql = Sql & ",tb1.H304607 as tb1_H304607"
        Sql = Sql & ",tb1.H304701 as tb1_H304701"
        Sql = Sql & ",tb1.H304702 as tb1_H304702"
        Sql = Sql & ",tb1.H304703 as tb1_H304703"
        Sql = Sql & ",tb1.H304704 as tb1_H304704"
        Sql = Sql & ",tb1.H304705 as tb1_H304705"
        Sql = Sql & ",tb1.H304706 as tb1_H304706"
        Sql = Sql & ",tb1.H304707 as tb1_H304707"
        Sql = Sql & ",tb1.H3171 as tb1_H3171"
        Sql = Sql & ",tb1.H3173 as tb1_H3173"
        Sql = Sql & ",tb1.H3177 as tb1_H3177"
        Sql = Sql & ",tb1.H3181 as tb1_H3181"
        Sql = Sql & ",tb1.H3183 as tb1_H3183"
        Sql = Sql & ",tb1.H3187 as tb1_H3187"
        ' This is the same table the UPDATE later writes to, so the rows read here are the rows
        ' rewritten.
        Sql = Sql & " from HENY08022 as tb1"

        ' NENDO is compared as a quoted string, while TCD and HCD below are written unquoted as
        ' numbers. All values are concatenated directly into the SQL text.
        Sql = Sql & "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
        Sql = Sql & " and  tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' gikbn1 is placed in the SQL as a literal and compared with 0 and 1 there. For example,
        ' gikbn1 = 1 turns the first branch into "1 = 0", which is false, so only the 保険者マスタ SEL
        ' test decides which rows match.
        Sql = Sql & " and  ((tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and  " & " " & gikbn1.ToString & " = 0) or " & "( " & "(select SEL from 保険者マスタ where " & " TCD = tb1.TCD" & " " & " and " & " HCD = tb1.HCD)" & "  = 1  and  " & " " & gikbn1.ToString & "= 1))"
        ' The HCD range 300 to 887 is inclusive and applies in both modes of gikbn1.
        Sql = Sql & "  and  tb1.HCD between 300 and 887 "


        '-------------------------------------------------------------------------------
        '   レコードセットを取得
        '-------------------------------------------------------------------------------
        Try

            ' The updates inside the loop run through db.ExecuteSql while this reader is still
            ' being read, one UPDATE per row.
            MyReader = db.ExecuteSql2(Sql)
            ' With no matching rows, nothing is written and the function still returns True.
            If MyReader.HasRows Then

                While MyReader.Read = True

                    ' Called once per row with that row's NENDO, TCD and HCD. Refer2 gets the
                    ' table, an expression made of three column differences, and the condition.
                    ' The result is called the first total below, and whether it is zero controls
                    ' several later branches.
                    Dim H0021_H0041_H0081_H0611_H0811 As Decimal = Refer2("HENY10113", "H0011-H0014+H0071-H0074+H0171-H0174", "NENDO = '" & MyReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & MyReader.Item("tb1_TCD") & " And " & "HCD" & " = " & MyReader.Item("tb1_HCD"), "")

                    ' The second total uses the same condition, with an expression of five column
                    ' differences.
                    Dim H0031_H0051_H0091_H0111_H1061 As Decimal = Refer2("HENY10113", "H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164", "NENDO = '" & MyReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & MyReader.Item("tb1_TCD") & " And " & "HCD" & " = " & MyReader.Item("tb1_HCD"), "")

                    '1-1
                    Dim H304101 As Decimal = CDec(MyReader.Item("tb1_H304101"))
                    '1-2
                    Dim H304102 As Decimal = CDec(MyReader.Item("tb1_H304102"))
                    '1-3
                    Dim H304103 As Decimal = CDec(MyReader.Item("tb1_H304103"))
                    '1-4
                    Dim H304104 As Decimal = CDec(MyReader.Item("tb1_H304104"))
                    '1-5
                    Dim H304105 As Decimal = CDec(MyReader.Item("tb1_H304105"))
                    '1-6
                    Dim H304106 As Decimal = CDec(MyReader.Item("tb1_H304106"))
                    '1-7
                    Dim H304107 As Decimal = CDec(MyReader.Item("tb1_H304107"))
                    '6-1
                    Dim H304601 As Decimal = CDec(MyReader.Item("tb1_H304601"))
                    '6-2
                    Dim H304602 As Decimal = CDec(MyReader.Item("tb1_H304602"))
                    '6-3
                    Dim H304603 As Decimal = CDec(MyReader.Item("tb1_H304603"))
                    '6-4
                    Dim H304604 As Decimal = CDec(MyReader.Item("tb1_H304604"))
                    '6-5
                    Dim H304605 As Decimal = CDec(MyReader.Item("tb1_H304605"))
                    '6-6
                    Dim H304606 As Decimal = CDec(MyReader.Item("tb1_H304606"))
                    '6-7
                    Dim H304607 As Decimal = CDec(MyReader.Item("tb1_H304607"))

                    ' Sums the seven category amounts of the row. This sum is written to H3171 and
                    ' also forms part of the ratio base.
                    Dim H304107_1 As Decimal = H304101 + H304102 + H304103 + H304104 + H304105 + H304106 + H304107
                    '（入院）_保険者併用含む　_入院料_（入院）_総合計
                    Dim H0021_H303431_1 As Decimal = H0021_H0041_H0081_H0611_H0811 + H0031_H0051_H0091_H0111_H1061 + H304107_1


                    ' The H0284 value from HENY072 is the amount that gets distributed. The ratio
                    ' base is the first total plus the second total plus the category sum. The
                    ' base is stored in H3181 and this amount in H3183.
                    Dim H0021_H303431 As Decimal = Refer2("HENY072", "H0284", "NENDO = '" & MyReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & MyReader.Item("tb1_TCD") & " And " & "HCD" & " = " & MyReader.Item("tb1_HCD"), "")

                    '比率計算
                    Dim H304101_K As Decimal = cm.Round(If(H0021_H303431_1 = 0, 0, H304101 / H0021_H303431_1), 4, MidpointRounding.AwayFromZero)
                    ' Each category ratio is its amount divided by the base, passed to cm.Round
                    ' with 4 and AwayFromZero. A zero base gives 0 instead of dividing. For
                    ' example, an amount of 250 over a base of 1000 gives 0.25.
                    Dim H304102_K As Decimal = cm.Round(If(H0021_H303431_1 = 0, 0, H304102 / H0021_H303431_1), 4, MidpointRounding.AwayFromZero)
                    Dim H304103_K As Decimal = cm.Round(If(H0021_H303431_1 = 0, 0, H304103 / H0021_H303431_1), 4, MidpointRounding.AwayFromZero)
                    Dim H304104_K As Decimal = cm.Round(If(H0021_H303431_1 = 0, 0, H304104 / H0021_H303431_1), 4, MidpointRounding.AwayFromZero)
                    Dim H304105_K As Decimal = cm.Round(If(H0021_H303431_1 = 0, 0, H304105 / H0021_H303431_1), 4, MidpointRounding.AwayFromZero)
                    Dim H304106_K As Decimal = cm.Round(If(H0021_H303431_1 = 0, 0, H304106 / H0021_H303431_1), 4, MidpointRounding.AwayFromZero)
                    Dim H304107_K As Decimal = cm.Round(If(H0021_H303431_1 = 0, 0, H304107 / H0021_H303431_1), 4, MidpointRounding.AwayFromZero)

                    ' Category 1 gets whatever is left of 1 after categories 2 to 7. For example,
                    ' if categories 2 and 3 give 0.3333 each and the rest give 0, K0 is 0.3334.
                    Dim H304101_K0 As Decimal = 1 - (H304102_K + H304103_K + H304104_K + H304105_K + H304106_K + H304107_K)

                    ' These copies hold the same ratios as categories 2 to 7. They are used only
                    ' as the else branch below, so those six categories end up with identical
                    ' values on both branches.
                    Dim H3041_K1_1 As Decimal = H304102_K
                    Dim H3041_K2_1 As Decimal = H304103_K
                    Dim H3041_K3_1 As Decimal = H304104_K
                    Dim H3041_K4_1 As Decimal = H304105_K
                    Dim H3041_K5_1 As Decimal = H304106_K
                    Dim H3041_K6_1 As Decimal = H304107_K

                    ' A zero base makes every ratio 0. If either Refer2 total is non-zero, each
                    ' category keeps its own ratio. Otherwise, only category 1 changes: it takes
                    ' the remainder K0, so the seven ratios add up to exactly 1.
                    Dim H3041_K1 As Decimal = If(H0021_H303431_1 = 0, 0, If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304101_K, H304101_K0))
                    Dim H3041_K2 As Decimal = If(H0021_H303431_1 = 0, 0, If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304102_K, H3041_K1_1))
                    Dim H3041_K3 As Decimal = If(H0021_H303431_1 = 0, 0, If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304103_K, H3041_K2_1))
                    Dim H3041_K4 As Decimal = If(H0021_H303431_1 = 0, 0, If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304104_K, H3041_K3_1))
                    Dim H3041_K5 As Decimal = If(H0021_H303431_1 = 0, 0, If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304105_K, H3041_K4_1))
                    Dim H3041_K6 As Decimal = If(H0021_H303431_1 = 0, 0, If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304106_K, H3041_K5_1))
                    Dim H3041_K7 As Decimal = If(H0021_H303431_1 = 0, 0, If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304107_K, H3041_K6_1))

                    '負担金額を計算する。（ここが調整金額）
                    Dim H304101_2 As Decimal = cm.Round(If(H3041_K1 = 0, H304101, H0021_H303431 * H3041_K1), 0, MidpointRounding.AwayFromZero)
                    ' A category whose ratio is 0 keeps its original amount. Any other category
                    ' gets the distributed total times its ratio, passed to cm.Round with 0. For
                    ' example, a total of 2000 with a ratio of 0.25 gives 500.
                    Dim H304102_2 As Decimal = cm.Round(If(H3041_K2 = 0, H304102, H0021_H303431 * H3041_K2), 0, MidpointRounding.AwayFromZero)
                    Dim H304103_2 As Decimal = cm.Round(If(H3041_K3 = 0, H304103, H0021_H303431 * H3041_K3), 0, MidpointRounding.AwayFromZero)
                    Dim H304104_2 As Decimal = cm.Round(If(H3041_K4 = 0, H304104, H0021_H303431 * H3041_K4), 0, MidpointRounding.AwayFromZero)
                    Dim H304105_2 As Decimal = cm.Round(If(H3041_K5 = 0, H304105, H0021_H303431 * H3041_K5), 0, MidpointRounding.AwayFromZero)
                    Dim H304106_2 As Decimal = cm.Round(If(H3041_K6 = 0, H304106, H0021_H303431 * H3041_K6), 0, MidpointRounding.AwayFromZero)
                    Dim H304107_2 As Decimal = cm.Round(If(H3041_K7 = 0, H304107, H0021_H303431 * H3041_K7), 0, MidpointRounding.AwayFromZero)

                    ' The total minus the amounts of categories 2 to 7, giving category 1 the
                    ' leftover. For example, a total of 1000 with 333 and 333 in categories 2 and
                    ' 3 leaves 334.
                    Dim H304108 As Decimal = H0021_H303431 - (H304102_2 + H304103_2 + H304104_2 + H304105_2 + H304106_2 + H304107_2)

                    ' These are copies of the amounts for categories 2 to 7 and are used as the
                    ' else branch below.
                    Dim H3041_K1_2 As Decimal = H304102_2
                    Dim H3041_K2_2 As Decimal = H304103_2
                    Dim H3041_K3_2 As Decimal = H304104_2
                    Dim H3041_K4_2 As Decimal = H304105_2
                    Dim H3041_K5_2 As Decimal = H304106_2
                    Dim H3041_K6_2 As Decimal = H304107_2

                    ' The branch test matches the one used for the ratios. If either Refer2 total
                    ' is non-zero, category 1 keeps its own product; otherwise it takes the
                    ' leftover H304108. Categories 2 to 7 get the same value on both branches.
                    Dim H1031_2 As Decimal = If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304101_2, H304108)
                    Dim H1032_2 As Decimal = If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304102_2, H3041_K1_2)
                    Dim H1033_2 As Decimal = If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304103_2, H3041_K2_2)
                    Dim H1034_2 As Decimal = If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304104_2, H3041_K3_2)
                    Dim H1035_2 As Decimal = If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304105_2, H3041_K4_2)
                    Dim H1036_2 As Decimal = If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304106_2, H3041_K5_2)
                    Dim H1037_2 As Decimal = If(H0021_H0041_H0081_H0611_H0811 <> 0 Or H0031_H0051_H0091_H0111_H1061 <> 0, H304107_2, H3041_K6_2)

                    ' Each adjusted amount is multiplied by its row factor H304601 to H304607 and
                    ' passed to cm.Round with 0. For example, 500 times 0.3 gives 150. These
                    ' values are written to H304701 to H304707.
                    Dim H304601_0 As Decimal = cm.Round(H1031_2 * H304601, 0, MidpointRounding.AwayFromZero)
                    Dim H304602_0 As Decimal = cm.Round(H1032_2 * H304602, 0, MidpointRounding.AwayFromZero)
                    Dim H304603_0 As Decimal = cm.Round(H1033_2 * H304603, 0, MidpointRounding.AwayFromZero)
                    Dim H304604_0 As Decimal = cm.Round(H1034_2 * H304604, 0, MidpointRounding.AwayFromZero)
                    Dim H304605_0 As Decimal = cm.Round(H1035_2 * H304605, 0, MidpointRounding.AwayFromZero)
                    Dim H304606_0 As Decimal = cm.Round(H1036_2 * H304606, 0, MidpointRounding.AwayFromZero)
                    Dim H304607_0 As Decimal = cm.Round(H1037_2 * H304607, 0, MidpointRounding.AwayFromZero)

                    ' The sum of the seven adjusted amounts is written to H3173, and the sum of
                    ' the seven products below is written to H3177.
                    Dim H03_H1032 As Decimal = H1031_2 + H1032_2 + H1033_2 + H1034_2 + H1035_2 + H1036_2 + H1037_2
                    Dim H3402_0 As Decimal = H304601_0 + H304602_0 + H304603_0 + H304604_0 + H304605_0 + H304606_0 + H304607_0

                    ' If the first total is non-zero, this ratio is the second total over the
                    ' base, or 0 when the base is 0. If the first total is zero, it is 0 when the
                    ' second total is also zero, and otherwise 1 minus the seven category ratios.
                    Dim H031 As Decimal = cm.Round(If(H0021_H0041_H0081_H0611_H0811 <> 0, If(H0021_H303431_1 <> 0, H0031_H0051_H0091_H0111_H1061 / H0021_H303431_1, 0), If(H0031_H0051_H0091_H0111_H1061 = 0, 0, 1 - (H3041_K1 + H3041_K2 + H3041_K3 + H3041_K4 + H3041_K5 + H3041_K6 + H3041_K7))), 4, MidpointRounding.AwayFromZero)
                    ' If the first total is non-zero, this is the distributed total times H031, or
                    ' the raw second total when H031 is 0. For example, 2000 times 0.3 gives 600.
                    ' If the first total is zero, it is the distributed total minus the adjusted
                    ' category sum, or 0 when the second total is also zero.
                    Dim H3033 As Decimal = cm.Round(If(H0021_H0041_H0081_H0611_H0811 <> 0, If(H031 = 0, H0031_H0051_H0091_H0111_H1061, H0021_H303431 * H031), If(H0031_H0051_H0091_H0111_H1061 = 0, 0, H0021_H303431 - H03_H1032)), 0, MidpointRounding.AwayFromZero)
                    ' This takes what is left after H3033 and the adjusted amounts, so the three
                    ' parts add back to the distributed total. For example, 2000 - 600 - 1000
                    ' gives 400. It is 0 whenever the first total is zero.
                    Dim H3402 As Decimal = If(H0021_H0041_H0081_H0611_H0811 = 0, 0, H0021_H303431 - H3033 - H03_H1032)

                    ' The key columns NENDO, TCD, HCD, DIV and CHKKEY are set to the values just
                    ' read from this same row, so they keep their contents.
                    SSQL2 = "UPDATE HENY08022 SET "

                    SSQL2 = SSQL2 & " NENDO = " & " '" & MyReader.Item("tb1_NENDO") & "'"
                    SSQL2 = SSQL2 & ",TCD = " & " " & MyReader.Item("tb1_TCD")
                    SSQL2 = SSQL2 & ",HCD = " & " " & MyReader.Item("tb1_HCD")
                    SSQL2 = SSQL2 & ",DIV = " & " " & MyReader.Item("tb1_DIV")
                    SSQL2 = SSQL2 & ",CHKKEY = " & " '" & MyReader.Item("tb1_CHKKEY") & "'"

                    SSQL2 = SSQL2 & ",H3021 = " & " " & H0021_H0041_H0081_H0611_H0811
                    ' The remaining ratio is 1 minus H031 minus the seven category ratios, or 0
                    ' when the first total is zero.
                    SSQL2 = SSQL2 & ",H3022 = " & " " & If(H0021_H0041_H0081_H0611_H0811 = 0, 0, 1 - H031 - (H3041_K1 + H3041_K2 + H3041_K3 + H3041_K4 + H3041_K5 + H3041_K6 + H3041_K7))
                    SSQL2 = SSQL2 & ",H3023 = " & " " & H3402

                    SSQL2 = SSQL2 & ",H3031 = " & " " & H0031_H0051_H0091_H0111_H1061
                    SSQL2 = SSQL2 & ",H3032 = " & " " & H031
                    SSQL2 = SSQL2 & ",H3033 = " & " " & H3033

                    ' The category amounts and their factors (H304601 to H304607 below) are
                    ' written back exactly as they were read.
                    SSQL2 = SSQL2 & ",H304101 = " & " " & H304101
                    SSQL2 = SSQL2 & ",H304102 = " & " " & H304102
                    SSQL2 = SSQL2 & ",H304103 = " & " " & H304103
                    SSQL2 = SSQL2 & ",H304104 = " & " " & H304104
                    SSQL2 = SSQL2 & ",H304105 = " & " " & H304105
                    SSQL2 = SSQL2 & ",H304106 = " & " " & H304106
                    SSQL2 = SSQL2 & ",H304107 = " & " " & H304107

                    ' The chosen ratios from the branch above go to H304201 to H304207.
                    SSQL2 = SSQL2 & ",H304201 = " & " " & H3041_K1
                    SSQL2 = SSQL2 & ",H304202 = " & " " & H3041_K2
                    SSQL2 = SSQL2 & ",H304203 = " & " " & H3041_K3
                    SSQL2 = SSQL2 & ",H304204 = " & " " & H3041_K4
                    SSQL2 = SSQL2 & ",H304205 = " & " " & H3041_K5
                    SSQL2 = SSQL2 & ",H304206 = " & " " & H3041_K6
                    SSQL2 = SSQL2 & ",H304207 = " & " " & H3041_K7

                    ' The adjusted amounts, after the category 1 choice, go to H304301 to H304307.
                    SSQL2 = SSQL2 & ",H304301 = " & " " & H1031_2
                    SSQL2 = SSQL2 & ",H304302 = " & " " & H1032_2
                    SSQL2 = SSQL2 & ",H304303 = " & " " & H1033_2
                    SSQL2 = SSQL2 & ",H304304 = " & " " & H1034_2
                    SSQL2 = SSQL2 & ",H304305 = " & " " & H1035_2
                    SSQL2 = SSQL2 & ",H304306 = " & " " & H1036_2
                    SSQL2 = SSQL2 & ",H304307 = " & " " & H1037_2

                    SSQL2 = SSQL2 & ",H304601 = " & " " & H304601
                    SSQL2 = SSQL2 & ",H304602 = " & " " & H304602
                    SSQL2 = SSQL2 & ",H304603 = " & " " & H304603
                    SSQL2 = SSQL2 & ",H304604 = " & " " & H304604
                    SSQL2 = SSQL2 & ",H304605 = " & " " & H304605
                    SSQL2 = SSQL2 & ",H304606 = " & " " & H304606
                    SSQL2 = SSQL2 & ",H304607 = " & " " & H304607

                    ' The products of the adjusted amounts and the factors are stored here.
                    SSQL2 = SSQL2 & ",H304701 = " & " " & H304601_0
                    SSQL2 = SSQL2 & ",H304702 = " & " " & H304602_0
                    SSQL2 = SSQL2 & ",H304703 = " & " " & H304603_0
                    SSQL2 = SSQL2 & ",H304704 = " & " " & H304604_0
                    SSQL2 = SSQL2 & ",H304705 = " & " " & H304605_0
                    SSQL2 = SSQL2 & ",H304706 = " & " " & H304606_0
                    SSQL2 = SSQL2 & ",H304707 = " & " " & H304607_0

                    ' The category sum is written before the distributed amounts, so H3171 and
                    ' H3173 show the amounts before and after distribution.
                    SSQL2 = SSQL2 & ",H3171 = " & " " & H304107_1
                    SSQL2 = SSQL2 & ",H3173 = " & " " & H03_H1032
                    SSQL2 = SSQL2 & ",H3177 = " & " " & H3402_0

                    SSQL2 = SSQL2 & ",H3181 = " & " " & H0021_H303431_1
                    SSQL2 = SSQL2 & ",H3183 = " & " " & H0021_H303431
                    ' The sum of H3023, H3033 and the product total.
                    SSQL2 = SSQL2 & ",H3187 = " & " " & (H3402 + H3033 + H3402_0)

                    ' PKSEQ from the current row limits each UPDATE to the row just read.
                    SSQL2 = SSQL2 & " where PKSEQ = " & MyReader.Item("tb1_PKSEQ") & ";"

                    '-------------------------------------------------------------------------------
                    '   更新実行
                    '-------------------------------------------------------------------------------
                    db.ExecuteSql(SSQL2)

                End While

            End If

            ' This is reached only after the reader is exhausted and every UPDATE has succeeded.
            ret = True

        Catch ex As Exception
            '例外が発生した時の処理
            Throw New Exception("H0702更33 " + ex.Message, ex)

        Finally
            '終了処理
            If MyReader IsNot Nothing Then
                ' Runs on both success and failure, closing the reader that the loop kept open
                ' during the updates.
                MyReader.Dispose()
            End If
        End Try

        ' An exception never reaches this line, because the Catch block always throws.
        Return ret

    End Function

End Class
