' Declares the server controls of an ASP.NET Web Forms page, plus a few page-level fields and a
' constructor. ASP.NET assigns each Protected WithEvents control field from the control with the
' matching ID when it builds the page's control tree. WithEvents lets handlers attach with Handles
' clauses. The page also holds a nine-slot string array, a ClsCommon instance created with each
' page object, and a ClsCommon.Param_Struct field, none of which is assigned here beyond its
' default.
Imports System.Web.UI

Partial Public Class H0901画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Web Forms allows only one visible server-side form per page, and controls that post back
    ''' must sit inside it.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' A method declared with Handles ButtonDefault.Click can respond to this button's postback
    ''' only because the field is WithEvents; without it, that Handles clause would not compile.
    ''' </summary>
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' TextBox.Text is always a String, and it is empty when nothing was entered, so numeric use of
    ''' NENDO needs an explicit conversion.
    ''' </summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0001 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label6 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label7 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label9 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label10 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label11 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label12 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label13 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label14 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label15 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label16 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label18 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label19 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label20 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label21 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label22 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label23 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label24 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label25 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label26 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label27 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label28 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label29 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label30 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label31 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label32 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label33 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label34 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label35 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label36 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label37 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label38 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label39 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label40 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Nine text boxes, H0011 to H0019, are declared here, with H0019 listed between H0013 and
    ''' H0014; their order on screen comes from the markup, not from this order.
    ''' </summary>
    Protected WithEvents H0011 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0012 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0013 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0019 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0014 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0015 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0016 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' A CheckBox reports its state through the Boolean Checked property rather than a text value.
    ''' </summary>
    Protected WithEvents 入力01 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents H0017 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0018 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' The nine labels H0021MK to H0029MK follow the same numbering as the text boxes, with H0029MK
    ''' likewise placed after H0023MK.
    ''' </summary>
    Protected WithEvents H0021MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0022MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0023MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0029MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0024MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0025MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0026MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0027MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0028MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label59 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label60 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label61 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label62 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label63 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label64 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label65 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label66 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label67 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label68 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label69 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label70 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label71 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label72 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label73 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label74 As Global.System.Web.UI.WebControls.Label

    ''' <summary>
    ''' Dim at class level makes the field Private, and VB array bounds are upper bounds, so
    ''' gupdchk(8) holds nine elements, indices 0 to 8, each Nothing until assigned.
    ''' </summary>
    Dim gupdchk(8) As String
    'ページクラス
    Private cm As New ClsCommon

    'パラメータ
    Dim pm As ClsCommon.Param_Struct

    ''' <summary>
    ''' The compiler places field initializers in this constructor after the base Page constructor
    ''' runs, so the ClsCommon instance for cm is created here. ASP.NET needs this parameterless
    ''' constructor to create the page, and it makes a new page object, with its own cm, for each
    ''' request.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
