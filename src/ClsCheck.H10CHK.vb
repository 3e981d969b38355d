' ClsCheck.H10CHK checks one data set against others: it reads each row of HENY11 for the current
' year and prefecture, left-joined to seven other tables on NENDO, TCD and HCD. For each row it
' compares eighteen HENY11 values with their counterparts from the joined tables. It appends one
' result row to the shared HJERRW array, which holds the row keys, one check code per comparison,
' both values formatted for display and a ○ or × mark, with OUTCNT counting the rows added. The
' argument g選択 chooses whether only the single insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is checked or every insurer
' flagged in 保険者マスタ. The method returns True when it finishes and otherwise raises an exception
' naming itself.
Partial Public Class ClsCheck

    ''' <summary>
    ''' g選択 = 0 restricts the check to insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and g選択 = 1 takes every insurer whose
    ''' SEL is 1 in 保険者マスタ; any other value matches neither branch of the filter, so no rows are
    ''' read. The result is True or an exception, because False is only the value held before the
    ''' Try finishes.
    ''' </summary>
    Function H10CHK(ByVal g選択 As Integer) As Boolean

        ' The reader is disposed on the normal path and, if an error interrupts reading, in the
        ' Finally block.
        Dim adptb11 As System.Data.Odbc.OdbcDataReader = Nothing
        Dim sSql As String = ""
        ' Every column is aliased with its table prefix because tb4, tb6, tb7 and tb8 each supply
        ' a column named H0193, and the loop reads them back by these aliases.
        sSql = "SELECT "
        sSql += " tb1.NENDO As tb1_NENDO"
        sSql += ", tb1.TUKI As tb1_TUKI"
        sSql += ", tb1.TCD As tb1_TCD"
        sSql += ", tb1.HCD As tb1_HCD"
        sSql += ", tb1.H0111 As tb1_H0111"
        sSql += ", tb1.H0121 As tb1_H0121"
        sSql += ", tb1.H0134 As tb1_H0134"
        sSql += ", tb1.H0211 As tb1_H0211"
        sSql += ", tb1.H0221 As tb1_H0221"
        sSql += ", tb1.H0234 As tb1_H0234"
        sSql += ", tb1.H0311 As tb1_H0311"
        sSql += ", tb1.H0321 As tb1_H0321"
        sSql += ", tb1.H0334 As tb1_H0334"
        sSql += ", tb1.H0411 As tb1_H0411"
        sSql += ", tb1.H0421 As tb1_H0421"
        sSql += ", tb1.H0434 As tb1_H0434"
        sSql += ", tb1.H0511 As tb1_H0511"
        sSql += ", tb1.H0521 As tb1_H0521"
        sSql += ", tb1.H0161 As tb1_H0161"
        sSql += ", tb1.H0261 As tb1_H0261"
        sSql += ", tb1.H0361 As tb1_H0361"
        sSql += ", tb1.H0461 As tb1_H0461"
        sSql += ", tb2.H1217 As tb2_H1217"
        sSql += ", tb3.H1191 As tb3_H1191"
        sSql += ", tb3.H2191 As tb3_H2191"
        sSql += ", tb3.H3217 As tb3_H3217"
        sSql += ", tb3.H3191 As tb3_H3191"
        sSql += ", tb3.H4217 As tb3_H4217"
        sSql += ", tb3.H4191 As tb3_H4191"
        sSql += ", tb3.H4307 As tb3_H4307"
        sSql += ", tb3.H5191 As tb3_H5191"
        sSql += ", tb4.H0193 As tb4_H0193"
        sSql += ", tb5.H2217 As tb5_H2217"
        sSql += ", tb5.H1221 As tb5_H1221"
        sSql += ", tb5.H2221 As tb5_H2221"
        sSql += ", tb5.H3221 As tb5_H3221"
        sSql += ", tb5.H4221 As tb5_H4221"
        sSql += ", tb6.H0193 As tb6_H0193"
        sSql += ", tb7.H0193 As tb7_H0193"
        sSql += ", tb8.H0193 As tb8_H0193"
        sSql += " FROM HENY11 As tb1 "
        ' LEFT JOINs keep the HENY11 row even when a joined table has no matching row; the missing
        ' columns come back as DBNull and are treated as 0 below.
        sSql += " LEFT JOIN HENY08001 As tb2"
        sSql += " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        sSql += " LEFT JOIN HENY08002 As tb3"
        sSql += " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"
        sSql += " LEFT JOIN HENY091 As tb4"
        sSql += " ON(tb4.NENDO=tb1.NENDO AND tb4.TCD=tb1.TCD AND tb4.HCD=tb1.HCD)"
        sSql += " LEFT JOIN HENY08003 As tb5"
        sSql += " ON(tb5.NENDO=tb1.NENDO AND tb5.TCD=tb1.TCD AND tb5.HCD=tb1.HCD)"
        sSql += " LEFT JOIN HENY0912 As tb6"
        sSql += " ON(tb6.NENDO=tb1.NENDO AND tb6.TCD=tb1.TCD AND tb6.HCD=tb1.HCD)"
        sSql += " LEFT JOIN HENY0913 As tb7"
        sSql += " ON(tb7.NENDO=tb1.NENDO AND tb7.TCD=tb1.TCD AND tb7.HCD=tb1.HCD)"
        sSql += " LEFT JOIN HENY0914 As tb8"
        sSql += " ON(tb8.NENDO=tb1.NENDO AND tb8.TCD=tb1.TCD AND tb8.HCD=tb1.HCD)"

        ' Values are concatenated into the SQL text, with the year quoted and TCD and HCD
        ' unquoted. Since AND binds tighter than OR, the filter reads as (HCD matches AND g選択=0)
        ' OR (SEL=1 AND g選択=1). The BETWEEN clause then limits HCD to 1 through 299 in both cases.
        sSql += " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 001 AND 299 "
        H10CHK = False
        Try
            adptb11 = dbj.ExecuteSql2(sSql)
            ' With no matching rows, nothing is appended to HJERRW and the method still returns
            ' True.
            If adptb11.HasRows Then
                Do While adptb11.Read()
                    Dim wNENDO As Date = adptb11("tb1_NENDO")

                    Dim wTUKI As String = ""

                    ' Each slot starts as "0", so a DBNull from a join with no match compares as
                    ' zero rather than failing in Val.
                    Dim sH01(18) As String

                    For i = 0 To 18
                        sH01(i) = "0"
                    Next

                    If adptb11.HasRows Then
                        ' Slots 0 to 17 take the joined values in SELECT order: 0 from tb2, 1 to 8
                        ' from tb3, 9 from tb4, 10 to 14 from tb5, and 15 to 17 from tb6, tb7 and
                        ' tb8.
                        If IsDBNull(adptb11("tb2_H1217")) = False Then
                            sH01(0) = adptb11("tb2_H1217")
                        End If
                        If IsDBNull(adptb11("tb3_H1191")) = False Then
                            sH01(1) = adptb11("tb3_H1191")
                        End If
                        If IsDBNull(adptb11("tb3_H2191")) = False Then
                            sH01(2) = adptb11("tb3_H2191")
                        End If
                        If IsDBNull(adptb11("tb3_H3217")) = False Then
                            sH01(3) = adptb11("tb3_H3217")
                        End If
                        If IsDBNull(adptb11("tb3_H3191")) = False Then
                            sH01(4) = adptb11("tb3_H3191")
                        End If
                        If IsDBNull(adptb11("tb3_H4217")) = False Then
                            sH01(5) = adptb11("tb3_H4217")
                        End If
                        If IsDBNull(adptb11("tb3_H4191")) = False Then
                            sH01(6) = adptb11("tb3_H4191")
                        End If
                        If IsDBNull(adptb11("tb3_H4307")) = False Then
                            sH01(7) = adptb11("tb3_H4307")
                        End If
                        If IsDBNull(adptb11("tb3_H5191")) = False Then
                            sH01(8) = adptb11("tb3_H5191")
                        End If

                        If IsDBNull(adptb11("tb4_H0193")) = False Then
                            sH01(9) = adptb11("tb4_H0193")
                        End If

                        If IsDBNull(adptb11("tb5_H2217")) = False Then
                            sH01(10) = adptb11("tb5_H2217")
                        End If
                        If IsDBNull(adptb11("tb5_H1221")) = False Then
                            sH01(11) = adptb11("tb5_H1221")
                        End If
                        If IsDBNull(adptb11("tb5_H2221")) = False Then
                            sH01(12) = adptb11("tb5_H2221")
                        End If
                        If IsDBNull(adptb11("tb5_H3221")) = False Then
                            sH01(13) = adptb11("tb5_H3221")
                        End If
                        If IsDBNull(adptb11("tb5_H4221")) = False Then
                            sH01(14) = adptb11("tb5_H4221")
                        End If
                        If IsDBNull(adptb11("tb6_H0193")) = False Then
                            sH01(15) = adptb11("tb6_H0193")
                        End If
                        If IsDBNull(adptb11("tb7_H0193")) = False Then
                            sH01(16) = adptb11("tb7_H0193")
                        End If
                        If IsDBNull(adptb11("tb8_H0193")) = False Then
                            sH01(17) = adptb11("tb8_H0193")
                        End If


                    End If

                    ' Each slot is paired with the HENY11 column it is checked against below, and
                    ' the slot order does not follow the comparison order; for example, slot 9
                    ' (tb4 H0193) is compared with H0134. Val parses the leading number of the
                    ' string, so "1234" gives 1234 and "0" gives 0.
                    Dim H04H101 As Decimal = Val(sH01(0))
                    Dim H04H102 As Decimal = Val(sH01(1))
                    Dim H04H103 As Decimal = Val(sH01(9))
                    Dim H04H104 As Decimal = Val(sH01(10))
                    Dim H05H101 As Decimal = Val(sH01(2))
                    Dim H06H101 As Decimal = Val(sH01(15))

                    Dim H04H201 As Decimal = Val(sH01(3))
                    Dim H04H202 As Decimal = Val(sH01(4))
                    Dim H05H201 As Decimal = Val(sH01(16))

                    Dim H04H301 As Decimal = Val(sH01(5))
                    Dim H04H302 As Decimal = Val(sH01(6))
                    Dim H06H201 As Decimal = Val(sH01(17))
                    Dim H05H301 As Decimal = Val(sH01(7))
                    Dim H06H301 As Decimal = Val(sH01(8))

                    Dim H04H2 As Decimal = Val(sH01(11))
                    Dim H04H3 As Decimal = Val(sH01(12))
                    Dim H04H4 As Decimal = Val(sH01(13))
                    Dim H04H5 As Decimal = Val(sH01(14))

                    ' ReDim Preserve can only resize the last dimension, which is why the result
                    ' index is the second subscript; each row gets the index OUTCNT has after this
                    ' increment.
                    OUTCNT = OUTCNT + 1
                    ReDim Preserve HJERRW(400, OUTCNT)

                    ' Row layout: slots 0 to 3 hold the keys, 4 and 5 fixed identifiers, and 6 to
                    ' 23 the check codes. For check k, the code is at 6+k, the HENY11 value at
                    ' 86+k, the joined value at 166+k and the mark at 246+k, so each block sits 80
                    ' slots after the previous one.
                    HJERRW(0, OUTCNT) = adptb11("tb1_NENDO")
                    ' A NULL TUKI is stored as an empty string so the column always holds a
                    ' string.
                    If IsDBNull(adptb11("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = adptb11("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = adptb11("tb1_TCD") '都道府県番号取得
                    HJERRW(3, OUTCNT) = adptb11("tb1_HCD") '保険者番号取得
                    HJERRW(4, OUTCNT) = 26
                    HJERRW(5, OUTCNT) = "様式第１０"
                    HJERRW(6, OUTCNT) = "EH10001"
                    ' Adding 0 forces a numeric value before formatting. "#,0" inserts thousands
                    ' separators, so 1234567 becomes "1,234,567".
                    HJERRW(86, OUTCNT) = Val(adptb11("tb1_H0111") + 0).ToString("#,0")
                    HJERRW(166, OUTCNT) = Val(H04H101).ToString("#,0")
                    ' The mark compares the raw numbers, not the formatted text, so any difference
                    ' shows ×, even one that the display formatting hides.
                    HJERRW(246, OUTCNT) = If(adptb11("tb1_H0111") + 0 = H04H101, "○", "×")
                    HJERRW(7, OUTCNT) = "EH10002"
                    HJERRW(87, OUTCNT) = Val(adptb11("tb1_H0121") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(H04H102).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(adptb11("tb1_H0121") + 0 = H04H102, "○", "×")
                    HJERRW(8, OUTCNT) = "EH10004"
                    ' Rate-like columns use four decimals, so 12.5 is shown as "12.5000". Values
                    ' that differ only after the fourth decimal look the same but still get ×.
                    HJERRW(88, OUTCNT) = Val(adptb11("tb1_H0134") + 0).ToString("#,0.0000")
                    HJERRW(168, OUTCNT) = Val(H04H103).ToString("#,0.0000")
                    HJERRW(248, OUTCNT) = If(adptb11("tb1_H0134") + 0 = H04H103, "○", "×")
                    HJERRW(9, OUTCNT) = "EH10006"
                    HJERRW(89, OUTCNT) = Val(adptb11("tb1_H0211") + 0).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val(H04H104).ToString("#,0")
                    HJERRW(249, OUTCNT) = If(adptb11("tb1_H0211") + 0 = H04H104, "○", "×")
                    HJERRW(10, OUTCNT) = "EH10007"
                    HJERRW(90, OUTCNT) = Val(adptb11("tb1_H0221") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(H05H101).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(adptb11("tb1_H0221") + 0 = H05H101, "○", "×")
                    HJERRW(11, OUTCNT) = "EH10008"
                    HJERRW(91, OUTCNT) = Val(adptb11("tb1_H0234") + 0).ToString("#,0.0000")
                    HJERRW(171, OUTCNT) = Val(H06H101).ToString("#,0.0000")
                    HJERRW(251, OUTCNT) = If(adptb11("tb1_H0234") + 0 = H06H101, "○", "×")
                    ' The third group (H03xx) follows the same pattern, using tb3 H3217 and H3191
                    ' and, for the four-decimal value, tb7 H0193.
                    HJERRW(12, OUTCNT) = "EH10009"
                    HJERRW(92, OUTCNT) = Val(adptb11("tb1_H0311") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(H04H201).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(adptb11("tb1_H0311") + 0 = H04H201, "○", "×")
                    HJERRW(13, OUTCNT) = "EH10010"
                    HJERRW(93, OUTCNT) = Val(adptb11("tb1_H0321") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(H04H202).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(adptb11("tb1_H0321") + 0 = H04H202, "○", "×")
                    HJERRW(14, OUTCNT) = "EH10011"
                    HJERRW(94, OUTCNT) = Val(adptb11("tb1_H0334") + 0).ToString("#,0.0000")
                    HJERRW(174, OUTCNT) = Val(H05H201).ToString("#,0.0000")
                    HJERRW(254, OUTCNT) = If(adptb11("tb1_H0334") + 0 = H05H201, "○", "×")
                    ' The H04xx group uses tb3 H4217 and H4191 and, for the four-decimal value,
                    ' tb8 H0193. H0511 and H0521 then use tb3 H4307 and H5191.
                    HJERRW(15, OUTCNT) = "EH10012"
                    HJERRW(95, OUTCNT) = Val(adptb11("tb1_H0411") + 0).ToString("#,0")
                    HJERRW(175, OUTCNT) = Val(H04H301).ToString("#,0")
                    HJERRW(255, OUTCNT) = If(adptb11("tb1_H0411") + 0 = H04H301, "○", "×")
                    HJERRW(16, OUTCNT) = "EH10013"
                    HJERRW(96, OUTCNT) = Val(adptb11("tb1_H0421") + 0).ToString("#,0")
                    HJERRW(176, OUTCNT) = Val(H04H302).ToString("#,0")
                    HJERRW(256, OUTCNT) = If(adptb11("tb1_H0421") + 0 = H04H302, "○", "×")
                    HJERRW(17, OUTCNT) = "EH10014"
                    HJERRW(97, OUTCNT) = Val(adptb11("tb1_H0434") + 0).ToString("#,0.0000")
                    HJERRW(177, OUTCNT) = Val(H06H201).ToString("#,0.0000")
                    HJERRW(257, OUTCNT) = If(adptb11("tb1_H0434") + 0 = H06H201, "○", "×")
                    HJERRW(18, OUTCNT) = "EH10015"
                    HJERRW(98, OUTCNT) = Val(adptb11("tb1_H0511") + 0).ToString("#,0")
                    HJERRW(178, OUTCNT) = Val(H05H301).ToString("#,0")
                    HJERRW(258, OUTCNT) = If(adptb11("tb1_H0511") + 0 = H05H301, "○", "×")
                    HJERRW(19, OUTCNT) = "EH10016"
                    HJERRW(99, OUTCNT) = Val(adptb11("tb1_H0521") + 0).ToString("#,0")
                    HJERRW(179, OUTCNT) = Val(H06H301).ToString("#,0")
                    HJERRW(259, OUTCNT) = If(adptb11("tb1_H0521") + 0 = H06H301, "○", "×")
                    ' The last four checks pair H0161 through H0461 with tb5 H1221 through H4221,
                    ' in that order.
                    HJERRW(20, OUTCNT) = "EH10017"
                    HJERRW(100, OUTCNT) = Val(adptb11("tb1_H0161") + 0).ToString("#,0")
                    HJERRW(180, OUTCNT) = Val(H04H2).ToString("#,0")
                    HJERRW(260, OUTCNT) = If(adptb11("tb1_H0161") + 0 = H04H2, "○", "×")
                    HJERRW(21, OUTCNT) = "EH10018"
                    HJERRW(101, OUTCNT) = Val(adptb11("tb1_H0261") + 0).ToString("#,0")
                    HJERRW(181, OUTCNT) = Val(H04H3).ToString("#,0")
                    HJERRW(261, OUTCNT) = If(adptb11("tb1_H0261") + 0 = H04H3, "○", "×")
                    HJERRW(22, OUTCNT) = "EH10019"
                    HJERRW(102, OUTCNT) = Val(adptb11("tb1_H0361") + 0).ToString("#,0")
                    HJERRW(182, OUTCNT) = Val(H04H4).ToString("#,0")
                    HJERRW(262, OUTCNT) = If(adptb11("tb1_H0361") + 0 = H04H4, "○", "×")
                    HJERRW(23, OUTCNT) = "EH10020"
                    HJERRW(103, OUTCNT) = Val(adptb11("tb1_H0461") + 0).ToString("#,0")
                    HJERRW(183, OUTCNT) = Val(H04H5).ToString("#,0")
                    HJERRW(263, OUTCNT) = If(adptb11("tb1_H0461") + 0 = H04H5, "○", "×")
                Loop
            End If
            ' The reader is set to Nothing after disposal so the Finally block does not dispose it
            ' a second time.
            adptb11.Dispose()
            adptb11 = Nothing
        Catch ex As Exception
            ' The message is prefixed with the method name and the original exception is kept as
            ' the inner exception; the Finally block still disposes the reader. Rows already
            ' appended to HJERRW before the failure stay there.
            Throw New Exception("H10CHK " & ex.Message, ex)
        Finally
            If adptb11 IsNot Nothing Then
                adptb11.Dispose()
            End If
        End Try
        ' This point is reached only when every row has been read without error.
        H10CHK = True
    End Function


End Class
