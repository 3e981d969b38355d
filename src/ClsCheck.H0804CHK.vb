' Cross-checks figures for one year and prefecture: each HENY0914 row is joined to the HENY09F42
' row with the same NENDO, TCD and HCD, and 32 pairs of values are compared. Thirty pairs set a
' HENY0914 column against a HENY09F42 column; the last two set a HENY0914 column against the sum
' of four other HENY0914 columns. Each source row becomes one new column of the shared
' two-dimensional HJERRW at index OUTCNT. That column holds the check codes, both values formatted
' and a ○ or × verdict. gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must be set before the call, and
' results are appended after whatever HJERRW already holds.
Imports SELNETIX.ClsComFunc


Partial Public Class ClsCheck

    '健診実績結果
    Public Function H0804CHK(ByVal g選択 As Integer) As Boolean
        ' Declared outside the Try so the Finally block can still reach the reader and dispose it
        ' if reading fails partway.
        Dim RS As System.Data.Odbc.OdbcDataReader = Nothing
        Dim SQL1 As String = ""

        ' Every selected column gets an alias prefixed tb1_ or tb2_, and the reader is indexed
        ' only by those aliases below, so a column added or renamed here must be read under the
        ' same alias.
        SQL1 = "SELECT "
        SQL1 = SQL1 & " tb1.NENDO As tb1_NENDO"
        SQL1 = SQL1 & ", tb1.TUKI As tb1_TUKI"
        SQL1 = SQL1 & ", tb1.TCD As tb1_TCD"
        SQL1 = SQL1 & ", tb1.HCD As tb1_HCD"
        SQL1 = SQL1 & ", tb1.H0021 As tb1_H0021"
        SQL1 = SQL1 & ", tb1.H0022 As tb1_H0022"
        SQL1 = SQL1 & ", tb1.H0023 As tb1_H0023"
        SQL1 = SQL1 & ", tb1.H0024 As tb1_H0024"
        SQL1 = SQL1 & ", tb1.H0025 As tb1_H0025"
        SQL1 = SQL1 & ", tb1.H0026 As tb1_H0026"
        SQL1 = SQL1 & ", tb1.H0027 As tb1_H0027"
        SQL1 = SQL1 & ", tb1.H0028 As tb1_H0028"
        SQL1 = SQL1 & ", tb1.H0041 As tb1_H0041"
        SQL1 = SQL1 & ", tb1.H0042 As tb1_H0042"
        SQL1 = SQL1 & ", tb1.H0043 As tb1_H0043"
        SQL1 = SQL1 & ", tb1.H0044 As tb1_H0044"
        SQL1 = SQL1 & ", tb1.H0045 As tb1_H0045"
        SQL1 = SQL1 & ", tb1.H0046 As tb1_H0046"
        SQL1 = SQL1 & ", tb1.H0047 As tb1_H0047"
        SQL1 = SQL1 & ", tb1.H0048 As tb1_H0048"
        SQL1 = SQL1 & ", tb1.H0081 As tb1_H0081"
        SQL1 = SQL1 & ", tb1.H0082 As tb1_H0082"
        SQL1 = SQL1 & ", tb1.H0083 As tb1_H0083"
        SQL1 = SQL1 & ", tb1.H0084 As tb1_H0084"
        SQL1 = SQL1 & ", tb1.H0085 As tb1_H0085"
        SQL1 = SQL1 & ", tb1.H0087 As tb1_H0087"
        SQL1 = SQL1 & ", tb1.H0088 As tb1_H0088"
        SQL1 = SQL1 & ", tb1.H0101 As tb1_H0101"
        SQL1 = SQL1 & ", tb1.H0102 As tb1_H0102"
        SQL1 = SQL1 & ", tb1.H0103 As tb1_H0103"
        SQL1 = SQL1 & ", tb1.H0104 As tb1_H0104"
        SQL1 = SQL1 & ", tb1.H0105 As tb1_H0105"
        SQL1 = SQL1 & ", tb1.H0107 As tb1_H0107"
        SQL1 = SQL1 & ", tb1.H0108 As tb1_H0108"
        SQL1 = SQL1 & ", tb1.H0191 As tb1_H0191"
        SQL1 = SQL1 & ", tb1.H0061 As tb1_H0061"
        SQL1 = SQL1 & ", tb1.H0121 As tb1_H0121"
        SQL1 = SQL1 & ", tb1.H0151 As tb1_H0151"
        SQL1 = SQL1 & ", tb1.H0181 As tb1_H0181"
        SQL1 = SQL1 & ", tb1.H0192 As tb1_H0192"
        SQL1 = SQL1 & ", tb1.H0062 As tb1_H0062"
        SQL1 = SQL1 & ", tb1.H0122 As tb1_H0122"
        SQL1 = SQL1 & ", tb1.H0152 As tb1_H0152"
        SQL1 = SQL1 & ", tb1.H0182 As tb1_H0182"
        ' These 30 HENY09F42 columns are copied in this order into k(0) to k(29), then into s19 to
        ' s48, and compared one to one with the HENY0914 columns in the same position: H1141 pairs
        ' with H0021 (EH84001) and H4149 with H0108 (EH84030).
        SQL1 = SQL1 & ", tb2.H1141 As tb2_H1141"
        SQL1 = SQL1 & ", tb2.H1142 As tb2_H1142"
        SQL1 = SQL1 & ", tb2.H1143 As tb2_H1143"
        SQL1 = SQL1 & ", tb2.H1144 As tb2_H1144"
        SQL1 = SQL1 & ", tb2.H1145 As tb2_H1145"
        SQL1 = SQL1 & ", tb2.H1146 As tb2_H1146"
        SQL1 = SQL1 & ", tb2.H1148 As tb2_H1148"
        SQL1 = SQL1 & ", tb2.H1149 As tb2_H1149"
        SQL1 = SQL1 & ", tb2.H2141 As tb2_H2141"
        SQL1 = SQL1 & ", tb2.H2142 As tb2_H2142"
        SQL1 = SQL1 & ", tb2.H2143 As tb2_H2143"
        SQL1 = SQL1 & ", tb2.H2144 As tb2_H2144"
        SQL1 = SQL1 & ", tb2.H2145 As tb2_H2145"
        SQL1 = SQL1 & ", tb2.H2146 As tb2_H2146"
        SQL1 = SQL1 & ", tb2.H2148 As tb2_H2148"
        SQL1 = SQL1 & ", tb2.H2149 As tb2_H2149"
        SQL1 = SQL1 & ", tb2.H3141 As tb2_H3141"
        SQL1 = SQL1 & ", tb2.H3142 As tb2_H3142"
        SQL1 = SQL1 & ", tb2.H3143 As tb2_H3143"
        SQL1 = SQL1 & ", tb2.H3144 As tb2_H3144"
        SQL1 = SQL1 & ", tb2.H3145 As tb2_H3145"
        SQL1 = SQL1 & ", tb2.H3148 As tb2_H3148"
        SQL1 = SQL1 & ", tb2.H3149 As tb2_H3149"
        SQL1 = SQL1 & ", tb2.H4141 As tb2_H4141"
        SQL1 = SQL1 & ", tb2.H4142 As tb2_H4142"
        SQL1 = SQL1 & ", tb2.H4143 As tb2_H4143"
        SQL1 = SQL1 & ", tb2.H4144 As tb2_H4144"
        SQL1 = SQL1 & ", tb2.H4145 As tb2_H4145"
        SQL1 = SQL1 & ", tb2.H4148 As tb2_H4148"
        SQL1 = SQL1 & ", tb2.H4149 As tb2_H4149"

        SQL1 = SQL1 & " FROM HENY0914 As tb1 "
        ' The LEFT JOIN keeps every HENY0914 row even when no HENY09F42 row matches; in that case
        ' all tb2 columns come back as DBNull and the comparison values stay at their "0" default.
        SQL1 = SQL1 & " LEFT JOIN HENY09F42 As tb2"
        SQL1 = SQL1 & " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"


        ' With g選択 = 0 only the insurer whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is taken. With g選択 = 1 every
        ' insurer whose SEL in 保険者マスタ is 1 for the same TCD and HCD is taken. Any other g選択 value
        ' makes both branches false and yields no rows. AND binds tighter than OR, so each branch
        ' pairs its own test with its own g選択 check. HCD is further limited to 1 through 887,
        ' since the literal 001 is read as the number 1. NENDO is compared as quoted text, TCD and
        ' HCD as numbers.
        SQL1 = SQL1 & " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 001 AND 887 "

        ' False is set first, but the Catch always throws, so a caller only ever sees True or an
        ' exception.
        H0804CHK = False
        Try
            ' The reader returned here is disposed by this method on both the normal and the
            ' failing path.
            RS = dbj.ExecuteSql2(SQL1)
            If RS.HasRows Then
                ' Each row read adds exactly one result column to HJERRW. An empty result leaves
                ' HJERRW and OUTCNT untouched and still returns True.
                While RS.Read
                    Dim dt As Date = RS("tb1_NENDO")
                    ' k has 31 slots (0 to 30), but only k(0) to k(29) receive values. Every slot
                    ' starts as "0", so a missing HENY09F42 value compares as zero.
                    Dim k(30) As String
                    For j = 0 To 30
                        k(j) = "0"
                    Next
                    ' Each HENY09F42 value replaces its "0" default only when it is not DBNull. An
                    ' unmatched row, or a single null column, therefore compares as 0 for that
                    ' check.
                    If RS.HasRows Then
                        If Not IsDBNull(RS("tb2_H1141")) Then k(0) = RS("tb2_H1141")
                        If Not IsDBNull(RS("tb2_H1142")) Then k(1) = RS("tb2_H1142")
                        If Not IsDBNull(RS("tb2_H1143")) Then k(2) = RS("tb2_H1143")
                        If Not IsDBNull(RS("tb2_H1144")) Then k(3) = RS("tb2_H1144")
                        If Not IsDBNull(RS("tb2_H1145")) Then k(4) = RS("tb2_H1145")
                        If Not IsDBNull(RS("tb2_H1146")) Then k(5) = RS("tb2_H1146")
                        If Not IsDBNull(RS("tb2_H1148")) Then k(6) = RS("tb2_H1148")
                        If Not IsDBNull(RS("tb2_H1149")) Then k(7) = RS("tb2_H1149")
                        If Not IsDBNull(RS("tb2_H2141")) Then k(8) = RS("tb2_H2141")
                        If Not IsDBNull(RS("tb2_H2142")) Then k(9) = RS("tb2_H2142")
                        If Not IsDBNull(RS("tb2_H2143")) Then k(10) = RS("tb2_H2143")
                        If Not IsDBNull(RS("tb2_H2144")) Then k(11) = RS("tb2_H2144")
                        If Not IsDBNull(RS("tb2_H2145")) Then k(12) = RS("tb2_H2145")
                        If Not IsDBNull(RS("tb2_H2146")) Then k(13) = RS("tb2_H2146")
                        If Not IsDBNull(RS("tb2_H2148")) Then k(14) = RS("tb2_H2148")
                        If Not IsDBNull(RS("tb2_H2149")) Then k(15) = RS("tb2_H2149")
                        If Not IsDBNull(RS("tb2_H3141")) Then k(16) = RS("tb2_H3141")
                        If Not IsDBNull(RS("tb2_H3142")) Then k(17) = RS("tb2_H3142")
                        If Not IsDBNull(RS("tb2_H3143")) Then k(18) = RS("tb2_H3143")
                        If Not IsDBNull(RS("tb2_H3144")) Then k(19) = RS("tb2_H3144")
                        If Not IsDBNull(RS("tb2_H3145")) Then k(20) = RS("tb2_H3145")
                        If Not IsDBNull(RS("tb2_H3148")) Then k(21) = RS("tb2_H3148")
                        If Not IsDBNull(RS("tb2_H3149")) Then k(22) = RS("tb2_H3149")
                        If Not IsDBNull(RS("tb2_H4141")) Then k(23) = RS("tb2_H4141")
                        If Not IsDBNull(RS("tb2_H4142")) Then k(24) = RS("tb2_H4142")
                        If Not IsDBNull(RS("tb2_H4143")) Then k(25) = RS("tb2_H4143")
                        If Not IsDBNull(RS("tb2_H4144")) Then k(26) = RS("tb2_H4144")
                        If Not IsDBNull(RS("tb2_H4145")) Then k(27) = RS("tb2_H4145")
                        If Not IsDBNull(RS("tb2_H4148")) Then k(28) = RS("tb2_H4148")
                        If Not IsDBNull(RS("tb2_H4149")) Then k(29) = RS("tb2_H4149")
                    End If
                    ' Val reads leading numeric characters and stops at the first character it
                    ' cannot parse, so "1234" gives 1234, "12a" gives 12 and text with no leading
                    ' digits gives 0. s19 to s48 correspond to k(0) to k(29) in order.
                    Dim s19 As Decimal = Val(k(0))
                    Dim s20 As Decimal = Val(k(1))
                    Dim s21 As Decimal = Val(k(2))
                    Dim s22 As Decimal = Val(k(3))
                    Dim s23 As Decimal = Val(k(4))
                    Dim s24 As Decimal = Val(k(5))
                    Dim s25 As Decimal = Val(k(6))
                    Dim s26 As Decimal = Val(k(7))
                    Dim s27 As Decimal = Val(k(8))
                    Dim s28 As Decimal = Val(k(9))
                    Dim s29 As Decimal = Val(k(10))
                    Dim s30 As Decimal = Val(k(11))
                    Dim s31 As Decimal = Val(k(12))
                    Dim s32 As Decimal = Val(k(13))
                    Dim s33 As Decimal = Val(k(14))
                    Dim s34 As Decimal = Val(k(15))
                    Dim s35 As Decimal = Val(k(16))
                    Dim s36 As Decimal = Val(k(17))
                    Dim s37 As Decimal = Val(k(18))
                    Dim s38 As Decimal = Val(k(19))
                    Dim s39 As Decimal = Val(k(20))
                    Dim s40 As Decimal = Val(k(21))
                    Dim s41 As Decimal = Val(k(22))
                    Dim s42 As Decimal = Val(k(23))
                    Dim s43 As Decimal = Val(k(24))
                    Dim s44 As Decimal = Val(k(25))
                    Dim s45 As Decimal = Val(k(26))
                    Dim s46 As Decimal = Val(k(27))
                    Dim s47 As Decimal = Val(k(28))
                    Dim s48 As Decimal = Val(k(29))

                    ' The row is written at the incremented value, so if OUTCNT was 5 before this
                    ' row, the row goes to column 6.
                    OUTCNT += 1
                    ' ReDim Preserve can only resize the last dimension. The first dimension
                    ' therefore stays fixed at 0 to 400, and the second grows to hold index OUTCNT
                    ' while keeping every earlier row.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    ' Slots 0 to 5 hold the row key and form identity: year, month, prefecture
                    ' code, insurer code, form number 10 and its label.
                    HJERRW(0, OUTCNT) = RS("tb1_NENDO") '年度
                    ' TUKI may be null in the table; an empty string is stored in that case so the
                    ' slot is never left unset for this row.
                    If Not IsDBNull(RS("tb1_TUKI")) Then HJERRW(1, OUTCNT) = RS("tb1_TUKI") Else HJERRW(1, OUTCNT) = ""     '抽出条件に使った月
                    HJERRW(2, OUTCNT) = RS("tb1_TCD")   '都道府県コード
                    HJERRW(3, OUTCNT) = RS("tb1_HCD")  '保険者コード
                    HJERRW(4, OUTCNT) = 10     '様式番号
                    HJERRW(5, OUTCNT) = "様式第８－４"     '様式番号

                    ' Each check uses four slots spaced 80 apart: the check code at slot n (6 to
                    ' 37), the HENY0914 value at n+80, the comparison value at n+160 and the
                    ' verdict at n+240. For EH84001, n is 6, giving slots 86, 166 and 246; for
                    ' EH84032, n is 37, giving 117, 197 and 277.
                    HJERRW(6, OUTCNT) = "EH84001"
                    ' "#,0" groups thousands and shows no decimals, so 1234567 is written as
                    ' "1,234,567".
                    HJERRW(86, OUTCNT) = Val(RS("tb1_H0021") + 0).ToString("#,0")
                    HJERRW(166, OUTCNT) = Val(s19).ToString("#,0")
                    ' The verdict is ○ when the two numbers are equal and × otherwise. The test
                    ' compares the numbers themselves, not the formatted text, so a HENY0914 value
                    ' of 1234 against an s19 of 1234 gives ○.
                    HJERRW(246, OUTCNT) = If(RS("tb1_H0021") + 0 = s19, "○", "×")

                    HJERRW(7, OUTCNT) = "EH84002"
                    HJERRW(87, OUTCNT) = Val(RS("tb1_H0022") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(s20).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(RS("tb1_H0022") + 0 = s20, "○", "×")

                    HJERRW(8, OUTCNT) = "EH84003"
                    HJERRW(88, OUTCNT) = Val(RS("tb1_H0023") + 0).ToString("#,0")
                    HJERRW(168, OUTCNT) = Val(s21).ToString("#,0")
                    HJERRW(248, OUTCNT) = If(RS("tb1_H0023") + 0 = s21, "○", "×")

                    HJERRW(9, OUTCNT) = "EH84004"
                    HJERRW(89, OUTCNT) = Val(RS("tb1_H0024") + 0).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val(s22).ToString("#,0")
                    HJERRW(249, OUTCNT) = If(RS("tb1_H0024") + 0 = s22, "○", "×")

                    HJERRW(10, OUTCNT) = "EH84005"
                    HJERRW(90, OUTCNT) = Val(RS("tb1_H0025") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(s23).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(RS("tb1_H0025") + 0 = s23, "○", "×")

                    HJERRW(11, OUTCNT) = "EH84006"
                    HJERRW(91, OUTCNT) = Val(RS("tb1_H0026") + 0).ToString("#,0")
                    HJERRW(171, OUTCNT) = Val(s24).ToString("#,0")
                    HJERRW(251, OUTCNT) = If(RS("tb1_H0026") + 0 = s24, "○", "×")

                    HJERRW(12, OUTCNT) = "EH84007"
                    HJERRW(92, OUTCNT) = Val(RS("tb1_H0027") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(s25).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(RS("tb1_H0027") + 0 = s25, "○", "×")

                    HJERRW(13, OUTCNT) = "EH84008"
                    HJERRW(93, OUTCNT) = Val(RS("tb1_H0028") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(s26).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(RS("tb1_H0028") + 0 = s26, "○", "×")

                    ' From EH84009 on, the HENY0914 side moves to the H004x group while the
                    ' HENY09F42 side moves to H2141 onward; each pair must stay in step with its
                    ' position in the SELECT list.
                    HJERRW(14, OUTCNT) = "EH84009"
                    HJERRW(94, OUTCNT) = Val(RS("tb1_H0041") + 0).ToString("#,0")
                    HJERRW(174, OUTCNT) = Val(s27).ToString("#,0")
                    HJERRW(254, OUTCNT) = If(RS("tb1_H0041") + 0 = s27, "○", "×")

                    HJERRW(15, OUTCNT) = "EH84010"
                    HJERRW(95, OUTCNT) = Val(RS("tb1_H0042") + 0).ToString("#,0")
                    HJERRW(175, OUTCNT) = Val(s28).ToString("#,0")
                    HJERRW(255, OUTCNT) = If(RS("tb1_H0042") + 0 = s28, "○", "×")

                    HJERRW(16, OUTCNT) = "EH84011"
                    HJERRW(96, OUTCNT) = Val(RS("tb1_H0043") + 0).ToString("#,0")
                    HJERRW(176, OUTCNT) = Val(s29).ToString("#,0")
                    HJERRW(256, OUTCNT) = If(RS("tb1_H0043") + 0 = s29, "○", "×")

                    HJERRW(17, OUTCNT) = "EH84012"
                    HJERRW(97, OUTCNT) = Val(RS("tb1_H0044") + 0).ToString("#,0")
                    HJERRW(177, OUTCNT) = Val(s30).ToString("#,0")
                    HJERRW(257, OUTCNT) = If(RS("tb1_H0044") + 0 = s30, "○", "×")

                    HJERRW(18, OUTCNT) = "EH84013"
                    HJERRW(98, OUTCNT) = Val(RS("tb1_H0045") + 0).ToString("#,0")
                    HJERRW(178, OUTCNT) = Val(s31).ToString("#,0")
                    HJERRW(258, OUTCNT) = If(RS("tb1_H0045") + 0 = s31, "○", "×")

                    HJERRW(19, OUTCNT) = "EH84014"
                    HJERRW(99, OUTCNT) = Val(RS("tb1_H0046") + 0).ToString("#,0")
                    HJERRW(179, OUTCNT) = Val(s32).ToString("#,0")
                    HJERRW(259, OUTCNT) = If(RS("tb1_H0046") + 0 = s32, "○", "×")

                    HJERRW(20, OUTCNT) = "EH84015"
                    HJERRW(100, OUTCNT) = Val(RS("tb1_H0047") + 0).ToString("#,0")
                    HJERRW(180, OUTCNT) = Val(s33).ToString("#,0")
                    HJERRW(260, OUTCNT) = If(RS("tb1_H0047") + 0 = s33, "○", "×")

                    HJERRW(21, OUTCNT) = "EH84016"
                    HJERRW(101, OUTCNT) = Val(RS("tb1_H0048") + 0).ToString("#,0")
                    HJERRW(181, OUTCNT) = Val(s34).ToString("#,0")
                    HJERRW(261, OUTCNT) = If(RS("tb1_H0048") + 0 = s34, "○", "×")

                    ' EH84017 starts the H008x group on the HENY0914 side, paired with s35, the
                    ' value of H3141.
                    HJERRW(22, OUTCNT) = "EH84017"
                    HJERRW(102, OUTCNT) = Val(RS("tb1_H0081") + 0).ToString("#,0")
                    HJERRW(182, OUTCNT) = Val(s35).ToString("#,0")
                    HJERRW(262, OUTCNT) = If(RS("tb1_H0081") + 0 = s35, "○", "×")

                    HJERRW(23, OUTCNT) = "EH84018"
                    HJERRW(103, OUTCNT) = Val(RS("tb1_H0082") + 0).ToString("#,0")
                    HJERRW(183, OUTCNT) = Val(s36).ToString("#,0")
                    HJERRW(263, OUTCNT) = If(RS("tb1_H0082") + 0 = s36, "○", "×")

                    HJERRW(24, OUTCNT) = "EH84019"
                    HJERRW(104, OUTCNT) = Val(RS("tb1_H0083") + 0).ToString("#,0")
                    HJERRW(184, OUTCNT) = Val(s37).ToString("#,0")
                    HJERRW(264, OUTCNT) = If(RS("tb1_H0083") + 0 = s37, "○", "×")

                    HJERRW(25, OUTCNT) = "EH84020"
                    HJERRW(105, OUTCNT) = Val(RS("tb1_H0084") + 0).ToString("#,0")
                    HJERRW(185, OUTCNT) = Val(s38).ToString("#,0")
                    HJERRW(265, OUTCNT) = If(RS("tb1_H0084") + 0 = s38, "○", "×")

                    HJERRW(26, OUTCNT) = "EH84021"
                    HJERRW(106, OUTCNT) = Val(RS("tb1_H0085") + 0).ToString("#,0")
                    HJERRW(186, OUTCNT) = Val(s39).ToString("#,0")
                    HJERRW(266, OUTCNT) = If(RS("tb1_H0085") + 0 = s39, "○", "×")

                    HJERRW(27, OUTCNT) = "EH84022"
                    HJERRW(107, OUTCNT) = Val(RS("tb1_H0087") + 0).ToString("#,0")
                    HJERRW(187, OUTCNT) = Val(s40).ToString("#,0")
                    HJERRW(267, OUTCNT) = If(RS("tb1_H0087") + 0 = s40, "○", "×")

                    HJERRW(28, OUTCNT) = "EH84023"
                    HJERRW(108, OUTCNT) = Val(RS("tb1_H0088") + 0).ToString("#,0")
                    HJERRW(188, OUTCNT) = Val(s41).ToString("#,0")
                    HJERRW(268, OUTCNT) = If(RS("tb1_H0088") + 0 = s41, "○", "×")

                    ' EH84024 starts the H010x group on the HENY0914 side, paired with s42, the
                    ' value of H4141.
                    HJERRW(29, OUTCNT) = "EH84024"
                    HJERRW(109, OUTCNT) = Val(RS("tb1_H0101") + 0).ToString("#,0")
                    HJERRW(189, OUTCNT) = Val(s42).ToString("#,0")
                    HJERRW(269, OUTCNT) = If(RS("tb1_H0101") + 0 = s42, "○", "×")

                    HJERRW(30, OUTCNT) = "EH84025"
                    HJERRW(110, OUTCNT) = Val(RS("tb1_H0102") + 0).ToString("#,0")
                    HJERRW(190, OUTCNT) = Val(s43).ToString("#,0")
                    HJERRW(270, OUTCNT) = If(RS("tb1_H0102") + 0 = s43, "○", "×")

                    HJERRW(31, OUTCNT) = "EH84026"
                    HJERRW(111, OUTCNT) = Val(RS("tb1_H0103") + 0).ToString("#,0")
                    HJERRW(191, OUTCNT) = Val(s44).ToString("#,0")
                    HJERRW(271, OUTCNT) = If(RS("tb1_H0103") + 0 = s44, "○", "×")

                    HJERRW(32, OUTCNT) = "EH84027"
                    HJERRW(112, OUTCNT) = Val(RS("tb1_H0104") + 0).ToString("#,0")
                    HJERRW(192, OUTCNT) = Val(s45).ToString("#,0")
                    HJERRW(272, OUTCNT) = If(RS("tb1_H0104") + 0 = s45, "○", "×")

                    HJERRW(33, OUTCNT) = "EH84028"
                    HJERRW(113, OUTCNT) = Val(RS("tb1_H0105") + 0).ToString("#,0")
                    HJERRW(193, OUTCNT) = Val(s46).ToString("#,0")
                    HJERRW(273, OUTCNT) = If(RS("tb1_H0105") + 0 = s46, "○", "×")

                    HJERRW(34, OUTCNT) = "EH84029"
                    HJERRW(114, OUTCNT) = Val(RS("tb1_H0107") + 0).ToString("#,0")
                    HJERRW(194, OUTCNT) = Val(s47).ToString("#,0")
                    HJERRW(274, OUTCNT) = If(RS("tb1_H0107") + 0 = s47, "○", "×")

                    ' EH84030 is the last one-to-one check and uses s48, the value of H4149.
                    HJERRW(35, OUTCNT) = "EH84030"
                    HJERRW(115, OUTCNT) = Val(RS("tb1_H0108") + 0).ToString("#,0")
                    HJERRW(195, OUTCNT) = Val(s48).ToString("#,0")
                    HJERRW(275, OUTCNT) = If(RS("tb1_H0108") + 0 = s48, "○", "×")

                    ' EH84031 and EH84032 check HENY0914 against itself. H0191 must equal H0061 +
                    ' H0121 + H0151 + H0181, and H0192 must equal H0062 + H0122 + H0152 + H0182.
                    ' For example, parts of 10, 20, 30 and 40 against a total of 100 give ○.
                    HJERRW(36, OUTCNT) = "EH84031"
                    HJERRW(116, OUTCNT) = Val(RS("tb1_H0191") + 0).ToString("#,0")
                    ' The four columns are added before Val, so the displayed comparison value is
                    ' their total, formatted once.
                    HJERRW(196, OUTCNT) = Val(RS("tb1_H0061") + RS("tb1_H0121") + RS("tb1_H0151") + RS("tb1_H0181") + 0).ToString("#,0")
                    ' The same sum is recomputed for the verdict, so the total shown in slot 196
                    ' and the value tested here come from the same four columns.
                    HJERRW(276, OUTCNT) = If(RS("tb1_H0191") + 0 = RS("tb1_H0061") + RS("tb1_H0121") + RS("tb1_H0151") + RS("tb1_H0181") + 0, "○", "×")

                    HJERRW(37, OUTCNT) = "EH84032"
                    HJERRW(117, OUTCNT) = Val(RS("tb1_H0192") + 0).ToString("#,0")
                    HJERRW(197, OUTCNT) = Val(RS("tb1_H0062") + RS("tb1_H0122") + RS("tb1_H0152") + RS("tb1_H0182") + 0).ToString("#,0")
                    HJERRW(277, OUTCNT) = If(RS("tb1_H0192") + 0 = RS("tb1_H0062") + RS("tb1_H0122") + RS("tb1_H0152") + RS("tb1_H0182") + 0, "○", "×")

                End While
            End If
            ' Disposing RS and setting it to Nothing here means the Finally block skips a second
            ' dispose on the normal path.
            RS.Dispose()
            RS = Nothing

        Catch ex As Exception
            ' Any failure, such as a query or conversion error, is rethrown with the method name
            ' prefixed to the message and the original kept as the inner exception. Rows already
            ' added to HJERRW, and the raised OUTCNT, stay in place.
            Throw New Exception("H0804CHK " + ex.Message, ex)
        Finally
            ' Only finds a live reader when an exception interrupted the Try block before the
            ' normal dispose.
            If RS IsNot Nothing Then RS.Dispose()
        End Try
        ' Reached only when the Try block completed, because the Catch always throws.
        H0804CHK = True
    End Function

End Class
