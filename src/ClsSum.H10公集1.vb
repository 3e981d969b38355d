' Rebuilds the HCD 999 summary row of HENY11公 for the year in gﾈﾝﾄﾞ and the code in
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. H0081 is read first, through Refer2, from the HCD 999 row of HENY11公. Then every
' HENY11公 row for that gﾈﾝﾄﾞ is deleted. HENY11 detail rows with HCD 1 to 299 whose 報告マスタ entry
' has H_ADD = 1 are summed, and nets, cross-group totals and ratio-based shares are derived from
' the sums. The result is inserted as a single row. Errors leave as a rethrown exception, so a
' caller only ever gets True back.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc

Partial Public Class ClsSum

    '---------------------------------------------------------------------------------------
    ' 関数  名 :  H10公集1
    ' 機能  説 :  集計表作成
    ' 返り  値 : True=正常終了
    '---------------------------------------------------------------------------------------
    Function H10公集1() As Boolean

        ' Starts as Nothing so the Finally block can tell whether a reader was ever assigned.
        Dim rs As OdbcDataReader = Nothing
        ' Becomes True only at the end of the Try block. Failures leave through the rethrown
        ' exception, so False is never actually returned.
        Dim blnRet As Boolean = False
        Dim sqlDel As String
        Dim sqlSel As String
        Dim sqlIns As String
        ' Holds the H0081 value taken from the HCD 999 row before the delete. It is written back
        ' into the new row, along with a half of it for H0082.
        Dim H0081 As Decimal
        Dim H0051 As Decimal
        Dim H0052 As Decimal
        Dim H0061 As Decimal
        Dim H0062 As Decimal
        Dim H0111 As Decimal
        Dim H0112 As Decimal
        Dim H0121 As Decimal
        Dim H0122 As Decimal
        Dim H0161 As Decimal
        Dim H0211 As Decimal
        Dim H0212 As Decimal
        Dim H0221 As Decimal
        Dim H0222 As Decimal
        Dim H0261 As Decimal
        Dim H0311 As Decimal
        Dim H0312 As Decimal
        Dim H0321 As Decimal
        Dim H0322 As Decimal
        Dim H0361 As Decimal
        Dim H0411 As Decimal
        Dim H0412 As Decimal
        Dim H0421 As Decimal
        Dim H0422 As Decimal
        Dim H0461 As Decimal
        Dim H0511 As Decimal
        Dim H0521 As Decimal
        Dim H0193 As Decimal
        ' The fixed code 999 that marks the summary row. It is also used as the HCD condition in
        ' the four ratio lookups.
        Dim HCD As Decimal
        Dim H0053 As Decimal
        Dim H0063 As Decimal
        Dim H0113 As Decimal
        Dim H0123 As Decimal
        Dim H0133 As Decimal
        Dim H0134 As Decimal
        Dim H0135 As Decimal
        Dim H0162 As Decimal
        Dim H0213 As Decimal
        Dim H0223 As Decimal
        Dim H0233 As Decimal
        Dim H0234 As Decimal
        Dim H0235 As Decimal
        Dim H0262 As Decimal
        Dim H0313 As Decimal
        Dim H0323 As Decimal
        Dim H0333 As Decimal
        Dim H0334 As Decimal
        Dim H0335 As Decimal
        Dim H0362 As Decimal
        Dim H0413 As Decimal
        Dim H0423 As Decimal
        Dim H0433 As Decimal
        Dim H0434 As Decimal
        Dim H0435 As Decimal
        Dim H0462 As Decimal
        Dim H0512 As Decimal
        Dim H0513 As Decimal
        Dim H0522 As Decimal
        Dim H0523 As Decimal
        Dim H0533 As Decimal
        Dim H0535 As Decimal

        '削除
        sqlDel = "delete from HENY11公 as tb1 where tb1.NENDO = '" & gﾈﾝﾄﾞ & "'"

        '作成
        sqlSel = "select "
        ' The WHERE clause fixes both NENDO and TCD, and the query groups by those same two
        ' columns, so the reader yields at most one row.
        sqlSel = sqlSel & " NENDO as tb1_NENDO "
        sqlSel = sqlSel & ",TCD   as tb1_TCD "
        sqlSel = sqlSel & ",sum(H0051) as tb1_H0051"
        sqlSel = sqlSel & ",sum(H0052) as tb1_H0052"
        sqlSel = sqlSel & ",sum(H0061) as tb1_H0061"
        sqlSel = sqlSel & ",sum(H0062) as tb1_H0062"
        sqlSel = sqlSel & ",sum(H0111) as tb1_H0111"
        sqlSel = sqlSel & ",sum(H0112) as tb1_H0112"
        sqlSel = sqlSel & ",sum(H0121) as tb1_H0121"
        sqlSel = sqlSel & ",sum(H0122) as tb1_H0122"
        sqlSel = sqlSel & ",sum(H0161) as tb1_H0161"
        sqlSel = sqlSel & ",sum(H0211) as tb1_H0211"
        sqlSel = sqlSel & ",sum(H0212) as tb1_H0212"
        sqlSel = sqlSel & ",sum(H0221) as tb1_H0221"
        sqlSel = sqlSel & ",sum(H0222) as tb1_H0222"
        sqlSel = sqlSel & ",sum(H0261) as tb1_H0261"
        sqlSel = sqlSel & ",sum(H0311) as tb1_H0311"
        sqlSel = sqlSel & ",sum(H0312) as tb1_H0312"
        sqlSel = sqlSel & ",sum(H0321) as tb1_H0321"
        sqlSel = sqlSel & ",sum(H0322) as tb1_H0322"
        sqlSel = sqlSel & ",sum(H0361) as tb1_H0361"
        sqlSel = sqlSel & ",sum(H0411) as tb1_H0411"
        sqlSel = sqlSel & ",sum(H0412) as tb1_H0412"
        sqlSel = sqlSel & ",sum(H0421) as tb1_H0421"
        sqlSel = sqlSel & ",sum(H0422) as tb1_H0422"
        sqlSel = sqlSel & ",sum(H0461) as tb1_H0461"
        sqlSel = sqlSel & ",sum(H0511) as tb1_H0511"
        sqlSel = sqlSel & ",sum(H0521) as tb1_H0521"
        sqlSel = sqlSel & " from HENY11 as tb1"
        ' HCD is limited to 1 to 299, since the literal 001 compares as 1. This keeps HCD 999
        ' summary rows out of the sums. The correlated subquery keeps only HCDs whose 報告マスタ row
        ' for the same TCD has H_ADD = 1. A detail row with no matching 報告マスタ row compares NULL
        ' and is dropped. gﾈﾝﾄﾞ is quoted but the TCD value is not, so TCD is compared as a
        ' number.
        sqlSel = sqlSel & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  tb1.HCD between 001 and 299  and   (select H_ADD from 報告マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  group by nendo, tcd;"

        Try

            ' Must come before the delete on the next line. That delete removes every HENY11公 row
            ' for this gﾈﾝﾄﾞ, including the HCD 999 row whose H0081 is read here. Swapping the two
            ' lines would lose the value.
            H0081 = Refer2("HENY11公", "H0081", "NENDO = '" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = 999", "")

            ' The delete condition names only NENDO. Rows of every TCD for that year are therefore
            ' removed, not just the current gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.
            db.ExecuteSql(sqlDel)
            rs = db.ExecuteSql2(sqlSel)

            ' An aggregate grouped by NENDO and TCD returns no row when no detail row qualifies.
            ' In that case nothing is inserted, yet the delete has already run and blnRet still
            ' becomes True.
            If rs.HasRows Then

                '読込
                rs.Read()

                ' Option Strict Off lets each column be converted implicitly to Decimal. A SUM
                ' that comes back as DBNull (all inputs NULL) fails that conversion and surfaces
                ' through the Catch.
                H0051 = rs("tb1_H0051")
                H0052 = rs("tb1_H0052")
                H0061 = rs("tb1_H0061")
                H0062 = rs("tb1_H0062")
                H0111 = rs("tb1_H0111")
                H0112 = rs("tb1_H0112")
                H0121 = rs("tb1_H0121")
                H0122 = rs("tb1_H0122")
                H0161 = rs("tb1_H0161")
                H0211 = rs("tb1_H0211")
                H0212 = rs("tb1_H0212")
                H0221 = rs("tb1_H0221")
                H0222 = rs("tb1_H0222")
                H0261 = rs("tb1_H0261")
                H0311 = rs("tb1_H0311")
                H0312 = rs("tb1_H0312")
                H0321 = rs("tb1_H0321")
                H0322 = rs("tb1_H0322")
                H0361 = rs("tb1_H0361")
                H0411 = rs("tb1_H0411")
                H0412 = rs("tb1_H0412")
                H0421 = rs("tb1_H0421")
                H0422 = rs("tb1_H0422")
                H0461 = rs("tb1_H0461")
                H0511 = rs("tb1_H0511")
                H0521 = rs("tb1_H0521")
                H0193 = rs("tb1_TCD")
                ' The values 999 and 0 are literals in the insert. This variable only feeds the
                ' Refer2 conditions.
                HCD = 999

                ' Each pair yields a net of first minus second. For example, H0111 = 500 and H0112
                ' = 200 give H0113 = 300. H0121 = 80 and H0122 = 30 give H0123 = 50, so H0133 =
                ' 350.
                H0053 = H0051 - H0052
                H0063 = H0061 - H0062
                H0113 = H0111 - H0112
                H0123 = H0121 - H0122
                H0133 = H0113 + H0123
                ' The ratio comes from column H0193 of HENY091公 for the same NENDO, TCD and HCD
                ' 999. Groups 02x, 03x and 04x each read the same column from their own table:
                ' HENY0912公, HENY0913公 and HENY0914公.
                H0134 = Refer2("HENY091公", "H0193", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & HCD, "")
                ' Share = difference total × ratio, rounded to a whole number with cm.Round mode
                ' AwayFromZero. Example: 120 × 0.5 = 60.
                H0135 = cm.Round(H0133 * H0134, 0, MidpointRounding.AwayFromZero)
                ' This is 32 percent of H0161. For example, 1234 × 32 / 100 = 394.88 before
                ' cm.Round is applied with 0 digits and MidpointRounding.AwayFromZero.
                H0162 = cm.Round(H0161 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                ' Groups 02x, 03x and 04x repeat the 01x pattern exactly: two nets, their total, a
                ' looked-up ratio, the share, and the 32 percent figure. A change to one group's
                ' formula usually has to be mirrored in the other three.
                H0213 = H0211 - H0212
                H0223 = H0221 - H0222
                H0233 = H0213 + H0223
                H0234 = Refer2("HENY0912公", "H0193", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & HCD, "")
                H0235 = cm.Round(H0233 * H0234, 0, MidpointRounding.AwayFromZero)
                H0262 = cm.Round(H0261 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                H0313 = H0311 - H0312
                H0323 = H0321 - H0322
                H0333 = H0313 + H0323
                H0334 = Refer2("HENY0913公", "H0193", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & HCD, "")
                H0335 = cm.Round(H0333 * H0334, 0, MidpointRounding.AwayFromZero)
                H0362 = cm.Round(H0361 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                H0413 = H0411 - H0412
                H0423 = H0421 - H0422
                H0433 = H0413 + H0423
                H0434 = Refer2("HENY0914公", "H0193", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & HCD, "")
                H0435 = cm.Round(H0433 * H0434, 0, MidpointRounding.AwayFromZero)
                H0462 = cm.Round(H0461 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                ' H0512 and H0522 are not read from the query. They are rebuilt as the sum of the
                ' second values of the four groups. For example, second values 200, 100, 50 and 25
                ' give H0512 = 375, and with H0511 = 1000, H0513 = 625.
                H0512 = H0112 + H0212 + H0312 + H0412
                H0513 = H0511 - H0512
                H0522 = H0122 + H0222 + H0322 + H0422
                H0523 = H0521 - H0522
                H0533 = H0513 + H0523
                ' This is the total of the four group shares. It is later divided by H0533 to give
                ' the H0534 ratio.
                H0535 = H0135 + H0235 + H0335 + H0435

                'HENY11公
                sqlIns = "insert into HENY11公("
                ' The column list and the values list below are matched purely by position.
                ' Adding, removing or reordering a column means editing both lists in the same
                ' place, or values land in the wrong columns.
                sqlIns = sqlIns & "  NENDO"           '年度
                sqlIns = sqlIns & " ,TUKI"            '月
                sqlIns = sqlIns & " ,TCD"             '都道府県番号
                sqlIns = sqlIns & " ,HCD"
                sqlIns = sqlIns & " ,DIV"
                sqlIns = sqlIns & " ,CHKKEY"          'キー
                sqlIns = sqlIns & " ,H0051"
                sqlIns = sqlIns & " ,H0052"
                sqlIns = sqlIns & " ,H0053"
                sqlIns = sqlIns & " ,H0061"
                sqlIns = sqlIns & " ,H0062"
                sqlIns = sqlIns & " ,H0063"
                sqlIns = sqlIns & " ,H0071"
                sqlIns = sqlIns & " ,H0072"
                sqlIns = sqlIns & " ,H0073"
                sqlIns = sqlIns & " ,H0081"
                sqlIns = sqlIns & " ,H0082"
                sqlIns = sqlIns & " ,H0111"
                sqlIns = sqlIns & " ,H0112"
                sqlIns = sqlIns & " ,H0113"
                sqlIns = sqlIns & " ,H0121"
                sqlIns = sqlIns & " ,H0122"
                sqlIns = sqlIns & " ,H0123"
                sqlIns = sqlIns & " ,H0131"
                sqlIns = sqlIns & " ,H0132"
                sqlIns = sqlIns & " ,H0133"
                sqlIns = sqlIns & " ,H0134"
                sqlIns = sqlIns & " ,H0135"
                sqlIns = sqlIns & " ,H0161"
                sqlIns = sqlIns & " ,H0162"
                sqlIns = sqlIns & " ,H0211"
                sqlIns = sqlIns & " ,H0212"
                sqlIns = sqlIns & " ,H0213"
                sqlIns = sqlIns & " ,H0221"
                sqlIns = sqlIns & " ,H0222"
                sqlIns = sqlIns & " ,H0223"
                sqlIns = sqlIns & " ,H0231"
                sqlIns = sqlIns & " ,H0232"
                sqlIns = sqlIns & " ,H0233"
                sqlIns = sqlIns & " ,H0234"
                sqlIns = sqlIns & " ,H0235"
                sqlIns = sqlIns & " ,H0261"
                sqlIns = sqlIns & " ,H0262"
                sqlIns = sqlIns & " ,H0311"
                sqlIns = sqlIns & " ,H0312"
                sqlIns = sqlIns & " ,H0313"
                sqlIns = sqlIns & " ,H0321"
                sqlIns = sqlIns & " ,H0322"
                sqlIns = sqlIns & " ,H0323"
                sqlIns = sqlIns & " ,H0331"
                sqlIns = sqlIns & " ,H0332"
                sqlIns = sqlIns & " ,H0333"
                sqlIns = sqlIns & " ,H0334"
                sqlIns = sqlIns & " ,H0335"
                sqlIns = sqlIns & " ,H0361"
                sqlIns = sqlIns & " ,H0362"
                sqlIns = sqlIns & " ,H0411"
                sqlIns = sqlIns & " ,H0412"
                sqlIns = sqlIns & " ,H0413"
                sqlIns = sqlIns & " ,H0421"
                sqlIns = sqlIns & " ,H0422"
                sqlIns = sqlIns & " ,H0423"
                sqlIns = sqlIns & " ,H0431"
                sqlIns = sqlIns & " ,H0432"
                sqlIns = sqlIns & " ,H0433"
                sqlIns = sqlIns & " ,H0434"
                sqlIns = sqlIns & " ,H0435"
                sqlIns = sqlIns & " ,H0461"
                sqlIns = sqlIns & " ,H0462"
                sqlIns = sqlIns & " ,H0511"
                sqlIns = sqlIns & " ,H0512"
                sqlIns = sqlIns & " ,H0513"
                sqlIns = sqlIns & " ,H0521"
                sqlIns = sqlIns & " ,H0522"
                sqlIns = sqlIns & " ,H0523"
                sqlIns = sqlIns & " ,H0531"
                sqlIns = sqlIns & " ,H0532"
                sqlIns = sqlIns & " ,H0533"
                sqlIns = sqlIns & " ,H0534"
                sqlIns = sqlIns & " ,H0535"
                sqlIns = sqlIns & " ,H0561"
                sqlIns = sqlIns & " ,H0562"
                sqlIns = sqlIns & " ,SEL"
                sqlIns = sqlIns & " ,CDATE"           '作成日時
                sqlIns = sqlIns & ")"

                sqlIns = sqlIns & " values("
                sqlIns = sqlIns & " '" & rs("tb1_NENDO") & "'"
                ' TUKI is left NULL, since this row covers the whole year.
                sqlIns = sqlIns & ",null"
                sqlIns = sqlIns & "," & rs("tb1_TCD")
                sqlIns = sqlIns & "," & 999
                sqlIns = sqlIns & "," & 0
                ' CHKKEY is built from the first four characters of NENDO, then "000000", then TCD
                ' padded to two digits, then "99900". For example, TCD 7 contributes "07", giving
                ' a 17-character key. A TCD of 100 or more adds a digit. Substring(0, 4) throws if
                ' NENDO is shorter than four characters.
                sqlIns = sqlIns & ",'" & rs("tb1_NENDO").ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", CInt(rs("tb1_TCD"))) & "99900'"
                sqlIns = sqlIns & "," & rs("tb1_H0051")
                sqlIns = sqlIns & "," & rs("tb1_H0052")
                sqlIns = sqlIns & "," & H0053
                sqlIns = sqlIns & "," & rs("tb1_H0061")
                sqlIns = sqlIns & "," & rs("tb1_H0062")
                sqlIns = sqlIns & "," & H0063
                ' H0071 to H0073 are computed inline. In VB, + binds tighter than &, so each sum
                ' is formed before it is appended to the comma.
                sqlIns = sqlIns & "," & H0051 + H0061
                sqlIns = sqlIns & "," & H0052 + H0062
                sqlIns = sqlIns & "," & H0053 + H0063
                sqlIns = sqlIns & "," & H0081
                ' H0082 is half of the carried-over H0081. For example, 125 gives 62.5, which is
                ' then passed to cm.Round with 0 digits.
                sqlIns = sqlIns & "," & cm.Round(H0081 * 1 / 2, 0, MidpointRounding.AwayFromZero)
                sqlIns = sqlIns & "," & rs("tb1_H0111")
                sqlIns = sqlIns & "," & rs("tb1_H0112")
                sqlIns = sqlIns & "," & H0113
                sqlIns = sqlIns & "," & rs("tb1_H0121")
                sqlIns = sqlIns & "," & rs("tb1_H0122")
                sqlIns = sqlIns & "," & H0123
                ' H0131 and H0132 add the raw first and second values of the two subgroups. H0133
                ' adds their nets, so H0133 = H0131 − H0132.
                sqlIns = sqlIns & "," & H0111 + H0121
                sqlIns = sqlIns & "," & H0112 + H0122
                sqlIns = sqlIns & "," & H0133
                sqlIns = sqlIns & "," & H0134
                sqlIns = sqlIns & "," & H0135
                sqlIns = sqlIns & "," & rs("tb1_H0161")
                sqlIns = sqlIns & "," & H0162
                sqlIns = sqlIns & "," & rs("tb1_H0211")
                sqlIns = sqlIns & "," & rs("tb1_H0212")
                sqlIns = sqlIns & "," & H0213
                sqlIns = sqlIns & "," & rs("tb1_H0221")
                sqlIns = sqlIns & "," & rs("tb1_H0222")
                sqlIns = sqlIns & "," & H0223
                sqlIns = sqlIns & "," & H0211 + H0221
                sqlIns = sqlIns & "," & H0212 + H0222
                sqlIns = sqlIns & "," & H0233
                sqlIns = sqlIns & "," & H0234
                sqlIns = sqlIns & "," & H0235
                sqlIns = sqlIns & "," & rs("tb1_H0261")
                sqlIns = sqlIns & "," & H0262
                sqlIns = sqlIns & "," & rs("tb1_H0311")
                sqlIns = sqlIns & "," & rs("tb1_H0312")
                sqlIns = sqlIns & "," & H0313
                sqlIns = sqlIns & "," & rs("tb1_H0321")
                sqlIns = sqlIns & "," & rs("tb1_H0322")
                sqlIns = sqlIns & "," & H0323
                sqlIns = sqlIns & "," & H0311 + H0321
                sqlIns = sqlIns & "," & H0312 + H0322
                sqlIns = sqlIns & "," & H0333
                sqlIns = sqlIns & "," & H0334
                sqlIns = sqlIns & "," & H0335
                sqlIns = sqlIns & "," & rs("tb1_H0361")
                sqlIns = sqlIns & "," & H0362
                sqlIns = sqlIns & "," & rs("tb1_H0411")
                sqlIns = sqlIns & "," & rs("tb1_H0412")
                sqlIns = sqlIns & "," & H0413
                sqlIns = sqlIns & "," & rs("tb1_H0421")
                sqlIns = sqlIns & "," & rs("tb1_H0422")
                sqlIns = sqlIns & "," & H0423
                sqlIns = sqlIns & "," & H0411 + H0421
                sqlIns = sqlIns & "," & H0412 + H0422
                sqlIns = sqlIns & "," & H0433
                sqlIns = sqlIns & "," & H0434
                sqlIns = sqlIns & "," & H0435
                sqlIns = sqlIns & "," & rs("tb1_H0461")
                sqlIns = sqlIns & "," & H0462
                sqlIns = sqlIns & "," & rs("tb1_H0511")
                sqlIns = sqlIns & "," & H0512
                sqlIns = sqlIns & "," & H0513
                sqlIns = sqlIns & "," & rs("tb1_H0521")
                sqlIns = sqlIns & "," & H0522
                sqlIns = sqlIns & "," & H0523
                sqlIns = sqlIns & "," & H0511 + H0521
                sqlIns = sqlIns & "," & H0512 + H0522
                sqlIns = sqlIns & "," & H0533
                ' H0534 is the share total over the net total, passed with 4 digits. For example,
                ' 350 / 1000 = 0.35. If() evaluates only the chosen branch, so a zero H0533 yields
                ' 0 rather than a Decimal division by zero.
                sqlIns = sqlIns & "," & cm.Round(If(H0533 = 0, 0, H0535 / H0533), 4, MidpointRounding.AwayFromZero)
                sqlIns = sqlIns & "," & H0535
                ' H0561 and H0562 total the four raw 0x61 values and the four 32 percent figures.
                sqlIns = sqlIns & "," & H0161 + H0261 + H0361 + H0461
                sqlIns = sqlIns & "," & H0162 + H0262 + H0362 + H0462
                sqlIns = sqlIns & "," & 0
                ' Now is turned into text by VB's Date-to-String conversion, so the literal's
                ' format follows the machine's culture settings.
                sqlIns = sqlIns & ",'" & Now & "'"                        '登録日時
                sqlIns = sqlIns & ");"

                db.ExecuteSql(sqlIns)

            End If

            blnRet = True

        Catch ex As Exception
            ' The function name is prefixed to the message and the original exception is kept as
            ' InnerException. Callers must catch this rather than test for False.
            Throw New Exception("H10公集1 " & ex.Message, ex)
        Finally
            ' Runs on every path. The Nothing check covers failures in Refer2 or the delete,
            ' before the reader is assigned.
            If rs IsNot Nothing Then
                rs.Dispose()
            End If
        End Try

        Return (blnRet)

    End Function

End Class
