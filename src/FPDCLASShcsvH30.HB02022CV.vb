' Writes one CSV file of opinion-form key data for a given year and prefecture. It covers either a
' single insurer or every insurer flagged as selected in the insurer master. HB02022CV builds one
' SQL query that joins five per-insurer tables on year, prefecture code and insurer number, writes
' a quoted header row, then streams the reader into one CSV line per joined row. Header labels and
' per-row appends must stay in the same column order, because the SELECT aliases are read by name
' and do not fix the output order. Written rows are added to the shared HENCNT total, and a file
' that ends with no data rows is deleted.
Option Explicit On

Imports SELNETIX.SQLControl
Imports SELNETIX.util
Imports System.Data.Odbc
Imports System.IO

Partial Public Class FPDCLASShcsvH30

    '================================================================================
    '　機能：主治医意見書（７）意見書keyデータをマスタから取得し、CSV出力
    '　引数：g選択：0=指定行のみ、1=選択された保険者のみ
    '　　　：pPATH：CSVファイルパス
    '　　　：pﾈﾝﾄﾞ：年度
    '　　　：pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ：都道府県番号
    '　　　：pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ：保険者番号
    '================================================================================
    Public Function HB02022CV(ByVal g選択 As Integer, ByVal pPATH As String,
                               ByVal pﾈﾝﾄﾞ As String,
                               ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean

        ' Stays Nothing until the query runs, which is why the Finally block checks it before
        ' disposing.
        Dim drAccdb As OdbcDataReader = Nothing

        Dim strS As String = ""
        ' Reused twice: first for the header line, then rebuilt from empty for each data line.
        Dim strH As String = ""

        ' Declared as blntopen but used below as blnTOpen; VB names ignore case, so this is one
        ' variable. It is True only while sw is open and not yet closed on the normal path, so the
        ' Finally block closes the writer only when an exception cut that path short.
        Dim blntopen As Boolean = False
        ' Count of data lines written. Zero makes the Finally block delete the file; otherwise the
        ' count is added to HENCNT.
        Dim intREC As Integer = 0

        ' Every column gets a table-prefixed alias such as tb1_H0091 or tb5_H1061, because the row
        ' loop reads fields by these exact names. Renaming an alias here without changing the
        ' matching drAccdb(...) lookup makes the reader throw when that field is read. TCD is
        ' selected only for the insurer-name lookup and is not written as a column.
        strS = "SELECT "
        strS &= " tb1.TCD As tb1_TCD"         '都道府県コード
        strS &= ",tb1.NENDO As tb1_NENDO"         '年度
        strS &= ",tb1.HCD As tb1_HCD"         '保険者番号
        strS &= ",tb1.H0091 As tb1_H0091"      '特定疾患性区分１ チェック
        strS &= ",tb1.H0092 As tb1_H0092"      '特定疾患性区分１ 0
        strS &= ",tb1.H0094 As tb1_H0094"      '特定疾患性区分２ チェック
        strS &= ",tb1.H0095 As tb1_H0095"      '特定疾患性区分２ 0
        strS &= ",tb5.H1061 As tb5_H1061"      '特定疾患性区分3 チェック　55 1
        strS &= ",tb1.H0096 As tb1_H0096"      '特定疾患性区分4 チェック　56 1
        strS &= ",tb5.H1062 As tb5_H1062"      '特定疾患性区分4　57 1 0
        strS &= ",tb1.H0098 As tb1_H0098"      '区分不明　58 1 チェック
        strS &= ",tb5.H1063 As tb5_H1063"      '区分不明　59 1 0

        strS &= ",tb1.H0111 As tb1_H0111"      'チェック　60 2
        strS &= ",tb1.H0112 As tb1_H0112"      '特定疾患性疾病名１　61 2 0
        strS &= ",tb1.H0114 As tb1_H0114"      'チェック　62 2
        strS &= ",tb1.H0115 As tb1_H0115"      '特定疾患性疾病名２　63 2 0
        strS &= ",tb5.H1071 As tb5_H1071"      'チェック　64 2
        strS &= ",tb1.H0116 As tb1_H0116"      '特定疾患性疾病名３　65 2 0
        strS &= ",tb5.H1072 As tb5_H1072"      'チェック　66 2
        strS &= ",tb1.H0118 As tb1_H0118"      '区分不明　67 2 0
        strS &= ",tb5.H1073 As tb5_H1073"      '区分不明　68 2 0

        strS &= ",tb5.H1081 As tb5_H1081"
        strS &= ",tb5.H1082 As tb5_H1082"
        strS &= ",tb5.H1083 As tb5_H1083"
        strS &= ",tb5.H1084 As tb5_H1084"
        strS &= ",tb5.H1085 As tb5_H1085"
        strS &= ",tb5.H1086 As tb5_H1086"
        strS &= ",tb5.H1087 As tb5_H1087"
        strS &= ",tb5.H1088 As tb5_H1088"

        strS &= ",tb5.H1091 As tb5_H1091"
        strS &= ",tb5.H1092 As tb5_H1092"
        strS &= ",tb5.H1093 As tb5_H1093"
        strS &= ",tb5.H1094 As tb5_H1094"
        strS &= ",tb5.H1095 As tb5_H1095"
        strS &= ",tb5.H1096 As tb5_H1096"
        strS &= ",tb5.H1097 As tb5_H1097"
        strS &= ",tb5.H1098 As tb5_H1098"

        strS &= ",tb2.H0674 As tb2_H0674" '訪問　89 1
        strS &= ",tb2.H0675 As tb2_H0675" '訪問　90 2
        strS &= ",tb2.H0676 As tb2_H0676" '訪問　91 3
        strS &= ",tb2.H0677 As tb2_H0677" '訪問　92 4
        strS &= ",tb2.H1101 As tb2_H1101" '訪問　93 5
        strS &= ",tb2.H0678 As tb2_H0678" '訪問　94 チェック
        strS &= ",tb2.H1102 As tb2_H1102" '訪問　95 その他自由記述
        strS &= ",tb2.H0679 As tb2_H0679" '訪問　96 
        strS &= ",tb2.H0694 As tb2_H0694" '通所　97 1
        strS &= ",tb2.H0695 As tb2_H0695" '通所　98 2
        strS &= ",tb2.H0696 As tb2_H0696" '通所　99 3
        strS &= ",tb2.H0697 As tb2_H0697" '通所　100 4
        strS &= ",tb2.H1111 As tb2_H1111" '通所　101 5
        strS &= ",tb2.H0698 As tb2_H0698" '通所　102 チェック
        strS &= ",tb2.H1112 As tb2_H1112" '通所　103 その他自由記述
        strS &= ",tb2.H0699 As tb2_H0699" '通所　104

        strS &= ",tb3.H0704 As tb3_H0704" '短期　105 1
        strS &= ",tb3.H0705 As tb3_H0705" '短期　106 2
        strS &= ",tb3.H0706 As tb3_H0706" '短期　107 3
        strS &= ",tb3.H0707 As tb3_H0707" '短期　108 4
        strS &= ",tb3.H1121 As tb3_H1121" '短期　109 5
        strS &= ",tb3.H0708 As tb3_H0708" '短期　110 チェック
        strS &= ",tb3.H1122 As tb3_H1122" '短期　111 その他自由記述
        strS &= ",tb3.H0709 As tb3_H0709" '短期　112


        strS &= ",tb3.H0724 As tb3_H0724" '居宅　113 1
        strS &= ",tb3.H0725 As tb3_H0725" '居宅　114 2
        strS &= ",tb3.H0726 As tb3_H0726" '居宅　115 3
        strS &= ",tb3.H0727 As tb3_H0727" '居宅　116 4
        strS &= ",tb3.H1131 As tb3_H1131" '居宅　117 5
        strS &= ",tb3.H0728 As tb3_H0728" '居宅　118 チェック
        strS &= ",tb3.H1132 As tb3_H1132" '居宅　119 その他自由記述
        strS &= ",tb3.H0729 As tb3_H0729" '居宅　120

        strS &= ",tb4.H0734 As tb4_H0734" '多機　121 1
        strS &= ",tb4.H0735 As tb4_H0735" '多機　122 2
        strS &= ",tb4.H0736 As tb4_H0736" '多機　123 3
        strS &= ",tb4.H0737 As tb4_H0737" '多機　124 4
        strS &= ",tb4.H1141 As tb4_H1141" '多機　125 5
        strS &= ",tb4.H0738 As tb4_H0738" '多機　126 チェック
        strS &= ",tb4.H1142 As tb4_H1142" '多機　127 その他自由記述
        strS &= ",tb4.H0739 As tb4_H0739" '多機　128
        strS &= ",tb4.H0754 As tb4_H0754" '入所　129 1
        strS &= ",tb4.H0755 As tb4_H0755" '入所　130 2
        strS &= ",tb4.H0756 As tb4_H0756" '入所　131 3
        strS &= ",tb4.H0757 As tb4_H0757" '入所　132 4
        strS &= ",tb4.H1151 As tb4_H1151" '入所　133 5
        strS &= ",tb4.H0758 As tb4_H0758" '入所　134 チェック
        strS &= ",tb4.H1152 As tb4_H1152" '入所　135 その他自由記述
        strS &= ",tb4.H0759 As tb4_H0759" '入所　136

        strS &= ",tb5.H1161 As tb5_H1161" '24時間対応訪問介護看護のサービス利用　137
        strS &= ",tb5.H1171 As tb5_H1171" '37 H30追加（セルフマネジメント支援）

        ' With inner joins, an insurer appears only if all five tables hold a row with the same
        ' NENDO, TCD and HCD; a gap in any one table drops that insurer from the file.
        strS &= " from HENKT22 As tb1 "
        strS &= " inner join HENKT222 As tb2 On tb1.NENDO =  tb2.NENDO And tb1.TCD =  tb2.TCD And tb1.HCD =  tb2.HCD"
        strS &= " inner join HENKT223 As tb3 On tb1.NENDO =  tb3.NENDO And tb1.TCD =  tb3.TCD And tb1.HCD =  tb3.HCD"
        strS &= " inner join HENKT224 As tb4 On tb1.NENDO =  tb4.NENDO And tb1.TCD =  tb4.TCD And tb1.HCD =  tb4.HCD"
        strS &= " inner join HENKT225 As tb5 On tb1.NENDO =  tb5.NENDO And tb1.TCD =  tb5.TCD And tb1.HCD =  tb5.HCD"

        ' The year goes in as a string literal with single quotes doubled. Prefecture and insurer
        ' numbers pass through Val, so non-numeric text becomes 0. g選択 is written into the SQL as
        ' a literal. With g選択=0 and insurer "301", the clause reads "(tb1.HCD=301 and 0=0) or (...
        ' and 0=1)", keeping insurer 301 only. With 1, the first branch is false and each insurer
        ' whose master SEL is 1 is kept. Any other value matches nothing. The 300–887 range
        ' applies in both cases, and the trailing tb5 conditions repeat the join.
        strS &= " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") &
            "'  and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) &
            "  and  ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or  ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1)) and tb1.HCD between 300 and 887 " &
            " and  tb1.NENDO=tb5.NENDO  and  tb1.TCD=tb5.TCD  and  tb1.HCD=tb5.HCD "
        ' Fixes the line order in the CSV; since the filter allows one year, rows effectively come
        ' out by insurer number.
        strS &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' Overwritten with True at the end, and the Catch rethrows, so callers see either True or
        ' an exception.
        HB02022CV = False
        ' Code page 932 is Shift_JIS, so the Japanese header labels and insurer names are written
        ' in that encoding.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' Append is False, so any existing file at pPATH is replaced. The writer is created before
        ' the Try, so a failure here propagates without the method-name prefix and without the
        ' Finally cleanup.
        Dim sw As New StreamWriter(pPATH, False, enc)
        blnTOpen = True

        Try
            ' Header of 87 quoted labels: three Japanese labels followed by the raw column codes.
            ' It must match the append sequence in the row loop one for one.
            strH = ""
            strH &= """年度"""
            strH &= ",""保険者番号"""
            strH &= ",""保険者名"""
            strH &= ",""H0091"""       '特定疾患（訪問０１…） 1
            strH &= ",""H0092"""
            strH &= ",""H0094"""
            strH &= ",""H0095"""
            strH &= ",""H1061"""
            strH &= ",""H0096"""
            strH &= ",""H1062"""
            strH &= ",""H0098"""
            strH &= ",""H1063"""

            strH &= ",""H0111"""       'チェック　69 2
            strH &= ",""H0112"""       '特定疾患性疾病名１　70 2 0
            strH &= ",""H0114"""       'チェック　71 2
            strH &= ",""H0115"""       '特定疾患性疾病名２　72 2 0
            strH &= ",""H1071"""       'チェック　73 2
            strH &= ",""H0116"""       '特定疾患性疾病名３　74 2 0
            strH &= ",""H1072"""       'チェック　75 2
            strH &= ",""H0118"""       '区分不明　76 2 0
            strH &= ",""H1073"""       '区分不明　77 2 0

            strH &= ",""H1081"""
            strH &= ",""H1082"""
            strH &= ",""H1083"""
            strH &= ",""H1084"""
            strH &= ",""H1085"""
            strH &= ",""H1086"""
            strH &= ",""H1087"""
            strH &= ",""H1088"""

            strH &= ",""H1091"""
            strH &= ",""H1092"""
            strH &= ",""H1093"""
            strH &= ",""H1094"""
            strH &= ",""H1095"""
            strH &= ",""H1096"""
            strH &= ",""H1097"""
            strH &= ",""H1098"""

            ' From here, each service block has eight columns, in the same order in the SELECT,
            ' this header and the row loop.
            strH &= ",""H0674"""      '訪問　89 1
            strH &= ",""H0675"""      '訪問　90 2
            strH &= ",""H0676"""      '訪問　91 3
            strH &= ",""H0677"""      '訪問　92 4
            strH &= ",""H1101"""      '訪問　93 5
            strH &= ",""H0678"""      '訪問　94 チェック
            strH &= ",""H1102"""      '訪問　95 その他自由記述
            strH &= ",""H0679"""      '訪問　96
            strH &= ",""H0694"""      '通所　97 1
            strH &= ",""H0695"""      '通所　98 2
            strH &= ",""H0696"""      '通所　99 3
            strH &= ",""H0697"""      '通所　100 4
            strH &= ",""H1111"""      '通所　101 5
            strH &= ",""H0698"""      '通所　102 チェック
            strH &= ",""H1112"""      '通所　103 その他自由記述
            strH &= ",""H0699"""      '通所　104

            strH &= ",""H0704"""      '短期　105 1
            strH &= ",""H0705"""      '短期　106 2
            strH &= ",""H0706"""      '短期　107 3
            strH &= ",""H0707"""      '短期　108 4
            strH &= ",""H1121"""      '短期　109 5
            strH &= ",""H0708"""      '短期　110 チェック
            strH &= ",""H1122"""      '短期　111 その他自由記述
            strH &= ",""H0709"""      '短期　112

            strH &= ",""H0724"""      '居宅　113 1
            strH &= ",""H0725"""      '居宅　114 2
            strH &= ",""H0726"""      '居宅　115 3
            strH &= ",""H0727"""      '居宅　116 4
            strH &= ",""H1131"""      '居宅　117 5
            strH &= ",""H0728"""      '居宅　118 チェック
            strH &= ",""H1132"""      '居宅　119 その他自由記述
            strH &= ",""H0729"""      '居宅　120

            strH &= ",""H0734"""      '多機　121 1
            strH &= ",""H0735"""      '多機　122 2
            strH &= ",""H0736"""      '多機　123 3
            strH &= ",""H0737"""      '多機　124 4
            strH &= ",""H1141"""      '多機　125 5
            strH &= ",""H0738"""      '多機　126 チェック
            strH &= ",""H1142"""      '多機　127 その他自由記述
            strH &= ",""H0739"""      '多機　128
            strH &= ",""H0754"""      '入所　129 1
            strH &= ",""H0755"""      '入所　130 2
            strH &= ",""H0756"""      '入所　131 3
            strH &= ",""H0757"""      '入所　132 4
            strH &= ",""H1151"""      '入所　133 5
            strH &= ",""H0758"""      '入所　134 チェック
            strH &= ",""H1152"""      '入所　135 その他自由記述
            strH &= ",""H0759"""      '入所　136

            strH &= ",""H1161"""      '24時間対応訪問　137
            strH &= ",""H1171"""      '37

            ' The header is written before the query runs. When no rows come back, the file
            ' briefly holds only this line until the Finally block removes it.
            sw.WriteLine(strH)

            ' The query runs only after the header is on disk, so a query failure leaves a
            ' header-only file that the Finally block deletes, because intREC is still 0.
            drAccdb = DBJ.ExecuteSql2(strS, -1)
            ' The no-rows branch does nothing; intREC stays 0, which is what triggers deletion of
            ' the file later.
            If Not drAccdb.HasRows() Then


            Else

                ' Each joined row becomes one CSV line, and strH is cleared at the start of each
                ' pass.
                While drAccdb.Read()
                    strH = ""
                    ' The year column is passed through GetWareki2 with the format "ggJJ年度" and
                    ' written quoted, instead of the stored NENDO value.
                    strH = strH & """" & GetWareki2(drAccdb("tb1_NENDO"), "ggJJ年度") & """"

                    ' Val yields a number that "000" pads to three digits, for example 5 becomes
                    ' "005". Within the 300–887 filter, values already have three digits, so 301
                    ' stays "301". The field is left unquoted.
                    strH = strH & "," & Val(drAccdb("tb1_HCD")).ToString("000")

                    ' The insurer name comes from Refer on 保険者マスタ, keyed by this row's TCD and
                    ' HCD. A DBNull result gives an empty field, a non-empty name is quoted, and
                    ' an empty string also gives an empty field. Refer is called up to three times
                    ' per row with the same key.
                    strH = strH & "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & drAccdb("tb1_TCD") & " AND " & "HCD" & "=" & drAccdb("tb1_HCD"))), "",
                                                                                                                           If(Refer("保険者マスタ", "HNM", "TCD=" & drAccdb("tb1_TCD") & " AND " & "HCD" & "=" & drAccdb("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & drAccdb("tb1_TCD") & " AND " & "HCD" & "=" & drAccdb("tb1_HCD")) & """", ""))   '保険者名称

                    ' The remaining fields are appended as the reader returns them, unquoted and
                    ' in header order. VB's & treats a DBNull operand as empty, so a null column
                    ' leaves an empty field between commas.
                    strH = strH & "," & drAccdb("tb1_H0091")
                    strH = strH & "," & drAccdb("tb1_H0092")
                    strH = strH & "," & drAccdb("tb1_H0094")
                    strH = strH & "," & drAccdb("tb1_H0095")
                    strH = strH & "," & drAccdb("tb5_H1061")
                    strH = strH & "," & drAccdb("tb1_H0096")
                    strH = strH & "," & drAccdb("tb5_H1062")
                    strH = strH & "," & drAccdb("tb1_H0098")
                    strH = strH & "," & drAccdb("tb5_H1063")

                    strH = strH & "," & drAccdb("tb1_H0111")         'チェック　69 2
                    strH = strH & "," & drAccdb("tb1_H0112")            '特定疾患性疾病名１　70 2 0
                    strH = strH & "," & drAccdb("tb1_H0114")   'チェック　71 2
                    strH = strH & "," & drAccdb("tb1_H0115")          '特定疾患性疾病名２　72 2 0
                    strH = strH & "," & drAccdb("tb5_H1071")            'チェック　73 2
                    strH = strH & "," & drAccdb("tb1_H0116")         '特定疾患性疾病名３　74 2 0
                    strH = strH & "," & drAccdb("tb5_H1072")       'チェック　75 2
                    strH = strH & "," & drAccdb("tb1_H0118")     '区分不明　76 2 0
                    strH = strH & "," & drAccdb("tb5_H1073")            '区分不明　77 2 0

                    ' The H1081–H1088 and H1091–H1098 groups come only from tb5, in the same order
                    ' as their header labels.
                    strH = strH & "," & drAccdb("tb5_H1081")
                    strH = strH & "," & drAccdb("tb5_H1082")
                    strH = strH & "," & drAccdb("tb5_H1083")
                    strH = strH & "," & drAccdb("tb5_H1084")
                    strH = strH & "," & drAccdb("tb5_H1085")
                    strH = strH & "," & drAccdb("tb5_H1086")
                    strH = strH & "," & drAccdb("tb5_H1087")
                    strH = strH & "," & drAccdb("tb5_H1088")

                    strH = strH & "," & drAccdb("tb5_H1091")
                    strH = strH & "," & drAccdb("tb5_H1092")
                    strH = strH & "," & drAccdb("tb5_H1093")
                    strH = strH & "," & drAccdb("tb5_H1094")
                    strH = strH & "," & drAccdb("tb5_H1095")
                    strH = strH & "," & drAccdb("tb5_H1096")
                    strH = strH & "," & drAccdb("tb5_H1097")
                    strH = strH & "," & drAccdb("tb5_H1098")

                    ' The service blocks follow here, eight fields each, matching the header
                    ' groups above.
                    strH = strH & "," & drAccdb("tb2_H0674")       '訪問　89 1
                    strH = strH & "," & drAccdb("tb2_H0675")       '訪問　90 2
                    strH = strH & "," & drAccdb("tb2_H0676")       '訪問　91 3
                    strH = strH & "," & drAccdb("tb2_H0677")         '訪問　92 4
                    strH = strH & "," & drAccdb("tb2_H1101")         '訪問　93 5
                    strH = strH & "," & drAccdb("tb2_H0678")         '訪問　94 チェック
                    strH = strH & "," & drAccdb("tb2_H1102")         '訪問　95 その他自由記述
                    strH = strH & "," & drAccdb("tb2_H0679")        '訪問　96
                    strH = strH & "," & drAccdb("tb2_H0694")         '通所　97 1
                    strH = strH & "," & drAccdb("tb2_H0695")             '通所　98 2
                    strH = strH & "," & drAccdb("tb2_H0696")     '通所　99 3
                    strH = strH & "," & drAccdb("tb2_H0697")           '通所　100 4
                    strH = strH & "," & drAccdb("tb2_H1111")          '通所　101 5
                    strH = strH & "," & drAccdb("tb2_H0698")         '通所　102 チェック
                    strH = strH & "," & drAccdb("tb2_H1112")           '通所　103 その他自由記述
                    strH = strH & "," & drAccdb("tb2_H0699")           '通所　104

                    strH = strH & "," & drAccdb("tb3_H0704")            '短期　105 1
                    strH = strH & "," & drAccdb("tb3_H0705")      '短期　106 2
                    strH = strH & "," & drAccdb("tb3_H0706")       '短期　107 3
                    strH = strH & "," & drAccdb("tb3_H0707")     '短期　108 4
                    strH = strH & "," & drAccdb("tb3_H1121")     '短期　109 5
                    strH = strH & "," & drAccdb("tb3_H0708")        '短期　110 チェック
                    strH = strH & "," & drAccdb("tb3_H1122")           '短期　111 その他自由記述
                    strH = strH & "," & drAccdb("tb3_H0709")     '短期　112

                    strH = strH & "," & drAccdb("tb3_H0724")            '居宅　113 1
                    strH = strH & "," & drAccdb("tb3_H0725")           '居宅　114 2
                    strH = strH & "," & drAccdb("tb3_H0726")      '居宅　115 3
                    strH = strH & "," & drAccdb("tb3_H0727")           '居宅　116 4
                    strH = strH & "," & drAccdb("tb3_H1131")           '居宅　117 5
                    strH = strH & "," & drAccdb("tb3_H0728")        '居宅　118 チェック
                    strH = strH & "," & drAccdb("tb3_H1132")          '居宅　119 その他自由記述
                    strH = strH & "," & drAccdb("tb3_H0729")            '居宅　120

                    strH = strH & "," & drAccdb("tb4_H0734")         '多機　121 1
                    strH = strH & "," & drAccdb("tb4_H0735")       '多機　122 2
                    strH = strH & "," & drAccdb("tb4_H0736")           '多機　123 3
                    strH = strH & "," & drAccdb("tb4_H0737")        '多機　124 4
                    strH = strH & "," & drAccdb("tb4_H1141")          '多機　125 5
                    strH = strH & "," & drAccdb("tb4_H0738")        '多機　126 チェック
                    strH = strH & "," & drAccdb("tb4_H1142")          '多機　127 その他自由記述
                    strH = strH & "," & drAccdb("tb4_H0739")                '多機　128
                    strH = strH & "," & drAccdb("tb4_H0754")      '入所　129 1
                    strH = strH & "," & drAccdb("tb4_H0755")             '入所　130 2
                    strH = strH & "," & drAccdb("tb4_H0756")          '入所　131 3
                    strH = strH & "," & drAccdb("tb4_H0757")           '入所　132 4
                    strH = strH & "," & drAccdb("tb4_H1151")           '入所　133 5
                    strH = strH & "," & drAccdb("tb4_H0758")        '入所　134 チェック
                    strH = strH & "," & drAccdb("tb4_H1152")             '入所　135 その他自由記述
                    strH = strH & "," & drAccdb("tb4_H0759")        '入所　136

                    ' These two tb5 fields are columns 86 and 87, closing the line to match the
                    ' last two header labels.
                    strH = strH & "," & drAccdb("tb5_H1161")        '24時間対応訪問介護看護のサービス利用　137
                    strH = strH & "," & drAccdb("tb5_H1171")        '37

                    ' Each data line passes through CNM_CUT before it is written, while the header
                    ' line was written without it.
                    sw.WriteLine(CNM_CUT(strH))
                    ' Counted only after the line is written, so a failure inside WriteLine leaves
                    ' that line out of intREC.
                    intREC = intREC + 1

                End While

            End If

            ' Normal-path close flushes the file; the flag is cleared next so the Finally block
            ' does not close it again.
            sw.Close()

            blnTOpen = False

        Catch ex As Exception
            ' Prefixes the method name and keeps the original as the inner exception; the Finally
            ' block still runs before this propagates.
            Throw New Exception("HB02022CV " & ex.Message, ex)

        Finally
            ' True here only when an exception arrived after the writer opened and before the
            ' normal Close.
            If blnTOpen = True Then
                sw.Close()
            End If
            ' This also runs on the exception path. A failure before any data line removes the
            ' file, while a failure after some lines keeps the partial file and adds those lines
            ' to HENCNT.
            If intREC = 0 And File.Exists(pPATH) Then
                File.Delete(pPATH)
            Else
                HENCNT = HENCNT + intREC
            End If
            ' Disposed on every path that reaches the Finally block; it is still Nothing if the
            ' query itself threw.
            If drAccdb IsNot Nothing Then drAccdb.Dispose()

        End Try

        ' Reached whenever no exception escaped, including the zero-row case, so True does not
        ' mean a file was left at pPATH.
        HB02022CV = True

    End Function


End Class
