' Holds the server-side fields of an ASP.NET Web Forms page: its form, a button, text boxes and
' labels, each declared Protected WithEvents so the page can fill them from the markup and event
' handlers can attach to them with Handles clauses. Three private working fields are set up with
' each page object, and the constructor adds nothing beyond running their initializers.
Imports System.Web

Partial Public Class H0703画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' ASP.NET assigns each of these fields from the markup control whose ID has the same name, so
    ''' renaming a field or an ID on only one side leaves the field Nothing at run time. Because of
    ''' WithEvents, assigning a new control to a field moves any Handles-based handlers over to that
    ''' control.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 記入例1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 記入例2 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Text boxes H0012, H0016 and H0023 each have a label of the same name plus MK. Keep that
    ''' pairing in mind when renaming either one.
    ''' </summary>
    Protected WithEvents H0012 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0012MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label7 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label8 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label9 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label10 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0013 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0016 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0016MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label16 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label17 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label18 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label19 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label20 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0020 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0023 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0023MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label24 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label26 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label27 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label28 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label29 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label30 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text003 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text004 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text005 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text002 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text010 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text023 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text007 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label38 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label39 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label40 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label41 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label42 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label43 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label44 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label45 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label46 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label47 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label48 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label49 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label50 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' From here the text box IDs start with H1 rather than H0, and that prefix is part of the name
    ''' the markup must match.
    ''' </summary>
    Protected WithEvents H1021 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1023 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label53 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label54 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label55 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label56 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label57 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label58 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H1031 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1033 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label61 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label62 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label63 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' H1044MK follows the MK label naming, but no text box named H1044 is declared in this class.
    ''' </summary>
    Protected WithEvents H1044MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label65 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label66 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label67 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label68 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label69 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label70 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label71 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label72 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' These five text boxes use six-character numeric suffixes, unlike the four-digit IDs above,
    ''' so each must match its markup ID exactly.
    ''' </summary>
    Protected WithEvents H104001 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104301 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104401 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104801 As Global.System.Web.UI.WebControls.TextBox

    ''' <summary>
    ''' Dim at class level makes this array Private, and the bound 8 gives nine elements, indexes 0
    ''' through 8, each starting as Nothing. Any loop over it should use gupdchk.Length or UBound
    ''' rather than assuming eight slots.
    ''' </summary>
    Dim gupdchk(8) As String
    ''' <summary>
    ''' This initializer runs each time a page object is built, so every request gets its own
    ''' ClsCommon instance and nothing held in it carries over to the next request.
    ''' </summary>
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Created through ClsCommon's nested Param_Struct type with its parameterless New, at the same
    ''' time as cm and once per page object.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' ASP.NET needs a public parameterless constructor to create the page. The initializers for cm
    ''' and pm run before this empty body, so both are ready by the time any page event fires.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
