' Cross-checks amounts for one fiscal year and prefecture and appends one result row per insurer
' to the shared HJERRW table. Each row compares a HENY0913 row against the matching HENY09F32 row
' and against sums of its own columns. H0803CHK builds one SQL query and reads each returned row
' through the reader that dbj.ExecuteSql2 returns. It copies the joined HENY09F32 amounts into a
' buffer that defaults to zero, then writes 32 checks, each as a code, an A value, a B value and a
' ○/× verdict. The globals gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must be set before the call, and
' rows are appended after whatever OUTCNT already counts. Option Strict Off lets the Object values
' from the reader be added, compared and assigned to String and Decimal through late binding.
Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsCheck

    '****************************************
    'H.08.03 各保険者給付実績①チェック
    '****************************************
    Public Function H0803CHK(ByVal g選択 As Integer) As Boolean

        ' Declared outside the Try so the Finally block can still dispose the reader when the
        ' query or a row conversion throws.
        Dim RS As OdbcDataReader = Nothing

        Dim strSQL As String = ""

        ' Each column gets a tb1_ or tb2_ alias because the row code below reads values by these
        ' alias names; renaming a column here means changing the matching RS(...) lookup too.
        strSQL = "SELECT "
        strSQL += " tb1.NENDO As tb1_NENDO"                        '年度
        strSQL += ", tb1.TUKI As tb1_TUKI"                         '通知月
        strSQL += ", tb1.TCD As tb1_TCD"                           '都道府県コード
        strSQL += ", tb1.HCD As tb1_HCD"                           '保険者コード
        strSQL += ", tb1.H0021 As tb1_H0021"
        strSQL += ", tb1.H0022 As tb1_H0022"
        strSQL += ", tb1.H0023 As tb1_H0023"
        strSQL += ", tb1.H0024 As tb1_H0024"
        strSQL += ", tb1.H0025 As tb1_H0025"
        strSQL += ", tb1.H0026 As tb1_H0026"
        strSQL += ", tb1.H0027 As tb1_H0027"
        strSQL += ", tb1.H0028 As tb1_H0028"
        strSQL += ", tb1.H0041 As tb1_H0041"
        strSQL += ", tb1.H0042 As tb1_H0042"
        strSQL += ", tb1.H0043 As tb1_H0043"
        strSQL += ", tb1.H0044 As tb1_H0044"
        strSQL += ", tb1.H0045 As tb1_H0045"
        strSQL += ", tb1.H0046 As tb1_H0046"
        strSQL += ", tb1.H0047 As tb1_H0047"
        strSQL += ", tb1.H0048 As tb1_H0048"
        strSQL += ", tb1.H0081 As tb1_H0081"
        strSQL += ", tb1.H0082 As tb1_H0082"
        strSQL += ", tb1.H0083 As tb1_H0083"
        strSQL += ", tb1.H0084 As tb1_H0084"
        strSQL += ", tb1.H0085 As tb1_H0085"
        strSQL += ", tb1.H0087 As tb1_H0087"
        strSQL += ", tb1.H0088 As tb1_H0088"
        strSQL += ", tb1.H0101 As tb1_H0101"
        strSQL += ", tb1.H0102 As tb1_H0102"
        strSQL += ", tb1.H0103 As tb1_H0103"
        strSQL += ", tb1.H0104 As tb1_H0104"
        strSQL += ", tb1.H0105 As tb1_H0105"
        strSQL += ", tb1.H0107 As tb1_H0107"
        strSQL += ", tb1.H0108 As tb1_H0108"
        strSQL += ", tb1.H0191 As tb1_H0191"
        strSQL += ", tb1.H0061 As tb1_H0061"
        strSQL += ", tb1.H0121 As tb1_H0121"
        strSQL += ", tb1.H0151 As tb1_H0151"
        strSQL += ", tb1.H0181 As tb1_H0181"
        strSQL += ", tb1.H0192 As tb1_H0192"
        strSQL += ", tb1.H0062 As tb1_H0062"
        strSQL += ", tb1.H0122 As tb1_H0122"
        strSQL += ", tb1.H0152 As tb1_H0152"
        strSQL += ", tb1.H0182 As tb1_H0182"
        ' The tb2 columns form four groups, H1 to H4; suffix 7 is absent in all of them and suffix
        ' 6 is absent in H3 and H4, which gives 8 + 8 + 7 + 7 = 30 values, one per filled WW_HO
        ' slot.
        strSQL += ", tb2.H1141 As tb2_H1141"
        strSQL += ", tb2.H1142 As tb2_H1142"
        strSQL += ", tb2.H1143 As tb2_H1143"
        strSQL += ", tb2.H1144 As tb2_H1144"
        strSQL += ", tb2.H1145 As tb2_H1145"
        strSQL += ", tb2.H1146 As tb2_H1146"
        strSQL += ", tb2.H1148 As tb2_H1148"
        strSQL += ", tb2.H1149 As tb2_H1149"
        strSQL += ", tb2.H2141 As tb2_H2141"
        strSQL += ", tb2.H2142 As tb2_H2142"
        strSQL += ", tb2.H2143 As tb2_H2143"
        strSQL += ", tb2.H2144 As tb2_H2144"
        strSQL += ", tb2.H2145 As tb2_H2145"
        strSQL += ", tb2.H2146 As tb2_H2146"
        strSQL += ", tb2.H2148 As tb2_H2148"
        strSQL += ", tb2.H2149 As tb2_H2149"
        strSQL += ", tb2.H3141 As tb2_H3141"
        strSQL += ", tb2.H3142 As tb2_H3142"
        strSQL += ", tb2.H3143 As tb2_H3143"
        strSQL += ", tb2.H3144 As tb2_H3144"
        strSQL += ", tb2.H3145 As tb2_H3145"
        strSQL += ", tb2.H3148 As tb2_H3148"
        strSQL += ", tb2.H3149 As tb2_H3149"
        strSQL += ", tb2.H4141 As tb2_H4141"
        strSQL += ", tb2.H4142 As tb2_H4142"
        strSQL += ", tb2.H4143 As tb2_H4143"
        strSQL += ", tb2.H4144 As tb2_H4144"
        strSQL += ", tb2.H4145 As tb2_H4145"
        strSQL += ", tb2.H4148 As tb2_H4148"
        strSQL += ", tb2.H4149 As tb2_H4149"
        strSQL += " FROM HENY0913 As tb1 "
        ' LEFT JOIN keeps every HENY0913 row even when HENY09F32 has no row for the same year,
        ' prefecture and insurer; then every tb2 column comes back as DBNull and the B side of
        ' checks 1 to 30 stays at 0.
        strSQL += " LEFT JOIN HENY09F32 As tb2"
        strSQL += " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        ' The year is embedded as a quoted string with single quotes doubled, while the codes and
        ' g選択 are concatenated as numbers. Because AND binds tighter than OR, the filter reads
        ' (HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ AND g選択 = 0) OR (SEL = 1 AND g選択 = 1). For example, g選択 = 0 with
        ' insurer 12 returns only insurer 12, and g選択 = 1 returns every insurer of the prefecture
        ' whose master SEL is 1. Any other g選択 matches nothing, and the literal 001 is just 1.
        strSQL += " where tb1.NENDO='" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 001 AND 887 "

        ' Preset to False, but the Catch rethrows, so a caller sees either True from the last line
        ' or an exception.
        H0803CHK = False

        Try

            ' The reader is forward-only, so each row must be fully consumed inside the loop
            ' before Read advances.
            RS = dbj.ExecuteSql2(strSQL)

            ' With no matching rows nothing is appended, HJERRW and OUTCNT keep their values, and
            ' the method still returns True.
            If RS.HasRows Then

                ' Each reader row is one insurer and produces exactly one new HJERRW result row
                ' indexed by OUTCNT.
                While RS.Read()

                    Dim WW_NENDO As Date = RS("tb1_NENDO")                      '年度
                    ' Slots 0 to 29 receive the 30 tb2 amounts in select order; each starts as
                    ' "0", so a DBNull from the LEFT JOIN becomes a zero amount after Val.
                    Dim WW_HO(0 To 30) As String                                '保険者データ
                    For II As Integer = 0 To 30
                        WW_HO(II) = "0"
                    Next
                    If RS.HasRows Then
                        ' Each IsDBNull guard keeps the "0" default when HENY09F32 has no value.
                        ' The slot index, not the column name, decides which tb1 column the amount
                        ' is later compared with. For example, slot 6 (H1148) becomes WW_TmpA08
                        ' and is checked against tb1 H0027 under EH83007.
                        If IsDBNull(RS("tb2_H1141")) = False Then WW_HO(0) = RS("tb2_H1141")     'H01 介護給付費（介護給付費分）②償還給付額１ 2019/03/20 H30年保険者テーブルから取得
                        If IsDBNull(RS("tb2_H1142")) = False Then WW_HO(1) = RS("tb2_H1142")     'H02 介護給付費（介護給付費分）②償還給付額２
                        If IsDBNull(RS("tb2_H1143")) = False Then WW_HO(2) = RS("tb2_H1143")     'H03 介護給付費（介護給付費分）②償還給付額３
                        If IsDBNull(RS("tb2_H1144")) = False Then WW_HO(3) = RS("tb2_H1144")     'H04 介護給付費（介護給付費分）②償還給付額４
                        If IsDBNull(RS("tb2_H1145")) = False Then WW_HO(4) = RS("tb2_H1145")     'H05 介護給付費（介護給付費分）②償還給付額５
                        If IsDBNull(RS("tb2_H1146")) = False Then WW_HO(5) = RS("tb2_H1146")     'H06 介護給付費（介護給付費分）②償還給付額６
                        If IsDBNull(RS("tb2_H1148")) = False Then WW_HO(6) = RS("tb2_H1148")     'H08 介護給付費（介護給付費分）②償還給付額８
                        If IsDBNull(RS("tb2_H1149")) = False Then WW_HO(7) = RS("tb2_H1149")     'H09 介護給付費（介護給付費分）②償還給付額９
                        If IsDBNull(RS("tb2_H2141")) = False Then WW_HO(8) = RS("tb2_H2141")     'H10 介護給付費（予防給付費分）②償還給付額１
                        If IsDBNull(RS("tb2_H2142")) = False Then WW_HO(9) = RS("tb2_H2142")     'H11 介護給付費（予防給付費分）②償還給付額２
                        If IsDBNull(RS("tb2_H2143")) = False Then WW_HO(10) = RS("tb2_H2143")    'H12 介護給付費（予防給付費分）②償還給付額３
                        If IsDBNull(RS("tb2_H2144")) = False Then WW_HO(11) = RS("tb2_H2144")    'H13 介護給付費（予防給付費分）②償還給付額４
                        If IsDBNull(RS("tb2_H2145")) = False Then WW_HO(12) = RS("tb2_H2145")    'H14 介護給付費（予防給付費分）②償還給付額５
                        If IsDBNull(RS("tb2_H2146")) = False Then WW_HO(13) = RS("tb2_H2146")    'H15 介護給付費（予防給付費分）②償還給付額６
                        If IsDBNull(RS("tb2_H2148")) = False Then WW_HO(14) = RS("tb2_H2148")    'H17 介護給付費（予防給付費分）②償還給付額８
                        If IsDBNull(RS("tb2_H2149")) = False Then WW_HO(15) = RS("tb2_H2149")    'H18 介護給付費（予防給付費分）②償還給付額９
                        If IsDBNull(RS("tb2_H3141")) = False Then WW_HO(16) = RS("tb2_H3141")    'H19 特定入所者介護・予防サービス費 ②特定入所者介護費
                        If IsDBNull(RS("tb2_H3142")) = False Then WW_HO(17) = RS("tb2_H3142")    'H20 特定入所者介護・予防サービス費 ②特定入所者介護費
                        If IsDBNull(RS("tb2_H3143")) = False Then WW_HO(18) = RS("tb2_H3143")    'H21 特定入所者介護・予防サービス費 ②特定入所者介護費
                        If IsDBNull(RS("tb2_H3144")) = False Then WW_HO(19) = RS("tb2_H3144")    'H22 特定入所者介護・予防サービス費 ②特定入所者介護費
                        If IsDBNull(RS("tb2_H3145")) = False Then WW_HO(20) = RS("tb2_H3145")    'H23 特定入所者介護・予防サービス費 ②特定入所者介護費
                        If IsDBNull(RS("tb2_H3148")) = False Then WW_HO(21) = RS("tb2_H3148")    'H26 特定入所者介護・予防サービス費 ②特定入所者介護費
                        If IsDBNull(RS("tb2_H3149")) = False Then WW_HO(22) = RS("tb2_H3149")    'H27 特定入所者介護・予防サービス費 ②特定入所者介護費
                        If IsDBNull(RS("tb2_H4141")) = False Then WW_HO(23) = RS("tb2_H4141")    'H28 特定入所者介護・予防サービス費 ②特定入所者介護予防費
                        If IsDBNull(RS("tb2_H4142")) = False Then WW_HO(24) = RS("tb2_H4142")    'H29 特定入所者介護・予防サービス費 ②特定入所者介護予防費
                        If IsDBNull(RS("tb2_H4143")) = False Then WW_HO(25) = RS("tb2_H4143")    'H30 特定入所者介護・予防サービス費 ②特定入所者介護予防費
                        If IsDBNull(RS("tb2_H4144")) = False Then WW_HO(26) = RS("tb2_H4144")    'H31 特定入所者介護・予防サービス費 ②特定入所者介護予防費
                        If IsDBNull(RS("tb2_H4145")) = False Then WW_HO(27) = RS("tb2_H4145")    'H32 特定入所者介護・予防サービス費 ②特定入所者介護予防費
                        If IsDBNull(RS("tb2_H4148")) = False Then WW_HO(28) = RS("tb2_H4148")    'H35 特定入所者介護・予防サービス費 ②特定入所者介護予防費
                        If IsDBNull(RS("tb2_H4149")) = False Then WW_HO(29) = RS("tb2_H4149")    'H36 特定入所者介護・予防サービス費 ②特定入所者介護予防費
                    End If
                    ' Val parses each buffered string to a Double, which is converted implicitly
                    ' to Decimal; parsing stops at the first non-numeric character, so text that
                    ' does not start with a number yields 0 instead of raising an error.
                    Dim WW_TmpA01 As Decimal = Val(WW_HO(0))                  'A01 償還給付の額№１
                    Dim WW_TmpA02 As Decimal = Val(WW_HO(1))                  'A02 償還給付の額№２
                    Dim WW_TmpA03 As Decimal = Val(WW_HO(2))                  'A03 償還給付の額№３
                    Dim WW_TmpA04 As Decimal = Val(WW_HO(3))                  'A04 償還給付の額№４
                    Dim WW_TmpA05 As Decimal = Val(WW_HO(4))                  'A05 償還給付の額№５
                    Dim WW_TmpA06 As Decimal = Val(WW_HO(5))                  'A06 償還給付の額№６
                    Dim WW_TmpA08 As Decimal = Val(WW_HO(6))                  'A08 償還給付の額№８
                    Dim WW_TmpA09 As Decimal = Val(WW_HO(7))                  'A09 償還給付の額№９
                    Dim WW_TmpA10 As Decimal = Val(WW_HO(8))                  'A10 償還給付の額№１０
                    Dim WW_TmpA11 As Decimal = Val(WW_HO(9))                  'A11 償還給付の額№１１
                    Dim WW_TmpA12 As Decimal = Val(WW_HO(10))                 'A12 償還給付の額№１２
                    Dim WW_TmpA13 As Decimal = Val(WW_HO(11))                 'A13 償還給付の額№１３
                    Dim WW_TmpA14 As Decimal = Val(WW_HO(12))                 'A14 償還給付の額№１４
                    Dim WW_TmpA15 As Decimal = Val(WW_HO(13))                 'A15 償還給付の額№１５
                    Dim WW_TmpA17 As Decimal = Val(WW_HO(14))                 'A17 償還給付の額№１７
                    Dim WW_TmpA18 As Decimal = Val(WW_HO(15))                 'A18 償還給付の額№１８
                    Dim WW_TmpA19 As Decimal = Val(WW_HO(16))                 'A19 特定入所者介護費の額№１
                    Dim WW_TmpA20 As Decimal = Val(WW_HO(17))                 'A20 特定入所者介護費の額№２
                    Dim WW_TmpA21 As Decimal = Val(WW_HO(18))                 'A21 特定入所者介護費の額№３
                    Dim WW_TmpA22 As Decimal = Val(WW_HO(19))                 'A22 特定入所者介護費の額№４
                    Dim WW_TmpA23 As Decimal = Val(WW_HO(20))                 'A23 特定入所者介護費の額№５
                    Dim WW_TmpA26 As Decimal = Val(WW_HO(21))                 'A26 特定入所者介護費の額№６
                    Dim WW_TmpA27 As Decimal = Val(WW_HO(22))                 'A27 特定入所者介護費の額№７
                    Dim WW_TmpA28 As Decimal = Val(WW_HO(23))                 'A28 特定入所者介護予防費の額№１
                    Dim WW_TmpA29 As Decimal = Val(WW_HO(24))                 'A29 特定入所者介護予防費の額№２
                    Dim WW_TmpA30 As Decimal = Val(WW_HO(25))                 'A30 特定入所者介護予防費の額№３
                    Dim WW_TmpA31 As Decimal = Val(WW_HO(26))                 'A31 特定入所者介護予防費の額№４
                    Dim WW_TmpA32 As Decimal = Val(WW_HO(27))                 'A32 特定入所者介護予防費の額№５
                    Dim WW_TmpA35 As Decimal = Val(WW_HO(28))                 'A35 特定入所者介護予防費の額№６
                    Dim WW_TmpA36 As Decimal = Val(WW_HO(29))                 'A36 特定入所者介護予防費の額№７
                    '---------------------------------------------
                    ' 結果出力
                    '---------------------------------------------
                    OUTCNT = OUTCNT + 1
                    ' OUTCNT is incremented first, so this row is written at the new index. ReDim
                    ' Preserve may only grow the last dimension, so the 401 slots (0 to 400) stay
                    ' fixed and only the row count grows by one, keeping earlier rows.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    ' Slots 0 to 3 identify the row: year, notice month (an empty string when the
                    ' month is DBNull), prefecture code and insurer code.
                    HJERRW(0, OUTCNT) = RS("tb1_NENDO")
                    If IsDBNull(RS("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = RS("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = RS("tb1_TCD")            '都道府県コード
                    HJERRW(3, OUTCNT) = RS("tb1_HCD")            '保険者コード

                    ' Slots 4 and 5 hold the same values for every row this method writes: the
                    ' number 8 and the form label.
                    HJERRW(4, OUTCNT) = 8       '表
                    HJERRW(5, OUTCNT) = "様式第８－３"

                    ' Each check uses four slots spaced 80 apart: the code at k, A at k+80, B at
                    ' k+160 and the verdict at k+240. For EH83001, k = 6 gives 86, 166 and 246,
                    ' and EH83032 at k = 37 ends at slot 277. New checks must keep this spacing,
                    ' and codes must stay at or below slot 85 so the groups do not overlap.
                    HJERRW(6, OUTCNT) = "EH83001"
                    ' RS(...) + 0 yields a late-bound numeric result from the Object value. Val
                    ' turns it into a Double, which "#,0" rounds to a whole number with the
                    ' current culture's group separators, so 1234567 becomes "1,234,567".
                    HJERRW(86, OUTCNT) = Val(RS("tb1_H0021") + 0).ToString("#,0")           '「A列」
                    HJERRW(166, OUTCNT) = Val(WW_TmpA01).ToString("#,0")                    '「B列」
                    ' The verdict compares raw values, not the formatted text, so ○ requires exact
                    ' equality; with A = 10.4 and B = 10, both columns display "10" but the
                    ' verdict is ×.
                    HJERRW(246, OUTCNT) = If(RS("tb1_H0021") + 0 = WW_TmpA01, "○", "×")    '「C列」

                    HJERRW(7, OUTCNT) = "EH83002"
                    HJERRW(87, OUTCNT) = Val(RS("tb1_H0022") + 0).ToString("#,0")           '「A列」
                    HJERRW(167, OUTCNT) = Val(WW_TmpA02).ToString("#,0")                    '「B列」
                    HJERRW(247, OUTCNT) = If(RS("tb1_H0022") + 0 = WW_TmpA02, "○", "×")    '「C列」

                    HJERRW(8, OUTCNT) = "EH83003"
                    HJERRW(88, OUTCNT) = Val(RS("tb1_H0023") + 0).ToString("#,0")           '「A列」
                    HJERRW(168, OUTCNT) = Val(WW_TmpA03).ToString("#,0")                    '「B列」
                    HJERRW(248, OUTCNT) = If(RS("tb1_H0023") + 0 = WW_TmpA03, "○", "×")    '「C列」

                    HJERRW(9, OUTCNT) = "EH83004"
                    HJERRW(89, OUTCNT) = Val(RS("tb1_H0024") + 0).ToString("#,0")           '「A列」
                    HJERRW(169, OUTCNT) = Val(WW_TmpA04).ToString("#,0")                    '「B列」
                    HJERRW(249, OUTCNT) = If(RS("tb1_H0024") + 0 = WW_TmpA04, "○", "×")    '「C列」

                    HJERRW(10, OUTCNT) = "EH83005"
                    HJERRW(90, OUTCNT) = Val(RS("tb1_H0025") + 0).ToString("#,0")           '「A列」
                    HJERRW(170, OUTCNT) = Val(WW_TmpA05).ToString("#,0")                    '「B列」
                    HJERRW(250, OUTCNT) = If(RS("tb1_H0025") + 0 = WW_TmpA05, "○", "×")    '「C列」

                    HJERRW(11, OUTCNT) = "EH83006"
                    HJERRW(91, OUTCNT) = Val(RS("tb1_H0026") + 0).ToString("#,0")           '「A列」
                    HJERRW(171, OUTCNT) = Val(WW_TmpA06).ToString("#,0")                    '「B列」
                    HJERRW(251, OUTCNT) = If(RS("tb1_H0026") + 0 = WW_TmpA06, "○", "×")    '「C列」

                    HJERRW(12, OUTCNT) = "EH83007"
                    HJERRW(92, OUTCNT) = Val(RS("tb1_H0027") + 0).ToString("#,0")           '「A列」
                    ' No seventh tb2 column exists, so EH83007 pairs tb1 H0027 with WW_TmpA08 (tb2
                    ' H1148); the same shift occurs at EH83015 (H0047 with A17), EH83022 (H0087
                    ' with A26) and EH83029 (H0107 with A35).
                    HJERRW(172, OUTCNT) = Val(WW_TmpA08).ToString("#,0")                    '「B列」
                    HJERRW(252, OUTCNT) = If(RS("tb1_H0027") + 0 = WW_TmpA08, "○", "×")    '「C列」

                    HJERRW(13, OUTCNT) = "EH83008"
                    HJERRW(93, OUTCNT) = Val(RS("tb1_H0028") + 0).ToString("#,0")           '「A列」
                    HJERRW(173, OUTCNT) = Val(WW_TmpA09).ToString("#,0")                    '「B列」
                    HJERRW(253, OUTCNT) = If(RS("tb1_H0028") + 0 = WW_TmpA09, "○", "×")    '「C列」

                    HJERRW(14, OUTCNT) = "EH83009"
                    HJERRW(94, OUTCNT) = Val(RS("tb1_H0041") + 0).ToString("#,0")           '「A列」
                    HJERRW(174, OUTCNT) = Val(WW_TmpA10).ToString("#,0")                    '「B列」
                    HJERRW(254, OUTCNT) = If(RS("tb1_H0041") + 0 = WW_TmpA10, "○", "×")    '「C列」

                    HJERRW(15, OUTCNT) = "EH83010"
                    HJERRW(95, OUTCNT) = Val(RS("tb1_H0042") + 0).ToString("#,0")           '「A列」
                    HJERRW(175, OUTCNT) = Val(WW_TmpA11).ToString("#,0")                    '「B列」
                    HJERRW(255, OUTCNT) = If(RS("tb1_H0042") + 0 = WW_TmpA11, "○", "×")    '「C列」

                    HJERRW(16, OUTCNT) = "EH83011"
                    HJERRW(96, OUTCNT) = Val(RS("tb1_H0043") + 0).ToString("#,0")           '「A列」
                    HJERRW(176, OUTCNT) = Val(WW_TmpA12).ToString("#,0")                    '「B列」
                    HJERRW(256, OUTCNT) = If(RS("tb1_H0043") + 0 = WW_TmpA12, "○", "×")    '「C列」

                    HJERRW(17, OUTCNT) = "EH83012"
                    HJERRW(97, OUTCNT) = Val(RS("tb1_H0044") + 0).ToString("#,0")           '「A列」
                    HJERRW(177, OUTCNT) = Val(WW_TmpA13).ToString("#,0")                    '「B列」
                    HJERRW(257, OUTCNT) = If(RS("tb1_H0044") + 0 = WW_TmpA13, "○", "×")    '「C列」

                    HJERRW(18, OUTCNT) = "EH83013"
                    HJERRW(98, OUTCNT) = Val(RS("tb1_H0045") + 0).ToString("#,0")           '「A列」
                    HJERRW(178, OUTCNT) = Val(WW_TmpA14).ToString("#,0")                    '「B列」
                    HJERRW(258, OUTCNT) = If(RS("tb1_H0045") + 0 = WW_TmpA14, "○", "×")    '「C列」

                    HJERRW(19, OUTCNT) = "EH83014"
                    HJERRW(99, OUTCNT) = Val(RS("tb1_H0046") + 0).ToString("#,0")           '「A列」
                    HJERRW(179, OUTCNT) = Val(WW_TmpA15).ToString("#,0")                    '「B列」
                    HJERRW(259, OUTCNT) = If(RS("tb1_H0046") + 0 = WW_TmpA15, "○", "×")    '「C列」

                    HJERRW(20, OUTCNT) = "EH83015"
                    HJERRW(100, OUTCNT) = Val(RS("tb1_H0047") + 0).ToString("#,0")           '「A列」
                    HJERRW(180, OUTCNT) = Val(WW_TmpA17).ToString("#,0")                    '「B列」
                    HJERRW(260, OUTCNT) = If(RS("tb1_H0047") + 0 = WW_TmpA17, "○", "×")    '「C列」

                    HJERRW(21, OUTCNT) = "EH83016"
                    HJERRW(101, OUTCNT) = Val(RS("tb1_H0048") + 0).ToString("#,0")           '「A列」
                    HJERRW(181, OUTCNT) = Val(WW_TmpA18).ToString("#,0")                    '「B列」
                    HJERRW(261, OUTCNT) = If(RS("tb1_H0048") + 0 = WW_TmpA18, "○", "×")    '「C列」

                    HJERRW(22, OUTCNT) = "EH83017"
                    HJERRW(102, OUTCNT) = Val(RS("tb1_H0081") + 0).ToString("#,0")           '「A列」
                    ' From EH83017 on, tb1's H008x and H010x columns are checked against the H3
                    ' and H4 groups; tb1 H0086 and H0106 are not selected, so each side has seven
                    ' values per group.
                    HJERRW(182, OUTCNT) = Val(WW_TmpA19).ToString("#,0")                    '「B列」
                    HJERRW(262, OUTCNT) = If(RS("tb1_H0081") + 0 = WW_TmpA19, "○", "×")    '「C列」

                    HJERRW(23, OUTCNT) = "EH83018"
                    HJERRW(103, OUTCNT) = Val(RS("tb1_H0082") + 0).ToString("#,0")           '「A列」
                    HJERRW(183, OUTCNT) = Val(WW_TmpA20).ToString("#,0")                    '「B列」
                    HJERRW(263, OUTCNT) = If(RS("tb1_H0082") + 0 = WW_TmpA20, "○", "×")    '「C列」

                    HJERRW(24, OUTCNT) = "EH83019"
                    HJERRW(104, OUTCNT) = Val(RS("tb1_H0083") + 0).ToString("#,0")           '「A列」
                    HJERRW(184, OUTCNT) = Val(WW_TmpA21).ToString("#,0")                    '「B列」
                    HJERRW(264, OUTCNT) = If(RS("tb1_H0083") + 0 = WW_TmpA21, "○", "×")    '「C列」

                    HJERRW(25, OUTCNT) = "EH83020"
                    HJERRW(105, OUTCNT) = Val(RS("tb1_H0084") + 0).ToString("#,0")           '「A列」
                    HJERRW(185, OUTCNT) = Val(WW_TmpA22).ToString("#,0")                    '「B列」
                    HJERRW(265, OUTCNT) = If(RS("tb1_H0084") + 0 = WW_TmpA22, "○", "×")    '「C列」

                    HJERRW(26, OUTCNT) = "EH83021"
                    HJERRW(106, OUTCNT) = Val(RS("tb1_H0085") + 0).ToString("#,0")           '「A列」
                    HJERRW(186, OUTCNT) = Val(WW_TmpA23).ToString("#,0")                    '「B列」
                    HJERRW(266, OUTCNT) = If(RS("tb1_H0085") + 0 = WW_TmpA23, "○", "×")    '「C列」

                    HJERRW(27, OUTCNT) = "EH83022"
                    HJERRW(107, OUTCNT) = Val(RS("tb1_H0087") + 0).ToString("#,0")           '「A列」
                    HJERRW(187, OUTCNT) = Val(WW_TmpA26).ToString("#,0")                    '「B列」
                    HJERRW(267, OUTCNT) = If(RS("tb1_H0087") + 0 = WW_TmpA26, "○", "×")    '「C列」

                    HJERRW(28, OUTCNT) = "EH83023"
                    HJERRW(108, OUTCNT) = Val(RS("tb1_H0088") + 0).ToString("#,0")           '「A列」
                    HJERRW(188, OUTCNT) = Val(WW_TmpA27).ToString("#,0")                    '「B列」
                    HJERRW(268, OUTCNT) = If(RS("tb1_H0088") + 0 = WW_TmpA27, "○", "×")    '「C列」

                    HJERRW(29, OUTCNT) = "EH83024"
                    HJERRW(109, OUTCNT) = Val(RS("tb1_H0101") + 0).ToString("#,0")           '「A列」
                    HJERRW(189, OUTCNT) = Val(WW_TmpA28).ToString("#,0")                    '「B列」
                    HJERRW(269, OUTCNT) = If(RS("tb1_H0101") + 0 = WW_TmpA28, "○", "×")    '「C列」

                    HJERRW(30, OUTCNT) = "EH83025"
                    HJERRW(110, OUTCNT) = Val(RS("tb1_H0102") + 0).ToString("#,0")           '「A列」
                    HJERRW(190, OUTCNT) = Val(WW_TmpA29).ToString("#,0")                    '「B列」
                    HJERRW(270, OUTCNT) = If(RS("tb1_H0102") + 0 = WW_TmpA29, "○", "×")    '「C列」

                    HJERRW(31, OUTCNT) = "EH83026"
                    HJERRW(111, OUTCNT) = Val(RS("tb1_H0103") + 0).ToString("#,0")           '「A列」
                    HJERRW(191, OUTCNT) = Val(WW_TmpA30).ToString("#,0")                    '「B列」
                    HJERRW(271, OUTCNT) = If(RS("tb1_H0103") + 0 = WW_TmpA30, "○", "×")    '「C列」

                    HJERRW(32, OUTCNT) = "EH83027"
                    HJERRW(112, OUTCNT) = Val(RS("tb1_H0104") + 0).ToString("#,0")           '「A列」
                    HJERRW(192, OUTCNT) = Val(WW_TmpA31).ToString("#,0")                    '「B列」
                    HJERRW(272, OUTCNT) = If(RS("tb1_H0104") + 0 = WW_TmpA31, "○", "×")    '「C列」

                    HJERRW(33, OUTCNT) = "EH83028"
                    HJERRW(113, OUTCNT) = Val(RS("tb1_H0105") + 0).ToString("#,0")           '「A列」
                    HJERRW(193, OUTCNT) = Val(WW_TmpA32).ToString("#,0")                    '「B列」
                    HJERRW(273, OUTCNT) = If(RS("tb1_H0105") + 0 = WW_TmpA32, "○", "×")    '「C列」

                    HJERRW(34, OUTCNT) = "EH83029"
                    HJERRW(114, OUTCNT) = Val(RS("tb1_H0107") + 0).ToString("#,0")           '「A列」
                    HJERRW(194, OUTCNT) = Val(WW_TmpA35).ToString("#,0")                    '「B列」
                    HJERRW(274, OUTCNT) = If(RS("tb1_H0107") + 0 = WW_TmpA35, "○", "×")    '「C列」

                    HJERRW(35, OUTCNT) = "EH83030"
                    HJERRW(115, OUTCNT) = Val(RS("tb1_H0108") + 0).ToString("#,0")           '「A列」
                    HJERRW(195, OUTCNT) = Val(WW_TmpA36).ToString("#,0")                    '「B列」
                    HJERRW(275, OUTCNT) = If(RS("tb1_H0108") + 0 = WW_TmpA36, "○", "×")    '「C列」

                    HJERRW(36, OUTCNT) = "EH83031"
                    ' EH83031 and EH83032 check tb1 against itself, with H0191 (or H0192) as A and
                    ' the sum of four tb1 columns as B. For example, H0061 = 100, H0121 = 200,
                    ' H0151 = 0 and H0181 = 50 give B = 350, and an H0191 of 350 gives ○.
                    HJERRW(116, OUTCNT) = Val(RS("tb1_H0191") + 0).ToString("#,0")                                                                                                                                  '「A列」
                    ' This sum is computed again in the verdict line rather than reused, so a
                    ' change to the summed columns must be made in both lines.
                    HJERRW(196, OUTCNT) = Val(RS("tb1_H0061") + RS("tb1_H0121") + RS("tb1_H0151") + RS("tb1_H0181") + 0).ToString("#,0")                                                                            '「B列」
                    HJERRW(276, OUTCNT) = If(RS("tb1_H0191") + 0 = RS("tb1_H0061") + RS("tb1_H0121") + RS("tb1_H0151") + RS("tb1_H0181") + 0, "○", "×")                                                           '「C列」

                    HJERRW(37, OUTCNT) = "EH83032"
                    ' Same scheme as EH83031, using the second column of each family: H0192
                    ' against H0062 + H0122 + H0152 + H0182.
                    HJERRW(117, OUTCNT) = Val(RS("tb1_H0192") + 0).ToString("#,0")                                                                                                  '「A列」
                    HJERRW(197, OUTCNT) = Val(RS("tb1_H0062") + RS("tb1_H0122") + RS("tb1_H0152") + RS("tb1_H0182") + 0).ToString("#,0")                                                                '「B列」
                    HJERRW(277, OUTCNT) = If(RS("tb1_H0192") + 0 = RS("tb1_H0062") + RS("tb1_H0122") + RS("tb1_H0152") + RS("tb1_H0182") + 0, "○", "×")                                           '「C列」

                End While

            End If

            ' Disposing and clearing RS here on the normal path means the Finally test finds
            ' Nothing and does not dispose a second time.
            RS.Dispose()
            RS = Nothing

        Catch ex As Exception
            ' The message is prefixed with the method name and the original exception is kept as
            ' InnerException. Rows and OUTCNT increments made before the failure remain in HJERRW.
            Throw New Exception("H0803CHK " + ex.Message, ex)
        Finally
            ' RS is still set here only when the Try ended before the normal disposal, such as on
            ' an exception.
            If (Not RS Is Nothing) Then
                RS.Dispose()
            End If
        End Try

        ' Returns True whenever the loop completes, whatever the ○/× verdicts are; mismatches are
        ' reported only through the verdict slots in HJERRW.
        H0803CHK = True

    End Function

End Class
