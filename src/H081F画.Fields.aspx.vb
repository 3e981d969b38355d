Partial Public Class H081F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The page markup binds each server control to the field of the same ID, so renaming a field
    ''' or control breaks the link. WithEvents lets handlers attach with Handles clauses.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    ''' <summary>
    ''' Each control field stays Nothing until the page builds its control tree, which happens
    ''' before Init, so touching one from the constructor fails. The fields are Protected because
    ''' the page class built from the markup derives from this one and assigns them. This button
    ''' posts the form back, and a Click handler runs after Load, when the text boxes already hold
    ''' the posted values.
    ''' </summary>
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    ''' <summary>
    ''' The DIV boxes are declared out of numeric order. Binding is by name, so the order here has
    ''' no effect.
    ''' </summary>
    Protected WithEvents DIV31 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' The sixty text boxes carry IDs DIV01 through DIV60, each number exactly once, in four
    ''' interleaved runs of fifteen: 01–15, 16–30, 31–45 and 46–60. Code that reaches them by number
    ''' must pad to two digits, so 7 gives "DIV07", not "DIV7".
    ''' </summary>
    Protected WithEvents DIV01 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV46 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV16 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV02 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV47 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV17 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV32 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV48 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV33 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV18 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV03 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV19 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV04 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV34 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' Because these fields are TextBox controls, their Text is a String and is never Nothing. An
    ''' empty box yields an empty string, so code that converts the value to a number must handle
    ''' that case itself.
    ''' </summary>
    Protected WithEvents DIV49 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV35 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV50 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV05 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV20 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV36 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV51 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV21 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV06 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV52 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV22 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV07 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV37 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV38 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV23 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV08 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV53 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV39 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV24 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV09 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV54 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV10 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV40 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV55 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV25 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV26 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV56 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV41 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV11 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV42 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV12 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV57 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV27 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV58 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV43 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV28 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV13 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV44 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV29 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV14 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV59 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV45 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV30 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents DIV15 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' DIV60 ends the text-box set. Any loop that walks the boxes by number should stop at 60,
    ''' because no DIV field beyond that is declared here.
    ''' </summary>
    Protected WithEvents DIV60 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' Labels are not form inputs, so the browser never posts their text back. A value set on one
    ''' survives a postback only through view state, and it is lost if view state is turned off for
    ''' the control or the page.
    ''' </summary>
    Protected WithEvents Label61 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' 見出し is a Label like the others. The ID in the markup must match this name character for
    ''' character, including the non-ASCII characters, or the field stays Nothing.
    ''' </summary>
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Text004 is a Label despite its name, so it renders its Text and takes no user input. Code
    ''' must not read it expecting a value the user typed.
    ''' </summary>
    Protected WithEvents Text004 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label63 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label65 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label66 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label68 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label70 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label71 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label73 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label74 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Label75 closes the Label set. Label text is written into the response without HTML encoding,
    ''' so a value that contains markup renders as markup rather than as literal text.
    ''' </summary>
    Protected WithEvents Label75 As Global.System.Web.UI.WebControls.Label

    ''' <summary>
    ''' The upper bound is 8, so this holds nine entries, indexes 0 through 8. All start as Nothing
    ''' until assigned.
    ''' </summary>
    Private gupdchk(8) As String
    ''' <summary>
    ''' A page instance serves a single request, so each request gets its own ClsCommon here.
    ''' Nothing held in it survives a postback unless it is saved elsewhere.
    ''' </summary>
    Dim cm As New ClsCommon

End Class
