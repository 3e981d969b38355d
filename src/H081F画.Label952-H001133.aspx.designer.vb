Option Strict On
Option Explicit On


Partial Public Class H081F画
    Inherits Global.System.Web.UI.Page
    
    '''<summary>
    '''Label952 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label952 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label953 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label953 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label954 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label954 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label955 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label955 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label956 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label956 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label957 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label957 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label958 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label958 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label959 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label959 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label960 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label960 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H3011MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H3011MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label962 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label962 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label963 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label963 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label964 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label964 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label965 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label965 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label966 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label966 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label967 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label967 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label968 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label968 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label969 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label969 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label970 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label970 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label971 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label971 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label972 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label972 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label973 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label973 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label974 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label974 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label975 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label975 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label976 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label976 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label977 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label977 As Global.System.Web.UI.WebControls.Label
    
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
    
    '''<summary>
    '''H001931 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001931 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H016131 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H016131 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001631 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001631 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H3010MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H3010MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H016132 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H016132 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001632 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001632 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H3021MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H3021MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label993 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label993 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label994 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label994 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label995 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label995 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label996 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label996 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label997 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label997 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label998 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label998 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label999 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label999 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label1000 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1000 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label1001 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1001 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H016133 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H016133 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001633 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001633 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001032 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001032 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001132 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001132 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001232 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001232 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001332 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001332 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001432 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001432 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001532 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001532 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001732 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001732 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001832 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001832 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001932 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001932 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H3020MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H3020MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H016134 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H016134 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001634 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001634 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H3031MK control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H3031MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label1017 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1017 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label1018 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1018 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label1019 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1019 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label1020 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1020 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label1021 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1021 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label1022 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1022 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label1023 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1023 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label1024 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1024 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label1025 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Label1025 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H016135 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H016135 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001635 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001635 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001033 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001033 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001133 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents H001133 As Global.System.Web.UI.WebControls.TextBox
    
End Class
