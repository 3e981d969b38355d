' Recalculates rows of HENY101F31 for the year gﾈﾝﾄﾞ and prefecture gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and rewrites
' each one by PKSEQ. For each row it fetches the texts H0001–H0004 and H0010 through Refer from
' HENY09F31 using the same NENDO, TCD, HCD and DIV. It then derives H0013 and recomputes
' H0017–H0019. Rows are read from db.ExecuteSql2, and each UPDATE is sent through db.ExecuteSql
' while that reader is still open. Errors are rethrown with the function name prefixed, and the
' reader is disposed on every path.
Option Explicit On

Imports System.Data.Odbc
Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 picks the rows. With 0, only rows whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ are kept. With 1,
    ''' rows are kept whose 保険者マスタ entry for the same TCD and HCD has SEL = 1. Any other value
    ''' matches no rows. Returns True once the loop ends, including when nothing matched.
    ''' </summary>
    Function H093F更1(ByVal gikbn1 As Integer) As Boolean
        Dim rs As OdbcDataReader = Nothing
        H093F更1 = False
        Dim strsql As String

        strsql = "select "
        strsql &= " tb1.PKSEQ as tb1_PKSEQ"
        strsql &= ",tb1.NENDO as tb1_NENDO"
        strsql &= ",tb1.TUKI as tb1_TUKI"
        strsql &= ",tb1.TCD as tb1_TCD"
        strsql &= ",tb1.HCD as tb1_HCD"
        strsql &= ",tb1.DIV as tb1_DIV"
        strsql &= ",tb1.CHKKEY as tb1_CHKKEY"
        strsql &= ",tb1.H0001 as tb1_H0001"
        strsql &= ",tb1.H0002 as tb1_H0002"
        strsql &= ",tb1.H0003 as tb1_H0003"
        strsql &= ",tb1.H0004 as tb1_H0004"
        strsql &= ",tb1.H0010 as tb1_H0010"
        strsql &= ",tb1.H0011 as tb1_H0011"
        strsql &= ",tb1.H0012 as tb1_H0012"
        strsql &= ",tb1.H0013 as tb1_H0013"
        strsql &= ",tb1.H0014 as tb1_H0014"
        strsql &= ",tb1.H0015 as tb1_H0015"
        strsql &= ",tb1.H0016 as tb1_H0016"
        strsql &= ",tb1.H0017 as tb1_H0017"
        strsql &= ",tb1.H0018 as tb1_H0018"
        strsql &= ",tb1.H0019 as tb1_H0019"

        strsql &= ",tb1.入力フラグ as tb1_入力フラグ"

        strsql &= " from HENY101F31 as tb1"
        ' Whichever gikbn1 branch applies, HCD must also lie between 300 and 887 inclusive.
        strsql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " _
                & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " _
                & " and   " & gikbn1.ToString() & " = 0)" _
                & " or ( (select SEL from 保険者マスタ where " _
                & " TCD = tb1.TCD " _
                & " and HCD = tb1.HCD)  = 1" _
                & " and   " & gikbn1.ToString() & "= 1))" _
                & " and  tb1.HCD between 300 and 887 "

        Dim ostrsql As String
        Try

            rs = db.ExecuteSql2(strsql)

            If (rs.HasRows) Then
                Do Until rs.Read = False

                    ' When this lookup comes back empty, the local H0001 flag is 0 and the amounts
                    ' are recomputed. Otherwise the stored 入力フラグ is kept, and the stored H0018 and
                    ' H0019 pass through unchanged.
                    Dim Refer同一世帯番号 As String = Refer("HENY09F31", "H0001", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "DIV" & " = " & rs("tb1_DIV"), "")
                    Dim H0001 As Decimal
                    If Refer同一世帯番号 = "" Then
                        H0001 = 0
                    Else
                        H0001 = rs("tb1_入力フラグ")
                    End If

                    Dim H0011 As Decimal = rs("tb1_H0011")
                    Dim H0012 As Decimal = rs("tb1_H0012")
                    Dim H0014 As Decimal = rs("tb1_H0014")
                    Dim H0015 As Decimal = rs("tb1_H0015")
                    Dim H0016 As Decimal = rs("tb1_H0016")

                    Dim H0017 As Decimal = cm.Round(Refer2("HENY09F31", "H0017", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "DIV" & " = " & rs("tb1_DIV"), ""), 4, MidpointRounding.ToEven)
                    ' The rate for 区分コード 05 of the current year is read for every row, although it
                    ' does not depend on the row.
                    Dim K率 As Decimal = cm.Round(Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 4, MidpointRounding.ToEven)

                    ' H0018 is (H0011 − H0014) × H0017, rounded half away from zero. For example,
                    ' 1000, 200 and 0.5 give 400.
                    Dim H0018 As Decimal = If(H0001 = 0, cm.Round((H0011 - H0014) * H0017, 0, MidpointRounding.AwayFromZero), rs("tb1_H0018"))
                    ' Take base = H0011 − H0014. The ratio is (round(base × 0.7) + H0016) / base,
                    ' rounded to 4 places, and the result is ratio × H0018 rounded to 0. For
                    ' example, base 800, H0016 100 and H0018 400 give (560 + 100) / 800 = 0.825,
                    ' and 0.825 × 400 = 330. A zero base yields 0 instead of dividing.
                    Dim H0019A As Decimal = If(H0001 = 0, cm.Round(If((H0011 - H0014) <> 0, cm.Round((cm.Round((H0011 - H0014) * 7 / 10, 0, MidpointRounding.AwayFromZero) + H0016) / (H0011 - H0014), 4, MidpointRounding.AwayFromZero) * H0018, 0D), 0, MidpointRounding.AwayFromZero), rs("tb1_H0019"))
                    Dim H0019B As Decimal = If(H0001 = 0, cm.Round(H0012 * H0017, 0, MidpointRounding.AwayFromZero), rs("tb1_H0019"))
                    ' For example, H0018 400 with K率 0.1 gives 280 + 40 = 320.
                    Dim H0019C As Decimal = If(H0001 = 0, cm.Round(H0018 * 7 / 10, 0, MidpointRounding.AwayFromZero) + cm.Round(H0018 * K率, 0, MidpointRounding.AwayFromZero), rs("tb1_H0019"))

                    ' DIV chooses the formula against string bounds: "19"–"36" uses B, "10"–"18"
                    ' uses A, and anything else uses C.
                    Dim H0029 As Decimal = If(rs("tb1_DIV") >= "19" And rs("tb1_DIV") <= "36", H0019B, If(rs("tb1_DIV") >= "10" And rs("tb1_DIV") <= "18", H0019A, H0019C))

                    ostrsql = "UPDATE HENY101F31 SET "
                    ' Text values have single quotes doubled before being placed inside the
                    ' literal.
                    ostrsql &= " H0001 =  '" & Refer同一世帯番号.Replace("'", "''") & "'"
                    ostrsql &= ",H0002 =  '" & Refer("HENY09F31", "H0002", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "DIV" & " = " & rs("tb1_DIV"), "").Replace("'", "''") & "'"
                    ostrsql &= ",H0003 =  '" & Refer("HENY09F31", "H0003", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "DIV" & " = " & rs("tb1_DIV"), "").Replace("'", "''") & "'"
                    ostrsql &= ",H0004 =  '" & Refer("HENY09F31", "H0004", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "DIV" & " = " & rs("tb1_DIV"), "").Replace("'", "''") & "'"
                    ostrsql &= ",H0010 =  '" & Refer("HENY09F31", "H0010", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "DIV" & " = " & rs("tb1_DIV"), "").Replace("'", "''") & "'"
                    ' H0013 is recomputed in both modes, even when the other amounts are kept.
                    ostrsql &= ",H0013 =  " & (H0011 - H0012 - H0014 - H0015)
                    ostrsql &= ",H0017 =  " & cm.Round(H0017, 4, MidpointRounding.ToEven)
                    ostrsql &= ",H0018 =  " & cm.Round(H0018, 0, MidpointRounding.AwayFromZero)
                    ostrsql &= ",H0019 =  " & H0029

                    ' Stores 0 whenever no HENY09F31 H0001 was found, so that row is recomputed
                    ' again next time.
                    ostrsql &= ",入力フラグ =  " & H0001

                    ostrsql += " where PKSEQ = " & rs("tb1_PKSEQ") & ";"

                    db.ExecuteSql(ostrsql)

                Loop
            End If
            H093F更1 = True
        Catch ex As Exception
            ' The original exception is kept as the inner exception.
            Throw New Exception("H093F更1 " & ex.Message, ex)
        Finally
            If rs IsNot Nothing Then
                rs.Dispose()
            End If
        End Try
    End Function
End Class
