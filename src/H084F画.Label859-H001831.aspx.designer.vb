Option Strict On
Option Explicit On


Partial Public Class H084F画
    Inherits Global.System.Web.UI.Page
    
    '''<summary>
    '''Label859 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label859 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label860 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label860 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label861 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label861 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H001028 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001028 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001128 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001128 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001228 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001228 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001328 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001328 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001428 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001428 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001528 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001528 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001728 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001728 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001828 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001828 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001928 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001928 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001628 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001628 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H4010MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H4010MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H001629 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001629 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H4021MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H4021MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label875 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label875 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label876 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label876 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label877 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label877 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label878 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label878 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label879 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label879 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label880 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label880 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label881 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label881 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label882 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label882 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label883 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label883 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H001630 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001630 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001029 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001029 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001129 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001129 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001229 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001229 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001329 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001329 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001429 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001429 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001529 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001529 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001729 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001729 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001829 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001829 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001929 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001929 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H4020MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H4020MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H001631 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001631 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H4031MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H4031MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label897 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label897 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label898 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label898 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label899 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label899 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label900 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label900 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label901 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label901 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label902 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label902 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label903 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label903 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label904 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label904 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label905 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label905 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H001632 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001632 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001030 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001030 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001130 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001130 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001230 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001230 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001330 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001330 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001430 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001430 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001530 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001530 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001730 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001730 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001830 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001830 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001930 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001930 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H4030MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H4030MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H001633 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001633 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H4041MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H4041MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label919 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label919 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label920 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label920 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label921 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label921 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label922 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label922 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label923 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label923 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label924 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label924 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label925 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label925 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label926 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label926 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label927 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label927 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H001634 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001634 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001031 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001031 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001131 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001131 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001231 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001231 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001331 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001331 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001431 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001431 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001531 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001531 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001731 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001731 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001831 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001831 As Global.System.Web.UI.WebControls.TextBox
    
End Class
