Partial Public Class H0803画
    Inherits Global.System.Web.UI.Page

    '''<summary>
    '''H0173 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0173 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H0174 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0174 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H0175 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0175 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H0176 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0176 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''入力10 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents 入力10 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H0177 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0177 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H0178 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0178 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label469 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label469 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label470 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label470 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label471 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label471 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label472 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label472 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label473 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label473 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label474 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label474 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H0181 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0181 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H0182 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0182 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label477 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label477 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label478 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label478 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label479 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label479 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label480 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label480 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H0191MK controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0191MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H0192MK controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0192MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label483 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label483 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label484 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label484 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label485 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label485 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H0191 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0191 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H0192 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0192 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H0193 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents H0193 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label489 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label489 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label490 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label490 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label491 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label491 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''登録ボタン controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents 登録ボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''ﾁｪｯｸボタン controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents ﾁｪｯｸボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''仕様ボタン controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents 仕様ボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''戻るボタン controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents 戻るボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''TCD controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents TCD As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TNM controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents TNM As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''HCD controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents HCD As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''HNM controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents HNM As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label334 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label334 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label335 controlへのアクセスを提供します。
    '''</summary>
    '''<remarks>
    '''自動生成されました。
    '''</remarks>
    Protected WithEvents Label335 As Global.System.Web.UI.WebControls.Label
End Class
