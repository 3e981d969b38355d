Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' Test helper: one user's browser against the running program (./start.sh), entered through the
''' portal stand-in KLKYO/KLMENU.aspx as a person would.
''' </summary>
Public Class Browser
    ''' <summary>
    ''' SELNETIX_URL overrides the address; the trailing slash matters, since relative paths such as
    ''' KLKYO/KLMENU.aspx resolve under BaseAddress and would otherwise drop its last segment.
    ''' </summary>
    Public Shared ReadOnly Base As String = If(Environment.GetEnvironmentVariable("SELNETIX_URL"), "http://127.0.0.1:8080/")
    Private ReadOnly client As HttpClient
    ''' <summary>
    ''' Html, Url, ContentType and Body describe the last page reached after any redirects; Post
    ''' builds its form from Html.
    ''' </summary>
    Public Html As String = ""
    Public Url As Uri
    Public ContentType As String = ""
    Public Body As Byte()

    ' Cookies by hand: klparam holds commas, which CookieContainer would split as a browser does not.
    Private ReadOnly cookies As New Dictionary(Of String, String)

    Public Sub New()
        ' Cookies are off so the dictionary alone sends them, and redirects are off so Send
        ' follows them itself, keeping cookies set on the redirect and repairing the Location.
        Dim handler As New HttpClientHandler With {.UseCookies = False, .AllowAutoRedirect = False}
        ' Five minutes, so long-running pages are not cut off by HttpClient's default 100-second
        ' timeout.
        client = New HttpClient(handler) With {.BaseAddress = New Uri(Base), .Timeout = TimeSpan.FromMinutes(5)}
    End Sub

    ''' <summary>The portal form: user, prefecture, insurer (0 = prefecture user), fiscal year.</summary>
    Public Function Enter(ByVal user As String, ByVal tcd As Integer, ByVal hcd As Integer, ByVal year As Integer, Optional ByVal opt3 As String = "0") As String
        ' Fields k0 to k12 in order; the fourth is April of the year, e.g. 2021/04 for 2021, and
        ' opt3 fills k12.
        Dim values() As String = {user, tcd.ToString, hcd.ToString, year & "/04", year.ToString, "0", "0", "", "1", "", "", "", opt3}
        Dim form As New Dictionary(Of String, String)
        For i As Integer = 0 To 12
            form("k" & i) = values(i)
        Next
        Return Send(New HttpRequestMessage(HttpMethod.Post, "KLKYO/KLMENU.aspx") With {.Content = New FormUrlEncodedContent(form)})
    End Function

    Public Function Open(ByVal path As String) As String
        Return Send(New HttpRequestMessage(HttpMethod.Get, path))
    End Function

    ''' <summary>Posts the current page's form back as the browser would, with the named button (or field changes),
    ''' and a file in the file field fileField (multipart/form-data) when one is given.</summary>
    Public Function Post(ByVal button As String, Optional ByVal changes As Dictionary(Of String, String) = Nothing,
                         Optional ByVal fileField As String = Nothing, Optional ByVal fileName As String = "", Optional ByVal file As Byte() = Nothing) As String
        Dim form As New Dictionary(Of String, String)
        ' As a browser submits: unnamed inputs and buttons are left out, unchecked boxes and
        ' radios too, and a checkbox without a value sends on.
        For Each m As Match In Regex.Matches(Html, "<input\b[^>]*>", RegexOptions.IgnoreCase)
            Dim name As String = Attr(m.Value, "name")
            Dim type As String = Attr(m.Value, "type").ToLower
            If name = "" OrElse type = "submit" OrElse type = "button" OrElse type = "image" Then Continue For
            If (type = "checkbox" OrElse type = "radio") AndAlso Not m.Value.Contains("checked") Then Continue For
            form(name) = If(type = "checkbox" AndAlso Attr(m.Value, "value") = "", "on", WebUtility.HtmlDecode(Attr(m.Value, "value")))
        Next
        ' A select sends the option marked selected, with that attribute before or after value;
        ' only one alternative matches, so joining both groups gives its value, and a select with
        ' none marked sends nothing.
        For Each m As Match In Regex.Matches(Html, "<select\b[^>]*name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            Dim sel As Match = Regex.Match(m.Groups(2).Value, "<option[^>]*selected[^>]*value=""([^""]*)""|<option[^>]*value=""([^""]*)""[^>]*selected")
            If sel.Success Then form(m.Groups(1).Value) = WebUtility.HtmlDecode(sel.Groups(1).Value & sel.Groups(2).Value)
        Next
        ' ASP.NET sees the click by the button's name, so its value is arbitrary; an empty name
        ' posts field changes alone, as for an AutoPostBack.
        If button <> "" Then form(button) = "x"
        If changes IsNot Nothing Then
            For Each kv In changes
                ' A change whose value is Nothing removes the field instead of sending it.
                If kv.Value Is Nothing Then form.Remove(kv.Key) Else form(kv.Key) = kv.Value
            Next
        End If
        ' The action is HTML-decoded (&amp; in the markup) and resolved against the current Url,
        ' so relative actions work.
        Dim action As String = WebUtility.HtmlDecode(Attr(Regex.Match(Html, "<form\b[^>]*>").Value, "action"))
        If fileField Is Nothing Then
            Return Send(New HttpRequestMessage(HttpMethod.Post, New Uri(Url, action)) With {.Content = New FormUrlEncodedContent(form)})
        End If
        ' Multipart body by hand: a browser writes the field and file names as raw UTF-8.
        Dim boundary As String = "----selnetix" & Guid.NewGuid.ToString("N")
        Dim body As New IO.MemoryStream
        Dim put As Action(Of String) = Sub(t) body.Write(Text.Encoding.UTF8.GetBytes(t), 0, Text.Encoding.UTF8.GetByteCount(t))
        For Each kv In form
            put("--" & boundary & vbCrLf & "Content-Disposition: form-data; name=""" & kv.Key & """" & vbCrLf & vbCrLf & kv.Value & vbCrLf)
        Next
        put("--" & boundary & vbCrLf & "Content-Disposition: form-data; name=""" & fileField & """; filename=""" & fileName & """" & vbCrLf &
            "Content-Type: application/octet-stream" & vbCrLf & vbCrLf)
        ' file must be given whenever fileField is.
        body.Write(file, 0, file.Length)
        put(vbCrLf & "--" & boundary & "--" & vbCrLf)
        Dim content As New ByteArrayContent(body.ToArray)
        content.Headers.TryAddWithoutValidation("Content-Type", "multipart/form-data; boundary=" & boundary)
        Return Send(New HttpRequestMessage(HttpMethod.Post, New Uri(Url, action)) With {.Content = content})
    End Function

    Private Shared Function Attr(ByVal tag As String, ByVal name As String) As String
        Dim m As Match = Regex.Match(tag, "\b" & name & "=""([^""]*)""", RegexOptions.IgnoreCase)
        Return If(m.Success, m.Groups(1).Value, "")
    End Function

    Private Function Send(ByVal request As HttpRequestMessage) As String
        ' All stored cookies go in one header as name=value pairs joined by semicolons.
        If cookies.Count > 0 Then request.Headers.Add("Cookie", String.Join("; ", cookies.Select(Function(c) c.Key & "=" & c.Value)))
        Using response As HttpResponseMessage = client.SendAsync(request).Result
            Dim setCookies As IEnumerable(Of String) = Nothing
            If response.Headers.TryGetValues("Set-Cookie", setCookies) Then
                For Each c As String In setCookies
                    ' Only the part before the first semicolon is kept, so Path, Expires and other
                    ' attributes are dropped; splitting at the first = keeps values that contain
                    ' =, and a later cookie of the same name replaces the earlier one.
                    Dim pair As String = c.Split(";"c)(0)
                    cookies(pair.Substring(0, pair.IndexOf("="c))) = pair.Substring(pair.IndexOf("="c) + 1)
                Next
            End If
            ' Any 3xx is followed with a GET through Send itself, so the cookies just stored go
            ' with it.
            If CInt(response.StatusCode) \ 100 = 3 Then
                ' Mono sends a Location with Japanese page names as raw UTF-8 and its HttpClient reads it as
                ' Latin-1; a browser reads it as UTF-8.
                Dim location As String = response.Headers.Location.OriginalString
                ' An all-ASCII Location comes through unchanged; only characters 128 to 255, the
                ' raw UTF-8 bytes, are reassembled, e.g. three Latin-1 characters back into one
                ' Japanese character.
                If location.All(Function(ch) AscW(ch) < 256) Then location = Text.Encoding.UTF8.GetString(Text.Encoding.GetEncoding(28591).GetBytes(location))
                ' A relative Location is resolved against the URL that was requested.
                Return Send(New HttpRequestMessage(HttpMethod.Get, New Uri(response.RequestMessage.RequestUri, location)))
            End If
            Url = response.RequestMessage.RequestUri
            ContentType = If(response.Content.Headers.ContentType Is Nothing, "", response.Content.Headers.ContentType.MediaType)
            Body = response.Content.ReadAsByteArrayAsync().Result
            ' Decoded as UTF-8 whatever the content type; binary replies such as PDFs are read
            ' from Body.
            Html = Text.Encoding.UTF8.GetString(Body)
            ' Url, Body and Html are stored before this, so the error message carries the failing
            ' page.
            If response.StatusCode <> HttpStatusCode.OK Then Throw New Exception(CInt(response.StatusCode) & " " & Url.ToString & vbCrLf & Html)
            Return Html
        End Using
    End Function
End Class
