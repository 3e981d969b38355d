' Recalculates derived columns of HENY08012 and writes them back row by row. One SELECT picks the
' rows matching gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, narrowed by gikbn1. For each row, two totals are fetched
' from HENY0914 and one amount from HENY071 through Refer2, each keyed on that row's NENDO, TCD
' and HCD. These, together with the row's seven 分子 and seven 分母 columns, yield ratios, then split
' amounts, then 国庫負担 amounts and remainders, each stage feeding the next. Each row then gets its
' own UPDATE keyed by PKSEQ.
Imports System.Data.SqlClient
Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' Returns True once every selected row has been updated, including when no row matches. Any
    ''' failure is rethrown, so the caller never receives False.
    ''' </summary>
    Public Function H0701更43(ByVal gikbn1 As Integer) As Boolean
        ' Starts as Nothing so the Finally block can tell whether a reader was ever obtained.
        Dim dr As OdbcDataReader = Nothing
        Dim rtn As Boolean = False

        ' Every column is aliased with a tb1_ prefix, and the loop reads the values back only by
        ' those aliases, so renaming an alias here means changing the matching dr("...") calls
        ' too.
        Dim sql As String = "select "
        sql += " tb1.PKSEQ as tb1_PKSEQ"
        sql += ",tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TUKI as tb1_TUKI"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.DIV as tb1_DIV"
        sql += ",tb1.CHKKEY as tb1_CHKKEY"
        sql += ",tb1.H4021 as tb1_H4021"
        sql += ",tb1.H4022 as tb1_H4022"
        sql += ",tb1.H4023 as tb1_H4023"
        sql += ",tb1.H4031 as tb1_H4031"
        sql += ",tb1.H4032 as tb1_H4032"
        sql += ",tb1.H4033 as tb1_H4033"
        sql += ",tb1.H404101 as tb1_H404101"
        sql += ",tb1.H404102 as tb1_H404102"
        sql += ",tb1.H404103 as tb1_H404103"
        sql += ",tb1.H404104 as tb1_H404104"
        sql += ",tb1.H404105 as tb1_H404105"
        sql += ",tb1.H404106 as tb1_H404106"
        sql += ",tb1.H404107 as tb1_H404107"
        sql += ",tb1.H404201 as tb1_H404201"
        sql += ",tb1.H404202 as tb1_H404202"
        sql += ",tb1.H404203 as tb1_H404203"
        sql += ",tb1.H404204 as tb1_H404204"
        sql += ",tb1.H404205 as tb1_H404205"
        sql += ",tb1.H404206 as tb1_H404206"
        sql += ",tb1.H404207 as tb1_H404207"
        sql += ",tb1.H404301 as tb1_H404301"
        sql += ",tb1.H404302 as tb1_H404302"
        sql += ",tb1.H404303 as tb1_H404303"
        sql += ",tb1.H404304 as tb1_H404304"
        sql += ",tb1.H404305 as tb1_H404305"
        sql += ",tb1.H404306 as tb1_H404306"
        sql += ",tb1.H404307 as tb1_H404307"
        sql += ",tb1.H404601 as tb1_H404601"
        sql += ",tb1.H404602 as tb1_H404602"
        sql += ",tb1.H404603 as tb1_H404603"
        sql += ",tb1.H404604 as tb1_H404604"
        sql += ",tb1.H404605 as tb1_H404605"
        sql += ",tb1.H404606 as tb1_H404606"
        sql += ",tb1.H404607 as tb1_H404607"
        sql += ",tb1.H404701 as tb1_H404701"
        sql += ",tb1.H404702 as tb1_H404702"
        sql += ",tb1.H404703 as tb1_H404703"
        sql += ",tb1.H404704 as tb1_H404704"
        sql += ",tb1.H404705 as tb1_H404705"
        sql += ",tb1.H404706 as tb1_H404706"
        sql += ",tb1.H404707 as tb1_H404707"
        sql += ",tb1.H4171 as tb1_H4171"
        sql += ",tb1.H4173 as tb1_H4173"
        sql += ",tb1.H4177 as tb1_H4177"
        sql += ",tb1.H4181 as tb1_H4181"
        sql += ",tb1.H4183 as tb1_H4183"
        sql += ",tb1.H4187 as tb1_H4187"
        sql += " from HENY08012 as tb1"
        ' NENDO is compared as a quoted string, and TCD and HCD as bare numbers. With gikbn1 = 0
        ' only the HCD equal to gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ qualifies. With gikbn1 = 1 any HCD qualifies whose
        ' 保険者マスタ row for the same TCD and HCD has SEL = 1. Any other gikbn1 value matches neither
        ' branch and selects nothing. In every case HCD must fall between 300 and 887 inclusive.
        sql += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & " and " & " ((tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & " and   " & gikbn1.ToString() & " = 0)" & " or " & "( (select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD) " & " = 1 " & " and   " & gikbn1.ToString() & "= 1)) " & " and " & " tb1.HCD between 300 and 887 "

        Try
            ' If this call throws, dr stays Nothing and the Finally block skips disposal.
            dr = db.ExecuteSql2(sql)

            ' An empty result skips the loop entirely and still reaches rtn = True.
            If dr.HasRows Then
                While (dr.Read())
                    ' Both HENY0914 lookups use the same NENDO/TCD/HCD filter as the current row.
                    ' Whether either of them is non-zero later decides which branch each rate and
                    ' total takes.
                    Dim 同月同定総数_CHECKKEY一致 As Decimal = Refer2("HENY0914", "H0011-H0014+H0071-H0074+H0171-H0174", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 療養給付費non As Decimal = Refer2("HENY0914", "H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' Each column is converted implicitly to Decimal, so a NULL in any of these
                    ' fourteen columns raises an exception and aborts the whole run.
                    Dim 同月同定入院外_分子 As Decimal = dr("tb1_H404101")
                    Dim 同月同定入院_分子 As Decimal = dr("tb1_H404102")
                    Dim 同月同定食事_分子 As Decimal = dr("tb1_H404103")
                    Dim 同月同定入院時食事療養費_分子 As Decimal = dr("tb1_H404104")
                    Dim 同月同定入院外時食事療養費_分子 As Decimal = dr("tb1_H404105")
                    Dim 同月同定居住費_分子 As Decimal = dr("tb1_H404106")
                    Dim 同月同定入院時生活療養費_分子 As Decimal = dr("tb1_H404107")
                    Dim 同月同定入院外_分母 As Decimal = dr("tb1_H404601")
                    Dim 同月同定入院_分母 As Decimal = dr("tb1_H404602")
                    Dim 同月同定食事_分母 As Decimal = dr("tb1_H404603")
                    Dim 同月同定入院時食事療養費_分母 As Decimal = dr("tb1_H404604")
                    Dim 同月同定入院外時食事療養費_分母 As Decimal = dr("tb1_H404605")
                    Dim 同月同定居住費_分母 As Decimal = dr("tb1_H404606")
                    Dim 同月同定入院時生活療養費_分母 As Decimal = dr("tb1_H404607")
                    ' Sum of the seven 分子 values. It is written back as H4171.
                    Dim 国庫負担額_非分案分分母 As Decimal = 同月同定入院外_分子 + 同月同定入院_分子 + 同月同定食事_分子 + 同月同定入院時食事療養費_分子 + 同月同定入院外時食事療養費_分子 + 同月同定居住費_分子 + 同月同定入院時生活療養費_分子
                    ' Shared denominator for every ratio below. For example, lookups of 200 and
                    ' 100 plus 分子 values summing to 700 give 1000.
                    Dim 国庫負_分案不能分母 As Decimal = 同月同定総数_CHECKKEY一致 + 療養給付費non + 国庫負担額_非分案分分母

                    ' Per-row base amount from HENY071 column H0314. It is multiplied by the
                    ' ratios to turn them back into amounts.
                    Dim 年度の一部負担金療養給付費床数 As Decimal = Refer2("HENY071", "H0314", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' Each ratio is 分子 over the shared denominator, passed to cm.Round with 4 and
                    ' AwayFromZero. A zero denominator gives 0 instead of dividing. With 分子 300
                    ' and denominator 1000 the ratio is 0.3.
                    Dim 同月同定入院外_ As Decimal = cm.Round(If(国庫負_分案不能分母 = 0, 0, 同月同定入院外_分子 / 国庫負_分案不能分母), 4, MidpointRounding.AwayFromZero)
                    Dim 同月同定入院_ As Decimal = cm.Round(If(国庫負_分案不能分母 = 0, 0, 同月同定入院_分子 / 国庫負_分案不能分母), 4, MidpointRounding.AwayFromZero)
                    Dim 同月同定食事_ As Decimal = cm.Round(If(国庫負_分案不能分母 = 0, 0, 同月同定食事_分子 / 国庫負_分案不能分母), 4, MidpointRounding.AwayFromZero)
                    Dim 同月同定入院時食事療養費_ As Decimal = cm.Round(If(国庫負_分案不能分母 = 0, 0, 同月同定入院時食事療養費_分子 / 国庫負_分案不能分母), 4, MidpointRounding.AwayFromZero)
                    Dim 同月同定入院外時食事療養費_ As Decimal = cm.Round(If(国庫負_分案不能分母 = 0, 0, 同月同定入院外時食事療養費_分子 / 国庫負_分案不能分母), 4, MidpointRounding.AwayFromZero)
                    Dim 同月同定居住費_ As Decimal = cm.Round(If(国庫負_分案不能分母 = 0, 0, 同月同定居住費_分子 / 国庫負_分案不能分母), 4, MidpointRounding.AwayFromZero)
                    Dim 同月同定入院時生活療養費_ As Decimal = cm.Round(If(国庫負_分案不能分母 = 0, 0, 同月同定入院時生活療養費_分子 / 国庫負_分案不能分母), 4, MidpointRounding.AwayFromZero)
                    ' One minus the six ratios other than 入院外. It is the remainder that 入院外 takes
                    ' in the fallback case below.
                    Dim 同月他の医療費 As Decimal = 1 - (同月同定入院_ + 同月同定食事_ + 同月同定入院時食事療養費_ + 同月同定入院外時食事療養費_ + 同月同定居住費_ + 同月同定入院時生活療養費_)
                    Dim 総数のうちCHECKKEYが一致するもの_入院 As Decimal = 同月同定入院_
                    Dim 総数のうちCHECKKEYが一致するもの_食事 As Decimal = 同月同定食事_
                    Dim 総数のうちCHECKKEYが一致するもの_入院時食事療養費 As Decimal = 同月同定入院時食事療養費_
                    Dim 総数のうちCHECKKEYが一致するもの_入院外時食事療養費 As Decimal = 同月同定入院外時食事療養費_
                    Dim 総数のうちCHECKKEYが一致するもの_居住費 As Decimal = 同月同定居住費_
                    Dim 総数のうちCHECKKEYが一致するもの_入院時生活療養費 As Decimal = 同月同定入院時生活療養費_
                    ' A zero denominator forces every rate to 0. If either HENY0914 total is
                    ' non-zero, the rate is the plain ratio. Only when both are zero does 入院外
                    ' switch to the remainder from 同月他の医療費; the other six keep their own ratios in
                    ' both branches.
                    Dim 同月率_入院外 As Decimal = If(国庫負_分案不能分母 = 0, 0, If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定入院外_, 同月他の医療費))
                    Dim 同月率_入院 As Decimal = If(国庫負_分案不能分母 = 0, 0, If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定入院_, 総数のうちCHECKKEYが一致するもの_入院))
                    Dim 同月率_食事 As Decimal = If(国庫負_分案不能分母 = 0, 0, If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定食事_, 総数のうちCHECKKEYが一致するもの_食事))
                    Dim 同月率_入院時食事療養費 As Decimal = If(国庫負_分案不能分母 = 0, 0, If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定入院時食事療養費_, 総数のうちCHECKKEYが一致するもの_入院時食事療養費))
                    Dim 同月率_入院外時食事療養費 As Decimal = If(国庫負_分案不能分母 = 0, 0, If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定入院外時食事療養費_, 総数のうちCHECKKEYが一致するもの_入院外時食事療養費))
                    Dim 同月率_居住費 As Decimal = If(国庫負_分案不能分母 = 0, 0, If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定居住費_, 総数のうちCHECKKEYが一致するもの_居住費))
                    Dim 同月率_入院時生活療養費 As Decimal = If(国庫負_分案不能分母 = 0, 0, If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定入院時生活療養費_, 総数のうちCHECKKEYが一致するもの_入院時生活療養費))
                    ' A zero rate keeps the raw 分子 amount. Otherwise the base amount is multiplied
                    ' by the rate and passed to cm.Round with 0. For example, a base of 5000 at
                    ' rate 0.3 gives 1500.
                    Dim 同月同定入院外 As Decimal = cm.Round(If(同月率_入院外 = 0, 同月同定入院外_分子, 年度の一部負担金療養給付費床数 * 同月率_入院外), 0, MidpointRounding.AwayFromZero)
                    Dim 同月同定入院 As Decimal = cm.Round(If(同月率_入院 = 0, 同月同定入院_分子, 年度の一部負担金療養給付費床数 * 同月率_入院), 0, MidpointRounding.AwayFromZero)
                    Dim 同月同定食事 As Decimal = cm.Round(If(同月率_食事 = 0, 同月同定食事_分子, 年度の一部負担金療養給付費床数 * 同月率_食事), 0, MidpointRounding.AwayFromZero)
                    Dim 同月同定入院時食事療養費 As Decimal = cm.Round(If(同月率_入院時食事療養費 = 0, 同月同定入院時食事療養費_分子, 年度の一部負担金療養給付費床数 * 同月率_入院時食事療養費), 0, MidpointRounding.AwayFromZero)
                    Dim 同月同定入院外時食事療養費 As Decimal = cm.Round(If(同月率_入院外時食事療養費 = 0, 同月同定入院外時食事療養費_分子, 年度の一部負担金療養給付費床数 * 同月率_入院外時食事療養費), 0, MidpointRounding.AwayFromZero)
                    Dim 同月同定居住費 As Decimal = cm.Round(If(同月率_居住費 = 0, 同月同定居住費_分子, 年度の一部負担金療養給付費床数 * 同月率_居住費), 0, MidpointRounding.AwayFromZero)
                    Dim 同月同定入院時生活療養費 As Decimal = cm.Round(If(同月率_入院時生活療養費 = 0, 同月同定入院時生活療養費_分子, 年度の一部負担金療養給付費床数 * 同月率_入院時生活療養費), 0, MidpointRounding.AwayFromZero)
                    ' Base amount minus the six non-入院外 amounts. In the fallback case this becomes
                    ' the 入院外 total, so that the seven totals add up exactly to the base amount.
                    Dim 同月他の医療費_ As Decimal = 年度の一部負担金療養給付費床数 - (同月同定入院 + 同月同定食事 + 同月同定入院時食事療養費 + 同月同定入院外時食事療養費 + 同月同定居住費 + 同月同定入院時生活療養費)
                    Dim 同月他_入院 As Decimal = 同月同定入院
                    Dim 同月他_食事 As Decimal = 同月同定食事
                    Dim 同月他_入院時食事療養費 As Decimal = 同月同定入院時食事療養費
                    Dim 同月他_入院外時食事療養費 As Decimal = 同月同定入院外時食事療養費
                    Dim 同月他_居住費 As Decimal = 同月同定居住費
                    Dim 同月他_入院時生活療養費 As Decimal = 同月同定入院時生活療養費
                    ' Same either-lookup-non-zero test as the rates. Only 入院外 differs between the
                    ' branches, taking the remainder amount when both lookups are zero.
                    Dim 計_同定_入院外 As Decimal = If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定入院外, 同月他の医療費_)
                    Dim 計_同定_入院 As Decimal = If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定入院, 同月他_入院)
                    Dim 計_同定_食事 As Decimal = If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定食事, 同月他_食事)
                    Dim 計_同定_入院時食事療養費 As Decimal = If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定入院時食事療養費, 同月他_入院時食事療養費)
                    Dim 計_同定_入院外時食事療養費 As Decimal = If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定入院外時食事療養費, 同月他_入院外時食事療養費)
                    Dim 計_同定_居住費 As Decimal = If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定居住費, 同月他_居住費)
                    Dim 計_同定_入院時生活療養費 As Decimal = If(同月同定総数_CHECKKEY一致 <> 0 Or 療養給付費non <> 0, 同月同定入院時生活療養費, 同月他_入院時生活療養費)

                    '国庫負担額
                    Dim 国庫負担額_入院外 As Decimal = cm.Round(計_同定_入院外 * 同月同定入院外_分母, 0, MidpointRounding.AwayFromZero)
                    ' Each 国庫負担額 is the category's total times its 分母 column, passed to cm.Round
                    ' with 0. These seven amounts are summed into 国庫負担合計 below.
                    Dim 国庫負担額_入院 As Decimal = cm.Round(計_同定_入院 * 同月同定入院_分母, 0, MidpointRounding.AwayFromZero)
                    Dim 国庫負担額_食事 As Decimal = cm.Round(計_同定_食事 * 同月同定食事_分母, 0, MidpointRounding.AwayFromZero)
                    Dim 国庫負担額_入院時食事療養費 As Decimal = cm.Round(計_同定_入院時食事療養費 * 同月同定入院時食事療養費_分母, 0, MidpointRounding.AwayFromZero)
                    Dim 国庫負担額_入院外時食事療養費 As Decimal = cm.Round(計_同定_入院外時食事療養費 * 同月同定入院外時食事療養費_分母, 0, MidpointRounding.AwayFromZero)
                    Dim 国庫負担額_居住費 As Decimal = cm.Round(計_同定_居住費 * 同月同定居住費_分母, 0, MidpointRounding.AwayFromZero)
                    Dim 国庫負担額_入院時生活療養費 As Decimal = cm.Round(計_同定_入院時生活療養費 * 同月同定入院時生活療養費_分母, 0, MidpointRounding.AwayFromZero)
                    ' In the fallback case (both lookups zero) this subtotal equals the base
                    ' amount by construction.
                    Dim 計_同定_小計 As Decimal = 計_同定_入院外 + 計_同定_入院 + 計_同定_食事 + 計_同定_入院時食事療養費 + 計_同定_入院外時食事療養費 + 計_同定_居住費 + 計_同定_入院時生活療養費
                    Dim 国庫負担合計 As Decimal = 国庫負担額_入院外 + 国庫負担額_入院 + 国庫負担額_食事 + 国庫負担額_入院時食事療養費 + 国庫負担額_入院外時食事療養費 + 国庫負担額_居住費 + 国庫負担額_入院時生活療養費
                    ' With a non-zero CHECKKEY total, the share is 療養給付費non over the denominator
                    ' (0 when the denominator is 0). Otherwise it is 0 when 療養給付費non is 0, or else
                    ' one minus the seven rates. For example, denominator 1000, 療養給付費non 100 and
                    ' rates summing to 0.9 give 0.1.
                    Dim 療養給付費_分案 As Decimal = cm.Round(If(同月同定総数_CHECKKEY一致 <> 0, If(国庫負_分案不能分母 <> 0, 療養給付費non / 国庫負_分案不能分母, 0), If(療養給付費non = 0, 0, 1 - (同月率_入院外 + 同月率_入院 + 同月率_食事 + 同月率_入院時食事療養費 + 同月率_入院外時食事療養費 + 同月率_居住費 + 同月率_入院時生活療養費))), 4, MidpointRounding.AwayFromZero)
                    ' With a non-zero CHECKKEY total, a zero share keeps the raw 療養給付費non, and
                    ' otherwise the base amount is multiplied by the share. Without one, the
                    ' amount is the base minus the seven-category subtotal, or 0 when 療養給付費non is
                    ' 0.
                    Dim 療養給付費_同定 As Decimal = cm.Round(If(同月同定総数_CHECKKEY一致 <> 0, If(療養給付費_分案 = 0, 療養給付費non, 年度の一部負担金療養給付費床数 * 療養給付費_分案), If(療養給付費non = 0, 0, 年度の一部負担金療養給付費床数 - 計_同定_小計)), 0, MidpointRounding.AwayFromZero)
                    ' This remainder makes 一部負担金_同定 + 療養給付費_同定 + 計_同定_小計 equal the base amount
                    ' whenever the CHECKKEY total is non-zero. When that total is 0, this is 0.
                    Dim 一部負担金_同定 As Decimal = If(同月同定総数_CHECKKEY一致 = 0, 0, 年度の一部負担金療養給付費床数 - 療養給付費_同定 - 計_同定_小計)

                    ' The key columns are set back to the values just read, so only the derived
                    ' columns actually change for the row.
                    Dim usql As String = "UPDATE HENY08012 SET "
                    usql += " NENDO =  '" & dr("tb1_NENDO") & "'"
                    usql += ",TCD =  " & dr("tb1_TCD")
                    usql += ",HCD =  " & dr("tb1_HCD")
                    usql += ",DIV =  " & dr("tb1_DIV")
                    usql += ",CHKKEY =  '" & dr("tb1_CHKKEY") & "'"
                    usql += ",H4021 =  " & 同月同定総数_CHECKKEY一致
                    ' H4022 is the share left after 療養給付費_分案 and the seven rates. It is computed
                    ' inline here and stored only in the table, and forced to 0 when the CHECKKEY
                    ' total is 0.
                    usql += ",H4022 =  " & If(同月同定総数_CHECKKEY一致 = 0, 0, 1 - 療養給付費_分案 - (同月率_入院外 + 同月率_入院 + 同月率_食事 + 同月率_入院時食事療養費 + 同月率_入院外時食事療養費 + 同月率_居住費 + 同月率_入院時生活療養費))
                    usql += ",H4023 =  " & 一部負担金_同定
                    usql += ",H4031 =  " & 療養給付費non
                    usql += ",H4032 =  " & 療養給付費_分案
                    usql += ",H4033 =  " & 療養給付費_同定
                    usql += ",H404101 =  " & 同月同定入院外_分子
                    usql += ",H404102 =  " & 同月同定入院_分子
                    usql += ",H404103 =  " & 同月同定食事_分子
                    usql += ",H404104 =  " & 同月同定入院時食事療養費_分子
                    usql += ",H404105 =  " & 同月同定入院外時食事療養費_分子
                    usql += ",H404106 =  " & 同月同定居住費_分子
                    usql += ",H404107 =  " & 同月同定入院時生活療養費_分子
                    usql += ",H404201 =  " & 同月率_入院外
                    usql += ",H404202 =  " & 同月率_入院
                    usql += ",H404203 =  " & 同月率_食事
                    usql += ",H404204 =  " & 同月率_入院時食事療養費
                    usql += ",H404205 =  " & 同月率_入院外時食事療養費
                    usql += ",H404206 =  " & 同月率_居住費
                    usql += ",H404207 =  " & 同月率_入院時生活療養費
                    usql += ",H404301 =  " & 計_同定_入院外
                    usql += ",H404302 =  " & 計_同定_入院
                    usql += ",H404303 =  " & 計_同定_食事
                    usql += ",H404304 =  " & 計_同定_入院時食事療養費
                    usql += ",H404305 =  " & 計_同定_入院外時食事療養費
                    usql += ",H404306 =  " & 計_同定_居住費
                    usql += ",H404307 =  " & 計_同定_入院時生活療養費
                    usql += ",H404601 =  " & 同月同定入院外_分母
                    usql += ",H404602 =  " & 同月同定入院_分母
                    usql += ",H404603 =  " & 同月同定食事_分母
                    usql += ",H404604 =  " & 同月同定入院時食事療養費_分母
                    usql += ",H404605 =  " & 同月同定入院外時食事療養費_分母
                    usql += ",H404606 =  " & 同月同定居住費_分母
                    usql += ",H404607 =  " & 同月同定入院時生活療養費_分母
                    usql += ",H404701 =  " & 国庫負担額_入院外
                    usql += ",H404702 =  " & 国庫負担額_入院
                    usql += ",H404703 =  " & 国庫負担額_食事
                    usql += ",H404704 =  " & 国庫負担額_入院時食事療養費
                    usql += ",H404705 =  " & 国庫負担額_入院外時食事療養費
                    usql += ",H404706 =  " & 国庫負担額_居住費
                    usql += ",H404707 =  " & 国庫負担額_入院時生活療養費
                    usql += ",H4171 =  " & 国庫負担額_非分案分分母
                    usql += ",H4173 =  " & 計_同定_小計
                    usql += ",H4177 =  " & 国庫負担合計
                    usql += ",H4181 =  " & 国庫負_分案不能分母
                    usql += ",H4183 =  " & 年度の一部負担金療養給付費床数
                    ' H4187 adds the two split amounts to the 国庫負担 total. Its value therefore
                    ' depends on every stage above.
                    usql += ",H4187 =  " & (一部負担金_同定 + 療養給付費_同定 + 国庫負担合計)
                    ' PKSEQ alone identifies the row, so each UPDATE touches only the record
                    ' currently being read.
                    usql += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    ' The update runs while the reader is still open on the same table, one
                    ' statement per row, before the next Read.
                    db.ExecuteSql(usql)
                End While
            End If
            ' Set only after the loop ends without error.
            rtn = True
        Catch ex As Exception
            ' The method name is prefixed to the message and the original exception is kept as the
            ' inner exception, so callers can see where in the batch processing it failed.
            Throw New Exception("H0701更43 " & ex.Message, ex)
        Finally
            ' The reader is released on both success and failure. A row that failed midway leaves
            ' the earlier rows' updates in place.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        ' Reaching this line always means True, because failures leave through the Throw above.
        Return rtn
    End Function
End Class
