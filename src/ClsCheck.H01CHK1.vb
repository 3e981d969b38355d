' Compares each HENY01 row for the current fiscal year and prefecture with matching figures from
' HENY11, HENY08002 and HENY12, and records the results for reporting. The three tables are
' left-joined on year, prefecture code and insurer code, so a row exists even when a joined table
' has no match. For each row the method appends one record to HJERRW and increments OUTCNT. Each
' record holds seven HENY01 values, the seven joined values and a match mark for each pair.
Imports System.Data.Odbc
Partial Public Class ClsCheck

#Region "変更履歴取得"
    ''' <summary>
    ''' g選択 = 0 checks only insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ; g選択 = 1 checks every insurer whose 保険者マスタ SEL is
    ''' 1. Any other value matches no rows. When the method returns, the result is always True,
    ''' because failures are thrown instead.
    ''' </summary>
    Public Function H01CHK1(ByVal g選択 As Integer) As Boolean
        H01CHK1 = False
        Dim danjudr As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        strSQL = "SELECT "
        strSQL &= " tb1.NENDO As tb1_NENDO"
        strSQL &= ", tb1.TUKI As tb1_TUKI"
        strSQL &= ", tb1.TCD As tb1_TCD"
        strSQL &= ", tb1.HCD As tb1_HCD"
        strSQL &= ", tb1.H0071 As tb1_H0071"
        strSQL &= ", tb1.H0073 As tb1_H0073"
        strSQL &= ", tb1.H0074 As tb1_H0074"
        strSQL &= ", tb1.H0075 As tb1_H0075"
        strSQL &= ", tb1.H0091 As tb1_H0091"
        strSQL &= ", tb1.H0121 As tb1_H0121"
        strSQL &= ", tb1.H0141 As tb1_H0141"
        strSQL &= ", tb2.H0535 As tb2_H0535"
        strSQL &= ", tb2.H0073 As tb2_H0073"
        strSQL &= ", tb3.H5244 As tb3_H5244"
        strSQL &= ", tb3.H5214 As tb3_H5214"
        strSQL &= ", tb4.H0062 As tb4_H0062"
        strSQL &= ", tb4.H0132 As tb4_H0132"
        strSQL &= ", tb4.H0152 As tb4_H0152"
        strSQL &= " FROM HENY01 As tb1 "
        strSQL &= " LEFT JOIN HENY11 As tb2"
        strSQL &= " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY08002 As tb3"
        strSQL &= " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"
        strSQL &= " LEFT JOIN HENY12 As tb4"
        strSQL &= " ON(tb4.NENDO=tb1.NENDO AND tb4.TCD=tb1.TCD AND tb4.HCD=tb1.HCD)"
        strSQL &= " where tb1.NENDO='" & gﾈﾝﾄﾞ & "'"
        strSQL &= " AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND"
        ' AND binds before OR, so this reads (HCD matches and g選択=0) OR (SEL=1 and g選択=1). With
        ' g選択=1, the first branch becomes "... AND 1=0" and drops out.
        strSQL &= "(" & _
                "(tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR " & _
                "(select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 " & _
                "AND " & g選択 & "=1))"
        ' This applies on top of the selection above, so insurer codes outside 1 to 299 are
        ' excluded even when chosen.
        strSQL &= " AND tb1.HCD between 001 AND 299 "

        Try
            danjudr = dbj.ExecuteSql2(strSQL)
            If danjudr.HasRows Then
                Do Until danjudr.Read = False
                    Dim dum_nendo As Date = danjudr("tb1_NENDO")
                    ' Each slot defaults to "0". A joined table with no matching row yields
                    ' DBNull, so that slot keeps "0" and later compares as zero.
                    Dim HenY11(7) As String
                    For i As Integer = 0 To 7
                        HenY11(i) = "0"
                    Next
                    If danjudr.HasRows Then
                        If IsDBNull(danjudr("tb2_H0535")) = False Then HenY11(0) = danjudr("tb2_H0535")
                        If IsDBNull(danjudr("tb2_H0073")) = False Then HenY11(1) = danjudr("tb2_H0073")
                        If IsDBNull(danjudr("tb3_H5244")) = False Then HenY11(2) = danjudr("tb3_H5244")
                        If IsDBNull(danjudr("tb3_H5214")) = False Then HenY11(3) = danjudr("tb3_H5214")
                        If IsDBNull(danjudr("tb4_H0062")) = False Then HenY11(4) = danjudr("tb4_H0062")
                        If IsDBNull(danjudr("tb4_H0132")) = False Then HenY11(5) = danjudr("tb4_H0132")
                        If IsDBNull(danjudr("tb4_H0152")) = False Then HenY11(6) = danjudr("tb4_H0152")
                    End If
                    ' Val takes the leading numeric part of the string, so the "0" default gives
                    ' 0.
                    Dim H0535 As Decimal = Val(HenY11(0))
                    Dim H5244 As Decimal = Val(HenY11(2))
                    Dim H5214 As Decimal = Val(HenY11(3))
                    Dim H0073 As Decimal = Val(HenY11(1))
                    Dim H0062 As Decimal = Val(HenY11(4))
                    Dim H0132 As Decimal = Val(HenY11(5))
                    Dim H0152 As Decimal = Val(HenY11(6))

                    ' OUTCNT is incremented before writing, so each row fills the column whose
                    ' number is the new OUTCNT. Earlier columns, including those from other checks
                    ' that share OUTCNT, are kept.
                    OUTCNT += 1
                    ' ReDim Preserve can resize only the last dimension, which is why records run
                    ' along the second index and the 401 fields along the first.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = danjudr("tb1_NENDO") '年度
                    If IsDBNull(danjudr("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = danjudr("tb1_TUKI") '月
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = danjudr("tb1_TCD") '都道府県コード
                    HJERRW(3, OUTCNT) = danjudr("tb1_HCD") '保険者コード
                    HJERRW(4, OUTCNT) = 31 '集計区分
                    HJERRW(5, OUTCNT) = "様式第１" '項目名
                    HJERRW(6, OUTCNT) = "EH01001" '項目名CODE
                    ' Each item uses four slots 80 apart. For example, item EH01001 has its code
                    ' at 6, the HENY01 value at 86, the joined value at 166 and the match mark at
                    ' 246.
                    HJERRW(86, OUTCNT) = Val(danjudr("tb1_H0071") + 0).ToString("#,0") '前期年度K
                    ' "#,0" adds thousands separators and no decimals, so 1234567 becomes
                    ' "1,234,567".
                    HJERRW(166, OUTCNT) = Val(H0535).ToString("#,0") '当期年度K
                    ' The mark is "○" when the two values are equal, otherwise "×". When HENY11
                    ' has no row, H0535 is 0, so the mark is "○" only if tb1_H0071 is also 0.
                    HJERRW(246, OUTCNT) = If(danjudr("tb1_H0071") + 0 = H0535, "○", "×") '一致CHK1
                    HJERRW(7, OUTCNT) = "EH01003" '項目名CODE
                    HJERRW(87, OUTCNT) = Val(danjudr("tb1_H0073") + 0).ToString("#,0") '前期年度K
                    HJERRW(167, OUTCNT) = Val(H5244).ToString("#,0") '当期年度K
                    HJERRW(247, OUTCNT) = If(danjudr("tb1_H0073") + 0 = H5244, "○", "×") '一致CHK1
                    HJERRW(8, OUTCNT) = "EH01004" '項目名CODE
                    HJERRW(88, OUTCNT) = Val(danjudr("tb1_H0074") + 0).ToString("#,0") '前期年度K
                    HJERRW(168, OUTCNT) = Val(H5214).ToString("#,0") '当期年度K
                    HJERRW(248, OUTCNT) = If(danjudr("tb1_H0074") + 0 = H5214, "○", "×") '一致CHK1
                    HJERRW(9, OUTCNT) = "EH01005" '項目名CODE
                    HJERRW(89, OUTCNT) = Val(danjudr("tb1_H0075") + 0).ToString("#,0") '前期年度K
                    HJERRW(169, OUTCNT) = Val(H0073).ToString("#,0") '当期年度K
                    HJERRW(249, OUTCNT) = If(danjudr("tb1_H0075") + 0 = H0073, "○", "×") '一致CHK1
                    HJERRW(10, OUTCNT) = "EH01006" '項目名CODE
                    HJERRW(90, OUTCNT) = Val(danjudr("tb1_H0091") + 0).ToString("#,0") '前期年度K
                    HJERRW(170, OUTCNT) = Val(H0062).ToString("#,0") '当期年度K
                    HJERRW(250, OUTCNT) = If(danjudr("tb1_H0091") + 0 = H0062, "○", "×") '一致CHK1
                    HJERRW(11, OUTCNT) = "EH01011" '項目名CODE
                    HJERRW(91, OUTCNT) = Val(danjudr("tb1_H0121") + 0).ToString("#,0") '前期年度K
                    HJERRW(171, OUTCNT) = Val(H0132).ToString("#,0") '当期年度K
                    HJERRW(251, OUTCNT) = If(danjudr("tb1_H0121") + 0 = H0132, "○", "×") '一致CHK1
                    HJERRW(12, OUTCNT) = "EH01012" '項目名CODE
                    HJERRW(92, OUTCNT) = Val(danjudr("tb1_H0141") + 0).ToString("#,0") '前期年度K
                    HJERRW(172, OUTCNT) = Val(H0152).ToString("#,0") '当期年度K
                    HJERRW(252, OUTCNT) = If(danjudr("tb1_H0141") + 0 = H0152, "○", "×") '一致CHK1
                Loop
            End If
            danjudr.Dispose()
            ' Clearing the reference keeps the Finally block from disposing the reader a second
            ' time on success.
            danjudr = Nothing

        Catch ex As Exception
            ' The message is prefixed with the method name, and the original exception is kept as
            ' the inner exception.
            Throw New Exception("H01CHK1 " + ex.Message, ex)
        Finally
            ' This runs only when an exception left the reader open.
            If danjudr IsNot Nothing Then
                danjudr.Dispose()
            End If
        End Try
        H01CHK1 = True

    End Function
#End Region


End Class
