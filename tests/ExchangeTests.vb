Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Data exchange, run from the menus against the running program: the insurer's data files
''' to the prefecture and back into its forms, the prefecture's output, the CSV of the forms. The pages'
''' script clicks the hidden Button3/Button4 when 処理/YES処理 ask for it; the tests post those buttons.
''' </summary>
Public Class ExchangeTests
    ''' <summary>
    ''' Every seeded row and every query binds this as NENDO: the year 2020 is stored as its first
    ''' of January.
    ''' </summary>
    Private Shared ReadOnly Y2020 As New Date(2020, 1, 1)
    ''' <summary>
    ''' The tests check for and delete archives here, so it has to be the same folder the running
    ''' program writes to.
    ''' </summary>
    Private Const UpPath As String = "/tmp/selnetix/up"      ' src/Web.config appSettings UpPath

    ''' <summary>Prefecture 30 with the city 001 (一市): forms 10 (HENY11) and 1 (HENY01) of 2020, 変更申請 complete.</summary>
    Private Shared Sub Seed()
        ' Deleting TCD 30 from each table leaves only the rows seeded below, so the counts and the
        ' selection lists the tests read hold just insurer 001.
        For Each t As String In {"都道府県ﾏｽﾀ", "保険者マスタ", "報告マスタ", "状況F", "ﾈｯﾄﾜｰｸＦ", "変更有無表", "HENY11", "HENY01", "HENY09F11", "HENY09F12"}
            TestDb.Exec("DELETE FROM " & t & " WHERE TCD = 30")
        Next
        TestDb.Exec("INSERT INTO 都道府県ﾏｽﾀ (TCD, TNM) VALUES (30, ?)", "試験県")
        TestDb.Exec("INSERT INTO 保険者マスタ (TCD, HCD, DIV, HNM) VALUES (30, 1, 1, ?)", "一市")
        TestDb.Exec("INSERT INTO 報告マスタ (TCD, HCD) VALUES (30, 1)")
        TestDb.Exec("INSERT INTO 状況F (NENDO, TCD, HCD, DIV, ﾌﾛｯﾋﾟｨF) VALUES (?, 30, 1, 'H', 1)", Y2020)
        ' The values 123 and 456 are what the later tests expect back after the data has gone out
        ' and come in again.
        TestDb.Exec("INSERT INTO HENY11 (NENDO, TCD, HCD, DIV, H0111, H0121) VALUES (?, 30, 1, 1, 123, 456)", Y2020)
        TestDb.Exec("INSERT INTO HENY01 (NENDO, TCD, HCD, DIV, H0071) VALUES (?, 30, 1, 1, 77)", Y2020)
        ' Only dh30* files are removed, which covers the dh300012020 and dh300022020 archive names
        ' these tests use.
        For Each f As String In IO.Directory.GetFiles(UpPath, "dh30*")
            IO.File.Delete(f)
        Next
    End Sub

    ''' <summary>HFDMENU1 opened from HMENU1 on an insurer's install (運用環境.SYSTEM 1, read as the page opens;
    ''' entering HMENU3, as other tests do, makes it a prefecture's install).</summary>
    Private Shared Sub OpenDataIO(ByVal b As Browser)
        ' Each try sets SYSTEM again, opens the page and reads the mode it saw. On a miss it
        ' leaves through 終了 and tries again, up to ten times.
        For i As Integer = 1 To 10                        ' other tests on the shared database enter HMENU3 meanwhile
            TestDb.Exec("UPDATE 運用環境 SET SYSTEM = '1'")
            b.Post("データ入出力")
            ' 運用 carries the SYSTEM value the page read when it opened, so 1 means this page runs
            ' as the insurer's install.
            If Field(b, "運用") = "1" Then Exit For
            b.Post("終了")                                 ' back to HMENU1
        Next
        ' If all ten tries missed, the test stops here instead of going on in the prefecture's
        ' mode.
        Assert.Equal("1", Field(b, "運用"))
    End Sub

    Private Shared Function Field(ByVal b As Browser, ByVal name As String) As String
        ' Field takes the first input tag with exactly that name and returns its value attribute
        ' HTML-decoded. A missing tag or value gives an empty string, because an unmatched Match
        ' has an empty Value and empty groups.
        Dim m As Match = Regex.Match(b.Html, "<input\b[^>]*name=""" & name & """[^>]*>")
        Return Net.WebUtility.HtmlDecode(Regex.Match(m.Value, "value=""([^""]*)""").Groups(1).Value)
    End Function

    Private Shared Function Form(ParamArray kv() As String) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)
        ' Arguments come as name, value pairs. A later pair with the same name overwrites the
        ' earlier one.
        For i As Integer = 0 To kv.Length - 1 Step 2
            d(kv(i)) = kv(i + 1)
        Next
        Return d
    End Function

    ''' <summary>Insurer 30/001, 2020: HMENU1 データ入出力 → HFDMENU1 作成 to 出力先1 (network report) or 2 (download).</summary>
    Private Shared Function Export(ByVal dest As String) As Browser
        ' The browser is returned after the last post. With 出力先1 the caller reads the report
        ' message and finds the archive in UpPath; with 出力先2 the caller takes the archive from
        ' Body.
        Dim b As New Browser
        b.Enter("ins30", 30, 1, 2020)
        OpenDataIO(b)
        b.Post("事業月報保険者", Form("出力先G", dest))
        b.Post("Button4")                                     ' はい
        Assert.Equal("出力処理", Field(b, "処理"))
        b.Post("Button3")                                     ' writes the files and the archive
        Assert.Equal("ダウンロード", Field(b, "処理"))
        b.Post("Button3")                                     ' download, or copy to UpPath
        Return b
    End Function

    ''' <summary>HK実行中: its timer posts back until the background import sends the user back to HFDMENU1.</summary>
    Private Shared Sub RunImport(ByVal b As Browser)
        ' The path is URL-decoded because the Japanese page name arrives percent-encoded.
        Assert.Contains("HK実行中", Uri.UnescapeDataString(b.Url.AbsolutePath))
        For i As Integer = 1 To 60
            ' Each post raises Timer1 the way the page's timer would, once a second. After 60
            ' tries, about a minute, a run that is still going fails the final assertion.
            b.Post("", Form("__EVENTTARGET", "Timer1", "__EVENTARGUMENT", ""))
            If Not Uri.UnescapeDataString(b.Url.AbsolutePath).Contains("HK実行中") Then Exit For
            Threading.Thread.Sleep(1000)
        Next
        Assert.EndsWith("/HFDMENU1.aspx", b.Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub Insurer_reports_its_data_and_the_prefecture_imports_the_same_rows()
        Seed()
        Dim b As Browser = Export("出力先1")
        Assert.Equal("県への報告を行いました。", Field(b, "MSG_STR"))
        Assert.True(IO.File.Exists(UpPath & "/dh300012020.lzh"))
        ' With HENY11 emptied for prefecture 30, the row can only come back through the import.
        TestDb.Exec("DELETE FROM HENY11 WHERE TCD = 30")

        Dim p As New Browser
        ' An HCD of 0 enters as the prefecture's user, not as an insurer.
        p.Enter("pref30", 30, 0, 2020)                        ' HMENU3 (the install runs as the prefecture)
        p.Post("保険者処理")
        p.Post("データ入出力")
        p.Post("事業月報保険者")
        p.Post("Button4")                                     ' はい → NET読選H: the insurers with an archive
        ' The suffix 101 marks the first row of the selection list. 有 there says an archive was
        ' found for insurer 001.
        Assert.Equal("001", Field(p, "HCD101"))
        Assert.Equal("有", Field(p, "圧縮有無101"))
        p.Post("実行ボタン", Form("読込Ｆ101", "on"))          ' back to HFDMENU1, 処理 = 読込処理
        p.Post("Button3")                                     ' unpack and check
        p.Post("Button3")                                     ' → HK実行中
        RunImport(p)

        Assert.Equal("「変更申請」データ入力処理が完了しました。", Field(p, "MSG_STR"))
        Assert.Equal("123|456", TestDb.Scalar("SELECT H0111 || '|' || H0121 FROM HENY11 WHERE NENDO = ? AND TCD = 30 AND HCD = 1", Y2020))
        ' Exactly one row shows the import wrote the record once and did not add a copy.
        Assert.Equal(1, CInt(TestDb.Scalar("SELECT COUNT(*) FROM HENY11 WHERE TCD = 30")))
        Assert.False(IO.File.Exists(UpPath & "/dh300012020.lzh"))  ' moved to CompPath
    End Sub

    <Fact>
    Public Sub Import_of_a_report_file_with_a_damaged_line_says_so()
        Seed()
        Export("出力先1")
        ' The report's form 10 file gets a line that is no record; the archive is packed again.
        Dim arc As String = UpPath & "/dh300012020.lzh"
        ' A folder left by an earlier run is removed first, so stale files cannot end up in the
        ' repacked archive.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath, "dh30damaged")
        If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        IO.Directory.CreateDirectory(dir)
        ' The lha process is waited on so the files are unpacked before one of them is changed.
        Process.Start(New ProcessStartInfo("lha", "xqiw=" & dir & " " & arc) With {.UseShellExecute = False}).WaitForExit()
        IO.File.AppendAllText(dir & "/HNK0100", "damaged" & vbCrLf)
        IO.File.Delete(arc)
        ' The command runs inside the folder and lists bare file names, so the entries carry no
        ' folder paths.
        Process.Start(New ProcessStartInfo("lha", "aq " & arc & " " & String.Join(" ", IO.Directory.GetFiles(dir).Select(Function(f) IO.Path.GetFileName(f)))) With {
            .UseShellExecute = False, .WorkingDirectory = dir}).WaitForExit()
        IO.Directory.Delete(dir, True)
        ' Emptying HENY11 makes the row checked at the end come only from this import.
        TestDb.Exec("DELETE FROM HENY11 WHERE TCD = 30")

        Dim p As New Browser
        p.Enter("pref30", 30, 0, 2020)
        p.Post("保険者処理")
        p.Post("データ入出力")
        p.Post("事業月報保険者")
        p.Post("Button4")
        p.Post("実行ボタン", Form("読込Ｆ101", "on"))
        p.Post("Button3")
        p.Post("Button3")
        RunImport(p)

        Assert.StartsWith("読込に失敗した報告データがあります。", Field(p, "MSG_STR"))
        ' Although the message reports a failure, the row for 001 is still written: the damaged
        ' line does not keep the file's valid record out.
        Assert.Equal("123|456", TestDb.Scalar("SELECT H0111 || '|' || H0121 FROM HENY11 WHERE NENDO = ? AND TCD = 30 AND HCD = 1", Y2020))
    End Sub

    <Fact>
    Public Sub Prefecture_imports_an_insurers_data_uploaded_as_a_zip()
        Seed()
        Dim b As New Browser
        b.Enter("ins30", 30, 1, 2020)
        OpenDataIO(b)
        b.Post("事業月報保険者", Form("出力先G", "出力先2"))
        b.Post("Button4")
        b.Post("Button3")                                     ' the insurer's data files, and their archive
        ' DWPATH is the archive's path with backslashes. Turning them into slashes lets
        ' GetDirectoryName find the folder where the HNK* files were written beside it.
        Dim folder As String = IO.Path.GetDirectoryName(Field(b, "DWPATH").Replace("\", "/"))
        Dim zip As New IO.MemoryStream
        ' leaveOpen True keeps the MemoryStream usable after the archive is disposed. Disposing is
        ' what finishes the zip, so ToArray is called only after the Using block.
        Using archive As New IO.Compression.ZipArchive(zip, IO.Compression.ZipArchiveMode.Create, True)
            For Each f As String In IO.Directory.GetFiles(folder, "HNK*")
                Using w As IO.Stream = archive.CreateEntry(IO.Path.GetFileName(f)).Open()
                    Dim data As Byte() = IO.File.ReadAllBytes(f)
                    w.Write(data, 0, data.Length)
                End Using
            Next
        End Using
        TestDb.Exec("DELETE FROM HENY11 WHERE TCD = 30")

        Dim p As New Browser
        p.Enter("pref30", 30, 0, 2020)
        p.Post("保険者処理")
        p.Post("データ入出力")
        ' The zip goes up through the prefecture's file box FileUp県 under an archive name, with no
        ' other form fields.
        p.Post("事業月報保険者", Nothing, "FileUp県", "dh300012020.zip", zip.ToArray)
        p.Post("Button4")                                     ' はい → NET読選H
        ' 有 shows the uploaded zip was taken as the insurer's archive just as an lzh would be.
        Assert.Equal("有", Field(p, "圧縮有無101"))
        p.Post("実行ボタン", Form("読込Ｆ101", "on"))
        p.Post("Button3")                                     ' unpack from the upload folder and check
        p.Post("Button3")
        RunImport(p)
        Assert.Equal("123|456", TestDb.Scalar("SELECT H0111 || '|' || H0121 FROM HENY11 WHERE NENDO = ? AND TCD = 30 AND HCD = 1", Y2020))
    End Sub

    <Fact>
    Public Sub Network_report_refuses_the_file_of_another_insurer()
        Seed()
        Dim b As Browser = Export("出力先2")
        ' Body holds the archive downloaded through 出力先2. Its contents belong to insurer 001.
        Dim lzh As Byte() = b.Body
        TestDb.Exec("INSERT INTO 状況F (NENDO, TCD, HCD, DIV, ﾌﾛｯﾋﾟｨF) VALUES (?, 30, 2, 'H', 1)", Y2020)   ' 002 has its own data done

        Dim c As New Browser
        c.Enter("ins30", 30, 1, 2020)
        OpenDataIO(c)
        ' The file is posted under insurer 002's name, so its name and contents disagree. The page
        ' refuses it and copies nothing to UpPath.
        c.Post("報告ボタン", Nothing, "FileUp市", "dh300022020.lzh", lzh)
        Assert.Equal("正しい報告ファイルを選択して下さい。", Field(c, "MSG_STR"))
        Assert.False(IO.File.Exists(UpPath & "/dh300022020.lzh"))
    End Sub

    <Fact>
    Public Sub Import_refuses_an_archive_of_another_year_by_its_name_and_by_its_contents()
        Seed()
        Dim b As Browser = Export("出力先2")
        Assert.Equal("application/octet-stream", b.ContentType)
        Dim lzh As Byte() = b.Body
        ' LHA headers keep entry names uncompressed, so the ASCII text shows the HNK0100 entry.
        Assert.Contains("HNK0100", Encoding.ASCII.GetString(lzh))

        Dim c As New Browser
        ' The second session runs for 2021, while the archive holds 2020 data.
        c.Enter("ins30", 30, 1, 2021)
        OpenDataIO(c)
        ' A name that ends in 2020 is refused before anything is unpacked.
        c.Post("事業月報保険者", Form("入出G", "入出2"), "FileUp市", "dh300012020.lzh", lzh)
        c.Post("Button4")                                     ' NET読選H
        Assert.Equal("データ入力：年度違い", Field(c, "MSG_STR"))

        c.Post("中断ボタン")
        ' Renamed to 2021, the archive passes the name check. Its contents are checked only after
        ' the unpack step.
        c.Post("事業月報保険者", Form("入出G", "入出2"), "FileUp市", "dh300012021.lzh", lzh)
        c.Post("Button4")
        c.Post("実行ボタン", Form("読込Ｆ101", "on"))
        c.Post("Button3")
        Assert.Equal("読込みデータの「年度」又は「都道府県番号」が違います。確認して下さい。", Field(c, "MSG_STR"))
        ' 処理 is cleared, so no import follows the refusal.
        Assert.Equal("", Field(c, "処理"))
        ' No row of any year but 2020 reached HENY11.
        Assert.Equal(0, CInt(TestDb.Scalar("SELECT COUNT(*) FROM HENY11 WHERE TCD = 30 AND NENDO <> ?", Y2020)))
    End Sub

    <Fact>
    Public Sub Prefecture_output_holds_the_data_of_the_insurers_it_picks()
        Seed()
        Dim p As New Browser
        p.Enter("pref30", 30, 0, 2020)
        p.Post("データ出力")                                   ' HFDMENU2
        p.Post("実行ボタン")                                   ' 報告選択HF
        Assert.Equal("001", Field(p, "HCD101"))
        ' Ticking H_FPD101 picks insurer 001, the first row of the list.
        p.Post("実行ボタン", Form("H_FPD101", "on"))            ' back to HFDMENU2, 処理 = 出力処理
        p.Post("Button3")
        Assert.Equal("ダウンロード", Field(p, "処理"))
        p.Post("Button3")
        Assert.Equal("application/octet-stream", p.ContentType)
        Dim names As String = Encoding.ASCII.GetString(p.Body)
        ' "-lh" is how LHA headers mark their method, so the body is an LHA archive, and both
        ' entry names appear in it.
        Assert.Contains("-lh", names)
        Assert.Contains("HNK0100", names)
        Assert.Contains("HNK0010", names)
    End Sub

    <Fact>
    Public Sub Csv_of_a_form_holds_the_insurers_row()
        Seed()
        Dim b As New Browser
        b.Enter("ins30", 30, 1, 2020)
        ' Posting the radio with itself as __EVENTTARGET does what its AutoPostBack would, putting
        ' HMENU1 into CSV mode.
        b.Post("", Form("処理G", "処理5", "__EVENTTARGET", "処理5"))   ' 処理5: CSV
        b.Post("様1000")                                      ' 処理 = 出力処理
        b.Post("Button3")
        b.Post("Button3")
        ' Code page 932 is Shift_JIS. Splitting on LF alone leaves a CR at each line end, which
        ' the StartsWith checks do not mind.
        Dim lines() As String = Encoding.GetEncoding(932).GetString(b.Body).Split(CChar(vbLf))
        Assert.StartsWith("""年度"",""保険者番号"",""保険者名"",""H0111"",""H0112"",""H0113"",""H0121""", lines(0))
        ' The year is written as 令和02年度 with two digits, and HCD is padded to three unquoted
        ' digits, 1 becoming 001. H0112 and H0113, which were never seeded, come out as 0.
        Assert.StartsWith("""令和02年度"",001,""一市"",123,0,0,456,", lines(1))
    End Sub

    <Fact>
    Public Sub Csv_of_an_annex_holds_the_insurers_row_from_the_prefecture_menu()
        Seed()
        TestDb.Exec("INSERT INTO HENY09F11 (NENDO, TCD, HCD, DIV, H0011) VALUES (?, 30, 1, 1, 11)", Y2020)
        TestDb.Exec("INSERT INTO HENY09F12 (NENDO, TCD, HCD, DIV, H0151) VALUES (?, 30, 1, 1, 5)", Y2020)
        Dim p As New Browser
        p.Enter("pref30", 30, 0, 2020)
        p.Post("保険者処理")                                   ' HMENU2
        ' Choosing HCD 001 by postback makes HMENU2 work on that insurer.
        p.Post("", Form("HCD", "001", "__EVENTTARGET", "HCD"))
        p.Post("", Form("処理G", "処理5", "__EVENTTARGET", "処理5"))
        p.Post("様0801F")                                     ' 8-1 附表: print work, 処理 = 出力処理
        p.Post("Button3")
        p.Post("Button3")
        Dim lines() As String = Encoding.GetEncoding(932).GetString(p.Body).Split(CChar(vbLf))
        ' Columns are found by their header, so the test does not depend on column order.
        Dim head As List(Of String) = lines(0).Split(","c).ToList
        Dim row() As String = lines(1).Split(","c)
        Assert.Equal("001", row(head.IndexOf("""保険者番号""")))
        ' The H0011 value seeded in HENY09F11 appears under the header H1011.
        Assert.Equal("11", row(head.IndexOf("""H1011""")))
        ' H0151 is written with four decimals, so 5 becomes 5.0000.
        Assert.Equal("5.0000", row(head.IndexOf("""H0151""")))
    End Sub

    <Fact>
    Public Sub Csv_of_grant_form_3_4_writes_a_row_whose_text_fields_are_null()
        Seed()
        TestDb.Exec("DELETE FROM HENK03 WHERE TCD = 30")
        TestDb.Exec("INSERT INTO 保険者マスタ (TCD, HCD, DIV, HNM) VALUES (30, 401, 1, ?)", "四市")
        TestDb.Exec("INSERT INTO 報告マスタ (TCD, HCD) VALUES (30, 401)")
        TestDb.Exec("INSERT INTO 状況F (NENDO, TCD, HCD, DIV, ﾌﾛｯﾋﾟｨF) VALUES (?, 30, 401, 'H', 1)", Y2020)
        ' H0002 is NULL, and the row must still be written.
        TestDb.Exec("INSERT INTO HENK03 (NENDO, TCD, HCD, DIV, H0011, H0002) VALUES (?, 30, 401, 1, 5, NULL)", Y2020)
        Dim b As New Browser
        b.Enter("ins30", 30, 401, 2020)
        b.Post("", Form("処理G", "処理5", "__EVENTTARGET", "処理5"))
        b.Post("交0304")
        b.Post("Button3")
        b.Post("Button3")
        Dim lines() As String = Encoding.GetEncoding(932).GetString(b.Body).Split(CChar(vbLf))
        ' HCD 401 needs no padding, and the NULL text fields do not stop the row: it still opens
        ' with the year, the number, the name and 5.
        Assert.StartsWith("""令和02年度"",401,""四市"",5,", lines(1))
    End Sub
End Class
