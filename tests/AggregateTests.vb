Imports System.Net
Imports System.Threading
Imports SELNETIX

''' <summary>
''' Aggregation and checks, run from the portal stand-in against the running program:
''' prefecture 20 with the insurers 1 and 2 (市町村, reporting to the prefecture) and 301 (組合),
''' fiscal year 2021.
''' </summary>
Public Class AggregateTests
    ''' <summary>
    ''' Fiscal year 2021 is kept as 1 January 2021; every NENDO column the tests write or query gets
    ''' this date, while Enter is given the plain year 2021.
    ''' </summary>
    Private Shared ReadOnly NENDO As New Date(2021, 1, 1)

    ''' <summary>The prefecture, its insurers, and insurers 1 and 2 done with their forms (状況F ﾁｪｯｸF, 印刷F).</summary>
    Private Shared Sub Insurers()
        ' Each table is cleared for prefecture 20 before inserting, so a rerun or another test's
        ' rows cannot cause duplicate keys or stray totals.
        TestDb.Exec("DELETE FROM 都道府県ﾏｽﾀ WHERE TCD = 20")
        TestDb.Exec("INSERT INTO 都道府県ﾏｽﾀ (TCD, TNM) VALUES (20, ?)", "長野県")
        TestDb.Exec("DELETE FROM 保険者マスタ WHERE TCD = 20")
        ' The rows are prefecture 20 itself (HCD 0, DIV 0), insurers 1 and 2 (DIV 1) and insurer
        ' 301 (DIV 2); the parameters go in TNM, HNM pairs, one pair per row.
        TestDb.Exec("INSERT INTO 保険者マスタ (TCD, HCD, DIV, TNM, HNM) VALUES (20, 0, 0, ?, ?), (20, 1, 1, ?, ?), (20, 2, 1, ?, ?), (20, 301, 2, ?, ?)",
                    "長野県", "長野県", "長野県", "甲市", "長野県", "乙町", "長野県", "丙組合")
        TestDb.Exec("DELETE FROM 報告マスタ WHERE TCD = 20")
        ' Only insurers 1 and 2 get a row with H_ADD 1; insurer 301 has none.
        TestDb.Exec("INSERT INTO 報告マスタ (TCD, HCD, H_ADD) VALUES (20, 1, 1), (20, 2, 1)")
        TestDb.Exec("DELETE FROM 状況F WHERE TCD = 20 AND NENDO = ?", NENDO)
        TestDb.Exec("DELETE FROM 状況県F WHERE TCD = 20 AND NENDO = ?", NENDO)
        ' Only insurers 1 and 2 get a 状況F row, with 前処理F, 画面F, ﾁｪｯｸF and 印刷F set to 1 and the
        ' other flags 0; 状況県F is only cleared.
        TestDb.Exec("INSERT INTO 状況F (NENDO, TCD, HCD, DIV, 前処理F, 画面F, 更新F, ﾁｪｯｸF, ﾁｪｯｸ未F, 印刷F, 集計F, ﾌﾛｯﾋﾟｨF, 完了F)" &
                    " VALUES (?, 20, 1, 'H', 1, 1, 0, 1, 0, 1, 0, 0, 0), (?, 20, 2, 'H', 1, 1, 0, 1, 0, 1, 0, 0, 0)", NENDO, NENDO)
    End Sub

    ''' <summary>Chooses 処理n (AutoPostBack radio) and clicks the button, as on the menu.</summary>
    Private Shared Sub Run(ByVal b As Browser, ByVal 処理 As String, ByVal button As String)
        ' The first post imitates the radio's AutoPostBack (event target 処理n, group 処理G set to
        ' it); the second clicks the button on the page that post returned, because Post builds
        ' its form from the current Html.
        b.Post("", New Dictionary(Of String, String) From {{"__EVENTTARGET", 処理}, {"処理G", 処理}})
        b.Post(button)
    End Sub

    ''' <summary>Posts the Timer1 ticks of HCHECK/HSUMM until the background task's end page.</summary>
    Private Shared Sub Poll(ByVal b As Browser)
        ' 120 rounds of 500 ms give the task about a minute, plus request time; the check comes
        ' before each sleep, so a page already without Timer1 returns at once.
        For i As Integer = 1 To 120
            If Not b.Html.Contains("id=""Timer1""") Then Exit Sub
            Thread.Sleep(500)
            b.Post("", New Dictionary(Of String, String) From {{"__EVENTTARGET", "Timer1"}})
        Next
        Throw New TimeoutException(b.Url.ToString & " " & b.Html)
    End Sub

    Private Shared Function Page(ByVal b As Browser) As String
        ' Unescaping the path lets Japanese page names such as HJERR様.aspx match as text, and
        ' decoding the HTML turns entities back into characters like ×; the path comes first, so
        ' StartsWith checks the page.
        Return Uri.UnescapeDataString(b.Url.AbsolutePath) & " " & WebUtility.HtmlDecode(b.Html)
    End Function

    <Fact>
    Public Sub Insurer_aggregates_form_2_from_the_monthly_reports()
        Insurers()
        TestDb.Exec("DELETE FROM GETUA0 WHERE TCD = 20")
        TestDb.Exec("DELETE FROM HENY02 WHERE TCD = 20")
        ' The months are January, February and December 2021: January feeds H0011/H0012 and
        ' December H0121/H0122, while February's 12 and 1100 show only in the totals 36 and 3000.
        TestDb.Exec("INSERT INTO GETUA0 (TUKI, TCD, HCD, G0A016, G0A113) VALUES (?, 20, 301, 10, 1000), (?, 20, 301, 12, 1100), (?, 20, 301, 14, 900)",
                    New Date(2021, 1, 1), New Date(2021, 2, 1), New Date(2021, 12, 1))
        Dim b As New Browser
        b.Enter("ins20", 20, 301, 2021)
        Run(b, "処理1", "様02")
        Assert.Contains("データ集計処理が終了しました", b.Html)
        ' H02転 takes the months, H02更 their totals and the averages over 12 (36 / 12 = 3, 3000 / 12 = 250).
        Assert.Equal("10,1000,14,900,36,3000,3,250", TestDb.Scalar("SELECT concat_ws(',', H0011::int, H0012::int, H0121::int, H0122::int," &
                     " H0131::int, H0132::int, H0141::int, H0142::int) FROM HENY02 WHERE NENDO = ? AND TCD = 20 AND HCD = 301", NENDO))
    End Sub

    <Fact>
    Public Sub Insurer_bulk_aggregation_also_sums_the_report_window_into_form_7_3()
        Insurers()
        TestDb.Exec("DELETE FROM GETUA0 WHERE TCD = 20")
        TestDb.Exec("DELETE FROM HENY08032 WHERE TCD = 20")
        ' The window of fiscal year 2021 is March 2019 to February 2020.
        TestDb.Exec("INSERT INTO GETUA0 (TUKI, TCD, HCD, G0A113) VALUES (?, 20, 301, 500), (?, 20, 301, 600), (?, 20, 301, 9999)",
                    New Date(2019, 3, 1), New Date(2020, 2, 1), New Date(2020, 3, 1))
        Dim b As New Browser
        b.Enter("ins20", 20, 301, 2021)
        Run(b, "処理1", "一括処理")
        Assert.Contains("一括データ集計処理が終了しました", b.Html)
        ' 1100 is 500 + 600; the March 2020 row lies one month past the window, and counting it
        ' would give 11099.
        Assert.Equal(1100D, CDec(TestDb.Scalar("SELECT H5281 FROM HENY08032 WHERE NENDO = ? AND TCD = 20 AND HCD = 301", NENDO)))
    End Sub

    <Fact>
    Public Sub Bulk_check_marks_an_amount_without_its_business_and_passes_a_complete_one()
        Insurers()
        ' 様式８－１附表: insurer 1 gives an amount with no business code, insurer 2 a known business with its amount.
        TestDb.Exec("DELETE FROM HENY09F11 WHERE TCD = 20")
        TestDb.Exec("DELETE FROM HENY09F12 WHERE TCD = 20")
        ' CHKKEY is the year, 000000, prefecture 20, the three-digit insurer and 01, e.g. 2021
        ' 000000 20 001 01 for insurer 1.
        TestDb.Exec("INSERT INTO HENY09F11 (NENDO, TCD, HCD, DIV, CHKKEY, H0001, H0011) VALUES (?, 20, 1, 1, ?, '', 5), (?, 20, 2, 1, ?, '990101', 7)",
                    NENDO, "20210000002000101", NENDO, "20210000002000201")
        TestDb.Exec("INSERT INTO HENY09F12 (NENDO, TCD, HCD, DIV) VALUES (?, 20, 1, 0), (?, 20, 2, 0)", NENDO, NENDO)
        ' Naming 990101 for the year makes insurer 2's business code a known one.
        TestDb.Exec("DELETE FROM 附表事業名 WHERE NENDO = ? AND CD = '990101'", NENDO)
        TestDb.Exec("INSERT INTO 附表事業名 (NENDO, 区分, CD, 中名称) VALUES (?, 1, '990101', ?)", NENDO, "試験事業")
        ' The error master row lets the error page show EH81F01 for both insurers; only the ×
        ' tells them apart.
        TestDb.Exec("DELETE FROM HJERRMST WHERE NENDO = ? AND ERRCD = 'EH81F01'", NENDO)
        TestDb.Exec("INSERT INTO HJERRMST (NENDO, ERRCD, LEVEL, 対象項目, ﾁｪｯｸ内容) VALUES (?, 'EH81F01', 1, ?, ?)", NENDO, "事業名", "事業名と金額")

        ' Each insurer gets a fresh Browser, so the second login carries none of the first one's
        ' cookies.
        For Each hcd As Integer In {1, 2}
            Dim b As New Browser
            b.Enter("ins20", 20, hcd, 2021)
            Run(b, "処理3", "一括処理")
            ' The bulk check first lands on HCHECK, whose timer Poll follows through to HJERR様.
            Assert.Contains("/HCHECK.aspx", b.Url.AbsolutePath)
            Poll(b)
            Dim p As String = Page(b)
            Assert.StartsWith("/HJERR様.aspx", p)
            Assert.Contains("EH81F01", p)
            ' The whole page is searched, so for insurer 2 a × anywhere on it fails the test.
            If hcd = 1 Then Assert.Contains("×", p) Else Assert.DoesNotContain("×", p)
        Next
    End Sub

    <Fact>
    Public Sub Prefecture_form_1_check_lists_the_insurer_whose_total_does_not_add_up()
        Insurers()
        TestDb.Exec("DELETE FROM HENY01 WHERE TCD = 20")
        ' 様式１ H0081 must equal H0082 + H0084 - H0085 (EH01C03): insurer 1 states 10 against 0.
        TestDb.Exec("INSERT INTO HENY01 (NENDO, TCD, HCD, DIV, CHKKEY, H0081) VALUES (?, 20, 1, 0, '', 10)", NENDO)
        TestDb.Exec("DELETE FROM HJERRMST WHERE NENDO = ? AND ERRCD = 'EH01C03'", NENDO)
        TestDb.Exec("INSERT INTO HJERRMST (NENDO, ERRCD, LEVEL, 対象項目, ﾁｪｯｸ内容) VALUES (?, 'EH01C03', 1, ?, ?)", NENDO, "合計", "合計の内訳")
        Dim b As New Browser
        b.Enter("pref20", 20, 0, 2021)
        Run(b, "処理1", "一括処理")
        Poll(b)
        ' For the prefecture the check ends on an insurer choice page; posting エラー確認 with 保険者 1
        ' opens that insurer's errors.
        Assert.StartsWith("/HCD選択.aspx", Page(b))
        b.Post("エラー確認", New Dictionary(Of String, String) From {{"保険者", "1"}})
        Dim p As String = Page(b)
        Assert.StartsWith("/HJERR様.aspx", p)
        Assert.Contains("EH01C03", p)
        Assert.Contains("×", p)
        ' An error left in HJERR keeps the prefecture from aggregating (状況県F 集計F = 0).
        Assert.Equal(0D, CDec(TestDb.Scalar("SELECT 集計F FROM 状況県F WHERE NENDO = ? AND TCD = 20 AND DIV = 'H'", NENDO)))
    End Sub

    <Fact>
    Public Sub Prefecture_aggregation_sums_both_insurers_into_the_prefecture_tables()
        Insurers()
        TestDb.Exec("DELETE FROM HENY08001 WHERE TCD = 20")
        ' Both rows are 大区分 '01': 100 + 200 = 300, 30 + 50 = 80 and 300 − 80 = 220, counted over 2
        ' insurers.
        TestDb.Exec("INSERT INTO HENY08001 (NENDO, TCD, HCD, DIV, H100201, H104301, H104701) VALUES (?, 20, 1, 0, '01', 100, 30), (?, 20, 2, 0, '01', 200, 50)", NENDO, NENDO)
        TestDb.Exec("DELETE FROM HENY071 WHERE TCD = 20")
        ' H0011 sums to 16 + 8 = 24 and H0012 to 400 + 240 = 640, the inputs of the 様式６ figure
        ' below.
        TestDb.Exec("INSERT INTO HENY071 (NENDO, TCD, HCD, DIV, H0011, H0012) VALUES (?, 20, 1, 0, 16, 400), (?, 20, 2, 0, 8, 240)", NENDO, NENDO)
        TestDb.Exec("DELETE FROM HENY08002 WHERE TCD = 20")
        ' Only insurer 1 gets a HENY08002 row; the test asserts none of its figures.
        TestDb.Exec("INSERT INTO HENY08002 (NENDO, TCD, HCD, DIV, H300201, H304301, H304701) VALUES (?, 20, 1, 0, '01', 70, 7)", NENDO)
        TestDb.Exec("DELETE FROM 附表大区分 WHERE NENDO = ? AND 区分 = 1 AND 大CD = '01'", NENDO)
        TestDb.Exec("INSERT INTO 附表大区分 (NENDO, 区分, 大CD, 大名称) VALUES (?, 1, '01', ?)", NENDO, "土木")
        ' Each of these five tables gets one bare row per insurer, and each has a 公 table whose
        ' key is checked below.
        Dim 公 As String() = {"HENY091", "HENY0912", "HENY0913", "HENY0914", "HENY11"}
        For Each t As String In 公
            TestDb.Exec("DELETE FROM " & t & " WHERE TCD = 20")
            TestDb.Exec("INSERT INTO " & t & " (NENDO, TCD, HCD, DIV) VALUES (?, 20, 1, 0), (?, 20, 2, 0)", NENDO, NENDO)
        Next
        Dim b As New Browser
        b.Enter("pref20", 20, 0, 2021)
        Run(b, "処理2", "一括処理")
        ' Aggregation runs as a background task on HSUMM; after polling it must come back to
        ' HMENU3 without a msg= query, which the test treats as a failed run.
        Assert.EndsWith("/HSUMM.aspx", b.Url.AbsolutePath)
        Poll(b)
        Assert.EndsWith("/HMENU3.aspx", b.Url.AbsolutePath)
        Assert.DoesNotContain("msg=", b.Url.Query)
        ' 別紙１(1): per 大区分 the number of insurers, Σ H1043, Σ H1047 and their difference.
        Assert.Equal("2,300,80,220", TestDb.Scalar("SELECT concat_ws(',', HB0011::int, HB0012::int, HB0013::int, HB0014::int) FROM HB03011" &
                     " WHERE NENDO = ? AND TCD = 20 AND HB0002 = '01'", NENDO))
        ' 別紙１(3): the 大区分 row carries its name from 附表大区分.
        Assert.Equal("土木", TestDb.Scalar("SELECT HB0010 FROM HB03031 WHERE NENDO = ? AND TCD = 20 AND HB0002 = '01'", NENDO))
        ' 様式６(公): the sums and the figure worked from them, 640 / round(24 / 8) = 213.
        Assert.Equal("24,640,213", TestDb.Scalar("SELECT concat_ws(',', H0011::int, H0012::int, H0013::int) FROM HENY071公 WHERE NENDO = ? AND TCD = 20", NENDO))
        ' Unlike the check test, where an error keeps 集計F at 0, a clean aggregation sets it to 1.
        Assert.Equal(1D, CDec(TestDb.Scalar("SELECT 集計F FROM 状況県F WHERE NENDO = ? AND TCD = 20 AND DIV = 'H'", NENDO)))
        ' The 公 summary rows (HCD 999) key on year + 000000 + prefecture 20 + 999 + 00.
        For Each t As String In 公
            ' Prefixing the table name makes a failed comparison name the table.
            Assert.Equal(t & " 20210000002099900", t & " " & CStr(TestDb.Scalar("SELECT CHKKEY FROM " & t & "公 WHERE NENDO = ? AND TCD = 20 AND HCD = 999", NENDO)))
        Next
    End Sub

    <Fact>
    Public Sub Progress_file_gives_the_last_record_and_nothing_before_the_task_writes()
        Dim cm2 As New ClsCommon2
        ' A unique temporary file, so no other run reads or writes it.
        Dim f As String = IO.Path.Combine(IO.Path.GetTempPath(), "aggregate" & Guid.NewGuid().ToString("N") & ".tmp")
        ' The file does not exist yet, and TaskRead gives an empty string rather than failing.
        Assert.Equal("", cm2.TaskRead(f))
        cm2.TaskWrite("M,1,21", f)
        Assert.Equal("M,1,21", cm2.TaskRead(f))
        ' A second write replaces the first: reading returns only the latest record, not both.
        cm2.TaskWrite("0,県集計処理,HMENU3.aspx", f)
        Assert.Equal("0,県集計処理,HMENU3.aspx", cm2.TaskRead(f))
        IO.File.Delete(f)
    End Sub

    <Fact>
    Public Sub Local_code_update_of_form_8_3_reads_the_CD_column_named_by_DIV()
        ' DIV 12 lies in the range 10-18 (offset 09), so H083F更T reads column CD203 of 地単コード DIV 3.
        Dim clean As Action = Sub()
                                  TestDb.Exec("DELETE FROM HENY09F31 WHERE TCD = 48 AND HCD = 348")
                                  TestDb.Exec("DELETE FROM 地単コード WHERE TCD = 48 AND HCD = 348")
                                  TestDb.Exec("DELETE FROM 附表事業名 WHERE CD = '483403'")
                              End Sub
        ' Cleaning first as well removes rows that an interrupted earlier run left behind.
        clean()
        TestDb.Exec("INSERT INTO HENY09F31 (NENDO, TCD, HCD, DIV) VALUES (?, 48, 348, 12)", NENDO)
        ' CD103 holds another code, so reading the wrong CD column would put 480000 in H0001
        ' instead of 483403.
        TestDb.Exec("INSERT INTO 地単コード (NENDO, TCD, HCD, DIV, HJKBN, CD103, CD203) VALUES (?, 48, 348, 3, 1, '480000', '483403')", NENDO)
        ' The 調整率 of 483403 is what H0017 should receive.
        TestDb.Exec("INSERT INTO 附表事業名 (NENDO, 調整率, 区分, CD) VALUES (?, 0.75, 1, '483403')", NENDO)
        ' Calls the update class directly on the kokuho database, without going through the web
        ' program.
        Dim db As New OdbcDbIf
        db.Connect("kokuho")
        Try
            ' The year, prefecture 48 and insurer 348 select the rows inserted above.
            Dim k As New ClsKousin(db) With {.gﾈﾝﾄﾞ = NENDO, .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = 48, .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 348}
            Assert.True(k.H083F更T())
            ' H0001 keeps the whole code and H0002 to H0004 its digit pairs 48, 34 and 03.
            Assert.Equal("483403 48 34 03", CStr(TestDb.Scalar("SELECT H0001 || ' ' || H0002 || ' ' || H0003 || ' ' || H0004 FROM HENY09F31 WHERE TCD = 48 AND HCD = 348")))
            Assert.Equal(0.75D, CDec(TestDb.Scalar("SELECT H0017 FROM HENY09F31 WHERE TCD = 48 AND HCD = 348")))
        Finally
            db.Disconnect()
            clean()
        End Try
    End Sub
End Class
