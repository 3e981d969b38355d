' Compares figures stored in the form tables HENY12 and HENY13 with the same figures recomputed
' from joined source tables, and appends one result row per matching record to the shared
' two-dimensional array HJERRW, advancing the shared counter OUTCNT. Each row holds the record
' keys, a form number and title, then check slots where slot k keeps a check code at index 6+k,
' the stored figure at 86+k, the recomputed figure at 166+k and a ○/× verdict at 246+k. Records
' are chosen from the class-level values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ together with g選択.
' H11CHK covers HCD 001 to 299 and H12CHK covers 300 to 887. Both methods rethrow any failure with
' their own name prefixed, and otherwise return True.
Option Strict Off
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.Odbc
Imports System.Web
Imports System.Web.HttpContext
Partial Public Class ClsCheck

    ''' <summary>
    ''' Checks seven HENY12 figures per record against HENY11 and HENY08002, writing slots 0 to 6 of
    ''' one HJERRW row per record.
    ''' </summary>
    Function H11CHK(g選択 As Integer) As Boolean
        Const ModuleName As String = "H11CHK"
        Dim rc As Boolean

        Dim HENY03W_tb1_exists As Boolean = False
        Dim tb1 As OdbcDataReader = Nothing
        Dim strSql As String = ""
        strSql = "SELECT "
        strSql += " tb1.NENDO As tb1_NENDO"
        strSql += ", tb1.TUKI As tb1_TUKI"
        strSql += ", tb1.TCD As tb1_TCD"
        strSql += ", tb1.HCD As tb1_HCD"
        strSql += ", tb1.H0041 As tb1_H0041"
        strSql += ", tb1.H0051 As tb1_H0051"
        strSql += ", tb1.H0091 As tb1_H0091"
        strSql += ", tb1.H0121 As tb1_H0121"
        strSql += ", tb1.H0141 As tb1_H0141"
        strSql += ", tb1.H0171 As tb1_H0171"
        strSql += ", tb1.H0301 As tb1_H0301"
        strSql += ", tb2.H0535 As tb2_H0535"
        strSql += ", tb2.H0082 As tb2_H0082"
        strSql += ", tb2.H0073 As tb2_H0073"
        strSql += ", tb2.H0561 As tb2_H0561"
        strSql += ", tb3.H5303 As tb3_H5303"
        strSql += ", tb3.H5313 As tb3_H5313"
        strSql += ", tb3.H5211 As tb3_H5211"
        strSql += ", tb3.H5272 As tb3_H5272"
        strSql += ", tb3.H5241 As tb3_H5241"
        strSql += ", tb3.H5252 As tb3_H5252"
        strSql += " FROM HENY12 As tb1 "
        strSql += " LEFT JOIN HENY11 As tb2"
        strSql += " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        strSql += " LEFT JOIN HENY08002 As tb3"
        strSql += " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"
        ' SQL binds AND tighter than OR, so the filter reads (HCD matches and g選択=0) or (master
        ' SEL=1 and g選択=1). g選択 is spliced in as a literal, so 0 yields "0=0" and picks the single
        ' insurer, 1 picks every insurer flagged SEL=1, and any other value matches no rows. The
        ' BETWEEN limits this form to HCD 1 to 299.
        strSql += " where tb1.NENDO='" & gﾈﾝﾄﾞ & "'" & " AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0" & " OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1))" & " AND tb1.HCD between 001 AND 299 "
        rc = False
        Try
            ' The reader stays open for the whole loop and is disposed below. Without rows,
            ' nothing is appended and OUTCNT is unchanged.
            tb1 = dbj.ExecuteSql2(strSql)
            HENY03W_tb1_exists = tb1.HasRows

            If HENY03W_tb1_exists Then
                Do Until tb1.Read() = False
                    ' A NENDO value that cannot convert to Date throws here, and the catch below
                    ' rewraps the error.
                    Dim tb1_NENDO As Date = tb1("tb1_NENDO")
                    Dim W(11) As String
                    Dim H0100 As Decimal
                    Dim H0110 As Decimal
                    Dim H0130 As Decimal
                    Dim H0160 As Decimal
                    Dim H0170 As Decimal
                    Dim H0201 As Decimal
                    Dim H0202 As Decimal
                    Dim H0203 As Decimal
                    Dim H0204 As Decimal
                    Dim H0205 As Decimal
                    ' Every work slot starts as "0". A record without a joined HENY11 or HENY08002
                    ' row therefore gets a recomputed figure of 0 rather than a null error.
                    For i As Integer = 0 To 11
                        W(i) = "0"
                    Next
                    If tb1.HasRows Then
                        If IsDBNull(tb1("tb2_H0535")) = False Then W(0) = tb1("tb2_H0535")
                        If IsDBNull(tb1("tb2_H0082")) = False Then W(1) = tb1("tb2_H0082")
                        If IsDBNull(tb1("tb2_H0073")) = False Then W(2) = tb1("tb2_H0073")
                        If IsDBNull(tb1("tb2_H0561")) = False Then W(3) = tb1("tb2_H0561")
                        If IsDBNull(tb1("tb3_H5303")) = False Then W(4) = tb1("tb3_H5303")
                        If IsDBNull(tb1("tb3_H5313")) = False Then W(5) = tb1("tb3_H5313")
                        If IsDBNull(tb1("tb3_H5211")) = False Then W(7) = tb1("tb3_H5211")
                        If IsDBNull(tb1("tb3_H5272")) = False Then W(8) = tb1("tb3_H5272")
                        If IsDBNull(tb1("tb3_H5241")) = False Then W(9) = tb1("tb3_H5241")
                        If IsDBNull(tb1("tb3_H5252")) = False Then W(10) = tb1("tb3_H5252")
                    End If
                    ' Val reads only a leading number with '.' as the decimal point, so text such
                    ' as "1,234" would give 1. Values are held as Decimal because Option Strict is
                    ' off.
                    H0100 = Val(W(0))
                    H0110 = Val(W(4))
                    H0130 = Val(W(5))
                    H0201 = Val(W(1))
                    H0202 = Val(W(2))
                    H0160 = Val(W(7))
                    H0170 = Val(W(8))
                    H0205 = Val(W(9))
                    H0203 = Val(W(10))
                    H0204 = Val(W(3))
                    ' Each record takes the next OUTCNT index. ReDim Preserve can resize only the
                    ' last dimension, so the first bound must stay 400 in every call that grows
                    ' HJERRW. Rows appended before an exception stay in the array.
                    OUTCNT += 1
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = tb1("tb1_NENDO")
                    ' A null TUKI is stored as an empty string so the cell is never DBNull.
                    If IsDBNull(tb1("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = tb1("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = tb1("tb1_TCD")
                    HJERRW(3, OUTCNT) = tb1("tb1_HCD")
                    ' Fixed form number and title identify which form this row checks.
                    HJERRW(4, OUTCNT) = 29
                    HJERRW(5, OUTCNT) = "様式第１１"
                    HJERRW(6, OUTCNT) = "EH11001"
                    ' "#,0" shows thousands separators and no decimals, so 1234567.4 displays as
                    ' "1,234,567".
                    HJERRW(86, OUTCNT) = Val(tb1("tb1_H0041") + 0).ToString("#,0")
                    ' Recomputed as HENY11.H0535 - HENY08002.H5303 + HENY08002.H5313 -
                    ' HENY11.H0082. For example, 1000 - 200 + 50 - 100 = 750, which H0041 must
                    ' equal.
                    HJERRW(166, OUTCNT) = Val((H0100 - H0110 + H0130) - H0201).ToString("#,0")
                    ' The verdict compares exact values, not the formatted text. A stored 750.4
                    ' against 750 shows the same "750" twice yet gets ×.
                    HJERRW(246, OUTCNT) = If(tb1("tb1_H0041") + 0 = (H0100 - H0110 + H0130) - H0201, "○", "×")
                    HJERRW(7, OUTCNT) = "EH11002"
                    HJERRW(87, OUTCNT) = Val(tb1("tb1_H0051") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(H0202).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(tb1("tb1_H0051") + 0 = H0202, "○", "×")
                    HJERRW(8, OUTCNT) = "EH11003"
                    HJERRW(88, OUTCNT) = Val(tb1("tb1_H0091") + 0).ToString("#,0")
                    HJERRW(168, OUTCNT) = Val(H0160).ToString("#,0")
                    HJERRW(248, OUTCNT) = If(tb1("tb1_H0091") + 0 = H0160, "○", "×")
                    HJERRW(9, OUTCNT) = "EH11005"
                    HJERRW(89, OUTCNT) = Val(tb1("tb1_H0121") + 0).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val(H0170).ToString("#,0")
                    HJERRW(249, OUTCNT) = If(tb1("tb1_H0121") + 0 = H0170, "○", "×")
                    HJERRW(10, OUTCNT) = "EH11006"
                    HJERRW(90, OUTCNT) = Val(tb1("tb1_H0141") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(H0205).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(tb1("tb1_H0141") + 0 = H0205, "○", "×")
                    HJERRW(11, OUTCNT) = "EH11008"
                    HJERRW(91, OUTCNT) = Val(tb1("tb1_H0171") + 0).ToString("#,0")
                    HJERRW(171, OUTCNT) = Val(H0203).ToString("#,0")
                    HJERRW(251, OUTCNT) = If(tb1("tb1_H0171") + 0 = H0203, "○", "×")
                    HJERRW(12, OUTCNT) = "EH11009"
                    HJERRW(92, OUTCNT) = Val(tb1("tb1_H0301") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(H0204).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(tb1("tb1_H0301") + 0 = H0204, "○", "×")
                Loop
            End If
            ' The reader is set to Nothing after disposal so the Finally block does not dispose it
            ' a second time. Finally still disposes it when an exception leaves the loop early.
            tb1.Dispose : tb1 = Nothing
        Catch ex As Exception
            ' The original exception is kept as the inner exception. The prefix tells the caller
            ' which check failed.
            Throw New Exception(ModuleName & " " & ex.Message, ex)
        Finally
            If tb1 IsNot Nothing Then tb1.Dispose()
        End Try

        ' Every path that reaches here returns True, because failures leave by the throw above.
        rc = True
        Return rc
    End Function

    ''' <summary>
    ''' Same pattern as H11CHK for HENY13 against HENY111 and HENY08032, on HCD 300 to 887, writing
    ''' form number 30 and check slots 1 and 3 to 8.
    ''' </summary>
    Function H12CHK(g選択 As Integer) As Boolean
        Const ModuleName As String = "H12CHK"
        Dim rc As Boolean

        Dim HENY03W_tb1_exists As Boolean = False
        Dim tb1 As OdbcDataReader = Nothing
        Dim strSql As String = ""
        strSql = "SELECT "
        strSql += " tb1.NENDO As tb1_NENDO"
        strSql += ", tb1.TUKI As tb1_TUKI"
        strSql += ", tb1.TCD As tb1_TCD"
        strSql += ", tb1.HCD As tb1_HCD"
        strSql += ", tb1.H0041 As tb1_H0041"
        strSql += ", tb1.H0051 As tb1_H0051"
        strSql += ", tb1.H0081 As tb1_H0081"
        strSql += ", tb1.H0121 As tb1_H0121"
        strSql += ", tb1.H0131 As tb1_H0131"
        strSql += ", tb1.H0151 As tb1_H0151"
        strSql += ", tb1.H0211 As tb1_H0211"
        strSql += ", tb1.H0221 As tb1_H0221"
        strSql += ", tb1.H0231 As tb1_H0231"
        strSql += ", tb1.H0251 As tb1_H0251"
        strSql += ", tb1.H0261 As tb1_H0261"
        strSql += ", tb2.H0073 As tb2_H0073"
        strSql += ", tb3.H5254 As tb3_H5254"
        strSql += ", tb3.H5264 As tb3_H5264"
        strSql += ", tb3.H5294 As tb3_H5294"
        strSql += ", tb3.H5444 As tb3_H5444"
        ' The four products are computed in SQL. If either factor is null the product is null, and
        ' its work slot keeps "0".
        strSql += ", tb3.H5371*tb3.H5424 As tb3_H5371W"
        strSql += ", tb3.H5401*tb3.H5424 As tb3_H5401W"
        strSql += ", tb3.H5372*tb3.H5424 As tb3_H5372W"
        strSql += ", tb3.H5402*tb3.H5424 As tb3_H5402W"
        strSql += ", tb3.H5511 As tb3_H5511"
        strSql += ", tb3.H5521 As tb3_H5521"
        strSql += " FROM HENY13 As tb1 "
        strSql += " LEFT JOIN HENY111 As tb2"
        strSql += " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        strSql += " LEFT JOIN HENY08032 As tb3"
        strSql += " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"
        ' Same selection logic as H11CHK, restricted to HCD 300 to 887, so the two checks never
        ' pick the same record.
        strSql += " where tb1.NENDO='" & gﾈﾝﾄﾞ & "'" & " AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0" & " OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1))" & " AND tb1.HCD between 300 AND 887 "
        rc = False
        Try
            tb1 = dbj.ExecuteSql2(strSql)
            HENY03W_tb1_exists = tb1.HasRows

            If HENY03W_tb1_exists Then
                Do Until tb1.Read() = False
                    Dim tb1_NENDO As Date = tb1("tb1_NENDO")
                    Dim W(21) As String
                    Dim H0100 As Decimal
                    Dim H0110 As Decimal
                    Dim H0120 As Decimal
                    Dim H0130 As Decimal
                    Dim H0140 As Decimal
                    Dim H0151 As Decimal
                    Dim H0152 As Decimal
                    Dim H0201 As Decimal
                    Dim H0202 As Decimal
                    Dim H0203 As Decimal
                    Dim H0204 As Decimal
                    For i As Integer = 0 To 21
                        W(i) = "0"
                    Next
                    ' W has 22 slots, but only indices 1 and 6 to 15 are filled. The rest stay
                    ' "0".
                    If tb1.HasRows Then
                        If IsDBNull(tb1("tb2_H0073")) = False Then W(1) = tb1("tb2_H0073")
                        If IsDBNull(tb1("tb3_H5254")) = False Then W(6) = tb1("tb3_H5254")
                        If IsDBNull(tb1("tb3_H5264")) = False Then W(7) = tb1("tb3_H5264")
                        If IsDBNull(tb1("tb3_H5294")) = False Then W(8) = tb1("tb3_H5294")
                        If IsDBNull(tb1("tb3_H5444")) = False Then W(9) = tb1("tb3_H5444")
                        If IsDBNull(tb1("tb3_H5371W")) = False Then W(10) = tb1("tb3_H5371W")
                        If IsDBNull(tb1("tb3_H5401W")) = False Then W(11) = tb1("tb3_H5401W")
                        If IsDBNull(tb1("tb3_H5372W")) = False Then W(12) = tb1("tb3_H5372W")
                        If IsDBNull(tb1("tb3_H5402W")) = False Then W(13) = tb1("tb3_H5402W")
                        If IsDBNull(tb1("tb3_H5511")) = False Then W(14) = tb1("tb3_H5511")
                        If IsDBNull(tb1("tb3_H5521")) = False Then W(15) = tb1("tb3_H5521")
                    End If
                    H0201 = Val(W(1))
                    H0202 = Val(W(6))
                    H0203 = Val(W(7))
                    H0204 = Val(W(8))
                    H0151 = Val(W(9))
                    ' Fix truncates each product toward zero before summing, so 7.5 becomes 7 and
                    ' -2.5 becomes -2.
                    H0152 = Fix(Val(W(10)))
                    H0120 = Fix(Val(W(11)))
                    H0130 = Fix(Val(W(12)))
                    H0140 = Fix(Val(W(13)))
                    H0100 = Val(W(14))
                    H0110 = Val(W(15))
                    OUTCNT += 1
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = tb1("tb1_NENDO")
                    If IsDBNull(tb1("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = tb1("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = tb1("tb1_TCD")
                    HJERRW(3, OUTCNT) = tb1("tb1_HCD")
                    HJERRW(4, OUTCNT) = 30
                    HJERRW(5, OUTCNT) = "様式第１２"
                    ' Slots 0 and 2 are written as empty strings, so this form carries no check in
                    ' those positions while the other checks keep their slot numbers.
                    HJERRW(6, OUTCNT) = ""
                    HJERRW(86, OUTCNT) = ""
                    HJERRW(166, OUTCNT) = ""
                    HJERRW(246, OUTCNT) = ""
                    HJERRW(7, OUTCNT) = "EH12002"
                    HJERRW(87, OUTCNT) = Val(tb1("tb1_H0051") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(H0201).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(tb1("tb1_H0051") + 0 = H0201, "○", "×")
                    HJERRW(8, OUTCNT) = ""
                    HJERRW(88, OUTCNT) = ""
                    HJERRW(168, OUTCNT) = ""
                    HJERRW(248, OUTCNT) = ""
                    HJERRW(9, OUTCNT) = "EH12006"
                    HJERRW(89, OUTCNT) = Val(tb1("tb1_H0121") + 0).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val(H0202).ToString("#,0")
                    HJERRW(249, OUTCNT) = If(tb1("tb1_H0121") + 0 = H0202, "○", "×")
                    HJERRW(10, OUTCNT) = "EH12007"
                    HJERRW(90, OUTCNT) = Val(tb1("tb1_H0131") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(H0203).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(tb1("tb1_H0131") + 0 = H0203, "○", "×")
                    HJERRW(11, OUTCNT) = "EH12008"
                    HJERRW(91, OUTCNT) = Val(tb1("tb1_H0151") + 0).ToString("#,0")
                    HJERRW(171, OUTCNT) = Val(H0204).ToString("#,0")
                    HJERRW(251, OUTCNT) = If(tb1("tb1_H0151") + 0 = H0204, "○", "×")
                    HJERRW(12, OUTCNT) = "EH12012"
                    HJERRW(92, OUTCNT) = Val(tb1("tb1_H0211") + 0).ToString("#,0")
                    ' Recomputed as H5444 - Fix(H5371*H5424) + Fix(H5401*H5424) - Fix(H5372*H5424)
                    ' + Fix(H5402*H5424). For example, 5000 - 15 + 30 - 7 + 4 = 5012, where a raw
                    ' product of 7.5 counts as 7.
                    HJERRW(172, OUTCNT) = Val(H0151 - H0152 + H0120 - H0130 + H0140).ToString("#,0")
                    ' The same expression is evaluated again for the verdict, so any change to the
                    ' formula must be made on both lines.
                    HJERRW(252, OUTCNT) = If(tb1("tb1_H0211") + 0 = H0151 - H0152 + H0120 - H0130 + H0140, "○", "×")
                    HJERRW(13, OUTCNT) = "EH12013"
                    HJERRW(93, OUTCNT) = Val(tb1("tb1_H0251") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(H0100).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(tb1("tb1_H0251") + 0 = H0100, "○", "×")
                    HJERRW(14, OUTCNT) = "EH12014"
                    HJERRW(94, OUTCNT) = Val(tb1("tb1_H0261") + 0).ToString("#,0")
                    HJERRW(174, OUTCNT) = Val(H0110).ToString("#,0")
                    HJERRW(254, OUTCNT) = If(tb1("tb1_H0261") + 0 = H0110, "○", "×")
                Loop
            End If
            ' The reader is disposed and set to Nothing so the Finally block skips it on the
            ' normal path.
            tb1.Dispose : tb1 = Nothing
        Catch ex As Exception
            Throw New Exception(ModuleName & " " & ex.Message, ex)
        Finally
            If tb1 IsNot Nothing Then tb1.Dispose()
        End Try

        ' As in H11CHK, reaching this line means success, so the result is always True.
        rc = True
        Return rc
    End Function

End Class
