' Checks each insurer's stored totals in HENY091 against the sum of the matching detail figures in
' HENY09F12 and HENY092F12 for the same NENDO, TCD and HCD, and records the result row by row.
' H0801CHK builds one SELECT that joins the three tables and walks the reader once. For each row
' it copies the 64 detail columns into a string array and adds them in pairs into 32 totals. It
' then appends a result row to the two-dimensional HJERRW array, using OUTCNT as the row index.
' Each of the 34 checks stores a code, the stored value, the computed value and a ○ or × verdict
' at fixed field offsets. gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must be set before the call,
' because they are written straight into the query text.
Partial Public Class ClsCheck
#Region "■データチェック作成"

#Region "■データチェック 様式第８－１"
    '2024/01/24
    Public Function H0801CHK(g選択 As Integer) As Boolean
        ' Declared outside the Try so the Finally block can dispose whatever reader is still open
        ' when an exception escapes.
        Dim dbReader As Odbc.OdbcDataReader = Nothing
        ' The statement is assembled piece by piece, and each fragment begins with a space or a
        ' comma so that the joined text stays valid SQL.
        Dim strSQL As String = ""
        strSQL = ""
        ' Every column gets an alias with its table prefix because tb2 and tb3 expose identically
        ' named columns and the reader looks values up by alias; without the prefix the two H1501
        ' columns could not be told apart.
        strSQL += "SELECT "
        ' These tb1 columns are the stored values that the checks below compare. Their order
        ' matches the order of checks EH81001 to EH81032, although the reader looks them up by
        ' alias, so the order means nothing to the query itself.
        strSQL += " tb1.NENDO As tb1_NENDO"         '年度
        strSQL += ", tb1.TUKI As tb1_TUKI"          '月
        strSQL += ", tb1.TCD As tb1_TCD"            '都道府県コード
        strSQL += ", tb1.HCD As tb1_HCD"            '保険者コード
        strSQL += ", tb1.H0021 As tb1_H0021"        '第1準備金合計額
        strSQL += ", tb1.H0022 As tb1_H0022"        'うち政府再保険金
        strSQL += ", tb1.H0023 As tb1_H0023"        'うち当年度繰入額
        strSQL += ", tb1.H0024 As tb1_H0024"        'うち他会計繰入小計
        strSQL += ", tb1.H0025 As tb1_H0025"        '(1)都道府県が行った事業分
        strSQL += ", tb1.H0026 As tb1_H0026"        '(2)保険者が行った事業分
        strSQL += ", tb1.H0027 As tb1_H0027"        'うち利息分
        strSQL += ", tb1.H0028 As tb1_H0028"        '第２準備金合計額
        strSQL += ", tb1.H0041 As tb1_H0041"        'うち都道府県分担金
        strSQL += ", tb1.H0042 As tb1_H0042"        'うち当年度繰入額
        strSQL += ", tb1.H0043 As tb1_H0043"        'うち他会計繰入額小計
        strSQL += ", tb1.H0044 As tb1_H0044"        '(1)都道府県が行った事業分
        strSQL += ", tb1.H0045 As tb1_H0045"        '(2)保険者が行った事業分
        strSQL += ", tb1.H0046 As tb1_H0046"        'うち利息分
        strSQL += ", tb1.H0047 As tb1_H0047"        '第3準備金合計額
        strSQL += ", tb1.H0048 As tb1_H0048"        'うち当年度繰入額
        strSQL += ", tb1.H0029 As tb1_H0029"        'うち他会計繰入小計
        strSQL += ", tb1.H0049 As tb1_H0049"        '(1)基金運用事業分
        strSQL += ", tb1.H0081 As tb1_H0081"        '(2)その他の事業分
        strSQL += ", tb1.H0082 As tb1_H0082"        'うち利息分
        strSQL += ", tb1.H0083 As tb1_H0083"        '第４準備金合計額
        strSQL += ", tb1.H0084 As tb1_H0084"        'うち当年度繰入額
        strSQL += ", tb1.H0085 As tb1_H0085"        'うち他会計繰入小計
        ' H0086 and H0106 are not selected, and no check below reads them.
        strSQL += ", tb1.H0087 As tb1_H0087"        '(1)再保険事業分
        strSQL += ", tb1.H0088 As tb1_H0088"        '(2)その他の事業分
        strSQL += ", tb1.H0101 As tb1_H0101"        'うち利息分
        strSQL += ", tb1.H0102 As tb1_H0102"        '第5準備金合計額
        strSQL += ", tb1.H0103 As tb1_H0103"        'うち当年度繰入額
        strSQL += ", tb1.H0104 As tb1_H0104"        'うち他会計繰入小計
        strSQL += ", tb1.H0105 As tb1_H0105"        '(1)臨時的に発生する医療費
        strSQL += ", tb1.H0107 As tb1_H0107"        '(2)予定を超過する医療費の発生
        strSQL += ", tb1.H0108 As tb1_H0108"        'うち利息分
        ' H0191 and H0192 are checked against sums of other tb1 columns, not against tb2 or tb3.
        strSQL += ", tb1.H0191 As tb1_H0191"        '準備金計
        ' H0061, H0121, H0151 and H0181 are read only as addends for the EH81033 check on H0191.
        strSQL += ", tb1.H0061 As tb1_H0061"        '第1準備金積立額
        strSQL += ", tb1.H0121 As tb1_H0121"        '第2準備金積立額
        strSQL += ", tb1.H0151 As tb1_H0151"        '第3準備金積立額
        strSQL += ", tb1.H0181 As tb1_H0181"        '第4準備金積立額
        strSQL += ", tb1.H0192 As tb1_H0192"        '準備金計
        ' H0062, H0122, H0152 and H0182 feed only the EH81034 check on H0192.
        strSQL += ", tb1.H0062 As tb1_H0062"        '第1準備金残高
        strSQL += ", tb1.H0122 As tb1_H0122"        '第2準備金残高
        strSQL += ", tb1.H0152 As tb1_H0152"        '第3準備金残高
        strSQL += ", tb1.H0182 As tb1_H0182"        '第4準備金残高

        ' The tb2 and tb3 lists name the same 32 columns in the same order, so the Nth tb2 column
        ' and the Nth tb3 column land 32 slots apart in チェック配列 and are later added together.
        strSQL += ", tb2.H1501 As tb2_H1501"        'Ｈ１５０１	区分１：円
        strSQL += ", tb2.H1502 As tb2_H1502"        'Ｈ１５０２	区分２：円
        strSQL += ", tb2.H1503 As tb2_H1503"        'Ｈ１５０３	区分3：円
        strSQL += ", tb2.H1504 As tb2_H1504"        'Ｈ１５０４	区分4：円
        strSQL += ", tb2.H1505 As tb2_H1505"        'Ｈ１５０５	区分5：円
        strSQL += ", tb2.H1506 As tb2_H1506"        'Ｈ１５０６	区分6：円
        strSQL += ", tb2.H1508 As tb2_H1508"        'Ｈ１５０８	区分8：円
        strSQL += ", tb2.H1509 As tb2_H1509"        'Ｈ１５０９	区分9：円
        strSQL += ", tb2.H2501 As tb2_H2501"        'Ｈ２５０１	区分１：円
        strSQL += ", tb2.H2502 As tb2_H2502"        'Ｈ２５０２	区分２：円
        strSQL += ", tb2.H2503 As tb2_H2503"        'Ｈ２５０３	区分3：円
        strSQL += ", tb2.H2504 As tb2_H2504"        'Ｈ２５０４	区分4：円
        strSQL += ", tb2.H2505 As tb2_H2505"        'Ｈ２５０５	区分5：円
        strSQL += ", tb2.H2506 As tb2_H2506"        'Ｈ２５０６	区分6：円
        strSQL += ", tb2.H2508 As tb2_H2508"        'Ｈ２５０８	区分8：円
        strSQL += ", tb2.H2509 As tb2_H2509"        'Ｈ２５０９	区分9：円
        ' H1311 and H2311 sit between the H2 and H3 groups. Their position, not their name,
        ' decides that they fill slots 16 and 17 and are compared with tb1.H0029 and tb1.H0049.
        strSQL += ", tb2.H1311 As tb2_H1311"        'Ｈ１３１１	合計
        strSQL += ", tb2.H2311 As tb2_H2311"        'Ｈ２３１１	合計
        ' The H3 and H4 groups have no 区分6 column, which brings each table to exactly 32 columns:
        ' 8 + 8 + 2 + 7 + 7.
        strSQL += ", tb2.H3501 As tb2_H3501"        'Ｈ３５０１	区分１：円
        strSQL += ", tb2.H3502 As tb2_H3502"        'Ｈ３５０２	区分２：円
        strSQL += ", tb2.H3503 As tb2_H3503"        'Ｈ３５０３	区分3：円
        strSQL += ", tb2.H3504 As tb2_H3504"        'Ｈ３５０４	区分4：円
        strSQL += ", tb2.H3505 As tb2_H3505"        'Ｈ３５０５	区分5：円
        strSQL += ", tb2.H3508 As tb2_H3508"        'Ｈ３５０８	区分8：円
        strSQL += ", tb2.H3509 As tb2_H3509"        'Ｈ３５０９	区分9：円
        strSQL += ", tb2.H4501 As tb2_H4501"        'Ｈ４５０１	区分１：円
        strSQL += ", tb2.H4502 As tb2_H4502"        'Ｈ４５０２	区分２：円
        strSQL += ", tb2.H4503 As tb2_H4503"        'Ｈ４５０３	区分3：円
        strSQL += ", tb2.H4504 As tb2_H4504"        'Ｈ４５０４	区分4：円
        strSQL += ", tb2.H4505 As tb2_H4505"        'Ｈ４５０５	区分5：円
        strSQL += ", tb2.H4508 As tb2_H4508"        'Ｈ４５０８	区分8：円
        strSQL += ", tb2.H4509 As tb2_H4509"        'Ｈ４５０９	区分9：円

        ' Same column list as tb2, read from HENY092F12 so that it can be added to tb2 slot by
        ' slot.
        strSQL += ", tb3.H1501 As tb3_H1501"        'Ｈ１５０１	区分１：円
        strSQL += ", tb3.H1502 As tb3_H1502"        'Ｈ１５０２	区分２：円
        strSQL += ", tb3.H1503 As tb3_H1503"        'Ｈ１５０３	区分3：円
        strSQL += ", tb3.H1504 As tb3_H1504"        'Ｈ１５０４	区分4：円
        strSQL += ", tb3.H1505 As tb3_H1505"        'Ｈ１５０５	区分5：円
        strSQL += ", tb3.H1506 As tb3_H1506"        'Ｈ１５０６	区分6：円
        strSQL += ", tb3.H1508 As tb3_H1508"        'Ｈ１５０８	区分8：円
        strSQL += ", tb3.H1509 As tb3_H1509"        'Ｈ１５０９	区分9：円
        strSQL += ", tb3.H2501 As tb3_H2501"        'Ｈ２５０１	区分１：円
        strSQL += ", tb3.H2502 As tb3_H2502"        'Ｈ２５０２	区分２：円
        strSQL += ", tb3.H2503 As tb3_H2503"        'Ｈ２５０３	区分3：円
        strSQL += ", tb3.H2504 As tb3_H2504"        'Ｈ２５０４	区分4：円
        strSQL += ", tb3.H2505 As tb3_H2505"        'Ｈ２５０５	区分5：円
        strSQL += ", tb3.H2506 As tb3_H2506"        'Ｈ２５０６	区分6：円
        strSQL += ", tb3.H2508 As tb3_H2508"        'Ｈ２５０８	区分8：円
        strSQL += ", tb3.H2509 As tb3_H2509"        'Ｈ２５０９	区分9：円
        strSQL += ", tb3.H1311 As tb3_H1311"        'Ｈ１３１１	合計
        strSQL += ", tb3.H2311 As tb3_H2311"        'Ｈ２３１１	合計
        strSQL += ", tb3.H3501 As tb3_H3501"        'Ｈ３５０１	区分１：円
        strSQL += ", tb3.H3502 As tb3_H3502"        'Ｈ３５０２	区分２：円
        strSQL += ", tb3.H3503 As tb3_H3503"        'Ｈ３５０３	区分3：円
        strSQL += ", tb3.H3504 As tb3_H3504"        'Ｈ３５０４	区分4：円
        strSQL += ", tb3.H3505 As tb3_H3505"        'Ｈ３５０５	区分5：円
        strSQL += ", tb3.H3508 As tb3_H3508"        'Ｈ３５０８	区分8：円
        strSQL += ", tb3.H3509 As tb3_H3509"        'Ｈ３５０９	区分9：円
        strSQL += ", tb3.H4501 As tb3_H4501"        'Ｈ４５０１	区分１：円
        strSQL += ", tb3.H4502 As tb3_H4502"        'Ｈ４５０２	区分２：円
        strSQL += ", tb3.H4503 As tb3_H4503"        'Ｈ４５０３	区分3：円
        strSQL += ", tb3.H4504 As tb3_H4504"        'Ｈ４５０４	区分4：円
        strSQL += ", tb3.H4505 As tb3_H4505"        'Ｈ４５０５	区分5：円
        strSQL += ", tb3.H4508 As tb3_H4508"        'Ｈ４５０８	区分8：円
        strSQL += ", tb3.H4509 As tb3_H4509"        'Ｈ４５０９	区分9：円

        ' tb1 drives the result, so a result row exists for each matching HENY091 row even when
        ' one or both joined tables have nothing for it.
        strSQL += " FROM HENY091 As tb1 "
        ' When HENY09F12 has no row for the key, the LEFT JOIN leaves every tb2 column DBNull, and
        ' the IsDBNull tests below then leave those slots at "0".
        strSQL += " LEFT JOIN HENY09F12 As tb2"
        ' The join key is NENDO, TCD and HCD without TUKI, so several tb2 rows for one key would
        ' repeat the tb1 row once per match.
        strSQL += " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        ' Joined independently of tb2, so a missing tb3 row does not drop the tb2 values, and the
        ' reverse holds too.
        strSQL += " LEFT JOIN HENY092F12 As tb3"
        strSQL += " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"

        ' NENDO is quoted with single quotes doubled, while TCD, HCD and g選択 are spliced in as
        ' plain numbers. AND binds tighter than OR, so the bracket reads as (HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' and g選択=0) or (SEL in 保険者マスタ = 1 and g選択=1). With 0 the text contains "0=0 OR ... AND
        ' 0=1", which selects the single insurer. With 1 it selects every insurer whose SEL is 1.
        ' Any other value makes both branches false and returns no rows. The HCD range filter
        ' applies in every case.
        strSQL += " where tb1.NENDO='" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 001 AND 887 "

        ' Set to False first, but every path that finishes normally passes EXITSUB and overwrites
        ' this with True; failures reach the caller as exceptions.
        H0801CHK = False
        Try
            ' dbj.ExecuteSql2 returns an open reader, which the rest of the method walks forward
            ' exactly once.
            dbReader = dbj.ExecuteSql2(strSQL) 'SQL実行
            ' With no rows, nothing is appended to HJERRW, OUTCNT is unchanged and the method
            ' still returns True.
            If dbReader.HasRows Then
                ' Read moves to the next row and returns False after the last one, which ends the
                ' loop; each row read adds one HJERRW row.
                Do Until dbReader.Read = False
                    Dim データ年度 As Date = dbReader("tb1_NENDO")
                    ' The array is created fresh for each row with 64 slots (indexes 0 to 63), so
                    ' no value carries over from the previous insurer; slots 0 to 31 hold tb2 and
                    ' slots 32 to 63 hold tb3.
                    Dim チェック配列(63) As String
                    Dim intIdx As Integer
                    ' Every slot starts as "0" so that a DBNull column, such as one from a missing
                    ' joined row, counts as zero when Val reads it.
                    For intIdx = 0 To 63
                        チェック配列(intIdx) = "0"
                    Next

                    ' A row is already current inside the loop, so this test is always true here.
                    If dbReader.HasRows Then

                        ' Each non-null value is converted implicitly to text as it is stored.
                        ' Slots run 0 to 31 in SELECT order, so this block must stay in step with
                        ' the tb2 column list and with the pairings in the totals below.
                        If Not IsDBNull(dbReader("tb2_H1501")) Then チェック配列(0) = dbReader("tb2_H1501")  'Ｈ１５０１	区分１：円
                        If Not IsDBNull(dbReader("tb2_H1502")) Then チェック配列(1) = dbReader("tb2_H1502")  'Ｈ１５０２	区分２：円
                        If Not IsDBNull(dbReader("tb2_H1503")) Then チェック配列(2) = dbReader("tb2_H1503")  'Ｈ１５０３	区分3：円
                        If Not IsDBNull(dbReader("tb2_H1504")) Then チェック配列(3) = dbReader("tb2_H1504")  'Ｈ１５０４	区分4：円
                        If Not IsDBNull(dbReader("tb2_H1505")) Then チェック配列(4) = dbReader("tb2_H1505")  'Ｈ１５０５	区分5：円
                        If Not IsDBNull(dbReader("tb2_H1506")) Then チェック配列(5) = dbReader("tb2_H1506")  'Ｈ１５０６	区分6：円
                        If Not IsDBNull(dbReader("tb2_H1508")) Then チェック配列(6) = dbReader("tb2_H1508")  'Ｈ１５０８	区分8：円
                        If Not IsDBNull(dbReader("tb2_H1509")) Then チェック配列(7) = dbReader("tb2_H1509")  'Ｈ１５０９	区分9：円
                        If Not IsDBNull(dbReader("tb2_H2501")) Then チェック配列(8) = dbReader("tb2_H2501")  'Ｈ２５０１	区分１：円
                        If Not IsDBNull(dbReader("tb2_H2502")) Then チェック配列(9) = dbReader("tb2_H2502")  'Ｈ２５０２	区分２：円
                        If Not IsDBNull(dbReader("tb2_H2503")) Then チェック配列(10) = dbReader("tb2_H2503")  'Ｈ２５０３	区分3：円
                        If Not IsDBNull(dbReader("tb2_H2504")) Then チェック配列(11) = dbReader("tb2_H2504")  'Ｈ２５０４	区分4：円
                        If Not IsDBNull(dbReader("tb2_H2505")) Then チェック配列(12) = dbReader("tb2_H2505")  'Ｈ２５０５	区分5：円
                        If Not IsDBNull(dbReader("tb2_H2506")) Then チェック配列(13) = dbReader("tb2_H2506")  'Ｈ２５０６	区分6：円
                        If Not IsDBNull(dbReader("tb2_H2508")) Then チェック配列(14) = dbReader("tb2_H2508")  'Ｈ２５０８	区分8：円
                        If Not IsDBNull(dbReader("tb2_H2509")) Then チェック配列(15) = dbReader("tb2_H2509")  'Ｈ２５０９	区分9：円
                        ' Slots 16 and 17 receive the H1311 and H2311 totals, which end up
                        ' compared with tb1.H0029 and tb1.H0049.
                        If Not IsDBNull(dbReader("tb2_H1311")) Then チェック配列(16) = dbReader("tb2_H1311")  'Ｈ１３１１	合計
                        If Not IsDBNull(dbReader("tb2_H2311")) Then チェック配列(17) = dbReader("tb2_H2311")  'Ｈ２３１１	合計
                        If Not IsDBNull(dbReader("tb2_H3501")) Then チェック配列(18) = dbReader("tb2_H3501")  'Ｈ３５０１	区分１：円
                        If Not IsDBNull(dbReader("tb2_H3502")) Then チェック配列(19) = dbReader("tb2_H3502")  'Ｈ３５０２	区分２：円
                        If Not IsDBNull(dbReader("tb2_H3503")) Then チェック配列(20) = dbReader("tb2_H3503")  'Ｈ３５０３	区分3：円
                        If Not IsDBNull(dbReader("tb2_H3504")) Then チェック配列(21) = dbReader("tb2_H3504")  'Ｈ３５０４	区分4：円
                        If Not IsDBNull(dbReader("tb2_H3505")) Then チェック配列(22) = dbReader("tb2_H3505")  'Ｈ３５０５	区分5：円
                        If Not IsDBNull(dbReader("tb2_H3508")) Then チェック配列(23) = dbReader("tb2_H3508")  'Ｈ３５０８	区分8：円
                        If Not IsDBNull(dbReader("tb2_H3509")) Then チェック配列(24) = dbReader("tb2_H3509")  'Ｈ３５０９	区分9：円
                        If Not IsDBNull(dbReader("tb2_H4501")) Then チェック配列(25) = dbReader("tb2_H4501")  'Ｈ４５０１	区分１：円
                        If Not IsDBNull(dbReader("tb2_H4502")) Then チェック配列(26) = dbReader("tb2_H4502")  'Ｈ４５０２	区分２：円
                        If Not IsDBNull(dbReader("tb2_H4503")) Then チェック配列(27) = dbReader("tb2_H4503")  'Ｈ４５０３	区分3：円
                        If Not IsDBNull(dbReader("tb2_H4504")) Then チェック配列(28) = dbReader("tb2_H4504")  'Ｈ４５０４	区分4：円
                        If Not IsDBNull(dbReader("tb2_H4505")) Then チェック配列(29) = dbReader("tb2_H4505")  'Ｈ４５０５	区分5：円
                        If Not IsDBNull(dbReader("tb2_H4508")) Then チェック配列(30) = dbReader("tb2_H4508")  'Ｈ４５０８	区分8：円
                        If Not IsDBNull(dbReader("tb2_H4509")) Then チェック配列(31) = dbReader("tb2_H4509")  'Ｈ４５０９	区分9：円

                        ' tb3 values go into slots 32 to 63, exactly 32 above their tb2
                        ' counterparts; tb3_H1501 in slot 32, for example, pairs with tb2_H1501 in
                        ' slot 0.
                        If Not IsDBNull(dbReader("tb3_H1501")) Then チェック配列(32) = dbReader("tb3_H1501")  'Ｈ１５０１	区分１：円
                        If Not IsDBNull(dbReader("tb3_H1502")) Then チェック配列(33) = dbReader("tb3_H1502")  'Ｈ１５０２	区分２：円
                        If Not IsDBNull(dbReader("tb3_H1503")) Then チェック配列(34) = dbReader("tb3_H1503")  'Ｈ１５０３	区分3：円
                        If Not IsDBNull(dbReader("tb3_H1504")) Then チェック配列(35) = dbReader("tb3_H1504")  'Ｈ１５０４	区分4：円
                        If Not IsDBNull(dbReader("tb3_H1505")) Then チェック配列(36) = dbReader("tb3_H1505")  'Ｈ１５０５	区分5：円
                        If Not IsDBNull(dbReader("tb3_H1506")) Then チェック配列(37) = dbReader("tb3_H1506")  'Ｈ１５０６	区分6：円
                        If Not IsDBNull(dbReader("tb3_H1508")) Then チェック配列(38) = dbReader("tb3_H1508")  'Ｈ１５０８	区分8：円
                        If Not IsDBNull(dbReader("tb3_H1509")) Then チェック配列(39) = dbReader("tb3_H1509")  'Ｈ１５０９	区分9：円
                        If Not IsDBNull(dbReader("tb3_H2501")) Then チェック配列(40) = dbReader("tb3_H2501")  'Ｈ２５０１	区分１：円
                        If Not IsDBNull(dbReader("tb3_H2502")) Then チェック配列(41) = dbReader("tb3_H2502")  'Ｈ２５０２	区分２：円
                        If Not IsDBNull(dbReader("tb3_H2503")) Then チェック配列(42) = dbReader("tb3_H2503")  'Ｈ２５０３	区分3：円
                        If Not IsDBNull(dbReader("tb3_H2504")) Then チェック配列(43) = dbReader("tb3_H2504")  'Ｈ２５０４	区分4：円
                        If Not IsDBNull(dbReader("tb3_H2505")) Then チェック配列(44) = dbReader("tb3_H2505")  'Ｈ２５０５	区分5：円
                        If Not IsDBNull(dbReader("tb3_H2506")) Then チェック配列(45) = dbReader("tb3_H2506")  'Ｈ２５０６	区分6：円
                        If Not IsDBNull(dbReader("tb3_H2508")) Then チェック配列(46) = dbReader("tb3_H2508")  'Ｈ２５０８	区分8：円
                        If Not IsDBNull(dbReader("tb3_H2509")) Then チェック配列(47) = dbReader("tb3_H2509")  'Ｈ２５０９	区分9：円
                        If Not IsDBNull(dbReader("tb3_H1311")) Then チェック配列(48) = dbReader("tb3_H1311")  'Ｈ１３１１	合計
                        If Not IsDBNull(dbReader("tb3_H2311")) Then チェック配列(49) = dbReader("tb3_H2311")  'Ｈ２３１１	合計
                        If Not IsDBNull(dbReader("tb3_H3501")) Then チェック配列(50) = dbReader("tb3_H3501")  'Ｈ３５０１	区分１：円
                        If Not IsDBNull(dbReader("tb3_H3502")) Then チェック配列(51) = dbReader("tb3_H3502")  'Ｈ３５０２	区分２：円
                        If Not IsDBNull(dbReader("tb3_H3503")) Then チェック配列(52) = dbReader("tb3_H3503")  'Ｈ３５０３	区分3：円
                        If Not IsDBNull(dbReader("tb3_H3504")) Then チェック配列(53) = dbReader("tb3_H3504")  'Ｈ３５０４	区分4：円
                        If Not IsDBNull(dbReader("tb3_H3505")) Then チェック配列(54) = dbReader("tb3_H3505")  'Ｈ３５０５	区分5：円
                        If Not IsDBNull(dbReader("tb3_H3508")) Then チェック配列(55) = dbReader("tb3_H3508")  'Ｈ３５０８	区分8：円
                        If Not IsDBNull(dbReader("tb3_H3509")) Then チェック配列(56) = dbReader("tb3_H3509")  'Ｈ３５０９	区分9：円
                        If Not IsDBNull(dbReader("tb3_H4501")) Then チェック配列(57) = dbReader("tb3_H4501")  'Ｈ４５０１	区分１：円
                        If Not IsDBNull(dbReader("tb3_H4502")) Then チェック配列(58) = dbReader("tb3_H4502")  'Ｈ４５０２	区分２：円
                        If Not IsDBNull(dbReader("tb3_H4503")) Then チェック配列(59) = dbReader("tb3_H4503")  'Ｈ４５０３	区分3：円
                        If Not IsDBNull(dbReader("tb3_H4504")) Then チェック配列(60) = dbReader("tb3_H4504")  'Ｈ４５０４	区分4：円
                        If Not IsDBNull(dbReader("tb3_H4505")) Then チェック配列(61) = dbReader("tb3_H4505")  'Ｈ４５０５	区分5：円
                        If Not IsDBNull(dbReader("tb3_H4508")) Then チェック配列(62) = dbReader("tb3_H4508")  'Ｈ４５０８	区分8：円
                        If Not IsDBNull(dbReader("tb3_H4509")) Then チェック配列(63) = dbReader("tb3_H4509")  'Ｈ４５０９	区分9：円
                    End If

                    ' Each total adds slot i and slot i+32 through Val, which parses the stored
                    ' text back to a number, so a "0" slot adds 0. For example, tb2_H1501 = 600
                    ' and tb3_H1501 = 400 give 1000, which is later compared with tb1.H0021. The
                    ' slot indexes, not the variable names, decide which columns are added.
                    Dim 第1準備金合計額_合計 As Decimal = Val(チェック配列(0)) + Val(チェック配列(32))
                    Dim うち政府再保険金_合計 As Decimal = Val(チェック配列(1)) + Val(チェック配列(33))
                    Dim うち当年度繰入額_合計 As Decimal = Val(チェック配列(2)) + Val(チェック配列(34))
                    Dim うち他会計繰入小計_合計 As Decimal = Val(チェック配列(3)) + Val(チェック配列(35))
                    Dim 都道府県が行った事業分_合計 As Decimal = Val(チェック配列(4)) + Val(チェック配列(36))
                    Dim 保険者が行った事業分_合計 As Decimal = Val(チェック配列(5)) + Val(チェック配列(37))
                    Dim 利息分_合計 As Decimal = Val(チェック配列(6)) + Val(チェック配列(38))
                    Dim 第2準備金合計額_合計 As Decimal = Val(チェック配列(7)) + Val(チェック配列(39))
                    Dim 当年度繰入額_合計 As Decimal = Val(チェック配列(8)) + Val(チェック配列(40))
                    Dim 他会計繰入額小計_合計 As Decimal = Val(チェック配列(9)) + Val(チェック配列(41))
                    Dim 分担金_合計 As Decimal = Val(チェック配列(10)) + Val(チェック配列(42))
                    Dim 暫定措置分_合計 As Decimal = Val(チェック配列(11)) + Val(チェック配列(43))
                    Dim 臨時特別措置分_合計 As Decimal = Val(チェック配列(12)) + Val(チェック配列(44))
                    Dim 援助事業分_合計 As Decimal = Val(チェック配列(13)) + Val(チェック配列(45))
                    Dim 当年度繰入額4_合計 As Decimal = Val(チェック配列(14)) + Val(チェック配列(46))
                    Dim 他会計繰入額小計4_合計 As Decimal = Val(チェック配列(15)) + Val(チェック配列(47))
                    ' These two totals add the H1311 and H2311 values from both tables.
                    Dim 基金運用事業分_合計 As Decimal = Val(チェック配列(16)) + Val(チェック配列(48))
                    Dim その他の事業分_合計 As Decimal = Val(チェック配列(17)) + Val(チェック配列(49))
                    Dim 利息分5_合計 As Decimal = Val(チェック配列(18)) + Val(チェック配列(50))
                    Dim 第4準備金合計額_合計 As Decimal = Val(チェック配列(19)) + Val(チェック配列(51))
                    Dim 他会計繰入額小計5_合計 As Decimal = Val(チェック配列(20)) + Val(チェック配列(52))
                    Dim 財政安定化基金拠出金_合計 As Decimal = Val(チェック配列(21)) + Val(チェック配列(53))
                    Dim 保険事業費納付金_合計 As Decimal = Val(チェック配列(22)) + Val(チェック配列(54))
                    Dim 集団医療費算定額超過分減額交付金_合計 As Decimal = Val(チェック配列(23)) + Val(チェック配列(55))
                    Dim 利息分6_合計 As Decimal = Val(チェック配列(24)) + Val(チェック配列(56))
                    Dim 基金運用額_合計 As Decimal = Val(チェック配列(25)) + Val(チェック配列(57))
                    Dim 事業量_合計 As Decimal = Val(チェック配列(26)) + Val(チェック配列(58))
                    Dim 保険料のうち7割軽減相当分の財政負担額_合計 As Decimal = Val(チェック配列(27)) + Val(チェック配列(59))
                    Dim 保険料のうち5割軽減相当分の財政負担額_合計 As Decimal = Val(チェック配列(28)) + Val(チェック配列(60))
                    Dim 保険料のうち2割軽減相当分の財政負担額_合計 As Decimal = Val(チェック配列(29)) + Val(チェック配列(61))
                    ' The last pair, slots 31 and 63, holds H4509 from each table and is compared
                    ' with tb1.H0108 in check EH81032.
                    Dim 納付金_合計 As Decimal = Val(チェック配列(30)) + Val(チェック配列(62))
                    Dim 利息分7_合計 As Decimal = Val(チェック配列(31)) + Val(チェック配列(63))

                    ' OUTCNT is incremented before use, so when it starts at 0 the first row this
                    ' method appends is written at index 1.
                    OUTCNT += 1
                    ' ReDim Preserve can only grow the last dimension, which is why the row index
                    ' OUTCNT is the second index and the 401 fields (0 to 400) are the first; the
                    ' rows already there are kept.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    ' Fields 0 to 5 identify the row: NENDO, TUKI, TCD, HCD, the constant 3 and
                    ' the form name.
                    HJERRW(0, OUTCNT) = dbReader("tb1_NENDO")                                           '提供データの「データ年度」
                    ' TUKI is the only identifying field tested for DBNull; a null becomes empty
                    ' text so the field always holds a value.
                    If Not IsDBNull(dbReader("tb1_TUKI")) Then
                        HJERRW(1, OUTCNT) = dbReader("tb1_TUKI")                                        '４月調整用
                    Else
                        HJERRW(1, OUTCNT) = ""                                                          '４月調整用
                    End If
                    HJERRW(2, OUTCNT) = dbReader("tb1_TCD")                                             '都道府県コード
                    HJERRW(3, OUTCNT) = dbReader("tb1_HCD")                                             '保険者コード
                    HJERRW(4, OUTCNT) = 3                                                               '保険者は３
                    HJERRW(5, OUTCNT) = "様式第８－１"                                                  '様式名
                    ' Each check uses four fields at fixed offsets from its code slot k: the code
                    ' at k, the formatted tb1 value at k+80, the formatted computed total at k+160
                    ' and the verdict at k+240. For EH81001, k=6 gives fields 86, 166 and 246, and
                    ' the last check, EH81034 at k=39, ends at field 279.
                    HJERRW(6, OUTCNT) = "EH81001"
                    ' Adding 0 makes the late-bound column value take part in numeric addition.
                    ' Val then yields a Double, and "#,0" formats it with group separators and no
                    ' decimal places, so 1234567 becomes "1,234,567".
                    HJERRW(86, OUTCNT) = Val(dbReader("tb1_H0021") + 0).ToString("#,0")
                    HJERRW(166, OUTCNT) = Val(第1準備金合計額_合計).ToString("#,0")
                    ' The verdict compares the unformatted values, so a fractional difference
                    ' hidden by the "#,0" display still gives ×; equal values give ○.
                    HJERRW(246, OUTCNT) = If(dbReader("tb1_H0021") + 0 = 第1準備金合計額_合計, "○", "×")
                    HJERRW(7, OUTCNT) = "EH81002"
                    HJERRW(87, OUTCNT) = Val(dbReader("tb1_H0022") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(うち政府再保険金_合計).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(dbReader("tb1_H0022") + 0 = うち政府再保険金_合計, "○", "×")
                    HJERRW(8, OUTCNT) = "EH81003"
                    HJERRW(88, OUTCNT) = Val(dbReader("tb1_H0023") + 0).ToString("#,0")
                    HJERRW(168, OUTCNT) = Val(うち当年度繰入額_合計).ToString("#,0")
                    HJERRW(248, OUTCNT) = If(dbReader("tb1_H0023") + 0 = うち当年度繰入額_合計, "○", "×")
                    HJERRW(9, OUTCNT) = "EH81004"
                    HJERRW(89, OUTCNT) = Val(dbReader("tb1_H0024") + 0).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val(うち他会計繰入小計_合計).ToString("#,0")
                    HJERRW(249, OUTCNT) = If(dbReader("tb1_H0024") + 0 = うち他会計繰入小計_合計, "○", "×")
                    HJERRW(10, OUTCNT) = "EH81005"
                    HJERRW(90, OUTCNT) = Val(dbReader("tb1_H0025") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(都道府県が行った事業分_合計).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(dbReader("tb1_H0025") + 0 = 都道府県が行った事業分_合計, "○", "×")
                    HJERRW(11, OUTCNT) = "EH81006"
                    HJERRW(91, OUTCNT) = Val(dbReader("tb1_H0026") + 0).ToString("#,0")
                    HJERRW(171, OUTCNT) = Val(保険者が行った事業分_合計).ToString("#,0")
                    HJERRW(251, OUTCNT) = If(dbReader("tb1_H0026") + 0 = 保険者が行った事業分_合計, "○", "×")
                    HJERRW(12, OUTCNT) = "EH81007"
                    HJERRW(92, OUTCNT) = Val(dbReader("tb1_H0027") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(利息分_合計).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(dbReader("tb1_H0027") + 0 = 利息分_合計, "○", "×")
                    HJERRW(13, OUTCNT) = "EH81008"
                    HJERRW(93, OUTCNT) = Val(dbReader("tb1_H0028") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(第2準備金合計額_合計).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(dbReader("tb1_H0028") + 0 = 第2準備金合計額_合計, "○", "×")
                    ' From here tb1 columns H0041 to H0048 pair in order with slots 8 to 15.
                    HJERRW(14, OUTCNT) = "EH81009"
                    HJERRW(94, OUTCNT) = Val(dbReader("tb1_H0041") + 0).ToString("#,0")
                    HJERRW(174, OUTCNT) = Val(当年度繰入額_合計).ToString("#,0")
                    HJERRW(254, OUTCNT) = If(dbReader("tb1_H0041") + 0 = 当年度繰入額_合計, "○", "×")
                    HJERRW(15, OUTCNT) = "EH81010"
                    HJERRW(95, OUTCNT) = Val(dbReader("tb1_H0042") + 0).ToString("#,0")
                    HJERRW(175, OUTCNT) = Val(他会計繰入額小計_合計).ToString("#,0")
                    HJERRW(255, OUTCNT) = If(dbReader("tb1_H0042") + 0 = 他会計繰入額小計_合計, "○", "×")
                    HJERRW(16, OUTCNT) = "EH81011"
                    HJERRW(96, OUTCNT) = Val(dbReader("tb1_H0043") + 0).ToString("#,0")
                    HJERRW(176, OUTCNT) = Val(分担金_合計).ToString("#,0")
                    HJERRW(256, OUTCNT) = If(dbReader("tb1_H0043") + 0 = 分担金_合計, "○", "×")
                    HJERRW(17, OUTCNT) = "EH81012"
                    HJERRW(97, OUTCNT) = Val(dbReader("tb1_H0044") + 0).ToString("#,0")
                    HJERRW(177, OUTCNT) = Val(暫定措置分_合計).ToString("#,0")
                    HJERRW(257, OUTCNT) = If(dbReader("tb1_H0044") + 0 = 暫定措置分_合計, "○", "×")
                    HJERRW(18, OUTCNT) = "EH81013"
                    HJERRW(98, OUTCNT) = Val(dbReader("tb1_H0045") + 0).ToString("#,0")
                    HJERRW(178, OUTCNT) = Val(臨時特別措置分_合計).ToString("#,0")
                    HJERRW(258, OUTCNT) = If(dbReader("tb1_H0045") + 0 = 臨時特別措置分_合計, "○", "×")
                    HJERRW(19, OUTCNT) = "EH81014"
                    HJERRW(99, OUTCNT) = Val(dbReader("tb1_H0046") + 0).ToString("#,0")
                    HJERRW(179, OUTCNT) = Val(援助事業分_合計).ToString("#,0")
                    HJERRW(259, OUTCNT) = If(dbReader("tb1_H0046") + 0 = 援助事業分_合計, "○", "×")
                    HJERRW(20, OUTCNT) = "EH81015"
                    HJERRW(100, OUTCNT) = Val(dbReader("tb1_H0047") + 0).ToString("#,0")
                    HJERRW(180, OUTCNT) = Val(当年度繰入額4_合計).ToString("#,0")
                    HJERRW(260, OUTCNT) = If(dbReader("tb1_H0047") + 0 = 当年度繰入額4_合計, "○", "×")
                    HJERRW(21, OUTCNT) = "EH81016"
                    HJERRW(101, OUTCNT) = Val(dbReader("tb1_H0048") + 0).ToString("#,0")
                    HJERRW(181, OUTCNT) = Val(他会計繰入額小計4_合計).ToString("#,0")
                    HJERRW(261, OUTCNT) = If(dbReader("tb1_H0048") + 0 = 他会計繰入額小計4_合計, "○", "×")
                    ' EH81017 and EH81018 compare tb1.H0029 and tb1.H0049 with the H1311 and H2311
                    ' totals in slots 16 and 17.
                    HJERRW(22, OUTCNT) = "EH81017"
                    HJERRW(102, OUTCNT) = Val(dbReader("tb1_H0029") + 0).ToString("#,0")
                    HJERRW(182, OUTCNT) = Val(基金運用事業分_合計).ToString("#,0")
                    HJERRW(262, OUTCNT) = If(dbReader("tb1_H0029") + 0 = 基金運用事業分_合計, "○", "×")
                    HJERRW(23, OUTCNT) = "EH81018"
                    HJERRW(103, OUTCNT) = Val(dbReader("tb1_H0049") + 0).ToString("#,0")
                    HJERRW(183, OUTCNT) = Val(その他の事業分_合計).ToString("#,0")
                    HJERRW(263, OUTCNT) = If(dbReader("tb1_H0049") + 0 = その他の事業分_合計, "○", "×")
                    ' The pairing continues through EH81032: H0081 to H0088 without H0086 take
                    ' slots 18 to 24, and H0101 to H0108 without H0106 take slots 25 to 31.
                    HJERRW(24, OUTCNT) = "EH81019"
                    HJERRW(104, OUTCNT) = Val(dbReader("tb1_H0081") + 0).ToString("#,0")
                    HJERRW(184, OUTCNT) = Val(利息分5_合計).ToString("#,0")
                    HJERRW(264, OUTCNT) = If(dbReader("tb1_H0081") + 0 = 利息分5_合計, "○", "×")
                    HJERRW(25, OUTCNT) = "EH81020"
                    HJERRW(105, OUTCNT) = Val(dbReader("tb1_H0082") + 0).ToString("#,0")
                    HJERRW(185, OUTCNT) = Val(第4準備金合計額_合計).ToString("#,0")
                    HJERRW(265, OUTCNT) = If(dbReader("tb1_H0082") + 0 = 第4準備金合計額_合計, "○", "×")
                    HJERRW(26, OUTCNT) = "EH81021"
                    HJERRW(106, OUTCNT) = Val(dbReader("tb1_H0083") + 0).ToString("#,0")
                    HJERRW(186, OUTCNT) = Val(他会計繰入額小計5_合計).ToString("#,0")
                    HJERRW(266, OUTCNT) = If(dbReader("tb1_H0083") + 0 = 他会計繰入額小計5_合計, "○", "×")
                    HJERRW(27, OUTCNT) = "EH81022"
                    HJERRW(107, OUTCNT) = Val(dbReader("tb1_H0084") + 0).ToString("#,0")
                    HJERRW(187, OUTCNT) = Val(財政安定化基金拠出金_合計).ToString("#,0")
                    HJERRW(267, OUTCNT) = If(dbReader("tb1_H0084") + 0 = 財政安定化基金拠出金_合計, "○", "×")
                    HJERRW(28, OUTCNT) = "EH81023"
                    HJERRW(108, OUTCNT) = Val(dbReader("tb1_H0085") + 0).ToString("#,0")
                    HJERRW(188, OUTCNT) = Val(保険事業費納付金_合計).ToString("#,0")
                    HJERRW(268, OUTCNT) = If(dbReader("tb1_H0085") + 0 = 保険事業費納付金_合計, "○", "×")
                    HJERRW(29, OUTCNT) = "EH81024"
                    HJERRW(109, OUTCNT) = Val(dbReader("tb1_H0087") + 0).ToString("#,0")
                    HJERRW(189, OUTCNT) = Val(集団医療費算定額超過分減額交付金_合計).ToString("#,0")
                    HJERRW(269, OUTCNT) = If(dbReader("tb1_H0087") + 0 = 集団医療費算定額超過分減額交付金_合計, "○", "×")
                    HJERRW(30, OUTCNT) = "EH81025"
                    HJERRW(110, OUTCNT) = Val(dbReader("tb1_H0088") + 0).ToString("#,0")
                    HJERRW(190, OUTCNT) = Val(利息分6_合計).ToString("#,0")
                    HJERRW(270, OUTCNT) = If(dbReader("tb1_H0088") + 0 = 利息分6_合計, "○", "×")
                    HJERRW(31, OUTCNT) = "EH81026"
                    HJERRW(111, OUTCNT) = Val(dbReader("tb1_H0101") + 0).ToString("#,0")
                    HJERRW(191, OUTCNT) = Val(基金運用額_合計).ToString("#,0")
                    HJERRW(271, OUTCNT) = If(dbReader("tb1_H0101") + 0 = 基金運用額_合計, "○", "×")
                    HJERRW(32, OUTCNT) = "EH81027"
                    HJERRW(112, OUTCNT) = Val(dbReader("tb1_H0102") + 0).ToString("#,0")
                    HJERRW(192, OUTCNT) = Val(事業量_合計).ToString("#,0")
                    HJERRW(272, OUTCNT) = If(dbReader("tb1_H0102") + 0 = 事業量_合計, "○", "×")
                    HJERRW(33, OUTCNT) = "EH81028"
                    HJERRW(113, OUTCNT) = Val(dbReader("tb1_H0103") + 0).ToString("#,0")
                    HJERRW(193, OUTCNT) = Val(保険料のうち7割軽減相当分の財政負担額_合計).ToString("#,0")
                    HJERRW(273, OUTCNT) = If(dbReader("tb1_H0103") + 0 = 保険料のうち7割軽減相当分の財政負担額_合計, "○", "×")
                    HJERRW(34, OUTCNT) = "EH81029"
                    HJERRW(114, OUTCNT) = Val(dbReader("tb1_H0104") + 0).ToString("#,0")
                    HJERRW(194, OUTCNT) = Val(保険料のうち5割軽減相当分の財政負担額_合計).ToString("#,0")
                    HJERRW(274, OUTCNT) = If(dbReader("tb1_H0104") + 0 = 保険料のうち5割軽減相当分の財政負担額_合計, "○", "×")
                    HJERRW(35, OUTCNT) = "EH81030"
                    HJERRW(115, OUTCNT) = Val(dbReader("tb1_H0105") + 0).ToString("#,0")
                    HJERRW(195, OUTCNT) = Val(保険料のうち2割軽減相当分の財政負担額_合計).ToString("#,0")
                    HJERRW(275, OUTCNT) = If(dbReader("tb1_H0105") + 0 = 保険料のうち2割軽減相当分の財政負担額_合計, "○", "×")
                    HJERRW(36, OUTCNT) = "EH81031"
                    HJERRW(116, OUTCNT) = Val(dbReader("tb1_H0107") + 0).ToString("#,0")
                    HJERRW(196, OUTCNT) = Val(納付金_合計).ToString("#,0")
                    HJERRW(276, OUTCNT) = If(dbReader("tb1_H0107") + 0 = 納付金_合計, "○", "×")
                    HJERRW(37, OUTCNT) = "EH81032"
                    HJERRW(117, OUTCNT) = Val(dbReader("tb1_H0108") + 0).ToString("#,0")
                    HJERRW(197, OUTCNT) = Val(利息分7_合計).ToString("#,0")
                    HJERRW(277, OUTCNT) = If(dbReader("tb1_H0108") + 0 = 利息分7_合計, "○", "×")
                    ' EH81033 and EH81034 check tb1 against itself. H0191 must equal
                    ' H0061+H0121+H0151+H0181, and H0192 must equal H0062+H0122+H0152+H0182. For
                    ' example, addends of 100, 200, 300 and 400 sum to 1000, so H0191 = 1000 gives
                    ' ○.
                    HJERRW(38, OUTCNT) = "EH81033"
                    HJERRW(118, OUTCNT) = Val(dbReader("tb1_H0191") + 0).ToString("#,0")
                    ' The four columns are added as late-bound objects with a trailing 0. The same
                    ' sum is formed once here for display and again in the verdict on the next
                    ' line.
                    HJERRW(198, OUTCNT) = Val(dbReader("tb1_H0061") + dbReader("tb1_H0121") + dbReader("tb1_H0151") + dbReader("tb1_H0181") + 0).ToString("#,0")
                    HJERRW(278, OUTCNT) = If(dbReader("tb1_H0191") + 0 = dbReader("tb1_H0061") + dbReader("tb1_H0121") + dbReader("tb1_H0151") + dbReader("tb1_H0181") + 0, "○", "×")
                    HJERRW(39, OUTCNT) = "EH81034"
                    HJERRW(119, OUTCNT) = Val(dbReader("tb1_H0192") + 0).ToString("#,0")
                    HJERRW(199, OUTCNT) = Val(dbReader("tb1_H0062") + dbReader("tb1_H0122") + dbReader("tb1_H0152") + dbReader("tb1_H0182") + 0).ToString("#,0")
                    HJERRW(279, OUTCNT) = If(dbReader("tb1_H0192") + 0 = dbReader("tb1_H0062") + dbReader("tb1_H0122") + dbReader("tb1_H0152") + dbReader("tb1_H0182") + 0, "○", "×")

                Loop
            End If
            ' Disposing the reader and clearing the reference here means the Finally block finds
            ' Nothing and does not dispose it a second time.
            dbReader.Dispose()
            dbReader = Nothing
            ' Jumping to EXITSUB leaves the Try block, and the Finally block still runs on the way
            ' out.
            GoTo EXITSUB
        Catch ex As Exception
            ' Any failure, whether from the query or from a conversion while reading a row, is
            ' rethrown with the method name prefixed and the original exception kept as the inner
            ' one. Rows appended before the failure stay in HJERRW and stay counted in OUTCNT.
            Throw New Exception("H0801CHK " & ex.Message, ex)

        Finally
            ' This runs on both paths. After success the reference is already Nothing, so only a
            ' reader left open by an exception is disposed here.
            If dbReader IsNot Nothing Then
                dbReader.Dispose()
            End If
        End Try
EXITSUB:
        ' Reached only when the Try block completes without an exception; the result is True even
        ' when no rows matched.
        H0801CHK = True
    End Function
#End Region

#End Region

End Class
