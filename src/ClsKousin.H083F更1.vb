' Recomputes contract-rate figures for the HENY09F31 rows of the current year and prefecture, then
' writes them back one row at a time. H083F更1 reads the matching rows and looks up a base rate
' from 基礎率 and an adjustment rate and name from 附表事業名. It derives the amounts unless the row's
' input flag says they were entered by hand, and issues one UPDATE per row by PKSEQ while the
' reader is still open. The values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must be set before the
' call.
Partial Public Class ClsKousin

#Region "変更契約率等更新処理"
    ''' <summary>
    ''' The function either returns True after every row is processed or throws with its own name
    ''' prefixed to the message, so callers never receive False.
    ''' </summary>
    Public Function H083F更1(gikbn1 As Integer) As Boolean
        H083F更1 = False
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim strSQL As String = ""

        strSQL = "select "
        strSQL = strSQL & " tb1.PKSEQ as tb1_PKSEQ"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TUKI as tb1_TUKI"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.DIV as tb1_DIV"
        strSQL = strSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL = strSQL & ",tb1.H0001 as tb1_H0001"
        strSQL = strSQL & ",tb1.H0002 as tb1_H0002"
        strSQL = strSQL & ",tb1.H0003 as tb1_H0003"
        strSQL = strSQL & ",tb1.H0004 as tb1_H0004"
        strSQL = strSQL & ",tb1.H0010 as tb1_H0010"
        strSQL = strSQL & ",tb1.H0011 as tb1_H0011"
        strSQL = strSQL & ",tb1.H0012 as tb1_H0012"
        strSQL = strSQL & ",tb1.H0013 as tb1_H0013"
        strSQL = strSQL & ",tb1.H0014 as tb1_H0014"
        strSQL = strSQL & ",tb1.H0015 as tb1_H0015"
        strSQL = strSQL & ",tb1.H0016 as tb1_H0016"
        strSQL = strSQL & ",tb1.H0017 as tb1_H0017"
        strSQL = strSQL & ",tb1.H0018 as tb1_H0018"
        strSQL = strSQL & ",tb1.H0019 as tb1_H0019"
        strSQL = strSQL & ",tb1.入力フラグ as tb1_入力フラグ"
        strSQL = strSQL & " from HENY09F31 as tb1"
        strSQL = strSQL & " "
        ' With gikbn1 = 0 only insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is selected, with 1 every insurer whose 保険者マスタ
        ' SEL is 1, and any other value matches no rows.
        strSQL = strSQL & " where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " (" & "(tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " &
         "  " & gikbn1.ToString & " " & "= 0) or " & "(" & " (select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " " &
         "and " & " HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1)" & ") " & "" & " and  tb1.HCD between 001 and 887 "

        Try
            dr = db.ExecuteSql2(strSQL)
            Dim wPKND As Date = #01/01/1970#
            Dim H0001 As String = ""
            Dim INP As Decimal = 0

            If dr.HasRows Then
                While dr.Read()
                    wPKND = dr("tb1_NENDO") '年度
                    Dim DIV As Decimal = dr("tb1_DIV") 'データ区分
                    If IsDBNull(dr("tb1_H0001")) Then
                        H0001 = ""
                    Else
                        H0001 = dr("tb1_H0001")
                    End If

                    ' A blank H0001 forces the flag to 0, so such rows are always recomputed.
                    INP = If(H0001 = "", 0, dr("tb1_入力フラグ"))
                    Dim W1 As Decimal = dr("tb1_H0011") '契約率
                    Dim W2 As Decimal = dr("tb1_H0012") '契約率前納等対象額
                    Dim W3 As Decimal = dr("tb1_H0014") '減額対象額
                    Dim W4 As Decimal = dr("tb1_H0015") '徴収猶予額
                    Dim W5 As Decimal = dr("tb1_H0016") '雑入額

                    ' HCD 001–299 takes the rate with 区分コード 01 and 300–887 takes 05, otherwise 0,
                    ' rounded to four places half-to-even.
                    Dim W6 As Decimal = cm.Round(If(dr("tb1_HCD") >= "001" And dr("tb1_HCD") <= "299",
                                                    Refer2("基礎率", "率",
                                                           "年度 = '" & gﾈﾝﾄﾞ & "' " &
                                                           "And " &
                                                           "区分コード = 01", ""), If(dr("tb1_HCD") >= "300" And dr("tb1_HCD") <= "887",
                                                                              Refer2("基礎率", "率",
                                                                                     "年度 = '" & gﾈﾝﾄﾞ & "' " &
                                                                                     "And " &
                                                                                     "区分コード = 05", ""), 0)), 4, MidpointRounding.ToEven) '基礎率

                    '附表事業名テーブルから調整率を取得する
                    Dim W7 As Decimal = cm.Round(Refer2("附表事業名", "調整率",
                                                        "NENDO = '" & wPKND & "' And 区分 = 1 And CD = '" & Replace(H0001, "'", "''") & "'", ""), 4, MidpointRounding.ToEven) '調整率

                    ' Example: W1=1000, W3=200 and W7=0.5 give W9=400.
                    Dim W9 As Decimal = If(INP = 0, cm.Round((W1 - W3) * W7, 0, MidpointRounding.AwayFromZero), dr("tb1_H0018")) '交付額（百円）
                    ' Seventy percent of W9 plus W9 times the base rate, each rounded; W9=400 and
                    ' W6=0.1234 give 280+49=329.
                    Dim W10 As Decimal = If(INP = 0, cm.Round(W9 * 7 / 10, 0, MidpointRounding.AwayFromZero) + cm.Round(W9 * W6, 0, MidpointRounding.AwayFromZero), dr("tb1_H0019")) '契約基準額（百円）
                    ' The ratio (round((W1−W3)×0.7)+W5)/(W1−W3), to four places, times W9;
                    ' W1−W3=800 and W5=40 give 0.75×400=300, and W1=W3 yields 0 instead of
                    ' dividing by zero.
                    Dim W8 As Decimal = If(INP = 0, cm.Round(If(W1 - W3 <> 0, cm.Round(((cm.Round(((W1 - W3) * 7 / 10), 0, MidpointRounding.AwayFromZero) + W5) / (W1 - W3)), 4, MidpointRounding.AwayFromZero) * W9, 0), 0, MidpointRounding.AwayFromZero), dr("tb1_H0019")) '変更契約率（百円）

                    ' When INP is nonzero, W8, W10 and W11 all fall back to the stored H0019.
                    Dim W11 As Decimal = If(INP = 0, cm.Round(W2 * W7, 0, MidpointRounding.AwayFromZero), dr("tb1_H0019")) '交付額（千円）

                    ' DIV 19–36 selects W11, 10–18 selects W8 and anything else W10, and the
                    ' result becomes the new H0019.
                    Dim W12 As Decimal = If(dr("tb1_DIV") >= "19" And dr("tb1_DIV") <= "36", W11, If(dr("tb1_DIV") >= "10" And dr("tb1_DIV") <= "18", W8, W10)) '医療

                    strSQL = "UPDATE HENY09F31 SET "
                    strSQL = strSQL & " H0001 =  '" & Replace(H0001, "'", "''") & "'"
                    If H0001 = "" Then
                        strSQL = strSQL & ",H0002 =  ''"
                        strSQL = strSQL & ",H0003 =  ''"
                        strSQL = strSQL & ",H0004 =  ''"
                    Else
                        ' Splits H0001 into three two-character parts. A non-blank value shorter
                        ' than six characters throws, which ends the run through the Catch.
                        strSQL = strSQL & ",H0002 =  '" & Replace(H0001.Substring(0, 2), "'", "''") & "'"
                        strSQL = strSQL & ",H0003 =  '" & Replace(H0001.Substring(2, 2), "'", "''") & "'"
                        strSQL = strSQL & ",H0004 =  '" & Replace(H0001.Substring(4, 2), "'", "''") & "'"
                    End If

                    strSQL = strSQL & ",H0010 =  '" & Refer("附表事業名", "中名称", "NENDO = '" & wPKND & "' " & "And " & "区分 = 1 " & "And " & "CD = '" & Replace(H0001, "'", "''") & "'", "") & "'"
                    ' H0013 is W1 less W2, W3 and W4.
                    strSQL = strSQL & ",H0013 =  " & (W1 - W2 - W3 - W4)
                    strSQL = strSQL & ",H0017 =  " & cm.Round(W7, 4, MidpointRounding.ToEven)
                    strSQL = strSQL & ",H0018 =  " & cm.Round(W9, 0, MidpointRounding.AwayFromZero)
                    strSQL = strSQL & ",H0019 =  " & W12
                    strSQL = strSQL & ",入力フラグ =  " & INP

                    ' The WHERE clause on PKSEQ keeps each UPDATE to the row just read.
                    strSQL += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    db.ExecuteSql(strSQL)
                End While
            End If
            H083F更1 = True
        Catch ex As Exception
            Throw New Exception("H083F更1 " & ex.Message, ex)
        Finally
            ' The reader is disposed on both success and failure.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try
    End Function
#End Region

End Class
