' Recomputes derived columns of HENY072 rows for the year gﾈﾝﾄﾞ and the code gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' writes them back row by row. One select picks the rows. For each row, two rates are looked up in
' HENY071 through Refer2 and combined with the row's stored inputs by rounded arithmetic, and a
' single UPDATE keyed on PKSEQ writes the results. Every rounding goes through cm.Round with
' MidpointRounding.AwayFromZero, so halves round away from zero. The function either returns True
' or throws; it never returns False.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' H0602更
    ''' </summary>
    Public Function H0602更(gikbn1 As Integer) As Boolean
        ' The reader is declared outside the Try so the Finally block can dispose it even when the
        ' query or a row update fails.
        Dim dbDr As OdbcDataReader = Nothing
        Dim ret As Boolean = False

        Dim strSQL As String

        strSQL = "select "
        strSQL &= " tb1.PKSEQ as tb1_PKSEQ"
        strSQL &= ",tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TUKI as tb1_TUKI"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.DIV as tb1_DIV"
        strSQL &= ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL &= ",tb1.H0051 as tb1_H0051"
        strSQL &= ",tb1.H0052 as tb1_H0052"
        strSQL &= ",tb1.H0053 as tb1_H0053"
        strSQL &= ",tb1.H0061 as tb1_H0061"
        strSQL &= ",tb1.H0071 as tb1_H0071"
        strSQL &= ",tb1.H0073 as tb1_H0073"
        strSQL &= ",tb1.H0074 as tb1_H0074"
        strSQL &= ",tb1.H0081_A as tb1_H0081_A"
        strSQL &= ",tb1.H0092 as tb1_H0092"
        strSQL &= ",tb1.H0102 as tb1_H0102"
        strSQL &= ",tb1.H0112 as tb1_H0112"
        strSQL &= ",tb1.H0122 as tb1_H0122"
        strSQL &= ",tb1.H0134 as tb1_H0134"
        strSQL &= ",tb1.H0144 as tb1_H0144"
        strSQL &= ",tb1.H0154 as tb1_H0154"
        strSQL &= ",tb1.H0164 as tb1_H0164"
        strSQL &= ",tb1.H0174 as tb1_H0174"
        strSQL &= ",tb1.H0184 as tb1_H0184"
        strSQL &= ",tb1.H0192 as tb1_H0192"
        strSQL &= ",tb1.H0202 as tb1_H0202"
        strSQL &= ",tb1.H0212 as tb1_H0212"
        strSQL &= ",tb1.H0222 as tb1_H0222"
        strSQL &= ",tb1.H0234 as tb1_H0234"
        strSQL &= ",tb1.H0244 as tb1_H0244"
        strSQL &= ",tb1.H0254 as tb1_H0254"
        strSQL &= ",tb1.H0264 as tb1_H0264"
        strSQL &= ",tb1.H0274 as tb1_H0274"
        strSQL &= ",tb1.H0284 as tb1_H0284"
        strSQL &= ",tb1.H0291 as tb1_H0291"
        strSQL &= ",tb1.H0292 as tb1_H0292"
        strSQL &= ",tb1.H0293 as tb1_H0293"
        strSQL &= ",tb1.H0301 as tb1_H0301"
        strSQL &= ",tb1.H0311 as tb1_H0311"
        strSQL &= ",tb1.H0313 as tb1_H0313"
        strSQL &= ",tb1.H0314 as tb1_H0314"
        strSQL &= ",tb1.H0321 as tb1_H0321"
        strSQL &= ",tb1.H0331 as tb1_H0331"
        strSQL &= ",tb1.H0332 as tb1_H0332"
        strSQL &= ",tb1.H0333 as tb1_H0333"
        strSQL &= ",tb1.H0334 as tb1_H0334"
        strSQL &= ",tb1.H0341 as tb1_H0341"
        strSQL &= ",tb1.H0342 as tb1_H0342"
        strSQL &= ",tb1.H0343 as tb1_H0343"
        strSQL &= ",tb1.H0344 as tb1_H0344"
        strSQL &= ",tb1.H0351 as tb1_H0351"
        strSQL &= ",tb1.H0352 as tb1_H0352"
        strSQL &= ",tb1.H0353 as tb1_H0353"
        strSQL &= ",tb1.H0354 as tb1_H0354"
        strSQL &= ",tb1.H0372 as tb1_H0372"
        strSQL &= ",tb1.H0382 as tb1_H0382"
        strSQL &= " from HENY072 as tb1"
        ' gikbn1 chooses the row set. With 0, only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is kept.
        ' With 1, every HCD whose 保険者マスタ entry for the same TCD has SEL = 1 is kept. Any other
        ' value matches no rows. In every case HCD must lie between 300 and 887 inclusive.
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                  " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
                  "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
                        "  and   " & gikbn1.ToString & " = 0) or ( (select SEL" & _
                  " from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " & _
                  " and   " & gikbn1.ToString & "= 1))" & _
                  "  and  tb1.HCD between 300 and 887 "
        Try
            '----------------------------------------------------------------------------------
            Dim strsql2 As String

            dbDr = db.ExecuteSql2(strSQL)

            '----------------------------------------------------------------------
            If dbDr.HasRows Then
                ' When no row matches, the loop body never runs and the function still returns
                ' True.
                While dbDr.Read
                    ' k0051 and k0052 are the HENY071 columns H0041 and H0043 for the same NENDO,
                    ' TCD and HCD as the current row, each rounded to three decimal places. They
                    ' serve as multipliers for both the 05 series and the 29 series below.
                    Dim k0051 As Decimal = cm.Round(Refer2("HENY071", "H0041", "" _
                          & "NENDO = '" & dbDr("tb1_NENDO") & "'" _
                          & " And TCD" & " = " & dbDr("tb1_TCD") _
                          & " And HCD" & " = " & dbDr("tb1_HCD"), ""), 3, MidpointRounding.AwayFromZero)

                    Dim k0052 As Decimal = cm.Round(Refer2("HENY071", "H0043", "" _
                          & "NENDO = '" & dbDr("tb1_NENDO") & "'" _
                          & " And TCD" & " = " & dbDr("tb1_TCD") _
                          & " And HCD" & " = " & dbDr("tb1_HCD"), ""), 3, MidpointRounding.AwayFromZero)

                    ' Each column is converted straight to Decimal, so a NULL in any of these
                    ' columns raises an exception that ends the whole run through the Catch below.
                    Dim h0051 As Decimal = dbDr("tb1_H0051")
                    Dim h0052 As Decimal = dbDr("tb1_H0052")

                    Dim h0092 As Decimal = dbDr("tb1_H0092")
                    Dim h0102 As Decimal = dbDr("tb1_H0102")
                    Dim h0112 As Decimal = dbDr("tb1_H0112")

                    Dim h0192 As Decimal = dbDr("tb1_H0192")
                    Dim h0202 As Decimal = dbDr("tb1_H0202")
                    Dim h0212 As Decimal = dbDr("tb1_H0212")

                    Dim h0291 As Decimal = dbDr("tb1_H0291")
                    Dim h0292 As Decimal = dbDr("tb1_H0292")

                    Dim h0331 As Decimal = dbDr("tb1_H0331")
                    Dim h0332 As Decimal = dbDr("tb1_H0332")
                    Dim h0333 As Decimal = dbDr("tb1_H0333")
                    Dim h0334 As Decimal = dbDr("tb1_H0334")

                    Dim h0372 As Decimal = dbDr("tb1_H0372")
                    Dim h0382 As Decimal = dbDr("tb1_H0382")

                    ' h0051_ divides h0052 by h0051/8 rounded to a whole number, and is 0 when
                    ' h0051 is below 8, which also keeps the divisor at 1 or more. Example: h0051
                    ' = 20 and h0052 = 50 give 20/8 = 2.5, which rounds to 3, then 50/3 = 16.67,
                    ' which rounds to 17.
                    Dim h0051_ As Decimal = cm.Round(If(h0051 < 8, 0, h0052 / cm.Round(h0051 / 8, 0, MidpointRounding.AwayFromZero)), 0, MidpointRounding.AwayFromZero) '1人当たり人数除数

                    '06_当月対象世帯数******************************************************
                    Dim h0061 As Decimal = cm.Round(h0051 * k0051, 0, MidpointRounding.AwayFromZero)
                    ' h0061 is h0051 scaled by the rate k0051. h0073 applies k0052 to the per-unit
                    ' figure h0051_, and h0081 spreads h0061 over 12 months.
                    Dim h0073 As Decimal = cm.Round(k0052 * h0051_, 0, MidpointRounding.AwayFromZero)

                    '08_当月対象世帯数************************************
                    Dim h0081 As Decimal = cm.Round(h0061 / 12, 0, MidpointRounding.AwayFromZero)

                    '13_3月を超える予定の人数
                    Dim h0122 As Decimal = cm.Round(If(cm.Round((h0372 - h0092) / 6, 0, MidpointRounding.AwayFromZero) > cm.Round((h0102 - h0092) / 7, 0, MidpointRounding.AwayFromZero), If(cm.Round((h0372 - h0092) / 6, 0, MidpointRounding.AwayFromZero) > 0, cm.Round((h0372 - h0092) / 6, 0, MidpointRounding.AwayFromZero), 0), If(cm.Round((h0102 - h0092) / 7, 0, MidpointRounding.AwayFromZero) > 0, cm.Round((h0102 - h0092) / 7, 0, MidpointRounding.AwayFromZero), 0)), 0, MidpointRounding.AwayFromZero)

                    '14_4月
                    Dim h0134 As Decimal = If(h0102 + h0122 < 0, 0, h0102 + h0122)

                    '15_5月
                    Dim h0144 As Decimal = h0134 + h0122

                    '16_6月
                    Dim h0154 As Decimal = h0144 + h0122
                    ' h0122 above is the larger of (h0372 minus h0092)/6 and (h0102 minus
                    ' h0092)/7, each rounded, and is floored at 0. For example, h0372 = 130, h0092
                    ' = 100 and h0102 = 120 give 5 against 20/7 rounded to 3, so h0122 is 5. Each
                    ' month adds that step to the previous one, starting from h0102 plus h0122
                    ' floored at 0: 125, 130, 135, 140.
                    Dim h0164 As Decimal = h0154 + h0122
                    ' h0174 totals the four monthly figures, 530 in the example, and later feeds
                    ' H0184 together with h0112.
                    Dim h0174 As Decimal = (h0134 + h0144 + h0154 + h0164)

                    '22_３月を超える予定の人数
                    Dim h0222 As Decimal = cm.Round(If(cm.Round((h0382 - h0192) / 6, 0, MidpointRounding.AwayFromZero) > cm.Round((h0202 - h0192) / 7, 0, MidpointRounding.AwayFromZero), If(cm.Round((h0382 - h0192) / 6, 0, MidpointRounding.AwayFromZero) > 0, cm.Round((h0382 - h0192) / 6, 0, MidpointRounding.AwayFromZero), 0), If(cm.Round((h0202 - h0192) / 7, 0, MidpointRounding.AwayFromZero) > 0, cm.Round((h0202 - h0192) / 7, 0, MidpointRounding.AwayFromZero), 0)), 0, MidpointRounding.AwayFromZero)

                    '23_4月
                    Dim h0234 As Decimal = If(h0202 + h0222 < 0, 0, h0202 + h0222)

                    '24_5月
                    Dim h0244 As Decimal = h0234 + h0222

                    '25_6月
                    Dim h0254 As Decimal = h0244 + h0222
                    ' The 22 to 27 series repeats the same steps with h0382, h0192 and h0202 in
                    ' place of h0372, h0092 and h0102. Its total h0274 feeds H0284 together with
                    ' h0212.
                    Dim h0264 As Decimal = h0254 + h0222
                    Dim h0274 As Decimal = (h0234 + h0244 + h0254 + h0264)

                    '----------------------------------------------------------------------------------
                    Dim h0291_ As Decimal = cm.Round(If(h0291 < 8, 0, h0292 / cm.Round(h0291 / 8, 0, MidpointRounding.AwayFromZero)), 0, MidpointRounding.AwayFromZero) '1人当たり人数除数

                    '29_　　　　給付費（療養の給付等+（退職）家族療養給付費 ）※「③入院時食事療養費(歳出)から『③入院時食事療養費(一般被保険者)』を除く額」により保険者に支給された療養の給付等費用額（2）※２（円）
                    Dim h0301 As Decimal = cm.Round(h0291 * k0051, 0, MidpointRounding.AwayFromZero)

                    '30_　　うち入院時食事療養費（一般被保険者）支給額　　（内書き）（決算額）　（円）
                    Dim h0293 As Decimal = cm.Round(k0052 * h0291_, 0, MidpointRounding.AwayFromZero)

                    '31_　　（内書き）　1人当たり給付額  　　　　　　　　　（　※２の（Ⅱ）の　「2.対象者１人当たり件数」の求め方は「0.月平均」と同じとする　）　（円）
                    Dim h0311 As Decimal = cm.Round(h0301 / 12, 0, MidpointRounding.AwayFromZero)

                    '36_　給付費（療養費等）　　（円）
                    Dim h0331_ As Decimal = cm.Round(h0331 * 4 / 8, 0, MidpointRounding.AwayFromZero)
                    ' Each of h0331 to h0334 is halved (times 4 over 8) and rounded, so 15 becomes
                    ' 7.5 and then 8. The halves are stored in H0341 to H0344 and added back to
                    ' the originals for H0351 to H0354.
                    Dim h0332_ As Decimal = cm.Round(h0332 * 4 / 8, 0, MidpointRounding.AwayFromZero)
                    Dim h0333_ As Decimal = cm.Round(h0333 * 4 / 8, 0, MidpointRounding.AwayFromZero)
                    Dim h0334_ As Decimal = cm.Round(h0334 * 4 / 8, 0, MidpointRounding.AwayFromZero)

                    ' One UPDATE per row writes every derived value. None of the read values are
                    ' changed before this point, so each row's results depend only on its own
                    ' stored inputs and the HENY071 rates.
                    strsql2 = "UPDATE HENY072 SET "
                    strsql2 &= " H0053 =  " & cm.Round(h0051_, 0, MidpointRounding.AwayFromZero)
                    ' H0061, and H0301 below, store the difference between the scaled value and
                    ' its input: h0051 = 20 with k0051 = 1.05 stores 21 minus 20 = 1. H0071 and
                    ' H0311 store the scaled value itself.
                    strsql2 &= ",H0061 =  " & (h0061 - h0051)
                    strsql2 &= ",H0071 =  " & cm.Round(h0061, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0073 =  " & cm.Round(h0073, 0, MidpointRounding.AwayFromZero)
                    ' H0074 multiplies the per-unit figure by the monthly figure. H0081_A repeats
                    ' the same h0061/12 computation as h0081.
                    strsql2 &= ",H0074 =  " & cm.Round(h0073 * h0081, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0081_A =  " & cm.Round(h0061 / 12, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0122 =  " & cm.Round(h0122, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0134 =  " & h0134
                    strsql2 &= ",H0144 =  " & h0144
                    strsql2 &= ",H0154 =  " & h0154
                    strsql2 &= ",H0164 =  " & h0164
                    strsql2 &= ",H0174 =  " & h0174
                    ' Negative sums are written as 0, here and in H0284.
                    strsql2 &= ",H0184 =  " & If(h0112 + h0174 < 0, 0, h0112 + h0174)
                    strsql2 &= ",H0222 =  " & cm.Round(h0222, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0234 =  " & h0234
                    strsql2 &= ",H0244 =  " & h0244
                    strsql2 &= ",H0254 =  " & h0254
                    strsql2 &= ",H0264 =  " & h0264
                    strsql2 &= ",H0274 =  " & h0274
                    strsql2 &= ",H0284 =  " & If(h0212 + h0274 < 0, 0, h0212 + h0274)
                    ' h0291_ is computed the same way as h0051_, from h0291 and h0292 with the
                    ' same cut-off of 8. h0293, h0301 and h0311 mirror h0073, h0061 and h0081.
                    strsql2 &= ",H0293 =  " & cm.Round(h0291_, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0301 =  " & (h0301 - h0291)
                    strsql2 &= ",H0311 =  " & cm.Round(h0301, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0313 =  " & cm.Round(h0293, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0314 =  " & cm.Round(h0293 * h0311, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0321 =  " & cm.Round(h0311, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0341 =  " & cm.Round(h0331_, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0342 =  " & cm.Round(h0332_, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0343 =  " & cm.Round(h0333_, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0344 =  " & cm.Round(h0334_, 0, MidpointRounding.AwayFromZero)
                    strsql2 &= ",H0351 =  " & (h0331 + h0331_)
                    strsql2 &= ",H0352 =  " & (h0332 + h0332_)
                    strsql2 &= ",H0353 =  " & (h0333 + h0333_)
                    strsql2 &= ",H0354 =  " & (h0334 + h0334_)
                    ' PKSEQ is taken from the row just read, so each UPDATE touches only the
                    ' current row.
                    strsql2 += " where PKSEQ = " & dbDr("tb1_PKSEQ") & ";"

                    ' Each update is issued as soon as its row is computed. If a later row fails,
                    ' this function does not undo the updates already sent.
                    db.ExecuteSql(strsql2)

                End While
            End If
            ret = True
        Catch ex As Exception
            ' Any failure is rethrown with the function name prefixed to the message and the
            ' original kept as the inner exception, so the Return below is reached only on
            ' success.
            Throw New Exception("H0602更 " & ex.Message, ex)
        Finally
            ' Disposal runs on success and on failure alike.
            If dbDr IsNot Nothing Then dbDr.Dispose()
        End Try

        Return ret
    End Function
End Class
