' Declares the server controls and per-request fields of the 報告選択HF page as one part of a partial
' class, with no logic of its own. Each control field's name must match a control ID in the page
' markup so that ASP.NET binds it. The controls are declared Protected WithEvents so that the
' class can attach their event handlers with Handles clauses. Hidden fields carry state between
' postbacks, while the Private fields last for one request only.
Imports System.Data.OleDb
Imports SELNETIX.ClsCommon
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Public Class 報告選択HF
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' These text boxes and the 印刷F series are plain TextBox fields, so renaming one also requires
    ''' renaming the matching ID in the markup, or the field stays Nothing at run time.
    ''' </summary>
    Protected WithEvents H_FPDV318 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H_FPDV319 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H_FPDV320 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H_FPDV321 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H_FPDV322 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F301 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F302 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F303 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F304 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F305 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F306 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F307 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F308 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F309 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F310 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F311 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F312 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F313 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F314 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F315 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F316 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F317 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F318 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F319 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F320 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F321 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 印刷F322 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label348 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TCD As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label349 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TNM As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 実行ボタン As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 前頁 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 次頁 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 中断ボタン As Global.System.Web.UI.WebControls.Button
    ''' <summary>
    ''' A HiddenField's Value is posted back with the form, so NENDO through MSG_KBN keep their
    ''' values across postbacks of the same page.
    ''' </summary>
    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents TCD_INI As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents NOW_PAGE As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents TOP_HCD As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents LAST_HCD As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents MSG_STR As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents MSG_KBN As Global.System.Web.UI.WebControls.HiddenField
    ''' <summary>
    ''' A new page instance serves each request, so these fields start empty on every request:
    ''' Integers are 0, Strings are Nothing and Dates hold Date's default value until they are
    ''' assigned again.
    ''' </summary>
    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Private gﾈﾝｹﾞﾂ As Date
    Private gﾈﾝﾄﾞ As Date
    Private gdiv As Integer
    Private gmenu As String
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer
    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String
    Private gchkkey As String
End Class
