' Holds the server controls and per-request working fields for one Web Forms page, and declares no
' methods. The page framework assigns the control fields while it builds the control tree, so they
' can be used from the Init stage on. The private fields are shared state for the class's other
' Partial parts. A new page object serves every request, including postbacks, so these fields
' start at their type defaults each time, and anything needed across requests must be reloaded
' before it is read.
Partial Public Class H12画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Each control field here is bound to the control in the page markup whose ID matches the
    ''' field name exactly. If a field or an ID is renamed on only one side, the field stays Nothing
    ''' at run time and the first member access on it throws. The order of these declarations has no
    ''' effect on layout, which comes only from the markup. The page directive's Inherits attribute
    ''' must name this class together with its SELNETIX namespace, and any other Partial part must
    ''' use the same namespace and name to join it.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' WithEvents lets a method in another part of this class declare Handles ButtonDefault.Click
    ''' and be wired up automatically, and assigning a new control to this field moves those
    ''' handlers to it.
    ''' </summary>
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label3 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' On a postback, each TextBox's Text is refilled from the posted form data before Page_Load
    ''' runs, so code in Load already sees what the user entered rather than the value set on the
    ''' previous request.
    ''' </summary>
    Protected WithEvents H0902 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0903 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0905 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label5 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label6 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label7 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label8 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0910 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label13 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label14 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label15 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0906 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label19 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0901 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0011 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0012 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0013 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label23 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label24 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label25 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label26 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label27 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label28 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0909 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label32 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label33 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label34 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label38 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0911 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0021 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0022 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0023 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label42 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label43 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label44 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label45 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label46 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label47 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label51 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label52 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label53 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label57 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0031 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0032 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0033 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label64 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label65 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label66 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label67 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label68 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label69 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label73 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label74 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Text001 through Text004 are Labels despite their names, so the browser posts nothing for
    ''' them, and text set in code survives a postback only through view state.
    ''' </summary>
    Protected WithEvents Text002 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text003 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text004 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label79 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label80 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label81 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0214 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0219 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0216 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0218 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label86 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label87 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label88 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label89 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Like Text001 to Text004, these Labels carry their text across postbacks only through view
    ''' state, and they can be declared in any order because declaration order has no effect.
    ''' </summary>
    Protected WithEvents Text006 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text007 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text008 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text005 As Global.System.Web.UI.WebControls.Label

    ''' <summary>
    ''' Starts as Nothing, not an empty string, on every request, so a member call such as Trim or
    ''' Length throws until another part of the class assigns it.
    ''' </summary>
    Private guserid As String
    ''' <summary>
    ''' These two Integer fields start at 0 on every request, so code that reads them before they
    ''' are assigned cannot tell a real 0 from a missing value.
    ''' </summary>
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' These two Date fields start at Date.MinValue rather than Nothing, so a comparison with
    ''' Nothing or an IsNothing test does not show whether they were ever set.
    ''' </summary>
    Private gﾈﾝｹﾞﾂ As Date
    Private gﾈﾝﾄﾞ As Date
    ''' <summary>
    ''' gdiv starts at 0 and gmenu starts as Nothing on every request, as neither has an
    ''' initializer.
    ''' </summary>
    Private gdiv As Integer
    Private gmenu As String
    ''' <summary>
    ''' The three Integer fields default to 0 and the three String fields that follow default to
    ''' Nothing, so the numeric and text fields give different results when an empty test is applied
    ''' before assignment.
    ''' </summary>
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer
    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String
    ''' <summary>
    ''' Like the other String fields, gchkkey starts as Nothing, so comparing it with = treats it as
    ''' equal to an empty string, while calling String.Equals on it throws.
    ''' </summary>
    Private gchkkey As String


End Class
