' Checks the records of table HENY09F41 for the current year and prefecture, appending one column
' per row to the shared HJERRW work array and advancing the shared OUTCNT counter. Each row's
' insured number and self-pay amount are compared to set an error code and a mark.
Imports System.Data.Odbc
Partial Public Class ClsCheck

    Function H084FCHK(g選択 As Integer) As Boolean
        Dim cn As OdbcDataReader = Nothing
        Dim sql As String = ""

        sql = "SELECT "
        sql = sql & " tb1.NENDO As tb1_NENDO"           '年度
        sql = sql & ", tb1.CHKKEY As tb1_CHKKEY"        '作成日
        sql = sql & ", tb1.TCD As tb1_TCD"              '県コード
        sql = sql & ", tb1.HCD As tb1_HCD"              '保険者コード
        sql = sql & ", tb1.H0010 As tb1_H0010"          '（２）対象被保険者番号
        sql = sql & ", tb1.H0011 As tb1_H0011"          '（４）自己負担額

        sql = sql & " FROM HENY09F41 As tb1 "
        ' With g選択 0 only the current insurer matches; with 1, every insurer whose master SEL is
        ' 1, always limited to HCD 1 to 887.
        sql = sql & " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1)) AND tb1.HCD between 001 AND 887 "


        H084FCHK = False
        Try
            cn = dbj.ExecuteSql2(sql)

            'ワークへセット
            If cn.HasRows Then
                While cn.Read
                    Dim wDate As Date = cn("tb1_NENDO")
                    ' kijun1 flags an empty number with a nonzero amount; kijun2 flags a number
                    ' with a zero amount.
                    Dim kijun1 As Decimal = If(cn("tb1_H0010") = "" And cn("tb1_H0011") <> 0, 1, 0)
                    Dim kijun2 As Decimal = If(cn("tb1_H0010") <> "" And cn("tb1_H0011") = 0, 1, 0)

                    OUTCNT = OUTCNT + 1
                    ' ReDim Preserve can grow only the last dimension, so the 401 fields stay
                    ' fixed and each row adds one column.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = cn("tb1_NENDO")
                    ' Characters 16 and 17 of CHKKEY are passed to HIdukeWA as a number.
                    HJERRW(1, OUTCNT) = HIdukeWA(Date.Parse(gﾈﾝﾄﾞ).ToString("yyyyMMdd"), Val(cn("tb1_CHKKEY").SubString(15, 2)), "D")
                    HJERRW(2, OUTCNT) = cn("tb1_TCD")
                    HJERRW(3, OUTCNT) = cn("tb1_HCD")
                    HJERRW(4, OUTCNT) = 9
                    HJERRW(5, OUTCNT) = "様式第８－４附表"
                    HJERRW(6, OUTCNT) = If(cn("tb1_H0010") = "" And cn("tb1_H0011") = 0, "", "EH84F01")       'エラーコード7
                    HJERRW(86, OUTCNT) = cn("tb1_H0010")
                    HJERRW(166, OUTCNT) = Val(cn("tb1_H0011")).ToString("#,0")
                    ' Example: empty number with amount 500 gives ×, a number with 0 gives △,
                    ' other rows give ○.
                    HJERRW(246, OUTCNT) = If(kijun1 + kijun2 = 0, "○", If(kijun1 = 1, "×", If(kijun2 = 1, "△", "")))

                End While
            End If
            cn.Dispose()
            cn = Nothing
        Catch ex As Exception
            Throw New Exception("H084FCHK " & ex.Message, ex)
        Finally
            If cn IsNot Nothing Then
                cn.Dispose()
            End If
        End Try
        ' Reached only when no exception was thrown, so any normal return is True.
        H084FCHK = True
    End Function
End Class
