Imports System.Text.RegularExpressions

''' <summary>
''' Printing, run from the portal stand-in against the running program: the menus open
''' HPRINT.aspx?P=…, which renders each chosen form through ClsPrintH and joins the PDFs; the 印 pages
''' render one form each; ClsPrtput fills the annex print work tables. Prefectures 10–19, year 2020.
''' </summary>
Public Class PrintTests
    ''' <summary>
    ''' NENDO is the year key of every row these tests insert. The PDFs print it as
    ''' tb1_nendo=2020/01/01 0:00:00, and its year matches the 2020 each test passes to Enter.
    ''' </summary>
    Private Shared ReadOnly NENDO As New Date(2020, 1, 1)

    ''' <summary>Prefecture and insurer masters, and no rows of the given tables left for the insurer.</summary>
    Private Shared Sub Prepare(ByVal tcd As Integer, ByVal hcd As Integer, ByVal ParamArray tables() As String)
        ' Delete then insert, so the master rows are the same whatever an earlier run left behind.
        TestDb.Exec("DELETE FROM 都道府県ﾏｽﾀ WHERE TCD = ?", tcd)
        TestDb.Exec("INSERT INTO 都道府県ﾏｽﾀ (TCD, TNM) VALUES (?, ?)", tcd, "県" & tcd)
        TestDb.Exec("DELETE FROM 保険者マスタ WHERE TCD = ? AND HCD = ?", tcd, hcd)
        ' The insurer's DIV comes from its number: under 300 gives 1 and 300 or more gives 2. For
        ' example, HCD 11 gets DIV 1 and HCD 301 gets DIV 2.
        TestDb.Exec("INSERT INTO 保険者マスタ (TCD, HCD, DIV, HNM) VALUES (?, ?, ?, ?)", tcd, hcd, If(hcd < 300, 1, 2), "保険者" & hcd)
        ' Each named table is emptied only for this TCD and HCD pair, so tests on other
        ' prefectures keep their rows. The table name is concatenated into the SQL, so it must be
        ' a literal table name.
        For Each t As String In tables
            TestDb.Exec("DELETE FROM " & t & " WHERE TCD = ? AND HCD = ?", tcd, hcd)
        Next
    End Sub

    ''' <summary>HMENU1: chooses 処理n (AutoPostBack radio), clicks the button and returns the window it opens.</summary>
    Private Shared Function Menu(ByVal b As Browser, ByVal 処理 As String, ByVal button As String) As String
        ' This post plays the radio's AutoPostBack: __EVENTTARGET names the radio as the postback
        ' source and 処理G carries the chosen value. The page then shows that process's buttons, so
        ' the second post can click one.
        b.Post("", New Dictionary(Of String, String) From {{"__EVENTTARGET", 処理}, {"処理G", 処理}})
        b.Post(button)
        ' The button's response carries a window.open('…') script, and group 1 captures its URL.
        ' If there is no such script, the match fails, Value is an empty string, and the caller's
        ' assertion on the URL catches it.
        Return Regex.Match(b.Html, "window\.open\('([^']*)'").Groups(1).Value
    End Function

    ''' <summary>
    ''' The print window: HPRINT's first load stores the request and its startup script posts the form
    ''' to HPRINT.aspx?subdisp=true; that postback prints and redirects to the merged PDF (or alerts).
    ''' </summary>
    Private Shared Sub PrintWindow(ByVal b As Browser, ByVal url As String)
        b.Open(url)
        ' The first load must carry the startup script that retargets the form to subdisp=true;
        ' this proves the request was stored and the printing postback is expected.
        Assert.Contains("form1.action = ""HPRINT.aspx?subdisp=true""", b.Html)
        ' The form's action in the held HTML is rewritten to the same target the script sets, so
        ' the next post reaches HPRINT.aspx?subdisp=true as the script would send it.
        b.Html = Regex.Replace(b.Html, "(<form\b[^>]*action="")[^""]*", "$1HPRINT.aspx?subdisp=true")
        b.Post("")
    End Sub

    ''' <summary>The text of the PDF just received (pdftotext), whitespace folded.</summary>
    Private Shared Function PdfText(ByVal b As Browser) As String
        ' This fails at once when the response is an alert page instead of a PDF, before any
        ' attempt to read text from it.
        Assert.Equal("application/pdf", b.ContentType.ToLower)
        ' pdftotext reads from a file, so the body goes to a temp file; Finally deletes that file
        ' even when the process or a read throws.
        Dim fn As String = IO.Path.GetTempFileName()
        Try
            IO.File.WriteAllBytes(fn, b.Body)
            ' The "-" argument sends the text to standard output, and the UTF-8 decoding keeps the
            ' Japanese form titles intact.
            Dim p As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & fn & """ -") With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
            ' Reading all the output before WaitForExit keeps the child from blocking on a full
            ' pipe, which would hang both processes.
            Dim txt As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            ' Every whitespace run becomes one space, so the assertions can match text that the
            ' PDF splits across lines.
            Return Regex.Replace(txt, "\s+", " ")
        Finally
            IO.File.Delete(fn)
        End Try
    End Function

    <Fact>
    Public Sub Printing_one_form_from_the_menu_returns_a_PDF_of_that_form_alone()
        ' Both form 2 (HENY02) and form 4 (HENY051) get a row, so the final DoesNotContain shows
        ' that only the chosen form was printed.
        Prepare(11, 301, "HENY02", "HENY051")
        TestDb.Exec("INSERT INTO HENY02 (NENDO, TCD, HCD, DIV, H0011, H0021) VALUES (?, 11, 301, 0, 12345, 678)", NENDO)
        TestDb.Exec("INSERT INTO HENY051 (NENDO, TCD, HCD, DIV) VALUES (?, 11, 301, 0)", NENDO)
        Dim b As New Browser
        b.Enter("pr11", 11, 301, 2020)

        Dim url As String = Menu(b, "処理4", "様02")
        ' Button 様02 under process 4 opens the print window with P=H.
        Assert.Equal("HPRINT.aspx?P=H", url)
        PrintWindow(b, url)

        ' A successful print ends with a redirect to the merged PDF under /pdf/.
        Assert.StartsWith("/pdf/", b.Url.AbsolutePath)
        Dim txt As String = PdfText(b)
        ' Each form's text starts with its title, the dataset name and its row count, followed by
        ' the columns of the first row.
        Assert.Contains("H02印 DataSet1 (1) 1: tb1_nendo=2020/01/01 0:00:00 tb1_tcd=11 tb1_hcd=301 tb1_h0011=12345 tb1_h0021=678", txt)
        Assert.DoesNotContain("H04印", txt)                         ' form 4 has data but was not chosen
    End Sub

    <Fact>
    Public Sub Printing_all_forms_joins_every_form_with_data_in_the_menus_order()
        Prepare(12, 301, "HENY02", "HENY051", "HENK03")
        TestDb.Exec("INSERT INTO HENY02 (NENDO, TCD, HCD, DIV, H0011) VALUES (?, 12, 301, 0, 222)", NENDO)
        TestDb.Exec("INSERT INTO HENY051 (NENDO, TCD, HCD, DIV) VALUES (?, 12, 301, 0)", NENDO)
        TestDb.Exec("INSERT INTO HENK03 (NENDO, TCD, HCD, DIV) VALUES (?, 12, 301, 0)", NENDO)
        Dim b As New Browser
        b.Enter("pr12", 12, 301, 2020)

        PrintWindow(b, Menu(b, "処理4", "一括処理"))

        ' Each form's title is joined with its row count in document order, for example "H02印
        ' DataSet1 (1)" becomes "H02印1". The expected string therefore fixes both which forms
        ' print and their order.
        Dim titles As String = String.Join(",", Regex.Matches(PdfText(b), "(\S+印) DataSet1 \((\d+)\)").Cast(Of Match).Select(Function(m) m.Groups(1).Value & m.Groups(2).Value))
        ' H02 comes from HENY02, H04 from HENY051 and HK34 from HENK03; each has one row.
        Assert.Equal("H02印1,H04印1,HK34印1", titles)
    End Sub

    <Fact>
    Public Sub A_print_page_returns_its_forms_PDF()
        Prepare(14, 301, "HENY02")
        TestDb.Exec("INSERT INTO HENY02 (NENDO, TCD, HCD, DIV, H0011) VALUES (?, 14, 301, 0, 4444)", NENDO)
        Dim b As New Browser
        b.Enter("pr14", 14, 301, 2020)

        ' A 印 page is opened directly and answers with its single form's PDF, without passing
        ' through HPRINT.
        b.Open("H02印.aspx")

        Assert.Contains("H02印 DataSet1 (1) 1: tb1_nendo=2020/01/01 0:00:00 tb1_tcd=14 tb1_hcd=301 tb1_h0011=4444", PdfText(b))
    End Sub

    <Fact>
    Public Sub A_print_page_for_2018_labels_the_next_year_reiwa_1_like_the_other_era_columns()
        ' Prefecture-level rows are stored under HCD 999, while the prefecture user enters with
        ' insurer 0.
        Prepare(46, 999, "HENY12公")
        TestDb.Exec("INSERT INTO HENY12公 (NENDO, TCD, HCD, DIV) VALUES (?, 46, 999, 0)", New Date(2018, 1, 1))
        Dim b As New Browser
        b.Enter("pr46", 46, 0, 2018)

        b.Open("H11公印.aspx")

        ' The year 2018 is labelled 平成30, and the following year, in the other era column, is
        ' labelled 令和1. The trailing space stops a longer value from matching.
        Assert.Contains("wareki=平成30 wareki1=令和1 ", PdfText(b))
    End Sub

    <Fact>
    Public Sub A_prefecture_print_page_closes_its_database_connection()
        ' No tables are named, so only the masters are set. The HB tables are cleared below by TCD
        ' alone because HB03012 rows are inserted without an HCD.
        Prepare(13, 1)
        TestDb.Exec("DELETE FROM HB03011 WHERE TCD = 13")
        TestDb.Exec("DELETE FROM HB03012 WHERE TCD = 13")
        TestDb.Exec("INSERT INTO HB03011 (NENDO, TCD, HCD, DIV, HB0002) VALUES (?, 13, 1, 1, '01')", NENDO)
        TestDb.Exec("INSERT INTO HB03012 (NENDO, TCD, DIV01, HB011101) VALUES (?, 13, 1, 31)", NENDO)
        Dim b As New Browser
        b.Enter("pr13", 13, 0, 2020)
        ' The time is read from the database's own clock, so comparing backend_start with it picks
        ' out only the sessions opened after this point.
        Dim since As String = CStr(TestDb.Scalar("SELECT clock_timestamp()::text"))

        b.Open("HB31印.aspx")

        Assert.Contains("HB31印 DataSet1 (1) 1: tb1_nendo=2020/01/01 0:00:00 tb1_tcd=13 ", PdfText(b))
        ' This counts the sessions in this database that started after since and are still open,
        ' leaving out the test's own session. Zero means any connection the page opened was gone
        ' by the time the PDF arrived.
        Assert.Equal(0, CInt(TestDb.Scalar("SELECT count(*) FROM pg_stat_activity WHERE datname = current_database()" &
                                          " AND pid <> pg_backend_pid() AND backend_start > ?::timestamptz", since)))
    End Sub

    <Fact>
    Public Sub A_screens_check_opens_the_error_list_with_its_errors()
        Prepare(15, 11, "HENY12", "HJERR")
        ' The error master row is inserted only if it is absent, so reruns and other tests that
        ' use EH11001 never add a second copy.
        TestDb.Exec("INSERT INTO HJERRMST (NENDO, ERRCD, LEVEL, 対象項目, ﾁｪｯｸ内容) SELECT ?, 'EH11001', 1, ?, ? WHERE NOT EXISTS" &
                    " (SELECT 1 FROM HJERRMST WHERE NENDO = ? AND ERRCD = 'EH11001')", NENDO, "収納率", "様式１１の収納率", NENDO)
        Dim b As New Browser
        b.Enter("pr15", 15, 11, 2020)
        Menu(b, "処理2", "様11")
        ' Saving a value first gives the screen data for the check to judge, which makes EH11001
        ' appear in HJERR.
        b.Post("登録ボタン", New Dictionary(Of String, String) From {{"H0041", "5000"}})

        b.Post("ﾁｪｯｸボタン")
        ' A check that finds errors answers with a window.open script for the error list, which is
        ' captured the same way as in Menu.
        Dim url As String = Regex.Match(b.Html, "window\.open\('([^']*)'").Groups(1).Value
        Assert.Equal("HPRINT.aspx?P=ERR1", url)
        PrintWindow(b, url)

        Dim txt As String = PdfText(b)
        ' TrimStart is needed because leading whitespace in the pdftotext output has been folded
        ' into a single space.
        Assert.StartsWith("HJERR印 ", txt.TrimStart())
        Assert.Matches("tb1_tcd=15 tb1_hcd=11 tb1_nendo=2020/01/01 0:00:00 tb1_tuki= tb1_errcd=EH11001 tb1_様式=様式第１１ tb1_ﾁｪｯｸ内容=\S+ .*tb1_gnkbn=1", txt)
    End Sub

    <Fact>
    Public Sub Printing_with_no_data_tells_so()
        ' With no form rows for this insurer, the batch print finds nothing to print.
        Prepare(16, 301)
        Dim b As New Browser
        b.Enter("pr16", 16, 301, 2020)

        PrintWindow(b, Menu(b, "処理4", "一括処理"))

        ' In that case HPRINT answers with an alert and closes the window instead of redirecting
        ' to a PDF.
        Assert.Contains("alert('変更申請一括印刷\n印刷データが有りません。');window.close();", b.Html)
    End Sub

    <Fact>
    Public Sub Annex_9_1_preparation_spreads_the_business_rows_over_the_print_work_tables()
        Prepare(17, 301, "HENY101F11")
        ' Each row holds a DIV, a business name and an amount. DIV 1, 16, 31 and 46 are the first
        ' slots of the four bands that are checked below.
        Dim rows(,) As Object = {{1, "事業Ａ", 777}, {16, "事業Ｂ", 888}, {31, "事業Ｃ", 999}, {46, "事業Ｄ", 1111}}
        For i As Integer = 0 To 3
            TestDb.Exec("INSERT INTO HENY101F11 (NENDO, TCD, HCD, DIV, H0010, H0011) VALUES (?, 17, 301, ?, ?, ?)", NENDO, rows(i, 0), rows(i, 1), rows(i, 2))
        Next
        ' The host runs in ja-JP (Web.config); the SQL carries the year as that culture writes a date.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ja-JP")
        ' The key fields name the insurer and year whose rows are spread. Open comes before the
        ' H091FS calls, and Close runs in Finally even if one of them throws.
        Dim pt As New SELNETIX.ClsPrtput With {.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = 17, .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 301, .gﾈﾝﾄﾞ = NENDO}
        pt.Open()
        Try
            ' All four preparation steps run inside the one Open–Close span.
            pt.H091FS1(0) : pt.H091FS2(0) : pt.H091FS3() : pt.H091FS4()
        Finally
            pt.Close()
        End Try

        ' DIV 1–9 → HENYFINP1 H1 slots, 16–24 → its H2 slots, 31–39 → HENYFINP2 H3, 46–54 → H4
        ' (name H?010nn, H0011 → H?011nn); slots without a business stay 0.
        Dim got As String = TestDb.Scalar("SELECT concat_ws(',', a.H101001, a.H101101, a.H201001, a.H201101, b.H301001, b.H301101, b.H401001, b.H401101, a.H101102)" &
                                          " FROM HENYFINP1 a JOIN HENYFINP2 b ON b.TCD = a.TCD AND b.HCD = a.HCD WHERE a.TCD = 17 AND a.HCD = 301")
        Assert.Equal("事業Ａ,777,事業Ｂ,888,事業Ｃ,999,事業Ｄ,1111,0", got)
    End Sub

    <Fact>
    Public Sub Annex_8_2_prints_a_business_name_with_an_apostrophe()
        Prepare(18, 301, "HENY09F21")
        ' The name goes in as a parameter with its apostrophe, so the print path has to carry the
        ' quote through to the PDF unchanged.
        TestDb.Exec("INSERT INTO HENY09F21 (NENDO, TCD, HCD, DIV, H0010, H0011) VALUES (?, 18, 301, 1, ?, 55)", NENDO, "健診'21")
        Dim b As New Browser
        b.Enter("pr18", 18, 301, 2020)

        PrintWindow(b, Menu(b, "処理4", "様0802F"))

        ' The trailing space ensures the whole name matched, not just a prefix of it.
        Assert.Contains("tb1_h101001=健診'21 ", PdfText(b))
    End Sub

    <Fact>
    Public Sub Annex_8_3_leaves_empty_business_name_slots_blank()
        Prepare(19, 301, "HENY09F31")
        TestDb.Exec("INSERT INTO HENY09F31 (NENDO, TCD, HCD, DIV, H0010, H0011) VALUES (?, 19, 301, 1, ?, 66)", NENDO, "事業Ａ")
        Dim b As New Browser
        b.Enter("pr19", 19, 301, 2020)

        PrintWindow(b, Menu(b, "処理4", "様0803F"))

        Dim txt As String = PdfText(b)
        ' The trailing space pins the full name of slot 1.
        Assert.Contains("tb1_h101001=事業Ａ ", txt)
        Assert.Contains("tb1_h201008= tb1_h201009= tb1_h201901=", txt)       ' no business in slot 9: blank, not 0
    End Sub

    <Fact>
    Public Sub Annex_8_1_prints_a_business_name_with_an_apostrophe_in_each_band()
        Prepare(21, 301, "HENY09F11")
        ' DIV 1, 16 and 31 are the first rows of three bands, and each row's amount is its own
        ' DIV.
        For Each d As Integer In {1, 16, 31}
            TestDb.Exec("INSERT INTO HENY09F11 (NENDO, TCD, HCD, DIV, H0010, H0011) VALUES (?, 21, 301, ?, ?, ?)", NENDO, d, "Mary's 建設", d)
        Next
        Dim b As New Browser
        b.Enter("pr21", 21, 301, 2020)

        PrintWindow(b, Menu(b, "処理4", "様0801F"))

        Dim txt As String = PdfText(b)
        For Each f As String In {"tb1_h101001", "tb2_h201001", "tb3_h301001"}       ' DIV 1, 16 (H081FS6) and 31 (H081FS7)
            ' The trailing space makes the whole name, apostrophe included, appear in each band's
            ' column.
            Assert.Contains(f & "=Mary's 建設 ", txt)
        Next
    End Sub
End Class
