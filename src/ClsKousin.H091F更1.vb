' Recomputes the tallies stored in HENY101F11 for one year and prefecture, one row at a time.
' H091F更1 selects either the current insurer's rows (gikbn1 = 0) or the rows of each insurer whose
' SEL is 1 in 保険者マスタ (gikbn1 = 1), limited to HCD 300 to 887. For each row it pulls matching
' values from HENY09F11 and a rate from 基礎率, derives the amounts, and issues an UPDATE keyed by
' PKSEQ while the reader is still open. It returns True once all rows are processed, and rethrows
' any error prefixed with its name.
Partial Public Class ClsKousin

#Region "　保険者別日数集計更新１"
    '-------------------------------------------------------------------------------
    '　機能：保険者別日数集計更新１
    '　引数：なし
    '　戻値：なし
    '　備考：
    '-------------------------------------------------------------------------------
    Public Function H091F更1(ByVal gikbn1 As Integer) As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        Dim strSQL As String
        Dim strSQL2 As String
        strSQL = "select "
        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL += ",tb1.H0001 as tb1_H0001"
        strSQL += ",tb1.H0002 as tb1_H0002"
        strSQL += ",tb1.H0003 as tb1_H0003"
        strSQL += ",tb1.H0004 as tb1_H0004"
        strSQL += ",tb1.H0010 as tb1_H0010"
        strSQL += ",tb1.H0011 as tb1_H0011"
        strSQL += ",tb1.H0012 as tb1_H0012"
        strSQL += ",tb1.H0013 as tb1_H0013"
        strSQL += ",tb1.H0161 as tb1_H0161"
        strSQL += ",tb1.H0014 as tb1_H0014"
        strSQL += ",tb1.H0015 as tb1_H0015"
        strSQL += ",tb1.H0016 as tb1_H0016"
        strSQL += ",tb1.H0017 as tb1_H0017"
        strSQL += ",tb1.H0018 as tb1_H0018"
        strSQL += ",tb1.H0019 as tb1_H0019"
        strSQL += ",tb1.入力フラグ as tb1_入力フラグ"
        strSQL += " from HENY101F11 as tb1"
        ' gikbn1 is spliced into both halves of the OR, so only one half can match; any value
        ' other than 0 or 1 selects no rows.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or (" & " (select SEL from 保険者マスタ" & " where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD) " & " = 1 " & " and   " & gikbn1.ToString & "= 1))" & " and " & " tb1.HCD between 300 and 887 "
        Try
            dr = db.ExecuteSql2(strSQL)
            If dr.HasRows = True Then
                Do Until dr.Read = False
                    Dim strH0001 As String
                    Dim d入力フラグ As Decimal
                    Dim t66N10 As Decimal
                    Dim t61A11 As Decimal
                    Dim t61B11 As Decimal
                    Dim t61F11 As Decimal
                    Dim t61C11 As Decimal
                    Dim t159 As Decimal
                    Dim t113 As Decimal

                    ' A blank H0001 from HENY09F11 forces the flag to 0, so the amounts below are
                    ' recalculated. Otherwise the row's own flag decides whether the stored
                    ' H0018/H0019 are kept.
                    strH0001 = Refer("HENY09F11", "H0001", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "DIV" & " = " & dr("tb1_DIV"), "")
                    If strH0001 = "" Then
                        d入力フラグ = 0
                    Else
                        d入力フラグ = dr("tb1_入力フラグ")
                    End If

                    '画面の値
                    t66N10 = dr("tb1_H0011")
                    t61A11 = dr("tb1_H0012")
                    t61B11 = dr("tb1_H0161")
                    t61F11 = dr("tb1_H0014")
                    t61C11 = dr("tb1_H0015")
                    t159 = dr("tb1_H0016")
                    'DB値
                    t113 = cm.Round(Refer2("HENY09F11", "H0017", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "DIV" & " = " & dr("tb1_DIV"), ""), 4, MidpointRounding.ToEven)
                    ' Both rates are rounded to 4 places with banker's rounding, while the amounts
                    ' below round half away from zero.
                    Dim t66N3 As Decimal = cm.Round(Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 4, MidpointRounding.ToEven)

                    ' Example with flag 0: t66N10 - t61F11 = 20 and t113 = 1.2345 give 24.69,
                    ' which rounds to 25.
                    Dim f66N0 As Decimal = If(d入力フラグ = 0, cm.Round((t66N10 - t61F11) * t113, 0, MidpointRounding.AwayFromZero), dr("tb1_H0018"))

                    ' Returns 0 when t66N10 equals t61F11, which avoids dividing by zero.
                    ' Continuing the example with t61B11 = 4 and t159 = 2: (14 - 4 + 2) / 20 =
                    ' 0.6, and 0.6 * 25 = 15.
                    Dim f61C0A1A0B0 As Decimal = If(d入力フラグ = 0, cm.Round(If((t66N10 - t61F11) <> 0, cm.Round((cm.Round((t66N10 - t61F11) * 7 / 10, 0, MidpointRounding.AwayFromZero) - t61B11 + t159) / (t66N10 - t61F11), 4, MidpointRounding.AwayFromZero) * f66N0, 0), 0, MidpointRounding.AwayFromZero), dr("tb1_H0019"))

                    Dim f61A As Decimal = If(d入力フラグ = 0, cm.Round(t61A11 * t113, 0, MidpointRounding.AwayFromZero), dr("tb1_H0019"))

                    ' Continuing the example with t66N3 = 0.1: 17.5 rounds to 18, 4 * 1.2345 =
                    ' 4.938 rounds to 5, and 2.5 rounds to 3, giving 18 - 5 + 3 = 16. When the
                    ' flag is not 0, this and the two amounts above all fall back to the stored
                    ' H0019.
                    Dim f79 As Decimal = If(d入力フラグ = 0, cm.Round(f66N0 * 7 / 10, 0, MidpointRounding.AwayFromZero) - cm.Round(t61B11 * t113, 0, MidpointRounding.AwayFromZero) + cm.Round(f66N0 * t66N3, 0, MidpointRounding.AwayFromZero), dr("tb1_H0019"))

                    ' DIV 31 to 60 takes the f61A formula, DIV 16 to 30 takes the ratio formula,
                    ' and any other DIV takes f79. Only this one result is written to H0019.
                    Dim f63G0A0N0 As Decimal = If(dr("tb1_DIV") >= "31" And dr("tb1_DIV") <= "60", f61A, If(dr("tb1_DIV") >= "16" And dr("tb1_DIV") <= "30", f61C0A1A0B0, f79))

                    strSQL2 = "UPDATE HENY101F11 SET "
                    ' Text values copied from HENY09F11 have single quotes doubled so that they
                    ' stay inside the SQL literals.
                    strSQL2 = strSQL2 & " H0001 =  '" & strH0001.Replace("'", "''") & "'"
                    strSQL2 = strSQL2 & ",H0002 =  '" & Refer("HENY09F11", "H0002", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "DIV" & " = " & dr("tb1_DIV"), "").Replace("'", "''") & "'"
                    strSQL2 = strSQL2 & ",H0003 =  '" & Refer("HENY09F11", "H0003", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "DIV" & " = " & dr("tb1_DIV"), "").Replace("'", "''") & "'"
                    strSQL2 = strSQL2 & ",H0004 =  '" & Refer("HENY09F11", "H0004", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "DIV" & " = " & dr("tb1_DIV"), "").Replace("'", "''") & "'"
                    strSQL2 = strSQL2 & ",H0010 =  '" & Refer("HENY09F11", "H0010", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "DIV" & " = " & dr("tb1_DIV"), "").Replace("'", "''") & "'"
                    ' H0013 is recalculated from the row's own values whatever the flag is.
                    strSQL2 = strSQL2 & ",H0013 =  " & (t66N10 - t61A11 - t61F11 - t61C11)
                    strSQL2 = strSQL2 & ",H0017 =  " & cm.Round(t113, 4, MidpointRounding.ToEven)
                    strSQL2 = strSQL2 & ",H0018 =  " & cm.Round(f66N0, 0, MidpointRounding.AwayFromZero)
                    strSQL2 = strSQL2 & ",H0019 =  " & f63G0A0N0
                    strSQL2 = strSQL2 & ",入力フラグ =  " & d入力フラグ
                    ' PKSEQ targets exactly the row just read.
                    strSQL2 += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    db.ExecuteSql(strSQL2)
                Loop
            End If
            rtn = True
        Catch ex As Exception
            ' The original exception is kept as the inner exception; rtn stays False, but the
            ' caller sees the throw instead.
            Throw New Exception("H091F更1 " & ex.Message, ex)
        Finally
            ' Runs even after a failure, so the reader is closed before the exception leaves the
            ' method.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try
        Return rtn
    End Function
#End Region

End Class
