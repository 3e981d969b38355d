Option Strict On
Option Explicit On


Partial Public Class H092F画
    Inherits Global.System.Web.UI.Page

    '''<summary>
    '''Label154 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label154 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label155 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label155 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label156 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label156 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label157 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label157 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label158 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label158 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label159 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label159 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label160 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label160 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001004 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001004 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001104 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001104 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001204 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001204 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001304 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001304 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001404 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001404 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001504 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001504 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001604 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001604 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001704 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001704 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001804 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001804 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001904 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001904 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''割合区分04 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents 割合区分04 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H1040MK 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H1040MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H1051MK 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H1051MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label174 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label174 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label175 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label175 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label176 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label176 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label177 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label177 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label178 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label178 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label179 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label179 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label180 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label180 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label181 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label181 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label182 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label182 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label183 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label183 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001005 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001005 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001105 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001105 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001205 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001205 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001305 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001305 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001405 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001405 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001505 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001505 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001605 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001605 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001705 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001705 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001805 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001805 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001905 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001905 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''割合区分05 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents 割合区分05 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H1050MK 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H1050MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H1061MK 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H1061MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label197 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label197 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label198 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label198 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label199 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label199 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label200 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label200 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label201 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label201 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label202 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label202 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label203 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label203 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label204 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label204 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label205 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label205 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label206 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label206 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001006 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001006 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001106 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001106 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001206 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001206 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001306 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001306 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001406 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001406 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001506 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001506 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001606 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001606 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001706 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001706 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001806 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001806 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001906 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001906 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''割合区分06 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents 割合区分06 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H1060MK 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H1060MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H1071MK 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H1071MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label220 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label220 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label221 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label221 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label222 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label222 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label223 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label223 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label224 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label224 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label225 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label225 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label226 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label226 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label227 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label227 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label228 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label228 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label229 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents Label229 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001007 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001007 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001107 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''修改的話，請將宣告從設計工具檔 (Designer) 移至後置程式碼檔。
    '''</remarks>
    Protected WithEvents H001107 As Global.System.Web.UI.WebControls.TextBox
End Class
