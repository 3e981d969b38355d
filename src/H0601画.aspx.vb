' Shows one row of the HENY071 table for the year, prefecture and insurer codes held in the
' session, lets the user edit part of its amounts, and writes every displayed amount back. On
' first load, Page_Load marks most boxes read-only, fills the headings and names, and calls
' Data_Set, which runs Sql_Select_Set and hands the row to Gamen_Set. The register button runs
' Gamen_Check, then one transaction that calls Data_Update, ClsKousin.H0601更 and Data_Set again
' before committing. Concurrent edits are caught by comparing the row's UPDCHK stamp. That stamp
' is kept in gupdchk and carried between requests in Session("UpdChk"). The back button either
' calls ClsHan.HS画 or deletes the row, depending on whether a registration happened, and then
' redirects.
Imports System.Data.Odbc
Imports System.Web
Imports System.Text
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class H0601画
    Inherits System.Web.UI.Page

    '年月・市町村・保険者等の制御変数
    Dim guserid As String
    ''' <summary>
    ''' Page fields do not survive between requests, so Page_Load copies these values from the
    ''' session Param on every request, postbacks included. The year, prefecture and insurer values
    ''' become the row key in every SQL statement on this page.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer

    ''' <summary>
    ''' Redirect target for the back button; when it is empty the page goes to HMENU1.aspx instead.
    ''' </summary>
    Dim gmenu As String        'ﾒﾆｭｰからの遷移先

    Dim gikbn1 As Integer           'ﾒﾆｭｰ表示制御
    Dim gikbn2 As Integer           'ﾒﾆｭｰ表示制御
    Dim gikbn3 As Integer           'ﾒﾆｭｰ表示制御
    Dim gskbn1 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn2 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn3 As String        'ﾒﾆｭｰ表示制御(支部名)

    ''' <summary>
    ''' Built in Page_Load by joining the year of gﾈﾝﾄﾞ, the yyyyMM of gﾈﾝｹﾞﾂ, and the prefecture,
    ''' insurer and gdiv codes padded to 2, 3 and 2 digits. With prefecture 1, insurer 5 and gdiv 2
    ''' the tail is "01" "005" "02", so the key ends "0100502".
    ''' </summary>
    Dim gchkkey As String      '排他制御用キー(年度＋月＋都道府県コード＋保険者コード)
    ''' <summary>
    ''' Nine slots, 0 to 8. Slot 0 holds the new UPDCHK stamp being written and slot 1 holds the
    ''' stamp last read from the row. Page_Load replaces this array with the session copy when one
    ''' exists, so the length after a postback is whatever was stored there.
    ''' </summary>
    Dim gupdchk(8) As String      '排他制御用情報区分１：キー、区分２：更新日時、区分３：最終更新者ＩＤ、
    '　　　　　　　　　　　　　　　　　区分７：変更無し区分４：更新前の値数値、区分５：更新後の値数値、区分６：項目名
#Region " Web フォーム デザイナで生成されたコード "
    ''' <summary>
    ''' Shared helper whose Refer, Refer2, GetWareki, GetWarekiR, LogWrite and Log_Put calls this
    ''' page relies on for lookups, heading text and logging.
    ''' </summary>
    Dim cm As New ClsCommon()
    ''' <summary>
    ''' Session parameter block, assigned in Page_Load. Its gLock value decides whether registration
    ''' is offered and how the back button behaves.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct

    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents ButtonDefault As System.Web.UI.WebControls.Button
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents NENDO As System.Web.UI.WebControls.TextBox
    Protected WithEvents 見出し As System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As System.Web.UI.WebControls.Label
    Protected WithEvents Label5 As System.Web.UI.WebControls.Label
    Protected WithEvents Label6 As System.Web.UI.WebControls.Label
    Protected WithEvents Label7 As System.Web.UI.WebControls.Label
    Protected WithEvents Label8 As System.Web.UI.WebControls.Label
    Protected WithEvents Label9 As System.Web.UI.WebControls.Label
    Protected WithEvents Label11 As System.Web.UI.WebControls.Label
    Protected WithEvents Label12 As System.Web.UI.WebControls.Label
    Protected WithEvents Label13 As System.Web.UI.WebControls.Label
    Protected WithEvents Label14 As System.Web.UI.WebControls.Label
    Protected WithEvents Label15 As System.Web.UI.WebControls.Label
    Protected WithEvents Label16 As System.Web.UI.WebControls.Label
    Protected WithEvents Label17 As System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Each numbered text box matches the HENY071 column with the same name. The one exception is
    ''' H0081, which reads and writes the column H0081_A.
    ''' </summary>
    Protected WithEvents H0011 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0012 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0013 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label21 As System.Web.UI.WebControls.Label
    Protected WithEvents Label22 As System.Web.UI.WebControls.Label
    Protected WithEvents Label23 As System.Web.UI.WebControls.Label
    Protected WithEvents Label24 As System.Web.UI.WebControls.Label
    Protected WithEvents Label25 As System.Web.UI.WebControls.Label
    Protected WithEvents Label26 As System.Web.UI.WebControls.Label
    Protected WithEvents H0021 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label28 As System.Web.UI.WebControls.Label
    Protected WithEvents Text001 As System.Web.UI.WebControls.Label
    Protected WithEvents Label30 As System.Web.UI.WebControls.Label
    Protected WithEvents Label31 As System.Web.UI.WebControls.Label
    Protected WithEvents Label32 As System.Web.UI.WebControls.Label
    Protected WithEvents Label33 As System.Web.UI.WebControls.Label
    Protected WithEvents H0031 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0032 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0033 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label37 As System.Web.UI.WebControls.Label
    Protected WithEvents Label38 As System.Web.UI.WebControls.Label
    Protected WithEvents Label39 As System.Web.UI.WebControls.Label
    Protected WithEvents Label40 As System.Web.UI.WebControls.Label
    Protected WithEvents Label41 As System.Web.UI.WebControls.Label
    Protected WithEvents Label42 As System.Web.UI.WebControls.Label
    Protected WithEvents H0041 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0043 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label45 As System.Web.UI.WebControls.Label
    Protected WithEvents Label46 As System.Web.UI.WebControls.Label
    Protected WithEvents Label47 As System.Web.UI.WebControls.Label
    Protected WithEvents Label48 As System.Web.UI.WebControls.Label
    Protected WithEvents Label49 As System.Web.UI.WebControls.Label
    Protected WithEvents Label50 As System.Web.UI.WebControls.Label
    Protected WithEvents Label51 As System.Web.UI.WebControls.Label
    Protected WithEvents Label52 As System.Web.UI.WebControls.Label
    Protected WithEvents Label53 As System.Web.UI.WebControls.Label
    Protected WithEvents Label54 As System.Web.UI.WebControls.Label
    Protected WithEvents H0051 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0052 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0053 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label58 As System.Web.UI.WebControls.Label
    Protected WithEvents Label59 As System.Web.UI.WebControls.Label
    Protected WithEvents Label60 As System.Web.UI.WebControls.Label
    Protected WithEvents Label61 As System.Web.UI.WebControls.Label
    Protected WithEvents Label62 As System.Web.UI.WebControls.Label
    Protected WithEvents Label63 As System.Web.UI.WebControls.Label
    Protected WithEvents H0061 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label65 As System.Web.UI.WebControls.Label
    Protected WithEvents Label66 As System.Web.UI.WebControls.Label
    Protected WithEvents Label67 As System.Web.UI.WebControls.Label
    Protected WithEvents Label68 As System.Web.UI.WebControls.Label
    Protected WithEvents Label69 As System.Web.UI.WebControls.Label
    Protected WithEvents H0071 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0073 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0074 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label73 As System.Web.UI.WebControls.Label
    Protected WithEvents Label74 As System.Web.UI.WebControls.Label
    Protected WithEvents Label75 As System.Web.UI.WebControls.Label
    Protected WithEvents Label76 As System.Web.UI.WebControls.Label
    Protected WithEvents Label77 As System.Web.UI.WebControls.Label
    Protected WithEvents H0081 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label79 As System.Web.UI.WebControls.Label
    Protected WithEvents Label80 As System.Web.UI.WebControls.Label
    Protected WithEvents Label81 As System.Web.UI.WebControls.Label
    Protected WithEvents Label82 As System.Web.UI.WebControls.Label
    Protected WithEvents H0092 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label84 As System.Web.UI.WebControls.Label
    Protected WithEvents Label85 As System.Web.UI.WebControls.Label
    Protected WithEvents Label86 As System.Web.UI.WebControls.Label
    Protected WithEvents H0372 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label88 As System.Web.UI.WebControls.Label
    Protected WithEvents Label89 As System.Web.UI.WebControls.Label
    Protected WithEvents Label90 As System.Web.UI.WebControls.Label
    Protected WithEvents H0102 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label92 As System.Web.UI.WebControls.Label
    Protected WithEvents Label93 As System.Web.UI.WebControls.Label
    Protected WithEvents Label94 As System.Web.UI.WebControls.Label
    Protected WithEvents H0112 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label96 As System.Web.UI.WebControls.Label
    Protected WithEvents Label97 As System.Web.UI.WebControls.Label
    Protected WithEvents Label98 As System.Web.UI.WebControls.Label
    Protected WithEvents Label99 As System.Web.UI.WebControls.Label
    Protected WithEvents H0122 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label101 As System.Web.UI.WebControls.Label
    Protected WithEvents Label102 As System.Web.UI.WebControls.Label
    Protected WithEvents Label103 As System.Web.UI.WebControls.Label
    Protected WithEvents Label104 As System.Web.UI.WebControls.Label
    Protected WithEvents H0134 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label106 As System.Web.UI.WebControls.Label
    Protected WithEvents Label107 As System.Web.UI.WebControls.Label
    Protected WithEvents Label108 As System.Web.UI.WebControls.Label
    Protected WithEvents H0144 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label110 As System.Web.UI.WebControls.Label
    Protected WithEvents Label114 As System.Web.UI.WebControls.Label
    Protected WithEvents Label121 As System.Web.UI.WebControls.Label
    Protected WithEvents Label122 As System.Web.UI.WebControls.Label
    Protected WithEvents H0154 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label124 As System.Web.UI.WebControls.Label
    Protected WithEvents Label125 As System.Web.UI.WebControls.Label
    Protected WithEvents Label126 As System.Web.UI.WebControls.Label
    Protected WithEvents H0164 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label128 As System.Web.UI.WebControls.Label
    Protected WithEvents Label129 As System.Web.UI.WebControls.Label
    Protected WithEvents Label130 As System.Web.UI.WebControls.Label
    Protected WithEvents H0174 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label132 As System.Web.UI.WebControls.Label
    Protected WithEvents Label133 As System.Web.UI.WebControls.Label
    Protected WithEvents Label134 As System.Web.UI.WebControls.Label
    Protected WithEvents H0184 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label136 As System.Web.UI.WebControls.Label
    Protected WithEvents Text002 As System.Web.UI.WebControls.Label
    Protected WithEvents Label138 As System.Web.UI.WebControls.Label
    Protected WithEvents Label139 As System.Web.UI.WebControls.Label
    Protected WithEvents Label140 As System.Web.UI.WebControls.Label
    Protected WithEvents H0192 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label142 As System.Web.UI.WebControls.Label
    Protected WithEvents Label143 As System.Web.UI.WebControls.Label
    Protected WithEvents Label144 As System.Web.UI.WebControls.Label
    Protected WithEvents H0382 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label146 As System.Web.UI.WebControls.Label
    Protected WithEvents Label147 As System.Web.UI.WebControls.Label
    Protected WithEvents Label148 As System.Web.UI.WebControls.Label
    Protected WithEvents H0202 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label150 As System.Web.UI.WebControls.Label
    Protected WithEvents Label151 As System.Web.UI.WebControls.Label
    Protected WithEvents Label152 As System.Web.UI.WebControls.Label
    Protected WithEvents Label153 As System.Web.UI.WebControls.Label
    Protected WithEvents H0212 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label155 As System.Web.UI.WebControls.Label
    Protected WithEvents Label156 As System.Web.UI.WebControls.Label
    Protected WithEvents Label157 As System.Web.UI.WebControls.Label
    Protected WithEvents H0222 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label159 As System.Web.UI.WebControls.Label
    Protected WithEvents Label160 As System.Web.UI.WebControls.Label
    Protected WithEvents Label161 As System.Web.UI.WebControls.Label
    Protected WithEvents Label162 As System.Web.UI.WebControls.Label
    Protected WithEvents H0234 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label164 As System.Web.UI.WebControls.Label
    Protected WithEvents Label165 As System.Web.UI.WebControls.Label
    Protected WithEvents Label166 As System.Web.UI.WebControls.Label
    Protected WithEvents H0244 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label168 As System.Web.UI.WebControls.Label
    Protected WithEvents Label169 As System.Web.UI.WebControls.Label
    Protected WithEvents Label170 As System.Web.UI.WebControls.Label
    Protected WithEvents Label171 As System.Web.UI.WebControls.Label
    Protected WithEvents H0254 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label173 As System.Web.UI.WebControls.Label
    Protected WithEvents Label174 As System.Web.UI.WebControls.Label
    Protected WithEvents Label175 As System.Web.UI.WebControls.Label
    Protected WithEvents H0264 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label177 As System.Web.UI.WebControls.Label
    Protected WithEvents Label178 As System.Web.UI.WebControls.Label
    Protected WithEvents Label179 As System.Web.UI.WebControls.Label
    Protected WithEvents H0274 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label181 As System.Web.UI.WebControls.Label
    Protected WithEvents Label182 As System.Web.UI.WebControls.Label
    Protected WithEvents Label183 As System.Web.UI.WebControls.Label
    Protected WithEvents H0284 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label185 As System.Web.UI.WebControls.Label
    Protected WithEvents Label186 As System.Web.UI.WebControls.Label
    Protected WithEvents Label187 As System.Web.UI.WebControls.Label
    Protected WithEvents Label188 As System.Web.UI.WebControls.Label
    Protected WithEvents Label189 As System.Web.UI.WebControls.Label
    Protected WithEvents Label190 As System.Web.UI.WebControls.Label
    Protected WithEvents Label191 As System.Web.UI.WebControls.Label
    Protected WithEvents Label192 As System.Web.UI.WebControls.Label
    Protected WithEvents Label193 As System.Web.UI.WebControls.Label
    Protected WithEvents H0291 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0292 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0293 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label197 As System.Web.UI.WebControls.Label
    Protected WithEvents Label198 As System.Web.UI.WebControls.Label
    Protected WithEvents Label199 As System.Web.UI.WebControls.Label
    Protected WithEvents Label200 As System.Web.UI.WebControls.Label
    Protected WithEvents Label201 As System.Web.UI.WebControls.Label
    Protected WithEvents Label202 As System.Web.UI.WebControls.Label
    Protected WithEvents H0301 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label204 As System.Web.UI.WebControls.Label
    Protected WithEvents Label205 As System.Web.UI.WebControls.Label
    Protected WithEvents Label206 As System.Web.UI.WebControls.Label
    Protected WithEvents Label207 As System.Web.UI.WebControls.Label
    Protected WithEvents Label208 As System.Web.UI.WebControls.Label
    Protected WithEvents H0311 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0313 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0314 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label212 As System.Web.UI.WebControls.Label
    Protected WithEvents Label213 As System.Web.UI.WebControls.Label
    Protected WithEvents Label214 As System.Web.UI.WebControls.Label
    Protected WithEvents Label215 As System.Web.UI.WebControls.Label
    Protected WithEvents Label216 As System.Web.UI.WebControls.Label
    Protected WithEvents H0321 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label218 As System.Web.UI.WebControls.Label
    Protected WithEvents Label219 As System.Web.UI.WebControls.Label
    Protected WithEvents Label220 As System.Web.UI.WebControls.Label
    Protected WithEvents Label221 As System.Web.UI.WebControls.Label
    Protected WithEvents Label222 As System.Web.UI.WebControls.Label
    Protected WithEvents Label223 As System.Web.UI.WebControls.Label
    Protected WithEvents Label224 As System.Web.UI.WebControls.Label
    Protected WithEvents Label225 As System.Web.UI.WebControls.Label
    Protected WithEvents Label226 As System.Web.UI.WebControls.Label
    Protected WithEvents Label227 As System.Web.UI.WebControls.Label
    Protected WithEvents Label228 As System.Web.UI.WebControls.Label
    Protected WithEvents Label229 As System.Web.UI.WebControls.Label
    Protected WithEvents Label230 As System.Web.UI.WebControls.Label
    Protected WithEvents Label231 As System.Web.UI.WebControls.Label
    Protected WithEvents Label232 As System.Web.UI.WebControls.Label
    Protected WithEvents Label233 As System.Web.UI.WebControls.Label
    Protected WithEvents H0331 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0332 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0333 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0334 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label238 As System.Web.UI.WebControls.Label
    Protected WithEvents Label239 As System.Web.UI.WebControls.Label
    Protected WithEvents Label240 As System.Web.UI.WebControls.Label
    Protected WithEvents Label241 As System.Web.UI.WebControls.Label
    Protected WithEvents Label242 As System.Web.UI.WebControls.Label
    Protected WithEvents Label243 As System.Web.UI.WebControls.Label
    Protected WithEvents Label244 As System.Web.UI.WebControls.Label
    Protected WithEvents Label245 As System.Web.UI.WebControls.Label
    Protected WithEvents Text003 As System.Web.UI.WebControls.Label
    Protected WithEvents Label247 As System.Web.UI.WebControls.Label
    Protected WithEvents H0341 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0342 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0343 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0344 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label252 As System.Web.UI.WebControls.Label
    Protected WithEvents Label253 As System.Web.UI.WebControls.Label
    Protected WithEvents Label254 As System.Web.UI.WebControls.Label
    Protected WithEvents Label255 As System.Web.UI.WebControls.Label
    Protected WithEvents Label256 As System.Web.UI.WebControls.Label
    Protected WithEvents Label257 As System.Web.UI.WebControls.Label
    Protected WithEvents Label258 As System.Web.UI.WebControls.Label
    Protected WithEvents Label259 As System.Web.UI.WebControls.Label
    Protected WithEvents Label260 As System.Web.UI.WebControls.Label
    Protected WithEvents H0351 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0352 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0353 As System.Web.UI.WebControls.TextBox
    Protected WithEvents H0354 As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label265 As System.Web.UI.WebControls.Label
    Protected WithEvents Label266 As System.Web.UI.WebControls.Label
    Protected WithEvents Label267 As System.Web.UI.WebControls.Label
    Protected WithEvents Label268 As System.Web.UI.WebControls.Label
    Protected WithEvents Label269 As System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Hidden on first load when pm.gLock is 1, so a locked session cannot reach Data_Update
    ''' through this page.
    ''' </summary>
    Protected WithEvents 登録ボタン As System.Web.UI.WebControls.Button
    Protected WithEvents 仕様ボタン As System.Web.UI.WebControls.Button
    Protected WithEvents 戻るボタン As System.Web.UI.WebControls.Button
    ''' <summary>
    ''' TCD and HCD show the padded codes. TNM and HNM show the names looked up for them, and
    ''' HNM.Text is also passed to Log_Put when the user leaves the page.
    ''' </summary>
    Protected WithEvents TCD As System.Web.UI.WebControls.Label
    Protected WithEvents TNM As System.Web.UI.WebControls.Label
    Protected WithEvents HCD As System.Web.UI.WebControls.Label
    Protected WithEvents HNM As System.Web.UI.WebControls.Label
    Protected WithEvents Label119 As System.Web.UI.WebControls.Label
    Protected WithEvents Label120 As System.Web.UI.WebControls.Label
#End Region
    ''' <summary>
    ''' Runs on every request. The session copy must finish before any handler runs, because the
    ''' handlers build SQL from the g fields set here. Control setup and data display happen only on
    ''' the first load; on postbacks the controls keep their state.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ctl As Object
        Dim ctl2 As Object

        'ｾｯｼｮﾝ情報の取得
        If Session("Param") Is Nothing Then
            ' Response.Redirect with a single argument ends the response, so the field copies
            ' below do not run against an empty pm after a session timeout.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        '基本情報の取得
        guserid = pm.guserid
        ' These five values feed both the SQL WHERE clauses and the gchkkey text.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        gdiv = pm.gdiv

        'ﾒﾆｭｰからの遷移先
        gmenu = pm.gmenu

        'ﾒﾆｭｰの表示制御
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3

        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        '排他制御用キー(年度＋月＋都道府県コード＋保険者コード＋区分)生成
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        '排他制御用情報取得
        If Not Session("UpdChk") Is Nothing Then
            ' Restores the stamps saved by the previous request. Without this, gupdchk(1) would be
            ' Nothing on a postback, so the UPDATE would compare UPDCHK with an empty string
            ' rather than the stamp read when the row was shown.
            gupdchk = CType(Session("UpdChk"), String())
        End If

        'ページが初めて読み込まれるとき
        If Not IsPostBack Then

            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            ' Locked mode hides the register button and clears the confirm prompt. The prompt text
            ' is kept in ViewState, and 戻るボタン_Click treats a non-empty prompt as "nothing
            ' registered yet". Locked sessions, however, are redirected before that test.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If
            ' The year box is kept only as a hidden, read-only holder of the formatted date.
            NENDO.ReadOnly = True
            NENDO.Visible = False
            ' A read-only TextBox does not take its value from posted data, so these boxes keep
            ' the text Gamen_Set wrote from the database. Sql_Update_Set_01 parses that text back,
            ' and Gamen_Check does not check these boxes.
            H0013.ReadOnly = True
            H0031.ReadOnly = True
            H0033.ReadOnly = True
            H0041.ReadOnly = True
            H0043.ReadOnly = True
            H0053.ReadOnly = True
            H0061.ReadOnly = True
            H0071.ReadOnly = True
            H0073.ReadOnly = True
            H0074.ReadOnly = True
            H0081.ReadOnly = True
            H0122.ReadOnly = True
            H0134.ReadOnly = True
            H0144.ReadOnly = True
            H0154.ReadOnly = True
            H0164.ReadOnly = True
            H0174.ReadOnly = True
            H0184.ReadOnly = True
            H0222.ReadOnly = True
            H0234.ReadOnly = True
            H0244.ReadOnly = True
            H0254.ReadOnly = True
            H0264.ReadOnly = True
            H0274.ReadOnly = True
            H0284.ReadOnly = True
            H0293.ReadOnly = True
            H0301.ReadOnly = True
            H0311.ReadOnly = True
            H0313.ReadOnly = True
            H0314.ReadOnly = True
            H0321.ReadOnly = True

            H0341.ReadOnly = True
            H0342.ReadOnly = True
            H0343.ReadOnly = True
            H0344.ReadOnly = True

            H0351.ReadOnly = True
            H0352.ReadOnly = True
            H0353.ReadOnly = True
            H0354.ReadOnly = True

            'すべてのテキストボックスがフォーカスを得た時にテキストを選択する
            NENDO.Attributes.Add("onfocus", "this.select();")
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0013.Attributes.Add("onfocus", "this.select();")
            H0021.Attributes.Add("onfocus", "this.select();")
            H0031.Attributes.Add("onfocus", "this.select();")
            H0032.Attributes.Add("onfocus", "this.select();")
            H0033.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0043.Attributes.Add("onfocus", "this.select();")
            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0053.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0071.Attributes.Add("onfocus", "this.select();")
            H0073.Attributes.Add("onfocus", "this.select();")
            H0074.Attributes.Add("onfocus", "this.select();")
            H0081.Attributes.Add("onfocus", "this.select();")
            H0092.Attributes.Add("onfocus", "this.select();")
            H0372.Attributes.Add("onfocus", "this.select();")
            H0102.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")
            H0134.Attributes.Add("onfocus", "this.select();")
            H0144.Attributes.Add("onfocus", "this.select();")
            H0154.Attributes.Add("onfocus", "this.select();")
            H0164.Attributes.Add("onfocus", "this.select();")
            H0174.Attributes.Add("onfocus", "this.select();")
            H0184.Attributes.Add("onfocus", "this.select();")
            H0192.Attributes.Add("onfocus", "this.select();")
            H0382.Attributes.Add("onfocus", "this.select();")
            H0202.Attributes.Add("onfocus", "this.select();")
            H0212.Attributes.Add("onfocus", "this.select();")
            H0222.Attributes.Add("onfocus", "this.select();")
            H0234.Attributes.Add("onfocus", "this.select();")
            H0244.Attributes.Add("onfocus", "this.select();")
            H0254.Attributes.Add("onfocus", "this.select();")
            H0264.Attributes.Add("onfocus", "this.select();")
            H0274.Attributes.Add("onfocus", "this.select();")
            H0284.Attributes.Add("onfocus", "this.select();")
            H0291.Attributes.Add("onfocus", "this.select();")
            H0292.Attributes.Add("onfocus", "this.select();")
            H0293.Attributes.Add("onfocus", "this.select();")
            H0301.Attributes.Add("onfocus", "this.select();")
            H0311.Attributes.Add("onfocus", "this.select();")
            H0313.Attributes.Add("onfocus", "this.select();")
            H0314.Attributes.Add("onfocus", "this.select();")
            H0321.Attributes.Add("onfocus", "this.select();")
            H0331.Attributes.Add("onfocus", "this.select();")
            H0332.Attributes.Add("onfocus", "this.select();")
            H0333.Attributes.Add("onfocus", "this.select();")
            H0334.Attributes.Add("onfocus", "this.select();")
            H0341.Attributes.Add("onfocus", "this.select();")
            H0342.Attributes.Add("onfocus", "this.select();")
            H0343.Attributes.Add("onfocus", "this.select();")
            H0344.Attributes.Add("onfocus", "this.select();")
            H0351.Attributes.Add("onfocus", "this.select();")
            H0352.Attributes.Add("onfocus", "this.select();")
            H0353.Attributes.Add("onfocus", "this.select();")
            H0354.Attributes.Add("onfocus", "this.select();")

            '検索結果をセットする
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' Uses the year before gﾈﾝﾄﾞ. DateAdd subtracts one year, and the date is passed to
            ' GetWarekiR as eight-digit yyyyMMdd text. Substring(2) drops the first two characters
            ' of the returned text and throws if that text is shorter than two characters.
            Text001.Text = cm.GetWarekiR(DateAdd("yyyy", -1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")).Substring(2)
            ' The Date is compared with the string literal through VB's implicit conversion, so
            ' only that exact day takes this branch. For it, the headings are built from the date
            ' five months later, in the sixth month of the same year. Any other day uses the else
            ' branch with gﾈﾝﾄﾞ unchanged.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費補助金対象費用額算出表（従来分）"
                Text002.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")).Substring(2)
                Text003.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")).Substring(2)
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費補助金対象費用額算出表（従来分）"
                Text002.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")).Substring(2)
                Text003.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")).Substring(2)
            End If
            ' Format "00" pads the code, so 1 becomes "01". The padded text is also the filter
            ' value passed to cm.Refer.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")

            ' Format "000" pads the insurer code, so 5 becomes "005". HNM is filled from the
            ' insurer master using that text.
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            'データの表示
            Call Data_Set()

            'フォーカス設定
            For Each ctl In Me.Page.Controls
                ' Searches two levels only: the page's top-level controls and their direct
                ' children, which is where the boxes inside form1 sit. Exit For leaves only the
                ' inner loop, so a later top-level container with a matching box would also call
                ' Focus.
                For Each ctl2 In ctl.Controls
                    ' Matches the exact type name, so a class derived from TextBox would be
                    ' skipped. The late-bound Visible and ReadOnly reads are reached only for real
                    ' TextBox objects.
                    If ctl2.GetType.ToString = "System.Web.UI.WebControls.TextBox" Then
                        If ctl2.Visible = True And ctl2.ReadOnly = False Then
                            ctl2.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next

        End If
    End Sub

    '========================================================================================
    '   関 数 名  ： Data_Set()
    '   機能説明  ： 都道府県番号、保険者番号に対応する対象費用額を画面項目に表示する関数
    '   戻 り 値  ： True  : 画面表示成功
    '   引    数  ： None
    '   備    考  ：
    '========================================================================================
    Private Function Data_Set() As Boolean

        ' Variant that opens and closes its own connection, used for the first display. The reader
        ' is declared Nothing so the Catch block can tell whether it was ever created.
        Dim Rd As OdbcDataReader = Nothing
        Dim StrSql As String = ""
        Dim cn As New OdbcDbIf
        Dim flag As Boolean = False

        'SQL文の設定
        StrSql = Sql_Select_Set()

        ' Returns True once the query ran, even if no row came back. On any error it shows an
        ' alert and returns False, and Page_Load discards that result.
        Try
            'DBのオープン
            cn.Connect("kokuho")
            'データの取得処理
            Rd = cn.ExecuteSql2(StrSql, -1)
            ' With no matching row, the boxes keep their markup text and gupdchk is not refreshed,
            ' so a later update would compare UPDCHK with whatever stamp the session still holds.
            If Rd.HasRows Then
                'データがあった場合はそれをテキストボックスにセット
                Rd.Read()
                Call Gamen_Set(Rd)
            End If
            'DBのクロース
            cn.Disconnect()
            ' The reader is disposed after the connection is closed. Gamen_Set has already copied
            ' every value it needs into the boxes and gupdchk.
            Rd.Dispose()
            flag = True
        Catch ex As Exception
            If Not Rd Is Nothing Then
                Rd.Dispose()
            End If
            cn.Disconnect()
            ' The error text goes through JMsgBox, which removes quotes and line breaks so the
            ' message fits in a script alert.
            Call JMsgBox("Data_Set", ex.Message)
        End Try
        Return flag
    End Function

    '========================================================================================
    '   関 数 名  ： Data_Set()
    '   機能説明  ： 年度、都道府県番号、保険者番号に対応する対象費用額を画面項目に表示する関数
    '   戻 り 値  ： True  : 画面表示成功
    '   引    数  ： db  : 接続済みのDB
    '   備    考  ：
    '========================================================================================
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        ' Variant that uses a connection the caller already opened, so inside 登録ボタン_Click it reads
        ' the row as changed by the still-open transaction. Gamen_Set then stores the new UPDCHK
        ' stamp as the expected old value.
        Dim Rd As OdbcDataReader = Nothing
        Dim StrSql As String = ""
        Dim flag As Boolean = False
        ' Holds the running method's name, "Data_Set", for the error log line.
        Dim section As String = System.Reflection.MethodBase.GetCurrentMethod.Name
        Dim hostaddress As String
        Dim accessInfo As String

        'SQL文の設定
        StrSql = Sql_Select_Set()

        Try

            'データの取得処理
            Rd = db.ExecuteSql2(StrSql, -1)
            ' Same display path as the other overload, but failures are logged and re-thrown
            ' rather than shown, so the caller can roll back.
            If Rd.HasRows Then
                'データがあった場合はそれをテキストボックスにセット
                Rd.Read()
                Call Gamen_Set(Rd)
            End If
            ' The reader is disposed before the caller's next statement runs on the same
            ' connection.
            Rd.Dispose()
            flag = True

        Catch ex As Exception
            ' Client address and browser name plus version fill the first fields of the error log
            ' format, before user id, page name and method name.
            hostaddress = HttpContext.Current.Request.UserHostAddress
            accessInfo = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, hostaddress, accessInfo, guserid, "H0601画", section,
                                      ex.Source, ex.Message))
            If Not Rd Is Nothing Then
                Rd.Dispose()
            End If
            ' Re-throwing sends control to the caller's Catch, which rolls back the transaction
            ' and shows the alert.
            Throw ex
        End Try
        Return flag
    End Function

    '========================================================================================
    '   関 数 名  ： Data_Update()
    '   機能説明  ： 既存のデータを更新する関数
    '========================================================================================
    Private Function Data_Update() As Boolean

        ' Variant that owns its connection and transaction. It runs only the UPDATE, with no
        ' follow-up processing or re-read.
        Dim StrSql As String = ""
        Dim cn As New OdbcDbIf
        Dim dbopen As Boolean = False
        Dim flag As Boolean = False
        Dim NowD As Date = Date.Now


        ' The stamp is the local time to the second with the zero-padded millisecond count
        ' appended. Two saves within the same tenth of a second produce the same stamp.
        gupdchk(0) = NowD.ToString("yyyy/MM/dd HH:mm:ss") & NowD.Millisecond.ToString("000")
        ' The formatted time is always 19 characters, so the cut keeps one more character: the
        ' first digit of the millisecond count, which is zero-padded to three digits. Milliseconds
        ' 7, 45 and 123 give "0", "0" and "1", and 500 gives "5". The string is never shorter than
        ' 20, so Substring cannot throw here.
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try
            'DBのオープン
            cn.Connect("kokuho")
            ' Set only after Connect returns, so the Catch rolls back and disconnects only when a
            ' connection was actually opened.
            dbopen = True
            'トランザクション開始
            cn.BeginTransaction()

            'データの更新処理
            StrSql = Sql_Update_Set_01()
            ' The UPDATE also matches on the stamp read at display time. If another session has
            ' already written a new stamp, no row matches, and the code turns a zero result into
            ' the "another user processed it" error.
            If cn.ExecuteSql5(StrSql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            'コミット
            cn.CommitTransaction()
            'DBのクロース
            cn.Disconnect()

            ' After commit, the stamp just written becomes the expected old stamp, so a second
            ' save from the same page still matches the row.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            flag = True

        Catch ex As Exception
            'ロールバック
            If dbopen = True Then
                ' Rolls back after any failure once connected, including the zero-row conflict, so
                ' a partly applied change is not kept.
                cn.RollbackTransaction()
                'DBのクロース
                cn.Disconnect()
            End If
            'エラーメッセージ
            Call JMsgBox("Data_Updatet", ex.Message)
        End Try
        Return flag
    End Function

    '========================================================================================
    '   関 数 名  ： Data_Update()
    '   機能説明  ： 既存のデータを更新する関数
    '========================================================================================
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        ' Variant used inside 登録ボタン_Click's transaction. It neither commits nor closes, and leaves
        ' both to the caller.
        Dim StrSql As String = ""
        Dim flag As Boolean = False
        Dim section As String = System.Reflection.MethodBase.GetCurrentMethod.Name
        Dim hostaddress As String
        Dim accessInfo As String
        Dim NowD As Date = Date.Now

        ' Builds the stamp the same way as the connection-owning overload, so both write UPDCHK in
        ' one 20-character format.
        gupdchk(0) = NowD.ToString("yyyy/MM/dd HH:mm:ss") & NowD.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try

            'データの更新処理
            StrSql = Sql_Update_Set_01()
            ' A zero result means the row's UPDCHK no longer equals gupdchk(1), or the key matches
            ' no row. Both are reported as another user's change.
            If db.ExecuteSql5(StrSql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' gupdchk(1) is advanced before the caller commits. If a later step fails, 登録ボタン_Click
            ' restores the old value from its backup.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            flag = True

        Catch ex As Exception
            hostaddress = HttpContext.Current.Request.UserHostAddress
            accessInfo = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, hostaddress, accessInfo, guserid, "H0601画", section,
                                      ex.Source, ex.Message))
            ' Re-thrown after logging so 登録ボタン_Click rolls back the whole transaction.
            Throw ex
        End Try
        Return flag
    End Function

    '========================================================================================
    '   関 数 名  ： Sql_Select_Set()
    '   機能説明  ： 読込用SQL文をセットする関数
    '   戻 り 値  ： SQL文
    '   引    数  ： None
    '   備    考  ：
    '========================================================================================
    Private Function Sql_Select_Set() As String
        ' Builds a SELECT of the key columns, every amount column and UPDCHK. Each column is
        ' aliased with a "tb1_" prefix, and Gamen_Set reads the values by those aliases.
        Dim vSql As New StringBuilder(128)


        'SQL文の設定
        vSql.Append("select ")
        ' Adding a column here also needs a matching Rd("tb1_...") read in Gamen_Set. Adding a box
        ' to Gamen_Set without a column here makes the reader lookup throw.
        vSql.Append(" tb1.NENDO as tb1_NENDO")
        vSql.Append(",tb1.TCD as tb1_TCD")
        vSql.Append(",tb1.HCD as tb1_HCD")
        vSql.Append(",tb1.H0021 as tb1_H0021")
        vSql.Append(",tb1.H0032 as tb1_H0032")
        vSql.Append(",tb1.H0011 as tb1_H0011")
        vSql.Append(",tb1.H0012 as tb1_H0012")
        vSql.Append(",tb1.H0051 as tb1_H0051")
        vSql.Append(",tb1.H0052 as tb1_H0052")
        vSql.Append(",tb1.H0092 as tb1_H0092")
        vSql.Append(",tb1.H0102 as tb1_H0102")
        vSql.Append(",tb1.H0112 as tb1_H0112")
        vSql.Append(",tb1.H0192 as tb1_H0192")
        vSql.Append(",tb1.H0202 as tb1_H0202")
        vSql.Append(",tb1.H0212 as tb1_H0212")
        vSql.Append(",tb1.H0291 as tb1_H0291")
        vSql.Append(",tb1.H0292 as tb1_H0292")
        vSql.Append(",tb1.H0331 as tb1_H0331")
        vSql.Append(",tb1.H0332 as tb1_H0332")
        vSql.Append(",tb1.H0333 as tb1_H0333")
        vSql.Append(",tb1.H0334 as tb1_H0334")
        vSql.Append(",tb1.H0372 as tb1_H0372")
        vSql.Append(",tb1.H0382 as tb1_H0382")
        vSql.Append(",tb1.H0013 as tb1_H0013")
        vSql.Append(",tb1.H0031 as tb1_H0031")
        vSql.Append(",tb1.H0033 as tb1_H0033")
        vSql.Append(",tb1.H0041 as tb1_H0041")
        vSql.Append(",tb1.H0043 as tb1_H0043")
        vSql.Append(",tb1.H0053 as tb1_H0053")
        vSql.Append(",tb1.H0061 as tb1_H0061")
        vSql.Append(",tb1.H0071 as tb1_H0071")
        vSql.Append(",tb1.H0073 as tb1_H0073")
        vSql.Append(",tb1.H0074 as tb1_H0074")
        ' Column H0081_A feeds the H0081 box. Sql_Update_Set_01 writes it back under the same
        ' column name.
        vSql.Append(",tb1.H0081_A as tb1_H0081_A")
        vSql.Append(",tb1.H0122 as tb1_H0122")
        vSql.Append(",tb1.H0134 as tb1_H0134")
        vSql.Append(",tb1.H0144 as tb1_H0144")
        vSql.Append(",tb1.H0154 as tb1_H0154")
        vSql.Append(",tb1.H0164 as tb1_H0164")
        vSql.Append(",tb1.H0174 as tb1_H0174")
        vSql.Append(",tb1.H0184 as tb1_H0184")
        vSql.Append(",tb1.H0222 as tb1_H0222")
        vSql.Append(",tb1.H0234 as tb1_H0234")
        vSql.Append(",tb1.H0244 as tb1_H0244")
        vSql.Append(",tb1.H0254 as tb1_H0254")
        vSql.Append(",tb1.H0264 as tb1_H0264")
        vSql.Append(",tb1.H0274 as tb1_H0274")
        vSql.Append(",tb1.H0284 as tb1_H0284")
        vSql.Append(",tb1.H0293 as tb1_H0293")
        vSql.Append(",tb1.H0301 as tb1_H0301")
        vSql.Append(",tb1.H0311 as tb1_H0311")
        vSql.Append(",tb1.H0313 as tb1_H0313")
        vSql.Append(",tb1.H0314 as tb1_H0314")
        vSql.Append(",tb1.H0321 as tb1_H0321")
        vSql.Append(",tb1.H0341 as tb1_H0341")
        vSql.Append(",tb1.H0342 as tb1_H0342")
        vSql.Append(",tb1.H0343 as tb1_H0343")
        vSql.Append(",tb1.H0344 as tb1_H0344")
        vSql.Append(",tb1.H0351 as tb1_H0351")
        vSql.Append(",tb1.H0352 as tb1_H0352")
        vSql.Append(",tb1.H0353 as tb1_H0353")
        vSql.Append(",tb1.H0354 as tb1_H0354")
        ' The stamp read here is the value the next UPDATE must find in the row for its write to
        ' apply.
        vSql.Append(",tb1.UPDCHK as tb1_UPDCHK")
        vSql.Append(" from HENY071 as tb1")

        ' gﾈﾝﾄﾞ is turned into text by VB's Date-to-String conversion and quoted. The codes are
        ' inserted unpadded, so prefecture 1 appears as "1". The HCD range test means an insurer
        ' code outside 300 to 887, such as 250, reads no row.
        vSql.Append("  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & " and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " and  tb1.HCD between 300 and 887")

        vSql.Append(";")

        Sql_Select_Set = vSql.ToString()
    End Function

    '========================================================================================
    '   関 数 名  ： Gamen_Set()
    '   機能説明  ： データを画面項目に表示する関数
    '   戻 り 値  ： True  : 表示成功
    '   引    数  ： Rd  : データセットしたレコード
    '   備    考  ：
    '========================================================================================
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean
        '画面項目に表示
        H0011.Text = IIf(IsDBNull(Rd("tb1_H0011")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
        ' IIf evaluates both branches, but only the chosen one is kept. A NULL column shows "0".
        ' Format "###,###,###,##0" adds group separators and drops decimals, so 1234567 shows as
        ' "1,234,567" and 0 shows as "0".
        H0012.Text = IIf(IsDBNull(Rd("tb1_H0012")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
        H0013.Text = IIf(IsDBNull(Rd("tb1_H0013")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
        H0021.Text = IIf(IsDBNull(Rd("tb1_H0021")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0021")), "0")
        H0031.Text = IIf(IsDBNull(Rd("tb1_H0031")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0031")), "0")
        H0032.Text = IIf(IsDBNull(Rd("tb1_H0032")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0032")), "0")
        H0033.Text = IIf(IsDBNull(Rd("tb1_H0033")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0033")), "0")
        ' These two boxes use three decimal places. 1.5 shows as "1.500" and 12345.6789 shows as
        ' "12,345.679".
        H0041.Text = IIf(IsDBNull(Rd("tb1_H0041")) = False, String.Format("{0:###,###,##0.000}", Rd("tb1_H0041")), "0")
        H0043.Text = IIf(IsDBNull(Rd("tb1_H0043")) = False, String.Format("{0:###,###,##0.000}", Rd("tb1_H0043")), "0")
        H0051.Text = IIf(IsDBNull(Rd("tb1_H0051")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0051")), "0")
        H0052.Text = IIf(IsDBNull(Rd("tb1_H0052")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0052")), "0")
        H0053.Text = IIf(IsDBNull(Rd("tb1_H0053")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0053")), "0")
        H0061.Text = IIf(IsDBNull(Rd("tb1_H0061")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0071.Text = IIf(IsDBNull(Rd("tb1_H0071")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0071")), "0")
        H0073.Text = IIf(IsDBNull(Rd("tb1_H0073")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0073")), "0")
        H0074.Text = IIf(IsDBNull(Rd("tb1_H0074")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0074")), "0")
        ' Reads the alias tb1_H0081_A, not tb1_H0081, which matches the column chosen in
        ' Sql_Select_Set.
        H0081.Text = IIf(IsDBNull(Rd("tb1_H0081_A")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0081_A")), "0")
        H0092.Text = IIf(IsDBNull(Rd("tb1_H0092")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0092")), "0")
        H0372.Text = IIf(IsDBNull(Rd("tb1_H0372")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0372")), "0")
        H0102.Text = IIf(IsDBNull(Rd("tb1_H0102")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0102")), "0")
        H0112.Text = IIf(IsDBNull(Rd("tb1_H0112")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0112")), "0")
        H0122.Text = IIf(IsDBNull(Rd("tb1_H0122")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0122")), "0")
        H0134.Text = IIf(IsDBNull(Rd("tb1_H0134")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0134")), "0")
        H0144.Text = IIf(IsDBNull(Rd("tb1_H0144")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0144")), "0")
        H0154.Text = IIf(IsDBNull(Rd("tb1_H0154")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0154")), "0")
        H0164.Text = IIf(IsDBNull(Rd("tb1_H0164")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0164")), "0")
        H0174.Text = IIf(IsDBNull(Rd("tb1_H0174")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0174")), "0")
        H0184.Text = IIf(IsDBNull(Rd("tb1_H0184")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0184")), "0")
        H0192.Text = IIf(IsDBNull(Rd("tb1_H0192")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0192")), "0")
        H0382.Text = IIf(IsDBNull(Rd("tb1_H0382")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0382")), "0")
        H0202.Text = IIf(IsDBNull(Rd("tb1_H0202")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0202")), "0")
        H0212.Text = IIf(IsDBNull(Rd("tb1_H0212")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0212")), "0")
        H0222.Text = IIf(IsDBNull(Rd("tb1_H0222")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0222")), "0")
        H0234.Text = IIf(IsDBNull(Rd("tb1_H0234")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0234")), "0")
        H0244.Text = IIf(IsDBNull(Rd("tb1_H0244")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0244")), "0")
        H0254.Text = IIf(IsDBNull(Rd("tb1_H0254")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0254")), "0")
        H0264.Text = IIf(IsDBNull(Rd("tb1_H0264")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0264")), "0")
        H0274.Text = IIf(IsDBNull(Rd("tb1_H0274")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0274")), "0")
        H0284.Text = IIf(IsDBNull(Rd("tb1_H0284")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0284")), "0")
        H0291.Text = IIf(IsDBNull(Rd("tb1_H0291")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0291")), "0")
        H0292.Text = IIf(IsDBNull(Rd("tb1_H0292")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0292")), "0")
        H0293.Text = IIf(IsDBNull(Rd("tb1_H0293")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0293")), "0")
        H0301.Text = IIf(IsDBNull(Rd("tb1_H0301")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0301")), "0")
        H0311.Text = IIf(IsDBNull(Rd("tb1_H0311")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0311")), "0")
        H0313.Text = IIf(IsDBNull(Rd("tb1_H0313")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0313")), "0")
        H0314.Text = IIf(IsDBNull(Rd("tb1_H0314")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0314")), "0")
        H0321.Text = IIf(IsDBNull(Rd("tb1_H0321")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0321")), "0")
        H0331.Text = IIf(IsDBNull(Rd("tb1_H0331")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0331")), "0")
        H0332.Text = IIf(IsDBNull(Rd("tb1_H0332")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0332")), "0")
        H0333.Text = IIf(IsDBNull(Rd("tb1_H0333")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0333")), "0")
        H0334.Text = IIf(IsDBNull(Rd("tb1_H0334")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0334")), "0")
        H0341.Text = IIf(IsDBNull(Rd("tb1_H0341")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0341")), "0")
        H0342.Text = IIf(IsDBNull(Rd("tb1_H0342")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0342")), "0")
        H0343.Text = IIf(IsDBNull(Rd("tb1_H0343")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0343")), "0")
        H0344.Text = IIf(IsDBNull(Rd("tb1_H0344")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0344")), "0")
        H0351.Text = IIf(IsDBNull(Rd("tb1_H0351")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0351")), "0")
        H0352.Text = IIf(IsDBNull(Rd("tb1_H0352")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0352")), "0")
        H0353.Text = IIf(IsDBNull(Rd("tb1_H0353")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0353")), "0")
        H0354.Text = IIf(IsDBNull(Rd("tb1_H0354")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0354")), "0")

        '取得した排他制御情報をセッションに戻す。更新前の値として設定する。
        gupdchk(0) = ""      '更新後
        ' Slot 0 is cleared because no new stamp exists yet. Slot 1 takes the row's current
        ' UPDCHK, which the next Sql_Update_Set_01 puts in its WHERE clause.
        gupdchk(1) = Rd("tb1_UPDCHK")    '更新前
        ' Stored in the session because page fields are lost between requests; Page_Load restores
        ' the array on the next postback.
        Session("UpdChk") = gupdchk

        Gamen_Set = True
    End Function

    '========================================================================================
    '   関 数 名  ： Gamen_Check()
    '   機能説明  ： 画面情報をチェックし、整形する関数
    '   戻 り 値  ： True  : チェック成功
    '   引    数  ： None
    '   備    考  ：
    '========================================================================================
    Private Function Gamen_Check() As Boolean

        ' flag turns True at the first bad box, and ctl keeps that first box, so focus goes to the
        ' earliest failure in the order checked below.
        Dim flag As Boolean = False
        Dim ctl As System.Web.UI.WebControls.TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' This local function hides VB's own IsNumeric inside this method, so every test below
        ' uses Decimal.TryParse instead.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' Each box that Page_Load leaves editable goes through the same three steps below. StrConv
        ' Narrow turns full-width characters into half-width ones, so "１２３" becomes "123" before
        ' the numeric test.
        H0011.Text = StrConv(H0011.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        ' Empty text fails the test. So does text with letters, such as "12a". A failing box is
        ' reset to "0" and flagged, while "-5" and "1,234" pass.
        If IsNumeric(H0011.Text) = False Then
            H0011.Text = 0
            If flag = False Then
                flag = True
                ctl = H0011
            End If
        Else
            ' Rewrites a valid entry with group separators and no decimals, so "1234567" becomes
            ' "1,234,567" and "1234.4" becomes "1,234".
            H0011.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0011.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0012.Text = StrConv(H0012.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0012.Text) = False Then
            H0012.Text = 0
            If flag = False Then
                flag = True
                ctl = H0012
            End If
        Else
            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0021.Text = StrConv(H0021.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0021.Text) = False Then
            H0021.Text = 0
            If flag = False Then
                flag = True
                ctl = H0021
            End If
        Else
            H0021.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0021.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0032.Text = StrConv(H0032.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0032.Text) = False Then
            H0032.Text = 0
            If flag = False Then
                flag = True
                ctl = H0032
            End If
        Else
            H0032.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0032.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0051.Text = StrConv(H0051.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0051.Text) = False Then
            H0051.Text = 0
            If flag = False Then
                flag = True
                ctl = H0051
            End If
        Else
            H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0051.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0052.Text = StrConv(H0052.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0052.Text) = False Then
            H0052.Text = 0
            If flag = False Then
                flag = True
                ctl = H0052
            End If
        Else
            H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0052.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0092.Text = StrConv(H0092.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0092.Text) = False Then
            H0092.Text = 0
            If flag = False Then
                flag = True
                ctl = H0092
            End If
        Else
            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0372.Text = StrConv(H0372.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0372.Text) = False Then
            H0372.Text = 0
            If flag = False Then
                flag = True
                ctl = H0372
            End If
        Else
            H0372.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0372.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0102.Text = StrConv(H0102.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0102.Text) = False Then
            H0102.Text = 0
            If flag = False Then
                flag = True
                ctl = H0102
            End If
        Else
            H0102.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0102.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0112.Text = StrConv(H0112.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0112.Text) = False Then
            H0112.Text = 0
            If flag = False Then
                flag = True
                ctl = H0112
            End If
        Else
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0192.Text = StrConv(H0192.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0192.Text) = False Then
            H0192.Text = 0
            If flag = False Then
                flag = True
                ctl = H0192
            End If
        Else
            H0192.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0192.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0382.Text = StrConv(H0382.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0382.Text) = False Then
            H0382.Text = 0
            If flag = False Then
                flag = True
                ctl = H0382
            End If
        Else
            H0382.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0382.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0202.Text = StrConv(H0202.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0202.Text) = False Then
            H0202.Text = 0
            If flag = False Then
                flag = True
                ctl = H0202
            End If
        Else
            H0202.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0202.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0212.Text = StrConv(H0212.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0212.Text) = False Then
            H0212.Text = 0
            If flag = False Then
                flag = True
                ctl = H0212
            End If
        Else
            H0212.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0212.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0291.Text = StrConv(H0291.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0291.Text) = False Then
            H0291.Text = 0
            If flag = False Then
                flag = True
                ctl = H0291
            End If
        Else
            H0291.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0291.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0292.Text = StrConv(H0292.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0292.Text) = False Then
            H0292.Text = 0
            If flag = False Then
                flag = True
                ctl = H0292
            End If
        Else
            H0292.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0292.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0331.Text = StrConv(H0331.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0331.Text) = False Then
            H0331.Text = 0
            If flag = False Then
                flag = True
                ctl = H0331
            End If
        Else
            H0331.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0331.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0332.Text = StrConv(H0332.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0332.Text) = False Then
            H0332.Text = 0
            If flag = False Then
                flag = True
                ctl = H0332
            End If
        Else
            H0332.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0332.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0333.Text = StrConv(H0333.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0333.Text) = False Then
            H0333.Text = 0
            If flag = False Then
                flag = True
                ctl = H0333
            End If
        Else
            H0333.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0333.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        H0334.Text = StrConv(H0334.Text, VbStrConv.Narrow)      'ﾃｷｽﾄの値を半角にスﾄﾚｰﾄへｷｬｽﾄ(数値チェック)
        If IsNumeric(H0334.Text) = False Then
            H0334.Text = 0
            If flag = False Then
                flag = True
                ctl = H0334
            End If
        Else
            H0334.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0334.Text))  'ﾃｷｽﾄの値を3桁区切りにｷｬｽﾄ
        End If

        ' Any failure shows one alert, focuses the first bad box and returns False, so 登録ボタン_Click
        ' stops before opening a connection. Bad boxes already show 0, and the user must submit
        ' again.
        If flag = True Then
            Call JMsgBox("データチェック", "入力内容を確認して下さい。")
            ctl.Focus()
            Gamen_Check = False
        Else
            Gamen_Check = True
        End If

    End Function

    '========================================================================================
    '   関 数 名  ： Sql_Update_Set_01()
    '   機能説明  ： 更新用SQL文をセットする関数
    '   戻 り 値  ： SQL文
    '   引    数  ： None
    '   備    考  ：
    '========================================================================================
    Private Function Sql_Update_Set_01() As String
        ' Builds an UPDATE that writes every amount box, read-only ones included, plus a new
        ' UPDCHK. It matches the row on the same key as the SELECT and on the old stamp.
        Dim vSql As New StringBuilder(128)

        'SQL文の設定
        vSql.Append("UPDATE HENY071 SET ")
        ' Decimal.Parse accepts the group separators added by Gamen_Set and Gamen_Check, so
        ' "1,234,567" is written as 1234567. The decimal boxes keep their scale, so "1.500" is
        ' written as 1.500.
        vSql.Append(" H0011 =  " & Decimal.Parse(H0011.Text).ToString())
        vSql.Append(",H0012 =  " & Decimal.Parse(H0012.Text).ToString())
        vSql.Append(",H0013 =  " & Decimal.Parse(H0013.Text).ToString())
        vSql.Append(",H0021 =  " & Decimal.Parse(H0021.Text).ToString())
        vSql.Append(",H0031 =  " & Decimal.Parse(H0031.Text).ToString())
        vSql.Append(",H0032 =  " & Decimal.Parse(H0032.Text).ToString())
        vSql.Append(",H0033 =  " & Decimal.Parse(H0033.Text).ToString())
        vSql.Append(",H0041 =  " & Decimal.Parse(H0041.Text).ToString())
        vSql.Append(",H0043 =  " & Decimal.Parse(H0043.Text).ToString())
        vSql.Append(",H0051 =  " & Decimal.Parse(H0051.Text).ToString())
        vSql.Append(",H0052 =  " & Decimal.Parse(H0052.Text).ToString())
        vSql.Append(",H0053 =  " & Decimal.Parse(H0053.Text).ToString())
        vSql.Append(",H0061 =  " & Decimal.Parse(H0061.Text).ToString())
        vSql.Append(",H0071 =  " & Decimal.Parse(H0071.Text).ToString())
        vSql.Append(",H0073 =  " & Decimal.Parse(H0073.Text).ToString())
        vSql.Append(",H0074 =  " & Decimal.Parse(H0074.Text).ToString())
        ' The H0081 box is written to column H0081_A, matching the column it was read from.
        vSql.Append(",H0081_A =  " & Decimal.Parse(H0081.Text).ToString())
        vSql.Append(",H0092 =  " & Decimal.Parse(H0092.Text).ToString())
        vSql.Append(",H0372 =  " & Decimal.Parse(H0372.Text).ToString())
        vSql.Append(",H0102 =  " & Decimal.Parse(H0102.Text).ToString())
        vSql.Append(",H0112 =  " & Decimal.Parse(H0112.Text).ToString())
        vSql.Append(",H0122 =  " & Decimal.Parse(H0122.Text).ToString())
        vSql.Append(",H0134 =  " & Decimal.Parse(H0134.Text).ToString())
        vSql.Append(",H0144 =  " & Decimal.Parse(H0144.Text).ToString())
        vSql.Append(",H0154 =  " & Decimal.Parse(H0154.Text).ToString())
        vSql.Append(",H0164 =  " & Decimal.Parse(H0164.Text).ToString())
        vSql.Append(",H0174 =  " & Decimal.Parse(H0174.Text).ToString())
        vSql.Append(",H0184 =  " & Decimal.Parse(H0184.Text).ToString())
        vSql.Append(",H0192 =  " & Decimal.Parse(H0192.Text).ToString())
        vSql.Append(",H0382 =  " & Decimal.Parse(H0382.Text).ToString())
        vSql.Append(",H0202 =  " & Decimal.Parse(H0202.Text).ToString())
        vSql.Append(",H0212 =  " & Decimal.Parse(H0212.Text).ToString())
        vSql.Append(",H0222 =  " & Decimal.Parse(H0222.Text).ToString())
        vSql.Append(",H0234 =  " & Decimal.Parse(H0234.Text).ToString())
        vSql.Append(",H0244 =  " & Decimal.Parse(H0244.Text).ToString())
        vSql.Append(",H0254 =  " & Decimal.Parse(H0254.Text).ToString())
        vSql.Append(",H0264 =  " & Decimal.Parse(H0264.Text).ToString())
        vSql.Append(",H0274 =  " & Decimal.Parse(H0274.Text).ToString())
        vSql.Append(",H0284 =  " & Decimal.Parse(H0284.Text).ToString())
        vSql.Append(",H0291 =  " & Decimal.Parse(H0291.Text).ToString())
        vSql.Append(",H0292 =  " & Decimal.Parse(H0292.Text).ToString())
        vSql.Append(",H0293 =  " & Decimal.Parse(H0293.Text).ToString())
        vSql.Append(",H0301 =  " & Decimal.Parse(H0301.Text).ToString())
        vSql.Append(",H0311 =  " & Decimal.Parse(H0311.Text).ToString())
        vSql.Append(",H0313 =  " & Decimal.Parse(H0313.Text).ToString())
        vSql.Append(",H0314 =  " & Decimal.Parse(H0314.Text).ToString())
        vSql.Append(",H0321 =  " & Decimal.Parse(H0321.Text).ToString())
        vSql.Append(",H0331 =  " & Decimal.Parse(H0331.Text).ToString())
        vSql.Append(",H0332 =  " & Decimal.Parse(H0332.Text).ToString())
        vSql.Append(",H0333 =  " & Decimal.Parse(H0333.Text).ToString())
        vSql.Append(",H0334 =  " & Decimal.Parse(H0334.Text).ToString())
        vSql.Append(",H0341 =  " & Decimal.Parse(H0341.Text).ToString())
        vSql.Append(",H0342 =  " & Decimal.Parse(H0342.Text).ToString())
        vSql.Append(",H0343 =  " & Decimal.Parse(H0343.Text).ToString())
        vSql.Append(",H0344 =  " & Decimal.Parse(H0344.Text).ToString())
        vSql.Append(",H0351 =  " & Decimal.Parse(H0351.Text).ToString())
        vSql.Append(",H0352 =  " & Decimal.Parse(H0352.Text).ToString())
        vSql.Append(",H0353 =  " & Decimal.Parse(H0353.Text).ToString())
        vSql.Append(",H0354 =  " & Decimal.Parse(H0354.Text).ToString())
        ' gupdchk(0) must already hold the fresh stamp; both Data_Update overloads set it before
        ' calling this builder.
        vSql.Append(",UPDCHK = '" & gupdchk(0) & "'")

        ' Same key and HCD range as Sql_Select_Set, so only the row that was displayed can be
        ' updated.
        vSql.Append("  where NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & " and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " and  HCD between 300 and 887")

        ' Optimistic check: if another session saved first, UPDCHK differs from the stamp read at
        ' display time, the UPDATE touches no row, and Data_Update reports a conflict.
        vSql.Append(" AND UPDCHK = '" & gupdchk(1) & "'")
        vSql.Append(";")

        Sql_Update_Set_01 = vSql.ToString()
    End Function

    '========================================================================================
    '   機能説明  ： 登録ボタンクリック処理
    '   備    考  ：
    '========================================================================================
    Protected Sub 登録ボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 登録ボタン.Click
        ' Registration handler. It validates, then runs the update, the follow-up processing and
        ' the re-read in one transaction, so they are committed or rolled back together.
        Dim cn As New OdbcDbIf
        ' Holds copies of gupdchk slots 0 to 2, taken before Data_Update moves the new stamp into
        ' slot 1.
        Dim bakupdchk() As String = {String.Empty, String.Empty, String.Empty}
        Dim section As String = System.Reflection.MethodBase.GetCurrentMethod.Name
        Dim hostaddress As String
        Dim accessInfo As String
        'エディットチェック
        If Gamen_Check() = False Then
            Exit Sub
        End If

        'データの更新処理
        bakupdchk(0) = gupdchk(0)
        ' Slot 1 must be restored if a later step fails. Otherwise the session would expect a
        ' stamp that the rollback removed from the row, and every retry would be reported as a
        ' conflict.
        bakupdchk(1) = gupdchk(1)
        bakupdchk(2) = gupdchk(2)

        Try
            cn.Connect("kokuho")
            ' The connection and its transaction are passed to Data_Update, ClsKousin and
            ' Data_Set, so all three see the same uncommitted change.
            cn.BeginTransaction()

            ' The return value is not used. Data_Update(cn) signals failure by throwing, which
            ' lands in the Catch below.
            Call Data_Update(cn)


            'ｸﾞﾗﾌへ反映
            Dim clskou As New ClsKousin(cn)
            ' ClsKousin gets the same key values this page used. H0601更 is called with 0 on the
            ' shared connection before commit.
            clskou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            clskou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            clskou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            ' If this step throws, the amount update above is rolled back with it.
            clskou.H0601更(0)

            '再表示
            Call Data_Set(cn)

            ' Commits only after the re-read, so the boxes and gupdchk(1) already reflect the
            ' stored row. Clearing the back button's prompt then marks the page as registered for
            ' 戻るボタン_Click.
            cn.CommitTransaction()
            戻るボタン.OnClientClick = ""
            ' Shown through JMsgBox; only the first alert registered in a request appears.
            Call JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()

        Catch ex As Exception
            '排他制御用情報の復元
            gupdchk(0) = String.Empty
            ' Slot 0 is cleared rather than restored, and slots 1 and 2 get their pre-update
            ' values. The session then matches the row as it stands after rollback.
            gupdchk(1) = bakupdchk(1)
            gupdchk(2) = bakupdchk(2)
            Session("UpdChk") = gupdchk
            ' Undoes the update and any ClsKousin changes made on this connection.
            cn.RollbackTransaction()

            hostaddress = HttpContext.Current.Request.UserHostAddress
            accessInfo = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, hostaddress, accessInfo, guserid, "H0601画", section,
                                      ex.Source, ex.Message))
            ' The alert title is the handler's method name, taken from section.
            Call JMsgBox(section, ex.Message)
        Finally
            ' Runs on both paths, after the commit or after the rollback.
            cn.Disconnect()
        End Try
    End Sub

    '========================================================================================
    '   機能説明  ： 仕様の表示処理
    '   備    考  ：
    '========================================================================================
    Protected Sub 仕様ボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 仕様ボタン.Click

        ' Opens the PDF named after gﾈﾝﾄﾞ's four-digit year, "PDF/H060100_" plus the year plus
        ' ".pdf", in a new window titled "計算式表示".
        Call Window_Open("PDF/H060100_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub

    '========================================================================================
    '   機能説明  ： 戻るボタンクリック処理
    '   備    考  ：
    '========================================================================================
    Protected Sub 戻るボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 戻るボタン.Click


        ' In a locked session the page redirects at once. Response.Redirect ends the response, so
        ' neither the HS画 call nor the delete below runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty prompt here means registration succeeded in this page's lifetime, because the
        ' prompt lives in ViewState. That path calls ClsHan.HS画 with the key and the literals 0,
        ' 0, 300, 887, then logs the change.
        If 戻るボタン.OnClientClick = "" Then
            Dim hs As New ClsHan
            hs.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            cm.Log_Put(guserid, CStr(gﾈﾝﾄﾞ), CStr(gﾈﾝﾄﾞ), HNM.Text, "変更申請", "入力処理　様式６－１", "")
        Else
            'データの削除処理
            Dim cn As New OdbcDbIf
            ' The delete uses the year, prefecture and insurer key; unlike the SELECT and UPDATE,
            ' it has no HCD range condition.
            Dim StrSql As String = "Delete From HENY071 Where NENDO ='" & CStr(gﾈﾝﾄﾞ) & "' And TCD = " & CStr(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " And HCD = " & CStr(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & ";"
            ' Deletes only when cm.Refer2 returns 0 for FLG55 in 変更有無表 for this key. Any other
            ' result leaves the row in place.
            If cm.Refer2("変更有無表", "FLG55", "NENDO ='" & CStr(gﾈﾝﾄﾞ) & "' And TCD = " & CStr(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " And HCD = " & CStr(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ), "") = 0 Then
                cn.Connect("kokuho")
                Try
                    ' The affected row count is not checked. The Finally block disconnects and
                    ' disposes even if the delete throws.
                    cn.ExecuteSql5(StrSql, -1)   'SQL実行
                Finally
                    cn.Disconnect()
                    cn.Dispose()
                End Try
            End If
            ' Logged as a cancellation whether or not the delete ran.
            cm.Log_Put(guserid, CStr(gﾈﾝﾄﾞ), CStr(gﾈﾝﾄﾞ), HNM.Text, "変更申請", "入力処理　様式６－１（キャンセル）", "")

        End If

        ' Both branches end the response with a redirect, to the menu page carried in the session
        ' or to HMENU1.aspx.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")

        Else
            Response.Redirect(gmenu)
        End If
    End Sub

    '========================================================================================
    '   関 数 名  ： Window_Open()
    '   機能説明  ： 指定のURLをWindow_Openする関数
    '   戻 り 値  ： None
    '   引    数  ： 表示するURL
    '   備    考  ：
    '========================================================================================
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        ' A random key keeps each call's startup script distinct, because RegisterStartupScript
        ' skips a second script with the same type and key.
        Dim rnd As New System.Random

        Dim key1 As Integer
        ' Next(99999) returns 0 to 99998, padded to five digits, so 42 gives the key "Key00042".
        key1 = rnd.Next(99999)

        '印刷設定画面呼び出し
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & key1.ToString("00000"),
            "<script type='text/javascript'>window.open('" & pName & "','" & pTitle &
            "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    '========================================================================================
    '   関 数 名  ： JMsgBox()
    '   機能説明  ： ポップアップメッセージ
    '   戻 り 値  ：
    '   引    数  ：
    '========================================================================================
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Doubling backslashes and removing quotes and line breaks keeps the message inside the
        ' single-quoted script string. For example, a'b\c becomes ab\\c.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")            '特殊文字を排除
        ' The key "Mess1" is fixed, and a second block with the same type and key is not added in
        ' the same request. Only the first JMsgBox call in a request shows an alert. The VB text
        ' "\n" reaches the script as a line break between title and message.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")

    End Sub

End Class
