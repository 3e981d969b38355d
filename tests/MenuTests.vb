Imports System.Text.RegularExpressions

''' <summary>Jobs of the menus, run from the portal stand-in against the running program.</summary>
Public Class MenuTests

    <Fact>
    Public Sub Prefecture_user_enters_HMENU3_with_the_year_and_prefecture_given()
        TestDb.Exec("DELETE FROM 都道府県ﾏｽﾀ WHERE TCD = 45")
        TestDb.Exec("INSERT INTO 都道府県ﾏｽﾀ (TCD, TNM) VALUES (45, ?)", "宮崎県")
        Dim b As New Browser
        ' The arguments are user id, TCD, HCD and year. An HCD of 0 sends a prefecture user to
        ' HMENU3.
        b.Enter("pref45", 45, 0, 2020)
        Assert.EndsWith("/HMENU3.aspx", b.Url.AbsolutePath)
        ' 2020 is shown as 令和 2年度.
        Assert.Contains("令和 2年度", b.Html)
        Assert.Contains("value=""45""", b.Html)
        Assert.Contains("宮崎県", b.Html)
    End Sub

    <Fact>
    Public Sub Insurer_enters_HMENU1_and_a_form_button_in_mode_2_opens_its_screen()
        Insurer(44, 344, "福岡県", "試験組合44")
        ' Emptying HENY111 first means the count of one at the end can only come from the menu.
        TestDb.Exec("DELETE FROM HENY111 WHERE TCD = 44")
        Dim b As New Browser
        b.Enter("ins44", 44, 344, 2020)
        Assert.EndsWith("/HMENU1.aspx", Page(b))
        Assert.Equal("令和 2年度", Value(b, "NENDO"))
        Assert.Equal("福岡県", Value(b, "TNM"))
        Assert.Equal("344", Value(b, "HCD"))

        ' Mode 2 is input, in which a form button opens its entry screen.
        Mode(b, 2)
        b.Post("様1001")
        Assert.EndsWith("/H1001画.aspx", Page(b))
        ' The menu made the screen's row for the insurer of the session before opening it.
        Assert.Equal(1, CInt(TestDb.Scalar("SELECT COUNT(*) FROM HENY111 WHERE NENDO = '2020/01/01' AND TCD = 44 AND HCD = 344")))
    End Sub

    <Fact>
    Public Sub Insurer_number_box_keeps_the_insurer_on_a_number_that_is_not_whole()
        Insurer(44, 344, "福岡県", "試験組合44")
        Dim b As New Browser
        b.Enter("ins44", 44, 344, 2020)
        ' The text box is posted with itself as __EVENTTARGET, as its AutoPostBack would, carrying
        ' a fractional number.
        b.Post("", New Dictionary(Of String, String) From {{"HCD", "344.6"}, {"__EVENTTARGET", "HCD"}})
        Assert.Equal("344", Value(b, "HCD"))                   ' not 345, another insurer
    End Sub

    <Fact>
    Public Sub Prefecture_user_reaches_HMENU2_for_an_insurer_and_its_screens_return_there()
        Insurer(41, 341, "試験県41", "試験組合41")
        TestDb.Exec("DELETE FROM HENY111 WHERE TCD = 41")
        Dim b As New Browser
        b.Enter("pref41", 41, 0, 2020)
        b.Post("保険者処理")
        Assert.EndsWith("/HMENU2.aspx", Page(b))
        ' Choosing HCD 341 by postback makes HMENU2 work on that insurer.
        b.Post("", New Dictionary(Of String, String) From {{"HCD", "341"}, {"__EVENTTARGET", "HCD"}})
        Assert.Contains("__doPostBack", Tag(b, "SEL_036"))      ' print ticks post back, form 11 and after too
        Mode(b, 2)
        b.Post("様1001")
        Assert.EndsWith("/H1001画.aspx", Page(b))
        Assert.Equal(1, CInt(TestDb.Scalar("SELECT COUNT(*) FROM HENY111 WHERE NENDO = '2020/01/01' AND TCD = 41 AND HCD = 341")))
        ' 戻る comes back to HMENU2 with the insurer still chosen and mode 2 still checked.
        b.Post("戻るボタン")
        Assert.EndsWith("/HMENU2.aspx", Page(b))
        Assert.Equal("341", Value(b, "HCD"))
        Assert.Contains("id=""処理2"" type=""radio"" name=""処理G"" value=""処理2"" checked=""checked""", b.Html)

        ' 終了 from HMENU2 goes up to HMENU3, not out of the program.
        b.Post("終了")
        Assert.EndsWith("/HMENU3.aspx", Page(b))
    End Sub

    <Fact>
    Public Sub Check_confirmed_from_HMENU2_completes_the_insurer()
        Insurer(41, 341, "試験県41", "試験組合41")
        Dim b As New Browser
        b.Enter("pref41", 41, 0, 2020)
        b.Post("保険者処理")
        b.Post("", New Dictionary(Of String, String) From {{"HCD", "341"}, {"__EVENTTARGET", "HCD"}})
        TestDb.Exec("UPDATE 状況F SET ﾁｪｯｸF = 1, ﾌﾛｯﾋﾟｨF = 0, 完了F = 0 WHERE TCD = 41 AND HCD = 341 AND DIV = 'H'")   ' input done
        Mode(b, 3)
        b.Post("一括処理")
        ' While the page still holds Timer1, the test waits half a second and posts the timer's
        ' event, up to 120 times, about a minute in all.
        For i As Integer = 1 To 120                             ' HCHECK's timer until the result page
            If Not b.Html.Contains("id=""Timer1""") Then Exit For
            Threading.Thread.Sleep(500)
            b.Post("", New Dictionary(Of String, String) From {{"__EVENTTARGET", "Timer1"}})
        Next
        Assert.EndsWith("/HJERR様.aspx", Page(b))
        b.Post("次へ")
        Assert.EndsWith("/HSCK1.aspx", Page(b))
        ' Leaving HSCK1 with チェック完了 ticked is what sets ﾌﾛｯﾋﾟｨF and 完了F.
        b.Post("終了", New Dictionary(Of String, String) From {{"チェック完了", "on"}})
        Assert.EndsWith("/HMENU2.aspx", Page(b))
        ' Joining the two flags with a comma checks both with one scalar: "1,1".
        Assert.Equal("1,1", TestDb.Scalar("SELECT ﾌﾛｯﾋﾟｨF || ',' || 完了F FROM 状況F WHERE TCD = 41 AND HCD = 341 AND DIV = 'H'"))
    End Sub

    <Fact>
    Public Sub Exit_returns_to_the_portal_with_the_cookie_kept()
        Insurer(44, 344, "福岡県", "試験組合44")
        Dim b As New Browser
        b.Enter("ins44", 44, 344, 2020)
        b.Post("終了")
        Assert.EndsWith("/KLKYO/KLMENU.aspx", Page(b))
        ' The portal fills its form back from klparam.
        Assert.Contains("name=""k0"" value=""ins44""", b.Html)
        ' k2 holds the HCD and k4 the year the session was entered with.
        Assert.Contains("name=""k2"" value=""344""", b.Html)
        Assert.Contains("name=""k4"" value=""2020""", b.Html)
    End Sub

    <Fact>
    Public Sub Form_buttons_open_by_mode_and_by_the_data_present()
        Insurer(42, 342, "試験県42", "試験組合42")
        TestDb.Exec("DELETE FROM HENY051 WHERE TCD = 42")
        TestDb.Exec("DELETE FROM HENY06 WHERE TCD = 42")
        ' There is a HENY051 row for 342 and no HENY06 row. So 有無Y04 reads 有 and 有無Y05 reads 無,
        ' and in print mode 様04 opens while 様05 and its tick stay disabled.
        TestDb.Exec("INSERT INTO HENY051 (NENDO, TCD, HCD, DIV) VALUES ('2020/01/01', 42, 342, 0)")
        TestDb.Exec("DELETE FROM HENY111 WHERE TCD = 42")
        TestDb.Exec("INSERT INTO HENY111 (NENDO, TCD, HCD, DIV) VALUES ('2020/01/01', 42, 342, 0)")
        Dim b As New Browser
        b.Enter("ins42", 42, 342, 2020)
        Assert.Equal("有", Label(b, "有無Y04"))
        Assert.Equal("無", Label(b, "有無Y05"))

        Mode(b, 1)                                              ' aggregation: its five forms only
        ' In aggregation mode 様04 is closed, though its data exists.
        Assert.True(Enabled(b, "様02") And Enabled(b, "様0703") And Enabled(b, "一括処理"))
        Assert.False(Enabled(b, "様04"))
        Mode(b, 2)                                              ' input: every form
        Assert.True(Enabled(b, "様04") And Enabled(b, "様05"))
        Assert.False(Enabled(b, "一括処理"))
        Mode(b, 4)                                              ' print: forms with data, and their ticks
        Assert.True(Enabled(b, "様04") And Enabled(b, "SEL_002"))
        Assert.False(Enabled(b, "様05") Or Enabled(b, "SEL_003"))
        b.Post("様04")
        ' In print mode the form button opens HPRINT in a new window through script instead of
        ' moving the page.
        Assert.Contains("window.open('HPRINT.aspx?P=H'", b.Html)
        ' A tick posts back at once, on the boxes of form 10-1 and after too, and names the bulk button for the selection.
        Assert.Contains("__doPostBack", Tag(b, "SEL_034"))
        b.Post("", New Dictionary(Of String, String) From {{"SEL_034", "on"}, {"__EVENTTARGET", "SEL_034"}})
        Assert.Equal("選択処理", Value(b, "一括処理"))
    End Sub

    <Fact>
    Public Sub System_lock_of_the_year_closes_aggregation_and_business_names()
        Insurer(43, 343, "試験県43", "試験組合43")
        TestDb.Exec("DELETE FROM KLUSER WHERE ID IN ('lock43', 'old43')")
        TestDb.Exec("DELETE FROM KLSYSLOCK WHERE TCD = 43")
        ' The KLUSER rows tie each id to an HCD. Insurer 343 is locked for 2020 and 342 only for
        ' 2019.
        TestDb.Exec("INSERT INTO KLUSER (HCD, ID) VALUES (343, 'lock43'), (342, 'old43')")
        TestDb.Exec("INSERT INTO KLSYSLOCK (TCD, HCD, SELNETIX, SELNETIX_YM) VALUES (43, 343, 1, '2020'), (43, 342, 1, '2019')")

        Dim b As New Browser
        b.Enter("lock43", 43, 343, 2020, "1")
        Assert.DoesNotContain("name=""事業名設定""", b.Html)
        Mode(b, 1)
        ' The lock disables both the form and the bulk button in aggregation mode.
        Assert.False(Enabled(b, "様02") Or Enabled(b, "一括処理"))
        Mode(b, 2)                                              ' screens still open, to look at
        Assert.True(Enabled(b, "様02"))

        ' A lock of an earlier year leaves this year open.
        b = New Browser
        ' old43 is tied to 342 in KLUSER. The lock is found through that HCD and covers 2019 only,
        ' so 2020 stays open even though 343 itself is locked for that year.
        b.Enter("old43", 43, 343, 2020, "1")
        Mode(b, 1)
        Assert.True(Enabled(b, "様02") And Enabled(b, "事業名設定"))
    End Sub

    <Fact>
    Public Sub Csv_of_a_form_is_written_and_downloaded_through_the_hidden_button()
        Dim b As Browser = Form04Csv()
        ' Form04Csv leaves the page waiting in 出力処理, the state in which the script would click
        ' Button3.
        Assert.Equal("出力処理", Value(b, "処理"))
        b.Post("Button3")                                       ' the page's script clicks it: write the file
        Assert.Equal("ダウンロード", Value(b, "処理"))
        b.Post("Button3")                                       ' and again: send it
        Assert.Equal("application/octet-stream", b.ContentType)
        ' shift_jis is the same encoding as code page 932.
        Dim csv As String = Text.Encoding.GetEncoding("shift_jis").GetString(b.Body)
        Assert.StartsWith("""年度"",""保険者番号"",""保険者名""", csv)
        Assert.Contains("342", csv)
    End Sub

    <Fact>
    Public Sub Csv_download_of_a_file_gone_from_the_work_folder_tells_the_user()
        Dim b As Browser = Form04Csv()
        b.Post("Button3")                                       ' writes the file
        IO.File.Delete(Value(b, "DWPATH").Replace("\", "/"))   ' the work folder was cleared meanwhile
        b.Post("Button3")
        ' Instead of the file, the page comes back as HTML with a message.
        Assert.Equal("text/html", b.ContentType)
        Assert.Contains("ファイルをダウンロードできませんでした。", b.Html)
    End Sub

    <Fact>
    Public Sub Business_names_are_saved_for_the_chosen_annex_form()
        ' Here the insurer number equals the prefecture number, 43/43.
        Insurer(43, 43, "試験県43", "試験市43")
        TestDb.Exec("DELETE FROM HENY09F11 WHERE TCD = 43")
        TestDb.Exec("DELETE FROM 地単名称ﾏｽﾀ WHERE CD = '439901'")
        ' The name master and the 2020 row of 附表事業名 must both hold CD 439901 for the page to offer
        ' it.
        TestDb.Exec("INSERT INTO 地単名称ﾏｽﾀ (CD, 事業名) VALUES ('439901', '試験事業43')")
        TestDb.Exec("DELETE FROM 附表事業名 WHERE CD = '439901'")
        TestDb.Exec("INSERT INTO 附表事業名 (NENDO, 調整率, 区分, CD, 中名称, 小CD, 市組区分) VALUES ('2020/01/01', 0.95, 1, '439901', '試験', '01', 0)")
        Dim b As New Browser
        b.Enter("ins43", 43, 43, 2020)
        b.Post("事業名設定")
        Assert.EndsWith("/附表設定H.aspx", Page(b))
        b.Post("", New Dictionary(Of String, String) From {{"様式名", "0801F"}, {"__EVENTTARGET", "様式名"}})
        Assert.Equal("一般分", Value(b, "被保区分"))
        ' The business code 4399 and the 調整率 code 01 are saved together as H0001 = 439901.
        b.Post("実行", New Dictionary(Of String, String) From {{"事業名1_01", "4399"}, {"調整率1_01", "01"}})
        Assert.Equal("439901", TestDb.Scalar("SELECT H0001 FROM HENY09F11 WHERE NENDO = '2020/01/01' AND TCD = 43 AND HCD = 43 AND DIV = 1"))
        ' The page comes back with the form and the saved row chosen.
        Assert.Matches("<option selected=""selected"" value=""01"">", b.Html)
        b.Post("終了")
        Assert.EndsWith("/HMENU1.aspx", Page(b))
    End Sub

    <Fact>
    Public Sub Annex_form_rows_after_a_row_without_business_name_still_load()
        Insurer(42, 42, "試験県42", "試験市42")
        TestDb.Exec("DELETE FROM HENY09F11 WHERE TCD = 42")
        TestDb.Exec("DELETE FROM 地単名称ﾏｽﾀ WHERE CD = '429901'")
        TestDb.Exec("INSERT INTO 地単名称ﾏｽﾀ (CD, 事業名) VALUES ('429901', '試験事業42')")
        TestDb.Exec("DELETE FROM 附表事業名 WHERE CD = '429901'")
        TestDb.Exec("INSERT INTO 附表事業名 (NENDO, 調整率, 区分, CD, 中名称, 小CD, 市組区分) VALUES ('2020/01/01', 0.95, 1, '429901', '試験', '01', 0)")
        ' Row 1 has no business name stored (NULL); row 2 has one.
        TestDb.Exec("INSERT INTO HENY09F11 (NENDO, TCD, HCD, DIV, H0001) VALUES ('2020/01/01', 42, 42, 1, NULL), ('2020/01/01', 42, 42, 2, '429901')")
        Dim b As New Browser
        b.Enter("ins42", 42, 42, 2020)
        b.Post("事業名設定")
        b.Post("", New Dictionary(Of String, String) From {{"様式名", "0801F"}, {"__EVENTTARGET", "様式名"}})
        ' Singleline lets .*? cross lines, and the lazy match stops at this select's own closing
        ' tag.
        Dim row2 As String = Regex.Match(b.Html, "<select name=""事業名1_02"".*?</select>", RegexOptions.Singleline).Value
        ' 4299 is the first four digits of 429901, so row 2 loaded its stored name.
        Assert.Contains("<option selected=""selected"" value=""4299"">", row2)
    End Sub

    Private Shared Sub Insurer(ByVal tcd As Integer, ByVal hcd As Integer, ByVal tnm As String, ByVal hnm As String)
        ' Each master row is deleted before it is inserted, so the helper can run again and only
        ' touches this prefecture and insurer.
        TestDb.Exec("DELETE FROM 都道府県ﾏｽﾀ WHERE TCD = ?", tcd)
        TestDb.Exec("INSERT INTO 都道府県ﾏｽﾀ (TCD, TNM) VALUES (?, ?)", tcd, tnm)
        TestDb.Exec("DELETE FROM 保険者マスタ WHERE TCD = ? AND HCD = ?", tcd, hcd)
        TestDb.Exec("INSERT INTO 保険者マスタ (TCD, HCD, SEL, TNM, HNM) VALUES (?, ?, 0, ?, ?)", tcd, hcd, tnm, hnm)
    End Sub

    ''' <summary>Insurer 42/342, 2020: HMENU1 in mode 5 (CSV), 様04 pressed.</summary>
    Private Shared Function Form04Csv() As Browser
        Insurer(42, 342, "試験県42", "試験組合42")
        TestDb.Exec("DELETE FROM HENY051 WHERE TCD = 42")
        TestDb.Exec("INSERT INTO HENY051 (NENDO, TCD, HCD, DIV) VALUES ('2020/01/01', 42, 342, 0)")
        Dim b As New Browser
        b.Enter("ins42", 42, 342, 2020)
        Mode(b, 5)
        b.Post("様04")
        Return b
    End Function

    Private Shared Function Page(ByVal b As Browser) As String
        Return Uri.UnescapeDataString(b.Url.AbsolutePath)
    End Function

    ''' <summary>Clicks a 処理 radio button (AutoPostBack).</summary>
    Private Shared Sub Mode(ByVal b As Browser, ByVal n As Integer)
        ' Posting the radio as its own __EVENTTARGET does what its AutoPostBack would.
        b.Post("", New Dictionary(Of String, String) From {{"処理G", "処理" & n}, {"__EVENTTARGET", "処理" & n}})
    End Sub

    Private Shared Function Tag(ByVal b As Browser, ByVal name As String) As String
        ' The \b before name keeps a longer attribute ending in name from matching. The first
        ' matching tag is returned, or an empty string if none matches.
        Return Regex.Match(b.Html, "<input\b[^>]*\bname=""" & name & """[^>]*>").Value
    End Function

    Private Shared Function Enabled(ByVal b As Browser, ByVal name As String) As Boolean
        ' An absent tag counts as disabled, and so does any tag whose text contains "disabled".
        Return Tag(b, name) <> "" AndAlso Not Tag(b, name).Contains("disabled")
    End Function

    Private Shared Function Value(ByVal b As Browser, ByVal name As String) As String
        ' The value attribute of the tag Tag found, HTML-decoded. It is empty when the tag or the
        ' attribute is missing.
        Return Net.WebUtility.HtmlDecode(Regex.Match(Tag(b, name), "\bvalue=""([^""]*)""").Groups(1).Value)
    End Function

    Private Shared Function Label(ByVal b As Browser, ByVal id As String) As String
        ' The span's text is read only when it holds no nested tags; otherwise the result is
        ' empty.
        Return Regex.Match(b.Html, "<span id=""" & id & """[^>]*>([^<]*)</span>").Groups(1).Value
    End Function
End Class
