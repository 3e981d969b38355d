''' <summary>
''' Input screens of the forms 01–07 family (H01画1 … H0703Z画, H01公画, H07B公画), opened from the
''' menus as a user would: save (UPDCHK lock + ClsKousin in one transaction), check (ClsCheck → HJERR),
''' back (status or cancel). Prefectures 1–4 only.
''' </summary>
Public Class ScreensATests
    ''' <summary>
    ''' Year is the year chosen at the portal; Nendo is the same year as the date key of every row.
    ''' </summary>
    Private Const Year As Integer = 2020
    Private Const Nendo As String = "2020/01/01"

    ''' <summary>Prefecture and insurer masters, and no form rows or status left from an earlier run.</summary>
    Private Shared Sub Prepare(ByVal tcd As Integer, ByVal hcd As Integer, ByVal ParamArray tables() As String)
        TestDb.Exec("DELETE FROM 都道府県ﾏｽﾀ WHERE TCD = ?", tcd)
        TestDb.Exec("INSERT INTO 都道府県ﾏｽﾀ (TCD, TNM) VALUES (?, ?)", tcd, "県" & tcd)
        TestDb.Exec("DELETE FROM 保険者マスタ WHERE TCD = ? AND HCD = ?", tcd, hcd)
        TestDb.Exec("INSERT INTO 保険者マスタ (TCD, HCD, DIV, HNM) VALUES (?, ?, ?, ?)", tcd, hcd, If(hcd < 300, 1, 2), "保険者" & hcd)
        ' Besides the named tables, 変更有無表 and 状況F are always cleared for the pair. Back reads and
        ' writes these tables, so leftovers would change whether a row is kept and what status is
        ' marked.
        For Each t As String In tables.Concat({"変更有無表", "状況F"})
            TestDb.Exec("DELETE FROM " & t & " WHERE TCD = ? AND HCD = ?", tcd, hcd)
        Next
    End Sub

    ''' <summary>Portal → HMENU1 → 処理2 (入力/更新) → form button.</summary>
    Private Shared Function OpenForm(ByVal user As String, ByVal tcd As Integer, ByVal hcd As Integer, ByVal button As String) As Browser
        Dim b As New Browser
        b.Enter(user, tcd, hcd, Year)
        ' This plays the AutoPostBack of the 処理2 radio so the menu shows the input buttons; the
        ' next post clicks the form's button.
        b.Post("", New Dictionary(Of String, String) From {{"__EVENTTARGET", "処理2"}, {"処理G", "処理2"}})
        b.Post(button)
        Return b
    End Function

    Private Shared Function Page(ByVal b As Browser) As String
        ' Unescaping turns the percent-encoded path back into the Japanese page name, so asserts
        ' can compare against names such as /H01画2.aspx.
        Return Uri.UnescapeDataString(b.Url.AbsolutePath)
    End Function

    Private Shared Function Val(ByVal sql As String, ByVal tcd As Integer, ByVal hcd As Integer) As Decimal
        ' The caller's SQL must end at its FROM clause, because the year, prefecture and insurer
        ' filter is appended here.
        Return CDec(TestDb.Scalar(sql & " WHERE NENDO = ? AND TCD = ? AND HCD = ?", CDate(Nendo), tcd, hcd))
    End Function

    <Fact>
    Public Sub Form1_save_recalculates_HENY01_against_form_12()
        Prepare(1, 301, "HENY01", "HENY13")
        ' HENY13.H0062 = 4 feeds the refund amount: 10 − 4 gives the 6 expected below.
        TestDb.Exec("INSERT INTO HENY13 (NENDO, TCD, HCD, DIV, H0062) VALUES (?, 1, 301, 0, 4)", CDate(Nendo))
        Dim b As Browser = OpenForm("sa1", 1, 301, "様0100")
        ' Button 様0100 leads to the H01画2 screen.
        Assert.Equal("/H01画2.aspx", Page(b))

        b.Post("登録ボタン", New Dictionary(Of String, String) From {{"H0092", "10"}})

        Assert.Contains("入力したデータを登録しました。", b.Html)
        Assert.Equal(10D, Val("SELECT H0082 FROM HENY01", 1, 301))     ' the 概算額 added up
        Assert.Equal(6D, Val("SELECT H0095 FROM HENY01", 1, 301))      ' 還付額: 10 − HENY13.H0062
    End Sub

    <Fact>
    Public Sub Form2_save_recalculates_the_year_totals_and_back_marks_the_screen_done()
        Prepare(2, 301, "HENY02")
        Dim b As Browser = OpenForm("sa2", 2, 301, "様02")
        Assert.Equal("/H02画.aspx", Page(b))

        b.Post("登録ボタン", New Dictionary(Of String, String) From {{"H0011", "120"}, {"H0021", "240"}})
        ' The two months add up to 120 + 240 = 360.
        Assert.Equal(360D, Val("SELECT H0131 FROM HENY02", 2, 301))    ' sum of the months
        ' The average divides the 360 total by 12 months, giving 30.
        Assert.Equal(30D, Val("SELECT H0141 FROM HENY02", 2, 301))     ' monthly average
        ' The recalculated total is also written back into the page.
        Assert.Contains("value=""360""", b.Html)

        b.Post("戻るボタン")
        Assert.Equal("/HMENU1.aspx", Page(b))
        ' Back after a save sets 画面F to 1 in 状況F for this insurer.
        Assert.Equal(1D, CDec(TestDb.Scalar("SELECT 画面F FROM 状況F WHERE NENDO = ? AND TCD = 2 AND HCD = 301", CDate(Nendo))))
        ' The saved row is kept by back, not dropped.
        Assert.Equal(1L, CLng(TestDb.Scalar("SELECT count(*) FROM HENY02 WHERE NENDO = ? AND TCD = 2 AND HCD = 301", CDate(Nendo))))
    End Sub

    <Fact>
    Public Sub Form7A_save_recalculates_the_case_totals()
        Prepare(3, 1, "HENY08001", "HENY08002", "HENY08003")
        Dim b As Browser = OpenForm("sa3", 3, 1, "様070A")
        Assert.Equal("/H07画.aspx", Page(b))

        ' The two entries add up to 3 + 4 = 7 in H1204.
        b.Post("登録ボタン", New Dictionary(Of String, String) From {{"H104401", "3"}, {"H104402", "4"}})

        Assert.Contains("入力したデータを登録しました。", b.Html)
        Assert.Equal(7D, Val("SELECT H1204 FROM HENY08001", 3, 1))     ' H104401 + … + H104415
    End Sub

    <Fact>
    Public Sub Form7A_takes_over_a_business_name_with_an_apostrophe_from_annex_8_3()
        Prepare(3, 2, "HENY09F31", "HENY08001", "HENY08002", "HENY08003")
        ' The annex 8-3 row's name includes an apostrophe and is passed as a parameter.
        TestDb.Exec("INSERT INTO HENY09F31 (NENDO, TCD, HCD, DIV, H0001, H0010, H0011) VALUES (?, 3, 2, 1, '330303', ?, 300)", CDate(Nendo), "O'Hara医院")

        Dim b As Browser = OpenForm("sa12", 3, 2, "様070A")

        Assert.Equal("/H07画.aspx", Page(b))
        ' No save is posted, so the name is carried into HENY08002 just by opening the screen.
        Assert.Equal("O'Hara医院", TestDb.Scalar("SELECT H304001 FROM HENY08002 WHERE NENDO = ? AND TCD = 3 AND HCD = 2", CDate(Nendo)))
    End Sub

    <Fact>
    Public Sub Prefecture_form7B_save_carries_the_total_into_form1_and_back_returns_to_HMENU3()
        Prepare(4, 999, "HENY08002公", "HENY01公")
        TestDb.Exec("INSERT INTO HENY08002公 (NENDO, TCD, HCD, DIV) VALUES (?, 4, 999, 0)", CDate(Nendo))
        TestDb.Exec("INSERT INTO HENY01公 (NENDO, TCD, HCD, DIV) VALUES (?, 4, 999, 0)", CDate(Nendo))
        Dim b As New Browser
        ' Prefecture users enter with insurer 0 and use process 3 (HMENU3), while their rows are
        ' stored under HCD 999.
        b.Enter("sa4", 4, 0, Year)
        b.Post("", New Dictionary(Of String, String) From {{"__EVENTTARGET", "処理3"}, {"処理G", "処理3"}})
        b.Post("様070B")
        Assert.Equal("/H07B公画.aspx", Page(b))

        b.Post("登録ボタン", New Dictionary(Of String, String) From {{"H5241", "10"}, {"H5252", "20"}})

        Assert.Equal(30D, Val("SELECT H5244 FROM HENY08002公", 4, 999))  ' H5241 + H5252
        Assert.Equal(30D, Val("SELECT H0063 FROM HENY01公", 4, 999))     ' H01公集2 takes it over
        b.Post("戻るボタン")
        Assert.Equal("/HMENU3.aspx", Page(b))
    End Sub

    <Fact>
    Public Sub Save_with_a_stale_stamp_changes_nothing()
        Prepare(2, 302, "HENY08031", "HENY08032", "HENY08031A")
        ' Both users open the same record before either saves, so both pages hold the same UPDCHK
        ' stamp.
        Dim first As Browser = OpenForm("sa5", 2, 302, "様0703")
        Dim second As Browser = OpenForm("sa6", 2, 302, "様0703")
        Assert.Equal("/H0703画.aspx", Page(second))

        first.Post("登録ボタン", New Dictionary(Of String, String) From {{"H104401", "5"}})
        ' The stamp is read after the first save, so the final assertion proves that the refused
        ' second save did not rewrite it.
        Dim stamp As Object = TestDb.Scalar("SELECT UPDCHK FROM HENY08031 WHERE NENDO = ? AND TCD = 2 AND HCD = 302", CDate(Nendo))
        second.Post("登録ボタン", New Dictionary(Of String, String) From {{"H104401", "9"}})

        Assert.Contains("他のユーザが処理しました。メニューに戻ってください。", second.Html)
        ' The value from the first save stays in place.
        Assert.Equal(5D, Val("SELECT H104401 FROM HENY08031", 2, 302))
        Assert.Equal(stamp, TestDb.Scalar("SELECT UPDCHK FROM HENY08031 WHERE NENDO = ? AND TCD = 2 AND HCD = 302", CDate(Nendo)))
    End Sub

    <Fact>
    Public Sub Form7_3_of_a_kumiai_carries_its_annex_rows_past_the_ninth_into_the_continuation_sheet()
        Prepare(4, 303, "HENY09F11", "HENY09F21", "HENY08031", "HENY08032", "HENY08031A")
        ' 様式８－１附表: one business; 様式８－２附表: ten, B01 … B10, of which the form holds nine and its 続紙 (HENY08031A) the tenth.
        TestDb.Exec("INSERT INTO HENY09F11 (NENDO, TCD, HCD, DIV, CHKKEY, H0001, H0010, H0011) VALUES (?, 4, 303, 1, ?, '110101', ?, 50)", CDate(Nendo), "202000000403001", "事業A")
        ' The generate_series call makes ten rows, with d running from 1 to 10 as the DIV. CHKKEY
        ' is the prefix followed by d, and H0001 is 'B' plus d padded to two digits; for example,
        ' d = 10 gives 'B10'.
        TestDb.Exec("INSERT INTO HENY09F21 (NENDO, TCD, HCD, DIV, CHKKEY, H0001, H0010, H0011) SELECT ?, 4, 303, d, ? || d, 'B' || lpad(d::text, 2, '0'), ?, 1 FROM generate_series(1, 10) d",
                    CDate(Nendo), "2020000004030", "事業B")

        Dim b As Browser = OpenForm("sa9", 4, 303, "様0703")

        Assert.Equal("/H0703画.aspx", Page(b))
        ' The one 8-1 business lands in the form's first slot.
        Assert.Equal("110101", TestDb.Scalar("SELECT H100101 FROM HENY08031 WHERE NENDO = ? AND TCD = 4 AND HCD = 303", CDate(Nendo)))
        ' The tenth 8-2 business, B10, does not fit in the form's nine slots and goes to the 続紙.
        Assert.Equal("B10", TestDb.Scalar("SELECT H200101 FROM HENY08031A WHERE NENDO = ? AND TCD = 4 AND HCD = 303", CDate(Nendo)))
    End Sub

    <Fact>
    Public Sub Form7_1_of_a_kumiai_carries_its_annex_rows_past_the_ninth_into_the_continuation_sheet()
        Prepare(4, 304, "HENY09F11", "HENY09F21", "HENY092F11", "HENY092F21", "HENY08011", "HENY08012", "HENY08011A")
        ' 様式８－２附表 (HENY092F21): ten businesses, B01 … B10, of which the form holds nine and its 続紙 (HENY08011A) the tenth.
        TestDb.Exec("INSERT INTO HENY092F21 (NENDO, TCD, HCD, DIV, CHKKEY, H0001, H0010, H0011) SELECT ?, 4, 304, d, ? || lpad(d::text, 2, '0'), 'B' || lpad(d::text, 2, '0'), ?, 1 FROM generate_series(1, 10) d",
                    CDate(Nendo), "2020000004304", "事業B")

        Dim b As Browser = OpenForm("sa10", 4, 304, "様0701")

        Assert.Equal("/H0701画.aspx", Page(b))
        Assert.Equal("B10", TestDb.Scalar("SELECT H200101 FROM HENY08011A WHERE NENDO = ? AND TCD = 4 AND HCD = 304", CDate(Nendo)))
    End Sub

    <Fact>
    Public Sub Form7_3_takes_over_a_business_name_with_an_apostrophe()
        Prepare(4, 305, "HENY09F11", "HENY09F21", "HENY101F11", "HENY08031", "HENY08032", "HENY08031A")
        TestDb.Exec("INSERT INTO HENY09F11 (NENDO, TCD, HCD, DIV, CHKKEY, H0001, H0010, H0011) VALUES (?, 4, 305, 1, ?, '110101', ?, 50)", CDate(Nendo), "202000000430501", "St. Mary's")

        Dim b As Browser = OpenForm("sa11", 4, 305, "様0703")

        Assert.Equal("/H0703画.aspx", Page(b))
        ' Opening 様0703 copies the 8-1 business name, apostrophe included, into H104001.
        Assert.Equal("St. Mary's", TestDb.Scalar("SELECT H104001 FROM HENY08031 WHERE NENDO = ? AND TCD = 4 AND HCD = 305", CDate(Nendo)))
    End Sub

    <Fact>
    Public Sub Back_without_saving_drops_the_new_row_unless_the_form_was_reported()
        Prepare(3, 302, "HENY051")
        ' Opening the screen creates a HENY051 row for the insurer.
        Dim b As Browser = OpenForm("sa7", 3, 302, "様04")
        Assert.Equal("/H04画.aspx", Page(b))
        b.Post("戻るボタン")
        Assert.Equal("/HMENU1.aspx", Page(b))
        ' Back without a save, while FLG02 is unset, deletes the row the screen created.
        Assert.Equal(0L, CLng(TestDb.Scalar("SELECT count(*) FROM HENY051 WHERE TCD = 3 AND HCD = 302")))

        ' Reopening the screen creates the row again.
        b = OpenForm("sa7", 3, 302, "様04")
        ' FLG02 is set while the screen is open, so back finds the form reported.
        TestDb.Exec("UPDATE 変更有無表 SET FLG02 = 1 WHERE TCD = 3 AND HCD = 302")
        b.Post("戻るボタン")
        ' With FLG02 set, back keeps the row.
        Assert.Equal(1L, CLng(TestDb.Scalar("SELECT count(*) FROM HENY051 WHERE TCD = 3 AND HCD = 302")))
    End Sub

    <Fact>
    Public Sub Check_marks_a_form1_figure_that_no_longer_matches_form10_and_opens_the_error_list()
        Prepare(1, 2, "HENY01", "HENY11", "HENY12", "HENY08002")
        TestDb.Exec("INSERT INTO HJERRMST (NENDO, ERRCD, LEVEL, 対象項目, ﾁｪｯｸ内容) SELECT ?, 'EH01001', 1, '被保険者数', '様式１と様式１０' " &
                    "WHERE NOT EXISTS (SELECT 1 FROM HJERRMST WHERE NENDO = ? AND ERRCD = 'EH01001')", CDate(Nendo), CDate(Nendo))
        ' The screen is opened first, so its form 1 figure is fixed before form 10 changes.
        Dim b As Browser = OpenForm("sa8", 1, 2, "様0100")
        ' Form 10's row arrives after the screen opened, so the check finds form 1's figure no
        ' longer matching H0535 = 42.
        TestDb.Exec("INSERT INTO HENY11 (NENDO, TCD, HCD, DIV, H0535) VALUES (?, 1, 2, 0, 42)", CDate(Nendo))

        b.Post("ﾁｪｯｸボタン")

        ' The mark span beside H0061 shows ERR.
        Assert.Matches("<span id=""H0061MK"">ERR</span>", b.Html)
        Assert.Contains("window.open('HPRINT.aspx?P=ERR1'", b.Html)
        ' The failed check is recorded in HJERR with 正誤 set to ×.
        Assert.Equal("×", TestDb.Scalar("SELECT 正誤 FROM HJERR WHERE TCD = 1 AND HCD = 2 AND ERRCD = 'EH01001'"))
    End Sub

    <Fact>
    Public Sub An_amount_in_exponent_form_asks_for_a_correction_on_forms_1_2_6_6_2_and_7A()
        ' Each case holds a TCD, an HCD, a button, the field to fill and the tables to clear.
        For Each c As Object() In {New Object() {1, 310, "様0102", "H0081", New String() {"HENY012"}}, New Object() {2, 216, "様0600", "H0011", New String() {"HENY071"}},
                                   New Object() {2, 616, "様0602", "H0051", New String() {"HENY072"}}, New Object() {3, 3, "様070A", "H104401", New String() {"HENY08001", "HENY08002", "HENY08003"}}}
            Prepare(CInt(c(0)), CInt(c(1)), CType(c(4), String()))
            Dim b As Browser = OpenForm("sa13", CInt(c(0)), CInt(c(1)), CStr(c(2)))

            ' "1e3" is an amount written in exponent form.
            b.Post("登録ボタン", New Dictionary(Of String, String) From {{CStr(c(3)), "1e3"}})

            Assert.Contains("入力内容を確認して下さい。", b.Html)
        Next
    End Sub

    <Fact>
    Public Sub Prefecture_form1_save_with_a_stale_stamp_reports_the_conflict()
        Prepare(3, 999, "HENY01公")
        TestDb.Exec("INSERT INTO HENY01公 (NENDO, TCD, HCD, DIV) VALUES (?, 3, 999, 0)", CDate(Nendo))
        ' This helper opens 様01 from HMENU3 as the prefecture user, for two separate browsers.
        Dim open = Function(user As String)
                       Dim b As New Browser
                       b.Enter(user, 3, 0, Year)
                       b.Post("", New Dictionary(Of String, String) From {{"__EVENTTARGET", "処理3"}, {"処理G", "処理3"}})
                       b.Post("様01")
                       Return b
                   End Function
        Dim first As Browser = open("sa14")
        Dim second As Browser = open("sa15")
        Assert.Equal("/H01公画.aspx", Page(second))

        first.Post("登録ボタン", New Dictionary(Of String, String) From {{"H0082", "5"}})
        ' The second save carries the stamp taken before the first save, so it is refused.
        second.Post("登録ボタン", New Dictionary(Of String, String) From {{"H0082", "9"}})

        Assert.Contains("他のユーザが処理しました。メニューに戻ってください。", second.Html)
        Assert.Equal(5D, Val("SELECT H0082 FROM HENY01公", 3, 999))
    End Sub

    ''' <summary>Check flags the ratios of category 1 (H1022 + H1032 + H1042 not 1), they are put right, check again.</summary>
    Private Shared Sub Check_again_clears_the_ratio_mark(ByVal user As String, ByVal hcd As Integer, ByVal button As String, ByVal table As String, ByVal errcd As String)
        ' The tables of both form 7-1 and form 7-2 and their annexes are cleared, so whichever
        ' screen is tested starts from empty rows.
        Prepare(4, hcd, "HENY08011", "HENY08012", "HENY08011A", "HENY08021", "HENY08022", "HENY08021A", "HENY09F11", "HENY09F21", "HENY092F11", "HENY092F21")
        TestDb.Exec("INSERT INTO HJERRMST (NENDO, ERRCD, LEVEL, 対象項目, ﾁｪｯｸ内容) SELECT ?, ?, 1, '割合', '合計が１' " &
                    "WHERE NOT EXISTS (SELECT 1 FROM HJERRMST WHERE NENDO = ? AND ERRCD = ?)", CDate(Nendo), errcd, CDate(Nendo), errcd)
        Dim b As Browser = OpenForm(user, 4, hcd, button)
        ' The ratios are changed in the database after the screen opens: 0.5 + 0.3 + 0.1 = 0.9,
        ' which is not 1, so the check marks H1182.
        TestDb.Exec("UPDATE " & table & " SET H1181 = 5, H1022 = 0.5, H1032 = 0.3, H104201 = 0.1 WHERE TCD = 4 AND HCD = ?", hcd)
        b.Post("ﾁｪｯｸボタン")
        Assert.Contains("<span id=""H1182MK"">ERR</span>", b.Html)

        ' Raising H104201 to 0.2 makes the sum 0.5 + 0.3 + 0.2 = 1.0, so the next check clears the
        ' mark.
        TestDb.Exec("UPDATE " & table & " SET H104201 = 0.2 WHERE TCD = 4 AND HCD = ?", hcd)
        b.Post("ﾁｪｯｸボタン")

        Assert.Contains("<span id=""H1182MK""></span>", b.Html)
    End Sub

    <Fact>
    Public Sub Form7_1_check_again_clears_the_ratio_mark_once_the_ratios_add_up()
        Check_again_clears_the_ratio_mark("sa19", 617, "様0701", "HENY08011", "EH07104")
    End Sub

    <Fact>
    Public Sub Form7_2_check_again_clears_the_ratio_mark_once_the_ratios_add_up()
        Check_again_clears_the_ratio_mark("sa20", 627, "様0702", "HENY08021", "EH07204")
    End Sub

    <Fact>
    Public Sub Form7B_save_refused_for_a_stale_stamp_stays_refused_on_retry()
        Prepare(3, 999, "HENY08002公", "HENY01公")
        TestDb.Exec("INSERT INTO HENY08002公 (NENDO, TCD, HCD, DIV) VALUES (?, 3, 999, 0)", CDate(Nendo))
        TestDb.Exec("INSERT INTO HENY01公 (NENDO, TCD, HCD, DIV) VALUES (?, 3, 999, 0)", CDate(Nendo))
        ' Both browsers enter as the same user and open the same prefecture form 7B, so both hold
        ' the same stamp.
        Dim first As New Browser, second As New Browser
        For Each b As Browser In {first, second}
            b.Enter("sa22", 3, 0, Year)
            b.Post("", New Dictionary(Of String, String) From {{"__EVENTTARGET", "処理3"}, {"処理G", "処理3"}})
            b.Post("様070B")
        Next

        first.Post("登録ボタン", New Dictionary(Of String, String) From {{"H5241", "10"}})
        second.Post("登録ボタン", New Dictionary(Of String, String) From {{"H5241", "50"}})
        ' A retry of the refused save still carries the stale stamp and is refused again.
        second.Post("登録ボタン", New Dictionary(Of String, String) From {{"H5241", "50"}})

        Assert.Contains("他のユーザが処理しました。メニューに戻ってください。", second.Html)
        ' Only the first save's 10 is stored; neither 50 was written.
        Assert.Equal(10D, Val("SELECT H5241 FROM HENY08002公", 3, 999))
    End Sub
End Class
