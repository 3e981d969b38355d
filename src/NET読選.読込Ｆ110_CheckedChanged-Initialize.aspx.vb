Imports System.IO.Compression
Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Microsoft.VisualBasic
Imports Microsoft.AspNet.Identity

Partial Class NET読選
    Inherits System.Web.UI.Page

#Region "チェックボックスイベント"

    ''' <summary>
    ''' Each handler passes its own checkbox's name to CHK_SET, which uses the name to find the
    ''' matching SELNM label, so all handlers share one body.
    ''' </summary>
    Protected Sub 読込Ｆ110_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ110.CheckedChanged
        CHK_SET("読込Ｆ110")
    End Sub

    Protected Sub 読込Ｆ111_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ111.CheckedChanged
        CHK_SET("読込Ｆ111")
    End Sub

    Protected Sub 読込Ｆ112_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ112.CheckedChanged
        CHK_SET("読込Ｆ112")
    End Sub

    Protected Sub 読込Ｆ113_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ113.CheckedChanged
        CHK_SET("読込Ｆ113")
    End Sub

    Protected Sub 読込Ｆ114_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ114.CheckedChanged
        CHK_SET("読込Ｆ114")
    End Sub

    Protected Sub 読込Ｆ115_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ115.CheckedChanged
        CHK_SET("読込Ｆ115")
    End Sub

    Protected Sub 読込Ｆ116_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ116.CheckedChanged
        CHK_SET("読込Ｆ116")
    End Sub

    Protected Sub 読込Ｆ117_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ117.CheckedChanged
        CHK_SET("読込Ｆ117")
    End Sub

    Protected Sub 読込Ｆ118_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ118.CheckedChanged
        CHK_SET("読込Ｆ118")
    End Sub

    Protected Sub 読込Ｆ119_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ119.CheckedChanged
        CHK_SET("読込Ｆ119")
    End Sub

    Protected Sub 読込Ｆ120_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ120.CheckedChanged
        CHK_SET("読込Ｆ120")
    End Sub

    Protected Sub 読込Ｆ201_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ201.CheckedChanged
        CHK_SET("読込Ｆ201")
    End Sub

    Protected Sub 読込Ｆ202_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ202.CheckedChanged
        CHK_SET("読込Ｆ202")
    End Sub

    Protected Sub 読込Ｆ203_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ203.CheckedChanged
        CHK_SET("読込Ｆ203")
    End Sub

    Protected Sub 読込Ｆ204_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ204.CheckedChanged
        CHK_SET("読込Ｆ204")
    End Sub

    Protected Sub 読込Ｆ205_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ205.CheckedChanged
        CHK_SET("読込Ｆ205")
    End Sub

    Protected Sub 読込Ｆ206_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ206.CheckedChanged
        CHK_SET("読込Ｆ206")
    End Sub

    Protected Sub 読込Ｆ207_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ207.CheckedChanged
        CHK_SET("読込Ｆ207")
    End Sub

    Protected Sub 読込Ｆ208_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ208.CheckedChanged
        CHK_SET("読込Ｆ208")
    End Sub

    Protected Sub 読込Ｆ209_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ209.CheckedChanged
        CHK_SET("読込Ｆ209")
    End Sub

    Protected Sub 読込Ｆ210_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ210.CheckedChanged
        CHK_SET("読込Ｆ210")
    End Sub

    Protected Sub 読込Ｆ211_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ211.CheckedChanged
        CHK_SET("読込Ｆ211")
    End Sub

    Protected Sub 読込Ｆ212_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ212.CheckedChanged
        CHK_SET("読込Ｆ212")
    End Sub

    Protected Sub 読込Ｆ213_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ213.CheckedChanged
        CHK_SET("読込Ｆ213")
    End Sub

    Protected Sub 読込Ｆ214_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ214.CheckedChanged
        CHK_SET("読込Ｆ214")
    End Sub

    Protected Sub 読込Ｆ215_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ215.CheckedChanged
        CHK_SET("読込Ｆ215")
    End Sub

    Protected Sub 読込Ｆ216_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ216.CheckedChanged
        CHK_SET("読込Ｆ216")
    End Sub

    Protected Sub 読込Ｆ217_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ217.CheckedChanged
        CHK_SET("読込Ｆ217")
    End Sub

    Protected Sub 読込Ｆ218_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ218.CheckedChanged
        CHK_SET("読込Ｆ218")
    End Sub

    Protected Sub 読込Ｆ219_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ219.CheckedChanged
        CHK_SET("読込Ｆ219")
    End Sub

    Protected Sub 読込Ｆ220_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ220.CheckedChanged
        CHK_SET("読込Ｆ220")
    End Sub

    ''チェックボックスイベント
    Private Function CHK_SET(NM As String) As Boolean
        ' The name is the three-character prefix 読込Ｆ followed by the three-digit slot number. For
        ' "読込Ｆ110", Substring(3, 3) gives "110", so the label looked up is "SELNM110".
        Dim CHK As CheckBox = CType(Page.FindControl(NM), CheckBox)
        Dim TXT As TextBox = CType(Page.FindControl("SELNM" + NM.Substring(3, 3)), TextBox)

        ' Only the label text follows the tick here. 読込Ｆ in the database changes when GAMEN_UPDATE
        ' runs, from 実行 or when 次頁 or 前頁 move to another page.
        If CHK.Checked Then
            TXT.Text = "選択"
        Else
            TXT.Text = ""
        End If

        ' Callers ignore the result.
        Return True
    End Function

#End Region

    ''全選択
    Protected Sub 全選択_Click(sender As Object, e As EventArgs) Handles 全選択.Click
        ' 全選択 works on the whole year and prefecture, not just the 40 slots on screen, and then
        ' redraws from page 1.
        Dim SQLSTR As String = ""
        Dim TCD As Integer = 0
        Dim DB_NET As New OdbcDbIf
        Dim DBOPEN As Boolean = False

        ' TCD_INI holds the two-digit prefecture code set on the first load. Val turns "13" into
        ' 13 and an empty value into 0.
        TCD = Val(Me.TCD_INI.Value)

        Try
            '汎用データベース接続
            Call DB_NET.Connect("kokuho")
            DBOPEN = True

            ' The HCD range, year and DIV conditions match the ones GAMEN_DISP uses to list rows,
            ' so the update covers the same rows the pages can show.
            SQLSTR = ""
            SQLSTR += "UPDATE ﾈｯﾄﾜｰｸＦ"
            SQLSTR += " SET 読込Ｆ = 1"
            SQLSTR += " WHERE TCD = " & TCD
            SQLSTR += " AND HCD >= 1 AND HCD <= 887"
            SQLSTR += " AND NENDO = '" & Replace(Me.NENDO.Value, "'", "''") & "'"
            SQLSTR += " AND DIV='H'"
            '圧縮有無は「1：圧縮」のみ
            SQLSTR += " AND 圧縮有無 = 1"

            ' The statement runs without a transaction and affects every matching row at once.
            Call DB_NET.ExecuteSql5(SQLSTR, -1)

            ' The update connection is closed before GAMEN_DISP opens its own connection to redraw
            ' the list.
            If DBOPEN = True Then
                DB_NET.Disconnect()
            End If

            ' Redrawing reloads each slot's tick from the stored 読込Ｆ values. Ticks changed on
            ' screen but not yet saved are replaced, and the list starts again at the first page
            ' when rows exist.
            Call GAMEN_DISP(0)
        Catch ex As Exception
            ' Failures are reported through MSG_STR with the button name as a prefix, as the other
            ' handlers on this page do.
            Me.MSG_STR.Value = "全選択 " & ex.Message
            Me.MSG_KBN.Value = "1"
        Finally
            If DBOPEN = True Then
                DB_NET.Disconnect()
            End If

        End Try

    End Sub

    ''全解除
    Protected Sub 全解除_Click(sender As Object, e As EventArgs) Handles 全解除.Click
        ' 全解除 mirrors 全選択 and resets the flag for the whole year and prefecture before redrawing
        ' from page 1.
        Dim SQLSTR As String = ""
        Dim TCD As Integer = 0
        Dim DB_NET As New OdbcDbIf
        Dim DBOPEN As Boolean = False

        TCD = Val(Me.TCD_INI.Value)

        Try
            '汎用データベース接続
            Call DB_NET.Connect("kokuho")
            DBOPEN = True

            ' There is no 圧縮有無 condition here, so rows whose checkbox is disabled are also
            ' cleared. This is unlike 全選択, which only sets compressed rows.
            SQLSTR = ""
            SQLSTR += "UPDATE ﾈｯﾄﾜｰｸＦ"
            SQLSTR += " SET 読込Ｆ = 0"
            SQLSTR += " WHERE TCD = " & TCD
            SQLSTR += " AND HCD >= 1 AND HCD <= 887"
            SQLSTR += " AND NENDO = '" & Replace(Me.NENDO.Value, "'", "''") & "'"
            SQLSTR += " AND DIV='H'"

            Call DB_NET.ExecuteSql5(SQLSTR, -1)

            If DBOPEN = True Then
                DB_NET.Disconnect()
            End If

            ' After the reset, every slot shows unticked with an empty label, because ITEM_DSP
            ' reads the stored 0.
            Call GAMEN_DISP(0)
        Catch ex As Exception
            ' Errors stay on the page as a message instead of being thrown.
            Me.MSG_STR.Value = "全解除 " & ex.Message
            Me.MSG_KBN.Value = "1"
        Finally
            If DBOPEN = True Then
                DB_NET.Disconnect()
            End If

        End Try

    End Sub

    ''共通変数
    Public Structure tag_NETWK2
        ''' <summary>
        ''' Holds the attributes of one data file. The path is kept both in full and without the
        ''' directory, next to its dates, record count and the two codes.
        ''' </summary>
        Dim FULL_PATH As String '①ファイル名(フルPATH)
        Dim LZH_NAME As String '①ファイル名(パスなし)
        Dim FILE_DATE As String '②9部7科一般月別 取込・更新日付
        Dim NENDO As String '③災害用年度
        Dim TUKI As String '④請求年月
        Dim STUKI As String '⑤診療開始年月
        Dim ETUKI As String '⑥診療終了年月
        ''' <summary>
        ''' Record count of the file, kept as a number unlike the date and period fields, which are
        ''' strings.
        ''' </summary>
        Dim SUU As Integer '⑦S1 データ件数
        Dim TCD As Integer '⑧TCD 取込データ(点検なし)	请求事業所医療機関コード
        Dim HCD As Integer '⑨HCD 取込データ(点検なし)	データ提出先支部都道府県コード
        '初期化
        Sub Initialize()
            ' Initialize resets the strings to empty and the numbers to 0. FULL_PATH is not
            ' assigned here and keeps its value.
            LZH_NAME = ""
            FILE_DATE = ""
            NENDO = ""
            TUKI = ""
            STUKI = ""
            ETUKI = ""
            SUU = 0
            TCD = 0
            HCD = 0
        End Sub
    End Structure

End Class
