Option Strict On
Option Explicit On


Partial Public Class H10公画
    Inherits System.Web.UI.Page

End Class
