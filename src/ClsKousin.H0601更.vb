' Recomputes derived columns of the HENY071 rows for one NENDO and one TCD, with HCD from 300 to
' 887, and writes them back row by row. H0601更 selects the base columns, turns each row's counts
' into averages, ratios, stepped series and half-rate additions, then builds and runs one UPDATE
' keyed by that row's PKSEQ before reading the next row. Values computed earlier in the loop feed
' later ones (H0041 and H0043 feed H0071, H0073, H0301 and H0313), so the order of the
' computations matters. The filter values come from the shared fields gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, which must be set before the call.
Imports System.Data.Odbc
Imports SELNETIX.ClsCommon
Imports HenkanLoader
Imports System.Math
Imports System.Data.SqlClient
Imports System.Web.UI

Partial Public Class ClsKousin

    ''' <summary>
    ''' Returns True after all matching rows are processed. It never returns False, because every
    ''' exception is rethrown from the Catch block. gikbn1 chooses how rows are picked by HCD.
    ''' </summary>
    Public Function H0601更(gikbn1 As Integer) As Boolean
        Dim OdShutoku As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim sql As String

        sql = "select "
        sql &= " tb1.PKSEQ as tb1_PKSEQ"
        sql &= ",tb1.NENDO as tb1_NENDO"
        sql &= ",tb1.TUKI as tb1_TUKI"
        sql &= ",tb1.TCD as tb1_TCD"
        sql &= ",tb1.HCD as tb1_HCD"
        sql &= ",tb1.DIV as tb1_DIV"
        sql &= ",tb1.CHKKEY as tb1_CHKKEY"
        sql &= ",tb1.H0011 as tb1_H0011"
        sql &= ",tb1.H0012 as tb1_H0012"
        sql &= ",tb1.H0013 as tb1_H0013"
        sql &= ",tb1.H0021 as tb1_H0021"
        sql &= ",tb1.H0031 as tb1_H0031"
        sql &= ",tb1.H0032 as tb1_H0032"
        sql &= ",tb1.H0033 as tb1_H0033"
        sql &= ",tb1.H0041 as tb1_H0041"
        sql &= ",tb1.H0043 as tb1_H0043"
        sql &= ",tb1.H0051 as tb1_H0051"
        sql &= ",tb1.H0052 as tb1_H0052"
        sql &= ",tb1.H0053 as tb1_H0053"
        sql &= ",tb1.H0061 as tb1_H0061"
        sql &= ",tb1.H0071 as tb1_H0071"
        sql &= ",tb1.H0073 as tb1_H0073"
        sql &= ",tb1.H0074 as tb1_H0074"
        sql &= ",tb1.H0081_A as tb1_H0081_A"
        sql &= ",tb1.H0092 as tb1_H0092"
        sql &= ",tb1.H0102 as tb1_H0102"
        sql &= ",tb1.H0112 as tb1_H0112"
        sql &= ",tb1.H0122 as tb1_H0122"
        sql &= ",tb1.H0134 as tb1_H0134"
        sql &= ",tb1.H0144 as tb1_H0144"
        sql &= ",tb1.H0154 as tb1_H0154"
        sql &= ",tb1.H0164 as tb1_H0164"
        sql &= ",tb1.H0174 as tb1_H0174"
        sql &= ",tb1.H0184 as tb1_H0184"
        sql &= ",tb1.H0192 as tb1_H0192"
        sql &= ",tb1.H0202 as tb1_H0202"
        sql &= ",tb1.H0212 as tb1_H0212"
        sql &= ",tb1.H0222 as tb1_H0222"
        sql &= ",tb1.H0234 as tb1_H0234"
        sql &= ",tb1.H0244 as tb1_H0244"
        sql &= ",tb1.H0254 as tb1_H0254"
        sql &= ",tb1.H0264 as tb1_H0264"
        sql &= ",tb1.H0274 as tb1_H0274"
        sql &= ",tb1.H0284 as tb1_H0284"
        sql &= ",tb1.H0291 as tb1_H0291"
        sql &= ",tb1.H0292 as tb1_H0292"
        sql &= ",tb1.H0293 as tb1_H0293"
        sql &= ",tb1.H0301 as tb1_H0301"
        sql &= ",tb1.H0311 as tb1_H0311"
        sql &= ",tb1.H0313 as tb1_H0313"
        sql &= ",tb1.H0314 as tb1_H0314"
        sql &= ",tb1.H0321 as tb1_H0321"
        sql &= ",tb1.H0331 as tb1_H0331"
        sql &= ",tb1.H0332 as tb1_H0332"
        sql &= ",tb1.H0333 as tb1_H0333"
        sql &= ",tb1.H0334 as tb1_H0334"
        sql &= ",tb1.H0341 as tb1_H0341"
        sql &= ",tb1.H0342 as tb1_H0342"
        sql &= ",tb1.H0343 as tb1_H0343"
        sql &= ",tb1.H0344 as tb1_H0344"
        sql &= ",tb1.H0351 as tb1_H0351"
        sql &= ",tb1.H0352 as tb1_H0352"
        sql &= ",tb1.H0353 as tb1_H0353"
        sql &= ",tb1.H0354 as tb1_H0354"
        sql &= ",tb1.H0372 as tb1_H0372"
        sql &= ",tb1.H0382 as tb1_H0382"
        sql &= " from HENY071 as tb1"
        ' NENDO is compared as a quoted string, while TCD and HCD are compared as bare numbers.
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql &= " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        sql &= " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        ' With gikbn1 = 0, only the row for gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is taken. With gikbn1 = 1, every row
        ' whose 保険者マスタ entry for the same TCD/HCD has SEL = 1 is taken; a missing entry yields
        ' NULL and excludes the row. Any other gikbn1 value matches neither branch, so nothing is
        ' updated and True is still returned.
        sql &= " and   " & gikbn1.ToString & " = 0) "
        sql &= "or ( "
        sql &= "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " & " = 1 "
        sql &= " and   " & gikbn1.ToString & "= 1)) "
        sql &= " and  tb1.HCD between 300 and 887 "

        Try
            OdShutoku = db.ExecuteSql2(sql)
            ' With no matching rows, no UPDATE runs and the function still returns True.
            If OdShutoku.HasRows Then
                While OdShutoku.Read
                    ' CDec throws on a DBNull column. The whole call then fails through the Catch
                    ' block, and the UPDATEs for earlier rows have already been issued.
                    Dim tb1_h0011 As Decimal = CDec(OdShutoku.Item("tb1_H0011"))
                    Dim tb1_h0012 As Decimal = CDec(OdShutoku.Item("tb1_H0012"))
                    Dim tb1_h0021 As Decimal = CDec(OdShutoku.Item("tb1_H0021"))
                    Dim tb1_h0032 As Decimal = CDec(OdShutoku.Item("tb1_H0032"))
                    Dim tb1_h0051 As Decimal = CDec(OdShutoku.Item("tb1_H0051"))
                    Dim tb1_h0052 As Decimal = CDec(OdShutoku.Item("tb1_H0052"))
                    Dim tb1_h0092 As Decimal = CDec(OdShutoku.Item("tb1_H0092"))
                    Dim tb1_h0102 As Decimal = CDec(OdShutoku.Item("tb1_H0102"))
                    Dim tb1_h0112 As Decimal = CDec(OdShutoku.Item("tb1_H0112"))
                    Dim tb1_h0192 As Decimal = CDec(OdShutoku.Item("tb1_H0192"))
                    Dim tb1_h0202 As Decimal = CDec(OdShutoku.Item("tb1_H0202"))
                    Dim tb1_h0212 As Decimal = CDec(OdShutoku.Item("tb1_H0212"))
                    Dim tb1_h0291 As Decimal = CDec(OdShutoku.Item("tb1_H0291"))
                    Dim tb1_h0292 As Decimal = CDec(OdShutoku.Item("tb1_H0292"))
                    Dim tb1_h0331 As Decimal = CDec(OdShutoku.Item("tb1_H0331"))
                    Dim tb1_h0332 As Decimal = CDec(OdShutoku.Item("tb1_H0332"))
                    Dim tb1_h0333 As Decimal = CDec(OdShutoku.Item("tb1_H0333"))
                    Dim tb1_h0334 As Decimal = CDec(OdShutoku.Item("tb1_H0334"))
                    Dim tb1_h0372 As Decimal = CDec(OdShutoku.Item("tb1_H0372"))
                    Dim tb1_h0382 As Decimal = CDec(OdShutoku.Item("tb1_H0382"))
                    ' Average per block of 8. Example: H0011 = 16 and H0012 = 50 give 50 / (16/8 =
                    ' 2) = 25. The < 8 guard keeps the divisor at 1 or more, so the division
                    ' cannot be by zero.
                    Dim numH0013 As Decimal = cm.Round(If(tb1_h0011 < 8, 0, tb1_h0012 / cm.Round(tb1_h0011 / 8, 0, MidpointRounding.AwayFromZero)), 0, MidpointRounding.AwayFromZero)
                    ' H0031、（①入院延患者数＋②外来延日数）
                    Dim numH0031 As Decimal = tb1_h0011 + tb1_h0021
                    ' Same pattern as H0013, using blocks of 12 over H0031. Example: H0031 = 24
                    ' and H0032 = 60 give 60 / 2 = 30.
                    Dim numH0033 As Decimal = cm.Round(If(numH0031 < 12, 0, tb1_h0032 / cm.Round(numH0031 / 12, 0, MidpointRounding.AwayFromZero)), 0, MidpointRounding.AwayFromZero)
                    ' H0041、（H0031／①入院延患者数）
                    Dim numH0041 As Decimal = cm.Round(If(tb1_h0011 <> 0, numH0031 / tb1_h0011, 0), 3, MidpointRounding.AwayFromZero)
                    ' Ratio kept to 3 decimals, and 0 when H0013 is 0. Example: H0033 = 30 and
                    ' H0013 = 25 give 1.2.
                    Dim numH0043 As Decimal = cm.Round(If(numH0013 <> 0, numH0033 / numH0013, 0), 3, MidpointRounding.AwayFromZero)
                    Dim numH0053 As Decimal = cm.Round(If(tb1_h0051 < 8, 0, tb1_h0052 / cm.Round(tb1_h0051 / 8, 0, MidpointRounding.AwayFromZero)), 0, MidpointRounding.AwayFromZero)
                    ' Scales H0051 by the H0041 ratio. Example: H0011 = 16 and H0021 = 8 give
                    ' H0041 = 24/16 = 1.5, so H0051 = 40 gives 60.
                    Dim numH0071 As Decimal = cm.Round(numH0041 * tb1_h0051, 0, MidpointRounding.AwayFromZero)
                    Dim numH0073 As Decimal = cm.Round(numH0043 * numH0053, 0, MidpointRounding.AwayFromZero)
                    ' Twelfth of H0071. It is also written as H0081_A and multiplies H0073 to give
                    ' H0074.
                    Dim numH0081_A As Decimal = cm.Round(numH0071 / 12, 0, MidpointRounding.AwayFromZero)
                    ' Takes the larger of (H0372 − H0092)/6 and (H0102 − H0092)/7, each rounded,
                    ' or 0 if neither is positive; in effect max(a, b, 0). Example: H0092 = 100,
                    ' H0372 = 130 and H0102 = 170 give a = 5 and b = 10, so the step is 10.
                    Dim numH0122 As Decimal = cm.Round(If(cm.Round((tb1_h0372 - tb1_h0092) / 6, 0, MidpointRounding.AwayFromZero) > cm.Round((tb1_h0102 - tb1_h0092) / 7, 0, MidpointRounding.AwayFromZero), If(cm.Round((tb1_h0372 - tb1_h0092) / 6, 0, MidpointRounding.AwayFromZero) > 0, cm.Round((tb1_h0372 - tb1_h0092) / 6, 0, MidpointRounding.AwayFromZero), 0), If(cm.Round((tb1_h0102 - tb1_h0092) / 7, 0, MidpointRounding.AwayFromZero) > 0, cm.Round((tb1_h0102 - tb1_h0092) / 7, 0, MidpointRounding.AwayFromZero), 0)), 0, MidpointRounding.AwayFromZero)
                    ' Four-step series starting at H0102 plus one step, floored at 0. Each later
                    ' step adds the non-negative step again. Example: H0102 = 170 and step 10 give
                    ' 180, 190, 200, 210, and H0174 = 780.
                    Dim numH0134 As Decimal = If((tb1_h0102 + numH0122) < 0, 0, tb1_h0102 + numH0122)
                    Dim numH0144 As Decimal = numH0134 + numH0122
                    Dim numH0154 As Decimal = numH0144 + numH0122
                    Dim numH0164 As Decimal = numH0154 + numH0122
                    Dim numH0174 As Decimal = numH0134 + numH0144 + numH0154 + numH0164
                    ' Same max(a, b, 0) step as H0122, using H0382, H0202 and H0192.
                    Dim numH0222 As Decimal = cm.Round(If(cm.Round((tb1_h0382 - tb1_h0192) / 6, 0, MidpointRounding.AwayFromZero) > cm.Round((tb1_h0202 - tb1_h0192) / 7, 0, MidpointRounding.AwayFromZero), If(cm.Round((tb1_h0382 - tb1_h0192) / 6, 0, MidpointRounding.AwayFromZero) > 0, cm.Round((tb1_h0382 - tb1_h0192) / 6, 0, MidpointRounding.AwayFromZero), 0), If(cm.Round((tb1_h0202 - tb1_h0192) / 7, 0, MidpointRounding.AwayFromZero) > 0, cm.Round((tb1_h0202 - tb1_h0192) / 7, 0, MidpointRounding.AwayFromZero), 0)), 0, MidpointRounding.AwayFromZero)
                    'h0234 min(h0202+h0222) <0 then 0 else (h0202+h0222)
                    Dim numH0234 As Decimal = If((tb1_h0202 + numH0222) < 0, 0, tb1_h0202 + numH0222)
                    Dim numH0244 As Decimal = numH0234 + numH0222
                    Dim numH0254 As Decimal = numH0244 + numH0222
                    Dim numH0264 As Decimal = numH0254 + numH0222
                    Dim numH0274 As Decimal = numH0234 + numH0244 + numH0254 + numH0264
                    ' Same per-8 average as H0013, applied to H0291 and H0292.
                    Dim numH0293 As Decimal = cm.Round(If(tb1_h0291 < 8, 0, tb1_h0292 / cm.Round(tb1_h0291 / 8, 0, MidpointRounding.AwayFromZero)), 0, MidpointRounding.AwayFromZero)
                    ' Scales H0291 by the H0041 ratio, in the same way that H0071 scales H0051.
                    Dim numH0301 As Decimal = cm.Round(numH0041 * tb1_h0291, 0, MidpointRounding.AwayFromZero)
                    '病床利用率(H0313)
                    Dim numH0313 As Decimal = cm.Round(numH0043 * numH0293, 0, MidpointRounding.AwayFromZero)
                    '在宅利用延患者数(H0321)
                    Dim numH0321 As Decimal = cm.Round(numH0301 / 12, 0, MidpointRounding.AwayFromZero)
                    '新規参入分算定-内科(H0341)
                    Dim numH0341 As Decimal = cm.Round(tb1_h0331 * 4 / 8, 0, MidpointRounding.AwayFromZero)
                    '新規参入分算定-精神科(H0342)
                    Dim numH0342 As Decimal = cm.Round(tb1_h0332 * 4 / 8, 0, MidpointRounding.AwayFromZero)
                    '新規参入分算定-結核科(H0343)
                    Dim numH0343 As Decimal = cm.Round(tb1_h0333 * 4 / 8, 0, MidpointRounding.AwayFromZero)
                    '新規参入分算定-ﾘﾊﾋﾞﾘ科(H0344)
                    Dim numH0344 As Decimal = cm.Round(tb1_h0334 * 4 / 8, 0, MidpointRounding.AwayFromZero)

                    ' Numbers are concatenated straight into the statement text through their
                    ' default string conversion.
                    sql = "UPDATE HENY071 SET "
                    sql &= " H0013 =  " & cm.Round(numH0013, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0031 =  " & numH0031
                    sql &= ",H0033 =  " & cm.Round(numH0033, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0041 =  " & cm.Round(numH0041, 3, MidpointRounding.AwayFromZero)
                    sql &= ",H0043 =  " & cm.Round(numH0043, 3, MidpointRounding.AwayFromZero)
                    sql &= ",H0053 =  " & cm.Round(numH0053, 0, MidpointRounding.AwayFromZero)
                    ' H0061 receives only the increase over H0051 (60 − 40 = 20 in the H0071
                    ' example), while H0071 receives the full scaled value.
                    sql &= ",H0061 =  " & numH0071 - tb1_h0051
                    sql &= ",H0071 =  " & cm.Round(numH0071, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0073 =  " & cm.Round(numH0073, 0, MidpointRounding.AwayFromZero)
                    ' Product of the averaged ratio value and the monthly figure, rounded to a
                    ' whole number.
                    sql &= ",H0074 =  " & cm.Round(numH0073 * numH0081_A, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0081_A =  " & cm.Round(numH0071 / 12, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0122 =  " & cm.Round(numH0122, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0134 =  " & numH0134
                    sql &= ",H0144 =  " & numH0144
                    sql &= ",H0154 =  " & numH0154
                    sql &= ",H0164 =  " & numH0164
                    sql &= ",H0174 =  " & numH0174
                    ' Adds the series total to H0112 and floors the result at 0. H0284 is handled
                    ' the same way for the second series.
                    sql &= ",H0184 =  " & If((tb1_h0112 + numH0174) < 0, 0, tb1_h0112 + numH0174)
                    sql &= ",H0222 =  " & cm.Round(numH0222, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0234 =  " & numH0234
                    sql &= ",H0244 =  " & numH0244
                    sql &= ",H0254 =  " & numH0254
                    sql &= ",H0264 =  " & numH0264
                    sql &= ",H0274 =  " & numH0274
                    sql &= ",H0284 =  " & If((tb1_h0212 + numH0274) < 0, 0, tb1_h0212 + numH0274)
                    sql &= ",H0293 =  " & cm.Round(numH0293, 0, MidpointRounding.AwayFromZero)
                    ' Mirrors H0061/H0071. H0301 gets the increase over H0291, and H0311 gets the
                    ' full scaled value held in numH0301.
                    sql &= ",H0301 =  " & numH0301 - tb1_h0291
                    sql &= ",H0311 =  " & cm.Round(numH0301, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0313 =  " & cm.Round(numH0313, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0314 =  " & cm.Round(numH0313 * numH0321, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0321 =  " & cm.Round(numH0321, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0341 =  " & cm.Round(numH0341, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0342 =  " & cm.Round(numH0342, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0343 =  " & cm.Round(numH0343, 0, MidpointRounding.AwayFromZero)
                    sql &= ",H0344 =  " & cm.Round(numH0344, 0, MidpointRounding.AwayFromZero)
                    ' Base count plus half of it. Example: H0331 = 10 gives H0341 = 10*4/8 = 5 and
                    ' H0351 = 15. The rounded half is added, not the raw half.
                    sql &= ",H0351 =  " & tb1_h0331 + numH0341
                    sql &= ",H0352 =  " & tb1_h0332 + numH0342
                    sql &= ",H0353 =  " & tb1_h0333 + numH0343
                    sql &= ",H0354 =  " & tb1_h0334 + numH0344
                    ' Each UPDATE targets exactly the row just read, through its PKSEQ, and runs
                    ' before the next Read.
                    sql = sql & " where PKSEQ = " & OdShutoku.Item("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sql)
                End While
            End If
            ' This is reached only after every row's UPDATE has run without an exception.
            ret = True
        Catch ex As Exception
            ' The message is prefixed with the method name and the original exception is kept as
            ' the inner exception, so a caller sees failure only as an exception and never as a
            ' False result.
            Throw New Exception("H0601更 " & ex.Message, ex)
        Finally
            ' The reader is disposed on both success and failure. It stays Nothing if ExecuteSql2
            ' threw before returning one.
            If OdShutoku IsNot Nothing Then
                OdShutoku.Dispose()
            End If
        End Try
        Return (ret)
    End Function

End Class
