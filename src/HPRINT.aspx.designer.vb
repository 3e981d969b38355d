Option Strict On
Option Explicit On


Partial Public Class HPRINT
    
    '''<summary>
    '''form1 コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されます。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
    
    '''<summary>
    '''lbMess コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されます。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents lbMess As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''Param コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されます。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents Param As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''exeMess コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されます。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents exeMess As Global.System.Web.UI.WebControls.TextBox
    
    '''<summary>
    '''ExeBtn コントロール。
    '''</summary>
    '''<remarks>
    '''自動生成されます。
    '''変更するには、フィールドの宣言をデザイナー ファイルからコード ビハインド ファイルに移動します。
    '''</remarks>
    Protected WithEvents ExeBtn As Global.System.Web.UI.WebControls.Button
End Class
