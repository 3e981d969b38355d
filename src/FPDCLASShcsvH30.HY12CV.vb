Option Strict Off
Option Explicit On

Partial Public Class FPDCLASShcsvH30
    '**********************************
    'A棟
    '**********************************
    Public Function HY12CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Writes one CSV for year pNENDO and prefecture pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. When g選択 is 0 it covers
        ' only insurer pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ; when it is 1 it covers every insurer whose 保険者マスタ row has
        ' SEL=1. Any other g選択 value matches no rows, so the file is deleted and nothing is
        ' counted. DBJ must be set before the call.
        Dim rs As System.Data.Odbc.OdbcDataReader = Nothing
        Dim selSTR As String
        Dim csvSTR As String
        Dim wSTR1 As String
        Dim wSTR2 As String
        Dim csvFileOpen As Boolean
        Dim cnt As Integer

        cnt = 0
        '***************************************************************************************
        'A棟
        '***************************************************************************************

        'データベースから読込
        selSTR = "SELECT "
        ' Each column gets a tb1_ alias, and the row loop reads values by alias. The order of this
        ' list does not affect the CSV; the header and row-building lists set the order.
        selSTR = selSTR & " tb1.TCD As tb1_TCD" '県コード
        selSTR = selSTR & ",tb1.NENDO As tb1_NENDO" '登録年度
        selSTR = selSTR & ",tb1.HCD As tb1_HCD" '保険者コード
        selSTR = selSTR & ",tb1.H0011 As tb1_H0011" '介護給付（要支援認定者）における県外又は地域密着型
        selSTR = selSTR & ",tb1.H0012 As tb1_H0012" '介護給付（要支援認定者）における居宅系施設
        selSTR = selSTR & ",tb1.H0013 As tb1_H0013" '介護給付（要支援認定者）の合計
        selSTR = selSTR & ",tb1.H0021 As tb1_H0021" '介護給付（要介護１～２認定者）における県外又は地域密着型
        selSTR = selSTR & ",tb1.H0022 As tb1_H0022" '介護給付（要介護１～２認定者）における居宅系施設
        selSTR = selSTR & ",tb1.H0023 As tb1_H0023" '介護給付（要介護１～２認定者）の合計
        selSTR = selSTR & ",tb1.H0031 As tb1_H0031" '介護給付（要介護３～５認定者）における県外又は地域密着型
        selSTR = selSTR & ",tb1.H0032 As tb1_H0032" '介護給付（要介護３～５認定者）における居宅系施設
        selSTR = selSTR & ",tb1.H0033 As tb1_H0033" '介護給付（要介護３～５認定者）の合計
        selSTR = selSTR & ",tb1.H0214 As tb1_H0214" '共同生活介護（要支援者）
        selSTR = selSTR & ",tb1.H0219 As tb1_H0219" '地域特定施設入居者生活介護（要支援者）地域密着型
        selSTR = selSTR & ",tb1.H0216 As tb1_H0216" '地域特定施設入居者生活介護（要支援者）地域密着型以外
        selSTR = selSTR & ",tb1.H0218 As tb1_H0218" '地域特定施設入居者生活介護（要支援者）の合計
        selSTR = selSTR & ",tb1.H0223 As tb1_H0223" '共同生活介護（要介護１～２認定者）
        selSTR = selSTR & ",tb1.H0228 As tb1_H0228" '地域特定施設入居者生活介護（要介護１～２認定者）地域密着型
        selSTR = selSTR & ",tb1.H0224 As tb1_H0224" '地域特定施設入居者生活介護（要介護１～２認定者）地域密着型以外
        selSTR = selSTR & ",tb1.H0227 As tb1_H0227" '地域特定施設入居者生活介護（要介護１～２認定者）の合計
        selSTR = selSTR & ",tb1.H0041 As tb1_H0041" '福祉用具購入費
        selSTR = selSTR & ",tb1.H0046 As tb1_H0046" '居宅介護住宅改修費
        selSTR = selSTR & ",tb1.H0047 As tb1_H0047" '介護予防住宅改修費
        selSTR = selSTR & ",tb1.H0042 As tb1_H0042" '住宅改修費の合計
        selSTR = selSTR & ",tb1.H0081 As tb1_H0081" '通所介護、地域密着型通所介護、認知症対応型通所介護（介護予防含む）
        selSTR = selSTR & ",tb1.H0086 As tb1_H0086" '通所リハビリテーション、介護予防通所リハビリテーション
        selSTR = selSTR & ",tb1.H0087 As tb1_H0087" '訪問入浴介護、介護予防訪問入浴介護
        selSTR = selSTR & ",tb1.H0082 As tb1_H0082" '小規模多機能型居宅介護（介護予防含む）
        selSTR = selSTR & ",tb1.H0241 As tb1_H0241" '地域包括支援センター運営費
        selSTR = selSTR & ",tb1.H0246 As tb1_H0246" '住宅改修支援事業費
        selSTR = selSTR & ",tb1.H0247 As tb1_H0247" '認知症地域支援推進員設置事業費
        selSTR = selSTR & ",tb1.H0242 As tb1_H0242" '包括的支援事業費
        selSTR = selSTR & ",tb1.H0091 As tb1_H0091" '介護給付費負担金（４０～６４歳）
        selSTR = selSTR & ",tb1.H0092 As tb1_H0092" '介護給付費負担金（６５歳以上　要介護２～５）
        selSTR = selSTR & ",tb1.H0093 As tb1_H0093" '介護給付費負担金（６５歳以上　要介護１）
        selSTR = selSTR & ",tb1.H0094 As tb1_H0094" '介護給付費負担金（６５歳以上　その他）
        selSTR = selSTR & ",tb1.H0095 As tb1_H0095" '介護給付費負担金の合計
        selSTR = selSTR & ",tb1.H0051 As tb1_H0051" '予防給付費負担金（６５歳以上　要支援２）
        selSTR = selSTR & ",tb1.H0053 As tb1_H0053" '予防給付費負担金（６５歳以上　要支援１）
        selSTR = selSTR & ",tb1.H0052 As tb1_H0052" '予防給付費負担金（６５歳以上　その他）
        selSTR = selSTR & ",tb1.H0054 As tb1_H0054" '予防給付費負担金の合計
        selSTR = selSTR & ",tb1.H0055 As tb1_H0055" '計
        selSTR = selSTR & ",tb1.H0061 As tb1_H0061" '利用者負担額
        selSTR = selSTR & ",tb1.H0062 As tb1_H0062" '高額介護サービス費
        selSTR = selSTR & ",tb1.H0064 As tb1_H0064" '高額医療合算介護サービス費
        selSTR = selSTR & ",tb1.H0065 As tb1_H0065" '特定入所者介護サービス費
        selSTR = selSTR & ",tb1.H0151 As tb1_H0151" '居宅介護支援（予防含む）計
        selSTR = selSTR & ",tb1.H0152 As tb1_H0152" '居宅介護支援（予防含む）初回加算分
        selSTR = selSTR & ",tb1.H0211 As tb1_H0211" '施設介護（要介護３～５のみ）
        selSTR = selSTR & ",tb1.H0212 As tb1_H0212" '短期入所生活介護計（予防は10☆連絡票☆含まない）
        selSTR = selSTR & ",tb1.H0171 As tb1_H0171" '認知症対応型共同生活介護（共同生活介護を除く）計
        selSTR = selSTR & ",tb1.H0172 As tb1_H0172" '認知症対応型共同生活介護　要支援２
        selSTR = selSTR & ",tb1.H0173 As tb1_H0173" '認知症対応型共同生活介護（共同生活介護を除く）要介護１
        selSTR = selSTR & ",tb1.H0174 As tb1_H0174" '認知症対応型共同生活介護（共同生活介護を除く）要介護２
        selSTR = selSTR & ",tb1.H0175 As tb1_H0175" '認知症対応型共同生活介護（共同生活介護を除く）予防分
        selSTR = selSTR & ",tb1.H0121 As tb1_H0121" '夜間対応型訪問介護
        selSTR = selSTR & ",tb1.H0122 As tb1_H0122" '定期巡回・随時対応サービス　要求護１～5
        selSTR = selSTR & ",tb1.H0131 As tb1_H0131" '訪問介護
        selSTR = selSTR & ",tb1.H0132 As tb1_H0132" '訪問型サービス・訪問看護（みなし）
        selSTR = selSTR & ",tb1.H0141 As tb1_H0141" '訪問看護、介護予防訪問看護
        selSTR = selSTR & ",tb1.H0142 As tb1_H0142" '訪問リハビリテーション、介護予防訪問リハビリテーション
        selSTR = selSTR & ",tb1.H0143 As tb1_H0143" '居宅療養管理指導、介護予防居宅療養管理指導
        selSTR = selSTR & ",tb1.H0144 As tb1_H0144" '短期入所生活介護、介護予防短期入所生活介護
        selSTR = selSTR & ",tb1.H0145 As tb1_H0145" '短期入所療養介護、介護予防短期入所療養介護
        selSTR = selSTR & ",tb1.H0251 As tb1_H0251" '第1号訪問事業
        selSTR = selSTR & ",tb1.H0252 As tb1_H0252" '第1号通所事業
        selSTR = selSTR & ",tb1.H0261 As tb1_H0261" '高額介護予防サービス費
        selSTR = selSTR & ",tb1.H0262 As tb1_H0262" '高額医療合算介護予防サービス費
        selSTR = selSTR & ",tb1.H0271 As tb1_H0271" '特定入所者介護予防サービス費
        selSTR = selSTR & ",tb1.H0272 As tb1_H0272" '審査支払手数料
        selSTR = selSTR & ",tb1.H0275 As tb1_H0275" '介護予防・生活支援サービス事業計
        selSTR = selSTR & " from HENY13 As tb1 "
        ' Both modes sit in one WHERE clause, and the g選択 test picks which branch can match. The
        ' HCD range 300 to 887 applies in both, so a single insurer outside that range yields no
        ' rows. Val turns the prefecture and insurer codes into numbers, so text that is not
        ' numeric becomes 0. Quotes in the year are doubled because the year is compared as a
        ' string literal.
        selSTR = selSTR & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " _
               & " and " _
               & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " _
               & " and " _
               & " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & " " & " and " & g選択 & "=0) or" _
               & "  ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " & " and " & g選択 & "=1))" _
               & " and" _
               & " tb1.HCD between 300 and 887 "
        ' Rows come out in ascending insurer code, so the CSV lists insurers in code order.
        selSTR = selSTR & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        HY12CV = False

        ' Code page 932 is Shift-JIS. It is used for the Japanese header text and insurer names.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' False overwrites any existing file at pPATH. The writer is created before Try, so a
        ' failure here escapes without the "HY12CV" prefix, and Finally does not run.
        Dim sw As New System.IO.StreamWriter(pPATH,
        False, enc)

        ' This flag tells Finally whether the writer still needs closing. It is cleared after the
        ' normal Close so the writer is not closed a second time.
        csvFileOpen = True
        Try

            'データベースから読込
            wSTR1 = ""
            ' The header starts with the year, insurer number and insurer name, followed by the
            ' column codes. The header order must match the order in which values are appended to
            ' each row below, or the values fall under the wrong headings.
            wSTR1 = wSTR1 & """" & "年度" & """"
            wSTR1 = wSTR1 & "," & """" & "保険者番号" & """"
            wSTR1 = wSTR1 & "," & """" & "保険者名" & """"
            wSTR1 = wSTR1 & "," & """" & "H0011" & """" '介護給付（要支援認定者）における県外又は地域密着型 As tb1_H0011
            wSTR1 = wSTR1 & "," & """" & "H0012" & """" '介護給付（要支援認定者）における居宅系施設 As tb1_H0012
            wSTR1 = wSTR1 & "," & """" & "H0013" & """" '介護給付（要支援認定者）の合計 As tb1_H0013
            wSTR1 = wSTR1 & "," & """" & "H0021" & """" '介護給付（要介護１～２認定者）における県外又は地域密着型 As tb1_H0021
            wSTR1 = wSTR1 & "," & """" & "H0022" & """" '介護給付（要介護１～２認定者）における居宅系施設 As tb1_H0022
            wSTR1 = wSTR1 & "," & """" & "H0023" & """" '介護給付（要介護１～２認定者）の合計 As tb1_H0023
            wSTR1 = wSTR1 & "," & """" & "H0031" & """" '介護給付（要介護３～５認定者）における県外又は地域密着型 As tb1_H0031
            wSTR1 = wSTR1 & "," & """" & "H0032" & """" '介護給付（要介護３～５認定者）における居宅系施設 As tb1_H0032
            wSTR1 = wSTR1 & "," & """" & "H0033" & """" '介護給付（要介護３～５認定者）の合計 As tb1_H0033
            wSTR1 = wSTR1 & "," & """" & "H0214" & """" '共同生活介護（要支援者） As tb1_H0214
            wSTR1 = wSTR1 & "," & """" & "H0219" & """" '地域特定施設入居者生活介護（要支援者）地域密着型 As tb1_H0219
            wSTR1 = wSTR1 & "," & """" & "H0216" & """" '地域特定施設入居者生活介護（要支援者）地域密着型以外 As tb1_H0216
            wSTR1 = wSTR1 & "," & """" & "H0218" & """" '地域特定施設入居者生活介護（要支援者）の合計 As tb1_H0218
            wSTR1 = wSTR1 & "," & """" & "H0223" & """" '共同生活介護（要介護１～２認定者） As tb1_H0223
            wSTR1 = wSTR1 & "," & """" & "H0228" & """" '地域特定施設入居者生活介護（要介護１～２認定者）地域密着型 As tb1_H0228
            wSTR1 = wSTR1 & "," & """" & "H0224" & """" '地域特定施設入居者生活介護（要介護１～２認定者）地域密着型以外 As tb1_H0224
            wSTR1 = wSTR1 & "," & """" & "H0227" & """" '地域特定施設入居者生活介護（要介護１～２認定者）の合計 As tb1_H0227
            wSTR1 = wSTR1 & "," & """" & "H0041" & """" '福祉用具購入費 As tb1_H0041
            wSTR1 = wSTR1 & "," & """" & "H0046" & """" '居宅介護住宅改修費 As tb1_H0046
            wSTR1 = wSTR1 & "," & """" & "H0047" & """" '介護予防住宅改修費 As tb1_H0047
            wSTR1 = wSTR1 & "," & """" & "H0042" & """" '住宅改修費の合計 As tb1_H0042
            wSTR1 = wSTR1 & "," & """" & "H0081" & """" '通所介護、地域密着型通所介護、認知症対応型通所介護（介護予防含む） As tb1_H0081
            wSTR1 = wSTR1 & "," & """" & "H0086" & """" '通所リハビリテーション、介護予防通所リハビリテーション As tb1_H0086
            wSTR1 = wSTR1 & "," & """" & "H0087" & """" '訪問入浴介護、介護予防訪問入浴介護 As tb1_H0087
            wSTR1 = wSTR1 & "," & """" & "H0082" & """" '小規模多機能型居宅介護（介護予防含む） As tb1_H0082
            wSTR1 = wSTR1 & "," & """" & "H0241" & """" '地域包括支援センター運営費 As tb1_H0241
            wSTR1 = wSTR1 & "," & """" & "H0246" & """" '住宅改修支援事業費 As tb1_H0246
            wSTR1 = wSTR1 & "," & """" & "H0247" & """" '認知症地域支援推進員設置事業費 As tb1_H0247
            wSTR1 = wSTR1 & "," & """" & "H0242" & """" '包括的支援事業費 As tb1_H0242
            wSTR1 = wSTR1 & "," & """" & "H0091" & """" '介護給付費負担金（４０～６４歳） As tb1_H0091
            wSTR1 = wSTR1 & "," & """" & "H0092" & """" '介護給付費負担金（６５歳以上　要介護２～５） As tb1_H0092
            wSTR1 = wSTR1 & "," & """" & "H0093" & """" '介護給付費負担金（６５歳以上　要介護１） As tb1_H0093
            wSTR1 = wSTR1 & "," & """" & "H0094" & """" '介護給付費負担金（６５歳以上　その他） As tb1_H0094
            wSTR1 = wSTR1 & "," & """" & "H0095" & """" '介護給付費負担金の合計 As tb1_H0095
            wSTR1 = wSTR1 & "," & """" & "H0051" & """" '予防給付費負担金（６５歳以上　要支援２） As tb1_H0051
            wSTR1 = wSTR1 & "," & """" & "H0053" & """" '予防給付費負担金（６５歳以上　要支援１） As tb1_H0053
            wSTR1 = wSTR1 & "," & """" & "H0052" & """" '予防給付費負担金（６５歳以上　その他） As tb1_H0052
            wSTR1 = wSTR1 & "," & """" & "H0054" & """" '予防給付費負担金の合計 As tb1_H0054
            wSTR1 = wSTR1 & "," & """" & "H0055" & """" '計 As tb1_H0055
            wSTR1 = wSTR1 & "," & """" & "H0061" & """" '利用者負担額 As tb1_H0061
            wSTR1 = wSTR1 & "," & """" & "H0062" & """" '高額介護サービス費 As tb1_H0062
            wSTR1 = wSTR1 & "," & """" & "H0064" & """" '高額医療合算介護サービス費 As tb1_H0064
            wSTR1 = wSTR1 & "," & """" & "H0065" & """" '特定入所者介護サービス費 As tb1_H0065
            wSTR1 = wSTR1 & "," & """" & "H0151" & """" '居宅介護支援（予防含む）計 As tb1_H0151
            wSTR1 = wSTR1 & "," & """" & "H0152" & """" '居宅介護支援（予防含む）初回加算分 As tb1_H0152
            wSTR1 = wSTR1 & "," & """" & "H0211" & """" '施設介護（要介護３～５のみ） As tb1_H0211
            wSTR1 = wSTR1 & "," & """" & "H0212" & """" '短期入所生活介護計（予防は10☆連絡票☆含まない） As tb1_H0212
            wSTR1 = wSTR1 & "," & """" & "H0171" & """" '認知症対応型共同生活介護（共同生活介護を除く）計 As tb1_H0171
            wSTR1 = wSTR1 & "," & """" & "H0172" & """" '認知症対応型共同生活介護　要支援２ As tb1_H0172
            wSTR1 = wSTR1 & "," & """" & "H0173" & """" '認知症対応型共同生活介護（共同生活介護を除く）要介護１ As tb1_H0173
            wSTR1 = wSTR1 & "," & """" & "H0174" & """" '認知症対応型共同生活介護（共同生活介護を除く）要介護２ As tb1_H0174
            wSTR1 = wSTR1 & "," & """" & "H0175" & """" '認知症対応型共同生活介護（共同生活介護を除く）予防分 As tb1_H0175
            wSTR1 = wSTR1 & "," & """" & "H0121" & """" '夜間対応型訪問介護 As tb1_H0121
            wSTR1 = wSTR1 & "," & """" & "H0122" & """" '定期巡回・随時対応サービス　要求護１～5 As tb1_H0122
            wSTR1 = wSTR1 & "," & """" & "H0131" & """" '訪問介護 As tb1_H0131
            wSTR1 = wSTR1 & "," & """" & "H0132" & """" '訪問型サービス・訪問看護（みなし） As tb1_H0132
            wSTR1 = wSTR1 & "," & """" & "H0141" & """" '訪問看護、介護予防訪問看護 As tb1_H0141
            wSTR1 = wSTR1 & "," & """" & "H0142" & """" '訪問リハビリテーション、介護予防訪問リハビリテーション As tb1_H0142
            wSTR1 = wSTR1 & "," & """" & "H0143" & """" '居宅療養管理指導、介護予防居宅療養管理指導 As tb1_H0143
            wSTR1 = wSTR1 & "," & """" & "H0144" & """" '短期入所生活介護、介護予防短期入所生活介護 As tb1_H0144
            wSTR1 = wSTR1 & "," & """" & "H0145" & """" '短期入所療養介護、介護予防短期入所療養介護 As tb1_H0145
            wSTR1 = wSTR1 & "," & """" & "H0251" & """" '第1号訪問事業 As tb1_H0251
            wSTR1 = wSTR1 & "," & """" & "H0252" & """" '第1号通所事業 As tb1_H0252
            wSTR1 = wSTR1 & "," & """" & "H0261" & """" '高額介護予防サービス費 As tb1_H0261
            wSTR1 = wSTR1 & "," & """" & "H0262" & """" '高額医療合算介護予防サービス費 As tb1_H0262
            wSTR1 = wSTR1 & "," & """" & "H0271" & """" '特定入所者介護予防サービス費 As tb1_H0271
            wSTR1 = wSTR1 & "," & """" & "H0272" & """" '審査支払手数料 As tb1_H0272
            wSTR1 = wSTR1 & "," & """" & "H0275" & """" '介護予防・生活支援サービス事業計 As tb1_H0275
            sw.WriteLine(wSTR1)


            rs = DBJ.ExecuteSql2(selSTR, -1)

            '結果がある場合
            If rs.HasRows Then
                Do While rs.Read
                    csvSTR = ""
                    'A棟
                    '年度
                    wSTR2 = GetWareki2(rs.Item("tb1_NENDO"), "ggJJ年度")
                    csvSTR = csvSTR & """" & wSTR2 & """"
                    '保険者番号
                    csvSTR = csvSTR & "," & Val(rs.Item("tb1_HCD")).ToString("000")
                    '保険者名
                    csvSTR = csvSTR & "," & If(Not IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & rs.Item("tb1_TCD") & " AND " & "HCD" & "=" & rs.Item("tb1_HCD"))),
                        If(Refer("保険者マスタ", "HNM", "TCD=" & rs.Item("tb1_TCD") & " AND " & "HCD" & "=" & rs.Item("tb1_HCD")) <> "",
                            """" & Refer("保険者マスタ", "HNM", "TCD=" & rs.Item("tb1_TCD") & " AND " & "HCD" & "=" & rs.Item("tb1_HCD")) & """",
                            ""),
                        "")
                    ' Amounts are appended unquoted, in the form the reader returns them. Their
                    ' order must match the header codes above.
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0011") '介護給付（要支援認定者）における県外又は地域密着型 As tb1_H0011
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0012") '介護給付（要支援認定者）における居宅系施設 As tb1_H0012
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0013") '介護給付（要支援認定者）の合計 As tb1_H0013
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0021") '介護給付（要介護１～２認定者）における県外又は地域密着型 As tb1_H0021
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0022") '介護給付（要介護１～２認定者）における居宅系施設 As tb1_H0022
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0023") '介護給付（要介護１～２認定者）の合計 As tb1_H0023
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0031") '介護給付（要介護３～５認定者）における県外又は地域密着型 As tb1_H0031
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0032") '介護給付（要介護３～５認定者）における居宅系施設 As tb1_H0032
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0033") '介護給付（要介護３～５認定者）の合計 As tb1_H0033
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0214") '共同生活介護（要支援者） As tb1_H0214
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0219") '地域特定施設入居者生活介護（要支援者）地域密着型 As tb1_H0219
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0216") '地域特定施設入居者生活介護（要支援者）地域密着型以外 As tb1_H0216
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0218") '地域特定施設入居者生活介護（要支援者）の合計 As tb1_H0218
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0223") '共同生活介護（要介護１～２認定者） As tb1_H0223
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0228") '地域特定施設入居者生活介護（要介護１～２認定者）地域密着型 As tb1_H0228
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0224") '地域特定施設入居者生活介護（要介護１～２認定者）地域密着型以外 As tb1_H0224
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0227") '地域特定施設入居者生活介護（要介護１～２認定者）の合計 As tb1_H0227
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0041") '福祉用具購入費 As tb1_H0041
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0046") '居宅介護住宅改修費 As tb1_H0046
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0047") '介護予防住宅改修費 As tb1_H0047
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0042") '住宅改修費の合計 As tb1_H0042
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0081") '通所介護、地域密着型通所介護、認知症対応型通所介護（介護予防含む） As tb1_H0081
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0086") '通所リハビリテーション、介護予防通所リハビリテーション As tb1_H0086
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0087") '訪問入浴介護、介護予防訪問入浴介護 As tb1_H0087
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0082") '小規模多機能型居宅介護（介護予防含む） As tb1_H0082
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0241") '地域包括支援センター運営費 As tb1_H0241
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0246") '住宅改修支援事業費 As tb1_H0246
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0247") '認知症地域支援推進員設置事業費 As tb1_H0247
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0242") '包括的支援事業費 As tb1_H0242
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0091") '介護給付費負担金（４０～６４歳） As tb1_H0091
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0092") '介護給付費負担金（６５歳以上　要介護２～５） As tb1_H0092
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0093") '介護給付費負担金（６５歳以上　要介護１） As tb1_H0093
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0094") '介護給付費負担金（６５歳以上　その他） As tb1_H0094
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0095") '介護給付費負担金の合計 As tb1_H0095
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0051") '予防給付費負担金（６５歳以上　要支援２） As tb1_H0051
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0053") '予防給付費負担金（６５歳以上　要支援１） As tb1_H0053
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0052") '予防給付費負担金（６５歳以上　その他） As tb1_H0052
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0054") '予防給付費負担金の合計 As tb1_H0054
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0055") '計 As tb1_H0055
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0061") '利用者負担額 As tb1_H0061
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0062") '高額介護サービス費 As tb1_H0062
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0064") '高額医療合算介護サービス費 As tb1_H0064
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0065") '特定入所者介護サービス費 As tb1_H0065
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0151") '居宅介護支援（予防含む）計 As tb1_H0151
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0152") '居宅介護支援（予防含む）初回加算分 As tb1_H0152
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0211") '施設介護（要介護３～５のみ） As tb1_H0211
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0212") '短期入所生活介護計（予防は10☆連絡票☆含まない） As tb1_H0212
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0171") '認知症対応型共同生活介護（共同生活介護を除く）計 As tb1_H0171
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0172") '認知症対応型共同生活介護　要支援２ As tb1_H0172
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0173") '認知症対応型共同生活介護（共同生活介護を除く）要介護１ As tb1_H0173
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0174") '認知症対応型共同生活介護（共同生活介護を除く）要介護２ As tb1_H0174
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0175") '認知症対応型共同生活介護（共同生活介護を除く）予防分 As tb1_H0175
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0121") '夜間対応型訪問介護 As tb1_H0121
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0122") '定期巡回・随時対応サービス　要求護１～5 As tb1_H0122
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0131") '訪問介護 As tb1_H0131
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0132") '訪問型サービス・訪問看護（みなし） As tb1_H0132
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0141") '訪問看護、介護予防訪問看護 As tb1_H0141
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0142") '訪問リハビリテーション、介護予防訪問リハビリテーション As tb1_H0142
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0143") '居宅療養管理指導、介護予防居宅療養管理指導 As tb1_H0143
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0144") '短期入所生活介護、介護予防短期入所生活介護 As tb1_H0144
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0145") '短期入所療養介護、介護予防短期入所療養介護 As tb1_H0145
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0251") '第1号訪問事業 As tb1_H0251
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0252") '第1号通所事業 As tb1_H0252
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0261") '高額介護予防サービス費 As tb1_H0261
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0262") '高額医療合算介護予防サービス費 As tb1_H0262
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0271") '特定入所者介護予防サービス費 As tb1_H0271
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0272") '審査支払手数料 As tb1_H0272
                    csvSTR = csvSTR & "," & rs.Item("tb1_H0275") '介護予防・生活支援サービス事業計 As tb1_H0275
                    ' CNM_CUT is applied to data rows only. The header line is written as built.
                    sw.WriteLine(CNM_CUT(csvSTR))
                    ' cnt counts data rows only. The header is not included, so a header-only file
                    ' has cnt = 0.
                    cnt = cnt + 1
                Loop
            End If
            'CVS終了
            sw.Close()
            csvFileOpen = False

        Catch ex As Exception
            ' The original exception is kept as the inner exception, and the method name is
            ' prefixed to the message.
            Throw New Exception("HY12CV " & ex.Message, ex)
        Finally
            ' The writer must be closed before the delete below. A file that is still open for
            ' writing cannot be deleted.
            If csvFileOpen Then sw.Close()
            ' A run that wrote no data rows leaves only the header line, so the file is removed
            ' rather than kept. HENCNT grows only when at least one row was written. If an error
            ' occurs after some rows were written, cnt is above 0, so the partial file stays and
            ' those rows are still added to HENCNT.
            If cnt = 0 And System.IO.File.Exists(pPATH) Then
                System.IO.File.Delete(pPATH)
            Else
                HENCNT = HENCNT + cnt
            End If
            If rs IsNot Nothing Then rs.Dispose()
        End Try

        ' This line is reached only when no exception occurred. Every failure leaves by throwing,
        ' so callers never receive the False set earlier.
        HY12CV = True
    End Function

End Class
