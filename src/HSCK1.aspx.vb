' Marks the loss-of-qualification checklist as checked. When the user ends the page with the
' completion box ticked, the insurer status records for the session's fiscal year are flagged as
' printed and output, and the user is then returned to the menu. Page_Load copies the login
' parameters from session state into fields on each request. The click handler passes them to u,
' which looks up the matching insurers in the insurer master and updates each one's 状況F row with
' DIV 'H'. Errors are logged with client and session details through LogWrite and then rethrown.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Threading
Imports System.Security.Cryptography
Imports System.Reflection
Imports System.Data.Odbc
Imports System.Data.OleDb

'処理概要）資格喪失対象者チェックリストにチェックを入れる
Public Class HSCK1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Page fields are rebuilt on each request, so these hold only what Page_Load copied from the
    ''' session Param structure for the current postback.
    ''' </summary>
    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer          '市町村番号
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer             '保険者番号
    Dim gﾈﾝｹﾞﾂ As Date                      '処理年月
    Dim gﾈﾝﾄﾞ As Date                       '処理年度(年度の判定を行うため)
    Dim gdiv As Integer                     '業務区分(V4.1 2010/5/7)
    Dim gmenu As String                     'メニュー
    Dim gmenu1 As String                    'メニュー 
    Dim gmenu2 As String                    'メニュー
    Dim gmenu3 As String                    'メニュー
    Dim gikbn1 As Integer                   'ログイン時に選択した帳票
    Dim gikbn2 As Integer                   'ログイン時に選択した帳票
    Dim gikbn3 As Integer                   'ログイン時に選択した帳票
    Dim gskbn1 As String                    'ログイン時に選択した帳票
    Dim gskbn2 As String                    'ログイン時に選択した帳票
    Dim gskbn3 As String                    'ログイン時に選択した帳票
    Dim gchkkey As String
    Dim gupdchk(8) As String

    Dim cm As New ClsCommon()
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'セッションが無効ならタイムアウトとみなしログインページへ
        If Session("Param") Is Nothing Then
            ' Redirect with its default end-response behaviour stops the request here, so the
            ' field copying below does not run without session data.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' ｾｯｼｮﾝの取得
            pm = Session("Param")
        End If
        guserid = pm.guserid
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        gdiv = pm.gdiv
        gmenu = pm.gmenu
        gmenu1 = pm.gmenu1
        gmenu2 = pm.gmenu2
        gmenu3 = pm.gmenu3
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3
    End Sub
    Protected Sub 終了_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 終了.Click
        ' The update runs only when the completion box is ticked; either way the user is sent back
        ' to the menu stored in the session.
        If チェック完了.Checked Then
            ' Passing 0 selects the single insurer number from the session, limited to insurer
            ' numbers 1 through 887; for example insurer 12 is updated, while insurer 900 matches
            ' no master row and nothing changes.
            Call u(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 1, 887)
        End If
        Dim s As String

        'ジャンプ'
        s = gmenu
        Response.Redirect(s)

    End Sub
    ''' <summary>
    ''' Returns True once every matching insurer has been processed; on failure it logs and throws a
    ''' wrapped exception instead of returning False, and the connection is closed in all cases.
    ''' </summary>
    Public Function u(ByVal gNENDO As Date _
                , ByVal gTCD As Integer _
                , ByVal gHCD As Integer _
                , ByVal gSEL As Integer _
                , ByVal gSHCD As Integer _
                , ByVal gEHCD As Integer _
                ) As Boolean

        Dim MASTDr As OdbcDataReader = Nothing
        Dim ShjouDr As OdbcDataReader = Nothing
        Dim cn As New OdbcDbIf
        Dim bConn As Boolean = False
        Dim ret As Boolean = False

        '保険者マスタから該当の医療保険者を取得
        Dim SQLtxt As String = "Select"
        SQLtxt = SQLtxt & " TCD"
        SQLtxt = SQLtxt & ",HCD"
        SQLtxt = SQLtxt & " From 保険者マスタ"
        SQLtxt = SQLtxt & " Where TCD =" & gTCD
        ' gSEL 0 picks exactly the given insurer number; any other value picks every insurer
        ' flagged SEL = 1 under the given prefecture code.
        If gSEL = 0 Then
            SQLtxt = SQLtxt & " And HCD =" & gHCD
        Else
            SQLtxt = SQLtxt & " And SEL =1"
        End If
        ' The range applies in both modes, so an insurer outside gSHCD to gEHCD is skipped even
        ' when named directly.
        SQLtxt = SQLtxt & " And HCD Between " & gSHCD & " And " & gEHCD
        SQLtxt = SQLtxt & " Order By HCD"
        SQLtxt = SQLtxt & ";"


        Try
            'DBオープン
            Call cn.Connect("kokuho")
            ' Set only after Connect succeeds, so the Finally block does not disconnect a
            ' connection that never opened.
            bConn = True
            MASTDr = cn.ExecuteSql2(SQLtxt, -1)
            While MASTDr.Read

                SQLtxt = "Select"
                SQLtxt = SQLtxt & " *"
                SQLtxt = SQLtxt & " From 状況F"
                ' Only the status row for the requested fiscal year with DIV 'H' is considered;
                ' insurers without such a row are left untouched.
                SQLtxt = SQLtxt & " Where NENDO ='" & gNENDO & "'"
                SQLtxt = SQLtxt & "   And TCD =" & MASTDr("TCD")
                SQLtxt = SQLtxt & "   And HCD =" & MASTDr("HCD")
                SQLtxt = SQLtxt & "   And DIV ='H'"
                SQLtxt = SQLtxt & ";"
                ShjouDr = cn.ExecuteSql2(SQLtxt, -1)
                'データが存在した場合更新に入る
                If ShjouDr.Read Then
                    SQLtxt = ""
                    SQLtxt = SQLtxt & " Update 状況F"
                    SQLtxt = SQLtxt & "    Set 印刷F    = 1"
                    SQLtxt = SQLtxt & "       ,ﾌﾛｯﾋﾟｨF  = 1"
                    ' The completion flag is set only when the return menu is HMENU2.aspx; from
                    ' other menus only the print and output flags and the check timestamp change.
                    If gmenu = "HMENU2.aspx" Then
                        SQLtxt = SQLtxt & "  ,完了F = 1"
                    End If
                    SQLtxt = SQLtxt & "   ,ﾁｪｯｸ日付 = '" & Date.Today & "'"
                    SQLtxt = SQLtxt & "   ,ﾁｪｯｸ時間 = '" & Date.Now.ToLongTimeString & "'"
                    ' The WHERE clause reuses the key values read from the status row itself, so
                    ' the update targets the row just found.
                    SQLtxt = SQLtxt & " Where NENDO = '" & ShjouDr("NENDO") & "'"
                    SQLtxt = SQLtxt & "   And TCD   = " & ShjouDr("TCD")
                    SQLtxt = SQLtxt & "   And HCD   = " & ShjouDr("HCD")
                    SQLtxt = SQLtxt & "   And DIV   = '" & ShjouDr("DIV") & "'"
                    cn.ExecuteSql(SQLtxt, -1)
                End If
                ' Each status reader is disposed inside the loop before the next insurer's query
                ' is issued.
                ShjouDr.Dispose()
            End While

            MASTDr.Dispose()
            ret = True
        Catch ex As Exception
            LogWrite("HSCK1", System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
            ' The inner exception is kept, so callers see the original database error under the
            ' page and method name.
            Throw New Exception(String.Format("{0} {1}", "HSCK1", System.Reflection.MethodBase.GetCurrentMethod.Name), ex)
        Finally
            'DBクローズ
            If bConn Then cn.Disconnect()
            cn.Dispose()

        End Try

        Return ret

    End Function
    '------------------------------------------------------------------------------------------------------------
    'サブモジュール
    '別ウインドウでページを開く
    '　　　ペジ指定
    '------------------------------------------------------------------------------------------------------------
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        ' Once the page loads in the browser, the script opens pName in a new 900 by 750 window
        ' named by pTitle.
        ScriptManager.RegisterStartupScript(Me, Me.GetType, "", "window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750');", True)
    End Sub
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are escaped and quotes and line breaks are removed, so the message can sit
        ' inside the single-quoted JavaScript string of the alert.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace(Chr(34), "")
        ' pMsg1 also serves as the script key, so a second message with the same title in one
        ' response is not registered again.
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), pMsg1, "alert('" & pMsg1 & "\n" & pMsg2 & "');", True)
    End Sub

    ''' <summary>
    ''' ﾛｸﾞ出力
    ''' </summary>
    ''' <param name="ClassName">ｸﾗｽ名</param>
    ''' <param name="FunctionName">関数名</param>
    ''' <param name="ex">例外</param>
    Private Sub LogWrite(ByVal ClassName As String, ByVal FunctionName As String, ByVal ex As Exception)
        Dim ipAddr As String = HttpContext.Current.Request.UserHostAddress
        Dim browser As String = Request.Browser.Browser + Request.Browser.Version
        Dim ssionid As String = String.Empty
        Dim uid As String = Me.guserid
        Const logformat As String = "USERIP={0} BROWSER={1} SSID={2} USER={3} {4}_{5}  {6}: {7}"

        ' When the page field holds an empty user ID, the session's USERID is used instead; a
        ' field left as Nothing is not replaced, because String.Empty.Equals(Nothing) is False.
        If String.Empty.Equals(uid) AndAlso Not Me.Session("USERID") Is Nothing Then
            uid = CStr(Me.Session("USERID"))
        End If

        If Not Me.Session Is Nothing Then
            ssionid = Me.Session.SessionID
        End If

        ' The line combines client address, browser, session ID, user, and the class and method
        ' names with the exception source and message; no stack trace is included.
        cm.LogWrite(String.Format(logformat _
                                , ipAddr _
                                , browser _
                                , ssionid _
                                , uid _
                                , ClassName _
                                , FunctionName, ex.Source, ex.Message))
    End Sub

End Class
