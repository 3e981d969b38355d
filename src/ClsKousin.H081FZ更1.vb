' Recomputes the insurer-side burden amounts stored in HENY092F11 for the current fiscal year and
' prefecture, one row at a time. H081FZ更1 selects the rows, looks up two rates for each row,
' derives the burden figures from the row's benefit and deduction columns, and writes them back to
' the same row by PKSEQ. Errors are rethrown with the method name prefixed, and the reader is
' always disposed.
Partial Public Class ClsKousin


    ''' <summary>
    ''' 保険者負担額計算表更新
    ''' </summary>
    Public Function H081FZ更1(gikbn1 As Integer) As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing

        H081FZ更1 = False

        Dim w_sql = "select "
        w_sql += " tb1.PKSEQ as tb1_PKSEQ"
        w_sql += ",tb1.NENDO as tb1_NENDO"
        w_sql += ",tb1.TUKI as tb1_TUKI"
        w_sql += ",tb1.TCD as tb1_TCD"
        w_sql += ",tb1.HCD as tb1_HCD"
        w_sql += ",tb1.DIV as tb1_DIV"
        w_sql += ",tb1.CHKKEY as tb1_CHKKEY"

        w_sql += ",tb1.H0001 as tb1_H0001"
        w_sql += ",tb1.H0002 as tb1_H0002"
        w_sql += ",tb1.H0003 as tb1_H0003"
        w_sql += ",tb1.H0004 as tb1_H0004"
        w_sql += ",tb1.H0010 as tb1_H0010"
        w_sql += ",tb1.H0011 as tb1_H0011"
        w_sql += ",tb1.H0012 as tb1_H0012"
        w_sql += ",tb1.H0013 as tb1_H0013"
        w_sql += ",tb1.H0161 as tb1_H0161"
        w_sql += ",tb1.H0014 as tb1_H0014"
        w_sql += ",tb1.H0015 as tb1_H0015"
        w_sql += ",tb1.H0016 as tb1_H0016"
        w_sql += ",tb1.H0017 as tb1_H0017"
        w_sql += ",tb1.H0018 as tb1_H0018"
        w_sql += ",tb1.H0019 as tb1_H0019"
        w_sql += " from HENY092F11 as tb1"

        ' With gikbn1 = 0 only rows for the single insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ match; with gikbn1 = 1,
        ' every insurer whose 保険者マスタ SEL is 1 matches; any other value matches nothing. Both cases
        ' are limited to HCD 1–299.
        w_sql += "  where tb1.NENDO = " & " '" & CStr(gﾈﾝﾄﾞ) & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " = 0) or" & " ( " & "(select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD)" & "  = 1 " & " and " & "  " & gikbn1.ToString & "= 1)) " & " and " & " tb1.HCD between 001 and 299 "

        Try
            ' The reader stays open while each row's UPDATE runs through db.ExecuteSql, so the
            ' connection must allow that.
            dr = db.ExecuteSql2(w_sql)
            If dr.HasRows Then
                Do While dr.Read()

                    Dim w_Nendo = CDate(dr("tb1_NENDO"))
                    Dim w_Div = CDec(dr("tb1_DIV"))

                    Dim w_H0001 As String
                    If IsDBNull(dr("tb1_H0001")) Then
                        w_H0001 = ""
                    Else
                        ' A null H0001 becomes an empty string, which both drives the H0002–H0004
                        ' branch below and is used as the lookup code for the adjustment rate.
                        w_H0001 = CStr(dr("tb1_H0001"))
                    End If

                    Dim w_H0011 = CDec(dr("tb1_H0011")) '給付費
                    Dim w_H0012 = CDec(dr("tb1_H0012")) '自己負担額
                    Dim w_H0161 = CDec(dr("tb1_H0161")) '前月までの累計金額
                    Dim w_H0014 = CDec(dr("tb1_H0014")) '当月減額分
                    Dim w_H0015 = CDec(dr("tb1_H0015")) '当月保険者に放棄分
                    Dim w_H0016 = CDec(dr("tb1_H0016")) '減額事由発生月からの平均見込額

                    ' Base rate for 区分コード 01 in gﾈﾝﾄﾞ, rounded to 4 places with banker's rounding;
                    ' it is the same for every row.
                    Dim w_H0162 As Decimal = cm.Round(Refer2("基礎率", "率", "年度" & " = " & "'" & CStr(gﾈﾝﾄﾞ) & "'" & " And 区分コード = 01", ""), 4, MidpointRounding.ToEven)
                    ' Adjustment rate for this row's business code H0001 and year, rounded the
                    ' same way; it drives every amount below.
                    Dim w_H0160 As Decimal = cm.Round(Refer2("附表事業名", "調整率", "NENDO = " & "'" & w_Nendo & "'" & " And 区分 = 1 And CD = '" & w_H0001.Replace("'", "''") & "'", ""), 4, MidpointRounding.ToEven)


                    Dim w_H0017 As Decimal = w_H0160
                    ' Example: H0011 = 1000, H0014 = 200, rate 0.5 gives round(800 × 0.5) = 400.
                    Dim w_H0018 As Decimal = cm.Round((w_H0011 - w_H0014) * w_H0160, 0, MidpointRounding.AwayFromZero)
                    Dim w_H0019_1 As Decimal = (cm.Round((w_H0018 * 7) / 10, 0, MidpointRounding.AwayFromZero)) - cm.Round(w_H0161 * w_H0160, 0, MidpointRounding.AwayFromZero)
                    ' Continuing the example with H0161 = 100 and base rate 0.1: round(400 × 7/10)
                    ' = 280, minus round(100 × 0.5) = 50, gives 230; adding round(400 × 0.1) = 40
                    ' gives 270.
                    Dim w_H0019 As Decimal = w_H0019_1 + cm.Round(w_H0018 * w_H0162, 0, MidpointRounding.AwayFromZero)

                    Dim w_H0090 As Decimal

                    '当月減額分
                    If (w_H0011 - w_H0014) <> 0 Then
                        ' The guard prevents division by zero. Example: round(800 × 7/10) = 560,
                        ' minus H0161 100, plus H0016 60, gives 520; 520 / 800 = 0.65, and 0.65 ×
                        ' 400 gives H0090 = 260.
                        Dim w_h0160_1 As Decimal = cm.Round((cm.Round(((w_H0011 - w_H0014) * 7) / 10, 0, MidpointRounding.AwayFromZero) - w_H0161 + w_H0016) / (w_H0011 - w_H0014), 4, MidpointRounding.AwayFromZero)
                        w_H0090 = cm.Round(w_h0160_1 * w_H0018, 0, MidpointRounding.AwayFromZero)
                    Else
                        w_H0090 = 0
                    End If

                    '対象月平均　ver16
                    Dim H0080 As Decimal

                    H0080 = cm.Round(w_H0012 * w_H0160, 0, MidpointRounding.AwayFromZero)

                    Dim w_H0020 As Decimal

                    ' DIV picks which amount is stored in H0019: 31–60 takes H0080, 16–30 takes
                    ' H0090, and anything else takes the H0019 formula.
                    If (dr("tb1_DIV") >= "31") And (dr("tb1_DIV") <= "60") Then
                        w_H0020 = H0080
                    ElseIf (dr("tb1_DIV") >= "16") And (dr("tb1_DIV") <= "30") Then
                        w_H0020 = w_H0090
                    Else
                        w_H0020 = w_H0019
                    End If

                    ' The UPDATE also writes the name from 附表事業名 into H0010 and stores H0011 −
                    ' H0012 − H0014 − H0015 in H0013, keyed by PKSEQ.
                    Dim w_sql2 = "UPDATE HENY092F11 SET "
                    w_sql2 = w_sql2 & " H0001 = " & " '" & w_H0001.Replace("'", "''") & "'"

                    If w_H0001 = "" Then
                        w_sql2 &= ",H0002 = " & " ''"
                        w_sql2 &= ",H0003 = " & " ''"
                        w_sql2 &= ",H0004 = " & " ''"
                    Else
                        ' A non-empty H0001 must have at least six characters; it is split into
                        ' three two-character parts.
                        w_sql2 = w_sql2 & ",H0002 = " & " '" & w_H0001.Substring(0, 2).Replace("'", "''") & "'"
                        w_sql2 = w_sql2 & ",H0003 = " & " '" & w_H0001.Substring(2, 2).Replace("'", "''") & "'"
                        w_sql2 = w_sql2 & ",H0004 = " & " '" & w_H0001.Substring(4, 2).Replace("'", "''") & "'"
                    End If

                    '附表事業名
                    w_sql2 = w_sql2 & ",H0010 = " & " '" & Refer("附表事業名", "中名称", "NENDO = " & "'" & w_Nendo & "'" & " And 区分 = 1 And CD = '" & w_H0001.Replace("'", "''") & "'", "").Replace("'", "''") & "'"

                    '食事負担額達成率計算用
                    w_sql2 = w_sql2 & ",H0013 =  " & CStr(w_H0011 - w_H0012 - w_H0014 - w_H0015)

                    '新規算定下限額適用後の応益按分率
                    w_sql2 = w_sql2 & ",H0017 =  " & cm.Round(w_H0160, 4, MidpointRounding.ToEven)

                    '新規算定下限額適用後の応益状況割合保険者負担額
                    w_sql2 = w_sql2 & ",H0018 =  " & cm.Round(w_H0018, 0, MidpointRounding.AwayFromZero)

                    '行ロジックでの、保険者がの支払う報酬額
                    w_sql2 = w_sql2 & ",H0019 =  " & w_H0020

                    '計算結果　INSERT処理に引き渡す
                    w_sql2 += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"

                    db.ExecuteSql(w_sql2)

                Loop
            End If

            ' True is returned only after every selected row has been updated; a row with no
            ' matches still yields True.
            H081FZ更1 = True

        Catch ex As Exception
            ' The original exception is kept as InnerException, so callers see the method name and
            ' the cause.
            Throw New Exception("H081FZ更1 " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

    End Function

End Class
