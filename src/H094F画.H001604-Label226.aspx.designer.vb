Option Strict On
Option Explicit On

Partial Public Class H094F画
    Inherits System.Web.UI.Page

    '''<summary>
    '''H001604 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001604 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001704 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001704 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001804 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001804 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001904 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001904 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H1040MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H1040MK As System.Web.UI.WebControls.Label

    '''<summary>
    '''H1051MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H1051MK As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label160 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label160 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label161 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label161 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label162 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label162 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label163 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label163 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label164 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label164 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label165 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label165 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label166 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label166 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label167 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label167 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label168 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label168 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label169 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label169 As System.Web.UI.WebControls.Label

    '''<summary>
    '''H001005 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001005 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001105 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001105 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001205 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001205 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001305 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001305 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001405 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001405 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001505 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001505 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001605 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001605 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001705 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001705 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''入力05 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 入力05 As System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H001805 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001805 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001905 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001905 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H1050MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H1050MK As System.Web.UI.WebControls.Label

    '''<summary>
    '''H1061MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H1061MK As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label182 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label182 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label183 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label183 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label184 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label184 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label185 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label185 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label186 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label186 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label187 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label187 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label188 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label188 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label189 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label189 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label190 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label190 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label191 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label191 As System.Web.UI.WebControls.Label

    '''<summary>
    '''H001006 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001006 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001106 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001106 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001206 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001206 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001306 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001306 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001406 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001406 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001506 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001506 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001606 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001606 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001706 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001706 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''入力06 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 入力06 As System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H001806 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001806 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001906 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001906 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H1060MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H1060MK As System.Web.UI.WebControls.Label

    '''<summary>
    '''H1071MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H1071MK As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label204 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label204 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label205 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label205 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label206 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label206 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label207 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label207 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label208 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label208 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label209 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label209 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label210 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label210 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label211 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label211 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label212 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label212 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label213 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label213 As System.Web.UI.WebControls.Label

    '''<summary>
    '''H001007 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001007 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001107 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001107 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001207 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001207 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001307 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001307 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001407 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001407 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001507 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001507 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001607 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001607 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001707 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001707 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''入力07 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 入力07 As System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H001807 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001807 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001907 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H001907 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H1070MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H1070MK As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label225 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label225 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label226 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナ ファイルから code-behind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label226 As System.Web.UI.WebControls.Label

End Class
