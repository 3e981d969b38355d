' Recomputes and prunes HENY08011A rows for the year in gﾈﾝﾄﾞ and the prefecture in
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. H0701Z更23 reads each selected row's nine H20410x and nine H20460x amounts and
' combines them with totals that Refer2 fetches from HENY08011. From these it derives shares,
' allocations and products, and writes the results back by PKSEQ. H0701Z更24 sets each selected
' row's SEL to 1 when HENY08WK holds fewer than 10 rows for the same NENDO, TCD and HCD. H0701Z更25
' then deletes every row of that year and prefecture whose SEL is 1, so 24 has to run before 25
' for the deletion to follow current counts. All three send concatenated SQL through the shared db
' object, and each wraps any error in an exception prefixed with its own method name.
Imports System.Data.Odbc


Partial Public Class ClsKousin

    ''' <summary>
    ''' 実績レコードコピー（早期・一般）,現年レコードコピー（一般）
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function H0701Z更23(ByVal gikbn1 As Integer) As Boolean

        ' dr is declared outside the Try so the Finally block can dispose it, and it stays Nothing
        ' if the query throws before returning a reader.
        Dim dr As OdbcDataReader = Nothing
        ' flag becomes True only after the whole loop finishes; since every exception is rethrown,
        ' a call that returns at all returns True.
        Dim flag As Boolean = False
        Dim Uf_UpSql As String                     'SQL Update文編集用

        '実績集計データ読込み
        Dim Wk As String = "select "
        'HENY08011A
        '制限事項（HENY08011）
        'H2021 総額
        'H2171     〃    一般
        'H2183 早期
        'H2170 減点総額
        'H2190     〃    一般
        Wk += " tb1.PKSEQ as " & "tb1_PKSEQ"           'テーブルユニークID
        Wk += ",tb1.NENDO as " & "tb1_NENDO"           '年度
        Wk += ",tb1.TUKI as " & "tb1_TUKI"           '更正回数
        Wk += ",tb1.TCD as " & "tb1_TCD"             '都道府県
        Wk += ",tb1.HCD as " & "tb1_HCD"             '保険者
        Wk += ",tb1.DIV as " & "tb1_DIV"             '世帯員
        Wk += ",tb1.CHKKEY as " & "tb1_CHKKEY"           'データ判別
        Wk += ",tb1.H204101 as " & "tb1_H204101"           '100
        Wk += ",tb1.H204102 as " & "tb1_H204102"           '110
        Wk += ",tb1.H204103 as " & "tb1_H204103"           '120
        Wk += ",tb1.H204104 as " & "tb1_H204104"           '130
        Wk += ",tb1.H204105 as " & "tb1_H204105"           '140
        Wk += ",tb1.H204106 as " & "tb1_H204106"           '150
        Wk += ",tb1.H204107 as " & "tb1_H204107"           '160
        Wk += ",tb1.H204108 as " & "tb1_H204108"           '170
        Wk += ",tb1.H204109 as " & "tb1_H204109"           '180
        Wk += ",tb1.H204201 as " & "tb1_H204201"           '100
        Wk += ",tb1.H204202 as " & "tb1_H204202"           '110
        Wk += ",tb1.H204203 as " & "tb1_H204203"           '120
        Wk += ",tb1.H204204 as " & "tb1_H204204"           '130
        Wk += ",tb1.H204205 as " & "tb1_H204205"           '140
        Wk += ",tb1.H204206 as " & "tb1_H204206"           '150
        Wk += ",tb1.H204207 as " & "tb1_H204207"           '160
        Wk += ",tb1.H204208 as " & "tb1_H204208"           '170
        Wk += ",tb1.H204209 as " & "tb1_H204209"           '180
        Wk += ",tb1.H204301 as " & "tb1_H204301"           '100
        Wk += ",tb1.H204302 as " & "tb1_H204302"           '110
        Wk += ",tb1.H204303 as " & "tb1_H204303"           '120
        Wk += ",tb1.H204304 as " & "tb1_H204304"           '130
        Wk += ",tb1.H204305 as " & "tb1_H204305"           '140
        Wk += ",tb1.H204306 as " & "tb1_H204306"           '150
        Wk += ",tb1.H204307 as " & "tb1_H204307"           '160
        Wk += ",tb1.H204308 as " & "tb1_H204308"           '170
        Wk += ",tb1.H204309 as " & "tb1_H204309"           '180
        Wk += ",tb1.H204601 as " & "tb1_H204601"           '100
        Wk += ",tb1.H204602 as " & "tb1_H204602"           '110
        Wk += ",tb1.H204603 as " & "tb1_H204603"           '120
        Wk += ",tb1.H204604 as " & "tb1_H204604"           '130
        Wk += ",tb1.H204605 as " & "tb1_H204605"           '140
        Wk += ",tb1.H204606 as " & "tb1_H204606"           '150
        Wk += ",tb1.H204607 as " & "tb1_H204607"           '160
        Wk += ",tb1.H204608 as " & "tb1_H204608"           '170
        Wk += ",tb1.H204609 as " & "tb1_H204609"           '180
        Wk += ",tb1.H204701 as " & "tb1_H204701"           '100
        Wk += ",tb1.H204702 as " & "tb1_H204702"           '110
        Wk += ",tb1.H204703 as " & "tb1_H204703"           '120
        Wk += ",tb1.H204704 as " & "tb1_H204704"           '130
        Wk += ",tb1.H204705 as " & "tb1_H204705"           '140
        Wk += ",tb1.H204706 as " & "tb1_H204706"           '150
        Wk += ",tb1.H204707 as " & "tb1_H204707"           '160
        Wk += ",tb1.H204708 as " & "tb1_H204708"           '170
        Wk += ",tb1.H204709 as " & "tb1_H204709"           '180
        Wk += ",tb1.H2171 as " & "tb1_H2171"           '一般
        Wk += ",tb1.H2173 as " & "tb1_H2173"           '総合計
        Wk += ",tb1.H2177 as " & "tb1_H2177"           '重複数量一般
        Wk += " from " & "HENY08011A as tb1"
        ' With gikbn1 = 0 only insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is taken. With gikbn1 = 1 every insurer whose
        ' 保険者マスタ row has SEL = 1 is taken, and any other gikbn1 matches neither branch, so nothing
        ' is selected. HCD must also lie between 300 and 887 inclusive; for example, with gikbn1 =
        ' 1, HCD 305 with master SEL 1 is processed, while HCD 900 is not.
        Wk += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " (" & "(" & "tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " " & gikbn1.ToString & " = 0)" & " or " & "( " & "(select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD) " & " = 1 " & " and " & " " & gikbn1.ToString & "= 1))" & " and " & " tb1.HCD between 300 and 887 "

        Try
            ' The reader returned here is walked row by row, while the updates go out through
            ' db.ExecuteSql as it stays open.
            dr = db.ExecuteSql2(Wk)

            If dr.HasRows Then

                ' Each Read moves to the next row and the loop stops at the end; with no rows
                ' nothing is written and the method still returns True.
                Do Until dr.Read = False

                    'HENY08011A
                    '制限事項（HENY08011）
                    'H2021 総額
                    'H2171     〃    一般
                    'H2183 早期
                    'H2170 減点総額
                    'H2190     〃    一般

                    Dim H02_1 As Decimal = dr.Item("tb1_H204101")
                    ' Each column is converted to Decimal on assignment; a NULL value (DBNull)
                    ' cannot convert and throws, which the Catch then wraps.
                    Dim H02_2 As Decimal = dr.Item("tb1_H204102")
                    Dim H02_3 As Decimal = dr.Item("tb1_H204103")
                    Dim H02_4 As Decimal = dr.Item("tb1_H204104")
                    Dim H02_5 As Decimal = dr.Item("tb1_H204105")
                    Dim H02_6 As Decimal = dr.Item("tb1_H204106")
                    Dim H02_7 As Decimal = dr.Item("tb1_H204107")
                    Dim H02_8 As Decimal = dr.Item("tb1_H204108")
                    Dim H02_9 As Decimal = dr.Item("tb1_H204109")
                    Dim H06_1 As Decimal = dr.Item("tb1_H204601")
                    Dim H06_2 As Decimal = dr.Item("tb1_H204602")
                    Dim H06_3 As Decimal = dr.Item("tb1_H204603")
                    Dim H06_4 As Decimal = dr.Item("tb1_H204604")
                    Dim H06_5 As Decimal = dr.Item("tb1_H204605")
                    Dim H06_6 As Decimal = dr.Item("tb1_H204606")
                    Dim H06_7 As Decimal = dr.Item("tb1_H204607")
                    Dim H06_8 As Decimal = dr.Item("tb1_H204608")
                    Dim H06_9 As Decimal = dr.Item("tb1_H204609")

                    ' P2_9合計 is used both in the share denominator below and as the value written
                    ' to H2171.
                    Dim P2_9合計 As Decimal = H02_1 + H02_2 + H02_3 + H02_4 + H02_5 + H02_6 + H02_7 + H02_8 + H02_9

                    ' The denominator is Refer2's result for H2021+H2031+H2171 on the HENY08011
                    ' row with this row's NENDO, TCD and HCD, plus this row's nine-amount total.
                    ' Example: Refer2 gives 100 and P2_9合計 is 100, making 200.
                    Dim W_H2021_H2031_H2171 As Decimal = Refer2("HENY08011", "H2021+H2031+H2171", "NENDO = '" & dr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr.Item("tb1_TCD") & " And " & "HCD" & " = " & dr.Item("tb1_HCD"), "") + P2_9合計
                    ' W_H2183 is the amount spread over the nine slots in proportion to their
                    ' shares.
                    Dim W_H2183 As Decimal = Refer2("HENY08011", "H2183", "NENDO = '" & dr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr.Item("tb1_TCD") & " And " & "HCD" & " = " & dr.Item("tb1_HCD"), "")

                    ' Each share is the amount divided by the denominator, rounded to 4 decimals
                    ' with midpoints away from zero. A zero denominator yields share 0 instead of
                    ' a division. Example: H02_1 = 30 over 200 gives 0.15.
                    Dim W_P3h1 As Decimal = cm.Round(If(W_H2021_H2031_H2171 = 0, 0, H02_1 / W_H2021_H2031_H2171), 4, MidpointRounding.AwayFromZero)
                    Dim W_P3h2 As Decimal = cm.Round(If(W_H2021_H2031_H2171 = 0, 0, H02_2 / W_H2021_H2031_H2171), 4, MidpointRounding.AwayFromZero)
                    Dim W_P3h3 As Decimal = cm.Round(If(W_H2021_H2031_H2171 = 0, 0, H02_3 / W_H2021_H2031_H2171), 4, MidpointRounding.AwayFromZero)
                    Dim W_P3h4 As Decimal = cm.Round(If(W_H2021_H2031_H2171 = 0, 0, H02_4 / W_H2021_H2031_H2171), 4, MidpointRounding.AwayFromZero)
                    Dim W_P3h5 As Decimal = cm.Round(If(W_H2021_H2031_H2171 = 0, 0, H02_5 / W_H2021_H2031_H2171), 4, MidpointRounding.AwayFromZero)
                    Dim W_P3h6 As Decimal = cm.Round(If(W_H2021_H2031_H2171 = 0, 0, H02_6 / W_H2021_H2031_H2171), 4, MidpointRounding.AwayFromZero)
                    Dim W_P3h7 As Decimal = cm.Round(If(W_H2021_H2031_H2171 = 0, 0, H02_7 / W_H2021_H2031_H2171), 4, MidpointRounding.AwayFromZero)
                    Dim W_P3h8 As Decimal = cm.Round(If(W_H2021_H2031_H2171 = 0, 0, H02_8 / W_H2021_H2031_H2171), 4, MidpointRounding.AwayFromZero)
                    Dim W_P3h9 As Decimal = cm.Round(If(W_H2021_H2031_H2171 = 0, 0, H02_9 / W_H2021_H2031_H2171), 4, MidpointRounding.AwayFromZero)

                    ' The allocation is W_H2183 times the share, rounded to a whole number. A
                    ' share of 0 (zero amount, zero denominator, or a ratio under 0.00005 that
                    ' rounds away) falls back to the raw amount. Example: 1000 × 0.15 gives 150;
                    ' with a zero denominator the value stays 30.
                    Dim W_P3i1 As Decimal = cm.Round(If(W_P3h1 = 0, H02_1, W_H2183 * W_P3h1), 0, MidpointRounding.AwayFromZero)
                    Dim W_P3i2 As Decimal = cm.Round(If(W_P3h2 = 0, H02_2, W_H2183 * W_P3h2), 0, MidpointRounding.AwayFromZero)
                    Dim W_P3i3 As Decimal = cm.Round(If(W_P3h3 = 0, H02_3, W_H2183 * W_P3h3), 0, MidpointRounding.AwayFromZero)
                    Dim W_P3i4 As Decimal = cm.Round(If(W_P3h4 = 0, H02_4, W_H2183 * W_P3h4), 0, MidpointRounding.AwayFromZero)
                    Dim W_P3i5 As Decimal = cm.Round(If(W_P3h5 = 0, H02_5, W_H2183 * W_P3h5), 0, MidpointRounding.AwayFromZero)
                    Dim W_P3i6 As Decimal = cm.Round(If(W_P3h6 = 0, H02_6, W_H2183 * W_P3h6), 0, MidpointRounding.AwayFromZero)
                    Dim W_P3i7 As Decimal = cm.Round(If(W_P3h7 = 0, H02_7, W_H2183 * W_P3h7), 0, MidpointRounding.AwayFromZero)
                    Dim W_P3i8 As Decimal = cm.Round(If(W_P3h8 = 0, H02_8, W_H2183 * W_P3h8), 0, MidpointRounding.AwayFromZero)
                    Dim W_P3i9 As Decimal = cm.Round(If(W_P3h9 = 0, H02_9, W_H2183 * W_P3h9), 0, MidpointRounding.AwayFromZero)

                    ' The product is each allocation times the matching H20460x value, rounded to
                    ' a whole number; for example, an allocation of 150 and H06_1 = 2 give 300.
                    Dim W_P4i1 As Decimal = cm.Round(W_P3i1 * H06_1, 0, MidpointRounding.AwayFromZero)
                    Dim W_P4i2 As Decimal = cm.Round(W_P3i2 * H06_2, 0, MidpointRounding.AwayFromZero)
                    Dim W_P4i3 As Decimal = cm.Round(W_P3i3 * H06_3, 0, MidpointRounding.AwayFromZero)
                    Dim W_P4i4 As Decimal = cm.Round(W_P3i4 * H06_4, 0, MidpointRounding.AwayFromZero)
                    Dim W_P4i5 As Decimal = cm.Round(W_P3i5 * H06_5, 0, MidpointRounding.AwayFromZero)
                    Dim W_P4i6 As Decimal = cm.Round(W_P3i6 * H06_6, 0, MidpointRounding.AwayFromZero)
                    Dim W_P4i7 As Decimal = cm.Round(W_P3i7 * H06_7, 0, MidpointRounding.AwayFromZero)
                    Dim W_P4i8 As Decimal = cm.Round(W_P3i8 * H06_8, 0, MidpointRounding.AwayFromZero)
                    Dim W_P4i9 As Decimal = cm.Round(W_P3i9 * H06_9, 0, MidpointRounding.AwayFromZero)

                    'チェックリスト
                    Uf_UpSql = "UPDATE HENY08011A SET "
                    ' NENDO, TCD, HCD, DIV and CHKKEY are set back to the values just read, so
                    ' they stay unchanged. NENDO and CHKKEY are quoted as strings; the other
                    ' values are written bare as numbers.
                    Uf_UpSql += " NENDO = " & " '" & dr.Item("tb1_NENDO") & "'"
                    Uf_UpSql += "," & "TCD" & " =  " & dr.Item("tb1_TCD")
                    Uf_UpSql += "," & "HCD" & " =  " & dr.Item("tb1_HCD")
                    Uf_UpSql += "," & "DIV" & " =  " & dr.Item("tb1_DIV")
                    Uf_UpSql += "," & "CHKKEY" & " = " & " '" & dr.Item("tb1_CHKKEY") & "'"
                    ' H20410x and H20460x are written back as read, while H20420x receive the
                    ' shares, H20430x the allocations and H20470x the products, slot by slot.
                    Uf_UpSql += "," & "H204101" & " =  " & H02_1
                    Uf_UpSql += "," & "H204102" & " =  " & H02_2
                    Uf_UpSql += "," & "H204103" & " =  " & H02_3
                    Uf_UpSql += "," & "H204104" & " =  " & H02_4
                    Uf_UpSql += "," & "H204105" & " =  " & H02_5
                    Uf_UpSql += "," & "H204106" & " =  " & H02_6
                    Uf_UpSql += "," & "H204107" & " =  " & H02_7
                    Uf_UpSql += "," & "H204108" & " =  " & H02_8
                    Uf_UpSql += "," & "H204109" & " =  " & H02_9
                    Uf_UpSql += "," & "H204201" & " =  " & W_P3h1
                    Uf_UpSql += "," & "H204202" & " =  " & W_P3h2
                    Uf_UpSql += "," & "H204203" & " =  " & W_P3h3
                    Uf_UpSql += "," & "H204204" & " =  " & W_P3h4
                    Uf_UpSql += "," & "H204205" & " =  " & W_P3h5
                    Uf_UpSql += "," & "H204206" & " =  " & W_P3h6
                    Uf_UpSql += "," & "H204207" & " =  " & W_P3h7
                    Uf_UpSql += "," & "H204208" & " =  " & W_P3h8
                    Uf_UpSql += "," & "H204209" & " =  " & W_P3h9
                    Uf_UpSql += "," & "H204301" & " =  " & W_P3i1
                    Uf_UpSql += "," & "H204302" & " =  " & W_P3i2
                    Uf_UpSql += "," & "H204303" & " =  " & W_P3i3
                    Uf_UpSql += "," & "H204304" & " =  " & W_P3i4
                    Uf_UpSql += "," & "H204305" & " =  " & W_P3i5
                    Uf_UpSql += "," & "H204306" & " =  " & W_P3i6
                    Uf_UpSql += "," & "H204307" & " =  " & W_P3i7
                    Uf_UpSql += "," & "H204308" & " =  " & W_P3i8
                    Uf_UpSql += "," & "H204309" & " =  " & W_P3i9

                    Uf_UpSql += "," & "H204601" & " =  " & H06_1
                    Uf_UpSql += "," & "H204602" & " =  " & H06_2
                    Uf_UpSql += "," & "H204603" & " =  " & H06_3
                    Uf_UpSql += "," & "H204604" & " =  " & H06_4
                    Uf_UpSql += "," & "H204605" & " =  " & H06_5
                    Uf_UpSql += "," & "H204606" & " =  " & H06_6
                    Uf_UpSql += "," & "H204607" & " =  " & H06_7
                    Uf_UpSql += "," & "H204608" & " =  " & H06_8
                    Uf_UpSql += "," & "H204609" & " =  " & H06_9
                    Uf_UpSql += "," & "H204701" & " =  " & W_P4i1
                    Uf_UpSql += "," & "H204702" & " =  " & W_P4i2
                    Uf_UpSql += "," & "H204703" & " =  " & W_P4i3
                    Uf_UpSql += "," & "H204704" & " =  " & W_P4i4
                    Uf_UpSql += "," & "H204705" & " =  " & W_P4i5
                    Uf_UpSql += "," & "H204706" & " =  " & W_P4i6
                    Uf_UpSql += "," & "H204707" & " =  " & W_P4i7
                    Uf_UpSql += "," & "H204708" & " =  " & W_P4i8
                    Uf_UpSql += "," & "H204709" & " =  " & W_P4i9
                    ' H2171 receives the plain total of the nine H20410x amounts.
                    Uf_UpSql += "," & "H2171" & " =  " & P2_9合計
                    ' In VB + binds tighter than &, so the nine allocations are summed first and
                    ' one total is appended; for example, 150 plus the other eight allocations.
                    Uf_UpSql += "," & "H2173" & " =  " & W_P3i1 + W_P3i2 + W_P3i3 + W_P3i4 + W_P3i5 + W_P3i6 + W_P3i7 + W_P3i8 + W_P3i9
                    ' The nine products are summed the same way into H2177.
                    Uf_UpSql += "," & "H2177" & " =  " & W_P4i1 + W_P4i2 + W_P4i3 + W_P4i4 + W_P4i5 + W_P4i6 + W_P4i7 + W_P4i8 + W_P4i9

                    ' PKSEQ alone identifies the target, so each row read updates only itself.
                    Uf_UpSql += " where PKSEQ = " & dr.Item("tb1_PKSEQ") & ";"

                    db.ExecuteSql(Uf_UpSql)

                Loop
            End If

            flag = True

        Catch ex As Exception
            ' Any failure is rethrown with the method name prefixed to the message and the
            ' original kept as InnerException.
            Throw New Exception("H0701Z更23 " & ex.Message, ex)
        Finally
            ' dr is still Nothing here when ExecuteSql2 threw before returning a reader.
            If dr Is Nothing = False Then
                dr.Dispose()
            End If
        End Try

        Return flag

    End Function

    '1＜係数未満
    Public Function H0701Z更24(ByVal gikbn1 As Integer) As Boolean

        Dim dr As OdbcDataReader = Nothing
        Dim flag As Boolean = False
        Dim Uf_UpSql As String                     'SQL Update文編集用

        '実績集計データ読込み
        Dim Wk As String = "select "
        'HENY08011A
        '制限事項（HENY08011）
        Wk += " tb1.PKSEQ as " & "tb1_PKSEQ"           'テーブルユニークID
        Wk += ",tb1.NENDO as " & "tb1_NENDO"           '年度
        Wk += ",tb1.TCD as " & "tb1_TCD"             '都道府県
        Wk += ",tb1.HCD as " & "tb1_HCD"             '保険者
        Wk += ",tb1.SEL as " & "tb1_SEL"             '係数未満フラグ
        Wk += " from " & "HENY08011A as tb1"
        ' This is the same row filter as in H0701Z更23, so a given gikbn1 selects the same rows in
        ' both methods.
        Wk += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " (" & "(" & "tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " " & gikbn1.ToString & " = 0)" & " or " & "( " & "(select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD) " & " = 1 " & " and " & " " & gikbn1.ToString & "= 1))" & " and " & " tb1.HCD between 300 and 887 "

        Try
            dr = db.ExecuteSql2(Wk)

            ' If no rows match, nothing is flagged and True is still returned.
            If dr.HasRows Then

                Do Until dr.Read = False

                    'HENY08011A
                    '制限事項（HENY08WK）
                    Dim W_WK As Decimal = Refer2("HENY08WK", "count(NENDO) as cnt", "NENDO = '" & dr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr.Item("tb1_TCD") & " And " & "HCD" & " = " & dr.Item("tb1_HCD"), "")

                    'チェックリスト
                    Uf_UpSql = "UPDATE HENY08011A SET "
                    ' SEL becomes 1 when the count is below 10 and 0 otherwise; for example, 7
                    ' rows give 1, while 10 or 12 give 0. Rows left at 1 are the ones H0701Z更25
                    ' deletes.
                    Uf_UpSql += " SEL =  " & If(W_WK < 10, 1, 0)
                    ' Only SEL is changed, and PKSEQ limits the update to the row just read.
                    Uf_UpSql += " where PKSEQ = " & dr.Item("tb1_PKSEQ") & ";"

                    db.ExecuteSql(Uf_UpSql)

                Loop

            End If

            flag = True

        Catch ex As Exception
            ' Errors are wrapped in the same way as in H0701Z更23, with this method's name as the
            ' prefix.
            Throw New Exception("H0701Z更24 " & ex.Message, ex)
        Finally
            If dr Is Nothing = False Then
                dr.Dispose()
            End If
        End Try

        Return flag
    End Function

    ''' <summary>
    ''' 県計(市町村数等)レコードデリート
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function H0701Z更25() As Boolean

        Dim flag As Boolean = False
        Dim UP_Sql As String = ""

        ' The delete is limited by year, prefecture and SEL = 1 only. Neither the gikbn1 condition
        ' nor the HCD 300 to 887 range applies, so any row of that year and prefecture with SEL 1
        ' is removed.
        UP_Sql = "  Delete From HENY08011A as tb1 "
        ' gﾈﾝﾄﾞ is quoted as a string and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ is written bare as a number, matching the
        ' select filters above.
        UP_Sql += " where tb1.NENDO ='" & gﾈﾝﾄﾞ & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " and tb1.SEL = 1"

        Try
            ' Finding no matching rows is not treated as an error; flag is set as soon as
            ' ExecuteSql returns.
            db.ExecuteSql(UP_Sql)
            flag = True
        Catch ex As Exception
            ' Errors are wrapped with this method's name as the prefix, in the same pattern as the
            ' other two methods.
            Throw New Exception("H0701Z更25 " & ex.Message, ex)
        End Try
        Return flag

    End Function

End Class
