' Checks fourteen values of each HENY111 row against the matching values held in six related
' tables, and records every comparison in the shared HJERRW grid. H1001CHK builds one SQL query
' that left-joins the six tables to HENY111 on NENDO, TCD and HCD, filtered by the global year,
' prefecture number and insurer number or by the SEL flag in 保険者マスタ. For each returned row it
' increments OUTCNT, grows HJERRW by one column, and fills in header fields, item codes, both
' formatted values and a match mark per item. HJERRW and OUTCNT are read and extended in place, so
' columns written by earlier checks are kept and new ones follow them.
Imports SELNETIX.ClsCommon
Imports System.Data.Odbc
Imports System.Math
Partial Public Class ClsCheck


    ' H27年度改正対応 ↓ START
#Region "外部からアクセスされる項目"
#End Region
    ' H27年度改正対応 ↑  END


#Region "既存項目"
    ''' <summary>
    ''' g選択 picks the scope: 0 checks only the insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 checks every insurer whose
    ''' SEL is 1 in 保険者マスタ. The result is True once all rows are written, including when the query
    ''' returns none; a failure is rethrown rather than returned as False.
    ''' </summary>
    Public Function H1001CHK(ByVal g選択 As Integer) As Boolean

        Dim RecdR As OdbcDataReader = Nothing
        Dim jCMD As String = ""

        jCMD = "SELECT "
        jCMD = jCMD + " tb1.NENDO As tb1_NENDO"
        jCMD = jCMD + ", tb1.TUKI As tb1_TUKI"
        jCMD = jCMD + ", tb1.TCD As tb1_TCD"
        jCMD = jCMD + ", tb1.HCD As tb1_HCD"

        ' These fourteen tb1 columns are the values under check; each is later paired with one
        ' value from tb2 to tb7.
        jCMD = jCMD + ", tb1.H0111 As tb1_H0111"
        jCMD = jCMD + ", tb1.H0121 As tb1_H0121"
        jCMD = jCMD + ", tb1.H0134 As tb1_H0134"
        jCMD = jCMD + ", tb1.H0211 As tb1_H0211"
        jCMD = jCMD + ", tb1.H0221 As tb1_H0221"
        jCMD = jCMD + ", tb1.H0234 As tb1_H0234"
        jCMD = jCMD + ", tb1.H0311 As tb1_H0311"
        jCMD = jCMD + ", tb1.H0321 As tb1_H0321"
        jCMD = jCMD + ", tb1.H0334 As tb1_H0334"
        jCMD = jCMD + ", tb1.H0411 As tb1_H0411"
        jCMD = jCMD + ", tb1.H0421 As tb1_H0421"
        jCMD = jCMD + ", tb1.H0434 As tb1_H0434"
        jCMD = jCMD + ", tb1.H0511 As tb1_H0511"
        jCMD = jCMD + ", tb1.H0521 As tb1_H0521"

        jCMD = jCMD + ", tb2.H1187 As tb2_H1187"
        jCMD = jCMD + ", tb2.H2187 As tb2_H2187"

        jCMD = jCMD + ", tb3.H1191 As tb3_H1191"
        jCMD = jCMD + ", tb3.H2191 As tb3_H2191"
        jCMD = jCMD + ", tb3.H3187 As tb3_H3187"
        jCMD = jCMD + ", tb3.H3191 As tb3_H3191"
        jCMD = jCMD + ", tb3.H4187 As tb3_H4187"
        jCMD = jCMD + ", tb3.H4191 As tb3_H4191"
        jCMD = jCMD + ", tb3.H4207 As tb3_H4207"
        jCMD = jCMD + ", tb3.H5191 As tb3_H5191"

        ' All four tables supply a column named H0193, so the aliases tb4_ to tb7_ are what keep
        ' them apart when read by name.
        jCMD = jCMD + ", tb4.H0193 As tb4_H0193"
        jCMD = jCMD + ", tb5.H0193 As tb5_H0193"
        jCMD = jCMD + ", tb6.H0193 As tb6_H0193"
        jCMD = jCMD + ", tb7.H0193 As tb7_H0193"

        jCMD = jCMD + " FROM HENY111 As tb1 "
        ' LEFT JOINs keep every tb1 row even when a related table has no matching row; the missing
        ' columns then come back as NULL and are treated as zero below.
        jCMD = jCMD + " LEFT JOIN HENY08011 As tb2"
        jCMD = jCMD + " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        jCMD = jCMD + " LEFT JOIN HENY08012 As tb3"
        jCMD = jCMD + " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"
        jCMD = jCMD + " LEFT JOIN HENY091 As tb4"
        jCMD = jCMD + " ON(tb4.NENDO=tb1.NENDO AND tb4.TCD=tb1.TCD AND tb4.HCD=tb1.HCD)"
        jCMD = jCMD + " LEFT JOIN HENY0912 As tb5"
        jCMD = jCMD + " ON(tb5.NENDO=tb1.NENDO AND tb5.TCD=tb1.TCD AND tb5.HCD=tb1.HCD)"
        jCMD = jCMD + " LEFT JOIN HENY0913 As tb6"
        jCMD = jCMD + " ON(tb6.NENDO=tb1.NENDO AND tb6.TCD=tb1.TCD AND tb6.HCD=tb1.HCD)"
        jCMD = jCMD + " LEFT JOIN HENY0914 As tb7"
        jCMD = jCMD + " ON(tb7.NENDO=tb1.NENDO AND tb7.TCD=tb1.TCD AND tb7.HCD=tb1.HCD)"

        ' AND binds tighter than OR, so the inner test reads (HCD = insurer AND g選択 = 0) OR (SEL =
        ' 1 AND g選択 = 1). With g選択 = 1, a row with HCD 301 passes only if its 保険者マスタ entry has SEL
        ' = 1. Either way HCD must lie in 300 to 887 inclusive.
        jCMD = jCMD + " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 300 AND 887 "

        H1001CHK = False
        Try
            RecdR = dbj.ExecuteSql2(jCMD)
            If RecdR.HasRows = True Then

                Do Until RecdR.Read = False


                    Dim tb1_NENDO As Date = RecdR("tb1_NENDO")

                    ' wHjo holds the comparison values as text; each slot is filled from one
                    ' aliased column, and slot 14 is never set from the reader.
                    Dim wHjo(14) As String

                    '変数のクリア
                    For k As Integer = 0 To 14
                        ' Starting every slot at "0" means a NULL from a left join yields 0 after
                        ' Val.
                        wHjo(k) = "0"
                    Next k

                    If RecdR.HasRows = True Then
                        ' Slots 0 to 9 take tb2 and tb3 values, slots 10 to 13 take the H0193
                        ' column of tb4 to tb7.
                        If IsDBNull(RecdR("tb2_H1187")) = False Then
                            wHjo(0) = RecdR("tb2_H1187")
                        End If
                        If IsDBNull(RecdR("tb2_H2187")) = False Then
                            wHjo(1) = RecdR("tb2_H2187")
                        End If

                        If IsDBNull(RecdR("tb3_H1191")) = False Then
                            wHjo(2) = RecdR("tb3_H1191")
                        End If
                        If IsDBNull(RecdR("tb3_H2191")) = False Then
                            wHjo(3) = RecdR("tb3_H2191")
                        End If
                        If IsDBNull(RecdR("tb3_H3187")) = False Then
                            wHjo(4) = RecdR("tb3_H3187")
                        End If
                        If IsDBNull(RecdR("tb3_H3191")) = False Then
                            wHjo(5) = RecdR("tb3_H3191")
                        End If
                        If IsDBNull(RecdR("tb3_H4187")) = False Then
                            wHjo(6) = RecdR("tb3_H4187")
                        End If
                        If IsDBNull(RecdR("tb3_H4191")) = False Then
                            wHjo(7) = RecdR("tb3_H4191")
                        End If
                        If IsDBNull(RecdR("tb3_H4207")) = False Then
                            wHjo(8) = RecdR("tb3_H4207")
                        End If
                        If IsDBNull(RecdR("tb3_H5191")) = False Then
                            wHjo(9) = RecdR("tb3_H5191")
                        End If

                        If IsDBNull(RecdR("tb4_H0193")) = False Then
                            wHjo(10) = RecdR("tb4_H0193")
                        End If

                        If IsDBNull(RecdR("tb5_H0193")) = False Then
                            wHjo(11) = RecdR("tb5_H0193")
                        End If
                        If IsDBNull(RecdR("tb6_H0193")) = False Then
                            wHjo(12) = RecdR("tb6_H0193")
                        End If
                        If IsDBNull(RecdR("tb7_H0193")) = False Then
                            wHjo(13) = RecdR("tb7_H0193")
                        End If

                    End If

                    ' Slot order does not follow item order: item 11 uses slot 0, item 21 uses
                    ' slot 2 and item 34 uses slot 10, and the same pattern holds for groups 2 to
                    ' 4. Group 5 has no 34 item. Val returns 0 for text that does not start with a
                    ' number.
                    Dim wH1111 As Decimal = Val(wHjo(0))
                    Dim wH1121 As Decimal = Val(wHjo(2))
                    Dim wH1134 As Decimal = Val(wHjo(10))
                    Dim wH2111 As Decimal = Val(wHjo(1))
                    Dim wH2121 As Decimal = Val(wHjo(3))
                    Dim wH2134 As Decimal = Val(wHjo(11))

                    Dim wH3111 As Decimal = Val(wHjo(4))
                    Dim wH3121 As Decimal = Val(wHjo(5))
                    Dim wH3134 As Decimal = Val(wHjo(12))

                    Dim wH4111 As Decimal = Val(wHjo(6))
                    Dim wH4121 As Decimal = Val(wHjo(7))
                    Dim wH4134 As Decimal = Val(wHjo(13))
                    Dim wH5111 As Decimal = Val(wHjo(8))
                    Dim wH5121 As Decimal = Val(wHjo(9))

                    ' Each row takes the next column. If OUTCNT was 0 the first row lands in
                    ' column 1, so column 0 is left as it was.
                    OUTCNT = OUTCNT + 1
                    ' ReDim Preserve can only grow the last dimension, so the row count of 401
                    ' entries stays fixed and only the column count follows OUTCNT.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = RecdR("tb1_NENDO")
                    ' A NULL month is stored as an empty string so the column always holds a
                    ' value.
                    If IsDBNull(RecdR("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = RecdR("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = RecdR("tb1_TCD")
                    HJERRW(3, OUTCNT) = RecdR("tb1_HCD")

                    ' Entries 4 and 5 are fixed header values written to every column.
                    HJERRW(4, OUTCNT) = 27
                    HJERRW(5, OUTCNT) = "様式第１０－１"
                    ' Each item fills four entries 80 apart: its code at 6 to 19, the HENY111
                    ' value at 86 to 99, the comparison value at 166 to 179 and the mark at 246 to
                    ' 259.
                    HJERRW(6, OUTCNT) = "EH10101"
                    HJERRW(86, OUTCNT) = Val(RecdR("tb1_H0111") + 0).ToString("#,0")
                    HJERRW(166, OUTCNT) = Val(wH1111).ToString("#,0")
                    ' The mark is ○ when both values are equal and × otherwise. Example: H0111 =
                    ' 1234 and tb2_H1187 = "1234" give "1,234", "1,234" and ○, while 1234 against
                    ' NULL gives "1,234", "0" and ×.
                    HJERRW(246, OUTCNT) = If(RecdR("tb1_H0111") + 0 = wH1111, "○", "×")
                    HJERRW(7, OUTCNT) = "EH10102"
                    HJERRW(87, OUTCNT) = Val(RecdR("tb1_H0121") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(wH1121).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(RecdR("tb1_H0121") + 0 = wH1121, "○", "×")
                    HJERRW(8, OUTCNT) = "EH10104"
                    ' The 34 items keep four decimals, so 0.5 shows as "0.5000" and the comparison
                    ' is on the exact value, not on the text.
                    HJERRW(88, OUTCNT) = Val(RecdR("tb1_H0134") + 0).ToString("#,0.0000")
                    HJERRW(168, OUTCNT) = Val(wH1134).ToString("#,0.0000")
                    HJERRW(248, OUTCNT) = If(RecdR("tb1_H0134") + 0 = wH1134, "○", "×")
                    HJERRW(9, OUTCNT) = "EH10106"
                    HJERRW(89, OUTCNT) = Val(RecdR("tb1_H0211") + 0).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val(wH2111).ToString("#,0")
                    HJERRW(249, OUTCNT) = If(RecdR("tb1_H0211") + 0 = wH2111, "○", "×")
                    HJERRW(10, OUTCNT) = "EH10107"
                    HJERRW(90, OUTCNT) = Val(RecdR("tb1_H0221") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(wH2121).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(RecdR("tb1_H0221") + 0 = wH2121, "○", "×")
                    HJERRW(11, OUTCNT) = "EH10108"
                    HJERRW(91, OUTCNT) = Val(RecdR("tb1_H0234") + 0).ToString("#,0.0000")
                    HJERRW(171, OUTCNT) = Val(wH2134).ToString("#,0.0000")
                    HJERRW(251, OUTCNT) = If(RecdR("tb1_H0234") + 0 = wH2134, "○", "×")
                    HJERRW(12, OUTCNT) = "EH10109"
                    HJERRW(92, OUTCNT) = Val(RecdR("tb1_H0311") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(wH3111).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(RecdR("tb1_H0311") + 0 = wH3111, "○", "×")
                    HJERRW(13, OUTCNT) = "EH10110"
                    HJERRW(93, OUTCNT) = Val(RecdR("tb1_H0321") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(wH3121).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(RecdR("tb1_H0321") + 0 = wH3121, "○", "×")
                    HJERRW(14, OUTCNT) = "EH10111"
                    HJERRW(94, OUTCNT) = Val(RecdR("tb1_H0334") + 0).ToString("#,0.0000")
                    HJERRW(174, OUTCNT) = Val(wH3134).ToString("#,0.0000")
                    HJERRW(254, OUTCNT) = If(RecdR("tb1_H0334") + 0 = wH3134, "○", "×")
                    HJERRW(15, OUTCNT) = "EH10112"
                    HJERRW(95, OUTCNT) = Val(RecdR("tb1_H0411") + 0).ToString("#,0")
                    HJERRW(175, OUTCNT) = Val(wH4111).ToString("#,0")
                    HJERRW(255, OUTCNT) = If(RecdR("tb1_H0411") + 0 = wH4111, "○", "×")
                    HJERRW(16, OUTCNT) = "EH10113"
                    HJERRW(96, OUTCNT) = Val(RecdR("tb1_H0421") + 0).ToString("#,0")
                    HJERRW(176, OUTCNT) = Val(wH4121).ToString("#,0")
                    HJERRW(256, OUTCNT) = If(RecdR("tb1_H0421") + 0 = wH4121, "○", "×")
                    HJERRW(17, OUTCNT) = "EH10114"
                    HJERRW(97, OUTCNT) = Val(RecdR("tb1_H0434") + 0).ToString("#,0.0000")
                    HJERRW(177, OUTCNT) = Val(wH4134).ToString("#,0.0000")
                    HJERRW(257, OUTCNT) = If(RecdR("tb1_H0434") + 0 = wH4134, "○", "×")
                    HJERRW(18, OUTCNT) = "EH10115"
                    HJERRW(98, OUTCNT) = Val(RecdR("tb1_H0511") + 0).ToString("#,0")
                    HJERRW(178, OUTCNT) = Val(wH5111).ToString("#,0")
                    HJERRW(258, OUTCNT) = If(RecdR("tb1_H0511") + 0 = wH5111, "○", "×")
                    HJERRW(19, OUTCNT) = "EH10116"
                    HJERRW(99, OUTCNT) = Val(RecdR("tb1_H0521") + 0).ToString("#,0")
                    HJERRW(179, OUTCNT) = Val(wH5121).ToString("#,0")
                    HJERRW(259, OUTCNT) = If(RecdR("tb1_H0521") + 0 = wH5121, "○", "×")

                Loop
            End If
            ' Setting RecdR to Nothing after disposing stops the Finally block from disposing the
            ' reader a second time on the normal path.
            RecdR.Dispose()
            RecdR = Nothing
        Catch ex As Exception
            ' The method name is prefixed to the message so the caller can tell which check
            ' failed; the original exception is kept as the inner exception.
            Throw New Exception("H1001CHK " & ex.Message, ex)
        Finally
            ' On the error path the reader is still open here, so it is disposed before the
            ' exception leaves the method.
            If Not RecdR Is Nothing Then
                RecdR.Dispose()
            End If
        End Try
        ' This line is reached only when no exception was thrown, so True means every row was
        ' written to HJERRW.
        H1001CHK = True
    End Function


#End Region

End Class
