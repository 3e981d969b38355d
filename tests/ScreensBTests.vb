''' <summary>
''' Input screens of 様式８–１２, their 附表, 交付３－４/３－５ and the prefecture totals:
''' each opened from its menu button as a user would, saved (UPDCHK lock + ClsKousin in one
''' transaction), checked (ClsCheck → HJERR, error-list popup) and left with 戻る. Prefecture 5.
''' </summary>
Public Class ScreensBTests
    ''' <summary>
    ''' Nendo is the year key of every row these tests read or insert.
    ''' </summary>
    Private Shared ReadOnly Nendo As New Date(2020, 1, 1)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this resets the prefecture 5 masters before
    ''' every test: the prefecture plus insurers 1 and 300.
    ''' </summary>
    Public Sub New()
        TestDb.Exec("DELETE FROM 都道府県ﾏｽﾀ WHERE TCD = 5")
        TestDb.Exec("INSERT INTO 都道府県ﾏｽﾀ (TCD, TNM) VALUES (5, ?)", "秋田県")
        TestDb.Exec("DELETE FROM 保険者マスタ WHERE TCD = 5")
        TestDb.Exec("INSERT INTO 保険者マスタ (TCD, HCD, HNM, SEL) VALUES (5, 1, ?, 0), (5, 300, ?, 0)", "秋田市", "秋田組合")
    End Sub

    ''' <summary>Portal → HMENU1 as insurer hcd → 処理2 (入力) → the form's button.</summary>
    Private Shared Function OpenForm(ByVal hcd As Integer, ByVal button As String) As Browser
        Dim b As New Browser
        b.Enter("screensB", 5, hcd, 2020)
        b.Post("", New Dictionary(Of String, String) From {{"__EVENTTARGET", "処理2"}, {"処理G", "処理2"}})
        b.Post(button)
        Return b
    End Function

    ''' <summary>
    ''' fieldValues is a list of alternating names and values. For example, "H0011", "1000",
    ''' "H0014", "200" becomes the posted changes {H0011: 1000, H0014: 200}; an odd count throws
    ''' when index i + 1 is read.
    ''' </summary>
    Private Shared Function Save(ByVal b As Browser, ByVal ParamArray fieldValues() As String) As String
        Dim changes As New Dictionary(Of String, String)
        For i As Integer = 0 To fieldValues.Length - 1 Step 2
            changes(fieldValues(i)) = fieldValues(i + 1)
        Next
        Return b.Post("登録ボタン", changes)
    End Function

    Private Shared Function PagePath(ByVal b As Browser) As String
        Return Uri.UnescapeDataString(b.Url.AbsolutePath)
    End Function

    Private Shared Function Value(ByVal table As String, ByVal column As String, ByVal hcd As Integer, Optional ByVal div As String = "") As Decimal
        ' The div argument is raw SQL appended after the key filter, such as " AND DIV = 0". The
        ' table and column names are concatenated into the query.
        Return CDec(TestDb.Scalar("SELECT " & column & " FROM " & table & " WHERE NENDO = ? AND TCD = 5 AND HCD = ?" & div, Nendo, hcd))
    End Function

    <Fact>
    Public Sub Form_8_1_save_recalculates_the_pairs_in_HENY091()
        TestDb.Exec("DELETE FROM HENY091 WHERE TCD = 5")
        Dim b As Browser = OpenForm(1, "様0801")
        Assert.Equal("/H0801画.aspx", PagePath(b))
        ' H0011 − H0014 = 1000 − 200 gives the 800 checked below.
        Save(b, "H0011", "1000", "H0014", "200")
        Assert.Contains("入力したデータを登録しました。", b.Html)
        Assert.Equal(1000D, Value("HENY091", "H0011", 1))
        Assert.Equal(800D, Value("HENY091", "H0017", 1))           ' H0011 − H0014 (入力フラグ01 = 0)
    End Sub

    <Fact>
    Public Sub Annex_8_1_save_totals_the_detail_rows_by_group()
        TestDb.Exec("DELETE FROM HENY09F11 WHERE TCD = 5")
        TestDb.Exec("DELETE FROM HENY09F12 WHERE TCD = 5")
        Dim b As Browser = OpenForm(1, "様0801F")
        Assert.Equal("/H081F画.aspx", PagePath(b))
        ' H001101 and H001102 fall in rows 1–15, giving 100 + 50 = 150, while H001116 falls in
        ' rows 16–30, giving 7.
        Save(b, "H001101", "100", "H001102", "50", "H001116", "7")
        Assert.Contains("入力したデータを登録しました。", b.Html)
        Assert.Equal(150D, Value("HENY09F12", "H1501", 1, " AND DIV = 0"))   ' rows 1–15
        Assert.Equal(7D, Value("HENY09F12", "H2501", 1, " AND DIV = 0"))     ' rows 16–30
    End Sub

    <Fact>
    Public Sub Form_9_1_save_recalculates_the_pairs_in_HENY1011()
        TestDb.Exec("DELETE FROM HENY1011 WHERE TCD = 5")
        Dim b As Browser = OpenForm(300, "様0901")
        Assert.Equal("/H0901画.aspx", PagePath(b))
        Save(b, "H0011", "900", "H0014", "150")
        Assert.Contains("入力したデータを登録しました。", b.Html)
        Assert.Equal(750D, Value("HENY1011", "H0017", 300))
    End Sub

    <Fact>
    Public Sub Annex_9_1_save_totals_the_detail_rows_by_group()
        TestDb.Exec("DELETE FROM HENY101F11 WHERE TCD = 5")
        TestDb.Exec("DELETE FROM HENY101F12 WHERE TCD = 5")
        Dim b As Browser = OpenForm(300, "様0901F")
        Assert.Equal("/H091F画.aspx", PagePath(b))
        ' H001101 and H001109 fall in rows 1–9, giving 30 + 12 = 42, while H001110 falls in the
        ' second group, giving 5.
        Save(b, "H001101", "30", "H001109", "12", "H001110", "5")
        Assert.Contains("入力したデータを登録しました。", b.Html)
        Assert.Equal(42D, Value("HENY101F12", "H1141", 300, " AND DIV = 0"))  ' rows 1–9 (DIV 1–9)
        Assert.Equal(5D, Value("HENY101F12", "H2141", 300, " AND DIV = 0"))   ' rows 10–18 (DIV 16–24)
    End Sub

    <Fact>
    Public Sub Annexes_9_2_and_9_3_take_over_a_business_name_with_an_apostrophe_from_8_2_and_8_3()
        For Each t As String In {"HENY09F21", "HENY102F21", "HENY09F31", "HENY101F31"}
            TestDb.Exec("DELETE FROM " & t & " WHERE TCD = 5")
        Next
        ' The 8-2 row is stored at DIV 10, while the 8-3 row is stored at DIV 1.
        TestDb.Exec("INSERT INTO HENY09F21 (NENDO, TCD, HCD, DIV, H0001, H0010, H0011) VALUES (?, 5, 300, 10, 'B01', ?, 100)", Nendo, "St. Mary's")
        TestDb.Exec("INSERT INTO HENY09F31 (NENDO, TCD, HCD, DIV, H0001, H0010, H0011) VALUES (?, 5, 300, 1, 'C01', ?, 100)", Nendo, "St. Mary's")

        ' Opening each screen performs the takeover; nothing is saved.
        Assert.Equal("/H092FZ画.aspx", PagePath(OpenForm(300, "様0902FZ")))
        Assert.Equal("St. Mary's", TestDb.Scalar("SELECT H0010 FROM HENY102F21 WHERE NENDO = ? AND TCD = 5 AND HCD = 300 AND DIV = 1", Nendo))   ' DIV 1 reads DIV 10
        Assert.Equal("/H093F画.aspx", PagePath(OpenForm(300, "様0903F")))
        Assert.Equal("St. Mary's", TestDb.Scalar("SELECT H0010 FROM HENY101F31 WHERE NENDO = ? AND TCD = 5 AND HCD = 300 AND DIV = 1", Nendo))
    End Sub

    <Fact>
    Public Sub Form_10_save_recalculates_HENY11()
        TestDb.Exec("DELETE FROM HENY11 WHERE TCD = 5")
        Dim b As Browser = OpenForm(1, "様1000")
        Assert.Equal("/H10画.aspx", PagePath(b))
        Save(b, "H0112", "300", "H0122", "40")
        Assert.Contains("入力したデータを登録しました。", b.Html)
        Assert.Equal(340D, Value("HENY11", "H0132", 1))            ' H0112 + H0122
    End Sub

    <Fact>
    Public Sub Form_12_opens_a_rate_box_only_when_its_flag_is_set()
        TestDb.Exec("DELETE FROM HENY13 WHERE TCD = 5")
        TestDb.Exec("DELETE FROM 組合調整率 WHERE TCD = 5")
        ' H0902 = 1 leaves H0214 open for input, while H0903 = 0 makes H0216 read-only.
        TestDb.Exec("INSERT INTO HENY13 (NENDO, TCD, HCD, DIV, H0902, H0903) VALUES (?, 5, 300, 0, 1, 0)", Nendo)
        TestDb.Exec("INSERT INTO 組合調整率 (NENDO, TCD, HCD, HJKBN, 定率2, 定率4) VALUES (?, 5, 300, 1, 3.5, 4.5)", Nendo)
        Dim b As Browser = OpenForm(300, "様12")
        Assert.Equal("/H12画.aspx", PagePath(b))
        Assert.DoesNotMatch("<input[^>]*readonly[^>]*id=""H0214""", b.Html)     ' H0902 = 1
        Assert.Matches("<input[^>]*readonly[^>]*id=""H0216""", b.Html)          ' H0903 = 0
        ' Both boxes are posted with 9.9: the open box keeps the input, while the read-only box is
        ' reset from 組合調整率.
        Save(b, "H0214", "9.9", "H0216", "9.9")
        Assert.Contains("入力したデータを登録しました。", b.Html)
        Assert.Equal(9.9D, Value("HENY13", "H0214", 300))
        Assert.Equal(4.5D, Value("HENY13", "H0216", 300))           ' 組合調整率.定率4
    End Sub

    <Fact>
    Public Sub Grant_3_5_save_takes_the_form_1_2_figures_again()
        TestDb.Exec("DELETE FROM HENK032 WHERE TCD = 5")
        TestDb.Exec("DELETE FROM HENY012 WHERE TCD = 5")
        Dim b As Browser = OpenForm(300, "交0305")
        Assert.Equal("/HK35画.aspx", PagePath(b))
        ' 様式１－２ changes while the screen is open; the save recalculates from it.
        TestDb.Exec("INSERT INTO HENY012 (NENDO, TCD, HCD, DIV, H0081, H0082) VALUES (?, 5, 300, 0, 500, 120)", Nendo)
        Save(b, "H0011", "9")
        Assert.Contains("入力したデータを登録しました。", b.Html)
        Assert.Equal(9D, Value("HENK032", "H0011", 300))
        ' HENK032.H0034 becomes 500 − 120 = 380, from the 様式１－２ row inserted while the screen was
        ' open.
        Assert.Equal(380D, Value("HENK032", "H0034", 300))
    End Sub

    <Fact>
    Public Sub Prefecture_form_10_opens_from_HMENU3_saves_with_the_cascade_and_goes_back()
        TestDb.Exec("DELETE FROM HENY11公 WHERE TCD = 5")
        TestDb.Exec("INSERT INTO HENY11公 (NENDO, TCD, HCD, DIV) VALUES (?, 5, 999, 0)", Nendo)    ' as 県集計 leaves it
        Dim b As New Browser
        b.Enter("screensB", 5, 0, 2020)
        b.Post("", New Dictionary(Of String, String) From {{"__EVENTTARGET", "処理3"}, {"処理G", "処理3"}})
        b.Post("様10")
        Assert.Equal("/H10公画.aspx", PagePath(b))
        Save(b, "H0081", "101")
        Assert.Contains("入力したデータを登録しました。", b.Html)
        ' 101 / 2 = 50.5, which rounds half up to 51.
        Assert.Equal(51D, Value("HENY11公", "H0082", 999))          ' H10公集2: H0081 / 2, half up
        b.Post("戻るボタン")
        Assert.Equal("/HMENU3.aspx", PagePath(b))
    End Sub

    <Fact>
    Public Sub Save_with_a_stale_stamp_changes_nothing()
        TestDb.Exec("DELETE FROM HENY091 WHERE TCD = 5")
        ' Both pages open before either saves, so the second one's stamp becomes stale when the
        ' first saves.
        Dim first As Browser = OpenForm(1, "様0801")
        Dim second As Browser = OpenForm(1, "様0801")
        Save(first, "H0011", "1000")
        Save(second, "H0011", "5000")
        Assert.Contains("他のユーザが処理しました。メニューに戻ってください。", second.Html)
        ' The refused save left the first value in place.
        Assert.Equal(1000D, Value("HENY091", "H0011", 1))
    End Sub

    <Fact>
    Public Sub Prefecture_grant_3_1_save_that_fails_tells_the_user()
        TestDb.Exec("DELETE FROM HENK03公 WHERE TCD = 5")
        TestDb.Exec("INSERT INTO HENK03公 (NENDO, TCD, HCD, DIV) VALUES (?, 5, 999, 0)", Nendo)
        Dim pages As New List(Of Browser)
        For i As Integer = 0 To 1
            Dim b As New Browser
            b.Enter("screensB", 5, 0, 2020)
            b.Post("", New Dictionary(Of String, String) From {{"__EVENTTARGET", "処理3"}, {"処理G", "処理3"}})
            b.Post("交0301")
            ' Each prefecture browser must land on the same screen, so both pages hold one stamp.
            Assert.Equal("/HK31公画.aspx", PagePath(b))
            pages.Add(b)
        Next
        Save(pages(0), "H0002", "first")
        Save(pages(1), "H0002", "second")                      ' stale stamp: rolled back
        Assert.Contains("他のユーザが処理しました。メニューに戻ってください。", pages(1).Html)
        Assert.Equal("first", TestDb.Scalar("SELECT H0002 FROM HENK03公 WHERE NENDO = ? AND TCD = 5 AND HCD = 999", Nendo))
    End Sub

    <Fact>
    Public Sub Check_marks_an_amount_without_a_business_name_and_opens_the_error_list()
        TestDb.Exec("DELETE FROM HENY09F11 WHERE TCD = 5")
        TestDb.Exec("DELETE FROM HENY09F12 WHERE TCD = 5")
        TestDb.Exec("INSERT INTO HJERRMST (NENDO, ERRCD, LEVEL, 対象項目, ﾁｪｯｸ内容) SELECT ?, 'EH81F01', 1, ?, ? " &
                    "WHERE NOT EXISTS (SELECT 1 FROM HJERRMST WHERE NENDO = ? AND ERRCD = 'EH81F01')", Nendo, "事業名", "事業名と金額", Nendo)
        Dim b As Browser = OpenForm(1, "様0801F")
        ' The save gives row 1 an amount but no business name.
        Save(b, "H001101", "100")
        b.Post("ﾁｪｯｸボタン")
        ' Row 1's name field is marked, while row 2, which has neither a name nor an amount, is
        ' not.
        Assert.Matches("id=""H1010MK"">ERR<", b.Html)
        Assert.DoesNotMatch("id=""H1020MK"">ERR<", b.Html)
        Assert.Contains("HPRINT.aspx?P=ERR1", b.Html)
        ' The check also records the error in HJERR with 正誤 set to ×.
        Assert.Equal("×", TestDb.Scalar("SELECT 正誤 FROM HJERR WHERE TCD = 5 AND HCD = 1 AND ERRCD = 'EH81F01'"))
    End Sub

    <Fact>
    Public Sub Back_drops_an_unsaved_row_and_after_a_save_marks_the_status()
        TestDb.Exec("DELETE FROM HENY1011 WHERE TCD = 5")
        Dim b As Browser = OpenForm(300, "様0901")
        ' Merely opening the screen inserts the row, before any save.
        Assert.Equal(1D, CDec(TestDb.Scalar("SELECT count(*) FROM HENY1011 WHERE TCD = 5")))
        b.Post("戻るボタン")
        Assert.Equal("/HMENU1.aspx", PagePath(b))
        ' Back without a save deletes that row again.
        Assert.Equal(0D, CDec(TestDb.Scalar("SELECT count(*) FROM HENY1011 WHERE TCD = 5")))

        ' The test goes back to the input menu and reopens the form, this time to save.
        b.Post("", New Dictionary(Of String, String) From {{"__EVENTTARGET", "処理2"}, {"処理G", "処理2"}})
        b.Post("様0901")
        Save(b, "H0011", "10")
        ' The status flags are reset by hand, so the next back has to set them itself: 画面F to 1
        ' and 印刷F to 0.
        TestDb.Exec("UPDATE 状況F SET 画面F = 0, 印刷F = 1 WHERE TCD = 5 AND HCD = 300")
        b.Post("戻るボタン")
        ' After a save, back keeps the row.
        Assert.Equal(1D, CDec(TestDb.Scalar("SELECT count(*) FROM HENY1011 WHERE TCD = 5")))
        Assert.Equal(1D, CDec(TestDb.Scalar("SELECT 画面F FROM 状況F WHERE TCD = 5 AND HCD = 300 AND DIV = 'H'")))
        Assert.Equal(0D, CDec(TestDb.Scalar("SELECT 印刷F FROM 状況F WHERE TCD = 5 AND HCD = 300 AND DIV = 'H'")))
    End Sub

    <Fact>
    Public Sub An_amount_in_exponent_form_asks_for_a_correction_on_form_8_4_and_annex_8_1()
        TestDb.Exec("DELETE FROM HENY0914 WHERE TCD = 5")
        TestDb.Exec("DELETE FROM HENY09F11 WHERE TCD = 5")
        TestDb.Exec("DELETE FROM HENY09F12 WHERE TCD = 5")
        For Each c As String() In {New String() {"様0804", "H0011"}, New String() {"様0801F", "H001101"}}
            Dim b As Browser = OpenForm(1, c(0))
            Save(b, c(1), "1e3")                                    ' IsNumeric passes it, Decimal.Parse does not
            Assert.Contains("入力内容を確認して下さい。", b.Html)
        Next
    End Sub
End Class
