' Stand-in for AjaxControlToolkit.ModalPopupExtender (AjaxControlToolkit.dll), which no package registry serves.
' Markup: <ajaxToolkit:ModalPopupExtender ID=".." runat="server" TargetControlID=".." PopupControlID=".."
'   OkControlID=".." CancelControlID=".." OnOkScript=".." OnCancelScript=".." BackgroundCssClass=".." [BehaviorID=".."]/>
' Server side, Show/Hide decide whether the popup control and its background are displayed in this response
' (hidden unless Show was called). Client side, a click on the target shows it; a click on the OK or Cancel
' control hides it, runs OnOkScript/OnCancelScript and does not post back; $find(BehaviorID).show()/.hide()
' work when the page has a ScriptManager (MS AJAX loaded).
Imports System.Web.UI.HtmlControls

Namespace Global.AjaxControlToolkit

    Public Class ModalPopupExtender
        Inherits Control

        Private mShown As Boolean

        Public Property TargetControlID As String
        Public Property PopupControlID As String
        Public Property OkControlID As String
        Public Property CancelControlID As String
        Public Property OnOkScript As String
        Public Property OnCancelScript As String
        Public Property BackgroundCssClass As String
        Public Property BehaviorID As String

        Public Sub Show()
            mShown = True
        End Sub

        Public Sub Hide()
            mShown = False
        End Sub

        Private Function ClientIdOf(id As String) As String
            If String.IsNullOrEmpty(id) Then Return ""
            Dim c As Control = NamingContainer.FindControl(id)
            Return If(c Is Nothing, id, c.ClientID)
        End Function

        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            Dim popup As Control = NamingContainer.FindControl(PopupControlID)
            Dim st As CssStyleCollection = Nothing
            If TypeOf popup Is WebControl Then st = DirectCast(popup, WebControl).Style
            If TypeOf popup Is HtmlControl Then st = DirectCast(popup, HtmlControl).Style
            If st IsNot Nothing Then
                st("display") = If(mShown, "block", "none")
                st("position") = "fixed"
                st("left") = "50%"
                st("top") = "50%"
                st("transform") = "translate(-50%,-50%)"
                st("z-index") = "10001"
            End If

            Dim js As String = "(function(){var d=document,p=d.getElementById('" & ClientIdOf(PopupControlID) & "'),b=d.getElementById('" & ClientID & "_backgroundElement');" &
                "if(!p)return;function show(){b.style.display='block';p.style.display='block';}function hide(){b.style.display='none';p.style.display='none';}" &
                "var t=d.getElementById('" & ClientIdOf(TargetControlID) & "');if(t)t.onclick=function(){show();return false;};" &
                "var o=d.getElementById('" & ClientIdOf(OkControlID) & "');if(o)o.onclick=function(){hide();" & OnOkScript & ";return false;};" &
                "var c=d.getElementById('" & ClientIdOf(CancelControlID) & "');if(c)c.onclick=function(){hide();" & OnCancelScript & ";return false;};" &
                "if(window.Sys&&Sys.Application&&Sys.Component){var id='" & If(String.IsNullOrEmpty(BehaviorID), ClientID, BehaviorID) & "',old=Sys.Application.findComponent(id);" &
                "if(old)Sys.Application.removeComponent(old);var m=new Sys.Component();m.set_id(id);m.show=show;m.hide=hide;Sys.Application.addComponent(m);}})();"
            If ScriptManager.GetCurrent(Page) IsNot Nothing Then
                ScriptManager.RegisterStartupScript(Me, GetType(ModalPopupExtender), ClientID, js, True)
            Else
                Page.ClientScript.RegisterStartupScript(GetType(ModalPopupExtender), ClientID, js, True)
            End If
        End Sub

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.Write("<div id=""" & ClientID & "_backgroundElement"" class=""" & HttpUtility.HtmlAttributeEncode(BackgroundCssClass) &
                         """ style=""display:" & If(mShown, "block", "none") & ";position:fixed;left:0;top:0;width:100%;height:100%;z-index:10000""></div>")
        End Sub

    End Class

End Namespace
