' Cross-checks the totals in HENY10114 for one year and prefecture code against the breakdown
' figures in HENY101F42, and appends one result column per selected insurer row to the shared
' HJERRW array. A single query chooses insurers either by the one current insurer number (g選択 = 0)
' or by those flagged SEL = 1 in 保険者マスタ (g選択 = 1), and keeps only HCD values from 300 to 887. For
' each row read, thirty tb2 figures are gathered into OKN, converted with Val, and paired with the
' matching tb1 totals. Two further checks compare tb1 totals against sums of other tb1 columns.
' OUTCNT is advanced before each write, so new columns land after any that earlier calls already
' placed in HJERRW.
Imports System.Data.Odbc

Partial Public Class ClsCheck

    ''' <summary>
    ''' チェック処理   点検（国保変換用(共同処理))  保険者、広域者選択への切り替え(MATCHING、PRINT)
    ''' </summary>
    ''' <param name="g選択">'保険者=0 広域=1</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function H0904CHK(ByVal g選択 As Integer) As Boolean

        ' The reader is declared outside the Try so that the Finally block can still reach it and
        ' dispose it when an exception interrupts reading.
        Dim dbReader As OdbcDataReader = Nothing
        Dim strSQL As String
        Dim w_NENDO As Date

        strSQL = ""
        ' Every selected column gets a tb1_ or tb2_ alias, and the reading code below looks values
        ' up only by those alias names, so renaming a column here requires the same change in
        ' every dbReader lookup.
        strSQL = "SELECT "
        strSQL = strSQL & " tb1.NENDO As tb1_NENDO"
        strSQL = strSQL & ", tb1.TUKI As tb1_TUKI"
        strSQL = strSQL & ", tb1.TCD As tb1_TCD"
        strSQL = strSQL & ", tb1.HCD As tb1_HCD"
        strSQL = strSQL & ", tb1.H0021 As tb1_H0021"
        strSQL = strSQL & ", tb1.H0022 As tb1_H0022"
        strSQL = strSQL & ", tb1.H0023 As tb1_H0023"
        strSQL = strSQL & ", tb1.H0024 As tb1_H0024"
        strSQL = strSQL & ", tb1.H0025 As tb1_H0025"
        strSQL = strSQL & ", tb1.H0026 As tb1_H0026"
        strSQL = strSQL & ", tb1.H0027 As tb1_H0027"
        strSQL = strSQL & ", tb1.H0028 As tb1_H0028"
        strSQL = strSQL & ", tb1.H0041 As tb1_H0041"
        strSQL = strSQL & ", tb1.H0042 As tb1_H0042"
        strSQL = strSQL & ", tb1.H0043 As tb1_H0043"
        strSQL = strSQL & ", tb1.H0044 As tb1_H0044"
        strSQL = strSQL & ", tb1.H0045 As tb1_H0045"
        strSQL = strSQL & ", tb1.H0046 As tb1_H0046"
        strSQL = strSQL & ", tb1.H0047 As tb1_H0047"
        strSQL = strSQL & ", tb1.H0048 As tb1_H0048"
        strSQL = strSQL & ", tb1.H0081 As tb1_H0081"
        strSQL = strSQL & ", tb1.H0082 As tb1_H0082"
        strSQL = strSQL & ", tb1.H0083 As tb1_H0083"
        strSQL = strSQL & ", tb1.H0084 As tb1_H0084"
        strSQL = strSQL & ", tb1.H0085 As tb1_H0085"
        strSQL = strSQL & ", tb1.H0087 As tb1_H0087"
        strSQL = strSQL & ", tb1.H0088 As tb1_H0088"
        strSQL = strSQL & ", tb1.H0101 As tb1_H0101"
        strSQL = strSQL & ", tb1.H0102 As tb1_H0102"
        strSQL = strSQL & ", tb1.H0103 As tb1_H0103"
        strSQL = strSQL & ", tb1.H0104 As tb1_H0104"
        strSQL = strSQL & ", tb1.H0105 As tb1_H0105"
        strSQL = strSQL & ", tb1.H0107 As tb1_H0107"
        strSQL = strSQL & ", tb1.H0108 As tb1_H0108"
        strSQL = strSQL & ", tb1.H0191 As tb1_H0191"
        strSQL = strSQL & ", tb1.H0061 As tb1_H0061"
        strSQL = strSQL & ", tb1.H0121 As tb1_H0121"
        strSQL = strSQL & ", tb1.H0151 As tb1_H0151"
        strSQL = strSQL & ", tb1.H0181 As tb1_H0181"
        strSQL = strSQL & ", tb1.H0192 As tb1_H0192"
        strSQL = strSQL & ", tb1.H0062 As tb1_H0062"
        strSQL = strSQL & ", tb1.H0122 As tb1_H0122"
        strSQL = strSQL & ", tb1.H0152 As tb1_H0152"
        strSQL = strSQL & ", tb1.H0182 As tb1_H0182"

        ' The tb2 columns form four groups, H11xx, H21xx, H31xx and H41xx. The first two groups
        ' have eight columns each (41 to 46, 48, 49) and the last two have seven (no 46), which
        ' gives the thirty values later held in OKN(0) to OKN(29) in exactly this order.
        strSQL = strSQL & ", tb2.H1141 As tb2_H1141"
        strSQL = strSQL & ", tb2.H1142 As tb2_H1142"
        strSQL = strSQL & ", tb2.H1143 As tb2_H1143"
        strSQL = strSQL & ", tb2.H1144 As tb2_H1144"
        strSQL = strSQL & ", tb2.H1145 As tb2_H1145"
        strSQL = strSQL & ", tb2.H1146 As tb2_H1146"
        strSQL = strSQL & ", tb2.H1148 As tb2_H1148"
        strSQL = strSQL & ", tb2.H1149 As tb2_H1149"
        strSQL = strSQL & ", tb2.H2141 As tb2_H2141"
        strSQL = strSQL & ", tb2.H2142 As tb2_H2142"
        strSQL = strSQL & ", tb2.H2143 As tb2_H2143"
        strSQL = strSQL & ", tb2.H2144 As tb2_H2144"
        strSQL = strSQL & ", tb2.H2145 As tb2_H2145"
        strSQL = strSQL & ", tb2.H2146 As tb2_H2146"
        strSQL = strSQL & ", tb2.H2148 As tb2_H2148"
        strSQL = strSQL & ", tb2.H2149 As tb2_H2149"
        strSQL = strSQL & ", tb2.H3141 As tb2_H3141"
        strSQL = strSQL & ", tb2.H3142 As tb2_H3142"
        strSQL = strSQL & ", tb2.H3143 As tb2_H3143"
        strSQL = strSQL & ", tb2.H3144 As tb2_H3144"
        strSQL = strSQL & ", tb2.H3145 As tb2_H3145"
        strSQL = strSQL & ", tb2.H3148 As tb2_H3148"
        strSQL = strSQL & ", tb2.H3149 As tb2_H3149"
        strSQL = strSQL & ", tb2.H4141 As tb2_H4141"
        strSQL = strSQL & ", tb2.H4142 As tb2_H4142"
        strSQL = strSQL & ", tb2.H4143 As tb2_H4143"
        strSQL = strSQL & ", tb2.H4144 As tb2_H4144"
        strSQL = strSQL & ", tb2.H4145 As tb2_H4145"
        strSQL = strSQL & ", tb2.H4148 As tb2_H4148"
        strSQL = strSQL & ", tb2.H4149 As tb2_H4149"


        ' The LEFT JOIN keeps every qualifying tb1 row even when HENY101F42 has no partner; in
        ' that case all tb2 columns come back NULL.
        strSQL = strSQL & " FROM HENY10114 As tb1 "
        strSQL = strSQL & " LEFT JOIN HENY101F42 As tb2"
        ' Rows are joined on year, prefecture and insurer only, not on TUKI, so each tb1 row
        ' appears once for every HENY101F42 row sharing those three keys.
        strSQL = strSQL & " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"

        ' Filter values are pasted straight into the SQL text: the year is quoted as a string,
        ' while the prefecture and insurer numbers are inserted unquoted as numbers.
        strSQL = strSQL & " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND "
        strSQL = strSQL & "tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " AND ("
        ' AND binds tighter than OR, so the condition reads (HCD = current insurer AND g選択 = 0) OR
        ' (SEL = 1 AND g選択 = 1). With g選択 = 0 the text contains "0=0" and "0=1", so only the first
        ' branch can hold; with g選択 = 1 it contains "1=0" and "1=1", so only the master flag
        ' decides.
        strSQL = strSQL & "(tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " AND " & g選択 & "=0 OR "
        ' The subquery looks up the insurer's SEL flag in 保険者マスタ by prefecture and insurer. If no
        ' master row exists it yields NULL, which never equals 1, so that insurer is left out in
        ' g選択 = 1 mode.
        strSQL = strSQL & "(select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)"

        ' BETWEEN is inclusive, so insurers 300 and 887 themselves are checked; this range applies
        ' in both selection modes.
        strSQL = strSQL & ") AND tb1.HCD between 300 AND 887 "

        ' The return value set here is replaced by the final Return True. Callers therefore
        ' receive True whenever the method finishes, and failures reach them only as exceptions.
        H0904CHK = False

        Try

            dbReader = dbj.ExecuteSql2(strSQL)


            ' When nothing matches, no column is appended, OUTCNT stays unchanged and the method
            ' still returns True.
            If dbReader.HasRows Then

                While dbReader.Read()

                    w_NENDO = dbReader("tb1_NENDO")

                    ' OKN has 31 slots, and each is preset to "0" before the row's values are
                    ' copied in. A tb2 value that is NULL therefore takes part in the comparison
                    ' as zero, not as a leftover from the previous row.
                    Dim OKN(30) As String
                    For i As Integer = 0 To 30
                        OKN(i) = "0"
                    Next

                    If dbReader.HasRows Then

                        ' Each tb2 value is copied only when it is not NULL, which is exactly the
                        ' case the LEFT JOIN produces for an unmatched row. Otherwise the "0"
                        ' default stays in place, and assigning the field to a String slot
                        ' converts it to text implicitly.
                        If Not IsDBNull(dbReader("tb2_H1141")) Then
                            OKN(0) = dbReader("tb2_H1141")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1142")) Then
                            OKN(1) = dbReader("tb2_H1142")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1143")) Then
                            OKN(2) = dbReader("tb2_H1143")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1144")) Then
                            OKN(3) = dbReader("tb2_H1144")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1145")) Then
                            OKN(4) = dbReader("tb2_H1145")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1146")) Then
                            OKN(5) = dbReader("tb2_H1146")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1148")) Then
                            OKN(6) = dbReader("tb2_H1148")
                        End If
                        If Not IsDBNull(dbReader("tb2_H1149")) Then
                            OKN(7) = dbReader("tb2_H1149")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2141")) Then
                            OKN(8) = dbReader("tb2_H2141")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2142")) Then
                            OKN(9) = dbReader("tb2_H2142")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2143")) Then
                            OKN(10) = dbReader("tb2_H2143")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2144")) Then
                            OKN(11) = dbReader("tb2_H2144")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2145")) Then
                            OKN(12) = dbReader("tb2_H2145")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2146")) Then
                            OKN(13) = dbReader("tb2_H2146")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2148")) Then
                            OKN(14) = dbReader("tb2_H2148")
                        End If
                        If Not IsDBNull(dbReader("tb2_H2149")) Then
                            OKN(15) = dbReader("tb2_H2149")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3141")) Then
                            OKN(16) = dbReader("tb2_H3141")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3142")) Then
                            OKN(17) = dbReader("tb2_H3142")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3143")) Then
                            OKN(18) = dbReader("tb2_H3143")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3144")) Then
                            OKN(19) = dbReader("tb2_H3144")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3145")) Then
                            OKN(20) = dbReader("tb2_H3145")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3148")) Then
                            OKN(21) = dbReader("tb2_H3148")
                        End If
                        If Not IsDBNull(dbReader("tb2_H3149")) Then
                            OKN(22) = dbReader("tb2_H3149")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4141")) Then
                            OKN(23) = dbReader("tb2_H4141")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4142")) Then
                            OKN(24) = dbReader("tb2_H4142")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4143")) Then
                            OKN(25) = dbReader("tb2_H4143")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4144")) Then
                            OKN(26) = dbReader("tb2_H4144")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4145")) Then
                            OKN(27) = dbReader("tb2_H4145")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4148")) Then
                            OKN(28) = dbReader("tb2_H4148")
                        End If
                        If Not IsDBNull(dbReader("tb2_H4149")) Then
                            OKN(29) = dbReader("tb2_H4149")
                        End If

                    End If

                    ' Val parses only the leading numeric part of the text and returns 0 for an
                    ' empty or non-numeric string, so "1200" gives 1200 and "12a" gives 12. The
                    ' names map as shrt1 to OKN(0) and then shrt1N to OKN(N-1), for example shrt12
                    ' to OKN(1) and shrt130 to OKN(29).
                    Dim shrt1 As Decimal = Val(OKN(0))
                    Dim shrt12 As Decimal = Val(OKN(1))
                    Dim shrt13 As Decimal = Val(OKN(2))
                    Dim shrt14 As Decimal = Val(OKN(3))
                    Dim shrt15 As Decimal = Val(OKN(4))
                    Dim shrt16 As Decimal = Val(OKN(5))
                    Dim shrt17 As Decimal = Val(OKN(6))
                    Dim shrt18 As Decimal = Val(OKN(7))
                    Dim shrt19 As Decimal = Val(OKN(8))
                    Dim shrt110 As Decimal = Val(OKN(9))
                    Dim shrt111 As Decimal = Val(OKN(10))
                    Dim shrt112 As Decimal = Val(OKN(11))
                    Dim shrt113 As Decimal = Val(OKN(12))
                    Dim shrt114 As Decimal = Val(OKN(13))
                    Dim shrt115 As Decimal = Val(OKN(14))
                    Dim shrt116 As Decimal = Val(OKN(15))
                    Dim shrt117 As Decimal = Val(OKN(16))
                    Dim shrt118 As Decimal = Val(OKN(17))
                    Dim shrt119 As Decimal = Val(OKN(18))
                    Dim shrt120 As Decimal = Val(OKN(19))
                    Dim shrt121 As Decimal = Val(OKN(20))
                    Dim shrt122 As Decimal = Val(OKN(21))
                    Dim shrt123 As Decimal = Val(OKN(22))
                    Dim shrt124 As Decimal = Val(OKN(23))
                    Dim shrt125 As Decimal = Val(OKN(24))
                    Dim shrt126 As Decimal = Val(OKN(25))
                    Dim shrt127 As Decimal = Val(OKN(26))
                    Dim shrt128 As Decimal = Val(OKN(27))
                    Dim shrt129 As Decimal = Val(OKN(28))
                    Dim shrt130 As Decimal = Val(OKN(29))

                    '----------------------------------------------------------------------------------------------------------------------
                    OUTCNT = OUTCNT + 1
                    ' Each database row becomes one new column, numbered OUTCNT, and the counter
                    ' is raised before the array grows. ReDim Preserve may only change the last
                    ' dimension, so the first bound must remain 400 wherever else HJERRW is sized,
                    ' or this line fails at run time.
                    ReDim Preserve HJERRW(400, OUTCNT)

                    ' Rows 0 to 5 of each column hold header data: year, month, prefecture,
                    ' insurer, form number and form title.
                    HJERRW(0, OUTCNT) = dbReader("tb1_NENDO")
                    ' A NULL month is stored as an empty string. The year, prefecture and insurer
                    ' values are copied without a NULL test, because they are the join and filter
                    ' keys.
                    If Not IsDBNull(dbReader("tb1_TUKI")) Then
                        HJERRW(1, OUTCNT) = dbReader("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = dbReader("tb1_TCD")
                    HJERRW(3, OUTCNT) = dbReader("tb1_HCD")
                    HJERRW(4, OUTCNT) = 19 '19:【様式第９−４】
                    HJERRW(5, OUTCNT) = "様式第９－４"

                    ' Every check uses four rows spaced 80 apart: the check ID at row k (6 to 37),
                    ' the tb1 figure at k+80, the comparison figure at k+160 and the result mark
                    ' at k+240. For EH94001 these are rows 6, 86, 166 and 246.
                    HJERRW(6, OUTCNT) = "EH94001"
                    ' Adding 0 forces a numeric late-bound addition on the Object field, and Val
                    ' returns a Double. The "#,0" format then groups thousands and drops decimals,
                    ' so 1234567 is displayed as "1,234,567".
                    HJERRW(86, OUTCNT) = Val(dbReader("tb1_H0021") + 0).ToString("#,0") '(2)件数 人数 合計
                    HJERRW(166, OUTCNT) = Val(shrt1).ToString("#,0") '1.国
                    ' The mark is decided on the raw numbers, not on the formatted text. For
                    ' example, H0021 = 15 with shrt1 = 15 gives "○", while shrt1 = 14 gives "×".
                    HJERRW(246, OUTCNT) = If((dbReader("tb1_H0021") + 0) = shrt1, "○", "×")


                    HJERRW(7, OUTCNT) = "EH94002"
                    HJERRW(87, OUTCNT) = Val(dbReader("tb1_H0022") + 0).ToString("#,0") '(3)療養の給付と入院外時食事療養費 件数
                    HJERRW(167, OUTCNT) = Val(shrt12).ToString("#,0")
                    ' tb1 columns are paired with tb2 columns by position in their SELECT lists,
                    ' so H0022 is compared with H1142 through OKN(1). Reordering either list
                    ' silently changes which figures are compared.
                    HJERRW(247, OUTCNT) = If((dbReader("tb1_H0022") + 0) = shrt12, "○", "×")


                    HJERRW(8, OUTCNT) = "EH94003"
                    HJERRW(88, OUTCNT) = Val(dbReader("tb1_H0023") + 0).ToString("#,0") '（4）療養の給付と入院外時食事療養費 日数
                    HJERRW(168, OUTCNT) = Val(shrt13).ToString("#,0")
                    HJERRW(248, OUTCNT) = If((dbReader("tb1_H0023") + 0) = shrt13, "○", "×")

                    HJERRW(9, OUTCNT) = "EH94004"
                    HJERRW(89, OUTCNT) = Val(dbReader("tb1_H0024") + 0).ToString("#,0") '（5）療養の給付と入院外時食事療養費 点数
                    HJERRW(169, OUTCNT) = Val(shrt14).ToString("#,0")
                    HJERRW(249, OUTCNT) = If((dbReader("tb1_H0024") + 0) = shrt14, "○", "×")

                    HJERRW(10, OUTCNT) = "EH94005"
                    ' H0025 and H0026 pair with H1145 and H1146, the fifth and sixth values of the
                    ' first tb2 group.
                    HJERRW(90, OUTCNT) = Val(dbReader("tb1_H0025") + 0).ToString("#,0") '（6）療養の給付と入院外時食事療養費 決定点数
                    HJERRW(170, OUTCNT) = Val(shrt15).ToString("#,0")
                    HJERRW(250, OUTCNT) = If((dbReader("tb1_H0025") + 0) = shrt15, "○", "×")

                    HJERRW(11, OUTCNT) = "EH94006"
                    HJERRW(91, OUTCNT) = Val(dbReader("tb1_H0026") + 0).ToString("#,0") '（7）療養の給付と入院外時食事療養費 決定額
                    HJERRW(171, OUTCNT) = Val(shrt16).ToString("#,0")
                    HJERRW(251, OUTCNT) = If((dbReader("tb1_H0026") + 0) = shrt16, "○", "×")

                    ' H0027 and H0028 pair with H1148 and H1149, which closes the first group of
                    ' eight tb2 values.
                    HJERRW(12, OUTCNT) = "EH94007"
                    HJERRW(92, OUTCNT) = Val(dbReader("tb1_H0027") + 0).ToString("#,0") '（8）入院時食事療養費（Ⅰ） 件数
                    HJERRW(172, OUTCNT) = Val(shrt17).ToString("#,0")
                    HJERRW(252, OUTCNT) = If((dbReader("tb1_H0027") + 0) = shrt17, "○", "×")

                    HJERRW(13, OUTCNT) = "EH94008"
                    HJERRW(93, OUTCNT) = Val(dbReader("tb1_H0028") + 0).ToString("#,0") '（9）入院時食事療養費（Ⅰ） 日数
                    HJERRW(173, OUTCNT) = Val(shrt18).ToString("#,0")
                    HJERRW(253, OUTCNT) = If((dbReader("tb1_H0028") + 0) = shrt18, "○", "×")

                    ' The H004x block of tb1 starts the second tb2 group, so EH94009 compares
                    ' H0041 with shrt19, which is OKN(8), taken from tb2_H2141.
                    HJERRW(14, OUTCNT) = "EH94009"
                    HJERRW(94, OUTCNT) = Val(dbReader("tb1_H0041") + 0).ToString("#,0") '（10）療養の給付 件数
                    HJERRW(174, OUTCNT) = Val(shrt19).ToString("#,0")
                    HJERRW(254, OUTCNT) = If((dbReader("tb1_H0041") + 0) = shrt19, "○", "×")

                    HJERRW(15, OUTCNT) = "EH94010"
                    HJERRW(95, OUTCNT) = Val(dbReader("tb1_H0042") + 0).ToString("#,0") '（11）療養の給付 日数
                    HJERRW(175, OUTCNT) = Val(shrt110).ToString("#,0")
                    HJERRW(255, OUTCNT) = If((dbReader("tb1_H0042") + 0) = shrt110, "○", "×")

                    HJERRW(16, OUTCNT) = "EH94011"
                    HJERRW(96, OUTCNT) = Val(dbReader("tb1_H0043") + 0).ToString("#,0") '（12）療養の給付 点数
                    HJERRW(176, OUTCNT) = Val(shrt111).ToString("#,0")
                    HJERRW(256, OUTCNT) = If((dbReader("tb1_H0043") + 0) = shrt111, "○", "×")

                    HJERRW(17, OUTCNT) = "EH94012"
                    HJERRW(97, OUTCNT) = Val(dbReader("tb1_H0044") + 0).ToString("#,0") '（13）療養の給付 決定点数
                    HJERRW(177, OUTCNT) = Val(shrt112).ToString("#,0")
                    HJERRW(257, OUTCNT) = If((dbReader("tb1_H0044") + 0) = shrt112, "○", "×")

                    HJERRW(18, OUTCNT) = "EH94013"
                    HJERRW(98, OUTCNT) = Val(dbReader("tb1_H0045") + 0).ToString("#,0") '（14）療養の給付 決定額
                    HJERRW(178, OUTCNT) = Val(shrt113).ToString("#,0")
                    HJERRW(258, OUTCNT) = If((dbReader("tb1_H0045") + 0) = shrt113, "○", "×")

                    HJERRW(19, OUTCNT) = "EH94014"
                    ' H0046 pairs with H2146 through shrt114 = OKN(13). This is the last check
                    ' that uses a "46" column, because the third and fourth tb2 groups have none.
                    HJERRW(99, OUTCNT) = Val(dbReader("tb1_H0046") + 0).ToString("#,0") '（15）訪問看護療養費 件数
                    HJERRW(179, OUTCNT) = Val(shrt114).ToString("#,0")
                    HJERRW(259, OUTCNT) = If((dbReader("tb1_H0046") + 0) = shrt114, "○", "×")

                    HJERRW(20, OUTCNT) = "EH94015"
                    HJERRW(100, OUTCNT) = Val(dbReader("tb1_H0047") + 0).ToString("#,0") '（16）訪問看護療養費 日数
                    HJERRW(180, OUTCNT) = Val(shrt115).ToString("#,0")
                    HJERRW(260, OUTCNT) = If((dbReader("tb1_H0047") + 0) = shrt115, "○", "×")

                    ' H0048 closes the second group: it is compared with H2149 through OKN(15).
                    HJERRW(21, OUTCNT) = "EH94016"
                    HJERRW(101, OUTCNT) = Val(dbReader("tb1_H0048") + 0).ToString("#,0") '（17）訪問看護療養費 金額
                    HJERRW(181, OUTCNT) = Val(shrt116).ToString("#,0")
                    HJERRW(261, OUTCNT) = If((dbReader("tb1_H0048") + 0) = shrt116, "○", "×")

                    ' The H008x block of tb1 maps onto the third tb2 group, so H0081 is compared
                    ' with H3141 through OKN(16).
                    HJERRW(22, OUTCNT) = "EH94017"
                    HJERRW(102, OUTCNT) = Val(dbReader("tb1_H0081") + 0).ToString("#,0") '（18）指定訪問看護療養費 件数
                    HJERRW(182, OUTCNT) = Val(shrt117).ToString("#,0")
                    HJERRW(262, OUTCNT) = If((dbReader("tb1_H0081") + 0) = shrt117, "○", "×")

                    HJERRW(23, OUTCNT) = "EH94018"
                    HJERRW(103, OUTCNT) = Val(dbReader("tb1_H0082") + 0).ToString("#,0") '（19）指定訪問看護療養費 日数
                    HJERRW(183, OUTCNT) = Val(shrt118).ToString("#,0")
                    HJERRW(263, OUTCNT) = If((dbReader("tb1_H0082") + 0) = shrt118, "○", "×")

                    HJERRW(24, OUTCNT) = "EH94019"
                    HJERRW(104, OUTCNT) = Val(dbReader("tb1_H0083") + 0).ToString("#,0") '（20）指定訪問看護療養費 金額
                    HJERRW(184, OUTCNT) = Val(shrt119).ToString("#,0")
                    HJERRW(264, OUTCNT) = If((dbReader("tb1_H0083") + 0) = shrt119, "○", "×")

                    HJERRW(25, OUTCNT) = "EH94020"
                    HJERRW(105, OUTCNT) = Val(dbReader("tb1_H0084") + 0).ToString("#,0") '（21）移送費 件数
                    HJERRW(185, OUTCNT) = Val(shrt120).ToString("#,0")
                    HJERRW(265, OUTCNT) = If((dbReader("tb1_H0084") + 0) = shrt120, "○", "×")

                    HJERRW(26, OUTCNT) = "EH94021"
                    HJERRW(106, OUTCNT) = Val(dbReader("tb1_H0085") + 0).ToString("#,0") '（22）移送費 金額
                    HJERRW(186, OUTCNT) = Val(shrt121).ToString("#,0")
                    HJERRW(266, OUTCNT) = If((dbReader("tb1_H0085") + 0) = shrt121, "○", "×")

                    ' H0087 skips to H3148 (OKN(21)) because the third group has no H3146 column,
                    ' and H0088 then pairs with H3149.
                    HJERRW(27, OUTCNT) = "EH94022"
                    HJERRW(107, OUTCNT) = Val(dbReader("tb1_H0087") + 0).ToString("#,0") '（23）高額療養費（Ⅰ） 件数
                    HJERRW(187, OUTCNT) = Val(shrt122).ToString("#,0")
                    HJERRW(267, OUTCNT) = If((dbReader("tb1_H0087") + 0) = shrt122, "○", "×")

                    HJERRW(28, OUTCNT) = "EH94023"
                    HJERRW(108, OUTCNT) = Val(dbReader("tb1_H0088") + 0).ToString("#,0") '（24）高額療養費（Ⅰ） 金額
                    HJERRW(188, OUTCNT) = Val(shrt123).ToString("#,0")
                    HJERRW(268, OUTCNT) = If((dbReader("tb1_H0088") + 0) = shrt123, "○", "×")

                    ' The H010x block maps onto the fourth tb2 group, starting with H0101 against
                    ' H4141 through OKN(23).
                    HJERRW(29, OUTCNT) = "EH94024"
                    HJERRW(109, OUTCNT) = Val(dbReader("tb1_H0101") + 0).ToString("#,0") '（25）特定疾病療養費 件数
                    HJERRW(189, OUTCNT) = Val(shrt124).ToString("#,0")
                    HJERRW(269, OUTCNT) = If((dbReader("tb1_H0101") + 0) = shrt124, "○", "×")

                    HJERRW(30, OUTCNT) = "EH94025"
                    HJERRW(110, OUTCNT) = Val(dbReader("tb1_H0102") + 0).ToString("#,0") '（26）特定疾病療養費 日数
                    HJERRW(190, OUTCNT) = Val(shrt125).ToString("#,0")
                    HJERRW(270, OUTCNT) = If((dbReader("tb1_H0102") + 0) = shrt125, "○", "×")

                    HJERRW(31, OUTCNT) = "EH94026"
                    HJERRW(111, OUTCNT) = Val(dbReader("tb1_H0103") + 0).ToString("#,0") '（27）特定疾病療養費 金額
                    HJERRW(191, OUTCNT) = Val(shrt126).ToString("#,0")
                    HJERRW(271, OUTCNT) = If((dbReader("tb1_H0103") + 0) = shrt126, "○", "×")


                    ' H0104 and H0105 pair with H4144 and H4145, which are OKN(26) and OKN(27).
                    HJERRW(32, OUTCNT) = "EH94027"
                    HJERRW(112, OUTCNT) = Val(dbReader("tb1_H0104") + 0).ToString("#,0") '（28）高額療養費（Ⅱ） 件数
                    HJERRW(192, OUTCNT) = Val(shrt127).ToString("#,0")
                    HJERRW(272, OUTCNT) = If((dbReader("tb1_H0104") + 0) = shrt127, "○", "×")

                    HJERRW(33, OUTCNT) = "EH94028"
                    HJERRW(113, OUTCNT) = Val(dbReader("tb1_H0105") + 0).ToString("#,0") '（29）高額療養費（Ⅱ） 金額
                    HJERRW(193, OUTCNT) = Val(shrt128).ToString("#,0")
                    HJERRW(273, OUTCNT) = If((dbReader("tb1_H0105") + 0) = shrt128, "○", "×")

                    ' H0107 pairs with H4148 and, in the next check, H0108 pairs with H4149. These
                    ' are the last two tb2 comparisons, which use OKN(28) and OKN(29).
                    HJERRW(34, OUTCNT) = "EH94029"
                    HJERRW(114, OUTCNT) = Val(dbReader("tb1_H0107") + 0).ToString("#,0") '（30）高額療養費（現物給付） 件数
                    HJERRW(194, OUTCNT) = Val(shrt129).ToString("#,0")
                    HJERRW(274, OUTCNT) = If((dbReader("tb1_H0107") + 0) = shrt129, "○", "×")

                    HJERRW(35, OUTCNT) = "EH94030"
                    HJERRW(115, OUTCNT) = Val(dbReader("tb1_H0108") + 0).ToString("#,0") '（31）高額療養費（現物給付） 金額
                    HJERRW(195, OUTCNT) = Val(shrt130).ToString("#,0")
                    HJERRW(275, OUTCNT) = If((dbReader("tb1_H0108") + 0) = shrt130, "○", "×")


                    ' EH94031 does not use tb2 at all; it checks that the tb1 count total H0191
                    ' equals the sum of four other tb1 columns. For example, 2 + 3 + 0 + 5 = 10,
                    ' and H0191 = 10 gives "○".
                    HJERRW(36, OUTCNT) = "EH94031"
                    HJERRW(116, OUTCNT) = Val(dbReader("tb1_H0191") + 0).ToString("#,0") '（47）その他 件数 合計
                    ' The same four-column sum is written twice, once for display here and once in
                    ' the comparison below, so a change to the columns must be made in both
                    ' places.
                    HJERRW(196, OUTCNT) =
                        Val(dbReader("tb1_H0061") + dbReader("tb1_H0121") _
                            + dbReader("tb1_H0151") + dbReader("tb1_H0181") + 0).ToString("#,0")
                    HJERRW(276, OUTCNT) = If((dbReader("tb1_H0191") + 0) =
                                          (dbReader("tb1_H0061") + dbReader("tb1_H0121") _
                                           + dbReader("tb1_H0151") + dbReader("tb1_H0181") + 0), "○", "×")


                    ' EH94032 repeats the EH94031 pattern for day totals: H0192 against H0062 +
                    ' H0122 + H0152 + H0182, all read from tb1.
                    HJERRW(37, OUTCNT) = "EH94032"
                    HJERRW(117, OUTCNT) = Val(dbReader("tb1_H0192") + 0).ToString("#,0") '（48）その他 日数 合計
                    HJERRW(197, OUTCNT) =
                        Val(dbReader("tb1_H0062") + dbReader("tb1_H0122") _
                            + dbReader("tb1_H0152") + dbReader("tb1_H0182") + 0).ToString("#,0")
                    ' As in EH94031, the comparison repeats the sum shown in row 197 and must be
                    ' kept in step with it.
                    HJERRW(277, OUTCNT) = If((dbReader("tb1_H0192") + 0) =
                                          (dbReader("tb1_H0062") + dbReader("tb1_H0122") _
                                           + dbReader("tb1_H0152") + dbReader("tb1_H0182") + 0), "○", "×")

                End While

            End If

            ' The reader is disposed and set to Nothing on the normal path, so the Finally block
            ' sees Nothing and does not dispose it a second time.
            dbReader.Dispose()
            dbReader = Nothing

        Catch ex As Exception
            ' The method name is added to the message and the original exception is kept as the
            ' inner exception, so a failure reaches the caller as an exception rather than as a
            ' False result.
            Throw New Exception("H0904CHK " & ex.Message, ex)

        Finally
            ' The reader is still set here only when an exception interrupted reading, so this is
            ' where it is released on the failure path.
            If dbReader IsNot Nothing Then
                dbReader.Dispose()
            End If
        End Try

        ' The method returns True once every selected row has been written into HJERRW, whether or
        ' not any mark is "×". Results are read from the array, not from this return value.
        Return True

    End Function

End Class
