Imports System.Collections.Specialized
Imports System.Reflection
Imports System.Text

''' <summary>
''' Mono 6.8 reads the part headers of a multipart/form-data post byte by byte as Latin-1, so a field
''' named 処理 arrives as "å¦ç". Pages with a FileUpload post that way (HFDMENU1); this turns the
''' names of Request.Form and Request.Files back into the UTF-8 names the browser sent.
''' </summary>
Public Class MultipartNamesModule
    Implements IHttpModule

    ''' <summary>
    ''' Hooks BeginRequest, the first pipeline event, so names are fixed before any page reads
    ''' Request.Form or Request.Files.
    ''' </summary>
    Public Sub Init(app As HttpApplication) Implements IHttpModule.Init
        AddHandler app.BeginRequest, AddressOf Fix
    End Sub

    Public Sub Dispose() Implements IHttpModule.Dispose
    End Sub

    ''' <summary>
    ''' Maps each char back to one byte and decodes the bytes as UTF-8. Nothing, pure ASCII, or any
    ''' string holding a char above 255 comes back unchanged.
    ''' </summary>
    Private Shared Function Utf8(s As String) As String
        If s Is Nothing OrElse s.ToCharArray().All(Function(c) AscW(c) < 128) OrElse s.ToCharArray().Any(Function(c) AscW(c) > 255) Then Return s
        Return Encoding.UTF8.GetString(Encoding.GetEncoding(28591).GetBytes(s))
    End Function

    Private Sub Fix(sender As Object, e As EventArgs)
        Dim req As HttpRequest = DirectCast(sender, HttpApplication).Request
        ' Only multipart posts are repaired; other requests pass through untouched.
        If req.ContentType Is Nothing OrElse Not req.ContentType.StartsWith("multipart/form-data", StringComparison.OrdinalIgnoreCase) Then Return
        Dim ro As PropertyInfo = GetType(NameObjectCollectionBase).GetProperty("IsReadOnly", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim form As NameValueCollection = req.Form
        ' Both collections derive from NameObjectCollectionBase. Its non-public IsReadOnly flag is
        ' cleared to allow edits and set again afterwards.
        ro.SetValue(form, False)
        ' AllKeys returns an array, so keys can be removed and re-added inside the loop. A renamed
        ' key moves to the end, and if the name already exists its values merge.
        For Each k As String In form.AllKeys
            Dim n As String = Utf8(k)
            If n <> k Then
                Dim vals() As String = form.GetValues(k)
                form.Remove(k)
                For Each v As String In vals
                    form.Add(n, v)
                Next
            End If
        Next
        ro.SetValue(form, True)
        Dim files As HttpFileCollection = req.Files
        Dim t As Type = GetType(NameObjectCollectionBase)
        Dim getKeys As MethodInfo = t.GetMethod("BaseGetAllKeys", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim getAt As MethodInfo = t.GetMethod("BaseGet", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(Integer)}, Nothing)
        Dim clear As MethodInfo = t.GetMethod("BaseClear", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim add As MethodInfo = t.GetMethod("BaseAdd", BindingFlags.Instance Or BindingFlags.NonPublic)
        ' Keys and items are copied by index before BaseClear, then re-added in the same order, so
        ' file positions stay as posted and only the names change.
        Dim keys() As String = DirectCast(getKeys.Invoke(files, Nothing), String())
        Dim items As New List(Of Object)
        For i As Integer = 0 To keys.Length - 1
            items.Add(getAt.Invoke(files, New Object() {i}))
        Next
        ro.SetValue(files, False)
        clear.Invoke(files, Nothing)
        For i As Integer = 0 To keys.Length - 1
            add.Invoke(files, New Object() {Utf8(keys(i)), items(i)})
        Next
        ro.SetValue(files, True)
    End Sub
End Class
