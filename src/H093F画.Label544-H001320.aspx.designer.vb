Partial Public Class H093F画
    Inherits System.Web.UI.Page
    
    '''<summary>
    '''Label544 control.
    '''</summary>
    Protected WithEvents Label544 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H001619 control.
    '''</summary>
    Protected WithEvents H001619 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001017 control.
    '''</summary>
    Protected WithEvents H001017 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001117 control.
    '''</summary>
    Protected WithEvents H001117 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001217 control.
    '''</summary>
    Protected WithEvents H001217 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001317 control.
    '''</summary>
    Protected WithEvents H001317 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001417 control.
    '''</summary>
    Protected WithEvents H001417 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001517 control.
    '''</summary>
    Protected WithEvents H001517 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001717 control.
    '''</summary>
    Protected WithEvents H001717 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001817 control.
    '''</summary>
    Protected WithEvents H001817 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001917 control.
    '''</summary>
    Protected WithEvents H001917 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H3030MK control.
    '''</summary>
    Protected WithEvents H3030MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H001620 control.
    '''</summary>
    Protected WithEvents H001620 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H3041MK control.
    '''</summary>
    Protected WithEvents H3041MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label558 control.
    '''</summary>
    Protected WithEvents Label558 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label559 control.
    '''</summary>
    Protected WithEvents Label559 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label560 control.
    '''</summary>
    Protected WithEvents Label560 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label561 control.
    '''</summary>
    Protected WithEvents Label561 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label562 control.
    '''</summary>
    Protected WithEvents Label562 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label563 control.
    '''</summary>
    Protected WithEvents Label563 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label564 control.
    '''</summary>
    Protected WithEvents Label564 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label565 control.
    '''</summary>
    Protected WithEvents Label565 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label566 control.
    '''</summary>
    Protected WithEvents Label566 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H001621 control.
    '''</summary>
    Protected WithEvents H001621 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001018 control.
    '''</summary>
    Protected WithEvents H001018 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001118 control.
    '''</summary>
    Protected WithEvents H001118 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001218 control.
    '''</summary>
    Protected WithEvents H001218 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001318 control.
    '''</summary>
    Protected WithEvents H001318 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001418 control.
    '''</summary>
    Protected WithEvents H001418 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001518 control.
    '''</summary>
    Protected WithEvents H001518 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001718 control.
    '''</summary>
    Protected WithEvents H001718 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001818 control.
    '''</summary>
    Protected WithEvents H001818 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001918 control.
    '''</summary>
    Protected WithEvents H001918 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H3040MK control.
    '''</summary>
    Protected WithEvents H3040MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H000101 control.
    '''</summary>
    Protected WithEvents H000101 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H000108 control.
    '''</summary>
    Protected WithEvents H000108 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H3051MK control.
    '''</summary>
    Protected WithEvents H3051MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label581 control.
    '''</summary>
    Protected WithEvents Label581 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label582 control.
    '''</summary>
    Protected WithEvents Label582 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label583 control.
    '''</summary>
    Protected WithEvents Label583 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label584 control.
    '''</summary>
    Protected WithEvents Label584 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label585 control.
    '''</summary>
    Protected WithEvents Label585 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label586 control.
    '''</summary>
    Protected WithEvents Label586 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label587 control.
    '''</summary>
    Protected WithEvents Label587 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label588 control.
    '''</summary>
    Protected WithEvents Label588 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label589 control.
    '''</summary>
    Protected WithEvents Label589 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H000102 control.
    '''</summary>
    Protected WithEvents H000102 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H000109 control.
    '''</summary>
    Protected WithEvents H000109 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001019 control.
    '''</summary>
    Protected WithEvents H001019 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001119 control.
    '''</summary>
    Protected WithEvents H001119 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001219 control.
    '''</summary>
    Protected WithEvents H001219 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001319 control.
    '''</summary>
    Protected WithEvents H001319 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001419 control.
    '''</summary>
    Protected WithEvents H001419 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001519 control.
    '''</summary>
    Protected WithEvents H001519 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001719 control.
    '''</summary>
    Protected WithEvents H001719 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''入力19 control.
    '''</summary>
    Protected WithEvents 入力19 As Global.System.Web.UI.WebControls.CheckBox
    
    '''<summary>
    '''H001819 control.
    '''</summary>
    Protected WithEvents H001819 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001919 control.
    '''</summary>
    Protected WithEvents H001919 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H3050MK control.
    '''</summary>
    Protected WithEvents H3050MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H000103 control.
    '''</summary>
    Protected WithEvents H000103 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H000110 control.
    '''</summary>
    Protected WithEvents H000110 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H3061MK control.
    '''</summary>
    Protected WithEvents H3061MK As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label605 control.
    '''</summary>
    Protected WithEvents Label605 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label606 control.
    '''</summary>
    Protected WithEvents Label606 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label607 control.
    '''</summary>
    Protected WithEvents Label607 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label608 control.
    '''</summary>
    Protected WithEvents Label608 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label609 control.
    '''</summary>
    Protected WithEvents Label609 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label610 control.
    '''</summary>
    Protected WithEvents Label610 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label611 control.
    '''</summary>
    Protected WithEvents Label611 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label612 control.
    '''</summary>
    Protected WithEvents Label612 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Label613 control.
    '''</summary>
    Protected WithEvents Label613 As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''H000104 control.
    '''</summary>
    Protected WithEvents H000104 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H000111 control.
    '''</summary>
    Protected WithEvents H000111 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001020 control.
    '''</summary>
    Protected WithEvents H001020 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001120 control.
    '''</summary>
    Protected WithEvents H001120 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001220 control.
    '''</summary>
    Protected WithEvents H001220 As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''H001320 control.
    '''</summary>
    Protected WithEvents H001320 As Global.System.Web.UI.WebControls.TextBox
    
End Class
