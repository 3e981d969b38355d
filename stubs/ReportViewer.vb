' Stand-in for Microsoft.Reporting.WebForms (Microsoft Report Viewer, Microsoft.ReportViewer.WebForms.dll),
' which no package registry serves. Only the members the 印 pages, 進行状況H and ClsPrintH call:
' ReportViewer (Reset, LocalReport), LocalReport (ReportPath, DataSources, Refresh, Render), ReportDataSource
' (Name, Value) and Warning. The .rdlc layouts are not read: Render("PDF") writes the rows and columns of the
' data sources it was given into a plain PDF (title = report file name), using iTextSharp.LGPLv2.Core and a
' Japanese TrueType font from Debian's fonts-ipafont-gothic when installed.
Imports System.Collections.ObjectModel
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Namespace Global.Microsoft.Reporting.WebForms

    ''' <summary>The viewer control of the markup (&lt;rsweb:ReportViewer ID="ReportViewer1" runat="server"/&gt;).</summary>
    Public Class ReportViewer
        Inherits WebControl

        Private mLocalReport As New LocalReport

        Public ReadOnly Property LocalReport As LocalReport
            Get
                Return mLocalReport
            End Get
        End Property

        ''' <summary>Discards the report definition and its data sources.</summary>
        Public Sub Reset()
            mLocalReport = New LocalReport
        End Sub
    End Class

    Public Class ReportDataSource
        Public Property Name As String
        ''' <summary>DataTable (what the callers pass), DataView or DataSet.</summary>
        Public Property Value As Object
    End Class

    ''' <summary>A processing warning. The stand-in reports none.</summary>
    Public Class Warning
    End Class

    Public Class LocalReport

        Public Property ReportPath As String
        Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)

        ''' <summary>Render always reads the current data sources, so there is nothing to reprocess.</summary>
        Public Sub Refresh()
        End Sub

        Public Function Render(format As String) As Byte()
            Return Render(format, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        End Function

        Public Function Render(format As String, deviceInfo As String) As Byte()
            Return Render(format, deviceInfo, Nothing, Nothing, Nothing, Nothing, Nothing)
        End Function

        Public Function Render(format As String, deviceInfo As String, ByRef mimeType As String, ByRef encoding As String,
                               ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            If Not String.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("LocalReport.Render: format " & format & " is not supported (PDF only)")
            End If
            mimeType = "application/pdf"
            encoding = Nothing
            fileNameExtension = "pdf"
            streams = New String() {}
            warnings = New Warning() {}
            Return RenderPdf()
        End Function

        ' Candidate Japanese fonts (Debian: fonts-ipafont-gothic); without one, Helvetica (no Japanese glyphs).
        Private Shared ReadOnly FontFiles As String() = {
            "/usr/share/fonts/truetype/fonts-japanese-gothic.ttf",
            "/usr/share/fonts/opentype/ipafont-gothic/ipag.ttf",
            "/usr/share/fonts/opentype/ipaexfont-gothic/ipaexg.ttf",
            "C:\Windows\Fonts\msgothic.ttc,0"}

        Private Shared Function CreateBaseFont() As BaseFont
            For Each f In FontFiles
                If File.Exists(f.Split(","c)(0)) Then
                    Return BaseFont.CreateFont(f, BaseFont.IDENTITY_H, BaseFont.EMBEDDED)
                End If
            Next
            Return BaseFont.CreateFont(BaseFont.HELVETICA, BaseFont.WINANSI, BaseFont.NOT_EMBEDDED)
        End Function

        Private Function RenderPdf() As Byte()
            Dim bf As BaseFont = CreateBaseFont()
            Dim titleFont As New Font(bf, 14)
            Dim headFont As New Font(bf, 10)
            Dim cellFont As New Font(bf, 8)
            Using ms As New MemoryStream()
                Dim doc As New Document(PageSize.A4.Rotate(), 28, 28, 28, 28)
                PdfWriter.GetInstance(doc, ms)
                doc.Open()
                doc.Add(New Paragraph(Path.GetFileNameWithoutExtension(If(ReportPath, "")), titleFont))
                For Each rds In DataSources
                    For Each tbl In Tables(rds.Value)
                        doc.Add(New Paragraph(rds.Name & " (" & tbl.Rows.Count & ")", headFont))
                        If tbl.Columns.Count <= 10 Then
                            ' Few columns: one table, header row repeated on each page.
                            Dim pt As New PdfPTable(Math.Max(tbl.Columns.Count, 1)) With {.WidthPercentage = 100, .HeaderRows = 1}
                            For Each col As DataColumn In tbl.Columns
                                pt.AddCell(New Phrase(col.ColumnName, cellFont))
                            Next
                            For Each row As DataRow In tbl.Rows
                                For Each col As DataColumn In tbl.Columns
                                    pt.AddCell(New Phrase(Convert.ToString(row(col)), cellFont))
                                Next
                            Next
                            If tbl.Columns.Count > 0 Then doc.Add(pt)
                        Else
                            ' Many columns: per row, lines of column=value.
                            For i = 0 To tbl.Rows.Count - 1
                                Dim items As New List(Of String)
                                For Each col As DataColumn In tbl.Columns
                                    items.Add(col.ColumnName & "=" & Convert.ToString(tbl.Rows(i)(col)))
                                Next
                                doc.Add(New Paragraph((i + 1) & ": " & String.Join("  ", items), cellFont))
                            Next
                        End If
                    Next
                Next
                doc.Close()
                Return ms.ToArray()
            End Using
        End Function

        Private Shared Function Tables(value As Object) As IEnumerable(Of DataTable)
            If TypeOf value Is DataTable Then Return {DirectCast(value, DataTable)}
            If TypeOf value Is DataView Then Return {DirectCast(value, DataView).ToTable()}
            If TypeOf value Is DataSet Then Return DirectCast(value, DataSet).Tables.Cast(Of DataTable)()
            Return New DataTable() {}
        End Function

    End Class

End Namespace
