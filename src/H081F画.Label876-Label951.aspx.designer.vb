Partial Public Class H081F画
    Inherits System.Web.UI.Page

    '''<summary>
    '''Label876 control.
    '''</summary>
    Protected WithEvents Label876 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label877 control.
    '''</summary>
    Protected WithEvents Label877 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label878 control.
    '''</summary>
    Protected WithEvents Label878 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label879 control.
    '''</summary>
    Protected WithEvents Label879 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label880 control.
    '''</summary>
    Protected WithEvents Label880 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label881 control.
    '''</summary>
    Protected WithEvents Label881 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001029 control.
    '''</summary>
    Protected WithEvents H001029 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001129 control.
    '''</summary>
    Protected WithEvents H001129 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001229 control.
    '''</summary>
    Protected WithEvents H001229 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001329 control.
    '''</summary>
    Protected WithEvents H001329 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H016129 control.
    '''</summary>
    Protected WithEvents H016129 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001429 control.
    '''</summary>
    Protected WithEvents H001429 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001529 control.
    '''</summary>
    Protected WithEvents H001529 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001629 control.
    '''</summary>
    Protected WithEvents H001629 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001729 control.
    '''</summary>
    Protected WithEvents H001729 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001829 control.
    '''</summary>
    Protected WithEvents H001829 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001929 control.
    '''</summary>
    Protected WithEvents H001929 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''入力29 control.
    '''</summary>
    Protected WithEvents 入力29 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H2140MK control.
    '''</summary>
    Protected WithEvents H2140MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H2151MK control.
    '''</summary>
    Protected WithEvents H2151MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label896 control.
    '''</summary>
    Protected WithEvents Label896 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label897 control.
    '''</summary>
    Protected WithEvents Label897 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label898 control.
    '''</summary>
    Protected WithEvents Label898 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label899 control.
    '''</summary>
    Protected WithEvents Label899 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label900 control.
    '''</summary>
    Protected WithEvents Label900 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label901 control.
    '''</summary>
    Protected WithEvents Label901 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label902 control.
    '''</summary>
    Protected WithEvents Label902 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label903 control.
    '''</summary>
    Protected WithEvents Label903 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label904 control.
    '''</summary>
    Protected WithEvents Label904 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label905 control.
    '''</summary>
    Protected WithEvents Label905 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label906 control.
    '''</summary>
    Protected WithEvents Label906 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''H001030 control.
    '''</summary>
    Protected WithEvents H001030 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001130 control.
    '''</summary>
    Protected WithEvents H001130 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001230 control.
    '''</summary>
    Protected WithEvents H001230 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001330 control.
    '''</summary>
    Protected WithEvents H001330 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H016130 control.
    '''</summary>
    Protected WithEvents H016130 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001430 control.
    '''</summary>
    Protected WithEvents H001430 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001530 control.
    '''</summary>
    Protected WithEvents H001530 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001630 control.
    '''</summary>
    Protected WithEvents H001630 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001730 control.
    '''</summary>
    Protected WithEvents H001730 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001830 control.
    '''</summary>
    Protected WithEvents H001830 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''H001930 control.
    '''</summary>
    Protected WithEvents H001930 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''入力30 control.
    '''</summary>
    Protected WithEvents 入力30 As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''H2150MK control.
    '''</summary>
    Protected WithEvents H2150MK As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label919 control.
    '''</summary>
    Protected WithEvents Label919 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label920 control.
    '''</summary>
    Protected WithEvents Label920 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label921 control.
    '''</summary>
    Protected WithEvents Label921 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label922 control.
    '''</summary>
    Protected WithEvents Label922 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label923 control.
    '''</summary>
    Protected WithEvents Label923 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label924 control.
    '''</summary>
    Protected WithEvents Label924 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label925 control.
    '''</summary>
    Protected WithEvents Label925 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label926 control.
    '''</summary>
    Protected WithEvents Label926 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label927 control.
    '''</summary>
    Protected WithEvents Label927 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label928 control.
    '''</summary>
    Protected WithEvents Label928 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label938 control.
    '''</summary>
    Protected WithEvents Label938 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label939 control.
    '''</summary>
    Protected WithEvents Label939 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label940 control.
    '''</summary>
    Protected WithEvents Label940 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label941 control.
    '''</summary>
    Protected WithEvents Label941 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label942 control.
    '''</summary>
    Protected WithEvents Label942 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label943 control.
    '''</summary>
    Protected WithEvents Label943 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label944 control.
    '''</summary>
    Protected WithEvents Label944 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label945 control.
    '''</summary>
    Protected WithEvents Label945 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label946 control.
    '''</summary>
    Protected WithEvents Label946 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label947 control.
    '''</summary>
    Protected WithEvents Label947 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label948 control.
    '''</summary>
    Protected WithEvents Label948 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label949 control.
    '''</summary>
    Protected WithEvents Label949 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label950 control.
    '''</summary>
    Protected WithEvents Label950 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label951 control.
    '''</summary>
    Protected WithEvents Label951 As Global.System.Web.UI.WebControls.Label

End Class
