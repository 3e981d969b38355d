' Loads, saves and validates the H07画 page's data through ODBC connections to the "kokuho" source.
' Data_Set reads one row from Sql_Select_Set and hands it to Gamen_Set. Data_Update runs three
' UPDATE statements; when none of them returns 0, it copies a fresh timestamp into every slot of
' gupdchk and stores the array in Session("UpdChk"). Both come as a pair: the parameterless
' overload opens its own connection, shows failures through JMsgBox and returns False, while the
' overload taking an OdbcDbIf uses the caller's connection, writes an error log line and rethrows.
' Data_Check runs a ClsCheck pass, marks flagged labels with ERR or CHK, focuses the first flagged
' text box and opens the HPRINT.aspx error print window.
Imports System.Data.Odbc
Imports System.Web
Imports System.Web.UI.WebControls

Partial Public Class H07画
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Opens its own connection to "kokuho", runs the query from Sql_Select_Set and passes only the
    ''' first row to Gamen_Set, ignoring any later rows. It returns True whenever the query runs,
    ''' even when it finds no rows; in that case the controls keep whatever they already showed. On
    ''' any exception it releases the reader and the connection, shows the message through JMsgBox
    ''' and returns False, so callers must check the result instead of catching an exception.
    ''' </summary>
    Private Function Data_Set() As Boolean
        Dim dbReader As OdbcDataReader = Nothing
        Dim Sql As String = ""
        Dim cn As OdbcDbIf = New OdbcDbIf
        Dim rtn As Boolean = False

        ' The SQL text is built before the Try block, so an exception from Sql_Select_Set is not
        ' handled here and reaches the caller.
        Sql = Sql_Select_Set()

        Try

            ' 接続文字列
            cn.Connect("kokuho")
            ' The reader is created inside Try, so a failing Connect or query leaves dbReader as
            ' Nothing, and the Catch block checks for that before disposing it.
            dbReader = cn.ExecuteSql2(Sql, -1)

            ' HasRows is tested before Read so that Gamen_Set only ever receives a reader
            ' positioned on a row.
            If (dbReader.HasRows) Then

                dbReader.Read()

                '// gem(入力の値)をテキストボックスに設定
                Gamen_Set(dbReader)

            End If

            cn.Disconnect()
            dbReader.Dispose()

            rtn = True

        Catch ex As Exception

            ' dbReader is still Nothing when Connect or ExecuteSql2 threw, hence the guard;
            ' Disconnect is called in both cases.
            If dbReader IsNot Nothing Then dbReader.Dispose()
            cn.Disconnect()

            JMsgBox("Data_Set", ex.Message)

            Return rtn
        End Try

        Return rtn
    End Function

    ''' <summary>
    ''' Performs the same read as the parameterless overload but on a connection the caller has
    ''' opened and still owns. It neither connects nor disconnects, so the caller decides when db
    ''' closes. A missing row also gives True with the controls untouched. Failures are not shown to
    ''' the user here; they are logged and rethrown, so the method only returns after a successful
    ''' read and its result is then always True.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim Sql As String = ""
        Dim rtn As Boolean = False
        ' The current method's name, read through reflection, fills the method field of the error
        ' log line.
        Dim mid = Reflection.MethodBase.GetCurrentMethod().Name

        Sql = Sql_Select_Set()

        Try

            ' DBレコード読込
            dr = db.ExecuteSql2(Sql, -1)

            If dr.HasRows Then
                dr.Read()
                ' 画面表示
                Gamen_Set(dr)
            End If
            ' Only the reader is released here; the connection stays open for the caller's next
            ' step.
            dr.Dispose()
            rtn = True

        Catch exp As Exception

            If dr IsNot Nothing Then dr.Dispose()

            Dim ip As String = HttpContext.Current.Request.UserHostAddress
            Dim browserInfo As String = Request.Browser.Browser & Request.Browser.Version

            ' The seven values go to cm.ErrorLogMessageFormat in this order: client address,
            ' browser name joined with its version, guserid, the page name "H07画", the method
            ' name, the exception source and its message.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ip, browserInfo, guserid, "H07画", mid, exp.Source, exp.Message))

            ' Rethrowing leaves the caller, which owns db, to decide what to do with the
            ' connection after the failure.
            Throw exp

        End Try

        Return rtn
    End Function

    ''' <summary>
    ''' Saves the page by running three UPDATE statements inside one transaction on a connection it
    ''' opens itself. Each statement must return a nonzero result. A 0 aborts with the message that
    ''' another user has already processed the data, and the transaction is rolled back so that none
    ''' of the three is kept. Only after the commit do all four slots of gupdchk take the new stamp
    ''' and the array get saved to Session("UpdChk"). Errors are shown through JMsgBox and give
    ''' False.
    ''' </summary>
    Private Function Data_Update() As Boolean
        Dim Sql As String = ""
        Dim cn As OdbcDbIf = New OdbcDbIf
        ' flg1 becomes True just before the transaction starts, and the Catch block rolls back and
        ' disconnects only when it is set, so a failure inside Connect skips both steps.
        Dim flg1 As Boolean = False
        Dim rtn As Boolean = False

        ' 更新チェック用データ更新
        Dim dt As DateTime = DateTime.Now
        ' The stamp is the 19-character "yyyy/MM/dd HH:mm:ss" text plus the millisecond padded to
        ' three digits, cut to 20 characters, so only the first digit of the millisecond is kept.
        ' For example, 123 ms adds "123" and keeps "1", 7 ms adds "007" and keeps "0", and 700 ms
        ' keeps "7". The cut never fails, because three digits always follow the 19 characters.
        gupdchk(0) = dt.ToString("yyyy/MM/dd HH:mm:ss") & dt.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        ' gupdchk(0) is assigned before Try and before any of the SQL builders run. After a
        ' failure it therefore holds the new stamp, while slots 1 to 3 and Session("UpdChk") keep
        ' the previous one.
        Try
            ' 接続文字列
            cn.Connect("kokuho")

            flg1 = True
            cn.BeginTransaction()

            ' The statements run in the fixed order 01, 02, 03. A 0 from any of them stops the
            ' sequence, so later statements never run, and the rollback also undoes the statements
            ' that already succeeded.
            Sql = Sql_Update_Set_01()

            ' A result of 0 is reported as a change made by another user and turned into an
            ' exception, so that the rollback path in the Catch block handles it.
            If cn.ExecuteSql5(Sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            Sql = Sql_Update_Set_02()

            If cn.ExecuteSql5(Sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            Sql = Sql_Update_Set_03()

            If cn.ExecuteSql5(Sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' The commit comes before the session is updated, so Session("UpdChk") never holds a
            ' stamp for changes that were rolled back.
            cn.CommitTransaction()
            cn.Disconnect()

            ' For example, a save at 10:15:30.456 puts the same 20-character stamp, ending in
            ' "10:15:304", into slots 0 to 3.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            gupdchk(3) = gupdchk(0)
            Session("UpdChk") = gupdchk

            rtn = True

        Catch ex As Exception

            If flg1 Then
                cn.RollbackTransaction()
                cn.Disconnect()
            End If

            JMsgBox("Data_Updatet", ex.Message)

            Return rtn
        End Try

        Return rtn
    End Function

    ''' <summary>
    ''' Runs the same three updates, checks and stamp handling as the connection-owning overload,
    ''' but on the caller's connection. It opens, commits and rolls back nothing, so the caller must
    ''' run it inside its own transaction if the three statements are to succeed or fail together.
    ''' The stamp reaches gupdchk and the session as soon as all three return nonzero, before the
    ''' caller has committed anything.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim Sql = ""
        Dim rtn As Boolean = False
        Dim mid = Reflection.MethodBase.GetCurrentMethod().Name

        ' 更新チェック用データ更新
        Dim dt As DateTime = DateTime.Now
        ' Same 20-character stamp as the connection-owning overload. The 20th character is the
        ' tenths of a second.
        gupdchk(0) = dt.ToString("yyyy/MM/dd HH:mm:ss") & dt.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try

            ' A 0 from any statement stops the remaining ones, but statements that already ran
            ' stay pending on the caller's connection for the caller to deal with.
            Sql = Sql_Update_Set_01()
            ' UPDATE実行
            If db.ExecuteSql5(Sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            Sql = Sql_Update_Set_02()
            ' UPDATE実行
            If db.ExecuteSql5(Sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            Sql = Sql_Update_Set_03()
            ' UPDATE実行
            If db.ExecuteSql5(Sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            gupdchk(3) = gupdchk(0)
            Session("UpdChk") = gupdchk
            rtn = True

        Catch exp As Exception

            Dim ip As String = HttpContext.Current.Request.UserHostAddress
            Dim browserInfo As String = Request.Browser.Browser & Request.Browser.Version

            ' The log line has the same seven fields as the one in Data_Set, with mid naming this
            ' method. The exception is then rethrown so the caller can undo the statements that
            ' already ran.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ip, browserInfo, guserid, "H07画", mid, exp.Source, exp.Message))

            Throw exp

        End Try

        Return rtn
    End Function
    '========================================================================================
    ' チェック処理
    '========================================================================================
    Private Function Data_Check() As Boolean
        ' Runs the H07 validation through ClsCheck and marks the page with the results. All marker
        ' labels are cleared first. Each code flagged with 正誤 '×' then writes ERR into its label,
        ' and each code flagged with 正誤 '△' writes CHK. Focus goes to the text box of the first
        ' flagged code that names one, in checking order. The error print page opens whether or
        ' not anything was flagged. The method returns True whenever the pass completes, even when
        ' errors were found, and False after an exception, which is shown through JMsgBox. db is
        ' closed in Finally in both cases.
        Dim rtn As Boolean = False
        Dim db As New ClsCheck

        ' オープン処理
        db.Open()

        ' パラメータ値を設定
        db.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' These key values are copied into the checker before any of its check calls run.
        db.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        db.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        db.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        db.gdiv = gdiv

        ' FocusPos stays Nothing until the first flagged check that names a text box. Every later
        ' check tests it for Nothing, so the earliest such check in the sequence below sets the
        ' focus.
        Dim FocusPos As TextBox = Nothing

        Try
            ' チェックエラー内容を表示するラベルエリアをクリア
            H0012MK.Text = ""
            ' Every marker label is emptied before the checks, so a mark from an earlier run does
            ' not survive once the data is corrected. A label missing from this list would keep
            ' its old text.
            H0016MK.Text = ""
            H0023MK.Text = ""

            H1021MK.Text = ""
            H1031MK.Text = ""

            H1044MK.Text = ""
            H1054MK.Text = ""
            H1064MK.Text = ""
            H1074MK.Text = ""
            H1084MK.Text = ""
            H1094MK.Text = ""
            H1104MK.Text = ""
            H1114MK.Text = ""
            H1124MK.Text = ""
            H1134MK.Text = ""
            H1144MK.Text = ""
            H1154MK.Text = ""
            H1164MK.Text = ""
            H1174MK.Text = ""
            H1184MK.Text = ""

            H1201MK.Text = ""

            H1211MK.Text = ""
            H1212MK.Text = ""
            H1213MK.Text = ""

            H2021MK.Text = ""
            H2031MK.Text = ""

            H2044MK.Text = ""
            H2054MK.Text = ""
            H2064MK.Text = ""
            H2074MK.Text = ""
            H2084MK.Text = ""
            H2094MK.Text = ""
            H2104MK.Text = ""
            H2114MK.Text = ""
            H2124MK.Text = ""
            H2134MK.Text = ""
            H2144MK.Text = ""
            H2154MK.Text = ""
            H2164MK.Text = ""
            H2174MK.Text = ""
            H2184MK.Text = ""

            H2201MK.Text = ""

            H2211MK.Text = ""
            H2212MK.Text = ""
            H2213MK.Text = ""

            H3021MK.Text = ""
            H3031MK.Text = ""

            H3044MK.Text = ""
            H3054MK.Text = ""
            H3064MK.Text = ""
            H3074MK.Text = ""
            H3084MK.Text = ""
            H3094MK.Text = ""
            H3104MK.Text = ""
            H3114MK.Text = ""
            H3124MK.Text = ""

            H3201MK.Text = ""

            H3211MK.Text = ""
            H3212MK.Text = ""
            H3213MK.Text = ""

            H4021MK.Text = ""
            H4031MK.Text = ""

            H4044MK.Text = ""
            H4054MK.Text = ""
            H4064MK.Text = ""
            H4074MK.Text = ""
            H4084MK.Text = ""
            H4094MK.Text = ""
            H4104MK.Text = ""
            H4114MK.Text = ""
            H4124MK.Text = ""

            H4201MK.Text = ""

            H4211MK.Text = ""
            H4212MK.Text = ""
            H4213MK.Text = ""

            H4305MK.Text = ""
            H4309MK.Text = ""
            H4311MK.Text = ""

            H1191MK.Text = ""
            H2191MK.Text = ""
            H3191MK.Text = ""
            H4191MK.Text = ""

            FocusPos = Nothing

            ' These four calls run in this order before any Exist lookup. Every lookup below reads
            ' the HJERR table through its ERRCD column, so the marks reflect whatever these calls
            ' leave in that table.
            db.HJERR削()
            db.HJERRW削()
            db.H07CHK(0)
            db.HJERR作(79)

            ' ERR_1************************************************************** 
            '1-1
            If db.Exist(1, "EH07001", "HJERR", "ERRCD", "正誤 = '×' ") Then
                ' The seven '×' checks in each of the four groups follow one pattern. Group k
                ' starts at code number 7(k-1)+1, and its codes, in order, mark labels Hk211,
                ' Hk213, Hk191, Hk212, Hk021, Hk031 and Hk201. Example: group 3 starts at EH07015,
                ' so EH07019, its fifth code, marks H3021MK. These checks set ERR only and never
                ' move the focus.
                H1211MK.Text = "ERR"
            End If
            '1-1
            If db.Exist(1, "EH07002", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1213MK.Text = "ERR"
            End If
            '1-2
            If db.Exist(1, "EH07003", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1191MK.Text = "ERR"
            End If
            ''異動
            If db.Exist(1, "EH07004", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1212MK.Text = "ERR"
            End If

            '世帯員数 1～2990
            If db.Exist(1, "EH07005", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1021MK.Text = "ERR"
            End If

            '資格喪失者等数
            If db.Exist(1, "EH07006", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1031MK.Text = "ERR"
            End If

            '負担区分
            If db.Exist(1, "EH07007", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1201MK.Text = "ERR"
            End If

            ' ERR_2************************************************************** 
            '1-1
            If db.Exist(1, "EH07008", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2211MK.Text = "ERR"
            End If
            '1-1
            If db.Exist(1, "EH07009", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2213MK.Text = "ERR"
            End If
            '1-2
            If db.Exist(1, "EH07010", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2191MK.Text = "ERR"
            End If
            ''異動
            If db.Exist(1, "EH07011", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2212MK.Text = "ERR"
            End If

            '世帯員数 1～2990
            If db.Exist(1, "EH07012", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2021MK.Text = "ERR"
            End If

            '資格喪失者等数
            If db.Exist(1, "EH07013", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2031MK.Text = "ERR"
            End If

            '負担区分
            If db.Exist(1, "EH07014", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2201MK.Text = "ERR"
            End If

            ' ERR_3************************************************************** 
            '1-1
            If db.Exist(1, "EH07015", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3211MK.Text = "ERR"
            End If
            '1-1
            If db.Exist(1, "EH07016", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3213MK.Text = "ERR"
            End If
            '1-2
            If db.Exist(1, "EH07017", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3191MK.Text = "ERR"
            End If
            ''異動
            If db.Exist(1, "EH07018", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3212MK.Text = "ERR"
            End If

            '世帯員数 1～2990
            If db.Exist(1, "EH07019", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3021MK.Text = "ERR"
            End If

            '資格喪失者等数
            If db.Exist(1, "EH07020", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3031MK.Text = "ERR"
            End If

            '負担区分
            If db.Exist(1, "EH07021", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3201MK.Text = "ERR"
            End If

            ' ERR_4************************************************************** 
            '1-1
            If db.Exist(1, "EH07022", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4211MK.Text = "ERR"
            End If
            '1-1
            If db.Exist(1, "EH07023", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4213MK.Text = "ERR"
            End If
            '1-2
            If db.Exist(1, "EH07024", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4191MK.Text = "ERR"
            End If
            ''異動
            If db.Exist(1, "EH07025", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4212MK.Text = "ERR"
            End If

            '世帯員数 1～2990
            If db.Exist(1, "EH07026", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4021MK.Text = "ERR"
            End If

            '資格喪失者等数
            If db.Exist(1, "EH07027", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4031MK.Text = "ERR"
            End If

            '負担区分
            If db.Exist(1, "EH07028", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4201MK.Text = "ERR"
            End If

            '）法第108条第1項第3号の納付済保険料
            If db.Exist(1, "EH07029", "HJERR", "ERRCD", "正誤 = '×' ") Then
                ' From EH07029 on, a flagged '×' code marks two labels, the one beside its input
                ' and a subtotal label, and offers its text box for focus. Because these checks
                ' run before the '△' checks, they take precedence for focus.
                H0012MK.Text = "ERR"
                H4305MK.Text = "ERR"		'給付費交付額小計
                If FocusPos Is Nothing Then
                    FocusPos = H0012
                End If
            End If

            '）法第108条第1項第3号2次減免額
            If db.Exist(1, "EH07030", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0016MK.Text = "ERR"
                H4309MK.Text = "ERR"		'給付費交付額小計
                If FocusPos Is Nothing Then
                    FocusPos = H0016
                End If
            End If

            '）法第108条第1項第3号被保険者に係る申請者一部負担金額相当額
            If db.Exist(1, "EH07079", "HJERR", "ERRCD", "正誤 = '×' ") Then
                ' EH07079 is checked between 030 and 031, so despite its high number it takes
                ' focus ahead of every '△' check.
                H0023MK.Text = "ERR"
                H4311MK.Text = "ERR"        '給付費交付額（特例） 小計
                If FocusPos Is Nothing Then
                    FocusPos = H0023
                End If
            End If

            '(1)療養の給付
            If db.Exist(1, "EH07031", "HJERR", "ERRCD", "正誤 = '△' ") Then
                ' Each '△' check writes CHK into the marker of one row and offers that row's first
                ' box for focus. Row n of the section marks the label whose middle digits step by
                ' ten from 04, and focuses the box ending in n. Example: EH07035 is the fifth row,
                ' so it marks H1084MK and targets H104405.
                H1044MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104401
                End If
            End If
            If db.Exist(1, "EH07032", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1054MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104402
                End If
            End If
            If db.Exist(1, "EH07033", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1064MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104403
                End If
            End If
            If db.Exist(1, "EH07034", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1074MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104404
                End If
            End If
            If db.Exist(1, "EH07035", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1084MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104405
                End If
            End If
            If db.Exist(1, "EH07036", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1094MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104406
                End If
            End If
            If db.Exist(1, "EH07037", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1104MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104407
                End If
            End If
            If db.Exist(1, "EH07038", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1114MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104408
                End If
            End If
            If db.Exist(1, "EH07039", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1124MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104409
                End If
            End If
            If db.Exist(1, "EH07040", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1134MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104410
                End If
            End If
            If db.Exist(1, "EH07041", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1144MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104411
                End If
            End If
            If db.Exist(1, "EH07042", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1154MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104412
                End If
            End If
            If db.Exist(1, "EH07043", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1164MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104413
                End If
            End If
            If db.Exist(1, "EH07044", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1174MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104414
                End If
            End If
            If db.Exist(1, "EH07045", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1184MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H104415
                End If
            End If

            '(2)食事療養
            If db.Exist(1, "EH07046", "HJERR", "ERRCD", "正誤 = '△' ") Then
                ' Section (2) uses codes EH07046 to 052 for rows 1 to 7, then jumps to EH07067,
                ' 068 and 073 to 078 for rows 8 to 15. Each row's code is fixed by its own If
                ' statement, so adding a row means choosing its code explicitly, not taking the
                ' next number.
                H2044MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204401
                End If
            End If
            If db.Exist(1, "EH07047", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2054MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204402
                End If
            End If
            If db.Exist(1, "EH07048", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2064MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204403
                End If
            End If
            If db.Exist(1, "EH07049", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2074MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204404
                End If
            End If
            If db.Exist(1, "EH07050", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2084MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204405
                End If
            End If
            If db.Exist(1, "EH07051", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2094MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204406
                End If
            End If
            If db.Exist(1, "EH07052", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2104MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204407
                End If
            End If

            If db.Exist(1, "EH07067", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2114MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204408
                End If
            End If
            If db.Exist(1, "EH07068", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2124MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204409
                End If
            End If
            If db.Exist(1, "EH07073", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2134MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204410
                End If
            End If
            If db.Exist(1, "EH07074", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2144MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204411
                End If
            End If
            If db.Exist(1, "EH07075", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2154MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204412
                End If
            End If
            If db.Exist(1, "EH07076", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2164MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204413
                End If
            End If
            If db.Exist(1, "EH07077", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2174MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204414
                End If
            End If
            If db.Exist(1, "EH07078", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2184MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H204415
                End If
            End If
            '------
            '(3)一部負担金
            If db.Exist(1, "EH07053", "HJERR", "ERRCD", "正誤 = '△' ") Then
                ' Section (3) has nine rows: EH07053 to 059 for rows 1 to 7, then EH07069 and 070
                ' for rows 8 and 9.
                H3044MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H304401
                End If
            End If
            If db.Exist(1, "EH07054", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3054MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H304402
                End If
            End If
            If db.Exist(1, "EH07055", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3064MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H304403
                End If
            End If
            If db.Exist(1, "EH07056", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3074MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H304404
                End If
            End If
            If db.Exist(1, "EH07057", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3084MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H304405
                End If
            End If
            If db.Exist(1, "EH07058", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3094MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H304406
                End If
            End If
            If db.Exist(1, "EH07059", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3104MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H304407
                End If
            End If
            If db.Exist(1, "EH07069", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3114MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H304408
                End If
            End If
            If db.Exist(1, "EH07070", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3124MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H304409
                End If
            End If
            '------
            '(4)特別療養費
            If db.Exist(1, "EH07060", "HJERR", "ERRCD", "正誤 = '△' ") Then
                ' Section (4) is laid out like section (3): EH07060 to 066 for rows 1 to 7, then
                ' EH07071 and 072 for rows 8 and 9.
                H4044MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H404401
                End If
            End If
            If db.Exist(1, "EH07061", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4054MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H404402
                End If
            End If
            If db.Exist(1, "EH07062", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4064MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H404403
                End If
            End If
            If db.Exist(1, "EH07063", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4074MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H404404
                End If
            End If
            If db.Exist(1, "EH07064", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4084MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H404405
                End If
            End If
            If db.Exist(1, "EH07065", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4094MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H404406
                End If
            End If
            If db.Exist(1, "EH07066", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4104MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H404407
                End If
            End If
            If db.Exist(1, "EH07071", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4114MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H404408
                End If
            End If
            If db.Exist(1, "EH07072", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4124MK.Text = "CHK"
                If FocusPos Is Nothing Then
                    FocusPos = H404409
                End If
            End If


            ' フォーカス移動
            If Not FocusPos Is Nothing Then
                ' Only one box ever receives focus; when nothing is flagged, the page keeps its
                ' current focus.
                FocusPos.Focus()
            End If

            pm.gikbn1 = 1

            ' gikbn1 is set before pm is stored, so Session("Param") already holds the updated
            ' value when the print window with P=ERR1 is requested.
            Session("Param") = pm
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            ' Reached after the print window is requested, whatever marks were set. The ERR and
            ' CHK labels, not this value, show whether problems were found.
            Return True

        Catch ex As Exception

            ' An exception from any check or from the print call ends up here. Labels already
            ' marked keep their marks, and rtn is still False.
            JMsgBox("Data_Check", ex.Message)

            ' チェックでエラーになった場合の処理
        Finally
            ' クローズ処理
            db.Close()
        End Try

        ' Only reached after the Catch block, so the value returned here is always False.
        Return rtn
    End Function

End Class
