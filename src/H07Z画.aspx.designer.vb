Option Explicit On
Option Strict On

Partial Public Class H07Z画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Each control field must keep the same name as the ID of its control in the page markup, and
    ''' it must stay Protected. The page class generated from the markup derives from this class and
    ''' fills these fields by name. A renamed or Private field stays Nothing, and the first use from
    ''' code-behind throws NullReferenceException. Declaration order here has no effect on layout or
    ''' render order; the markup decides that. The Global. prefix keeps System resolving to the
    ''' framework even if a System namespace appears under SELNETIX.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' WithEvents is needed for any handler that names this control in a Handles clause. Without
    ''' it, such a handler does not compile.
    ''' </summary>
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' NENDO is a Label, not an input. Browsers do not post its text back. A value set in code
    ''' survives a postback only through view state, or by being set again on each request.
    ''' </summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Text004 is declared after Text007. The numbers in these names say nothing about position on
    ''' the screen.
    ''' </summary>
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text002 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text003 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text005 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text006 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text007 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text004 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label12 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label13 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label14 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label15 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label16 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label17 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label18 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label19 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label20 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label21 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label22 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label23 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Marker labels are numbered three above their row. Row 01 is H1044MK, row 10 is H1134MK and
    ''' row 15 is H1184MK. Code that builds the ID from a row index r must use "H1" &amp; (r +
    ''' 3).ToString("00") &amp; "4MK"; for r = 1 that gives "H1" &amp; "04" &amp; "4MK" = "H1044MK".
    ''' Using r directly finds no label, or the wrong one.
    ''' </summary>
    Protected WithEvents H1044MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label25 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label26 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label27 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label28 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label29 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label30 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label31 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label32 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label33 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' First-table input boxes are named H1, then three digits that change only with the column,
    ''' then the row as two digits, 01 to 15. H104001 is the first column of row 01, and H104015 is
    ''' the same column in row 15. Every row uses the same nine column digit groups, declared in the
    ''' order 040, 041, 042, 043, 044, 048, 049, 046, 047. There is no 045. That makes 15 × 9 = 135
    ''' boxes, and a loop over rows and these nine groups reaches each one exactly once.
    ''' </summary>
    Protected WithEvents H104001 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104201 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104301 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104401 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' Boxes ending 048 and 049 are declared before 046 and 047 in every row of both tables. Any
    ''' list of column groups that must match the screen order needs the markup as its reference,
    ''' not this order.
    ''' </summary>
    Protected WithEvents H104801 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104901 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104601 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104701 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' LabelNNN numbers skip values between rows, so a label cannot be found by adding a fixed step
    ''' to another label's number.
    ''' </summary>
    Protected WithEvents Label43 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label44 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label45 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label46 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label47 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label48 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H1054MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label50 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label51 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label52 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label53 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label54 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label55 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label56 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label57 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label58 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents H104002 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104202 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104302 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104402 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104802 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104902 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104602 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H104702 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H1064MK As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label69 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label70 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label71 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label72 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label73 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label74 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label75 As Global.System.Web.UI.WebControls.Label

#Disable Warning CA2213 ' Disposable fields should be disposed
    ''' <summary>
    ''' A field declared with Dim at class level is Private. ASP.NET creates a new page instance for
    ''' every request, so each postback starts these fields over: String fields are Nothing, Integer
    ''' fields are 0 and Date fields are Date.MinValue. A value set while handling one button click
    ''' is gone when the next button is pressed, unless it is restored on that request before use.
    ''' </summary>
    Dim guserid As String
    ''' <summary>
    ''' Codes are held as Integer, so leading zeros are lost: text "01" becomes 1. Showing the code
    ''' as two digits again needs a format such as ToString("00"). Under Option Strict On, moving
    ''' text into these fields needs an explicit conversion. CInt and Integer.Parse throw on empty
    ''' or non-numeric text, while Integer.TryParse returns False and leaves 0.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' gﾈﾝｹﾞﾂ and gﾈﾝﾄﾞ are Date values, not Nullable. An unset value reads as Date.MinValue, never
    ''' Nothing, so that is the only way to tell it was not assigned. Any time-of-day part takes
    ''' part in comparisons, so two values on the same day with different times are not equal.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date

    Dim gdiv As Integer
    Dim gmenu As String

    ''' <summary>
    ''' gikbn1 to gikbn3 are Integer and gskbn1 to gskbn3 are String, in matching sets of three. An
    ''' unset String is Nothing. VB's = compares Nothing equal to "", but calling a member such as
    ''' Length on Nothing throws NullReferenceException.
    ''' </summary>
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String

    '更新ﾁｪｯｸ用
    Dim gchkkey As String

#Enable Warning CA2213 ' Disposable fields should be disposed
End Class
