Option Strict On
Option Explicit On


Partial Public Class NET読選
    Inherits System.Web.UI.Page

    '''<summary>
    '''HCD102 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD102 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD103 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD103 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD104 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD104 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD105 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD105 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD106 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD106 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD107 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD107 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD108 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD108 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD109 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD109 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD110 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD110 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD111 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD111 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD112 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD112 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD113 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD113 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD114 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD114 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD115 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD115 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD116 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD116 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD117 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD117 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD118 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD118 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD119 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD119 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HCD120 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD120 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME101 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME101 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME102 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME102 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME103 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME103 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME104 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME104 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME105 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME105 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME106 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME106 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME107 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME107 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME108 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME108 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME109 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME109 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME110 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME110 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME111 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME111 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME112 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME112 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME113 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME113 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME114 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME114 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME115 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME115 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME116 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME116 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME117 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME117 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME118 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME118 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME119 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME119 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''HNAME120 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents HNAME120 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無101 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無101 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無102 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無102 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無103 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無103 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無104 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無104 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無105 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無105 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無106 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無106 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無107 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無107 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無108 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無108 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無109 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無109 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無110 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無110 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無111 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無111 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無112 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無112 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無113 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無113 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無114 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無114 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無115 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無115 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無116 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無116 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無117 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無117 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無118 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無118 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無119 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無119 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''存在有無120 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 存在有無120 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無101 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無101 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無102 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無102 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無103 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無103 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無104 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無104 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無105 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無105 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無106 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無106 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無107 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無107 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無108 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無108 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無109 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無109 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無110 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無110 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無111 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無111 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無112 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無112 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無113 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無113 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無114 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無114 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''圧縮有無115 Textboxコントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無115 As Global.System.Web.UI.WebControls.TextBox


End Class
