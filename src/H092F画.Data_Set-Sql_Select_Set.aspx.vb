' The page's partial class loads one record by joining HENY101F21 with HENY101F22 and hands each
' row to Gamen_Set, writes two updates under one transaction with a new stamp in gupdchk and
' Session("UpdChk"), and runs a check pass that marks ERR or CHK labels by day offset from gﾈﾝﾄﾞ.
' Data_Set and Data_Update each have two overloads. One opens and closes its own "kokuho"
' connection and shows errors through JMsgBox. The other works on the caller's OdbcDbIf, logs the
' error and rethrows it. The key fields gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must be set before
' Sql_Select_Set or Data_Check runs, since both read them.
Imports System.Web.UI.WebControls

Partial Public Class H092F画
    Inherits System.Web.UI.Page

    '共通クラス
    Dim guserid As String
    '業務用
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Goes into the query unquoted as integer text, and the query also requires HCD between 300
    ''' and 887, so a value outside that range returns no rows.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' In this file it is only copied into ClsCheck by Data_Check.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Used as a quoted string literal in the SELECT through the default Date-to-String conversion,
    ''' and as the base date for the 1 to 60 day offsets in Data_Check.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer           'ﾒﾆｭｰ表示制御
    Dim gikbn3 As Integer           'ﾒﾆｭｰ表示制御
    Dim gskbn1 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn2 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn3 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gchkkey As String      '排他制御用キー(年度＋月＋都道府県コード＋保険者コード)
    '共通部品

    'データセット
    Private Function Data_Set() As Boolean

        ' Starts as Nothing so the Catch can tell whether ExecuteSql2 returned a reader before it
        ' disposes one.
        Dim dr As System.Data.Odbc.OdbcDataReader = Nothing
        Dim strsql As String = ""

        Dim db As OdbcDbIf = New OdbcDbIf
        ' Stays False unless every step in the Try finishes.
        Data_Set = False

        ' Built outside the Try, so an exception here is not caught by this method's JMsgBox
        ' handler.
        strsql = Sql_Select_Set()
        Try
            db.Connect("kokuho")

            dr = db.ExecuteSql2(strsql, -1)

            ' Each row is passed to Gamen_Set in read order. With no rows the screen is left
            ' untouched, yet the method still returns True.
            If dr.HasRows Then
                While dr.Read
                    Gamen_Set(dr)
                End While
            End If

            ' Disconnect and Dispose run here on success. After an exception, the Catch closes the
            ' reader and the connection.
            db.Disconnect()
            dr.Dispose()
            Data_Set = True
        Catch ex As Exception
            ' dr is still Nothing when the connection or the query failed, so it is disposed only
            ' if it was created.
            If dr IsNot Nothing Then dr.Dispose()
            db.Disconnect()
            ' The error is shown to the user and the method returns False instead of throwing.
            JMsgBox("Data_Set", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Uses a connection that the caller already opened and never connects or disconnects it, so
    ''' the caller owns the connection's lifetime.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        Dim dr As System.Data.Odbc.OdbcDataReader = Nothing
        Dim strsql As String = ""

        Data_Set = False

        Dim strFunc As String
        ' The method name is captured for the error log line written in the Catch.
        strFunc = System.Reflection.MethodBase.GetCurrentMethod().Name


        strsql = Sql_Select_Set()
        Try

            dr = db.ExecuteSql2(strsql, -1)

            If dr.HasRows Then
                While dr.Read
                    Gamen_Set(dr)
                End While
            End If
            ' On success only the reader is released here, and db stays open for the caller.
            dr.Dispose()
            Data_Set = True
        Catch ex As Exception

            Dim ipaddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim browser As String = Request.Browser.Browser + Request.Browser.Version
            ' The log line holds the client address, browser name and version, user id, page name,
            ' method name, exception source and message.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipaddress, browser, guserid, "H092F画", strFunc, ex.Source, ex.Message))

            If dr IsNot Nothing Then dr.Dispose()
            ' Rethrown so the caller, which owns db, can decide on rollback and messaging.
            Throw ex
        End Try

    End Function
    '更新
    Private Function Data_Update() As Boolean

        Dim strsql As String = ""
        Dim db As OdbcDbIf = New OdbcDbIf
        ' Becomes True only once Connect has returned, so a failed Connect skips both rollback and
        ' disconnect in the Catch.
        Dim TransFlg As Boolean = False
        Data_Update = False

        Dim dtNow As DateTime = DateTime.Now
        ' "yyyy/MM/dd HH:mm:ss" is 19 characters, and the millisecond is appended padded to three
        ' digits. The cut to 20 therefore keeps only its first digit, the tenths of a second: 7 and
        ' 70 milliseconds add "0", 789 adds "7".
        gupdchk(0) = dtNow.ToString("yyyy/MM/dd HH:mm:ss") & dtNow.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            db.Connect("kokuho")

            TransFlg = True
            ' Both updates below run inside this transaction, so either both are committed or
            ' neither is.
            db.BeginTransaction()

            strsql = Sql_Update_Set_01()
            '更新
            If db.ExecuteSql5(strsql, -1) = 0 Then
                ' Zero affected rows is treated as the row having changed under another user. The
                ' message tells the user to return to the menu, and the throw leads to rollback.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' Runs only after the first update touched at least one row, and it is held to the
            ' same zero-rows rule.
            strsql = Sql_Update_Set_02()
            '更新
            If db.ExecuteSql5(strsql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' Commit happens before disconnect, so the disconnect never discards the committed
            ' work.
            db.CommitTransaction()
            db.Disconnect()
            '更新チェック
            gupdchk(1) = gupdchk(0)
            ' All three slots take the new stamp and the array is stored in the session, which
            ' only happens after a successful commit.
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk

            '成功
            Data_Update = True

        Catch ex As Exception

            ' Rollback and disconnect are tried only when Connect succeeded.
            If TransFlg Then
                db.RollbackTransaction()
                db.Disconnect()
            End If

            ' The error is shown and False is returned.
            JMsgBox("Data_Updatet", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Runs no Connect, BeginTransaction or Commit of its own, so the caller must open a
    ''' transaction around it and roll back on the rethrown exception.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        Dim strsql As String = ""
        Data_Update = False

        Dim strFunc As String
        strFunc = System.Reflection.MethodBase.GetCurrentMethod().Name

        Dim dtNow As DateTime = DateTime.Now
        ' Same 20-character stamp as the other overload: 19 characters of date and time plus the
        ' first digit of the three-digit millisecond.
        gupdchk(0) = dtNow.ToString("yyyy/MM/dd HH:mm:ss") & dtNow.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            strsql = Sql_Update_Set_01()
            '更新
            If db.ExecuteSql5(strsql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            strsql = Sql_Update_Set_02()
            '更新
            If db.ExecuteSql5(strsql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            '更新チェック
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk

            '成功
            Data_Update = True

        Catch ex As Exception
            Dim ipaddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim browser As String = Request.Browser.Browser + Request.Browser.Version
            ' The log format is the same as in the Data_Set overload that takes a connection.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipaddress, browser, guserid, "H092F画", strFunc, ex.Source, ex.Message))
            ' No rollback happens here; that is left to the caller.
            Throw ex
        End Try

    End Function

    'チェック
    Private Function Data_Check() As Boolean

        Data_Check = False


        Dim chk As ClsCheck
        chk = New ClsCheck

        ' Open and the field copies run before the Try, so a failure there skips both the Catch
        ' and the Finally Close.
        chk.Open()
        chk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        chk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        chk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        chk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        ' ClsCheck gets the same key fields that drive the page's query.
        chk.gdiv = gdiv

        Try
            ' All 72 marker labels, 18 per group across four groups, are cleared first so marks
            ' from a previous check don't remain.
            H1010MK.Text = ""
            H1020MK.Text = ""
            H1030MK.Text = ""
            H1040MK.Text = ""
            H1050MK.Text = ""
            H1060MK.Text = ""
            H1070MK.Text = ""
            H1080MK.Text = ""
            H1090MK.Text = ""
            H1011MK.Text = ""
            H1021MK.Text = ""
            H1031MK.Text = ""
            H1041MK.Text = ""
            H1051MK.Text = ""
            H1061MK.Text = ""
            H1071MK.Text = ""
            H1081MK.Text = ""
            H1091MK.Text = ""

            H2010MK.Text = ""
            H2020MK.Text = ""
            H2030MK.Text = ""
            H2040MK.Text = ""
            H2050MK.Text = ""
            H2060MK.Text = ""
            H2070MK.Text = ""
            H2080MK.Text = ""
            H2090MK.Text = ""
            H2011MK.Text = ""
            H2021MK.Text = ""
            H2031MK.Text = ""
            H2041MK.Text = ""
            H2051MK.Text = ""
            H2061MK.Text = ""
            H2071MK.Text = ""
            H2081MK.Text = ""
            H2091MK.Text = ""

            H3010MK.Text = ""
            H3020MK.Text = ""
            H3030MK.Text = ""
            H3040MK.Text = ""
            H3050MK.Text = ""
            H3060MK.Text = ""
            H3070MK.Text = ""
            H3080MK.Text = ""
            H3090MK.Text = ""
            H3011MK.Text = ""
            H3021MK.Text = ""
            H3031MK.Text = ""
            H3041MK.Text = ""
            H3051MK.Text = ""
            H3061MK.Text = ""
            H3071MK.Text = ""
            H3081MK.Text = ""
            H3091MK.Text = ""

            H4010MK.Text = ""
            H4020MK.Text = ""
            H4030MK.Text = ""
            H4040MK.Text = ""
            H4050MK.Text = ""
            H4060MK.Text = ""
            H4070MK.Text = ""
            H4080MK.Text = ""
            H4090MK.Text = ""
            H4011MK.Text = ""
            H4021MK.Text = ""
            H4031MK.Text = ""
            H4041MK.Text = ""
            H4051MK.Text = ""
            H4061MK.Text = ""
            H4071MK.Text = ""
            H4081MK.Text = ""
            H4091MK.Text = ""

            Dim ed As Date
            Dim sd As Date
            Dim ErrFocus As Integer
            ' Zero means no flagged day has been found yet, and any other value is a position from
            ' 1 to 36.
            ErrFocus = 0

            '更新時
            chk.HJERR削()
            chk.HJERRW削()

            '統計処理年月の中で変更のあった年月(連続)
            chk.H092FCHK(0)

            '緊急広報
            chk.HJERR作(1)

            '処理年月（開始）の取得
            sd = gﾈﾝﾄﾞ
            '開催日から60日後を求める
            For i As Integer = 1 To 60
                ' Each offset is a day after gﾈﾝﾄﾞ, turned into text by implicit Date conversion
                ' inside the filter. Offsets 1 to 60 are all queried, but only 1–9, 16–24, 31–39
                ' and 46–54 have labels, so a hit on any other day marks nothing.
                ed = DateAdd("d", i, sd)
                'パラメータの年月の日付けのみ
                If chk.Exist(1, "EH92F01", "HJERR", "ERRCD", "正誤 = '×' And TUKI ='" & ed & "'") Then
                    ' Offsets map to label pairs by group. For example, i = 17 is the second slot
                    ' of group 2 and marks H2020MK and H2021MK.
                    Select Case i
                        Case 1 : H1010MK.Text = "ERR" : H1011MK.Text = "ERR"
                        Case 2 : H1020MK.Text = "ERR" : H1021MK.Text = "ERR"
                        Case 3 : H1030MK.Text = "ERR" : H1031MK.Text = "ERR"
                        Case 4 : H1040MK.Text = "ERR" : H1041MK.Text = "ERR"
                        Case 5 : H1050MK.Text = "ERR" : H1051MK.Text = "ERR"
                        Case 6 : H1060MK.Text = "ERR" : H1061MK.Text = "ERR"
                        Case 7 : H1070MK.Text = "ERR" : H1071MK.Text = "ERR"
                        Case 8 : H1080MK.Text = "ERR" : H1081MK.Text = "ERR"
                        Case 9 : H1090MK.Text = "ERR" : H1091MK.Text = "ERR"

                        Case 16 : H2010MK.Text = "ERR" : H2011MK.Text = "ERR"
                        Case 17 : H2020MK.Text = "ERR" : H2021MK.Text = "ERR"
                        Case 18 : H2030MK.Text = "ERR" : H2031MK.Text = "ERR"
                        Case 19 : H2040MK.Text = "ERR" : H2041MK.Text = "ERR"
                        Case 20 : H2050MK.Text = "ERR" : H2051MK.Text = "ERR"
                        Case 21 : H2060MK.Text = "ERR" : H2061MK.Text = "ERR"
                        Case 22 : H2070MK.Text = "ERR" : H2071MK.Text = "ERR"
                        Case 23 : H2080MK.Text = "ERR" : H2081MK.Text = "ERR"
                        Case 24 : H2090MK.Text = "ERR" : H2091MK.Text = "ERR"

                        Case 31 : H3010MK.Text = "ERR" : H3011MK.Text = "ERR"
                        Case 32 : H3020MK.Text = "ERR" : H3021MK.Text = "ERR"
                        Case 33 : H3030MK.Text = "ERR" : H3031MK.Text = "ERR"
                        Case 34 : H3040MK.Text = "ERR" : H3041MK.Text = "ERR"
                        Case 35 : H3050MK.Text = "ERR" : H3051MK.Text = "ERR"
                        Case 36 : H3060MK.Text = "ERR" : H3061MK.Text = "ERR"
                        Case 37 : H3070MK.Text = "ERR" : H3071MK.Text = "ERR"
                        Case 38 : H3080MK.Text = "ERR" : H3081MK.Text = "ERR"
                        Case 39 : H3090MK.Text = "ERR" : H3091MK.Text = "ERR"

                        Case 46 : H4010MK.Text = "ERR" : H4011MK.Text = "ERR"
                        Case 47 : H4020MK.Text = "ERR" : H4021MK.Text = "ERR"
                        Case 48 : H4030MK.Text = "ERR" : H4031MK.Text = "ERR"
                        Case 49 : H4040MK.Text = "ERR" : H4041MK.Text = "ERR"
                        Case 50 : H4050MK.Text = "ERR" : H4051MK.Text = "ERR"
                        Case 51 : H4060MK.Text = "ERR" : H4061MK.Text = "ERR"
                        Case 52 : H4070MK.Text = "ERR" : H4071MK.Text = "ERR"
                        Case 53 : H4080MK.Text = "ERR" : H4081MK.Text = "ERR"
                        Case 54 : H4090MK.Text = "ERR" : H4091MK.Text = "ERR"

                    End Select

                    ' Maps the four offset ranges onto positions 1 to 36 in sequence: 1–9 to 1–9,
                    ' 16–24 to 10–18, 31–39 to 19–27 and 46–54 to 28–36. For example, i = 33 gives
                    ' 33 − 12 = 21. Only the first mapped hit is kept.
                    If ErrFocus = 0 Then
                        If i >= 1 And i <= 9 Then
                            ErrFocus = i
                        End If
                        If i >= 16 And i <= 24 Then
                            ErrFocus = i - 6
                        End If
                        If i >= 31 And i <= 39 Then
                            ErrFocus = i - 12
                        End If
                        If i >= 46 And i <= 54 Then
                            ErrFocus = i - 18
                        End If
                    End If
                End If
            Next

            '処理年月（開始）の取得
            sd = gﾈﾝﾄﾞ
            '開催日から60日後を求める
            For i As Integer = 1 To 60
                ' This second pass covers the '△' rows. Because it runs after the '×' pass, a day
                ' matching both ends up showing CHK.
                ed = DateAdd("d", i, sd)
                'パラメータの年月の日付けのみ
                If chk.Exist(1, "EH92F01", "HJERR", "ERRCD", "正誤 = '△' And TUKI ='" & ed & "'") Then
                    Select Case i
                        Case 1 : H1010MK.Text = "CHK" : H1011MK.Text = "CHK"
                        Case 2 : H1020MK.Text = "CHK" : H1021MK.Text = "CHK"
                        Case 3 : H1030MK.Text = "CHK" : H1031MK.Text = "CHK"
                        Case 4 : H1040MK.Text = "CHK" : H1041MK.Text = "CHK"
                        Case 5 : H1050MK.Text = "CHK" : H1051MK.Text = "CHK"
                        Case 6 : H1060MK.Text = "CHK" : H1061MK.Text = "CHK"
                        Case 7 : H1070MK.Text = "CHK" : H1071MK.Text = "CHK"
                        Case 8 : H1080MK.Text = "CHK" : H1081MK.Text = "CHK"
                        Case 9 : H1090MK.Text = "CHK" : H1091MK.Text = "CHK"

                        Case 16 : H2010MK.Text = "CHK" : H2011MK.Text = "CHK"
                        Case 17 : H2020MK.Text = "CHK" : H2021MK.Text = "CHK"
                        Case 18 : H2030MK.Text = "CHK" : H2031MK.Text = "CHK"
                        Case 19 : H2040MK.Text = "CHK" : H2041MK.Text = "CHK"
                        Case 20 : H2050MK.Text = "CHK" : H2051MK.Text = "CHK"
                        Case 21 : H2060MK.Text = "CHK" : H2061MK.Text = "CHK"
                        Case 22 : H2070MK.Text = "CHK" : H2071MK.Text = "CHK"
                        Case 23 : H2080MK.Text = "CHK" : H2081MK.Text = "CHK"
                        Case 24 : H2090MK.Text = "CHK" : H2091MK.Text = "CHK"

                        Case 31 : H3010MK.Text = "CHK" : H3011MK.Text = "CHK"
                        Case 32 : H3020MK.Text = "CHK" : H3021MK.Text = "CHK"
                        Case 33 : H3030MK.Text = "CHK" : H3031MK.Text = "CHK"
                        Case 34 : H3040MK.Text = "CHK" : H3041MK.Text = "CHK"
                        Case 35 : H3050MK.Text = "CHK" : H3051MK.Text = "CHK"
                        Case 36 : H3060MK.Text = "CHK" : H3061MK.Text = "CHK"
                        Case 37 : H3070MK.Text = "CHK" : H3071MK.Text = "CHK"
                        Case 38 : H3080MK.Text = "CHK" : H3081MK.Text = "CHK"
                        Case 39 : H3090MK.Text = "CHK" : H3091MK.Text = "CHK"

                        Case 46 : H4010MK.Text = "CHK" : H4011MK.Text = "CHK"
                        Case 47 : H4020MK.Text = "CHK" : H4021MK.Text = "CHK"
                        Case 48 : H4030MK.Text = "CHK" : H4031MK.Text = "CHK"
                        Case 49 : H4040MK.Text = "CHK" : H4041MK.Text = "CHK"
                        Case 50 : H4050MK.Text = "CHK" : H4051MK.Text = "CHK"
                        Case 51 : H4060MK.Text = "CHK" : H4061MK.Text = "CHK"
                        Case 52 : H4070MK.Text = "CHK" : H4071MK.Text = "CHK"
                        Case 53 : H4080MK.Text = "CHK" : H4081MK.Text = "CHK"
                        Case 54 : H4090MK.Text = "CHK" : H4091MK.Text = "CHK"

                    End Select
                    ' ErrFocus is not reset between the passes, so a position found in the '×'
                    ' pass stays even when this pass hits an earlier day.
                    If ErrFocus = 0 Then
                        If i >= 1 And i <= 9 Then
                            ErrFocus = i
                        End If
                        If i >= 16 And i <= 24 Then
                            ErrFocus = i - 6
                        End If
                        If i >= 31 And i <= 39 Then
                            ErrFocus = i - 12
                        End If
                        If i >= 46 And i <= 54 Then
                            ErrFocus = i - 18
                        End If
                    End If
                End If
            Next


            If Not ErrFocus = 0 Then
                '最初にエラーのあったコントロールにフォーカス
                Dim ctl As TextBox = CType(Page.FindControl("H0011" + ErrFocus.ToString("00")), TextBox)
                ' If no control has that name, ctl is Nothing and Focus throws, which the Catch
                ' reports through JMsgBox.
                ctl.Focus()
            End If

            ' Set before pm is stored in Session("Param"), and that store happens before the print
            ' window for P=ERR1 is opened.
            pm.gikbn1 = 1

            Session("Param") = pm
            '発生したエラーを印刷します
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")


            '成功
            Data_Check = True

        Catch ex As Exception

            JMsgBox("Data_Check", ex.Message)

        Finally
            ' Runs on both success and failure, so the ClsCheck opened above is always closed once
            ' the Try is entered.
            chk.Close()
        End Try

    End Function


    'データセット用SQL
    Private Function Sql_Select_Set() As String

        Dim strsql As String = ""

        ' Every column is aliased with a tb1_ or tb2_ prefix so that columns with the same name in
        ' the two tables, such as UPDCHK, stay apart.
        strsql = "select "
        strsql = strsql & " tb1.DIV as tb1_DIV"
        strsql = strsql & ",tb1.NENDO as tb1_NENDO"
        strsql = strsql & ",tb1.TCD as tb1_TCD"
        strsql = strsql & ",tb1.HCD as tb1_HCD"
        strsql = strsql & ",tb1.H0011 as tb1_H0011"
        strsql = strsql & ",tb1.H0012 as tb1_H0012"
        strsql = strsql & ",tb1.H0014 as tb1_H0014"
        strsql = strsql & ",tb1.H0015 as tb1_H0015"
        strsql = strsql & ",tb1.H0016 as tb1_H0016"
        strsql = strsql & ",tb1.H0010 as tb1_H0010"
        strsql = strsql & ",tb1.H0013 as tb1_H0013"
        strsql = strsql & ",tb1.H0017 as tb1_H0017"
        strsql = strsql & ",tb1.H0018 as tb1_H0018"
        strsql = strsql & ",tb1.H0019 as tb1_H0019"
        strsql = strsql & ",tb1.H0001 as tb1_H0001"
        ' tb2 columns come from the left-joined table and are NULL when HENY101F22 has no matching
        ' row.
        strsql = strsql & ",tb2.H0151 as tb2_H0151"
        strsql = strsql & ",tb2.H1141 as tb2_H1141"
        strsql = strsql & ",tb2.H1142 as tb2_H1142"
        strsql = strsql & ",tb2.H1143 as tb2_H1143"
        strsql = strsql & ",tb2.H1144 as tb2_H1144"
        strsql = strsql & ",tb2.H1145 as tb2_H1145"
        strsql = strsql & ",tb2.H1146 as tb2_H1146"
        strsql = strsql & ",tb2.H1148 as tb2_H1148"
        strsql = strsql & ",tb2.H1149 as tb2_H1149"
        strsql = strsql & ",tb2.H2141 as tb2_H2141"
        strsql = strsql & ",tb2.H2142 as tb2_H2142"
        strsql = strsql & ",tb2.H2143 as tb2_H2143"
        strsql = strsql & ",tb2.H2144 as tb2_H2144"
        strsql = strsql & ",tb2.H2145 as tb2_H2145"
        strsql = strsql & ",tb2.H2146 as tb2_H2146"
        strsql = strsql & ",tb2.H2148 as tb2_H2148"
        strsql = strsql & ",tb2.H2149 as tb2_H2149"
        strsql = strsql & ",tb2.H3141 as tb2_H3141"
        strsql = strsql & ",tb2.H3142 as tb2_H3142"
        strsql = strsql & ",tb2.H3143 as tb2_H3143"
        strsql = strsql & ",tb2.H3144 as tb2_H3144"
        strsql = strsql & ",tb2.H3145 as tb2_H3145"
        strsql = strsql & ",tb2.H3148 as tb2_H3148"
        strsql = strsql & ",tb2.H3149 as tb2_H3149"
        strsql = strsql & ",tb2.H4141 as tb2_H4141"
        strsql = strsql & ",tb2.H4142 as tb2_H4142"
        strsql = strsql & ",tb2.H4143 as tb2_H4143"
        strsql = strsql & ",tb2.H4144 as tb2_H4144"
        strsql = strsql & ",tb2.H4145 as tb2_H4145"
        strsql = strsql & ",tb2.H4148 as tb2_H4148"
        strsql = strsql & ",tb2.H4149 as tb2_H4149"
        ' Both tables' UPDCHK values are read back with the data.
        strsql = strsql & ",tb1.UPDCHK as tb1_UPDCHK"
        strsql = strsql & ",tb2.UPDCHK as tb2_UPDCHK"

        strsql = strsql & " from HENY101F21 as tb1"
        ' The left join keeps the HENY101F21 row even when HENY101F22 has no row with the same
        ' NENDO, TCD and HCD.
        strsql = strsql & " left join HENY101F22 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' For example, prefecture 13 and insurer 301 give "tb1.TCD = 13 and tb1.HCD = 301 and
        ' tb1.HCD between 300 and 887". Insurer 250 matches nothing, so Data_Set finds no rows and
        ' sets nothing.
        strsql = strsql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
        "   and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
        "  and   tb1.HCD between 300 and 887"

        ' The trailing semicolon is part of the text passed to ExecuteSql2.
        strsql = strsql & ";"
        Sql_Select_Set = strsql

    End Function

End Class
