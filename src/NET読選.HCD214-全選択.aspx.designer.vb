Option Strict On
Option Explicit On


Partial Public Class NET読選
    Inherits Global.System.Web.UI.Page

    '''<summary>
    '''HCD214 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD214 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD215 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD215 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD216 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD216 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD217 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD217 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD218 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD218 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD219 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD219 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD220 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD220 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME201 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME201 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME202 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME202 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME203 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME203 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME204 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME204 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME205 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME205 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME206 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME206 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME207 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME207 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME208 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME208 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME209 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME209 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME210 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME210 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME211 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME211 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME212 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME212 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME213 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME213 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME214 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME214 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME215 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME215 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME216 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME216 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME217 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME217 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME218 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME218 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME219 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME219 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME220 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME220 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無201 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無201 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無202 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無202 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無203 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無203 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無204 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無204 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無205 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無205 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無206 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無206 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無207 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無207 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無208 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無208 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無209 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無209 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無210 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無210 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無211 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無211 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無212 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無212 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無213 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無213 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無214 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無214 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無215 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無215 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無216 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無216 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無217 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無217 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無218 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無218 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無219 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無219 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無220 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無220 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無201 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無201 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無202 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無202 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無203 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無203 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無204 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無204 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無205 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無205 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無206 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無206 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無207 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無207 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無208 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無208 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無209 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無209 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無210 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無210 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無211 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無211 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無212 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無212 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無213 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無213 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無214 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無214 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無215 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無215 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無216 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無216 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無217 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無217 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無218 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無218 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無219 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無219 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無220 フィールド
    '''</summary>
    '''<remarks>
    '''自動生成フィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無220 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''実行ボタン コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動してください。
    '''</remarks>
    Protected WithEvents 実行ボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''前頁ボタン コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動してください。
    '''</remarks>
    Protected WithEvents 前頁ボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''次頁ボタン コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動してください。
    '''</remarks>
    Protected WithEvents 次頁ボタン As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''全選択 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ファイルに移動してください。
    '''</remarks>
    Protected WithEvents 全選択 As Global.System.Web.UI.WebControls.Button
End Class
