Partial Public Class H01画2
    Inherits System.Web.UI.Page

End Class
