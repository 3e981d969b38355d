Imports System.Web.UI.WebControls

Partial Public Class H0803画
    Inherits System.Web.UI.Page

End Class
