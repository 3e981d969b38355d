' Recomputes the derived columns of each HENY11 row selected for the current gﾈﾝﾄﾞ and
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and writes them back with one UPDATE per row. H10更 opens a reader over the
' matching rows. For each row it combines the row's own input columns with single values fetched
' through Refer2 from HENY08001, HENY08002, HENY08003 and HENY091 to HENY0914, all keyed by the
' row's NENDO, TCD and HCD. The work runs in four bands (H01xx to H04xx) that share one pattern,
' followed by H05xx totals built from all four bands. Each UPDATE is sent while the reader is
' still open, before the next Read.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>H10更</summary>
    Public Function H10更(ByVal gikbn1 As Integer) As Boolean

        ' Declared before the Try so the Finally block can dispose the reader whether the loop
        ' finishes or throws.
        Dim dtH10 As Odbc.OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        ' Every selected column gets a tb1_ alias, and the loop reads fields only by those
        ' aliases, so a column added here must be read as tb1_ plus its name.
        Dim s As String = "select "

        s += " tb1.PKSEQ as tb1_PKSEQ"
        s += ",tb1.NENDO as tb1_NENDO"
        s += ",tb1.TUKI as tb1_TUKI"
        s += ",tb1.TCD as tb1_TCD"
        s += ",tb1.HCD as tb1_HCD"
        s += ",tb1.DIV as tb1_DIV"
        s += ",tb1.CHKKEY as tb1_CHKKEY"
        s += ",tb1.H0051 as tb1_H0051"
        s += ",tb1.H0052 as tb1_H0052"
        s += ",tb1.H0053 as tb1_H0053"
        s += ",tb1.H0061 as tb1_H0061"
        s += ",tb1.H0062 as tb1_H0062"
        s += ",tb1.H0063 as tb1_H0063"
        s += ",tb1.H0071 as tb1_H0071"
        s += ",tb1.H0072 as tb1_H0072"
        s += ",tb1.H0073 as tb1_H0073"
        s += ",tb1.H0081 as tb1_H0081"
        s += ",tb1.H0082 as tb1_H0082"
        s += ",tb1.H0111 as tb1_H0111"
        s += ",tb1.H0112 as tb1_H0112"
        s += ",tb1.H0113 as tb1_H0113"
        s += ",tb1.H0121 as tb1_H0121"
        s += ",tb1.H0122 as tb1_H0122"
        s += ",tb1.H0123 as tb1_H0123"
        s += ",tb1.H0131 as tb1_H0131"
        s += ",tb1.H0132 as tb1_H0132"
        s += ",tb1.H0133 as tb1_H0133"
        s += ",tb1.H0134 as tb1_H0134"
        s += ",tb1.H0135 as tb1_H0135"
        s += ",tb1.H0161 as tb1_H0161"
        s += ",tb1.H0162 as tb1_H0162"
        s += ",tb1.H0211 as tb1_H0211"
        s += ",tb1.H0212 as tb1_H0212"
        s += ",tb1.H0213 as tb1_H0213"
        s += ",tb1.H0221 as tb1_H0221"
        s += ",tb1.H0222 as tb1_H0222"
        s += ",tb1.H0223 as tb1_H0223"
        s += ",tb1.H0231 as tb1_H0231"
        s += ",tb1.H0232 as tb1_H0232"
        s += ",tb1.H0233 as tb1_H0233"
        s += ",tb1.H0234 as tb1_H0234"
        s += ",tb1.H0235 as tb1_H0235"
        s += ",tb1.H0261 as tb1_H0261"
        s += ",tb1.H0262 as tb1_H0262"
        s += ",tb1.H0311 as tb1_H0311"
        s += ",tb1.H0312 as tb1_H0312"
        s += ",tb1.H0313 as tb1_H0313"
        s += ",tb1.H0321 as tb1_H0321"
        s += ",tb1.H0322 as tb1_H0322"
        s += ",tb1.H0323 as tb1_H0323"
        s += ",tb1.H0331 as tb1_H0331"
        s += ",tb1.H0332 as tb1_H0332"
        s += ",tb1.H0333 as tb1_H0333"
        s += ",tb1.H0334 as tb1_H0334"
        s += ",tb1.H0335 as tb1_H0335"
        s += ",tb1.H0361 as tb1_H0361"
        s += ",tb1.H0362 as tb1_H0362"
        s += ",tb1.H0411 as tb1_H0411"
        s += ",tb1.H0412 as tb1_H0412"
        s += ",tb1.H0413 as tb1_H0413"
        s += ",tb1.H0421 as tb1_H0421"
        s += ",tb1.H0422 as tb1_H0422"
        s += ",tb1.H0423 as tb1_H0423"
        s += ",tb1.H0431 as tb1_H0431"
        s += ",tb1.H0432 as tb1_H0432"
        s += ",tb1.H0433 as tb1_H0433"
        s += ",tb1.H0434 as tb1_H0434"
        s += ",tb1.H0435 as tb1_H0435"
        s += ",tb1.H0461 as tb1_H0461"
        s += ",tb1.H0462 as tb1_H0462"
        s += ",tb1.H0511 as tb1_H0511"
        s += ",tb1.H0512 as tb1_H0512"
        s += ",tb1.H0513 as tb1_H0513"
        s += ",tb1.H0521 as tb1_H0521"
        s += ",tb1.H0522 as tb1_H0522"
        s += ",tb1.H0523 as tb1_H0523"
        s += ",tb1.H0531 as tb1_H0531"
        s += ",tb1.H0532 as tb1_H0532"
        s += ",tb1.H0533 as tb1_H0533"
        s += ",tb1.H0534 as tb1_H0534"
        s += ",tb1.H0535 as tb1_H0535"
        s += ",tb1.H0561 as tb1_H0561"
        s += ",tb1.H0562 as tb1_H0562"
        s += " from HENY11 as tb1"
        ' gikbn1 picks the row set. A value of 0 keeps only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.
        ' A value of 1 keeps every row whose 保険者マスタ entry for the same TCD and HCD has SEL = 1.
        ' Any other value matches no row, so nothing is updated and the method still returns True.
        ' In every case HCD must lie between 1 and 299. NENDO is compared as quoted text, while
        ' TCD and HCD are compared as bare numbers.
        s += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                 " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
                 " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and   " & gikbn1.ToString & " = 0)" & _
                 " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " & _
                 " and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))" & _
                 " and  tb1.HCD between 001 and 299 "
        Try

            ' The result is handled as an OdbcDataReader, while the UPDATEs below go through
            ' ExecuteSql instead.
            dtH10 = db.ExecuteSql2(s)

            ' With no rows the loop is skipped and rtn still becomes True below.
            If dtH10.HasRows Then
                ' Read is called before each pass, so the first row is only available after the
                ' first Read, and the loop stops when Read returns False.
                Do Until dtH10.Read = False

                    ' These five values come straight from the current row. CDec throws on a
                    ' DBNull field, which aborts the whole run through the Catch below.
                    Dim keisu_本人 As Decimal = CDec(dtH10("tb1_H0051"))
                    Dim keisu家族 As Decimal = CDec(dtH10("tb1_H0052"))
                    Dim 率_本人 As Decimal = CDec(dtH10("tb1_H0061"))
                    Dim 率_家族 As Decimal = CDec(dtH10("tb1_H0062"))
                    Dim 日数 As Decimal = CDec(dtH10("tb1_H0081"))
                    '--------------------------------------------------------
                    Dim keisu_本人合計 As Decimal = Refer2("HENY08001", "H1217", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    Dim 金額_本人 As Decimal = CDec(dtH10("tb1_H0112"))
                    Dim 本人金額2 As Decimal = Refer2("HENY08002", "H1191", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    Dim 本人支払2 As Decimal = CDec(dtH10("tb1_H0122"))
                    ' Bands 01 to 04 take their H0193 rate from HENY091, HENY0912, HENY0913 and
                    ' HENY0914 in that order. The rate is passed through cm.Round(…, 5, ToEven), the
                    ' same call used again when it is written to xx34.
                    Dim 本人負担額 As Decimal = cm.Round(Refer2("HENY091", "H0193", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), ""), 5, MidpointRounding.ToEven)
                    Dim 本人給付 As Decimal = Refer2("HENY08003", "H1221", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    '--------------------------------------------------------
                    Dim 本人件数 As Decimal = Refer2("HENY08003", "H2217", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    Dim Keisu_家族 As Decimal = CDec(dtH10("tb1_H0212"))
                    Dim 金額_家族 As Decimal = Refer2("HENY08002", "H2191", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    Dim 家族支払2 As Decimal = CDec(dtH10("tb1_H0222"))
                    Dim 家族負担額 As Decimal = cm.Round(Refer2("HENY0912", "H0193", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), ""), 5, MidpointRounding.ToEven)
                    Dim 家族給付 As Decimal = Refer2("HENY08003", "H2221", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    '--------------------------------------------------------
                    Dim 家族件数 As Decimal = Refer2("HENY08002", "H3217", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    Dim Keisu_5 As Decimal = CDec(dtH10("tb1_H0312"))
                    Dim 金額_5 As Decimal = Refer2("HENY08002", "H3191", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    Dim 支払_5 As Decimal = CDec(dtH10("tb1_H0322"))
                    Dim 負担額_5 As Decimal = cm.Round(Refer2("HENY0913", "H0193", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), ""), 5, MidpointRounding.ToEven)
                    Dim 給付額_5 As Decimal = Refer2("HENY08003", "H3221", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    '--------------------------------------------------------
                    Dim 件数_5 As Decimal = Refer2("HENY08002", "H4217", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    Dim Keisu_6 As Decimal = CDec(dtH10("tb1_H0412"))
                    Dim 金額_6 As Decimal = Refer2("HENY08002", "H4191", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    Dim 支払_6 As Decimal = CDec(dtH10("tb1_H0422"))
                    Dim 負担額_6 As Decimal = cm.Round(Refer2("HENY0914", "H0193", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), ""), 5, MidpointRounding.ToEven)
                    Dim 給付額_6 As Decimal = Refer2("HENY08003", "H4221", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    '--------------------------------------------------------
                    Dim 件数_6 As Decimal = Refer2("HENY08002", "H4307", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    Dim 金額_7 As Decimal = Refer2("HENY08002", "H5191", "NENDO = '" & dtH10("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dtH10("tb1_TCD") & " And " & "HCD" & " = " & dtH10("tb1_HCD"), "")
                    '--------------------------------------------------------------------------------------------------------------------------------------------
                    Dim 負担額_本人 As Decimal = keisu_本人 - keisu家族
                    Dim 負担額_家族 As Decimal = 率_本人 - 率_家族
                    Dim 差額_本人1 As Decimal = keisu_本人合計 - 金額_本人
                    Dim 差額_本人2 As Decimal = 本人金額2 - 本人支払2
                    Dim 差額計_本人 As Decimal = 差額_本人1 + 差額_本人2
                    ' For example, H0111 = 1000 and H0112 = 400 give 600, and H0121 = 300 and
                    ' H0122 = 100 give 200, so 差額計_本人 = 800. With a rate of 0.3, this passes 240
                    ' to cm.Round with 0 and AwayFromZero.
                    Dim 負担金額計_本人 As Decimal = cm.Round(差額計_本人 * 本人負担額, 0, MidpointRounding.AwayFromZero)
                    ' 32% share: 12345 * 32 / 100 = 3950.4 before cm.Round(…, 0, AwayFromZero). Decimal keeps
                    ' the intermediate 395040 exact.
                    Dim 七割給付額_本人 As Decimal = cm.Round(本人給付 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                    ' Band 02 uses the same steps. 本人件数 and 金額_家族 are the fetched H0211 and H0221
                    ' values, and Keisu_家族 and 家族支払2 are the row's H0212 and H0222.
                    Dim 差額_家族1 As Decimal = 本人件数 - Keisu_家族
                    Dim 差額_家族2 As Decimal = 金額_家族 - 家族支払2
                    Dim 差額計_家族 As Decimal = 差額_家族1 + 差額_家族2
                    Dim 負担金額計_家族 As Decimal = cm.Round(差額計_家族 * 家族負担額, 0, MidpointRounding.AwayFromZero)
                    Dim 七割給付額_家族 As Decimal = cm.Round(家族給付 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                    ' Band 03 repeats the pattern with the H03xx columns and the HENY0913 rate.
                    Dim 差額_5_1 As Decimal = 家族件数 - Keisu_5
                    Dim 差額_5_2 As Decimal = 金額_5 - 支払_5
                    Dim 差額計_5 As Decimal = 差額_5_1 + 差額_5_2
                    Dim 負担金額計_5 As Decimal = cm.Round(差額計_5 * 負担額_5, 0, MidpointRounding.AwayFromZero)
                    Dim 七割給付額_5 As Decimal = cm.Round(給付額_5 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                    ' Band 04 repeats the pattern with the H04xx columns and the HENY0914 rate.
                    Dim 差額_6_1 As Decimal = 件数_5 - Keisu_6
                    Dim 差額_6_2 As Decimal = 金額_6 - 支払_6
                    Dim 差額計_6 As Decimal = 差額_6_1 + 差額_6_2
                    Dim 負担金額計_6 As Decimal = cm.Round(差額計_6 * 負担額_6, 0, MidpointRounding.AwayFromZero)
                    Dim 七割給付額_6 As Decimal = cm.Round(給付額_6 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                    ' H0512 sums the four row values H0112, H0212, H0312 and H0412, and H0513
                    ' subtracts that sum from the fetched H0511. For example, 5000 - (1200 + 800 +
                    ' 500 + 300) = 2200.
                    Dim 患者負担額 As Decimal = 金額_本人 + Keisu_家族 + Keisu_5 + Keisu_6
                    Dim 本人返納額 As Decimal = 件数_6 - 患者負担額
                    ' H0522 sums the four row values H0122 to H0422, and H0523 subtracts that sum
                    ' from the fetched H0521. With 3000 and 400 + 300 + 200 + 100 the result is
                    ' 2000, so 返納合計 in this example becomes 2200 + 2000 = 4200.
                    Dim 家族負担額合計 As Decimal = 本人支払2 + 家族支払2 + 支払_5 + 支払_6
                    Dim 家族返納額 As Decimal = 金額_7 - 家族負担額合計
                    Dim 返納合計 As Decimal = 本人返納額 + 家族返納額
                    ' 給付額合計 adds the four band products that also go to H0135, H0235, H0335 and
                    ' H0435, and it is the numerator of the H0534 ratio.
                    Dim 給付額合計 As Decimal = 負担金額計_本人 + 負担金額計_家族 + 負担金額計_5 + 負担金額計_6

                    ' The SET list holds derived columns only. H0082 is half of H0081: for example
                    ' 31 days gives 15.5 before cm.Round(…, 0, AwayFromZero).
                    Dim SqlUpdate2 As String = "UPDATE HENY11 SET "
                    ' H0053 and H0063 are differences between paired row inputs, for example 10 -
                    ' 4 = 6 when H0051 = 10 and H0052 = 4.
                    SqlUpdate2 &= " H0053 =  " & 負担額_本人
                    SqlUpdate2 &= ",H0063 =  " & 負担額_家族
                    'H0071'[H0051']+[H0061']
                    SqlUpdate2 &= ",H0071 =  " & (keisu_本人 + 率_本人)
                    'H0072'[H0052']+[H0062']
                    SqlUpdate2 &= ",H0072 =  " & (keisu家族 + 率_家族)
                    'H0073'[H0053']+[H0063']
                    SqlUpdate2 &= ",H0073 =  " & (負担額_本人 + 負担額_家族)
                    'H0082'[H0081']/2
                    SqlUpdate2 &= ",H0082 =  " & cm.Round(日数 * 1 / 2, 0, MidpointRounding.AwayFromZero)
                    ' Fetched values are stored in their own columns and also feed the
                    ' differences. The SELECT reads none of these stored values back, so each run
                    ' fetches them again through Refer2.
                    SqlUpdate2 &= ",H0111 =  " & keisu_本人合計
                    'H0113'[H0111']-[H0112']
                    SqlUpdate2 &= ",H0113 =  " & 差額_本人1
                    SqlUpdate2 &= ",H0121 =  " & 本人金額2
                    'H0123'[H0121']-[H0122']
                    SqlUpdate2 &= ",H0123 =  " & 差額_本人2
                    'H0131'[H0111']+[H0121']
                    SqlUpdate2 &= ",H0131 =  " & (keisu_本人合計 + 本人金額2)
                    'H0132'[H0112']+[H0122']
                    SqlUpdate2 &= ",H0132 =  " & (金額_本人 + 本人支払2)
                    'H0133'[H0113']+[H0123']
                    SqlUpdate2 &= ",H0133 =  " & 差額計_本人
                    'H0134'【H0193')
                    SqlUpdate2 &= ",H0134 =  " & cm.Round(本人負担額, 5, MidpointRounding.ToEven)
                    SqlUpdate2 &= ",H0135 =  " & cm.Round(負担金額計_本人, 0, MidpointRounding.AwayFromZero)
                    ' H0161 stores the fetched amount and H0162 stores its 32 percent share
                    ' computed above. Bands 02 to 04 do the same in H0261/H0262, H0361/H0362 and
                    ' H0461/H0462.
                    SqlUpdate2 &= ",H0161 =  " & 本人給付
                    SqlUpdate2 &= ",H0162 =  " & cm.Round(七割給付額_本人, 0, MidpointRounding.AwayFromZero)
                    SqlUpdate2 &= ",H0211 =  " & 本人件数
                    SqlUpdate2 &= ",H0213 =  " & 差額_家族1
                    SqlUpdate2 &= ",H0221 =  " & 金額_家族
                    SqlUpdate2 &= ",H0223 =  " & 差額_家族2
                    'H0231'[H0211']+[H0221')
                    SqlUpdate2 &= ",H0231 =  " & (本人件数 + 金額_家族)
                    'H0232'[H0212]+[H0222')
                    SqlUpdate2 &= ",H0232 =  " & (Keisu_家族 + 家族支払2)
                    'H0233'[H0213']+[H0223')
                    SqlUpdate2 &= ",H0233 =  " & 差額計_家族
                    'H0234'【H0193])
                    SqlUpdate2 &= ",H0234 =  " & cm.Round(家族負担額, 5, MidpointRounding.ToEven)
                    SqlUpdate2 &= ",H0235 =  " & cm.Round(負担金額計_家族, 0, MidpointRounding.AwayFromZero)
                    SqlUpdate2 &= ",H0261 =  " & 家族給付
                    SqlUpdate2 &= ",H0262 =  " & cm.Round(七割給付額_家族, 0, MidpointRounding.AwayFromZero)
                    SqlUpdate2 &= ",H0311 =  " & 家族件数
                    SqlUpdate2 &= ",H0313 =  " & 差額_5_1
                    SqlUpdate2 &= ",H0321 =  " & 金額_5
                    SqlUpdate2 &= ",H0323 =  " & 差額_5_2
                    'H0331'[H0311']+[H0321')
                    SqlUpdate2 &= ",H0331 =  " & (家族件数 + 金額_5)
                    'H0332'[H0312']+[H0322')
                    SqlUpdate2 &= ",H0332 =  " & (Keisu_5 + 支払_5)
                    'H0333'[H0313']+[H0323')
                    SqlUpdate2 &= ",H0333 =  " & 差額計_5
                    'H0334'【H0193')
                    SqlUpdate2 &= ",H0334 =  " & cm.Round(負担額_5, 5, MidpointRounding.ToEven)
                    SqlUpdate2 &= ",H0335 =  " & cm.Round(負担金額計_5, 0, MidpointRounding.AwayFromZero)
                    SqlUpdate2 &= ",H0361 =  " & 給付額_5
                    SqlUpdate2 &= ",H0362 =  " & cm.Round(七割給付額_5, 0, MidpointRounding.AwayFromZero)
                    SqlUpdate2 &= ",H0411 =  " & 件数_5
                    SqlUpdate2 &= ",H0413 =  " & 差額_6_1
                    SqlUpdate2 &= ",H0421 =  " & 金額_6
                    SqlUpdate2 &= ",H0423 =  " & 差額_6_2
                    'H0431'[H0411']+[H0421')
                    SqlUpdate2 &= ",H0431 =  " & (件数_5 + 金額_6)
                    'H0432'[H0412']+[H0422')
                    SqlUpdate2 &= ",H0432 =  " & (Keisu_6 + 支払_6)
                    'H0433'[H0413']+[H0423')
                    SqlUpdate2 &= ",H0433 =  " & 差額計_6
                    'H0434'【H0193])
                    SqlUpdate2 &= ",H0434 =  " & cm.Round(負担額_6, 5, MidpointRounding.ToEven)
                    SqlUpdate2 &= ",H0435 =  " & cm.Round(負担金額計_6, 0, MidpointRounding.AwayFromZero)
                    SqlUpdate2 &= ",H0461 =  " & 給付額_6
                    SqlUpdate2 &= ",H0462 =  " & cm.Round(七割給付額_6, 0, MidpointRounding.AwayFromZero)
                    ' 件数_6 comes from HENY08002 column H4307, while 金額_7 for H0521 comes from
                    ' column H5191.
                    SqlUpdate2 &= ",H0511 =  " & 件数_6
                    SqlUpdate2 &= ",H0512 =  " & 患者負担額
                    'H0513'[H0511]-[H0512'
                    SqlUpdate2 &= ",H0513 =  " & 本人返納額
                    SqlUpdate2 &= ",H0521 =  " & 金額_7
                    SqlUpdate2 &= ",H0522 =  " & 家族負担額合計
                    'H0523'[H0521]-[H0522'
                    SqlUpdate2 &= ",H0523 =  " & 家族返納額
                    'H0531'[H0511']+[H0521')
                    SqlUpdate2 &= ",H0531 =  " & (件数_6 + 金額_7)
                    'H0532'[H0512']+[H0522')
                    SqlUpdate2 &= ",H0532 =  " & (患者負担額 + 家族負担額合計)
                    'H0533'[H0513']+[H0523')
                    SqlUpdate2 &= ",H0533 =  " & 返納合計
                    ' When 返納合計 is 0, the ratio is written as 0, because Decimal division by zero
                    ' throws. For example, 86 / 700 = 0.122857… before cm.Round(…, 4, AwayFromZero).
                    SqlUpdate2 &= ",H0534 =  " & cm.Round(If(返納合計 = 0, 0, 給付額合計 / 返納合計), 4, MidpointRounding.AwayFromZero)
                    SqlUpdate2 &= ",H0535 =  " & 給付額合計
                    ' H0561 and H0562 add the four per-band amounts and the four per-band 32
                    ' percent shares. Each share was passed through cm.Round separately before
                    ' this sum.
                    SqlUpdate2 &= ",H0561 =  " & (本人給付 + 家族給付 + 給付額_5 + 給付額_6)
                    SqlUpdate2 &= ",H0562 =  " & (七割給付額_本人 + 七割給付額_家族 + 七割給付額_5 + 七割給付額_6)
                    ' The row is matched by its PKSEQ alone, so the SELECT's other filters are not
                    ' repeated in the UPDATE.
                    SqlUpdate2 &= " where PKSEQ = " & dtH10("tb1_PKSEQ") & ";"
                    ' The UPDATE runs once per row inside the loop. This method opens no
                    ' transaction, so if a later row throws, the rows already updated keep their
                    ' new values.
                    Me.db.ExecuteSql(SqlUpdate2)
                Loop
            End If
            ' Reached only after every row is processed. Because the Catch always rethrows, the
            ' method either returns True or throws, and it never returns False.
            rtn = True
        Catch ex As Exception
            ' Wraps any failure, such as a DBNull cast or a failing SQL statement, adding the
            ' method name to the start of the message and keeping the original exception as
            ' InnerException.
            Throw New Exception("H10更 " & ex.Message, ex)

        Finally
            If dtH10 IsNot Nothing Then
                ' Disposes the reader after both success and failure.
                dtH10.Dispose()
            End If
        End Try

        Return rtn
    End Function

End Class
