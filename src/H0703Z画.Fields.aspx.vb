Imports System.Data.SqlClient

Partial Public Class H0703Z画
    Inherits System.Web.UI.Page

    '''<summary>
    '''form1 コントロール。
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    '''<summary>
    '''ButtonDefault コントロール。
    '''</summary>
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Label1 コントロール。
    '''</summary>
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''NENDO コントロール。
    '''</summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''見出し コントロール。
    '''</summary>
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label4 コントロール。
    '''</summary>
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Text002 コントロール。
    '''</summary>
    Protected WithEvents Text002 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Text001 コントロール。
    '''</summary>
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Text003 コントロール。
    '''</summary>
    Protected WithEvents Text003 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Text005 コントロール。
    '''</summary>
    Protected WithEvents Text005 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Text006 コントロール。
    '''</summary>
    Protected WithEvents Text006 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Text004 コントロール。
    '''</summary>
    Protected WithEvents Text004 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label11 コントロール。
    '''</summary>
    Protected WithEvents Label11 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label12 コントロール。
    '''</summary>
    Protected WithEvents Label12 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label13 コントロール。
    '''</summary>
    Protected WithEvents Label13 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label14 コントロール。
    '''</summary>
    Protected WithEvents Label14 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label15 コントロール。
    '''</summary>
    Protected WithEvents Label15 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label16 コントロール。
    '''</summary>
    Protected WithEvents Label16 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label17 コントロール。
    '''</summary>
    Protected WithEvents Label17 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label18 コントロール。
    '''</summary>
    Protected WithEvents Label18 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label19 コントロール。
    '''</summary>
    Protected WithEvents Label19 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label20 コントロール。
    '''</summary>
    Protected WithEvents Label20 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label21 コントロール。
    '''</summary>
    Protected WithEvents Label21 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label22 コントロール。
    '''</summary>
    Protected WithEvents Label22 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''割合区分01 コントロール。
    '''</summary>
    Protected WithEvents 割合区分01 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label24 コントロール。
    '''</summary>
    Protected WithEvents Label24 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H2044MK コントロール。
    '''</summary>
    Protected WithEvents H2044MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label26 コントロール。
    '''</summary>
    Protected WithEvents Label26 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label27 コントロール。
    '''</summary>
    Protected WithEvents Label27 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label28 コントロール。
    '''</summary>
    Protected WithEvents Label28 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label29 コントロール。
    '''</summary>
    Protected WithEvents Label29 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label30 コントロール。
    '''</summary>
    Protected WithEvents Label30 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label31 コントロール。
    '''</summary>
    Protected WithEvents Label31 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label32 コントロール。
    '''</summary>
    Protected WithEvents Label32 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label33 コントロール。
    '''</summary>
    Protected WithEvents Label33 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label34 コントロール。
    '''</summary>
    Protected WithEvents Label34 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H204001 コントロール。
    '''</summary>
    Protected WithEvents H204001 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204101 コントロール。
    '''</summary>
    Protected WithEvents H204101 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204301 コントロール。
    '''</summary>
    Protected WithEvents H204301 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204401 コントロール。
    '''</summary>
    Protected WithEvents H204401 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204801 コントロール。
    '''</summary>
    Protected WithEvents H204801 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204901 コントロール。
    '''</summary>
    Protected WithEvents H204901 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204601 コントロール。
    '''</summary>
    Protected WithEvents H204601 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204701 コントロール。
    '''</summary>
    Protected WithEvents H204701 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label43 コントロール。
    '''</summary>
    Protected WithEvents Label43 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label44 コントロール。
    '''</summary>
    Protected WithEvents Label44 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label45 コントロール。
    '''</summary>
    Protected WithEvents Label45 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label46 コントロール。
    '''</summary>
    Protected WithEvents Label46 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label47 コントロール。
    '''</summary>
    Protected WithEvents Label47 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label48 コントロール。
    '''</summary>
    Protected WithEvents Label48 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label49 コントロール。
    '''</summary>
    Protected WithEvents Label49 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label50 コントロール。
    '''</summary>
    Protected WithEvents Label50 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''割合区分02 コントロール。
    '''</summary>
    Protected WithEvents 割合区分02 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H2054MK コントロール。
    '''</summary>
    Protected WithEvents H2054MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label53 コントロール。
    '''</summary>
    Protected WithEvents Label53 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label54 コントロール。
    '''</summary>
    Protected WithEvents Label54 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label55 コントロール。
    '''</summary>
    Protected WithEvents Label55 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label56 コントロール。
    '''</summary>
    Protected WithEvents Label56 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label57 コントロール。
    '''</summary>
    Protected WithEvents Label57 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label58 コントロール。
    '''</summary>
    Protected WithEvents Label58 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label59 コントロール。
    '''</summary>
    Protected WithEvents Label59 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label60 コントロール。
    '''</summary>
    Protected WithEvents Label60 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H204002 コントロール。
    '''</summary>
    Protected WithEvents H204002 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204102 コントロール。
    '''</summary>
    Protected WithEvents H204102 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204302 コントロール。
    '''</summary>
    Protected WithEvents H204302 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204402 コントロール。
    '''</summary>
    Protected WithEvents H204402 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204802 コントロール。
    '''</summary>
    Protected WithEvents H204802 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204902 コントロール。
    '''</summary>
    Protected WithEvents H204902 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204602 コントロール。
    '''</summary>
    Protected WithEvents H204602 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204702 コントロール。
    '''</summary>
    Protected WithEvents H204702 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''割合区分03 コントロール。
    '''</summary>
    Protected WithEvents 割合区分03 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H2064MK コントロール。
    '''</summary>
    Protected WithEvents H2064MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label71 コントロール。
    '''</summary>
    Protected WithEvents Label71 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label72 コントロール。
    '''</summary>
    Protected WithEvents Label72 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label73 コントロール。
    '''</summary>
    Protected WithEvents Label73 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label74 コントロール。
    '''</summary>
    Protected WithEvents Label74 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label75 コントロール。
    '''</summary>
    Protected WithEvents Label75 As Global.System.Web.UI.WebControls.Label

    ''' <summary>
    ''' These are instance fields of the page. ASP.NET Web Forms builds a new page object for every
    ''' request, including postbacks, so each field below starts at its default on every request.
    ''' Any value that must survive from one request to the next has to be set again during that
    ''' request before it is read.
    ''' </summary>
    Private guserid As String
    ''' <summary>
    ''' An Integer field starts at 0 until it is assigned. A 0 read from here cannot be told apart
    ''' from a value that was really set to 0.
    ''' </summary>
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Date is a value type, so this field is never Nothing. Until it is assigned it holds
    ''' Date.MinValue, and any "not yet set" check has to compare against that value rather than
    ''' test for Nothing.
    ''' </summary>
    Private gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Like the field above, this starts at Date.MinValue. Date arithmetic on the unset value can
    ''' throw ArgumentOutOfRangeException if it would go below the minimum.
    ''' </summary>
    Private gﾈﾝﾄﾞ As Date
    ''' <summary>
    ''' This starts at 0 on each request, the same as the other Integer fields.
    ''' </summary>
    Private gdiv As Integer
    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string. Calling an instance member on it,
    ''' such as Length or Trim, before it is assigned throws NullReferenceException. Shared helpers
    ''' like String.IsNullOrEmpty accept Nothing.
    ''' </summary>
    Private gmenu As String
    ''' <summary>
    ''' This is the first of three numbered Integer fields, matching the three numbered String
    ''' fields further down. All three start at 0 on each request.
    ''' </summary>
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer

    ''' <summary>
    ''' This is the first of three numbered String fields, matching the three Integer fields above.
    ''' Each starts as Nothing on each request.
    ''' </summary>
    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String

    ''' <summary>
    ''' This starts as Nothing on each request. String comparisons with = in Visual Basic treat
    ''' Nothing and an empty string as equal, but String.Equals and instance calls do not.
    ''' </summary>
    Private gchkkey As String

End Class
