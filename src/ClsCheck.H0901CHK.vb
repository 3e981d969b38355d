' Checks one NENDO's figures in HENY1011 against the matching HENY101F12 row and writes one
' comparison row per joined record into the shared HJERRW grid. H0901CHK builds a single query
' that left-joins the two tables on NENDO, TCD and HCD, filtered by the shared gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ values, then reads the rows in turn. For each row it gathers 32
' HENY101F12 values, defaulting NULLs to "0", and pairs them with HENY1011 columns. Two further
' checks compare a HENY1011 total with the sum of four other HENY1011 columns. Rows are appended
' after the current OUTCNT, so rows already in HJERRW stay in place.
Partial Public Class ClsCheck

    ''' <summary>
    ''' g選択 picks the HCD filter. With 0, the query keeps only HCD equal to gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. With 1, it
    ''' keeps every HCD whose SEL in 保険者マスタ is 1. Any other value matches no rows, because both
    ''' branches compare g選択 with a literal. The method returns True once all rows have been
    ''' written, and any failure is rethrown instead.
    ''' </summary>
    Public Function H0901CHK(ByVal g選択 As Integer) As Boolean

        ' tRdr starts as Nothing so the Finally block can tell whether a reader still needs
        ' disposing.
        Dim tRdr As System.Data.Odbc.OdbcDataReader = Nothing
        Dim sSql As String = ""
        ' Loop counter used only to reset the wH0901 slots.
        Dim wCNT As Integer
        '提供データ
        '検索項目名
        sSql = ""
        ' Every alias carries a tb1_ or tb2_ prefix so the two tables' columns are told apart by
        ' name. Each alias is read back by that exact string further down, so renaming one here
        ' means renaming its reader lookup too.
        sSql = "SELECT "
        sSql = sSql & " tb1.NENDO As tb1_NENDO"
        sSql = sSql & ", tb1.TUKI As tb1_TUKI"
        sSql = sSql & ", tb1.TCD As tb1_TCD"
        sSql = sSql & ", tb1.HCD As tb1_HCD"
        sSql = sSql & ", tb1.H0021 As tb1_H0021"
        sSql = sSql & ", tb1.H0022 As tb1_H0022"
        sSql = sSql & ", tb1.H0023 As tb1_H0023"
        sSql = sSql & ", tb1.H0024 As tb1_H0024"
        sSql = sSql & ", tb1.H0025 As tb1_H0025"
        sSql = sSql & ", tb1.H0026 As tb1_H0026"
        sSql = sSql & ", tb1.H0027 As tb1_H0027"
        sSql = sSql & ", tb1.H0028 As tb1_H0028"
        sSql = sSql & ", tb1.H0041 As tb1_H0041"
        sSql = sSql & ", tb1.H0042 As tb1_H0042"
        sSql = sSql & ", tb1.H0043 As tb1_H0043"
        sSql = sSql & ", tb1.H0044 As tb1_H0044"
        sSql = sSql & ", tb1.H0045 As tb1_H0045"
        sSql = sSql & ", tb1.H0046 As tb1_H0046"
        sSql = sSql & ", tb1.H0047 As tb1_H0047"
        sSql = sSql & ", tb1.H0048 As tb1_H0048"
        sSql = sSql & ", tb1.H0029 As tb1_H0029"
        sSql = sSql & ", tb1.H0049 As tb1_H0049"
        sSql = sSql & ", tb1.H0081 As tb1_H0081"
        sSql = sSql & ", tb1.H0082 As tb1_H0082"
        sSql = sSql & ", tb1.H0083 As tb1_H0083"
        sSql = sSql & ", tb1.H0084 As tb1_H0084"
        sSql = sSql & ", tb1.H0085 As tb1_H0085"
        sSql = sSql & ", tb1.H0087 As tb1_H0087"
        sSql = sSql & ", tb1.H0088 As tb1_H0088"
        sSql = sSql & ", tb1.H0101 As tb1_H0101"
        sSql = sSql & ", tb1.H0102 As tb1_H0102"
        sSql = sSql & ", tb1.H0103 As tb1_H0103"
        sSql = sSql & ", tb1.H0104 As tb1_H0104"
        sSql = sSql & ", tb1.H0105 As tb1_H0105"
        sSql = sSql & ", tb1.H0107 As tb1_H0107"
        sSql = sSql & ", tb1.H0108 As tb1_H0108"
        sSql = sSql & ", tb1.H0191 As tb1_H0191"
        sSql = sSql & ", tb1.H0061 As tb1_H0061"
        sSql = sSql & ", tb1.H0121 As tb1_H0121"
        sSql = sSql & ", tb1.H0151 As tb1_H0151"
        sSql = sSql & ", tb1.H0181 As tb1_H0181"
        sSql = sSql & ", tb1.H0192 As tb1_H0192"
        sSql = sSql & ", tb1.H0062 As tb1_H0062"
        sSql = sSql & ", tb1.H0122 As tb1_H0122"
        sSql = sSql & ", tb1.H0152 As tb1_H0152"
        sSql = sSql & ", tb1.H0182 As tb1_H0182"
        ' From here the columns come from HENY101F12. Because of the LEFT JOIN they are NULL when
        ' no HENY101F12 row matches, and the reading code turns that into "0".
        sSql = sSql & ", tb2.H1141 As tb2_H1141"
        sSql = sSql & ", tb2.H1142 As tb2_H1142"
        sSql = sSql & ", tb2.H1143 As tb2_H1143"
        sSql = sSql & ", tb2.H1144 As tb2_H1144"
        sSql = sSql & ", tb2.H1145 As tb2_H1145"
        sSql = sSql & ", tb2.H1146 As tb2_H1146"
        sSql = sSql & ", tb2.H1148 As tb2_H1148"
        sSql = sSql & ", tb2.H1149 As tb2_H1149"
        sSql = sSql & ", tb2.H2141 As tb2_H2141"
        sSql = sSql & ", tb2.H2142 As tb2_H2142"
        sSql = sSql & ", tb2.H2143 As tb2_H2143"
        sSql = sSql & ", tb2.H2144 As tb2_H2144"
        sSql = sSql & ", tb2.H2145 As tb2_H2145"
        sSql = sSql & ", tb2.H2146 As tb2_H2146"
        sSql = sSql & ", tb2.H2148 As tb2_H2148"
        sSql = sSql & ", tb2.H2149 As tb2_H2149"
        sSql = sSql & ", tb2.H1291 As tb2_H1291"
        sSql = sSql & ", tb2.H2291 As tb2_H2291"

        ' The H3 and H4 groups have no 46 member, so they add seven columns each. With the eight
        ' H1, eight H2 and two 291 columns above, that makes the 32 values stored in wH0901.
        sSql = sSql & ", tb2.H3141 As tb2_H3141"
        sSql = sSql & ", tb2.H3142 As tb2_H3142"
        sSql = sSql & ", tb2.H3143 As tb2_H3143"
        sSql = sSql & ", tb2.H3144 As tb2_H3144"
        sSql = sSql & ", tb2.H3145 As tb2_H3145"
        sSql = sSql & ", tb2.H3148 As tb2_H3148"
        sSql = sSql & ", tb2.H3149 As tb2_H3149"
        sSql = sSql & ", tb2.H4141 As tb2_H4141"
        sSql = sSql & ", tb2.H4142 As tb2_H4142"
        sSql = sSql & ", tb2.H4143 As tb2_H4143"
        sSql = sSql & ", tb2.H4144 As tb2_H4144"
        sSql = sSql & ", tb2.H4145 As tb2_H4145"
        sSql = sSql & ", tb2.H4148 As tb2_H4148"
        sSql = sSql & ", tb2.H4149 As tb2_H4149"


        ' HENY1011 drives the result, and every joined row becomes one HJERRW row.
        sSql = sSql & " FROM HENY1011 As tb1 "
        ' Because this is a LEFT JOIN, a HENY1011 row with no HENY101F12 row on the same NENDO,
        ' TCD and HCD is still returned, with all tb2 columns NULL.
        sSql = sSql & " LEFT JOIN HENY101F12 As tb2"
        sSql = sSql & " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        ' NENDO is embedded as a quoted string with single quotes doubled, while TCD and HCD
        ' values are inlined through ToString. SQL AND binds tighter than OR, so the filter reads
        ' (HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ AND g選択 = 0) OR (SEL = 1 AND g選択 = 1). BETWEEN is inclusive, so HCD
        ' 300 and 887 are both kept in either mode.
        sSql = sSql & " where tb1.NENDO='" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 300 AND 887 "

        ' Default result; it changes to True only once the Try block has finished without an
        ' exception.
        H0901CHK = False

        Try

            ' The reader returned by dbj.ExecuteSql2 is disposed by this method on both the normal
            ' path and the exception path.
            tRdr = dbj.ExecuteSql2(sSql)
            ' An empty result leaves HJERRW and OUTCNT untouched, and the method still returns
            ' True.
            If tRdr.HasRows = False Then
            Else

                ' Every working value below is reset or reassigned on each pass, so no figure
                ' carries over from one row to the next.
                Do While tRdr.Read()
                    '年度
                    Dim w作成時年月 As Date = tRdr("tb1_NENDO")

                    ' Holds the HENY101F12 values as text in slots 0 to 31, in the same order as
                    ' the tb2 columns in the SELECT. The array has 33 slots, and all of them are
                    ' reset to "0" before reading.
                    Dim wH0901(32) As String
                    ' CK1 to CK32 are the numeric forms of the wH0901 slots, with CKn taking slot
                    ' n-1. They serve as the expected figures in checks EH91001 to EH91032.
                    Dim CK1 As Decimal
                    Dim CK2 As Decimal
                    Dim CK3 As Decimal
                    Dim CK4 As Decimal
                    Dim CK5 As Decimal
                    Dim CK6 As Decimal
                    Dim CK7 As Decimal
                    Dim CK8 As Decimal
                    Dim CK9 As Decimal
                    Dim CK10 As Decimal
                    Dim CK11 As Decimal
                    Dim CK12 As Decimal
                    Dim CK13 As Decimal
                    Dim CK14 As Decimal
                    Dim CK15 As Decimal
                    Dim CK16 As Decimal
                    Dim CK17 As Decimal
                    Dim CK18 As Decimal
                    Dim CK19 As Decimal
                    Dim CK20 As Decimal
                    Dim CK21 As Decimal
                    Dim CK22 As Decimal
                    Dim CK23 As Decimal
                    Dim CK24 As Decimal
                    Dim CK25 As Decimal
                    Dim CK26 As Decimal
                    Dim CK27 As Decimal
                    Dim CK28 As Decimal
                    Dim CK29 As Decimal
                    Dim CK30 As Decimal
                    Dim CK31 As Decimal
                    Dim CK32 As Decimal


                    ' Resetting every slot to "0" first makes a NULL HENY101F12 column, including
                    ' the no-match case of the LEFT JOIN, read as zero below.
                    For wCNT = 0 To 32
                        wH0901(wCNT) = "0"
                    Next
                    If tRdr.HasRows = True Then
                        ' Each non-NULL value is stored as text in its fixed slot. Slot numbers
                        ' must stay aligned with the CK assignments and with the output columns
                        ' further down.
                        If IsDBNull(tRdr("tb2_H1141")) = False Then
                            wH0901(0) = tRdr("tb2_H1141")
                        End If
                        If IsDBNull(tRdr("tb2_H1142")) = False Then
                            wH0901(1) = tRdr("tb2_H1142")
                        End If
                        If IsDBNull(tRdr("tb2_H1143")) = False Then
                            wH0901(2) = tRdr("tb2_H1143")
                        End If
                        If IsDBNull(tRdr("tb2_H1144")) = False Then
                            wH0901(3) = tRdr("tb2_H1144")
                        End If
                        If IsDBNull(tRdr("tb2_H1145")) = False Then
                            wH0901(4) = tRdr("tb2_H1145")
                        End If
                        If IsDBNull(tRdr("tb2_H1146")) = False Then
                            wH0901(5) = tRdr("tb2_H1146")
                        End If
                        If IsDBNull(tRdr("tb2_H1148")) = False Then
                            wH0901(6) = tRdr("tb2_H1148")
                        End If
                        If IsDBNull(tRdr("tb2_H1149")) = False Then
                            wH0901(7) = tRdr("tb2_H1149")
                        End If

                        If IsDBNull(tRdr("tb2_H2141")) = False Then
                            wH0901(8) = tRdr("tb2_H2141")
                        End If
                        If IsDBNull(tRdr("tb2_H2142")) = False Then
                            wH0901(9) = tRdr("tb2_H2142")
                        End If
                        If IsDBNull(tRdr("tb2_H2143")) = False Then
                            wH0901(10) = tRdr("tb2_H2143")
                        End If
                        If IsDBNull(tRdr("tb2_H2144")) = False Then
                            wH0901(11) = tRdr("tb2_H2144")
                        End If
                        If IsDBNull(tRdr("tb2_H2145")) = False Then
                            wH0901(12) = tRdr("tb2_H2145")
                        End If
                        If IsDBNull(tRdr("tb2_H2146")) = False Then
                            wH0901(13) = tRdr("tb2_H2146")
                        End If
                        If IsDBNull(tRdr("tb2_H2148")) = False Then
                            wH0901(14) = tRdr("tb2_H2148")
                        End If
                        If IsDBNull(tRdr("tb2_H2149")) = False Then
                            wH0901(15) = tRdr("tb2_H2149")
                        End If

                        ' Slots 16 and 17 take the 1291 and 2291 columns, which are compared with
                        ' HENY1011's H0029 and H0049 in checks EH91017 and EH91018.
                        If IsDBNull(tRdr("tb2_H1291")) = False Then
                            wH0901(16) = tRdr("tb2_H1291")
                        End If
                        If IsDBNull(tRdr("tb2_H2291")) = False Then
                            wH0901(17) = tRdr("tb2_H2291")
                        End If


                        ' Slots 18 to 31 take the H3 and H4 groups, which are compared with
                        ' HENY1011's H0081 to H0108 in checks EH91019 to EH91032.
                        If IsDBNull(tRdr("tb2_H3141")) = False Then
                            wH0901(18) = tRdr("tb2_H3141")
                        End If
                        If IsDBNull(tRdr("tb2_H3142")) = False Then
                            wH0901(19) = tRdr("tb2_H3142")
                        End If
                        If IsDBNull(tRdr("tb2_H3143")) = False Then
                            wH0901(20) = tRdr("tb2_H3143")
                        End If
                        If IsDBNull(tRdr("tb2_H3144")) = False Then
                            wH0901(21) = tRdr("tb2_H3144")
                        End If
                        If IsDBNull(tRdr("tb2_H3145")) = False Then
                            wH0901(22) = tRdr("tb2_H3145")
                        End If
                        If IsDBNull(tRdr("tb2_H3148")) = False Then
                            wH0901(23) = tRdr("tb2_H3148")
                        End If
                        If IsDBNull(tRdr("tb2_H3149")) = False Then
                            wH0901(24) = tRdr("tb2_H3149")
                        End If
                        If IsDBNull(tRdr("tb2_H4141")) = False Then
                            wH0901(25) = tRdr("tb2_H4141")
                        End If
                        If IsDBNull(tRdr("tb2_H4142")) = False Then
                            wH0901(26) = tRdr("tb2_H4142")
                        End If
                        If IsDBNull(tRdr("tb2_H4143")) = False Then
                            wH0901(27) = tRdr("tb2_H4143")
                        End If
                        If IsDBNull(tRdr("tb2_H4144")) = False Then
                            wH0901(28) = tRdr("tb2_H4144")
                        End If
                        If IsDBNull(tRdr("tb2_H4145")) = False Then
                            wH0901(29) = tRdr("tb2_H4145")
                        End If
                        If IsDBNull(tRdr("tb2_H4148")) = False Then
                            wH0901(30) = tRdr("tb2_H4148")
                        End If
                        If IsDBNull(tRdr("tb2_H4149")) = False Then
                            wH0901(31) = tRdr("tb2_H4149")
                        End If
                    End If

                    ' Val takes the leading numeric part of the text and gives 0 when there is
                    ' none, so a defaulted "0" becomes 0 and "1500" becomes 1500. The result is
                    ' kept as Decimal.
                    CK1 = Val(wH0901(0))
                    CK2 = Val(wH0901(1))
                    CK3 = Val(wH0901(2))
                    CK4 = Val(wH0901(3))
                    CK5 = Val(wH0901(4))
                    CK6 = Val(wH0901(5))
                    CK7 = Val(wH0901(6))
                    CK8 = Val(wH0901(7))

                    CK9 = Val(wH0901(8))
                    CK10 = Val(wH0901(9))
                    CK11 = Val(wH0901(10))
                    CK12 = Val(wH0901(11))
                    CK13 = Val(wH0901(12))
                    CK14 = Val(wH0901(13))
                    CK15 = Val(wH0901(14))
                    CK16 = Val(wH0901(15))
                    CK17 = Val(wH0901(16))
                    CK18 = Val(wH0901(17))

                    CK19 = Val(wH0901(18))
                    CK20 = Val(wH0901(19))
                    CK21 = Val(wH0901(20))
                    CK22 = Val(wH0901(21))
                    CK23 = Val(wH0901(22))
                    CK24 = Val(wH0901(23))
                    CK25 = Val(wH0901(24))

                    CK26 = Val(wH0901(25))
                    CK27 = Val(wH0901(26))
                    CK28 = Val(wH0901(27))
                    CK29 = Val(wH0901(28))
                    CK30 = Val(wH0901(29))
                    CK31 = Val(wH0901(30))
                    CK32 = Val(wH0901(31))
                    'エラーデータ書込処理----1-------------------------------------
                    OUTCNT = OUTCNT + 1
                    ' OUTCNT is advanced before the write, so the new row lands at the incremented
                    ' index. ReDim Preserve can only grow the last dimension, so rows already in
                    ' HJERRW are kept, and the first bound of 400 has to match every other ReDim
                    ' of this array.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    ' Columns 0 to 3 repeat the row's NENDO, TUKI, TCD and HCD. A NULL TUKI is
                    ' stored as an empty string.
                    HJERRW(0, OUTCNT) = tRdr("tb1_NENDO")
                    If IsDBNull(tRdr("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = tRdr("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If

                    HJERRW(2, OUTCNT) = tRdr("tb1_TCD")
                    HJERRW(3, OUTCNT) = tRdr("tb1_HCD")
                    ' Column 4 holds the fixed value 12 and column 5 the form label, both the same
                    ' on every row this method writes.
                    HJERRW(4, OUTCNT) = 12

                    HJERRW(5, OUTCNT) = "様式第９－１"
                    ' Each check i, from 0 for EH91001 up to 33 for EH91034, fills four columns
                    ' spaced 80 apart: its code at 6+i, the HENY1011 figure at 86+i, the expected
                    ' figure at 166+i and the verdict at 246+i. For EH91001 these are columns 6,
                    ' 86, 166 and 246. A new check must take the next free i in all four ranges.
                    HJERRW(6, OUTCNT) = "EH91001"
                    ' The "#,0" format groups thousands and shows no decimals, so 1234567 prints
                    ' as "1,234,567" and 0 prints as "0".
                    HJERRW(86, OUTCNT) = (Val(tRdr("tb1_H0021") + 0)).ToString("#,0")
                    HJERRW(166, OUTCNT) = (Val(CK1)).ToString("#,0")
                    ' The verdict is ○ when the HENY1011 figure equals the expected value and ×
                    ' otherwise. For example, H0021 = 1500 with a NULL H1141 compares 1500 against
                    ' 0 and gives ×, while 1500 against "1500" gives ○.
                    HJERRW(246, OUTCNT) = If((tRdr("tb1_H0021") + 0) = CK1, "○", "×")

                    HJERRW(7, OUTCNT) = "EH91002"
                    HJERRW(87, OUTCNT) = (Val(tRdr("tb1_H0022") + 0)).ToString("#,0")
                    HJERRW(167, OUTCNT) = (Val(CK2)).ToString("#,0")
                    HJERRW(247, OUTCNT) = If((tRdr("tb1_H0022") + 0) = CK2, "○", "×")

                    HJERRW(8, OUTCNT) = "EH91003"
                    HJERRW(88, OUTCNT) = (Val(tRdr("tb1_H0023") + 0)).ToString("#,0")
                    HJERRW(168, OUTCNT) = (Val(CK3)).ToString("#,0")
                    HJERRW(248, OUTCNT) = If((tRdr("tb1_H0023") + 0) = CK3, "○", "×")

                    HJERRW(9, OUTCNT) = "EH91004"
                    HJERRW(89, OUTCNT) = (Val(tRdr("tb1_H0024") + 0)).ToString("#,0")
                    HJERRW(169, OUTCNT) = (Val(CK4)).ToString("#,0")
                    HJERRW(249, OUTCNT) = If((tRdr("tb1_H0024") + 0) = CK4, "○", "×")

                    HJERRW(10, OUTCNT) = "EH91005"
                    HJERRW(90, OUTCNT) = (Val(tRdr("tb1_H0025") + 0)).ToString("#,0")
                    HJERRW(170, OUTCNT) = (Val(CK5)).ToString("#,0")
                    HJERRW(250, OUTCNT) = If((tRdr("tb1_H0025") + 0) = CK5, "○", "×")

                    HJERRW(11, OUTCNT) = "EH91006"
                    HJERRW(91, OUTCNT) = (Val(tRdr("tb1_H0026") + 0)).ToString("#,0")
                    HJERRW(171, OUTCNT) = (Val(CK6)).ToString("#,0")
                    HJERRW(251, OUTCNT) = If((tRdr("tb1_H0026") + 0) = CK6, "○", "×")

                    HJERRW(12, OUTCNT) = "EH91007"
                    HJERRW(92, OUTCNT) = (Val(tRdr("tb1_H0027") + 0)).ToString("#,0")
                    HJERRW(172, OUTCNT) = (Val(CK7)).ToString("#,0")
                    HJERRW(252, OUTCNT) = If((tRdr("tb1_H0027") + 0) = CK7, "○", "×")


                    HJERRW(13, OUTCNT) = "EH91008"
                    HJERRW(93, OUTCNT) = (Val(tRdr("tb1_H0028") + 0)).ToString("#,0")
                    HJERRW(173, OUTCNT) = (Val(CK8)).ToString("#,0")
                    HJERRW(253, OUTCNT) = If((tRdr("tb1_H0028") + 0) = CK8, "○", "×")

                    ' From EH91009 the HENY1011 side switches to the H004x columns, which are
                    ' paired with the H2 group in slots 8 to 15.
                    HJERRW(14, OUTCNT) = "EH91009"
                    HJERRW(94, OUTCNT) = (Val(tRdr("tb1_H0041") + 0)).ToString("#,0")
                    HJERRW(174, OUTCNT) = (Val(CK9)).ToString("#,0")
                    HJERRW(254, OUTCNT) = If((tRdr("tb1_H0041") + 0) = CK9, "○", "×")

                    HJERRW(15, OUTCNT) = "EH91010"
                    HJERRW(95, OUTCNT) = (Val(tRdr("tb1_H0042") + 0)).ToString("#,0")
                    HJERRW(175, OUTCNT) = (Val(CK10)).ToString("#,0")
                    HJERRW(255, OUTCNT) = If((tRdr("tb1_H0042") + 0) = CK10, "○", "×")

                    HJERRW(16, OUTCNT) = "EH91011"
                    HJERRW(96, OUTCNT) = (Val(tRdr("tb1_H0043") + 0)).ToString("#,0")
                    HJERRW(176, OUTCNT) = (Val(CK11)).ToString("#,0")
                    HJERRW(256, OUTCNT) = If((tRdr("tb1_H0043") + 0) = CK11, "○", "×")


                    HJERRW(17, OUTCNT) = "EH91012"
                    HJERRW(97, OUTCNT) = (Val(tRdr("tb1_H0044") + 0)).ToString("#,0")
                    HJERRW(177, OUTCNT) = (Val(CK12)).ToString("#,0")
                    HJERRW(257, OUTCNT) = If((tRdr("tb1_H0044") + 0) = CK12, "○", "×")

                    HJERRW(18, OUTCNT) = "EH91013"
                    HJERRW(98, OUTCNT) = (Val(tRdr("tb1_H0045") + 0)).ToString("#,0")
                    HJERRW(178, OUTCNT) = (Val(CK13)).ToString("#,0")
                    HJERRW(258, OUTCNT) = If((tRdr("tb1_H0045") + 0) = CK13, "○", "×")

                    HJERRW(19, OUTCNT) = "EH91014"
                    HJERRW(99, OUTCNT) = (Val(tRdr("tb1_H0046") + 0)).ToString("#,0")
                    HJERRW(179, OUTCNT) = (Val(CK14)).ToString("#,0")
                    HJERRW(259, OUTCNT) = If((tRdr("tb1_H0046") + 0) = CK14, "○", "×")

                    HJERRW(20, OUTCNT) = "EH91015"
                    HJERRW(100, OUTCNT) = (Val(tRdr("tb1_H0047") + 0)).ToString("#,0")
                    HJERRW(180, OUTCNT) = (Val(CK15)).ToString("#,0")
                    HJERRW(260, OUTCNT) = If((tRdr("tb1_H0047") + 0) = CK15, "○", "×")


                    HJERRW(21, OUTCNT) = "EH91016"
                    HJERRW(101, OUTCNT) = (Val(tRdr("tb1_H0048") + 0)).ToString("#,0")
                    HJERRW(181, OUTCNT) = (Val(CK16)).ToString("#,0")
                    HJERRW(261, OUTCNT) = If((tRdr("tb1_H0048") + 0) = CK16, "○", "×")

                    ' EH91017 and EH91018 compare H0029 and H0049, which sit out of numeric order
                    ' in the SELECT, against slots 16 and 17.
                    HJERRW(22, OUTCNT) = "EH91017"
                    HJERRW(102, OUTCNT) = (Val(tRdr("tb1_H0029") + 0)).ToString("#,0")
                    HJERRW(182, OUTCNT) = (Val(CK17)).ToString("#,0")
                    HJERRW(262, OUTCNT) = If((tRdr("tb1_H0029") + 0) = CK17, "○", "×")

                    HJERRW(23, OUTCNT) = "EH91018"
                    HJERRW(103, OUTCNT) = (Val(tRdr("tb1_H0049") + 0)).ToString("#,0")
                    HJERRW(183, OUTCNT) = (Val(CK18)).ToString("#,0")
                    HJERRW(263, OUTCNT) = If((tRdr("tb1_H0049") + 0) = CK18, "○", "×")



                    HJERRW(24, OUTCNT) = "EH91019"
                    HJERRW(104, OUTCNT) = (Val(tRdr("tb1_H0081") + 0)).ToString("#,0")
                    HJERRW(184, OUTCNT) = (Val(CK19)).ToString("#,0")
                    HJERRW(264, OUTCNT) = If((tRdr("tb1_H0081") + 0) = CK19, "○", "×")
                    HJERRW(25, OUTCNT) = "EH91020"
                    HJERRW(105, OUTCNT) = (Val(tRdr("tb1_H0082") + 0)).ToString("#,0")
                    HJERRW(185, OUTCNT) = (Val(CK20)).ToString("#,0")
                    HJERRW(265, OUTCNT) = If((tRdr("tb1_H0082") + 0) = CK20, "○", "×")
                    HJERRW(26, OUTCNT) = "EH91021"
                    HJERRW(106, OUTCNT) = (Val(tRdr("tb1_H0083") + 0)).ToString("#,0")
                    HJERRW(186, OUTCNT) = (Val(CK21)).ToString("#,0")
                    HJERRW(266, OUTCNT) = If((tRdr("tb1_H0083") + 0) = CK21, "○", "×")
                    HJERRW(27, OUTCNT) = "EH91022"
                    HJERRW(107, OUTCNT) = (Val(tRdr("tb1_H0084") + 0)).ToString("#,0")
                    HJERRW(187, OUTCNT) = (Val(CK22)).ToString("#,0")
                    HJERRW(267, OUTCNT) = If((tRdr("tb1_H0084") + 0) = CK22, "○", "×")
                    HJERRW(28, OUTCNT) = "EH91023"
                    HJERRW(108, OUTCNT) = (Val(tRdr("tb1_H0085") + 0)).ToString("#,0")
                    HJERRW(188, OUTCNT) = (Val(CK23)).ToString("#,0")
                    HJERRW(268, OUTCNT) = If((tRdr("tb1_H0085") + 0) = CK23, "○", "×")

                    HJERRW(29, OUTCNT) = "EH91024"
                    HJERRW(109, OUTCNT) = (Val(tRdr("tb1_H0087") + 0)).ToString("#,0")
                    HJERRW(189, OUTCNT) = (Val(CK24)).ToString("#,0")
                    HJERRW(269, OUTCNT) = If((tRdr("tb1_H0087") + 0) = CK24, "○", "×")
                    HJERRW(30, OUTCNT) = "EH91025"
                    HJERRW(110, OUTCNT) = (Val(tRdr("tb1_H0088") + 0)).ToString("#,0")
                    HJERRW(190, OUTCNT) = (Val(CK25)).ToString("#,0")
                    HJERRW(270, OUTCNT) = If((tRdr("tb1_H0088") + 0) = CK25, "○", "×")

                    HJERRW(31, OUTCNT) = "EH91026"
                    HJERRW(111, OUTCNT) = (Val(tRdr("tb1_H0101") + 0)).ToString("#,0")
                    HJERRW(191, OUTCNT) = (Val(CK26)).ToString("#,0")
                    HJERRW(271, OUTCNT) = If((tRdr("tb1_H0101") + 0) = CK26, "○", "×")

                    HJERRW(32, OUTCNT) = "EH91027"
                    HJERRW(112, OUTCNT) = (Val(tRdr("tb1_H0102") + 0)).ToString("#,0")
                    HJERRW(192, OUTCNT) = (Val(CK27)).ToString("#,0")
                    HJERRW(272, OUTCNT) = If((tRdr("tb1_H0102") + 0) = CK27, "○", "×")
                    HJERRW(33, OUTCNT) = "EH91028"
                    HJERRW(113, OUTCNT) = (Val(tRdr("tb1_H0103") + 0)).ToString("#,0")
                    HJERRW(193, OUTCNT) = (Val(CK28)).ToString("#,0")
                    HJERRW(273, OUTCNT) = If((tRdr("tb1_H0103") + 0) = CK28, "○", "×")
                    HJERRW(34, OUTCNT) = "EH91029"
                    HJERRW(114, OUTCNT) = (Val(tRdr("tb1_H0104") + 0)).ToString("#,0")
                    HJERRW(194, OUTCNT) = (Val(CK29)).ToString("#,0")
                    HJERRW(274, OUTCNT) = If((tRdr("tb1_H0104") + 0) = CK29, "○", "×")

                    HJERRW(35, OUTCNT) = "EH91030"
                    HJERRW(115, OUTCNT) = (Val(tRdr("tb1_H0105") + 0)).ToString("#,0")
                    HJERRW(195, OUTCNT) = (Val(CK30)).ToString("#,0")
                    HJERRW(275, OUTCNT) = If((tRdr("tb1_H0105") + 0) = CK30, "○", "×")

                    HJERRW(36, OUTCNT) = "EH91031"
                    HJERRW(116, OUTCNT) = (Val(tRdr("tb1_H0107") + 0)).ToString("#,0")
                    HJERRW(196, OUTCNT) = (Val(CK31)).ToString("#,0")
                    HJERRW(276, OUTCNT) = If((tRdr("tb1_H0107") + 0) = CK31, "○", "×")

                    HJERRW(37, OUTCNT) = "EH91032"
                    HJERRW(117, OUTCNT) = (Val(tRdr("tb1_H0108") + 0)).ToString("#,0")
                    HJERRW(197, OUTCNT) = (Val(CK32)).ToString("#,0")
                    HJERRW(277, OUTCNT) = If((tRdr("tb1_H0108") + 0) = CK32, "○", "×")


                    ' The last two checks use no HENY101F12 value; instead the expected figure is
                    ' a sum of HENY1011 columns. Here it is H0061 + H0121 + H0151 + H0181,
                    ' compared with H0191. For example, 100, 200, 300 and 400 sum to 1,000, so
                    ' H0191 = 1000 gives ○.
                    HJERRW(38, OUTCNT) = "EH91033"
                    HJERRW(118, OUTCNT) = (Val(tRdr("tb1_H0191") + 0)).ToString("#,0")
                    HJERRW(198, OUTCNT) = (Val(tRdr("tb1_H0061") + tRdr("tb1_H0121") + tRdr("tb1_H0151") + tRdr("tb1_H0181") + 0)).ToString("#,0")
                    HJERRW(278, OUTCNT) = If((tRdr("tb1_H0191") + 0) = (tRdr("tb1_H0061") + tRdr("tb1_H0121") + tRdr("tb1_H0151") + tRdr("tb1_H0181") + 0), "○", "×")
                    ' The same rule applies to H0192 against H0062 + H0122 + H0152 + H0182,
                    ' written to columns 39, 119, 199 and 279, the highest used in each range.
                    ' Columns 40 to 85, 120 to 165, 200 to 245 and 280 to 400 are not written by
                    ' this method.
                    HJERRW(39, OUTCNT) = "EH91034"
                    HJERRW(119, OUTCNT) = (Val(tRdr("tb1_H0192") + 0)).ToString("#,0")
                    HJERRW(199, OUTCNT) = (Val(tRdr("tb1_H0062") + tRdr("tb1_H0122") + tRdr("tb1_H0152") + tRdr("tb1_H0182") + 0)).ToString("#,0")
                    HJERRW(279, OUTCNT) = If((tRdr("tb1_H0192") + 0) = (tRdr("tb1_H0062") + tRdr("tb1_H0122") + tRdr("tb1_H0152") + tRdr("tb1_H0182") + 0), "○", "×")


                Loop
            End If

            ' Disposing here and then clearing the variable makes the Finally block skip a second
            ' Dispose on the normal path.
            tRdr.Dispose()
            tRdr = Nothing

        Catch ex As Exception

            ' The method name is prefixed to the message, and the original exception is kept as
            ' the inner exception. Rows already appended to HJERRW before the failure, including a
            ' partly filled one, remain there, and OUTCNT counts them.
            Throw New Exception("H0901CHK " & ex.Message, ex)

        Finally
            ' A live reader reaches this point only when an exception interrupted the Try block,
            ' so it is released before the wrapped exception leaves the method.
            If tRdr IsNot Nothing Then
                tRdr.Dispose()
            End If
        End Try

        ' Reached only after the Try block completes; every failure leaves through the Throw
        ' instead.
        H0901CHK = True

    End Function

End Class
