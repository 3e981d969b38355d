Option Strict On
Option Explicit On


Partial Public Class H081F画
    Inherits Global.System.Web.UI.Page

    '''<summary>
    '''Label157 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label157。
    '''</remarks>
    Protected WithEvents Label157 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label158 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label158。
    '''</remarks>
    Protected WithEvents Label158 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label159 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label159。
    '''</remarks>
    Protected WithEvents Label159 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label160 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label160。
    '''</remarks>
    Protected WithEvents Label160 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label161 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label161。
    '''</remarks>
    Protected WithEvents Label161 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label162 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label162。
    '''</remarks>
    Protected WithEvents Label162 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label163 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label163。
    '''</remarks>
    Protected WithEvents Label163 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label164 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label164。
    '''</remarks>
    Protected WithEvents Label164 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label165 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label165。
    '''</remarks>
    Protected WithEvents Label165 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label166 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label166。
    '''</remarks>
    Protected WithEvents Label166 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label167 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label167。
    '''</remarks>
    Protected WithEvents Label167 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001003 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001003。
    '''</remarks>
    Protected WithEvents H001003 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001103 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001103。
    '''</remarks>
    Protected WithEvents H001103 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001203 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001203。
    '''</remarks>
    Protected WithEvents H001203 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001303 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001303。
    '''</remarks>
    Protected WithEvents H001303 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H016103 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H016103。
    '''</remarks>
    Protected WithEvents H016103 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001403 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001403。
    '''</remarks>
    Protected WithEvents H001403 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001503 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001503。
    '''</remarks>
    Protected WithEvents H001503 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001603 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001603。
    '''</remarks>
    Protected WithEvents H001603 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001703 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001703。
    '''</remarks>
    Protected WithEvents H001703 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001803 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001803。
    '''</remarks>
    Protected WithEvents H001803 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001903 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001903。
    '''</remarks>
    Protected WithEvents H001903 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H1030MK 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H1030MK。
    '''</remarks>
    Protected WithEvents H1030MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H1041MK 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H1041MK。
    '''</remarks>
    Protected WithEvents H1041MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label182 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label182。
    '''</remarks>
    Protected WithEvents Label182 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label183 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label183。
    '''</remarks>
    Protected WithEvents Label183 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label184 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label184。
    '''</remarks>
    Protected WithEvents Label184 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label185 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label185。
    '''</remarks>
    Protected WithEvents Label185 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label186 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label186。
    '''</remarks>
    Protected WithEvents Label186 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label187 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label187。
    '''</remarks>
    Protected WithEvents Label187 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label188 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label188。
    '''</remarks>
    Protected WithEvents Label188 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label189 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label189。
    '''</remarks>
    Protected WithEvents Label189 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label190 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label190。
    '''</remarks>
    Protected WithEvents Label190 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label191 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label191。
    '''</remarks>
    Protected WithEvents Label191 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label192 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label192。
    '''</remarks>
    Protected WithEvents Label192 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001004 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001004。
    '''</remarks>
    Protected WithEvents H001004 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001104 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001104。
    '''</remarks>
    Protected WithEvents H001104 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001204 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001204。
    '''</remarks>
    Protected WithEvents H001204 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001304 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001304。
    '''</remarks>
    Protected WithEvents H001304 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H016104 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H016104。
    '''</remarks>
    Protected WithEvents H016104 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001404 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001404。
    '''</remarks>
    Protected WithEvents H001404 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001504 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001504。
    '''</remarks>
    Protected WithEvents H001504 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001604 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001604。
    '''</remarks>
    Protected WithEvents H001604 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001704 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001704。
    '''</remarks>
    Protected WithEvents H001704 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001804 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001804。
    '''</remarks>
    Protected WithEvents H001804 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001904 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001904。
    '''</remarks>
    Protected WithEvents H001904 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H1040MK 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H1040MK。
    '''</remarks>
    Protected WithEvents H1040MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H1051MK 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H1051MK。
    '''</remarks>
    Protected WithEvents H1051MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label207 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label207。
    '''</remarks>
    Protected WithEvents Label207 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label208 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label208。
    '''</remarks>
    Protected WithEvents Label208 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label209 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label209。
    '''</remarks>
    Protected WithEvents Label209 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label210 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label210。
    '''</remarks>
    Protected WithEvents Label210 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label211 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label211。
    '''</remarks>
    Protected WithEvents Label211 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label212 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label212。
    '''</remarks>
    Protected WithEvents Label212 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label213 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label213。
    '''</remarks>
    Protected WithEvents Label213 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label214 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label214。
    '''</remarks>
    Protected WithEvents Label214 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label215 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label215。
    '''</remarks>
    Protected WithEvents Label215 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label216 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label216。
    '''</remarks>
    Protected WithEvents Label216 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label217 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label217。
    '''</remarks>
    Protected WithEvents Label217 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001005 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001005。
    '''</remarks>
    Protected WithEvents H001005 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001105 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001105。
    '''</remarks>
    Protected WithEvents H001105 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001205 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001205。
    '''</remarks>
    Protected WithEvents H001205 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001305 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001305。
    '''</remarks>
    Protected WithEvents H001305 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H016105 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H016105。
    '''</remarks>
    Protected WithEvents H016105 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001405 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001405。
    '''</remarks>
    Protected WithEvents H001405 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001505 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001505。
    '''</remarks>
    Protected WithEvents H001505 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001605 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001605。
    '''</remarks>
    Protected WithEvents H001605 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001705 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001705。
    '''</remarks>
    Protected WithEvents H001705 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001805 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001805。
    '''</remarks>
    Protected WithEvents H001805 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001905 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H001905。
    '''</remarks>
    Protected WithEvents H001905 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H1050MK 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H1050MK。
    '''</remarks>
    Protected WithEvents H1050MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H1061MK 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.H1061MK。
    '''</remarks>
    Protected WithEvents H1061MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label232 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label232。
    '''</remarks>
    Protected WithEvents Label232 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label233 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label233。
    '''</remarks>
    Protected WithEvents Label233 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label234 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label234。
    '''</remarks>
    Protected WithEvents Label234 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label235 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label235。
    '''</remarks>
    Protected WithEvents Label235 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label236 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label236。
    '''</remarks>
    Protected WithEvents Label236 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label237 控制項。
    '''</summary>
    '''<remarks>
    '''自動產生的欄位。
    '''對象: ASP.H08_H081F_aspx.Label237。
    '''</remarks>
    Protected WithEvents Label237 As Global.System.Web.UI.WebControls.Label

End Class
