' Builds one query that joins a base table with a dozen related tables on year, prefecture code
' and insurer code, then checks each matched row field by field. Each row's joined values are
' copied into a string buffer with zero defaults, converted to Decimal totals, and compared with
' the figures reported in the base tables. Each row appends one record to the shared
' two-dimensional array HJERRW at the shared counter OUTCNT, holding keys, check codes, reported
' values, expected values and a ○/× result. The query filter reads the shared values gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, so they must be set before the call.
Imports System.Data.Odbc
Imports System.Math

Partial Public Class ClsCheck

    ''' <summary>
    ''' チェックリスト総括表（7-2）
    ''' </summary>
    ''' <param name="g選択"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function H0702CHK(ByVal g選択 As Integer) As Boolean

        Dim odr As OdbcDataReader = Nothing
        Dim strSQL As String = ""

        ' The select list reads tb1 and tb2 columns one to one and sums multi-part columns into
        ' single aliases. Under standard SQL arithmetic, a NULL in any operand makes the whole
        ' alias NULL, which the reader later treats as zero.
        strSQL = "SELECT "
        strSQL &= " tb1.NENDO As tb1_NENDO"
        strSQL &= ", tb1.TUKI As tb1_TUKI"
        strSQL &= ", tb1.TCD As tb1_TCD"
        strSQL &= ", tb1.HCD As tb1_HCD"
        strSQL &= ", tb1.H1181 As tb1_H1181"
        strSQL &= ", tb1.H1183 As tb1_H1183"
        strSQL &= ", tb1.H1022 As tb1_H1022"
        strSQL &= ", tb1.H1032 As tb1_H1032"
        ' The nine parts H104201 to H104209 come back as one ratio component, tb1_H1042, which the
        ' first ratio check adds to H1022 and H1032.
        strSQL &= ", tb1.H104201+tb1.H104202+tb1.H104203+tb1.H104204+tb1.H104205+tb1.H104206+tb1.H104207+tb1.H104208+tb1.H104209 As tb1_H1042"
        strSQL &= ", tb1.H1021 As tb1_H1021"
        strSQL &= ", tb1.H1031 As tb1_H1031"
        strSQL &= ", tb1.H1171 As tb1_H1171"
        strSQL &= ", tb1.H2181 As tb1_H2181"
        strSQL &= ", tb1.H2183 As tb1_H2183"
        strSQL &= ", tb1.H2022 As tb1_H2022"
        strSQL &= ", tb1.H2032 As tb1_H2032"
        strSQL &= ", tb1.H204201+tb1.H204202+tb1.H204203+tb1.H204204+tb1.H204205+tb1.H204206+tb1.H204207+tb1.H204208+tb1.H204209 As tb1_H2042"
        strSQL &= ", tb1.H2021 As tb1_H2021"
        strSQL &= ", tb1.H2031 As tb1_H2031"
        strSQL &= ", tb1.H2171 As tb1_H2171"
        strSQL &= ", tb2.H1191 As tb2_H1191"
        strSQL &= ", tb2.H2191 As tb2_H2191"
        strSQL &= ", tb2.H3181 As tb2_H3181"
        strSQL &= ", tb2.H3183 As tb2_H3183"
        strSQL &= ", tb2.H3191 As tb2_H3191"
        strSQL &= ", tb2.H3022 As tb2_H3022"
        strSQL &= ", tb2.H3032 As tb2_H3032"
        ' The tb2 groups H3042 and H4042 sum only seven parts (01 to 07), while the tb1 and tb6
        ' groups sum nine.
        strSQL &= ", tb2.H304201+tb2.H304202+tb2.H304203+tb2.H304204+tb2.H304205+tb2.H304206+tb2.H304207 As tb2_H3042"
        strSQL &= ", tb2.H3021 As tb2_H3021"
        strSQL &= ", tb2.H3031 As tb2_H3031"
        strSQL &= ", tb2.H3171 As tb2_H3171"
        strSQL &= ", tb2.H4181 As tb2_H4181"
        strSQL &= ", tb2.H4183 As tb2_H4183"
        strSQL &= ", tb2.H4191 As tb2_H4191"
        strSQL &= ", tb2.H4022 As tb2_H4022"
        strSQL &= ", tb2.H4032 As tb2_H4032"
        strSQL &= ", tb2.H404201+tb2.H404202+tb2.H404203+tb2.H404204+tb2.H404205+tb2.H404206+tb2.H404207 As tb2_H4042"
        strSQL &= ", tb2.H4021 As tb2_H4021"
        strSQL &= ", tb2.H4031 As tb2_H4031"
        strSQL &= ", tb2.H4171 As tb2_H4171"
        strSQL &= ", tb3.H0052 As tb3_H0052"
        strSQL &= ", tb3.H0074 As tb3_H0074"
        strSQL &= ", tb3.H0351 As tb3_H0351"
        strSQL &= ", tb3.H0112 As tb3_H0112"
        strSQL &= ", tb3.H0184 As tb3_H0184"
        strSQL &= ", tb3.H0352 As tb3_H0352"
        strSQL &= ", tb3.H0212 As tb3_H0212"
        strSQL &= ", tb3.H0284 As tb3_H0284"
        strSQL &= ", tb3.H0353 As tb3_H0353"
        strSQL &= ", tb3.H0292 As tb3_H0292"
        strSQL &= ", tb3.H0314 As tb3_H0314"
        strSQL &= ", tb3.H0354 As tb3_H0354"
        ' Each W alias is a net figure: three or five pairs, each a column minus its partner,
        ' added together. For example, H0011=100, H0014=30, H0071=50, H0074=10 and zeros elsewhere
        ' give 100-30+50-10 = 110.
        strSQL &= ", tb4.H0011-tb4.H0014+tb4.H0071-tb4.H0074+tb4.H0171-tb4.H0174 As tb4_H0011W"
        strSQL &= ", tb4.H0031-tb4.H0034+tb4.H0051-tb4.H0054+tb4.H0091-tb4.H0094+tb4.H0111-tb4.H0114+tb4.H0161-tb4.H0164 As tb4_H0031W"
        ' The net over four pairs (H1141-H1144 through H4141-H4144) is computed the same way for
        ' tb5, tb8, tb9, tb11 and tb13, each from its own table.
        strSQL &= ", tb5.H1141-tb5.H1144+tb5.H2141-tb5.H2144+tb5.H3141-tb5.H3144+tb5.H4141-tb5.H4144 As tb5_H1141W"
        strSQL &= ", tb6.H204201+tb6.H204202+tb6.H204203+tb6.H204204+tb6.H204205+tb6.H204206+tb6.H204207+tb6.H204208+tb6.H204209 As tb6_H2042"
        strSQL &= ", tb6.H2171 As tb6_H2171"
        strSQL &= ", tb7.H0011-tb7.H0014+tb7.H0071-tb7.H0074+tb7.H0171-tb7.H0174 As tb7_H0011W"
        strSQL &= ", tb7.H0031-tb7.H0034+tb7.H0051-tb7.H0054+tb7.H0091-tb7.H0094+tb7.H0111-tb7.H0114+tb7.H0161-tb7.H0164 As tb7_H0031W"
        strSQL &= ", tb8.H1141-tb8.H1144+tb8.H2141-tb8.H2144+tb8.H3141-tb8.H3144+tb8.H4141-tb8.H4144 As tb8_H1141W"
        strSQL &= ", tb9.H1141-tb9.H1144+tb9.H2141-tb9.H2144+tb9.H3141-tb9.H3144+tb9.H4141-tb9.H4144 As tb9_H1141W"
        strSQL &= ", tb10.H0011-tb10.H0014+tb10.H0071-tb10.H0074+tb10.H0171-tb10.H0174 As tb10_H0011W"
        strSQL &= ", tb10.H0031-tb10.H0034+tb10.H0051-tb10.H0054+tb10.H0091-tb10.H0094+tb10.H0111-tb10.H0114+tb10.H0161-tb10.H0164 As tb10_H0031W"
        strSQL &= ", tb11.H1141-tb11.H1144+tb11.H2141-tb11.H2144+tb11.H3141-tb11.H3144+tb11.H4141-tb11.H4144 As tb11_H1141W"
        strSQL &= ", tb12.H0011-tb12.H0014+tb12.H0071-tb12.H0074+tb12.H0171-tb12.H0174 As tb12_H0011W"
        strSQL &= ", tb12.H0031-tb12.H0034+tb12.H0051-tb12.H0054+tb12.H0091-tb12.H0094+tb12.H0111-tb12.H0114+tb12.H0161-tb12.H0164 As tb12_H0031W"
        strSQL &= ", tb13.H1141-tb13.H1144+tb13.H2141-tb13.H2144+tb13.H3141-tb13.H3144+tb13.H4141-tb13.H4144 As tb13_H1141W"
        ' tb1 drives the query, and each LEFT JOIN keeps the tb1 row even when the related table
        ' has no matching year, TCD and HCD. In that case the selected columns are NULL and end up
        ' as "0" in the Value buffer.
        strSQL &= " FROM HENY08021 As tb1 "
        strSQL &= " LEFT JOIN HENY072 As tb3"
        strSQL &= " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"

        strSQL &= " LEFT JOIN HENY1011 As tb4"
        strSQL &= " ON(tb4.NENDO=tb1.NENDO AND tb4.TCD=tb1.TCD AND tb4.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY101F12 As tb5"
        strSQL &= " ON(tb5.NENDO=tb1.NENDO AND tb5.TCD=tb1.TCD AND tb5.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY08021A As tb6"
        strSQL &= " ON(tb6.NENDO=tb1.NENDO AND tb6.TCD=tb1.TCD AND tb6.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY10112 As tb7"
        strSQL &= " ON(tb7.NENDO=tb1.NENDO AND tb7.TCD=tb1.TCD AND tb7.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY101F22 As tb8"
        strSQL &= " ON(tb8.NENDO=tb1.NENDO AND tb8.TCD=tb1.TCD AND tb8.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY102F22 As tb9"
        strSQL &= " ON(tb9.NENDO=tb1.NENDO AND tb9.TCD=tb1.TCD AND tb9.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY10113 As tb10"
        strSQL &= " ON(tb10.NENDO=tb1.NENDO AND tb10.TCD=tb1.TCD AND tb10.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY101F32 As tb11"
        strSQL &= " ON(tb11.NENDO=tb1.NENDO AND tb11.TCD=tb1.TCD AND tb11.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY10114 As tb12"
        strSQL &= " ON(tb12.NENDO=tb1.NENDO AND tb12.TCD=tb1.TCD AND tb12.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY101F42 As tb13"
        strSQL &= " ON(tb13.NENDO=tb1.NENDO AND tb13.TCD=tb1.TCD AND tb13.HCD=tb1.HCD)"
        ' The INNER JOIN drops every tb1 row that has no tb2 row with the same three keys. This is
        ' why the tb2 columns are read below without a DBNull test on the row itself.
        strSQL &= " INNER JOIN HENY08022 As tb2 On tb1.NENDO =  tb2.NENDO AND tb1.TCD =  tb2.TCD AND tb1.HCD =  tb2.HCD"

        ' The year is quoted with single quotes doubled, and TCD and HCD are inserted as bare
        ' numbers. AND binds tighter than OR, so g選択=0 selects only the insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ,
        ' g選択=1 selects every insurer whose SEL in 保険者マスタ is 1, and any other value selects
        ' nothing. In both cases HCD must also lie between 300 and 887 inclusive, so HCD 250 with
        ' SEL=1 is still excluded.
        strSQL = strSQL & " where tb1.NENDO='" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 300 AND 887 "

        H0702CHK = False

        Try
            ' dbj.ExecuteSql2 supplies the open reader that the loop consumes. Any failure here or
            ' while reading goes to the Catch below.
            odr = dbj.ExecuteSql2(strSQL)

            ' With no rows, nothing is appended, OUTCNT is unchanged, and the function still
            ' returns True.
            If odr.HasRows = True Then

                While odr.Read

                    ' CDate throws if NENDO cannot be read as a date, and that ends the whole run
                    ' through the Catch.
                    Dim dtﾈﾝﾄﾞ As Date = CDate(odr("tb1_NENDO"))

                    ' Value has 28 slots, 0 to 27, and is refilled for every row. It is the
                    ' staging buffer between nullable reader columns and the Decimal totals.
                    Dim Value(27) As String
                    Dim Ln As Integer

                    Dim val計20000 As Decimal
                    Dim val計21000 As Decimal
                    Dim val計22000 As Decimal

                    Dim val計負21441 As Decimal
                    Dim val計負21442 As Decimal
                    Dim val計負21710 As Decimal

                    Dim val計21711 As Decimal
                    Dim val計21712 As Decimal
                    Dim val計21713 As Decimal
                    Dim val計21721 As Decimal

                    Dim val計負29200 As Decimal
                    Dim val計負29911 As Decimal
                    Dim val計負29800 As Decimal
                    Dim val計負29900 As Decimal

                    Dim val計31711 As Decimal
                    Dim val計31712 As Decimal
                    Dim val計31713 As Decimal

                    Dim val計負31441 As Decimal
                    Dim val計負31442 As Decimal
                    Dim val計負31710 As Decimal

                    Dim val計41711 As Decimal
                    Dim val計41712 As Decimal
                    Dim val計41713 As Decimal

                    Dim val計負41441 As Decimal
                    Dim val計負41442 As Decimal
                    Dim val計負41710 As Decimal

                    ' Resetting every slot to "0" before each row means a NULL column, or a
                    ' missing left-joined row, counts as zero rather than carrying a previous
                    ' row's value.
                    For Ln = 0 To 27
                        Value(Ln) = "0"
                    Next

                    ' Slots 0 to 11 take tb3, 12 to 14 take tb4 and tb5, 15 and 16 take tb6, 17
                    ' and 18 tb7, 19 tb8, 20 tb9, 21 and 22 tb10, 23 tb11, 24 and 25 tb12, and 26
                    ' tb13.
                    If odr.HasRows Then

                        ' A slot is overwritten only when the column is not DBNull; CStr stores
                        ' the number as text, which Val parses back below.
                        If Not IsDBNull(odr("tb3_H0052")) Then
                            Value(0) = CStr(odr("tb3_H0052"))
                        End If
                        If Not IsDBNull(odr("tb3_H0074")) Then
                            Value(1) = CStr(odr("tb3_H0074"))
                        End If
                        If Not IsDBNull(odr("tb3_H0351")) Then
                            Value(2) = CStr(odr("tb3_H0351"))
                        End If
                        If Not IsDBNull(odr("tb3_H0112")) Then
                            Value(3) = CStr(odr("tb3_H0112"))
                        End If
                        If Not IsDBNull(odr("tb3_H0184")) Then
                            Value(4) = CStr(odr("tb3_H0184"))
                        End If
                        If Not IsDBNull(odr("tb3_H0352")) Then
                            Value(5) = CStr(odr("tb3_H0352"))
                        End If
                        If Not IsDBNull(odr("tb3_H0212")) Then
                            Value(6) = CStr(odr("tb3_H0212"))
                        End If
                        If Not IsDBNull(odr("tb3_H0284")) Then
                            Value(7) = CStr(odr("tb3_H0284"))
                        End If
                        If Not IsDBNull(odr("tb3_H0353")) Then
                            Value(8) = CStr(odr("tb3_H0353"))
                        End If
                        If Not IsDBNull(odr("tb3_H0292")) Then
                            Value(9) = CStr(odr("tb3_H0292"))
                        End If
                        If Not IsDBNull(odr("tb3_H0314")) Then
                            Value(10) = CStr(odr("tb3_H0314"))
                        End If
                        If Not IsDBNull(odr("tb3_H0354")) Then
                            Value(11) = CStr(odr("tb3_H0354"))
                        End If
                        If Not IsDBNull(odr("tb4_H0011W")) Then
                            Value(12) = CStr(odr("tb4_H0011W"))
                        End If
                        If Not IsDBNull(odr("tb4_H0031W")) Then
                            Value(13) = CStr(odr("tb4_H0031W"))
                        End If
                        If Not IsDBNull(odr("tb5_H1141W")) Then
                            Value(14) = CStr(odr("tb5_H1141W"))
                        End If
                        If Not IsDBNull(odr("tb6_H2042")) Then
                            Value(15) = CStr(odr("tb6_H2042"))
                        End If
                        If Not IsDBNull(odr("tb6_H2171")) Then
                            Value(16) = CStr(odr("tb6_H2171"))
                        End If
                        If Not IsDBNull(odr("tb7_H0011W")) Then
                            Value(17) = CStr(odr("tb7_H0011W"))
                        End If
                        If Not IsDBNull(odr("tb7_H0031W")) Then
                            Value(18) = CStr(odr("tb7_H0031W"))
                        End If
                        If Not IsDBNull(odr("tb8_H1141W")) Then
                            Value(19) = CStr(odr("tb8_H1141W"))
                        End If
                        If Not IsDBNull(odr("tb9_H1141W")) Then
                            Value(20) = CStr(odr("tb9_H1141W"))
                        End If
                        If Not IsDBNull(odr("tb10_H0011W")) Then
                            Value(21) = CStr(odr("tb10_H0011W"))
                        End If
                        If Not IsDBNull(odr("tb10_H0031W")) Then
                            Value(22) = CStr(odr("tb10_H0031W"))
                        End If
                        If Not IsDBNull(odr("tb11_H1141W")) Then
                            Value(23) = CStr(odr("tb11_H1141W"))
                        End If
                        If Not IsDBNull(odr("tb12_H0011W")) Then
                            Value(24) = CStr(odr("tb12_H0011W"))
                        End If
                        If Not IsDBNull(odr("tb12_H0031W")) Then
                            Value(25) = CStr(odr("tb12_H0031W"))
                        End If

                        If Not IsDBNull(odr("tb13_H1141W")) Then
                            Value(26) = CStr(odr("tb13_H1141W"))
                        End If

                    End If

                    ' Val turns each slot string into a Double and CDec into a Decimal. Slots 0 to
                    ' 2 become the expected values for the first three checks, EH07201 to EH07203.
                    val計20000 = CDec(Val(Value(0)))
                    val計21000 = CDec(Val(Value(1)))
                    val計22000 = CDec(Val(Value(2)))

                    ' The tb4 and tb5 net figures in slots 12 to 14 are the expected values for
                    ' EH07205 to EH07207.
                    val計負21441 = CDec(Val(Value(12)))
                    val計負21442 = CDec(Val(Value(13)))
                    val計負21710 = CDec(Val(Value(14)))

                    ' Slots 3 to 5 are the expected values for the second group's checks, EH07208
                    ' to EH07210.
                    val計21711 = CDec(Val(Value(3)))
                    val計21712 = CDec(Val(Value(4)))
                    val計21713 = CDec(Val(Value(5)))

                    ' Slot 15, the nine-part tb6 sum, becomes val計21721, the fourth ratio
                    ' component added in EH07211.
                    val計21721 = CDec(Val(Value(15)))
                    Dim val計21722 = CDec(Val(Value(15)))
                    Dim val計21723 = CDec(Val(Value(15)))
                    Dim val計21720 = CDec(Val(Value(15)))
                    Dim val計29200 = CDec(Val(Value(15)))
                    Dim val計29800 = CDec(Val(Value(15)))
                    Dim val計29900 = CDec(Val(Value(15)))
                    Dim val計29911 = CDec(Val(Value(15)))
                    Dim val計29912 = CDec(Val(Value(15)))

                    ' The tb7 net figures in slots 17 and 18 are the expected values for EH07212
                    ' and EH07213.
                    val計負29200 = CDec(Val(Value(17)))

                    val計負29911 = CDec(Val(Value(18)))
                    ' The base tb1_H2171 is added to the tb6 H2171 in slot 16. For example, 500 +
                    ' "200" gives 700, which EH07214 compares with val計負29900.
                    val計負29800 = CDec(odr("tb1_H2171") + Val(Value(16)))
                    ' The net figures of tb8 and tb9 are added together. For example, 400 + 300 =
                    ' 700 matches the 700 above and yields ○.
                    val計負29900 = CDec(Val(Value(19)) + Val(Value(20)))

                    ' Slots 6 to 8 and 9 to 11 feed the third and fourth groups' checks; slots 21
                    ' to 26 feed their net checks.
                    val計31711 = CDec(Val(Value(6)))
                    val計31712 = CDec(Val(Value(7)))
                    val計31713 = CDec(Val(Value(8)))

                    val計負31441 = CDec(Val(Value(21)))
                    val計負31442 = CDec(Val(Value(22)))
                    val計負31710 = CDec(Val(Value(23)))

                    val計41711 = CDec(Val(Value(9)))
                    val計41712 = CDec(Val(Value(10)))
                    val計41713 = CDec(Val(Value(11)))

                    val計負41441 = CDec(Val(Value(24)))
                    val計負41442 = CDec(Val(Value(25)))
                    val計負41710 = CDec(Val(Value(26)))

                    ' OUTCNT is incremented before the ReDim, so this row lands at the new index.
                    ' ReDim Preserve can only grow the last dimension, so the first stays fixed at
                    ' 0 to 400, and rows already stored by earlier calls are kept.
                    OUTCNT = OUTCNT + 1
                    ReDim Preserve HJERRW(400, OUTCNT)

                    ' Columns 0 to 3 hold the row keys NENDO, TUKI, TCD and HCD; TUKI becomes ""
                    ' when NULL.
                    HJERRW(0, OUTCNT) = CStr(odr("tb1_NENDO"))
                    If Not IsDBNull(odr("tb1_TUKI")) Then
                        HJERRW(1, OUTCNT) = CStr(odr("tb1_TUKI"))
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = CStr(odr("tb1_TCD"))
                    HJERRW(3, OUTCNT) = CStr(odr("tb1_HCD"))

                    ' Columns 4 and 5 are the same constants for every row this check writes.
                    HJERRW(4, OUTCNT) = "23"
                    HJERRW(5, OUTCNT) = "様式第７－２"

                    ' Each check uses four columns spaced 80 apart: code at n, reported value at
                    ' n+80, expected value at n+160, mark at n+240. For example, EH07201 uses 6,
                    ' 86, 166 and 246.
                    HJERRW(6, OUTCNT) = "EH07201"
                    ' The "#,0" format shows whole numbers with separators, so 1234567 prints as
                    ' "1,234,567". The mark compares unrounded values, so 10.4 against 10 shows
                    ' "10" twice yet gets ×.
                    HJERRW(86, OUTCNT) = Val(odr("tb1_H1181") + 0).ToString("#,0")
                    HJERRW(166, OUTCNT) = Val(val計20000).ToString("#,0")
                    HJERRW(246, OUTCNT) = If(odr("tb1_H1181") + 0 = val計20000, "○", "×")

                    HJERRW(7, OUTCNT) = "EH07202"
                    HJERRW(87, OUTCNT) = Val(odr("tb1_H1183") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(val計21000).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(odr("tb1_H1183") + 0 = val計21000, "○", "×")

                    HJERRW(8, OUTCNT) = "EH07203"
                    HJERRW(88, OUTCNT) = Val(odr("tb2_H1191") + 0).ToString("#,0")
                    HJERRW(168, OUTCNT) = Val(val計22000).ToString("#,0")
                    HJERRW(248, OUTCNT) = If(odr("tb2_H1191") + 0 = val計22000, "○", "×")

                    ' Each ratio check leaves its code column blank when the group's H181 amount
                    ' is zero or negative, but still fills the value, expected and mark columns.
                    ' Its parts must sum to exactly 1: 0.5+0.3+0.2 gives ○, while 0.3333 three
                    ' times shows 0.9999 against 1.0000 and gets ×.
                    HJERRW(9, OUTCNT) = If(odr("tb1_H1181") <= 0, "", "EH07204")
                    HJERRW(89, OUTCNT) = Val(odr("tb1_H1022") + odr("tb1_H1032") + odr("tb1_H1042")).ToString("#,0.0000")
                    HJERRW(169, OUTCNT) = Val(1).ToString("#,0.0000")
                    HJERRW(249, OUTCNT) = If(odr("tb1_H1022") + odr("tb1_H1032") + odr("tb1_H1042") = 1, "○", "×")

                    HJERRW(10, OUTCNT) = "EH07205"
                    HJERRW(90, OUTCNT) = Val(odr("tb1_H1021") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(val計負21441).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(odr("tb1_H1021") + 0 = val計負21441, "○", "×")

                    HJERRW(11, OUTCNT) = "EH07206"
                    HJERRW(91, OUTCNT) = Val(odr("tb1_H1031") + 0).ToString("#,0")
                    HJERRW(171, OUTCNT) = Val(val計負21442).ToString("#,0")
                    HJERRW(251, OUTCNT) = If(odr("tb1_H1031") + 0 = val計負21442, "○", "×")

                    HJERRW(12, OUTCNT) = "EH07207"
                    HJERRW(92, OUTCNT) = Val(odr("tb1_H1171") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(val計負21710).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(odr("tb1_H1171") + 0 = val計負21710, "○", "×")

                    HJERRW(13, OUTCNT) = "EH07208"
                    ' The second group repeats the pattern of EH07201 to EH07207 using the H2
                    ' columns of tb1 and the expected values from tb3, tb6 and tb7.
                    HJERRW(93, OUTCNT) = Val(odr("tb1_H2181") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(val計21711).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(odr("tb1_H2181") + 0 = val計21711, "○", "×")

                    HJERRW(14, OUTCNT) = "EH07209"
                    HJERRW(94, OUTCNT) = Val(odr("tb1_H2183") + 0).ToString("#,0")
                    HJERRW(174, OUTCNT) = Val(val計21712).ToString("#,0")
                    HJERRW(254, OUTCNT) = If(odr("tb1_H2183") + 0 = val計21712, "○", "×")

                    HJERRW(15, OUTCNT) = "EH07210"
                    HJERRW(95, OUTCNT) = Val(odr("tb2_H2191") + 0).ToString("#,0")
                    HJERRW(175, OUTCNT) = Val(val計21713).ToString("#,0")
                    HJERRW(255, OUTCNT) = If(odr("tb2_H2191") + 0 = val計21713, "○", "×")

                    HJERRW(16, OUTCNT) = If(odr("tb1_H2181") <= 0, "", "EH07211")
                    ' Unlike the other three ratio checks, this one adds a fourth component, the
                    ' tb6 nine-part sum held in val計21721.
                    HJERRW(96, OUTCNT) = Val(odr("tb1_H2022") + odr("tb1_H2032") + odr("tb1_H2042") + val計21721).ToString("#,0.0000")
                    HJERRW(176, OUTCNT) = Val(1).ToString("#,0.0000")
                    HJERRW(256, OUTCNT) = If(odr("tb1_H2022") + odr("tb1_H2032") + odr("tb1_H2042") + val計21721 = 1, "○", "×")

                    HJERRW(17, OUTCNT) = "EH07212"
                    HJERRW(97, OUTCNT) = Val(odr("tb1_H2021") + 0).ToString("#,0")
                    HJERRW(177, OUTCNT) = Val(val計負29200).ToString("#,0")
                    HJERRW(257, OUTCNT) = If(odr("tb1_H2021") + 0 = val計負29200, "○", "×")

                    HJERRW(18, OUTCNT) = "EH07213"
                    HJERRW(98, OUTCNT) = Val(odr("tb1_H2031") + 0).ToString("#,0")
                    HJERRW(178, OUTCNT) = Val(val計負29911).ToString("#,0")
                    HJERRW(258, OUTCNT) = If(odr("tb1_H2031") + 0 = val計負29911, "○", "×")

                    HJERRW(19, OUTCNT) = "EH07214"
                    ' EH07214 compares two derived totals rather than a reported column against a
                    ' derived one.
                    HJERRW(99, OUTCNT) = Val(val計負29800).ToString("#,0")
                    HJERRW(179, OUTCNT) = Val(val計負29900).ToString("#,0")
                    HJERRW(259, OUTCNT) = If(val計負29800 = val計負29900, "○", "×")

                    HJERRW(20, OUTCNT) = "EH07215"
                    ' The third and fourth groups read their reported figures from tb2, and their
                    ' expected values from tb3 and from the tb10 to tb13 net figures.
                    HJERRW(100, OUTCNT) = Val(odr("tb2_H3181") + 0).ToString("#,0")
                    HJERRW(180, OUTCNT) = Val(val計31711).ToString("#,0")
                    HJERRW(260, OUTCNT) = If(odr("tb2_H3181") + 0 = val計31711, "○", "×")

                    HJERRW(21, OUTCNT) = "EH07216"
                    HJERRW(101, OUTCNT) = Val(odr("tb2_H3183") + 0).ToString("#,0")
                    HJERRW(181, OUTCNT) = Val(val計31712).ToString("#,0")
                    HJERRW(261, OUTCNT) = If(odr("tb2_H3183") + 0 = val計31712, "○", "×")

                    HJERRW(22, OUTCNT) = "EH07217"
                    HJERRW(102, OUTCNT) = Val(odr("tb2_H3191") + 0).ToString("#,0")
                    HJERRW(182, OUTCNT) = Val(val計31713).ToString("#,0")
                    HJERRW(262, OUTCNT) = If(odr("tb2_H3191") + 0 = val計31713, "○", "×")

                    ' The ratio check for the third group keys its code on tb2_H3181 and sums the
                    ' seven-part H3042 alias.
                    HJERRW(23, OUTCNT) = If(odr("tb2_H3181") <= 0, "", "EH07218")
                    HJERRW(103, OUTCNT) = Val(odr("tb2_H3022") + odr("tb2_H3032") + odr("tb2_H3042")).ToString("#,0.0000")
                    HJERRW(183, OUTCNT) = Val(1).ToString("#,0.0000")
                    HJERRW(263, OUTCNT) = If(odr("tb2_H3022") + odr("tb2_H3032") + odr("tb2_H3042") = 1, "○", "×")

                    HJERRW(24, OUTCNT) = "EH07219"
                    HJERRW(104, OUTCNT) = Val(odr("tb2_H3021") + 0).ToString("#,0")
                    HJERRW(184, OUTCNT) = Val(val計負31441).ToString("#,0")
                    HJERRW(264, OUTCNT) = If(odr("tb2_H3021") + 0 = val計負31441, "○", "×")

                    HJERRW(25, OUTCNT) = "EH07220"
                    HJERRW(105, OUTCNT) = Val(odr("tb2_H3031") + 0).ToString("#,0")
                    HJERRW(185, OUTCNT) = Val(val計負31442).ToString("#,0")
                    HJERRW(265, OUTCNT) = If(odr("tb2_H3031") + 0 = val計負31442, "○", "×")

                    HJERRW(26, OUTCNT) = "EH07221"
                    HJERRW(106, OUTCNT) = Val(odr("tb2_H3171") + 0).ToString("#,0")
                    HJERRW(186, OUTCNT) = Val(val計負31710).ToString("#,0")
                    HJERRW(266, OUTCNT) = If(odr("tb2_H3171") + 0 = val計負31710, "○", "×")

                    HJERRW(27, OUTCNT) = "EH07222"
                    HJERRW(107, OUTCNT) = Val(odr("tb2_H4181") + 0).ToString("#,0")
                    HJERRW(187, OUTCNT) = Val(val計41711).ToString("#,0")
                    HJERRW(267, OUTCNT) = If(odr("tb2_H4181") + 0 = val計41711, "○", "×")

                    HJERRW(28, OUTCNT) = "EH07223"
                    HJERRW(108, OUTCNT) = Val(odr("tb2_H4183") + 0).ToString("#,0")
                    HJERRW(188, OUTCNT) = Val(val計41712).ToString("#,0")
                    HJERRW(268, OUTCNT) = If(odr("tb2_H4183") + 0 = val計41712, "○", "×")

                    HJERRW(29, OUTCNT) = "EH07224"
                    HJERRW(109, OUTCNT) = Val(odr("tb2_H4191") + 0).ToString("#,0")
                    HJERRW(189, OUTCNT) = Val(val計41713).ToString("#,0")
                    HJERRW(269, OUTCNT) = If(odr("tb2_H4191") + 0 = val計41713, "○", "×")

                    ' The same rule applies to the fourth group, keyed on tb2_H4181.
                    HJERRW(30, OUTCNT) = If(odr("tb2_H4181") <= 0, "", "EH07225")
                    HJERRW(110, OUTCNT) = Val(odr("tb2_H4022") + odr("tb2_H4032") + odr("tb2_H4042")).ToString("#,0.0000")
                    HJERRW(190, OUTCNT) = Val(1).ToString("#,0.0000")
                    HJERRW(270, OUTCNT) = If(odr("tb2_H4022") + odr("tb2_H4032") + odr("tb2_H4042") = 1, "○", "×")

                    HJERRW(31, OUTCNT) = "EH07226"
                    HJERRW(111, OUTCNT) = Val(odr("tb2_H4021") + 0).ToString("#,0")
                    HJERRW(191, OUTCNT) = Val(val計負41441).ToString("#,0")
                    HJERRW(271, OUTCNT) = If(odr("tb2_H4021") + 0 = val計負41441, "○", "×")

                    HJERRW(32, OUTCNT) = "EH07227"
                    HJERRW(112, OUTCNT) = Val(odr("tb2_H4031") + 0).ToString("#,0")
                    HJERRW(192, OUTCNT) = Val(val計負41442).ToString("#,0")
                    HJERRW(272, OUTCNT) = If(odr("tb2_H4031") + 0 = val計負41442, "○", "×")

                    HJERRW(33, OUTCNT) = "EH07228"
                    HJERRW(113, OUTCNT) = Val(odr("tb2_H4171") + 0).ToString("#,0")
                    HJERRW(193, OUTCNT) = Val(val計負41710).ToString("#,0")
                    HJERRW(273, OUTCNT) = If(odr("tb2_H4171") + 0 = val計負41710, "○", "×")

                End While

            End If
            ' Setting odr to Nothing after disposing keeps the Finally block from disposing it
            ' again on the normal path. On an exception, Finally does the disposal instead.
            odr.Dispose()
            odr = Nothing

        Catch ex As Exception
            ' The method name is prefixed to the message and the original exception is kept as
            ' InnerException, so callers can tell which check failed.
            Throw New Exception("H0702CHK " + ex.Message, ex)
        Finally
            If odr IsNot Nothing Then
                odr.Dispose()
            End If
        End Try

        ' This is reached only when the query and every row finished without an exception;
        ' otherwise the function exits through the rethrow.
        H0702CHK = True

    End Function

End Class
