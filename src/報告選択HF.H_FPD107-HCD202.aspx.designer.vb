Partial Public Class 報告選択HF
    Inherits Global.System.Web.UI.Page

    '''<summary>
    '''H_FPD107 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD107 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD108 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD108 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD109 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD109 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD110 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD110 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD111 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD111 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD112 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD112 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD113 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD113 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD114 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD114 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD115 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD115 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD116 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD116 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD117 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD117 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD118 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD118 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD119 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD119 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD120 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD120 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD121 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD121 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPD122 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPD122 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H_FPDV101 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV101 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV102 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV102 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV103 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV103 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV104 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV104 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV105 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV105 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV106 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV106 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV107 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV107 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV108 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV108 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV109 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV109 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV110 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV110 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV111 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV111 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV112 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV112 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV113 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV113 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV114 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV114 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV115 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV115 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV116 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV116 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV117 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV117 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV118 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV118 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV119 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV119 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV120 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV120 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV121 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV121 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H_FPDV122 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents H_FPDV122 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F101 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F101 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F102 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F102 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F103 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F103 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F104 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F104 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F105 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F105 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F106 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F106 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F107 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F107 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F108 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F108 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F109 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F109 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F110 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F110 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F111 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F111 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F112 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F112 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F113 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F113 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F114 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F114 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F115 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F115 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F116 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F116 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F117 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F117 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F118 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F118 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F119 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F119 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F120 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F120 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F121 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F121 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''印刷F122 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 印刷F122 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD201 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD201 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD202 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールドです。
    '''変更するには、フィールドの宣言をデザイナー ファイルから分離コード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD202 As Global.System.Web.UI.WebControls.TextBox

End Class
