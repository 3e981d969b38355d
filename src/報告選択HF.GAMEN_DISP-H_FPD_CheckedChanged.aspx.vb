Imports System.Data.Odbc
Imports System.Web.UI.WebControls

Partial Public Class 報告選択HF
    Inherits System.Web.UI.Page

    '一覧の取得（報告マスタ・保険者マスタ・状況F）
    Private Const SQL_LIST As String = "SELECT h.TCD, h.HCD, h.H_FPD, m.HNM, j.印刷F" &
                                       " FROM 報告マスタ h" &
                                       " LEFT JOIN 保険者マスタ m ON m.TCD = h.TCD AND m.HCD = h.HCD" &
                                       " LEFT JOIN 状況F j ON j.NENDO = ? AND j.TCD = h.TCD AND j.HCD = h.HCD AND j.DIV = 'H'" &
                                       " WHERE h.TCD = ? AND h.HCD >= 1 AND h.HCD <= 887"

#Region "請求情報_一覧セット(GXY)"
    ''' <summary>
    ''' 一覧セット　ZENGO 0:先頭頁 1:次頁 2:前頁（3列×22行＝66件/頁）
    ''' </summary>
    Private Function GAMEN_DISP(ZENGO As Integer) As Boolean
        ' kk is the column (1 to 3) and hk the row (1 to 22) of the on-screen grid of 66 cells.
        Dim kk As Integer
        Dim hk As Integer
        Dim tcdNo As Integer
        Dim db As New OdbcDbIf
        Dim Connected As Boolean = False
        Dim rd As OdbcDataReader = Nothing
        ' Kept so the Catch can put the paging state back when a query fails.
        Dim prevPage As String = NOW_PAGE.Value
        Dim prevLastHcd As String = LAST_HCD.Value

        ' False is returned only when the Catch below handles an exception; every other path
        ' returns True.
        GAMEN_DISP = False

        tcdNo = CType(Session("Param"), ClsCommon.Param_Struct).gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ

        Try
            ' Each call opens its own connection, and Finally closes it.
            db.Connect("kokuho")
            Connected = True

            ' The previous page is found by counting back one full page from the current top row,
            ' then reusing the next-page branch to draw it.
            If ZENGO = 2 Then
                ''前頁処理
                If NOW_PAGE.Value = "1" Then
                    ' Page 1 has no previous page, so nothing is queried or redrawn.
                    Return True
                End If
                ' Rows before the current top HCD are read newest first, counting back 66, which
                ' is one page.
                rd = db.ExecuteSql2(SQL_LIST & " AND h.HCD < ? ORDER BY h.HCD DESC", -1, New Object() {CDate(NENDO.Value), tcdNo, Integer.Parse(TOP_HCD.Value)})
                kk = 0
                Do While rd.Read
                    kk += 1
                    If kk = 66 Then
                        '66件前の保険者から次頁処理で表示
                        LAST_HCD.Value = rd.Item("HCD") - 1
                        ' For example, TOP_HCD 140 with the 66th earlier row at HCD 60 gives
                        ' LAST_HCD 59, so the query "HCD > 59" starts at 60. NOW_PAGE 3 becomes 1
                        ' here, and the +1 below makes it 2.
                        NOW_PAGE.Value = (Integer.Parse(NOW_PAGE.Value) - 2).ToString
                        ' Switches to the next-page branch below, which draws the page from
                        ' LAST_HCD.
                        ZENGO = 1
                        Exit Do
                    End If
                Loop
                ' The reader is closed before GAMEN_UPDATE and the next query use the same
                ' connection. Setting it to Nothing stops Finally from disposing it again.
                rd.Dispose()
                rd = Nothing
            End If

            If ZENGO = 1 Then
                ''次頁処理
                If LAST_HCD.Value = "" Then
                    ' LAST_HCD is empty when the shown page was not filled to 66 rows, so no later
                    ' rows exist. The method returns without saving the checks.
                    Return False
                End If
                '表示中の頁の選択を保存
                GAMEN_UPDATE(db)
                ' GAMEN_UPDATE has saved the current page's checks before this runs. Its rethrown
                ' exception lands in the Catch here, which replaces its message with one prefixed
                ' "GAMEN_DISP".
                rd = db.ExecuteSql2(SQL_LIST & " AND h.HCD > ? ORDER BY h.HCD ASC", -1, New Object() {CDate(NENDO.Value), tcdNo, Integer.Parse(LAST_HCD.Value)})
            ElseIf ZENGO = 0 Then
                rd = db.ExecuteSql2(SQL_LIST & " ORDER BY h.HCD ASC", -1, New Object() {CDate(NENDO.Value), tcdNo})
            Else
                ' Any ZENGO other than 0, 1 or 2 does nothing.
                Return True
            End If

            ' When no rows come back, the grid, NOW_PAGE and LAST_HCD keep their previous
            ' contents.
            If rd.HasRows Then
                If ZENGO = 0 Then
                    NOW_PAGE.Value = "1"
                Else
                    NOW_PAGE.Value = (Integer.Parse(NOW_PAGE.Value) + 1).ToString
                End If
                ' Cleared so it stays empty unless the 66th cell gets filled below.
                LAST_HCD.Value = ""

                kk = 1
                hk = 0
                Do While rd.Read
                    If kk = 1 And hk = 0 Then
                        ' The first row's HCD becomes TOP_HCD, where a later previous-page request
                        ' counts back from.
                        TOP_HCD.Value = rd.Item("HCD")
                    End If
                    ' Moves to the next column after 22 rows. For example, the 23rd row goes to
                    ' (2,1) and the 45th to (3,1).
                    If hk >= 22 Then
                        hk = 0
                        kk += 1
                    End If
                    hk += 1
                    Call ITEM_DSP(kk, hk, rd)
                    ' The 66th row fills (3,22). Its HCD becomes the start point for the next
                    ' page, and any further rows are left unread.
                    If kk >= 3 And hk >= 22 Then
                        LAST_HCD.Value = rd.Item("HCD").ToString
                        Exit Do
                    End If
                Loop

                '残りの行をクリア
                Do While kk <= 3 And hk <= 22
                    ' Clearing starts after the last filled cell. For example, 30 rows end at
                    ' (2,8), so (2,9) through (3,22) are blanked. After a full page, hk becomes
                    ' 23, kk becomes 4, and nothing is cleared.
                    hk += 1
                    If hk > 22 Then
                        kk += 1
                        hk = 1
                    End If
                    If kk <= 3 And hk <= 22 Then
                        ' Blank cells are disabled and get an empty HCD, which is where
                        ' GAMEN_UPDATE stops reading a column.
                        Dim chk As CheckBox = DirectCast(Page.FindControl("H_FPD" & kk & hk.ToString("00")), CheckBox)
                        chk.Checked = False
                        chk.Enabled = False
                        DirectCast(Page.FindControl("H_FPDV" & kk & hk.ToString("00")), TextBox).Text = ""
                        DirectCast(Page.FindControl("HCD" & kk & hk.ToString("00")), TextBox).Text = ""
                        DirectCast(Page.FindControl("HNM" & kk & hk.ToString("00")), TextBox).Text = ""
                        DirectCast(Page.FindControl("印刷F" & kk & hk.ToString("00")), TextBox).Text = ""
                    End If
                Loop
            End If

            Return True

        Catch ex As Exception
            ' Restores the page number and last HCD saved on entry, so a retry pages from the same
            ' place.
            NOW_PAGE.Value = prevPage
            LAST_HCD.Value = prevLastHcd
            MSG_STR.Value = "GAMEN_DISP " & ex.Message
            MSG_KBN.Value = "1"
        Finally
            If rd IsNot Nothing Then rd.Dispose()
            If Connected Then
                ' Disconnect also rolls back a transaction that GAMEN_UPDATE left open.
                db.Disconnect()
            End If
        End Try

    End Function
#End Region

#Region "画面表示"
    ''' <summary>
    ''' 一覧セット(GXY)
    ''' </summary>
    Private Sub ITEM_DSP(X As Integer, Y As Integer, rd As OdbcDataReader)
        ' Control IDs join prefix, column and two-digit row. For example, X=2 and Y=7 give
        ' "H_FPD207".
        Dim chk As CheckBox = DirectCast(Page.FindControl("H_FPD" & X & Y.ToString("00")), CheckBox)
        chk.Enabled = True
        ' A null value gives "", Val gives 0, and the box is left unchecked; only 1 checks it.
        chk.Checked = (Val(rd.Item("H_FPD").ToString) = 1)
        DirectCast(Page.FindControl("H_FPDV" & X & Y.ToString("00")), TextBox).Text = IIf(chk.Checked, "選択", "")
        ' HCD 5 is shown as "005".
        DirectCast(Page.FindControl("HCD" & X & Y.ToString("00")), TextBox).Text = CInt(rd.Item("HCD")).ToString("000")
        DirectCast(Page.FindControl("HNM" & X & Y.ToString("00")), TextBox).Text = rd.Item("HNM").ToString
        With DirectCast(Page.FindControl("印刷F" & X & Y.ToString("00")), TextBox)
            ' 印刷F is null when the LEFT JOIN finds no 状況F row; that gives 0, so the cell shows "未"
            ' in red.
            If Val(rd.Item("印刷F").ToString) = 1 Then
                .Text = "済"
                .Style("color") = "#0000FF"
            Else
                .Text = "未"
                .Style("color") = "#FF0000"
            End If
        End With
    End Sub
#End Region

#Region "入力情報の更新(UPDATE)"
    ''' <summary>
    ''' 表示中の頁の選択（H_FPD）を報告マスタへ更新する。db は呼出し元で接続済み
    ''' </summary>
    Private Function GAMEN_UPDATE(db As OdbcDbIf) As Boolean
        Dim tcdNo As Integer = CType(Session("Param"), ClsCommon.Param_Struct).gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ

        Try
            ' All updates for the page go into one transaction, so either every row is saved or
            ' none is.
            db.BeginTransaction()
            For kk As Integer = 1 To 3
                For hk As Integer = 1 To 22
                    ' The text is the padded code, such as "005"; Integer.Parse turns it back into
                    ' 5 for the WHERE clause.
                    Dim HCD = CType(Page.FindControl("HCD" & kk & hk.ToString("00")), TextBox)
                    '空欄以降はデータなし
                    If HCD.Text = "" Then
                        ' Exit For leaves only the row loop, so the next column is still checked
                        ' from its first row. Because the grid fills column by column, that column
                        ' is empty too.
                        Exit For
                    End If
                    Dim chk = CType(Page.FindControl("H_FPD" & kk & hk.ToString("00")), CheckBox)
                    ' A checked box stores "1" and an unchecked one stores "0".
                    db.ExecuteSql5("UPDATE 報告マスタ SET H_FPD = ? WHERE TCD = ? AND HCD = ?", -1,
                                   New Object() {IIf(chk.Checked, "1", "0"), tcdNo, Integer.Parse(HCD.Text)})
                Next
            Next
            db.CommitTransaction()
            Return True

        Catch ex As Exception
            ' Rolls back and then rethrows, so the caller's Catch decides what the page shows.
            db.RollbackTransaction()
            MSG_STR.Value = "入力情報の更新に失敗しました。"
            MSG_KBN.Value = "1"
            Throw
        End Try

    End Function
#End Region

#Region "選択チェック"
    ''' <summary>
    ''' One handler serves all 66 boxes and runs on the postback after a box changes.
    ''' </summary>
    Protected Sub H_FPD_CheckedChanged(sender As Object, e As EventArgs) Handles H_FPD101.CheckedChanged, H_FPD102.CheckedChanged, H_FPD103.CheckedChanged, H_FPD104.CheckedChanged, H_FPD105.CheckedChanged, H_FPD106.CheckedChanged,
                                                                                 H_FPD107.CheckedChanged, H_FPD108.CheckedChanged, H_FPD109.CheckedChanged, H_FPD110.CheckedChanged, H_FPD111.CheckedChanged, H_FPD112.CheckedChanged,
                                                                                 H_FPD113.CheckedChanged, H_FPD114.CheckedChanged, H_FPD115.CheckedChanged, H_FPD116.CheckedChanged, H_FPD117.CheckedChanged, H_FPD118.CheckedChanged,
                                                                                 H_FPD119.CheckedChanged, H_FPD120.CheckedChanged, H_FPD121.CheckedChanged, H_FPD122.CheckedChanged,
                                                                                 H_FPD201.CheckedChanged, H_FPD202.CheckedChanged, H_FPD203.CheckedChanged, H_FPD204.CheckedChanged, H_FPD205.CheckedChanged, H_FPD206.CheckedChanged,
                                                                                 H_FPD207.CheckedChanged, H_FPD208.CheckedChanged, H_FPD209.CheckedChanged, H_FPD210.CheckedChanged, H_FPD211.CheckedChanged, H_FPD212.CheckedChanged,
                                                                                 H_FPD213.CheckedChanged, H_FPD214.CheckedChanged, H_FPD215.CheckedChanged, H_FPD216.CheckedChanged, H_FPD217.CheckedChanged, H_FPD218.CheckedChanged,
                                                                                 H_FPD219.CheckedChanged, H_FPD220.CheckedChanged, H_FPD221.CheckedChanged, H_FPD222.CheckedChanged,
                                                                                 H_FPD301.CheckedChanged, H_FPD302.CheckedChanged, H_FPD303.CheckedChanged, H_FPD304.CheckedChanged, H_FPD305.CheckedChanged, H_FPD306.CheckedChanged,
                                                                                 H_FPD307.CheckedChanged, H_FPD308.CheckedChanged, H_FPD309.CheckedChanged, H_FPD310.CheckedChanged, H_FPD311.CheckedChanged, H_FPD312.CheckedChanged,
                                                                                 H_FPD313.CheckedChanged, H_FPD314.CheckedChanged, H_FPD315.CheckedChanged, H_FPD316.CheckedChanged, H_FPD317.CheckedChanged, H_FPD318.CheckedChanged,
                                                                                 H_FPD319.CheckedChanged, H_FPD320.CheckedChanged, H_FPD321.CheckedChanged, H_FPD322.CheckedChanged
        ' Right(ID, 3) maps, for example, "H_FPD213" to "213" and so to "H_FPDV213". Only the
        ' label changes here; the database is written on paging or on 実行ボタン.
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        '同じ位置の選択表示（H_FPDVkrr）
        DirectCast(Page.FindControl("H_FPDV" & Right(chk.ID, 3)), TextBox).Text = IIf(chk.Checked, "選択", "")
    End Sub
#End Region

End Class
