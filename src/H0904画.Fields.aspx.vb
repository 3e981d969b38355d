' Declares the server controls of a Web Forms page, plus a few private fields that hold working
' state for the page's code. ASP.NET matches each Protected WithEvents field by ID to a control in
' the page markup and assigns it while building the control tree. Before that point the field is
' Nothing, so code should touch the controls from Init onward. Because the fields are WithEvents,
' handlers elsewhere in this partial class can subscribe through Handles clauses instead of adding
' handlers by hand. The private fields belong to the page instance, which ASP.NET creates fresh
' for every request, so their values do not carry over between postbacks unless code saves and
' restores them.
Partial Public Class H0904画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' If a control's ID in the markup is changed without renaming its field here, the field stays
    ''' Nothing and any code that uses it fails with a NullReferenceException at run time.
    ''' </summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents ButtonDefault As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' A Label's Text set from code is kept in view state across postbacks when view state is
    ''' enabled, so it need not be reassigned on every request.
    ''' </summary>
    Protected WithEvents 見出し As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Text001 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label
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
    ''' On postback the Checked value is read from the posted form. An unchecked box posts nothing,
    ''' and the control treats that absence as False.
    ''' </summary>
    Protected WithEvents 入力01 As Global.System.Web.UI.WebControls.CheckBox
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
    Protected WithEvents Label461 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label462 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label463 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label464 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label465 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label466 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label469 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label470 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label471 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label472 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label475 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label476 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label477 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label481 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label482 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label483 As Global.System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Clicks on these buttons arrive as postbacks. The WithEvents declaration is what lets a
    ''' handler written as Handles 登録ボタン.Click subscribe to the button.
    ''' </summary>
    Protected WithEvents 登録ボタン As Global.System.Web.UI.WebControls.Button
    Protected WithEvents ﾁｪｯｸボタン As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 仕様ボタン As Global.System.Web.UI.WebControls.Button
    Protected WithEvents 戻るボタン As Global.System.Web.UI.WebControls.Button
    ''' <summary>
    ''' Only the Label type of these two fields is known here. What they display depends on the code
    ''' that sets their Text.
    ''' </summary>
    Protected WithEvents TNM As Global.System.Web.UI.WebControls.Label
    Protected WithEvents HNM As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label326 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label327 As Global.System.Web.UI.WebControls.Label

    ''' <summary>
    ''' Has no initializer, so it is Nothing at the start of every request, including postbacks,
    ''' until code assigns it.
    ''' </summary>
    Private gmenu As String                     'メニュー選択

    ''' <summary>
    ''' Integer fields start at 0 on each new page instance, so a stored 0 cannot be told apart from
    ''' a value that was never set.
    ''' </summary>
    Private gikbn2 As Integer                   '医療費台帳／診療報酬　機械分類item
    Private gikbn3 As Integer                   '医療費台帳／診療報酬　機械分類subitem
    ''' <summary>
    ''' String fields start as Nothing rather than an empty string. A VB = comparison treats Nothing
    ''' and "" alike, so Nothing = "" is True, but calling a member such as Length on Nothing
    ''' throws.
    ''' </summary>
    Private gskbn1 As String                    '医療費台帳／診療報酬　傷病分類type
    Private gskbn2 As String                    '医療費台帳／診療報酬　傷病分類id
    Private gskbn3 As String                    '医療費台帳／診療報酬　傷病分類item

    ''' <summary>
    ''' Like the fields above, it starts as Nothing on every request and keeps no value across
    ''' postbacks by itself.
    ''' </summary>
    Private gchkkey As String

    'クラス ClsCommon

    '共通変数を取得するための構造体をセット

End Class
