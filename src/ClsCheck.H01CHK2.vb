' Cross-checks totals on the H1 sheet against figures from related tables and appends one result
' row per insurer to the HJERRW grid. H01CHK2 builds a single query that left-joins HENY01 to six
' other tables on year, prefecture and insurer code. It reads each joined figure as text, using
' "0" when the value is null, and converts it to Decimal. For every row it grows HJERRW by one
' column and writes the key fields, then for each of fifteen checks it stores an error code, both
' figures with thousands separators, and ○ when they are equal or × when they differ. OUTCNT and
' HJERRW are declared outside the method, so new rows are added after whatever is already stored.
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports Microsoft.ReportingServices.Interfaces
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Math

Partial Public Class ClsCheck

    '確認数

    '都道府県・保険者

    'エラーメッセージ

    '保険者マスタ

    '================================================
    'データチェック
    'Ｈ１シート
    '================================================
    Public Function H01CHK2(ByVal g選択 As Integer) As Boolean
        ' Declared outside the Try so that the Finally block can still reach the reader.
        Dim objR As OdbcDataReader
        Dim SQL As String = ""

        ' Each column is aliased with its table prefix so that same-named columns (H0141 in HENY01
        ' and HENY02, H0535 in HENY111 and HENY112, H0073 in HENY01 and HENY111) stay distinct in
        ' the reader.
        SQL = "SELECT "
        SQL = SQL & " tb1.NENDO As tb1_NENDO"
        SQL = SQL & ", tb1.TUKI As tb1_TUKI"
        SQL = SQL & ", tb1.TCD As tb1_TCD"
        SQL = SQL & ", tb1.HCD As tb1_HCD"
        SQL = SQL & ", tb1.H0021 As tb1_H0021"
        SQL = SQL & ", tb1.H0022 As tb1_H0022"
        SQL = SQL & ", tb1.H0051 As tb1_H0051"
        SQL = SQL & ", tb1.H0052 As tb1_H0052"
        SQL = SQL & ", tb1.H0071 As tb1_H0071"
        SQL = SQL & ", tb1.H0075 As tb1_H0075"
        SQL = SQL & ", tb1.H0091 As tb1_H0091"
        SQL = SQL & ", tb1.H0074 As tb1_H0074"
        SQL = SQL & ", tb1.H0121 As tb1_H0121"
        SQL = SQL & ", tb1.H0101_A As tb1_H0101_A"
        SQL = SQL & ", tb1.H0111 As tb1_H0111"
        SQL = SQL & ", tb1.H0073 As tb1_H0073"
        SQL = SQL & ", tb1.H0141 As tb1_H0141"
        SQL = SQL & ", tb1.H0066 As tb1_H0066"
        SQL = SQL & ", tb1.H0171 As tb1_H0171"
        SQL = SQL & ", tb2.H0131 As tb2_H0131"
        SQL = SQL & ", tb2.H0141 As tb2_H0141"
        SQL = SQL & ", tb2.H0132 As tb2_H0132"
        SQL = SQL & ", tb2.H0142 As tb2_H0142"
        SQL = SQL & ", tb3.H0053 As tb3_H0053"
        SQL = SQL & ", tb3.H0143 As tb3_H0143"
        SQL = SQL & ", tb4.H0535 As tb4_H0535"
        SQL = SQL & ", tb4.H0073 As tb4_H0073"
        SQL = SQL & ", tb5.H0535 As tb5_H0535"
        SQL = SQL & ", tb6.H0062 As tb6_H0062"
        SQL = SQL & ", tb6.H0142 As tb6_H0142"
        SQL = SQL & ", tb6.H0172 As tb6_H0172"
        SQL = SQL & ", tb6.H0272 As tb6_H0272"
        SQL = SQL & ", tb7.H5274 As tb7_H5274"
        SQL = SQL & ", tb7.H5314 As tb7_H5314"
        SQL = SQL & ", tb7.H5531 As tb7_H5531"
        ' Every join is a LEFT JOIN on NENDO, TCD and HCD, so an HENY01 row is kept even when a
        ' related table has no matching row; those columns then arrive as DBNull and count as 0
        ' below. Each extra match in a related table yields one more output row.
        SQL = SQL & " FROM HENY01 As tb1 "
        SQL = SQL & " LEFT JOIN HENY02 As tb2"
        SQL = SQL & " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        SQL = SQL & " LEFT JOIN HENY051 As tb3"
        SQL = SQL & " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"
        SQL = SQL & " LEFT JOIN HENY111 As tb4"
        SQL = SQL & " ON(tb4.NENDO=tb1.NENDO AND tb4.TCD=tb1.TCD AND tb4.HCD=tb1.HCD)"
        SQL = SQL & " LEFT JOIN HENY112 As tb5"
        SQL = SQL & " ON(tb5.NENDO=tb1.NENDO AND tb5.TCD=tb1.TCD AND tb5.HCD=tb1.HCD)"
        SQL = SQL & " LEFT JOIN HENY13 As tb6"
        SQL = SQL & " ON(tb6.NENDO=tb1.NENDO AND tb6.TCD=tb1.TCD AND tb6.HCD=tb1.HCD)"
        SQL = SQL & " LEFT JOIN HENY08032 As tb7"
        ' The WHERE clause that follows keeps only year gﾈﾝﾄﾞ, prefecture gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and HCD
        ' from 300 to 887 inclusive. g選択 is pasted in as a literal: with 0 the text reads "HCD=n
        ' AND 0=0 OR (…)=1 AND 0=1", and because AND binds before OR only insurer n passes. With 1
        ' only insurers whose 保険者マスタ SEL is 1 pass. Any other value matches nothing.
        SQL = SQL & " ON(tb7.NENDO=tb1.NENDO AND tb7.TCD=tb1.TCD AND tb7.HCD=tb1.HCD)"
        '保険者指定が有効かつ、検証元帳で検証ボタンをクリックした保険者の場合
        SQL = SQL & " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR " &
            "(select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) " &
            "AND tb1.HCD between 300 AND 887 "

        ' The function returns True whenever the query and loop finish, including when no row
        ' matches; a failure is rethrown instead of returning False.
        H01CHK2 = False

        Try
            objR = dbj.ExecuteSql2(SQL)

            With objR
                If .HasRows Then

                    Do While .Read

                        Dim 年度 As Date = .Item("tb1_NENDO")

                        ' Sixteen text slots, one per joined figure, filled from the reader and
                        ' converted to Decimal below.
                        Dim 一時データ(15) As String

                        Dim H0135 As Decimal
                        Dim H0135b As Decimal
                        Dim H0251 As Decimal
                        Dim H0252 As Decimal
                        Dim H0253 As Decimal
                        Dim H0254 As Decimal
                        Dim H0263 As Decimal
                        Dim H0271 As Decimal
                        Dim H0351 As Decimal
                        Dim H1481 As Decimal
                        Dim H1482 As Decimal
                        Dim H1483 As Decimal
                        Dim H1531 As Decimal
                        Dim H1571 As Decimal
                        Dim H1572 As Decimal

                        Dim i As Integer

                        ' Pre-filling every slot with "0" is what turns a DBNull from a missed
                        ' LEFT JOIN into zero, so the later Val calls never see Nothing.
                        For i = 0 To 15
                            一時データ(i) = "0"
                        Next

                        If .HasRows Then
                            ' Slot order does not follow column order (slot 14 holds tb6_H0272,
                            ' slot 15 holds tb7_H5531), and the Val assignments below depend on
                            ' this exact mapping.
                            If Not IsDBNull(.Item("tb2_H0131")) Then
                                一時データ(0) = .Item("tb2_H0131")
                            End If
                            If Not IsDBNull(.Item("tb2_H0141")) Then
                                一時データ(1) = .Item("tb2_H0141")
                            End If
                            If Not IsDBNull(.Item("tb2_H0132")) Then
                                一時データ(2) = .Item("tb2_H0132")
                            End If
                            If Not IsDBNull(.Item("tb2_H0142")) Then
                                一時データ(3) = .Item("tb2_H0142")
                            End If
                            If Not IsDBNull(.Item("tb3_H0053")) Then
                                一時データ(4) = .Item("tb3_H0053")
                            End If
                            If Not IsDBNull(.Item("tb3_H0143")) Then
                                一時データ(5) = .Item("tb3_H0143")
                            End If
                            If Not IsDBNull(.Item("tb4_H0535")) Then
                                一時データ(6) = .Item("tb4_H0535")
                            End If
                            If Not IsDBNull(.Item("tb4_H0073")) Then
                                一時データ(7) = .Item("tb4_H0073")
                            End If
                            If Not IsDBNull(.Item("tb5_H0535")) Then
                                一時データ(8) = .Item("tb5_H0535")
                            End If
                            If Not IsDBNull(.Item("tb6_H0062")) Then
                                一時データ(9) = .Item("tb6_H0062")
                            End If
                            If Not IsDBNull(.Item("tb6_H0142")) Then
                                一時データ(10) = .Item("tb6_H0142")
                            End If
                            If Not IsDBNull(.Item("tb6_H0172")) Then
                                一時データ(11) = .Item("tb6_H0172")
                            End If
                            If Not IsDBNull(.Item("tb7_H5274")) Then
                                一時データ(12) = .Item("tb7_H5274")
                            End If
                            If Not IsDBNull(.Item("tb7_H5314")) Then
                                一時データ(13) = .Item("tb7_H5314")
                            End If
                            If Not IsDBNull(.Item("tb6_H0272")) Then
                                一時データ(14) = .Item("tb6_H0272")
                            End If
                            If Not IsDBNull(.Item("tb7_H5531")) Then
                                一時データ(15) = .Item("tb7_H5531")
                            End If

                        End If

                        ' Val reads the leading numeric part of the text and gives 0 when there is
                        ' none, so conversion does not throw; for example, "1500" becomes 1500.
                        H0135 = Val(一時データ(0))
                        H0135b = Val(一時データ(1))
                        H0251 = Val(一時データ(4))
                        H0252 = Val(一時データ(5))
                        ' H0253 is the only summed figure, HENY111.H0535 plus HENY112.H0535; for
                        ' example, 120 and 30 give 150, which is then checked against tb1_H0071.
                        H0253 = Val(一時データ(6)) + Val(一時データ(8))
                        H0254 = Val(一時データ(7))
                        H0263 = Val(一時データ(9))
                        H0271 = Val(一時データ(12))
                        H0351 = Val(一時データ(10))
                        H1481 = Val(一時データ(2))
                        H1482 = Val(一時データ(3))
                        H1483 = Val(一時データ(13))
                        H1531 = Val(一時データ(11))
                        H1571 = Val(一時データ(15))
                        H1572 = Val(一時データ(14))

                        ' OUTCNT is raised before use, so each row takes the next column; starting
                        ' from 0, the first row lands in column 1.
                        OUTCNT = OUTCNT + 1

                        ' ReDim Preserve can resize only the last dimension, which is why the row
                        ' index is the second one; the first stays fixed at 0..400 and earlier
                        ' columns keep their values.
                        ReDim Preserve HJERRW(400, OUTCNT)

                        ' Layout for each check at index k from 6 to 20: the code at k, the HENY01
                        ' figure at k+80, the derived figure at k+160 and the mark at k+240. For
                        ' example, EH01051 at 6 uses 86, 166 and 246.
                        HJERRW(0, OUTCNT) = .Item("tb1_NENDO") '年度
                        ' TUKI may be null, so an empty string is stored in that case.
                        If Not IsDBNull(.Item("tb1_TUKI")) Then
                            HJERRW(1, OUTCNT) = .Item("tb1_TUKI") '月
                        Else
                            HJERRW(1, OUTCNT) = "" '月
                        End If
                        HJERRW(2, OUTCNT) = .Item("tb1_TCD") '都道府県コード
                        HJERRW(3, OUTCNT) = .Item("tb1_HCD") '保険者コード
                        ' A fixed 32 is written whatever the row holds.
                        HJERRW(4, OUTCNT) = 32 '事業所数
                        HJERRW(5, OUTCNT) = "様式第１"
                        HJERRW(6, OUTCNT) = "EH01051"
                        ' Adding 0 makes the late-bound Object numeric before Val. "#,0" inserts
                        ' group separators and drops decimals, so 1234567 becomes "1,234,567".
                        HJERRW(86, OUTCNT) = Val(.Item("tb1_H0021") + 0).ToString("#,0") '---①-1
                        HJERRW(166, OUTCNT) = Val(H0135).ToString("#,0") '---②-1

                        ' The comparison is numeric, not textual: a stored 100.0 equals a derived
                        ' 100 and gets ○, while any difference, however small, gets ×.
                        If .Item("tb1_H0021") + 0 = H0135 Then
                            HJERRW(246, OUTCNT) = "○"
                        Else
                            HJERRW(246, OUTCNT) = "×"
                        End If


                        ' Each following block repeats the same four writes for the next check,
                        ' with every index one higher.
                        HJERRW(7, OUTCNT) = "EH01052"
                        HJERRW(87, OUTCNT) = Val(.Item("tb1_H0022") + 0).ToString("#,0") '-----①-2
                        HJERRW(167, OUTCNT) = Val(H0135b).ToString("#,0") '----②-2
                        If .Item("tb1_H0022") + 0 = H0135b Then '②ー2
                            HJERRW(247, OUTCNT) = "○"
                        Else
                            HJERRW(247, OUTCNT) = "×"
                        End If


                        HJERRW(8, OUTCNT) = "EH01053"
                        HJERRW(88, OUTCNT) = Val(.Item("tb1_H0051") + 0).ToString("#,0") '-----①-3
                        HJERRW(168, OUTCNT) = Val(H0251).ToString("#,0") '-----②-3
                        If .Item("tb1_H0051") + 0 = H0251 Then
                            HJERRW(248, OUTCNT) = "○"
                        Else
                            HJERRW(248, OUTCNT) = "×"
                        End If


                        HJERRW(9, OUTCNT) = "EH01054"
                        HJERRW(89, OUTCNT) = Val(.Item("tb1_H0052") + 0).ToString("#,0") '-----①-4
                        HJERRW(169, OUTCNT) = Val(H0252).ToString("#,0") '----②-4
                        If .Item("tb1_H0052") + 0 = H0252 Then
                            HJERRW(249, OUTCNT) = "○"
                        Else
                            HJERRW(249, OUTCNT) = "×"
                        End If


                        HJERRW(10, OUTCNT) = "EH01055"
                        HJERRW(90, OUTCNT) = Val(.Item("tb1_H0071") + 0).ToString("#,0") '-----①-5
                        HJERRW(170, OUTCNT) = Val(H0253).ToString("#,0") '-----②-5
                        If .Item("tb1_H0071") + 0 = H0253 Then
                            HJERRW(250, OUTCNT) = "○"
                        Else
                            HJERRW(250, OUTCNT) = "×"
                        End If


                        ' The codes skip some numbers (EH01056, EH01059–61, EH01067), but the
                        ' array indices stay consecutive, so a check's index cannot be worked out
                        ' from its code.
                        HJERRW(11, OUTCNT) = "EH01057"
                        HJERRW(91, OUTCNT) = Val(.Item("tb1_H0075") + 0).ToString("#,0") '-----①-6
                        HJERRW(171, OUTCNT) = Val(H0254).ToString("#,0") '----②-6
                        If .Item("tb1_H0075") + 0 = H0254 Then
                            HJERRW(251, OUTCNT) = "○"
                        Else
                            HJERRW(251, OUTCNT) = "×"
                        End If


                        HJERRW(12, OUTCNT) = "EH01058"
                        HJERRW(92, OUTCNT) = Val(.Item("tb1_H0091") + 0).ToString("#,0") '-----①-7
                        HJERRW(172, OUTCNT) = Val(H0263).ToString("#,0") '-----②-7
                        If .Item("tb1_H0091") + 0 = H0263 Then
                            HJERRW(252, OUTCNT) = "○"
                        Else
                            HJERRW(252, OUTCNT) = "×"
                        End If


                        HJERRW(13, OUTCNT) = "EH01062"
                        HJERRW(93, OUTCNT) = Val(.Item("tb1_H0074") + 0).ToString("#,0") '-----①-9
                        HJERRW(173, OUTCNT) = Val(H0271).ToString("#,0") '----②-9
                        If .Item("tb1_H0074") + 0 = H0271 Then
                            HJERRW(253, OUTCNT) = "○"
                        Else
                            HJERRW(253, OUTCNT) = "×"
                        End If


                        HJERRW(14, OUTCNT) = "EH01063"
                        HJERRW(94, OUTCNT) = Val(.Item("tb1_H0121") + 0).ToString("#,0") '-----①-10
                        HJERRW(174, OUTCNT) = Val(H0351).ToString("#,0") '----②-10
                        If .Item("tb1_H0121") + 0 = H0351 Then
                            HJERRW(254, OUTCNT) = "○"
                        Else
                            HJERRW(254, OUTCNT) = "×"
                        End If


                        ' Compared against H1481, which comes from tb2_H0132.
                        HJERRW(15, OUTCNT) = "EH01064"
                        HJERRW(95, OUTCNT) = Val(.Item("tb1_H0101_A") + 0).ToString("#,0") '-----①-11
                        HJERRW(175, OUTCNT) = Val(H1481).ToString("#,0") '----②-11
                        If .Item("tb1_H0101_A") + 0 = H1481 Then
                            HJERRW(255, OUTCNT) = "○"
                        Else
                            HJERRW(255, OUTCNT) = "×"
                        End If


                        HJERRW(16, OUTCNT) = "EH01065"
                        HJERRW(96, OUTCNT) = Val(.Item("tb1_H0111") + 0).ToString("#,0") '-----①-12
                        HJERRW(176, OUTCNT) = Val(H1482).ToString("#,0") '----②-12
                        If .Item("tb1_H0111") + 0 = H1482 Then
                            HJERRW(256, OUTCNT) = "○"
                        Else
                            HJERRW(256, OUTCNT) = "×"
                        End If


                        HJERRW(17, OUTCNT) = "EH01066"
                        HJERRW(97, OUTCNT) = Val(.Item("tb1_H0073") + 0).ToString("#,0") '-----①-13
                        HJERRW(177, OUTCNT) = Val(H1483).ToString("#,0") '----②- 13
                        If .Item("tb1_H0073") + 0 = H1483 Then
                            HJERRW(257, OUTCNT) = "○"
                        Else
                            HJERRW(257, OUTCNT) = "×"
                        End If


                        ' tb1_H0141 is checked against H1531 from tb6_H0172, not against
                        ' tb2_H0141, which was used for EH01052 via H0135b.
                        HJERRW(18, OUTCNT) = "EH01068"
                        HJERRW(98, OUTCNT) = Val(.Item("tb1_H0141") + 0).ToString("#,0") '-----①-14
                        HJERRW(178, OUTCNT) = Val(H1531).ToString("#,0") '----②-14
                        If .Item("tb1_H0141") + 0 = H1531 Then
                            HJERRW(258, OUTCNT) = "○"
                        Else
                            HJERRW(258, OUTCNT) = "×"
                        End If


                        HJERRW(19, OUTCNT) = "EH01069"
                        HJERRW(99, OUTCNT) = Val(.Item("tb1_H0066") + 0).ToString("#,0") '-----①-15
                        HJERRW(179, OUTCNT) = Val(H1571).ToString("#,0") '----②-15
                        If .Item("tb1_H0066") + 0 = H1571 Then
                            HJERRW(259, OUTCNT) = "○"
                        Else
                            HJERRW(259, OUTCNT) = "×"
                        End If


                        ' This is the last check, at indices 20, 100, 180 and 260; one more check
                        ' would take 21, 101, 181 and 261, still inside the fixed bound of 400.
                        HJERRW(20, OUTCNT) = "EH01070"
                        HJERRW(100, OUTCNT) = Val(.Item("tb1_H0171") + 0).ToString("#,0") '-----①-16
                        HJERRW(180, OUTCNT) = Val(H1572).ToString("#,0") '----②-16
                        If .Item("tb1_H0171") + 0 = H1572 Then
                            HJERRW(260, OUTCNT) = "○"
                        Else
                            HJERRW(260, OUTCNT) = "×"
                        End If
                    Loop
                End If

            End With

            ' Setting objR to Nothing after Dispose makes the ?. call in Finally do nothing on
            ' success, while still disposing the reader when an exception leaves the loop early.
            objR.Dispose()
            objR = Nothing
        Catch ex As Exception
            ' The method name is prefixed to the message and the original exception is kept as
            ' InnerException. Columns already written to HJERRW before the failure remain, and
            ' OUTCNT stays raised.
            Throw New Exception("H01CHK2 " & ex.Message, ex)
        Finally
            objR?.Dispose()
        End Try
        Return True
    End Function

End Class
