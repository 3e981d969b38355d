Option Strict On
Option Explicit On


Partial Public Class NET読選
    Inherits System.Web.UI.Page

    '''<summary>圧縮有無116 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無116 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>圧縮有無117 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無117 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>圧縮有無118 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無118 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>圧縮有無119 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無119 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>圧縮有無120 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 圧縮有無120 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>読込Ｆ201 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ201 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ202 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ202 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ203 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ203 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ204 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ204 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ205 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ205 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ206 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ206 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ207 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ207 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ208 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ208 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ209 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ209 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ210 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ210 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ211 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ211 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ212 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ212 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ213 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ213 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ214 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ214 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ215 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ215 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ216 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ216 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ217 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ217 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ218 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ218 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ219 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ219 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>読込Ｆ220 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents 読込Ｆ220 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>SELNM201 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM201 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM202 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM202 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM203 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM203 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM204 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM204 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM205 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM205 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM206 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM206 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM207 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM207 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM208 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM208 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM209 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM209 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM210 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM210 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM211 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM211 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM212 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM212 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM213 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM213 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM214 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM214 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM215 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM215 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM216 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM216 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM217 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM217 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM218 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM218 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM219 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM219 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>SELNM220 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents SELNM220 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD201 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD201 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD202 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD202 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD203 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD203 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD204 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD204 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD205 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD205 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD206 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD206 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD207 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD207 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD208 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD208 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD209 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD209 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD210 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD210 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD211 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD211 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD212 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD212 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>HCD213 controlにアクセスするためのプロパティ。</summary>
    '''<remarks>
    '''自動生成されました。
    '''変更するには、宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents HCD213 As Global.System.Web.UI.WebControls.TextBox

End Class
