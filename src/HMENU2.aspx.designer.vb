Partial Public Class HMENU2
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' ASP.NET fills each field from the control whose ID matches the field name, so a field whose
    ''' name matches no control ID stays Nothing. Renaming a control or a field alone breaks the
    ''' link. WithEvents lets handlers attach with Handles clauses.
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
    ''' UpdatePanel1, UpdatePanel2 and the ModalPopupExtender need a ScriptManager on the page.
    ''' Without it they fail when the page renders.
    ''' </summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents HCD As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents HNM As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents ﾁｪｯｸ日時 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 印刷日時 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents 処理1 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 処理2 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 処理3 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 処理4 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 処理5 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 処理6 As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents 状況1 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 状況2 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 状況3 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 矢1 As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents 矢2 As Global.System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' Each form button has a 有無 label with the same suffix, 有無Y for 様 and 有無K for 交, for example
    ''' 様0801FZ and 有無Y0801FZ. Keep the pairs matched when adding or renaming forms.
    ''' </summary>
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
    Protected WithEvents 様0804 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 様0901F As Global.System.Web.UI.WebControls.Button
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
    Protected WithEvents 実行中 As Global.AjaxControlToolkit.ModalPopupExtender
    Protected WithEvents 実行中Dialog As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents panel99 As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents Image2 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents Button3 As Global.System.Web.UI.WebControls.Button
    ''' <summary>
    ''' HiddenField values are sent to the browser and posted back with the form, so they carry
    ''' values across postbacks that the Dim fields below lose. On postback they hold whatever the
    ''' browser sends.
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

    '変数用
    Dim guserid As String               'ユーザーＩＤ
    ''' <summary>
    ''' These fields are fresh on every request, because ASP.NET builds a new page object each time.
    ''' Numbers start at 0, dates at their default, and strings and arrays at Nothing. Nothing set
    ''' here survives a postback.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer      '都道府県番号
    ''' <summary>
    ''' Like the field above, this is held as an Integer, so a code written with leading zeros loses
    ''' them here.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer          '保険者番号
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer               '年度処理フラグ

    Dim gmenu As String
    Dim gmenu1 As String
    Dim gmenu2 As String
    Dim gmenu3 As String
    Dim gikbn1 As Integer               'ロック状況表示用
    Dim gikbn2 As Integer               'ロック状況表示用
    Dim gikbn3 As Integer               'ロック状況表示用
    Dim gskbn1 As String               '削除区分（１）
    Dim gskbn2 As String               '削除区分（２）
    Dim gskbn3 As String               '削除区分（３）

    Dim gchkkey As String


    'Consts
    Private Const StHcd全 As Integer = 1
    ''' <summary>
    ''' The 市 range 1 to 299 and the 組 range 300 to 887 meet with no gap or overlap, and together
    ''' they cover exactly 1 to 887, the 全 range. Moving one boundary means moving the neighbouring
    ''' one and keeping the 全 bounds in step. For example, 300 falls in 組 and 全 but not in 市.
    ''' </summary>
    Private Const EdHcd全 As Integer = 887
    Private Const StHcd市 As Integer = 1
    Private Const EdHcd市 As Integer = 299
    Private Const StHcd組 As Integer = 300
    Private Const EdHcd組 As Integer = 887

    ''' <summary>
    ''' This must equal the number of SEL_ checkboxes, SEL_001 through SEL_044, which is 44. It also
    ''' equals the 44 form buttons (40 様 plus 4 交) and the 44 有無 labels, so adding or removing a
    ''' form means changing this constant along with them.
    ''' </summary>
    Private Const 選択数 As Integer = 44

End Class
