Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' The gikbn1 parameter hides the field of the same name, so the query reads only the argument.
    ''' 0 restricts the run to the single insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. 1 takes every insurer of the
    ''' prefecture whose 保険者マスタ row has SEL = 1. Any other value matches no row.
    ''' </summary>
    Public Function H1002更(ByVal gikbn1 As Integer) As Boolean
        ' DR holds the selection over HENY112 and stays open while each row's UPDATE runs. Finally
        ' disposes it whether the loop ends normally or throws.
        Dim DR As OdbcDataReader = Nothing
        Dim SQL As String
        ' ret is set and returned inside the Try. The Catch always throws, so every path leaves
        ' through that Return or through an exception.
        Dim ret As Boolean = False

        '取得
        SQL = "select "
        ' The loop carries only the row's keys and eight administrative-cost fields into the
        ' calculation: H0112, H0122, H0212, H0222, H0312, H0322, H0412 and H0422. Every other
        ' H-column in the UPDATE is rebuilt from lookups and these eight values.
        SQL += " tb1.PKSEQ as tb1_PKSEQ"
        SQL += ",tb1.NENDO as tb1_NENDO"
        SQL += ",tb1.TUKI as tb1_TUKI"
        SQL += ",tb1.TCD as tb1_TCD"
        SQL += ",tb1.HCD as tb1_HCD"
        SQL += ",tb1.DIV as tb1_DIV"
        SQL += ",tb1.CHKKEY as tb1_CHKKEY"
        SQL += ",tb1.H0111 as tb1_H0111"
        SQL += ",tb1.H0112 as tb1_H0112"
        SQL += ",tb1.H0113 as tb1_H0113"
        SQL += ",tb1.H0121 as tb1_H0121"
        SQL += ",tb1.H0122 as tb1_H0122"
        SQL += ",tb1.H0123 as tb1_H0123"
        SQL += ",tb1.H0131 as tb1_H0131"
        SQL += ",tb1.H0132 as tb1_H0132"
        SQL += ",tb1.H0133 as tb1_H0133"
        SQL += ",tb1.H0134 as tb1_H0134"
        SQL += ",tb1.H0135 as tb1_H0135"
        SQL += ",tb1.H0211 as tb1_H0211"
        SQL += ",tb1.H0212 as tb1_H0212"
        SQL += ",tb1.H0213 as tb1_H0213"
        SQL += ",tb1.H0221 as tb1_H0221"
        SQL += ",tb1.H0222 as tb1_H0222"
        SQL += ",tb1.H0223 as tb1_H0223"
        SQL += ",tb1.H0231 as tb1_H0231"
        SQL += ",tb1.H0232 as tb1_H0232"
        SQL += ",tb1.H0233 as tb1_H0233"
        SQL += ",tb1.H0234 as tb1_H0234"
        SQL += ",tb1.H0235 as tb1_H0235"
        SQL += ",tb1.H0311 as tb1_H0311"
        SQL += ",tb1.H0312 as tb1_H0312"
        SQL += ",tb1.H0313 as tb1_H0313"
        SQL += ",tb1.H0321 as tb1_H0321"
        SQL += ",tb1.H0322 as tb1_H0322"
        SQL += ",tb1.H0323 as tb1_H0323"
        SQL += ",tb1.H0331 as tb1_H0331"
        SQL += ",tb1.H0332 as tb1_H0332"
        SQL += ",tb1.H0333 as tb1_H0333"
        SQL += ",tb1.H0334 as tb1_H0334"
        SQL += ",tb1.H0335 as tb1_H0335"
        SQL += ",tb1.H0411 as tb1_H0411"
        SQL += ",tb1.H0412 as tb1_H0412"
        SQL += ",tb1.H0413 as tb1_H0413"
        SQL += ",tb1.H0421 as tb1_H0421"
        SQL += ",tb1.H0422 as tb1_H0422"
        SQL += ",tb1.H0423 as tb1_H0423"
        SQL += ",tb1.H0431 as tb1_H0431"
        SQL += ",tb1.H0432 as tb1_H0432"
        SQL += ",tb1.H0433 as tb1_H0433"
        SQL += ",tb1.H0434 as tb1_H0434"
        SQL += ",tb1.H0435 as tb1_H0435"
        SQL += ",tb1.H0511 as tb1_H0511"
        SQL += ",tb1.H0512 as tb1_H0512"
        SQL += ",tb1.H0513 as tb1_H0513"
        SQL += ",tb1.H0521 as tb1_H0521"
        SQL += ",tb1.H0522 as tb1_H0522"
        SQL += ",tb1.H0523 as tb1_H0523"
        SQL += ",tb1.H0531 as tb1_H0531"
        SQL += ",tb1.H0532 as tb1_H0532"
        SQL += ",tb1.H0533 as tb1_H0533"
        SQL += ",tb1.H0534 as tb1_H0534"
        SQL += ",tb1.H0535 as tb1_H0535"

        ' The same table is read here and written below. Each selected row is rewritten in place
        ' by its own PKSEQ.
        SQL += " from HENY112 as tb1"
        ' The Date is turned into text by concatenation, so this literal must match how NENDO is
        ' stored. The lookups below reuse NENDO as read from the row instead.
        SQL += "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "'"
        ' TCD is appended without quotes, so it is compared as a number, while NENDO above is
        ' compared as quoted text.
        SQL += "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        '20180419
        SQL += "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)"
        ' The subquery looks up SEL for the row's own TCD and HCD. If no master row exists, the
        ' subquery yields NULL, the comparison is not true, and that row is left out in mode 1.
        SQL += " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD"
        SQL += "  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))"
        'end20180419
        SQL += "  and  tb1.HCD between 300 and 887 "

        ' The select and every per-row UPDATE run inside this Try, so all failures reach the
        ' single Catch that prefixes the method name.
        Try
            DR = db.ExecuteSql2(SQL)
            ' When nothing matches, the loop is skipped and the method still returns True with no
            ' table changed.
            If DR.HasRows = True Then
                ' For each row, the steps are: look up benefits and coefficients, compute
                ' differences, sums and transfers for four sections plus a total section, then
                ' write them back.
                While DR.Read
                    '↓↓↓20150507
                    Dim wH1187 As Decimal = Refer2("HENY08021", "H1187", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), "")
                    ' Converting the field to Decimal fails on a NULL. That aborts the whole run
                    ' through the Catch below.
                    Dim wH0112 As Decimal = DR("tb1_H0112")
                    ' Every Refer2 lookup is filtered by the row's NENDO, TCD and HCD only, not
                    ' DIV. Rows of one insurer that differ only in DIV therefore receive the same
                    ' looked-up amounts.
                    Dim wH1191 As Decimal = Refer2("HENY08022", "H1191", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), "")
                    Dim wH0122 As Decimal = DR("tb1_H0122")
                    '係数 H1193
                    Dim wH1193 As Decimal = cm.Round(Refer2("HENY1011", "H0193", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), ""), 5, MidpointRounding.ToEven)
                    ' HENY08021 supplies the general-part benefits of sections 1 and 2 (H1187,
                    ' H2187). HENY08022 supplies all retired-part benefits, both parts of sections
                    ' 3 and 4, and the total-section amounts.
                    Dim wH2187 As Decimal = Refer2("HENY08021", "H2187", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), "")
                    Dim wH0212 As Decimal = DR("tb1_H0212")
                    Dim wH2191 As Decimal = Refer2("HENY08022", "H2191", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), "")
                    Dim wH0222 As Decimal = DR("tb1_H0222")
                    '係数 H2193
                    Dim wH2193 As Decimal = cm.Round(Refer2("HENY10112", "H0193", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), ""), 5, MidpointRounding.ToEven)
                    '精神・介護 H3187
                    Dim wH3187 As Decimal = Refer2("HENY08022", "H3187", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), "")
                    ' Section 3 pairs the looked-up H3187 and H3191 with the row's H0312 and
                    ' H0322. Section 4 repeats this with H4187, H4191, H0412 and H0422.
                    Dim wH0312 As Decimal = DR("tb1_H0312")
                    '精神・介護 H3191
                    Dim wH3191 As Decimal = Refer2("HENY08022", "H3191", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), "")
                    Dim wH0322 As Decimal = DR("tb1_H0322")
                    '精神・介護 介護保険分係数(3193)
                    Dim wH3193 As Decimal = cm.Round(Refer2("HENY10113", "H0193", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), ""), 5, MidpointRounding.ToEven)
                    '結核 H4187
                    Dim wH4187 As Decimal = Refer2("HENY08022", "H4187", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), "")
                    Dim wH0412 As Decimal = DR("tb1_H0412")
                    '結核 H4191
                    Dim wH4191 As Decimal = Refer2("HENY08022", "H4191", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), "")
                    Dim wH0422 As Decimal = DR("tb1_H0422")
                    '結核 感染症分係数
                    Dim wH4193 As Decimal = cm.Round(Refer2("HENY10114", "H0193", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), ""), 5, MidpointRounding.ToEven)
                    ' The total category takes its own looked-up amounts (H4207, H5191), not the
                    ' sum of the four category lookups. So H0511 need not equal H0111 + H0211 +
                    ' H0311 + H0411, while H0512 and H0522 are always sums.
                    Dim wH4207 As Decimal = Refer2("HENY08022", "H4207", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), "")
                    ' wH5191 is the retired-part benefit of the total section and is set against
                    ' wH0522, the sum of the four retired administrative costs.
                    Dim wH5191 As Decimal = Refer2("HENY08022", "H5191", "NENDO = '" & DR("tb1_NENDO") & "'" + " And " + "TCD" & " = " & DR("tb1_TCD") & " And " + "HCD" & " = " & DR("tb1_HCD"), "")
                    'H0113
                    Dim wH0113 As Decimal = wH1187 - wH0112
                    'H0123
                    Dim wH0123 As Decimal = wH1191 - wH0122
                    'H0133
                    Dim wH0133 As Decimal = wH0113 + wH0123
                    'H0135 端数処理
                    Dim wH0135 As Decimal = cm.Round(wH0133 * wH1193, 0, MidpointRounding.AwayFromZero)
                    'H0213
                    Dim wH0213 As Decimal = wH2187 - wH0212
                    'H0223
                    Dim wH0223 As Decimal = wH2191 - wH0222
                    'H0233
                    Dim wH0233 As Decimal = wH0213 + wH0223
                    'H0235 端数処理
                    Dim wH0235 As Decimal = cm.Round(wH0233 * wH2193, 0, MidpointRounding.AwayFromZero)
                    '精神・介護 H0313
                    Dim wH0313 As Decimal = wH3187 - wH0312
                    'H0323
                    Dim wH0323 As Decimal = wH3191 - wH0322
                    'H0333
                    Dim wH0333 As Decimal = wH0313 + wH0323
                    'H0335 端数処理
                    Dim wH0335 As Decimal = cm.Round(wH0333 * wH3193, 0, MidpointRounding.AwayFromZero)
                    '結核 H0413
                    Dim wH0413 As Decimal = wH4187 - wH0412
                    'H0423
                    Dim wH0423 As Decimal = wH4191 - wH0422
                    'H0433
                    Dim wH0433 As Decimal = wH0413 + wH0423
                    'H0435 端数処理
                    Dim wH0435 As Decimal = cm.Round(wH0433 * wH4193, 0, MidpointRounding.AwayFromZero)
                    '計 H0512
                    Dim wH0512 As Decimal = wH0112 + wH0212 + wH0312 + wH0412
                    'H0513
                    Dim wH0513 As Decimal = wH4207 - wH0512
                    'H0522
                    Dim wH0522 As Decimal = wH0122 + wH0222 + wH0322 + wH0422
                    'H0523
                    Dim wH0523 As Decimal = wH5191 - wH0522
                    'H0533
                    Dim wH0533 As Decimal = wH0513 + wH0523
                    'H0535
                    Dim wH0535 As Decimal = wH0135 + wH0235 + wH0335 + wH0435
                    '↑20150507
                    SQL = "UPDATE HENY112 SET "
                    ' Each section follows one column layout. xx11 and xx21 hold the looked-up
                    ' benefits and xx13 and xx23 the differences. xx31, xx32 and xx33 hold the
                    ' sums, xx34 the coefficient and xx35 the transfer. Example: 1000 − 200 = 800
                    ' and 400 − 100 = 300 give H0133 1100, and a coefficient of 0.25 makes H0135
                    ' 275.
                    SQL += " H0111 =  " & wH1187
                    SQL += ",H0113 =  " & wH0113
                    SQL += ",H0121 =  " & wH1191
                    SQL += ",H0123 =  " & wH0123
                    ' In VB, & binds more loosely than +, so the two benefits are added before
                    ' being appended. H0131 receives this benefit sum, while the coefficient
                    ' wH1193 goes to H0134.
                    SQL += ",H0131 =  " & wH1187 + wH1191
                    SQL += ",H0132 =  " & wH0112 + wH0122
                    SQL += ",H0133 =  " & wH0133
                    ' wH1193 was already rounded to 5 places when read, so the stored coefficient
                    ' matches the one used to compute wH0135.
                    SQL += ",H0134 =  " & cm.Round(wH1193, 5, MidpointRounding.ToEven)
                    ' wH0135 is already a whole amount, so the stored H0135 equals the value
                    ' summed into H0535.
                    SQL += ",H0135 =  " & cm.Round(wH0135, 0, MidpointRounding.AwayFromZero)
                    SQL += ",H0211 =  " & wH2187
                    SQL += ",H0213 =  " & wH0213
                    SQL += ",H0221 =  " & wH2191
                    SQL += ",H0223 =  " & wH0223
                    ' Section 2 uses the same layout, with wH2193 from HENY10112 as its
                    ' coefficient.
                    SQL += ",H0231 =  " & wH2187 + wH2191
                    SQL += ",H0232 =  " & wH0212 + wH0222
                    SQL += ",H0233 =  " & wH0233
                    SQL += ",H0234 =  " & cm.Round(wH2193, 5, MidpointRounding.ToEven)
                    SQL += ",H0235 =  " & cm.Round(wH0235, 0, MidpointRounding.AwayFromZero)
                    SQL += ",H0311 =  " & wH3187
                    SQL += ",H0313 =  " & wH0313
                    SQL += ",H0321 =  " & wH3191
                    SQL += ",H0323 =  " & wH0323
                    ' Section 3 uses the same layout, with wH3193 from HENY10113 as its
                    ' coefficient.
                    SQL += ",H0331 =  " & wH3187 + wH3191
                    SQL += ",H0332 =  " & wH0312 + wH0322
                    SQL += ",H0333 =  " & wH0333
                    SQL += ",H0334 =  " & cm.Round(wH3193, 5, MidpointRounding.ToEven)
                    SQL += ",H0335 =  " & cm.Round(wH0335, 0, MidpointRounding.AwayFromZero)
                    SQL += ",H0411 =  " & wH4187
                    SQL += ",H0413 =  " & wH0413
                    SQL += ",H0421 =  " & wH4191
                    SQL += ",H0423 =  " & wH0423
                    ' Section 4 uses the same layout, with wH4193 from HENY10114 as its
                    ' coefficient.
                    SQL += ",H0431 =  " & wH4187 + wH4191
                    SQL += ",H0432 =  " & wH0412 + wH0422
                    SQL += ",H0433 =  " & wH0433
                    SQL += ",H0434 =  " & cm.Round(wH4193, 5, MidpointRounding.ToEven)
                    SQL += ",H0435 =  " & cm.Round(wH0435, 0, MidpointRounding.AwayFromZero)
                    ' Example for the total section: general administrative costs 10 + 20 + 30 +
                    ' 40 give H0512 100, and a looked-up H4207 of 500 gives H0513 400.
                    SQL += ",H0511 =  " & wH4207
                    SQL += ",H0512 =  " & wH0512
                    SQL += ",H0513 =  " & wH0513
                    SQL += ",H0521 =  " & wH5191
                    SQL += ",H0522 =  " & wH0522
                    SQL += ",H0523 =  " & wH0523
                    ' H0531 adds the two total-section lookups, so it comes from the same source
                    ' amounts as H0511 and H0521.
                    SQL += ",H0531 =  " & wH4207 + wH5191
                    SQL += ",H0532 =  " & wH0512 + wH0522
                    SQL += ",H0533 =  " & wH0533
                    ' The guard keeps a zero total from dividing by zero; H0534 is then 0.
                    ' Example: H0535 = 1,234 over H0533 = 5,000 gives 0.2468 before cm.Round(…, 4,
                    ' AwayFromZero).
                    SQL += ",H0534 =  " & cm.Round(If(wH0533 = 0, 0, wH0535 / wH0533), 4, MidpointRounding.AwayFromZero) '20150511 ゼロ除算対策
                    ' H0535 is the sum of the four already-rounded section transfers. Example: 275
                    ' + 120 + 0 + 5 gives 205, which H0534 above divides by H0533.
                    SQL += ",H0535 =  " & wH0535

                    ' Each row is updated by its own key while the reader is still open on the
                    ' selection.
                    SQL += " where PKSEQ = " & DR("tb1_PKSEQ") & ";"
                    ' This method opens no transaction of its own. When a later row throws, the
                    ' UPDATEs already sent for earlier rows have been executed.
                    db.ExecuteSql(SQL)
                End While
            End If
            ' True is returned even when no row matched. Failures surface only as the exception
            ' rethrown below, never as False.
            ret = True
            ' Returning from inside the Try still runs the Finally, so the reader is disposed
            ' before the caller gets True.
            Return ret
        Catch ex As Exception
            ' The method name is prefixed to the message, and the original exception is kept as
            ' the inner exception.
            Throw New Exception("H1002更 " & ex.Message, ex)
        Finally
            ' DR is still Nothing when ExecuteSql2 itself failed, so the check prevents a second
            ' exception inside Finally.
            If DR IsNot Nothing Then
                DR.Dispose()
            End If
        End Try
    End Function
End Class
