''' <summary>Jobs of the menus, run from the portal stand-in against the running program.</summary>
Public Class MenuTests

    <Fact>
    Public Sub Prefecture_user_enters_HMENU3_with_the_year_and_prefecture_given()
        TestDb.Exec("DELETE FROM 都道府県ﾏｽﾀ WHERE TCD = 45")
        TestDb.Exec("INSERT INTO 都道府県ﾏｽﾀ (TCD, TNM) VALUES (45, ?)", "宮崎県")
        Dim b As New Browser
        b.Enter("pref45", 45, 0, 2020)
        Assert.EndsWith("/HMENU3.aspx", b.Url.AbsolutePath)
        Assert.Contains("令和 2年度", b.Html)
        Assert.Contains("value=""45""", b.Html)
        Assert.Contains("宮崎県", b.Html)
    End Sub
End Class
