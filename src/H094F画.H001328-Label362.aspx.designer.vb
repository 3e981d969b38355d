Partial Public Class H094F画
    Inherits System.Web.UI.Page

    '''<summary>
    '''H001328 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H001328 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001428 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H001428 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001528 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H001528 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001728 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H001728 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''入力28 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents 入力28 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H001828 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H001828 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001928 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H001928 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4070MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H4070MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H000121 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H000121 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H000128 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H000128 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label856 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents Label856 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label857 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents Label857 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label858 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents Label858 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label859 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents Label859 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label860 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents Label860 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label861 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents Label861 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label862 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents Label862 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label863 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents Label863 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H4141 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H4141 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4142 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H4142 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4143 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H4143 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4144 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H4144 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4145 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H4145 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4148 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H4148 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4149 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents H4149 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label871 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents Label871 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label872 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents Label872 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''登録ボタン コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents 登録ボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''ﾁｪｯｸボタン コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents ﾁｪｯｸボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''仕様ボタン コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents 仕様ボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''戻るボタン コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents 戻るボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''TCD コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents TCD As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TNM コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents TNM As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''HCD コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents HCD As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''HNM コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents HNM As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label361 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents Label361 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label362 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルから .aspx ファイルのコード ビハインドに移動します。
    '''</remarks>
    Protected WithEvents Label362 As Global.System.Web.UI.WebControls.Label
End Class
