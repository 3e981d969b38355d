' Recalculates derived figures in table HENY071 for one fiscal year and one prefecture code,
' covering either a single insurer or every insurer flagged in 保険者マスタ. One SELECT picks the rows.
' Each row's input columns are read into Decimals, the dependent values are computed in a fixed
' order, and one UPDATE keyed by PKSEQ writes them back to that row. The function returns True
' whenever it returns normally; any failure is rethrown with the method name as a prefix.
Option Strict Off
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.Odbc
Partial Public Class ClsKousin

#Region "プロパティ定義"

#End Region
    '**********************************************************************
    '　機能　　：　内部計算　H06
    '　戻り値　：　True  --> 成功
    '　　　　　：　False --> 失敗
    '　備考　　：　
    '**********************************************************************
    Public Function H06更(gikbn1 As Integer) As Boolean

        Dim dr_1 As OdbcDataReader = Nothing
        ' rtn is set to True only after every row has been updated, so a normal return always
        ' carries True.
        Dim rtn As Boolean = False
        Dim wstr As String

        ''-----------------------------------------------------------------------------------------
        '' SELECT文作成
        ''-----------------------------------------------------------------------------------------
        wstr = "select "
        ' Every column is aliased with a tb1_ prefix, and the reader below looks values up by
        ' these alias names, so a renamed alias must also change in the reads.
        wstr = wstr & " tb1.PKSEQ as tb1_PKSEQ"
        wstr = wstr & ",tb1.NENDO as tb1_NENDO"
        wstr = wstr & ",tb1.TUKI as tb1_TUKI"
        wstr = wstr & ",tb1.TCD as tb1_TCD"
        wstr = wstr & ",tb1.HCD as tb1_HCD"
        wstr = wstr & ",tb1.DIV as tb1_DIV"
        wstr = wstr & ",tb1.CHKKEY as tb1_CHKKEY"
        wstr = wstr & ",tb1.H0011 as tb1_H0011"
        wstr = wstr & ",tb1.H0012 as tb1_H0012"
        wstr = wstr & ",tb1.H0013 as tb1_H0013"
        wstr = wstr & ",tb1.H0021 as tb1_H0021"
        wstr = wstr & ",tb1.H0031 as tb1_H0031"
        wstr = wstr & ",tb1.H0032 as tb1_H0032"
        wstr = wstr & ",tb1.H0033 as tb1_H0033"
        wstr = wstr & ",tb1.H0041 as tb1_H0041"
        wstr = wstr & ",tb1.H0043 as tb1_H0043"
        wstr = wstr & ",tb1.H0051 as tb1_H0051"
        wstr = wstr & ",tb1.H0052 as tb1_H0052"
        wstr = wstr & ",tb1.H0053 as tb1_H0053"
        wstr = wstr & ",tb1.H0061 as tb1_H0061"
        wstr = wstr & ",tb1.H0071 as tb1_H0071"
        wstr = wstr & ",tb1.H0073 as tb1_H0073"
        wstr = wstr & ",tb1.H0074 as tb1_H0074"
        wstr = wstr & ",tb1.H0081_A as tb1_H0081_A"
        wstr = wstr & ",tb1.H0092 as tb1_H0092"
        wstr = wstr & ",tb1.H0102 as tb1_H0102"
        wstr = wstr & ",tb1.H0112 as tb1_H0112"
        wstr = wstr & ",tb1.H0122 as tb1_H0122"
        wstr = wstr & ",tb1.H0134 as tb1_H0134"
        wstr = wstr & ",tb1.H0144 as tb1_H0144"
        wstr = wstr & ",tb1.H0154 as tb1_H0154"
        wstr = wstr & ",tb1.H0164 as tb1_H0164"
        wstr = wstr & ",tb1.H0174 as tb1_H0174"
        wstr = wstr & ",tb1.H0184 as tb1_H0184"
        wstr = wstr & ",tb1.H0192 as tb1_H0192"
        wstr = wstr & ",tb1.H0202 as tb1_H0202"
        wstr = wstr & ",tb1.H0212 as tb1_H0212"
        wstr = wstr & ",tb1.H0222 as tb1_H0222"
        wstr = wstr & ",tb1.H0234 as tb1_H0234"
        wstr = wstr & ",tb1.H0244 as tb1_H0244"
        wstr = wstr & ",tb1.H0254 as tb1_H0254"
        wstr = wstr & ",tb1.H0264 as tb1_H0264"
        wstr = wstr & ",tb1.H0274 as tb1_H0274"
        wstr = wstr & ",tb1.H0284 as tb1_H0284"
        wstr = wstr & ",tb1.H0291 as tb1_H0291"
        wstr = wstr & ",tb1.H0292 as tb1_H0292"
        wstr = wstr & ",tb1.H0293 as tb1_H0293"
        wstr = wstr & ",tb1.H0301 as tb1_H0301"
        wstr = wstr & ",tb1.H0311 as tb1_H0311"
        wstr = wstr & ",tb1.H0313 as tb1_H0313"
        wstr = wstr & ",tb1.H0314 as tb1_H0314"
        wstr = wstr & ",tb1.H0321 as tb1_H0321"
        wstr = wstr & ",tb1.H0331 as tb1_H0331"
        wstr = wstr & ",tb1.H0332 as tb1_H0332"
        wstr = wstr & ",tb1.H0333 as tb1_H0333"
        wstr = wstr & ",tb1.H0334 as tb1_H0334"
        wstr = wstr & ",tb1.H0341 as tb1_H0341"
        wstr = wstr & ",tb1.H0342 as tb1_H0342"
        wstr = wstr & ",tb1.H0343 as tb1_H0343"
        wstr = wstr & ",tb1.H0344 as tb1_H0344"
        wstr = wstr & ",tb1.H0351 as tb1_H0351"
        wstr = wstr & ",tb1.H0352 as tb1_H0352"
        wstr = wstr & ",tb1.H0353 as tb1_H0353"
        wstr = wstr & ",tb1.H0354 as tb1_H0354"
        wstr = wstr & ",tb1.H0372 as tb1_H0372"
        wstr = wstr & ",tb1.H0382 as tb1_H0382"
        wstr = wstr & " from HENY071 as tb1"
        '
        ''-----------------------------------------------------------------------------------------
        ''被保険者情報
        ''-----------------------------------------------------------------------------------------
        wstr = wstr & "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "'"
        ' NENDO is compared as a quoted string, while TCD and HCD are inserted unquoted as
        ' numbers.
        wstr = wstr & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 is written into the SQL as a literal comparison, so it chooses the branch inside
        ' the query. 0 keeps only rows whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps rows whose
        ' master SEL is 1. Any other value matches no rows, yet the function still returns True.
        wstr = wstr & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = " & 0 & ")"

        ' The scalar subquery looks up the row's own TCD/HCD in 保険者マスタ. If no master row exists,
        ' the comparison is not true and the row is excluded.
        wstr = wstr & " or ( " _
                    & "(select SEL from 保険者マスタ where " _
                    & " TCD = tb1.TCD " _
                    & " and " _
                    & " HCD = tb1.HCD" _
                    & ") " _
                    & " = " & 1 _
                    & "  and   " _
                    & gikbn1.ToString & "= 1)" _
                    & ")"

        ' The OR group has already been closed, so this range of 1 to 299 (the leading zeros are
        ' ignored) applies to both branches.
        wstr = wstr & "  and  tb1.HCD between 001 and 299 "

        ' The SELECT text in wstr has been sent before the loop, so the loop can safely reuse wstr
        ' for each UPDATE.
        Try
            dr_1 = db.ExecuteSql2(wstr)
            If dr_1.HasRows = True Then
                Do Until dr_1.Read = False

                    'ﾚｺｰﾄﾞの更新
                    Dim wh0011 As Decimal = dr_1("tb1_H0011")
                    Dim wh0012 As Decimal = dr_1("tb1_H0012")
                    Dim wh0021 As Decimal = dr_1("tb1_H0021")
                    Dim wh0032 As Decimal = dr_1("tb1_H0032")
                    Dim wh0051 As Decimal = dr_1("tb1_H0051")
                    Dim wh0052 As Decimal = dr_1("tb1_H0052")
                    Dim wh0092 As Decimal = dr_1("tb1_H0092")
                    Dim wh0102 As Decimal = dr_1("tb1_H0102")
                    Dim wh0112 As Decimal = dr_1("tb1_H0112")
                    Dim wh0192 As Decimal = dr_1("tb1_H0192")
                    Dim wh0202 As Decimal = dr_1("tb1_H0202")
                    Dim wh0212 As Decimal = dr_1("tb1_H0212")
                    Dim wh0291 As Decimal = dr_1("tb1_H0291")
                    Dim wh0292 As Decimal = dr_1("tb1_H0292")
                    Dim wh0331 As Decimal = dr_1("tb1_H0331")
                    Dim wh0332 As Decimal = dr_1("tb1_H0332")
                    Dim wh0333 As Decimal = dr_1("tb1_H0333")
                    Dim wh0334 As Decimal = dr_1("tb1_H0334")
                    Dim wh0372 As Decimal = dr_1("tb1_H0372")
                    Dim wh0382 As Decimal = dr_1("tb1_H0382")
                    ' The >= 8 guard keeps the inner quotient at 1 or more, and anything below 8
                    ' gives 0. For example, H0011 = 16 passes 16/8 = 2 to the inner cm.Round, and
                    ' H0012 is divided by that result.
                    Dim w0013 As Decimal = cm.Round(If(wh0011 >= 8, wh0012 / cm.Round(wh0011 / 8, 0, MidpointRounding.AwayFromZero), 0), 0, MidpointRounding.AwayFromZero)
                    ' H0031 is the plain sum H0011 + H0021 and is written back unrounded. Later
                    ' ratios depend on it.
                    Dim wh0031 = wh0011 + wh0021
                    ' This follows the same pattern as H0013 but uses 12 and the new H0031, with a
                    ' guard of >= 12.
                    Dim w0033 As Decimal = cm.Round(If(wh0031 >= 12, wh0032 / cm.Round(wh0031 / 12, 0, MidpointRounding.AwayFromZero), 0), 0, MidpointRounding.AwayFromZero)
                    ' The ratio H0031/H0011 is kept to 3 digits and is 0 when H0011 is 0. For
                    ' example, 16 and 8 give 24/16 = 1.5.
                    Dim w0041 As Decimal = cm.Round(If(wh0011 <> 0, wh0031 / wh0011, 0), 3, MidpointRounding.AwayFromZero)
                    ' This depends on w0013 and w0033 above, so it must be computed after both.
                    Dim w0043 As Decimal = cm.Round(If(w0013 <> 0, w0033 / w0013, 0), 3, MidpointRounding.AwayFromZero)
                    Dim w0053 As Decimal = cm.Round(If(wh0051 >= 8, wh0052 / cm.Round(wh0051 / 8, 0, MidpointRounding.AwayFromZero), 0), 0, MidpointRounding.AwayFromZero)
                    ' The ratio w0041 scales H0051. With w0041 = 1.5 and H0051 = 40, the value 60
                    ' goes to cm.Round, and H0061 later stores 60 − 40 = 20.
                    Dim w0061 As Decimal = cm.Round(w0041 * wh0051, 0, MidpointRounding.AwayFromZero)
                    Dim w0073 As Decimal = cm.Round(w0043 * w0053, 0, MidpointRounding.AwayFromZero)
                    '20190419 
                    Dim w0074 As Decimal = cm.Round((w0061 / 12), 0, MidpointRounding.AwayFromZero)
                    ' A is (H0372 − H0092)/6 and B is (H0102 − H0092)/7, each rounded. The nested
                    ' Ifs pick the larger of the two and floor it at 0, which amounts to the
                    ' largest of A, B and 0. For example, H0092 = 100, H0372 = 160 and H0102 = 170
                    ' give A = 10 and B = 10. A > B fails, so B = 10 is taken.
                    Dim w0122 As Decimal = cm.Round(If(cm.Round((wh0372 - wh0092) / 6, 0, MidpointRounding.AwayFromZero) > cm.Round((wh0102 - wh0092) / 7, 0, MidpointRounding.AwayFromZero), _
                                                        If(cm.Round((wh0372 - wh0092) / 6, 0, MidpointRounding.AwayFromZero) > 0, cm.Round((wh0372 - wh0092) / 6, 0, MidpointRounding.AwayFromZero), 0), _
                                                        If(cm.Round((wh0102 - wh0092) / 7, 0, MidpointRounding.AwayFromZero) > 0, cm.Round((wh0102 - wh0092) / 7, 0, MidpointRounding.AwayFromZero), 0)), 0, MidpointRounding.AwayFromZero)
                    ' The four steps start at H0102 + w0122 (floored at 0) and each adds w0122
                    ' again. With 170 and 10 they are 180, 190, 200 and 210, and H0174 = 780.
                    Dim w0134 As Decimal = If((wh0102 + w0122) >= 0, wh0102 + w0122, 0)
                    Dim w0144 As Decimal = w0134 + w0122
                    Dim w0154 As Decimal = w0144 + w0122
                    Dim w0164 As Decimal = w0154 + w0122
                    Dim w0174 As Decimal = w0134 + w0144 + w0154 + w0164
                    ' This is the same max-of-three rule, applied to H0382, H0192 and H0202.
                    Dim w0222 As Decimal = cm.Round(If(cm.Round((wh0382 - wh0192) / 6, 0, MidpointRounding.AwayFromZero) > cm.Round((wh0202 - wh0192) / 7, 0, MidpointRounding.AwayFromZero), _
                                                        If(cm.Round((wh0382 - wh0192) / 6, 0, MidpointRounding.AwayFromZero) > 0, cm.Round((wh0382 - wh0192) / 6, 0, MidpointRounding.AwayFromZero), 0), _
                                                        If(cm.Round((wh0202 - wh0192) / 7, 0, MidpointRounding.AwayFromZero) > 0, cm.Round((wh0202 - wh0192) / 7, 0, MidpointRounding.AwayFromZero), 0)), 0, MidpointRounding.AwayFromZero)
                    Dim w0234 As Decimal = If((wh0202 + w0222) >= 0, wh0202 + w0222, 0)
                    Dim w0244 As Decimal = w0234 + w0222
                    Dim w0254 As Decimal = w0244 + w0222
                    Dim w0264 As Decimal = w0254 + w0222
                    Dim w0274 As Decimal = w0234 + w0244 + w0254 + w0264
                    ' H0291 and H0292 go through the same >= 8 rule used for H0013.
                    Dim w0293 As Decimal = cm.Round(If(wh0291 >= 8, wh0292 / cm.Round(wh0291 / 8, 0, MidpointRounding.AwayFromZero), 0), 0, MidpointRounding.AwayFromZero)
                    ' The H0031/H0011 ratio is reused to scale H0291, just as it scales H0051 for
                    ' H0061/H0071.
                    Dim w0301 As Decimal = cm.Round(w0041 * wh0291, 0, MidpointRounding.AwayFromZero)
                    Dim w0313 As Decimal = cm.Round(w0043 * w0293, 0, MidpointRounding.AwayFromZero)
                    '20190419 
                    Dim w0314 As Decimal = cm.Round((w0301 / 12), 0, MidpointRounding.AwayFromZero)

                    ' Each of the four values is multiplied by 4/8 before rounding. For example,
                    ' H0331 = 30 gives 120/8 = 15, and H0351 becomes 30 + 15 = 45.
                    Dim w0341 As Decimal = cm.Round((wh0331 * 4) / 8, 0, MidpointRounding.AwayFromZero)
                    Dim w0342 As Decimal = cm.Round((wh0332 * 4) / 8, 0, MidpointRounding.AwayFromZero)
                    Dim w0343 As Decimal = cm.Round((wh0333 * 4) / 8, 0, MidpointRounding.AwayFromZero)
                    Dim w0344 As Decimal = cm.Round((wh0334 * 4) / 8, 0, MidpointRounding.AwayFromZero)

                    ' One UPDATE is built per row. The values are concatenated into the SQL text
                    ' as strings.
                    wstr = "UPDATE HENY071 SET "
                    wstr = wstr & " H0013 =  " & cm.Round(w0013)
                    wstr = wstr & ",H0031 =  " & wh0031
                    wstr = wstr & ",H0033 =  " & cm.Round(w0033)
                    wstr = wstr & ",H0041 =  " & cm.Round(w0041, 3)
                    wstr = wstr & ",H0043 =  " & cm.Round(w0043, 3)
                    wstr = wstr & ",H0053 =  " & cm.Round(w0053)
                    ' H0061 holds only the difference between the scaled value and H0051, while
                    ' H0071 holds the scaled value itself.
                    wstr = wstr & ",H0061 =  " & (w0061 - wh0051)
                    wstr = wstr & ",H0071 =  " & cm.Round(w0061)
                    ' H0074, which follows, is the product w0073 × w0074, and H0081_A repeats the
                    ' twelfth of w0061.
                    wstr = wstr & ",H0073 =  " & cm.Round(w0073)
                    '20190419 ADD START
                    wstr = wstr & ",H0074 =  " & cm.Round(w0073 * w0074)
                    '20190419 ADD E N D
                    wstr = wstr & ",H0081_A =  " & cm.Round((w0061 / 12))
                    '20190419 ADD START
                    wstr = wstr & ",H0122 =  " & cm.Round(w0122)

                    ' These step values and their total are written as computed, without another
                    ' cm.Round call.
                    wstr = wstr & ",H0134 =  " & w0134
                    wstr = wstr & ",H0144 =  " & w0144
                    wstr = wstr & ",H0154 =  " & w0154
                    wstr = wstr & ",H0164 =  " & w0164
                    wstr = wstr & ",H0174 =  " & w0174
                    ' H0184 adds the four-step total to H0112 and writes 0 if the sum is negative.
                    wstr = wstr & ",H0184 =  " & If((wh0112 + w0174) >= 0, wh0112 + w0174, 0)
                    wstr = wstr & ",H0222 =  " & cm.Round(w0222)
                    wstr = wstr & ",H0234 =  " & w0234
                    wstr = wstr & ",H0244 =  " & w0244
                    wstr = wstr & ",H0254 =  " & w0254
                    wstr = wstr & ",H0264 =  " & w0264
                    wstr = wstr & ",H0274 =  " & w0274
                    wstr = wstr & ",H0284 =  " & If((wh0212 + w0274) >= 0, wh0212 + w0274, 0)
                    wstr = wstr & ",H0293 =  " & cm.Round(w0293)
                    ' As with H0061, this stores the difference w0301 − H0291, and H0311 stores
                    ' w0301.
                    wstr = wstr & ",H0301 =  " & (w0301 - wh0291)
                    wstr = wstr & ",H0311 =  " & cm.Round(w0301)
                    wstr = wstr & ",H0313 =  " & cm.Round(w0313)
                    '20190419 ADD START
                    wstr = wstr & ",H0314 =  " & cm.Round(w0313 * w0314)
                    '20190419 ADD E N D
                    wstr = wstr & ",H0321 =  " & cm.Round(w0314)
                    wstr = wstr & ",H0341 =  " & cm.Round(w0341)
                    wstr = wstr & ",H0342 =  " & cm.Round(w0342)
                    wstr = wstr & ",H0343 =  " & cm.Round(w0343)
                    wstr = wstr & ",H0344 =  " & cm.Round(w0344)
                    ' + binds tighter than & in Visual Basic, so each original value and its half
                    ' are added before being appended.
                    wstr = wstr & ",H0351 =  " & wh0331 + w0341
                    wstr = wstr & ",H0352 =  " & wh0332 + w0342
                    wstr = wstr & ",H0353 =  " & wh0333 + w0343
                    wstr = wstr & ",H0354 =  " & wh0334 + w0344
                    ' PKSEQ comes from the current reader row, so each UPDATE touches only the row
                    ' just read.
                    wstr = wstr & " where PKSEQ = " & dr_1("tb1_PKSEQ") & ";"
                    db.ExecuteSql(wstr)

                Loop
            End If

            rtn = True
            GoTo PROC_EXIT

        Catch ex As Exception
            ' A column holding DBNull cannot convert to Decimal, so it ends up here as well. The
            ' original exception is kept as the inner exception.
            Throw New Exception("H06更 " + ex.Message, ex)
        Finally

            ' This runs on both the GoTo exit and the exception path, so the reader is released
            ' either way.
            If dr_1 IsNot Nothing Then dr_1.Dispose()

        End Try

PROC_EXIT:
        ' Assigning to the function name sets the return value. Only the success path reaches this
        ' label.
        H06更 = rtn
        Exit Function

    End Function
End Class
