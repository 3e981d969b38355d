Option Strict On
Option Explicit On


Partial Public Class H07画
    Inherits System.Web.UI.Page

    '''<summary>
    '''H204709 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204709 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''割合区分10 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 割合区分10 As System.Web.UI.WebControls.Label

    '''<summary>
    '''H2134MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H2134MK As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label830 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label830 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label831 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label831 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label832 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label832 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label833 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label833 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label834 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label834 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label835 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label835 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label836 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label836 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label837 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label837 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label838 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label838 As System.Web.UI.WebControls.Label

    '''<summary>
    '''H204010 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204010 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204110 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204110 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204210 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204210 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204310 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204310 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204410 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204410 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204810 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204810 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204910 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204910 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204610 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204610 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204710 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204710 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''割合区分11 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 割合区分11 As System.Web.UI.WebControls.Label

    '''<summary>
    '''H2144MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H2144MK As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label850 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label850 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label851 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label851 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label852 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label852 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label853 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label853 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label854 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label854 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label855 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label855 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label856 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label856 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label857 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label857 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label858 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label858 As System.Web.UI.WebControls.Label

    '''<summary>
    '''H204011 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204011 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204111 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204111 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204211 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204211 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204311 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204311 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204411 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204411 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204811 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204811 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204911 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204911 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204611 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204611 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204711 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204711 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''割合区分12 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 割合区分12 As System.Web.UI.WebControls.Label

    '''<summary>
    '''H2154MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H2154MK As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label870 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label870 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label871 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label871 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label872 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label872 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label873 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label873 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label874 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label874 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label875 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label875 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label876 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label876 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label877 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label877 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label878 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label878 As System.Web.UI.WebControls.Label

    '''<summary>
    '''H204012 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204012 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204112 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204112 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204212 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204212 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204312 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204312 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204412 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204412 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204812 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204812 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204912 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204912 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204612 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204612 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204712 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204712 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''割合区分13 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents 割合区分13 As System.Web.UI.WebControls.Label

    '''<summary>
    '''H2164MK コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H2164MK As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label890 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label890 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label891 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label891 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label892 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label892 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label893 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label893 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label894 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label894 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label895 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label895 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label896 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label896 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label897 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label897 As System.Web.UI.WebControls.Label

    '''<summary>
    '''Label898 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents Label898 As System.Web.UI.WebControls.Label

    '''<summary>
    '''H204013 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204013 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204113 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204113 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204213 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204213 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204313 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204313 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204413 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204413 As System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H204813 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されたフィールド。
    '''変更するには、フィールドの宣言をデザイナーファイルから codebehind ファイルに移動します。
    '''</remarks>
    Protected WithEvents H204813 As System.Web.UI.WebControls.TextBox

End Class
