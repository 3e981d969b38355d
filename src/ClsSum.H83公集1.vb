Imports System.Data.Odbc
Imports SELNETIX.ClsComFunc
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Microsoft.Reporting.WebForms

Partial Public Class ClsSum

    ''' <summary>
    ''' Sums one year's HENY0913 figures for one prefecture over the report codes flagged in 報告マスタ.
    ''' It then derives the forecast and total columns and inserts everything into HENY0913公 as a
    ''' single row with HCD 999. The year and prefecture come from gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, which
    ''' must be set before the call.
    ''' </summary>
    Public Function H83公集1() As Boolean
        Dim reader As OdbcDataReader = Nothing
        Dim flg As Boolean = False

        Dim wSql As String
        ' Only stored figures are summed. H0013, H0033 and the other computed columns are left out
        ' of this select and are rebuilt from these sums further down.
        wSql = "select "
        wSql += " NENDO as tb1_NENDO "                '年度
        wSql += ",TCD   as tb1_TCD "                 '都道府県番号
        wSql += ",sum(H0011) as tb1_H0011"            '３号ロ　個　所　数（自己水源）　－　免除団体数（自己水源）
        wSql += ",sum(H0012) as tb1_H0012"            '３号ロ　個　所　数（自己水源）　－　本年度停止団体数（自己水源）
        wSql += ",sum(H0014) as tb1_H0014"            '３号ロ　個　所　数（自己水源）　－　新規加入団体数（自己水源）
        wSql += ",sum(H0015) as tb1_H0015"            '３号ロ　個　所　数（自己水源）　－　再開団体数（自己水源）
        wSql += ",sum(H0016) as tb1_H0016"            '３号ロ　個　所　数（自己水源）　－　年度内給水開始数（自己水源）
        wSql += ",sum(H0017) as tb1_H0017"            '３号ロ　個　所　数（自己水源）　－　年度内廃止傾に伴う減数（自己水源）
        wSql += ",sum(H0018) as tb1_H0018"            '３号ロ　個　所　数（自己水源）　－　年度内統廃合に伴う減数（自己水源）
        wSql += ",sum(H0021) as tb1_H0021"            '３号ロ　人　口　（自己水源）　－　免除団体人口数（自己水源）
        wSql += ",sum(H0022) as tb1_H0022"            '３号ロ　人　口　（自己水源）　－　本年度停止団体人口数（自己水源）
        wSql += ",sum(H0023) as tb1_H0023"            '３号ロ　人　口　（自己水源）　－　新規加入団体人口数（自己水源）
        wSql += ",sum(H0024) as tb1_H0024"            '３号ロ　人　口　（自己水源）　－　再開団体人口数（自己水源）
        wSql += ",sum(H0025) as tb1_H0025"            '３号ロ　人　口　（自己水源）　－　年度内給水開始人口数（自己水源）
        wSql += ",sum(H0026) as tb1_H0026"            '３号ロ　人　口　（自己水源）　－　年度内廃止傾に伴う減数（自己水源）
        wSql += ",sum(H0027) as tb1_H0027"            '３号ロ　人　口　（自己水源）　－　年度内統廃合に伴う減数（自己水源）
        wSql += ",sum(H0028) as tb1_H0028"            '３号ロ　人　口　（自己水源）　－　給水人口数補正端数（自己水源）
        wSql += ",sum(H0031) as tb1_H0031"            '３号ロ　個　所　数（受水のみ）　－　免除団体数（受水のみ）
        wSql += ",sum(H0032) as tb1_H0032"            '３号ロ　個　所　数（受水のみ）　－　本年度停止団体数（受水のみ）
        wSql += ",sum(H0034) as tb1_H0034"            '３号ロ　個　所　数（受水のみ）　－　新規加入団体数（受水のみ）
        wSql += ",sum(H0035) as tb1_H0035"            '３号ロ　個　所　数（受水のみ）　－　再開団体数（受水のみ）
        wSql += ",sum(H0036) as tb1_H0036"            '３号ロ　個　所　数（受水のみ）　－　年度内給水開始数（受水のみ）
        wSql += ",sum(H0037) as tb1_H0037"            '３号ロ　個　所　数（受水のみ）　－　年度内廃止傾に伴う減数（受水のみ）
        wSql += ",sum(H0038) as tb1_H0038"            '３号ロ　個　所　数（受水のみ）　－　年度内統廃合に伴う減数（受水のみ）
        wSql += ",sum(H0041) as tb1_H0041"            '３号ロ　人　口　（受水のみ）　－　免除団体人口数（受水のみ）
        wSql += ",sum(H0042) as tb1_H0042"            '３号ロ　人　口　（受水のみ）　－　本年度停止団体人口数（受水のみ）
        wSql += ",sum(H0043) as tb1_H0043"            '３号ロ　人　口　（受水のみ）　－　新規加入団体人口数（受水のみ）
        wSql += ",sum(H0044) as tb1_H0044"            '３号ロ　人　口　（受水のみ）　－　再開団体人口数（受水のみ）
        wSql += ",sum(H0045) as tb1_H0045"            '３号ロ　人　口　（受水のみ）　－　年度内給水開始人口数（受水のみ）
        wSql += ",sum(H0046) as tb1_H0046"            '３号ロ　人　口　（受水のみ）　－　年度内廃止傾に伴う減数（受水のみ）
        wSql += ",sum(H0047) as tb1_H0047"            '３号ロ　人　口　（受水のみ）　－　年度内統廃合に伴う減数（受水のみ）
        wSql += ",sum(H0048) as tb1_H0048"            '３号ロ　人　口　（受水のみ）　－　給水人口数補正端数（受水のみ）
        wSql += ",sum(H0051) as tb1_H0051"            'イ　個　所　数（自己水源）　－　免除団体数（自己水源）
        wSql += ",sum(H0052) as tb1_H0052"            'イ　個　所　数（自己水源）　－　本年度停止団体数（自己水源）
        wSql += ",sum(H0054) as tb1_H0054"            'イ　個　所　数（自己水源）　－　新規加入団体数（自己水源）
        wSql += ",sum(H0055) as tb1_H0055"            'イ　個　所　数（自己水源）　－　再開団体数（自己水源）
        wSql += ",sum(H0056) as tb1_H0056"            'イ　個　所　数（自己水源）　－　年度内給水開始数（自己水源）
        wSql += ",sum(H0057) as tb1_H0057"            'イ　個　所　数（自己水源）　－　年度内廃止傾に伴う減数（自己水源）
        wSql += ",sum(H0058) as tb1_H0058"            'イ　個　所　数（自己水源）　－　年度内統廃合に伴う減数（自己水源）
        wSql += ",sum(H0071) as tb1_H0071"            'ロ　個　所　数（受水のみ）　－　免除団体数（受水のみ）
        wSql += ",sum(H0072) as tb1_H0072"            'ロ　個　所　数（受水のみ）　－　本年度停止団体数（受水のみ）
        wSql += ",sum(H0074) as tb1_H0074"            'ロ　個　所　数（受水のみ）　－　新規加入団体数（受水のみ）
        wSql += ",sum(H0075) as tb1_H0075"            'ロ　個　所　数（受水のみ）　－　再開団体数（受水のみ）
        wSql += ",sum(H0077) as tb1_H0077"            'ロ　個　所　数（受水のみ）　－　年度内給水開始数（受水のみ）
        wSql += ",sum(H0078) as tb1_H0078"            'ロ　個　所　数（受水のみ）　－　年度内廃止傾に伴う減数（受水のみ）
        wSql += ",sum(H0081) as tb1_H0081"            'イ　人　口　（自己水源）　－　免除団体人口数（自己水源）
        wSql += ",sum(H0082) as tb1_H0082"            'イ　人　口　（自己水源）　－　本年度停止団体人口数（自己水源）
        wSql += ",sum(H0083) as tb1_H0083"            'イ　人　口　（自己水源）　－　新規加入団体人口数（自己水源）
        wSql += ",sum(H0084) as tb1_H0084"            'イ　人　口　（自己水源）　－　再開団体人口数（自己水源）
        wSql += ",sum(H0085) as tb1_H0085"            'イ　人　口　（自己水源）　－　年度内給水開始人口数（自己水源）
        wSql += ",sum(H0087) as tb1_H0087"            'イ　人　口　（自己水源）　－　年度内廃止傾に伴う減数（自己水源）
        wSql += ",sum(H0088) as tb1_H0088"            'イ　人　口　（自己水源）　－　年度内統廃合に伴う減数（自己水源）
        wSql += ",sum(H0091) as tb1_H0091"            'ロ　人　口　（受水のみ）　－　免除団体人口数（受水のみ）
        wSql += ",sum(H0092) as tb1_H0092"            'ロ　人　口　（受水のみ）　－　本年度停止団体人口数（受水のみ）
        wSql += ",sum(H0094) as tb1_H0094"            'ロ　人　口　（受水のみ）　－　新規加入団体人口数（受水のみ）
        wSql += ",sum(H0095) as tb1_H0095"            'ロ　人　口　（受水のみ）　－　再開団体人口数（受水のみ）
        wSql += ",sum(H0097) as tb1_H0097"            'ロ　人　口　（受水のみ）　－　年度内給水開始人口数（受水のみ）
        wSql += ",sum(H0098) as tb1_H0098"            'ロ　人　口　（受水のみ）　－　年度内廃止傾に伴う減数（受水のみ）
        wSql += ",sum(H0101) as tb1_H0101"            'ロ　初めての通水をした数　（受水のみ）　－　免除団体数（受水のみ）
        wSql += ",sum(H0102) as tb1_H0102"            'ロ　初めての通水をした数　（受水のみ）　－　本年度停止団体数（受水のみ）
        wSql += ",sum(H0103) as tb1_H0103"            'ロ　初めての通水をした数　（受水のみ）　－　新規加入団体数（受水のみ）
        wSql += ",sum(H0104) as tb1_H0104"            'ロ　初めての通水をした数　（受水のみ）　－　再開団体数（受水のみ）
        wSql += ",sum(H0105) as tb1_H0105"            'ロ　初めての通水をした数　（受水のみ）　－　年度内給水開始数（受水のみ）
        wSql += ",sum(H0107) as tb1_H0107"            'ロ　初めての通水をした数　（受水のみ）　－　年度内廃止傾に伴う減数（受水のみ）
        wSql += ",sum(H0108) as tb1_H0108"            'ロ　初めての通水をした数　（受水のみ）　－　年度内統廃合に伴う減数（受水のみ）
        wSql += ",sum(H0111) as tb1_H0111"            '個　所　数（受水のみ）　－　免除団体数（受水併用）
        wSql += ",sum(H0112) as tb1_H0112"            '個　所　数（受水のみ）　－　本年度停止団体数（受水併用）
        wSql += ",sum(H0114) as tb1_H0114"            '個　所　数（受水のみ）　－　新規加入団体数（受水併用）
        wSql += ",sum(H0115) as tb1_H0115"            '個　所　数（受水のみ）　－　再開団体数（受水併用）
        wSql += ",sum(H0117) as tb1_H0117"            '個　所　数（受水のみ）　－　年度内給水開始数（受水併用）
        wSql += ",sum(H0118) as tb1_H0118"            '個　所　数（受水のみ）　－　年度内廃止傾に伴う減数（受水併用）
        wSql += ",sum(H0131) as tb1_H0131"            '人　口　（受水のみ）　－　免除団体人口数（受水併用）
        wSql += ",sum(H0132) as tb1_H0132"            '人　口　（受水のみ）　－　本年度停止団体人口数（受水併用）
        wSql += ",sum(H0134) as tb1_H0134"            '人　口　（受水のみ）　－　新規加入団体人口数（受水併用）
        wSql += ",sum(H0135) as tb1_H0135"            '人　口　（受水のみ）　－　再開団体人口数（受水併用）
        wSql += ",sum(H0136) as tb1_H0136"            '人　口　（受水のみ）　－　年度内給水開始人口数（受水併用）
        wSql += ",sum(H0137) as tb1_H0137"
        wSql += ",sum(H0138) as tb1_H0138"
        wSql += ",sum(H0141) as tb1_H0141"            '個　所　数（専用）　－　免除団体数（専用水道）
        wSql += ",sum(H0142) as tb1_H0142"            '個　所　数（専用）　－　本年度停止団体数（専用水道）
        wSql += ",sum(H0144) as tb1_H0144"            '個　所　数（専用）　－　新規加入団体数（専用水道）
        wSql += ",sum(H0145) as tb1_H0145"            '個　所　数（専用）　－　再開団体数（専用水道）
        wSql += ",sum(H0146) as tb1_H0146"            '個　所　数（専用）　－　年度内給水開始数（専用水道）
        wSql += ",sum(H0147) as tb1_H0147"            '個　所　数（専用）　－　年度内廃止傾に伴う減数（専用水道）
        wSql += ",sum(H0148) as tb1_H0148"            '個　所　数（専用）　－　年度内統廃合に伴う減数（専用水道）
        wSql += ",sum(H0161) as tb1_H0161"            '人　口（専用）　－　免除団体人口数（専用水道）
        wSql += ",sum(H0162) as tb1_H0162"            '人　口（専用）　－　本年度停止団体人口数（専用水道）
        wSql += ",sum(H0164) as tb1_H0164"            '人　口（専用）　－　新規加入団体人口数（専用水道）
        wSql += ",sum(H0165) as tb1_H0165"            '人　口（専用）　－　再開団体人口数（専用水道）
        wSql += ",sum(H0166) as tb1_H0166"            '人　口（専用）　－　年度内給水開始人口数（専用水道）
        wSql += ",sum(H0167) as tb1_H0167"            '人　口（専用）　－　年度内廃止傾に伴う減数（専用水道）
        wSql += ",sum(H0168) as tb1_H0168"            '人　口（専用）　－　年度内統廃合に伴う減数（専用水道）
        wSql += ",sum(H0171) as tb1_H0171"            '個　所　数（簡水）　－　免除団体数（簡易水道）
        wSql += ",sum(H0172) as tb1_H0172"            '個　所　数（簡水）　－　本年度停止団体数（簡易水道）
        wSql += ",sum(H0174) as tb1_H0174"            '個　所　数（簡水）　－　新規加入団体数（簡易水道）
        wSql += ",sum(H0175) as tb1_H0175"            '個　所　数（簡水）　－　再開団体数（簡易水道）
        wSql += ",sum(H0176) as tb1_H0176"            '個　所　数（簡水）　－　年度内給水開始数（簡易水道）
        wSql += ",sum(H0177) as tb1_H0177"            '個　所　数（簡水）　－　年度内廃止傾に伴う減数（簡易水道）
        wSql += ",sum(H0178) as tb1_H0178"            '個　所　数（簡水）　－　年度内統廃合に伴う減数（簡易水道）
        ' The source is HENY0913 and the result goes to HENY0913公, so the summary row written here
        ' is never picked up by this query.
        wSql += " from HENY0913 as tb1"
        ' Rows are limited to the year, the prefecture, and report codes 1 through 299, since 001
        ' is read as the number 1. They are further limited to codes whose 報告マスタ row has H_ADD =
        ' 1. A code with no 報告マスタ row drops out because the comparison is not true, and the
        ' subquery must return at most one row per TCD and HCD. NENDO is compared as quoted text
        ' and TCD as a bare number. Both grouping keys are fixed, so the group by yields at most
        ' one row.
        wSql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
                "   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "" & _
                "  and  tb1.HCD between 001 and 299" & _
                "  and   (select H_ADD from 報告マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1" & _
                "  group by nendo, tcd;"
        Try
            reader = db.ExecuteSql2(wSql)
            ' There is either no row or one, so a single Read is enough. With no row nothing is
            ' inserted, and the function still returns True.
            If reader.HasRows = True Then
                reader.Read()
                Dim SUM1 As Decimal
                Dim SUM2 As Decimal
                Dim SUM3 As Decimal
                Dim SUM4 As Decimal
                Dim SUM5 As Decimal
                Dim SUM8 As Decimal
                Dim SUM9 As Decimal
                Dim SUM10 As Decimal
                Dim SUM11 As Decimal
                Dim SUM12 As Decimal
                Dim SUM13 As Decimal
                Dim SUM14 As Decimal
                Dim SUM15 As Decimal
                Dim SUM16 As Decimal
                Dim SUM17 As Decimal
                Dim SUM18 As Decimal
                Dim SUM19 As Decimal
                Dim SUM20 As Decimal
                Dim SUM23 As Decimal
                Dim SUM24 As Decimal
                Dim SUM25 As Decimal
                Dim SUM26 As Decimal
                Dim SUM27 As Decimal
                Dim SUM28 As Decimal
                Dim SUM29 As Decimal
                Dim SUM30 As Decimal
                Dim SUM31 As Decimal
                Dim SUM32 As Decimal
                Dim SUM33 As Decimal
                Dim SUM34 As Decimal
                Dim SUM35 As Decimal
                Dim SUM38 As Decimal
                Dim SUM39 As Decimal
                Dim SUM40 As Decimal
                Dim SUM41 As Decimal
                Dim SUM42 As Decimal
                Dim SUM43 As Decimal
                Dim SUM44 As Decimal
                Dim SUM45 As Decimal
                Dim SUM46 As Decimal
                Dim SUM47 As Decimal
                Dim SUM48 As Decimal
                Dim SUM49 As Decimal
                Dim SUM50 As Decimal
                Dim SUM51 As Decimal
                Dim SUM52 As Decimal
                Dim SUM53 As Decimal
                Dim SUM54 As Decimal
                Dim SUM55 As Decimal
                Dim SUM56 As Decimal
                Dim SUM57 As Decimal
                Dim SUM58 As Decimal
                Dim SUM59 As Decimal
                Dim SUM60 As Decimal
                Dim SUM61 As Decimal
                Dim SUM62 As Decimal
                Dim SUM63 As Decimal
                Dim SUM66 As Decimal
                Dim SUM67 As Decimal
                Dim SUM68 As Decimal
                Dim SUM69 As Decimal
                Dim SUM70 As Decimal
                Dim SUM71 As Decimal
                Dim SUM72 As Decimal
                Dim SUM73 As Decimal
                Dim SUM74 As Decimal
                Dim SUM75 As Decimal
                Dim SUM76 As Decimal
                Dim SUM77 As Decimal
                Dim SUM78 As Decimal
                Dim SUM79 As Decimal
                Dim SUM80 As Decimal
                Dim SUM105 As Decimal
                Dim SUM106 As Decimal
                Dim SUM107 As Decimal
                Dim SUM108 As Decimal
                Dim SUM109 As Decimal
                Dim R As Decimal
                Dim S As Decimal
                Dim fldTCD As Decimal
                Dim 停止見込み As Decimal
                Dim sqlstr As String
                ' reader.Item returns an Object that is converted to Decimal on assignment. A
                ' column whose sum is NULL, because every matched value is NULL, arrives as
                ' DBNull. The conversion then fails and the error leaves through the Catch below.
                SUM1 = reader.Item("tb1_H0011")
                SUM2 = reader.Item("tb1_H0012")
                SUM3 = reader.Item("tb1_H0014")
                SUM4 = reader.Item("tb1_H0015")
                SUM5 = reader.Item("tb1_H0016")
                SUM8 = reader.Item("tb1_H0021")
                SUM9 = reader.Item("tb1_H0022")
                SUM10 = reader.Item("tb1_H0023")
                SUM11 = reader.Item("tb1_H0024")
                SUM12 = reader.Item("tb1_H0025")
                SUM13 = reader.Item("tb1_H0026")
                SUM14 = reader.Item("tb1_H0027")
                SUM15 = reader.Item("tb1_H0028")
                SUM16 = reader.Item("tb1_H0031")
                SUM17 = reader.Item("tb1_H0032")
                SUM18 = reader.Item("tb1_H0034")
                SUM19 = reader.Item("tb1_H0035")
                SUM20 = reader.Item("tb1_H0036")
                SUM23 = reader.Item("tb1_H0041")
                SUM24 = reader.Item("tb1_H0042")
                SUM25 = reader.Item("tb1_H0043")
                SUM26 = reader.Item("tb1_H0044")
                SUM27 = reader.Item("tb1_H0045")
                SUM28 = reader.Item("tb1_H0046")
                SUM29 = reader.Item("tb1_H0047")
                SUM30 = reader.Item("tb1_H0048")
                SUM31 = reader.Item("tb1_H0051")
                SUM32 = reader.Item("tb1_H0052")
                SUM33 = reader.Item("tb1_H0054")
                SUM34 = reader.Item("tb1_H0055")
                SUM35 = reader.Item("tb1_H0056")
                SUM38 = reader.Item("tb1_H0071")
                SUM39 = reader.Item("tb1_H0072")
                SUM40 = reader.Item("tb1_H0074")
                SUM41 = reader.Item("tb1_H0075")
                SUM42 = reader.Item("tb1_H0081")
                SUM43 = reader.Item("tb1_H0082")
                SUM44 = reader.Item("tb1_H0083")
                SUM45 = reader.Item("tb1_H0084")
                SUM46 = reader.Item("tb1_H0085")
                SUM47 = reader.Item("tb1_H0087")
                SUM48 = reader.Item("tb1_H0088")
                SUM49 = reader.Item("tb1_H0091")
                SUM50 = reader.Item("tb1_H0092")
                SUM51 = reader.Item("tb1_H0094")
                SUM52 = reader.Item("tb1_H0095")
                SUM53 = reader.Item("tb1_H0101")
                SUM54 = reader.Item("tb1_H0102")
                SUM55 = reader.Item("tb1_H0103")
                SUM56 = reader.Item("tb1_H0104")
                SUM57 = reader.Item("tb1_H0105")
                SUM58 = reader.Item("tb1_H0107")
                SUM59 = reader.Item("tb1_H0108")
                SUM60 = reader.Item("tb1_H0111")
                SUM61 = reader.Item("tb1_H0112")
                SUM62 = reader.Item("tb1_H0114")
                SUM63 = reader.Item("tb1_H0115")
                SUM66 = reader.Item("tb1_H0131")
                SUM67 = reader.Item("tb1_H0132")
                SUM68 = reader.Item("tb1_H0134")
                SUM69 = reader.Item("tb1_H0135")
                ' Variable numbers do not follow column order. SUM105 to SUM109 hold the sums of
                ' H0136, H0146, H0166, H0175 and H0176, and SUM108 is the fourth term of H0173.
                SUM105 = reader.Item("tb1_H0136")
                SUM70 = reader.Item("tb1_H0141")
                SUM71 = reader.Item("tb1_H0142")
                SUM72 = reader.Item("tb1_H0144")
                SUM73 = reader.Item("tb1_H0145")
                SUM106 = reader.Item("tb1_H0146")
                SUM74 = reader.Item("tb1_H0161")
                SUM75 = reader.Item("tb1_H0162")
                SUM76 = reader.Item("tb1_H0164")
                SUM77 = reader.Item("tb1_H0165")
                SUM107 = reader.Item("tb1_H0166")
                SUM78 = reader.Item("tb1_H0171")
                SUM79 = reader.Item("tb1_H0172")
                SUM80 = reader.Item("tb1_H0174")
                SUM108 = reader.Item("tb1_H0175")
                SUM109 = reader.Item("tb1_H0176")
                fldTCD = reader.Item("tb1_TCD")
                Dim fld個所数計 As Decimal = 999


                ' R is the 率 from 基礎率 for this year with 区分コード 1, passed through cm.Round and
                ' written as H0001. It passes ToEven as the last argument, while H0193 passes AwayFromZero with
                ' the same 4.
                R = cm.Round(Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "'" & _
                               " And 区分コード = 01", ""), 4,
                                  MidpointRounding.ToEven)
                Dim SUM6 As Decimal
                Dim SUM7 As Decimal
                Dim SUM21 As Decimal
                Dim SUM22 As Decimal
                Dim SUM36 As Decimal
                Dim SUM37 As Decimal
                ' These six reads must come before 停止見込み, the line after them, which adds the sums
                ' of H0017, H0027, H0037, H0047 and H0057 and is written as H0061. For example, 1
                ' + 0 + 2 + 0 + 3 = 6.
                SUM6 = reader.Item("tb1_H0017")
                SUM7 = reader.Item("tb1_H0018")
                SUM21 = reader.Item("tb1_H0037")
                SUM22 = reader.Item("tb1_H0038")
                SUM36 = reader.Item("tb1_H0057")
                SUM37 = reader.Item("tb1_H0058")

                停止見込み = SUM6 + SUM14 + SUM21 + SUM29 + SUM36
                ' S adds the sums of H0018, H0028, H0038, H0048 and H0058 and is written as H0062.
                ' Both S and 停止見込み must be set before SUM101 and SUM102 use them.
                S = SUM7 + SUM15 + SUM22 + SUM30 + SUM37
                Dim SUM81 As Decimal
                Dim SUM82 As Decimal
                Dim SUM83 As Decimal
                Dim SUM84 As Decimal
                SUM81 = reader.Item("tb1_H0077")
                SUM82 = reader.Item("tb1_H0078")
                SUM83 = reader.Item("tb1_H0097")
                SUM84 = reader.Item("tb1_H0098")
                Dim SUM85 As Decimal
                Dim SUM86 As Decimal

                Dim SUM87 As Decimal
                Dim SUM88 As Decimal
                SUM85 = reader.Item("tb1_H0117")
                SUM86 = reader.Item("tb1_H0118")

                ' SUM87 adds the sums of H0077, H0087, H0097, H0107 and H0117 and is written as
                ' H0121. For example, 1 + 0 + 2 + 0 + 1 = 4.
                SUM87 = SUM81 + SUM47 + SUM83 + SUM58 + SUM85
                ' SUM88 adds the sums of H0078, H0088, H0098, H0108 and H0118 and is written as
                ' H0122.
                SUM88 = SUM82 + SUM48 + SUM84 + SUM59 + SUM86

                Dim SUM89 As Decimal
                Dim SUM90 As Decimal
                Dim SUM91 As Decimal
                Dim SUM92 As Decimal
                SUM89 = reader.Item("tb1_H0137")
                SUM90 = reader.Item("tb1_H0138")
                SUM91 = reader.Item("tb1_H0147")
                SUM92 = reader.Item("tb1_H0148")

                Dim SUM93 As Decimal
                Dim SUM94 As Decimal
                ' SUM93 is H0137 + H0147 and is written as H0151.
                SUM93 = SUM89 + SUM91
                ' SUM94 is H0138 + H0148 and is written as H0152.
                SUM94 = SUM90 + SUM92


                Dim SUM95 As Decimal
                Dim SUM96 As Decimal
                Dim SUM97 As Decimal
                Dim SUM98 As Decimal
                SUM95 = reader.Item("tb1_H0167")
                SUM96 = reader.Item("tb1_H0168")
                SUM97 = reader.Item("tb1_H0177")
                SUM98 = reader.Item("tb1_H0178")

                Dim SUM99 As Decimal
                Dim SUM100 As Decimal
                ' SUM99 is H0167 + H0177 and is written as H0181.
                SUM99 = SUM95 + SUM97
                ' SUM100 is H0168 + H0178 and is written as H0182.
                SUM100 = SUM96 + SUM98


                Dim SUM101 As Decimal
                Dim SUM102 As Decimal
                ' SUM101 is the grand total of H0061, H0121, H0151 and H0181 and is written as
                ' H0191. For example, 6 + 4 + 2 + 3 = 15.
                SUM101 = 停止見込み + SUM87 + SUM93 + SUM99
                ' SUM102 totals H0062, H0122, H0152 and H0182 into H0192. H0193 is SUM102 / SUM101
                ' passed through cm.Round, or 0 when SUM101 is 0, because Decimal division by zero
                ' would throw. For example, 3 / 15 = 0.2 before rounding.
                SUM102 = S + SUM88 + SUM94 + SUM100

                '履歴Insert
                sqlstr = "insert into HENY0913公("
                ' The column list and the values list are matched only by position. A column
                ' added, removed or moved here must be mirrored at the same place in the values
                ' part, or figures land in the wrong columns.
                sqlstr += "  NENDO"
                'NENDO
                sqlstr += " ,TUKI"
                sqlstr += " ,TCD"
                sqlstr += " ,HCD"
                sqlstr += " ,DIV"
                sqlstr += " ,CHKKEY"
                sqlstr += " ,H0001"

                ' Each 本年度末給水停止見込 column, meaning H0013, H0033, H0053, H0073, H0093, H0113, H0133,
                ' H0143, H0163 and H0173, is the first sum of its group minus the next three. For
                ' example, H0013 = H0011 − H0012 − H0014 − H0015, so 10 − 2 − 1 − 1 = 6. Nothing
                ' clamps the result, so larger subtractions store a negative number.
                sqlstr += " ,H0011"
                sqlstr += " ,H0012"
                sqlstr += " ,H0013"
                sqlstr += " ,H0014"
                sqlstr += " ,H0015"
                sqlstr += " ,H0016"
                sqlstr += " ,H0017"
                sqlstr += " ,H0018"
                sqlstr += " ,H0021"
                sqlstr += " ,H0022"
                sqlstr += " ,H0023"
                sqlstr += " ,H0024"
                sqlstr += " ,H0025"
                sqlstr += " ,H0026"
                sqlstr += " ,H0027"
                sqlstr += " ,H0028"
                sqlstr += " ,H0031"
                sqlstr += " ,H0032"
                sqlstr += " ,H0033"
                sqlstr += " ,H0034"
                sqlstr += " ,H0035"
                sqlstr += " ,H0036"
                sqlstr += " ,H0037"
                sqlstr += " ,H0038"
                sqlstr += " ,H0041"
                sqlstr += " ,H0042"
                sqlstr += " ,H0043"
                sqlstr += " ,H0044"
                sqlstr += " ,H0045"
                sqlstr += " ,H0046"
                sqlstr += " ,H0047"
                sqlstr += " ,H0048"
                sqlstr += " ,H0051"
                sqlstr += " ,H0052"
                sqlstr += " ,H0053"
                sqlstr += " ,H0054"
                sqlstr += " ,H0055"
                sqlstr += " ,H0056"
                sqlstr += " ,H0057"
                sqlstr += " ,H0058"
                ' H0063 is (H0022 + H0026 − H0028) + (H0042 + H0046 − H0048), taken from the sums.
                ' For example, (50 + 10 − 5) + (20 + 0 − 0) = 75.
                sqlstr += " ,H0061"
                sqlstr += " ,H0062"
                sqlstr += " ,H0063"
                sqlstr += " ,H0071"
                sqlstr += " ,H0072"
                sqlstr += " ,H0073"
                sqlstr += " ,H0074"
                sqlstr += " ,H0075"
                sqlstr += " ,H0077"
                sqlstr += " ,H0078"
                sqlstr += " ,H0081"
                sqlstr += " ,H0082"
                sqlstr += " ,H0083"
                sqlstr += " ,H0084"
                sqlstr += " ,H0085"
                sqlstr += " ,H0087"
                sqlstr += " ,H0088"
                sqlstr += " ,H0091"
                sqlstr += " ,H0092"
                sqlstr += " ,H0093"
                sqlstr += " ,H0094"
                sqlstr += " ,H0095"
                sqlstr += " ,H0097"
                sqlstr += " ,H0098"
                sqlstr += " ,H0101"
                sqlstr += " ,H0102"
                sqlstr += " ,H0103"
                sqlstr += " ,H0104"
                sqlstr += " ,H0105"
                sqlstr += " ,H0107"
                sqlstr += " ,H0108"
                sqlstr += " ,H0111"
                sqlstr += " ,H0112"
                sqlstr += " ,H0113"
                sqlstr += " ,H0114"
                sqlstr += " ,H0115"
                sqlstr += " ,H0117"
                sqlstr += " ,H0118"
                ' H0123 is (H0082 − H0088) + (H0102 − H0108), taken from the sums. For example,
                ' (30 − 5) + (4 − 0) = 29.
                sqlstr += " ,H0121"
                sqlstr += " ,H0122"
                sqlstr += " ,H0123"
                sqlstr += " ,H0131"
                sqlstr += " ,H0132"
                sqlstr += " ,H0133"
                sqlstr += " ,H0134"
                sqlstr += " ,H0135"
                sqlstr += " ,H0136"
                sqlstr += " ,H0137"
                sqlstr += " ,H0138"
                sqlstr += " ,H0141"
                sqlstr += " ,H0142"
                sqlstr += " ,H0143"
                sqlstr += " ,H0144"
                sqlstr += " ,H0145"
                sqlstr += " ,H0146"
                sqlstr += " ,H0147"
                sqlstr += " ,H0148"
                sqlstr += " ,H0151"
                sqlstr += " ,H0152"
                sqlstr += " ,H0161"
                sqlstr += " ,H0162"
                sqlstr += " ,H0163"
                sqlstr += " ,H0164"
                sqlstr += " ,H0165"
                sqlstr += " ,H0166"
                sqlstr += " ,H0167"
                sqlstr += " ,H0168"
                sqlstr += " ,H0171"
                sqlstr += " ,H0172"
                sqlstr += " ,H0173"
                sqlstr += " ,H0174"
                sqlstr += " ,H0175"
                sqlstr += " ,H0176"
                sqlstr += " ,H0177"
                sqlstr += " ,H0178"
                sqlstr += " ,H0181"
                sqlstr += " ,H0182"
                sqlstr += " ,H0191"
                sqlstr += " ,H0192"
                sqlstr += " ,H0193"

                sqlstr += " ,SEL"
                sqlstr += " ,CDATE"
                sqlstr += ")"
                sqlstr += " values("
                ' The check key further down takes the first four characters of NENDO with
                ' Substring. NENDO must therefore be at least four characters long, or an
                ' ArgumentOutOfRangeException is raised. HCD is fixed at 999, outside the 1 to 299
                ' range summed above, and DIV and SEL are always written as 0.
                sqlstr += " '" & reader.Item("tb1_NENDO") & "'"
                'NENDO
                sqlstr += ",null"
                'TUKI
                sqlstr += "," & reader.Item("tb1_TCD")
                'TCD
                sqlstr += "," + "999"
                'HCD
                sqlstr += "," + "0"
                'DIV
                sqlstr += ",'" + reader.Item("tb1_NENDO").ToString.Substring(0, 4) + "000000" + String.Format("{0:00}", reader.Item("tb1_TCD")) + "99900'"
                'CHKKEY
                sqlstr += "," + (R).ToString
                'H0001
                sqlstr += "," & reader.Item("tb1_H0011")
                'H0011　"3号ロ　個所数(自己水源)_免除団体数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0012")
                'H0012　"3号ロ　個所数(自己水源)_本年度停止団体数(自己水源)>
                sqlstr += "," + (SUM1 - SUM2 - SUM3 - SUM4).ToString
                'H0013　"3号ロ　個所数(自己水源)_本年度末給水停止見込数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0014")
                'H0014　"3号ロ　個所数(自己水源)_新規加入団体数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0015")
                'H0015　"3号ロ　個所数(自己水源)_再開団体数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0016")
                'H0016　"3号ロ　個所数(自己水源)_年度内給水開始数(自己水源)>
                sqlstr += "," + SUM6.ToString
                'H0017　"3号ロ　個所数(自己水源)_年度内廃止に伴う減数(自己水源)>
                sqlstr += "," + SUM7.ToString
                'H0018　"3号ロ　個所数(自己水源)_年度内統廃合に伴う減数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0021")
                'H0021　"3号ロ　人口(自己水源)_免除団体数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0022")
                'H0022　"3号ロ　人口(自己水源)_本年度停止団体数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0023")
                'H0023　"3号ロ　人口(自己水源)_新規加入団体数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0024")
                'H0024　"3号ロ　人口(自己水源)_再開団体数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0025")
                'H0025　"3号ロ　人口(自己水源)_年度内給水開始数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0026")
                'H0026　"3号ロ　人口(自己水源)_年度内廃止に伴う減数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0027")
                'H0027　"3号ロ　人口(自己水源)_年度内統廃合に伴う減数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0028")
                'H0028　"3号ロ　人口(自己水源)_給水人口数補正端数(自己水源)>
                sqlstr += "," & reader.Item("tb1_H0031")
                'H0031　"3号ロ　個所数(受水)_免除団体数(受水)>
                sqlstr += "," & reader.Item("tb1_H0032")
                'H0032　"3号ロ　個所数(受水)_本年度停止団体数(受水)>
                sqlstr += "," + (SUM16 - SUM17 - SUM18 - SUM19).ToString
                'H0033　"3号ロ　個所数(受水)_本年度末給水停止見込数(受水)>
                sqlstr += "," & reader.Item("tb1_H0034")
                'H0034　"3号ロ　個所数(受水)_新規加入団体数(受水)>
                sqlstr += "," & reader.Item("tb1_H0035")
                'H0035　"3号ロ　個所数(受水)_再開団体数(受水)>
                sqlstr += "," & reader.Item("tb1_H0036")
                'H0036　"3号ロ　個所数(受水)_年度内給水開始数(受水)>
                sqlstr += "," + SUM21.ToString
                'H0037　"3号ロ　個所数(受水)_年度内廃止に伴う減数(受水)>
                sqlstr += "," + SUM22.ToString
                'H0038　"3号ロ　個所数(受水)_年度内統廃合に伴う減数(受水)>
                sqlstr += "," & reader.Item("tb1_H0041")
                'H0041　"3号ロ　人口(受水)_免除団体数(受水)>
                sqlstr += "," & reader.Item("tb1_H0042")
                'H0042　"3号ロ　人口(受水)_本年度停止団体数(受水)>
                sqlstr += "," & reader.Item("tb1_H0043")
                'H0043　"3号ロ　人口(受水)_新規加入団体数(受水)>
                sqlstr += "," & reader.Item("tb1_H0044")
                'H0044　"3号ロ　人口(受水)_再開団体数(受水)>
                sqlstr += "," & reader.Item("tb1_H0045")
                'H0045　"3号ロ　人口(受水)_年度内給水開始数(受水)>
                sqlstr += "," & reader.Item("tb1_H0046")
                'H0046　"3号ロ　人口(受水)_年度内廃止に伴う減数(受水)>
                sqlstr += "," & reader.Item("tb1_H0047")
                'H0047　"3号ロ　人口(受水)_年度内統廃合に伴う減数(受水)>
                sqlstr += "," & reader.Item("tb1_H0048")
                'H0048　"3号ロ　人口(受水)_給水人口数補正端数(受水)>
                sqlstr += "," & reader.Item("tb1_H0051")
                'H0051　"イ　個所数(自己水源)_免除団体数(自己)>
                sqlstr += "," & reader.Item("tb1_H0052")
                'H0052　"イ　個所数(自己水源)_本年度停止団体数(自己)>
                sqlstr += "," + (SUM31 - SUM32 - SUM33 - SUM34).ToString
                'H0053　"イ　個所数(自己水源)_本年度末給水停止見込数(自己)>
                sqlstr += "," & reader.Item("tb1_H0054")
                'H0054　"イ　個所数(自己水源)_新規加入団体数(自己)>
                sqlstr += "," & reader.Item("tb1_H0055")
                'H0055　"イ　個所数(自己水源)_再開団体数(自己)>
                sqlstr += "," & reader.Item("tb1_H0056")
                'H0056　"イ　個所数(自己水源)_年度内給水開始数(自己)>
                sqlstr += "," + SUM36.ToString
                'H0057　"イ　個所数(自己水源)_年度内廃止に伴う減数(自己)>
                sqlstr += "," + SUM37.ToString
                'H0058　"イ　個所数(自己水源)_年度内統廃合に伴う減数(自己)>
                sqlstr += "," + 停止見込み.ToString
                'H0061　本年度末給水停止見込み団体の個所数と人口(現在給水人口)_個所数
                sqlstr += "," + S.ToString
                'H0062　本年度末給水停止見込み団体の個所数と人口(現在給水人口)_人口
                sqlstr += "," + ((SUM9 + SUM13 - SUM15) + (SUM24 + SUM28 - SUM30)).ToString
                'H0063　計画給水区域内人口しか含まれていない
                sqlstr += "," & reader.Item("tb1_H0071")
                'H0071　ロ　個所数(受水のみ)_免除団体数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0072")
                'H0072　ロ　個所数(受水のみ)_本年度停止団体数(受水自己併用)
                sqlstr += "," + (SUM38 - SUM39 - SUM40 - SUM41).ToString
                'H0073　ロ　個所数(受水のみ)_本年度末給水停止見込数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0074")
                'H0074　ロ　個所数(受水のみ)_新規加入団体数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0075")
                'H0075　ロ　個所数(受水のみ)_再開団体数(受水自己併用)
                sqlstr += "," + SUM81.ToString
                'H0077　ロ　個所数(受水のみ)_年度内給水開始数(受水自己併用)
                sqlstr += "," + SUM82.ToString
                'H0078　ロ　個所数(受水のみ)_年度内廃止に伴う減数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0081")
                'H0081　イ　人口(自己水源)_免除団体人口数(自己水源)
                sqlstr += "," & reader.Item("tb1_H0082")
                'H0082　イ　人口(自己水源)_本年度停止団体数(自己水源)
                sqlstr += "," & reader.Item("tb1_H0083")
                'H0083　イ　人口(自己水源)_新規加入団体数(自己水源)
                sqlstr += "," & reader.Item("tb1_H0084")
                'H0084　イ　人口(自己水源)_再開団体数(自己水源)
                sqlstr += "," & reader.Item("tb1_H0085")
                'H0085　イ　人口(自己水源)_年度内給水開始数(自己水源)
                sqlstr += "," & reader.Item("tb1_H0087")
                'H0087　イ　人口(自己水源)_年度内廃止に伴う減数(自己水源)
                sqlstr += "," & reader.Item("tb1_H0088")
                'H0088　イ　人口(自己水源)_年度内統廃合に伴う減数(自己水源)
                sqlstr += "," & reader.Item("tb1_H0091")
                'H0091　ロ　人口(受水のみ)_免除団体人口数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0092")
                'H0092　ロ　人口(受水のみ)_本年度停止団体人口数(受水自己併用)
                sqlstr += "," + (SUM49 - SUM50 - SUM51 - SUM52).ToString
                'H0093　ロ　人口(受水のみ)_本年度末給水停止見込数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0094")
                'H0094　ロ　人口(受水のみ)_新規加入団体人口数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0095")
                'H0095　ロ　人口(受水のみ)_再開団体人口数(受水自己併用)
                sqlstr += "," + SUM83.ToString
                'H0097　ロ　人口(受水のみ)_年度内給水開始人口数(受水自己併用)
                sqlstr += "," + SUM84.ToString
                'H0098　ロ　人口(受水のみ)_年度内廃止に伴う減数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0101")
                'H0101　ロ　初めての通水をした数_免除団体数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0102")
                'H0102　ロ　初めての通水をした数_本年度停止団体数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0103")
                'H0103　ロ　初めての通水をした数_新規加入団体数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0104")
                'H0104　ロ　初めての通水をした数_再開団体数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0105")
                'H0105　ロ　初めての通水をした数_年度内給水開始数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0107")
                'H0107　ロ　初めての通水をした数_年度内廃止に伴う減数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0108")
                'H0108　ロ　初めての通水をした数_年度内統廃合に伴う減数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0111")
                'H0111　個所数(受水のみ)_免除団体数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0112")
                'H0112　個所数(受水のみ)_本年度停止団体数(受水自己併用)
                sqlstr += "," + (SUM60 - SUM61 - SUM62 - SUM63).ToString
                'H0113　個所数(受水のみ)_本年度末給水停止見込み
                sqlstr += "," & reader.Item("tb1_H0114")
                'H0114　個所数(受水のみ)_新規加入団体数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0115")
                'H0115　個所数(受水のみ)_再開団体数(受水自己併用)
                sqlstr += "," + SUM85.ToString
                'H0117　個所数(受水のみ)_年度内給水開始数(受水自己併用)
                sqlstr += "," + SUM86.ToString
                'H0118　個所数(受水のみ)_年度内廃止に伴う減数(受水自己併用)
                sqlstr += "," + SUM87.ToString
                'H0121
                sqlstr += "," + SUM88.ToString
                'H0122
                sqlstr += "," + ((SUM43 - SUM48) + (SUM54 - SUM59)).ToString
                'H0123
                sqlstr += "," & reader.Item("tb1_H0131")
                'H0131　人口(受水のみ)_免除団体人口数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0132")
                'H0132　人口(受水のみ)_本年度停止団体人口数(受水自己併用)
                sqlstr += "," + (SUM66 - SUM67 - SUM68 - SUM69).ToString
                'H0133　人口(受水のみ)_本年度末給水停止見込み
                sqlstr += "," & reader.Item("tb1_H0134")
                'H0134　人口(受水のみ)_新規加入団体人口数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0135")
                'H0135　人口(受水のみ)_再開団体人口数(受水自己併用)
                sqlstr += "," & reader.Item("tb1_H0136")
                'H0136　人口(受水のみ)_年度内給水開始人口数(受水自己併用)
                sqlstr += "," + SUM89.ToString
                'H0137
                sqlstr += "," + SUM90.ToString
                'H0138
                sqlstr += "," & reader.Item("tb1_H0141")
                'H0141　個所数(専用)_免除団体数(専用水道)
                sqlstr += "," & reader.Item("tb1_H0142")
                'H0142　個所数(専用)_本年度停止団体数(専用水道)
                sqlstr += "," + (SUM70 - SUM71 - SUM72 - SUM73).ToString
                'H0143　個所数(専用)_本年度末給水停止見込み
                sqlstr += "," & reader.Item("tb1_H0144")
                'H0144　個所数(専用)_新規加入団体数(専用水道)
                sqlstr += "," & reader.Item("tb1_H0145")
                'H0145　個所数(専用)_再開団体数(専用水道)
                sqlstr += "," & reader.Item("tb1_H0146")
                'H0146　個所数(専用)_年度内給水開始数(専用水道)
                sqlstr += "," + SUM91.ToString
                'H0147　個所数(専用)_年度内廃止に伴う減数(専用水道)
                sqlstr += "," + SUM92.ToString
                'H0148　個所数(専用)_年度内統廃合に伴う減数(専用水道)
                sqlstr += "," + SUM93.ToString
                'H0151
                sqlstr += "," + SUM94.ToString
                'H0152
                sqlstr += "," & reader.Item("tb1_H0161")
                'H0161　人口(専用)_免除団体人口数(専用水道)
                sqlstr += "," & reader.Item("tb1_H0162")
                'H0162　人口(専用)_本年度停止団体人口数(専用水道)
                sqlstr += "," + (SUM74 - SUM75 - SUM76 - SUM77).ToString
                'H0163　人口(専用)_本年度末給水停止見込み
                sqlstr += "," & reader.Item("tb1_H0164")
                'H0164　人口(専用)_新規加入団体人口数(専用水道)
                sqlstr += "," & reader.Item("tb1_H0165")
                'H0165　人口(専用)_再開団体人口数(専用水道)
                sqlstr += "," & reader.Item("tb1_H0166")
                'H0166　人口(専用)_年度内給水開始人口数(専用水道)
                sqlstr += "," + SUM95.ToString
                'H0167　人口(専用)_年度内廃止に伴う減数(専用水道)
                sqlstr += "," + SUM96.ToString
                'H0168　人口(専用)_年度内統廃合に伴う減数(専用水道)
                sqlstr += "," & reader.Item("tb1_H0171")
                'H0171　個所数(簡水)_免除団体数(簡易水道)
                sqlstr += "," & reader.Item("tb1_H0172")
                'H0172　個所数(簡水)_本年度停止団体数(簡易水道)
                sqlstr += "," + (SUM78 - SUM79 - SUM80 - SUM108).ToString
                'H0173　個所数(簡水)_本年度末給水停止見込み
                sqlstr += "," & reader.Item("tb1_H0174")
                'H0174　個所数(簡水)_新規加入団体数(簡易水道)
                sqlstr += "," & reader.Item("tb1_H0175")
                'H0175　個所数(簡水)_再開団体数(簡易水道)
                sqlstr += "," & reader.Item("tb1_H0176")
                'H0176　個所数(簡水)_年度内給水開始数(簡易水道)
                sqlstr += "," + SUM97.ToString
                'H0177　個所数(簡水)_年度内廃止に伴う減数(簡易水道)
                sqlstr += "," + SUM98.ToString
                'H0178　個所数(簡水)_年度内統廃合に伴う減数(簡易水道)
                sqlstr += "," + SUM99.ToString
                'H0181
                sqlstr += "," + SUM100.ToString
                'H0182
                sqlstr += "," + SUM101.ToString
                'H0191
                sqlstr += "," + SUM102.ToString
                'H0192
                sqlstr += "," + cm.Round(If(SUM101 = 0, 0, SUM102 / SUM101), 4, MidpointRounding.AwayFromZero).ToString
                'H0193
                sqlstr += "," + "0"
                'SEL
                sqlstr += ",'" & Now & "'"
                'CDATE

                sqlstr += ");"

                ' Each call inserts a new row. Nothing here removes an earlier summary row for the
                ' same year and prefecture. The Decimal values are placed in the statement as
                ' ToString text, which follows the current culture, so the list assumes a period
                ' as decimal separator.
                db.ExecuteSql(sqlstr)

            End If
            ' True is returned both after an insert and when no row matched. Failures come back as
            ' exceptions, never as False.
            Return True
        Catch ex As Exception
            ' The message is prefixed with the method name, and the original exception is kept as
            ' the inner exception.
            Throw New Exception("H83公集1 " & ex.Message, ex)
        Finally
            ' The reader is disposed here on every path, including when the insert fails.
            If reader IsNot Nothing Then reader.Dispose()
        End Try

    End Function

End Class
