Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsSum
    ''' <summary>
    ''' Builds one summary row in HENY0912公 for the year gﾈﾝﾄﾞ and the prefecture gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. It
    ''' sums every HENY0912 report row with HCD 1 to 299 whose 報告マスタ entry has H_ADD = 1. It only
    ''' inserts: an earlier summary row for the same year and prefecture is not removed here. It
    ''' never returns False; success gives True and any failure leaves as an exception from the
    ''' Catch.
    ''' </summary>
    Public Function H82公集1() As Boolean
        Dim adoR0 As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim strSql As String = ""

        '************************************************************************
        '*  公営企業分の上水道・水源林・簡易水道・専用水道の計の結果を集計する  *
        '************************************************************************

        '*********************************************
        '**  上水道・水源林・簡易水道・専用水道の計  **
        '*********************************************

        strSql = "select "
        ' NENDO and TCD are the grouping keys. They come back as tb1_NENDO and tb1_TCD, which the
        ' insert copies into NENDO, TCD and CHKKEY.
        strSql = strSql & " NENDO as tb1_NENDO "
        strSql = strSql & ",TCD   as tb1_TCD "
        ' Every sum is aliased tb1_ plus the column name, and the reads below look values up by
        ' that alias. A column added here needs a matching read. A misspelled alias only fails at
        ' run time, when the reader cannot find the name.
        strSql = strSql & ",sum(H0011) as tb1_H0011"
        strSql = strSql & ",sum(H0012) as tb1_H0012"
        strSql = strSql & ",sum(H0014) as tb1_H0014"
        strSql = strSql & ",sum(H0015) as tb1_H0015"
        strSql = strSql & ",sum(H0016) as tb1_H0016"
        strSql = strSql & ",sum(H0017) as tb1_H0017"
        strSql = strSql & ",sum(H0018) as tb1_H0018"
        strSql = strSql & ",sum(H0021) as tb1_H0021"
        strSql = strSql & ",sum(H0022) as tb1_H0022"
        strSql = strSql & ",sum(H0023) as tb1_H0023"
        strSql = strSql & ",sum(H0024) as tb1_H0024"
        strSql = strSql & ",sum(H0025) as tb1_H0025"
        strSql = strSql & ",sum(H0026) as tb1_H0026"
        strSql = strSql & ",sum(H0027) as tb1_H0027"
        strSql = strSql & ",sum(H0028) as tb1_H0028"
        strSql = strSql & ",sum(H0031) as tb1_H0031"
        strSql = strSql & ",sum(H0032) as tb1_H0032"
        strSql = strSql & ",sum(H0034) as tb1_H0034"
        strSql = strSql & ",sum(H0035) as tb1_H0035"
        strSql = strSql & ",sum(H0036) as tb1_H0036"
        strSql = strSql & ",sum(H0037) as tb1_H0037"
        strSql = strSql & ",sum(H0038) as tb1_H0038"
        strSql = strSql & ",sum(H0041) as tb1_H0041"
        strSql = strSql & ",sum(H0042) as tb1_H0042"
        strSql = strSql & ",sum(H0043) as tb1_H0043"
        strSql = strSql & ",sum(H0044) as tb1_H0044"
        strSql = strSql & ",sum(H0045) as tb1_H0045"
        strSql = strSql & ",sum(H0046) as tb1_H0046"
        strSql = strSql & ",sum(H0047) as tb1_H0047"
        strSql = strSql & ",sum(H0048) as tb1_H0048"
        strSql = strSql & ",sum(H0051) as tb1_H0051"
        strSql = strSql & ",sum(H0052) as tb1_H0052"
        strSql = strSql & ",sum(H0054) as tb1_H0054"
        strSql = strSql & ",sum(H0055) as tb1_H0055"
        strSql = strSql & ",sum(H0056) as tb1_H0056"
        strSql = strSql & ",sum(H0057) as tb1_H0057"
        strSql = strSql & ",sum(H0058) as tb1_H0058"
        strSql = strSql & ",sum(H0071) as tb1_H0071"
        strSql = strSql & ",sum(H0072) as tb1_H0072"
        strSql = strSql & ",sum(H0074) as tb1_H0074"
        strSql = strSql & ",sum(H0075) as tb1_H0075"
        strSql = strSql & ",sum(H0077) as tb1_H0077"
        strSql = strSql & ",sum(H0078) as tb1_H0078"
        strSql = strSql & ",sum(H0081) as tb1_H0081"
        strSql = strSql & ",sum(H0082) as tb1_H0082"
        strSql = strSql & ",sum(H0083) as tb1_H0083"
        strSql = strSql & ",sum(H0084) as tb1_H0084"
        strSql = strSql & ",sum(H0085) as tb1_H0085"
        strSql = strSql & ",sum(H0087) as tb1_H0087"
        strSql = strSql & ",sum(H0088) as tb1_H0088"
        strSql = strSql & ",sum(H0091) as tb1_H0091"
        strSql = strSql & ",sum(H0092) as tb1_H0092"
        strSql = strSql & ",sum(H0094) as tb1_H0094"
        strSql = strSql & ",sum(H0095) as tb1_H0095"
        strSql = strSql & ",sum(H0097) as tb1_H0097"
        strSql = strSql & ",sum(H0098) as tb1_H0098"
        strSql = strSql & ",sum(H0101) as tb1_H0101"
        strSql = strSql & ",sum(H0102) as tb1_H0102"
        strSql = strSql & ",sum(H0103) as tb1_H0103"
        strSql = strSql & ",sum(H0104) as tb1_H0104"
        strSql = strSql & ",sum(H0105) as tb1_H0105"
        strSql = strSql & ",sum(H0107) as tb1_H0107"
        strSql = strSql & ",sum(H0108) as tb1_H0108"
        strSql = strSql & ",sum(H0111) as tb1_H0111"
        strSql = strSql & ",sum(H0112) as tb1_H0112"
        strSql = strSql & ",sum(H0114) as tb1_H0114"
        strSql = strSql & ",sum(H0115) as tb1_H0115"
        strSql = strSql & ",sum(H0117) as tb1_H0117"
        strSql = strSql & ",sum(H0118) as tb1_H0118"
        strSql = strSql & ",sum(H0131) as tb1_H0131"
        strSql = strSql & ",sum(H0132) as tb1_H0132"
        strSql = strSql & ",sum(H0134) as tb1_H0134"
        strSql = strSql & ",sum(H0135) as tb1_H0135"
        strSql = strSql & ",sum(H0136) as tb1_H0136"
        strSql = strSql & ",sum(H0137) as tb1_H0137"
        strSql = strSql & ",sum(H0138) as tb1_H0138"
        strSql = strSql & ",sum(H0141) as tb1_H0141"
        strSql = strSql & ",sum(H0142) as tb1_H0142"
        strSql = strSql & ",sum(H0144) as tb1_H0144"
        strSql = strSql & ",sum(H0145) as tb1_H0145"
        strSql = strSql & ",sum(H0146) as tb1_H0146"
        strSql = strSql & ",sum(H0147) as tb1_H0147"
        strSql = strSql & ",sum(H0148) as tb1_H0148"
        strSql = strSql & ",sum(H0161) as tb1_H0161"
        strSql = strSql & ",sum(H0162) as tb1_H0162"
        strSql = strSql & ",sum(H0164) as tb1_H0164"
        strSql = strSql & ",sum(H0165) as tb1_H0165"
        strSql = strSql & ",sum(H0166) as tb1_H0166"
        strSql = strSql & ",sum(H0167) as tb1_H0167"
        strSql = strSql & ",sum(H0168) as tb1_H0168"
        strSql = strSql & ",sum(H0171) as tb1_H0171"
        strSql = strSql & ",sum(H0172) as tb1_H0172"
        strSql = strSql & ",sum(H0174) as tb1_H0174"
        strSql = strSql & ",sum(H0175) as tb1_H0175"
        strSql = strSql & ",sum(H0176) as tb1_H0176"
        strSql = strSql & ",sum(H0177) as tb1_H0177"
        strSql = strSql & ",sum(H0178) as tb1_H0178"
        strSql = strSql & " from HENY0912 as tb1"
        ' NENDO is compared as quoted text and TCD as a bare number. The literal 001 is the number
        ' 1, so the range is 1 to 299, and the HCD 999 written below lies outside it. The 報告マスタ
        ' subquery must give at most one row per TCD and HCD. A report with no master row yields
        ' NULL and is left out. Because the year and the prefecture are both fixed here, grouping
        ' by nendo and tcd gives at most one row.
        strSql = strSql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
                          "   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
                          "  and  tb1.HCD between 001 and 299" & _
                          "  and   (select H_ADD from 報告マスタ where  TCD = tb1.TCD " & _
                          " and  HCD = tb1.HCD)  = 1 " & _
                          " group by nendo, tcd;" '2017/05/23 追加

        Try

            adoR0 = db.ExecuteSql2(strSql)

            ' With no matching reports no row is read and nothing is inserted, yet the method
            ' still returns True.
            If adoR0.HasRows Then

                ' A single Read is enough, since the WHERE fixes both grouping keys and the result
                ' has at most one row.
                adoR0.Read()

                ' The c numbers follow the order of these reads, not the column numbers: c0003 is
                ' H0014, c0012 is H0027 and c0045 is H0087. Check each formula below against the
                ' alias on its read before changing it. Every read converts the summed value to
                ' Decimal, so a column whose SUM comes back NULL cannot be converted and ends in
                ' the Catch.
                Dim c0001 As Decimal = adoR0("tb1_H0011") ''H0011	給水収益	給水収益
                Dim c0002 As Decimal = adoR0("tb1_H0012") ''H0012	受託工事収益	受託工事収益
                Dim c0003 As Decimal = adoR0("tb1_H0014") ''H0014	預かり金	事業報酬
                Dim c0004 As Decimal = adoR0("tb1_H0015") ''H0015	　　うち過年度給水収益	　　うち過年度給水収益
                Dim c0005 As Decimal = adoR0("tb1_H0016") ''H0016	国庫支出金（営業）	国庫支出金（営業）
                Dim c0006 As Decimal = adoR0("tb1_H0021") ''H0021	国庫支出金（資本的）	国庫支出金（資本的）
                Dim c0007 As Decimal = adoR0("tb1_H0022") ''H0022	その他流動資産	その他流動資産
                Dim c0008 As Decimal = adoR0("tb1_H0023") ''H0023	有価証券	長期貸付金
                Dim c0009 As Decimal = adoR0("tb1_H0024") ''H0024	投資等	地方債現在高
                Dim c0010 As Decimal = adoR0("tb1_H0025") ''H0025	地方債現在高	他会計長期借入金
                Dim c0011 As Decimal = adoR0("tb1_H0026") ''H0026	限流動負債	受託工事負
                Dim c0012 As Decimal = adoR0("tb1_H0027") ''H0027	その他流動負債	その他流動資産
                Dim c0013 As Decimal = adoR0("tb1_H0028") ''H0028	繰延収益	繰延収益
                Dim c0014 As Decimal = adoR0("tb1_H0031") ''H0031	営業費用	営業費用
                Dim c0015 As Decimal = adoR0("tb1_H0032") ''H0032	受託工事費用	受託工事費用
                Dim c0016 As Decimal = adoR0("tb1_H0034") ''H0034	事業外費用	事業報酬
                Dim c0017 As Decimal = adoR0("tb1_H0035") ''H0035	　　うち支払利息	　　うち支払利息
                Dim c0018 As Decimal = adoR0("tb1_H0036") ''H0036	国庫支出金（収益）	過年度見直し額
                Dim c0021 As Decimal = adoR0("tb1_H0041") ''H0041	水源費	水源費
                Dim c0022 As Decimal = adoR0("tb1_H0042") ''H0042	導水費	導水費
                Dim c0023 As Decimal = adoR0("tb1_H0043") ''H0043	他会計負担金	他会計負担金
                Dim c0024 As Decimal = adoR0("tb1_H0044") ''H0044	受託工事費	受託工事費
                Dim c0025 As Decimal = adoR0("tb1_H0045") ''H0045	給水費	給水費
                Dim c0026 As Decimal = adoR0("tb1_H0046") ''H0046	資産減耗費	資産減耗費
                Dim c0027 As Decimal = adoR0("tb1_H0047") ''H0047	その他営業費	その他営業費
                Dim c0028 As Decimal = adoR0("tb1_H0048") ''H0048	退職給与金	事業報酬
                Dim c0029 As Decimal = adoR0("tb1_H0051") ''H0051	事業外収益	事業外収益
                Dim c0030 As Decimal = adoR0("tb1_H0052") ''H0052	長期前受金戻入	長期前受金戻入
                Dim c0031 As Decimal = adoR0("tb1_H0054") ''H0054	臨時利益	事業報酬
                Dim c0032 As Decimal = adoR0("tb1_H0055") ''H0055	　　うち過年度給水収益	　　うち過年度給水収益
                Dim c0033 As Decimal = adoR0("tb1_H0056") ''H0056	固定資産売却益	固定資産売却益
                Dim c0036 As Decimal = adoR0("tb1_H0071") ''H0071	資本的収入	資本的収入
                Dim c0037 As Decimal = adoR0("tb1_H0072") ''H0072	資本的支出	資本的支出
                Dim c0038 As Decimal = adoR0("tb1_H0074") ''H0074	その他長期資産	その他の固定資産
                Dim c0039 As Decimal = adoR0("tb1_H0075") ''H0075	固定負債	繰延負債
                Dim c0040 As Decimal = adoR0("tb1_H0081") ''H0081	給水人口	給水人口
                Dim c0041 As Decimal = adoR0("tb1_H0082") ''H0082	給水件数	給水件数
                Dim c0042 As Decimal = adoR0("tb1_H0083") ''H0083	配水管延長	配水管延長
                Dim c0043 As Decimal = adoR0("tb1_H0084") ''H0084	計画一日最大給水量	計画一日最大給水量
                Dim c0044 As Decimal = adoR0("tb1_H0085") ''H0085	計画一日平均給水量	計画一日平均給水量
                Dim c0045 As Decimal = adoR0("tb1_H0087") ''H0087	年間総給水量	年間総給水量
                Dim c0046 As Decimal = adoR0("tb1_H0088") ''H0088	年間有収水量	年間有収水量
                Dim c0047 As Decimal = adoR0("tb1_H0091") ''H0091	職員数	職員数
                Dim c0048 As Decimal = adoR0("tb1_H0092") ''H0092	現在給水人口	現在給水人口
                Dim c0049 As Decimal = adoR0("tb1_H0094") ''H0094	水道により供給される地域人口	水道により供給される地域人口
                Dim c0050 As Decimal = adoR0("tb1_H0095") ''H0095	職員数(再掲)	職員数(再掲)
                Dim c0053 As Decimal = adoR0("tb1_H0101") ''H0101	導水管延長	導水管延長
                Dim c0054 As Decimal = adoR0("tb1_H0102") ''H0102	機械設備	機械設備
                Dim c0055 As Decimal = adoR0("tb1_H0103") ''H0103	内給水収益	内給水収益
                Dim c0056 As Decimal = adoR0("tb1_H0104") ''H0104	内過年度給水収益	内過年度給水収益
                Dim c0057 As Decimal = adoR0("tb1_H0105") ''H0105	総長期前払費	総長期前払費
                Dim c0058 As Decimal = adoR0("tb1_H0107") ''H0107	総資本	総資本
                Dim c0059 As Decimal = adoR0("tb1_H0108") ''H0108	総収益	総収益
                Dim c0060 As Decimal = adoR0("tb1_H0111") ''H0111	総費用	総費用
                Dim c0061 As Decimal = adoR0("tb1_H0112") ''H0112	うち給水費	うち給水費
                Dim c0062 As Decimal = adoR0("tb1_H0114") ''H0114	うち減価償却費	うち減価償却費
                Dim c0063 As Decimal = adoR0("tb1_H0115") ''H0115	事業報酬	事業報酬
                Dim c0066 As Decimal = adoR0("tb1_H0131") ''H0131	　うち看板補修費	　うち看板補修費
                Dim c0067 As Decimal = adoR0("tb1_H0132") ''H0132	　うち無賃補修費	　うち無賃補修費
                Dim c0068 As Decimal = adoR0("tb1_H0134") ''H0134	委託工事費用	委託工事費用
                Dim c0069 As Decimal = adoR0("tb1_H0135") ''H0135	人件費	人件費
                Dim c0070 As Decimal = adoR0("tb1_H0136") ''H0136	減価償却費	減価償却費
                Dim c0073 As Decimal = adoR0("tb1_H0141") ''H0141	　うち給水管移設物件費	　うち給水管移設物件費
                Dim c0074 As Decimal = adoR0("tb1_H0142") ''H0142	　うち消火栓設置費	　うち消火栓設置費
                Dim c0075 As Decimal = adoR0("tb1_H0144") ''H0144	委託工事収益	委託工事収益
                Dim c0076 As Decimal = adoR0("tb1_H0145") ''H0145	付加	付加
                Dim c0077 As Decimal = adoR0("tb1_H0146") ''H0146	寄附金	寄附金
                Dim c0080 As Decimal = adoR0("tb1_H0161") ''H0161	平均預り金	平均預り金
                Dim c0081 As Decimal = adoR0("tb1_H0162") ''H0162	　うち当年度受入額	　うち当年度受入額
                Dim c0082 As Decimal = adoR0("tb1_H0164") ''H0164	平均預り金の繰入額	平均預り金の繰入額
                Dim c0083 As Decimal = adoR0("tb1_H0165") ''H0165	　うち当年度繰入額	　うち当年度繰入額
                Dim c0084 As Decimal = adoR0("tb1_H0166") ''H0166	任意積立金運用益	一般管理費
                Dim c0087 As Decimal = adoR0("tb1_H0171") ''H0171	打込債務	打込債務
                Dim c0088 As Decimal = adoR0("tb1_H0172") ''H0172	橋梁の物件設置費等各者の一部負担で貸与物件が生じたものについての費用額	橋梁の物件設置費等各者の一部負担で貸与物件が生じたものについての費用額
                Dim c0089 As Decimal = adoR0("tb1_H0174") ''H0174	受取補償金算入額	受取補償金算入額
                Dim c0090 As Decimal = adoR0("tb1_H0175") ''H0175	受取消費税算入額	受取消費税算入額
                Dim c0091 As Decimal = adoR0("tb1_H0176") ''H0176	受取納付金当年度平均額	受取納付金当年度平均額
                Dim c0094 As Decimal = adoR0("tb1_TCD")
                Dim c0095 As Decimal = 999  ''データ区分
                ' The rate comes from 基礎率.率 for the same year with 区分コード 01. It is rounded to four
                ' places, half to even, before being written to H0001. Example: 0.12345 becomes
                ' 0.1234 and 0.12355 becomes 0.1236.
                Dim c0096 As Decimal = cm.Round(Refer2("基礎率", _
                                            "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = " & "01", ""), 4, MidpointRounding.ToEven)

                ''未収入補助金等  H0017 + H0027 + H0037 + H0047 + H0057
                Dim G1 As Decimal = adoR0("tb1_H0017") ''H0017	未収入補助金	未収入補助金（収益的）
                Dim G2 As Decimal = adoR0("tb1_H0018") ''H0018	未収入補助金	未収入補助金（資本的）
                Dim G3 As Decimal = adoR0("tb1_H0037") ''H0037	営業損失	営業損失
                Dim G4 As Decimal = adoR0("tb1_H0038") ''H0038	経常損失	経常損失
                Dim G5 As Decimal = adoR0("tb1_H0057") ''H0057	半流動資産	半流動資産
                Dim G6 As Decimal = adoR0("tb1_H0058") ''H0058	半流動負債	半流動負債

                ' c0012 holds H0027 and c0027 holds H0047, so H1 = H0017 + H0027 + H0037 + H0047 +
                ' H0057, as the header says. H2 takes the same positions ending in 8 (c0013 is
                ' H0028, c0028 is H0048). They are stored as H0061 and H0062. Example: 10 + 20 +
                ' 30 + 40 + 50 = 150.
                Dim H1 As Decimal = G1 + c0012 + G3 + c0027 + G5
                Dim H2 As Decimal = G2 + c0013 + G4 + c0028 + G6

                ''建設改良積立金等  H0077 + H0087 + H0097 + H0107 + H0117
                Dim K1 As Decimal = adoR0("tb1_H0077") ''H0077	建設改良積立金	建設改良積立金
                Dim K2 As Decimal = adoR0("tb1_H0078") ''H0078	建設改良積立金	建設改良積立金
                Dim K3 As Decimal = adoR0("tb1_H0097") ''H0097	建設改良積立金	建設改良積立金
                Dim K4 As Decimal = adoR0("tb1_H0098") ''H0098	建設改良積立金	建設改良積立金
                Dim K5 As Decimal = adoR0("tb1_H0117") ''H0117	建設改良積立金	純利益
                Dim K6 As Decimal = adoR0("tb1_H0118") ''H0118	建設改良積立金	未処理欠損金

                ' c0045 is H0087 and c0058 is H0107, so I1 = H0077 + H0087 + H0097 + H0107 +
                ' H0117. I2 uses H0078, H0088 (c0046), H0098, H0108 (c0059) and H0118. They are
                ' stored as H0121 and H0122.
                Dim I1 As Decimal = K1 + c0045 + K3 + c0058 + K5
                Dim I2 As Decimal = K2 + c0046 + K4 + c0059 + K6


                ''翌年度において特定の支出のために支出することとなる財源に充てるため特別に留保された資金  H0137 + H0147
                Dim J1 As Decimal = adoR0("tb1_H0137") ''H0137	翌年度において特定の支出のために支出することとなる財源に充てるため特別に留保された資金	間接貧費配賦後損益
                Dim J2 As Decimal = adoR0("tb1_H0138") ''H0138	翌年度において特定の支出のために支出することとなる財源に充てるため特別に留保された資金	当年度純損益
                Dim J3 As Decimal = adoR0("tb1_H0147") ''H0147	翌年度において特定の支出のために支出することとなる財源に充てるため特別に留保された資金	医師試験に掲げるものに対する当年度収益計上額
                Dim J4 As Decimal = adoR0("tb1_H0148") ''H0148	翌年度において特定の支出のために支出することとなる財源に充てるため特別に留保された資金	経営指標に用いる純利益

                ' Q1 = H0137 + H0147 and Q2 = H0138 + H0148. They are stored as H0151 and H0152.
                Dim Q1 As Decimal = J1 + J3
                Dim Q2 As Decimal = J2 + J4

                '翌年度以降において利益剰余金の減少が見込まれる額  H0167 + H0177
                Dim L1 As Decimal = adoR0("tb1_H0167") ''H0167	翌年度以降において利益剰余金の減少が見込まれる額	打込債務への繰入付加
                Dim L2 As Decimal = adoR0("tb1_H0168") ''H0168	翌年度以降において利益剰余金の減少が見込まれる額	打込債権
                Dim L3 As Decimal = adoR0("tb1_H0177") ''H0177	翌年度以降において利益剰余金の減少が見込まれる額	110、213、501等に納付すべきもの
                Dim L4 As Decimal = adoR0("tb1_H0178") ''H0178	翌年度以降において利益剰余金の減少が見込まれる額	　うちこの節に入れない場合

                ' S1 = H0167 + H0177 and S2 = H0168 + H0178. They are stored as H0181 and H0182.
                Dim S1 As Decimal = L1 + L3
                Dim S2 As Decimal = L2 + L4

                '剰余金、留保資金額、特定の***、翌年度以降の額を加えたもの
                Dim M1 As Decimal = H1 + I1 + Q1 + S1
                ' M1 on the previous line and M2 here add the four subtotal pairs. M1 is therefore
                ' the sum of the fourteen source columns ending in 7 (H0017, H0027, H0037, H0047,
                ' H0057, H0077, H0087, H0097, H0107, H0117, H0137, H0147, H0167, H0177), and M2 is
                ' the sum of the fourteen matching columns ending in 8. They are stored as H0191
                ' and H0192 and feed the ratio in H0193. Example: H1 150 + I1 400 + Q1 30 + S1 20
                ' = M1 600.
                Dim M2 As Decimal = H2 + I2 + Q2 + S2

                '2017/06/11 修正
                '2017/05/23 修正
                '翌年度以降に、償還及び支出を要することとなる負債額　など追加

                strSql = "insert into HENY0912公("
                ' The column list here and the values list below are matched only by position. A
                ' column added, removed or moved in one list must change at the same place in the
                ' other; otherwise values land in the wrong columns or the counts disagree.
                strSql = strSql & "  NENDO"           '年度	
                strSql = strSql & " ,TUKI"            '償却 0529
                strSql = strSql & " ,TCD"             '都道府県団体コード
                strSql = strSql & " ,HCD"             '報告コード
                strSql = strSql & " ,DIV"             '区分
                strSql = strSql & " ,CHKKEY"          'キー項目値
                strSql = strSql & " ,H0001"           '年度	
                strSql = strSql & " ,H0011"           '給水収益	給水収益
                strSql = strSql & " ,H0012"           '受託工事収益	受託工事収益
                strSql = strSql & " ,H0013"           '事業報酬	その他営業収益
                strSql = strSql & " ,H0014"           '事業報酬	事業報酬
                strSql = strSql & " ,H0015"           '　　うち過年度給水収益	　　うち過年度給水収益
                strSql = strSql & " ,H0016"           '国庫支出金（営業）	国庫支出金（営業）
                strSql = strSql & " ,H0017"           '未収入補助金（収益的）	未収入補助金（収益的）
                strSql = strSql & " ,H0018"           '未収入補助金（資本的）	未収入補助金（資本的）
                strSql = strSql & " ,H0021"           '地方債収入	地方債収入
                strSql = strSql & " ,H0022"           '出資金	出資金
                strSql = strSql & " ,H0023"           '補助金	補助金
                strSql = strSql & " ,H0024"           '負担金交付金工事負担金収入	負担金交付金工事負担金収入
                strSql = strSql & " ,H0025"           '　　うち過年度分	　　うち過年度分
                strSql = strSql & " ,H0026"           '　　うち過年度分	　　うち過年度分
                strSql = strSql & " ,H0027"           '　　うち過年度分	　　うち過年度分
                strSql = strSql & " ,H0028"           '　　うち過年度分	　　うち過年度分
                strSql = strSql & " ,H0031"           '営業費用	営業費用
                strSql = strSql & " ,H0032"           '受託工事費用	受託工事費用
                strSql = strSql & " ,H0033"           '事業外費用	その他営業費用
                strSql = strSql & " ,H0034"           '事業外費用	事業報酬
                strSql = strSql & " ,H0035"           '　　うち支払利息	　　うち支払利息
                strSql = strSql & " ,H0036"           '特別損失	過年度見直し額
                strSql = strSql & " ,H0037"           '営業損失	営業損失
                strSql = strSql & " ,H0038"           '経常損失	経常損失
                strSql = strSql & " ,H0041"           '営業費用	営業費用
                strSql = strSql & " ,H0042"           '受託工事費用	受託工事費用
                strSql = strSql & " ,H0043"           '事業外費用	その他営業費用
                strSql = strSql & " ,H0044"           '事業外費用	事業報酬
                strSql = strSql & " ,H0045"           '　　うち支払利息	　　うち支払利息
                strSql = strSql & " ,H0046"           '特別損失	過年度見直し額
                strSql = strSql & " ,H0047"           '営業損失	営業損失
                strSql = strSql & " ,H0048"           '経常損失	経常損失
                strSql = strSql & " ,H0051"           '国庫支出金（資本的）	国庫支出金（資本的）
                strSql = strSql & " ,H0052"           '建設改良積立金	繰入金	他会計からの繰入金
                strSql = strSql & " ,H0053"           '建設改良積立金	繰入金	他会計からの繰入金
                strSql = strSql & " ,H0054"           '建設改良積立金	繰入金	他会計からの繰入金
                strSql = strSql & " ,H0055"           '建設改良積立金	繰入金	他会計からの繰入金
                strSql = strSql & " ,H0056"           '建設改良積立金	繰入金	他会計からの繰入金
                strSql = strSql & " ,H0057"           '建設改良積立金	建設改良積立金
                strSql = strSql & " ,H0058"           '建設改良積立金	建設改良積立金
                strSql = strSql & " ,H0061"           '建設改良積立金	繰入金	他会計からの繰入金
                strSql = strSql & " ,H0062"           '建設改良積立金	繰入金	他会計からの繰入金
                strSql = strSql & " ,H0063"           '建設改良積立金	繰入金	他会計からの繰入金 '2017/06/22
                strSql = strSql & " ,H0071"           '資本的収入	資本的収入
                strSql = strSql & " ,H0072"           '資本的支出	資本的支出
                strSql = strSql & " ,H0073"           '現金	貸付金	資本的収支不足額
                strSql = strSql & " ,H0074"           '現金	その他の固定資産
                strSql = strSql & " ,H0075"           '繰延負債	繰延負債
                strSql = strSql & " ,H0077"           '建設改良積立金	建設改良積立金
                strSql = strSql & " ,H0078"           '建設改良積立金	建設改良積立金
                strSql = strSql & " ,H0081"           '給水人口	給水人口
                strSql = strSql & " ,H0082"           '給水件数	給水件数
                strSql = strSql & " ,H0083"           '配水管延長	配水管延長
                strSql = strSql & " ,H0084"           '計画一日最大給水量	計画一日最大給水量
                strSql = strSql & " ,H0085"           '計画一日平均給水量	計画一日平均給水量
                strSql = strSql & " ,H0087"           '計画一日最大給水量	計画一日最大給水量
                strSql = strSql & " ,H0088"           '計画一日平均給水量	計画一日平均給水量
                strSql = strSql & " ,H0091"           '職員数末日配置職員数	職員数末日配置職員数
                strSql = strSql & " ,H0092"           '現在給水人口	現在給水人口
                strSql = strSql & " ,H0093"           ''2017/06/01集計テーブルにフィールドが不足している場合の一時対応
                strSql = strSql & " ,H0094"           '水道により供給される地域人口	水道により供給される地域人口
                strSql = strSql & " ,H0095"           '職員数末日配置職員数	職員数末日配置職員数
                strSql = strSql & " ,H0097"           '建設改良積立金	建設改良積立金
                strSql = strSql & " ,H0098"           '建設改良積立金	建設改良積立金
                strSql = strSql & " ,H0101"           '導水管延長	導水管延長
                strSql = strSql & " ,H0102"           '導水管延長	導水管延長
                strSql = strSql & " ,H0103"           '導水管延長	導水管延長
                strSql = strSql & " ,H0104"           '導水管延長	導水管延長
                strSql = strSql & " ,H0105"           '導水管延長	導水管延長
                strSql = strSql & " ,H0107"           '総資本	総資本
                strSql = strSql & " ,H0108"           '総収益	総収益
                strSql = strSql & " ,H0111"           '総費用	総費用
                strSql = strSql & " ,H0112"           '　うち給水費	　うち給水費
                strSql = strSql & " ,H0113"           '　うち給水管移設費	　うち給水管移設費
                strSql = strSql & " ,H0114"           '　うち減価償却費	　うち減価償却費
                strSql = strSql & " ,H0115"           '　うち退職給与金		　うち退職給与金
                strSql = strSql & " ,H0117"           '建設改良積立金	建設改良積立金
                strSql = strSql & " ,H0118"           '建設改良積立金	建設改良積立金
                strSql = strSql & " ,H0121"           '建設改良積立金	建設改良積立金
                strSql = strSql & " ,H0122"           '建設改良積立金	建設改良積立金
                strSql = strSql & " ,H0123"           '建設改良積立金	建設改良積立金
                strSql = strSql & " ,H0131"           ''2017/06/01集計テーブルにフィールドが不足している場合の一時対応
                strSql = strSql & " ,H0132"           '　うち流動比率改善のため退職給与引当金に相当する額	　うち流動比率改善のため退職給与引当金に相当する額
                strSql = strSql & " ,H0133"           '委託工事費用	委託工事費用
                strSql = strSql & " ,H0134"           '人件費	人件費
                strSql = strSql & " ,H0135"           '減価償却費	減価償却費
                strSql = strSql & " ,H0136"           '間接貧費配賦後損益	間接貧費配賦後損益
                strSql = strSql & " ,H0137"           '翌年度において特定の支出のために支出することとなる財源に充てるため特別に留保された資金	間接貧費配賦後損益
                strSql = strSql & " ,H0138"           '翌年度において特定の支出のために支出することとなる財源に充てるため特別に留保された資金	当年度純損益
                strSql = strSql & " ,H0141"           '　うち給水管移設物件費	　うち給水管移設物件費
                strSql = strSql & " ,H0142"           '　うち消火栓設置費	　うち消火栓設置費
                strSql = strSql & " ,H0143"           '委託工事収益	委託工事収益
                strSql = strSql & " ,H0144"           '付加金	付加金
                strSql = strSql & " ,H0145"           '寄附金	寄附金
                strSql = strSql & " ,H0146"           '翌年度において特定の支出のために支出することとなる財源に充てるため特別に留保された資金	医師試験に掲げるものに対する当年度収益計上額
                strSql = strSql & " ,H0147"           '翌年度において特定の支出のために支出することとなる財源に充てるため特別に留保された資金	医師試験に掲げるものに対する当年度収益計上額
                strSql = strSql & " ,H0148"           '翌年度において特定の支出のために支出することとなる財源に充てるため特別に留保された資金	経営指標に用いる純利益
                strSql = strSql & " ,H0151"           '	
                strSql = strSql & " ,H0152"           '	
                strSql = strSql & " ,H0161"           '平均預り金	平均預り金
                strSql = strSql & " ,H0162"           '　うち当年度受入額	　うち当年度受入額
                strSql = strSql & " ,H0163"           'GV	平均預り金のうちから水道事業に繰り入れた額	　うち当年度
                strSql = strSql & " ,H0164"           'GV	平均預り金のうちから水道事業に繰り入れた額	平均預り金の繰入額
                strSql = strSql & " ,H0165"           'GV	平均預り金のうちから水道事業に繰り入れた額	　うち当年度繰入額
                strSql = strSql & " ,H0166"           '任意積立金の整理運用による利益		
                strSql = strSql & " ,H0167"           '翌年度以降に、償還及び支出を要することとなる負債額	納付すべきもの
                strSql = strSql & " ,H0168"           '翌年度以降に、償還及び支出を要することとなる負債額	納付すべきもの
                strSql = strSql & " ,H0171"           '翌年度以降に、利益剰余金の減少が見込まれる額	打込債務
                strSql = strSql & " ,H0172"           '翌年度以降に、利益剰余金の減少が見込まれる額	納付すべきもの
                strSql = strSql & " ,H0173"           '翌年度以降に、利益剰余金の減少が見込まれる額	現金
                strSql = strSql & " ,H0174"           '翌年度以降に、利益剰余金の減少が見込まれる額	受取補償金
                strSql = strSql & " ,H0175"           '翌年度以降に、利益剰余金の減少が見込まれる額	受取消費税
                strSql = strSql & " ,H0176"           '翌年度以降に、利益剰余金の減少が見込まれる額	受取納付金当年度平均額
                strSql = strSql & " ,H0177"           '翌年度以降に、利益剰余金の減少が見込まれる額	翌年度以降に、利益剰余金の減少が見込まれる額
                strSql = strSql & " ,H0178"           '翌年度以降に、利益剰余金の減少が見込まれる額	うちこの節に入れない場合
                strSql = strSql & " ,H0181"           '現金	現金	現金（企業会計）	）
                strSql = strSql & " ,H0182"           '会計（企業会計）	計（企業会計）	直の残高）
                strSql = strSql & " ,H0191"           '現金（企業会計）	現金（企業会計）	直の残高
                strSql = strSql & " ,H0192"           '投資等（企業会計）	投資等（企業会計）	直の残高）
                strSql = strSql & " ,H0193"           '	
                strSql = strSql & " ,SEL"
                strSql = strSql & " ,CDATE"
                strSql = strSql & ")"
                strSql = strSql & " values("
                ' NENDO is copied back as quoted text from the grouped row, and TUKI on the next
                ' line is left null.
                strSql = strSql & " '" & adoR0("tb1_NENDO") & "'"                       'NENDO	
                strSql = strSql & ",null"                                                'TUKI 2017/05/29 追加;NULL設定
                strSql = strSql & "," & adoR0("tb1_TCD")                                 'TCD	都道府県団体コード
                ' HCD 999 and DIV 0 mark this row as the summary row. 999 is outside the 1 to 299
                ' range that the select reads.
                strSql = strSql & "," & 999                                              'HCD	報告コード
                strSql = strSql & "," & 0                                                'DIV	' 0530 追加
                ' Substring(0, 4) needs NENDO to hold at least four characters. A shorter value
                ' throws here, and nothing is inserted.
                strSql = strSql & ",'" & adoR0("tb1_NENDO").ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", adoR0("tb1_TCD")) & "99900'"   'CHKKEY
                strSql = strSql & "," & c0096                                            'H0001 2017/05/15 事業報酬率 固定
                strSql = strSql & "," & adoR0("tb1_H0011")                               'H0011	給水収益	給水収益
                strSql = strSql & "," & adoR0("tb1_H0012")                               'H0012	受託工事収益	受託工事収益
                ' The x3 columns are never read from the reports; they are recomputed from the
                ' sums. Most are the first column of their group less the next three, so here
                ' H0013 = H0011 - H0012 - H0014 - H0015. Example: 1000 - 200 - 50 - 30 = 720. A
                ' negative result is stored as is.
                strSql = strSql & "," & (c0001 - c0002 - c0003 - c0004)                  'H0013	その他営業収益
                strSql = strSql & "," & adoR0("tb1_H0014")                               'H0014	事業報酬
                strSql = strSql & "," & adoR0("tb1_H0015")                               'H0015	　　うち過年度給水収益	　　うち過年度給水収益
                strSql = strSql & "," & adoR0("tb1_H0016")                               'H0016	国庫支出金（営業）	国庫支出金（営業）
                strSql = strSql & "," & G1                                               'H0017	未収入補助金（収益的）
                strSql = strSql & "," & G2                                               'H0018 未収入補助金（資本的）
                strSql = strSql & "," & adoR0("tb1_H0021")                               'H0021	地方債収入	地方債収入
                strSql = strSql & "," & adoR0("tb1_H0022")                               'H0022	出資金	出資金
                strSql = strSql & "," & adoR0("tb1_H0023")                               'H0023	補助金	補助金
                strSql = strSql & "," & adoR0("tb1_H0024")                               'H0024	負担金交付金工事負担金収入	負担金交付金工事負担金収入
                strSql = strSql & "," & adoR0("tb1_H0025")                               'H0025	　　うち過年度分	　　うち過年度分
                strSql = strSql & "," & adoR0("tb1_H0026")                               'H0026	　　うち過年度分	　　うち過年度分
                strSql = strSql & "," & adoR0("tb1_H0027")                               'H0027	　　うち過年度分	　　うち過年度分
                strSql = strSql & "," & adoR0("tb1_H0028")                               'H0028	　　うち過年度分	　　うち過年度分
                strSql = strSql & "," & adoR0("tb1_H0031")                               'H0031	営業費用	営業費用
                strSql = strSql & "," & adoR0("tb1_H0032")                               'H0032	受託工事費用	受託工事費用
                ' H0033 = H0031 - H0032 - H0034 - H0035.
                strSql = strSql & "," & (c0014 - c0015 - c0016 - c0017)                  'H0033	その他営業費用
                strSql = strSql & "," & adoR0("tb1_H0034")                               'H0034	事業報酬
                strSql = strSql & "," & adoR0("tb1_H0035")                               'H0035	　　うち支払利息	　うち支払利息
                strSql = strSql & "," & adoR0("tb1_H0036")                               'H0036	過年度見直し額
                strSql = strSql & "," & G3                                               'H0037	営業損失	営業損失
                strSql = strSql & "," & G4                                               'H0038	経常損失	経常損失
                strSql = strSql & "," & adoR0("tb1_H0041")                               'H0041
                strSql = strSql & "," & adoR0("tb1_H0042")                               'H0042
                strSql = strSql & "," & adoR0("tb1_H0043")                               'H0043
                strSql = strSql & "," & adoR0("tb1_H0044")                               'H0044
                strSql = strSql & "," & adoR0("tb1_H0045")                               'H0045
                strSql = strSql & "," & adoR0("tb1_H0046")                               'H0046
                strSql = strSql & "," & adoR0("tb1_H0047")                               'H0047
                strSql = strSql & "," & adoR0("tb1_H0048")                               'H0048
                strSql = strSql & "," & adoR0("tb1_H0051")                               'H0051
                strSql = strSql & "," & adoR0("tb1_H0052")                               'H0052
                ' H0053 = H0051 - H0052 - H0054 - H0055.
                strSql = strSql & "," & (c0029 - c0030 - c0031 - c0032)                  'H0053
                strSql = strSql & "," & adoR0("tb1_H0054")                               'H0054
                strSql = strSql & "," & adoR0("tb1_H0055")                               'H0055
                strSql = strSql & "," & adoR0("tb1_H0056")                               'H0056
                strSql = strSql & "," & G5                                               'H0057	半流動資産
                strSql = strSql & "," & G6                                               'H0058	半流動負債
                strSql = strSql & "," & H1                                               'H0061
                strSql = strSql & "," & H2                                               'H0062
                ' H0063 = (H0022 + H0026 - H0028) + (H0042 + H0046 - H0048). Example: (100 + 20 -
                ' 5) + (40 + 10 - 3) = 162.
                strSql = strSql & "," & ((c0007 + c0011 - c0013) + (c0022 + c0026 - c0028))     'H0063
                strSql = strSql & "," & adoR0("tb1_H0071")                               'H0071	資本的収入
                strSql = strSql & "," & adoR0("tb1_H0072")                               'H0072	資本的支出
                ' H0073 = H0071 - H0072 - H0074 - H0075.
                strSql = strSql & "," & (c0036 - c0037 - c0038 - c0039)                  'H0073	資本的収支不足額
                strSql = strSql & "," & adoR0("tb1_H0074")                               'H0074
                strSql = strSql & "," & adoR0("tb1_H0075")                               'H0075
                strSql = strSql & "," & K1                                               'H0077
                strSql = strSql & "," & K2                                               'H0078
                strSql = strSql & "," & adoR0("tb1_H0081")                               'H0081	給水人口	給水人口
                strSql = strSql & "," & adoR0("tb1_H0082")                               'H0082	給水件数	給水件数
                strSql = strSql & "," & adoR0("tb1_H0083")                               'H0083	配水管延長	配水管延長
                strSql = strSql & "," & adoR0("tb1_H0084")                               'H0084	計画一日最大給水量	計画一日最大給水量
                strSql = strSql & "," & adoR0("tb1_H0085")                               'H0085	計画一日平均給水量	計画一日平均給水量
                strSql = strSql & "," & adoR0("tb1_H0087")                               'H0087
                strSql = strSql & "," & adoR0("tb1_H0088")                               'H0088
                strSql = strSql & "," & adoR0("tb1_H0091")                               'H0091	職員数	職員数
                strSql = strSql & "," & adoR0("tb1_H0092")                               'H0092	現在給水人口	現在給水人口
                ' H0093 = H0091 - H0092 - H0094 - H0095.
                strSql = strSql & "," & (c0047 - c0048 - c0049 - c0050)                  'H0093
                strSql = strSql & "," & adoR0("tb1_H0094")                               'H0094	水道により供給される地域人口	水道により供給される地域人口
                strSql = strSql & "," & adoR0("tb1_H0095")                               'H0095	職員数(再掲)	職員数(再掲)
                strSql = strSql & "," & K3                                               'H0097
                strSql = strSql & "," & K4                                               'H0098
                strSql = strSql & "," & adoR0("tb1_H0101")                               'H0101
                strSql = strSql & "," & adoR0("tb1_H0102")                               'H0102
                strSql = strSql & "," & adoR0("tb1_H0103")                               'H0103
                strSql = strSql & "," & adoR0("tb1_H0104")                               'H0104
                strSql = strSql & "," & adoR0("tb1_H0105")                               'H0105
                strSql = strSql & "," & adoR0("tb1_H0107")                               'H0107	総資本	総資本
                strSql = strSql & "," & adoR0("tb1_H0108")                               'H0108	総収益	総収益
                strSql = strSql & "," & adoR0("tb1_H0111")                               'H0111	総費用	総費用
                strSql = strSql & "," & adoR0("tb1_H0112")                               'H0112	うち給水費	うち給水費
                ' H0113 = H0111 - H0112 - H0114 - H0115.
                strSql = strSql & "," & (c0060 - c0061 - c0062 - c0063)                  'H0113
                strSql = strSql & "," & adoR0("tb1_H0114")                               'H0114	うち減価償却費	うち減価償却費
                strSql = strSql & "," & adoR0("tb1_H0115")                               'H0115
                strSql = strSql & "," & K5                                               'H0117
                strSql = strSql & "," & K6                                               'H0118
                strSql = strSql & "," & I1                                               'H0121
                strSql = strSql & "," & I2                                               'H0122
                ' H0123 = (H0082 - H0088) + (H0102 - H0108). Example: (500 - 120) + (80 - 30) =
                ' 430.
                strSql = strSql & "," & ((c0041 - c0046) + (c0054 - c0059))              'H0123
                strSql = strSql & "," & adoR0("tb1_H0131")                               'H0131
                strSql = strSql & "," & adoR0("tb1_H0132")                               'H0132
                ' H0133 = H0131 - H0132 - H0134 - H0135.
                strSql = strSql & "," & (c0066 - c0067 - c0068 - c0069)                  'H0133
                strSql = strSql & "," & adoR0("tb1_H0134")                               'H0134
                strSql = strSql & "," & adoR0("tb1_H0135")                               'H0135
                strSql = strSql & "," & adoR0("tb1_H0136")                               'H0136
                strSql = strSql & "," & J1                                               'H0137
                strSql = strSql & "," & J2                                               'H0138
                strSql = strSql & "," & adoR0("tb1_H0141")                               'H0141	　うち給水管移設物件費	　うち給水管移設物件費
                strSql = strSql & "," & adoR0("tb1_H0142")                               'H0142	　うち消火栓設置費	　うち消火栓設置費
                ' H0143 = H0141 - H0142 - H0144 - H0145.
                strSql = strSql & "," & (c0073 - c0074 - c0075 - c0076)                  'H0143
                strSql = strSql & "," & adoR0("tb1_H0144")                               'H0144
                strSql = strSql & "," & adoR0("tb1_H0145")                               'H0145
                strSql = strSql & "," & adoR0("tb1_H0146")                               'H0146
                strSql = strSql & "," & J3                                               'H0147
                strSql = strSql & "," & J4                                               'H0148
                strSql = strSql & "," & Q1                                               'H0151
                strSql = strSql & "," & Q2                                               'H0152
                strSql = strSql & "," & adoR0("tb1_H0161")                               'H0161	平均預り金
                strSql = strSql & "," & adoR0("tb1_H0162")                               'H0162	うち当年度受入額
                ' H0163 = H0161 - H0162 - H0164 - H0165.
                strSql = strSql & "," & (c0080 - c0081 - c0082 - c0083)                  'H0163
                strSql = strSql & "," & adoR0("tb1_H0164")                               'H0164	平均預り金の繰入額
                strSql = strSql & "," & adoR0("tb1_H0165")                               'H0165	　うち当年度繰入額
                strSql = strSql & "," & adoR0("tb1_H0166")                               'H0166
                strSql = strSql & "," & L1                                               'H0167
                strSql = strSql & "," & L2                                               'H0168
                strSql = strSql & "," & adoR0("tb1_H0171")                               'H0171
                strSql = strSql & "," & adoR0("tb1_H0172")                               'H0172
                ' H0173 = H0171 - H0172 - H0174 - H0175.
                strSql = strSql & "," & (c0087 - c0088 - c0089 - c0090)                  'H0173
                strSql = strSql & "," & adoR0("tb1_H0174")                               'H0174	受取補償金算入額
                strSql = strSql & "," & adoR0("tb1_H0175")                               'H0175	受取消費税算入額
                strSql = strSql & "," & adoR0("tb1_H0176")                               'H0176	受取納付金当年度平均額
                strSql = strSql & "," & L3                                               'H0177
                strSql = strSql & "," & L4                                               'H0178
                strSql = strSql & "," & S1                                               'H0181
                strSql = strSql & "," & S2                                               'H0182
                strSql = strSql & "," & M1                                               'H0191 2017/06/11 追加
                strSql = strSql & "," & M2                                               'H0192 2017/06/11 追加
                ' H0193 is M2 / M1 rounded to four places with half away from zero, which differs
                ' from the half-to-even rounding used for H0001. When M1 is 0 the If stores 0
                ' instead. Decimal division by zero throws, and If evaluates only the branch it
                ' picks. Example: M1 = 3000 and M2 = 1234 give 0.41133..., so 0.4113 is stored; a
                ' quotient of exactly 0.41235 would become 0.4124.
                strSql = strSql & "," & cm.Round(If(M1 = 0, 0, M2 / M1), 4, MidpointRounding.AwayFromZero)   'H0193
                strSql = strSql & "," & 0                                                'SEL
                ' CDATE is the local time of the machine running this code, taken from Now and
                ' written as quoted text.
                strSql = strSql & ",'" & Now & "'"                                       'CDATE
                strSql = strSql & ");"
                ' The values above are read from adoR0 while the string is built, so the reader
                ' must stay open until this point. It is closed only in Finally.
                db.ExecuteSql(strSql)

            End If

            ' True means the method finished without error, whether or not a row was inserted.
            ret = True

        Catch ex As Exception
            ' The message is prefixed with the method name and the inner exception is kept, so the
            ' caller sees which step failed. Because of this rethrow, ret is never returned as
            ' False.
            Throw New Exception("H82公集1 " & ex.Message, ex)
        Finally
            ' This runs on success and on failure alike, so the reader is disposed even when the
            ' insert throws.
            If adoR0 IsNot Nothing Then
                adoR0.Dispose()
            End If
        End Try
        Return ret
    End Function


End Class
