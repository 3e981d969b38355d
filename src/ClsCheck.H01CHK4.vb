' Reads the year and prefecture rows of HENY01 that pass a filter, and for each one appends a
' column of 12 consistency checks to the shared HJERRW array. Each check stores a code, the
' reported value, the value recomputed from related fields, and a ○ or × verdict. The verdict is ○
' when the two values match. OUTCNT is a class-level counter that this method advances, so results
' land after any columns already stored. Option Strict Off is what lets the reader's Object values
' be added and compared directly, with late-bound conversion.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc

Partial Public Class ClsCheck

    ''' <summary>
    ''' 河川チェック処理　チェック関数
    ''' </summary>
    ''' <returns>True:正常終了　False:異常終了</returns>
    ''' <remarks></remarks>
    Public Function H01CHK4() As Boolean

        ' Starts as Nothing so the Finally block can tell whether a reader still needs disposing.
        Dim DR As OdbcDataReader = Nothing
        Dim SQL As String = ""
        ' Aliases every column with a tb1_ prefix, and the loop reads values by those aliases. A
        ' column added here must be read back under the same alias.
        SQL = "SELECT "
        SQL += " tb1.NENDO As tb1_NENDO"                     '年度
        SQL += ", tb1.TUKI As tb1_TUKI"                     '月報区分
        SQL += ", tb1.TCD As tb1_TCD"
        SQL += ", tb1.HCD As tb1_HCD"
        SQL += ", tb1.H0022 As tb1_H0022"
        SQL += ", tb1.H0021 As tb1_H0021"
        SQL += ", tb1.H0053 As tb1_H0053"
        SQL += ", tb1.H0051 As tb1_H0051"
        SQL += ", tb1.H0052 As tb1_H0052"
        SQL += ", tb1.H0061 As tb1_H0061"
        SQL += ", tb1.H0062 As tb1_H0062"
        SQL += ", tb1.H0064 As tb1_H0064"
        SQL += ", tb1.H0065 As tb1_H0065"
        SQL += ", tb1.H0081 As tb1_H0081"
        SQL += ", tb1.H0082 As tb1_H0082"
        SQL += ", tb1.H0084 As tb1_H0084"
        SQL += ", tb1.H0085 As tb1_H0085"
        SQL += ", tb1.H0091 As tb1_H0091"
        SQL += ", tb1.H0141 As tb1_H0141"
        SQL += ", tb1.H0121 As tb1_H0121"
        SQL += ", tb1.H0092 As tb1_H0092"
        SQL += ", tb1.H0142 As tb1_H0142"
        SQL += ", tb1.H0122 As tb1_H0122"
        SQL += ", tb1.H0083 As tb1_H0083"
        SQL += ", tb1.H0093 As tb1_H0093"
        SQL += ", tb1.H0143 As tb1_H0143"
        SQL += ", tb1.H0123 As tb1_H0123"
        SQL += ", tb1.H0094 As tb1_H0094"
        SQL += ", tb1.H0095 As tb1_H0095"
        SQL += ", tb1.H0124 As tb1_H0124"
        SQL += ", tb1.H0125 As tb1_H0125"
        SQL += ", tb1.H0111 As tb1_H0111"
        SQL += ", tb1.H0101_A As tb1_H0101_A"
        SQL += ", tb1.H0144 As tb1_H0144"
        SQL += ", tb1.H0145 As tb1_H0145"
        SQL += ", tb1.H0171 As tb1_H0171"
        SQL += ", tb1.H0172 As tb1_H0172"
        SQL += ", tb1.H0173 As tb1_H0173"
        SQL += ", tb1.H0174 As tb1_H0174"
        SQL += ", tb1.H0175 As tb1_H0175"
        SQL += " FROM HENY01 As tb1 "
        ' Keeps only rows for the current year and prefecture, with HCD from 300 to 887 inclusive.
        ' The row's matching 報告マスタ entry must also have a nonzero H_ADD+H_FPD.
        SQL += " where tb1.NENDO='" & gﾈﾝﾄﾞ & "' AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " AND tb1.HCD between 300 AND 887 AND (select H_ADD+H_FPD from 報告マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)<>0 "

        ' The result stays False until every row has been processed without an exception.
        H01CHK4 = False

        Try

            ' Everything from here to the end of the loop runs inside the Try, so a query or
            ' conversion failure goes to the Catch.
            DR = dbj.ExecuteSql2(SQL)

            'データ存在チェック
            If DR.HasRows = False Then
            Else

                ' With no rows the loop never runs: OUTCNT and HJERRW are left unchanged and the
                ' method still returns True.
                While DR.Read

                    'レコード内に不要なスペース等のゴミが入っていると、2回目以降の時にエラーになる。
                    Dim NENDO As Date = CDate(DR.Item("tb1_NENDO"))

                    ' OUTCNT is incremented before use. If it starts at 0, the first row is
                    ' written to column 1.
                    OUTCNT = OUTCNT + 1

                    'ＥＲＲＯＲ格納場所拡張
                    ReDim Preserve HJERRW(400, OUTCNT)

                    '年度
                    HJERRW(0, OUTCNT) = CStr(DR.Item("tb1_NENDO"))

                    '月
                    If Not IsDBNull(DR.Item("tb1_TUKI")) Then
                        ' A null month is stored as an empty string rather than passed to CStr.
                        HJERRW(1, OUTCNT) = CStr(DR.Item("tb1_TUKI"))
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    '都道府県番号
                    HJERRW(2, OUTCNT) = CStr(DR.Item("tb1_TCD"))
                    '報告対象コード
                    HJERRW(3, OUTCNT) = CStr(DR.Item("tb1_HCD"))


                    ' Fixed values that are the same for every row this method writes.
                    HJERRW(4, OUTCNT) = "98"
                    HJERRW(5, OUTCNT) = "様式第１"

                    'チェック名称

                    HJERRW(6, OUTCNT) = "EH01K01"

                    'チェック内容
                    HJERRW(86, OUTCNT) = Val(DR.Item("tb1_H0022") + 0).ToString("#,0")
                    ' The recomputed value is H0021 divided by 12, truncated and formatted. For
                    ' example, 2405 / 12 = 200.41 becomes "200".
                    HJERRW(166, OUTCNT) = Math.Truncate(Val(DR.Item("tb1_H0021")) / 12 + 0).ToString("#,0")
                    ' The raw H0022 is compared with the formatted string, not with a number. With
                    ' H0021 = 2400 and H0022 = 200, both sides are 200, so the result is ○.
                    HJERRW(246, OUTCNT) = If(DR.Item("tb1_H0022") = Math.Truncate(Val(DR.Item("tb1_H0021")) / 12 + 0).ToString("#,0"), "○", "×")
                    '----------
                    HJERRW(7, OUTCNT) = "EH01K02"

                    'チェック内容
                    HJERRW(87, OUTCNT) = Val(DR.Item("tb1_H0053") + 0).ToString("#,0")
                    ' Every check uses the same layout: code at index n, reported value at n+80,
                    ' recomputed value at n+160, verdict at n+240. Here n is 7, giving 87, 167 and
                    ' 247.
                    HJERRW(167, OUTCNT) = Val(DR.Item("tb1_H0051") + DR.Item("tb1_H0052") + 0).ToString("#,0")
                    ' The verdict compares unformatted sums, so display formatting does not affect
                    ' ○ or ×.
                    HJERRW(247, OUTCNT) = If(DR.Item("tb1_H0053") + 0 = DR.Item("tb1_H0051") + DR.Item("tb1_H0052") + 0, "○", "×")
                    '----------

                    HJERRW(8, OUTCNT) = "EH01K03"

                    'チェック内容
                    HJERRW(88, OUTCNT) = Val(DR.Item("tb1_H0061") + 0).ToString("#,0")
                    ' The pattern is first field = second + fourth − fifth. For example, H0062 =
                    ' 100, H0064 = 30 and H0065 = 20 gives 110, which must equal H0061.
                    HJERRW(168, OUTCNT) = Val(DR.Item("tb1_H0062") + DR.Item("tb1_H0064") - DR.Item("tb1_H0065") + 0).ToString("#,0")
                    HJERRW(248, OUTCNT) = If(DR.Item("tb1_H0061") + 0 = DR.Item("tb1_H0062") + DR.Item("tb1_H0064") - DR.Item("tb1_H0065") + 0, "○", "×")

                    '----------
                    HJERRW(9, OUTCNT) = "EH01K04"

                    'チェック内容
                    HJERRW(89, OUTCNT) = Val(DR.Item("tb1_H0081") + 0).ToString("#,0")
                    ' Same add-and-subtract pattern, applied to the H008x fields.
                    HJERRW(169, OUTCNT) = Val(DR.Item("tb1_H0082") + DR.Item("tb1_H0084") - DR.Item("tb1_H0085") + 0).ToString("#,0")
                    HJERRW(249, OUTCNT) = If(DR.Item("tb1_H0081") + 0 = DR.Item("tb1_H0082") + DR.Item("tb1_H0084") - DR.Item("tb1_H0085") + 0, "○", "×")

                    '----------
                    HJERRW(10, OUTCNT) = "EH01K05"

                    'チェック内容
                    HJERRW(90, OUTCNT) = Val(DR.Item("tb1_H0081") + 0).ToString("#,0")
                    ' H0081 must equal the sum of the first-digit fields of the H009x, H014x,
                    ' H012x and H017x groups.
                    HJERRW(170, OUTCNT) = Val(DR.Item("tb1_H0091") + DR.Item("tb1_H0141") + DR.Item("tb1_H0121") + DR.Item("tb1_H0171") + 0).ToString("#,0")
                    HJERRW(250, OUTCNT) = If(DR.Item("tb1_H0081") + 0 = DR.Item("tb1_H0091") + DR.Item("tb1_H0141") + DR.Item("tb1_H0121") + DR.Item("tb1_H0171") + 0, "○", "×")

                    '----------
                    HJERRW(11, OUTCNT) = "EH01K06"

                    'チェック内容
                    HJERRW(91, OUTCNT) = Val(DR.Item("tb1_H0082") + 0).ToString("#,0")
                    ' Same four-group sum as the previous check, but using the second-digit fields
                    ' and compared with H0082.
                    HJERRW(171, OUTCNT) = Val(DR.Item("tb1_H0092") + DR.Item("tb1_H0142") + DR.Item("tb1_H0122") + DR.Item("tb1_H0172") + 0).ToString("#,0")
                    HJERRW(251, OUTCNT) = If(DR.Item("tb1_H0082") + 0 = DR.Item("tb1_H0092") + DR.Item("tb1_H0142") + DR.Item("tb1_H0122") + DR.Item("tb1_H0172") + 0, "○", "×")

                    '----------
                    HJERRW(12, OUTCNT) = "EH01K07"

                    'チェック内容
                    HJERRW(92, OUTCNT) = Val(DR.Item("tb1_H0083") + 0).ToString("#,0")
                    ' Same four-group sum, using the third-digit fields and compared with H0083.
                    HJERRW(172, OUTCNT) = Val(DR.Item("tb1_H0093") + DR.Item("tb1_H0143") + DR.Item("tb1_H0123") + DR.Item("tb1_H0173") + 0).ToString("#,0")
                    HJERRW(252, OUTCNT) = If(DR.Item("tb1_H0083") + 0 = DR.Item("tb1_H0093") + DR.Item("tb1_H0143") + DR.Item("tb1_H0123") + DR.Item("tb1_H0173") + 0, "○", "×")

                    '----------
                    HJERRW(13, OUTCNT) = "EH01K08"

                    'チェック内容
                    HJERRW(93, OUTCNT) = Val(DR.Item("tb1_H0091") + 0).ToString("#,0")
                    ' Same add-and-subtract pattern, applied to the H009x fields.
                    HJERRW(173, OUTCNT) = Val(DR.Item("tb1_H0092") + DR.Item("tb1_H0094") - DR.Item("tb1_H0095") + 0).ToString("#,0")
                    HJERRW(253, OUTCNT) = If(DR.Item("tb1_H0091") + 0 = DR.Item("tb1_H0092") + DR.Item("tb1_H0094") - DR.Item("tb1_H0095") + 0, "○", "×")

                    '----------


                    HJERRW(14, OUTCNT) = "EH01K10"

                    'チェック内容
                    HJERRW(94, OUTCNT) = Val(DR.Item("tb1_H0121") + 0).ToString("#,0")
                    ' The array indices run consecutively (14, 94, 174, 254) whatever number the
                    ' check code carries.
                    HJERRW(174, OUTCNT) = Val(DR.Item("tb1_H0122") + DR.Item("tb1_H0124") - DR.Item("tb1_H0125") + 0).ToString("#,0")
                    HJERRW(254, OUTCNT) = If(DR.Item("tb1_H0121") + 0 = DR.Item("tb1_H0122") + DR.Item("tb1_H0124") - DR.Item("tb1_H0125") + 0, "○", "×")

                    '----------




                    HJERRW(15, OUTCNT) = "EH01K11"

                    'チェック内容
                    HJERRW(95, OUTCNT) = Val(DR.Item("tb1_H0111") + 0).ToString("#,0")
                    ' Same divide-by-12 and truncate rule as the first check, applied to H0101_A.
                    HJERRW(175, OUTCNT) = Math.Truncate(Val(DR.Item("tb1_H0101_A")) / 12 + 0).ToString("#,0")
                    ' As in the first check, H0111 is compared with the formatted string.
                    HJERRW(255, OUTCNT) = If(DR.Item("tb1_H0111") + 0 = Math.Truncate(Val(DR.Item("tb1_H0101_A")) / 12 + 0).ToString("#,0"), "○", "×")

                    '----------
                    HJERRW(16, OUTCNT) = "EH01K12"

                    'チェック内容
                    HJERRW(96, OUTCNT) = Val(DR.Item("tb1_H0141") + 0).ToString("#,0")
                    ' Same add-and-subtract pattern, applied to the H014x fields.
                    HJERRW(176, OUTCNT) = Val(DR.Item("tb1_H0142") + DR.Item("tb1_H0144") - DR.Item("tb1_H0145") + 0).ToString("#,0")
                    HJERRW(256, OUTCNT) = If(DR.Item("tb1_H0141") + 0 = DR.Item("tb1_H0142") + DR.Item("tb1_H0144") - DR.Item("tb1_H0145") + 0, "○", "×")

                    '----------

                    HJERRW(17, OUTCNT) = "EH01K13"

                    'チェック内容
                    HJERRW(97, OUTCNT) = Val(DR.Item("tb1_H0171") + 0).ToString("#,0")
                    ' Last check. Its verdict goes to index 257, so each row fills indices 0–17,
                    ' 86–97, 166–177 and 246–257 of its column.
                    HJERRW(177, OUTCNT) = Val(DR.Item("tb1_H0172") + DR.Item("tb1_H0174") - DR.Item("tb1_H0175") + 0).ToString("#,0")
                    HJERRW(257, OUTCNT) = If(DR.Item("tb1_H0171") + 0 = DR.Item("tb1_H0172") + DR.Item("tb1_H0174") - DR.Item("tb1_H0175") + 0, "○", "×")

                    '----------

                End While


            End If

            ' Disposing here and then clearing the variable means the Finally block skips a second
            ' Dispose on the normal path.
            DR.Dispose()
            DR = Nothing

        Catch ex As Exception
            ' The method name is added to the message and the original exception is kept as the
            ' inner exception. The caller therefore gets either True or an exception.
            Throw New Exception("H01CHK4 " + ex.Message, ex)
        Finally
            ' This only fires on the exception path, because the normal path has already cleared
            ' DR.
            If Not DR Is Nothing Then
                DR.Dispose()
            End If
        End Try

        ' Reached only after the loop finishes and the reader is released.
        H01CHK4 = True

    End Function


End Class
