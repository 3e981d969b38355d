Imports System.Data.Odbc
Partial Public Class H0904画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' guserid is used here only as one of the fields of each error log entry written in Data_Set
    ''' and Data_Update(db).
    ''' </summary>
    Dim guserid As String
    ''' <summary>
    ''' Its value goes into the WHERE clause of Sql_Select_Set as a bare integer (tb1.TCD = value),
    ''' and Data_Check copies it into ClsCheck before running any check.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Its value goes into the WHERE clause as tb1.HCD and is also limited there to 300 to 887, so
    ''' a value outside that range selects no row.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' In the code shown here, this value is used only by being copied into ClsCheck in Data_Check.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' CStr renders this Date as text, and the result is compared in quotes with tb1.NENDO, so the
    ''' text being matched depends on how CStr formats a Date.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date
    ''' <summary>
    ''' In the code shown here, this value is used only by being copied into ClsCheck in Data_Check.
    ''' </summary>
    Dim gdiv As Integer
    Dim gikbn1 As Integer

    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0001 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' H0011, H0012, H0014 to H0016 are among the boxes that Gamen_Check converts to half-width and
    ''' rewrites as "0" or as a number with thousands separators.
    ''' </summary>
    Protected WithEvents H0011 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0012 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0013 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0014 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0015 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0016 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0017 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0018 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' Data_Check clears each of the ...MK labels and then sets it to "ERR" when its paired error
    ''' code is found.
    ''' </summary>
    Protected WithEvents H0021MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0022MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0023MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0024MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0025MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0026MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0027MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0028MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0021 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0022 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0023 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0181 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0182 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0191MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0192MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0191 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0192 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0193 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents TCD As Global.System.Web.UI.WebControls.Label
    Protected WithEvents HCD As Global.System.Web.UI.WebControls.Label
    '----------------------------------------------------
    ' データ取得設定
    '----------------------------------------------------
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        ' dr stays Nothing until ExecuteSql2 returns, so the Catch block can tell whether there is
        ' a reader to dispose.
        Dim dr As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        ' This is set to True only at the end of the Try block, and every failure is rethrown, so
        ' callers receive either True or an exception and never False.
        Data_Set = False
        ' The method name is taken at run time, so the log entry names this method without a
        ' hard-coded string.
        Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        'SQL文の設定をする
        strSQL = Sql_Select_Set()

        ' strSQL is built before the Try block, so an exception from Sql_Select_Set is not logged
        ' by this method.
        Try

            'データを取得する
            dr = db.ExecuteSql2(strSQL, -1)

            'データがあれば、コントロールに設定する
            If dr.HasRows Then
                ' Read moves to the first row, and only that row reaches Gamen_Set; any further
                ' rows are ignored.
                dr.Read()
                ' Gamen_Set receives the reader already positioned on the row, so it must not call
                ' Read again before reading the columns.
                Call Gamen_Set(dr)
            End If

            ' When the query returns no rows, the controls keep their current values and the
            ' method still returns True.
            dr.Dispose()
            dr = Nothing
            ' True here means only that the query ran; it does not mean a row was found.
            Data_Set = True
        Catch ex As Exception
            ' Client address, browser name and version, user and method go into the log so the
            ' failure can be traced to one request.
            Dim IpAdd As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim BrowserVer As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, IpAdd, BrowserVer, guserid, "H0904画", strMethodName, ex.Source, ex.Message))
            ' This is needed because ExecuteSql2 can throw before dr is assigned, which leaves dr
            ' Nothing.
            If dr IsNot Nothing Then dr.Dispose()
            ' The exception is passed on after logging, so the caller's handler decides how to
            ' report it.
            Throw ex
        Finally

        End Try

    End Function
    '----------------------------------------------------
    ' データ局所更新処理(トランザクションあり)
    '----------------------------------------------------
    Private Function Data_Update() As Boolean

        Dim strSQL As String = ""
        ' This overload creates, connects and disconnects its own OdbcDbIf. The other overload
        ' works only on the one it is given.
        Dim db As New OdbcDbIf
        ' bTran records whether Connect returned without throwing, so the Catch block rolls back
        ' and disconnects only when a connection exists.
        Dim bTran As Boolean = False

        Data_Update = False
        ' One clock reading serves as the single source of the stamp, so the date-time part and
        ' the millisecond part cannot disagree.
        Dim nowDate As Date = DateTime.Now

        '20200608
        gupdchk(0) = nowDate.ToString("yyyy/MM/dd HH:mm:ss") & nowDate.Millisecond.ToString("000")
        ' "yyyy/MM/dd HH:mm:ss" gives 19 characters, and the three millisecond digits make 22.
        ' Keeping 20 leaves only the first millisecond digit, so 457 ms contributes "4".
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        ' gupdchk(0) is set before the Try block, so the new stamp is in place before
        ' Sql_Update_Set_01 builds the statement.
        Try

            'データベース接続
            db.Connect("kokuho")
            ' This flag is set before BeginTransaction, so if BeginTransaction itself throws, the
            ' Catch block still calls RollbackTransaction and Disconnect.
            bTran = True

            'トランザクション開始
            db.BeginTransaction()

            ' A result of 0 from ExecuteSql5 is treated as a conflict, and the message tells the
            ' user that another user has processed the data and to return to the menu.
            strSQL = Sql_Update_Set_01()
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                ' The exception is thrown inside the Try block, so it takes the same path as a
                ' database error: rollback, disconnect, then a message box.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            Else
                'トランザクション終了
                db.CommitTransaction()
                'データベース切断
                db.Disconnect()
                ' gupdchk(1) receives the new stamp only after the commit, and then the whole
                ' array is stored in the session. A failed update therefore leaves
                ' Session("UpdChk") unchanged.
                gupdchk(1) = gupdchk(0)
                Session("UpdChk") = gupdchk
                Data_Update = True
            End If

        Catch ex As Exception

            If bTran Then
                ' Rollback and disconnect happen in the Catch block only. On success, the Else
                ' branch has already committed and disconnected.
                db.RollbackTransaction()
                'データベース切断
                db.Disconnect()
            End If

            ' Errors are shown to the user and not rethrown, so this overload reports failure by
            ' returning False.
            JMsgBox("Data_Updatet", ex.Message)
        Finally

        End Try

    End Function
    '----------------------------------------------------
    ' データ局所更新処理
    '----------------------------------------------------
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        ' This overload uses the caller's OdbcDbIf and never connects, commits, rolls back or
        ' disconnects it, so the transaction belongs to the caller.
        Data_Update = False
        Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Dim strSQL As String = ""
        Dim nowDate As Date = DateTime.Now
        '20200608 S
        gupdchk(0) = nowDate.ToString("yyyy/MM/dd HH:mm:ss") & nowDate.Millisecond.ToString("000")
        ' This is the same 20-character truncation as the other overload, which keeps the stamps
        ' in the same format.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try

            strSQL = Sql_Update_Set_01()

            ' As in the other overload, a result of 0 raises the conflict message. Here it is
            ' logged and rethrown, not shown.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            Else
                ' gupdchk(1) and Session("UpdChk") are updated before the caller commits. If the
                ' caller later rolls back, the session still holds the new stamp.
                gupdchk(1) = gupdchk(0)
                Session("UpdChk") = gupdchk
                Data_Update = True
            End If

        Catch ex As Exception
            Dim IpAdd As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim BrowserVer As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, IpAdd, BrowserVer, guserid, "H0904画", strMethodName, ex.Source, ex.Message))
            ' Rethrowing lets the caller's own error handling run, including any rollback of its
            ' transaction.
            Throw ex
        Finally

        End Try

    End Function
    '----------------------------------------------------
    ' エラーチェック処理
    '----------------------------------------------------
    Private Function Data_Check() As Boolean

        Data_Check = False

        ' The ClsCheck opened here is closed in the Finally block, whether or not the checks
        ' throw.
        Dim clschk As New ClsCheck
        clschk.Open()

        'データパラメータの設定
        clschk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' The same keys that Sql_Select_Set puts in its WHERE clause, plus gﾈﾝｹﾞﾂ and gdiv, are
        ' given to ClsCheck before any check call.
        clschk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        clschk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        clschk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        clschk.gdiv = gdiv

        Try

            'エラーリストの項目を初期化
            H0021MK.Text = ""
            ' Every label is cleared first, so a flag from an earlier check disappears once its
            ' error is gone. Only labels whose code is found below get "ERR" again.
            H0022MK.Text = ""
            H0023MK.Text = ""
            H0024MK.Text = ""
            H0025MK.Text = ""
            H0026MK.Text = ""
            H0027MK.Text = ""
            H0028MK.Text = ""
            H0041MK.Text = ""
            H0042MK.Text = ""
            H0043MK.Text = ""
            H0044MK.Text = ""
            H0045MK.Text = ""
            H0046MK.Text = ""
            H0047MK.Text = ""
            H0048MK.Text = ""
            H0081MK.Text = ""
            H0082MK.Text = ""
            H0083MK.Text = ""
            H0084MK.Text = ""
            H0085MK.Text = ""
            H0086MK.Text = ""
            H0087MK.Text = ""
            H0101MK.Text = ""
            H0102MK.Text = ""
            H0103MK.Text = ""
            H0104MK.Text = ""
            H0105MK.Text = ""
            H0106MK.Text = ""
            H0107MK.Text = ""
            H0191MK.Text = ""
            H0192MK.Text = ""

            'エラーリストの項目を初期化
            clschk.HJERR削()

            '画面上のWORKエラーを初期化
            clschk.HJERRW削()

            'エラーチェック処理
            clschk.H0904CHK(0)
            ' The argument 32 equals the number of error codes tested below, EH94001 to EH94032.
            clschk.HJERR作(32)

            ' Each test passes one code and the same filter text on 正誤, and the label is paired
            ' with the code by position. EH94001–EH94008 map to H0021MK–H0028MK, and
            ' EH94009–EH94016 map to H0041MK–H0048MK.
            If clschk.Exist(1, "EH94001", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0021MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94002", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0022MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94003", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0023MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94004", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0024MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94005", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0025MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94006", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0026MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94007", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0027MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94008", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0028MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94009", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0041MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94010", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0042MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94011", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0043MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94012", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0044MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94013", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0045MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94014", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0046MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94015", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0047MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94016", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0048MK.Text = "ERR"
            End If

            ' EH94017–EH94023 map to H0081MK–H0087MK, which are seven labels. H0088MK is not part
            ' of this series.
            If clschk.Exist(1, "EH94017", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0081MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94018", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0082MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94019", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0083MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94020", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0084MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94021", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0085MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94022", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0086MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94023", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0087MK.Text = "ERR"
            End If

            ' EH94024–EH94030 map to H0101MK–H0107MK, again seven labels.
            If clschk.Exist(1, "EH94024", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0101MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94025", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0102MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94026", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0103MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94027", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0104MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94028", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0105MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94029", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0106MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94030", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0107MK.Text = "ERR"
            End If

            ' The last two codes, EH94031 and EH94032, flag H0191MK and H0192MK. No code in this
            ' method flags a label for H0193.
            If clschk.Exist(1, "EH94031", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0191MK.Text = "ERR"
            End If

            If clschk.Exist(1, "EH94032", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0192MK.Text = "ERR"
            End If

            ' Session("Param") is written before Window_Open, so the value 1 is already in the
            ' session when the page named in the URL is requested.
            pm.gikbn1 = 1
            Session("Param") = pm

            ' The window opens after every check, whether or not any label was flagged.
            Call Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            ' True means the checks ran to the end; it does not mean that no errors were found.
            Data_Check = True


        Catch ex As Exception
            ' Any exception, including one from ClsCheck, is shown in a message box, and the
            ' method returns False.
            JMsgBox("Data_Check", ex.Message)
        Finally
            ' Close runs on both success and failure, which matches the Open call made before the
            ' Try block.
            clschk.Close()
        End Try

    End Function
    '----------------------------------------------------
    ' データ取得SQL文設定
    '----------------------------------------------------
    Private Function Sql_Select_Set() As String

        Sql_Select_Set = ""

        '取得SQL
        Sql_Select_Set = "select "
        'データベース項目
        Sql_Select_Set &= " tb1.NENDO as tb1_NENDO"
        ' Every column is aliased as tb1_ followed by its name, so code reading the result must
        ' use these aliases and not the bare column names.
        Sql_Select_Set &= ",tb1.TCD as tb1_TCD"
        Sql_Select_Set &= ",tb1.HCD as tb1_HCD"
        Sql_Select_Set &= ",tb1.H0011 as tb1_H0011"
        Sql_Select_Set &= ",tb1.H0012 as tb1_H0012"
        Sql_Select_Set &= ",tb1.H0014 as tb1_H0014"
        Sql_Select_Set &= ",tb1.H0015 as tb1_H0015"
        Sql_Select_Set &= ",tb1.H0016 as tb1_H0016"
        Sql_Select_Set &= ",tb1.H0031 as tb1_H0031"
        Sql_Select_Set &= ",tb1.H0032 as tb1_H0032"
        Sql_Select_Set &= ",tb1.H0034 as tb1_H0034"
        Sql_Select_Set &= ",tb1.H0035 as tb1_H0035"
        Sql_Select_Set &= ",tb1.H0036 as tb1_H0036"
        Sql_Select_Set &= ",tb1.H0051 as tb1_H0051"
        Sql_Select_Set &= ",tb1.H0052 as tb1_H0052"
        Sql_Select_Set &= ",tb1.H0054 as tb1_H0054"
        Sql_Select_Set &= ",tb1.H0055 as tb1_H0055"
        Sql_Select_Set &= ",tb1.H0056 as tb1_H0056"
        Sql_Select_Set &= ",tb1.H0071 as tb1_H0071"
        Sql_Select_Set &= ",tb1.H0072 as tb1_H0072"
        Sql_Select_Set &= ",tb1.H0074 as tb1_H0074"
        Sql_Select_Set &= ",tb1.H0075 as tb1_H0075"
        Sql_Select_Set &= ",tb1.H0091 as tb1_H0091"
        Sql_Select_Set &= ",tb1.H0092 as tb1_H0092"
        Sql_Select_Set &= ",tb1.H0094 as tb1_H0094"
        Sql_Select_Set &= ",tb1.H0095 as tb1_H0095"
        Sql_Select_Set &= ",tb1.H0111 as tb1_H0111"
        Sql_Select_Set &= ",tb1.H0112 as tb1_H0112"
        Sql_Select_Set &= ",tb1.H0114 as tb1_H0114"
        Sql_Select_Set &= ",tb1.H0115 as tb1_H0115"
        Sql_Select_Set &= ",tb1.H0131 as tb1_H0131"
        Sql_Select_Set &= ",tb1.H0132 as tb1_H0132"
        Sql_Select_Set &= ",tb1.H0134 as tb1_H0134"
        Sql_Select_Set &= ",tb1.H0135 as tb1_H0135"
        Sql_Select_Set &= ",tb1.H0136 as tb1_H0136"
        Sql_Select_Set &= ",tb1.H0141 as tb1_H0141"
        Sql_Select_Set &= ",tb1.H0142 as tb1_H0142"
        Sql_Select_Set &= ",tb1.H0144 as tb1_H0144"
        Sql_Select_Set &= ",tb1.H0145 as tb1_H0145"
        Sql_Select_Set &= ",tb1.H0146 as tb1_H0146"
        Sql_Select_Set &= ",tb1.H0161 as tb1_H0161"
        Sql_Select_Set &= ",tb1.H0162 as tb1_H0162"
        Sql_Select_Set &= ",tb1.H0164 as tb1_H0164"
        Sql_Select_Set &= ",tb1.H0165 as tb1_H0165"
        Sql_Select_Set &= ",tb1.H0166 as tb1_H0166"
        Sql_Select_Set &= ",tb1.H0171 as tb1_H0171"
        Sql_Select_Set &= ",tb1.H0172 as tb1_H0172"
        Sql_Select_Set &= ",tb1.H0174 as tb1_H0174"
        Sql_Select_Set &= ",tb1.H0175 as tb1_H0175"
        Sql_Select_Set &= ",tb1.H0176 as tb1_H0176"
        ' The columns are not in numeric order. The order matters only to code that reads them by
        ' position.
        Sql_Select_Set &= ",tb1.H0001 as tb1_H0001"
        Sql_Select_Set &= ",tb1.H0013 as tb1_H0013"
        Sql_Select_Set &= ",tb1.H0017 as tb1_H0017"
        Sql_Select_Set &= ",tb1.H0018 as tb1_H0018"
        Sql_Select_Set &= ",tb1.H0021 as tb1_H0021"
        Sql_Select_Set &= ",tb1.H0022 as tb1_H0022"
        Sql_Select_Set &= ",tb1.H0023 as tb1_H0023"
        Sql_Select_Set &= ",tb1.H0024 as tb1_H0024"
        Sql_Select_Set &= ",tb1.H0025 as tb1_H0025"
        Sql_Select_Set &= ",tb1.H0026 as tb1_H0026"
        Sql_Select_Set &= ",tb1.H0027 as tb1_H0027"
        Sql_Select_Set &= ",tb1.H0028 as tb1_H0028"
        Sql_Select_Set &= ",tb1.H0033 as tb1_H0033"
        Sql_Select_Set &= ",tb1.H0037 as tb1_H0037"
        Sql_Select_Set &= ",tb1.H0038 as tb1_H0038"
        Sql_Select_Set &= ",tb1.H0041 as tb1_H0041"
        Sql_Select_Set &= ",tb1.H0042 as tb1_H0042"
        Sql_Select_Set &= ",tb1.H0043 as tb1_H0043"
        Sql_Select_Set &= ",tb1.H0044 as tb1_H0044"
        Sql_Select_Set &= ",tb1.H0045 as tb1_H0045"
        Sql_Select_Set &= ",tb1.H0046 as tb1_H0046"
        Sql_Select_Set &= ",tb1.H0047 as tb1_H0047"
        Sql_Select_Set &= ",tb1.H0048 as tb1_H0048"
        Sql_Select_Set &= ",tb1.H0053 as tb1_H0053"
        Sql_Select_Set &= ",tb1.H0057 as tb1_H0057"
        Sql_Select_Set &= ",tb1.H0058 as tb1_H0058"
        Sql_Select_Set &= ",tb1.H0061 as tb1_H0061"
        Sql_Select_Set &= ",tb1.H0062 as tb1_H0062"
        Sql_Select_Set &= ",tb1.H0073 as tb1_H0073"
        Sql_Select_Set &= ",tb1.H0077 as tb1_H0077"
        Sql_Select_Set &= ",tb1.H0078 as tb1_H0078"
        Sql_Select_Set &= ",tb1.H0081 as tb1_H0081"
        Sql_Select_Set &= ",tb1.H0082 as tb1_H0082"
        Sql_Select_Set &= ",tb1.H0083 as tb1_H0083"
        Sql_Select_Set &= ",tb1.H0084 as tb1_H0084"
        Sql_Select_Set &= ",tb1.H0085 as tb1_H0085"
        Sql_Select_Set &= ",tb1.H0087 as tb1_H0087"
        Sql_Select_Set &= ",tb1.H0088 as tb1_H0088"
        Sql_Select_Set &= ",tb1.H0093 as tb1_H0093"
        Sql_Select_Set &= ",tb1.H0097 as tb1_H0097"
        Sql_Select_Set &= ",tb1.H0098 as tb1_H0098"
        Sql_Select_Set &= ",tb1.H0101 as tb1_H0101"
        Sql_Select_Set &= ",tb1.H0102 as tb1_H0102"
        Sql_Select_Set &= ",tb1.H0103 as tb1_H0103"
        Sql_Select_Set &= ",tb1.H0104 as tb1_H0104"
        Sql_Select_Set &= ",tb1.H0105 as tb1_H0105"
        Sql_Select_Set &= ",tb1.H0107 as tb1_H0107"
        Sql_Select_Set &= ",tb1.H0108 as tb1_H0108"
        Sql_Select_Set &= ",tb1.H0113 as tb1_H0113"
        Sql_Select_Set &= ",tb1.H0117 as tb1_H0117"
        Sql_Select_Set &= ",tb1.H0118 as tb1_H0118"
        Sql_Select_Set &= ",tb1.H0121 as tb1_H0121"
        Sql_Select_Set &= ",tb1.H0122 as tb1_H0122"
        Sql_Select_Set &= ",tb1.H0133 as tb1_H0133"
        Sql_Select_Set &= ",tb1.H0137 as tb1_H0137"
        Sql_Select_Set &= ",tb1.H0138 as tb1_H0138"
        Sql_Select_Set &= ",tb1.H0143 as tb1_H0143"
        Sql_Select_Set &= ",tb1.H0147 as tb1_H0147"
        Sql_Select_Set &= ",tb1.H0148 as tb1_H0148"
        Sql_Select_Set &= ",tb1.H0151 as tb1_H0151"
        Sql_Select_Set &= ",tb1.H0152 as tb1_H0152"
        Sql_Select_Set &= ",tb1.H0163 as tb1_H0163"
        Sql_Select_Set &= ",tb1.H0167 as tb1_H0167"
        Sql_Select_Set &= ",tb1.H0168 as tb1_H0168"
        Sql_Select_Set &= ",tb1.H0173 as tb1_H0173"
        Sql_Select_Set &= ",tb1.H0177 as tb1_H0177"
        Sql_Select_Set &= ",tb1.H0178 as tb1_H0178"
        Sql_Select_Set &= ",tb1.H0181 as tb1_H0181"
        Sql_Select_Set &= ",tb1.H0182 as tb1_H0182"
        Sql_Select_Set &= ",tb1.H0191 as tb1_H0191"
        Sql_Select_Set &= ",tb1.H0192 as tb1_H0192"
        Sql_Select_Set &= ",tb1.H0193 as tb1_H0193"
        ' The ten 入力フラグ columns are selected along with the amounts, so one row supplies both.
        Sql_Select_Set &= ",tb1.入力フラグ01 as tb1_入力フラグ01"
        Sql_Select_Set &= ",tb1.入力フラグ02 as tb1_入力フラグ02"
        Sql_Select_Set &= ",tb1.入力フラグ03 as tb1_入力フラグ03"
        Sql_Select_Set &= ",tb1.入力フラグ04 as tb1_入力フラグ04"
        Sql_Select_Set &= ",tb1.入力フラグ05 as tb1_入力フラグ05"
        Sql_Select_Set &= ",tb1.入力フラグ06 as tb1_入力フラグ06"
        Sql_Select_Set &= ",tb1.入力フラグ07 as tb1_入力フラグ07"
        Sql_Select_Set &= ",tb1.入力フラグ08 as tb1_入力フラグ08"
        Sql_Select_Set &= ",tb1.入力フラグ09 as tb1_入力フラグ09"
        Sql_Select_Set &= ",tb1.入力フラグ10 as tb1_入力フラグ10"
        ' UPDCHK is read in the same query as the data shown on the page.
        Sql_Select_Set &= ",tb1.UPDCHK as tb1_UPDCHK"

        ' Only the table HENY10114, aliased tb1, is read, and no join is made.
        Sql_Select_Set &= " from HENY10114 as tb1"


        'データの取得条件
        Sql_Select_Set &=
            "  where " &
            "tb1.NENDO = " & " '" & CStr(gﾈﾝﾄﾞ) & "' " &
            " and " &
            " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " &
            " and " &
            " tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            " and " &
            " tb1.HCD between 300 and 887"

        ' Before this semicolon, the WHERE clause quotes NENDO and writes TCD and HCD bare. With
        ' TCD 13 and HCD 500 it reads tb1.TCD = 13 and tb1.HCD = 500 and tb1.HCD between 300 and
        ' 887, so an HCD of 200 would match nothing.
        Sql_Select_Set &= ";"

    End Function

End Class
