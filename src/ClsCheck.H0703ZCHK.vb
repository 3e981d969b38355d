' Reads rows of HENY08031A for the year in gﾈﾝﾄﾞ and the TCD in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, and appends one
' column per row to the shared two-dimensional array HJERRW, advancing the shared counter OUTCNT.
' The caller's g選択 chooses which HCD values qualify, and HCD must also fall between 300 and 887
' inclusive. For each of nine items, the row gets a code when the item's text is non-empty, the
' raw text, an empty note, and a ○/△ mark from three numeric fields. Any failure is rethrown with
' the method name prefixed.
Imports System.Data.Odbc
Imports System.Web
Partial Public Class ClsCheck

#Region "H0703ZCHK"
    ''' <summary>
    ''' The method only returns normally with True. Every failure leaves by exception, so the False
    ''' set below is never what a caller receives.
    ''' </summary>
    Public Function H0703ZCHK(ByVal g選択 As Integer) As Boolean
        '--------------------[ヘッダB]--------------------
        'プログラム名          : H0703ZCHK
        '機能                  : チェック（H0703z）
        '戻り値                : True  :  正常    False:  異常
        '--------------------------------------------------

        '共通I/Fメモリ宣言
        Dim wRec As OdbcDataReader = Nothing    'データリーダーオブジェクト

        Dim SQLStr As String = ""

        Dim wYear As Date

        SQLStr = "SELECT "
        SQLStr = SQLStr & " tb1.NENDO As tb1_NENDO"
        SQLStr = SQLStr & ", tb1.TUKI As tb1_TUKI"
        SQLStr = SQLStr & ", tb1.TCD As tb1_TCD"
        SQLStr = SQLStr & ", tb1.HCD As tb1_HCD"
        SQLStr = SQLStr & ", tb1.H204001 As tb1_H204001"
        SQLStr = SQLStr & ", tb1.H204401 As tb1_H204401"
        SQLStr = SQLStr & ", tb1.H204801 As tb1_H204801"
        SQLStr = SQLStr & ", tb1.H204901 As tb1_H204901"
        SQLStr = SQLStr & ", tb1.H204002 As tb1_H204002"
        SQLStr = SQLStr & ", tb1.H204402 As tb1_H204402"
        SQLStr = SQLStr & ", tb1.H204802 As tb1_H204802"
        SQLStr = SQLStr & ", tb1.H204902 As tb1_H204902"
        SQLStr = SQLStr & ", tb1.H204003 As tb1_H204003"
        SQLStr = SQLStr & ", tb1.H204403 As tb1_H204403"
        SQLStr = SQLStr & ", tb1.H204803 As tb1_H204803"
        SQLStr = SQLStr & ", tb1.H204903 As tb1_H204903"
        SQLStr = SQLStr & ", tb1.H204004 As tb1_H204004"
        SQLStr = SQLStr & ", tb1.H204404 As tb1_H204404"
        SQLStr = SQLStr & ", tb1.H204804 As tb1_H204804"
        SQLStr = SQLStr & ", tb1.H204904 As tb1_H204904"
        SQLStr = SQLStr & ", tb1.H204005 As tb1_H204005"
        SQLStr = SQLStr & ", tb1.H204405 As tb1_H204405"
        SQLStr = SQLStr & ", tb1.H204805 As tb1_H204805"
        SQLStr = SQLStr & ", tb1.H204905 As tb1_H204905"
        SQLStr = SQLStr & ", tb1.H204006 As tb1_H204006"
        SQLStr = SQLStr & ", tb1.H204406 As tb1_H204406"
        SQLStr = SQLStr & ", tb1.H204806 As tb1_H204806"
        SQLStr = SQLStr & ", tb1.H204906 As tb1_H204906"
        SQLStr = SQLStr & ", tb1.H204007 As tb1_H204007"
        SQLStr = SQLStr & ", tb1.H204407 As tb1_H204407"
        SQLStr = SQLStr & ", tb1.H204807 As tb1_H204807"
        SQLStr = SQLStr & ", tb1.H204907 As tb1_H204907"
        SQLStr = SQLStr & ", tb1.H204008 As tb1_H204008"
        SQLStr = SQLStr & ", tb1.H204408 As tb1_H204408"
        SQLStr = SQLStr & ", tb1.H204808 As tb1_H204808"
        SQLStr = SQLStr & ", tb1.H204908 As tb1_H204908"
        SQLStr = SQLStr & ", tb1.H204009 As tb1_H204009"
        SQLStr = SQLStr & ", tb1.H204409 As tb1_H204409"
        SQLStr = SQLStr & ", tb1.H204809 As tb1_H204809"
        SQLStr = SQLStr & ", tb1.H204909 As tb1_H204909"
        SQLStr = SQLStr & " FROM HENY08031A As tb1 "
        ' NENDO is compared as a quoted string, while TCD and HCD are compared as unquoted
        ' numbers.
        SQLStr = SQLStr & " where tb1.NENDO='" & gﾈﾝﾄﾞ & "'"
        SQLStr = SQLStr & " AND tb1.TCD=" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' g選択 is written into the SQL as a literal, and AND binds tighter than OR. With 0 the
        ' filter becomes (HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ AND 0=0) OR (subquery=1 AND 0=1), so only that one
        ' HCD is kept. With 1 the first branch fails, and rows are kept where the 保険者マスタ SEL for
        ' the same TCD/HCD is 1. Any other value matches no rows.
        SQLStr = SQLStr & " AND ((tb1.HCD=" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " AND " & g選択 & "=0 OR (select SEL from 保険者マスタ where TCD=tb1.TCD AND HCD=tb1.HCD)=1 AND " & g選択 & "=1))"
        SQLStr = SQLStr & " AND tb1.HCD between 300 AND 887 "

        H0703ZCHK = False

        Try
            wRec = dbj.ExecuteSql2(SQLStr)

            ' With no rows, HJERRW and OUTCNT are left exactly as they were on entry.
            If wRec.HasRows Then
                Do Until wRec.Read = False
                    ' NENDO must convert to a Date; otherwise CDate throws and the whole check
                    ' fails through the Catch.
                    wYear = CDate(wRec("tb1_NENDO"))
                    ' OUTCNT is incremented before use, so it is the new column index. For
                    ' example, entering with 3 and reading two rows fills columns 4 and 5.
                    OUTCNT = OUTCNT + 1
                    ' ReDim Preserve may only resize the last dimension, so the first stays at
                    ' slots 0..400 while each row adds a column and keeps earlier ones.
                    ReDim Preserve HJERRW(400, OUTCNT)
                    HJERRW(0, OUTCNT) = wRec("tb1_NENDO")
                    ' A null TUKI is stored as an empty string rather than DBNull.
                    If IsDBNull(wRec("tb1_TUKI")) <> True Then
                        HJERRW(1, OUTCNT) = wRec("tb1_TUKI")
                    Else
                        HJERRW(1, OUTCNT) = ""
                    End If
                    HJERRW(2, OUTCNT) = wRec("tb1_TCD")
                    HJERRW(3, OUTCNT) = wRec("tb1_HCD")
                    ' Slots 4 and 5 hold the same fixed values on every row this method writes.
                    HJERRW(4, OUTCNT) = 25
                    HJERRW(5, OUTCNT) = "様式第７－３（続紙）"

                    ' Item n (1–9) fills slot 5+n with code EH0760n, 85+n with the raw text, 165+n
                    ' with an empty string, and 245+n with the mark. For item 3 these are 8, 88,
                    ' 168 and 248.
                    HJERRW(6, OUTCNT) = If(wRec("tb1_H204001") = "", "", "EH07601")
                    HJERRW(86, OUTCNT) = wRec("tb1_H204001")
                    HJERRW(166, OUTCNT) = ""
                    ' ○ is stored when any of the three numeric fields is nonzero, △ when all
                    ' three are zero. VB's Or evaluates all three comparisons.
                    HJERRW(246, OUTCNT) = If(wRec("tb1_H204401") <> 0 Or wRec("tb1_H204801") <> 0 Or wRec("tb1_H204901") <> 0, "○", "△") 'IF(OR(OR(AT6<>0,AX6<>0),BB6<>0),"○","△")
                    HJERRW(7, OUTCNT) = If(wRec("tb1_H204002") = "", "", "EH07602")
                    HJERRW(87, OUTCNT) = wRec("tb1_H204002")
                    HJERRW(167, OUTCNT) = ""
                    HJERRW(247, OUTCNT) = If(wRec("tb1_H204402") <> 0 Or wRec("tb1_H204802") <> 0 Or wRec("tb1_H204902") <> 0, "○", "△") 'IF(OR(OR(AT6<>0,AX6<>0),BB6<>0),"○","△")

                    ' Same layout for item 3: slots 8, 88, 168, 248.
                    HJERRW(8, OUTCNT) = If(wRec("tb1_H204003") = "", "", "EH07603")
                    HJERRW(88, OUTCNT) = wRec("tb1_H204003")
                    HJERRW(168, OUTCNT) = ""
                    HJERRW(248, OUTCNT) = If(wRec("tb1_H204403") <> 0 Or wRec("tb1_H204803") <> 0 Or wRec("tb1_H204903") <> 0, "○", "△") 'IF(OR(OR(AT6<>0,AX6<>0),BB6<>0),"○","△")
                    HJERRW(9, OUTCNT) = If(wRec("tb1_H204004") = "", "", "EH07604")
                    HJERRW(89, OUTCNT) = wRec("tb1_H204004")
                    HJERRW(169, OUTCNT) = ""
                    HJERRW(249, OUTCNT) = If(wRec("tb1_H204404") <> 0 Or wRec("tb1_H204804") <> 0 Or wRec("tb1_H204904") <> 0, "○", "△") 'IF(OR(OR(AT6<>0,AX6<>0),BB6<>0),"○","△")

                    ' Same layout for item 5: slots 10, 90, 170, 250.
                    HJERRW(10, OUTCNT) = If(wRec("tb1_H204005") = "", "", "EH07605")
                    HJERRW(90, OUTCNT) = wRec("tb1_H204005")
                    HJERRW(170, OUTCNT) = ""
                    HJERRW(250, OUTCNT) = If(wRec("tb1_H204405") <> 0 Or wRec("tb1_H204805") <> 0 Or wRec("tb1_H204905") <> 0, "○", "△") 'IF(OR(OR(AT6<>0,AX6<>0),BB6<>0),"○","△")
                    HJERRW(11, OUTCNT) = If(wRec("tb1_H204006") = "", "", "EH07606")
                    HJERRW(91, OUTCNT) = wRec("tb1_H204006")
                    HJERRW(171, OUTCNT) = ""
                    HJERRW(251, OUTCNT) = If(wRec("tb1_H204406") <> 0 Or wRec("tb1_H204806") <> 0 Or wRec("tb1_H204906") <> 0, "○", "△") 'IF(OR(OR(AT6<>0,AX6<>0),BB6<>0),"○","△")

                    ' Same layout for item 7: slots 12, 92, 172, 252.
                    HJERRW(12, OUTCNT) = If(wRec("tb1_H204007") = "", "", "EH07607")
                    HJERRW(92, OUTCNT) = wRec("tb1_H204007")
                    HJERRW(172, OUTCNT) = ""
                    HJERRW(252, OUTCNT) = If(wRec("tb1_H204407") <> 0 Or wRec("tb1_H204807") <> 0 Or wRec("tb1_H204907") <> 0, "○", "△") 'IF(OR(OR(AT6<>0,AX6<>0),BB6<>0),"○","△")
                    HJERRW(13, OUTCNT) = If(wRec("tb1_H204008") = "", "", "EH07608")
                    HJERRW(93, OUTCNT) = wRec("tb1_H204008")
                    HJERRW(173, OUTCNT) = ""
                    HJERRW(253, OUTCNT) = If(wRec("tb1_H204408") <> 0 Or wRec("tb1_H204808") <> 0 Or wRec("tb1_H204908") <> 0, "○", "△") 'IF(OR(OR(AT6<>0,AX6<>0),BB6<>0),"○","△")

                    ' Item 9 is the last, ending at slots 14, 94, 174 and 254.
                    HJERRW(14, OUTCNT) = If(wRec("tb1_H204009") = "", "", "EH07609")
                    HJERRW(94, OUTCNT) = wRec("tb1_H204009")
                    HJERRW(174, OUTCNT) = ""
                    HJERRW(254, OUTCNT) = If(wRec("tb1_H204409") <> 0 Or wRec("tb1_H204809") <> 0 Or wRec("tb1_H204909") <> 0, "○", "△") 'IF(OR(OR(AT6<>0,AX6<>0),BB6<>0),"○","△")

                Loop

            End If

            ' Setting the reference to Nothing after disposing keeps the Finally block from
            ' disposing the reader a second time.
            wRec.Dispose()
            wRec = Nothing

        Catch ex As Exception
            ' The original exception is kept as the inner exception, and the method name is
            ' prefixed to the message.
            Throw New Exception("H0703ZCHK " & ex.Message, ex)
        Finally
            ' On an exception after the reader was opened, this is the only place it gets
            ' disposed.
            If wRec IsNot Nothing Then
                wRec.Dispose()
            End If
        End Try
        '終了処理
        H0703ZCHK = True

    End Function
#End Region

End Class
