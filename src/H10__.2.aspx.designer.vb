Partial Public Class H10公画
    Inherits Global.System.Web.UI.Page

End Class
