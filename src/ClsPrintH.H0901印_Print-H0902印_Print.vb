' Builds and runs the two H09 print queries: each function assembles one SELECT over a per-insurer
' result table, adds display columns from the insurer, prefecture, status and era masters, and
' hands the SQL with a report id to PrintExec. Which rows are selected depends entirely on shared
' values read here: gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gikbn1, with cm.GetWareki
' supplying era labels. H0901印_Print reads HENY1011 and H0902印_Print reads HENY10112. The second
' list leaves out H0019, H0029, H0039, H0049, H0059, H0139 and H0149, but the joins, filter and
' ordering are the same. Each returns True only when PrintExec succeeds, and rethrows any
' exception with its report id prefixed.
Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    '印刷処理(H0901印)
    Public Function H0901印_Print() As Boolean
        ' Starts as False so that every path that does not reach a successful PrintExec reports
        ' failure, including a False return from it; exceptions return nothing and propagate from
        ' the Catch below instead.
        H0901印_Print = False
        Dim SqlStr As String = ""
        ' The SELECT list is built by appending fragments, and each one after the first begins
        ' with a comma; adding or removing a column must keep that leading comma or the statement
        ' becomes invalid.
        SqlStr = "select "
        ' Every result-table column gets a tb1_ alias so the result set never holds two columns of
        ' the same name, although the joined tables also have columns such as TCD, HCD and NENDO.
        SqlStr += " tb1.NENDO as tb1_NENDO"                             '健保連年度
        SqlStr += ",tb1.TCD as tb1_TCD"                                 '都道府県番号
        SqlStr += ",tb1.HCD as tb1_HCD"                                 '保険者番号
        SqlStr += ",tb1.H0011 as tb1_H0011"                             '①集中率='1.00000'以上／前期-1
        SqlStr += ",tb1.H0012 as tb1_H0012"                             '②過去3年の国への返還額合計額／前期-1
        SqlStr += ",tb1.H0013 as tb1_H0013"                             '③1人当たり返還額（千円）注）上限25千円／前期-1
        ' H0019 and the other 上限超部分額 columns (H0029, H0039, H0049, H0059) are selected only in
        ' this query; the H0902印 list has none of them, so the two lists cannot be swapped without
        ' changing which columns reach PrintExec.
        SqlStr += ",tb1.H0019 as tb1_H0019"                             '注）上限超部分額／前期-1
        SqlStr += ",tb1.H0014 as tb1_H0014"                             '国の取組による影響額／前期-1
        SqlStr += ",tb1.H0015 as tb1_H0015"                             '医療費適正化計画の取組による影響額／前期-1
        SqlStr += ",tb1.H0016 as tb1_H0016"                             '後期高齢者支援金の減算率／前期-1
        SqlStr += ",tb1.H0017 as tb1_H0017"                             '前期高齢者納付金の増減率／前期-1
        SqlStr += ",tb1.H0018 as tb1_H0018"                             '前期高齢者交付金の増減率／前期-1
        SqlStr += ",tb1.H0021 as tb1_H0021"                             '①集中率='1.00000'以上／当期
        SqlStr += ",tb1.H0022 as tb1_H0022"                             '②過去3年の国への返還額合計額／当期
        SqlStr += ",tb1.H0023 as tb1_H0023"                             '③1人当たり返還額（千円）注）上限25千円／当期
        SqlStr += ",tb1.H0029 as tb1_H0029"                             '注）上限超部分額／当期-1
        SqlStr += ",tb1.H0024 as tb1_H0024"                             '④=②+③合計／当期
        SqlStr += ",tb1.H0025 as tb1_H0025"                             '⑤国の取組による影響額／当期
        SqlStr += ",tb1.H0026 as tb1_H0026"                             '⑥医療費適正化計画の取組による影響額／当期
        SqlStr += ",tb1.H0027 as tb1_H0027"                             '後期高齢者支援金の減算率／当期
        SqlStr += ",tb1.H0028 as tb1_H0028"                             '前期高齢者納付金の増減率／当期
        SqlStr += ",tb1.H0031 as tb1_H0031"                             '①集中率='1.00000'以上／見直し後
        SqlStr += ",tb1.H0032 as tb1_H0032"                             '②過去3年の国への返還額合計額／見直し後
        SqlStr += ",tb1.H0033 as tb1_H0033"                             '③1人当たり返還額（千円）注）上限25千円／見直し後
        SqlStr += ",tb1.H0039 as tb1_H0039"                             '注）上限超部分額／見直し後
        SqlStr += ",tb1.H0034 as tb1_H0034"                             '⑦国の取組の後期高齢者支援金の減算率に与える影響額／見直し後
        SqlStr += ",tb1.H0035 as tb1_H0035"                             '⑧医療費適正化計画の取組による前期高齢者納付金の増減率に与える影響額／見直し後
        SqlStr += ",tb1.H0036 as tb1_H0036"                             '後期高齢者支援金の減算率／見直し後
        SqlStr += ",tb1.H0037 as tb1_H0037"                             '前期高齢者納付金の増減率／見直し後
        SqlStr += ",tb1.H0038 as tb1_H0038"                             '前期高齢者交付金の増減率／見直し後
        SqlStr += ",tb1.H0041 as tb1_H0041"                             '①集中率='1.00000'以上／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0042 as tb1_H0042"                             '②過去3年の国への返還額合計額／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0043 as tb1_H0043"                             '③1人当たり返還額（千円）注）上限25千円／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0049 as tb1_H0049"                             '注）上限超部分額／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0044 as tb1_H0044"                             '後期高齢者支援金の減算率／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0045 as tb1_H0045"                             '前期高齢者納付金の増減率／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0046 as tb1_H0046"                             '前期高齢者交付金の増減率／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0047 as tb1_H0047"                             '後期高齢者支援金の減算率／支援金ペナルティー後　適用あり
        SqlStr += ",tb1.H0048 as tb1_H0048"                             '前期高齢者交付金の増減率／支援金ペナルティー後　適用あり
        SqlStr += ",tb1.H0051 as tb1_H0051"                             '①集中率='1.00000'以上／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0052 as tb1_H0052"                             '②過去3年の国への返還額合計額／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0053 as tb1_H0053"                             '③1人当たり返還額（千円）注）上限25千円／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0059 as tb1_H0059"                             '注）上限超部分額／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0054 as tb1_H0054"                             '後期高齢者支援金の減算率／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0055 as tb1_H0055"                             '前期高齢者納付金の増減率／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0056 as tb1_H0056"                             '前期高齢者交付金の増減率／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0057 as tb1_H0057"                             '後期高齢者支援金の減算率／納付金ペナルティー後　適用あり
        SqlStr += ",tb1.H0058 as tb1_H0058"                             '前期高齢者交付金の増減率／納付金ペナルティー後　適用あり
        SqlStr += ",tb1.H0061 as tb1_H0061"                             '後期高齢者支援金の減算率／ペナルティー以外の措置　措置なし
        SqlStr += ",tb1.H0062 as tb1_H0062"                             '前期高齢者納付金の増減率／ペナルティー以外の措置　措置なし
        SqlStr += ",tb1.H0071 as tb1_H0071"                             '過去3年の国への返還額の合計額／該当
        SqlStr += ",tb1.H0072 as tb1_H0072"                             '過去3年の国への返還額の合計額／非該当
        SqlStr += ",tb1.H0073 as tb1_H0073"                             '過去3年の国への返還額の合計額／除外あり
        SqlStr += ",tb1.H0074 as tb1_H0074"                             '1人当たり返還額／該当
        SqlStr += ",tb1.H0075 as tb1_H0075"                             '1人当たり返還額／非該当
        SqlStr += ",tb1.H0077 as tb1_H0077"                             '1人当たり返還額／除外あり
        SqlStr += ",tb1.H0078 as tb1_H0078"                             '加算点
        SqlStr += ",tb1.H0081 as tb1_H0081"                             'データヘルス取組による後期高齢者支援金の減算率への影響額／該当
        SqlStr += ",tb1.H0082 as tb1_H0082"                             'データヘルス取組による後期高齢者支援金の減算率への影響額／非該当
        SqlStr += ",tb1.H0083 as tb1_H0083"                             'データヘルス取組による後期高齢者支援金の減算率への影響額／除外あり
        SqlStr += ",tb1.H0084 as tb1_H0084"                             'データヘルス取組による前期高齢者納付金の増減率への影響額／該当
        SqlStr += ",tb1.H0085 as tb1_H0085"                             'データヘルス取組による前期高齢者納付金の増減率への影響額／非該当
        SqlStr += ",tb1.H0087 as tb1_H0087"                             'データヘルス取組による前期高齢者納付金の増減率への影響額／除外あり
        SqlStr += ",tb1.H0088 as tb1_H0088"                             '加算点
        SqlStr += ",tb1.H0091 as tb1_H0091"                             '後期高齢者支援金／支援金ペナルティー前／該当
        SqlStr += ",tb1.H0092 as tb1_H0092"                             '後期高齢者支援金／支援金ペナルティー前／非該当
        SqlStr += ",tb1.H0093 as tb1_H0093"                             '後期高齢者支援金／支援金ペナルティー前／除外あり
        SqlStr += ",tb1.H0094 as tb1_H0094"                             '後期高齢者支援金／支援金ペナルティー後／該当
        SqlStr += ",tb1.H0095 as tb1_H0095"                             '後期高齢者支援金／支援金ペナルティー後／非該当
        SqlStr += ",tb1.H0097 as tb1_H0097"                             '後期高齢者支援金／支援金ペナルティー後／除外あり
        SqlStr += ",tb1.H0098 as tb1_H0098"                             '加算点
        SqlStr += ",tb1.H0101 as tb1_H0101"                             '前期高齢者納付金／納付金ペナルティー前／該当
        SqlStr += ",tb1.H0102 as tb1_H0102"                             '前期高齢者納付金／納付金ペナルティー前／非該当
        SqlStr += ",tb1.H0103 as tb1_H0103"                             '前期高齢者納付金／納付金ペナルティー前／除外あり
        SqlStr += ",tb1.H0104 as tb1_H0104"                             '前期高齢者納付金／納付金ペナルティー後／該当
        SqlStr += ",tb1.H0105 as tb1_H0105"                             '前期高齢者納付金／納付金ペナルティー後／非該当
        SqlStr += ",tb1.H0107 as tb1_H0107"                             '前期高齢者納付金／納付金ペナルティー後／除外あり
        SqlStr += ",tb1.H0108 as tb1_H0108"                             '加算点
        SqlStr += ",tb1.H0111 as tb1_H0111"                             '..._0011／後期高齢者支援金／ペナルティー以外の措置　措置なし／該当
        SqlStr += ",tb1.H0112 as tb1_H0112"                             '..._0012／後期高齢者支援金／ペナルティー以外の措置　措置なし／非該当
        SqlStr += ",tb1.H0113 as tb1_H0113"                             '..._0013／後期高齢者支援金／ペナルティー以外の措置　措置なし／除外あり
        SqlStr += ",tb1.H0114 as tb1_H0114"                             '..._0014／後期高齢者支援金／ペナルティー以外の措置　措置あり／該当
        SqlStr += ",tb1.H0115 as tb1_H0115"                             '..._0015／後期高齢者支援金／ペナルティー以外の措置　措置あり／非該当
        SqlStr += ",tb1.H0117 as tb1_H0117"                             '..._0017／後期高齢者支援金／ペナルティー以外の措置　措置あり／除外あり
        SqlStr += ",tb1.H0118 as tb1_H0118"                             '..._0018／加算点
        SqlStr += ",tb1.H0121 as tb1_H0121"                             '前期高齢者納付金の／ペナルティー以外の措置　措置なし／該当
        SqlStr += ",tb1.H0122 as tb1_H0122"                             '前期高齢者納付金の／ペナルティー以外の措置　措置なし／非該当
        SqlStr += ",tb1.H0131 as tb1_H0131"                             '後期高齢者支援金の減算率／標準給付費／該当
        SqlStr += ",tb1.H0132 as tb1_H0132"                             '後期高齢者支援金の減算率／標準給付費／非該当
        SqlStr += ",tb1.H0133 as tb1_H0133"                             '後期高齢者支援金の減算率／標準給付費／除外あり
        ' H0139 sits between H0133 and H0134, so the select order is not strictly numeric; H0149
        ' below is likewise placed after H0143.
        SqlStr += ",tb1.H0139 as tb1_H0139"                             '加算点
        SqlStr += ",tb1.H0134 as tb1_H0134"                             '後期高齢者支援金の減算率／一人当たり係数／該当
        SqlStr += ",tb1.H0135 as tb1_H0135"                             '後期高齢者支援金の減算率／一人当たり係数／非該当
        SqlStr += ",tb1.H0136 as tb1_H0136"                             '後期高齢者支援金の減算率／一人当たり係数／除外あり
        SqlStr += ",tb1.H0137 as tb1_H0137"                             '後期高齢者支援金の減算係数／評価対象該当数
        SqlStr += ",tb1.H0138 as tb1_H0138"                             '加算点
        SqlStr += ",tb1.H0141 as tb1_H0141"                             '前期高齢者納付金の増減率／一人当たり係数／該当
        SqlStr += ",tb1.H0142 as tb1_H0142"                             '前期高齢者納付金の増減率／一人当たり係数／非該当
        SqlStr += ",tb1.H0143 as tb1_H0143"                             '前期高齢者納付金の増減率／一人当たり係数／除外あり
        SqlStr += ",tb1.H0149 as tb1_H0149"                             '前期高齢者納付金の／評価対象該当数
        SqlStr += ",tb1.H0144 as tb1_H0144"                             '係数の範囲／　－○－○
        SqlStr += ",tb1.H0145 as tb1_H0145"                             '係数の範囲／　－○－×
        SqlStr += ",tb1.H0146 as tb1_H0146"                             '係数の範囲／　－×－○
        SqlStr += ",tb1.H0147 as tb1_H0147"                             '係数の範囲／　－×－×
        SqlStr += ",tb1.H0148 as tb1_H0148"                             '加算点
        SqlStr += ",tb1.H0151 as tb1_H0151"                             '後期高齢者支援金の　一人当たり係数／該当
        SqlStr += ",tb1.H0152 as tb1_H0152"                             '後期高齢者支援金の　一人当たり係数／非該当
        SqlStr += ",tb1.H0161 as tb1_H0161"                             '前期高齢者納付金の　一人当たり係数／後期高齢者／該当
        SqlStr += ",tb1.H0162 as tb1_H0162"                             '前期高齢者納付金の　一人当たり係数／後期高齢者／非該当
        SqlStr += ",tb1.H0163 as tb1_H0163"                             '前期高齢者納付金の　一人当たり係数／後期高齢者／除外あり
        SqlStr += ",tb1.H0164 as tb1_H0164"                             '前期高齢者納付金の　一人当たり係数／退職者／該当
        SqlStr += ",tb1.H0165 as tb1_H0165"                             '前期高齢者納付金の　一人当たり係数／退職者／非該当
        SqlStr += ",tb1.H0166 as tb1_H0166"                             '前期高齢者納付金の　一人当たり係数／退職者／除外あり
        SqlStr += ",tb1.H0167 as tb1_H0167"                             '前期高齢者納付金の　一人当たり係数／退職者／_退職者調整係数
        SqlStr += ",tb1.H0168 as tb1_H0168"                             '加算点
        SqlStr += ",tb1.H0171 as tb1_H0171"                             '..._加算点
        SqlStr += ",tb1.H0172 as tb1_H0172"                             '..._減算点
        SqlStr += ",tb1.H0173 as tb1_H0173"                             '比較対象者数／後期高齢者支援金の減算率に関する情報
        SqlStr += ",tb1.H0174 as tb1_H0174"                             '比較対象者数／前期高齢者納付金の増減率に関する情報
        SqlStr += ",tb1.H0175 as tb1_H0175"                             '比較対象者数／_実施後年度に比較対象保険者となった保険者数／後期高齢者支援金の減算率に関する情報
        SqlStr += ",tb1.H0176 as tb1_H0176"                             '比較対象者数／_実施後年度に比較対象保険者となった保険者数／前期高齢者納付金の増減率に関する情報
        SqlStr += ",tb1.H0177 as tb1_H0177"                             '加算点
        SqlStr += ",tb1.H0178 as tb1_H0178"                             '【制度全体の医療費水準】
        SqlStr += ",tb1.H0181 as tb1_H0181"                             '平成29年度診療分の前々年度診療分平均点数（医科＋歯科＋調剤）に対する割合
        SqlStr += ",tb1.H0182 as tb1_H0182"                             '加算点
        SqlStr += ",tb1.H0191 as tb1_H0191"                             '前々年度診療分の全国平均対象者一人当たり点数に対する割合／医科
        SqlStr += ",tb1.H0192 as tb1_H0192"                             '前々年度診療分の全国平均対象者一人当たり点数に対する割合／歯科
        SqlStr += ",tb1.H0193 as tb1_H0193"                             '前々年度診療分の全国平均対象者一人当たり点数に対する割合／調剤
        SqlStr += ",tb1.H0001 as tb1_H0001"                             '加算点
        ' The four Wareki columns are not read from any table. The era label for two years before,
        ' one year before, the year of and one year after gﾈﾝﾄﾞ is computed in VB, stripped of
        ' spaces and spliced in as a quoted literal, so every returned row carries the same four
        ' strings.
        SqlStr += ",'" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki02"
        SqlStr += ",'" + cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki01"
        SqlStr += ",'" + cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") + "' as Wareki"
        SqlStr += ",'" + cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki1"
        ' hm1_TNM and tm1_TNM are two prefecture names, one from the insurer master and one from
        ' the prefecture master; each comes from its own left join and can be null independently
        ' of the other.
        SqlStr += ", hm1.TNM as hm1_TNM"                                            '保険者マスタ 都道府県名(漢字)
        SqlStr += ", hm1.HNM as hm1_HNM"                                            '保険者マスタ 保険者名
        SqlStr += ", tm1.TNM as tm1_TNM"                                            '都道府県ﾏｽﾀ 名称(漢字)
        ' hm1_hcd uses the insurer's old number when it is greater than zero and the current
        ' number otherwise, zero-padded to three digits by FM000 with no sign blank. For example,
        ' oldhcd 0 with hcd 45 gives '045', and oldhcd 7 gives '007' whatever hcd is. With no
        ' master row, both are null and so is the result.
        SqlStr += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' The 状況F columns come from the status row with the same 年度, prefecture and insurer and
        ' DIV 'H'; when there is no such row they are null.
        SqlStr += ", jm1.印刷F as jm1_印刷F"                                          '状況F 印刷F
        SqlStr += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"                                   '状況F チェック日付
        ' ﾁｪｯｸ時間 is formatted in SQL as 24-hour HH:MI:SS text, so this result column is a string
        ' and not a time value.
        SqlStr += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"                '状況F チェック時間
        ' Three separate GENGO joins resolve the era in force on three different dates: gm1 for
        ' the 年度, gm2 for gﾈﾝｹﾞﾂ and gm3 for stuki. Each exposes its era name and start date under
        ' its own prefix.
        SqlStr += ", gm1.GENGO as gm1_GENGO"                                        '元号マスタ 元号(漢字)
        SqlStr += ", gm1.SDATE as gm1_SDATE"                                        '元号マスタ 開始年月日
        SqlStr += ", gm2.GENGO as gm2_GENGO"                                        '元号マスタ 元号(漢字)
        SqlStr += ", gm2.SDATE as gm2_SDATE"                                        '元号マスタ 開始年月日
        SqlStr += ", gm3.GENGO as gm3_GENGO"                                        '元号マスタ 元号(漢字)
        SqlStr += ", gm3.SDATE as gm3_SDATE"                                        '元号マスタ 開始年月日

        '当月
        Dim stuki As DateTime
        ' stuki is gﾈﾝｹﾞﾂ moved back three months when the selected insurer number is 1 to 299, 0
        ' or 999, and two months back otherwise. And binds tighter than Or, so the test reads
        ' (1..299) or 0 or 999. For example, a gﾈﾝｹﾞﾂ in June gives March for insurer 0 and April
        ' for insurer 500. The choice depends on gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and not on each row's HCD, so all
        ' rows share one value. IIf evaluates both DateAdd calls and returns Object, which is
        ' converted back to DateTime on assignment.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 _
     Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is concatenated with &, so it appears in each row in VB's default date-to-string
        ' form for the current culture, unlike the yyyyMMdd text used for it in the gm3 join.
        SqlStr += ",'" & stuki & "' as stuki"                                        '月

        ' HENY1011 drives the query and every other table is left-joined. A row is therefore
        ' returned for each matching HENY1011 row even when a master or status row is missing, and
        ' several matches in one joined table would repeat that row.
        SqlStr += " from HENY1011 as tb1"
        ' The insurer master is matched on the TCD and HCD pair, the same pair the SEL subquery in
        ' the filter below uses.
        SqlStr += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        SqlStr += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        SqlStr += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' For the one 年度 value compared here, gm1 is looked up for the date five months after
        ' gﾈﾝﾄﾞ instead of gﾈﾝﾄﾞ itself. Its era name and start date can then differ from those of
        ' the era in force on the year's first day.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            SqlStr += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' Every other 年度 resolves gm1 for gﾈﾝﾄﾞ itself.
            SqlStr += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' Each GENGO lookup takes the era whose SDATE..EDATE range contains the date, comparing
        ' yyyyMMdd text; this works only because that fixed-width, year-first format sorts the
        ' same way the dates do. A date in no range leaves the gm columns null, and overlapping
        ' ranges would duplicate the row.
        SqlStr += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 uses the stuki computed above, so that assignment must stay ahead of this join.
        SqlStr += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"
        ' Rows must match the 年度 and prefecture, and then gikbn1 picks the mode. With 0, only the
        ' insurer numbered gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is kept; with 1, every insurer in the prefecture whose
        ' 保険者マスタ SEL is 1 is kept; any other value keeps nothing. In every mode HCD must also lie
        ' in 300..887, so gikbn1 0 with insurer 150 returns no rows. NENDO is compared with gﾈﾝﾄﾞ
        ' in VB's default string form. The SEL subquery gives null when there is no master row,
        ' which fails the test, and the database rejects it when it returns more than one row.
        SqlStr += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
            " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
            " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " & _
            " and   " & gikbn1.ToString & "= 1))" & _
            "  and  tb1.HCD between 300 and 887"
        ' Sorting by insurer number fixes the order in which the selected insurers reach PrintExec
        ' when gikbn1 1 selects several of them.
        SqlStr += " ORDER BY tb1.hcd "
        SqlStr += ";"

        Try
            ' PrintExec receives the report id and the finished SQL; its True result is the only
            ' thing that sets this function's result to True.
            If PrintExec("H0901印", SqlStr) Then
                H0901印_Print = True
            End If
        Catch ex As Exception
            ' The report id is prefixed directly to the message with no separator, and the
            ' original exception is kept as InnerException so its details and stack trace are not
            ' lost.
            Throw New Exception("H0901印" + ex.Message, ex)
        End Try

    End Function

    '印刷処理(H0902印)
    Public Function H0902印_Print() As Boolean
        ' Same contract as H0901印_Print: the result stays False unless PrintExec succeeds.
        H0902印_Print = False
        Dim SqlStr As String = ""
        ' This builds the H0901印 select list without H0019, H0029, H0039, H0049, H0059, H0139 and
        ' H0149; the remaining columns keep the same tb1_ aliases and the same relative order.
        SqlStr = "select "
        SqlStr += " tb1.NENDO as tb1_NENDO"                             '健保連年度
        SqlStr += ",tb1.TCD as tb1_TCD"                                 '都道府県番号
        SqlStr += ",tb1.HCD as tb1_HCD"                                 '保険者番号
        SqlStr += ",tb1.H0011 as tb1_H0011"                             '①集中率='1.00000'以上／前期-1
        SqlStr += ",tb1.H0012 as tb1_H0012"                             '②過去3年の国への返還額合計額／前期-1
        SqlStr += ",tb1.H0013 as tb1_H0013"                             '③1人当たり返還額（千円）注）上限25千円／前期-1
        SqlStr += ",tb1.H0014 as tb1_H0014"                             '国の取組による影響額／前期-1
        SqlStr += ",tb1.H0015 as tb1_H0015"                             '医療費適正化計画の取組による影響額／前期-1
        SqlStr += ",tb1.H0016 as tb1_H0016"                             '後期高齢者支援金の減算率／前期-1
        SqlStr += ",tb1.H0017 as tb1_H0017"                             '前期高齢者納付金の増減率／前期-1
        SqlStr += ",tb1.H0018 as tb1_H0018"                             '前期高齢者交付金の増減率／前期-1
        SqlStr += ",tb1.H0021 as tb1_H0021"                             '①集中率='1.00000'以上／当期
        SqlStr += ",tb1.H0022 as tb1_H0022"                             '②過去3年の国への返還額合計額／当期
        SqlStr += ",tb1.H0023 as tb1_H0023"                             '③1人当たり返還額（千円）注）上限25千円／当期
        ' H0024 follows H0023 directly because the 上限超部分額 column H0029 is not selected in this
        ' query.
        SqlStr += ",tb1.H0024 as tb1_H0024"                             '④=②+③合計／当期
        SqlStr += ",tb1.H0025 as tb1_H0025"                             '⑤国の取組による影響額／当期
        SqlStr += ",tb1.H0026 as tb1_H0026"                             '⑥医療費適正化計画の取組による影響額／当期
        SqlStr += ",tb1.H0027 as tb1_H0027"                             '後期高齢者支援金の減算率／当期
        SqlStr += ",tb1.H0028 as tb1_H0028"                             '前期高齢者納付金の増減率／当期
        SqlStr += ",tb1.H0031 as tb1_H0031"                             '①集中率='1.00000'以上／見直し後
        SqlStr += ",tb1.H0032 as tb1_H0032"                             '②過去3年の国への返還額合計額／見直し後
        SqlStr += ",tb1.H0033 as tb1_H0033"                             '③1人当たり返還額（千円）注）上限25千円／見直し後
        SqlStr += ",tb1.H0034 as tb1_H0034"                             '⑦国の取組の後期高齢者支援金の減算率に与える影響額／見直し後
        SqlStr += ",tb1.H0035 as tb1_H0035"                             '⑧医療費適正化計画の取組による前期高齢者納付金の増減率に与える影響額／見直し後
        SqlStr += ",tb1.H0036 as tb1_H0036"                             '後期高齢者支援金の減算率／見直し後
        SqlStr += ",tb1.H0037 as tb1_H0037"                             '前期高齢者納付金の増減率／見直し後
        SqlStr += ",tb1.H0038 as tb1_H0038"                             '前期高齢者交付金の増減率／見直し後
        SqlStr += ",tb1.H0041 as tb1_H0041"                             '①集中率='1.00000'以上／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0042 as tb1_H0042"                             '②過去3年の国への返還額合計額／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0043 as tb1_H0043"                             '③1人当たり返還額（千円）注）上限25千円／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0044 as tb1_H0044"                             '後期高齢者支援金の減算率／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0045 as tb1_H0045"                             '前期高齢者納付金の増減率／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0046 as tb1_H0046"                             '前期高齢者交付金の増減率／支援金ペナルティー後　措置なし
        SqlStr += ",tb1.H0047 as tb1_H0047"                             '後期高齢者支援金の減算率／支援金ペナルティー後　適用あり
        SqlStr += ",tb1.H0048 as tb1_H0048"                             '前期高齢者交付金の増減率／支援金ペナルティー後　適用あり
        SqlStr += ",tb1.H0051 as tb1_H0051"                             '①集中率='1.00000'以上／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0052 as tb1_H0052"                             '②過去3年の国への返還額合計額／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0053 as tb1_H0053"                             '③1人当たり返還額（千円）注）上限25千円／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0054 as tb1_H0054"                             '後期高齢者支援金の減算率／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0055 as tb1_H0055"                             '前期高齢者納付金の増減率／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0056 as tb1_H0056"                             '前期高齢者交付金の増減率／納付金ペナルティー後　措置なし
        SqlStr += ",tb1.H0057 as tb1_H0057"                             '後期高齢者支援金の減算率／納付金ペナルティー後　適用あり
        SqlStr += ",tb1.H0058 as tb1_H0058"                             '前期高齢者交付金の増減率／納付金ペナルティー後　適用あり
        SqlStr += ",tb1.H0061 as tb1_H0061"                             '後期高齢者支援金の減算率／ペナルティー以外の措置　措置なし
        SqlStr += ",tb1.H0062 as tb1_H0062"                             '前期高齢者納付金の増減率／ペナルティー以外の措置　措置なし
        SqlStr += ",tb1.H0071 as tb1_H0071"                             '過去3年の国への返還額の合計額／該当
        SqlStr += ",tb1.H0072 as tb1_H0072"                             '過去3年の国への返還額の合計額／非該当
        SqlStr += ",tb1.H0073 as tb1_H0073"                             '過去3年の国への返還額の合計額／除外あり
        SqlStr += ",tb1.H0074 as tb1_H0074"                             '1人当たり返還額／該当
        SqlStr += ",tb1.H0075 as tb1_H0075"                             '1人当たり返還額／非該当
        SqlStr += ",tb1.H0077 as tb1_H0077"                             '1人当たり返還額／除外あり
        SqlStr += ",tb1.H0078 as tb1_H0078"                             '加算点
        SqlStr += ",tb1.H0081 as tb1_H0081"                             'データヘルス取組による後期高齢者支援金の減算率への影響額／該当
        SqlStr += ",tb1.H0082 as tb1_H0082"                             'データヘルス取組による後期高齢者支援金の減算率への影響額／非該当
        SqlStr += ",tb1.H0083 as tb1_H0083"                             'データヘルス取組による後期高齢者支援金の減算率への影響額／除外あり
        SqlStr += ",tb1.H0084 as tb1_H0084"                             'データヘルス取組による前期高齢者納付金の増減率への影響額／該当
        SqlStr += ",tb1.H0085 as tb1_H0085"                             'データヘルス取組による前期高齢者納付金の増減率への影響額／非該当
        SqlStr += ",tb1.H0087 as tb1_H0087"                             'データヘルス取組による前期高齢者納付金の増減率への影響額／除外あり
        SqlStr += ",tb1.H0088 as tb1_H0088"                             '加算点
        SqlStr += ",tb1.H0091 as tb1_H0091"                             '後期高齢者支援金／支援金ペナルティー前／該当
        SqlStr += ",tb1.H0092 as tb1_H0092"                             '後期高齢者支援金／支援金ペナルティー前／非該当
        SqlStr += ",tb1.H0093 as tb1_H0093"                             '後期高齢者支援金／支援金ペナルティー前／除外あり
        SqlStr += ",tb1.H0094 as tb1_H0094"                             '後期高齢者支援金／支援金ペナルティー後／該当
        SqlStr += ",tb1.H0095 as tb1_H0095"                             '後期高齢者支援金／支援金ペナルティー後／非該当
        SqlStr += ",tb1.H0097 as tb1_H0097"                             '後期高齢者支援金／支援金ペナルティー後／除外あり
        SqlStr += ",tb1.H0098 as tb1_H0098"                             '加算点
        SqlStr += ",tb1.H0101 as tb1_H0101"                             '前期高齢者納付金／納付金ペナルティー前／該当
        SqlStr += ",tb1.H0102 as tb1_H0102"                             '前期高齢者納付金／納付金ペナルティー前／非該当
        SqlStr += ",tb1.H0103 as tb1_H0103"                             '前期高齢者納付金／納付金ペナルティー前／除外あり
        SqlStr += ",tb1.H0104 as tb1_H0104"                             '前期高齢者納付金／納付金ペナルティー後／該当
        SqlStr += ",tb1.H0105 as tb1_H0105"                             '前期高齢者納付金／納付金ペナルティー後／非該当
        SqlStr += ",tb1.H0107 as tb1_H0107"                             '前期高齢者納付金／納付金ペナルティー後／除外あり
        SqlStr += ",tb1.H0108 as tb1_H0108"                             '加算点
        SqlStr += ",tb1.H0111 as tb1_H0111"                             '..._0011／後期高齢者支援金／ペナルティー以外の措置　措置なし／該当
        SqlStr += ",tb1.H0112 as tb1_H0112"                             '..._0012／後期高齢者支援金／ペナルティー以外の措置　措置なし／非該当
        SqlStr += ",tb1.H0113 as tb1_H0113"                             '..._0013／後期高齢者支援金／ペナルティー以外の措置　措置なし／除外あり
        SqlStr += ",tb1.H0114 as tb1_H0114"                             '..._0014／後期高齢者支援金／ペナルティー以外の措置　措置あり／該当
        SqlStr += ",tb1.H0115 as tb1_H0115"                             '..._0015／後期高齢者支援金／ペナルティー以外の措置　措置あり／非該当
        SqlStr += ",tb1.H0117 as tb1_H0117"                             '..._0017／後期高齢者支援金／ペナルティー以外の措置　措置あり／除外あり
        SqlStr += ",tb1.H0118 as tb1_H0118"                             '..._0018／加算点
        SqlStr += ",tb1.H0121 as tb1_H0121"                             '前期高齢者納付金の／ペナルティー以外の措置　措置なし／該当
        SqlStr += ",tb1.H0122 as tb1_H0122"                             '前期高齢者納付金の／ペナルティー以外の措置　措置なし／非該当
        ' With H0139 absent, the H0131 to H0136 columns run in numeric order here.
        SqlStr += ",tb1.H0131 as tb1_H0131"                             '後期高齢者支援金の減算率／標準給付費／該当
        SqlStr += ",tb1.H0132 as tb1_H0132"                             '後期高齢者支援金の減算率／標準給付費／非該当
        SqlStr += ",tb1.H0133 as tb1_H0133"                             '後期高齢者支援金の減算率／標準給付費／除外あり
        SqlStr += ",tb1.H0134 as tb1_H0134"                             '後期高齢者支援金の減算率／一人当たり係数／該当
        SqlStr += ",tb1.H0135 as tb1_H0135"                             '後期高齢者支援金の減算率／一人当たり係数／非該当
        SqlStr += ",tb1.H0136 as tb1_H0136"                             '後期高齢者支援金の減算率／一人当たり係数／除外あり
        SqlStr += ",tb1.H0137 as tb1_H0137"                             '後期高齢者支援金の減算係数／評価対象該当数
        SqlStr += ",tb1.H0138 as tb1_H0138"                             '加算点
        ' H0149 is not selected, so H0144 follows H0143 directly.
        SqlStr += ",tb1.H0141 as tb1_H0141"                             '前期高齢者納付金の増減率／一人当たり係数／該当
        SqlStr += ",tb1.H0142 as tb1_H0142"                             '前期高齢者納付金の増減率／一人当たり係数／非該当
        SqlStr += ",tb1.H0143 as tb1_H0143"                             '前期高齢者納付金の増減率／一人当たり係数／除外あり
        SqlStr += ",tb1.H0144 as tb1_H0144"                             '係数の範囲／　－○－○
        SqlStr += ",tb1.H0145 as tb1_H0145"                             '係数の範囲／　－○－×
        SqlStr += ",tb1.H0146 as tb1_H0146"                             '係数の範囲／　－×－○
        SqlStr += ",tb1.H0147 as tb1_H0147"                             '係数の範囲／　－×－×
        SqlStr += ",tb1.H0148 as tb1_H0148"                             '加算点
        SqlStr += ",tb1.H0151 as tb1_H0151"                             '後期高齢者支援金の　一人当たり係数／該当
        SqlStr += ",tb1.H0152 as tb1_H0152"                             '後期高齢者支援金の　一人当たり係数／非該当
        SqlStr += ",tb1.H0161 as tb1_H0161"                             '前期高齢者納付金の　一人当たり係数／後期高齢者／該当
        SqlStr += ",tb1.H0162 as tb1_H0162"                             '前期高齢者納付金の　一人当たり係数／後期高齢者／非該当
        SqlStr += ",tb1.H0163 as tb1_H0163"                             '前期高齢者納付金の　一人当たり係数／後期高齢者／除外あり
        SqlStr += ",tb1.H0164 as tb1_H0164"                             '前期高齢者納付金の　一人当たり係数／退職者／該当
        SqlStr += ",tb1.H0165 as tb1_H0165"                             '前期高齢者納付金の　一人当たり係数／退職者／非該当
        SqlStr += ",tb1.H0166 as tb1_H0166"                             '前期高齢者納付金の　一人当たり係数／退職者／除外あり
        SqlStr += ",tb1.H0167 as tb1_H0167"                             '前期高齢者納付金の　一人当たり係数／退職者／_退職者調整係数
        SqlStr += ",tb1.H0168 as tb1_H0168"                             '加算点
        SqlStr += ",tb1.H0171 as tb1_H0171"                             '..._加算点
        SqlStr += ",tb1.H0172 as tb1_H0172"                             '..._減算点
        SqlStr += ",tb1.H0173 as tb1_H0173"                             '比較対象者数／後期高齢者支援金の減算率に関する情報
        SqlStr += ",tb1.H0174 as tb1_H0174"                             '比較対象者数／前期高齢者納付金の増減率に関する情報
        SqlStr += ",tb1.H0175 as tb1_H0175"                             '比較対象者数／_実施後年度に比較対象保険者となった保険者数／後期高齢者支援金の減算率に関する情報
        SqlStr += ",tb1.H0176 as tb1_H0176"                             '比較対象者数／_実施後年度に比較対象保険者となった保険者数／前期高齢者納付金の増減率に関する情報
        SqlStr += ",tb1.H0177 as tb1_H0177"                             '加算点
        SqlStr += ",tb1.H0178 as tb1_H0178"                             '【制度全体の医療費水準】
        SqlStr += ",tb1.H0181 as tb1_H0181"                             '平成29年度診療分の前々年度診療分平均点数（医科＋歯科＋調剤）に対する割合
        SqlStr += ",tb1.H0182 as tb1_H0182"                             '加算点
        SqlStr += ",tb1.H0191 as tb1_H0191"                             '前々年度診療分の全国平均対象者一人当たり点数に対する割合／医科
        SqlStr += ",tb1.H0192 as tb1_H0192"                             '前々年度診療分の全国平均対象者一人当たり点数に対する割合／歯科
        SqlStr += ",tb1.H0193 as tb1_H0193"                             '前々年度診療分の全国平均対象者一人当たり点数に対する割合／調剤
        SqlStr += ",tb1.H0001 as tb1_H0001"                             '加算点
        ' These are the same four era labels as in the H0901印 query: gﾈﾝﾄﾞ two years back through
        ' one year ahead, as constant text in every row.
        SqlStr += ",'" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki02"
        SqlStr += ",'" + cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki01"
        SqlStr += ",'" + cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") + "' as Wareki"
        SqlStr += ",'" + cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki1"
        SqlStr += ", hm1.TNM as hm1_TNM"                                            '保険者マスタ 都道府県名(漢字)
        SqlStr += ", hm1.HNM as hm1_HNM"                                            '保険者マスタ 保険者名
        SqlStr += ", tm1.TNM as tm1_TNM"                                            '都道府県ﾏｽﾀ 名称(漢字)
        ' Same rule as H0901印: the old number if it is greater than zero, else the current one,
        ' padded to three digits.
        SqlStr += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        SqlStr += ", jm1.印刷F as jm1_印刷F"                                          '状況F 印刷F
        SqlStr += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"                                   '状況F チェック日付
        SqlStr += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"                '状況F チェック時間
        SqlStr += ", gm1.GENGO as gm1_GENGO"                                        '元号マスタ 元号(漢字)
        SqlStr += ", gm1.SDATE as gm1_SDATE"                                        '元号マスタ 開始年月日
        SqlStr += ", gm2.GENGO as gm2_GENGO"                                        '元号マスタ 元号(漢字)
        SqlStr += ", gm2.SDATE as gm2_SDATE"                                        '元号マスタ 開始年月日
        SqlStr += ", gm3.GENGO as gm3_GENGO"                                        '元号マスタ 元号(漢字)
        SqlStr += ", gm3.SDATE as gm3_SDATE"                                        '元号マスタ 開始年月日

        '当月
        Dim stuki As DateTime
        ' Same stuki rule: three months back for insurer 1..299, 0 or 999 and two months back
        ' otherwise, taken from the selected insurer number, so every row shares the value.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 _
     Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        SqlStr += ",'" & stuki & "' as stuki"                                        '月

        ' HENY10112 is the only source-table difference from H0901印; the joins and filter that
        ' follow are identical, so they rely on this table having the NENDO, TCD and HCD columns
        ' they name.
        SqlStr += " from HENY10112 as tb1"
        SqlStr += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        SqlStr += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        SqlStr += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' Same five-month shift of the gm1 lookup date for the single 年度 value compared here.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            SqlStr += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            SqlStr += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        SqlStr += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        SqlStr += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"
        ' Same filter as H0901印: 年度 and prefecture, then gikbn1 0 for the one insurer or 1 for
        ' insurers with SEL 1, always within HCD 300..887.
        SqlStr += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
            " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
            " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " & _
            " and   " & gikbn1.ToString & "= 1))" & _
            "  and  tb1.HCD between 300 and 887"
        SqlStr += " ORDER BY tb1.hcd "
        SqlStr += ";"

        Try
            ' The SQL is passed with the report id H0902印; a True return from PrintExec is the
            ' only path to a True result.
            If PrintExec("H0902印", SqlStr) Then
                H0902印_Print = True
            End If
        Catch ex As Exception
            ' The message is prefixed with H0902印 so a caller can tell which of the two reports
            ' failed, and the original exception is kept as InnerException.
            Throw New Exception("H0902印" + ex.Message, ex)
        End Try

    End Function

End Class
