' Checks the stored figures of one form against figures derived from related tables, and records
' the outcome of every comparison for each matching record. H1002CHK builds a single query that
' reads HENY112 rows and left-joins six tables on the shared NENDO, TCD and HCD keys. For each row
' it appends a column to HJERRW and advances OUTCNT. That column holds the record key, an item
' code for each of 14 items, the stored value, the derived value and a ○/× match mark. The method
' relies on gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, dbj, OUTCNT and HJERRW, none of which it
' declares, so they must be set before it is called.
Partial Public Class ClsCheck

    Public Function H1002CHK(ByVal g選択 As Integer) As Boolean
        Dim RS As Odbc.OdbcDataReader = Nothing
        Dim SQLtxt As String = ""
        Dim KENSU As Integer = 0
        Dim G1 As Date

        ' Every HENY112 column that is checked is paired further down with one joined column. For
        ' example, H0111 pairs with tb2.H1187, H0134 with tb4.H0193, H0234 with tb5.H0193, H0334
        ' with tb6.H0193, H0434 with tb7.H0193, H0511 with tb3.H4207 and H0521 with tb3.H5191.
        SQLtxt = "SELECT "
        SQLtxt &= " tb1.NENDO As tb1_NENDO"
        SQLtxt &= ", tb1.TUKI As tb1_TUKI"
        SQLtxt &= ", tb1.TCD As tb1_TCD"
        SQLtxt &= ", tb1.HCD As tb1_HCD"
        SQLtxt &= ", tb1.H0111 As tb1_H0111"
        SQLtxt &= ", tb1.H0121 As tb1_H0121"
        SQLtxt &= ", tb1.H0134 As tb1_H0134"
        SQLtxt &= ", tb1.H0211 As tb1_H0211"
        SQLtxt &= ", tb1.H0221 As tb1_H0221"
        SQLtxt &= ", tb1.H0234 As tb1_H0234"
        SQLtxt &= ", tb1.H0311 As tb1_H0311"
        SQLtxt &= ", tb1.H0321 As tb1_H0321"
        SQLtxt &= ", tb1.H0334 As tb1_H0334"
        SQLtxt &= ", tb1.H0411 As tb1_H0411"
        SQLtxt &= ", tb1.H0421 As tb1_H0421"
        SQLtxt &= ", tb1.H0434 As tb1_H0434"
        SQLtxt &= ", tb1.H0511 As tb1_H0511"
        SQLtxt &= ", tb1.H0521 As tb1_H0521"
        SQLtxt &= ", tb2.H1187 As tb2_H1187"
        SQLtxt &= ", tb2.H2187 As tb2_H2187"
        SQLtxt &= ", tb3.H1191 As tb3_H1191"
        SQLtxt &= ", tb3.H2191 As tb3_H2191"
        SQLtxt &= ", tb3.H3187 As tb3_H3187"
        SQLtxt &= ", tb3.H3191 As tb3_H3191"
        SQLtxt &= ", tb3.H4187 As tb3_H4187"
        SQLtxt &= ", tb3.H4191 As tb3_H4191"
        SQLtxt &= ", tb3.H4207 As tb3_H4207"
        SQLtxt &= ", tb3.H5191 As tb3_H5191"
        SQLtxt &= ", tb4.H0193 As tb4_H0193"
        SQLtxt &= ", tb5.H0193 As tb5_H0193"
        SQLtxt &= ", tb6.H0193 As tb6_H0193"
        SQLtxt &= ", tb7.H0193 As tb7_H0193"
        SQLtxt &= " FROM HENY112 As tb1 "
        ' Because these are LEFT JOINs, a HENY112 row is still returned when a joined table has no
        ' matching key; that table's columns then come back as NULL.
        SQLtxt &= " LEFT JOIN HENY08021 As tb2"
        SQLtxt &= " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        SQLtxt &= " LEFT JOIN HENY08022 As tb3"
        SQLtxt &= " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"
        SQLtxt &= " LEFT JOIN HENY1011 As tb4"
        SQLtxt &= " ON(tb4.NENDO=tb1.NENDO AND tb4.TCD=tb1.TCD AND tb4.HCD=tb1.HCD)"
        SQLtxt &= " LEFT JOIN HENY10112 As tb5"
        SQLtxt &= " ON(tb5.NENDO=tb1.NENDO AND tb5.TCD=tb1.TCD AND tb5.HCD=tb1.HCD)"
        SQLtxt &= " LEFT JOIN HENY10113 As tb6"
        SQLtxt &= " ON(tb6.NENDO=tb1.NENDO AND tb6.TCD=tb1.TCD AND tb6.HCD=tb1.HCD)"
        SQLtxt &= " LEFT JOIN HENY10114 As tb7"
        SQLtxt &= " ON(tb7.NENDO=tb1.NENDO AND tb7.TCD=tb1.TCD AND tb7.HCD=tb1.HCD)"
        ' The year is compared as a quoted string literal, while TCD and HCD are inserted as bare
        ' numbers.
        SQLtxt &= " where tb1.NENDO='" & gﾈﾝﾄﾞ & "'"
        SQLtxt &= " AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' g選択 is written into the SQL as a literal, and AND binds tighter than OR. With g選択 = 0,
        ' the condition reads "HCD=x AND 0=0 OR (…)=1 AND 0=1", so only the single insurer
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ qualifies. With 1, every insurer whose 保険者マスタ SEL is 1 qualifies. Any other
        ' value selects no rows.
        SQLtxt &= " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR "
        ' This scalar subquery expects at most one 保険者マスタ row per TCD/HCD pair.
        SQLtxt &= "(select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1))"
        ' Insurer codes outside 300–887 are excluded whichever branch of the condition applies.
        SQLtxt &= " AND tb1.HCD between 300 AND 887 "

        ' On the normal path the result is always overwritten with True at the end. Failures are
        ' signalled by the exception thrown in the Catch, not by a False result.
        H1002CHK = False

        Try
            '   SQL文の実行
            RS = CType(dbj.ExecuteSql2(SQLtxt), Odbc.OdbcDataReader)
            If RS.HasRows = True Then
                While (RS.Read())
                    G1 = CDate(RS("tb1_NENDO"))
                    Dim H1187 As String
                    Dim H2187 As String
                    Dim H1191 As String
                    Dim H2191 As String
                    Dim H3187 As String
                    Dim H3191 As String
                    Dim H4187 As String
                    Dim H4191 As String
                    Dim H4207 As String
                    Dim H5191 As String
                    Dim H0193_4 As String
                    Dim H0193_5 As String
                    Dim H0193_6 As String
                    Dim H0193_7 As String
                    'Ｈ２８年度以降計算
                    Dim Q111 As Decimal
                    Dim Q113 As Decimal
                    Dim Q193 As Decimal
                    Dim Q211 As Decimal
                    Dim Q213 As Decimal
                    Dim Q293 As Decimal
                    Dim Q311 As Decimal
                    Dim Q312 As Decimal
                    Dim Q313 As Decimal
                    Dim Q314 As Decimal
                    Dim Q315 As Decimal
                    Dim Q316 As Decimal
                    Dim Q393 As Decimal
                    Dim Q494 As Decimal
                    Dim Q593 As Decimal


                    ' Every slot starts as "0", so a NULL column coming from an unmatched LEFT
                    ' JOIN turns into a derived value of 0. A stored value of 0 therefore counts
                    ' as a match when the related row is missing.
                    Dim SQLTBL(14) As String
                    Dim I As Integer
                    For I = 0 To 14
                        SQLTBL(I) = "0"
                    Next I

                    If RS.HasRows = True Then

                        If IsDBNull(RS("tb2_H1187")) = False Then
                            SQLTBL(0) = CStr(RS("tb2_H1187"))
                        End If
                        If IsDBNull(RS("tb2_H2187")) = False Then
                            SQLTBL(1) = CStr(RS("tb2_H2187"))
                        End If
                        If IsDBNull(RS("tb3_H1191")) = False Then
                            SQLTBL(2) = CStr(RS("tb3_H1191"))
                        End If
                        If IsDBNull(RS("tb3_H2191")) = False Then
                            SQLTBL(3) = CStr(RS("tb3_H2191"))
                        End If
                        If IsDBNull(RS("tb3_H3187")) = False Then
                            SQLTBL(4) = CStr(RS("tb3_H3187"))
                        End If
                        If IsDBNull(RS("tb3_H3191")) = False Then
                            SQLTBL(5) = CStr(RS("tb3_H3191"))
                        End If
                        If IsDBNull(RS("tb3_H4187")) = False Then
                            SQLTBL(6) = CStr(RS("tb3_H4187"))
                        End If
                        If IsDBNull(RS("tb3_H4191")) = False Then
                            SQLTBL(7) = CStr(RS("tb3_H4191"))
                        End If
                        If IsDBNull(RS("tb3_H4207")) = False Then
                            SQLTBL(8) = CStr(RS("tb3_H4207"))
                        End If
                        If IsDBNull(RS("tb3_H5191")) = False Then
                            SQLTBL(9) = CStr(RS("tb3_H5191"))
                        End If
                        If IsDBNull(RS("tb4_H0193")) = False Then
                            SQLTBL(10) = CStr(RS("tb4_H0193"))
                        End If
                        If IsDBNull(RS("tb5_H0193")) = False Then
                            SQLTBL(11) = CStr(RS("tb5_H0193"))
                        End If
                        If IsDBNull(RS("tb6_H0193")) = False Then
                            SQLTBL(12) = CStr(RS("tb6_H0193"))
                        End If
                        If IsDBNull(RS("tb7_H0193")) = False Then
                            SQLTBL(13) = CStr(RS("tb7_H0193"))
                        End If
                    End If

                    ' The slots are copied in groups that follow the output items: slots 0, 2 and
                    ' 10 feed items EH10201–EH10204, and slots 1, 3 and 11 feed EH10206–EH10208,
                    ' and so on.
                    H1187 = SQLTBL(0)
                    H1191 = SQLTBL(2)
                    H0193_4 = SQLTBL(10)
                    H2187 = SQLTBL(1)
                    H2191 = SQLTBL(3)
                    H0193_5 = SQLTBL(11)
                    H3187 = SQLTBL(4)
                    H3191 = SQLTBL(5)
                    H0193_6 = SQLTBL(12)
                    H4187 = SQLTBL(6)
                    H4191 = SQLTBL(7)
                    H0193_7 = SQLTBL(13)
                    H4207 = SQLTBL(8)
                    H5191 = SQLTBL(9)

                    ' Val reads only the leading numeric part of the text and yields 0 when there
                    ' is none. For example, "1234" gives 1234 and "abc" gives 0. CDec then gives a
                    ' Decimal for the equality tests below.
                    Q111 = CDec(Val(H1187))
                    Q113 = CDec(Val(H1191))
                    Q193 = CDec(Val(H0193_4))

                    Q211 = CDec(Val(H2187))
                    Q213 = CDec(Val(H2191))
                    Q293 = CDec(Val(H0193_5))

                    Q311 = CDec(Val(H3187))
                    Q312 = CDec(Val(H3191))
                    Q313 = CDec(Val(H0193_6))

                    Q314 = CDec(Val(H4187))
                    Q315 = CDec(Val(H4191))
                    Q316 = CDec(Val(H0193_7))
                    Q393 = CDec(Val(H4207))
                    Q494 = CDec(Val(H5191))


                    ' OUTCNT is incremented before the write, so each record goes into the next
                    ' free column after whatever earlier calls left there.
                    OUTCNT = OUTCNT + 1
                    ' ReDim Preserve may only change the last dimension. Rows 0–400 stay fixed,
                    ' and each record adds a column while keeping the existing data.
                    ReDim Preserve HJERRW(400, OUTCNT)

                    ' Slots 0–3 hold the record key: year, month, prefecture code and insurer
                    ' code. A NULL month is stored as an empty string.
                    HJERRW(0, OUTCNT) = RS("tb1_NENDO")
                    If IsDBNull(RS("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = RS("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If

                    HJERRW(2, OUTCNT) = RS("tb1_TCD")
                    HJERRW(3, OUTCNT) = RS("tb1_HCD")
                    ' Slots 4 and 5 hold fixed labels that identify this check and the form it
                    ' belongs to.
                    HJERRW(4, OUTCNT) = "28"
                    HJERRW(5, OUTCNT) = "様式第１０－２"
                    ' The per-item layout uses fixed offsets. The item code sits at slot k, the
                    ' stored value at k+80, the derived value at k+160 and the match mark at
                    ' k+240. For EH10201 those slots are 6, 86, 166 and 246.
                    HJERRW(6, OUTCNT) = "EH10201"
                    ' "#,0" adds thousands separators and rounds to a whole number, so 1234567 is
                    ' shown as "1,234,567". The display is rounded, but the comparison below uses
                    ' the unrounded value.
                    HJERRW(86, OUTCNT) = Val(RS("tb1_H0111") + 0).ToString("#,0")
                    HJERRW(166, OUTCNT) = Val(Q111).ToString("#,0")
                    ' The match mark comes from exact equality between the stored column and the
                    ' derived Decimal; rounding or a near miss is not tolerated.
                    If RS("tb1_H0111") + 0 = Q111 Then
                        HJERRW(246, OUTCNT) = "○"
                    Else
                        HJERRW(246, OUTCNT) = "×"
                    End If

                    HJERRW(7, OUTCNT) = "EH10202"
                    HJERRW(87, OUTCNT) = Val(RS("tb1_H0121") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(Q113).ToString("#,0")
                    If RS("tb1_H0121") + 0 = Q113 Then
                        HJERRW(247, OUTCNT) = "○"
                    Else
                        HJERRW(247, OUTCNT) = "×"
                    End If

                    HJERRW(8, OUTCNT) = "EH10204"
                    ' Items whose stored column ends in 34 are shown with four decimals. For
                    ' example, 0.12345 is shown as "0.1235", while the test below still compares
                    ' the full values.
                    HJERRW(88, OUTCNT) = Val(RS("tb1_H0134") + 0).ToString("#,0.0000")
                    HJERRW(168, OUTCNT) = Val(Q193).ToString("#,0.0000")
                    If RS("tb1_H0134") + 0 = Q193 Then
                        HJERRW(248, OUTCNT) = "○"
                    Else
                        HJERRW(248, OUTCNT) = "×"
                    End If

                    HJERRW(9, OUTCNT) = "EH10206"
                    HJERRW(89, OUTCNT) = Val(RS("tb1_H0211") + 0).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val(Q211).ToString("#,0")
                    If RS("tb1_H0211") + 0 = Q211 Then
                        HJERRW(249, OUTCNT) = "○"
                    Else
                        HJERRW(249, OUTCNT) = "×"
                    End If

                    HJERRW(10, OUTCNT) = "EH10207"
                    HJERRW(90, OUTCNT) = Val(RS("tb1_H0221") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(Q213).ToString("#,0")
                    If RS("tb1_H0221") + 0 = Q213 Then
                        HJERRW(250, OUTCNT) = "○"
                    Else
                        HJERRW(250, OUTCNT) = "×"
                    End If

                    HJERRW(11, OUTCNT) = "EH10208"
                    HJERRW(91, OUTCNT) = Val(RS("tb1_H0234") + 0).ToString("#,0.0000")
                    HJERRW(171, OUTCNT) = Val(Q293).ToString("#,0.0000")
                    If RS("tb1_H0234") + 0 = Q293 Then
                        HJERRW(251, OUTCNT) = "○"
                    Else
                        HJERRW(251, OUTCNT) = "×"
                    End If

                    HJERRW(12, OUTCNT) = "EH10209"
                    HJERRW(92, OUTCNT) = Val(RS("tb1_H0311") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(Q311).ToString("#,0")
                    If RS("tb1_H0311") + 0 = Q311 Then
                        HJERRW(252, OUTCNT) = "○"
                    Else
                        HJERRW(252, OUTCNT) = "×"
                    End If

                    HJERRW(13, OUTCNT) = "EH10210"
                    HJERRW(93, OUTCNT) = Val(RS("tb1_H0321") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(Q312).ToString("#,0")
                    If RS("tb1_H0321") + 0 = Q312 Then
                        HJERRW(253, OUTCNT) = "○"
                    Else
                        HJERRW(253, OUTCNT) = "×"
                    End If

                    HJERRW(14, OUTCNT) = "EH10211"
                    HJERRW(94, OUTCNT) = Val(RS("tb1_H0334") + 0).ToString("#,0.0000")
                    HJERRW(174, OUTCNT) = Val(Q313).ToString("#,0.0000")
                    If RS("tb1_H0334") + 0 = Q313 Then
                        HJERRW(254, OUTCNT) = "○"
                    Else
                        HJERRW(254, OUTCNT) = "×"
                    End If

                    HJERRW(15, OUTCNT) = "EH10212"
                    HJERRW(95, OUTCNT) = Val(RS("tb1_H0411") + 0).ToString("#,0")
                    HJERRW(175, OUTCNT) = Val(Q314).ToString("#,0")
                    If RS("tb1_H0411") + 0 = Q314 Then
                        HJERRW(255, OUTCNT) = "○"
                    Else
                        HJERRW(255, OUTCNT) = "×"
                    End If

                    HJERRW(16, OUTCNT) = "EH10213"
                    HJERRW(96, OUTCNT) = Val(RS("tb1_H0421") + 0).ToString("#,0")
                    HJERRW(176, OUTCNT) = Val(Q315).ToString("#,0")
                    If RS("tb1_H0421") + 0 = Q315 Then
                        HJERRW(256, OUTCNT) = "○"
                    Else
                        HJERRW(256, OUTCNT) = "×"
                    End If

                    HJERRW(17, OUTCNT) = "EH10214"
                    HJERRW(97, OUTCNT) = Val(RS("tb1_H0434") + 0).ToString("#,0.0000")
                    HJERRW(177, OUTCNT) = Val(Q316).ToString("#,0.0000")
                    If RS("tb1_H0434") + 0 = Q316 Then
                        HJERRW(257, OUTCNT) = "○"
                    Else
                        HJERRW(257, OUTCNT) = "×"
                    End If

                    ' The last two items take their derived values from a single tb3 column each:
                    ' H4207 for EH10215 and H5191 for EH10216.
                    HJERRW(18, OUTCNT) = "EH10215"
                    HJERRW(98, OUTCNT) = Val(RS("tb1_H0511") + 0).ToString("#,0")
                    HJERRW(178, OUTCNT) = Val(Q393).ToString("#,0")
                    If RS("tb1_H0511") + 0 = Q393 Then
                        HJERRW(258, OUTCNT) = "○"
                    Else
                        HJERRW(258, OUTCNT) = "×"
                    End If

                    HJERRW(19, OUTCNT) = "EH10216"
                    HJERRW(99, OUTCNT) = Val(RS("tb1_H0521") + 0).ToString("#,0")
                    HJERRW(179, OUTCNT) = Val(Q494).ToString("#,0")
                    If RS("tb1_H0521") + 0 = Q494 Then
                        HJERRW(259, OUTCNT) = "○"
                    Else
                        HJERRW(259, OUTCNT) = "×"
                    End If

                End While
            End If
            ' Setting RS to Nothing here makes the Finally block skip a second Dispose on the
            ' normal path. If an exception occurs, RS is still set and Finally disposes it.
            RS.Dispose()
            RS = Nothing
        Catch ex As Exception
            ' The original exception is kept as the inner exception, and its message is prefixed
            ' with the method name so the failing check can be identified.
            Throw New Exception("H1002CHK " & ex.Message, ex)
        Finally
            If Not (RS Is Nothing) Then
                RS.Dispose()
            End If
        End Try

        ' True is reached only after every row has been appended, including when the query returns
        ' no rows and HJERRW and OUTCNT are left unchanged.
        H1002CHK = True

    End Function


End Class
