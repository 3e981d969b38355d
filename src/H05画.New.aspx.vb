Partial Public Class H05画
    Inherits System.Web.UI.Page

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    '''<summary>
    '''ButtonDefault control.
    '''</summary>
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Label1 control.
    '''</summary>
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''NENDO control.
    '''</summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''見出し control.
    '''</summary>
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label4 control.
    '''</summary>
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label5 control.
    '''</summary>
    Protected WithEvents Label5 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label6 control.
    '''</summary>
    Protected WithEvents Label6 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label7 control.
    '''</summary>
    Protected WithEvents Label7 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label8 control.
    '''</summary>
    Protected WithEvents Label8 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label9 control.
    '''</summary>
    Protected WithEvents Label9 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label10 control.
    '''</summary>
    Protected WithEvents Label10 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label11 control.
    '''</summary>
    Protected WithEvents Label11 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label12 control.
    '''</summary>
    Protected WithEvents Label12 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label13 control.
    '''</summary>
    Protected WithEvents Label13 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label14 control.
    '''</summary>
    Protected WithEvents Label14 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label15 control.
    '''</summary>
    Protected WithEvents Label15 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label16 control.
    '''</summary>
    Protected WithEvents Label16 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label17 control.
    '''</summary>
    Protected WithEvents Label17 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001101 control.
    '''</summary>
    Protected WithEvents H001101 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001201 control.
    '''</summary>
    Protected WithEvents H001201 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001301 control.
    '''</summary>
    Protected WithEvents H001301 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001401 control.
    '''</summary>
    Protected WithEvents H001401 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001501 control.
    '''</summary>
    Protected WithEvents H001501 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001601 control.
    '''</summary>
    Protected WithEvents H001601 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001701 control.
    '''</summary>
    Protected WithEvents H001701 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001801 control.
    '''</summary>
    Protected WithEvents H001801 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label26 control.
    '''</summary>
    Protected WithEvents Label26 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label27 control.
    '''</summary>
    Protected WithEvents Label27 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label28 control.
    '''</summary>
    Protected WithEvents Label28 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label29 control.
    '''</summary>
    Protected WithEvents Label29 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label30 control.
    '''</summary>
    Protected WithEvents Label30 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label31 control.
    '''</summary>
    Protected WithEvents Label31 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label32 control.
    '''</summary>
    Protected WithEvents Label32 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label33 control.
    '''</summary>
    Protected WithEvents Label33 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001102 control.
    '''</summary>
    Protected WithEvents H001102 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001202 control.
    '''</summary>
    Protected WithEvents H001202 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001302 control.
    '''</summary>
    Protected WithEvents H001302 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001402 control.
    '''</summary>
    Protected WithEvents H001402 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001502 control.
    '''</summary>
    Protected WithEvents H001502 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001602 control.
    '''</summary>
    Protected WithEvents H001602 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001702 control.
    '''</summary>
    Protected WithEvents H001702 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001802 control.
    '''</summary>
    Protected WithEvents H001802 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label42 control.
    '''</summary>
    Protected WithEvents Label42 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label43 control.
    '''</summary>
    Protected WithEvents Label43 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label44 control.
    '''</summary>
    Protected WithEvents Label44 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label45 control.
    '''</summary>
    Protected WithEvents Label45 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label46 control.
    '''</summary>
    Protected WithEvents Label46 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label47 control.
    '''</summary>
    Protected WithEvents Label47 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label48 control.
    '''</summary>
    Protected WithEvents Label48 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label49 control.
    '''</summary>
    Protected WithEvents Label49 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001103 control.
    '''</summary>
    Protected WithEvents H001103 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001203 control.
    '''</summary>
    Protected WithEvents H001203 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001303 control.
    '''</summary>
    Protected WithEvents H001303 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001403 control.
    '''</summary>
    Protected WithEvents H001403 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001503 control.
    '''</summary>
    Protected WithEvents H001503 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001603 control.
    '''</summary>
    Protected WithEvents H001603 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001703 control.
    '''</summary>
    Protected WithEvents H001703 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001803 control.
    '''</summary>
    Protected WithEvents H001803 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label58 control.
    '''</summary>
    Protected WithEvents Label58 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label59 control.
    '''</summary>
    Protected WithEvents Label59 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label60 control.
    '''</summary>
    Protected WithEvents Label60 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label61 control.
    '''</summary>
    Protected WithEvents Label61 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label62 control.
    '''</summary>
    Protected WithEvents Label62 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label63 control.
    '''</summary>
    Protected WithEvents Label63 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label64 control.
    '''</summary>
    Protected WithEvents Label64 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label65 control.
    '''</summary>
    Protected WithEvents Label65 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001104 control.
    '''</summary>
    Protected WithEvents H001104 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001204 control.
    '''</summary>
    Protected WithEvents H001204 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001304 control.
    '''</summary>
    Protected WithEvents H001304 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001404 control.
    '''</summary>
    Protected WithEvents H001404 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001504 control.
    '''</summary>
    Protected WithEvents H001504 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001604 control.
    '''</summary>
    Protected WithEvents H001604 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001704 control.
    '''</summary>
    Protected WithEvents H001704 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001804 control.
    '''</summary>
    Protected WithEvents H001804 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label74 control.
    '''</summary>
    Protected WithEvents Label74 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label75 control.
    '''</summary>
    Protected WithEvents Label75 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label76 control.
    '''</summary>
    Protected WithEvents Label76 As Global.System.Web.UI.WebControls.Label

    ''' <summary>
    ''' VB sizes arrays by upper bound, so this holds nine elements, indices 0 through 8, not eight.
    ''' Each element starts as Nothing, not as an empty string, so a check on an element must handle
    ''' Nothing as well as "". The array is an instance field and ASP.NET builds a new page instance
    ''' for every request, so nothing stored here survives a postback unless it is kept elsewhere,
    ''' such as in ViewState or Session.
    ''' </summary>
    Dim gupdchk(8) As String
    ''' <summary>
    ''' A new instance is built with every page instance, and so on every request and postback, not
    ''' once per session. Any state it holds is lost when the request ends.
    ''' </summary>
    Dim cm As New ClsCommon
    ''' <summary>
    ''' This is also created fresh per request along with the page. Values placed in it during one
    ''' postback are not there on the next unless they are set again.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' The body is empty, so all per-instance setup comes from the field initializers above, which
    ''' VB runs after the base Page constructor and before this body. The parameterless form must
    ''' stay, because the page framework creates the page without arguments. Any constructor added
    ''' with parameters needs this one kept beside it.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
