' Checks the year's HENY012 report rows for one prefecture code against eight arithmetic
' consistency rules and records each checked row as an error-list entry. H01CHK5 builds a query
' filtered by gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, runs it through dbj.ExecuteSql2, and appends one column
' per returned row to the shared HJERRW array, advancing the shared OUTCNT counter. Each rule
' fills four slots spaced 80 apart: an error code at 6 to 13, the left value at 86 to 93, the
' computed right value at 166 to 173, and "○" or "×" at 246 to 253. Rows from earlier checks are
' preserved, so several check methods can append to the same list in turn.
Partial Public Class ClsCheck
    Public Function H01CHK5() As Boolean

        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim strSQL As String
        Dim dtNENDO As Date

        strSQL = ""

        strSQL = "SELECT "
        strSQL = strSQL & " tb1.NENDO As tb1_NENDO"
        strSQL = strSQL & ", tb1.TUKI As tb1_TUKI"
        strSQL = strSQL & ", tb1.TCD As tb1_TCD"
        strSQL = strSQL & ", tb1.HCD As tb1_HCD"
        strSQL = strSQL & ", tb1.H0071 As tb1_H0071"
        strSQL = strSQL & ", tb1.H0072 As tb1_H0072"
        strSQL = strSQL & ", tb1.H0074 As tb1_H0074"
        strSQL = strSQL & ", tb1.H0075 As tb1_H0075"
        strSQL = strSQL & ", tb1.H0081 As tb1_H0081"
        strSQL = strSQL & ", tb1.H0141 As tb1_H0141"
        strSQL = strSQL & ", tb1.H0121 As tb1_H0121"
        strSQL = strSQL & ", tb1.H0082 As tb1_H0082"
        strSQL = strSQL & ", tb1.H0142 As tb1_H0142"
        strSQL = strSQL & ", tb1.H0122 As tb1_H0122"
        strSQL = strSQL & ", tb1.H0073 As tb1_H0073"
        strSQL = strSQL & ", tb1.H0083 As tb1_H0083"
        strSQL = strSQL & ", tb1.H0143 As tb1_H0143"
        strSQL = strSQL & ", tb1.H0123 As tb1_H0123"
        strSQL = strSQL & ", tb1.H0084 As tb1_H0084"
        strSQL = strSQL & ", tb1.H0085 As tb1_H0085"
        strSQL = strSQL & ", tb1.H0124 As tb1_H0124"
        strSQL = strSQL & ", tb1.H0125 As tb1_H0125"
        strSQL = strSQL & ", tb1.H0144 As tb1_H0144"
        strSQL = strSQL & ", tb1.H0145 As tb1_H0145"
        strSQL = strSQL & ", tb1.H0171 As tb1_H0171"
        strSQL = strSQL & ", tb1.H0172 As tb1_H0172"
        strSQL = strSQL & ", tb1.H0173 As tb1_H0173"
        strSQL = strSQL & ", tb1.H0174 As tb1_H0174"
        strSQL = strSQL & ", tb1.H0175 As tb1_H0175"
        strSQL = strSQL & " FROM HENY012 As tb1 "
        ' The year is quoted as text, while the prefecture code on the next line is compared as an
        ' unquoted number.
        strSQL = strSQL & " where tb1.NENDO='" & gﾈﾝﾄﾞ & "'"
        strSQL = strSQL & " AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        strSQL = strSQL & " AND tb1.HCD between 300 AND 887"
        ' Keeps only items whose master row has a nonzero H_ADD+H_FPD; a NULL sum compares as
        ' unknown in SQL, so such rows are dropped too.
        strSQL = strSQL & " AND (select H_ADD+H_FPD from 報告マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)<>0 "


        ' The result becomes True only once every row has been processed; any failure leaves
        ' through the Catch instead.
        H01CHK5 = False
        Try
            dr = dbj.ExecuteSql2(strSQL)
            If dr.HasRows Then
                Do Until dr.Read = False
                    '年度
                    dtNENDO = CDate(dr("tb1_NENDO"))

                    ' Each row gets a new column at index OUTCNT; ReDim Preserve can only grow the
                    ' last dimension, so the 401 slots per entry stay fixed while entries
                    ' accumulate.
                    OUTCNT = OUTCNT + 1
                    ReDim Preserve HJERRW(400, OUTCNT)
                    '年度
                    HJERRW(0, OUTCNT) = dr("tb1_NENDO")
                    '月
                    If IsDBNull(dr("tb1_TUKI")) = False Then
                        HJERRW(1, OUTCNT) = dr("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    '都道府県コード
                    HJERRW(2, OUTCNT) = dr("tb1_TCD")
                    '報告項目
                    HJERRW(3, OUTCNT) = dr("tb1_HCD")
                    '参照元
                    HJERRW(4, OUTCNT) = 99
                    '参照元帳票名
                    HJERRW(5, OUTCNT) = "様式第１－２"
                    'エラーＣＤ
                    HJERRW(6, OUTCNT) = "EH01K21"
                    ' The left value is formatted with thousands separators, so 1234 becomes
                    ' "1,234".
                    HJERRW(86, OUTCNT) = Val(dr("tb1_H0071") + 0).ToString("#,0")
                    ' The right value is H0072+H0074-H0075; for example, 80+30-10 gives 100.
                    HJERRW(166, OUTCNT) = Val(dr("tb1_H0072") + dr("tb1_H0074") - dr("tb1_H0075") + 0).ToString("#,0")
                    ' Compares the raw sums rather than the formatted strings; with H0071=100 and
                    ' the values above, both sides equal 100, so the mark is "○".
                    HJERRW(246, OUTCNT) = If(dr("tb1_H0071") + 0 = dr("tb1_H0072") + dr("tb1_H0074") - dr("tb1_H0075") + 0, "○", "×")
                    'エラーＣＤ
                    HJERRW(7, OUTCNT) = "EH01K22"
                    ' Rule 22 checks H0071 against the total of the four parts in the 08, 14, 12
                    ' and 17 column groups.
                    HJERRW(87, OUTCNT) = Val(dr("tb1_H0071") + 0).ToString("#,0")
                    HJERRW(167, OUTCNT) = Val(dr("tb1_H0081") + dr("tb1_H0141") + dr("tb1_H0121") + dr("tb1_H0171") + 0).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(dr("tb1_H0071") + 0 = dr("tb1_H0081") + dr("tb1_H0141") + dr("tb1_H0121") + dr("tb1_H0171") + 0, "○", "×")
                    'エラーＣＤ
                    HJERRW(8, OUTCNT) = "EH01K23"
                    ' Rule 23 applies the same four-part total to the second column of each group.
                    HJERRW(88, OUTCNT) = Val(dr("tb1_H0072") + 0).ToString("#,0")
                    HJERRW(168, OUTCNT) = Val(dr("tb1_H0082") + dr("tb1_H0142") + dr("tb1_H0122") + dr("tb1_H0172") + 0).ToString("#,0")
                    HJERRW(248, OUTCNT) = If(dr("tb1_H0072") + 0 = dr("tb1_H0082") + dr("tb1_H0142") + dr("tb1_H0122") + dr("tb1_H0172") + 0, "○", "×")
                    'エラーＣＤ
                    HJERRW(9, OUTCNT) = "EH01K24"
                    ' Rule 24 applies the same four-part total to the third column of each group.
                    HJERRW(89, OUTCNT) = Val(dr("tb1_H0073") + 0).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val(dr("tb1_H0083") + dr("tb1_H0143") + dr("tb1_H0123") + dr("tb1_H0173") + 0).ToString("#,0")
                    HJERRW(249, OUTCNT) = If(dr("tb1_H0073") + 0 = dr("tb1_H0083") + dr("tb1_H0143") + dr("tb1_H0123") + dr("tb1_H0173") + 0, "○", "×")
                    'エラーＣＤ
                    HJERRW(10, OUTCNT) = "EH01K25"
                    ' Rules 25 to 28 repeat the first-minus-second pattern of rule 21 for the 08,
                    ' 12, 14 and 17 groups.
                    HJERRW(90, OUTCNT) = Val(dr("tb1_H0081") + 0).ToString("#,0")
                    HJERRW(170, OUTCNT) = Val(dr("tb1_H0082") + dr("tb1_H0084") - dr("tb1_H0085") + 0).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(dr("tb1_H0081") + 0 = dr("tb1_H0082") + dr("tb1_H0084") - dr("tb1_H0085") + 0, "○", "×")
                    'エラーＣＤ
                    HJERRW(11, OUTCNT) = "EH01K26"
                    HJERRW(91, OUTCNT) = Val(dr("tb1_H0121") + 0).ToString("#,0")
                    HJERRW(171, OUTCNT) = Val(dr("tb1_H0122") + dr("tb1_H0124") - dr("tb1_H0125") + 0).ToString("#,0")
                    HJERRW(251, OUTCNT) = If(dr("tb1_H0121") + 0 = dr("tb1_H0122") + dr("tb1_H0124") - dr("tb1_H0125") + 0, "○", "×")
                    'エラーＣＤ
                    HJERRW(12, OUTCNT) = "EH01K27"
                    HJERRW(92, OUTCNT) = Val(dr("tb1_H0141") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(dr("tb1_H0142") + dr("tb1_H0144") - dr("tb1_H0145") + 0).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(dr("tb1_H0141") + 0 = dr("tb1_H0142") + dr("tb1_H0144") - dr("tb1_H0145") + 0, "○", "×")
                    'エラーＣＤ
                    HJERRW(13, OUTCNT) = "EH01K28"
                    HJERRW(93, OUTCNT) = Val(dr("tb1_H0171") + 0).ToString("#,0")
                    HJERRW(173, OUTCNT) = Val(dr("tb1_H0172") + dr("tb1_H0174") - dr("tb1_H0175") + 0).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(dr("tb1_H0171") + 0 = dr("tb1_H0172") + dr("tb1_H0174") - dr("tb1_H0175") + 0, "○", "×")
                Loop
            End If
            ' Setting dr to Nothing after disposing it stops the Finally block from disposing the
            ' reader a second time.
            dr.Dispose()
            dr = Nothing


        Catch ex As Exception
            ' Prefixes the method name to the message and keeps the original exception as the
            ' inner one, so the caller can see which check failed.
            Throw New Exception("H01CHK5 " + ex.Message, ex)
        Finally
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        H01CHK5 = True

    End Function
End Class
