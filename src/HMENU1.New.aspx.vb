' Declares the server controls this page's markup binds to, and the page-level state and helper
' objects that the rest of the partial class works with. Because ASP.NET creates a new page
' instance for each request, every field here is rebuilt per request and does not by itself carry
' values across postbacks. The helper objects are created inline, so they exist before any page
' event runs.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WebForms

Partial Public Class HMENU1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Each control field must keep the same name as the ID of its control in the markup, so that
    ''' the page can bind the field to it. WithEvents lets handlers elsewhere in the class attach
    ''' through Handles clauses.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label10 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label11 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label16 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label9 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label17 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label19 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label20 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label21 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 留意1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 留意2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents TCD As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents TNM As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents ヘルプ As Global.System.Web.UI.WebControls.Button
    Protected WithEvents データ入出力 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 転記元確認 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 進行状況確認 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 事業名設定 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 終了 As Global.System.Web.UI.WebControls.Button
    ''' <summary>
    ''' The ScriptManager must be on the page for UpdatePanel1 to do partial-page postbacks.
    ''' </summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents HCD As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents HNM As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents ﾁｪｯｸ日時 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 印刷日時 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lbl報告 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' RadioButtons only act as one mutually exclusive set if they share a GroupName in the markup.
    ''' </summary>
    Protected WithEvents 処理1 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 処理2 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 処理3 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 処理4 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 処理5 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 処理6 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 状況1 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 状況2 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 状況3 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 状況4 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 矢1 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 矢2 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 矢3 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 様02 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様04 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様05 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0600 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0601 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0602 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0801F As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0801FZ As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0801 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0802F As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0802FZ As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0802 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0803F As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0803 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0804F As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Every string field starts as an empty string rather than Nothing, so it can be compared or
    ''' concatenated before it is first assigned.
    ''' </summary>
    Dim gklpara As String = "", gken As String = "", ggap As String = "", gopt1 As String = "", gopt2 As String = "", gopt3 As String = ""
    Dim gLock As Integer = 0
    ''' <summary>
    ''' In Visual Basic the number in an array declaration is the upper bound, so this array has 9
    ''' elements, indexed 0 to 8.
    ''' </summary>
    Dim gupdchk(8) As String
    ''' <summary>
    ''' Indexes 0 to 99 are valid, which gives 100 Integer elements, and each one starts at 0.
    ''' </summary>
    Dim g有無f1(99) As Integer
    ''' <summary>
    ''' Indexes 0 to 10 are valid, which gives 11 elements, and each one starts at 0.
    ''' </summary>
    Dim g状況f(10) As Integer
    ''' <summary>
    ''' Fields declared with New get their instances from initializers that run inside the
    ''' constructor, so they are set before any page event handler runs.
    ''' </summary>
    Dim cm As New ClsCommon
    ''' <summary>
    ''' No New is used here, so this field holds only its type's default value until code assigns
    ''' it.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct
    Dim mae As New ClsMaeh
    Dim han As New ClsHan
    Dim kou As New ClsKousin
    Dim Mn As ClsCommon.MenuF
    Dim pt As New ClsPrtput
    Dim Psel As ClsCommon.PriSel_Struct

    ''' <summary>
    ''' The body is empty, but Visual Basic still calls the base Page constructor and then runs the
    ''' field initializers above as part of construction.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
