' Declares the controls of an ASP.NET Web Forms page as fields, along with a block of private
' working variables that hold user, numeric, date and string values for the page. Partial Public
' Class lets these declarations join with the rest of the same class, so methods declared
' elsewhere in it can reach every field here by name.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Web.UI


Partial Public Class H0702画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' ASP.NET sets each of these fields to the control in the page markup whose ID matches the
    ''' field name. If a name and an ID stop matching, that field stays Nothing and any code that
    ''' uses it fails at run time.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' WithEvents lets a method in this class handle the button's Click event through a Handles
    ''' clause, with no wiring code needed.
    ''' </summary>
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' A TextBox gives back its Text as a String. Any numeric or date use of this value needs an
    ''' explicit conversion, and that conversion fails on empty or non-numeric input.
    ''' </summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text002 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text003 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text005 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text008 As Global.System.Web.UI.WebControls.Label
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
    ''' The order of these TextBox declarations has no effect on how the page looks, because layout
    ''' comes only from the markup. The fields can be reordered or grouped freely as long as each
    ''' name still matches its control ID.
    ''' </summary>
    Protected WithEvents H1043W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2043W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1043W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2043W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3043W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1042W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4043W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4042W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3042W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2042W101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4043W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4042W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3042W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3043W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1042W201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2042W201 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' These labels and text boxes are bound by ID just like the fields above. Declaring a field
    ''' here does not add a control, so a new one must also be placed in the markup with the same
    ''' ID.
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
    Protected WithEvents H2043W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1043W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4042W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1042W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3042W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3043W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4043W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2042W102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3042W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H2042W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1042W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H3043W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4043W202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H4042W202 As Global.System.Web.UI.WebControls.TextBox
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

    '------------------------------------------------------------------------------------------------------------------------------
    '　機能：変数定義 
    '------------------------------------------------------------------------------------------------------------------------------
    '共有変数

    Dim guserid As String
    ''' <summary>
    ''' Integer fields start at 0 until code assigns them, so a 0 here cannot be told apart from a
    ''' field that was never set.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' A Date field starts as Nothing, which for a Date means DateTime.MinValue. Checks meant to
    ''' detect an unset value must compare against that minimum value.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date
    ''' <summary>
    ''' Like the fields above, this one starts at 0 on each request.
    ''' </summary>
    Dim gdiv As Integer
    Dim gmenu As String
    ''' <summary>
    ''' These three Integer fields start at 0, while the three String fields after them start as
    ''' Nothing.
    ''' </summary>
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    ''' <summary>
    ''' This field also starts as Nothing on every request, so code that reads it must allow for a
    ''' null value.
    ''' </summary>
    Dim gchkkey As String

    '共通クラス

    '共通クラスパラメータ

End Class
