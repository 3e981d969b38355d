' Checks the figures of each row of the HENY01 table against sums of its own columns and against
' deductions worked out from the joined HENY11 and HENY08002 rows, for the year gﾈﾝﾄﾞ and the code
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. Each row read adds one column to the shared HJERRW array and raises the shared
' counter OUTCNT. Ten checks are written to that column: the check code goes in rows 6–15, the
' left-hand value in rows 86–95, the right-hand value in rows 166–175 and a ○/× verdict in rows
' 245+k. The reader values are added and compared late-bound, which needs Option Strict Off.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc

Partial Public Class ClsCheck

    ''' <summary>
    ''' Returns True once every row is written. Any failure comes out as an exception, never as
    ''' False. The caller must set up OUTCNT and HJERRW beforehand, because this method only appends
    ''' to them.
    ''' </summary>
    Function H01CHK3() As Boolean
        Dim W_RET As Boolean
        Dim MRS2 As OdbcDataReader = Nothing
        Dim W_SQL As String

        W_SQL = ""
        W_SQL = "SELECT "
        W_SQL = W_SQL & " tb1.NENDO As tb1_NENDO"
        W_SQL = W_SQL & ", tb1.TUKI As tb1_TUKI"
        W_SQL = W_SQL & ", tb1.TCD As tb1_TCD"
        W_SQL = W_SQL & ", tb1.HCD As tb1_HCD"
        W_SQL = W_SQL & ", tb1.H0081 As tb1_H0081"
        W_SQL = W_SQL & ", tb1.H0082 As tb1_H0082"
        W_SQL = W_SQL & ", tb1.H0084 As tb1_H0084"
        W_SQL = W_SQL & ", tb1.H0085 As tb1_H0085"
        W_SQL = W_SQL & ", tb1.H0091 As tb1_H0091"
        W_SQL = W_SQL & ", tb1.H0141 As tb1_H0141"
        W_SQL = W_SQL & ", tb1.H0121 As tb1_H0121"
        W_SQL = W_SQL & ", tb1.H0092 As tb1_H0092"
        W_SQL = W_SQL & ", tb1.H0142 As tb1_H0142"
        W_SQL = W_SQL & ", tb1.H0122 As tb1_H0122"
        W_SQL = W_SQL & ", tb1.H0083 As tb1_H0083"
        W_SQL = W_SQL & ", tb1.H0093 As tb1_H0093"
        W_SQL = W_SQL & ", tb1.H0143 As tb1_H0143"
        W_SQL = W_SQL & ", tb1.H0123 As tb1_H0123"
        W_SQL = W_SQL & ", tb1.H0094 As tb1_H0094"
        W_SQL = W_SQL & ", tb1.H0095 As tb1_H0095"
        W_SQL = W_SQL & ", tb1.H0071 As tb1_H0071"
        W_SQL = W_SQL & ", tb1.H0075 As tb1_H0075"
        W_SQL = W_SQL & ", tb1.H0124 As tb1_H0124"
        W_SQL = W_SQL & ", tb1.H0125 As tb1_H0125"
        W_SQL = W_SQL & ", tb1.H0144 As tb1_H0144"
        W_SQL = W_SQL & ", tb1.H0145 As tb1_H0145"
        W_SQL = W_SQL & ", tb1.H0171 As tb1_H0171"
        W_SQL = W_SQL & ", tb1.H0172 As tb1_H0172"
        W_SQL = W_SQL & ", tb1.H0173 As tb1_H0173"
        W_SQL = W_SQL & ", tb2.H0082 As tb2_H0082"
        W_SQL = W_SQL & ", tb3.H5303 As tb3_H5303"
        W_SQL = W_SQL & ", tb3.H5313 As tb3_H5313"
        W_SQL = W_SQL & ", tb3.H5211 As tb3_H5211"
        W_SQL = W_SQL & ", tb3.H5272 As tb3_H5272"
        W_SQL = W_SQL & ", tb3.H5241 As tb3_H5241"
        W_SQL = W_SQL & ", tb3.H5252 As tb3_H5252"
        W_SQL = W_SQL & " FROM HENY01 As tb1 "
        ' Both joins are LEFT JOINs, so an HENY01 row is kept even when it has no HENY11 or
        ' HENY08002 match. The tb2 and tb3 columns then come back as DBNull, which the loop
        ' handles.
        W_SQL = W_SQL & " LEFT JOIN HENY11 As tb2"
        W_SQL = W_SQL & " ON(tb2.NENDO=tb1.NENDO AND tb2.TCD=tb1.TCD AND tb2.HCD=tb1.HCD)"
        W_SQL = W_SQL & " LEFT JOIN HENY08002 As tb3"
        W_SQL = W_SQL & " ON(tb3.NENDO=tb1.NENDO AND tb3.TCD=tb1.TCD AND tb3.HCD=tb1.HCD)"
        ' The year goes in quoted and the code goes in unquoted. HCD is limited to 1–299. The
        ' subquery keeps a row only when H_ADD+H_FPD in 報告マスタ is non-zero. When 報告マスタ has no
        ' matching row, the comparison yields NULL and that HENY01 row is dropped.
        W_SQL = W_SQL & " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND tb1.HCD between 001 AND 299" & " AND (select H_ADD+H_FPD from 報告マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)<>0 "

        W_RET = False

        Try
            MRS2 = dbj.ExecuteSql2(W_SQL)

            If MRS2.HasRows Then
                Do Until Not MRS2.Read
                    Dim wNendo As Date = MRS2("tb1_NENDO")
                    ' Every slot starts as "0", so Val gives 0 for any joined value that is
                    ' missing. Only slots 0 and 3–8 are filled below.
                    Dim enshoku() As String = New String(9) {}
                    For wI As Integer = 0 To 9
                        enshoku(wI) = "0"
                    Next
                    '前回交付税算定における繰入額
                    If MRS2.HasRows Then
                        If Not IsDBNull(MRS2("tb2_H0082")) Then
                            enshoku(0) = MRS2("tb2_H0082")
                        End If
                        '１　国庫負担金・補助金
                        '負担率割
                        If Not IsDBNull(MRS2("tb3_H5303")) Then
                            enshoku(3) = MRS2("tb3_H5303")
                        End If
                        If Not IsDBNull(MRS2("tb3_H5313")) Then
                            enshoku(4) = MRS2("tb3_H5313")
                        End If
                        '定額補助分
                        If Not IsDBNull(MRS2("tb3_H5211")) Then
                            enshoku(5) = MRS2("tb3_H5211")
                        End If
                        If Not IsDBNull(MRS2("tb3_H5272")) Then
                            enshoku(6) = MRS2("tb3_H5272")
                        End If
                        '納付金・負担金
                        If Not IsDBNull(MRS2("tb3_H5241")) Then
                            enshoku(7) = MRS2("tb3_H5241")
                        End If
                        If Not IsDBNull(MRS2("tb3_H5252")) Then
                            enshoku(8) = MRS2("tb3_H5252")
                        End If
                    End If

                    '控除額
                    Dim ControlH As Decimal = Math.Truncate((((MRS2("tb1_H0071") - Val(enshoku(0))) - Val(enshoku(3))) + Val(enshoku(4))) * 0.32)
                    ' This deduction uses a 0.4 rate instead of 0.32. For example, 1234 × 0.4 =
                    ' 493.6, which is truncated to 493.
                    Dim ControlI As Decimal = Math.Truncate(MRS2("tb1_H0075") * 0.4)
                    ' Slots 5–8 each get the 0.32 rate and are truncated one at a time before any
                    ' summing. For example, 999 × 0.32 = 319.68 becomes 319, so two such values
                    ' give 638 rather than 639.
                    Dim ControlJ As Decimal = Math.Truncate(Val(enshoku(5)) * 0.32)
                    Dim ControlK As Decimal = Math.Truncate(Val(enshoku(6)) * 0.32)
                    Dim ControlL As Decimal = Math.Truncate(Val(enshoku(7)) * 0.32)
                    Dim ControlM As Decimal = Math.Truncate(Val(enshoku(8)) * 0.32)
                    ' OUTCNT is raised before use, so the first row lands in column 1 and column 0
                    ' is never written here. ReDim Preserve can only resize the last dimension,
                    ' which is why the check index is the first dimension, fixed at 400, and the
                    ' row count is the second.
                    OUTCNT = OUTCNT + 1
                    ReDim Preserve HJERRW(400, OUTCNT)
                    ' Rows 0–5 hold the row's keys: year, month (blank when null), TCD and HCD,
                    ' followed by the fixed values 98 and 様式第１.
                    HJERRW(0, OUTCNT) = MRS2("tb1_NENDO")
                    If Not IsDBNull(MRS2("tb1_TUKI")) Then
                        HJERRW(1, OUTCNT) = MRS2("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = MRS2("tb1_TCD")
                    HJERRW(3, OUTCNT) = MRS2("tb1_HCD")
                    HJERRW(4, OUTCNT) = 98
                    HJERRW(5, OUTCNT) = "様式第１"
                    HJERRW(6, OUTCNT) = "EH01C03"
                    ' Values are shown with thousands separators. For example, 1234567 is shown as
                    ' 1,234,567.
                    HJERRW(86, OUTCNT) = Val(MRS2("tb1_H0081") + 0).ToString("#,0")
                    HJERRW(166, OUTCNT) = Val(MRS2("tb1_H0082") + MRS2("tb1_H0084") - MRS2("tb1_H0085") + 0).ToString("#,0")
                    ' The verdict compares the raw values, not the formatted strings. ○ means they
                    ' are equal and × means they differ.
                    HJERRW(246, OUTCNT) = If(MRS2("tb1_H0081") + 0 = MRS2("tb1_H0082") + MRS2("tb1_H0084") - MRS2("tb1_H0085") + 0, "○", "×")
                    HJERRW(7, OUTCNT) = "EH01C04"
                    HJERRW(87, OUTCNT) = Val(MRS2("tb1_H0081") + 0).ToString("#,0")
                    ' The total of a column must equal the sum of its four parts, taken from the
                    ' 9x, 14x, 12x and 17x columns with the same last digit.
                    HJERRW(167, OUTCNT) = Val(MRS2("tb1_H0091") + MRS2("tb1_H0141") + MRS2("tb1_H0121") + MRS2("tb1_H0171") + 0).ToString("#,0")
                    HJERRW(247, OUTCNT) = If(MRS2("tb1_H0081") + 0 = MRS2("tb1_H0091") + MRS2("tb1_H0141") + MRS2("tb1_H0121") + MRS2("tb1_H0171") + 0, "○", "×")
                    HJERRW(8, OUTCNT) = "EH01C05"
                    HJERRW(88, OUTCNT) = Val(MRS2("tb1_H0082") + 0).ToString("#,0")
                    HJERRW(168, OUTCNT) = Val(MRS2("tb1_H0092") + MRS2("tb1_H0142") + MRS2("tb1_H0122") + MRS2("tb1_H0172") + 0).ToString("#,0")
                    HJERRW(248, OUTCNT) = If(MRS2("tb1_H0082") + 0 = MRS2("tb1_H0092") + MRS2("tb1_H0142") + MRS2("tb1_H0122") + MRS2("tb1_H0172") + 0, "○", "×")
                    HJERRW(9, OUTCNT) = "EH01C06"
                    HJERRW(89, OUTCNT) = Val(MRS2("tb1_H0083") + 0).ToString("#,0")
                    HJERRW(169, OUTCNT) = Val(MRS2("tb1_H0093") + MRS2("tb1_H0143") + MRS2("tb1_H0123") + MRS2("tb1_H0173") + 0).ToString("#,0")
                    HJERRW(249, OUTCNT) = If(MRS2("tb1_H0083") + 0 = MRS2("tb1_H0093") + MRS2("tb1_H0143") + MRS2("tb1_H0123") + MRS2("tb1_H0173") + 0, "○", "×")
                    HJERRW(10, OUTCNT) = "EH01C07"
                    HJERRW(90, OUTCNT) = Val(MRS2("tb1_H0091") + 0).ToString("#,0")
                    ' This pattern is opening + increase − decrease = closing, written as H0092 +
                    ' H0094 − H0095 against H0091. The same pattern is used for the 12x and 14x
                    ' groups below.
                    HJERRW(170, OUTCNT) = Val(MRS2("tb1_H0092") + MRS2("tb1_H0094") - MRS2("tb1_H0095") + 0).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(MRS2("tb1_H0091") + 0 = MRS2("tb1_H0092") + MRS2("tb1_H0094") - MRS2("tb1_H0095") + 0, "○", "×")
                    HJERRW(11, OUTCNT) = "EH01C08"
                    HJERRW(91, OUTCNT) = Val(MRS2("tb1_H0091") + 0).ToString("#,0")
                    ' EH01C08 checks H0091 against the two deductions ControlH and ControlI worked
                    ' out above.
                    HJERRW(171, OUTCNT) = Val(ControlH + ControlI + 0).ToString("#,0")
                    HJERRW(251, OUTCNT) = If(MRS2("tb1_H0091") + 0 = ControlH + ControlI + 0, "○", "×")
                    HJERRW(12, OUTCNT) = "EH01C12"
                    HJERRW(92, OUTCNT) = Val(MRS2("tb1_H0121") + 0).ToString("#,0")
                    HJERRW(172, OUTCNT) = Val(MRS2("tb1_H0122") + MRS2("tb1_H0124") - MRS2("tb1_H0125") + 0).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(MRS2("tb1_H0121") + 0 = MRS2("tb1_H0122") + MRS2("tb1_H0124") - MRS2("tb1_H0125") + 0, "○", "×")
                    HJERRW(13, OUTCNT) = "EH01C13"
                    HJERRW(93, OUTCNT) = Val(MRS2("tb1_H0121") + 0).ToString("#,0")
                    ' EH01C13 checks H0121 against the fixed-subsidy deductions J and K.
                    HJERRW(173, OUTCNT) = Val(ControlJ + ControlK).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(MRS2("tb1_H0121") + 0 = ControlJ + ControlK, "○", "×")
                    HJERRW(14, OUTCNT) = "EH01C14"
                    HJERRW(94, OUTCNT) = Val(MRS2("tb1_H0141") + 0).ToString("#,0")
                    HJERRW(174, OUTCNT) = Val(MRS2("tb1_H0142") + MRS2("tb1_H0144") - MRS2("tb1_H0145") + 0).ToString("#,0")
                    HJERRW(254, OUTCNT) = If(MRS2("tb1_H0141") + 0 = MRS2("tb1_H0142") + MRS2("tb1_H0144") - MRS2("tb1_H0145") + 0, "○", "×")
                    HJERRW(15, OUTCNT) = "EH01C15"
                    HJERRW(95, OUTCNT) = Val(MRS2("tb1_H0141") + 0).ToString("#,0")
                    ' EH01C15 checks H0141 against the levy deductions L and M.
                    HJERRW(175, OUTCNT) = Val(ControlL + ControlM).ToString("#,0")
                    HJERRW(255, OUTCNT) = If(MRS2("tb1_H0141") + 0 = ControlL + ControlM, "○", "×")
                Loop
            End If
            ' The reader is set to Nothing after disposing, so the Finally block does not dispose
            ' it a second time.
            MRS2.Dispose()
            MRS2 = Nothing
        Catch e As Exception
            ' The exception is rethrown with the method name as a prefix, and the original is kept
            ' as the inner exception. Columns already added to HJERRW stay in place.
            Throw New Exception("H01CHK3 " & e.Message, e)
        Finally
            If MRS2 IsNot Nothing Then
                MRS2.Dispose()
            End If
        End Try
        ' This is reached only when no exception occurred, including the case where the query
        ' returned no rows.
        W_RET = True
        Return W_RET
    End Function

End Class
