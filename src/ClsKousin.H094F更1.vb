' Recalculates the HENY101F41 rows of the year in gﾈﾝﾄﾞ and the prefecture in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, and
' writes back text columns and amounts taken from the HENY09F41 row with the same NENDO, TCD, HCD
' and DIV. One select picks the rows. For each row, lookups against HENY09F41 and 基礎率 feed the
' amount formulas, and one UPDATE keyed by PKSEQ writes the results. The globals gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must be set before the call.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' ［地域区分］：変更時の都道府県分の更新
    ''' </summary>
    Public Function H094F更1(gikbn1 As Integer) As Boolean

        ' Starts as Nothing so the Finally block can tell whether the select ever returned a
        ' reader.
        Dim tb1odr As OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        Dim wsql As String = ""

        '退避用
        Dim ws_H0001 As String

        ' Zero means the amounts are computed here. Any other value keeps the stored H0018 and
        ' H0019.
        Dim nyuryoku_flg As Decimal
        Dim fusokin_sin As Decimal
        Dim kyufu_hikaku_sin As Decimal
        Dim ht_H0014 As Decimal
        Dim ht_H0015 As Decimal
        Dim ht_H0016 As Decimal

        Dim ht_H0017 As Decimal
        Dim kijyunritu As Decimal

        Dim bunkatu As Decimal
        Dim kyufu_hikaku_kankei As Decimal
        Dim kyufu_sin As Decimal
        Dim kyufu_kankei As Decimal
        Dim kyufu_sum As Decimal


        wsql = "select "
        wsql = wsql & " tb1.PKSEQ as tb1_PKSEQ"
        wsql = wsql & ",tb1.NENDO as tb1_NENDO"
        wsql = wsql & ",tb1.TUKI as tb1_TUKI"
        wsql = wsql & ",tb1.TCD as tb1_TCD"
        wsql = wsql & ",tb1.HCD as tb1_HCD"
        wsql = wsql & ",tb1.DIV as tb1_DIV"
        wsql = wsql & ",tb1.CHKKEY as tb1_CHKKEY"
        wsql = wsql & ",tb1.H0001 as tb1_H0001"
        wsql = wsql & ",tb1.H0002 as tb1_H0002"
        wsql = wsql & ",tb1.H0003 as tb1_H0003"
        wsql = wsql & ",tb1.H0004 as tb1_H0004"
        wsql = wsql & ",tb1.H0010 as tb1_H0010"
        wsql = wsql & ",tb1.H0011 as tb1_H0011"
        wsql = wsql & ",tb1.H0012 as tb1_H0012"
        wsql = wsql & ",tb1.H0013 as tb1_H0013"
        wsql = wsql & ",tb1.H0014 as tb1_H0014"
        wsql = wsql & ",tb1.H0015 as tb1_H0015"
        wsql = wsql & ",tb1.H0016 as tb1_H0016"
        wsql = wsql & ",tb1.H0017 as tb1_H0017"
        wsql = wsql & ",tb1.H0018 as tb1_H0018"
        wsql = wsql & ",tb1.H0019 as tb1_H0019"
        wsql = wsql & ",tb1.入力フラグ as tb1_入力フラグ"
        wsql = wsql & " from " & "HENY101F41" & " as tb1"
        ' With gikbn1 = 0, only the current insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is selected. With gikbn1 = 1,
        ' every insurer whose 保険者マスタ SEL is 1 is selected. Any other value matches no rows. HCD
        ' must also fall in 300 to 887.
        wsql = wsql &
                      "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
                      " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " &
                      " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0" & ")" &
                      " or ( " &
                        "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " &
                        " = 1" & " " &
                        " and   " & gikbn1.ToString & "= 1" &
                          ")" &
                    ")" &
                      "  and  tb1.HCD between 300 and 887 "

        Try
            tb1odr = db.ExecuteSql2(wsql)

            If tb1odr.HasRows Then
                While tb1odr.Read()

                    ' The HENY09F41 row with the same NENDO, TCD, HCD and DIV supplies H0001 to
                    ' H0004, H0010 and H0017 for this row.
                    ws_H0001 = Refer("HENY09F41", "H0001", "NENDO = '" & tb1odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1odr.Item("tb1_TCD") & " And " & "HCD" & " = " & tb1odr.Item("tb1_HCD") & " And " & "DIV" & " = " & tb1odr.Item("tb1_DIV"), "")

                    ' An empty H0001 forces recalculation. In that case the row's stored 入力フラグ is
                    ' replaced with 0.
                    If ws_H0001 = "" Then
                        nyuryoku_flg = 0
                    Else
                        nyuryoku_flg = tb1odr.Item("tb1_入力フラグ")
                    End If

                    fusokin_sin = tb1odr.Item("tb1_H0011")
                    kyufu_hikaku_sin = tb1odr.Item("tb1_H0012")

                    ht_H0014 = tb1odr.Item("tb1_H0014")
                    ht_H0015 = tb1odr.Item("tb1_H0015")
                    ht_H0016 = tb1odr.Item("tb1_H0016")

                    ht_H0017 = cm.Round(Refer2("HENY09F41", "H0017", "NENDO = '" & tb1odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1odr.Item("tb1_TCD") & " And " & "HCD" & " = " & tb1odr.Item("tb1_HCD") & " And " & "DIV" & " = " & tb1odr.Item("tb1_DIV"), ""), 4, MidpointRounding.ToEven)
                    ' Depends only on the year, yet it is looked up again on every row.
                    kijyunritu = cm.Round(Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 4, MidpointRounding.ToEven)

                    ' Example with H0011 = 1000, H0014 = 200 and H0017 = 0.5: the difference is
                    ' 800, so bunkatu = 400.
                    bunkatu = If(nyuryoku_flg = 0, cm.Round((fusokin_sin - ht_H0014) * ht_H0017, 0, MidpointRounding.AwayFromZero), tb1odr.Item("tb1_H0018"))

                    ' Continuing the example with H0016 = 50: 800 × 8/10 = 640, then (640 + 50) /
                    ' 800 = 0.8625, and 0.8625 × 400 = 345. When H0011 equals H0014, the result is
                    ' 0 so there is no division by zero.
                    kyufu_hikaku_kankei = If(nyuryoku_flg = 0, cm.Round(If(fusokin_sin - ht_H0014 <> 0, cm.Round((cm.Round((fusokin_sin - ht_H0014) * 8 / 10, 0, MidpointRounding.AwayFromZero) + ht_H0016) / (fusokin_sin - ht_H0014), 4, MidpointRounding.AwayFromZero) * bunkatu, 0), 0, MidpointRounding.AwayFromZero), tb1odr.Item("tb1_H0019"))

                    ' Example: with H0012 = 300 and H0017 = 0.5, kyufu_sin = 150.
                    kyufu_sin = If(nyuryoku_flg = 0, cm.Round(kyufu_hikaku_sin * ht_H0017, 0, MidpointRounding.AwayFromZero), tb1odr.Item("tb1_H0019"))

                    ' Example with kijyunritu = 0.1 and bunkatu = 400: 320 + 40 = 360.
                    kyufu_kankei = If(nyuryoku_flg = 0, cm.Round(bunkatu * 8 / 10, 0, MidpointRounding.AwayFromZero) + cm.Round(bunkatu * kijyunritu, 0, MidpointRounding.AwayFromZero), tb1odr.Item("tb1_H0019"))

                    ' The DIV value chooses which of the three amounts goes into H0019. When the
                    ' flag is nonzero, all three equal the stored H0019, so that value is kept.
                    If tb1odr.Item("tb1_DIV") >= "19" And tb1odr.Item("tb1_DIV") <= "36" Then

                        kyufu_sum = kyufu_sin

                    ElseIf tb1odr.Item("tb1_DIV") >= "10" And tb1odr.Item("tb1_DIV") <= "18" Then

                        kyufu_sum = kyufu_hikaku_kankei

                    Else
                        kyufu_sum = kyufu_kankei
                    End If


                    wsql = "UPDATE " & "HENY101F41" & " SET "
                    wsql = wsql & " H0001 = " & " '" & SqlText(ws_H0001) & "'"
                    wsql = wsql & ",H0002 = " & " '" & SqlText(Refer("HENY09F41", "H0002", "NENDO = '" & tb1odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1odr.Item("tb1_TCD") & " And " & "HCD" & " = " & tb1odr.Item("tb1_HCD") & " And " & "DIV" & " = " & tb1odr.Item("tb1_DIV"), "")) & "'"
                    wsql = wsql & ",H0003 = " & " '" & SqlText(Refer("HENY09F41", "H0003", "NENDO = '" & tb1odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1odr.Item("tb1_TCD") & " And " & "HCD" & " = " & tb1odr.Item("tb1_HCD") & " And " & "DIV" & " = " & tb1odr.Item("tb1_DIV"), "")) & "'"
                    wsql = wsql & ",H0004 = " & " '" & SqlText(Refer("HENY09F41", "H0004", "NENDO = '" & tb1odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1odr.Item("tb1_TCD") & " And " & "HCD" & " = " & tb1odr.Item("tb1_HCD") & " And " & "DIV" & " = " & tb1odr.Item("tb1_DIV"), "")) & "'"
                    wsql = wsql & ",H0010 = " & " '" & SqlText(Refer("HENY09F41", "H0010", "NENDO = '" & tb1odr.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & tb1odr.Item("tb1_TCD") & " And " & "HCD" & " = " & tb1odr.Item("tb1_HCD") & " And " & "DIV" & " = " & tb1odr.Item("tb1_DIV"), "")) & "'"
                    ' H0011 − H0012 − H0014 − H0015, for example 1000 − 300 − 200 − 100 = 400.
                    ' This is recomputed whatever the flag.
                    wsql = wsql & ",H0013 = " & " " & fusokin_sin - kyufu_hikaku_sin - ht_H0014 - ht_H0015 & ""
                    wsql = wsql & ",H0017 = " & " " & cm.Round(ht_H0017, 4, MidpointRounding.ToEven) & ""
                    ' When the flag is nonzero, this writes back the stored H0018 instead of the
                    ' computed value.
                    wsql = wsql & ",H0018 = " & " " & cm.Round(bunkatu, 0, MidpointRounding.AwayFromZero) & ""
                    wsql = wsql & ",H0019 = " & " " & kyufu_sum & ""
                    wsql = wsql & ",入力フラグ = " & " " & nyuryoku_flg & ""
                    wsql += " where PKSEQ = " & tb1odr.Item("tb1_PKSEQ") & ";"

                    ' Runs while the reader is still open. Each row's update is issued before the
                    ' next row is read.
                    db.ExecuteSql(wsql)

                End While
            End If

            ' Reached after every selected row has been updated, or at once when no rows matched.
            rtn = True

        Catch ex As Exception
            ' Prefixes the function name so the failing step can be identified. The original
            ' exception is kept as InnerException.
            Throw New Exception("H094F更1 " & ex.Message, ex)
        Finally
            If tb1odr IsNot Nothing Then
                tb1odr.Dispose()
            End If
        End Try

        Return rtn
    End Function
End Class
