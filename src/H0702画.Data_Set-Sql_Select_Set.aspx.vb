' Loads one record for this screen from two tables joined on NENDO, TCD and HCD, shows it through
' Gamen_Set, writes changes back with two update statements, and runs an input check that marks
' error labels and opens an error print window. Data_Set and Data_Update each come in two forms.
' The parameterless form opens its own connection (and, for the update, its own transaction) and
' reports failures with JMsgBox. The form taking an OdbcDbIf uses the caller's connection, logs
' failures through cm.LogWrite and rethrows, leaving commit, rollback and disconnect to the
' caller. The gupdchk array is stamped before the update statements are built and is written back
' to Session("UpdChk") only after both statements change at least one row.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data.Odbc
Imports System.Reflection
Partial Public Class H0702画
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' データの取得
    ''' </summary>
    Private Function Data_Set() As Boolean
        ' The reader starts as Nothing so the Catch block can tell whether the query ran far
        ' enough to open one before it disposes it.
        Dim OdbcReader As OdbcDataReader = Nothing  'MsSqlDataReader
        Dim strSQL As String = ""
        Dim dbIf As New OdbcDbIf
        Dim blnRtn As Boolean = False
        ' The SQL is built outside the Try, so an exception raised while building it is not caught
        ' here and goes to the caller.
        strSQL = Sql_Select_Set()
        Try
            ' This overload owns the connection from here until Disconnect, in both the success
            ' path and the error path.
            dbIf.Connect("kokuho")
            ' The same -1 second argument is passed to every ExecuteSql2 and ExecuteSql5 call in
            ' this class.
            OdbcReader = dbIf.ExecuteSql2(strSQL, -1)
            ' Only the first row is passed to Gamen_Set. When nothing matches, the screen controls
            ' are left as they were and the method still returns True.
            If OdbcReader.HasRows = True Then
                OdbcReader.Read()
                Gamen_Set(OdbcReader)
            End If
            ' Disconnect and Dispose run here on success. The handler below releases them when an
            ' error occurs after the connection opened, then shows the message.
            dbIf.Disconnect()
            OdbcReader.Dispose()
            ' True means the query ran without error, not that a row was found.
            blnRtn = True 'ここまで来て正常終了
        Catch ex As Exception
            ' This runs on any failure, including one thrown by Connect itself, so Disconnect is
            ' called even when no connection was made.
            dbIf.Disconnect()
            If OdbcReader IsNot Nothing Then
                OdbcReader.Dispose()
            End If
            ' The error is shown to the user and not rethrown, so the caller learns of it only
            ' through the False return value.
            JMsgBox("Data_Set", ex.Message)
        End Try
        Return blnRtn
    End Function
    ''' <summary>
    ''' データの取得
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        ' Declared outside the Try so the Catch can dispose it when ExecuteSql2 or Gamen_Set fails
        ' after the reader was opened.
        Dim OdbcReader As OdbcDataReader = Nothing  'MsSqlDataReader
        Dim strSQL As String = ""
        Dim blnRtn As Boolean = False
        ' The running method's name is taken at run time and written into the error log entry.
        Dim sMethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
        strSQL = Sql_Select_Set()
        Try
            ' Nothing here connects or disconnects, so the caller must connect db before this call
            ' and close it afterwards.
            OdbcReader = db.ExecuteSql2(strSQL, -1)
            If OdbcReader.HasRows = True Then
                OdbcReader.Read()
                ' As in the other overload, only the first matching row reaches Gamen_Set, and an
                ' empty result still counts as success.
                Gamen_Set(OdbcReader)
            End If
            OdbcReader.Dispose()
            blnRtn = True 'ここまで来て正常終了
        Catch ex As Exception
            ' The log entry is filled in the order client address, browser name with its version,
            ' guserid, the page name, the method name, the exception source and its message.
            Dim addr = HttpContext.Current.Request.UserHostAddress
            Dim browser = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, addr, browser,
                                    guserid, "H0702画", sMethodName, ex.Source, ex.Message))
            ' Only the reader is released here, because the connection belongs to the caller.
            If OdbcReader IsNot Nothing Then
                OdbcReader.Dispose()
            End If
            ' The exception is rethrown so the caller can roll back or close its connection. On
            ' failure this method never reaches its return statement.
            Throw ex
        End Try
        ' Reached only when no exception occurred, so the value returned here is always True.
        Return blnRtn
    End Function
    ''' <summary>
    ''' データの更新
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Data_Update() As Boolean
        Dim strSQL As String = ""
        ' This overload creates, owns and closes its own connection and transaction.
        Dim dbIf As New OdbcDbIf
        Dim blnTran As Boolean = False
        Dim blnRtn As Boolean = False
        Dim dt As DateTime
        dt = DateTime.Now
        ' The same stamp is copied into gupdchk(1) and gupdchk(2) after the commit, and all three
        ' entries are then stored in Session("UpdChk").
        gupdchk(0) = dt.ToString("yyyy/MM/dd HH:mm:ss") & dt.Millisecond.ToString("000")
        ' The stamp is the 19-character "yyyy/MM/dd HH:mm:ss" text plus the millisecond padded to
        ' three digits, cut to 20 characters. At 457 ms the text ends in "457" and only "4"
        ' survives the cut. At 5 ms it ends in "005" and "0" survives. The millisecond always adds
        ' three digits, so Substring(0, 20) never runs past the end.
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try
            ' blnTran is set only after Connect returns, so a failed Connect skips the rollback
            ' and disconnect in the Catch block.
            dbIf.Connect("kokuho")
            ' The flag is raised before BeginTransaction, so RollbackTransaction is also called
            ' when BeginTransaction itself throws.
            blnTran = True
            dbIf.BeginTransaction()
            ' gupdchk(0) is stamped before this statement is built, so the SQL sees the new stamp.
            strSQL = Sql_Update_Set_01()
            ' Zero affected rows is treated as a change made by another user. The exception
            ' carries the message asking the user to return to the menu, and the Catch block rolls
            ' back.
            If dbIf.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' The second statement runs only when the first changed at least one row. Both run in
            ' one transaction, so a zero-row result here also undoes the first.
            strSQL = Sql_Update_Set_02()
            If dbIf.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' The commit comes before Disconnect, so the connection is not closed while the
            ' transaction is still open.
            dbIf.CommitTransaction()
            dbIf.Disconnect()
            ' The copies are made only after a successful commit, so a failed update leaves
            ' gupdchk(1) and gupdchk(2) at their previous values while gupdchk(0) already holds
            ' the new stamp.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            '更新チェック項目を書き戻す
            Session("UpdChk") = gupdchk
            blnRtn = True 'ここまで来て正常終了
        Catch ex As Exception
            ' On a commit failure, or on either zero-row result, the transaction is rolled back
            ' and the connection closed before the message is shown.
            If blnTran Then
                dbIf.RollbackTransaction()
                dbIf.Disconnect()
            End If
            ' Any exception message is shown here, including the other-user message thrown above,
            ' and the method returns False.
            JMsgBox("Data_Updatet", ex.Message)
        End Try
        Return blnRtn
    End Function
    ''' <summary>
    ''' データの更新
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        ' This overload starts no transaction of its own; any undo of the first statement depends
        ' on the transaction the caller holds on db.
        Dim strSQL As String = ""
        Dim blnRtn As Boolean = False
        Dim sMethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
        Dim dt As DateTime
        ' The stamp is built the same way as in the other overload, with the same 20-character
        ' cut.
        dt = DateTime.Now
        gupdchk(0) = dt.ToString("yyyy/MM/dd HH:mm:ss") & dt.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try
            strSQL = Sql_Update_Set_01()
            ' As in the other overload, a zero-row result throws the other-user message, here to
            ' the Catch block, which logs it and rethrows.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' Built only after the first statement changed at least one row, so its SQL runs after
            ' that change on the same connection.
            strSQL = Sql_Update_Set_02()
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' The stamps and Session("UpdChk") are written here, before the caller decides whether
            ' to commit.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            '更新チェック項目を書き戻す
            Session("UpdChk") = gupdchk
            blnRtn = True 'ここまで来て正常終了
        Catch ex As Exception
            ' The log entry has the same layout as in the Data_Set overload that takes a
            ' connection.
            Dim addr = HttpContext.Current.Request.UserHostAddress
            Dim browser = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, addr, browser,
                                    guserid, "H0702画", sMethodName, ex.Source, ex.Message))
            ' Rethrown so the caller can roll back its transaction. The caller sees no False
            ' return on failure, only the exception.
            Throw ex
        End Try
        Return blnRtn
    End Function
    ''' <summary>
    ''' 入力項目のチェック
    ''' </summary>
    Private Function Data_Check() As Boolean
        Dim blnRtn As Boolean = False
        ' Open is called before any use, and the Finally block calls Close whether the check
        ' succeeds or throws.
        Dim ClsCheck As New ClsCheck
        ClsCheck.Open()
        ' The checker receives the same year and code values that Sql_Select_Set puts into its
        ' WHERE clause, along with gﾈﾝｹﾞﾂ and gdiv.
        ClsCheck.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ClsCheck.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ClsCheck.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        ClsCheck.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        ClsCheck.gdiv = gdiv
        Dim myfocus As TextBox = Nothing
        Try
            'ｴﾗｰﾏｰｸOFF
            H1021MK.Text = ""
            ' All 28 error labels are cleared first, so a mark left from an earlier check shows
            ' only if its code fails again in this run.
            H1031MK.Text = ""
            H1171MK.Text = ""
            H1181MK.Text = ""
            H1183MK.Text = ""
            H2021MK.Text = ""
            H2031MK.Text = ""
            H2171MK.Text = ""
            H2181MK.Text = ""
            H2183MK.Text = ""
            H3021MK.Text = ""
            H3031MK.Text = ""
            H3171MK.Text = ""
            H3181MK.Text = ""
            H3183MK.Text = ""
            H4021MK.Text = ""
            H4031MK.Text = ""
            H4171MK.Text = ""
            H4181MK.Text = ""
            H4183MK.Text = ""
            H1191MK.Text = ""
            H2191MK.Text = ""
            H3191MK.Text = ""
            H4191MK.Text = ""
            H1182MK.Text = ""
            H2182MK.Text = ""
            H3182MK.Text = ""
            H4182MK.Text = ""
            myfocus = Nothing
            ' The four checker calls run in this order, and the Exist lookups below read table
            ' HJERR, so these calls come before them.
            ClsCheck.HJERR削()
            ClsCheck.HJERRW削()
            ClsCheck.H0702CHK(0)
            ClsCheck.HJERR作(28)
            ' Each lookup asks whether an error code appears in column ERRCD of HJERR with 正誤 =
            ' '×', and sets one label to "ERR". The 28 codes map one-to-one onto the 28 labels
            ' cleared above. Each run of seven codes covers one row prefix, H1 to H4, in the order
            ' 181, 183, 191, 182, 021, 031, 171. For example, EH07208 starts the H2 group and
            ' marks H2181MK, and EH07222 starts the H4 group and marks H4181MK.
            If ClsCheck.Exist(1, "EH07201", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1181MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07202", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1183MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07203", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1191MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07204", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1182MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07205", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1021MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07206", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1031MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07207", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1171MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07208", "HJERR", "ERRCD", "正誤 = '×' ") Then
                ' The second group of seven codes starts here and repeats the first group's label
                ' order for the H2 row.
                H2181MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07209", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2183MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07210", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2191MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07211", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2182MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07212", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2021MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07213", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2031MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07214", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2171MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07215", "HJERR", "ERRCD", "正誤 = '×' ") Then
                ' The third group of seven codes starts here, for the H3 row.
                H3181MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07216", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3183MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07217", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3191MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07218", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3182MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07219", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3021MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07220", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3031MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07221", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3171MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07222", "HJERR", "ERRCD", "正誤 = '×' ") Then
                ' The fourth group of seven codes starts here, for the H4 row.
                H4181MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07223", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4183MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07224", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4191MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07225", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4182MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07226", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4021MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07227", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4031MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH07228", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4171MK.Text = "ERR"
            End If
            If Not myfocus Is Nothing Then
                myfocus.Focus()
            End If
            ' pm is stored in Session("Param") before the window opens, so HPRINT.aspx can read
            ' gikbn1 = 1 with P=ERR1. The window opens whether or not any label was marked.
            pm.gikbn1 = 1
            Session("Param") = pm
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")
            ' True means the check ran to the end, not that the input passed. Callers read the
            ' "ERR" labels to learn whether any item failed.
            blnRtn = True
        Catch ex As Exception
            ' On an exception, labels set before the failure stay marked, no print window opens,
            ' and the method returns False.
            JMsgBox("Data_Check", ex.Message)
        Finally
            ClsCheck.Close()
        End Try
        Return blnRtn
    End Function
    ''' <summary>
    ''' データ取得用SQL文の作成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Sql_Select_Set() As String
        ' The query returns one column per screen value. Each alias carries its table prefix, so
        ' the reader sees tb2.H3021 as tb2_H3021 and tb1.H1021 as tb1_H1021.
        Dim sql As String = ""
        sql = "select "
        ' The three key columns are returned along with the data.
        sql = sql & " tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        ' For tb1 the amount groups run from suffix 01 to 09, nine columns per group.
        sql = sql & ",tb1.H104001 as tb1_H104001"               '取得時調定額
        sql = sql & ",tb1.H104002 as tb1_H104002"               '取得時調定額
        sql = sql & ",tb1.H104003 as tb1_H104003"               '取得時調定額
        sql = sql & ",tb1.H104004 as tb1_H104004"               '取得時調定額
        sql = sql & ",tb1.H104005 as tb1_H104005"               '取得時調定額
        sql = sql & ",tb1.H104006 as tb1_H104006"               '取得時調定額
        sql = sql & ",tb1.H104007 as tb1_H104007"               '取得時調定額
        sql = sql & ",tb1.H104008 as tb1_H104008"               '取得時調定額
        sql = sql & ",tb1.H104009 as tb1_H104009"               '取得時調定額
        sql = sql & ",tb1.H104101 as tb1_H104101"               '減額賦課額
        sql = sql & ",tb1.H104102 as tb1_H104102"               '減額賦課額
        sql = sql & ",tb1.H104103 as tb1_H104103"               '減額賦課額
        sql = sql & ",tb1.H104104 as tb1_H104104"               '減額賦課額
        sql = sql & ",tb1.H104105 as tb1_H104105"               '減額賦課額
        sql = sql & ",tb1.H104106 as tb1_H104106"               '減額賦課額
        sql = sql & ",tb1.H104107 as tb1_H104107"               '減額賦課額
        sql = sql & ",tb1.H104108 as tb1_H104108"               '減額賦課額
        sql = sql & ",tb1.H104109 as tb1_H104109"               '減額賦課額
        sql = sql & ",tb1.H104601 as tb1_H104601"               '対象者数
        sql = sql & ",tb1.H104602 as tb1_H104602"               '対象者数
        sql = sql & ",tb1.H104603 as tb1_H104603"               '対象者数
        sql = sql & ",tb1.H104604 as tb1_H104604"               '対象者数
        sql = sql & ",tb1.H104605 as tb1_H104605"               '対象者数
        sql = sql & ",tb1.H104606 as tb1_H104606"               '対象者数
        sql = sql & ",tb1.H104607 as tb1_H104607"               '対象者数
        sql = sql & ",tb1.H104608 as tb1_H104608"               '対象者数
        sql = sql & ",tb1.H104609 as tb1_H104609"               '対象者数
        sql = sql & ",tb1.H204601 as tb1_H204601"               '対象者数
        sql = sql & ",tb1.H204602 as tb1_H204602"               '対象者数
        sql = sql & ",tb1.H204603 as tb1_H204603"               '対象者数
        sql = sql & ",tb1.H204604 as tb1_H204604"               '対象者数
        sql = sql & ",tb1.H204605 as tb1_H204605"               '対象者数
        sql = sql & ",tb1.H204606 as tb1_H204606"               '対象者数
        sql = sql & ",tb1.H204607 as tb1_H204607"               '対象者数
        sql = sql & ",tb1.H204608 as tb1_H204608"               '対象者数
        sql = sql & ",tb1.H204609 as tb1_H204609"               '対象者数
        sql = sql & ",tb1.H204101 as tb1_H204101"               '減額賦課額
        sql = sql & ",tb1.H204102 as tb1_H204102"               '減額賦課額
        sql = sql & ",tb1.H204103 as tb1_H204103"               '減額賦課額
        sql = sql & ",tb1.H204104 as tb1_H204104"               '減額賦課額
        sql = sql & ",tb1.H204105 as tb1_H204105"               '減額賦課額
        sql = sql & ",tb1.H204106 as tb1_H204106"               '減額賦課額
        sql = sql & ",tb1.H204107 as tb1_H204107"               '減額賦課額
        sql = sql & ",tb1.H204108 as tb1_H204108"               '減額賦課額
        sql = sql & ",tb1.H204109 as tb1_H204109"               '減額賦課額
        sql = sql & ",tb1.H204001 as tb1_H204001"               '取得時調定額
        sql = sql & ",tb1.H204002 as tb1_H204002"               '取得時調定額
        sql = sql & ",tb1.H204003 as tb1_H204003"               '取得時調定額
        sql = sql & ",tb1.H204004 as tb1_H204004"               '取得時調定額
        sql = sql & ",tb1.H204005 as tb1_H204005"               '取得時調定額
        sql = sql & ",tb1.H204006 as tb1_H204006"               '取得時調定額
        sql = sql & ",tb1.H204007 as tb1_H204007"               '取得時調定額
        sql = sql & ",tb1.H204008 as tb1_H204008"               '取得時調定額
        sql = sql & ",tb1.H204009 as tb1_H204009"               '取得時調定額
        sql = sql & ",tb1.H200101 as tb1_H200101"               '　当年度課税額
        sql = sql & ",tb1.H200102 as tb1_H200102"               '　当年度課税額
        sql = sql & ",tb1.H200103 as tb1_H200103"               '　当年度課税額
        sql = sql & ",tb1.H200104 as tb1_H200104"               '　当年度課税額
        sql = sql & ",tb1.H200105 as tb1_H200105"               '　当年度課税額
        sql = sql & ",tb1.H200106 as tb1_H200106"               '　当年度課税額
        sql = sql & ",tb1.H200107 as tb1_H200107"               '　当年度課税額
        sql = sql & ",tb1.H200108 as tb1_H200108"               '　当年度課税額
        sql = sql & ",tb1.H200109 as tb1_H200109"               '　当年度課税額
        sql = sql & ",tb1.H1021 as tb1_H1021"                   '月割後
        sql = sql & ",tb1.H1022 as tb1_H1022"                   '月割後
        sql = sql & ",tb1.H1023 as tb1_H1023"                   '月割後
        sql = sql & ",tb1.H1031 as tb1_H1031"                   '貸付
        sql = sql & ",tb1.H1032 as tb1_H1032"                   '貸付
        sql = sql & ",tb1.H1033 as tb1_H1033"                   '貸付
        ' Collection, refund and payment columns are listed in triples that share a suffix, such
        ' as H104201, H104301 and H104701.
        sql = sql & ",tb1.H104201 as tb1_H104201"               '収納額
        sql = sql & ",tb1.H104301 as tb1_H104301"               '還付額
        sql = sql & ",tb1.H104701 as tb1_H104701"               '納付額
        sql = sql & ",tb1.H104202 as tb1_H104202"               '収納額
        sql = sql & ",tb1.H104302 as tb1_H104302"               '還付額
        sql = sql & ",tb1.H104702 as tb1_H104702"               '納付額
        sql = sql & ",tb1.H104203 as tb1_H104203"               '収納額
        sql = sql & ",tb1.H104303 as tb1_H104303"               '還付額
        sql = sql & ",tb1.H104703 as tb1_H104703"               '納付額
        sql = sql & ",tb1.H104204 as tb1_H104204"               '収納額
        sql = sql & ",tb1.H104304 as tb1_H104304"               '還付額
        sql = sql & ",tb1.H104704 as tb1_H104704"               '納付額
        sql = sql & ",tb1.H104205 as tb1_H104205"               '収納額
        sql = sql & ",tb1.H104305 as tb1_H104305"               '還付額
        sql = sql & ",tb1.H104705 as tb1_H104705"               '納付額
        sql = sql & ",tb1.H104206 as tb1_H104206"               '収納額
        sql = sql & ",tb1.H104306 as tb1_H104306"               '還付額
        sql = sql & ",tb1.H104706 as tb1_H104706"               '納付額
        sql = sql & ",tb1.H104207 as tb1_H104207"               '収納額
        sql = sql & ",tb1.H104307 as tb1_H104307"               '還付額
        sql = sql & ",tb1.H104707 as tb1_H104707"               '納付額
        sql = sql & ",tb1.H104208 as tb1_H104208"               '収納額
        sql = sql & ",tb1.H104308 as tb1_H104308"               '還付額
        sql = sql & ",tb1.H104708 as tb1_H104708"               '納付額
        sql = sql & ",tb1.H104209 as tb1_H104209"               '収納額
        sql = sql & ",tb1.H104309 as tb1_H104309"               '還付額
        sql = sql & ",tb1.H104709 as tb1_H104709"               '納付額
        sql = sql & ",tb1.H1171 as tb1_H1171"                   '　課税所得
        sql = sql & ",tb1.H1173 as tb1_H1173"                   '　課税所得
        sql = sql & ",tb1.H1177 as tb1_H1177"                   '　課税所得
        sql = sql & ",tb1.H1181 as tb1_H1181"                   '　均等＋平等課税額
        sql = sql & ",tb1.H1183 as tb1_H1183"                   '　均等＋平等課税額
        sql = sql & ",tb1.H1187 as tb1_H1187"                   '　均等＋平等課税額
        sql = sql & ",tb1.H2021 as tb1_H2021"                   '月割後
        sql = sql & ",tb1.H2022 as tb1_H2022"                   '月割後
        sql = sql & ",tb1.H2023 as tb1_H2023"                   '月割後
        sql = sql & ",tb1.H2031 as tb1_H2031"                   '貸付額
        sql = sql & ",tb1.H2032 as tb1_H2032"                   '貸付額
        sql = sql & ",tb1.H2033 as tb1_H2033"                   '貸付額
        sql = sql & ",tb1.H204201 as tb1_H204201"               '収納額
        sql = sql & ",tb1.H204301 as tb1_H204301"               '還付額
        sql = sql & ",tb1.H204701 as tb1_H204701"               '納付額
        sql = sql & ",tb1.H204202 as tb1_H204202"               '収納額
        sql = sql & ",tb1.H204302 as tb1_H204302"               '還付額
        sql = sql & ",tb1.H204702 as tb1_H204702"               '納付額
        sql = sql & ",tb1.H204203 as tb1_H204203"               '収納額
        sql = sql & ",tb1.H204303 as tb1_H204303"               '還付額
        sql = sql & ",tb1.H204703 as tb1_H204703"               '納付額
        sql = sql & ",tb1.H204204 as tb1_H204204"               '収納額
        sql = sql & ",tb1.H204304 as tb1_H204304"               '還付額
        sql = sql & ",tb1.H204704 as tb1_H204704"               '納付額
        sql = sql & ",tb1.H204205 as tb1_H204205"               '収納額
        sql = sql & ",tb1.H204305 as tb1_H204305"               '還付額
        sql = sql & ",tb1.H204705 as tb1_H204705"               '納付額
        sql = sql & ",tb1.H204206 as tb1_H204206"               '収納額
        sql = sql & ",tb1.H204306 as tb1_H204306"               '還付額
        sql = sql & ",tb1.H204706 as tb1_H204706"               '納付額
        sql = sql & ",tb1.H204207 as tb1_H204207"               '収納額
        sql = sql & ",tb1.H204307 as tb1_H204307"               '還付額
        sql = sql & ",tb1.H204707 as tb1_H204707"               '納付額
        sql = sql & ",tb1.H204208 as tb1_H204208"               '収納額
        sql = sql & ",tb1.H204308 as tb1_H204308"               '還付額
        sql = sql & ",tb1.H204708 as tb1_H204708"               '納付額
        sql = sql & ",tb1.H204209 as tb1_H204209"               '収納額
        sql = sql & ",tb1.H204309 as tb1_H204309"               '還付額
        sql = sql & ",tb1.H204709 as tb1_H204709"               '納付額
        sql = sql & ",tb1.H2171 as tb1_H2171"                   '　課税所得
        sql = sql & ",tb1.H2173 as tb1_H2173"                   '　課税所得
        sql = sql & ",tb1.H2177 as tb1_H2177"                   '　課税所得
        sql = sql & ",tb1.H2181 as tb1_H2181"                   '　均等＋平等課税額
        sql = sql & ",tb1.H2183 as tb1_H2183"                   '　均等＋平等課税額
        sql = sql & ",tb1.H2187 as tb1_H2187"                   '　均等＋平等課税額
        ' The tb2 groups run only from 01 to 07, seven columns per group, unlike the nine per
        ' group taken from tb1.
        sql = sql & ",tb2.H304001 as tb2_H304001"               '取得時調定額
        sql = sql & ",tb2.H304002 as tb2_H304002"               '取得時調定額
        sql = sql & ",tb2.H304003 as tb2_H304003"               '取得時調定額
        sql = sql & ",tb2.H304004 as tb2_H304004"               '取得時調定額
        sql = sql & ",tb2.H304005 as tb2_H304005"               '取得時調定額
        sql = sql & ",tb2.H304006 as tb2_H304006"               '取得時調定額
        sql = sql & ",tb2.H304007 as tb2_H304007"               '取得時調定額
        sql = sql & ",tb2.H304101 as tb2_H304101"               '減額賦課額
        sql = sql & ",tb2.H304102 as tb2_H304102"               '減額賦課額
        sql = sql & ",tb2.H304103 as tb2_H304103"               '減額賦課額
        sql = sql & ",tb2.H304104 as tb2_H304104"               '減額賦課額
        sql = sql & ",tb2.H304105 as tb2_H304105"               '減額賦課額
        sql = sql & ",tb2.H304106 as tb2_H304106"               '減額賦課
        sql = sql & ",tb2.H304107 as tb2_H304107"               '減額賦課
        sql = sql & ",tb2.H304601 as tb2_H304601"               '対象者数
        sql = sql & ",tb2.H304602 as tb2_H304602"               '対象者数
        sql = sql & ",tb2.H304603 as tb2_H304603"               '対象者数
        sql = sql & ",tb2.H304604 as tb2_H304604"               '対象者数
        sql = sql & ",tb2.H304605 as tb2_H304605"               '対象者数
        sql = sql & ",tb2.H304606 as tb2_H304606"               '対象者数
        sql = sql & ",tb2.H304607 as tb2_H304607"               '対象者数
        sql = sql & ",tb2.H404001 as tb2_H404001"               '取得時調定額
        sql = sql & ",tb2.H404002 as tb2_H404002"               '取得時調定額
        sql = sql & ",tb2.H404003 as tb2_H404003"               '取得時調定額
        sql = sql & ",tb2.H404004 as tb2_H404004"               '取得時調定額
        sql = sql & ",tb2.H404005 as tb2_H404005"               '取得時調定額
        sql = sql & ",tb2.H404006 as tb2_H404006"               '取得時調定額
        sql = sql & ",tb2.H404007 as tb2_H404007"               '取得時調定額
        sql = sql & ",tb2.H404101 as tb2_H404101"               '減額賦課額
        sql = sql & ",tb2.H404102 as tb2_H404102"               '減額賦課額
        sql = sql & ",tb2.H404103 as tb2_H404103"               '減額賦課額
        sql = sql & ",tb2.H404104 as tb2_H404104"               '減額賦課額
        sql = sql & ",tb2.H404105 as tb2_H404105"               '減額賦課額
        sql = sql & ",tb2.H404106 as tb2_H404106"               '減額賦課
        sql = sql & ",tb2.H404107 as tb2_H404107"               '減額賦課
        sql = sql & ",tb2.H404601 as tb2_H404601"               '対象者数
        sql = sql & ",tb2.H404602 as tb2_H404602"               '対象者数
        sql = sql & ",tb2.H404603 as tb2_H404603"               '対象者数
        sql = sql & ",tb2.H404604 as tb2_H404604"               '対象者数
        sql = sql & ",tb2.H404605 as tb2_H404605"               '対象者数
        sql = sql & ",tb2.H404606 as tb2_H404606"               '対象者数
        sql = sql & ",tb2.H404607 as tb2_H404607"               '対象者数
        sql = sql & ",tb2.H3021 as tb2_H3021"                   '月割後
        sql = sql & ",tb2.H3022 as tb2_H3022"                   '月割後
        sql = sql & ",tb2.H3023 as tb2_H3023"                   '月割後
        sql = sql & ",tb2.H3031 as tb2_H3031"                   '貸付額
        sql = sql & ",tb2.H3032 as tb2_H3032"                   '貸付額
        sql = sql & ",tb2.H3033 as tb2_H3033"                   '貸付額
        ' Collection, refund and payment columns are again listed in triples sharing a suffix,
        ' here from 01 to 07.
        sql = sql & ",tb2.H304201 as tb2_H304201"               '収納額
        sql = sql & ",tb2.H304301 as tb2_H304301"               '還付額
        sql = sql & ",tb2.H304701 as tb2_H304701"               '納付額
        sql = sql & ",tb2.H304202 as tb2_H304202"               '収納額
        sql = sql & ",tb2.H304302 as tb2_H304302"               '還付額
        sql = sql & ",tb2.H304702 as tb2_H304702"               '納付額
        sql = sql & ",tb2.H304203 as tb2_H304203"               '収納額
        sql = sql & ",tb2.H304303 as tb2_H304303"               '還付額
        sql = sql & ",tb2.H304703 as tb2_H304703"               '納付額
        sql = sql & ",tb2.H304204 as tb2_H304204"               '収納額
        sql = sql & ",tb2.H304304 as tb2_H304304"               '還付額
        sql = sql & ",tb2.H304704 as tb2_H304704"               '納付額
        sql = sql & ",tb2.H304205 as tb2_H304205"               '収納額
        sql = sql & ",tb2.H304305 as tb2_H304305"               '還付額
        sql = sql & ",tb2.H304705 as tb2_H304705"               '納付額
        sql = sql & ",tb2.H304206 as tb2_H304206"               '収納額
        sql = sql & ",tb2.H304306 as tb2_H304306"               '還付額
        sql = sql & ",tb2.H304706 as tb2_H304706"               '納付額
        sql = sql & ",tb2.H304207 as tb2_H304207"               '収納額
        sql = sql & ",tb2.H304307 as tb2_H304307"               '還付額
        sql = sql & ",tb2.H304707 as tb2_H304707"               '納付額
        sql = sql & ",tb2.H3171 as tb2_H3171"                   '　課税所得
        sql = sql & ",tb2.H3173 as tb2_H3173"                   '　課税所得
        sql = sql & ",tb2.H3177 as tb2_H3177"                   '　課税所得
        sql = sql & ",tb2.H3181 as tb2_H3181"                   '　均等＋平等課税額
        sql = sql & ",tb2.H3183 as tb2_H3183"                   '　均等＋平等課税額
        sql = sql & ",tb2.H3187 as tb2_H3187"                   '　均等＋平等課税額
        sql = sql & ",tb2.H4021 as tb2_H4021"                   '月割後
        sql = sql & ",tb2.H4022 as tb2_H4022"                   '月割後
        sql = sql & ",tb2.H4023 as tb2_H4023"                   '月割後
        sql = sql & ",tb2.H4031 as tb2_H4031"                   '貸付額
        sql = sql & ",tb2.H4032 as tb2_H4032"                   '貸付額
        sql = sql & ",tb2.H4033 as tb2_H4033"                   '貸付額
        sql = sql & ",tb2.H404201 as tb2_H404201"               '収納額
        sql = sql & ",tb2.H404301 as tb2_H404301"               '還付額
        sql = sql & ",tb2.H404701 as tb2_H404701"               '納付額
        sql = sql & ",tb2.H404202 as tb2_H404202"               '収納額
        sql = sql & ",tb2.H404302 as tb2_H404302"               '還付額
        sql = sql & ",tb2.H404702 as tb2_H404702"               '納付額
        sql = sql & ",tb2.H404203 as tb2_H404203"               '収納額
        sql = sql & ",tb2.H404303 as tb2_H404303"               '還付額
        sql = sql & ",tb2.H404703 as tb2_H404703"               '納付額
        sql = sql & ",tb2.H404204 as tb2_H404204"               '収納額
        sql = sql & ",tb2.H404304 as tb2_H404304"               '還付額
        sql = sql & ",tb2.H404704 as tb2_H404704"               '納付額
        sql = sql & ",tb2.H404205 as tb2_H404205"               '収納額
        sql = sql & ",tb2.H404305 as tb2_H404305"               '還付額
        sql = sql & ",tb2.H404705 as tb2_H404705"               '納付額
        sql = sql & ",tb2.H404206 as tb2_H404206"               '収納額
        sql = sql & ",tb2.H404306 as tb2_H404306"               '還付額
        sql = sql & ",tb2.H404706 as tb2_H404706"               '納付額
        sql = sql & ",tb2.H404207 as tb2_H404207"               '収納額
        sql = sql & ",tb2.H404307 as tb2_H404307"               '還付額
        sql = sql & ",tb2.H404707 as tb2_H404707"               '納付額
        sql = sql & ",tb2.H4171 as tb2_H4171"                   '　課税所得
        sql = sql & ",tb2.H4173 as tb2_H4173"                   '　課税所得
        sql = sql & ",tb2.H4177 as tb2_H4177"                   '　課税所得
        sql = sql & ",tb2.H4181 as tb2_H4181"                   '　均等＋平等課税額
        sql = sql & ",tb2.H4183 as tb2_H4183"                   '　均等＋平等課税額
        sql = sql & ",tb2.H4187 as tb2_H4187"                   '　均等＋平等課税額
        sql = sql & ",tb2.H4201 as tb2_H4201"                   '　　　　減額賦課額（93.2.19 ADD）
        sql = sql & ",tb2.H4203 as tb2_H4203"                   '　　　　減額賦課額（93.2.19 ADD）
        sql = sql & ",tb2.H4207 as tb2_H4207"                   '　　　　減額賦課額（93.2.19 ADD）
        ' H1191 through H5191 come from tb2 under tb2_ aliases. The first four match the H1191MK
        ' to H4191MK labels that Data_Check marks.
        sql = sql & ",tb2.H1191 as tb2_H1191"                   '均等割額
        sql = sql & ",tb2.H2191 as tb2_H2191"                   '均等割額
        sql = sql & ",tb2.H3191 as tb2_H3191"                   '均等割額
        sql = sql & ",tb2.H4191 as tb2_H4191"                   '均等割額
        sql = sql & ",tb2.H5191 as tb2_H5191"                   '均等割額
        ' UPDCHK is read from both tables, each under its own alias.
        sql = sql & ",tb1.UPDCHK as tb1_UPDCHK"
        sql = sql & ",tb2.UPDCHK as tb2_UPDCHK"
        sql = sql & " from HENY08021 as tb1"
        ' With an inner join, a row comes back only when both tables hold the same NENDO, TCD and
        ' HCD. If either table lacks it, Data_Set finds no rows and the screen stays unchanged.
        sql = sql & " inner join HENY08022 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' gﾈﾝﾄﾞ is quoted as text, while the two codes are inserted unquoted and compared as
        ' numbers. BETWEEN includes both ends, so a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ of 300 or 887 can match, but 299
        ' or 888 returns no row even if both tables hold one.
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                  & "   and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "" _
                  & "   and   tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "" _
                  & "  and   tb1.HCD between 300 and 887"
        ' The statement ends with a semicolon before it is returned to Data_Set for execution.
        sql = sql & ";"
        Return sql
    End Function
End Class
