' Shows the DIV 'H' rows of ﾈｯﾄﾜｰｸＦ for the session's prefecture and fiscal year forty at a time,
' and writes each row's tick back to its 読込Ｆ column. Page_Load clears a grid of two columns by
' twenty rows, runs FSEARCH2 or FSEARCH3 depending on 運用, and draws the first page through
' GAMEN_DISP. The page buttons call GAMEN_DISP again and the execute button calls GAMEN_UPDATE.
' Paging state lives in the hidden fields NOW_PAGE, TOP_HCD and LAST_HCD, and each slot is reached
' by a control name built from a field prefix, a column and a row number. GAMEN_DISP fills slots
' through ITEM_DSP, and it saves the current page through GAMEN_UPDATE before moving forward.
Imports System.Data.Odbc
Imports System.Web.UI.WebControls
Partial Public Class NET読選
    Inherits System.Web.UI.Page

#Region "ページの読み込み"
    ''' <summary>
    ''' 初期処理(起動時の処理)
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim rc As Integer
        ' kk is the column (1 or 2) and hk the row (1 to 20) of the slot grid; with a field prefix
        ' they form control names, so column 2, row 5 of HCD is HCD205.
        Dim kk As Integer
        Dim hk As Integer

        'セッションタイムアウトチェック
        If Not IsPostBack Then
            '初回のみ実行
            '引数取得
            '前[解除]ページからの引き継ぎがある場合
            If Page.PreviousPage IsNot Nothing Then
                ' Runs only on the first request and only when another page posted across to this
                ' one; if that page lacks the control, the current value stays.
                Dim MyUN = DirectCast(PreviousPage.FindControl("運用"), HiddenField)
                If MyUN IsNot Nothing Then
                    運用.Value = MyUN.Value
                End If
                Dim MyUserID = DirectCast(PreviousPage.FindControl("userid"), HiddenField)
                If MyUserID IsNot Nothing Then
                    userid.Value = MyUserID.Value
                End If
            End If
            ' Response.Redirect with a single argument ends the response, so the code below runs
            ' only when the session still holds Param.
            If Session("Param") Is Nothing Then
                'タイムアウトの場合 , セッションタイムアウト
                Response.Redirect("../KLKYO/login.aspx?mode=timeout")    'sessionなし
            Else
                '画面項目へ設定
                pm = CType(Session("Param"), ClsCommon.Param_Struct)
            End If


            ' These values are copied out of the session structure here because gchkkey and the
            ' prefecture lookups below read them.
            guserid = pm.guserid
            gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
            gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
            gdiv = pm.gdiv
            gmenu = pm.gmenu
            gikbn1 = pm.gikbn1
            gikbn2 = pm.gikbn2
            gikbn3 = pm.gikbn3
            gskbn1 = pm.gskbn1
            gskbn2 = pm.gskbn2
            gskbn3 = pm.gskbn3

            ' The key is concatenated from the year of gﾈﾝﾄﾞ, then the year and month of gﾈﾝｹﾞﾂ,
            ' then the prefecture in two digits, the number in three and gdiv in two; prefecture
            ' 7, number 12 and gdiv 3 add 0701203 after the date parts.
            gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

            ' Every query and update on this page filters on NENDO, so it must be set before
            ' GAMEN_DISP(0) runs.
            NENDO.Value = pm.gﾈﾝﾄﾞ

            '背景色初期化
            bodyid.Style("background-color") = "#F0F8F1"

            ' Resets all forty slots to read-only and blank before any data is drawn; a slot with
            ' a blank HCD is what GAMEN_UPDATE treats as the end of the page.
            For kk = 1 To 2
                For hk = 1 To 20
                    CType(Page.FindControl("読込Ｆ" & kk & hk.ToString("00")), CheckBox).Checked = False
                    With CType(Page.FindControl("SELNM" & kk & hk.ToString("00")), TextBox)
                        .ReadOnly = True
                        .Text = ""
                    End With
                    With CType(Page.FindControl("HCD" & kk & hk.ToString("00")), TextBox)
                        .ReadOnly = True
                        .Text = ""
                    End With
                    With CType(Page.FindControl("HNAME" & kk & hk.ToString("00")), TextBox)
                        .ReadOnly = True
                        .Text = ""
                    End With
                    With CType(Page.FindControl("存在有無" & kk & hk.ToString("00")), TextBox)
                        .ReadOnly = True
                        .Text = ""
                    End With
                    With CType(Page.FindControl("圧縮有無" & kk & hk.ToString("00")), TextBox)
                        .ReadOnly = True
                        .Text = ""
                    End With
                Next
            Next

            ' Two-digit prefecture code, so 7 becomes 07.
            TCD_INI.Value = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")                                '都道府県コード
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00").ToUpper                               '都道府県コード
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "")    '都道府県名

            ' Paging starts on page 1 with no last HCD, and there is no next page until
            ' GAMEN_DISP(0) reaches a fortieth row.
            NOW_PAGE.Value = "1"
            LAST_HCD.Value = ""

            '読物入力_一覧データの取得
            If 運用.Value = "1" Then
                FSEARCH3()
            Else
                FSEARCH2()
            End If

            ' ZENGO 0 draws the first page.
            rc = GAMEN_DISP(0)

            実行ボタン.OnClientClick = "return confirm('実行してもよろしいですか？');"
        End If

    End Sub
#End Region

#Region "実行ボタン"
    ''' <summary>
    ''' 実行ボタン
    ''' </summary>
    Protected Sub 実行ボタン_Click(sender As Object, e As EventArgs) Handles 実行ボタン.Click
        Dim rc As Boolean

        ' The session flag is set and control moves to the menu only after the save succeeds; on
        ' failure the page stays and shows the message set in MSG_STR.
        rc = GAMEN_UPDATE()
        If rc = True Then
            Session.Add("NET読選", "OK")
            Server.Transfer("HFDMENU1.aspx")    'ＨＦＤＭＥＮＵ１を呼出し
        End If

    End Sub
#End Region

#Region "終了ボタン"
    ''' <summary>
    ''' 終了ボタン
    ''' </summary>
    Protected Sub 中断ボタン_Click(sender As Object, e As EventArgs) Handles 中断ボタン.Click
        ' Leaves without calling GAMEN_UPDATE, so ticks changed since the last forward page move
        ' are not written.
        Server.Transfer("HFDMENU1.aspx")    'ＨＦＤＭＥＮＵ１を呼出し
    End Sub
#End Region

#Region "前頁ボタン"
    ''' <summary>
    ''' 前頁ボタン
    ''' </summary>
    Protected Sub 前頁ボタン_Click(sender As Object, e As EventArgs) Handles 前頁ボタン.Click
        Dim rc As Boolean

        ' ZENGO 2 steps back one page.
        rc = GAMEN_DISP(2)

    End Sub
#End Region

#Region "次頁ボタン"
    ''' <summary>
    ''' 次頁ボタン
    ''' </summary>
    Protected Sub 次頁ボタン_Click(sender As Object, e As EventArgs) Handles 次頁ボタン.Click
        Dim rc As Boolean

        ' ZENGO 1 steps forward and saves the current page first.
        rc = GAMEN_DISP(1)

    End Sub
#End Region


#Region "請求情報_一覧セット(GXY)"
    ''' <summary>
    ''' 請求情報_一覧セット(GXY)
    ''' </summary>
    Private Function GAMEN_DISP(ZENGO As Integer) As Boolean
        ' ZENGO picks the mode: 0 draws the first page, 1 moves forward, and 2 moves back by
        ' falling into the forward path. The result is True only for the early return on page 1 in
        ' back mode; all other paths keep the initial False, and the callers here do not act on
        ' the result.
        Dim sql As String
        Dim kk As Integer
        Dim hk As Integer
        Dim tcdNo As Integer
        Dim db As New OdbcDbIf
        Dim Connected As Boolean = False

        GAMEN_DISP = False

        tcdNo = CType(Session("Param"), ClsCommon.Param_Struct).gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        Dim lastHcdNo As Integer = Val(LAST_HCD.Value)
        ' Page number and last HCD are captured before any change, so a failed save in the forward
        ' path restores both, including the change that back mode makes before it falls through.
        Dim prevPage As String = NOW_PAGE.Value
        Dim prevLastHcd As String = LAST_HCD.Value

        Try
            db.Connect("kokuho")
            Connected = True

            If ZENGO = 0 Then
                Dim rd As OdbcDataReader = Nothing

                sql = ""
                sql &= "SELECT * FROM ﾈｯﾄﾜｰｸＦ"
                sql &= " WHERE TCD = " & tcdNo
                sql &= " AND HCD >= 1 AND HCD <= 887"
                ' Every query here limits HCD to 1 through 887 and DIV to 'H', and doubles single
                ' quotes in NENDO before placing it in the SQL text.
                sql &= " AND NENDO = '" & NENDO.Value.Replace("'", "''") & "'"
                sql &= " AND DIV='H'"
                ' Rows come in HCD then TUKI order, and each row fills one slot.
                sql &= " ORDER BY HCD ASC,TUKI ASC"

                rd = db.ExecuteSql2(sql, -1)

                If rd.HasRows Then
                    NOW_PAGE.Value = "1"
                    LAST_HCD.Value = ""

                    ' With kk at 1 and hk at 0, the first row lands in slot 1-01.
                    kk = 1
                    hk = 0

                    Do While rd.Read
                        If kk = 1 And hk = 0 Then
                            ' TOP_HCD records the first HCD on the page; back mode searches below
                            ' it.
                            TOP_HCD.Value = rd.Item("HCD")
                        End If
                        ' After row 20 of a column, filling continues at row 1 of the next column.
                        If hk >= 20 Then
                            hk = 0
                            kk += 1
                        End If
                        hk += 1
                        Call ITEM_DSP(kk, hk, rd)
                        ' Stops after slot 2-20 and keeps that fortieth row's HCD so forward mode
                        ' starts just above it; with fewer than forty rows LAST_HCD stays blank,
                        ' marking the last page.
                        If kk >= 2 And hk >= 20 Then
                            LAST_HCD.Value = rd.Item("HCD").ToString
                            Exit Do
                        End If
                    Loop

                    ' Blanks and disables every slot after the last filled one. With 25 rows, kk
                    ' is 2 and hk is 5, so slots 2-06 to 2-20 are cleared, and the step to hk 21
                    ' sets kk to 3 and ends the loop. With exactly forty rows that first step
                    ' already sets kk to 3, so nothing is cleared.
                    Do While kk <= 2 And hk <= 20
                        hk += 1
                        If hk > 20 Then
                            kk += 1
                            hk = 1
                        End If

                        If kk <= 2 And hk <= 20 Then
                            Dim chk As CheckBox = DirectCast(Page.FindControl("読込Ｆ" & kk & hk.ToString("00")), CheckBox)
                            chk.Checked = False
                            chk.Enabled = False
                            DirectCast(Page.FindControl("SELNM" & kk & hk.ToString("00")), TextBox).Text = ""
                            DirectCast(Page.FindControl("HCD" & kk & hk.ToString("00")), TextBox).Text = ""
                            DirectCast(Page.FindControl("HNAME" & kk & hk.ToString("00")), TextBox).Text = ""
                            DirectCast(Page.FindControl("存在有無" & kk & hk.ToString("00")), TextBox).Text = ""
                            DirectCast(Page.FindControl("圧縮有無" & kk & hk.ToString("00")), TextBox).Text = ""
                        End If
                    Loop
                End If

                rd.Dispose()

            End If

            If ZENGO = 2 Then
                ''前頁処理
                If NOW_PAGE.Value = "1" Then
                    Return True
                End If


                Dim rd As OdbcDataReader = Nothing

                sql = ""
                sql &= "SELECT * FROM ﾈｯﾄﾜｰｸＦ"
                sql &= " WHERE TCD = " & tcdNo
                ' Earlier rows are those below TOP_HCD, read in descending order to count back
                ' from the current page.
                sql &= " AND HCD < " & Integer.Parse(TOP_HCD.Value)
                sql &= " AND HCD >= 1 AND HCD <= 887"
                sql &= " AND NENDO = '" & NENDO.Value.Replace("'", "''") & "'"
                sql &= " AND DIV='H'"
                sql &= " ORDER BY HCD DESC"

                rd = db.ExecuteSql2(sql, -1)

                If rd.HasRows Then
                    ' Lowered by two because the forward path below adds one back, for a net step
                    ' of one page.
                    NOW_PAGE.Value = (Integer.Parse(NOW_PAGE.Value) - 2).ToString
                    kk = 0
                    Do While rd.Read
                        kk += 1
                        ' At the fortieth earlier row, LAST_HCD is set one below its HCD and the
                        ' mode switches to forward, so the block below redraws from that row. With
                        ' TOP_HCD 101 and one row per HCD, the fortieth is 61, LAST_HCD becomes
                        ' 60, and the forward query returns HCD 61 upward.
                        If kk = 40 Then
                            LAST_HCD.Value = rd.Item("HCD") - 1
                            ZENGO = 1
                            Exit Do
                        End If
                    Loop
                End If

                rd.Dispose()

            End If

            If ZENGO = 1 Then
                ''次頁処理
                If LAST_HCD.Value = "" Then
                    ' A blank LAST_HCD means the last page is already shown.
                    Return False
                End If

                ' The current ticks are written before the slots are overwritten; if the write
                ' fails, the paging fields are restored and the display is unchanged. GAMEN_UPDATE
                ' uses its own connection and transaction, apart from the one open here.
                If Not GAMEN_UPDATE() Then
                    NOW_PAGE.Value = prevPage
                    LAST_HCD.Value = prevLastHcd
                    Return False
                End If

                Dim rd As OdbcDataReader = Nothing
                sql = ""
                sql &= "SELECT * FROM ﾈｯﾄﾜｰｸＦ"
                sql &= " WHERE TCD = " & tcdNo
                ' The next page starts above the HCD that ended the current page.
                sql &= " AND HCD > " & Integer.Parse(LAST_HCD.Value)
                sql &= " AND HCD >= 1 AND HCD <= 887"
                sql &= " AND NENDO = '" & NENDO.Value.Replace("'", "''") & "'"
                sql &= " AND DIV='H'"
                sql &= " ORDER BY HCD ASC,TUKI ASC"

                rd = db.ExecuteSql2(sql, -1)

                If rd.HasRows Then
                    ' The page number rises only when later rows exist; otherwise the current
                    ' slots stay as they are.
                    NOW_PAGE.Value = (Integer.Parse(NOW_PAGE.Value) + 1).ToString
                    LAST_HCD.Value = ""

                    kk = 1
                    hk = 0

                    Do While rd.Read
                        If kk = 1 And hk = 0 Then
                            TOP_HCD.Value = rd.Item("HCD")
                        End If
                        If hk >= 20 Then
                            hk = 0
                            kk += 1
                        End If
                        hk += 1
                        Call ITEM_DSP(kk, hk, rd)
                        If kk >= 2 And hk >= 20 Then
                            LAST_HCD.Value = rd.Item("HCD")
                            Exit Do
                        End If
                    Loop

                    ' Same clearing of unused slots as in the first-page mode.
                    Do While kk <= 2 And hk <= 20
                        hk += 1
                        If hk > 20 Then
                            kk += 1
                            hk = 1
                        End If

                        If kk <= 2 And hk <= 20 Then
                            Dim chk As CheckBox = DirectCast(Page.FindControl("読込Ｆ" & kk & hk.ToString("00")), CheckBox)
                            chk.Checked = False
                            chk.Enabled = False
                            DirectCast(Page.FindControl("SELNM" & kk & hk.ToString("00")), TextBox).Text = ""
                            DirectCast(Page.FindControl("HCD" & kk & hk.ToString("00")), TextBox).Text = ""
                            DirectCast(Page.FindControl("HNAME" & kk & hk.ToString("00")), TextBox).Text = ""
                            DirectCast(Page.FindControl("存在有無" & kk & hk.ToString("00")), TextBox).Text = ""
                            DirectCast(Page.FindControl("圧縮有無" & kk & hk.ToString("00")), TextBox).Text = ""
                        End If
                    Loop

                End If

                rd.Dispose()

            End If

        Catch ex As Exception
            ' Errors are shown through MSG_STR with MSG_KBN 1 rather than thrown; the Finally
            ' block disconnects only if Connect succeeded.
            MSG_STR.Value = "GAMEN_DISP " & ex.Message
            MSG_KBN.Value = "1"
        Finally
            If Connected Then
                db.Disconnect()
            End If
        End Try

    End Function
#End Region

#Region "画面表示"
    ''' <summary>
    ''' 一覧セット(GXY)
    ''' </summary>
    Private Function ITEM_DSP(X As Integer, Y As Integer, rd As System.Data.Odbc.OdbcDataReader) As Boolean

        ' Fills the slot at column X, row Y from the reader's current row and returns True when
        ' every control was set; on an error the slot may be partly filled and the error is shown
        ' through MSG_STR.
        ITEM_DSP = False

        Try

            Dim chk As CheckBox = DirectCast(Page.FindControl("読込Ｆ" & X & Y.ToString("00")), CheckBox)
            Dim ChkText As TextBox = DirectCast(Page.FindControl("SELNM" & X & Y.ToString("00")), TextBox)
            ' Enabled here, then set again below from 圧縮有無.
            chk.Enabled = True

            ' A 読込Ｆ of 1 ticks the box and shows 選択 beside it.
            If rd.Item("読込Ｆ") = 1 Then
                chk.Checked = True
                ChkText.Text = "選択"
            Else
                chk.Checked = False
                ChkText.Text = ""
            End If

            ' The box can be changed only on rows whose 圧縮有無 is 1; other rows still show their
            ' stored tick.
            If rd.Item("圧縮有無") = 1 Then
                chk.Enabled = True
            Else
                chk.Enabled = False
            End If

            With DirectCast(Page.FindControl("HCD" & X & Y.ToString("00")), TextBox)
                ' Shown in three digits, so HCD 5 appears as 005; GAMEN_UPDATE parses it back to
                ' 5.
                .Text = Integer.Parse(rd.Item("HCD")).ToString("000")
            End With

            With DirectCast(Page.FindControl("HNAME" & X & Y.ToString("00")), TextBox)
                ' The name is looked up with this row's TCD and HCD.
                .Text = cm.Refer("保険者マスタ", "HNM", "TCD=" & rd.Item("TCD") & " AND HCD=" & rd.Item("HCD"), "")
            End With

            With DirectCast(Page.FindControl("存在有無" & X & Y.ToString("00")), TextBox)
                ' Any nonzero 存在有無 shows 済 in blue, and zero shows 未 in red.
                If rd.Item("存在有無") <> 0 Then
                    .Text = "済"
                    .Style("color") = "#0000FF"
                Else
                    .Text = "未"
                    .Style("color") = "#FF0000"
                End If
            End With

            With DirectCast(Page.FindControl("圧縮有無" & X & Y.ToString("00")), TextBox)
                If rd.Item("圧縮有無") = 1 Then
                    .Text = "有"
                    .Style("color") = "#0000FF"
                Else
                    .Text = ""
                    .Style("color") = "#000000"
                End If
            End With

            Return True

        Catch ex As Exception
            MSG_STR.Value = "ITEM_DSP " & ex.Message
            MSG_KBN.Value = "1"
        End Try

    End Function
#End Region

#Region "入力情報の更新(UPDATE)"
    ''' <summary>
    ''' 入力情報を更新する
    ''' </summary>
    Private Function GAMEN_UPDATE() As Boolean
        ' Writes each filled slot's tick to 読込Ｆ inside one transaction, so either every row on the
        ' page is updated or, on an error, none is; it returns True only after the commit.
        Dim sql As String
        Dim tcdNo As Integer
        Dim kk As Integer
        Dim hk As Integer
        Dim Breaked As Boolean = False
        Dim db As New OdbcDbIf
        Dim Connected As Boolean = False

        GAMEN_UPDATE = False

        tcdNo = CType(Session("Param"), ClsCommon.Param_Struct).gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ

        Try
            db.Connect("kokuho")
            Connected = True

            db.BeginTransaction()

            For kk = 1 To 2
                For hk = 1 To 20
                    Dim HCD = CType(Page.FindControl("HCD" & kk & hk.ToString("00")), TextBox)
                    ' Slots are filled in order from 1-01, so the first blank HCD marks the end of
                    ' the page's data; Breaked carries the stop out to the outer loop.
                    If HCD.Text = "" Then
                        Breaked = True
                        Exit For
                    Else
                        Dim chk = CType(Page.FindControl("読込Ｆ" & kk & hk.ToString("00")), CheckBox)

                        sql = ""
                        sql &= "UPDATE ﾈｯﾄﾜｰｸＦ"

                        ' An unticked box writes 0 and a ticked box writes 1, whether or not the
                        ' value changed.
                        If chk.Checked = False Then
                            sql &= " SET 読込Ｆ = 0"
                        Else
                            sql &= " SET 読込Ｆ = 1"
                        End If

                        sql &= " WHERE TCD = " & tcdNo
                        ' HCD text such as 005 is parsed back to 5 to match the numeric column.
                        sql &= "   AND HCD = " & Integer.Parse(HCD.Text)
                        sql &= "   AND DIV = 'H'"
                        sql &= "   AND NENDO = '" & NENDO.Value.Replace("'", "''") & "'"

                        db.ExecuteSql5(sql, -1)

                    End If
                Next
                If Breaked Then
                    Exit For
                End If
            Next

            db.CommitTransaction()

            Return True

        Catch ex As Exception
            ' On failure every update made in this call is rolled back, a fixed message is shown,
            ' and the method returns its initial False.
            db.RollbackTransaction()
            MSG_STR.Value = "入力情報の更新に失敗しました。"
            MSG_KBN.Value = "1"
        Finally
            If Connected Then
                db.Disconnect()
            End If
        End Try

    End Function
#End Region

End Class
