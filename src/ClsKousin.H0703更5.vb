' Recomputes derived columns of HENY08032 rows and writes them back to those rows. The rows are
' picked by the shared globals gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and by the caller's gikbn1
' flag. For each selected row, H0703更5 pulls single values from HENY08031, HENY08012 and HENY08022
' through Refer2, keyed by that row's NENDO, TCD and HCD. It combines them with the row's own
' columns and sends one UPDATE keyed on PKSEQ through db.ExecuteSql. The select reader from
' db.ExecuteSql2 stays open for the whole loop while those updates run, so these globals and db
' must be ready before the call.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' Returns True once every matched row has been updated, including when nothing matches; any
    ''' failure is rethrown instead of returning False.
    ''' </summary>
    Function H0703更5(ByVal gikbn1 As Integer) As Boolean
        ' Declared outside the Try so the Finally block can dispose it even when the query or an
        ' update throws.
        Dim OdR As OdbcDataReader = Nothing

        ' Stays False only until the end of the Try; no path in this method returns it as False.
        Dim ret As Boolean = False
        Dim strSQL As String = ""
        ' Each column is aliased with a tb1_ prefix, and the reader lookups below use those
        ' aliases, so a column renamed here must also be renamed in the OdR(...) reads.
        strSQL = "select "
        strSQL &= " tb1.PKSEQ as tb1_PKSEQ"
        strSQL &= ",tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TUKI as tb1_TUKI"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.DIV as tb1_DIV"
        strSQL &= ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL &= ",tb1.H3181 as tb1_H3181"
        strSQL &= ",tb1.H3183 as tb1_H3183"
        strSQL &= ",tb1.H3184 as tb1_H3184"
        strSQL &= ",tb1.H3187 as tb1_H3187"
        strSQL &= ",tb1.H3188 as tb1_H3188"
        strSQL &= ",tb1.H3189 as tb1_H3189"
        strSQL &= ",tb1.H4181 as tb1_H4181"
        strSQL &= ",tb1.H4183 as tb1_H4183"
        strSQL &= ",tb1.H4184 as tb1_H4184"
        strSQL &= ",tb1.H4187 as tb1_H4187"
        strSQL &= ",tb1.H4188 as tb1_H4188"
        strSQL &= ",tb1.H4189 as tb1_H4189"
        strSQL &= ",tb1.H4201 as tb1_H4201"
        strSQL &= ",tb1.H4203 as tb1_H4203"
        strSQL &= ",tb1.H4204 as tb1_H4204"
        strSQL &= ",tb1.H4205 as tb1_H4205"
        strSQL &= ",tb1.H4207 as tb1_H4207"
        strSQL &= ",tb1.H4208 as tb1_H4208"
        strSQL &= ",tb1.H4209 as tb1_H4209"
        strSQL &= ",tb1.H4210 as tb1_H4210"
        strSQL &= ",tb1.H4211 as tb1_H4211"
        strSQL &= ",tb1.H1191 as tb1_H1191"
        strSQL &= ",tb1.H2191 as tb1_H2191"
        strSQL &= ",tb1.H3191 as tb1_H3191"
        strSQL &= ",tb1.H4191 as tb1_H4191"
        strSQL &= ",tb1.H5191 as tb1_H5191"
        strSQL &= ",tb1.H5251 as tb1_H5251"
        strSQL &= ",tb1.H5252 as tb1_H5252"
        strSQL &= ",tb1.H5254 as tb1_H5254"
        strSQL &= ",tb1.H5261 as tb1_H5261"
        strSQL &= ",tb1.H5262 as tb1_H5262"
        strSQL &= ",tb1.H5264 as tb1_H5264"
        strSQL &= ",tb1.H5271 as tb1_H5271"
        strSQL &= ",tb1.H5272 as tb1_H5272"
        strSQL &= ",tb1.H5274 as tb1_H5274"
        strSQL &= ",tb1.H5281 as tb1_H5281"
        strSQL &= ",tb1.H5282 as tb1_H5282"
        strSQL &= ",tb1.H5283 as tb1_H5283"
        strSQL &= ",tb1.H5291 as tb1_H5291"
        strSQL &= ",tb1.H5292 as tb1_H5292"
        strSQL &= ",tb1.H5294 as tb1_H5294"
        strSQL &= ",tb1.H5311 as tb1_H5311"
        strSQL &= ",tb1.H5312 as tb1_H5312"
        strSQL &= ",tb1.H5314 as tb1_H5314"
        strSQL &= ",tb1.H5321 as tb1_H5321"
        strSQL &= ",tb1.H5322 as tb1_H5322"
        strSQL &= ",tb1.H5323 as tb1_H5323"
        strSQL &= ",tb1.H5361 as tb1_H5361"
        strSQL &= ",tb1.H5362 as tb1_H5362"
        strSQL &= ",tb1.H5363 as tb1_H5363"
        strSQL &= ",tb1.H5371 as tb1_H5371"
        strSQL &= ",tb1.H5372 as tb1_H5372"
        strSQL &= ",tb1.H5373 as tb1_H5373"
        strSQL &= ",tb1.H5381 as tb1_H5381"
        strSQL &= ",tb1.H5382 as tb1_H5382"
        strSQL &= ",tb1.H5383 as tb1_H5383"
        strSQL &= ",tb1.H5391 as tb1_H5391"
        strSQL &= ",tb1.H5392 as tb1_H5392"
        strSQL &= ",tb1.H5393 as tb1_H5393"
        strSQL &= ",tb1.H5401 as tb1_H5401"
        strSQL &= ",tb1.H5402 as tb1_H5402"
        strSQL &= ",tb1.H5403 as tb1_H5403"
        strSQL &= ",tb1.H5411 as tb1_H5411"
        strSQL &= ",tb1.H5412 as tb1_H5412"
        strSQL &= ",tb1.H5413 as tb1_H5413"
        strSQL &= ",tb1.H5421 as tb1_H5421"
        strSQL &= ",tb1.H5422 as tb1_H5422"
        strSQL &= ",tb1.H5423 as tb1_H5423"
        strSQL &= ",tb1.H5424 as tb1_H5424"
        strSQL &= ",tb1.H5431 as tb1_H5431"
        strSQL &= ",tb1.H5432 as tb1_H5432"
        strSQL &= ",tb1.H5433 as tb1_H5433"
        strSQL &= ",tb1.H5441 as tb1_H5441"
        strSQL &= ",tb1.H5442 as tb1_H5442"
        strSQL &= ",tb1.H5444 as tb1_H5444"
        strSQL &= ",tb1.H5471 as tb1_H5471"
        strSQL &= ",tb1.H5481 as tb1_H5481"
        strSQL &= ",tb1.H5491 as tb1_H5491"
        strSQL &= ",tb1.H5501 as tb1_H5501"
        strSQL &= ",tb1.H5502 as tb1_H5502"
        strSQL &= ",tb1.H5503 as tb1_H5503"
        strSQL &= ",tb1.H5504 as tb1_H5504"
        strSQL &= ",tb1.H5511 as tb1_H5511"
        strSQL &= ",tb1.H5521 as tb1_H5521"
        strSQL &= ",tb1.H5531 as tb1_H5531"
        strSQL &= " from HENY08032 as tb1"

        ' Row filter, traced by gikbn1: with 0 only rows whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ pass; with
        ' 1 only rows whose TCD/HCD pair has SEL = 1 in 保険者マスタ pass; with any other value neither
        ' branch is true and no row is selected. Both branches are further limited to HCD from 300
        ' to 887 inclusive. NENDO is compared as a quoted string, while TCD and HCD are compared
        ' as bare numbers.
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " &
           " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and " &
           " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)" &
           " or ( (select SEL from 保険者マスタ where " &
           " TCD = tb1.TCD " &
           " and " &
           " HCD = tb1.HCD" &
           ")  = 1 " &
           " and   " & gikbn1.ToString & "= 1))" &
           "  and " &
           " tb1.HCD between 300 and 887 "

        Try
            ' The reader from this query is read row by row while each row's UPDATE is sent
            ' through db.ExecuteSql inside the loop.
            OdR = db.ExecuteSql2(strSQL)

            ' With no matching rows the loop is skipped and the method still reports True.
            If OdR.HasRows = True Then

                Do Until OdR.Read = False

                    ' Each Refer2 call reads one column of HENY08031 for the current row's
                    ' NENDO/TCD/HCD, and the result goes straight into a Decimal. The three values
                    ' fetched here, 対象者数, 結果値 and 高人数, are the divisors for the per-unit results
                    ' H4205, H4209 and H4211 further down.
                    Dim 対象者数 As Decimal = Refer2("HENY08031", "H0012", _
                     "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                     "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                     "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim 結果値 As Decimal = Refer2("HENY08031", "H0016", _
                     "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                     "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                     "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim 高人数 As Decimal = Refer2("HENY08031", "H0023", _
                     "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                     "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                     "HCD" & " = " & OdR("tb1_HCD"), "")

                    ' These twelve HENY08031 values (H1181-H1189 and H2181-H2189) are added to the
                    ' matching H3xxx and H4xxx columns of the current row to build the H4201-H4211
                    ' totals.
                    Dim H激変緩和後医療分率前期 As Decimal = Refer2("HENY08031", "H1181", _
                            "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                            "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                            "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H激変緩和後支援金分率前期 As Decimal = Refer2("HENY08031", "H1183", _
                            "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                            "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                            "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H激変緩和後後期納付金分率前期 As Decimal = Refer2("HENY08031", "H1184", _
                            "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                            "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                            "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H激変緩和後医療分率後期 As Decimal = Refer2("HENY08031", "H1187", _
                            "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                            "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                            "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H激変緩和後支援金分率後期 As Decimal = Refer2("HENY08031", "H1188", _
                            "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                            "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                            "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H激変緩和後後期納付金分率後期 As Decimal = Refer2("HENY08031", "H1189", _
                            "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                            "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                            "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H医療費分率前期 As Decimal = Refer2("HENY08031", "H2181", _
                            "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                            "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                            "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H支援金分率前期 As Decimal = Refer2("HENY08031", "H2183", _
                            "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                            "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                            "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H後期納付金分率前期 As Decimal = Refer2("HENY08031", "H2184", _
                            "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                            "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                            "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H医療費分率後期 As Decimal = Refer2("HENY08031", "H2187", _
                            "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                            "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                            "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H支援金分率後期 As Decimal = Refer2("HENY08031", "H2188", _
                            "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                            "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                            "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H後期納付金分率後期 As Decimal = Refer2("HENY08031", "H2189", _
                            "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                            "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                            "HCD" & " = " & OdR("tb1_HCD"), "")

                    ' Read from the current row through their tb1_ aliases; each is converted to
                    ' Decimal on assignment.
                    Dim H3181 As Decimal = OdR("tb1_H3181")
                    Dim H3183 As Decimal = OdR("tb1_H3183")
                    Dim H3184 As Decimal = OdR("tb1_H3184")
                    Dim H3187 As Decimal = OdR("tb1_H3187")
                    Dim H3188 As Decimal = OdR("tb1_H3188")
                    Dim H3189 As Decimal = OdR("tb1_H3189")
                    Dim H4181 As Decimal = OdR("tb1_H4181")
                    Dim H4183 As Decimal = OdR("tb1_H4183")
                    Dim H4184 As Decimal = OdR("tb1_H4184")
                    Dim H4187 As Decimal = OdR("tb1_H4187")
                    Dim H4188 As Decimal = OdR("tb1_H4188")
                    Dim H4189 As Decimal = OdR("tb1_H4189")

                    ' Each of H1191-H4191 is the sum of the same-named column in HENY08012 and
                    ' HENY08022 for the same NENDO/TCD/HCD; the four sums are written back and
                    ' also totalled into H5191.
                    Dim H1191 As Decimal = Refer2("HENY08012", "H1191", _
                     "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                     "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                     "HCD" & " = " & OdR("tb1_HCD"), "") + _
                     Refer2("HENY08022", "H1191", _
                     "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                     "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                     "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H2191 As Decimal = Refer2("HENY08012", "H2191", _
                     "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                     "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                     "HCD" & " = " & OdR("tb1_HCD"), "") + _
                     Refer2("HENY08022", "H2191", _
                     "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                     "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                     "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H3191 As Decimal = Refer2("HENY08012", "H3191", _
                     "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                     "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                     "HCD" & " = " & OdR("tb1_HCD"), "") + _
                     Refer2("HENY08022", "H3191", _
                     "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                     "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                     "HCD" & " = " & OdR("tb1_HCD"), "")

                    Dim H4191 As Decimal = Refer2("HENY08012", "H4191", _
                     "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                     "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                     "HCD" & " = " & OdR("tb1_HCD"), "") + _
                     Refer2("HENY08022", "H4191", _
                     "NENDO = '" & OdR("tb1_NENDO") & "'" & " And " & _
                     "TCD" & " = " & OdR("tb1_TCD") & " And " & _
                     "HCD" & " = " & OdR("tb1_HCD"), "")

                    '確定額内訳金額(10行目)
                    Dim H5271 As Decimal = OdR("tb1_H5271")
                    ' Paired amounts (H5271/H5272, H5311/H5312, H5381/H5382, H5411/H5412) are each
                    ' split into two parts below by a rounded rate.
                    Dim H5272 As Decimal = OdR("tb1_H5272")

                    Dim H5281 As Decimal = OdR("tb1_H5281")
                    Dim H5282 As Decimal = OdR("tb1_H5282")

                    Dim H5311 As Decimal = OdR("tb1_H5311")
                    Dim H5312 As Decimal = OdR("tb1_H5312")

                    Dim H5321 As Decimal = OdR("tb1_H5321")
                    Dim H5322 As Decimal = OdR("tb1_H5322")

                    Dim H5381 As Decimal = OdR("tb1_H5381")
                    Dim H5382 As Decimal = OdR("tb1_H5382")

                    Dim H5411 As Decimal = OdR("tb1_H5411")
                    Dim H5412 As Decimal = OdR("tb1_H5412")

                    ' H5491 and H5422 together form the denominator of 前期後期高額療養費共同事業負担率, and
                    ' H5431/H5432 give the rate applied to the H5381, H5382, H5411, H5412 and
                    ' H5491 splits.
                    Dim H5491 As Decimal = OdR("tb1_H5491")
                    Dim H5422 As Decimal = OdR("tb1_H5422")
                    Dim H5431 As Decimal = OdR("tb1_H5431")
                    Dim H5432 As Decimal = OdR("tb1_H5432")
                    ' A second read of the same tb1_H5491 column, used only for the 広域分/他保険者分
                    ' split of H5491.
                    Dim H5491_ As Decimal = OdR("tb1_H5491")

                    ' H5501-H5503 keep their stored values only for the row with TCD 13 and HCD
                    ' 303; on every other row they become 0. Because they are written back to
                    ' H5501-H5503 below, those columns are reset to 0 on all other updated rows.
                    Dim H5501 As Decimal = If(OdR("tb1_TCD") = 13 And OdR("tb1_HCD") = 303, OdR("tb1_H5501"), 0)
                    Dim H5502 As Decimal = If(OdR("tb1_TCD") = 13 And OdR("tb1_HCD") = 303, OdR("tb1_H5502"), 0)
                    Dim H5503 As Decimal = If(OdR("tb1_TCD") = 13 And OdR("tb1_HCD") = 303, OdR("tb1_H5503"), 0)


                    ' H5531 is split below into H5521 and H5511.
                    Dim H5531 As Decimal = OdR("tb1_H5531")


                    ' Three totals, each stored as is and also divided per person below:
                    ' 前期共同医療給付費分 adds the 後期納付金 values for 前期 with H3184/H4184. 前期調整支援金分 adds the
                    ' 支援金 values for 後期 with H3188/H4188. 後期共同医療給付費分 adds the 後期納付金 values for 後期
                    ' with H3189/H4189.
                    Dim 前期共同医療給付費分 As Decimal = H激変緩和後後期納付金分率前期 + H後期納付金分率前期 + H3184 + H4184
                    Dim 前期調整支援金分 As Decimal = H激変緩和後支援金分率後期 + H支援金分率後期 + H3188 + H4188
                    Dim 後期共同医療給付費分 As Decimal = H激変緩和後後期納付金分率後期 + H後期納付金分率後期 + H3189 + H4189
                    ' Ratios are rounded to 12 decimals, with halves rounded away from zero, and a
                    ' zero denominator yields 0 instead of throwing. For example, H5282 = 1 and
                    ' H5281 = 3 give 0.333333333333.
                    Dim 前期国負担率 = Math.Round(If(H5281 = 0, 0, H5282 / H5281), 12, MidpointRounding.AwayFromZero)
                    Dim 後期国負担率 = Math.Round(If(H5321 = 0, 0, H5322 / H5321), 12, MidpointRounding.AwayFromZero)
                    ' H5491 divided by (H5491 + H5422): 300 and 100 give 0.75, which is stored in
                    ' H5423, while H5424 receives 1 - 0.75 = 0.25.
                    Dim 前期後期高額療養費共同事業負担率 = Math.Round(If(H5491 + H5422 = 0, 0, H5491 / (H5491 + H5422)), 12, MidpointRounding.AwayFromZero)
                    Dim 前期後期保険財政共同安定化事業の事業費納付金等負担率 = Math.Round(If(H5431 = 0, 0, H5432 / H5431), 12, MidpointRounding.AwayFromZero)

                    ' The H5311 and H5312 parts use 後期国負担率 (H5322/H5321), while the H5271 and
                    ' H5272 parts use 前期国負担率 (H5282/H5281). Each part is rounded to a whole
                    ' number.
                    Dim 前期市町負担額 As Decimal = Math.Round(H5311 * 後期国負担率, 0, MidpointRounding.AwayFromZero)
                    Dim 前期広域負担額 As Decimal = Math.Round(H5312 * 後期国負担率, 0, MidpointRounding.AwayFromZero)
                    Dim 前期国負担額 As Decimal = Math.Round(H5271 * 前期国負担率, 0, MidpointRounding.AwayFromZero)
                    Dim 前期他国保負担額 As Decimal = Math.Round(H5272 * 前期国負担率, 0, MidpointRounding.AwayFromZero)

                    ' The other half of each split is the original minus the rounded part, so both
                    ' halves always add back to the source amount. For example, H5311 = 1000 with
                    ' rate 0.333333333333 gives a rounded part of 333, and this half is 667.
                    Dim 後期市町負担額 As Decimal = H5311 - 前期市町負担額
                    Dim 後期広域負担額 As Decimal = H5312 - 前期広域負担額
                    Dim 後期国負担額 As Decimal = H5271 - 前期国負担額
                    Dim 後期他保険者負担 As Decimal = H5272 - 前期他国保負担額


                    ' All four amounts are scaled by the same H5432/H5431 rate and rounded to
                    ' whole numbers. The remainders come next, so each pair again adds back to its
                    ' source column.
                    Dim 前期後期H5411分 As Decimal = Math.Round(H5411 * 前期後期保険財政共同安定化事業の事業費納付金等負担率, 0, MidpointRounding.AwayFromZero)
                    Dim 前期後期H5412分 As Decimal = Math.Round(H5412 * 前期後期保険財政共同安定化事業の事業費納付金等負担率, 0, MidpointRounding.AwayFromZero)
                    Dim 前期後期高額療養費広域分 As Decimal = Math.Round(H5381 * 前期後期保険財政共同安定化事業の事業費納付金等負担率, 0, MidpointRounding.AwayFromZero)
                    Dim 前期後期高額療養費他保険者分 As Decimal = Math.Round(H5382 * 前期後期保険財政共同安定化事業の事業費納付金等負担率, 0, MidpointRounding.AwayFromZero)

                    Dim 後期高額療養費広域分 As Decimal = H5381 - 前期後期高額療養費広域分
                    Dim 後期高額療養費他保険者分 As Decimal = H5382 - 前期後期高額療養費他保険者分
                    Dim 後期H5411分 As Decimal = H5411 - 前期後期H5411分
                    Dim 後期H5412分 As Decimal = H5412 - 前期後期H5412分

                    ' H5491 is split the same way: the rounded share goes to H5481 and the
                    ' remainder to H5471.
                    Dim 前期後期保険財政共同安定化事業の事業費納付金等広域分 As Decimal = Math.Round(H5491_ * 前期後期保険財政共同安定化事業の事業費納付金等負担率, 0, MidpointRounding.AwayFromZero)
                    Dim 前期後期保険財政共同安定化事業の事業費納付金等他保険者分 As Decimal = H5491_ - 前期後期保険財政共同安定化事業の事業費納付金等広域分

                    ' Applies only to the row with TCD 13 and HCD 303; every other row gets 0 here
                    ' and in the next two values. For example, H5501 = 1000 and H5491 + H5422 =
                    ' 400 give (1000 - 400) * 2 / 3 = 400.
                    Dim 前期市町が保険者の場合は以下 As Decimal = If(OdR("tb1_TCD") = 13 And OdR("tb1_HCD") = 303, Math.Round((H5501 - (H5491 + H5422)) * 2 / 3, 0, MidpointRounding.AwayFromZero), 0)
                    ' Same row only: H5502 = 700 with the same 400 gives (700 - 400) / 3 = 100.
                    Dim 後期市町が保険者の場合は以下 As Decimal = If(OdR("tb1_TCD") = 13 And OdR("tb1_HCD") = 303, Math.Round((H5502 - (H5491 + H5422)) * 1 / 3, 0, MidpointRounding.AwayFromZero), 0)
                    ' A ratio written to H5504: H5491 * (H5503 - 1) * 2 / 3 is rounded to a whole
                    ' number, then divided by the sum of the two values above and rounded to 12
                    ' decimals. With H5491 = 300, H5503 = 2 and the sums 400 + 100, this gives 200
                    ' / 500 = 0.4. If that sum is 0, the result is 0.
                    Dim 後期市町が保険者の場合 As Decimal = If(OdR("tb1_TCD") = 13 And OdR("tb1_HCD") = 303, If(前期市町が保険者の場合は以下 + 後期市町が保険者の場合は以下 <> 0, Math.Round((Math.Round((H5491 * (H5503 - 1)) * 2 / 3, 0, MidpointRounding.AwayFromZero)) / (前期市町が保険者の場合は以下 + 後期市町が保険者の場合は以下), 12, MidpointRounding.AwayFromZero), 0), 0)

                    ' Despite the name, this is a whole-number amount: H5531 scaled by 後期国負担率 and
                    ' rounded, which is stored in H5521.
                    Dim H復興特別交付金負担率 As Decimal = Math.Round(H5531 * 後期国負担率, 0, MidpointRounding.AwayFromZero)
                    ' The remainder of H5531, which is stored in H5511, so H5511 + H5521 = H5531.
                    Dim H復興特別交付金現行負担率 As Decimal = H5531 - H復興特別交付金負担率

                    '平成28年度以降ベース
                    strSQL = "UPDATE HENY08032 SET "
                    ' The SET list is built by concatenating each computed Decimal into the SQL
                    ' text; totals such as H4201 are summed before concatenation.
                    strSQL &= " H4201 =  " & H激変緩和後医療分率前期 + H医療費分率前期 + H3181 + H4181
                    strSQL &= ",H4203 =  " & H激変緩和後支援金分率前期 + H支援金分率前期 + H3183 + H4183
                    strSQL &= ",H4204 =  " & 前期共同医療給付費分
                    ' Per-person amount rounded to 3 decimals, with 0 when the count is 0. For
                    ' example, 1000 / 3 gives 333.333. H4209 and H4211 follow the same pattern
                    ' with 結果値 and 高人数.
                    strSQL &= ",H4205 =  " & Math.Round(If(対象者数 = 0, 0, 前期共同医療給付費分 / 対象者数), 3, MidpointRounding.AwayFromZero)
                    strSQL &= ",H4207 =  " & H激変緩和後医療分率後期 + H医療費分率後期 + H3187 + H4187
                    strSQL &= ",H4208 =  " & 前期調整支援金分
                    strSQL &= ",H4209 =  " & Math.Round(If(結果値 = 0, 0, 前期調整支援金分 / 結果値), 3, MidpointRounding.AwayFromZero)
                    strSQL &= ",H4210 =  " & 後期共同医療給付費分
                    strSQL &= ",H4211 =  " & Math.Round(If(高人数 = 0, 0, 後期共同医療給付費分 / 高人数), 3, MidpointRounding.AwayFromZero)

                    strSQL &= ",H1191 =  " & H1191
                    strSQL &= ",H2191 =  " & H2191
                    strSQL &= ",H3191 =  " & H3191
                    strSQL &= ",H4191 =  " & H4191
                    ' H5191 is the sum of the four two-table sums just written.
                    strSQL &= ",H5191 =  " & H1191 + H2191 + H3191 + H4191

                    ' Each split group writes its two parts and then their total; H5254 equals
                    ' H5271 minus the rounded 前期 parts.
                    strSQL &= ",H5251 =  " & 後期国負担額
                    strSQL &= ",H5252 =  " & 後期他保険者負担
                    strSQL &= ",H5254 =  " & 後期国負担額 + 後期他保険者負担

                    strSQL &= ",H5261 =  " & 前期国負担額
                    strSQL &= ",H5262 =  " & 前期他国保負担額
                    strSQL &= ",H5264 =  " & 前期国負担額 + 前期他国保負担額

                    ' H5274, H5314, H5383 and H5413 store the plain sums of the source pairs,
                    ' matching the totals of their split parts.
                    strSQL &= ",H5274 =  " & H5271 + H5272

                    ' The 12-decimal rates are stored alongside the amounts they produced, so the
                    ' amounts can be traced back to their rates.
                    strSQL &= ",H5283 =  " & 前期国負担率
                    strSQL &= ",H5291 =  " & 後期市町負担額
                    strSQL &= ",H5292 =  " & 後期広域負担額
                    strSQL &= ",H5294 =  " & 後期市町負担額 + 後期広域負担額

                    strSQL &= ",H5314 =  " & H5311 + H5312

                    strSQL &= ",H5323 =  " & 後期国負担率

                    ' The remainder parts of H5381/H5382 go to H5361-H5363, and the rounded parts
                    ' go to H5371-H5373.
                    strSQL &= ",H5361 =  " & 後期高額療養費広域分
                    strSQL &= ",H5362 =  " & 後期高額療養費他保険者分
                    strSQL &= ",H5363 =  " & 後期高額療養費広域分 + 後期高額療養費他保険者分

                    strSQL &= ",H5371 =  " & 前期後期高額療養費広域分
                    strSQL &= ",H5372 =  " & 前期後期高額療養費他保険者分
                    strSQL &= ",H5373 =  " & 前期後期高額療養費広域分 + 前期後期高額療養費他保険者分

                    strSQL &= ",H5383 =  " & H5381 + H5382

                    strSQL &= ",H5391 =  " & 後期H5411分
                    strSQL &= ",H5392 =  " & 後期H5412分
                    strSQL &= ",H5393 =  " & 後期H5411分 + 後期H5412分

                    strSQL &= ",H5401 =  " & 前期後期H5411分
                    strSQL &= ",H5402 =  " & 前期後期H5412分
                    strSQL &= ",H5403 =  " & 前期後期H5411分 + 前期後期H5412分

                    strSQL &= ",H5413 =  " & H5411 + H5412

                    ' H5421 receives the H5491 value read from this same row.
                    strSQL &= ",H5421 =  " & H5491
                    strSQL &= ",H5423 =  " & 前期後期高額療養費共同事業負担率
                    strSQL &= ",H5424 =  " & 1 - 前期後期高額療養費共同事業負担率

                    strSQL &= ",H5433 =  " & 前期後期保険財政共同安定化事業の事業費納付金等負担率

                    strSQL &= ",H5441 =  " & 前期市町負担額
                    strSQL &= ",H5442 =  " & 前期広域負担額
                    strSQL &= ",H5444 =  " & 前期市町負担額 + 前期広域負担額

                    strSQL &= ",H5471 =  " & 前期後期保険財政共同安定化事業の事業費納付金等他保険者分
                    strSQL &= ",H5481 =  " & 前期後期保険財政共同安定化事業の事業費納付金等広域分

                    ' Writes back the H5501-H5503 values chosen above, which are 0 on every row
                    ' other than TCD 13 / HCD 303.
                    strSQL &= ",H5501 =  " & H5501
                    strSQL &= ",H5502 =  " & H5502
                    strSQL &= ",H5503 =  " & H5503
                    strSQL &= ",H5504 =  " & 後期市町が保険者の場合
                    strSQL &= ",H5511 =  " & H復興特別交付金現行負担率
                    strSQL &= ",H5521 =  " & H復興特別交付金負担率

                    ' The update targets only the row just read, identified by its PKSEQ, so each
                    ' row is recalculated independently of the others.
                    strSQL += " where PKSEQ = " & OdR("tb1_PKSEQ") & ";"
                    ' Runs while the select reader is still open; each row's update is sent before
                    ' the next row is read.
                    db.ExecuteSql(strSQL)

                Loop
            End If

            ' Reached only after all rows have been processed without an exception.
            ret = True
            Return ret

        Catch ex As Exception

            ' The message is prefixed with the method name and the original exception is kept as
            ' the inner exception, so callers can see which step failed and why.
            Throw New Exception("H0703更5 " & ex.Message, ex)

        Finally

            ' Runs on both success and failure, so the reader from db.ExecuteSql2 is always
            ' disposed whenever it was created.
            If OdR IsNot Nothing Then
                OdR.Dispose()
            End If

        End Try

    End Function


End Class
