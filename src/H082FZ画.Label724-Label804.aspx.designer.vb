Option Strict On
Option Explicit On

Partial Public Class H082FZ画
    Inherits System.Web.UI.Page

    '''<summary>
    '''Label724 コントロール。
    '''</summary>
    Protected WithEvents Label724 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label725 コントロール。
    '''</summary>
    Protected WithEvents Label725 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label726 コントロール。
    '''</summary>
    Protected WithEvents Label726 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label727 コントロール。
    '''</summary>
    Protected WithEvents Label727 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label728 コントロール。
    '''</summary>
    Protected WithEvents Label728 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label729 コントロール。
    '''</summary>
    Protected WithEvents Label729 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label730 コントロール。
    '''</summary>
    Protected WithEvents Label730 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label731 コントロール。
    '''</summary>
    Protected WithEvents Label731 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label732 コントロール。
    '''</summary>
    Protected WithEvents Label732 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label733 コントロール。
    '''</summary>
    Protected WithEvents Label733 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001632 コントロール。
    '''</summary>
    Protected WithEvents H001632 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001024 コントロール。
    '''</summary>
    Protected WithEvents H001024 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001124 コントロール。
    '''</summary>
    Protected WithEvents H001124 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001224 コントロール。
    '''</summary>
    Protected WithEvents H001224 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001324 コントロール。
    '''</summary>
    Protected WithEvents H001324 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001424 コントロール。
    '''</summary>
    Protected WithEvents H001424 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001524 コントロール。
    '''</summary>
    Protected WithEvents H001524 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001624 コントロール。
    '''</summary>
    Protected WithEvents H001624 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001724 コントロール。
    '''</summary>
    Protected WithEvents H001724 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001824 コントロール。
    '''</summary>
    Protected WithEvents H001824 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001924 コントロール。
    '''</summary>
    Protected WithEvents H001924 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''割合区分24 コントロール。
    '''</summary>
    Protected WithEvents 割合区分24 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H2090MK コントロール。
    '''</summary>
    Protected WithEvents H2090MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001633 コントロール。
    '''</summary>
    Protected WithEvents H001633 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H2101MK コントロール。
    '''</summary>
    Protected WithEvents H2101MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label750 コントロール。
    '''</summary>
    Protected WithEvents Label750 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label751 コントロール。
    '''</summary>
    Protected WithEvents Label751 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label752 コントロール。
    '''</summary>
    Protected WithEvents Label752 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label753 コントロール。
    '''</summary>
    Protected WithEvents Label753 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label754 コントロール。
    '''</summary>
    Protected WithEvents Label754 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label755 コントロール。
    '''</summary>
    Protected WithEvents Label755 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label756 コントロール。
    '''</summary>
    Protected WithEvents Label756 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label757 コントロール。
    '''</summary>
    Protected WithEvents Label757 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label758 コントロール。
    '''</summary>
    Protected WithEvents Label758 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label759 コントロール。
    '''</summary>
    Protected WithEvents Label759 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001634 コントロール。
    '''</summary>
    Protected WithEvents H001634 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001025 コントロール。
    '''</summary>
    Protected WithEvents H001025 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001125 コントロール。
    '''</summary>
    Protected WithEvents H001125 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001225 コントロール。
    '''</summary>
    Protected WithEvents H001225 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001325 コントロール。
    '''</summary>
    Protected WithEvents H001325 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001425 コントロール。
    '''</summary>
    Protected WithEvents H001425 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001525 コントロール。
    '''</summary>
    Protected WithEvents H001525 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001625 コントロール。
    '''</summary>
    Protected WithEvents H001625 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001725 コントロール。
    '''</summary>
    Protected WithEvents H001725 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001825 コントロール。
    '''</summary>
    Protected WithEvents H001825 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001925 コントロール。
    '''</summary>
    Protected WithEvents H001925 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''割合区分25 コントロール。
    '''</summary>
    Protected WithEvents 割合区分25 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H2100MK コントロール。
    '''</summary>
    Protected WithEvents H2100MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001635 コントロール。
    '''</summary>
    Protected WithEvents H001635 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H2111MK コントロール。
    '''</summary>
    Protected WithEvents H2111MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label776 コントロール。
    '''</summary>
    Protected WithEvents Label776 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label777 コントロール。
    '''</summary>
    Protected WithEvents Label777 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label778 コントロール。
    '''</summary>
    Protected WithEvents Label778 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label779 コントロール。
    '''</summary>
    Protected WithEvents Label779 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label780 コントロール。
    '''</summary>
    Protected WithEvents Label780 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label781 コントロール。
    '''</summary>
    Protected WithEvents Label781 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label782 コントロール。
    '''</summary>
    Protected WithEvents Label782 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label783 コントロール。
    '''</summary>
    Protected WithEvents Label783 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label784 コントロール。
    '''</summary>
    Protected WithEvents Label784 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label785 コントロール。
    '''</summary>
    Protected WithEvents Label785 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001636 コントロール。
    '''</summary>
    Protected WithEvents H001636 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001026 コントロール。
    '''</summary>
    Protected WithEvents H001026 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001126 コントロール。
    '''</summary>
    Protected WithEvents H001126 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001226 コントロール。
    '''</summary>
    Protected WithEvents H001226 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001326 コントロール。
    '''</summary>
    Protected WithEvents H001326 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001426 コントロール。
    '''</summary>
    Protected WithEvents H001426 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001526 コントロール。
    '''</summary>
    Protected WithEvents H001526 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001626 コントロール。
    '''</summary>
    Protected WithEvents H001626 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001726 コントロール。
    '''</summary>
    Protected WithEvents H001726 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001826 コントロール。
    '''</summary>
    Protected WithEvents H001826 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001926 コントロール。
    '''</summary>
    Protected WithEvents H001926 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''割合区分26 コントロール。
    '''</summary>
    Protected WithEvents 割合区分26 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H2110MK コントロール。
    '''</summary>
    Protected WithEvents H2110MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001637 コントロール。
    '''</summary>
    Protected WithEvents H001637 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H2121MK コントロール。
    '''</summary>
    Protected WithEvents H2121MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001638 コントロール。
    '''</summary>
    Protected WithEvents H001638 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label803 コントロール。
    '''</summary>
    Protected WithEvents Label803 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label804 コントロール。
    '''</summary>
    Protected WithEvents Label804 As Global.System.Web.UI.WebControls.Label

End Class
