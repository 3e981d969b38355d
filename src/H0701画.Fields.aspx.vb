' Declares the server-side members of an ASP.NET Web Forms page: one protected field per control
' in the page markup, plus private fields for state. Because the class is Partial, its other parts
' compile into the same H0701画 type, so handlers there use these fields directly. The controls are
' typed as the standard HtmlForm, Button, Label and TextBox classes. They are declared WithEvents
' so that a method elsewhere in the class can bind to their events with a Handles clause.
Partial Public Class H0701画

    Inherits System.Web.UI.Page

    ''' <summary>
    ''' ASP.NET fills each protected control field from the markup control whose ID matches the
    ''' field name. If a field or its markup ID is renamed on one side only, that field stays
    ''' Nothing at run time and any code that touches it fails.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' Because the field is WithEvents, a Handles clause can wire this button's Click. Assigning a
    ''' new Button to the field moves that wiring from the old instance to the new one.
    ''' </summary>
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' A TextBox restores its Text from the posted form data on postback, so a postback handler can
    ''' read what the user typed here.
    ''' </summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text002 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text003 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text005 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text014 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text004 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label11 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label12 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label13 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label14 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label15 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label16 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label17 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label18 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label19 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' These text boxes follow one naming pattern and differ only in their digits. Each is a
    ''' separate field, so code must name every box it reads or writes; there is no collection to
    ''' loop over.
    ''' </summary>
    Protected WithEvents H1043W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2043W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1043W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2043W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3042W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4043W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2042W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3043W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1042W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4042W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3043W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1042W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4043W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4042W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3042W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2042W201 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' The Label fields only display text. Their contents are not posted back by the browser, so a
    ''' handler that needs a value shown here must keep it elsewhere.
    ''' </summary>
    Protected WithEvents H1021MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label22 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label23 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label24 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label25 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label26 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H1021 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1022 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1023 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label30 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label31 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H2043W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1043W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1043W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2043W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3043W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3042W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4043W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1042W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4042W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2042W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3042W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4042W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2042W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4043W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3043W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1042W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1031MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label33 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label34 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label35 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label36 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label37 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H1031 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1032 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1033 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label41 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label42 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label43 As Global.System.Web.UI.WebControls.Label

    ''' <summary>
    ''' Fields declared with Dim at class level are Private. A new page object is built for every
    ''' request, so anything held in these fields lasts for one request only unless code restores it
    ''' from storage that persists.
    ''' </summary>
    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' DateTime is a value type, so before assignment these two hold DateTime.MinValue rather than
    ''' Nothing. The Integer fields start at zero and the String fields at Nothing.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As DateTime
    Dim gﾈﾝﾄﾞ As DateTime
    Dim gdiv As Integer '再表示(p5_1)
    Dim gmenu As String
    ''' <summary>
    ''' These three are separate Integer fields rather than an array, so code that fills them by
    ''' position must name each one.
    ''' </summary>
    Dim gikbn1 As Integer '１～５割合区分保持領域
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String '最新分割合区分保持領域１
    Dim gskbn2 As String '最新分割合区分保持領域２
    Dim gskbn3 As String '最新分割合区分保持領域３
    Dim gchkkey As String

    ''' <summary>
    ''' The pm field holds one ClsCommon.Param_Struct value per page object. Like the fields above,
    ''' it is private to this page and starts afresh with each new page instance.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct

End Class
