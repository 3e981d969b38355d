' Recalculates settlement amounts for the HENY01 rows of the current year and prefecture, and
' writes them back in place. H01更2 reads the selected rows once. For each row it gathers figures
' from other tables through Refer2, prices the 別表06 and 別表07 bracket tables, totals the results
' and issues one UPDATE keyed by that row's PKSEQ. Several stored columns are both read and
' overwritten: H0022, H0111 and the previous amounts H0031, H0040, H0043, H0131, H0133 and H0137.
' Each run therefore compares against what the previous run stored. gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ,
' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and db must be ready before the call.
Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 picks the scope. A value of 0 limits the update to the row whose HCD equals
    ''' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 takes every HCD that 保険者マスタ marks with SEL = 1. Any other value matches
    ''' no row, so nothing is updated but True is still returned. In every case only HCD 300 to 887
    ''' inclusive is considered.
    ''' </summary>
    Public Function H01更2(gikbn1 As Integer) As Boolean
        ' Starts as Nothing so the Finally block can tell whether ExecuteSql2 ever returned a
        ' reader.
        Dim odr As OdbcDataReader = Nothing
        ' Becomes True once the loop finishes; a failure throws instead, so a False result never
        ' reaches the caller.
        Dim RetBoo As Boolean = False
        ' Holds the SELECT first and is then rebuilt for each row's UPDATE; the reader was already
        ' opened from the SELECT, so overwriting the text does not affect the loop.
        Dim strSQL As String = ""

        'レコードの取得
        strSQL = "select "
        ' Every column is aliased with a tb1_ prefix, and the loop reads values only by those
        ' aliases, so renaming an alias means changing the matching odr.Item key.
        strSQL = strSQL & " tb1.PKSEQ as tb1_PKSEQ"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TUKI as tb1_TUKI"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.DIV as tb1_DIV"
        strSQL = strSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL = strSQL & ",tb1.H0012 as tb1_H0012"
        strSQL = strSQL & ",tb1.H0021 as tb1_H0021"
        strSQL = strSQL & ",tb1.H0022 as tb1_H0022"
        strSQL = strSQL & ",tb1.H0031 as tb1_H0031"
        strSQL = strSQL & ",tb1.H0038 as tb1_H0038"
        strSQL = strSQL & ",tb1.H0039 as tb1_H0039"
        strSQL = strSQL & ",tb1.H0040 as tb1_H0040"
        strSQL = strSQL & ",tb1.H0041 as tb1_H0041"
        strSQL = strSQL & ",tb1.H0042 as tb1_H0042"
        strSQL = strSQL & ",tb1.H0043 as tb1_H0043"
        strSQL = strSQL & ",tb1.H0044 as tb1_H0044"
        strSQL = strSQL & ",tb1.H0051 as tb1_H0051"
        strSQL = strSQL & ",tb1.H0052 as tb1_H0052"
        strSQL = strSQL & ",tb1.H0053 as tb1_H0053"
        strSQL = strSQL & ",tb1.H0160 as tb1_H0160"
        strSQL = strSQL & ",tb1.H0901 as tb1_H0901"
        strSQL = strSQL & ",tb1.H0061 as tb1_H0061"
        strSQL = strSQL & ",tb1.H0062 as tb1_H0062"
        strSQL = strSQL & ",tb1.H0063 as tb1_H0063"
        strSQL = strSQL & ",tb1.H0064 as tb1_H0064"
        strSQL = strSQL & ",tb1.H0065 as tb1_H0065"
        strSQL = strSQL & ",tb1.H0066 as tb1_H0066"
        strSQL = strSQL & ",tb1.H0071 as tb1_H0071"
        strSQL = strSQL & ",tb1.H0073 as tb1_H0073"
        strSQL = strSQL & ",tb1.H0074 as tb1_H0074"
        strSQL = strSQL & ",tb1.H0075 as tb1_H0075"
        strSQL = strSQL & ",tb1.H0081 as tb1_H0081"
        strSQL = strSQL & ",tb1.H0082 as tb1_H0082"
        strSQL = strSQL & ",tb1.H0083 as tb1_H0083"
        strSQL = strSQL & ",tb1.H0084 as tb1_H0084"
        strSQL = strSQL & ",tb1.H0085 as tb1_H0085"
        strSQL = strSQL & ",tb1.H0091 as tb1_H0091"
        strSQL = strSQL & ",tb1.H0092 as tb1_H0092"
        strSQL = strSQL & ",tb1.H0093 as tb1_H0093"
        strSQL = strSQL & ",tb1.H0094 as tb1_H0094"
        strSQL = strSQL & ",tb1.H0095 as tb1_H0095"
        strSQL = strSQL & ",tb1.H0101_A as tb1_H0101_A"
        strSQL = strSQL & ",tb1.H0111 as tb1_H0111"
        strSQL = strSQL & ",tb1.H0121 as tb1_H0121"
        strSQL = strSQL & ",tb1.H0122 as tb1_H0122"
        strSQL = strSQL & ",tb1.H0123 as tb1_H0123"
        strSQL = strSQL & ",tb1.H0124 as tb1_H0124"
        strSQL = strSQL & ",tb1.H0125 as tb1_H0125"
        strSQL = strSQL & ",tb1.H0131 as tb1_H0131"
        strSQL = strSQL & ",tb1.H0132 as tb1_H0132"
        strSQL = strSQL & ",tb1.H0133 as tb1_H0133"
        strSQL = strSQL & ",tb1.H0134 as tb1_H0134"
        strSQL = strSQL & ",tb1.H0135 as tb1_H0135"
        strSQL = strSQL & ",tb1.H0136 as tb1_H0136"
        strSQL = strSQL & ",tb1.H0137 as tb1_H0137"
        strSQL = strSQL & ",tb1.H0138 as tb1_H0138"
        strSQL = strSQL & ",tb1.H0139 as tb1_H0139"
        strSQL = strSQL & ",tb1.H0141 as tb1_H0141"
        strSQL = strSQL & ",tb1.H0142 as tb1_H0142"
        strSQL = strSQL & ",tb1.H0143 as tb1_H0143"
        strSQL = strSQL & ",tb1.H0144 as tb1_H0144"
        strSQL = strSQL & ",tb1.H0145 as tb1_H0145"
        strSQL = strSQL & ",tb1.H0171 as tb1_H0171"
        strSQL = strSQL & ",tb1.H0172 as tb1_H0172"
        strSQL = strSQL & ",tb1.H0173 as tb1_H0173"
        strSQL = strSQL & ",tb1.H0174 as tb1_H0174"
        strSQL = strSQL & ",tb1.H0175 as tb1_H0175"
        strSQL = strSQL & ",tb1.H0309 as tb1_H0309"
        strSQL = strSQL & " from HENY01 as tb1"
        ' gikbn1 is inlined as a literal, so only one OR branch can be true. "0 = 0" enables the
        ' single-HCD test, and "1 = 1" enables the subquery on 保険者マスタ, which reads SEL for the
        ' same TCD and HCD as each row. NENDO is compared as quoted text, while TCD and HCD are
        ' compared as bare numbers.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887 "

        Try
            ' The reader stays open for the whole loop, and the per-row UPDATEs go through
            ' db.ExecuteSql while it is still being read.
            odr = db.ExecuteSql2(strSQL)
            ' With no matching rows the loop is skipped and the method still reports success.
            If odr.HasRows = True Then
                ' These locals are declared once outside the loop; each is reassigned for every
                ' row before it is used, so no value carries from one row into the next.
                Dim NENDO As Date
                Dim TCD As Decimal
                Dim HCD As Decimal
                Dim HJKBN As Decimal
                Dim 前期高齢支援金新総報酬割の金額 As Decimal
                Dim 加算金額 As Decimal
                Dim 増加被保険者 As Decimal
                Dim SH As Decimal
                Dim 精算拠出計の掛率 As Decimal
                Dim 精算拠出計の金額 As Decimal
                Dim 組合計算の金額 As Decimal
                ' Kept as text because it is written back to H0039 in quotes. It holds "1" to "7",
                ' or "0" whenever H0039 is null, outside that set, or HJKBN is 1.
                Dim 精算額計の被保険者数 As String
                ' Maps "1" to "7" onto 1 to 7 and everything else onto 99; for any other text the
                ' three insured-count lookups are skipped and yield 0, which also makes the step
                ' charge 0.
                Dim 被保険者数区分 As Decimal
                Dim 被保険者数の加算金額 As Decimal
                Dim 被保険者数の増加被保険者 As Decimal
                Dim 被保険者数のSH As Decimal
                Dim 被保険者数の掛率 As Decimal
                Dim 精算額の前回金額 As Decimal
                Dim 精算額の計算 As Decimal
                ' Clamped to 0 to 4: a null H0042, a value outside 1 to 4, and HJKBN = 1 all give
                ' 0, and 0 skips the three employer lookups.
                Dim 事業主負担率 As Decimal
                ' Offsets the burden rate by 10, so rates 1 to 4 look up 別表06 区分 11 to 14. Rate 0
                ' gives 99, which is never looked up because the rate-0 guard is checked first.
                Dim 事業主負担区分 As Decimal
                Dim 事業主負担の加算金額 As Decimal
                Dim 事業主負担の増加被保険者 As Decimal
                Dim 事業主負担のSH As Decimal
                Dim 事業主負担の掛率 As Decimal
                Dim 事業主負担の前回金額 As Decimal
                Dim 事業主負担の金額 As Decimal
                Dim 後期高齢支援金の金額 As Decimal
                Dim 被用者保険の金額 As Decimal
                ' Taken from the stored H0160 when H0901 is 1. Otherwise it comes from 組合調整率 支給調整率
                ' for HJKBN = 1 and the row's NENDO, TCD and HCD. The chosen rate is written back
                ' to H0160.
                Dim 全国平均保険料率 As Decimal
                Dim 前回の保険料 As Decimal
                Dim 国民健康保険の金額 As Decimal
                Dim 国民健康保険の概算額 As Decimal
                Dim 計算の為の保険料率 As Decimal
                ' Base amount for every 別表07 lookup, read from HENY02 H0142. It plays the part for
                ' 別表07 that 前期高齢支援金新総報酬割の金額 plays for 別表06, and it is compared with stored H0111
                ' to decide whether to reprice.
                Dim 別表07の基準金額 As Decimal
                Dim 確定額2 As Decimal
                Dim 概算額2 As Decimal
                Dim 保険料率2 As Decimal
                Dim 別表07の加算金額 As Decimal
                Dim 別表07の増加被保険者 As Decimal
                Dim 別表07のSH As Decimal
                Dim 別表07の掛率 As Decimal
                Dim 別表07の金額 As Decimal
                Dim 別表07の被保険者数 As String
                Dim 別表07の被保険者数区分 As Decimal
                Dim 別表07の被保険者数の加算金額 As Decimal
                Dim 別表07の被保険者数の増加被保険者 As Decimal
                Dim 別表07の被保険者数のSH As Decimal
                Dim 別表07の被保険者数の掛率 As Decimal
                Dim 別表07の精算額の前回金額 As Decimal
                Dim 別表07の精算額の計算 As Decimal
                Dim 別表07の調整額 As Decimal
                ' Follows the same 0 to 4 clamp and +10 category offset as the 別表06 employer rate,
                ' but reads H0136 instead of H0042.
                Dim 別表07の事業主負担率 As Decimal
                Dim 別表07の事業主負担区分 As Decimal
                Dim 別表07の事業主負担の加算金額 As Decimal
                Dim 別表07の事業主負担の増加被保険者 As Decimal
                Dim 別表07の事業主負担のSH As Decimal
                Dim 別表07の事業主負担の掛率 As Decimal
                Dim 別表07の事業主負担の前回金額 As Decimal
                Dim 別表07の事業主負担の金額 As Decimal
                Dim 確定額3 As Decimal
                Dim 概算額3 As Decimal
                Dim 保険料率3 As Decimal
                Dim 別表06の合計 As Decimal
                Dim 支援金の合計 As Decimal
                Dim 国民健康保険の追加額 As Decimal
                Dim 国民健康保険の還付額 As Decimal
                ' Each 追加額/還付額 pair splits 確定額 minus 概算額 into its positive and negative parts, so
                ' at most one of the two is nonzero. For example, 確定額 1,200 and 概算額 1,000 give 追加額
                ' 200 and 還付額 0.
                Dim 追加額2 As Decimal
                Dim 還付額2 As Decimal
                Dim 別表07の合計 As Decimal
                Dim 合計額 As Decimal
                ' Computed from the smaller of 合計額 and 支援金の合計, times 全国平均保険料率 / 100, rounded half
                ' away from zero.
                Dim 算定保険料 As Decimal
                Dim 追加額3 As Decimal
                Dim 還付額3 As Decimal
                Dim 確定額4 As Decimal
                Dim 概算額4 As Decimal
                Dim 保険料率4 As Decimal
                Dim 追加額4 As Decimal
                Dim 還付額4 As Decimal

                Do While odr.Read
                    ' NENDO, TCD and HCD are copied into typed locals only for the 組合調整率 lookup;
                    ' every other lookup reads odr.Item directly.
                    NENDO = odr.Item("tb1_NENDO")  '年度
                    TCD = odr.Item("tb1_TCD")      '都道府県コード
                    HCD = odr.Item("tb1_HCD")      '保険者コード
                    ' HJKBN comes from 保険者マスタ ZKM. When it is 1, both insured-count categories and
                    ' both employer rates are forced to 0, and the previously stored amounts are
                    ' kept.
                    HJKBN = Refer2("保険者マスタ", "ZKM", "TCD = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "") ' 加入者数区分

                    '*** 別表０１ ***
                    前期高齢支援金新総報酬割の金額 = Refer2("HENY02", "H0141", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")

                    加算金額 = Refer2("別表06", "加算金額", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "00" & " And " & 前期高齢支援金新総報酬割の金額 & " >= " & "SH" & " And " & 前期高齢支援金新総報酬割の金額 & " <= " & "EH", "")
                    増加被保険者 = Refer2("別表06", "増加被保険者", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "00" & " And " & 前期高齢支援金新総報酬割の金額 & " >= " & "SH" & " And " & 前期高齢支援金新総報酬割の金額 & " <= " & "EH", "")
                    ' The 加算金額, 増加被保険者 and SH lookups share one condition: the 別表06 row with DIV 1
                    ' and 区分 00 whose SH to EH range contains 前期高齢支援金新総報酬割の金額. The step charge is
                    ' Round((amount − SH) / 増加被保険者) × 加算金額, or 0 when 増加被保険者 is 0. For example,
                    ' amount 1,250, SH 1,000, 増加被保険者 100 and 加算金額 30 give Round(2.5) = 3, so 90 is
                    ' added to the bracket's 金額. The insured-count, employer and 別表07 amounts
                    ' follow the same pattern.
                    SH = Refer2("別表06", "SH", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "00" & " And " & 前期高齢支援金新総報酬割の金額 & " >= " & "SH" & " And " & 前期高齢支援金新総報酬割の金額 & " <= " & "EH", "")

                    精算拠出計の掛率 = If(増加被保険者 <> 0, Math.Round((前期高齢支援金新総報酬割の金額 - SH) / 増加被保険者, 0, MidpointRounding.AwayFromZero) * 加算金額, 0)

                    精算拠出計の金額 = If(odr.Item("tb1_H0022") <> 前期高齢支援金新総報酬割の金額, Refer2("別表06", "金額", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "00" & " And " & 前期高齢支援金新総報酬割の金額 & " >= " & "SH" & " And " & 前期高齢支援金新総報酬割の金額 & " <= " & "EH", "") + 精算拠出計の掛率, odr.Item("tb1_H0031"))

                    組合計算の金額 = odr.Item("tb1_H0038")

                    '*** 別表06の計算に使用 ***
                    If IsDBNull(odr.Item("tb1_H0039")) Then
                        精算額計の被保険者数 = "0"
                    Else
                        精算額計の被保険者数 = If(HJKBN <> 1, If(odr.Item("tb1_H0039") <> "1" And odr.Item("tb1_H0039") <> "2" And odr.Item("tb1_H0039") <> "3" And odr.Item("tb1_H0039") <> "4" And odr.Item("tb1_H0039") <> "5" And odr.Item("tb1_H0039") <> "6" And odr.Item("tb1_H0039") <> "7", "0", odr.Item("tb1_H0039")), "0")
                    End If
                    '*** ここまで ***

                    被保険者数区分 = If(精算額計の被保険者数 = "1", 1, If(精算額計の被保険者数 = "2", 2, If(精算額計の被保険者数 = "3", 3, If(精算額計の被保険者数 = "4", 4, If(精算額計の被保険者数 = "5", 5, If(精算額計の被保険者数 = "6", 6, If(精算額計の被保険者数 = "7", 7, 99)))))))

                    被保険者数の加算金額 = If(精算額計の被保険者数 <> "1" And 精算額計の被保険者数 <> "2" And 精算額計の被保険者数 <> "3" And 精算額計の被保険者数 <> "4" And 精算額計の被保険者数 <> "5" And 精算額計の被保険者数 <> "6" And 精算額計の被保険者数 <> "7", 0, Refer2("別表06", "加算金額", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 被保険者数区分 & "'" & " And " & 前期高齢支援金新総報酬割の金額 & " >= " & "SH" & " And " & 前期高齢支援金新総報酬割の金額 & " <= " & "EH", ""))

                    被保険者数の増加被保険者 = If(精算額計の被保険者数 <> "1" And 精算額計の被保険者数 <> "2" And 精算額計の被保険者数 <> "3" And 精算額計の被保険者数 <> "4" And 精算額計の被保険者数 <> "5" And 精算額計の被保険者数 <> "6" And 精算額計の被保険者数 <> "7", 0, Refer2("別表06", "増加被保険者", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 被保険者数区分 & "'" & " And " & 前期高齢支援金新総報酬割の金額 & " >= " & "SH" & " And " & 前期高齢支援金新総報酬割の金額 & " <= " & "EH", ""))

                    被保険者数のSH = If(精算額計の被保険者数 <> "1" And 精算額計の被保険者数 <> "2" And 精算額計の被保険者数 <> "3" And 精算額計の被保険者数 <> "4" And 精算額計の被保険者数 <> "5" And 精算額計の被保険者数 <> "6" And 精算額計の被保険者数 <> "7", 0, Refer2("別表06", "SH", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 被保険者数区分 & "'" & " And " & 前期高齢支援金新総報酬割の金額 & " >= " & "SH" & " And " & 前期高齢支援金新総報酬割の金額 & " <= " & "EH", ""))

                    被保険者数の掛率 = If(被保険者数の増加被保険者 <> 0, Math.Round((前期高齢支援金新総報酬割の金額 - 被保険者数のSH) / 被保険者数の増加被保険者, 0, MidpointRounding.AwayFromZero) * 被保険者数の加算金額, 0)

                    精算額の前回金額 = odr.Item("tb1_H0040")

                    精算額の計算 = If(HJKBN = 1, 精算額の前回金額, If(odr.Item("tb1_H0022") <> 前期高齢支援金新総報酬割の金額 Or 精算額の前回金額 = 0, Refer2("別表06", "金額", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 被保険者数区分 & "'" & " And " & 前期高齢支援金新総報酬割の金額 & " >= " & "SH" & " And " & 前期高齢支援金新総報酬割の金額 & " <= " & "EH", "") + 被保険者数の掛率, odr.Item("tb1_H0040")))

                    '*** 別表06の計算に使用 ***
                    If IsDBNull(odr.Item("tb1_H0042")) Then
                        事業主負担率 = 0
                    Else
                        事業主負担率 = If(HJKBN = 1, 0, If(odr.Item("tb1_H0042") <> 1 And odr.Item("tb1_H0042") <> 2 And odr.Item("tb1_H0042") <> 3 And odr.Item("tb1_H0042") <> 4, 0, odr.Item("tb1_H0042")))
                    End If
                    '*** ここまで ***

                    事業主負担区分 = If(事業主負担率 >= "1" And 事業主負担率 <= "4", 事業主負担率 + 10, 99)

                    事業主負担の加算金額 = If(事業主負担率 = 0, 0, Refer2("別表06", "加算金額", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 事業主負担区分 & "'" & " And " & 前期高齢支援金新総報酬割の金額 & " >= " & "SH" & " And " & 前期高齢支援金新総報酬割の金額 & " <= " & "EH", ""))

                    事業主負担の増加被保険者 = If(事業主負担率 = 0, 0, Refer2("別表06", "増加被保険者", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 事業主負担区分 & "'" & " And " & 前期高齢支援金新総報酬割の金額 & " >= " & "SH" & " And " & 前期高齢支援金新総報酬割の金額 & " <= " & "EH", ""))

                    事業主負担のSH = If(事業主負担率 = 0, 0, Refer2("別表06", "SH", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 事業主負担区分 & "'" & " And " & 前期高齢支援金新総報酬割の金額 & " >= " & "SH" & " And " & 前期高齢支援金新総報酬割の金額 & " <= " & "EH", ""))

                    事業主負担の掛率 = If(事業主負担の増加被保険者 <> 0, Math.Round((前期高齢支援金新総報酬割の金額 - 事業主負担のSH) / 事業主負担の増加被保険者, 0, MidpointRounding.AwayFromZero) * 事業主負担の加算金額, 0)

                    事業主負担の前回金額 = odr.Item("tb1_H0043")

                    事業主負担の金額 = If(HJKBN = 1, 事業主負担の前回金額, If(odr.Item("tb1_H0022") <> 前期高齢支援金新総報酬割の金額 Or 事業主負担の前回金額 = 0, Refer2("別表06", "金額", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 事業主負担区分 & "'" & " And " & 前期高齢支援金新総報酬割の金額 & " >= " & "SH" & " And " & 前期高齢支援金新総報酬割の金額 & " <= " & "EH", "") + 事業主負担の掛率, odr.Item("tb1_H0043")))

                    後期高齢支援金の金額 = Refer2("HENY051", "H0053", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")

                    被用者保険の金額 = Refer2("HENY051", "H0143", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")

                    全国平均保険料率 = If(odr.Item("tb1_H0901") = 1, odr.Item("tb1_H0160"), Refer2("組合調整率", "支給調整率", "NENDO = '" & NENDO & "' And HJKBN = 1 And TCD = " & TCD & " And HCD = " & HCD, ""))

                    前回の保険料 = odr.Item("tb1_H0062")

                    国民健康保険の金額 = Refer2("HENY13", "H0062", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")

                    国民健康保険の概算額 = odr.Item("tb1_H0092")

                    計算の為の保険料率 = Math.Round(CDec(odr.Item("tb1_H0093")), 0, MidpointRounding.AwayFromZero)

                    別表07の基準金額 = Refer2("HENY02", "H0142", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")

                    確定額2 = Refer2("HENY13", "H0142", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")

                    概算額2 = CDec(odr.Item("tb1_H0122"))

                    保険料率2 = Math.Round(CDec(odr.Item("tb1_H0123")), 0, MidpointRounding.AwayFromZero)

                    '*** 別表07の計算に使用 ***
                    別表07の加算金額 = Refer2("別表07", "加算金額", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "00" & " And " & 別表07の基準金額 & " >= " & "SH" & " And " & 別表07の基準金額 & " <= " & "EH", "")

                    別表07の増加被保険者 = Refer2("別表07", "増加被保険者", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "00" & " And " & 別表07の基準金額 & " >= " & "SH" & " And " & 別表07の基準金額 & " <= " & "EH", "")

                    別表07のSH = Refer2("別表07", "SH", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "00" & " And " & 別表07の基準金額 & " >= " & "SH" & " And " & 別表07の基準金額 & " <= " & "EH", "")

                    別表07の掛率 = If(別表07の増加被保険者 <> 0, Math.Round((別表07の基準金額 - 別表07のSH) / 別表07の増加被保険者, 0, MidpointRounding.AwayFromZero) * 別表07の加算金額, 0)

                    別表07の金額 = If(odr.Item("tb1_H0111") <> 別表07の基準金額, Refer2("別表07", "金額", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "00" & " And " & 別表07の基準金額 & " >= " & "SH" & " And " & 別表07の基準金額 & " <= " & "EH", "") + 別表07の掛率, odr.Item("tb1_H0131"))

                    '*** 別表07の計算に使用 ***
                    If IsDBNull(odr.Item("tb1_H0132")) Then
                        別表07の被保険者数 = "0"
                    Else
                        別表07の被保険者数 = If(HJKBN <> 1, If(odr.Item("tb1_H0132") <> "1" And odr.Item("tb1_H0132") <> "2" And odr.Item("tb1_H0132") <> "3" And odr.Item("tb1_H0132") <> "4" And odr.Item("tb1_H0132") <> "5" And odr.Item("tb1_H0132") <> "6" And odr.Item("tb1_H0132") <> "7", "0", odr.Item("tb1_H0132")), "0")
                    End If
                    '*** ここまで ***

                    別表07の被保険者数区分 = If(別表07の被保険者数 = "1", 1, If(別表07の被保険者数 = "2", 2, If(別表07の被保険者数 = "3", 3, If(別表07の被保険者数 = "4", 4, If(別表07の被保険者数 = "5", 5, If(別表07の被保険者数 = "6", 6, If(別表07の被保険者数 = "7", 7, 99)))))))

                    別表07の被保険者数の加算金額 = If(別表07の被保険者数 <> "1" And 別表07の被保険者数 <> "2" And 別表07の被保険者数 <> "3" And 別表07の被保険者数 <> "4" And 別表07の被保険者数 <> "5" And 別表07の被保険者数 <> "6" And 別表07の被保険者数 <> "7", 0, Refer2("別表07", "加算金額", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 別表07の被保険者数区分 & "'" & " And " & 別表07の基準金額 & " >= " & "SH" & " And " & 別表07の基準金額 & " <= " & "EH", ""))

                    別表07の被保険者数の増加被保険者 = If(別表07の被保険者数 <> "1" And 別表07の被保険者数 <> "2" And 別表07の被保険者数 <> "3" And 別表07の被保険者数 <> "4" And 別表07の被保険者数 <> "5" And 別表07の被保険者数 <> "6" And 別表07の被保険者数 <> "7", 0, Refer2("別表07", "増加被保険者", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 別表07の被保険者数区分 & "'" & " And " & 別表07の基準金額 & " >= " & "SH" & " And " & 別表07の基準金額 & " <= " & "EH", ""))

                    別表07の被保険者数のSH = If(別表07の被保険者数 <> "1" And 別表07の被保険者数 <> "2" And 別表07の被保険者数 <> "3" And 別表07の被保険者数 <> "4" And 別表07の被保険者数 <> "5" And 別表07の被保険者数 <> "6" And 別表07の被保険者数 <> "7", 0, Refer2("別表07", "SH", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 別表07の被保険者数区分 & "'" & " And " & 別表07の基準金額 & " >= " & "SH" & " And " & 別表07の基準金額 & " <= " & "EH", ""))

                    別表07の被保険者数の掛率 = If(別表07の被保険者数の増加被保険者 <> 0, Math.Round((別表07の基準金額 - 別表07の被保険者数のSH) / 別表07の被保険者数の増加被保険者, 0, MidpointRounding.AwayFromZero) * 別表07の被保険者数の加算金額, 0)

                    別表07の精算額の前回金額 = odr.Item("tb1_H0133")

                    別表07の精算額の計算 = If(HJKBN = 1, 別表07の精算額の前回金額, If(odr.Item("tb1_H0111") <> 別表07の基準金額 Or 別表07の精算額の前回金額 = 0, Refer2("別表07", "金額", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 別表07の被保険者数区分 & "'" & " And " & 別表07の基準金額 & " >= " & "SH" & " And " & 別表07の基準金額 & " <= " & "EH", "") + 別表07の被保険者数の掛率, odr.Item("tb1_H0133")))

                    別表07の調整額 = odr.Item("tb1_H0134")

                    '*** 別表07の計算に使用 ***
                    If IsDBNull(odr.Item("tb1_H0136")) Then
                        別表07の事業主負担率 = 0
                    Else
                        別表07の事業主負担率 = If(HJKBN = 1, 0, If(odr.Item("tb1_H0136") <> 1 And odr.Item("tb1_H0136") <> 2 And odr.Item("tb1_H0136") <> 3 And odr.Item("tb1_H0136") <> 4, 0, odr.Item("tb1_H0136")))
                    End If
                    '*** ここまで***

                    別表07の事業主負担区分 = If(別表07の事業主負担率 >= "1" And 別表07の事業主負担率 <= "4", 別表07の事業主負担率 + 10, 99)

                    別表07の事業主負担の加算金額 = If(別表07の事業主負担率 = 0, 0, Refer2("別表07", "加算金額", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 別表07の事業主負担区分 & "'" & " And " & 別表07の基準金額 & " >= " & "SH" & " And " & 別表07の基準金額 & " <= " & "EH", ""))

                    別表07の事業主負担の増加被保険者 = If(別表07の事業主負担率 = 0, 0, Refer2("別表07", "増加被保険者", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 別表07の事業主負担区分 & "'" & " And " & 別表07の基準金額 & " >= " & "SH" & " And " & 別表07の基準金額 & " <= " & "EH", ""))

                    別表07の事業主負担のSH = If(別表07の事業主負担率 = 0, 0, Refer2("別表07", "SH", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 別表07の事業主負担区分 & "'" & " And " & 別表07の基準金額 & " >= " & "SH" & " And " & 別表07の基準金額 & " <= " & "EH", ""))

                    別表07の事業主負担の掛率 = If(別表07の事業主負担の増加被保険者 <> 0, Math.Round((別表07の基準金額 - 別表07の事業主負担のSH) / 別表07の事業主負担の増加被保険者, 0, MidpointRounding.AwayFromZero) * 別表07の事業主負担の加算金額, 0)

                    別表07の事業主負担の前回金額 = odr.Item("tb1_H0137")

                    別表07の事業主負担の金額 = If(HJKBN = 1, 別表07の事業主負担の前回金額, If(odr.Item("tb1_H0111") <> 別表07の基準金額 Or 別表07の事業主負担の前回金額 = 0, Refer2("別表07", "金額", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "DIV" & " = " & "1" & " And " & "区分" & " = " & "'" & 別表07の事業主負担区分 & "'" & " And " & 別表07の基準金額 & " >= " & "SH" & " And " & 別表07の基準金額 & " <= " & "EH", "") + 別表07の事業主負担の掛率, odr.Item("tb1_H0137")))

                    確定額3 = Refer2("HENY13", "H0172", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")
                    概算額3 = odr.Item("tb1_H0142")
                    保険料率3 = odr.Item("tb1_H0143")

                    別表06の合計 = 精算拠出計の金額 + 組合計算の金額 + 精算額の計算 + 事業主負担の金額
                    支援金の合計 = 後期高齢支援金の金額 + 被用者保険の金額
                    国民健康保険の追加額 = If(国民健康保険の金額 > 国民健康保険の概算額, 国民健康保険の金額 - 国民健康保険の概算額, 0)
                    国民健康保険の還付額 = If(国民健康保険の概算額 > 国民健康保険の金額, 国民健康保険の概算額 - 国民健康保険の金額, 0)
                    追加額2 = If(確定額2 > 概算額2, 確定額2 - 概算額2, 0)
                    還付額2 = If(概算額2 > 確定額2, 概算額2 - 確定額2, 0)
                    別表07の合計 = 別表07の金額 + 別表07の精算額の計算 + 別表07の調整額 + 別表07の事業主負担の金額
                    合計額 = 別表06の合計 + 別表07の合計
                    算定保険料 = Math.Round(If(合計額 > 支援金の合計, 支援金の合計 * 全国平均保険料率 / 100, 合計額 * 全国平均保険料率 / 100), 0, MidpointRounding.AwayFromZero)
                    追加額3 = If(確定額3 > 概算額3, 確定額3 - 概算額3, 0)
                    還付額3 = If(概算額3 > 確定額3, 概算額3 - 確定額3, 0)

                    確定額4 = Refer2("HENY13", "H0272", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")
                    概算額4 = odr.Item("tb1_H0172")
                    保険料率4 = odr.Item("tb1_H0173")
                    追加額4 = If(確定額4 > 概算額4, 確定額4 - 概算額4, 0)
                    還付額4 = If(概算額4 > 確定額4, 概算額4 - 確定額4, 0)

                    '##更新
                    strSQL = "UPDATE HENY01 SET "
                    ' Each SET clause appends its value as text with &; numeric values go in bare
                    ' and text columns are wrapped in single quotes.
                    strSQL = strSQL & " H0012 =  " & 0
                    strSQL = strSQL & ",H0021 =  " & Refer2("HENY02", "H0131", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")
                    ' Storing the new amount here is what makes the next run keep H0031, H0040 and
                    ' H0043 unchanged unless the HENY02 H0141 source value moves.
                    strSQL = strSQL & ",H0022 =  " & 前期高齢支援金新総報酬割の金額
                    ' Repriced as bracket 金額 plus step charge when stored H0022 differs from the
                    ' new amount; otherwise the stored H0031 is written back unchanged.
                    strSQL = strSQL & ",H0031 =  " & 精算拠出計の金額
                    ' Writes the normalised category text, so any value outside "1" to "7" read
                    ' from H0039 becomes "0".
                    strSQL = strSQL & ",H0039 =  " & "'" & 精算額計の被保険者数 & "'"
                    ' HJKBN = 1 keeps stored H0040. Otherwise it is repriced from 別表06 under the
                    ' insured-count 区分 when the amount changed or H0040 is 0, and kept as stored
                    ' in any other case.
                    strSQL = strSQL & ",H0040 =  " & 精算額の計算
                    ' H0041 is cleared to an empty string on every update, as is H0135 below.
                    strSQL = strSQL & ",H0041 =  " & "''"
                    ' Writes the clamped 0 to 4 rate, so an out-of-range H0042 reads back as 0 on
                    ' the next run.
                    strSQL = strSQL & ",H0042 =  " & 事業主負担率
                    ' Same rule as H0040, but with employer 区分 11 to 14 and stored H0043 as the
                    ' previous amount.
                    strSQL = strSQL & ",H0043 =  " & 事業主負担の金額
                    ' Sum of the 精算拠出計 amount, 組合計算 (stored H0038), the insured-count amount and
                    ' the employer amount.
                    strSQL = strSQL & ",H0044 =  " & 別表06の合計
                    strSQL = strSQL & ",H0051 =  " & 後期高齢支援金の金額
                    strSQL = strSQL & ",H0052 =  " & 被用者保険の金額
                    strSQL = strSQL & ",H0053 =  " & 支援金の合計
                    strSQL = strSQL & ",H0160 =  " & 全国平均保険料率
                    ' Example: 合計額 5,000, 支援金の合計 4,000 and rate 8.5 give 4,000 × 8.5 / 100 = 340,
                    ' because the smaller total is used.
                    strSQL = strSQL & ",H0061 =  " & Math.Round(算定保険料, 0, MidpointRounding.AwayFromZero)
                    ' H0064 and H0065 split the change against the stored H0062. With 算定保険料 340
                    ' and 前回の保険料 300, H0064 is 40 and H0065 is 0.
                    strSQL = strSQL & ",H0064 =  " & If(算定保険料 > 前回の保険料, 算定保険料 - 前回の保険料, 0)
                    strSQL = strSQL & ",H0065 =  " & If(前回の保険料 > 算定保険料, 前回の保険料 - 算定保険料, 0)
                    strSQL = strSQL & ",H0066 =  " & Refer2("HENY08032", "H5531", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")
                    ' + binds tighter than &, so the HENY111 and HENY112 lookups are combined with
                    ' + before the result is appended.
                    strSQL = strSQL & ",H0071 =  " & Refer2("HENY111", "H0535", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "") + Refer2("HENY112", "H0535", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")
                    strSQL = strSQL & ",H0073 =  " & Refer2("HENY08032", "H5314", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")
                    strSQL = strSQL & ",H0074 =  " & Refer2("HENY08032", "H5274", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")
                    strSQL = strSQL & ",H0075 =  " & Refer2("HENY111", "H0073", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")
                    ' H0081 to H0085 total four groups. 国民健康保険 compares HENY13 H0062 with stored
                    ' H0092; group 2 compares HENY13 H0142 with H0122; group 3 compares HENY13
                    ' H0172 with H0142; group 4 compares HENY13 H0272 with H0172. Each sum is
                    ' evaluated before & appends it, so 100 + 200 is written as 300.
                    strSQL = strSQL & ",H0081 =  " & 国民健康保険の金額 + 確定額3 + 確定額2 + 確定額4
                    strSQL = strSQL & ",H0082 =  " & 国民健康保険の概算額 + 概算額3 + 概算額2 + 概算額4
                    ' The rate sum mixes 計算の為の保険料率 and 保険料率2, which are rounded to whole numbers,
                    ' with 保険料率3 and 保険料率4, which are taken unrounded.
                    strSQL = strSQL & ",H0083 =  " & 計算の為の保険料率 + 保険料率3 + 保険料率2 + 保険料率4
                    strSQL = strSQL & ",H0084 =  " & 国民健康保険の追加額 + 追加額3 + 追加額2 + 追加額4
                    strSQL = strSQL & ",H0085 =  " & 国民健康保険の還付額 + 還付額3 + 還付額2 + 還付額4
                    ' H0091, H0094 and H0095 hold the 国民健康保険 group alone; H0092 and H0093 are read
                    ' but not rewritten.
                    strSQL = strSQL & ",H0091 =  " & 国民健康保険の金額
                    strSQL = strSQL & ",H0094 =  " & 国民健康保険の追加額
                    strSQL = strSQL & ",H0095 =  " & 国民健康保険の還付額
                    strSQL = strSQL & ",H0101_A =  " & Refer2("HENY02", "H0132", "NENDO = '" & odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & odr.Item("tb1_TCD") & " And " & "HCD" & " = " & odr.Item("tb1_HCD"), "")
                    ' Storing 別表07の基準金額 in H0111 lets the next run keep H0131, H0133 and H0137
                    ' unless HENY02 H0142 changes.
                    strSQL = strSQL & ",H0111 =  " & 別表07の基準金額
                    strSQL = strSQL & ",H0121 =  " & 確定額2
                    strSQL = strSQL & ",H0124 =  " & 追加額2
                    strSQL = strSQL & ",H0125 =  " & 還付額2
                    ' Repriced from 別表07 区分 00 plus its step charge when stored H0111 differs from
                    ' the base amount; otherwise the stored H0131 is kept.
                    strSQL = strSQL & ",H0131 =  " & 別表07の金額
                    strSQL = strSQL & ",H0132 =  " & "'" & 別表07の被保険者数 & "'"
                    ' Follows the H0040 rule, using 別表07, the 別表07 base amount and stored H0133.
                    strSQL = strSQL & ",H0133 =  " & 別表07の精算額の計算
                    strSQL = strSQL & ",H0135 =  " & "''"
                    strSQL = strSQL & ",H0136 =  " & 別表07の事業主負担率
                    strSQL = strSQL & ",H0137 =  " & 別表07の事業主負担の金額
                    ' Sum of 別表07の金額, the insured-count amount, stored H0134 as 調整額, and the
                    ' employer amount; H0139 adds this to 別表06の合計.
                    strSQL = strSQL & ",H0138 =  " & 別表07の合計
                    strSQL = strSQL & ",H0139 =  " & 合計額
                    strSQL = strSQL & ",H0141 =  " & 確定額3
                    strSQL = strSQL & ",H0144 =  " & 追加額3
                    strSQL = strSQL & ",H0145 =  " & 還付額3
                    strSQL = strSQL & ",H0171 =  " & 確定額4
                    strSQL = strSQL & ",H0174 =  " & 追加額4
                    strSQL = strSQL & ",H0175 =  " & 還付額4
                    ' Flag text: "1" when 国民健康保険の金額 is below the rounded 計算の為の保険料率, else "0".
                    strSQL = strSQL & ",H0309 =  " & "'" & If(国民健康保険の金額 < 計算の為の保険料率, "1", "0") & "'"

                    ' PKSEQ from the current reader row ties the UPDATE to the row whose values
                    ' were just read.
                    strSQL += " where PKSEQ = " & odr.Item("tb1_PKSEQ") & ";"
                    ' This method opens no transaction, so if a later row throws, updates already
                    ' executed for earlier rows are not undone here.
                    db.ExecuteSql(strSQL)
                Loop
            End If

            ' Reached after every row is updated, including when the SELECT matched nothing.
            RetBoo = True

        Catch ex As Exception
            ' Prefixes the method name to the message and keeps the original exception as
            ' InnerException.
            Throw New Exception("H01更2 " + ex.Message, ex)
        Finally
            ' Runs on success and on failure, so the reader is released even if an UPDATE throws
            ' mid-loop.
            If odr IsNot Nothing Then odr.Dispose()
        End Try
        Return RetBoo
    End Function


End Class
