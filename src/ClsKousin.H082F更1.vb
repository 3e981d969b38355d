' Recalculates derived amount columns for HENY09F21 rows of the current year and prefecture, then
' writes each row back. H082F更1 selects the rows through db.ExecuteSql2 and, for each one, looks
' up rates with Refer2 and a name with Refer. It computes adjusted amounts and issues one UPDATE
' per row through db.ExecuteSql while the reader is still open. The filter uses the shared values
' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, so these must be set before the call.
Option Explicit On

Imports System.Data.SqlClient
Imports Owin
Imports SELNETIX.ClsCommon

Partial Public Class ClsKousin

#Region "インスタンス変数"
    'インスタンス変数
    ' パラメータ

#End Region
#Region "処理"

    '--------------------------------------------------------------------
    ' 処理名 : 更新処理
    '--------------------------------------------------------------------
    Public Function H082F更1(gikbn1 As Integer) As Boolean
        Dim drTmp As Odbc.OdbcDataReader = Nothing
        Dim blnRet As Boolean = False
        Dim sSQL As String

        ' SQL文の作成
        sSQL = "select "
        sSQL = sSQL & " tb1.PKSEQ as tb1_PKSEQ"
        sSQL = sSQL & ",tb1.NENDO as tb1_NENDO"
        sSQL = sSQL & ",tb1.TUKI as tb1_TUKI"
        sSQL = sSQL & ",tb1.TCD as tb1_TCD"
        sSQL = sSQL & ",tb1.HCD as tb1_HCD"
        sSQL = sSQL & ",tb1.DIV as tb1_DIV"
        sSQL = sSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        sSQL = sSQL & ",tb1.H0001 as tb1_H0001"
        sSQL = sSQL & ",tb1.H0002 as tb1_H0002"
        sSQL = sSQL & ",tb1.H0003 as tb1_H0003"
        sSQL = sSQL & ",tb1.H0004 as tb1_H0004"
        sSQL = sSQL & ",tb1.H0010 as tb1_H0010"
        sSQL = sSQL & ",tb1.H0011 as tb1_H0011"
        sSQL = sSQL & ",tb1.H0012 as tb1_H0012"
        sSQL = sSQL & ",tb1.H0013 as tb1_H0013"
        sSQL = sSQL & ",tb1.H0161 as tb1_H0161"
        sSQL = sSQL & ",tb1.H0014 as tb1_H0014"
        sSQL = sSQL & ",tb1.H0015 as tb1_H0015"
        sSQL = sSQL & ",tb1.H0016 as tb1_H0016"
        sSQL = sSQL & ",tb1.H0017 as tb1_H0017"
        sSQL = sSQL & ",tb1.H0018 as tb1_H0018"
        sSQL = sSQL & ",tb1.H0019 as tb1_H0019"
        sSQL = sSQL & " from HENY09F21 as tb1"
        sSQL = sSQL & "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
        sSQL = sSQL & " and  tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' With gikbn1 = 0, only the insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is matched. With gikbn1 = 1, every
        ' insurer of the prefecture whose 保険者マスタ row has SEL = 1 is matched. Any other value
        ' matches no row, so the method returns True without updating anything.
        sSQL = sSQL & " and  ((tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and  " & " " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD)" & " = 1 " & " and  " & " " & gikbn1.ToString & "= 1))"
        sSQL = sSQL & " and  tb1.HCD between 001 and 887 "

        Try
            ' SQL文の実行
            drTmp = db.ExecuteSql2(sSQL)

            ' 抽出データが取得できるならば
            If drTmp.HasRows = True Then

                ' Updates are sent while this reader is still open, so db must allow a second
                ' command during the read.
                Do Until drTmp.Read = False
                    Dim NENDO As Date = drTmp("tb1_NENDO")
                    Dim DIV As Decimal = drTmp("tb1_DIV")
                    Dim H0001 As String = If(IsDBNull(drTmp("tb1_H0001")), "", drTmp("tb1_H0001"))
                    Dim H0011 As Decimal = drTmp("tb1_H0011")
                    Dim H0012 As Decimal = drTmp("tb1_H0012")
                    Dim H0014 As Decimal = drTmp("tb1_H0014")
                    Dim H0015 As Decimal = drTmp("tb1_H0015")
                    Dim H0016 As Decimal = drTmp("tb1_H0016")

                    ' H0162 uses the 基礎率 rate for 区分コード 01 when HCD is in 001–299 and 05 when it
                    ' is in 300–887; any other HCD gives 0. The result is rounded to 4 places with
                    ' banker's rounding.
                    Dim H0162 As Decimal = cm.Round(If(drTmp("tb1_HCD") >= "001" And drTmp("tb1_HCD") <= "299", Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 01", ""), If(drTmp("tb1_HCD") >= "300" And drTmp("tb1_HCD") <= "887", Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 0)), 4, MidpointRounding.ToEven)
                    ' The quote in H0001 is doubled so that the lookup text stays valid.
                    Dim H0017 As Decimal = cm.Round(Refer2("附表事業名", "調整率", "NENDO = '" & NENDO & "' And 区分 = 1 And CD = '" & Replace(H0001, "'", "''") & "'", ""), 4, MidpointRounding.ToEven)
                    ' For example, H0011 = 1000, H0014 = 200 and H0017 = 0.5 give H0018 = 400.
                    Dim H0018 As Decimal = cm.Round((H0011 - H0014) * H0017, 0, MidpointRounding.AwayFromZero)
                    ' This is the monthly amount: 80% of H0018 plus H0018 × H0162, each part
                    ' rounded separately. For example, H0018 = 400 and H0162 = 0.1 give 320 + 40 =
                    ' 360.
                    Dim H0018月別 As Decimal = cm.Round(H0018 * 8D / 10D, 0, MidpointRounding.AwayFromZero) + cm.Round(H0018 * H0162, 0, MidpointRounding.AwayFromZero)
                    ' This is the yearly amount. When the base H0011 − H0014 is zero, it is 0,
                    ' which avoids dividing by zero. For example, base 800, H0016 = 100 and H0018
                    ' = 400 give (640 + 100) / 800 = 0.925, and 0.925 × 400 = 370.
                    Dim H0018年度 As Decimal = cm.Round(If(H0011 - H0014 <> 0, cm.Round((cm.Round((H0011 - H0014) * 8D / 10D, 0, MidpointRounding.AwayFromZero) + H0016) / (H0011 - H0014), 4, MidpointRounding.AwayFromZero) * H0018, 0), 0, MidpointRounding.AwayFromZero)
                    Dim H0163 As Decimal = cm.Round(H0012 * H0017, 0, MidpointRounding.AwayFromZero)

                    ' DIV 31–60 takes H0163, DIV 16–30 takes the yearly amount, and any other DIV
                    ' takes the monthly amount.
                    Dim H0019 As Decimal = If(drTmp("tb1_DIV") >= "31" And drTmp("tb1_DIV") <= "60", H0163, If(drTmp("tb1_DIV") >= "16" And drTmp("tb1_DIV") <= "30", H0018年度, H0018月別))


                    ' データセット更新文字列作成
                    sSQL = "UPDATE HENY09F21 SET "
                    sSQL = sSQL & " H0001 = " & " '" & Replace(H0001, "'", "''") & "'"
                    ' A non-empty H0001 must have at least six characters, or Substring throws.
                    If H0001 = "" Then
                        sSQL = sSQL & ",H0002 =  " & "''"
                        sSQL = sSQL & ",H0003 =  " & "''"
                        sSQL = sSQL & ",H0004 =  " & "''"
                    Else
                        sSQL = sSQL & ",H0002 = " & " '" & Replace(H0001.Substring(0, 2), "'", "''") & "'"
                        sSQL = sSQL & ",H0003 = " & " '" & Replace(H0001.Substring(2, 2), "'", "''") & "'"
                        sSQL = sSQL & ",H0004 = " & " '" & Replace(H0001.Substring(4, 2), "'", "''") & "'"
                    End If
                    sSQL = sSQL & ",H0010 = " & " '" & Replace(Refer("附表事業名", "中名称", "NENDO = '" & NENDO & "' And 区分 = 1 And CD = '" & Replace(H0001, "'", "''") & "'", ""), "'", "''") & "'"
                    ' H0013 is recomputed from the stored H0011, H0012, H0014 and H0015.
                    sSQL = sSQL & ",H0013 =  " & H0011 - H0012 - H0014 - H0015
                    sSQL = sSQL & ",H0017 =  " & cm.Round(H0017, 4, MidpointRounding.ToEven)
                    sSQL = sSQL & ",H0018 =  " & cm.Round(H0018, 0, MidpointRounding.AwayFromZero)
                    sSQL = sSQL & ",H0019 =  " & H0019
                    ' Each row is targeted by its own PKSEQ.
                    sSQL += " where PKSEQ = " & drTmp("tb1_PKSEQ") & ";"

                    ' SQL文の実行
                    db.ExecuteSql(sSQL)
                Loop
            End If

            blnRet = True

        Catch ex As Exception
            ' Rows updated before the failure are not rolled back by this method.
            Throw New Exception("H082F更1 " & ex.Message, ex)
        Finally
            If drTmp IsNot Nothing Then drTmp.Dispose()
        End Try
        Return blnRet

    End Function

#End Region

End Class
