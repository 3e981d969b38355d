' Code-behind for a page that loads one database row into a grid of text boxes and labels and
' shows it under a heading built from the working fiscal year. Page_Load runs on every request. It
' restores the logon parameters from session, redirecting when they are gone, and builds gchkkey.
' On the first request only, it also sets the form up: read-only fields, select-on-focus, heading,
' prefecture and insurer names. It then calls Data_Set and puts focus on the first editable text
' box. Data_Set runs the query from Sql_Select_Set over ODBC and hands the first row to Gamen_Set.
Imports System.Data.Odbc

Partial Public Class H0903画
    Inherits System.Web.UI.Page

    '''<summary>
    '''Label461 コントロール。
    '''</summary>
    Protected WithEvents Label461 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label462 コントロール。
    '''</summary>
    Protected WithEvents Label462 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label463 コントロール。
    '''</summary>
    Protected WithEvents Label463 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label464 コントロール。
    '''</summary>
    Protected WithEvents Label464 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label465 コントロール。
    '''</summary>
    Protected WithEvents Label465 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label466 コントロール。
    '''</summary>
    Protected WithEvents Label466 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H0181 コントロール。
    '''</summary>
    Protected WithEvents H0181 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H0182 コントロール。
    '''</summary>
    Protected WithEvents H0182 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label469 コントロール。
    '''</summary>
    Protected WithEvents Label469 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label470 コントロール。
    '''</summary>
    Protected WithEvents Label470 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label471 コントロール。
    '''</summary>
    Protected WithEvents Label471 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label472 コントロール。
    '''</summary>
    Protected WithEvents Label472 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H0191MK コントロール。
    '''</summary>
    Protected WithEvents H0191MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H0192MK コントロール。
    '''</summary>
    Protected WithEvents H0192MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label475 コントロール。
    '''</summary>
    Protected WithEvents Label475 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label476 コントロール。
    '''</summary>
    Protected WithEvents Label476 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label477 コントロール。
    '''</summary>
    Protected WithEvents Label477 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H0191 コントロール。
    '''</summary>
    Protected WithEvents H0191 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H0192 コントロール。
    '''</summary>
    Protected WithEvents H0192 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H0193 コントロール。
    '''</summary>
    Protected WithEvents H0193 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label481 コントロール。
    '''</summary>
    Protected WithEvents Label481 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label482 コントロール。
    '''</summary>
    Protected WithEvents Label482 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label483 コントロール。
    '''</summary>
    Protected WithEvents Label483 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''登録ボタン コントロール。
    '''</summary>
    Protected WithEvents 登録ボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''ﾁｪｯｸボタン コントロール。
    '''</summary>
    Protected WithEvents ﾁｪｯｸボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''仕様ボタン コントロール。
    '''</summary>
    Protected WithEvents 仕様ボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''戻るボタン コントロール。
    '''</summary>
    Protected WithEvents 戻るボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''TCD コントロール。
    '''</summary>
    Protected WithEvents TCD As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TNM コントロール。
    '''</summary>
    Protected WithEvents TNM As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''HCD コントロール。
    '''</summary>
    Protected WithEvents HCD As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''HNM コントロール。
    '''</summary>
    Protected WithEvents HNM As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label326 コントロール。
    '''</summary>
    Protected WithEvents Label326 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label327 コントロール。
    '''</summary>
    Protected WithEvents Label327 As Global.System.Web.UI.WebControls.Label

    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'セッションタイムアウト時の処理
        If Session("Param") Is Nothing Then
            ' A missing "Param" entry is treated as a session timeout. The one-argument
            ' Response.Redirect ends the response, so nothing below runs for such a request.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' CType throws InvalidCastException if the session entry holds anything other than a
            ' ClsCommon.Param_Struct.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        'ユーザーID
        guserid = pm.guserid
        'ログオン都道府県番号
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        'ログオン保険者番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        '作業年月
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        '作業年度
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        ' gdiv and gmenu are copied unchanged. gdiv also supplies the last two digits of gchkkey
        ' below.
        gdiv = pm.gdiv
        gmenu = pm.gmenu
        '国保組合または国保連を判断()
        gikbn1 = pm.gikbn1
        ' The gikbn values are copied as a set of three and none of them is tested in this page's
        ' shown code.
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        '作業区分
        gskbn1 = pm.gskbn1
        ' The gskbn values are copied the same way. Only the copy happens here.
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        ' Builds a 17-character key from fixed-width pieces: the year of gﾈﾝﾄﾞ (4), gﾈﾝｹﾞﾂ as
        ' yyyyMM (6), the prefecture number (2), the insurer number (3) and gdiv (2). For example,
        ' year 2020, month 2020/05, prefecture 7, insurer 12 and div 3 give
        ' "2020"+"202005"+"07"+"012"+"03" = "20202020050701203". A prefecture number above 99 or
        ' an insurer number above 999 would widen its piece and shift every later position.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") &
                  gﾈﾝｹﾞﾂ.ToString("yyyyMM") &
                  gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") &
                  gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") &
                  gdiv.ToString("d2")

        ' gupdchk is replaced only when the session holds "UpdChk". Otherwise it keeps whatever
        ' value it already has.
        If Not Session("UpdChk") Is Nothing Then
            ' The session entry must be a String array or this cast throws.
            gupdchk = CType(Session("UpdChk"), String())
        End If


        ' Everything inside this block runs only on the initial request, not on postbacks. That
        ' includes the read-only flags, the scripts, the heading and the data load.
        If Not IsPostBack Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' When the parameters mark the data as locked (gLock = 1), the register and check
            ' buttons are hidden. The back button's confirmation script is also cleared, so
            ' leaving the page no longer warns about unsaved data.
            If pm.gLock = 1 Then '更新対象でない場合
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If
            NENDO.ReadOnly = True
            NENDO.Visible = False
            ' These fields are fixed as read-only on every load, whatever gLock is. Only the
            ' fields not listed here stay editable, and the focus loop at the end looks for
            ' exactly those.
            H0001.ReadOnly = True
            H0013.ReadOnly = True
            H0017.ReadOnly = True
            H0018.ReadOnly = True
            H0021.ReadOnly = True
            H0022.ReadOnly = True
            H0023.ReadOnly = True
            H0024.ReadOnly = True
            H0025.ReadOnly = True
            H0026.ReadOnly = True
            H0027.ReadOnly = True
            H0028.ReadOnly = True
            H0033.ReadOnly = True
            H0037.ReadOnly = True
            H0038.ReadOnly = True
            H0041.ReadOnly = True
            H0042.ReadOnly = True
            H0043.ReadOnly = True
            H0044.ReadOnly = True
            H0045.ReadOnly = True
            H0046.ReadOnly = True
            H0047.ReadOnly = True
            H0048.ReadOnly = True
            H0053.ReadOnly = True
            H0057.ReadOnly = True
            H0058.ReadOnly = True
            H0061.ReadOnly = True
            H0062.ReadOnly = True
            H0073.ReadOnly = True
            H0077.ReadOnly = True
            H0078.ReadOnly = True
            H0081.ReadOnly = True
            H0082.ReadOnly = True
            H0083.ReadOnly = True
            H0084.ReadOnly = True
            H0085.ReadOnly = True
            H0087.ReadOnly = True
            H0088.ReadOnly = True
            H0093.ReadOnly = True
            H0097.ReadOnly = True
            H0098.ReadOnly = True
            H0101.ReadOnly = True
            H0102.ReadOnly = True
            H0103.ReadOnly = True
            H0104.ReadOnly = True
            H0105.ReadOnly = True
            H0107.ReadOnly = True
            H0108.ReadOnly = True
            H0113.ReadOnly = True
            H0117.ReadOnly = True
            H0118.ReadOnly = True
            H0121.ReadOnly = True
            H0122.ReadOnly = True
            H0133.ReadOnly = True
            H0137.ReadOnly = True
            H0138.ReadOnly = True
            H0143.ReadOnly = True
            H0147.ReadOnly = True
            H0148.ReadOnly = True
            H0151.ReadOnly = True
            H0152.ReadOnly = True
            H0163.ReadOnly = True
            H0167.ReadOnly = True
            H0168.ReadOnly = True
            H0173.ReadOnly = True
            H0177.ReadOnly = True
            H0178.ReadOnly = True
            H0181.ReadOnly = True
            H0182.ReadOnly = True
            H0191.ReadOnly = True
            H0192.ReadOnly = True
            H0193.ReadOnly = True

            ' Each listed box selects its whole text when it receives focus, so typing replaces
            ' the old value instead of appending to it. The list includes read-only boxes as well
            ' as editable ones.
            NENDO.Attributes.Add("onfocus", "this.select();")
            H0001.Attributes.Add("onfocus", "this.select();")
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0013.Attributes.Add("onfocus", "this.select();")
            H0014.Attributes.Add("onfocus", "this.select();")
            H0015.Attributes.Add("onfocus", "this.select();")
            H0016.Attributes.Add("onfocus", "this.select();")
            H0017.Attributes.Add("onfocus", "this.select();")
            H0018.Attributes.Add("onfocus", "this.select();")
            H0021.Attributes.Add("onfocus", "this.select();")
            H0022.Attributes.Add("onfocus", "this.select();")
            H0023.Attributes.Add("onfocus", "this.select();")
            H0024.Attributes.Add("onfocus", "this.select();")
            H0025.Attributes.Add("onfocus", "this.select();")
            H0026.Attributes.Add("onfocus", "this.select();")
            H0027.Attributes.Add("onfocus", "this.select();")
            H0028.Attributes.Add("onfocus", "this.select();")
            H0031.Attributes.Add("onfocus", "this.select();")
            H0032.Attributes.Add("onfocus", "this.select();")
            H0033.Attributes.Add("onfocus", "this.select();")
            H0034.Attributes.Add("onfocus", "this.select();")
            H0035.Attributes.Add("onfocus", "this.select();")
            H0036.Attributes.Add("onfocus", "this.select();")
            H0037.Attributes.Add("onfocus", "this.select();")
            H0038.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0042.Attributes.Add("onfocus", "this.select();")
            H0043.Attributes.Add("onfocus", "this.select();")
            H0044.Attributes.Add("onfocus", "this.select();")
            H0045.Attributes.Add("onfocus", "this.select();")
            H0046.Attributes.Add("onfocus", "this.select();")
            H0047.Attributes.Add("onfocus", "this.select();")
            H0048.Attributes.Add("onfocus", "this.select();")
            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0053.Attributes.Add("onfocus", "this.select();")
            H0054.Attributes.Add("onfocus", "this.select();")
            H0055.Attributes.Add("onfocus", "this.select();")
            H0056.Attributes.Add("onfocus", "this.select();")
            H0057.Attributes.Add("onfocus", "this.select();")
            H0058.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0062.Attributes.Add("onfocus", "this.select();")
            H0071.Attributes.Add("onfocus", "this.select();")
            H0072.Attributes.Add("onfocus", "this.select();")
            H0073.Attributes.Add("onfocus", "this.select();")
            H0074.Attributes.Add("onfocus", "this.select();")
            H0075.Attributes.Add("onfocus", "this.select();")
            H0077.Attributes.Add("onfocus", "this.select();")
            H0078.Attributes.Add("onfocus", "this.select();")
            H0081.Attributes.Add("onfocus", "this.select();")
            H0082.Attributes.Add("onfocus", "this.select();")
            H0083.Attributes.Add("onfocus", "this.select();")
            H0084.Attributes.Add("onfocus", "this.select();")
            H0085.Attributes.Add("onfocus", "this.select();")
            H0087.Attributes.Add("onfocus", "this.select();")
            H0088.Attributes.Add("onfocus", "this.select();")
            H0091.Attributes.Add("onfocus", "this.select();")
            H0092.Attributes.Add("onfocus", "this.select();")
            H0093.Attributes.Add("onfocus", "this.select();")
            H0094.Attributes.Add("onfocus", "this.select();")
            H0095.Attributes.Add("onfocus", "this.select();")
            H0097.Attributes.Add("onfocus", "this.select();")
            H0098.Attributes.Add("onfocus", "this.select();")
            H0101.Attributes.Add("onfocus", "this.select();")
            H0102.Attributes.Add("onfocus", "this.select();")
            H0103.Attributes.Add("onfocus", "this.select();")
            H0104.Attributes.Add("onfocus", "this.select();")
            H0105.Attributes.Add("onfocus", "this.select();")
            H0107.Attributes.Add("onfocus", "this.select();")
            H0108.Attributes.Add("onfocus", "this.select();")
            H0111.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")
            H0113.Attributes.Add("onfocus", "this.select();")
            H0114.Attributes.Add("onfocus", "this.select();")
            H0115.Attributes.Add("onfocus", "this.select();")
            H0117.Attributes.Add("onfocus", "this.select();")
            H0118.Attributes.Add("onfocus", "this.select();")
            H0121.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")
            H0131.Attributes.Add("onfocus", "this.select();")
            H0132.Attributes.Add("onfocus", "this.select();")
            H0133.Attributes.Add("onfocus", "this.select();")
            H0134.Attributes.Add("onfocus", "this.select();")
            H0135.Attributes.Add("onfocus", "this.select();")
            H0136.Attributes.Add("onfocus", "this.select();")
            H0137.Attributes.Add("onfocus", "this.select();")
            H0138.Attributes.Add("onfocus", "this.select();")
            H0141.Attributes.Add("onfocus", "this.select();")
            H0142.Attributes.Add("onfocus", "this.select();")
            H0143.Attributes.Add("onfocus", "this.select();")
            H0144.Attributes.Add("onfocus", "this.select();")
            H0145.Attributes.Add("onfocus", "this.select();")
            H0146.Attributes.Add("onfocus", "this.select();")
            H0147.Attributes.Add("onfocus", "this.select();")
            H0148.Attributes.Add("onfocus", "this.select();")
            H0151.Attributes.Add("onfocus", "this.select();")
            H0152.Attributes.Add("onfocus", "this.select();")
            H0161.Attributes.Add("onfocus", "this.select();")
            H0162.Attributes.Add("onfocus", "this.select();")
            H0163.Attributes.Add("onfocus", "this.select();")
            H0164.Attributes.Add("onfocus", "this.select();")
            H0165.Attributes.Add("onfocus", "this.select();")
            H0166.Attributes.Add("onfocus", "this.select();")
            H0167.Attributes.Add("onfocus", "this.select();")
            H0168.Attributes.Add("onfocus", "this.select();")
            H0171.Attributes.Add("onfocus", "this.select();")
            H0172.Attributes.Add("onfocus", "this.select();")
            H0173.Attributes.Add("onfocus", "this.select();")
            H0174.Attributes.Add("onfocus", "this.select();")
            H0175.Attributes.Add("onfocus", "this.select();")
            H0176.Attributes.Add("onfocus", "this.select();")
            H0177.Attributes.Add("onfocus", "this.select();")
            H0178.Attributes.Add("onfocus", "this.select();")
            H0181.Attributes.Add("onfocus", "this.select();")
            H0182.Attributes.Add("onfocus", "this.select();")
            H0191.Attributes.Add("onfocus", "this.select();")
            H0192.Attributes.Add("onfocus", "this.select();")
            H0193.Attributes.Add("onfocus", "this.select();")

            ' The fiscal year is stored in NENDO as a full yyyy/MM/dd date string.
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' Only for the year date 2019/01/01, the date passed to cm.GetWareki is moved five
            ' months forward with DateAdd("M", 5, …). It becomes 2019/06/01 and is formatted as
            ' "20190601". Every other year passes its own date formatted as yyyyMMdd.
            If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費補助金対象給付費算出表"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費補助金対象給付費算出表"
            End If

            ' Format "00" pads the prefecture number to two digits, for example 7 → "07", matching
            ' the d2 piece of gchkkey.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The lookup condition is built by string concatenation, so with TCD "07" the
            ' condition text is "TCD = 07". The last argument is passed as an empty string.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            ' Format "000" pads the insurer number to three digits, for example 12 → "012".
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' The same concatenated form as the prefecture lookup is used, for example "HCD =
            ' 012".
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")
            'データセット
            Call Data_Set()

            ' The variables are declared As Object, so Controls, Visible, ReadOnly and Focus are
            ' resolved by late binding at run time.
            Dim ctrl, child As Object
            ' Only the page's top-level controls and their direct children are searched. A text
            ' box nested deeper, for example inside a panel within the form, is never considered.
            For Each ctrl In Me.Page.Controls
                For Each child In ctrl.Controls
                    ' The type test compares the exact type name, so a class derived from TextBox
                    ' does not match. AndAlso keeps Visible and ReadOnly from being read on
                    ' controls that are not text boxes.
                    If child.GetType().ToString() = "System.Web.UI.WebControls.TextBox" AndAlso (child.Visible = True And child.ReadOnly = False) Then
                        ' Focus targets the first visible, writable text box in control order.
                        ' After Data_Set and the ReadOnly settings above, that is the first field
                        ' the user can type into.
                        child.Focus()
                        ' Exit For leaves only the inner loop. The outer loop continues with the
                        ' next top-level control and can call Focus again on a text box found
                        ' there.
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub
 
    ''' <summary>
    ''' 画面表示データ取得処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Data_Set() As Boolean
        ' The reader is declared outside the Try so the Catch can dispose it. It stays Nothing if
        ' the failure happens before ExecuteSql2 returns.
        Dim OdbcReader As OdbcDataReader = Nothing
        Dim strSQLSelect As String = ""
        ' A new OdbcDbIf is created for each call, and every path through this function calls
        ' Disconnect on it.
        Dim odbc As OdbcDbIf = New OdbcDbIf
        ' rBln stays False unless the whole Try block completes. The result reports success, not
        ' whether a row was found. Page_Load calls this with Call and ignores the result.
        Dim rBln As Boolean = False

        '検索句（条件）
        strSQLSelect = Sql_Select_Set()

        ' Sql_Select_Set is called before the Try, so an exception while building the SQL is not
        ' caught here.
        Try
            'ＤＢオープン
            Call odbc.Connect("kokuho")

            ' The query text comes from Sql_Select_Set and is passed with -1 as the second
            ' argument.
            OdbcReader = odbc.ExecuteSql2(strSQLSelect, -1)

            ' With no rows, nothing is written to the screen. The controls keep the values set in
            ' Page_Load and the function still returns True.
            If OdbcReader.HasRows = True Then
                'データセット
                Call OdbcReader.Read()
                ' Read moves the reader onto the first row before Gamen_Set receives it. Any
                ' further rows are never read.
                Call Gamen_Set(OdbcReader)
            End If
            ' The connection is closed before the reader is disposed.
            Call odbc.Disconnect()
            OdbcReader.Dispose()
            ' Reached only after the data has been fetched and the connection closed without an
            ' exception, including the case of no rows.
            rBln = True

        Catch ex As Exception
            ' The null check covers failures in Connect or ExecuteSql2, where no reader was ever
            ' assigned.
            If OdbcReader IsNot Nothing Then OdbcReader.Dispose()
            ' Disconnect is called here without its own handling, so an exception from it leaves
            ' this Catch block.
            odbc.Disconnect()
            ' Errors are reported to the user through JMsgBox with the method name and exception
            ' message instead of being rethrown, and the function then returns False.
            JMsgBox("Data_Set", ex.Message)
        End Try
        ' True only when the Try block finished. The value says nothing about whether any data was
        ' shown.
        Return rBln
    End Function

End Class
