' Declares the server controls and page-level state of a page: check boxes, buttons, an update
' panel, a modal popup with its dialog panel, hidden fields, private working fields and code-range
' constants. It holds no methods, so every value here starts at its default until page code
' assigns it.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports System.Data.SqlClient

Partial Public Class HMENU1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Protected WithEvents fields let ASP.NET bind each control by matching markup ID and let
    ''' handlers attach with Handles clauses; renaming a field without its markup ID breaks that
    ''' binding.
    ''' </summary>
    Protected WithEvents SEL_034 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents SEL_035 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents SEL_036 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents SEL_037 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents SEL_038 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents SEL_039 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents SEL_040 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents SEL_041 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents SEL_042 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents SEL_043 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 複保 As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents 複数保険者設定 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 一括処理 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents UpdatePanel2 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents DummyButton As Global.System.Web.UI.WebControls.Button
    ''' <summary>
    ''' The ModalPopupExtender renders its popup hidden in each response unless Show is called
    ''' during that request, because its shown flag is not kept across postbacks.
    ''' </summary>
    Protected WithEvents 実行中 As Global.AjaxControlToolkit.ModalPopupExtender
    Protected WithEvents 実行中Dialog As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents panel99 As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents Image2 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents Button3 As Global.System.Web.UI.WebControls.Button
    ''' <summary>
    ''' Hidden field values travel to the browser and back, so unlike the private fields below they
    ''' survive between postbacks.
    ''' </summary>
    Protected WithEvents userid As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents menu As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents 年度_SV As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents TCD_SV As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents HCD_SV As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents HNM_SV As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents 処理 As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents DWNAME As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents DWPATH As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents 様式 As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents CSV As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents MSG_STR As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents MSG_KBN As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents 様式名称 As Global.System.Web.UI.WebControls.HiddenField

    '以降の変数はグローバル変数
    Private guserid As String
    ''' <summary>
    ''' A new page instance is built for every request, so these fields reset each time: Integers to
    ''' 0, Dates to Date.MinValue, Strings to Nothing.
    ''' </summary>
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Private gﾈﾝｹﾞﾂ As Date
    Private gﾈﾝﾄﾞ As Date
    Private gdiv As Integer
    'gken (検索時の県の番号等が入る), ggap, gopt1～gopt3 は DMENU1.aspx.vb で宣言

    Private gmenu As String
    Private gmenu1 As String
    Private gmenu2 As String
    Private gmenu3 As String
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer
    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String
    Private gchkkey As String

    'グローバルクラス

    Private Const StHcd全 = 1
    ''' <summary>
    ''' Both start constants equal 1 and both end constants equal 887; being Private, only this
    ''' class can read them.
    ''' </summary>
    Private Const EdHcd全 = 887
    Private Const StHcd市 = 1
    Private Const EdHcd組 = 887

End Class
