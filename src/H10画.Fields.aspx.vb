' Declares the server controls of one ASP.NET web form and the page-level variables that hold
' state for a single request. Each control field is Protected WithEvents, so ASP.NET can bind it
' to the markup control with the same ID, and handlers in this class can subscribe to its events
' with a Handles clause. The input text boxes come in numbered groups (H011x, H012x, H013x,
' H016x), each paired with a label whose name ends in MK. The variables in the region are private,
' because Dim at class level means Private, and they live only as long as one page instance.
Imports System.Data.SqlClient
Imports SELNETIX.ClsCommon
Partial Public Class H10画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The field name must match the form's control ID in the markup for ASP.NET to bind the
    ''' control to this field.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' Because the field is declared WithEvents, a method in this class can handle the button's
    ''' Click event through a Handles clause.
    ''' </summary>
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' TextBox.Text returns a string, and an empty box gives an empty string, so any numeric or
    ''' date use of this value needs explicit parsing.
    ''' </summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label3 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label5 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label6 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Visual Basic allows Unicode letters in identifiers, so the control ID in the markup must use
    ''' exactly these characters for the binding to work.
    ''' </summary>
    Protected WithEvents 年度1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label9 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label10 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label11 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label12 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label13 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label15 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label16 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' This label sits with text boxes H0111 to H0113. The other MK labels follow the same pattern,
    ''' except H0134MK, which is named after the fourth box of its group H0131 to H0135 rather than
    ''' the first.
    ''' </summary>
    Protected WithEvents H0111MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label18 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0111 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0112 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0113 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label22 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label23 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label24 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label25 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label26 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label27 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label28 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label29 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0121MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label31 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label32 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0121 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0122 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0123 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label36 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label37 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label38 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label39 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label40 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label41 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label42 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label43 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label44 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0134MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label46 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0131 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0132 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0133 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0134 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0135 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label52 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label53 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label54 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label55 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label56 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label57 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label58 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label59 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label60 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label61 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label62 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label63 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0161MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label65 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label66 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0161 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0162 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label69 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label70 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label71 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label72 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label73 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label74 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0211MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label76 As Global.System.Web.UI.WebControls.Label

#Region "変数定義"
    ''' <summary>
    ''' ASP.NET creates a new page object for every request, postbacks included. Values stored in
    ''' these fields are therefore lost between requests unless they are restored from somewhere
    ''' that persists, such as view state or session.
    ''' </summary>
    Dim guserid As String
    ''' <summary>
    ''' Integer fields start at 0 until they are assigned, so 0 cannot be told apart from a value
    ''' that was never set.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' DateTime fields start at DateTime.MinValue until they are assigned.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As DateTime
    Dim gﾈﾝﾄﾞ As DateTime

    Dim gdiv As Integer     '処理区分
    Dim gmenu As String     '1:保険サービスセンター(帳票メニュー)、2:保険(帳票メニュー)、
    '3:双方(入力メニュー)、4:双方(帳票メニュー)、5:保険(入力メニュー)、
    '6:保険サービスセンター(入力メニュー)

    '値取得用
    Dim gikbn1 As Integer
    ''' <summary>
    ''' Like the other Integer holders, this field reads as 0 until it is assigned.
    ''' </summary>
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    ''' <summary>
    ''' String fields start as Nothing rather than an empty string, so calling an instance method on
    ''' one before it is assigned throws a NullReferenceException.
    ''' </summary>
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String

    '情報キー
    Dim gchkkey As String

    ''' <summary>
    ''' This field has the same per-request lifetime as the other variables in the region.
    ''' </summary>
    Dim pm As Param_Struct
#End Region
End Class
