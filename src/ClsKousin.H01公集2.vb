' Recomputes the summary columns of the HENY01公 rows whose HCD is 999, for the year in gﾈﾝﾄﾞ and
' the code in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. H01公集2 reads those rows one at a time. For each row it fetches
' values from HENY12公, HENY11公 and HENY08002公 through Refer2, keyed on the row's own NENDO, TCD
' and HCD. It then compares them with values already stored on the row. The results go back with
' one UPDATE per row, keyed on PKSEQ, so gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and db must be ready before the
' call.
Imports System.IO.File
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic

Partial Public Class ClsKousin

    '-----------------------------------------------------------------------------------
    'H01公集２ 
    '-----------------------------------------------------------------------------------
    Public Function H01公集2() As Boolean
        ' Starts as False, but every path either reaches the True assignment at the end of the Try
        ' or throws from the Catch. A caller therefore only ever sees True or an exception.
        H01公集2 = False

        Dim dw As OdbcDataReader = Nothing
        Dim sql As String = ""
        sql = "select "
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & ",tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql & ",tb1.H0061 as tb1_H0061"
        sql = sql & ",tb1.H0063 as tb1_H0063"
        sql = sql & ",tb1.H0064 as tb1_H0064"
        sql = sql & ",tb1.H0065 as tb1_H0065"
        sql = sql & ",tb1.H0066 as tb1_H0066"
        sql = sql & ",tb1.H0071 as tb1_H0071"
        sql = sql & ",tb1.H0072 as tb1_H0072"
        sql = sql & ",tb1.H0073 as tb1_H0073"
        sql = sql & ",tb1.H0074 as tb1_H0074"
        sql = sql & ",tb1.H0075 as tb1_H0075"
        sql = sql & ",tb1.H0081 as tb1_H0081"
        sql = sql & ",tb1.H0082 as tb1_H0082"
        sql = sql & ",tb1.H0083 as tb1_H0083"
        sql = sql & ",tb1.H0084 as tb1_H0084"
        sql = sql & ",tb1.H0085 as tb1_H0085"
        sql = sql & ",tb1.H0141 as tb1_H0141"
        sql = sql & ",tb1.H0142 as tb1_H0142"
        sql = sql & ",tb1.H0143 as tb1_H0143"
        sql = sql & ",tb1.H0144 as tb1_H0144"
        sql = sql & ",tb1.H0145 as tb1_H0145"
        sql = sql & ",tb1.H0121 as tb1_H0121"
        sql = sql & ",tb1.H0122 as tb1_H0122"
        sql = sql & ",tb1.H0123 as tb1_H0123"
        sql = sql & ",tb1.H0124 as tb1_H0124"
        sql = sql & ",tb1.H0125 as tb1_H0125"
        sql = sql & ",tb1.H0171 as tb1_H0171"
        sql = sql & ",tb1.H0172 as tb1_H0172"
        sql = sql & ",tb1.H0173 as tb1_H0173"
        sql = sql & ",tb1.H0174 as tb1_H0174"
        sql = sql & ",tb1.H0175 as tb1_H0175"
        sql = sql & ",tb1.H0309 as tb1_H0309"
        sql = sql & ",tb1.SEL as tb1_SEL"
        sql = sql & ",tb1.CDATE as tb1_CDATE"

        sql = sql & " from HENY01公 as tb1"

        ' NENDO is compared as a quoted string, TCD is spliced in unquoted and HCD is fixed at
        ' 999. Only the 999 rows are recalculated, and rows with other HCD values are left
        ' untouched.
        sql = sql & "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and " & " tb1.HCD = 999 "
        Try


            dw = db.ExecuteSql2(sql)

            ' When nothing matches, the loop is skipped and the function still reports success.
            If dw.HasRows Then
                Do Until dw.Read = False
                    Dim nyu As String = ""

                    ' Every Refer2 lookup in the loop uses the same condition, built from this
                    ' row's NENDO (quoted), TCD and HCD. The source tables are therefore read at
                    ' the key of the row being updated, and each result is converted implicitly to
                    ' Decimal.
                    Dim tcd As Decimal = Refer2("HENY12公", "H0062", "NENDO = '" & dw("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dw("tb1_TCD") & " And " & "HCD" & " = " & dw("tb1_HCD"), "")
                    ' H0082 and H0083 are only read, never written. They act as fixed baselines
                    ' that the looked-up values are compared against, and they are summed into
                    ' H0072 and H0073.
                    Dim tcd_1 As Decimal = dw("tb1_H0082") 'H0082：平成２９年度出荷合計（男）
                    Dim tcd_2 As Decimal = dw("tb1_H0083") 'H0083：平成２９年度出荷合計（女）
                    'AP①プリント（オレンジプリント） H0141,H0142をセット
                    Dim ap1 As Decimal = Refer2("HENY12公", "H0152", "NENDO = '" & dw("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dw("tb1_TCD") & " And " & "HCD" & " = " & dw("tb1_HCD"), "")
                    Dim ap1_1 As Decimal = dw("tb1_H0142")
                    Dim ap1_2 As Decimal = dw("tb1_H0143")
                    'BDL①プリント（ライオンズ・プリント） H0121,H0122をセット
                    Dim bdl1 As Decimal = Refer2("HENY12公", "H0132", "NENDO = '" & dw("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dw("tb1_TCD") & " And " & "HCD" & " = " & dw("tb1_HCD"), "")
                    Dim bdl1_1 As Decimal = dw("tb1_H0122")
                    Dim bdl1_2 As Decimal = dw("tb1_H0123")
                    'cmt①プリント（Ｃ．Ｍ．プリント） h0171 h0172 h0173をセット
                    Dim cmt1 As Decimal = dw("tb1_H0171") 'H0171：　当年度　①
                    Dim cmt1_1 As Decimal = dw("tb1_H0172") 'H0172：　前年度　②
                    Dim cmt1_2 As Decimal = dw("tb1_H0173") 'H0173：　前年度（旧地区）
                    'Ｏ・Ｐの計算（比較）
                    Dim s_1 As Decimal = 0
                    ' Each pair is split into two non-negative parts: the first holds how far the
                    ' looked-up value exceeds the stored one, the second how far it falls short.
                    ' Equal values leave both at zero. For example, tcd 120 and tcd_1 100 give s_1
                    ' 20 and s_2 0; swapped, they give 0 and 20.
                    If tcd > tcd_1 Then
                        s_1 = tcd - tcd_1
                    End If
                    Dim s_2 As Decimal = 0
                    If tcd_1 > tcd Then
                        s_2 = tcd_1 - tcd
                    End If
                    'AP①プリントの比較部分
                    Dim ap1_3 As Decimal = 0
                    If ap1 > ap1_1 Then
                        ap1_3 = ap1 - ap1_1
                    End If
                    Dim ap1_4 As Decimal = 0
                    If ap1_1 > ap1 Then
                        ap1_4 = ap1_1 - ap1
                    End If
                    'BDL①プリントの比較
                    Dim bdl1_3 As Decimal = 0
                    If bdl1 > bdl1_1 Then
                        bdl1_3 = bdl1 - bdl1_1
                    End If
                    Dim bdl1_4 As Decimal = 0
                    If bdl1_1 > bdl1 Then
                        bdl1_4 = bdl1_1 - bdl1
                    End If
                    'クレーム①プリントの比較
                    Dim cmt1_3 As Decimal = 0
                    If cmt1 > cmt1_1 Then
                        cmt1_3 = cmt1 - cmt1_1
                    End If
                    Dim cmt1_4 As Decimal = 0
                    If cmt1_1 > cmt1 Then
                        cmt1_4 = cmt1_1 - cmt1
                    End If

                    ' The statement is built by concatenation, with one SET per column. Because +
                    ' binds tighter than & in VB, each sum below is added before being appended as
                    ' text.
                    nyu = "UPDATE HENY01公 SET "
                    nyu = nyu & " H0061 = " & " " & Refer2("HENY11公", "H0535", "NENDO = '" & dw("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dw("tb1_TCD") & " And " & "HCD" & " = " & dw("tb1_HCD"), "")
                    nyu = nyu & ",H0063 = " & " " & Refer2("HENY08002公", "H5244", "NENDO = '" & dw("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dw("tb1_TCD") & " And " & "HCD" & " = " & dw("tb1_HCD"), "")
                    nyu = nyu & ",H0064 = " & " " & Refer2("HENY08002公", "H5214", "NENDO = '" & dw("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dw("tb1_TCD") & " And " & "HCD" & " = " & dw("tb1_HCD"), "")
                    nyu = nyu & ",H0065 = " & " " & Refer2("HENY11公", "H0073", "NENDO = '" & dw("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dw("tb1_TCD") & " And " & "HCD" & " = " & dw("tb1_HCD"), "")
                    nyu = nyu & ",H0066 = " & " " & Refer2("HENY08002公", "H5331", "NENDO = '" & dw("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dw("tb1_TCD") & " And " & "HCD" & " = " & dw("tb1_HCD"), "")
                    ' H0071 to H0073 sum the four groups column by column: first the looked-up
                    ' values, then the first stored value of each group, then the second.
                    nyu = nyu & ",H0071 = " & " " & tcd + ap1 + bdl1 + cmt1
                    nyu = nyu & ",H0072 = " & " " & tcd_1 + ap1_1 + bdl1_1 + cmt1_1
                    nyu = nyu & ",H0073 = " & " " & tcd_2 + ap1_2 + bdl1_2 + cmt1_2
                    ' These totals add each group's own increase or decrease rather than netting
                    ' them. O.P up 20 with AP down 10 yields H0074 20 and H0075 10, not a single
                    ' net 10.
                    nyu = nyu & ",H0074 = " & " " & s_1 + ap1_3 + bdl1_3 + cmt1_3
                    nyu = nyu & ",H0075 = " & " " & s_2 + ap1_4 + bdl1_4 + cmt1_4
                    nyu = nyu & ",H0081 = " & " " & tcd
                    nyu = nyu & ",H0084 = " & " " & s_1
                    nyu = nyu & ",H0085 = " & " " & s_2
                    nyu = nyu & ",H0141 = " & " " & ap1
                    nyu = nyu & ",H0144 = " & " " & ap1_3
                    nyu = nyu & ",H0145 = " & " " & ap1_4
                    nyu = nyu & ",H0121 = " & " " & bdl1
                    nyu = nyu & ",H0124 = " & " " & bdl1_3
                    nyu = nyu & ",H0125 = " & " " & bdl1_4
                    nyu = nyu & ",H0174 = " & " " & cmt1_3
                    nyu = nyu & ",H0175 = " & " " & cmt1_4
                    '確報値と速報値が異る場合 = 1
                    nyu = nyu & ",H0309 = " & " '" & IIf(tcd < tcd_2, "1", "0") & "'"
                    ' PKSEQ from the select pins the update to the exact row just read. The update
                    ' is sent while the reader is still open on that table.
                    nyu = nyu & " where PKSEQ = " & dw("tb1_PKSEQ") & ";"
                    db.ExecuteSql(nyu)



                Loop
            End If

            H01公集2 = True
        Catch ex As Exception
            ' Prefixes the method name to the message and keeps the original exception as the
            ' inner exception, so the caller can tell which aggregation step failed.
            Throw New Exception("H01公集2" & " " & ex.Message, ex)
        Finally
            ' Runs on both success and failure. It releases the reader even when a Refer2 lookup
            ' or an update threw after ExecuteSql2 returned it.
            If dw IsNot Nothing Then
                dw.Dispose()
            End If
        End Try
    End Function
End Class
