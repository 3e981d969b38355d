Option Strict On
Option Explicit On


Partial Public Class H0703画
    Inherits Global.System.Web.UI.Page

    '''<summary>
    '''H1094MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H1094MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label157 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label157 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label158 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label158 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label159 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label159 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label160 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label160 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label161 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label161 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label162 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label162 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label163 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label163 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label164 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label164 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H104006 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104006 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104106 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104106 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104306 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104306 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104406 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104406 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104806 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104806 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104906 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104906 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104606 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104606 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104706 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104706 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H1104MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H1104MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label174 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label174 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label175 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label175 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label176 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label176 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label177 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label177 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label178 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label178 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label179 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label179 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label180 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label180 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label181 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label181 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H104007 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104007 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104107 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104107 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104307 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104307 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104407 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104407 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104807 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104807 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104907 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104907 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104607 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104607 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104707 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104707 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H1114MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H1114MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label191 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label191 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label192 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label192 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label193 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label193 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label194 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label194 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label195 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label195 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label196 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label196 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label197 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label197 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label198 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label198 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H104008 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104008 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104108 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104108 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104308 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104308 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104408 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104408 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104808 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104808 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104908 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104908 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104608 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104608 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104708 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104708 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H1124MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H1124MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label208 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label208 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label209 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label209 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label210 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label210 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label211 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label211 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label212 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label212 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label213 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label213 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label214 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label214 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label215 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label215 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H104009 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104009 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104109 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104109 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104309 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104309 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104409 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104409 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104809 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104809 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104909 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104909 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104609 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104609 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H104709 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents H104709 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label224 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label224 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label225 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label225 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label226 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label226 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label227 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label227 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label228 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label228 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label229 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label229 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label230 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label230 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label231 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label231 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label232 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label232 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label233 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をコード ビハインド ファイルから
    '''デザイナー ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label233 As Global.System.Web.UI.WebControls.Label


End Class
