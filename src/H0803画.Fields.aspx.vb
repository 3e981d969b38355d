' Declares the server-side fields of a Web Forms page: one HtmlForm, one Button, numbered runs of
' TextBoxes, two CheckBoxes, many Labels, and private working values. The control fields are
' Protected and WithEvents. Protected lets the page class that ASP.NET compiles from the markup
' assign each field by matching control ID. WithEvents lets handlers in other parts of this
' partial class attach with Handles clauses. The plain fields at the end exist only for the life
' of one page object, and ASP.NET creates a new page object for each request.
Option Strict On
Option Explicit On
Imports System
Imports System.Resources
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H0803画

    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Each control field stays Nothing until the framework assigns it from the markup. A field
    ''' whose name matches no control ID there is never set, and any access to it throws
    ''' NullReferenceException.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' ButtonDefault is the only Button in this class. Because it is declared WithEvents, a method
    ''' elsewhere in the partial class can handle its Click with a Handles clause instead of
    ''' AddHandler.
    ''' </summary>
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' NENDO is a TextBox, so its Text is a String. With Option Strict On, moving that text into an
    ''' Integer or Date field needs an explicit conversion, and text that does not parse fails at
    ''' that conversion.
    ''' </summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Like every TextBox here, its Text is restored from the posted form before Load. The user's
    ''' typed value is therefore already in Text when later page events run.
    ''' </summary>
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
    ''' <summary>
    ''' The order of declarations here has no effect on layout or render order; both come from the
    ''' control tree built from the markup. H0011 to H0018 are split by the CheckBox 入力01 only in
    ''' this listing.
    ''' </summary>
    Protected WithEvents H0011 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0012 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0013 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0014 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0015 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0016 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' 入力01 and 入力05 are the only CheckBoxes. A browser posts a checkbox only when it is ticked, so
    ''' an unticked box reads Checked as False after postback.
    ''' </summary>
    Protected WithEvents 入力01 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents H0017 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0018 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' The MK fields are Labels, not TextBoxes. A Label renders as a span and posts nothing back,
    ''' so a value set on one survives a postback only through view state, when that is enabled.
    ''' </summary>
    Protected WithEvents H0021MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0022MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0023MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0024MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0025MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0026MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0027MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0028MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label55 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label56 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label57 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label58 As Global.System.Web.UI.WebControls.Label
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
    ''' <summary>
    ''' H0021 to H0023 share their number with H0021MK to H0023MK. The TextBox and the Label are
    ''' separate controls, so setting the Text of one never changes the other.
    ''' </summary>
    Protected WithEvents H0021 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0022 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0023 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label226 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label227 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label228 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label229 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label230 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label231 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' This run declares H0081 to H0085, then H0087 and H0088. Code that builds IDs from the
    ''' numbers 1 to 8 and calls FindControl gets Nothing for 6.
    ''' </summary>
    Protected WithEvents H0081 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0082 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0083 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0084 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0085 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0087 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0088 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label239 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label240 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label241 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label242 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label243 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label244 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label245 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label246 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label247 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label248 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label249 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label250 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label251 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label252 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label253 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Here the run is H0091 to H0095, then the CheckBox 入力05, then H0097 and H0098. A numbered
    ''' lookup for 6 finds no TextBox.
    ''' </summary>
    Protected WithEvents H0091 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0092 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0093 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0094 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0095 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 入力05 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents H0097 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0098 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' The seven Labels H0101MK to H0107MK pair by number with the TextBoxes below, with two
    ''' exceptions. H0106MK has no TextBox of the same number, and H0108 has no MK Label.
    ''' </summary>
    Protected WithEvents H0101MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0102MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0103MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0104MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0105MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0106MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0107MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label268 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label269 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label270 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label271 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label272 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label273 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label274 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label275 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label276 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label277 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label278 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label279 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label280 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label281 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label282 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H0101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0103 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0104 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0105 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0107 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0108 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label290 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label291 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label292 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label293 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label294 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label295 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label296 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label297 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label298 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label299 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label300 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label301 As Global.System.Web.UI.WebControls.Label

    ''' <summary>
    ''' Dim at class level makes these Private instance fields. Values assigned in one request are
    ''' gone on the next postback unless code keeps them in view state, session or similar storage.
    ''' </summary>
    Dim guserid As String
    ''' <summary>
    ''' Integer fields start at 0 on each request. Without a separate flag, a stored 0 cannot be
    ''' told apart from a field that was never set.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Date fields start at Date.MinValue. Formatting or comparing one before assignment sees that
    ''' value, not the current date.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date

    ''' <summary>
    ''' gdiv starts at 0 and gmenu at Nothing on every request. Calling a String method on gmenu
    ''' before it is assigned throws NullReferenceException.
    ''' </summary>
    Dim gdiv As Integer
    Dim gmenu As String
    ''' <summary>
    ''' In VB.NET the As clause applies to every name in the list, so gikbn1, gikbn2 and gikbn3 are
    ''' all Integer, and each starts at 0.
    ''' </summary>
    Dim gikbn1, gikbn2, gikbn3 As Integer
    ''' <summary>
    ''' By the same rule, all three are String and each is Nothing until assigned. Calling a method
    ''' such as Trim on one before assignment throws.
    ''' </summary>
    Dim gskbn1, gskbn2, gskbn3 As String
    ''' <summary>
    ''' As a per-request field, gchkkey does not carry a value from the request that rendered the
    ''' page to the postback that follows. A check against an earlier value needs that value kept
    ''' elsewhere.
    ''' </summary>
    Dim gchkkey As String

End Class
