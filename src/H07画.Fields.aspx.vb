' Holds the server controls of an ASP.NET Web Forms page and a set of private values that the
' page's code works with during one request. Because the class inherits Page and each control is a
' Protected field, ASP.NET binds each field to the markup control whose ID matches the field name
' when it builds the control tree, so renaming one side alone breaks that link. WithEvents lets
' methods of this class subscribe to a control's events through Handles clauses. ASP.NET creates a
' fresh page instance for every request, so the private fields start from their type defaults each
' time and keep nothing across postbacks.
Partial Public Class H07画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The server-side form must enclose every control that posts back. Web Forms renders only one
    ''' visible server form per page, so added inputs belong inside this one.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' A Click handler bound with Handles ButtonDefault.Click runs on the postback after the event
    ''' data and the posted control values have been loaded.
    ''' </summary>
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    ''' <summary>
    ''' Global.System always names the root System namespace. These types therefore still
    ''' resolve if a namespace or type called System is ever declared under SELNETIX.
    ''' </summary>
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' After a postback, Text holds what the browser submitted, not a value set earlier in server
    ''' code.
    ''' </summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' Label writes its Text into the page without HTML-encoding it, so user-supplied text assigned
    ''' to this label or the other labels needs encoding first.
    ''' </summary>
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 記入例1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 記入例2 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' H0012 shares its prefix with the label H0012MK. H0016/H0016MK and H0023/H0023MK follow the
    ''' same naming, so a change to one member of a pair usually means checking its partner.
    ''' </summary>
    Protected WithEvents H0012 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Text017 As Global.System.Web.UI.WebControls.Label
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
    Protected WithEvents Text002 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text003 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text007 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text010 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text005 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label37 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label38 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label39 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label40 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label41 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label42 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label43 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label44 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label45 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' H1021MK comes right before the three text boxes H1021 to H1023, and H1031MK before H1031 to
    ''' H1033, matching the prefix pairing above.
    ''' </summary>
    Protected WithEvents H1021MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label63 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label64 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label65 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label66 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label67 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H1021 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1022 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1023 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label71 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label72 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H1031MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label90 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label91 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label92 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label93 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label94 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H1031 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1032 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1033 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label98 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label99 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label100 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H1044MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label118 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label119 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label120 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label121 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label122 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label123 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label124 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label125 As Global.System.Web.UI.WebControls.Label

    ''' <summary>
    ''' Dim at class level declares a Private instance field. String fields such as this one start
    ''' as Nothing, not as an empty string, so a direct call like guserid.Length fails until
    ''' something is assigned.
    ''' </summary>
    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Date fields start at Date.MinValue, 1/1/0001 00:00:00, until they are assigned. A comparison
    ''' such as gﾈﾝｹﾞﾂ &lt; someDate is therefore True before initialization.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date
    ''' <summary>
    ''' Integer fields start at 0, so a field that was never set cannot be told apart from one that
    ''' was set to 0.
    ''' </summary>
    Dim gdiv As Integer
    Dim gmenu As String
    ''' <summary>
    ''' The integer fields gikbn1 to gikbn3 and the string fields gskbn1 to gskbn3 are numbered in
    ''' parallel. Each set starts at 0 or Nothing respectively.
    ''' </summary>
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    Dim gchkkey As String

    ''' <summary>
    ''' pm is declared without New, so it holds its type's default value until code assigns it.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct

End Class
