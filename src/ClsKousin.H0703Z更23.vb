' Recalculates the stored totals of HENY08031A rows and copies two header columns into them from
' the matching HENY08031 row. One SELECT left-joins the two tables and filters rows by the global
' values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and the gikbn1 mode. For each row read, the
' amounts go into local Decimals and one UPDATE is built and run against that row's PKSEQ. That
' UPDATE writes the amounts back and sets H2171 to H2179 to the sums of their nine-column groups.
' Option Strict Off is what lets Object reader values be assigned straight to Decimal variables.
Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsKousin
    ''' <summary>
    ''' gikbn1 picks the row set: 0 limits the run to the single HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 takes
    ''' every HCD whose 保険者マスタ row has SEL = 1. Any other value matches no row. The function returns
    ''' True or throws; it has no path that returns False.
    ''' </summary>
    Public Function H0703Z更23(ByVal gikbn1 As Integer) As Boolean
        ' Starts as Nothing so the Finally block can tell whether ExecuteSql2 ever returned a
        ' reader before it disposes it.
        Dim dr As OdbcDataReader = Nothing
        ' Becomes True only after every matched row has been updated. If an exception is thrown
        ' first, the Catch rethrows it and this value is never returned.
        Dim seikyu As Boolean = False
        Dim sql As String
        ' Every column gets a tb1_ or tb2_ alias because both tables supply H0013 and H0020. The
        ' reader is indexed by these aliases, so a renamed alias must also be changed in the
        ' dr(...) lookups below.
        sql = "select "
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & ",tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql & ",tb1.H0013 as tb1_H0013"
        sql = sql & ",tb1.H0020 as tb1_H0020"
        ' The amount columns come in six groups of nine: H2041xx, H2043xx, H2044xx, H2047xx,
        ' H2048xx and H2049xx, plus H2046xx. The suffix 01 to 09 marks the same nine categories in
        ' every group, going by the field comments in the loop.
        sql = sql & ",tb1.H204101 as tb1_H204101"
        sql = sql & ",tb1.H204102 as tb1_H204102"
        sql = sql & ",tb1.H204103 as tb1_H204103"
        sql = sql & ",tb1.H204104 as tb1_H204104"
        sql = sql & ",tb1.H204105 as tb1_H204105"
        sql = sql & ",tb1.H204106 as tb1_H204106"
        sql = sql & ",tb1.H204107 as tb1_H204107"
        sql = sql & ",tb1.H204108 as tb1_H204108"
        sql = sql & ",tb1.H204109 as tb1_H204109"
        sql = sql & ",tb1.H204301 as tb1_H204301"
        sql = sql & ",tb1.H204302 as tb1_H204302"
        sql = sql & ",tb1.H204303 as tb1_H204303"
        sql = sql & ",tb1.H204304 as tb1_H204304"
        sql = sql & ",tb1.H204305 as tb1_H204305"
        sql = sql & ",tb1.H204306 as tb1_H204306"
        sql = sql & ",tb1.H204307 as tb1_H204307"
        sql = sql & ",tb1.H204308 as tb1_H204308"
        sql = sql & ",tb1.H204309 as tb1_H204309"
        sql = sql & ",tb1.H204401 as tb1_H204401"
        sql = sql & ",tb1.H204402 as tb1_H204402"
        sql = sql & ",tb1.H204403 as tb1_H204403"
        sql = sql & ",tb1.H204404 as tb1_H204404"
        sql = sql & ",tb1.H204405 as tb1_H204405"
        sql = sql & ",tb1.H204406 as tb1_H204406"
        sql = sql & ",tb1.H204407 as tb1_H204407"
        sql = sql & ",tb1.H204408 as tb1_H204408"
        sql = sql & ",tb1.H204409 as tb1_H204409"
        sql = sql & ",tb1.H204601 as tb1_H204601"
        sql = sql & ",tb1.H204602 as tb1_H204602"
        sql = sql & ",tb1.H204603 as tb1_H204603"
        sql = sql & ",tb1.H204604 as tb1_H204604"
        sql = sql & ",tb1.H204605 as tb1_H204605"
        sql = sql & ",tb1.H204606 as tb1_H204606"
        sql = sql & ",tb1.H204607 as tb1_H204607"
        sql = sql & ",tb1.H204608 as tb1_H204608"
        sql = sql & ",tb1.H204609 as tb1_H204609"
        sql = sql & ",tb1.H204701 as tb1_H204701"
        sql = sql & ",tb1.H204702 as tb1_H204702"
        sql = sql & ",tb1.H204703 as tb1_H204703"
        sql = sql & ",tb1.H204704 as tb1_H204704"
        sql = sql & ",tb1.H204705 as tb1_H204705"
        sql = sql & ",tb1.H204706 as tb1_H204706"
        sql = sql & ",tb1.H204707 as tb1_H204707"
        sql = sql & ",tb1.H204708 as tb1_H204708"
        sql = sql & ",tb1.H204709 as tb1_H204709"
        sql = sql & ",tb1.H204801 as tb1_H204801"
        sql = sql & ",tb1.H204802 as tb1_H204802"
        sql = sql & ",tb1.H204803 as tb1_H204803"
        sql = sql & ",tb1.H204804 as tb1_H204804"
        sql = sql & ",tb1.H204805 as tb1_H204805"
        sql = sql & ",tb1.H204806 as tb1_H204806"
        sql = sql & ",tb1.H204807 as tb1_H204807"
        sql = sql & ",tb1.H204808 as tb1_H204808"
        sql = sql & ",tb1.H204809 as tb1_H204809"
        sql = sql & ",tb1.H204901 as tb1_H204901"
        sql = sql & ",tb1.H204902 as tb1_H204902"
        sql = sql & ",tb1.H204903 as tb1_H204903"
        sql = sql & ",tb1.H204904 as tb1_H204904"
        sql = sql & ",tb1.H204905 as tb1_H204905"
        sql = sql & ",tb1.H204906 as tb1_H204906"
        sql = sql & ",tb1.H204907 as tb1_H204907"
        sql = sql & ",tb1.H204908 as tb1_H204908"
        sql = sql & ",tb1.H204909 as tb1_H204909"
        ' The stored totals are selected together with their parts, but the loop never reads them;
        ' it always rebuilds them from the part columns.
        sql = sql & ",tb1.H2171 as tb1_H2171"
        sql = sql & ",tb1.H2173 as tb1_H2173"
        sql = sql & ",tb1.H2174 as tb1_H2174"
        sql = sql & ",tb1.H2177 as tb1_H2177"
        sql = sql & ",tb1.H2178 as tb1_H2178"
        sql = sql & ",tb1.H2179 as tb1_H2179"
        ' These are the values that the UPDATE copies into tb1's own H0013 and H0020 columns.
        sql = sql & ",tb2.H0013 as tb2_H0013"
        sql = sql & ",tb2.H0020 as tb2_H0020"
        sql = sql & " from HENY08031A as tb1"
        ' With a left join, a tb1 row that has no HENY08031 partner still comes back, with tb2
        ' columns set to NULL. If several tb2 rows share its NENDO, TCD and HCD, the tb1 row comes
        ' back once per partner and is updated once for each, so the last one read decides H0013
        ' and H0020.
        sql = sql & " left join HENY08031 as tb2 " _
                         & "on tb1.NENDO =  tb2.NENDO " _
                         & "and tb1.TCD =  tb2.TCD " _
                         & "and tb1.HCD =  tb2.HCD"

        ' gikbn1 is written into the SQL as a literal, so each branch reduces to a constant test.
        ' Example: with gikbn1 = 0, the text reads "0 = 0" in the first branch and "0= 1" in the
        ' second, so only HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ passes. If no master row exists, the subquery gives
        ' NULL, which never equals 1, so that HCD is left out. The range 300 to 887 applies in
        ' both modes.
        sql = sql & "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "' " _
                     & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                     & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                     & "  and   " & gikbn1.ToString() & " = 0)" _
                     & " or ( (select SEL from 保険者マスタ where " _
                     & " TCD = tb1.TCD " _
                     & " and  HCD = tb1.HCD)  = 1 " _
                     & " and   " & gikbn1.ToString() & "= 1))" _
                     & "  and  tb1.HCD between 300 and 887 "
        ' The query and each per-row update run inside one Try, so a failure at any point ends up
        ' in the same wrapping Catch.
        Try
            '更新データ取得
            dr = db.ExecuteSql2(sql)
            ' When no row matches, nothing is updated and the method still reports True.
            If dr.HasRows Then
                ' These locals sit outside the loop, but each row assigns all of them before the
                ' UPDATE uses any, so no value carries over from the previous row.
                Dim seikyushokiutisoufutankin As Decimal
                Dim seikyushokindokusokukin As Decimal
                Dim seikyushokiensaikin As Decimal
                Dim seikyushokiseikyuhasseigaku As Decimal
                Dim seikyushokikijitunyuugaku As Decimal
                Dim seikyushokinyuukinsaki As Decimal
                Dim seikyushokiseikyugaku As Decimal
                Dim seikyushokiotukax3 As Decimal
                Dim seikyushokiock19 As Decimal
                Dim seikyushokiokugaku As Decimal
                Dim seikyushokihokenja As Decimal
                Dim seikyushokikoukikumiai As Decimal
                Dim seikyushokikyousaikumiai As Decimal
                Dim seikyushokikoukikigyousya As Decimal
                Dim seikyushokishigaichoson As Decimal
                Dim seikyushokitodouhuken As Decimal
                Dim seikyushokikuniritu As Decimal
                Dim seikyushokihokenjatyoukyufutangaku As Decimal
                Dim seikyushokicyochoson As Decimal
                Dim seikyushokitodouhukenTyoukyuu As Decimal
                Dim seikyushokikuniritutyoukyuu As Decimal
                Dim seikyushokimisyukinngaku2021 As Decimal
                Dim seikyushokimisyukinngaku2024 As Decimal
                Dim seikyushokimisyukinngaku2029 As Decimal
                Dim seikyushokimisyukinngaku2030 As Decimal
                Dim seikyushokimisyukinngaku2031 As Decimal
                Dim seikyushokimisyukinngaku2032 As Decimal
                Dim seikyushokiHusyonyuukinI As Decimal
                Dim seikyushokiFusyouJisseki As Decimal
                Dim seikyushokiFusyou As Decimal
                Dim seikyushokiFusyouOudan As Decimal
                Dim seikyushokiFusyouNyuukin As Decimal
                Dim seikyushokiMisyuuZandaka As Decimal
                Dim seikyushokiMisyuuTuki As Decimal
                Dim seikyushokihMisyuugakuKei As Decimal
                Dim seikyushokihMisyuugaku3 As Decimal
                Dim seikyushokihMisyuugaku4 As Decimal
                Dim seikyushokihMisyuugaku5 As Decimal
                Dim seikyushokihMisyuugaku6 As Decimal
                Dim seikyushokihMisyuugaku7 As Decimal
                Dim seikyushokihMisyuugaku8 As Decimal
                Dim seikyushokihMisyuugaku9 As Decimal
                Dim seikyushokihMisyuugaku10 As Decimal
                Dim seikyushokihMisyuugaku11 As Decimal
                Dim seikyushokihMisyuugaku12 As Decimal
                Dim seikyushokihMisyuugaku13 As Decimal
                Dim seikyushokihMisyuugaku14 As Decimal
                Dim seikyushokihMisyuugaku15 As Decimal
                Dim seikyushokihMisyuugaku16 As Decimal
                Dim seikyushokihMisyuugaku17 As Decimal
                Dim seikyushokihMisyuugaku18 As Decimal
                Dim seikyushokihMisyuugaku19 As Decimal
                Dim seikyushokihMisyuugaku20 As Decimal
                Dim seikyushokihMisyuugaku21 As Decimal

                ' Each iteration handles exactly one tb1 row (or one tb1/tb2 pair) and issues its
                ' UPDATE before the next Read.
                While dr.Read
                    ' The Object-to-Decimal assignment relies on Option Strict Off. A NULL in any
                    ' of these columns arrives as DBNull, and that conversion throws
                    ' InvalidCastException, which the Catch rethrows with the method name in
                    ' front.
                    seikyushokiutisoufutankin = dr("tb1_H204101") '請求分生活保護療養給付費事業一部負担金精算額（内訳 上乗せ単価分）
                    seikyushokindokusokukin = dr("tb1_H204102") '請求分生活保護療養担当者療養費精算額（内訳 上乗せ単価分）
                    seikyushokiensaikin = dr("tb1_H204103") '請求分障害者自立支援医療事業療養給付費一部負担金精算額（内訳 上乗せ単価分）
                    seikyushokiseikyuhasseigaku = dr("tb1_H204104") '請求分障害児通所医療療養給付費（内訳 上乗せ単価分）
                    seikyushokikijitunyuugaku = dr("tb1_H204105") '請求分原爆の認定疾病に係る療養の給付額（内訳 上乗せ単価分）
                    seikyushokinyuukinsaki = dr("tb1_H204106") '請求分被後見人等特別療養費給付額他法請求分（内訳 上乗せ単価分）
                    seikyushokiseikyugaku = dr("tb1_H204107") '請求分精神通院公費（内訳 上乗せ単価分）
                    seikyushokiotukax3 = dr("tb1_H204108") '請求分結核（内訳 上乗せ単価分）
                    seikyushokiock19 = dr("tb1_H204109") '請求分原爆一般疾病（内訳 上乗せ単価分）
                    seikyushokiokugaku = dr("tb1_H204301") '請求分生活保護療養給付費事業一部負担金精算額（内訳 負担金）
                    seikyushokihokenja = dr("tb1_H204302") '請求分生活保護療養担当者療養給付費（内訳 負担金）
                    seikyushokikoukikumiai = dr("tb1_H204303") '請求分障害者自立支援医療事業療養給付費一部負担金精算額（内訳 負担金）
                    seikyushokikyousaikumiai = dr("tb1_H204304") '請求分障害児通所医療療養給付費（内訳 負担金）
                    seikyushokikoukikigyousya = dr("tb1_H204305") '請求分原爆の認定疾病に係る療養の給付額（内訳 負担金）
                    seikyushokishigaichoson = dr("tb1_H204306") '請求分被後見人等特別療養費給付額他法請求分（内訳 負担金）
                    seikyushokitodouhuken = dr("tb1_H204307") '請求分精神通院公費（内訳 負担金）
                    seikyushokikuniritu = dr("tb1_H204308") '請求分結核（内訳 負担金）
                    seikyushokihokenjatyoukyufutangaku = dr("tb1_H204309") '請求分原爆一般疾病（内訳 負担金）
                    seikyushokicyochoson = dr("tb1_H204401") '請求分生活保護療養給付費食事事業一部負担金精算額（内訳 調整額）
                    seikyushokitodouhukenTyoukyuu = dr("tb1_H204402") '請求分生活保護療養担当者療養費精算額（内訳 調整額）
                    seikyushokikuniritutyoukyuu = dr("tb1_H204403") '請求分障害者自立支援医療事業療養給付費一部負担金精算額（内訳 調整額）
                    seikyushokimisyukinngaku2021 = dr("tb1_H204404") '請求分障害児通所医療療養給付費（内訳 調整額）
                    seikyushokimisyukinngaku2024 = dr("tb1_H204405") '請求分原爆の認定疾病に係る療養の給付額（内訳 調整額）
                    seikyushokimisyukinngaku2029 = dr("tb1_H204406") '請求分被後見人等特別療養費給付額他法請求分（内訳 調整額）
                    seikyushokimisyukinngaku2030 = dr("tb1_H204407") '請求分精神通院公費（内訳 調整額）
                    seikyushokimisyukinngaku2031 = dr("tb1_H204408") '請求分結核（内訳 調整額）
                    seikyushokimisyukinngaku2032 = dr("tb1_H204409") '請求分原爆一般疾病（内訳 調整額）
                    seikyushokiHusyonyuukinI = dr("tb1_H204701") '請求分生活保護療養給付費食事事業一部負担金精算額（内訳 入金額）
                    seikyushokiFusyouJisseki = dr("tb1_H204702") '請求分生活保護療養担当者療養費精算額（内訳 入金額）
                    seikyushokiFusyou = dr("tb1_H204703") '請求分障害者自立支援医療事業療養給付費一部負担金精算額（内訳 入金額）
                    seikyushokiFusyouOudan = dr("tb1_H204704") '請求分障害児通所医療療養給付費（内訳 入金額）
                    seikyushokiFusyouNyuukin = dr("tb1_H204705") '請求分原爆の認定疾病に係る療養の給付額（内訳 入金額）
                    seikyushokiMisyuuZandaka = dr("tb1_H204706") '請求分被後見人等特別療養費給付額他法請求分（内訳 入金額）
                    seikyushokiMisyuuTuki = dr("tb1_H204707") '請求分精神通院公費（内訳 入金額）
                    seikyushokihMisyuugakuKei = dr("tb1_H204708") '請求分結核（内訳 入金額）
                    seikyushokihMisyuugaku3 = dr("tb1_H204709") '請求分原爆一般疾病（内訳 入金額）
                    ' The H2048xx group carries no breakdown label and is read the same way as the
                    ' labelled groups. Its sum becomes H2178.
                    seikyushokihMisyuugaku4 = dr("tb1_H204801") '繰越分生活保護療養給付費事業一部負担金精算額
                    seikyushokihMisyuugaku5 = dr("tb1_H204802") '繰越分生活保護療養担当者療養費精算額
                    seikyushokihMisyuugaku6 = dr("tb1_H204803") '繰越分障害者自立支援医療事業療養給付費一部負担金精算額
                    seikyushokihMisyuugaku7 = dr("tb1_H204804") '繰越分障害児通所医療療養給付費
                    seikyushokihMisyuugaku8 = dr("tb1_H204805") '繰越分原爆の認定疾病に係る療養の給付額
                    seikyushokihMisyuugaku9 = dr("tb1_H204806") '繰越分被後見人等特別療養費給付額他法請求分
                    seikyushokihMisyuugaku10 = dr("tb1_H204807") '繰越分精神通院公費
                    seikyushokihMisyuugaku11 = dr("tb1_H204808") '繰越分結核
                    seikyushokihMisyuugaku12 = dr("tb1_H204809") '繰越分原爆一般疾病
                    seikyushokihMisyuugaku13 = dr("tb1_H204901") '繰越分生活保護療養給付費事業一部負担金（内訳 負担金）
                    seikyushokihMisyuugaku14 = dr("tb1_H204902") '繰越分生活保護療養担当者療養費（内訳 負担金）
                    seikyushokihMisyuugaku15 = dr("tb1_H204903") '繰越分障害者自立支援医療事業療養給付費一部負担金（内訳 負担金）
                    seikyushokihMisyuugaku16 = dr("tb1_H204904") '繰越分障害児通所医療療養給付費（内訳 負担金）
                    seikyushokihMisyuugaku17 = dr("tb1_H204905") '繰越分原爆の認定疾病に係る療養の給付額（内訳 負担金）
                    seikyushokihMisyuugaku18 = dr("tb1_H204906") '繰越分被後見人等特別療養費給付額他法請求分（内訳 負担金）
                    seikyushokihMisyuugaku19 = dr("tb1_H204907") '繰越分精神通院公費（内訳 負担金）
                    seikyushokihMisyuugaku20 = dr("tb1_H204908") '繰越分結核（内訳 負担金）
                    seikyushokihMisyuugaku21 = dr("tb1_H204909") '繰越分原爆一般疾病（内訳 負担金）

                    ' The sql variable is reused for the UPDATE. This is possible because the
                    ' SELECT text is no longer needed once the reader is open.
                    sql = "UPDATE HENY08031A SET "

                    ' The key columns are set back to the values just read, so the row keeps them.
                    ' String values are quoted with embedded single quotes doubled, while TCD, HCD
                    ' and DIV are written unquoted as numbers.
                    sql = sql & " NENDO =  " & "'" & dr("tb1_NENDO").ToString().Replace("'", "''") & "'" '年度
                    sql = sql & ",TCD =  " & dr("tb1_TCD") '都道府県コード
                    sql = sql & ",HCD =  " & dr("tb1_HCD") '保険者コード
                    sql = sql & ",DIV =  " & dr("tb1_DIV") 'Div
                    sql = sql & ",CHKKEY =  " & "'" & dr("tb1_CHKKEY").ToString().Replace("'", "''") & "'" '整合性チェックキー
                    ' A DBNull here, for example from a tb1 row with no join partner, writes SQL
                    ' Null and clears any H0013 already stored in tb1.
                    If IsDBNull(dr("tb2_H0013")) Then
                        sql = sql & ",H0013 = Null" '連番枝番
                    Else
                        sql = sql & ",H0013 = " & "'" & dr("tb2_H0013").ToString().Replace("'", "''") & "'" '連番枝番
                    End If
                    ' The same Null-or-quoted rule applies to H0020: a missing partner or a NULL
                    ' value blanks the stored column.
                    If IsDBNull(dr("tb2_H0020")) Then
                        sql = sql & ",H0020 = Null" '保険者番号
                    Else
                        sql = sql & ",H0020 = " & "'" & dr("tb2_H0020").ToString().Replace("'", "''") & "'" '保険者番号
                    End If

                    ' The Decimals are written back unchanged. The parts stay as they were read,
                    ' and only the totals and the tb2-sourced columns can differ from the stored
                    ' row.
                    sql = sql & ",H204101 =  " & seikyushokiutisoufutankin '請求分生活保護療養給付費一部負担金精算額（内訳 上乗せ単価分）
                    sql = sql & ",H204102 =  " & seikyushokindokusokukin '請求分生活保護療養担当者療養給付費（内訳 上乗せ単価分）
                    sql = sql & ",H204103 =  " & seikyushokiensaikin '請求分障害者自立支援医療事業療養給付費一部負担金（内訳 上乗せ単価分）
                    sql = sql & ",H204104 =  " & seikyushokiseikyuhasseigaku '請求分障害児通所医療（内訳 上乗せ単価分）
                    sql = sql & ",H204105 =  " & seikyushokikijitunyuugaku '請求分原爆の認定疾病に係る療養の給付額（内訳 上乗せ単価分）
                    sql = sql & ",H204106 =  " & seikyushokinyuukinsaki '請求分被後見人等特別療養費給付額他法請求分（内訳 上乗せ単価分）
                    sql = sql & ",H204107 =  " & seikyushokiseikyugaku '請求分精神通院公費（内訳 上乗せ単価分）
                    sql = sql & ",H204108 =  " & seikyushokiotukax3 '請求分結核（内訳 上乗せ単価分）
                    sql = sql & ",H204109 =  " & seikyushokiock19 '請求分原爆一般疾病（内訳 上乗せ単価分）
                    sql = sql & ",H204301 =  " & seikyushokiokugaku '請求分生活保護療養給付費一部負担金精算額（内訳 負担金）
                    sql = sql & ",H204302 =  " & seikyushokihokenja '請求分生活保護療養担当者療養費給付費（内訳 負担金）
                    sql = sql & ",H204303 =  " & seikyushokikoukikumiai '請求分障害者自立支援医療事業療養給付費一部負担金精算額（内訳 負担金）
                    sql = sql & ",H204304 =  " & seikyushokikyousaikumiai '請求分障害児通所医療（内訳 負担金）
                    sql = sql & ",H204305 =  " & seikyushokikoukikigyousya '請求分原爆の認定疾病に係る療養の給付額（内訳 負担金）
                    sql = sql & ",H204306 =  " & seikyushokishigaichoson '請求分被後見人等特別療養費給付額他法請求分（内訳 負担金）
                    sql = sql & ",H204307 =  " & seikyushokitodouhuken '請求分精神通院公費（内訳 負担金）
                    sql = sql & ",H204308 =  " & seikyushokikuniritu '請求分結核（内訳 負担金）
                    sql = sql & ",H204309 =  " & seikyushokihokenjatyoukyufutangaku '請求分原爆一般疾病（内訳 負担金）
                    sql = sql & ",H204401 =  " & seikyushokicyochoson '請求分生活保護療養給付費食事事業一部負担金精算額（内訳 調整額）
                    sql = sql & ",H204402 =  " & seikyushokitodouhukenTyoukyuu '請求分生活保護療養担当者療養費精算額（内訳 調整額）
                    sql = sql & ",H204403 =  " & seikyushokikuniritutyoukyuu '請求分障害者自立支援医療事業療養給付費一部負担金精算額（内訳 調整額）
                    sql = sql & ",H204404 =  " & seikyushokimisyukinngaku2021 '請求分障害児通所医療（内訳 調整額）
                    sql = sql & ",H204405 =  " & seikyushokimisyukinngaku2024 '請求分原爆の認定疾病に係る療養の給付額（内訳 調整額）
                    sql = sql & ",H204406 =  " & seikyushokimisyukinngaku2029 '請求分被後見人等特別療養費給付額他法請求分（内訳 調整額）
                    sql = sql & ",H204407 =  " & seikyushokimisyukinngaku2030 '請求分精神通院公費（内訳 調整額）
                    sql = sql & ",H204408 =  " & seikyushokimisyukinngaku2031 '請求分結核（内訳 調整額）
                    sql = sql & ",H204409 =  " & seikyushokimisyukinngaku2032 '請求分原爆一般疾病（内訳 調整額）
                    ' The H2046xx group goes straight from the reader into the SQL text without a
                    ' Decimal variable, and none of the six totals below includes it.
                    sql = sql & ",H204601 =  " & dr("tb1_H204601")
                    sql = sql & ",H204602 =  " & dr("tb1_H204602")
                    sql = sql & ",H204603 =  " & dr("tb1_H204603")
                    sql = sql & ",H204604 =  " & dr("tb1_H204604")
                    sql = sql & ",H204605 =  " & dr("tb1_H204605")
                    sql = sql & ",H204606 =  " & dr("tb1_H204606")
                    sql = sql & ",H204607 =  " & dr("tb1_H204607")
                    sql = sql & ",H204608 =  " & dr("tb1_H204608")
                    sql = sql & ",H204609 =  " & dr("tb1_H204609")
                    ' The H2047xx values written here are the nine parts that are summed into
                    ' H2177.
                    sql = sql & ",H204701 =  " & seikyushokiHusyonyuukinI
                    sql = sql & ",H204702 =  " & seikyushokiFusyouJisseki
                    sql = sql & ",H204703 =  " & seikyushokiFusyou
                    sql = sql & ",H204704 =  " & seikyushokiFusyouOudan
                    sql = sql & ",H204705 =  " & seikyushokiFusyouNyuukin
                    sql = sql & ",H204706 =  " & seikyushokiMisyuuZandaka
                    sql = sql & ",H204707 =  " & seikyushokiMisyuuTuki
                    sql = sql & ",H204708 =  " & seikyushokihMisyuugakuKei
                    sql = sql & ",H204709 =  " & seikyushokihMisyuugaku3
                    ' The H2048xx values written here are summed into H2178.
                    sql = sql & ",H204801 =  " & seikyushokihMisyuugaku4
                    sql = sql & ",H204802 =  " & seikyushokihMisyuugaku5
                    sql = sql & ",H204803 =  " & seikyushokihMisyuugaku6
                    sql = sql & ",H204804 =  " & seikyushokihMisyuugaku7
                    sql = sql & ",H204805 =  " & seikyushokihMisyuugaku8
                    sql = sql & ",H204806 =  " & seikyushokihMisyuugaku9
                    sql = sql & ",H204807 =  " & seikyushokihMisyuugaku10
                    sql = sql & ",H204808 =  " & seikyushokihMisyuugaku11
                    sql = sql & ",H204809 =  " & seikyushokihMisyuugaku12
                    ' The H2049xx values written here are summed into H2179, the last of the
                    ' totals.
                    sql = sql & ",H204901 =  " & seikyushokihMisyuugaku13 '繰越分生活保護療養給付費一部負担金精算額（内訳 負担金）
                    sql = sql & ",H204902 =  " & seikyushokihMisyuugaku14 '繰越分生活保護療養担当者療養給付費（内訳 負担金）
                    sql = sql & ",H204903 =  " & seikyushokihMisyuugaku15 '繰越分障害者自立支援医療事業療養給付費一部負担金精算額（内訳 負担金）
                    sql = sql & ",H204904 =  " & seikyushokihMisyuugaku16 '繰越分障害児通所医療（内訳 負担金）
                    sql = sql & ",H204905 =  " & seikyushokihMisyuugaku17 '繰越分原爆の認定疾病に係る療養の給付額（内訳 負担金）
                    sql = sql & ",H204906 =  " & seikyushokihMisyuugaku18 '繰越分被後見人等特別療養費給付額他法請求分（内訳 負担金）
                    sql = sql & ",H204907 =  " & seikyushokihMisyuugaku19 '繰越分精神通院公費（内訳 負担金）
                    sql = sql & ",H204908 =  " & seikyushokihMisyuugaku20 '繰越分結核（内訳 負担金）
                    sql = sql & ",H204909 =  " & seikyushokihMisyuugaku21 '繰越分原爆一般疾病（内訳 負担金）

                    ' 合計
                    sql = sql & ",H2171 =  " & seikyushokiutisoufutankin + seikyushokindokusokukin + seikyushokiensaikin + seikyushokiseikyuhasseigaku + seikyushokikijitunyuugaku + seikyushokinyuukinsaki + seikyushokiseikyugaku + seikyushokiotukax3 + seikyushokiock19
                    ' In VB, + binds tighter than &, so each nine-term sum is worked out as a
                    ' Decimal before it is appended. Example: if H204301 to H204309 are 100, 0, 50
                    ' and six zeros, the text gets ",H2173 =  150" and not the digits run
                    ' together. H2171 above follows the same rule over H204101 to H204109.
                    sql = sql & ",H2173 =  " & seikyushokiokugaku + seikyushokihokenja + seikyushokikoukikumiai + seikyushokikyousaikumiai + seikyushokikoukikigyousya + seikyushokishigaichoson + seikyushokitodouhuken + seikyushokikuniritu + seikyushokihokenjatyoukyufutangaku
                    sql = sql & ",H2174 =  " & seikyushokicyochoson + seikyushokitodouhukenTyoukyuu + seikyushokikuniritutyoukyuu + seikyushokimisyukinngaku2021 + seikyushokimisyukinngaku2024 + seikyushokimisyukinngaku2029 + seikyushokimisyukinngaku2030 + seikyushokimisyukinngaku2031 + seikyushokimisyukinngaku2032
                    sql = sql & ",H2177 =  " & seikyushokiHusyonyuukinI + seikyushokiFusyouJisseki + seikyushokiFusyou + seikyushokiFusyouOudan + seikyushokiFusyouNyuukin + seikyushokiMisyuuZandaka + seikyushokiMisyuuTuki + seikyushokihMisyuugakuKei + seikyushokihMisyuugaku3
                    sql = sql & ",H2178 =  " & seikyushokihMisyuugaku4 + seikyushokihMisyuugaku5 + seikyushokihMisyuugaku6 + seikyushokihMisyuugaku7 + seikyushokihMisyuugaku8 + seikyushokihMisyuugaku9 + seikyushokihMisyuugaku10 + seikyushokihMisyuugaku11 + seikyushokihMisyuugaku12
                    sql = sql & ",H2179 =  " & seikyushokihMisyuugaku13 + seikyushokihMisyuugaku14 + seikyushokihMisyuugaku15 + seikyushokihMisyuugaku16 + seikyushokihMisyuugaku17 + seikyushokihMisyuugaku18 + seikyushokihMisyuugaku19 + seikyushokihMisyuugaku20 + seikyushokihMisyuugaku21

                    ' PKSEQ picks the single row to update. The UPDATE runs right after this line,
                    ' once per row read, and this method opens and commits no transaction itself.
                    ' If one row fails, rows already updated in the loop keep their new values.
                    sql = sql & " where PKSEQ = " & dr("tb1_PKSEQ") & ";"

                    '更新処理
                    db.ExecuteSql(sql)

                End While
            End If

            ' This is reached only after the loop ends normally, or when HasRows was false.
            seikyu = True

        Catch ex As Exception
            ' The original exception is kept as InnerException, and the message gets the method
            ' name in front so the caller can see which update routine failed.
            Throw New Exception("H0703Z更23 " & ex.Message, ex)
        Finally
            ' The reader is disposed whether the loop finished or threw. It stays Nothing only if
            ' ExecuteSql2 failed before returning one.
            If dr IsNot Nothing Then dr.Dispose()
        End Try
        ' In practice this is always True here, because every failure leaves the method through
        ' the Throw above.
        Return seikyu
    End Function
End Class
