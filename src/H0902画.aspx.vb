' Shows one record, read over ODBC, on an input form for the year, month, prefecture and insurer
' held in the session. Page_Load requires the session parameter structure, copies its values into
' page fields and builds a composite key. On the first request only, it locks the display-only
' text boxes, adds select-on-focus, builds the heading and master-table names, then calls Data_Set
' and moves focus to the first editable box. Data_Set runs the query from Sql_Select_Set and hands
' the first row to Gamen_Set, so the page fields must be filled before it runs.
Partial Public Class H0902画
    Inherits System.Web.UI.Page

#Region "ページロード"
    ''' <summary>
    ''' Runs on every request, postbacks included; the parameter copy and key building happen each
    ''' time, while control setup and data loading happen only on the first request.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Session("Param") Is Nothing Then
            ' Response.Redirect with its default arguments ends the current response, so the code
            ' below is not reached when the session has no parameter structure.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout") 'timeOut:ｾｯｼｮﾝが存在しない場合
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' Refreshes the page-level fields from the session on every request, so event handlers on
        ' postback see the same values that were used to load the form.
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

        ' Example, assuming year 2019/04/01, month 2019/05/01, prefecture 13, insurer 5 and gdiv
        ' 1: "2019" + "201905" + "13" + "005" + "01" gives "20192019051300501". The fixed widths
        ' keep every part at a set position.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' If UpdChk is absent, gupdchk is not assigned here and keeps whatever value it had.
        If Not Session("UpdChk") Is Nothing Then
            gupdchk = CType(Session("UpdChk"), String())
        End If

        ' Settings made in this block are kept across postbacks by view state, so they are not
        ' repeated on later requests.
        If Not IsPostBack Then

            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' When gLock is 1, the register and check buttons are hidden and the back button's
            ' confirm prompt is removed, so the user leaves without being warned about unsaved
            ' data.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' NENDO stays in the page to carry the year-start date text set below, but the user
            ' neither sees nor edits it.
            NENDO.ReadOnly = True
            NENDO.Visible = False
            ' Only the boxes listed here become read-only; boxes such as H0011, H0012 and H0014
            ' are left out and stay editable.
            H0001.ReadOnly = True
            H0013.ReadOnly = True
            H0017.ReadOnly = True
            H0018.ReadOnly = True
            H0021.ReadOnly = True
            H0022.ReadOnly = True
            H0023.ReadOnly = True
            H0024.ReadOnly = True
            H0025.ReadOnly = True
            H0026.ReadOnly = True
            H0027.ReadOnly = True
            H0028.ReadOnly = True
            H0033.ReadOnly = True
            H0037.ReadOnly = True
            H0038.ReadOnly = True
            H0041.ReadOnly = True
            H0042.ReadOnly = True
            H0043.ReadOnly = True
            H0044.ReadOnly = True
            H0045.ReadOnly = True
            H0046.ReadOnly = True
            H0047.ReadOnly = True
            H0048.ReadOnly = True
            H0053.ReadOnly = True
            H0057.ReadOnly = True
            H0058.ReadOnly = True
            H0061.ReadOnly = True
            H0062.ReadOnly = True

            H0073.ReadOnly = True
            H0077.ReadOnly = True
            H0078.ReadOnly = True
            H0081.ReadOnly = True
            H0082.ReadOnly = True
            H0083.ReadOnly = True
            H0084.ReadOnly = True
            H0085.ReadOnly = True
            H0087.ReadOnly = True
            H0088.ReadOnly = True
            H0093.ReadOnly = True
            H0097.ReadOnly = True
            H0098.ReadOnly = True
            H0101.ReadOnly = True
            H0102.ReadOnly = True
            H0103.ReadOnly = True
            H0104.ReadOnly = True
            H0105.ReadOnly = True
            H0107.ReadOnly = True
            H0108.ReadOnly = True
            H0113.ReadOnly = True
            H0117.ReadOnly = True
            H0118.ReadOnly = True
            H0121.ReadOnly = True
            H0122.ReadOnly = True
            H0133.ReadOnly = True
            H0137.ReadOnly = True
            H0138.ReadOnly = True
            H0143.ReadOnly = True
            H0147.ReadOnly = True
            H0148.ReadOnly = True
            H0151.ReadOnly = True
            H0152.ReadOnly = True
            H0163.ReadOnly = True
            H0167.ReadOnly = True
            H0168.ReadOnly = True
            H0173.ReadOnly = True
            H0177.ReadOnly = True
            H0178.ReadOnly = True
            H0181.ReadOnly = True
            H0182.ReadOnly = True
            H0191.ReadOnly = True
            H0192.ReadOnly = True
            H0193.ReadOnly = True

            '初期表示時にテキストボックスの入力内容を選択状態にする
            NENDO.Attributes.Add("onfocus", "this.select();")
            ' Every box gets select-on-focus, read-only ones included, so clicking any value
            ' highlights it.
            H0001.Attributes.Add("onfocus", "this.select();")
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0013.Attributes.Add("onfocus", "this.select();")
            H0014.Attributes.Add("onfocus", "this.select();")
            H0015.Attributes.Add("onfocus", "this.select();")
            H0016.Attributes.Add("onfocus", "this.select();")
            H0017.Attributes.Add("onfocus", "this.select();")
            H0018.Attributes.Add("onfocus", "this.select();")
            H0021.Attributes.Add("onfocus", "this.select();")
            H0022.Attributes.Add("onfocus", "this.select();")
            H0023.Attributes.Add("onfocus", "this.select();")
            H0024.Attributes.Add("onfocus", "this.select();")
            H0025.Attributes.Add("onfocus", "this.select();")
            H0026.Attributes.Add("onfocus", "this.select();")
            H0027.Attributes.Add("onfocus", "this.select();")
            H0028.Attributes.Add("onfocus", "this.select();")
            H0031.Attributes.Add("onfocus", "this.select();")
            H0032.Attributes.Add("onfocus", "this.select();")
            H0033.Attributes.Add("onfocus", "this.select();")
            H0034.Attributes.Add("onfocus", "this.select();")
            H0035.Attributes.Add("onfocus", "this.select();")
            H0036.Attributes.Add("onfocus", "this.select();")
            H0037.Attributes.Add("onfocus", "this.select();")
            H0038.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0042.Attributes.Add("onfocus", "this.select();")
            H0043.Attributes.Add("onfocus", "this.select();")
            H0044.Attributes.Add("onfocus", "this.select();")
            H0045.Attributes.Add("onfocus", "this.select();")
            H0046.Attributes.Add("onfocus", "this.select();")
            H0047.Attributes.Add("onfocus", "this.select();")
            H0048.Attributes.Add("onfocus", "this.select();")
            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0053.Attributes.Add("onfocus", "this.select();")
            H0054.Attributes.Add("onfocus", "this.select();")
            H0055.Attributes.Add("onfocus", "this.select();")
            H0056.Attributes.Add("onfocus", "this.select();")
            H0057.Attributes.Add("onfocus", "this.select();")
            H0058.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0062.Attributes.Add("onfocus", "this.select();")

            H0071.Attributes.Add("onfocus", "this.select();")
            H0072.Attributes.Add("onfocus", "this.select();")
            H0073.Attributes.Add("onfocus", "this.select();")
            H0074.Attributes.Add("onfocus", "this.select();")
            H0075.Attributes.Add("onfocus", "this.select();")
            H0077.Attributes.Add("onfocus", "this.select();")
            H0078.Attributes.Add("onfocus", "this.select();")
            H0081.Attributes.Add("onfocus", "this.select();")
            H0082.Attributes.Add("onfocus", "this.select();")
            H0083.Attributes.Add("onfocus", "this.select();")
            H0084.Attributes.Add("onfocus", "this.select();")
            H0085.Attributes.Add("onfocus", "this.select();")
            H0087.Attributes.Add("onfocus", "this.select();")
            H0088.Attributes.Add("onfocus", "this.select();")
            H0091.Attributes.Add("onfocus", "this.select();")
            H0092.Attributes.Add("onfocus", "this.select();")
            H0093.Attributes.Add("onfocus", "this.select();")
            H0094.Attributes.Add("onfocus", "this.select();")
            H0095.Attributes.Add("onfocus", "this.select();")
            H0097.Attributes.Add("onfocus", "this.select();")
            H0098.Attributes.Add("onfocus", "this.select();")
            H0101.Attributes.Add("onfocus", "this.select();")
            H0102.Attributes.Add("onfocus", "this.select();")
            H0103.Attributes.Add("onfocus", "this.select();")
            H0104.Attributes.Add("onfocus", "this.select();")
            H0105.Attributes.Add("onfocus", "this.select();")
            H0107.Attributes.Add("onfocus", "this.select();")
            H0108.Attributes.Add("onfocus", "this.select();")
            H0111.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")
            H0113.Attributes.Add("onfocus", "this.select();")
            H0114.Attributes.Add("onfocus", "this.select();")
            H0115.Attributes.Add("onfocus", "this.select();")
            H0117.Attributes.Add("onfocus", "this.select();")
            H0118.Attributes.Add("onfocus", "this.select();")
            H0121.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")

            H0131.Attributes.Add("onfocus", "this.select();")
            H0132.Attributes.Add("onfocus", "this.select();")
            H0133.Attributes.Add("onfocus", "this.select();")
            H0134.Attributes.Add("onfocus", "this.select();")
            H0135.Attributes.Add("onfocus", "this.select();")
            H0136.Attributes.Add("onfocus", "this.select();")
            H0137.Attributes.Add("onfocus", "this.select();")
            H0138.Attributes.Add("onfocus", "this.select();")
            H0141.Attributes.Add("onfocus", "this.select();")
            H0142.Attributes.Add("onfocus", "this.select();")
            H0143.Attributes.Add("onfocus", "this.select();")
            H0144.Attributes.Add("onfocus", "this.select();")
            H0145.Attributes.Add("onfocus", "this.select();")
            H0146.Attributes.Add("onfocus", "this.select();")
            H0147.Attributes.Add("onfocus", "this.select();")
            H0148.Attributes.Add("onfocus", "this.select();")
            H0151.Attributes.Add("onfocus", "this.select();")
            H0152.Attributes.Add("onfocus", "this.select();")

            H0161.Attributes.Add("onfocus", "this.select();")
            H0162.Attributes.Add("onfocus", "this.select();")
            H0163.Attributes.Add("onfocus", "this.select();")
            H0164.Attributes.Add("onfocus", "this.select();")
            H0165.Attributes.Add("onfocus", "this.select();")
            H0166.Attributes.Add("onfocus", "this.select();")
            H0167.Attributes.Add("onfocus", "this.select();")
            H0168.Attributes.Add("onfocus", "this.select();")
            H0171.Attributes.Add("onfocus", "this.select();")
            H0172.Attributes.Add("onfocus", "this.select();")
            H0173.Attributes.Add("onfocus", "this.select();")
            H0174.Attributes.Add("onfocus", "this.select();")
            H0175.Attributes.Add("onfocus", "this.select();")
            H0176.Attributes.Add("onfocus", "this.select();")
            H0177.Attributes.Add("onfocus", "this.select();")
            H0178.Attributes.Add("onfocus", "this.select();")

            H0181.Attributes.Add("onfocus", "this.select();")
            H0182.Attributes.Add("onfocus", "this.select();")
            H0191.Attributes.Add("onfocus", "this.select();")
            H0192.Attributes.Add("onfocus", "this.select();")
            H0193.Attributes.Add("onfocus", "this.select();")


            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' The Date is compared with the string after conversion. For 2019/01/01, DateAdd moves
            ' five months ahead to 2019/06/01, so "20190601" is passed to cm.GetWareki. Any other
            ' year passes its own date, for example "20200401".
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                '見出し表示
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費補助金対象給付費算出表"
            Else
                '見出し表示
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費補助金対象給付費算出表"
            End If

            '都道府県名、保健者名を表示
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The "00" format pads the code, so prefecture 5 becomes "05" and the condition text
            ' is "TCD = 05". The same applies to HCD with three digits, for example "HCD = 005".
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            'データセット
            Call Data_Set()

            'すべてのテキストボックスを対象
            For Each foundControl In Me.Page.Controls
                ' Looks only at the page's top-level controls and their direct children, so text
                ' boxes nested deeper are never considered.
                For Each isTextBox In foundControl.Controls
                    'TextBoxで表示中、かつ入力可能なコントロールへフォーカスする
                    If isTextBox.GetType().ToString = "System.Web.UI.WebControls.TextBox" AndAlso _
                        (isTextBox.Visible = True And isTextBox.ReadOnly = False) Then
                        'フォーカス
                        isTextBox.Focus()
                        ' Exit For leaves only the inner loop; the outer loop moves to the next
                        ' top-level control and may call Focus again there.
                        Exit For
                    End If
                Next
            Next

        End If
    End Sub
#End Region

#Region "データセット"
    ''' <summary>
    ''' Fills the form from the first row of the query and returns True when no exception occurred.
    ''' A query with no rows still returns True and leaves the boxes untouched.
    ''' </summary>
    Private Function Data_Set() As Boolean

        '   戻り値    True:正常終了 , False:異常終了

        Dim Odr As System.Data.Odbc.OdbcDataReader = Nothing
        Dim SqlstrSelect As String = ""
        Dim OdbcDB1 As New OdbcDbIf
        Dim ResultBln As Boolean = False


        ' The SQL is built before the connection opens, so a failure inside Sql_Select_Set is not
        ' caught by the Try below.
        SqlstrSelect = Sql_Select_Set()


        Try
            OdbcDB1.Connect("kokuho")   'DBOpen
            Odr = OdbcDB1.ExecuteSql2(SqlstrSelect, -1)         'SQL実行 & DataReader取得
            ' Only the first row is read; any further rows the query returns are ignored.
            If Odr.HasRows = True Then
                Odr.Read()
                Gamen_Set(Odr)
            End If
            ' On success the connection is closed and then the reader is disposed; the Catch
            ' repeats both steps so neither is left open when Gamen_Set or the query throws.
            OdbcDB1.Disconnect()                            'クローズ
            Odr.Dispose()                                   'オブジェクトの破壊
            ResultBln = True
        Catch ex As Exception
            ' Odr is still Nothing when Connect or ExecuteSql2 throws, so it is disposed only if
            ' it was assigned.
            If Odr IsNot Nothing Then Odr.Dispose()
            OdbcDB1.Disconnect()
            ' Shows the exception text with "Data_Set" as its label instead of letting the
            ' exception escape Page_Load.
            JMsgBox("Data_Set", ex.Message)
        End Try

        ' ResultBln is set to True only after every step in the Try has finished, so any exception
        ' leads to False.
        Return ResultBln

    End Function
#End Region


End Class
