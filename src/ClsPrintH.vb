' Renders insurer reports as PDF files from database rows, using RDLC local reports, and can merge
' several PDFs into one. The caller sets the public g-fields and calls Open, which loads
' PdfPath/PdfUrl from AppSettings and connects db. The caller then calls a *_Print method, which
' builds a SELECT from those fields and hands it to PrintExec. PrintExec renders the rows and
' writes the file, then publishes its location in gPdfFile and gPdfFileUrl. Pdf_Add joins finished
' PDFs into one file and deletes the inputs, and Close disconnects.
Imports System.Data
Imports System.Data.Odbc
Imports System.IO
Imports System.Linq
Imports System.Web.UI.Page

Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Microsoft.Reporting.WebForms

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Every print query matches this value against tb1.TCD.
    ''' </summary>
    Public gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Used in the HCD filter when gikbn1 is 0, in the Stuki choice, and as three digits ("d3") in
    ''' every output file name, so 5 becomes "005".
    ''' </summary>
    Public gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Base date for Stuki (moved back two or three months) and the date matched against the gm2
    ''' era range.
    ''' </summary>
    Public gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Matched against NENDO through its default Date-to-string form, formatted yyyyMMdd for the
    ''' gm1 era join, and offset by -2 to +1 years for the Wareki columns.
    ''' </summary>
    Public gﾈﾝﾄﾞ As Date
    Public gdiv As Integer
    ''' <summary>
    ''' 0 limits a query to the single HCD gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 selects every row whose 保険者マスタ.SEL is
    ''' 1. Any other value satisfies neither branch, so H0102印 and H01印1 return no rows.
    ''' </summary>
    Public gikbn1 As Integer
    Public gikbn2 As Integer
    Public gikbn3 As Integer
    Public gskbn1 As String
    Public gskbn2 As String
    Public gskbn3 As String
    ''' <summary>
    ''' Output of PrintExec and Pdf_Add: the server path of the last file written, or "" when
    ''' nothing was produced.
    ''' </summary>
    Public gPdfFile As String
    ''' <summary>
    ''' Same file as gPdfFile, addressed through PdfUrl instead of PdfPath.
    ''' </summary>
    Public gPdfFileUrl As String
    ''' <summary>
    ''' Joined directly to the format name and ".rdlc" with no separator added, so it must end with
    ''' a path separator.
    ''' </summary>
    Public gCurrentDir As String
    ''' <summary>
    ''' Copied to cm.gDsn and passed to db.Connect when Open runs.
    ''' </summary>
    Public gdsn As String
    Dim gchkkey As String
    Dim cm As ClsCommon2 = New ClsCommon2
    Dim db As New OdbcDbIf2
    Dim ConFlg As Boolean = False
    ''' <summary>
    ''' Loaded in Open, and every file path is built as PdfPath &amp; "/" &amp; name, so Open must
    ''' run before any print or merge.
    ''' </summary>
    Dim PdfPath As String
    Dim PdfUrl As String

    Public Function Open() As Boolean

        Open = False
        cm.gDsn = gdsn

        Try

            ' ConfigurationManager.AppSettings returns Nothing for a missing key, and the path
            ' then begins with "/".
            PdfPath = System.Configuration.ConfigurationManager.AppSettings("PdfPath")
            PdfUrl = System.Configuration.ConfigurationManager.AppSettings("PdfUrl")

            'DB接続
            db.Connect(gdsn)
            ConFlg = True

            Open = True
        Catch ex As Exception
            ' Adds the method name in front of the message and keeps the original exception as the
            ' inner one; Close, Pdf_Add and the print methods wrap their exceptions the same way.
            Throw New Exception("Open " & ex.Message, ex)
        End Try

    End Function


    Public Function Close() As Boolean

        Close = False

        Try

            'DB切断
            db.Disconnect()
            ' Set only after Disconnect returns, so a failed disconnect leaves it True.
            ConFlg = False

            Close = True
        Catch ex As Exception
            Throw New Exception("Close " & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Appends every page of each file in pPdf, in array order, to one new file under PdfPath, and
    ''' deletes each source after copying it. An empty array returns False with both outputs cleared
    ''' and creates no file.
    ''' </summary>
    Public Function Pdf_Add(pPdf() As String) As Boolean

        Pdf_Add = False


        Dim objDoc As iTextSharp.text.Document = Nothing
        Dim objPdfCp As PdfCopy = Nothing
        Dim objPreader As PdfReader = Nothing
        Dim wFileName As String = ""
        Dim wImportedPage As PdfImportedPage

        ' Gives "Pdfg", three insurer digits and a 17-digit timestamp, for example "Pdfg012"
        ' followed by the digits and then ".pdf". The "g" keeps merged files apart from the "Pdf"
        ' files that PrintExec writes.
        wFileName = "Pdfg" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & DateTime.Now.ToString("yyyyMMddhhmmssfff") + ".pdf"

        Try

            If pPdf.Count = 0 Then
                gPdfFile = ""
                gPdfFileUrl = ""
                Exit Function
            End If

            For i = 0 To pPdf.Count - 1
                ' The writer and document are created only on the first pass and then receive
                ' pages from every later input.
                If i = 0 Then
                    gPdfFile = ""
                    gPdfFileUrl = ""

                    objDoc = New Document
                    ' FileMode.Create overwrites any existing file that has the same name.
                    objPdfCp = New PdfCopy(objDoc, New IO.FileStream(PdfPath & "/" & wFileName, IO.FileMode.Create))

                    objDoc.Open()

                    objDoc.AddKeywords("Keywords")
                    objDoc.AddAuthor("Author")
                    objDoc.AddTitle("Title")
                    objDoc.AddCreator("Creator")
                    objDoc.AddSubject("Subject")
                    ' AddProducer and the fixed strings above set the document-info metadata
                    ' before any page is added.
                    objDoc.AddProducer()
                End If

                objPreader = New PdfReader(pPdf(i))

                ' Page numbers in iTextSharp start at 1, so the loop covers pages 1 to
                ' NumberOfPages inclusive.
                For j As Integer = 1 To objPreader.NumberOfPages
                    wImportedPage = objPdfCp.GetImportedPage(objPreader, j)
                    objPdfCp.AddPage(wImportedPage)
                Next

                ' Copies form fields only when the source has an AcroForm, and skips a source
                ' without one.
                If Not IsNothing(objPreader.AcroForm) Then
                    objPdfCp.CopyAcroForm(objPreader)
                End If
                ' The reader is closed before File.Delete because the open reader still holds the
                ' source file.
                objPreader.Close()
                objPreader = Nothing

                ' If a later input fails, the sources already processed stay deleted and the
                ' partial output file remains on disk.
                File.Delete(pPdf(i))

            Next

            ' The outputs are published only after every input has merged, so an exception leaves
            ' them at "".
            gPdfFile = PdfPath & "/" & wFileName
            gPdfFileUrl = PdfUrl & "/" & wFileName


            Pdf_Add = True
        Catch ex As Exception
            Throw New Exception("Pdf_Add " & ex.Message, ex)
        Finally
            ' Runs on success and on failure, releasing the output stream. The writer is closed
            ' before the document.
            If Not IsNothing(objPdfCp) Then
                objPdfCp.Close()
            End If

            If Not IsNothing(objDoc) Then
                objDoc.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Runs pSql and binds the first result table as "DataSet1" to the report at gCurrentDir &amp;
    ''' pFormat &amp; ".rdlc". It renders the report to PDF and writes the file under PdfPath. It
    ''' returns False when the query yields no rows, and it rethrows errors wrapped as "PrintExec"
    ''' without the inner message.
    ''' </summary>
    Public Function PrintExec(pFormat As String, pSql As String) As Boolean

        Dim wRc As Boolean = False
        Dim ds3 As New DataSet("DataSet1")
        Dim RptDataSource As New ReportDataSource
        Dim wFileName As String

        ' Cleared first, so the result of an earlier call never survives a False return or an
        ' exception.
        gPdfFile = ""
        gPdfFileUrl = ""

        Try

            ds3 = db.ExecuteSql3(pSql, -1)

            'rptに渡すデータが０件のとき
            If ds3.Tables(0).Rows.Count = 0 Then
                ds3.Dispose()
                Return wRc
            End If

            Dim viewer As LocalReport = New LocalReport() With {.ReportPath = gCurrentDir & pFormat & ".rdlc"}

            With RptDataSource
                ' This name must match the dataset name that the .rdlc report expects.
                .Name = "DataSet1"
                .Value = ds3.Tables(0)
            End With

            viewer.DataSources.Add(RptDataSource)
            viewer.Refresh()

            ' Render("PDF") returns the whole PDF file as a single byte array, which is then
            ' written in one call.
            Dim [as] As Byte() = viewer.Render("PDF")

            ' The file name uses the same pattern as Pdf_Add with the prefix "Pdf";
            ' FileMode.Create below replaces a file with the same name.
            wFileName = "Pdf" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & DateTime.Now.ToString("yyyyMMddhhmmssfff") + ".pdf"

            Dim fs As New System.IO.FileStream(PdfPath & "/" & wFileName, System.IO.FileMode.Create)
            fs.Write([as], 0, [as].Length)
            fs.Close()
            fs.Dispose()

            gPdfFile = PdfPath & "/" & wFileName
            gPdfFileUrl = PdfUrl & "/" & wFileName

            wRc = True
        Catch ex As Exception
            Throw New Exception("PrintExec", ex)
        Finally
            RptDataSource = Nothing
            ds3.Dispose()
        End Try

        ' wRc becomes True only after the file is written; the empty-data path returns the initial
        ' False.
        PrintExec = wRc

    End Function

    ''' <summary>
    ''' Queries HENY012 for the given year, TCD and the HCD range 300 to 887, joins the insurer,
    ''' prefecture, status and era tables, and renders the result with the H0102印 format.
    ''' </summary>
    Public Function H0102印_Print() As Boolean

        H0102印_Print = False

        Dim wSelect As String = ""

        wSelect = "select "

        'tb1
        wSelect += " tb1.NENDO as tb1_NENDO"
        wSelect += ",tb1.TCD as tb1_TCD"
        wSelect += ",tb1.HCD as tb1_HCD"
        wSelect += ",tb1.H0061 as tb1_H0061"
        wSelect += ",tb1.H0063 as tb1_H0063"
        wSelect += ",tb1.H0064 as tb1_H0064"
        wSelect += ",tb1.H0065 as tb1_H0065"
        wSelect += ",tb1.H0066 as tb1_H0066"
        wSelect += ",tb1.H0071 as tb1_H0071"
        wSelect += ",tb1.H0072 as tb1_H0072"
        wSelect += ",tb1.H0073 as tb1_H0073"
        wSelect += ",tb1.H0074 as tb1_H0074"
        wSelect += ",tb1.H0075 as tb1_H0075"
        wSelect += ",tb1.H0081 as tb1_H0081"
        wSelect += ",tb1.H0082 as tb1_H0082"
        wSelect += ",tb1.H0083 as tb1_H0083"
        wSelect += ",tb1.H0084 as tb1_H0084"
        wSelect += ",tb1.H0085 as tb1_H0085"
        wSelect += ",tb1.H0121 as tb1_H0121"
        wSelect += ",tb1.H0122 as tb1_H0122"
        wSelect += ",tb1.H0123 as tb1_H0123"
        wSelect += ",tb1.H0124 as tb1_H0124"
        wSelect += ",tb1.H0125 as tb1_H0125"
        wSelect += ",tb1.H0141 as tb1_H0141"
        wSelect += ",tb1.H0142 as tb1_H0142"
        wSelect += ",tb1.H0143 as tb1_H0143"
        wSelect += ",tb1.H0144 as tb1_H0144"
        wSelect += ",tb1.H0145 as tb1_H0145"
        wSelect += ",tb1.H0171 as tb1_H0171"
        wSelect += ",tb1.H0172 as tb1_H0172"
        wSelect += ",tb1.H0173 as tb1_H0173"
        wSelect += ",tb1.H0174 as tb1_H0174"
        wSelect += ",tb1.H0175 as tb1_H0175"
        ' DIV is read with a correlated subquery and not through the hm1 join, but it reads the
        ' same 保険者マスタ row.
        wSelect += ",(select DIV from 保険者マスタ where  TCD=tb1.TCD  and  HCD=tb1.HCD) as DIV"

        ' The four Wareki values are computed once in VB for year offsets -2, -1, 0 and +1 from
        ' gﾈﾝﾄﾞ, with spaces removed. They are embedded as string literals, so every row carries
        ' the same values.
        wSelect += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        wSelect += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        wSelect += ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        wSelect += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", +1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"
        wSelect += ", hm1.TNM as hm1_TNM"
        wSelect += ", hm1.HNM as hm1_HNM"
        wSelect += ", tm1.TNM as tm1_TNM"
        ' Uses oldhcd when it is positive and hcd otherwise, padded to three digits with FM000.
        ' For example, oldhcd 0 with hcd 45 gives '045', and oldhcd 12 gives '012'.
        wSelect += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        wSelect += ", jm1.印刷F as jm1_印刷F"
        wSelect += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The check time is sent as HH24:MI:SS text, so the report receives a string, not a time
        ' value.
        wSelect += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"


        wSelect += ", gm1.GENGO as gm1_GENGO"
        wSelect += ", gm1.SDATE as gm1_SDATE"
        wSelect += ", gm2.GENGO as gm2_GENGO"
        wSelect += ", gm2.SDATE as gm2_SDATE"
        wSelect += ", gm3.GENGO as gm3_GENGO"
        wSelect += ", gm3.SDATE as gm3_SDATE"

        ' In VB, And binds tighter than Or, so the condition is a number in 1 to 299, or exactly
        ' 0, or exactly 999. Those cases get gﾈﾝｹﾞﾂ minus 3 months, and every other value gets
        ' minus 2. For example, 350 gives minus 2 months and 999 gives minus 3.
        Dim Stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' Stuki is concatenated with VB's default Date-to-string form, which follows the current
        ' culture, unlike the yyyyMMdd form used in the GENGO joins.
        wSelect += ",'" & Stuki & "' as stuki"

        wSelect += " from HENY012 as tb1"
        wSelect += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        wSelect += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        ' Only status rows with DIV='H' join. Because it is a left join, a row with no status
        ' still prints, with null jm1 columns.
        wSelect += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        '年度年号マスタから取得(健保のため)
        wSelect += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"

        '前年度の6月1日
        wSelect += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'" & " AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        '4月20日
        wSelect += " left join GENGO as gm3 on gm3.SDATE <= '" & Stuki.ToString("yyyyMMdd") & "'" & " AND gm3.EDATE >= '" & Stuki.ToString("yyyyMMdd") & "'"


        ' The three GENGO joins pick the era whose SDATE to EDATE range covers gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ and
        ' Stuki, compared as yyyyMMdd strings. The year filter uses the default string form of
        ' gﾈﾝﾄﾞ.
        wSelect += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        wSelect += "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 is placed in the SQL as a literal, such as "1 = 0", so the database evaluates
        ' which branch applies.
        wSelect += "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)"
        wSelect += " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1)) "
        ' The range applies to both branches, so with gikbn1 = 1 only SEL-marked insurers from 300
        ' to 887 are printed.
        wSelect += " and  tb1.HCD between 300 and 887"
        wSelect += " ORDER BY tb1.hcd "

        wSelect += ";"

        Try

            ' A False result means no rows matched; in that case gPdfFile and gPdfFileUrl stay "".
            If PrintExec("H0102印", wSelect) Then
                H0102印_Print = True
            End If

        Catch ex As Exception
            Throw New Exception("H0102印" & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Same query shape over HENY01公, fixed to HCD 999 and including H0309, without the status join
    ''' or DIV. gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gikbn1 do not filter rows here, but gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ still sets Stuki
    ''' and the file name.
    ''' </summary>
    Public Function H01公印_Print() As Boolean

        H01公印_Print = False

        Dim wSelect As String = ""

        wSelect = "select "

        'tb1
        wSelect += " tb1.H0061 as tb1_H0061"
        wSelect += ",tb1.H0063 as tb1_H0063"
        wSelect += ",tb1.H0064 as tb1_H0064"
        wSelect += ",tb1.H0065 as tb1_H0065"
        wSelect += ",tb1.H0066 as tb1_H0066"
        wSelect += ",tb1.H0071 as tb1_H0071"
        wSelect += ",tb1.H0072 as tb1_H0072"
        wSelect += ",tb1.H0073 as tb1_H0073"
        wSelect += ",tb1.H0074 as tb1_H0074"
        wSelect += ",tb1.H0075 as tb1_H0075"
        wSelect += ",tb1.H0081 as tb1_H0081"
        wSelect += ",tb1.H0082 as tb1_H0082"
        wSelect += ",tb1.H0083 as tb1_H0083"
        wSelect += ",tb1.H0084 as tb1_H0084"
        wSelect += ",tb1.H0085 as tb1_H0085"
        wSelect += ",tb1.NENDO as tb1_NENDO"
        wSelect += ",tb1.TCD as tb1_TCD"
        wSelect += ",tb1.HCD as tb1_HCD"
        wSelect += ",tb1.H0121 as tb1_H0121"
        wSelect += ",tb1.H0122 as tb1_H0122"
        wSelect += ",tb1.H0123 as tb1_H0123"
        wSelect += ",tb1.H0124 as tb1_H0124"
        wSelect += ",tb1.H0125 as tb1_H0125"
        wSelect += ",tb1.H0141 as tb1_H0141"
        wSelect += ",tb1.H0142 as tb1_H0142"
        wSelect += ",tb1.H0143 as tb1_H0143"
        wSelect += ",tb1.H0144 as tb1_H0144"
        wSelect += ",tb1.H0145 as tb1_H0145"
        wSelect += ",tb1.H0171 as tb1_H0171"
        wSelect += ",tb1.H0172 as tb1_H0172"
        wSelect += ",tb1.H0173 as tb1_H0173"
        wSelect += ",tb1.H0174 as tb1_H0174"
        wSelect += ",tb1.H0175 as tb1_H0175"
        wSelect += ",tb1.H0309 as tb1_H0309"

        wSelect += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        wSelect += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        wSelect += ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        wSelect += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", +1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"
        wSelect += ", hm1.TNM as hm1_TNM"
        wSelect += ", hm1.HNM as hm1_HNM"
        wSelect += ", tm1.TNM as tm1_TNM"
        wSelect += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        wSelect += ", gm1.GENGO as gm1_GENGO"
        wSelect += ", gm1.SDATE as gm1_SDATE"
        wSelect += ", gm2.GENGO as gm2_GENGO"
        wSelect += ", gm2.SDATE as gm2_SDATE"
        wSelect += ", gm3.GENGO as gm3_GENGO"
        wSelect += ", gm3.SDATE as gm3_SDATE"

        ' Stuki depends on gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and not on the row HCD, so the fixed 999 rows get minus 2
        ' months whenever that field holds a value outside 0, 1 to 299 and 999.
        Dim Stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        wSelect += ",'" & Stuki & "' as stuki"

        wSelect += " from HENY01公 as tb1"
        wSelect += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        wSelect += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        '年度年号マスタから取得(健保のため)
        wSelect += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"

        '前年度の6月1日
        wSelect += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'" & " AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        '4月20日
        wSelect += " left join GENGO as gm3 on gm3.SDATE <= '" & Stuki.ToString("yyyyMMdd") & "'" & " AND gm3.EDATE >= '" & Stuki.ToString("yyyyMMdd") & "'"

        wSelect += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        wSelect += "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        '公印のHCD(999)を指定
        wSelect += " and  tb1.HCD = 999"
        wSelect += " ORDER BY tb1.hcd "

        wSelect += ";"

        Try

            If PrintExec("H01公印", wSelect) Then
                H01公印_Print = True
            End If

        Catch ex As Exception
            Throw New Exception("H01公印" & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Same shape as H0102印_Print over HENY01 for HCD 1 to 299. It selects H0091 to H0095 and H0309
    ''' in place of H0061 to H0065, and it does not select H0072.
    ''' </summary>
    Public Function H01印1_Print() As Boolean

        H01印1_Print = False

        Dim wSelect As String = ""

        wSelect = "select "

        'tb1
        wSelect += " tb1.H0071 as tb1_H0071"
        wSelect += ",tb1.H0073 as tb1_H0073"
        wSelect += ",tb1.H0074 as tb1_H0074"
        wSelect += ",tb1.H0075 as tb1_H0075"
        wSelect += ",tb1.H0066 as tb1_H0066"
        wSelect += ",tb1.H0081 as tb1_H0081"
        wSelect += ",tb1.H0082 as tb1_H0082"
        wSelect += ",tb1.H0083 as tb1_H0083"
        wSelect += ",tb1.H0084 as tb1_H0084"
        wSelect += ",tb1.H0085 as tb1_H0085"
        wSelect += ",tb1.H0091 as tb1_H0091"
        wSelect += ",tb1.H0092 as tb1_H0092"
        wSelect += ",tb1.H0093 as tb1_H0093"
        wSelect += ",tb1.H0094 as tb1_H0094"
        wSelect += ",tb1.H0095 as tb1_H0095"
        wSelect += ",tb1.NENDO as tb1_NENDO"
        wSelect += ",tb1.TCD as tb1_TCD"
        wSelect += ",tb1.HCD as tb1_HCD"
        wSelect += ",tb1.H0121 as tb1_H0121"
        wSelect += ",tb1.H0122 as tb1_H0122"
        wSelect += ",tb1.H0123 as tb1_H0123"
        wSelect += ",tb1.H0124 as tb1_H0124"
        wSelect += ",tb1.H0125 as tb1_H0125"
        wSelect += ",tb1.H0141 as tb1_H0141"
        wSelect += ",tb1.H0142 as tb1_H0142"
        wSelect += ",tb1.H0143 as tb1_H0143"
        wSelect += ",tb1.H0144 as tb1_H0144"
        wSelect += ",tb1.H0145 as tb1_H0145"
        wSelect += ",tb1.H0171 as tb1_H0171"
        wSelect += ",tb1.H0172 as tb1_H0172"
        wSelect += ",tb1.H0173 as tb1_H0173"
        wSelect += ",tb1.H0174 as tb1_H0174"
        wSelect += ",tb1.H0175 as tb1_H0175"
        wSelect += ",tb1.H0309 as tb1_H0309"

        wSelect += ",(select DIV from 保険者マスタ where  TCD=tb1.TCD  and  HCD=tb1.HCD) as DIV"

        wSelect += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        wSelect += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        wSelect += ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        wSelect += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", +1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"
        wSelect += ", hm1.TNM as hm1_TNM"
        wSelect += ", hm1.HNM as hm1_HNM"
        wSelect += ", tm1.TNM as tm1_TNM"
        wSelect += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        wSelect += ", jm1.印刷F as jm1_印刷F"
        wSelect += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        wSelect += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        wSelect += ", gm1.GENGO as gm1_GENGO"
        wSelect += ", gm1.SDATE as gm1_SDATE"
        wSelect += ", gm2.GENGO as gm2_GENGO"
        wSelect += ", gm2.SDATE as gm2_SDATE"
        wSelect += ", gm3.GENGO as gm3_GENGO"
        wSelect += ", gm3.SDATE as gm3_SDATE"

        ' Under gikbn1 = 1 the rows span 1 to 299, but Stuki still follows gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. A value
        ' outside the three-month group therefore gives minus 2 months for every row.
        Dim Stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        wSelect += ",'" & Stuki & "' as stuki"

        wSelect += " from HENY01 as tb1"
        wSelect += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        wSelect += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        wSelect += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        '年度年号マスタから取得(健保のため)
        wSelect += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"

        '前年度の6月1日
        wSelect += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'" & " AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        '4月20日
        wSelect += " left join GENGO as gm3 on gm3.SDATE <= '" & Stuki.ToString("yyyyMMdd") & "'" & " AND gm3.EDATE >= '" & Stuki.ToString("yyyyMMdd") & "'"

        wSelect += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        wSelect += "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        wSelect += "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)"
        wSelect += " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1)) "
        ' The literal 001 is read by SQL as the number 1, so the range is 1 to 299 inclusive.
        wSelect += " and  tb1.HCD between 001 and 299"
        wSelect += " ORDER BY tb1.hcd "

        wSelect += ";"

        Try

            If PrintExec("H01印1", wSelect) Then
                H01印1_Print = True
            End If

        Catch ex As Exception
            Throw New Exception("H01印1" & ex.Message, ex)
        End Try

    End Function

End Class
