Partial Public Class H082F画
    Inherits System.Web.UI.Page

End Class
