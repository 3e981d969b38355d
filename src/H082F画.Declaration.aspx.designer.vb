Option Strict On
Option Explicit On


Partial Public Class H082F画
    Inherits Global.System.Web.UI.Page
    
End Class
