' Shows a browser alert on page load, built as a registered script block from two message lines.
Partial Public Class H07Z画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' ＪＳメッセージボックス表示
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Doubles backslashes and strips line breaks and quotes so the text stays within the
        ' single-quoted alert literal.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' A second call in one request is ignored, since only one script block is registered per
        ' type and "Mess1" key.
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1", "<script type='text/javascript'>" &
                               "alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub

End Class
