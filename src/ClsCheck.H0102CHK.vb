Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsCheck

    ''' <summary>
    ''' 様式第１－２ (HENY012, HCD 300–887) check: each figure H0102更 takes from another form is
    ''' compared with that form, in H01CHK1's way (code, stated figure, source figure, ○/×). The
    ''' codes are the ones H0102画 reads back: EH01201 H0061 = HENY111.H0535 + HENY112.H0535,
    ''' EH01203 H0065 = HENY111.H0073, EH01208 H0064 = HENY08032 H5271+H5272, EH01211 H0063 =
    ''' HENY08032 H5311+H5312, EH01212 H0066 = HENY08032.H5531. One HJERRW row per insurer.
    ''' </summary>
    Public Function H0102CHK(ByVal g選択 As Integer) As Boolean

        Dim dr As OdbcDataReader = Nothing
        Dim strSQL As String = "SELECT "
        strSQL &= " tb1.NENDO As tb1_NENDO"
        strSQL &= ", tb1.TUKI As tb1_TUKI"
        strSQL &= ", tb1.TCD As tb1_TCD"
        strSQL &= ", tb1.HCD As tb1_HCD"
        strSQL &= ", tb1.H0061 As tb1_H0061"
        strSQL &= ", tb1.H0063 As tb1_H0063"
        strSQL &= ", tb1.H0064 As tb1_H0064"
        strSQL &= ", tb1.H0065 As tb1_H0065"
        strSQL &= ", tb1.H0066 As tb1_H0066"
        strSQL &= ", tb2.H0535 As tb2_H0535"
        strSQL &= ", tb2.H0073 As tb2_H0073"
        strSQL &= ", tb3.H0535 As tb3_H0535"
        strSQL &= ", tb4.H5271 + tb4.H5272 As tb4_H5271"
        strSQL &= ", tb4.H5311 + tb4.H5312 As tb4_H5311"
        strSQL &= ", tb4.H5531 As tb4_H5531"
        strSQL &= " FROM HENY012 As tb1 "
        strSQL &= " LEFT JOIN HENY111 As tb2"
        strSQL &= " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY112 As tb3"
        strSQL &= " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY08032 As tb4"
        strSQL &= " ON(tb4.NENDO=tb1.NENDO AND tb4.TCD=tb1.TCD AND tb4.HCD=tb1.HCD)"
        ' g選択 = 0: only gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ; 1: every insurer with SEL = 1 in 保険者マスタ.
        strSQL &= " where tb1.NENDO = ? AND tb1.TCD = ?"
        strSQL &= " AND ((tb1.HCD = ? AND ? = 0) OR ((select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD) = 1 AND ? = 1))"
        strSQL &= " AND tb1.HCD between 300 AND 887"

        H0102CHK = False
        Try
            dr = dbj.ExecuteSql2(strSQL, -1, New Object() {gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, g選択, g選択})
            Do While dr.Read

                ' A missing source row (NULL from the LEFT JOIN) counts as 0.
                Dim 値 As Func(Of String, Decimal) = Function(c As String) If(IsDBNull(dr(c)), 0D, CDec(dr(c)))
                Dim 項目(,) As Object = {{"EH01201", 値("tb1_H0061"), 値("tb2_H0535") + 値("tb3_H0535")},
                                        {"EH01203", 値("tb1_H0065"), 値("tb2_H0073")},
                                        {"EH01208", 値("tb1_H0064"), 値("tb4_H5271")},
                                        {"EH01211", 値("tb1_H0063"), 値("tb4_H5311")},
                                        {"EH01212", 値("tb1_H0066"), 値("tb4_H5531")}}

                OUTCNT += 1
                ReDim Preserve HJERRW(400, OUTCNT)
                HJERRW(0, OUTCNT) = dr("tb1_NENDO") '年度
                If IsDBNull(dr("tb1_TUKI")) = False Then
                    HJERRW(1, OUTCNT) = dr("tb1_TUKI") '月
                Else
                    HJERRW(1, OUTCNT) = ""
                End If
                HJERRW(2, OUTCNT) = dr("tb1_TCD") '都道府県コード
                HJERRW(3, OUTCNT) = dr("tb1_HCD") '保険者コード
                ' 帳票コード: the next after 31/32 (様式第１); 99 is H01CHK5's cross check of 様式第１－２.
                HJERRW(4, OUTCNT) = 33
                HJERRW(5, OUTCNT) = "様式第１－２"
                ' Item n: code at 6+n, stated figure at 86+n, source figure at 166+n, mark at 246+n.
                For n As Integer = 0 To 4
                    HJERRW(6 + n, OUTCNT) = 項目(n, 0)
                    HJERRW(86 + n, OUTCNT) = Val(項目(n, 1)).ToString("#,0")
                    HJERRW(166 + n, OUTCNT) = Val(項目(n, 2)).ToString("#,0")
                    HJERRW(246 + n, OUTCNT) = If(項目(n, 1) = 項目(n, 2), "○", "×")
                Next
            Loop
            dr.Dispose()
            dr = Nothing

        Catch ex As Exception
            Throw New Exception("H0102CHK " + ex.Message, ex)
        Finally
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        H0102CHK = True

    End Function

End Class
