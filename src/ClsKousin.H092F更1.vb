' Recalculates selected rows of HENY101F21 for the current year and prefecture, then writes the
' results back. H092F更1 selects the rows and reads five amounts from each. It fetches that row's
' rate and descriptive fields from the HENY09F21 row with the same NENDO, TCD, HCD and DIV, and a
' year-wide base rate from 基礎率. It then derives several rounded amounts and issues one UPDATE per
' row, keyed by PKSEQ, while the reader is still open. The year and prefecture come from gﾈﾝﾄﾞ and
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, which must be set before the call.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    Public Function H092F更1(ByVal gikbn1 As Integer) As Boolean

        Dim da As OdbcDataReader = Nothing
        H092F更1 = Nothing
        Dim strSQL As String = "select "
        strSQL &= " tb1.PKSEQ as tb1_PKSEQ"
        strSQL &= ",tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TUKI as tb1_TUKI"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.DIV as tb1_DIV"
        strSQL &= ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL &= ",tb1.H0001 as tb1_H0001"
        strSQL &= ",tb1.H0002 as tb1_H0002"
        strSQL &= ",tb1.H0003 as tb1_H0003"
        strSQL &= ",tb1.H0004 as tb1_H0004"
        strSQL &= ",tb1.H0010 as tb1_H0010"
        strSQL &= ",tb1.H0011 as tb1_H0011"
        strSQL &= ",tb1.H0012 as tb1_H0012"
        strSQL &= ",tb1.H0013 as tb1_H0013"
        strSQL &= ",tb1.H0014 as tb1_H0014"
        strSQL &= ",tb1.H0015 as tb1_H0015"
        strSQL &= ",tb1.H0016 as tb1_H0016"
        strSQL &= ",tb1.H0017 as tb1_H0017"
        strSQL &= ",tb1.H0018 as tb1_H0018"
        strSQL &= ",tb1.H0019 as tb1_H0019"
        strSQL &= " from HENY101F21 as tb1"
        ' gikbn1 picks the filter: 0 keeps only the insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps every
        ' insurer whose 保険者マスタ row has SEL = 1. Any other value matches no rows. In both cases HCD
        ' must lie between 300 and 887.
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
         & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
         & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " _
         & " and   " & gikbn1.ToString & " = 0)" _
         & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " _
         & " and  HCD = tb1.HCD)  = 1 " _
         & " and   " & gikbn1.ToString & "= 1)) " _
         & " and  tb1.HCD between 300 and 887 "
        Try
            da = db.ExecuteSql2(strSQL)
            ' When no rows match, nothing is updated, but the function still returns True.
            If da.HasRows = True Then
                While da.Read
                    Dim w_KenSyaMaeGoukei As Decimal = da.Item("tb1_H0011")
                    Dim w_KaiSyuBuntan As Decimal = da.Item("tb1_H0012")
                    Dim w_KenSyaOoIGoukei As Decimal = da.Item("tb1_H0014")
                    Dim w_KenSyaGokeiKansyutu As Decimal = da.Item("tb1_H0015")
                    Dim w_KenSyaSagaku As Decimal = da.Item("tb1_H0016")
                    ' The rate is H0017 of the matching HENY09F21 row, rounded to 4 places with
                    ' banker's rounding. It is reused by the three amounts below and also written
                    ' back unchanged.
                    Dim w_RitsuShinsei As Decimal = cm.Round(Refer2("HENY09F21", "H0017", "NENDO = '" & da("tb1_NENDO") & "' And " &
                                                                  "TCD" & " = " & da("tb1_TCD") & " And " &
                                                                  "HCD" & " = " & da("tb1_HCD") & " And " &
                                                                  "DIV" & " = " & da("tb1_DIV"), ""), 4, MidpointRounding.ToEven)
                    ' Example: H0011 = 10000, H0014 = 2000, rate 0.9 gives (10000 - 2000) * 0.9 =
                    ' 7200.
                    Dim w_71条of74の7 As Decimal = cm.Round((w_KenSyaMaeGoukei - w_KenSyaOoIGoukei) * w_RitsuShinsei, 0, MidpointRounding.AwayFromZero)
                    ' The base is H0011 - H0014, and a zero base yields 0, which avoids a division
                    ' by zero. Otherwise: round(base * 0.8) plus H0016 is divided by the base and
                    ' rounded to 4 places, then multiplied by the previous amount. Example: base
                    ' 8000, H0016 = 100 gives (6400 + 100) / 8000 = 0.8125, and 0.8125 * 7200 =
                    ' 5850.
                    Dim w_74の8 As Decimal = cm.Round(If((w_KenSyaMaeGoukei - w_KenSyaOoIGoukei) <> 0, cm.Round((cm.Round(((w_KenSyaMaeGoukei - w_KenSyaOoIGoukei) * 8 / 10), 0, MidpointRounding.AwayFromZero) + w_KenSyaSagaku) / (w_KenSyaMaeGoukei - w_KenSyaOoIGoukei), 4, MidpointRounding.AwayFromZero) * w_71条of74の7, 0), 0, MidpointRounding.AwayFromZero)
                    Dim w_76条of78の5 As Decimal = cm.Round(w_KaiSyuBuntan * w_RitsuShinsei, 0, MidpointRounding.AwayFromZero)
                    ' The same base rate (区分コード 05 for gﾈﾝﾄﾞ) is looked up again for every row.
                    Dim w_KiSo As Decimal = cm.Round(Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 4, MidpointRounding.ToEven)
                    ' The two halves are rounded separately before being added. Example: 7200 with
                    ' base rate 0.05 gives 5760 + 360 = 6120.
                    Dim w_0026_1 As Decimal = cm.Round((w_71条of74の7 * 8 / 10), 0, MidpointRounding.AwayFromZero) + cm.Round((w_71条of74の7 * w_KiSo), 0, MidpointRounding.AwayFromZero)
                    ' DIV is compared against text bounds: "31" to "60" takes the H0012-based
                    ' amount, and "16" to "30" takes the ratio amount. Everything else, including
                    ' DIV "35"-style values outside both ranges, falls to the base-rate amount.
                    Dim w_H0019 As Decimal = If(da("tb1_DIV") >= "31" And da("tb1_DIV") <= "60", w_76条of78の5, If(da("tb1_DIV") >= "16" And da("tb1_DIV") <= "30", w_74の8, w_0026_1))
                    strSQL = "UPDATE HENY101F21 SET "
                    ' Single quotes in the copied text are doubled so that the value stays inside
                    ' the SQL string literal.
                    strSQL &= " H0001 =  '" & Replace(Refer("HENY09F21", "H0001", "NENDO = '" & da("tb1_NENDO") & "' And " &
                                                                  "TCD" & " = " & da("tb1_TCD") & " And " &
                                                                  "HCD" & " = " & da("tb1_HCD") & " And " &
                                                                  "DIV" & " = " & da("tb1_DIV"), ""), "'", "''") & "'"
                    strSQL &= ",H0002 =  '" & Replace(Refer("HENY09F21", "H0002", "NENDO = '" & da("tb1_NENDO") & "' And " &
                                                                  "TCD" & " = " & da("tb1_TCD") & " And " &
                                                                  "HCD" & " = " & da("tb1_HCD") & " And " &
                                                                  "DIV" & " = " & da("tb1_DIV"), ""), "'", "''") & "'"
                    strSQL &= ",H0003 =  '" & Replace(Refer("HENY09F21", "H0003", "NENDO = '" & da("tb1_NENDO") & "' And " &
                                                                  "TCD" & " = " & da("tb1_TCD") & " And " &
                                                                  "HCD" & " = " & da("tb1_HCD") & " And " &
                                                                  "DIV" & " = " & da("tb1_DIV"), ""), "'", "''") & "'"
                    strSQL &= ",H0004 =  '" & Replace(Refer("HENY09F21", "H0004", "NENDO = '" & da("tb1_NENDO") & "' And " &
                                                                  "TCD" & " = " & da("tb1_TCD") & " And " &
                                                                  "HCD" & " = " & da("tb1_HCD") & " And " &
                                                                  "DIV" & " = " & da("tb1_DIV"), ""), "'", "''") & "'"
                    strSQL &= ",H0010 =  '" & Replace(Refer("HENY09F21", "H0010", "NENDO = '" & da("tb1_NENDO") & "' And " &
                                                                  "TCD" & " = " & da("tb1_TCD") & " And " &
                                                                  "HCD" & " = " & da("tb1_HCD") & " And " &
                                                                  "DIV" & " = " & da("tb1_DIV"), ""), "'", "''") & "'"

                    ' Example: 10000 - 500 - 2000 - 300 = 7200.
                    strSQL &= ",H0013 =  " & w_KenSyaMaeGoukei - w_KaiSyuBuntan - w_KenSyaOoIGoukei - w_KenSyaGokeiKansyutu
                    strSQL &= ",H0017 =  " & cm.Round(w_RitsuShinsei, 4, MidpointRounding.ToEven)
                    strSQL &= ",H0018 =  " & cm.Round(w_71条of74の7, 0, MidpointRounding.AwayFromZero)
                    strSQL &= ",H0019 =  " & w_H0019
                    strSQL += " where PKSEQ = " & da("tb1_PKSEQ") & ";"
                    db.ExecuteSql(strSQL)
                End While
            End If
            H092F更1 = True
        Catch ex As Exception
            ' Any failure is rethrown with the function name prefixed to the message, and the
            ' original exception is kept as the inner exception.
            Throw New Exception("H092F更1 " & ex.Message, ex)
        Finally
            ' The reader is released on both success and failure.
            If da IsNot Nothing Then
                da.Dispose()
            End If
        End Try
    End Function

End Class
