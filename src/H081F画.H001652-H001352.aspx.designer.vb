Option Strict On
Option Explicit On


Partial Public Class H081F画
    Inherits System.Web.UI.Page

    '''<summary>
    '''H001652 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001652 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001049 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001049 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001149 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001149 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001249 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001249 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001349 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001349 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001449 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001449 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001549 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001549 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001749 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001749 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001849 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001849 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001949 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001949 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4040MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H4040MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H016153 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H016153 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001653 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001653 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4051MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H4051MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1498 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1498 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1499 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1499 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1500 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1500 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1501 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1501 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1502 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1502 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1503 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1503 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1504 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1504 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1505 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1505 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1506 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1506 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H016154 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H016154 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001654 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001654 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001050 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001050 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001150 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001150 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001250 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001250 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001350 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001350 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001450 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001450 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001550 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001550 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001750 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001750 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001850 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001850 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001950 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001950 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4050MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H4050MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H016155 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H016155 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001655 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001655 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4061MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H4061MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1522 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1522 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1523 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1523 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1524 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1524 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1525 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1525 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1526 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1526 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1527 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1527 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1528 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1528 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1529 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1529 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1530 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1530 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H016156 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H016156 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001656 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001656 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001051 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001051 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001151 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001151 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001251 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001251 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001351 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001351 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001451 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001451 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001551 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001551 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001751 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001751 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001851 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001851 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001951 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001951 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4060MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H4060MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H016157 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H016157 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001657 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001657 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H016158 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H016158 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001658 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001658 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H4071MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H4071MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1548 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1548 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1549 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1549 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1550 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1550 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1551 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1551 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1552 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1552 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1553 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1553 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1554 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1554 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1555 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1555 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1556 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1556 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001052 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001052 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001152 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001152 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001252 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001252 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001352 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001352 As Global.System.Web.UI.WebControls.TextBox

End Class
