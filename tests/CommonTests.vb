Imports SELNETIX

''' <summary>The rules the jobs rest on: rounding, eras, the optimistic lock, rollback.</summary>
Public Class CommonTests

    ''' <summary>
    ''' The integer modes line up with MidpointRounding's own values, ToEven 0 and AwayFromZero 1,
    ''' so either form of the third argument picks the same rule. A tie goes away from zero under 1,
    ''' so 2.5 gives 3 and -2.5 gives -3, and to the even neighbour under 0, so 2.5 gives 2. At four
    ''' digits 0.12345 is a tie: away gives 0.1235, and even gives 0.1234 because 4 is even.
    ''' </summary>
    <Fact>
    Public Sub Round_mode_1_is_half_away_from_zero_and_mode_0_half_to_even()
        Assert.Equal(3D, ClsCommon.Round(2.5D, 0, 1))
        Assert.Equal(-3D, ClsCommon.Round(-2.5D, 0, 1))
        Assert.Equal(2D, ClsCommon.Round(2.5D, 0, 0))
        Assert.Equal(0.1235D, ClsCommon.Round(0.12345D, 4, MidpointRounding.AwayFromZero))
        Assert.Equal(0.1234D, ClsCommon.Round(0.12345D, 4, MidpointRounding.ToEven))
    End Sub

    ''' <summary>
    ''' GetWareki takes a yyyyMMdd string, a Date or a yyyy/MM/dd string, and returns the era name,
    ''' a space and the year within that era.
    ''' </summary>
    <Fact>
    Public Sub GetWareki_changes_era_on_1_May_2019()
        Dim cm As New ClsCommon
        Assert.Equal("平成 31", cm.GetWareki("20190430"))
        Assert.Equal("令和 1", cm.GetWareki(New Date(2019, 5, 1)))
        Assert.Equal("令和 2", cm.GetWareki("2020/04/01"))
        ' The fiscal year 2019 is shown as 令和1 (a date before May is looked up five months on).
        Assert.Equal("令和 1", cm.GetWarekiR(New Date(2019, 1, 1)))
    End Sub

    <Fact>
    Public Sub Update_with_a_stale_stamp_changes_no_row()
        ' Clearing TCD 91 first means the updates start from one known row, whatever an earlier
        ' run left.
        TestDb.Exec("DELETE FROM 都道府県ﾏｽﾀ WHERE TCD = 91")
        TestDb.Exec("INSERT INTO 都道府県ﾏｽﾀ (TCD, TNM) VALUES (91, ?)", "試験県")
        Dim db As New OdbcDbIf
        db.Connect("kokuho")
        Try
            Assert.Equal(1, db.ExecuteSql5("UPDATE 都道府県ﾏｽﾀ SET TNM = '新県' WHERE TCD = 91 AND TNM = '試験県'", -1))
            ' This UPDATE still names the old TNM, so once the first one has changed it to 新県 no
            ' row matches. The zero ExecuteSql5 returns is how a caller learns that someone else
            ' changed the row first.
            Assert.Equal(0, db.ExecuteSql5("UPDATE 都道府県ﾏｽﾀ SET TNM = '別県' WHERE TCD = 91 AND TNM = '試験県'", -1))
        Finally
            ' The connection is closed in Finally so a failing assertion does not leave it open.
            db.Disconnect()
        End Try
        ' The value is read back through ClsCommon after db is closed, which shows the first
        ' update stayed.
        Assert.Equal("新県", New ClsCommon().Refer("都道府県ﾏｽﾀ", "TNM", "TCD = 91", ""))
    End Sub

    <Fact>
    Public Sub A_failed_transaction_rolls_back_every_command_in_it()
        TestDb.Exec("DELETE FROM 都道府県ﾏｽﾀ WHERE TCD IN (92, 93)")
        Dim db As New OdbcDbIf
        db.Connect("kokuho")
        db.BeginTransaction()
        Try
            db.ExecuteSql("INSERT INTO 都道府県ﾏｽﾀ (TCD, TNM) VALUES (92, 'A')", -1)
            ' The second INSERT repeats TCD 92 and must throw. Rolling back then has to undo the
            ' first INSERT too, although that one succeeded.
            Assert.ThrowsAny(Of Exception)(Sub() db.ExecuteSql("INSERT INTO 都道府県ﾏｽﾀ (TCD, TNM) VALUES (92, 'B')", -1))
            db.RollbackTransaction()
        Finally
            db.Disconnect()
        End Try
        Dim cm As New ClsCommon
        ' Refer2 gives a Decimal, so the count is compared with 0D.
        Assert.Equal(0D, cm.Refer2("都道府県ﾏｽﾀ", "COUNT(*)", "TCD = 92", ""))
        ' Log_Put writes on its own connection and keeps its row whatever the caller's transaction does.
        Assert.True(cm.Log_Put("testuser93", "2020/01/01", "2020/01/01", "試験", "変更申請", "ロールバック試験", ""))
        Assert.Equal(1D, cm.Refer2("log情報", "COUNT(*)", "ID = 'testuser93' AND 動作内容 = 'ロールバック試験'", ""))
        TestDb.Exec("DELETE FROM log情報 WHERE ID = 'testuser93'")
    End Sub
End Class
