' Recalculates the derived amounts on HENY111 rows for the year in gﾈﾝﾄﾞ and the prefecture in
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, and writes them back. For each row it reads the settlement and fee columns
' stored on the row and fetches benefit amounts and unit rates from other tables through Refer2.
' It then works out differences, totals, rounded transfer amounts and a ratio, and issues one
' UPDATE keyed on PKSEQ before reading the next row. The gikbn1 argument chooses between one
' insurer and every insurer flagged in 保険者マスタ.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports Microsoft.Reporting.WebForms
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing.Color


Partial Public Class ClsKousin

#Region "H1001更"
    '-------------------------------------------------
    ' 内容：H1001更
    '-------------------------------------------------
    '入力
    ' ByVal gikbn1 as integer 　グループ親
    '往復区分（グループ親）
    '0:対象保険者のデータ
    '1:保険者マスタのSELが1のデータ
    Public Function H1001更(ByVal gikbn1 As Integer) As Boolean
        ' Declared outside the Try so that the Finally block can dispose it even when ExecuteSql2
        ' throws before the loop starts.
        Dim r As OdbcDataReader = Nothing
        ' Set to True only after the whole loop finishes, so a False result is never returned: any
        ' failure is rethrown from the Catch instead.
        Dim rtn = False

        ''SQL
        Dim sql As String = "select "
        ' Every column gets a tb1_ alias, and the loop reads each value by that alias, so renaming
        ' an alias means changing the matching r("tb1_...") lookup too.
        sql += " tb1.PKSEQ as tb1_PKSEQ"
        sql += ",tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TUKI as tb1_TUKI"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.DIV as tb1_DIV"
        sql += ",tb1.CHKKEY as tb1_CHKKEY"
        sql += ",tb1.H0051 as tb1_H0051"
        sql += ",tb1.H0052 as tb1_H0052"
        sql += ",tb1.H0053 as tb1_H0053"
        sql += ",tb1.H0061 as tb1_H0061"
        sql += ",tb1.H0062 as tb1_H0062"
        sql += ",tb1.H0063 as tb1_H0063"
        sql += ",tb1.H0071 as tb1_H0071"
        sql += ",tb1.H0072 as tb1_H0072"
        sql += ",tb1.H0073 as tb1_H0073"
        sql += ",tb1.H0111 as tb1_H0111"
        sql += ",tb1.H0112 as tb1_H0112"
        sql += ",tb1.H0113 as tb1_H0113"
        sql += ",tb1.H0121 as tb1_H0121"
        sql += ",tb1.H0122 as tb1_H0122"
        sql += ",tb1.H0123 as tb1_H0123"
        sql += ",tb1.H0131 as tb1_H0131"
        sql += ",tb1.H0132 as tb1_H0132"
        sql += ",tb1.H0133 as tb1_H0133"
        sql += ",tb1.H0134 as tb1_H0134"
        sql += ",tb1.H0135 as tb1_H0135"
        sql += ",tb1.H0211 as tb1_H0211"
        sql += ",tb1.H0212 as tb1_H0212"
        sql += ",tb1.H0213 as tb1_H0213"
        sql += ",tb1.H0221 as tb1_H0221"
        sql += ",tb1.H0222 as tb1_H0222"
        sql += ",tb1.H0223 as tb1_H0223"
        sql += ",tb1.H0231 as tb1_H0231"
        sql += ",tb1.H0232 as tb1_H0232"
        sql += ",tb1.H0233 as tb1_H0233"
        sql += ",tb1.H0234 as tb1_H0234"
        sql += ",tb1.H0235 as tb1_H0235"
        sql += ",tb1.H0311 as tb1_H0311"
        sql += ",tb1.H0312 as tb1_H0312"
        sql += ",tb1.H0313 as tb1_H0313"
        sql += ",tb1.H0321 as tb1_H0321"
        sql += ",tb1.H0322 as tb1_H0322"
        sql += ",tb1.H0323 as tb1_H0323"
        sql += ",tb1.H0331 as tb1_H0331"
        sql += ",tb1.H0332 as tb1_H0332"
        sql += ",tb1.H0333 as tb1_H0333"
        sql += ",tb1.H0334 as tb1_H0334"
        sql += ",tb1.H0335 as tb1_H0335"
        sql += ",tb1.H0411 as tb1_H0411"
        sql += ",tb1.H0412 as tb1_H0412"
        sql += ",tb1.H0413 as tb1_H0413"
        sql += ",tb1.H0421 as tb1_H0421"
        sql += ",tb1.H0422 as tb1_H0422"
        sql += ",tb1.H0423 as tb1_H0423"
        sql += ",tb1.H0431 as tb1_H0431"
        sql += ",tb1.H0432 as tb1_H0432"
        sql += ",tb1.H0433 as tb1_H0433"
        sql += ",tb1.H0434 as tb1_H0434"
        sql += ",tb1.H0435 as tb1_H0435"
        sql += ",tb1.H0511 as tb1_H0511"
        sql += ",tb1.H0512 as tb1_H0512"
        sql += ",tb1.H0513 as tb1_H0513"
        sql += ",tb1.H0521 as tb1_H0521"
        sql += ",tb1.H0522 as tb1_H0522"
        sql += ",tb1.H0523 as tb1_H0523"
        sql += ",tb1.H0531 as tb1_H0531"
        sql += ",tb1.H0532 as tb1_H0532"
        sql += ",tb1.H0533 as tb1_H0533"
        sql += ",tb1.H0534 as tb1_H0534"
        sql += ",tb1.H0535 as tb1_H0535"
        sql += " from HENY111 as tb1"
        ' NENDO is compared as a quoted string, while TCD and HCD are compared as bare numbers.
        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        ' When gikbn1 is 0, only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ matches. When it is 1,
        ' every HCD whose 保険者マスタ row for the same TCD and HCD has SEL = 1 matches. Any other value
        ' satisfies neither branch, so no rows are selected.
        sql += " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD "
        sql += " and  HCD = tb1.HCD)  = 1 "
        sql += " and   " & gikbn1.ToString() & "= 1)) "
        ' The inclusive HCD range applies in both modes, on top of the gikbn1 condition.
        sql += " and  tb1.HCD between 300 and 887 "

        Try
            'SQL実行
            r = db.ExecuteSql2(sql)

            ' With no matching rows the loop is skipped and the method still returns True.
            If r.HasRows Then
                While r.Read()
                    ' CDec on a NULL column raises InvalidCastException, which the Catch below
                    ' wraps and rethrows.
                    Dim H0051 = CDec(r("tb1_H0051")) '当月・計・決・医療給付費分（一般分）
                    Dim H0052 = CDec(r("tb1_H0052")) '当月・計・決・入院時食事療養費負担金
                    Dim H0061 = CDec(r("tb1_H0061")) '当月・計・決・医療給付費分（退職分）
                    Dim H0062 = CDec(r("tb1_H0062")) '当月・計・決・老人医療給付費等負担金

                    '支給
                    Dim H0111 = Refer2("HENY08011", "H1187", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), "") '修正・支給・当月・一般分・給付費
                    ' The fee half of each section comes from the row itself, while the benefit
                    ' half comes from Refer2, so each section difference mixes stored and
                    ' looked-up values.
                    Dim H0112 = CDec(r("tb1_H0112")) '修正・支給・当月・一般分・事務費
                    Dim H0121 = Refer2("HENY08012", "H1191", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), "") '修正・支給・当月・退職分・給付費
                    Dim H0122 = CDec(r("tb1_H0122")) '修正・支給・当月・退職分・事務費
                    '入院時食事
                    Dim H0131 = cm.Round(Refer2("HENY091", "H0193", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), ""), 5, MidpointRounding.ToEven) '修正・入院時食事・老人医療分・単価
                    '老人医療
                    Dim H0211 = Refer2("HENY08011", "H2187", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), "") '修正・老人医療・当月・一般分・給付費
                    ' The same pattern repeats for each section: the benefit comes from a
                    ' HENY0801x table column, and the fee is the row's own value.
                    Dim H0212 = CDec(r("tb1_H0212")) '修正・老人医療・当月・一般分・事務費
                    Dim H0221 = Refer2("HENY08012", "H2191", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), "") '修正・老人医療・当月・退職分・給付費
                    Dim H0222 = CDec(r("tb1_H0222")) '修正・老人医療・当月・退職分・事務費
                    '入院時食事
                    Dim H0231 = cm.Round(Refer2("HENY0912", "H0193", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), ""), 5, MidpointRounding.ToEven) '修正・入院時食事・老人医療分・単価
                    '退職前期掲額
                    Dim H0311 = Refer2("HENY08012", "H3187", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), "") '修正・前期過去分支給額・当月・一般分・給付費
                    Dim H0312 = CDec(r("tb1_H0312")) '修正・前期過去分支給額・当月・一般分・事務費
                    Dim H0321 = Refer2("HENY08012", "H3191", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), "") '修正・前期過去分支給額・当月・退職分・給付費
                    Dim H0322 = CDec(r("tb1_H0322")) '修正・前期過去分支給額・当月・退職分・事務費
                    ' Unit rates are rounded to 5 decimals with banker's rounding before use. For
                    ' example, 0.123455 becomes 0.12346 and 0.123445 becomes 0.12344.
                    Dim H0331 = cm.Round(Refer2("HENY0913", "H0193", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), ""), 5, MidpointRounding.ToEven) '修正・入院時食事・老人医療分・単価
                    '査定減調整
                    Dim H0411 = Refer2("HENY08012", "H4187", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), "") '修正・査定減・調整分・一般分・給付費
                    Dim H0412 = CDec(r("tb1_H0412")) '修正・査定減・調整分・一般分・事務費
                    Dim H0421 = Refer2("HENY08012", "H4191", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), "") '修正・査定減・調整分・退職分・給付費
                    Dim H0422 = CDec(r("tb1_H0422")) '修正・査定減・調整分・退職分・事務費
                    Dim H0431 = cm.Round(Refer2("HENY0914", "H0193", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), ""), 5, MidpointRounding.ToEven) '修正・入院時食事・老人医療分・単価
                    '委任支給
                    Dim H0511 = Refer2("HENY08012", "H4207", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), "") '修正・委任支給・当月・一般分・給付費
                    ' No fee is read for this section; its fee side is the sum of the other four
                    ' sections' fees, computed below as pH0512 and pH0522.
                    Dim H0521 = Refer2("HENY08012", "H5191", "NENDO = '" & r("tb1_NENDO") & "'" & " And " & "TCD" & " = " & r("tb1_TCD") & " And " & "HCD" & " = " & r("tb1_HCD"), "") '修正・委任支給・当月・退職分・給付費

                    '計
                    Dim H0053 = H0051 - H0052 '決・差引
                    Dim H0063 = H0061 - H0062 '決・差引

                    ' Each section takes benefit minus fee for the general part and the retired
                    ' part, then adds the two. For example, (700 − 100) + (80 − 30) = 650.
                    Dim pH0113 = H0111 - H0112
                    Dim pH0123 = H0121 - H0122
                    Dim pH0133 = pH0113 + pH0123
                    ' The transfer amount is the section difference times the unit rate, made a
                    ' whole amount. Example: 650 × 0.12345 = 80.24250 before cm.Round AwayFromZero.
                    Dim pH0135 = cm.Round(pH0133 * H0131, 0, MidpointRounding.AwayFromZero) '修・支給繰入

                    ' Same steps as the first section, using the elderly-care amounts and rate
                    ' H0231.
                    Dim pH0213 = H0211 - H0212
                    Dim pH0223 = H0221 - H0222
                    Dim pH0233 = pH0213 + pH0223
                    Dim pH0235 = cm.Round(pH0233 * H0231, 0, MidpointRounding.AwayFromZero) '修・支給繰入

                    ' Same steps, using the amounts and rate H0331.
                    Dim pH0313 = H0311 - H0312
                    Dim pH0323 = H0321 - H0322
                    Dim pH0333 = pH0313 + pH0323
                    Dim pH0335 = cm.Round(pH0333 * H0331, 0, MidpointRounding.AwayFromZero)

                    ' Same steps, using the amounts and rate H0431.
                    Dim pH0413 = H0411 - H0412
                    Dim pH0423 = H0421 - H0422
                    Dim pH0433 = pH0413 + pH0423
                    Dim pH0435 = cm.Round(pH0433 * H0431, 0, MidpointRounding.AwayFromZero)

                    ' For example, fees 10 + 20 + 30 + 40 give pH0512 = 100; with H0511 = 500,
                    ' pH0513 = 400.
                    Dim pH0512 = H0112 + H0212 + H0312 + H0412
                    Dim pH0513 = H0511 - pH0512
                    Dim pH0522 = H0122 + H0222 + H0322 + H0422
                    Dim pH0523 = H0521 - pH0522
                    Dim pH0533 = pH0513 + pH0523
                    ' This adds four amounts that were already rounded to whole numbers, so the
                    ' total is whole as well.
                    Dim pH0535 = pH0135 + pH0235 + pH0335 + pH0435

                    ''SQL
                    sql = "UPDATE HENY111 SET "

                    ' The UPDATE text is built by appending each value after =, so every computed
                    ' value becomes part of the statement.
                    sql += " H0053 =  " & H0053 '決・差引
                    sql += ",H0063 =  " & H0063 '決・差引

                    ' These combined totals are computed inline and are not kept in variables.
                    sql += ",H0071 =  " & (H0051 + H0061) '計・給付費
                    sql += ",H0072 =  " & (H0052 + H0062) '計・事務費
                    sql += ",H0073 =  " & (H0053 + H0063) '計・差引過不足

                    sql += ",H0111 =  " & H0111 '修正・支給・当月・一般分・給付費
                    sql += ",H0113 =  " & pH0113
                    sql += ",H0121 =  " & H0121
                    sql += ",H0123 =  " & pH0123
                    ' The column H0131 receives the combined benefit of both parts, while the
                    ' variable named H0131 holds the unit rate, which is written to column H0134.
                    sql += ",H0131 =  " & (H0111 + H0121)
                    sql += ",H0132 =  " & (H0112 + H0122)
                    sql += ",H0133 =  " & pH0133
                    ' Both values are already rounded to these places above, so rounding again
                    ' here leaves them unchanged.
                    sql += ",H0134 =  " & cm.Round(H0131, 5, MidpointRounding.ToEven)
                    sql += ",H0135 =  " & cm.Round(pH0135, 0, MidpointRounding.AwayFromZero)

                    sql += ",H0211 =  " & H0211
                    sql += ",H0213 =  " & pH0213
                    sql += ",H0221 =  " & H0221
                    sql += ",H0223 =  " & pH0223

                    ' As in the first section, column H0231 gets the benefit sum, and the rate
                    ' variable H0231 goes to column H0234.
                    sql += ",H0231 =  " & (H0211 + H0221)
                    sql += ",H0232 =  " & (H0212 + H0222)
                    sql += ",H0233 =  " & pH0233

                    sql += ",H0234 =  " & cm.Round(H0231, 5, MidpointRounding.ToEven)
                    sql += ",H0235 =  " & cm.Round(pH0235, 0, MidpointRounding.AwayFromZero)

                    sql += ",H0311 =  " & H0311
                    sql += ",H0313 =  " & pH0313
                    sql += ",H0321 =  " & H0321
                    sql += ",H0323 =  " & pH0323
                    ' Column H0331 gets the benefit sum, and the rate variable H0331 goes to
                    ' column H0334.
                    sql += ",H0331 =  " & (H0311 + H0321)
                    sql += ",H0332 =  " & (H0312 + H0322)
                    sql += ",H0333 =  " & pH0333
                    sql += ",H0334 =  " & cm.Round(H0331, 5, MidpointRounding.ToEven)
                    sql += ",H0335 =  " & cm.Round(pH0335, 0, MidpointRounding.AwayFromZero)

                    sql += ",H0411 =  " & H0411
                    sql += ",H0413 =  " & pH0413
                    sql += ",H0421 =  " & H0421
                    sql += ",H0423 =  " & pH0423

                    ' Column H0431 gets the benefit sum, and the rate variable H0431 goes to
                    ' column H0434.
                    sql += ",H0431 =  " & (H0411 + H0421)
                    sql += ",H0432 =  " & (H0412 + H0422)
                    sql += ",H0433 =  " & pH0433
                    sql += ",H0434 =  " & cm.Round(H0431, 5, MidpointRounding.ToEven)
                    sql += ",H0435 =  " & cm.Round(pH0435, 0, MidpointRounding.AwayFromZero)

                    sql += ",H0511 =  " & H0511
                    sql += ",H0512 =  " & pH0512
                    sql += ",H0513 =  " & pH0513
                    sql += ",H0521 =  " & H0521
                    sql += ",H0522 =  " & pH0522
                    sql += ",H0523 =  " & pH0523

                    sql += ",H0531 =  " & (H0511 + H0521)
                    ' The total fee here covers all four sections' fees for both the general and
                    ' the retired part.
                    sql += ",H0532 =  " & (pH0512 + pH0522)
                    sql += ",H0533 =  " & pH0533
                    ' The ratio is 0 when the difference total is zero, which avoids division by
                    ' zero. Example: 1234 / 5000 gives 0.2468, kept to 4 decimal places by
                    ' cm.Round AwayFromZero.
                    sql += ",H0534 =  " & cm.Round(If(pH0533 = 0, 0, pH0535 / pH0533), 4, MidpointRounding.AwayFromZero)
                    ' Written directly without rounding, since it is a sum of whole amounts.
                    sql += ",H0535 =  " & pH0535

                    ' Each row's update runs before the next Read, so rows are written one at a
                    ' time while the reader stays open.
                    sql += " where PKSEQ = " & r("tb1_PKSEQ") & ";" 'KEY

                    'SQL実行
                    db.ExecuteSql(sql)
                End While
            End If
            ' Reached only after every selected row has been read and updated.
            rtn = True
        Catch ex As Exception
            ' Prefixes the method name to the message and keeps the original exception as the
            ' inner exception, so callers see where the failure arose.
            Throw New Exception("H1001更 " & ex.Message, ex)

        Finally
            ' Runs on both success and failure, so the reader is released whichever way the Try
            ' ends.
            If r IsNot Nothing Then
                r.Dispose()
            End If
        End Try

        ' Because every failure is rethrown, this line effectively returns True.
        Return rtn
    End Function
#End Region

End Class
