' Loads one HENY10113 row for the year, prefecture number and insurer number held on the page,
' writes that row back under a change-check stamp, and runs the screen's validation, which marks
' error labels and opens a print window. Data_Set builds its query with Sql_Select_Set, reads only
' the first row and passes it to Gamen_Set. Both Data_Update overloads run Sql_Update_Set_01 and
' treat zero affected rows as a failure. Each overload puts a new stamp in gupdchk(0) first, and
' only after success copies it to gupdchk(1) and stores the array in Session("UpdChk"). The
' parameterless overload opens its own "kokuho" connection and transaction, while the other runs
' on a connection the caller passes in and never commits or rolls back.
Option Strict On
Option Explicit On
Imports System.Data.Odbc

Partial Public Class H0903画
    Inherits System.Web.UI.Page

    '''<summary>
    '''DBデータ取得
    '''</summary>
    '''<remarks>
    '''Private Function Data_Set(db As OdbcDbIf) As Boolean      'DBデータ取得
    '''</remarks>
    Private Function Data_Set(db As OdbcDbIf) As Boolean      'DBデータ取得

        ' Starts as Nothing so the Catch can tell whether a reader was created before disposing
        ' it.
        Dim DR As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        ' In practice callers never see False: every path either reaches the True assignment or
        ' rethrows from the Catch.
        Data_Set = False

        ' Captured for the error log so the log line names this method.
        Dim subname As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        ' The query uses gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, so they must be set before this
        ' method is called; this step sits outside the Try, so a failure here is not logged.
        strSQL = Sql_Select_Set()

        Try

            ' The reader is created inside the Try, so a failure to run the query is logged and
            ' rethrown.
            DR = db.ExecuteSql2(strSQL, -1)

            ' With no matching row the screen fields stay as they were, and the method still
            ' returns True; if several rows match, only the first is used.
            If DR.HasRows Then

                DR.Read()

                '画面項目セット
                Gamen_Set(DR)

            End If

            ' Disposes the reader on the success path; the Catch disposes it on failure, since the
            ' Finally block does nothing.
            DR.Dispose()

            ' Reached only after the reader is disposed, so True means the read and the screen
            ' fill both finished.
            Data_Set = True

        Catch ex As Exception
            ' The log line gets the client address, browser name and version, user id, screen id,
            ' method name, exception source and message, in the order the error format expects.
            Dim ip As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim brs As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ip, brs, guserid, "H0903画", subname, ex.Source, ex.Message))
            If DR IsNot Nothing Then DR.Dispose()
            ' Rethrown after logging, so the caller decides what the user sees.
            Throw ex
        Finally
        End Try

    End Function

    '''<summary>
    '''データ更新
    '''</summary>
    '''<remarks>
    '''Private Function Data_Update() As Boolean
    '''</remarks>
    Private Function Data_Update() As Boolean
        ' Works on its own connection, unlike the overload that takes one from its caller.
        Dim strSQL As String = ""
        Dim db As New OdbcDbIf
        Dim bTransactionFlg As Boolean = False
        ' Stays False on every failure, because the Catch shows a message instead of rethrowing.
        Data_Update = False

        ' Read once, so the date, time and millisecond parts of the stamp all come from the same
        ' instant.
        Dim wkDatetime As DateTime = DateTime.Now                       ' 現在日時

        ' The stamp is the "yyyy/MM/dd HH:mm:ss" text followed by the millisecond count padded to
        ' three digits. The formatted part is 19 characters and the millisecond adds three
        ' digits, so the cut below to 20 always has enough characters.
        gupdchk(0) = wkDatetime.ToString("yyyy/MM/dd HH:mm:ss") & wkDatetime.Millisecond.ToString("000")

        ' Only the first millisecond digit is kept. At 123 ms the tail is "1"; at 7 ms it is "0",
        ' and at 700 ms it is "7".
        gupdchk(0) = gupdchk(0).Substring(0, 20)                        ' YYYY/MM/DD hh:mm:ss.1

        Try
            'コネクションオープン
            db.Connect("kokuho")

            ' Set after Connect succeeds but before BeginTransaction. A failed connect therefore
            ' skips rollback and disconnect. A failed BeginTransaction still gets both.
            bTransactionFlg = True

            'トランザクション開始
            db.BeginTransaction()

            'HENY10113 UPDATE 
            strSQL = Sql_Update_Set_01()

            ' Zero affected rows becomes an exception whose message says another user has already
            ' processed the data and asks the user to go back to the menu; the Catch then rolls
            ' back.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            'コミット
            db.CommitTransaction()

            'コネクションクローズ
            db.Disconnect()

            ' Copied only after the commit, so a failed update leaves gupdchk(1) and the session
            ' value at the previous stamp, although gupdchk(0) already holds the new one.
            gupdchk(1) = gupdchk(0)
            ' Stores the whole array, so later requests in this session see the stamp just
            ' written.
            Session("UpdChk") = gupdchk

            Data_Update = True

        Catch ex As Exception
            ' Rollback and disconnect run only if the connection was opened.
            If bTransactionFlg Then
                'ロールバック()
                db.RollbackTransaction()
                'コネクションクローズ
                db.Disconnect()
            End If

            ' The error goes to the user through JMsgBox and the method returns False; nothing is
            ' logged or rethrown here, unlike the other overload.
            JMsgBox("Data_Updatet", ex.Message)

        Finally
        End Try

    End Function

    '''<summary>
    '''データ更新（DB接続済み）
    '''</summary>
    '''<remarks></remarks>
    Private Function Data_Update(db As OdbcDbIf) As Boolean

        ' The caller owns the connection and any transaction; this overload never commits, rolls
        ' back or disconnects.
        Dim strSQL As String = ""
        Data_Update = False

        Dim subname As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        ' Builds the same 20-character stamp as the parameterless overload, reading the clock
        ' once.
        Dim wkDatetime As DateTime = DateTime.Now
        gupdchk(0) = wkDatetime.ToString("yyyy/MM/dd HH:mm:ss") & wkDatetime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'HENY10113 UPDATE 
            strSQL = Sql_Update_Set_01()

            ' Zero affected rows raises the same "another user" exception. Because nothing is
            ' rolled back here, the caller must roll back its own transaction.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' Runs only after the update affected at least one row. On failure gupdchk(1) and
            ' Session("UpdChk") keep the previous stamp.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            Data_Update = True

        Catch ex As Exception

            ' Logs with the same fields as Data_Set, then rethrows so the caller's rollback can
            ' run.
            Dim ip As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim brs As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ip, brs, guserid, "H0903画", subname, ex.Source, ex.Message))

            Throw ex
        Finally
        End Try

    End Function

    '''<summary>
    '''データチェック
    '''</summary>
    '''<remarks>
    '''Private Function Data_Check() As Boolean
    '''</remarks>
    Private Function Data_Check() As Boolean

        ' Becomes True only after the print window is requested; an exception shows a message and
        ' leaves False.
        Dim LReturn As Boolean = False

        ' Open runs before the Try, so the Close in the Finally runs only once Open has returned.
        Dim chk As New ClsCheck

        chk.Open()
        ' The checker gets the page's prefecture, insurer, month, year and division values before
        ' any check runs.
        chk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        chk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        chk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        chk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        chk.gdiv = gdiv

        Try

            ' Every error label is cleared first, so a mark from an earlier check does not stay
            ' once the error is gone.
            H0021MK.Text = ""                                'H0021MK
            H0022MK.Text = ""                                'H0022MK
            H0023MK.Text = ""                                'H0023MK
            H0024MK.Text = ""                                'H0024MK
            H0025MK.Text = ""                                'H0025MK
            H0026MK.Text = ""                                'H0026MK
            H0027MK.Text = ""                                'H0027MK
            H0028MK.Text = ""                                'H0028MK
            H0041MK.Text = ""                                'H0041MK
            H0042MK.Text = ""                                'H0042MK
            H0043MK.Text = ""                                'H0043MK
            H0044MK.Text = ""                                'H0044MK
            H0045MK.Text = ""                                'H0045MK
            H0046MK.Text = ""                                'H0046MK
            H0047MK.Text = ""                                'H0047MK
            H0048MK.Text = ""                                'H0048MK
            H0081MK.Text = ""                                'H0081MK
            H0082MK.Text = ""                                'H0082MK
            H0083MK.Text = ""                                'H0083MK
            H0084MK.Text = ""                                'H0084MK
            H0085MK.Text = ""                                'H0085MK
            H0086MK.Text = ""                                'H0086MK
            H0087MK.Text = ""                                'H0087MK
            H0101MK.Text = ""                                'H0101MK
            H0102MK.Text = ""                                'H0102MK
            H0103MK.Text = ""                                'H0103MK
            H0104MK.Text = ""                                'H0104MK
            H0105MK.Text = ""                                'H0105MK
            H0106MK.Text = ""                                'H0106MK
            H0107MK.Text = ""                                'H0107MK
            H0191MK.Text = ""                                'H0191MK
            H0192MK.Text = ""                                'H0192MK

            ' The checker calls run in this fixed order; the Exist lookups below read table HJERR,
            ' so they must come after HJERR作.
            chk.HJERR削()
            chk.HJERRW削()

            chk.H0903CHK(0)

            ' The 32 passed here equals the number of error codes looked up below, EH93001 through
            ' EH93032.
            chk.HJERR作(32)

            ' Each lookup passes one error code, table HJERR, column ERRCD and the condition 正誤 =
            ' '×'. A hit sets its paired label to "ERR". Codes pair with labels in order, so
            ' EH93001 marks H0021MK, EH93009 marks H0041MK and EH93032 marks H0192MK.
            If chk.Exist(1, "EH93001", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0021MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93002", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0022MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93003", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0023MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93004", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0024MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93005", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0025MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93006", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0026MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93007", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0027MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93008", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0028MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93009", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0041MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93010", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0042MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93011", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0043MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93012", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0044MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93013", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0045MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93014", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0046MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93015", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0047MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93016", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0048MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93017", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0081MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93018", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0082MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93019", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0083MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93020", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0084MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93021", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0085MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93022", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0086MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93023", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0087MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93024", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0101MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93025", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0102MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93026", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0103MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93027", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0104MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93028", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0105MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93029", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0106MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93030", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0107MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93031", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0191MK.Text = "ERR"                             'ERR1（H0903）
            End If

            If chk.Exist(1, "EH93032", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0192MK.Text = "ERR"                             'ERR1（H0903）
            End If

            ' Session("Param") is set before the window opens. The print window opens after every
            ' check that completes, whether or not any label was marked.
            pm.gikbn1 = 1
            Session("Param") = pm
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            LReturn = True

        Catch ex As Exception

            ' Any failure in clearing, checking or marking ends here with a message box, and the
            ' method returns False.
            JMsgBox("Data_Check", ex.Message)

        Finally

            ' Runs on both the success and the failure path once the Try has been entered.
            chk.Close()

        End Try

        Return LReturn

    End Function

    '''<summary>
    '''Sql SELECT文設定
    '''</summary>
    '''<remarks>
    '''Private Function Sql_Select_Set() As String
    '''</remarks>
    Private Function Sql_Select_Set() As String
        ' Returns only the SQL text; the method does not touch the database.
        Sql_Select_Set = ""
        Dim strSQL As String = ""

        ' Every column is aliased with a tb1_ prefix, so code reading this result must use the
        ' aliased names, for example tb1_H0011 rather than H0011.
        strSQL = "select "

        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.H0011 as tb1_H0011"
        strSQL += ",tb1.H0012 as tb1_H0012"
        strSQL += ",tb1.H0014 as tb1_H0014"
        strSQL += ",tb1.H0015 as tb1_H0015"
        strSQL += ",tb1.H0016 as tb1_H0016"
        strSQL += ",tb1.H0031 as tb1_H0031"
        strSQL += ",tb1.H0032 as tb1_H0032"
        strSQL += ",tb1.H0034 as tb1_H0034"
        strSQL += ",tb1.H0035 as tb1_H0035"
        strSQL += ",tb1.H0036 as tb1_H0036"
        strSQL += ",tb1.H0051 as tb1_H0051"
        strSQL += ",tb1.H0052 as tb1_H0052"
        strSQL += ",tb1.H0054 as tb1_H0054"
        strSQL += ",tb1.H0055 as tb1_H0055"
        strSQL += ",tb1.H0056 as tb1_H0056"
        strSQL += ",tb1.H0071 as tb1_H0071"
        strSQL += ",tb1.H0072 as tb1_H0072"
        strSQL += ",tb1.H0074 as tb1_H0074"
        strSQL += ",tb1.H0075 as tb1_H0075"
        strSQL += ",tb1.H0091 as tb1_H0091"
        strSQL += ",tb1.H0092 as tb1_H0092"
        strSQL += ",tb1.H0094 as tb1_H0094"
        strSQL += ",tb1.H0095 as tb1_H0095"
        strSQL += ",tb1.H0111 as tb1_H0111"
        strSQL += ",tb1.H0112 as tb1_H0112"
        strSQL += ",tb1.H0114 as tb1_H0114"
        strSQL += ",tb1.H0115 as tb1_H0115"
        strSQL += ",tb1.H0131 as tb1_H0131"
        strSQL += ",tb1.H0132 as tb1_H0132"
        strSQL += ",tb1.H0134 as tb1_H0134"
        strSQL += ",tb1.H0135 as tb1_H0135"
        strSQL += ",tb1.H0136 as tb1_H0136"
        strSQL += ",tb1.H0141 as tb1_H0141"
        strSQL += ",tb1.H0142 as tb1_H0142"
        strSQL += ",tb1.H0144 as tb1_H0144"
        strSQL += ",tb1.H0145 as tb1_H0145"
        strSQL += ",tb1.H0146 as tb1_H0146"
        strSQL += ",tb1.H0161 as tb1_H0161"
        strSQL += ",tb1.H0162 as tb1_H0162"
        strSQL += ",tb1.H0164 as tb1_H0164"
        strSQL += ",tb1.H0165 as tb1_H0165"
        strSQL += ",tb1.H0166 as tb1_H0166"
        strSQL += ",tb1.H0171 as tb1_H0171"
        strSQL += ",tb1.H0172 as tb1_H0172"
        strSQL += ",tb1.H0174 as tb1_H0174"
        strSQL += ",tb1.H0175 as tb1_H0175"
        strSQL += ",tb1.H0176 as tb1_H0176"
        strSQL += ",tb1.H0001 as tb1_H0001"
        strSQL += ",tb1.H0013 as tb1_H0013"
        strSQL += ",tb1.H0017 as tb1_H0017"
        strSQL += ",tb1.H0018 as tb1_H0018"
        strSQL += ",tb1.H0021 as tb1_H0021"
        strSQL += ",tb1.H0022 as tb1_H0022"
        strSQL += ",tb1.H0023 as tb1_H0023"
        strSQL += ",tb1.H0024 as tb1_H0024"
        strSQL += ",tb1.H0025 as tb1_H0025"
        strSQL += ",tb1.H0026 as tb1_H0026"
        strSQL += ",tb1.H0027 as tb1_H0027"
        strSQL += ",tb1.H0028 as tb1_H0028"
        strSQL += ",tb1.H0033 as tb1_H0033"
        strSQL += ",tb1.H0037 as tb1_H0037"
        strSQL += ",tb1.H0038 as tb1_H0038"
        strSQL += ",tb1.H0041 as tb1_H0041"
        strSQL += ",tb1.H0042 as tb1_H0042"
        strSQL += ",tb1.H0043 as tb1_H0043"
        strSQL += ",tb1.H0044 as tb1_H0044"
        strSQL += ",tb1.H0045 as tb1_H0045"
        strSQL += ",tb1.H0046 as tb1_H0046"
        strSQL += ",tb1.H0047 as tb1_H0047"
        strSQL += ",tb1.H0048 as tb1_H0048"
        strSQL += ",tb1.H0053 as tb1_H0053"
        strSQL += ",tb1.H0057 as tb1_H0057"
        strSQL += ",tb1.H0058 as tb1_H0058"
        strSQL += ",tb1.H0061 as tb1_H0061"
        strSQL += ",tb1.H0062 as tb1_H0062"
        strSQL += ",tb1.H0073 as tb1_H0073"
        strSQL += ",tb1.H0077 as tb1_H0077"
        strSQL += ",tb1.H0078 as tb1_H0078"
        strSQL += ",tb1.H0081 as tb1_H0081"
        strSQL += ",tb1.H0082 as tb1_H0082"
        strSQL += ",tb1.H0083 as tb1_H0083"
        strSQL += ",tb1.H0084 as tb1_H0084"
        strSQL += ",tb1.H0085 as tb1_H0085"
        strSQL += ",tb1.H0087 as tb1_H0087"
        strSQL += ",tb1.H0088 as tb1_H0088"
        strSQL += ",tb1.H0093 as tb1_H0093"
        strSQL += ",tb1.H0097 as tb1_H0097"
        strSQL += ",tb1.H0098 as tb1_H0098"
        strSQL += ",tb1.H0101 as tb1_H0101"
        strSQL += ",tb1.H0102 as tb1_H0102"
        strSQL += ",tb1.H0103 as tb1_H0103"
        strSQL += ",tb1.H0104 as tb1_H0104"
        strSQL += ",tb1.H0105 as tb1_H0105"
        strSQL += ",tb1.H0107 as tb1_H0107"
        strSQL += ",tb1.H0108 as tb1_H0108"
        strSQL += ",tb1.H0113 as tb1_H0113"
        strSQL += ",tb1.H0117 as tb1_H0117"
        strSQL += ",tb1.H0118 as tb1_H0118"
        strSQL += ",tb1.H0121 as tb1_H0121"
        strSQL += ",tb1.H0122 as tb1_H0122"
        strSQL += ",tb1.H0133 as tb1_H0133"
        strSQL += ",tb1.H0137 as tb1_H0137"
        strSQL += ",tb1.H0138 as tb1_H0138"
        strSQL += ",tb1.H0143 as tb1_H0143"
        strSQL += ",tb1.H0147 as tb1_H0147"
        strSQL += ",tb1.H0148 as tb1_H0148"
        strSQL += ",tb1.H0151 as tb1_H0151"
        strSQL += ",tb1.H0152 as tb1_H0152"
        strSQL += ",tb1.H0163 as tb1_H0163"
        strSQL += ",tb1.H0167 as tb1_H0167"
        strSQL += ",tb1.H0168 as tb1_H0168"
        strSQL += ",tb1.H0173 as tb1_H0173"
        strSQL += ",tb1.H0177 as tb1_H0177"
        strSQL += ",tb1.H0178 as tb1_H0178"
        strSQL += ",tb1.H0181 as tb1_H0181"
        strSQL += ",tb1.H0182 as tb1_H0182"
        strSQL += ",tb1.H0191 as tb1_H0191"
        strSQL += ",tb1.H0192 as tb1_H0192"
        strSQL += ",tb1.H0193 as tb1_H0193"
        ' The ten input flags and UPDCHK come last in the column list, after all the H-numbered
        ' columns.
        strSQL += ",tb1.入力フラグ01 as tb1_入力フラグ01"
        strSQL += ",tb1.入力フラグ02 as tb1_入力フラグ02"
        strSQL += ",tb1.入力フラグ03 as tb1_入力フラグ03"
        strSQL += ",tb1.入力フラグ04 as tb1_入力フラグ04"
        strSQL += ",tb1.入力フラグ05 as tb1_入力フラグ05"
        strSQL += ",tb1.入力フラグ06 as tb1_入力フラグ06"
        strSQL += ",tb1.入力フラグ07 as tb1_入力フラグ07"
        strSQL += ",tb1.入力フラグ08 as tb1_入力フラグ08"
        strSQL += ",tb1.入力フラグ09 as tb1_入力フラグ09"
        strSQL += ",tb1.入力フラグ10 as tb1_入力フラグ10"
        strSQL += ",tb1.UPDCHK as tb1_UPDCHK"

        ' Reads a single table; no joins are made.
        strSQL += " from HENY10113 as tb1"

        ' NENDO is compared as quoted text, while TCD and HCD are inserted unquoted and compared
        ' as numbers; all three values are concatenated straight into the text.
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        strSQL += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        strSQL += " and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & ""
        ' Narrows the result to insurer numbers 300 through 887 inclusive. With gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ at
        ' 299 no row comes back and Data_Set leaves the screen unchanged; at 300 or 887 the row
        ' matches.
        strSQL += " and  tb1.HCD between 300 and 887"

        ' The statement ends with a semicolon, and the whole text is returned in one piece.
        strSQL += ";"
        Sql_Select_Set = strSQL
    End Function
End Class
