' Declares the server controls of the NET読選 page as protected WithEvents fields, along with
' private working fields that hold per-request values. When ASP.NET builds the page from its
' markup, it assigns each control field whose name matches a control ID. Event handlers can then
' bind to these controls with Handles clauses. Twenty check boxes, 読込Ｆ101 to 読込Ｆ120, and twenty
' text boxes, SELNM101 to SELNM120, share the numeric suffixes 101 to 120, so code can pair them
' by number. Hidden fields carry values from one postback to the next, while the Dim fields start
' fresh on every request.
Imports System.Web.Optimization
Imports System.Data.OleDb
Imports System.IO.StreamWriter
Imports iTextSharp.text
Imports iTextSharp.text.pdf


Partial Public Class NET読選
    Inherits System.Web.UI.Page

    Protected WithEvents bodyid As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label3 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label5 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label6 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label7 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label9 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label10 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label11 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label12 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label14 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label15 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' ScriptManager1 must be on the page for UpdatePanel1 to do partial-page postbacks, so that
    ''' controls inside the panel refresh without a full page reload.
    ''' </summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    ''' <summary>
    ''' Each field name must match the ID of a control in the markup. If a field is renamed without
    ''' renaming the control, the field stays Nothing at run time, and any code that uses it fails
    ''' with a null reference.
    ''' </summary>
    Protected WithEvents 読込Ｆ101 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ102 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ103 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ104 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ105 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ106 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ107 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ108 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ109 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ110 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ111 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ112 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ113 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ114 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ115 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ116 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ117 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ118 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ119 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 読込Ｆ120 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents SELNM101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM102 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM103 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM104 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM105 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM106 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM107 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM108 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM109 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM110 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM111 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM112 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM113 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM114 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM115 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM116 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM117 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM118 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM119 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents SELNM120 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents HCD101 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 全解除 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 中断ボタン As Global.System.Web.UI.WebControls.Button
    Protected WithEvents TCD As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TNM As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label302 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label303 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Hidden fields are rendered into the form and posted back with it, so their Value survives
    ''' round trips. This is how userid, NENDO, TCD_INI and 運用 keep values that the Dim fields below
    ''' cannot, because each request gets a new page object.
    ''' </summary>
    Protected WithEvents userid As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents TCD_INI As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents 運用 As Global.System.Web.UI.WebControls.HiddenField
    ''' <summary>
    ''' NOW_PAGE, TOP_HCD and LAST_HCD are kept in the form the same way, so a value written to one
    ''' of them during a request is read back on the next postback.
    ''' </summary>
    Protected WithEvents NOW_PAGE As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents TOP_HCD As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents LAST_HCD As Global.System.Web.UI.WebControls.HiddenField
    ''' <summary>
    ''' MSG_STR and MSG_KBN are also hidden fields, so their values reach the browser in the
    ''' rendered form, where client script can read them.
    ''' </summary>
    Protected WithEvents MSG_STR As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents MSG_KBN As Global.System.Web.UI.WebControls.HiddenField

    ''' <summary>
    ''' These private instance fields are reset on every request because the page object is not
    ''' reused. Anything needed on a later postback must be copied into a hidden field or another
    ''' store that persists between requests.
    ''' </summary>
    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' gﾈﾝｹﾞﾂ and gﾈﾝﾄﾞ hold DateTime.MinValue until they are assigned, because DateTime is a value
    ''' type and cannot be Nothing.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As DateTime
    Dim gﾈﾝﾄﾞ As DateTime
    Dim gdiv As Integer
    Dim gmenu As String
    ''' <summary>
    ''' The Integer fields start at 0 on each request and the String fields start as Nothing, so
    ''' code that reads them before assignment gets those defaults.
    ''' </summary>
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    Dim gchkkey As String
    Dim pm As ClsCommon.Param_Struct

End Class
