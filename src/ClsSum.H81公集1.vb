' Sums the HENY091 rows of one NENDO and TCD into a single row and inserts it into HENY091公 with
' HCD 999. H81公集1 runs one grouped SELECT filtered by the globals gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' reads its single result row. It copies most sums straight across, and derives the columns ending
' in 3 plus the subtotal, total and ratio columns by arithmetic on those sums. H0001 comes from
' the 基礎率 table through Refer2. Database work goes through the members db and cm: db.ExecuteSql2
' opens the reader, and db.ExecuteSql runs the insert before the reader is disposed.
Imports System.Data.Odbc

Partial Public Class ClsSum

    ''' <summary>
    ''' H81公集計処理
    ''' </summary>
    Public Function H81公集1() As Boolean

        ' Starts as Nothing so the Finally block can tell whether ExecuteSql2 ever returned a
        ' reader before something threw.
        Dim dbDataReader As OdbcDataReader = Nothing
        ' Becomes True only after the whole Try body finishes, and the Catch rethrows, so a caller
        ' sees either True or an exception.
        Dim rtn As Boolean = False
        Dim strSQL As String
        ' Every summed column is given a tb1_ alias, and every dbDataReader lookup below uses
        ' those aliases, so renaming an alias means changing each lookup that names it.
        strSQL = "select "
        strSQL &= " NENDO as tb1_NENDO "
        strSQL &= ",TCD   as tb1_TCD "
        ' The select list leaves out H0001, the columns ending in 3, and H0061 to H0063, H0121 to
        ' H0123, H0151, H0152, H0181, H0182 and H0191 to H0193, because the insert computes those
        ' values rather than summing them.
        strSQL &= ",sum(H0011) as tb1_H0011"
        strSQL &= ",sum(H0012) as tb1_H0012"
        strSQL &= ",sum(H0014) as tb1_H0014"
        strSQL &= ",sum(H0015) as tb1_H0015"
        strSQL &= ",sum(H0016) as tb1_H0016"
        strSQL &= ",sum(H0017) as tb1_H0017"
        strSQL &= ",sum(H0018) as tb1_H0018"
        strSQL &= ",sum(H0019) as tb1_H0019"
        strSQL &= ",sum(H0021) as tb1_H0021"
        strSQL &= ",sum(H0022) as tb1_H0022"
        strSQL &= ",sum(H0023) as tb1_H0023"
        strSQL &= ",sum(H0024) as tb1_H0024"
        strSQL &= ",sum(H0025) as tb1_H0025"
        strSQL &= ",sum(H0026) as tb1_H0026"
        strSQL &= ",sum(H0027) as tb1_H0027"
        strSQL &= ",sum(H0028) as tb1_H0028"
        strSQL &= ",sum(H0029) as tb1_H0029"
        strSQL &= ",sum(H0031) as tb1_H0031"
        strSQL &= ",sum(H0032) as tb1_H0032"
        strSQL &= ",sum(H0034) as tb1_H0034"
        strSQL &= ",sum(H0035) as tb1_H0035"
        strSQL &= ",sum(H0036) as tb1_H0036"
        strSQL &= ",sum(H0037) as tb1_H0037"
        strSQL &= ",sum(H0038) as tb1_H0038"
        strSQL &= ",sum(H0039) as tb1_H0039"
        strSQL &= ",sum(H0041) as tb1_H0041"
        strSQL &= ",sum(H0042) as tb1_H0042"
        strSQL &= ",sum(H0043) as tb1_H0043"
        strSQL &= ",sum(H0044) as tb1_H0044"
        strSQL &= ",sum(H0045) as tb1_H0045"
        strSQL &= ",sum(H0046) as tb1_H0046"
        strSQL &= ",sum(H0047) as tb1_H0047"
        strSQL &= ",sum(H0048) as tb1_H0048"
        strSQL &= ",sum(H0049) as tb1_H0049"
        strSQL &= ",sum(H0051) as tb1_H0051"
        strSQL &= ",sum(H0052) as tb1_H0052"
        strSQL &= ",sum(H0054) as tb1_H0054"
        strSQL &= ",sum(H0055) as tb1_H0055"
        strSQL &= ",sum(H0056) as tb1_H0056"
        strSQL &= ",sum(H0057) as tb1_H0057"
        strSQL &= ",sum(H0058) as tb1_H0058"
        strSQL &= ",sum(H0059) as tb1_H0059"
        strSQL &= ",sum(H0071) as tb1_H0071"
        strSQL &= ",sum(H0072) as tb1_H0072"
        strSQL &= ",sum(H0074) as tb1_H0074"
        strSQL &= ",sum(H0075) as tb1_H0075"
        strSQL &= ",sum(H0077) as tb1_H0077"
        strSQL &= ",sum(H0078) as tb1_H0078"
        strSQL &= ",sum(H0081) as tb1_H0081"
        strSQL &= ",sum(H0082) as tb1_H0082"
        strSQL &= ",sum(H0083) as tb1_H0083"
        strSQL &= ",sum(H0084) as tb1_H0084"
        strSQL &= ",sum(H0085) as tb1_H0085"
        strSQL &= ",sum(H0087) as tb1_H0087"
        strSQL &= ",sum(H0088) as tb1_H0088"
        strSQL &= ",sum(H0091) as tb1_H0091"
        strSQL &= ",sum(H0092) as tb1_H0092"
        strSQL &= ",sum(H0094) as tb1_H0094"
        strSQL &= ",sum(H0095) as tb1_H0095"
        strSQL &= ",sum(H0097) as tb1_H0097"
        strSQL &= ",sum(H0098) as tb1_H0098"
        strSQL &= ",sum(H0101) as tb1_H0101"
        strSQL &= ",sum(H0102) as tb1_H0102"
        strSQL &= ",sum(H0103) as tb1_H0103"
        strSQL &= ",sum(H0104) as tb1_H0104"
        strSQL &= ",sum(H0105) as tb1_H0105"
        strSQL &= ",sum(H0107) as tb1_H0107"
        strSQL &= ",sum(H0108) as tb1_H0108"
        strSQL &= ",sum(H0111) as tb1_H0111"
        strSQL &= ",sum(H0112) as tb1_H0112"
        strSQL &= ",sum(H0114) as tb1_H0114"
        strSQL &= ",sum(H0115) as tb1_H0115"
        strSQL &= ",sum(H0117) as tb1_H0117"
        strSQL &= ",sum(H0118) as tb1_H0118"
        strSQL &= ",sum(H0131) as tb1_H0131"
        strSQL &= ",sum(H0132) as tb1_H0132"
        strSQL &= ",sum(H0134) as tb1_H0134"
        strSQL &= ",sum(H0135) as tb1_H0135"
        strSQL &= ",sum(H0136) as tb1_H0136"
        strSQL &= ",sum(H0137) as tb1_H0137"
        strSQL &= ",sum(H0138) as tb1_H0138"
        strSQL &= ",sum(H0139) as tb1_H0139"
        strSQL &= ",sum(H0141) as tb1_H0141"
        strSQL &= ",sum(H0142) as tb1_H0142"
        strSQL &= ",sum(H0144) as tb1_H0144"
        strSQL &= ",sum(H0145) as tb1_H0145"
        strSQL &= ",sum(H0146) as tb1_H0146"
        strSQL &= ",sum(H0147) as tb1_H0147"
        strSQL &= ",sum(H0148) as tb1_H0148"
        strSQL &= ",sum(H0149) as tb1_H0149"
        strSQL &= ",sum(H0161) as tb1_H0161"
        strSQL &= ",sum(H0162) as tb1_H0162"
        strSQL &= ",sum(H0164) as tb1_H0164"
        strSQL &= ",sum(H0165) as tb1_H0165"
        strSQL &= ",sum(H0166) as tb1_H0166"
        strSQL &= ",sum(H0167) as tb1_H0167"
        strSQL &= ",sum(H0168) as tb1_H0168"
        strSQL &= ",sum(H0171) as tb1_H0171"
        strSQL &= ",sum(H0172) as tb1_H0172"
        strSQL &= ",sum(H0174) as tb1_H0174"
        strSQL &= ",sum(H0175) as tb1_H0175"
        strSQL &= ",sum(H0176) as tb1_H0176"
        strSQL &= ",sum(H0177) as tb1_H0177"
        strSQL &= ",sum(H0178) as tb1_H0178"

        ' Reads the detail table HENY091 under the alias tb1, which the correlated subquery in the
        ' WHERE clause refers to.
        strSQL &= " from HENY091 as tb1"
        ' NENDO is compared as quoted text and TCD as a bare number. HCD 001 to 299 is read as the
        ' numeric range 1 to 299. The subquery keeps only HCD rows whose 報告マスタ row for the same
        ' TCD and HCD has H_ADD = 1. Both grouping keys are fixed by the filter, so the result has
        ' at most one row, and none when nothing matches.
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  tb1.HCD between 001 and 299 " _
                & " and   (select H_ADD from 報告マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " _
            & " group by nendo, tcd;"

        ' Everything from the query through the insert sits in one Try, so a failure at any step
        ' reaches the same Catch and the reader is still disposed.
        Try
            ' The returned reader stays open until the Finally block, so it is still open while
            ' the insert below runs.
            dbDataReader = db.ExecuteSql2(strSQL)
            ' With no matching rows nothing is inserted, yet the method still reaches rtn = True,
            ' so an empty year and TCD counts as success.
            If dbDataReader.HasRows Then
                ' A single Read is enough because the grouping on fixed NENDO and TCD yields at
                ' most one row.
                dbDataReader.Read()
                ' CDec turns each sum into a Decimal. If every contributing value of a column is
                ' null, its sum is DBNull, and CDec on DBNull throws InvalidCastException, which
                ' ends in the Catch.
                Dim 検査機関数_未受検数 As Decimal = CDec(dbDataReader("tb1_H0011"))
                Dim 検査機関数_受検数男 As Decimal = CDec(dbDataReader("tb1_H0012"))
                Dim 組織数 As Decimal = CDec(dbDataReader("tb1_H0014"))
                Dim 指導に従っている組織数 As Decimal = CDec(dbDataReader("tb1_H0015"))
                Dim 検診精度管理_その他 As Decimal = CDec(dbDataReader("tb1_H0016"))
                Dim 被験者登録制度_有 As Decimal = CDec(dbDataReader("tb1_H0019"))
                Dim 個別医療機関数_有 As Decimal = CDec(dbDataReader("tb1_H0021"))
                Dim 医療機関等からの要請によるもの As Decimal = CDec(dbDataReader("tb1_H0022"))
                Dim 市町村への要請によりの要請によるも As Decimal = CDec(dbDataReader("tb1_H0023"))
                Dim 便潜血検査に関する陽性反応的中度調査 As Decimal = CDec(dbDataReader("tb1_H0024"))
                Dim その他 As Decimal = CDec(dbDataReader("tb1_H0025"))
                '1
                Dim 直積後の要精検者数_総数 As Decimal = CDec(dbDataReader("tb1_H0026"))
                Dim 直積後の要精検者数_計 As Decimal = CDec(dbDataReader("tb1_H0027"))
                Dim 直積後の要精検者数_男 As Decimal = CDec(dbDataReader("tb1_H0028"))
                Dim 直積後の要精検者数_再掲65歳以上 As Decimal = CDec(dbDataReader("tb1_H0029"))
                Dim 前立腺用陽性使数_総数 As Decimal = CDec(dbDataReader("tb1_H0031"))
                Dim 前立腺用陽性使数_計 As Decimal = CDec(dbDataReader("tb1_H0032"))
                '1
                Dim 精検受診者数_総数 As Decimal = CDec(dbDataReader("tb1_H0034"))
                Dim 精検受診者数_計 As Decimal = CDec(dbDataReader("tb1_H0035"))
                Dim 精検受診者数_男 As Decimal = CDec(dbDataReader("tb1_H0036"))
                Dim 精検受診者数_再掲65歳以上 As Decimal = CDec(dbDataReader("tb1_H0039"))
                Dim がん疑いの人数_計 As Decimal = CDec(dbDataReader("tb1_H0041"))
                Dim がん疑いの人数_男 As Decimal = CDec(dbDataReader("tb1_H0042"))
                Dim その他のがんその他の人数_前立腺 As Decimal = CDec(dbDataReader("tb1_H0043"))
                Dim その他のがんその他の人数_再掲65歳以上 As Decimal = CDec(dbDataReader("tb1_H0044"))
                '1
                Dim 内訳総数_胃がん総数 As Decimal = CDec(dbDataReader("tb1_H0045"))
                Dim 内訳総数_大腸がん総数 As Decimal = CDec(dbDataReader("tb1_H0046"))
                Dim 内訳総数_肺がん総数 As Decimal = CDec(dbDataReader("tb1_H0047"))
                Dim 内訳総数_子宮頚がん総数 As Decimal = CDec(dbDataReader("tb1_H0048"))
                Dim 内訳総数_乳がん総数 As Decimal = CDec(dbDataReader("tb1_H0049"))
                Dim 内訳総数_前立腺がん総数 As Decimal = CDec(dbDataReader("tb1_H0051"))
                Dim 内訳総数_その他総数 As Decimal = CDec(dbDataReader("tb1_H0052"))
                Dim 内訳計_胃がん計 As Decimal = CDec(dbDataReader("tb1_H0054"))
                Dim 内訳計_大腸がん計 As Decimal = CDec(dbDataReader("tb1_H0055"))
                Dim 内訳計_肺がん計 As Decimal = CDec(dbDataReader("tb1_H0056"))
                Dim 内訳計_前立腺がん計 As Decimal = CDec(dbDataReader("tb1_H0059"))
                Dim 内訳計_その他計 As Decimal = CDec(dbDataReader("tb1_H0071"))
                Dim 内訳計_進行がん含計 As Decimal = CDec(dbDataReader("tb1_H0072"))
                Dim 内訳再掲65歳以上_胃がん計 As Decimal = CDec(dbDataReader("tb1_H0074"))
                Dim 内訳再掲65歳以上_大腸がん計 As Decimal = CDec(dbDataReader("tb1_H0075"))
                Dim 内訳再掲65歳以上_乳がん計 As Decimal = CDec(dbDataReader("tb1_H0081"))
                Dim 内訳再掲65歳以上_前立腺がん計 As Decimal = CDec(dbDataReader("tb1_H0082"))
                Dim 内訳再掲65歳以上_その他計 As Decimal = CDec(dbDataReader("tb1_H0083"))
                Dim 内訳再掲65歳以上_進行がん含計 As Decimal = CDec(dbDataReader("tb1_H0084"))
                Dim がん未精検_総数 As Decimal = CDec(dbDataReader("tb1_H0085"))
                Dim がん未精検_65歳以上 As Decimal = CDec(dbDataReader("tb1_H0087"))
                Dim 進行がん疑計 As Decimal = CDec(dbDataReader("tb1_H0088"))
                Dim H13超早期がん_胃 As Decimal = CDec(dbDataReader("tb1_H0091"))
                Dim H14超早期_65未満 As Decimal = CDec(dbDataReader("tb1_H0092"))
                Dim H14超早期がん_65歳以上 As Decimal = CDec(dbDataReader("tb1_H0094"))
                Dim H14進行がん疑い_大腸 As Decimal = CDec(dbDataReader("tb1_H0095"))
                Dim H14進行がん疑い_肺_再掲65歳以上 As Decimal = CDec(dbDataReader("tb1_H0101"))
                Dim 子宮頚_上皮内がん_65未満 As Decimal = CDec(dbDataReader("tb1_H0102"))
                Dim 子宮頚_上皮内がん_65歳以上 As Decimal = CDec(dbDataReader("tb1_H0103"))
                Dim 子宮頚_浸潤がん_65未満 As Decimal = CDec(dbDataReader("tb1_H0104"))
                Dim 子宮頚_浸潤がん_65歳以上 As Decimal = CDec(dbDataReader("tb1_H0105"))
                Dim 乳_非触知_65未満 As Decimal = CDec(dbDataReader("tb1_H0107"))
                Dim 乳_非触知_65歳以上 As Decimal = CDec(dbDataReader("tb1_H0108"))
                Dim 乳_触知_65未満 As Decimal = CDec(dbDataReader("tb1_H0111"))
                Dim 乳_触知_65歳以上 As Decimal = CDec(dbDataReader("tb1_H0112"))
                Dim 前立腺_超早期_65未満 As Decimal = CDec(dbDataReader("tb1_H0114"))
                Dim 前立腺_超早期_65歳以上 As Decimal = CDec(dbDataReader("tb1_H0115"))
                '2
                Dim H05異常なし_総数 As Decimal = CDec(dbDataReader("tb1_H0131"))
                Dim H05異常なし_計 As Decimal = CDec(dbDataReader("tb1_H0132"))
                Dim H05異常なしました_男 As Decimal = CDec(dbDataReader("tb1_H0134"))
                Dim H05異常なし_再掲65歳以上 As Decimal = CDec(dbDataReader("tb1_H0135"))
                Dim 良性疾患発見数_総数 As Decimal = CDec(dbDataReader("tb1_H0136"))
                Dim 良性疾患発見数_再掲65歳以上 As Decimal = CDec(dbDataReader("tb1_H0139"))
                Dim 治療を必要とする方_総数 As Decimal = CDec(dbDataReader("tb1_H0141"))
                Dim 治療を必要とする方_計 As Decimal = CDec(dbDataReader("tb1_H0142"))
                Dim 治療を必要とする方_男 As Decimal = CDec(dbDataReader("tb1_H0144"))
                Dim 治療を必要とする_再掲65歳以上 As Decimal = CDec(dbDataReader("tb1_H0145"))
                Dim 子宮腫場患者数_総数 As Decimal = CDec(dbDataReader("tb1_H0146"))
                Dim 経過観察対象者 As Decimal = CDec(dbDataReader("tb1_H0149"))
                '3
                Dim 異常なし_総数 As Decimal = CDec(dbDataReader("tb1_H0161"))
                Dim 異常なし_計 As Decimal = CDec(dbDataReader("tb1_H0162"))
                Dim 異常なし_男 As Decimal = CDec(dbDataReader("tb1_H0164"))
                Dim 異常なし_再掲65歳以上 As Decimal = CDec(dbDataReader("tb1_H0165"))
                Dim 治療を必要とする方3_総数 As Decimal = CDec(dbDataReader("tb1_H0166"))
                '4
                Dim がん発見数_総数 As Decimal = CDec(dbDataReader("tb1_H0171"))
                Dim がん発見数_計 As Decimal = CDec(dbDataReader("tb1_H0172"))
                Dim がん発見数_未発見 As Decimal = CDec(dbDataReader("tb1_H0174"))
                Dim がん発見数_65歳以上 As Decimal = CDec(dbDataReader("tb1_H0175"))
                Dim がん発見数_再掲他機関 As Decimal = CDec(dbDataReader("tb1_H0176"))
                Dim 都道府県コード As Decimal = CDec(dbDataReader("tb1_TCD"))

                Dim 受診率_分母 As Decimal = 999
                ' The value for H0001 comes from the 基礎率 row for the same year with 区分コード 01, not
                ' from the facility sums. It is rounded through cm.Round with 4 and ToEven before it is
                ' written.
                Dim 受診率_分子 As Decimal = cm.Round(Refer2("基礎率", "率", _
                                                          "年度 = '" & gﾈﾝﾄﾞ & "' " _
                                                          & "And 区分コード = 01", ""), 4, MidpointRounding.ToEven)


                ' This second batch is read after the H0001 lookup. Each value here is used both
                ' as its own column in the insert and as a term of one of the subtotals that
                ' follow.
                Dim 検査機関数_その他 As Decimal = CDec(dbDataReader("tb1_H0017"))
                Dim 医師会からの外部評価の受審者 As Decimal = CDec(dbDataReader("tb1_H0018"))
                Dim 精検受診者数_不明 As Decimal = CDec(dbDataReader("tb1_H0037"))
                Dim 精検受診者数_不明_再掲65歳以上 As Decimal = CDec(dbDataReader("tb1_H0038"))
                Dim その他のがんその他の人数_不明 As Decimal = CDec(dbDataReader("tb1_H0057"))
                Dim その他のがんその他の人数_不明_再掲65歳以上 As Decimal = CDec(dbDataReader("tb1_H0058"))
                ' Adds the summed H0017, H0027, H0037, H0047 and H0057, and the result is written
                ' to H0061. With 5, 10, 2, 8 and 1 it is 26.
                Dim 小計1_7 As Decimal = 検査機関数_その他 + 直積後の要精検者数_計 + 精検受診者数_不明 + 内訳総数_肺がん総数 + その他のがんその他の人数_不明
                ' The matching subtotal for the columns ending in 8: H0018, H0028, H0038, H0048
                ' and H0058, written to H0062.
                Dim 小計1_8 As Decimal = 医師会からの外部評価の受審者 + 直積後の要精検者数_男 + 精検受診者数_不明_再掲65歳以上 + 内訳総数_子宮頚がん総数 + その他のがんその他の人数_不明_再掲65歳以上

                Dim 内訳再掲65歳以上_肺がん計 As Decimal = CDec(dbDataReader("tb1_H0077"))
                Dim 内訳再掲65歳以上_子宮頚がん計 As Decimal = CDec(dbDataReader("tb1_H0078"))
                Dim H14進行がん疑い_65歳以上 As Decimal = CDec(dbDataReader("tb1_H0097"))
                Dim H14進行がん疑い_肺 As Decimal = CDec(dbDataReader("tb1_H0098"))
                Dim 前立腺_臨床病期_65歳未満 As Decimal = CDec(dbDataReader("tb1_H0117"))
                Dim 前立腺_臨床病期_65歳以上 As Decimal = CDec(dbDataReader("tb1_H0118"))
                ' Adds H0077, H0087, H0097, H0107 and H0117, and the result is written to H0121.
                Dim 小計2_7 As Decimal = 内訳再掲65歳以上_肺がん計 + がん未精検_65歳以上 + H14進行がん疑い_65歳以上 + 乳_非触知_65未満 + 前立腺_臨床病期_65歳未満
                ' Adds H0078, H0088, H0098, H0108 and H0118, and the result is written to H0122.
                Dim 小計2_8 As Decimal = 内訳再掲65歳以上_子宮頚がん計 + 進行がん疑計 + H14進行がん疑い_肺 + 乳_非触知_65歳以上 + 前立腺_臨床病期_65歳以上

                Dim 良性疾患発見数_計 As Decimal = CDec(dbDataReader("tb1_H0137"))
                Dim 良性疾患発見数_男 As Decimal = CDec(dbDataReader("tb1_H0138"))
                Dim 子宮腫場患者数_計 As Decimal = CDec(dbDataReader("tb1_H0147"))
                Dim 子宮腫場患者数_男 As Decimal = CDec(dbDataReader("tb1_H0148"))
                ' Adds H0137 and H0147 for H0151. With 12 and 3 it is 15.
                Dim 小計3_7 As Decimal = 良性疾患発見数_計 + 子宮腫場患者数_計
                ' Adds H0138 and H0148 for H0152.
                Dim 小計3_8 As Decimal = 良性疾患発見数_男 + 子宮腫場患者数_男

                Dim 良性疾患発見数3_総数 As Decimal = CDec(dbDataReader("tb1_H0167"))
                Dim 良性疾患発見数3_計 As Decimal = CDec(dbDataReader("tb1_H0168"))
                Dim がん発見数_未検討 As Decimal = CDec(dbDataReader("tb1_H0177"))
                Dim 治療を必要とする方_再掲65歳以上 As Decimal = CDec(dbDataReader("tb1_H0178"))
                ' Adds H0167 and H0177 for H0181.
                Dim 小計4_7 As Decimal = 良性疾患発見数3_総数 + がん発見数_未検討
                ' Adds H0168 and H0178 for H0182.
                Dim 小計4_8 As Decimal = 良性疾患発見数3_計 + 治療を必要とする方_再掲65歳以上

                ' Grand total of the four subtotals built from columns ending in 7, written to
                ' H0191. With subtotals 26, 30, 15 and 9 it is 80. It is also the divisor of the
                ' ratio written to H0193.
                Dim 合計_7 As Decimal = 小計1_7 + 小計2_7 + 小計3_7 + 小計4_7
                ' Grand total of the four subtotals built from columns ending in 8, written to
                ' H0192 and used as the numerator of that ratio.
                Dim 合計_8 As Decimal = 小計1_8 + 小計2_8 + 小計3_8 + 小計4_8

                Dim sql As String
                ' The values are matched to these columns only by position. Adding, removing or
                ' reordering a column here needs the same change at the same place in the values
                ' list that starts below.
                sql = "insert into HENY091公("
                sql &= "  NENDO"
                sql &= " ,TUKI"
                sql &= " ,TCD"
                sql &= " ,HCD"
                sql &= " ,DIV"
                sql &= " ,CHKKEY"
                ' H0001 receives the rounded 受診率_分子 from the 基礎率 lookup rather than a sum.
                sql &= " ,H0001"
                sql &= " ,H0011"
                sql &= " ,H0012"
                sql &= " ,H0013"
                sql &= " ,H0014"
                sql &= " ,H0015"
                sql &= " ,H0016"
                sql &= " ,H0017"
                sql &= " ,H0018"
                sql &= " ,H0019"
                sql &= " ,H0021"
                sql &= " ,H0022"
                sql &= " ,H0023"
                sql &= " ,H0024"
                sql &= " ,H0025"
                sql &= " ,H0026"
                sql &= " ,H0027"
                sql &= " ,H0028"
                sql &= " ,H0029"
                sql &= " ,H0031"
                sql &= " ,H0032"
                sql &= " ,H0033"
                sql &= " ,H0034"
                sql &= " ,H0035"
                sql &= " ,H0036"
                sql &= " ,H0037"
                sql &= " ,H0038"
                sql &= " ,H0039"
                sql &= " ,H0041"
                sql &= " ,H0042"
                sql &= " ,H0043"
                sql &= " ,H0044"
                sql &= " ,H0045"
                sql &= " ,H0046"
                sql &= " ,H0047"
                sql &= " ,H0048"
                sql &= " ,H0049"
                sql &= " ,H0051"
                sql &= " ,H0052"
                sql &= " ,H0053"
                sql &= " ,H0054"
                sql &= " ,H0055"
                sql &= " ,H0056"
                sql &= " ,H0057"
                sql &= " ,H0058"
                sql &= " ,H0059"
                sql &= " ,H0061"
                sql &= " ,H0062"
                sql &= " ,H0063"
                sql &= " ,H0071"
                sql &= " ,H0072"
                sql &= " ,H0073"
                sql &= " ,H0074"
                sql &= " ,H0075"
                sql &= " ,H0077"
                sql &= " ,H0078"
                sql &= " ,H0081"
                sql &= " ,H0082"
                sql &= " ,H0083"
                sql &= " ,H0084"
                sql &= " ,H0085"
                sql &= " ,H0087"
                sql &= " ,H0088"
                sql &= " ,H0091"
                sql &= " ,H0092"
                sql &= " ,H0093"
                sql &= " ,H0094"
                sql &= " ,H0095"
                sql &= " ,H0097"
                sql &= " ,H0098"
                sql &= " ,H0101"
                sql &= " ,H0102"
                sql &= " ,H0103"
                sql &= " ,H0104"
                sql &= " ,H0105"
                sql &= " ,H0107"
                sql &= " ,H0108"
                sql &= " ,H0111"
                sql &= " ,H0112"
                sql &= " ,H0113"
                sql &= " ,H0114"
                sql &= " ,H0115"
                sql &= " ,H0117"
                sql &= " ,H0118"
                sql &= " ,H0121"
                sql &= " ,H0122"
                sql &= " ,H0123"
                sql &= " ,H0131"
                sql &= " ,H0132"
                sql &= " ,H0133"
                sql &= " ,H0134"
                sql &= " ,H0135"
                sql &= " ,H0136"
                sql &= " ,H0137"
                sql &= " ,H0138"
                sql &= " ,H0139"
                sql &= " ,H0141"
                sql &= " ,H0142"
                sql &= " ,H0143"
                sql &= " ,H0144"
                sql &= " ,H0145"
                sql &= " ,H0146"
                sql &= " ,H0147"
                sql &= " ,H0148"
                sql &= " ,H0149"
                sql &= " ,H0151"
                sql &= " ,H0152"
                sql &= " ,H0161"
                sql &= " ,H0162"
                sql &= " ,H0163"
                sql &= " ,H0164"
                sql &= " ,H0165"
                sql &= " ,H0166"
                sql &= " ,H0167"
                sql &= " ,H0168"
                sql &= " ,H0171"
                sql &= " ,H0172"
                sql &= " ,H0173"
                sql &= " ,H0174"
                sql &= " ,H0175"
                sql &= " ,H0176"
                sql &= " ,H0177"
                sql &= " ,H0178"
                sql &= " ,H0181"
                sql &= " ,H0182"
                sql &= " ,H0191"
                sql &= " ,H0192"
                sql &= " ,H0193"
                ' SEL and CDATE close the column list. They get the literal 0 and the current time
                ' at the end of the values list.
                sql &= " ,SEL"
                sql &= " ,CDATE"
                sql &= ")"

                ' Each value is concatenated into the statement as text. Decimals and reader
                ' values are turned into strings by the current culture's conversion before they
                ' reach the database.
                sql &= " values("
                ' NENDO is taken from the result row rather than from gﾈﾝﾄﾞ. The WHERE clause
                ' makes the two match, and the value is quoted because it is compared as text in
                ' the query.
                sql &= " '" & dbDataReader("tb1_NENDO") & "'"
                ' TUKI is always written as null for this aggregate row.
                sql &= ",null"
                ' TCD is written unquoted, matching the numeric comparison used in the query's
                ' filter.
                sql &= "," & dbDataReader("tb1_TCD") & ""
                ' HCD is the literal 999 and DIV the literal 0 for every row this method inserts,
                ' and the same 999 appears again inside CHKKEY.
                sql &= "," & 999 & ""
                sql &= "," & 0 & ""
                ' CHKKEY is the first four characters of NENDO, then "000000", then TCD padded to
                ' at least two digits, then "99900". With NENDO starting "ABCD" and TCD 7 it is
                ' "ABCD0000000799900". A NENDO shorter than four characters makes Substring throw.
                sql &= ",'" & dbDataReader("tb1_NENDO").ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", dbDataReader("tb1_TCD")) & "99900'"
                ' Written into H0001, the seventh column.
                sql &= "," & 受診率_分子 & "" '受診率分子
                sql &= "," & dbDataReader("tb1_H0011") & ""
                sql &= "," & dbDataReader("tb1_H0012") & ""
                ' H0013 is H0011 minus H0012, H0014 and H0015, all as summed. With 100, 30, 20 and
                ' 10 it is 40. Nothing clamps the result, so it can be negative.
                sql &= "," & 検査機関数_未受検数 - 検査機関数_受検数男 - 組織数 - 指導に従っている組織数 & "" 'H0013=計算式
                sql &= "," & dbDataReader("tb1_H0014") & ""
                sql &= "," & dbDataReader("tb1_H0015") & ""
                sql &= "," & dbDataReader("tb1_H0016") & ""
                sql &= "," & 検査機関数_その他 & ""
                sql &= "," & 医師会からの外部評価の受審者 & ""
                sql &= "," & dbDataReader("tb1_H0019") & ""
                sql &= "," & dbDataReader("tb1_H0021") & ""
                sql &= "," & dbDataReader("tb1_H0022") & ""
                sql &= "," & dbDataReader("tb1_H0023") & ""
                sql &= "," & dbDataReader("tb1_H0024") & ""
                sql &= "," & dbDataReader("tb1_H0025") & ""
                sql &= "," & dbDataReader("tb1_H0026") & ""
                sql &= "," & dbDataReader("tb1_H0027") & ""
                sql &= "," & dbDataReader("tb1_H0028") & ""
                sql &= "," & dbDataReader("tb1_H0029") & ""
                sql &= "," & dbDataReader("tb1_H0031") & ""
                sql &= "," & dbDataReader("tb1_H0032") & ""
                ' H0033 is H0031 minus H0032, H0034 and H0035, using the summed values read into
                ' Decimals above.
                sql &= "," & 前立腺用陽性使数_総数 - 前立腺用陽性使数_計 - 精検受診者数_総数 - 精検受診者数_計 & "" 'H0033=計算式
                sql &= "," & dbDataReader("tb1_H0034") & ""
                sql &= "," & dbDataReader("tb1_H0035") & ""
                sql &= "," & dbDataReader("tb1_H0036") & ""
                sql &= "," & 精検受診者数_不明 & ""
                sql &= "," & 精検受診者数_不明_再掲65歳以上 & ""
                sql &= "," & dbDataReader("tb1_H0039") & ""
                sql &= "," & dbDataReader("tb1_H0041") & ""
                sql &= "," & dbDataReader("tb1_H0042") & ""
                sql &= "," & dbDataReader("tb1_H0043") & ""
                sql &= "," & dbDataReader("tb1_H0044") & ""
                sql &= "," & dbDataReader("tb1_H0045") & ""
                sql &= "," & dbDataReader("tb1_H0046") & ""
                sql &= "," & dbDataReader("tb1_H0047") & ""
                sql &= "," & dbDataReader("tb1_H0048") & ""
                sql &= "," & dbDataReader("tb1_H0049") & ""
                sql &= "," & dbDataReader("tb1_H0051") & ""
                sql &= "," & dbDataReader("tb1_H0052") & ""
                ' H0053 is H0051 minus H0052, H0054 and H0055.
                sql &= "," & 内訳総数_前立腺がん総数 - 内訳総数_その他総数 - 内訳計_胃がん計 - 内訳計_大腸がん計 & "" 'H0053=計算式
                sql &= "," & dbDataReader("tb1_H0054") & ""
                sql &= "," & dbDataReader("tb1_H0055") & ""
                sql &= "," & dbDataReader("tb1_H0056") & ""
                sql &= "," & その他のがんその他の人数_不明 & ""
                sql &= "," & その他のがんその他の人数_不明_再掲65歳以上 & ""
                sql &= "," & dbDataReader("tb1_H0059") & ""
                ' H0061 and H0062 take the two subtotals built from the first group of columns
                ' ending in 7 and 8.
                sql &= "," & 小計1_7 & ""
                sql &= "," & 小計1_8 & ""
                ' H0063 is (H0022 + H0026 - H0028) + (H0042 + H0046 - H0048). With 3, 50, 20 and
                ' 4, 10, 6 it gives 33 + 8 = 41.
                sql &= "," & (医療機関等からの要請によるもの + 直積後の要精検者数_総数 - 直積後の要精検者数_男) + (がん疑いの人数_男 + 内訳総数_大腸がん総数 - 内訳総数_子宮頚がん総数) & "" 'H0063=計算式
                sql &= "," & dbDataReader("tb1_H0071") & ""
                sql &= "," & dbDataReader("tb1_H0072") & ""
                ' H0073 is H0071 minus H0072, H0074 and H0075.
                sql &= "," & 内訳計_その他計 - 内訳計_進行がん含計 - 内訳再掲65歳以上_胃がん計 - 内訳再掲65歳以上_大腸がん計 & "" 'H0073=計算式
                sql &= "," & dbDataReader("tb1_H0074") & ""
                sql &= "," & dbDataReader("tb1_H0075") & ""
                ' H0077 and H0078 come from the second read batch, not straight from the reader,
                ' though the values are the same sums.
                sql &= "," & 内訳再掲65歳以上_肺がん計 & ""
                sql &= "," & 内訳再掲65歳以上_子宮頚がん計 & ""
                sql &= "," & dbDataReader("tb1_H0081") & ""
                sql &= "," & dbDataReader("tb1_H0082") & ""
                sql &= "," & dbDataReader("tb1_H0083") & ""
                sql &= "," & dbDataReader("tb1_H0084") & ""
                sql &= "," & dbDataReader("tb1_H0085") & ""
                sql &= "," & dbDataReader("tb1_H0087") & ""
                sql &= "," & dbDataReader("tb1_H0088") & ""
                sql &= "," & dbDataReader("tb1_H0091") & ""
                sql &= "," & dbDataReader("tb1_H0092") & ""
                ' H0093 is H0091 minus H0092, H0094 and H0095.
                sql &= "," & H13超早期がん_胃 - H14超早期_65未満 - H14超早期がん_65歳以上 - H14進行がん疑い_大腸 & "" 'H0093=計算式
                sql &= "," & dbDataReader("tb1_H0094") & ""
                sql &= "," & dbDataReader("tb1_H0095") & ""
                ' H0097 and H0098 are written from the locals that also feed the H0121 and H0122
                ' subtotals.
                sql &= "," & H14進行がん疑い_65歳以上 & ""
                sql &= "," & H14進行がん疑い_肺 & ""
                sql &= "," & dbDataReader("tb1_H0101") & ""
                sql &= "," & dbDataReader("tb1_H0102") & ""
                sql &= "," & dbDataReader("tb1_H0103") & ""
                sql &= "," & dbDataReader("tb1_H0104") & ""
                sql &= "," & dbDataReader("tb1_H0105") & ""
                sql &= "," & dbDataReader("tb1_H0107") & ""
                sql &= "," & dbDataReader("tb1_H0108") & ""
                sql &= "," & dbDataReader("tb1_H0111") & ""
                sql &= "," & dbDataReader("tb1_H0112") & ""
                ' H0113 is H0111 minus H0112, H0114 and H0115.
                sql &= "," & 乳_触知_65未満 - 乳_触知_65歳以上 - 前立腺_超早期_65未満 - 前立腺_超早期_65歳以上 & "" 'H0113=計算式
                sql &= "," & dbDataReader("tb1_H0114") & ""
                sql &= "," & dbDataReader("tb1_H0115") & ""
                ' H0117 and H0118, also terms of the H0121 and H0122 subtotals.
                sql &= "," & 前立腺_臨床病期_65歳未満 & ""
                sql &= "," & 前立腺_臨床病期_65歳以上 & ""
                ' H0121 and H0122 take the second pair of subtotals.
                sql &= "," & 小計2_7 & ""
                sql &= "," & 小計2_8 & ""
                ' H0123 is (H0082 - H0088) + (H0102 - H0108). With 9, 4, 6 and 2 it is 5 + 4 = 9.
                sql &= "," & (内訳再掲65歳以上_前立腺がん計 - 進行がん疑計) + (子宮頚_上皮内がん_65未満 - 乳_非触知_65歳以上) & "" 'H0123=計算式
                sql &= "," & dbDataReader("tb1_H0131") & ""
                sql &= "," & dbDataReader("tb1_H0132") & ""
                ' H0133 is H0131 minus H0132, H0134 and H0135.
                sql &= "," & H05異常なし_総数 - H05異常なし_計 - H05異常なしました_男 - H05異常なし_再掲65歳以上 & "" 'H0133=計算式
                sql &= "," & dbDataReader("tb1_H0134") & ""
                sql &= "," & dbDataReader("tb1_H0135") & ""
                sql &= "," & dbDataReader("tb1_H0136") & ""
                ' H0137 and H0138 are written here and also added into the H0151 and H0152
                ' subtotals.
                sql &= "," & 良性疾患発見数_計 & ""
                sql &= "," & 良性疾患発見数_男 & ""
                sql &= "," & dbDataReader("tb1_H0139") & ""
                sql &= "," & dbDataReader("tb1_H0141") & ""
                sql &= "," & dbDataReader("tb1_H0142") & ""
                ' H0143 is H0141 minus H0142, H0144 and H0145.
                sql &= "," & 治療を必要とする方_総数 - 治療を必要とする方_計 - 治療を必要とする方_男 - 治療を必要とする_再掲65歳以上 & "" 'H0143=計算式
                sql &= "," & dbDataReader("tb1_H0144") & ""
                sql &= "," & dbDataReader("tb1_H0145") & ""
                sql &= "," & dbDataReader("tb1_H0146") & ""
                ' H0147 and H0148, the other terms of the H0151 and H0152 subtotals.
                sql &= "," & 子宮腫場患者数_計 & ""
                sql &= "," & 子宮腫場患者数_男 & ""
                sql &= "," & dbDataReader("tb1_H0149") & ""
                ' H0151 and H0152 take the third pair of subtotals.
                sql &= "," & 小計3_7 & ""
                sql &= "," & 小計3_8 & ""
                sql &= "," & dbDataReader("tb1_H0161") & ""
                sql &= "," & dbDataReader("tb1_H0162") & ""
                ' H0163 is H0161 minus H0162, H0164 and H0165.
                sql &= "," & 異常なし_総数 - 異常なし_計 - 異常なし_男 - 異常なし_再掲65歳以上 & "" 'H0163=計算式
                sql &= "," & dbDataReader("tb1_H0164") & ""
                sql &= "," & dbDataReader("tb1_H0165") & ""
                sql &= "," & dbDataReader("tb1_H0166") & ""
                ' H0167 and H0168, also terms of the H0181 and H0182 subtotals.
                sql &= "," & 良性疾患発見数3_総数 & ""
                sql &= "," & 良性疾患発見数3_計 & ""
                sql &= "," & dbDataReader("tb1_H0171") & ""
                sql &= "," & dbDataReader("tb1_H0172") & ""
                ' H0173 is H0171 minus H0172, H0174 and H0175.
                sql &= "," & がん発見数_総数 - がん発見数_計 - がん発見数_未発見 - がん発見数_65歳以上 & "" 'H0173=計算式
                sql &= "," & dbDataReader("tb1_H0174") & ""
                sql &= "," & dbDataReader("tb1_H0175") & ""
                sql &= "," & dbDataReader("tb1_H0176") & ""
                ' H0177 and H0178, the other terms of the H0181 and H0182 subtotals.
                sql &= "," & がん発見数_未検討 & ""
                sql &= "," & 治療を必要とする方_再掲65歳以上 & ""
                ' H0181 and H0182 take the fourth pair of subtotals.
                sql &= "," & 小計4_7 & ""
                sql &= "," & 小計4_8 & ""
                ' H0191 and H0192 take the two grand totals that the following ratio divides.
                sql &= "," & 合計_7 & ""
                sql &= "," & 合計_8 & ""
                ' Ratio of the two grand totals, rounded through cm.Round with 4 and AwayFromZero. With 合計_7
                ' = 400 and 合計_8 = 300 it is 0.75. If() evaluates only the chosen branch, so a
                ' zero 合計_7 stores 0 instead of dividing by zero.
                sql &= "," & cm.Round(If(合計_7 = 0, 0, 合計_8 / 合計_7), 4, MidpointRounding.AwayFromZero) & ""
                ' SEL is written as 0.
                sql &= "," & 0 & ""
                ' CDATE is the current local time turned into text by the current culture and then
                ' quoted.
                sql &= ",'" & Now & "'"
                sql &= ");"

                ' Runs the single insert. Nothing here deletes an earlier row for the same NENDO
                ' and TCD, so each call that finds a row issues another insert.
                db.ExecuteSql(sql)
            End If

            ' Reached both after an insert and when the query found no rows.
            rtn = True

        Catch ex As Exception
            ' Rethrows with the method name in front of the original message and keeps the
            ' original exception as InnerException. The False value in rtn is therefore never
            ' returned.
            Throw New Exception("H81公集1 " & ex.Message, ex)
        Finally
            ' Disposes the reader on every path, including when the query, a conversion or the
            ' insert throws.
            If dbDataReader IsNot Nothing Then
                dbDataReader.Dispose()
            End If
        End Try

        ' Returns True on every path that reaches this line.
        Return rtn

    End Function

End Class
