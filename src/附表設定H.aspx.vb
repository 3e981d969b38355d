' Lets an insurer choose an attached-form type (様式) and assign up to two columns of fifteen rows
' for it, each row pairing a business-name code (事業名) with an adjustment-rate code (調整率), then
' saves them for the current fiscal year. Page_Load restores the session parameters and builds or
' reloads the form list; on first load it fills the form and business-name dropdowns. Choosing a
' form runs ChgYoshikiList, which clears the grid, loads the rate choices with Chosei_Set and
' loads the stored rows with Jigyo_Set15 or Jigyo_Set09. Forms 0803F and 0804F use nine rows per
' column and the rest use fifteen, so each read and write method has a matching variant. 実行 writes
' the grid, stores the chosen form index in Session("Param") and redirects here so the page
' reopens on that form; 転記ボタン only fills the grid from the previous year, and 終了 resets the
' session state before going back to the menu.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.HttpContext

Public Class 附表設定H
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' User id taken from the session parameters; LogWrite puts it in each error line and 終了_Click
    ''' passes it to the usage log.
    ''' </summary>
    Dim guserid As String
    ''' <summary>
    ''' Prefecture number; together with the insurer number below it forms the TCD/HCD key of every
    ''' read and update on this page.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Insurer number; besides being the HCD key, it decides which forms Yoshiki_Set offers and
    ''' which 市組区分 rows Chosei_Set reads.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Fiscal-year date matched against NENDO in every query; the transcription button reads the
    ''' row one year earlier.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    Dim gklpara As String = ""          'システムメインメニューから送られるパラメータ
    Dim gken As String = ""
    Dim ggap As String = ""
    Dim gopt1 As String = ""

    'メニュー用パラメータ
    Dim gmenu As String
    Dim gmenu1 As String
    Dim gmenu2 As String
    Dim gmenu3 As String
    ''' <summary>
    ''' 実行_Click sets this to 1 just before redirecting back to this page, which makes Page_Load
    ''' reselect the saved form and skip the confirmation on 終了.
    ''' </summary>
    Dim gikbn1 As Integer
    ''' <summary>
    ''' Index into 様式名 saved by 実行_Click; it only points at the same form when Yoshiki_Set builds
    ''' the list in the same order for the same insurer.
    ''' </summary>
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    Dim gchkkey As String
    Dim gupdchk() As String = New String(8) {}      'チェックサム更新チェック用

    ''' <summary>
    ''' Opened and closed around the HEN前 calls that both update methods make before they write any
    ''' row.
    ''' </summary>
    Dim mae As New ClsMaeh
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' Built on the first request and kept in Session("YoshikiNameList"); later requests take the
    ''' session copy instead of rebuilding it, and 終了_Click removes it.
    ''' </summary>
    Private YoshikiNameList As New List(Of YoshikiNameInfo)

    ''' <summary>
    ''' One selectable form: HokensyaKbn filters it per insurer in Yoshiki_Set, YoshikiCd is the
    ''' dropdown value and the key of every Select Case, HihoKbn and DispRemark drive the 被保区分 and
    ''' 備考 controls, and TargetTables holds the table read and written row by row at index 0 plus a
    ''' second table used only in the HEN前 call with DIV 0.
    ''' </summary>
    Private Structure YoshikiNameInfo
        Public HokensyaKbn As Integer       '1:市単独、2:広域連合、3:共通
        Public YoshikiName As String
        Public YoshikiCd As String
        Public HihoKbn As String
        Public DispRemark As Boolean
        Public TargetTables As List(Of String)

        Public Sub New(pKbn As Integer, pYoshikiName As String, pYoshikiCd As String, pHihoKbn As String, pDispRemark As Boolean, pTargetTables As List(Of String))
            HokensyaKbn = pKbn
            YoshikiName = pYoshikiName
            YoshikiCd = pYoshikiCd
            HihoKbn = pHihoKbn
            DispRemark = pDispRemark
            TargetTables = pTargetTables
        End Sub
    End Structure

    ''全保険者
    Const StHcd全 As Integer = 1
    Const EdHcd全 As Integer = 887
    ''市
    Const StHcd市 As Integer = 1
    ''' <summary>
    ''' With StHcd市 this range splits insurers for Chosei_Set: numbers 1 to 299 form one group,
    ''' everything else the other; Yoshiki_Set uses StHcd組 for the same split.
    ''' </summary>
    Const EdHcd市 As Integer = 299
    ''組合
    Const StHcd組 As Integer = 300
    Const EdHcd組 As Integer = 887

    ''' <summary>
    ''' Runs on every request: parameters and the form list are restored each time, while control
    ''' setup and the first data loads happen only on the initial GET.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Without session parameters the page cannot build any key, so it sends the user to the
        ' login page; Response.Redirect ends the response, so nothing below runs.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        'パラメータ受取り
        gklpara = pm.gklpara

        guserid = pm.guserid
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ

        gdiv = pm.gdiv
        gken = pm.gken
        ggap = pm.ggap

        gmenu = pm.gmenu            '選択先のメニュー
        gmenu1 = pm.gmenu1          '前のメニュー①
        gmenu2 = pm.gmenu2          '前のメニュー②
        gmenu3 = pm.gmenu3          '前のメニュー③

        '並び順判定フラグ
        gikbn1 = pm.gikbn1          '0:事業名未設定、1:事業名既設定
        gikbn2 = pm.gikbn2          '(DropDownListインデックス)
        gikbn3 = pm.gikbn3

        'チェック
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3


        '様式リストの設定
        If Session("YoshikiNameList") Is Nothing Then
            '------------
            'リスト初期化
            YoshikiNameList.Clear()
            '------------
            YoshikiNameList.Add(New YoshikiNameInfo(3, "様式第８－１附表        ", "0801F", "一般分", False, New List(Of String) From {"HENY09F11", "HENY09F12"}))
            ' The only entry with HokensyaKbn 1, so Yoshiki_Set offers it only to insurers
            ' numbered below 300; every other entry is shared.
            YoshikiNameList.Add(New YoshikiNameInfo(1, "様式第８－１附表（続紙）", "0801FZ", "一般分", False, New List(Of String) From {"HENY092F11", "HENY092F12"}))
            YoshikiNameList.Add(New YoshikiNameInfo(3, "様式第８－２附表        ", "0802F", "70歳以上一般分", True, New List(Of String) From {"HENY09F21", "HENY09F22"}))
            YoshikiNameList.Add(New YoshikiNameInfo(3, "様式第８－２附表（続紙）", "0802FZ", "70歳以上一般分", True, New List(Of String) From {"HENY092F21", "HENY092F22"}))
            YoshikiNameList.Add(New YoshikiNameInfo(3, "様式第８－３附表        ", "0803F", "70歳以上現役並み所得者分", False, New List(Of String) From {"HENY09F31", "HENY09F32"}))
            YoshikiNameList.Add(New YoshikiNameInfo(3, "様式第８－４附表        ", "0804F", "未就学児分", False, New List(Of String) From {"HENY09F41", "HENY09F42"}))


            ' Saving the list lets postbacks reuse it without rebuilding, since a page instance
            ' and its fields do not survive between requests.
            Session("YoshikiNameList") = YoshikiNameList
        Else
            YoshikiNameList = CType(Session("YoshikiNameList"), List(Of YoshikiNameInfo))
        End If

        ' Everything in this block runs once per GET; on postbacks the dropdown items and control
        ' states come back from view state instead.
        If Not IsPostBack Then

            NENDO.ReadOnly = True
            TCD.ReadOnly = True
            TNM.ReadOnly = True
            HNM.ReadOnly = True

            ' For the single fiscal-year value tested here the date is moved five months forward
            ' before being turned into the era label; every other year is converted as it stands.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                NENDO.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度"
            Else
                NENDO.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
            End If

            ' Zero-padded codes, for example prefecture 7 becomes "07" and insurer 7 becomes
            ' "007"; the padded text is what goes into the lookup conditions that follow.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            被保区分.ReadOnly = True
            備考.Visible = False

            実行.Enabled = False
            実行.ForeColor = Drawing.Color.Gray
            転記ボタン.Enabled = False
            転記ボタン.ForeColor = Drawing.Color.Gray

            '------------------------------
            '１列目    事業名１
            '調整率    調整率　
            '２列目    事業名２
            '調整率    調整率
            '------------------------------
            For cou As Integer = 1 To 15
                ' Code text boxes stay hidden and every dropdown disabled until a form is picked,
                ' so nothing can be edited before ChgYoshikiList has loaded the rows.
                CType(Page.FindControl("事業名CD1_" & cou.ToString("00")), TextBox).Visible = False            '事業名
                CType(Page.FindControl("事業名CD2_" & cou.ToString("00")), TextBox).Visible = False            '事業名
                CType(Page.FindControl("調整率CD1_" & cou.ToString("00")), TextBox).Visible = False            '調整率
                CType(Page.FindControl("調整率CD2_" & cou.ToString("00")), TextBox).Visible = False            '調整率

                CType(Page.FindControl("事業名1_" & cou.ToString("00")), DropDownList).Enabled = False
                CType(Page.FindControl("事業名2_" & cou.ToString("00")), DropDownList).Enabled = False
                CType(Page.FindControl("調整率1_" & cou.ToString("00")), DropDownList).Enabled = False
                CType(Page.FindControl("調整率2_" & cou.ToString("00")), DropDownList).Enabled = False
            Next

            実行.OnClientClick = "return confirm('「事業名・調整率」の更新を行いますか？');"
            ' Asks for confirmation on leaving only while no save has happened in this visit;
            ' after a save 実行_Click sets gikbn1 to 1 and this prompt is not attached.
            If gikbn1 = 0 Then
                終了.OnClientClick = "return confirm('事業名が登録されていません。よろしいですか？');"
            End If

            ' Order matters: ChgYoshikiList and the row loaders select items by value, so the form
            ' list and the business-name lists must already be filled.
            Yoshiki_Set()
            Jigyo_Set()

            ' Return trip from 実行_Click: the saved index reselects the form and ChgYoshikiList
            ' shows what was just written.
            If gikbn1 = 1 Then
                様式名.SelectedIndex = gikbn2
                転記ボタン.OnClientClick = "return confirm('＜" & 様式名.SelectedItem.Text & "＞\n前年度の事業名を転記します。よろしいですか？');"
                ChgYoshikiList()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills 様式名 with a blank item valued "000000", which ChgYoshikiList treats as no selection,
    ''' followed by the forms that apply to this insurer; it returns True in every case.
    ''' </summary>
    Private Function Yoshiki_Set() As Boolean

        様式名.Items.Add(New ListItem("", "000000"))

        ' Insurers numbered below 300 get 1, the rest 2; entries marked 3 pass for both, so
        ' insurer 150 sees all six forms and insurer 450 sees five, without 0801FZ.
        Dim iHokenJigyoKbn = If(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ < StHcd組, 1, 2) '広域=2, その他=1
        For Each x In From y In YoshikiNameList Where y.HokensyaKbn = iHokenJigyoKbn Or y.HokensyaKbn = 3
            様式名.Items.Add(New ListItem(x.YoshikiName, x.YoshikiCd))
        Next

        Return True

    End Function

    ''' <summary>
    ''' Reads the business-name master once and copies every row into all thirty 事業名 dropdowns; the
    ''' items then persist through view state, so this runs only on the first GET.
    ''' </summary>
    Private Function Jigyo_Set() As Boolean

        Dim reader As Odbc.OdbcDataReader = Nothing
        Dim sql As String = ""

        Dim dbClass As OdbcDbIf = New OdbcDbIf

        sql = "Select"
        sql &= " CD"
        sql &= ",事業名"
        sql &= " From 地単名称ﾏｽﾀ"

        ' From the fiscal year in the literal onward, four CD ranges are left out, so those codes
        ' cannot be chosen and stored rows using them are cleared when loaded.
        If gﾈﾝﾄﾞ >= "2023/01/01" Then
            sql &= " Where CD Not Between '010200' And '010800'"
            sql &= "   And CD Not Between '020200' And '021100'"
            sql &= "   And CD Not Between '030200' And '031600'" '20230425
            sql &= "   And CD Not Between '060200' And '061600'" '20230425
        End If
        sql &= " Order By CD"
        sql &= ";"

        ' The leading blank item has value "0000", which ChgYoshikiList and the loaders select to
        ' mean no business name and which the update methods recognise through its "00" halves.
        For cou As Integer = 1 To 15
            CType(Page.FindControl("事業名1_" & cou.ToString("00")), DropDownList).Items.Add(New ListItem("", "0000"))
            CType(Page.FindControl("事業名2_" & cou.ToString("00")), DropDownList).Items.Add(New ListItem("", "0000"))
        Next

        Try

            ' If the connection or query fails, the Catch logs and alerts, and the dropdowns keep
            ' only the blank item; Finally still disposes the connection object.
            dbClass.Connect("kokuho")
            reader = dbClass.ExecuteSql2(sql, -1)

            If reader.HasRows = True Then
                While reader.Read = True
                    For cou As Integer = 1 To 15
                        ' The item value is the first four characters of CD and the text shows
                        ' them before the name, for example CD "123456" gives value "1234" and
                        ' text "1234 : " plus the name.
                        CType(Page.FindControl("事業名1_" & cou.ToString("00")), DropDownList).Items.Add(New ListItem(reader("CD").Substring(0, 4) & " : " & reader("事業名"), reader("CD").Substring(0, 4)))
                        CType(Page.FindControl("事業名2_" & cou.ToString("00")), DropDownList).Items.Add(New ListItem(reader("CD").Substring(0, 4) & " : " & reader("事業名"), reader("CD").Substring(0, 4)))
                    Next
                End While
            End If
            dbClass.Disconnect()
            reader.Dispose()

        Catch ex As Exception
            Call LogWrite("附表設定H", System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Call JMsgBox("Jigyo_Set", ex.Message)
        Finally
            dbClass.Dispose()
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Rebuilds the transcription confirmation with the newly chosen form name before reloading the
    ''' grid for that form.
    ''' </summary>
    Protected Sub 様式名_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 様式名.SelectedIndexChanged

        転記ボタン.OnClientClick = "return confirm('＜" & 様式名.SelectedItem.Text & "＞\n前年度の事業名を転記します。よろしいですか？');"

        ChgYoshikiList()

    End Sub

    ''' <summary>
    ''' Resets the whole grid, then either disables editing when the blank form is chosen or loads
    ''' the rate choices and the stored rows for the chosen form; unlike the loaders, it logs and
    ''' rethrows exceptions instead of showing an alert.
    ''' </summary>
    Private Sub ChgYoshikiList()

        Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Try

            For cou As Integer = 1 To 15

                ' All fifteen rows of both columns are cleared, even for nine-row forms, so rows
                ' 10 to 15 stay blank when Jigyo_Set09 fills the grid.
                CType(Page.FindControl("事業名CD1_" & cou.ToString("00")), TextBox).Text = ""
                CType(Page.FindControl("事業名1_" & cou.ToString("00")), DropDownList).SelectedValue = "0000"
                CType(Page.FindControl("事業名CD2_" & cou.ToString("00")), TextBox).Text = ""
                CType(Page.FindControl("事業名2_" & cou.ToString("00")), DropDownList).SelectedValue = "0000"

                CType(Page.FindControl("調整率CD1_" & cou.ToString("00")), TextBox).Text = ""
                ' Rate items are removed rather than reset because the valid rates depend on the
                ' form; Chosei_Set refills them below.
                CType(Page.FindControl("調整率1_" & cou.ToString("00")), DropDownList).Items.Clear()
                CType(Page.FindControl("調整率CD2_" & cou.ToString("00")), TextBox).Text = ""
                CType(Page.FindControl("調整率2_" & cou.ToString("00")), DropDownList).Items.Clear()

                CType(Page.FindControl("事業名1_" & cou.ToString("00")), DropDownList).Enabled = False
                CType(Page.FindControl("事業名2_" & cou.ToString("00")), DropDownList).Enabled = False
                CType(Page.FindControl("調整率1_" & cou.ToString("00")), DropDownList).Enabled = False
                CType(Page.FindControl("調整率2_" & cou.ToString("00")), DropDownList).Enabled = False
            Next

            ' Blank form: nothing can be saved or transcribed, so both buttons are disabled and
            ' the method leaves the grid empty.
            If 様式名.SelectedItem.Value = "000000" Then

                被保区分.Text = ""
                備考.Visible = False

                実行.Enabled = False
                実行.ForeColor = Drawing.Color.Gray
                転記ボタン.Enabled = False
                転記ボタン.ForeColor = Drawing.Color.Gray

                Exit Sub

            End If

            ' Looks up the chosen form by its code; the list contains exactly the codes
            ' Yoshiki_Set put in the dropdown, apart from the blank item handled above.
            Dim itm = YoshikiNameList.Find(Function(x) x.YoshikiCd = 様式名.SelectedItem.Value)
            被保区分.Text = itm.HihoKbn
            備考.Visible = itm.DispRemark

            実行.Enabled = True
            実行.ForeColor = Drawing.Color.Navy
            転記ボタン.Enabled = True
            転記ボタン.ForeColor = Drawing.Color.Blue

            For cou As Integer = 1 To 15
                CType(Page.FindControl("事業名1_" & cou.ToString("00")), DropDownList).Enabled = True
                CType(Page.FindControl("事業名2_" & cou.ToString("00")), DropDownList).Enabled = True
                CType(Page.FindControl("調整率1_" & cou.ToString("00")), DropDownList).Enabled = True
                CType(Page.FindControl("調整率2_" & cou.ToString("00")), DropDownList).Enabled = True
            Next

            ' Must run before the row loaders, because they only select a stored rate when that
            ' rate already exists in the dropdown.
            Chosei_Set()

            Dim tgtTables As String()

            tgtTables = itm.TargetTables.ToArray

            ' Forms 0803F and 0804F use the nine-row layout; every other form uses fifteen rows
            ' per column. Both read the first target table for the current year.
            If itm.YoshikiCd.Equals("0803F") Or itm.YoshikiCd.Equals("0804F") Then
                Jigyo_Set09(tgtTables(0))
            Else
                Jigyo_Set15(tgtTables(0))

            End If

        Catch ex As Exception
            LogWrite("附表設定H", System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Fills all thirty 調整率 dropdowns with the rate entries of the current fiscal year that belong
    ''' to the chosen form and the insurer's group, each with the blank "00" item first.
    ''' </summary>
    Private Function Chosei_Set() As Boolean

        Dim reader As Odbc.OdbcDataReader = Nothing
        Dim sql As String = ""

        Dim dbClass As OdbcDbIf = New OdbcDbIf

        sql = "Select"
        sql &= " 小CD"
        sql &= ",調整率"
        sql &= " From 附表事業名"
        sql &= " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
        sql &= "   And 区分 =1"
        ' Rows marked 市組区分 0 apply to every insurer; 1 is added for insurers 1 to 299 and 2 for
        ' all others, so insurer 150 sees 0 and 1 while insurer 450 sees 0 and 2.
        If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= StHcd市 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= EdHcd市 Then
            sql &= "   And (市組区分 = 0 Or 市組区分 = 1)"
        Else
            sql &= "   And (市組区分 = 0 Or 市組区分 = 2)"
        End If

        ' Each form gets its own range of two-character 小CD codes, compared as text; 0802F and
        ' 0802FZ take two separate ranges. Since 様式名 only holds these codes beyond the blank item,
        ' one case always matches when this runs.
        Select Case 様式名.SelectedItem.Value
            Case "0801F", "0801FZ"          '様式第８－１附表 一般分
                sql &= "   And 小CD >= '01' And 小CD <= '10'"
            Case "0802F", "0802FZ"          '様式第８－２附表 70歳以上一般分
                sql &= "   And ((小CD >= '16' And 小CD <= '18') Or (小CD >= '30' And 小CD <= '34'))"
            Case "0803F"                    '様式第８－３附表 70歳以上現役並み所得者分
                sql &= "   And 小CD >= '19' And 小CD <= '25'"
            Case "0804F"                    '様式第８－４附表 未就学児分
                sql &= "   And 小CD >= '11' And 小CD <= '15'"
        End Select

        ' Grouping collapses repeated 小CD and 調整率 pairs, so each pair appears once in the
        ' dropdowns.
        sql &= " Group By 小CD , 調整率"
        sql &= " Order By 小CD"
        sql &= ";"

        For cou As Integer = 1 To 15
            ' The blank "00" item must exist because the loaders and 転記ボタン_Click select "00" to
            ' clear a row.
            CType(Page.FindControl("調整率1_" & cou.ToString("00")), DropDownList).Items.Add(New ListItem("", "00"))
            CType(Page.FindControl("調整率2_" & cou.ToString("00")), DropDownList).Items.Add(New ListItem("", "00"))
        Next

        Try

            dbClass.Connect("kokuho")
            reader = dbClass.ExecuteSql2(sql, -1)

            If reader.HasRows = True Then
                While reader.Read = True
                    For cou As Integer = 1 To 15
                        ' Item text shows the code and the rate, while the value is the 小CD alone,
                        ' which is what the update methods store as H0004.
                        CType(Page.FindControl("調整率1_" & cou.ToString("00")), DropDownList).Items.Add(New ListItem(reader("小CD") & " : " & reader("調整率"), reader("小CD")))
                        CType(Page.FindControl("調整率2_" & cou.ToString("00")), DropDownList).Items.Add(New ListItem(reader("小CD") & " : " & reader("調整率"), reader("小CD")))
                    Next
                End While
            End If
            dbClass.Disconnect()
            reader.Dispose()

        Catch ex As Exception
            Call LogWrite("附表設定H", System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Call JMsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
        Finally
            dbClass.Dispose()
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Loads the fifteen-row layout from wTBL into both grid columns: DIV 1 to 15 go to column 1
    ''' and DIV 16 to 30 to column 2. wZEN 0 reads the current fiscal year, and any other value
    ''' reads the row one year earlier for transcription.
    ''' </summary>
    Private Function Jigyo_Set15(wTBL As String, Optional wZEN As Integer = 0) As Boolean

        Dim reader As Odbc.OdbcDataReader = Nothing
        Dim sql As String = ""

        Dim dbClass As OdbcDbIf = New OdbcDbIf

        sql = "Select"
        sql &= " DIV"
        sql &= ",H0001"
        sql &= " From " & wTBL

        ' DateAdd with "yyyy" and -1 moves the fiscal-year date back one calendar year.
        If wZEN = 0 Then
            sql &= " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
        Else
            sql &= " Where NENDO ='" & DateAdd("yyyy", -1, gﾈﾝﾄﾞ) & "'"
        End If

        sql &= "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        sql &= "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ

        ' Rows above DIV 30 are not read; the update methods also write DIV 31 to 60, and those
        ' rows are never shown.
        sql &= "   And DIV <= 30"

        sql &= " Order By DIV"
        sql &= ";"

        Try

            dbClass.Connect("kokuho")
            reader = dbClass.ExecuteSql2(sql, -1)

            If reader.HasRows = True Then
                While reader.Read = True
                    ' A stored H0001 holds six characters: the first four are the business-name
                    ' value and the last two the rate code, for example "123405" selects business
                    ' "1234" and rate "05".
                    If reader("DIV") >= 1 And reader("DIV") <= 15 Then
                        ' OrElse keeps the empty-string test away from DBNull; a null or empty
                        ' H0001 clears the row.
                        If IsDBNull(reader("H0001")) OrElse reader("H0001") = "" Then
                            CType(Page.FindControl("事業名CD1_" & Format(reader("DIV"), "00")), TextBox).Text = ""
                            CType(Page.FindControl("事業名1_" & Format(reader("DIV"), "00")), DropDownList).SelectedValue = "0000"
                            CType(Page.FindControl("調整率CD1_" & Format(reader("DIV"), "00")), TextBox).Text = ""
                            CType(Page.FindControl("調整率1_" & Format(reader("DIV"), "00")), DropDownList).SelectedValue = "00"
                        ElseIf CType(Page.FindControl("事業名1_" & Format(reader("DIV"), "00")), DropDownList).Items.FindByValue(reader("H0001").Substring(0, 4)) Is Nothing Then
                            CType(Page.FindControl("事業名CD1_" & Format(reader("DIV"), "00")), TextBox).Text = ""
                            CType(Page.FindControl("事業名1_" & Format(reader("DIV"), "00")), DropDownList).SelectedValue = "0000"
                            CType(Page.FindControl("調整率CD1_" & Format(reader("DIV"), "00")), TextBox).Text = ""
                            CType(Page.FindControl("調整率1_" & Format(reader("DIV"), "00")), DropDownList).SelectedValue = "00"
                        Else
                            CType(Page.FindControl("事業名CD1_" & Format(reader("DIV"), "00")), TextBox).Text = reader("H0001").Substring(0, 4)
                            CType(Page.FindControl("事業名1_" & Format(reader("DIV"), "00")), DropDownList).SelectedValue = reader("H0001").Substring(0, 4)
                            ' The rate text box shows the stored code even when the dropdown lacks
                            ' it; the dropdown then keeps its current selection, which is the
                            ' blank item after ChgYoshikiList or 転記ボタン_Click.
                            CType(Page.FindControl("調整率CD1_" & Format(reader("DIV"), "00")), TextBox).Text = reader("H0001").Substring(4, 2)
                            ' A non-empty H0001 shorter than six characters makes Substring throw;
                            ' the Catch below then logs and alerts, and rows not yet read stay
                            ' blank.
                            If CType(Page.FindControl("調整率1_" & Format(reader("DIV"), "00")), DropDownList).Items.FindByValue(reader("H0001").Substring(4, 2)) IsNot Nothing Then
                                CType(Page.FindControl("調整率1_" & Format(reader("DIV"), "00")), DropDownList).SelectedValue = reader("H0001").Substring(4, 2)
                            End If
                        End If
                    End If
                    ' Column 2 row numbers are DIV minus 15, so DIV 16 fills row 01 and DIV 30
                    ' fills row 15.
                    If reader("DIV") >= 16 And reader("DIV") <= 30 Then
                        If IsDBNull(reader("H0001")) OrElse reader("H0001") = "" Then
                            CType(Page.FindControl("事業名CD2_" & Format(reader("DIV") - 15, "00")), TextBox).Text = ""
                            CType(Page.FindControl("事業名2_" & Format(reader("DIV") - 15, "00")), DropDownList).SelectedValue = "0000"
                            CType(Page.FindControl("調整率CD2_" & Format(reader("DIV") - 15, "00")), TextBox).Text = ""
                            CType(Page.FindControl("調整率2_" & Format(reader("DIV") - 15, "00")), DropDownList).SelectedValue = "00"
                        ElseIf CType(Page.FindControl("事業名2_" & Format(reader("DIV") - 15, "00")), DropDownList).Items.FindByValue(reader("H0001").Substring(0, 4)) Is Nothing Then
                            CType(Page.FindControl("事業名CD2_" & Format(reader("DIV") - 15, "00")), TextBox).Text = ""
                            CType(Page.FindControl("事業名2_" & Format(reader("DIV") - 15, "00")), DropDownList).SelectedValue = "0000"
                            CType(Page.FindControl("調整率CD2_" & Format(reader("DIV") - 15, "00")), TextBox).Text = ""
                            CType(Page.FindControl("調整率2_" & Format(reader("DIV") - 15, "00")), DropDownList).SelectedValue = "00"
                        Else
                            CType(Page.FindControl("事業名CD2_" & Format(reader("DIV") - 15, "00")), TextBox).Text = reader("H0001").Substring(0, 4)
                            CType(Page.FindControl("事業名2_" & Format(reader("DIV") - 15, "00")), DropDownList).SelectedValue = reader("H0001").Substring(0, 4)
                            CType(Page.FindControl("調整率CD2_" & Format(reader("DIV") - 15, "00")), TextBox).Text = reader("H0001").Substring(4, 2)
                            If CType(Page.FindControl("調整率2_" & Format(reader("DIV") - 15, "00")), DropDownList).Items.FindByValue(reader("H0001").Substring(4, 2)) IsNot Nothing Then
                                CType(Page.FindControl("調整率2_" & Format(reader("DIV") - 15, "00")), DropDownList).SelectedValue = reader("H0001").Substring(4, 2)
                            End If
                        End If
                    End If
                End While
            End If
            dbClass.Disconnect()
            reader.Dispose()

        Catch ex As Exception
            Call LogWrite("附表設定H", System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Call JMsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
        Finally
            dbClass.Dispose()
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Same loading rules as Jigyo_Set15 for the nine-row forms: DIV 1 to 9 fill column 1 and DIV
    ''' 10 to 18 fill column 2, while rows 10 to 15 keep whatever the caller left in them.
    ''' </summary>
    Private Function Jigyo_Set09(wTBL As String, Optional wZEN As Integer = 0) As Boolean

        Dim reader As Odbc.OdbcDataReader = Nothing
        Dim sql As String = ""

        Dim dbClass As OdbcDbIf = New OdbcDbIf

        sql = "Select"
        sql &= " DIV"
        sql &= ",H0001"
        sql &= " From " & wTBL

        If wZEN = 0 Then
            sql &= " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
        Else
            sql &= " Where NENDO ='" & DateAdd("yyyy", -1, gﾈﾝﾄﾞ) & "'"
        End If

        sql &= "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        sql &= "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' Only DIV 1 to 18 are read, two columns of nine, although the update method also writes
        ' DIV 19 to 36.
        sql &= "   And DIV <= 18"
        sql &= " Order By DIV"
        sql &= ";"

        Try

            dbClass.Connect("kokuho")
            reader = dbClass.ExecuteSql2(sql, -1)

            If reader.HasRows = True Then
                While reader.Read = True

                    ' Same three cases as Jigyo_Set15: null or empty clears the row, an unknown
                    ' business code clears it, otherwise the code and rate are selected.
                    If reader("DIV") >= 1 And reader("DIV") <= 9 Then
                        If IsDBNull(reader("H0001")) OrElse reader("H0001") = "" Then
                            CType(Page.FindControl("事業名CD1_" & Format(reader("DIV"), "00")), TextBox).Text = ""
                            CType(Page.FindControl("事業名1_" & Format(reader("DIV"), "00")), DropDownList).SelectedValue = "0000"
                            CType(Page.FindControl("調整率CD1_" & Format(reader("DIV"), "00")), TextBox).Text = ""
                            CType(Page.FindControl("調整率1_" & Format(reader("DIV"), "00")), DropDownList).SelectedValue = "00"
                        ElseIf CType(Page.FindControl("事業名1_" & Format(reader("DIV"), "00")), DropDownList).Items.FindByValue(reader("H0001").Substring(0, 4)) Is Nothing Then
                            CType(Page.FindControl("事業名CD1_" & Format(reader("DIV"), "00")), TextBox).Text = ""
                            CType(Page.FindControl("事業名1_" & Format(reader("DIV"), "00")), DropDownList).SelectedValue = "0000"
                            CType(Page.FindControl("調整率CD1_" & Format(reader("DIV"), "00")), TextBox).Text = ""
                            CType(Page.FindControl("調整率1_" & Format(reader("DIV"), "00")), DropDownList).SelectedValue = "00"
                        Else
                            CType(Page.FindControl("事業名CD1_" & Format(reader("DIV"), "00")), TextBox).Text = reader("H0001").Substring(0, 4)
                            CType(Page.FindControl("事業名1_" & Format(reader("DIV"), "00")), DropDownList).SelectedValue = reader("H0001").Substring(0, 4)
                            CType(Page.FindControl("調整率CD1_" & Format(reader("DIV"), "00")), TextBox).Text = reader("H0001").Substring(4, 2)
                            If CType(Page.FindControl("調整率1_" & Format(reader("DIV"), "00")), DropDownList).Items.FindByValue(reader("H0001").Substring(4, 2)) IsNot Nothing Then
                                CType(Page.FindControl("調整率1_" & Format(reader("DIV"), "00")), DropDownList).SelectedValue = reader("H0001").Substring(4, 2)
                            End If
                        End If
                    End If
                    ' Column 2 row numbers are DIV minus 9, so DIV 10 fills row 01 and DIV 18
                    ' fills row 09.
                    If reader("DIV") >= 10 And reader("DIV") <= 18 Then
                        If IsDBNull(reader("H0001")) OrElse reader("H0001") = "" Then
                            CType(Page.FindControl("事業名CD2_" & Format(reader("DIV") - 9, "00")), TextBox).Text = ""
                            CType(Page.FindControl("事業名2_" & Format(reader("DIV") - 9, "00")), DropDownList).SelectedValue = "0000"
                            CType(Page.FindControl("調整率CD2_" & Format(reader("DIV") - 9, "00")), TextBox).Text = ""
                            CType(Page.FindControl("調整率2_" & Format(reader("DIV") - 9, "00")), DropDownList).SelectedValue = "00"
                        ElseIf CType(Page.FindControl("事業名2_" & Format(reader("DIV") - 9, "00")), DropDownList).Items.FindByValue(reader("H0001").Substring(0, 4)) Is Nothing Then
                            CType(Page.FindControl("事業名CD2_" & Format(reader("DIV") - 9, "00")), TextBox).Text = ""
                            CType(Page.FindControl("事業名2_" & Format(reader("DIV") - 9, "00")), DropDownList).SelectedValue = "0000"
                            CType(Page.FindControl("調整率CD2_" & Format(reader("DIV") - 9, "00")), TextBox).Text = ""
                            CType(Page.FindControl("調整率2_" & Format(reader("DIV") - 9, "00")), DropDownList).SelectedValue = "00"
                        Else
                            CType(Page.FindControl("事業名CD2_" & Format(reader("DIV") - 9, "00")), TextBox).Text = reader("H0001").Substring(0, 4)
                            CType(Page.FindControl("事業名2_" & Format(reader("DIV") - 9, "00")), DropDownList).SelectedValue = reader("H0001").Substring(0, 4)
                            CType(Page.FindControl("調整率CD2_" & Format(reader("DIV") - 9, "00")), TextBox).Text = reader("H0001").Substring(4, 2)
                            If CType(Page.FindControl("調整率2_" & Format(reader("DIV") - 9, "00")), DropDownList).Items.FindByValue(reader("H0001").Substring(4, 2)) IsNot Nothing Then
                                CType(Page.FindControl("調整率2_" & Format(reader("DIV") - 9, "00")), DropDownList).SelectedValue = reader("H0001").Substring(4, 2)
                            End If
                        End If
                    End If
                End While
            End If
            dbClass.Disconnect()
            reader.Dispose()

        Catch ex As Exception
            Call LogWrite("附表設定H", System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Call JMsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
        Finally
            dbClass.Dispose()
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Saves the fifteen-row grid: it first calls HEN前 for every DIV 1 to 60 of wTBL1 and for DIV 0
    ''' of wTBL2, then builds one Update per DIV from the dropdowns and runs them together. It
    ''' returns False only when the update block fails, which stops 実行_Click from redirecting.
    ''' </summary>
    Private Function Jigyo_Upd15(wTBL1 As String, wTBL2 As String) As Boolean

        Dim sql As String = ""

        Dim dbClass As OdbcDbIf = New OdbcDbIf

        Dim cou As Integer = 0
        Dim wJIGYO As String = ""
        Dim wCD1 As String = ""
        Dim wCD2 As String = ""
        Dim wCD3 As String = ""

        ' Try/Finally closes mae even if a HEN前 call throws; such an exception is not caught here
        ' and leaves this method before any Update is built.
        mae.Open()
        Try
            ' Runs for all sixty DIV values regardless of how many rows the grid shows, and then
            ' once with DIV 0 on the second table.
            For cou = 1 To 60
                mae.HEN前(wTBL1, gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, cou, 0, 1, 887)
            Next cou
            mae.HEN前(wTBL2, gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 887)
        Finally
            mae.Close()
        End Try

        Try

            dbClass.Connect("kokuho")

            For cou = 1 To 15
                ' The four-character business value is split into two two-character parts; the
                ' blank item "0000" gives "00" and "00".
                wCD1 = CType(Page.FindControl("事業名1_" & cou.ToString("00")), DropDownList).SelectedValue.Substring(0, 2)
                wCD2 = CType(Page.FindControl("事業名1_" & cou.ToString("00")), DropDownList).SelectedValue.Substring(2, 2)
                wCD3 = CType(Page.FindControl("調整率1_" & cou.ToString("00")), DropDownList).SelectedValue


                ' If any part is "00" the row counts as empty and all three parts become empty
                ' strings, so a half-filled row is saved as empty.
                If wCD1 = "00" Or wCD2 = "00" Or wCD3 = "00" Then
                    wJIGYO = ""
                    wCD1 = ""
                    wCD2 = ""
                    wCD3 = ""
                End If

                ' After the check above no part can still be "00", so this holds for every row: a
                ' filled row writes its codes and an empty row writes empty strings, which clears
                ' it.
                If wCD1 <> "00" And wCD2 <> "00" And wCD3 <> "00" Then

                    ' Stored form of a row, for example business "1234" with rate "05" gives H0001
                    ' "123405", H0002 "12", H0003 "34" and H0004 "05", matching what Jigyo_Set15
                    ' splits back apart.
                    wJIGYO = wCD1 & wCD2 & wCD3

                    sql &= " Update " & wTBL1 & " Set"
                    sql &= " H0001 ='" & wJIGYO & "'"
                    sql &= ",H0002 ='" & wCD1 & "'"
                    sql &= ",H0003 ='" & wCD2 & "'"
                    sql &= ",H0004 ='" & wCD3 & "'"
                    sql &= " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
                    sql &= "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    sql &= "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    sql &= "   And DIV =" & cou
                    sql &= ";"
                End If
            Next

            For cou = 16 To 30
                ' Column 2 is written to DIV 16 to 30, row number plus 15.
                wCD1 = CType(Page.FindControl("事業名2_" & (cou - 15).ToString("00")), DropDownList).SelectedValue.Substring(0, 2)
                wCD2 = CType(Page.FindControl("事業名2_" & (cou - 15).ToString("00")), DropDownList).SelectedValue.Substring(2, 2)
                wCD3 = CType(Page.FindControl("調整率2_" & (cou - 15).ToString("00")), DropDownList).SelectedValue
                If wCD1 = "00" Or wCD2 = "00" Or wCD3 = "00" Then
                    wJIGYO = ""
                    wCD1 = ""
                    wCD2 = ""
                    wCD3 = ""
                End If

                If wCD1 <> "00" And wCD2 <> "00" And wCD3 <> "00" Then

                    wJIGYO = wCD1 & wCD2 & wCD3

                    sql &= "Update " & wTBL1 & " Set"
                    sql &= " H0001 ='" & wJIGYO & "'"
                    sql &= ",H0002 ='" & wCD1 & "'"
                    sql &= ",H0003 ='" & wCD2 & "'"
                    sql &= ",H0004 ='" & wCD3 & "'"
                    sql &= " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
                    sql &= "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    sql &= "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    sql &= "   And DIV =" & cou
                    sql &= ";"
                End If
            Next

            ' The same column 1 selections are written a second time to DIV 31 to 45, so row 03 of
            ' column 1 lands in DIV 3 and in DIV 33.
            For cou = 31 To 45
                wCD1 = CType(Page.FindControl("事業名1_" & (cou - 30).ToString("00")), DropDownList).SelectedValue.Substring(0, 2)
                wCD2 = CType(Page.FindControl("事業名1_" & (cou - 30).ToString("00")), DropDownList).SelectedValue.Substring(2, 2)
                wCD3 = CType(Page.FindControl("調整率1_" & (cou - 30).ToString("00")), DropDownList).SelectedValue
                If wCD1 = "00" Or wCD2 = "00" Or wCD3 = "00" Then
                    wJIGYO = ""
                    wCD1 = ""
                    wCD2 = ""
                    wCD3 = ""
                End If

                If wCD1 <> "00" And wCD2 <> "00" And wCD3 <> "00" Then

                    wJIGYO = wCD1 & wCD2 & wCD3

                    sql &= "Update " & wTBL1 & " Set"
                    sql &= " H0001 ='" & wJIGYO & "'"
                    sql &= ",H0002 ='" & wCD1 & "'"
                    sql &= ",H0003 ='" & wCD2 & "'"
                    sql &= ",H0004 ='" & wCD3 & "'"
                    sql &= " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
                    sql &= "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    sql &= "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    sql &= "   And DIV =" & cou
                    sql &= ";"
                End If
            Next

            ' Column 2 is likewise written again to DIV 46 to 60, so row 03 of column 2 lands in
            ' DIV 18 and in DIV 48.
            For cou = 46 To 60
                wCD1 = CType(Page.FindControl("事業名2_" & (cou - 45).ToString("00")), DropDownList).SelectedValue.Substring(0, 2)
                wCD2 = CType(Page.FindControl("事業名2_" & (cou - 45).ToString("00")), DropDownList).SelectedValue.Substring(2, 2)
                wCD3 = CType(Page.FindControl("調整率2_" & (cou - 45).ToString("00")), DropDownList).SelectedValue
                If wCD1 = "00" Or wCD2 = "00" Or wCD3 = "00" Then
                    wJIGYO = ""
                    wCD1 = ""
                    wCD2 = ""
                    wCD3 = ""
                End If

                If wCD1 <> "00" And wCD2 <> "00" And wCD3 <> "00" Then

                    wJIGYO = wCD1 & wCD2 & wCD3

                    sql &= "Update " & wTBL1 & " Set"
                    sql &= " H0001 ='" & wJIGYO & "'"
                    sql &= ",H0002 ='" & wCD1 & "'"
                    sql &= ",H0003 ='" & wCD2 & "'"
                    sql &= ",H0004 ='" & wCD3 & "'"
                    sql &= " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
                    sql &= "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    sql &= "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    sql &= "   And DIV =" & cou
                    sql &= ";"
                End If
            Next

            ' All statements are concatenated into one string and sent in a single ExecuteSql
            ' call; the completion alert appears only after it returns without throwing.
            If sql <> "" Then
                dbClass.ExecuteSql(sql, -1)
                dbClass.Disconnect()
                JMsgBox("完了", "更新しました。")
            End If

        Catch ex As Exception
            Call LogWrite("附表設定H", System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Call JMsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
            ' False tells 実行_Click not to redirect, so the page stays on screen with the error
            ' alert registered by JMsgBox.
            Return False
        Finally
            dbClass.Dispose()
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Nine-row counterpart of Jigyo_Upd15 with the same HEN前 calls, blanking rules and H0001 to
    ''' H0004 layout, writing DIV 1 to 36 instead of 1 to 60.
    ''' </summary>
    Private Function Jigyo_Upd09(wTBL1 As String, wTBL2 As String) As Boolean

        Dim sql As String = ""

        Dim dbClass As OdbcDbIf = New OdbcDbIf

        Dim cou As Integer = 0
        Dim wJIGYO As String = ""
        Dim wCD1 As String = ""
        Dim wCD2 As String = ""
        Dim wCD3 As String = ""

        mae.Open()
        Try
            ' The HEN前 loop still covers DIV 1 to 60 even though only 36 rows are written below.
            For cou = 1 To 60
                mae.HEN前(wTBL1, gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, cou, 0, 1, 887)
            Next cou
            mae.HEN前(wTBL2, gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 887)
        Finally
            mae.Close()
        End Try

        Try

            dbClass.Connect("kokuho")

            ' Column 1 rows 1 to 9 go to DIV 1 to 9; rows 10 to 15 of the grid are never read for
            ' these forms.
            For cou = 1 To 9
                wCD1 = CType(Page.FindControl("事業名1_" & cou.ToString("00")), DropDownList).SelectedValue.Substring(0, 2)
                wCD2 = CType(Page.FindControl("事業名1_" & cou.ToString("00")), DropDownList).SelectedValue.Substring(2, 2)
                wCD3 = CType(Page.FindControl("調整率1_" & cou.ToString("00")), DropDownList).SelectedValue


                If wCD1 = "00" Or wCD2 = "00" Or wCD3 = "00" Then
                    wJIGYO = ""
                    wCD1 = ""
                    wCD2 = ""
                    wCD3 = ""
                End If

                If wCD1 <> "00" And wCD2 <> "00" And wCD3 <> "00" Then

                    wJIGYO = wCD1 & wCD2 & wCD3

                    sql &= " Update " & wTBL1 & " Set"
                    sql &= " H0001 ='" & wJIGYO & "'"
                    sql &= ",H0002 ='" & wCD1 & "'"
                    sql &= ",H0003 ='" & wCD2 & "'"
                    sql &= ",H0004 ='" & wCD3 & "'"
                    sql &= " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
                    sql &= "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    sql &= "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    sql &= "   And DIV =" & cou
                    sql &= ";"
                End If
            Next

            ' Column 2 rows 1 to 9 go to DIV 10 to 18, row number plus 9.
            For cou = 10 To 18
                wCD1 = CType(Page.FindControl("事業名2_" & (cou - 9).ToString("00")), DropDownList).SelectedValue.Substring(0, 2)
                wCD2 = CType(Page.FindControl("事業名2_" & (cou - 9).ToString("00")), DropDownList).SelectedValue.Substring(2, 2)
                wCD3 = CType(Page.FindControl("調整率2_" & (cou - 9).ToString("00")), DropDownList).SelectedValue
                If wCD1 = "00" Or wCD2 = "00" Or wCD3 = "00" Then
                    wJIGYO = ""
                    wCD1 = ""
                    wCD2 = ""
                    wCD3 = ""
                End If

                If wCD1 <> "00" And wCD2 <> "00" And wCD3 <> "00" Then

                    wJIGYO = wCD1 & wCD2 & wCD3

                    sql &= "Update " & wTBL1 & " Set"
                    sql &= " H0001 ='" & wJIGYO & "'"
                    sql &= ",H0002 ='" & wCD1 & "'"
                    sql &= ",H0003 ='" & wCD2 & "'"
                    sql &= ",H0004 ='" & wCD3 & "'"
                    sql &= " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
                    sql &= "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    sql &= "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    sql &= "   And DIV =" & cou
                    sql &= ";"
                End If
            Next

            ' Column 1 is written again to DIV 19 to 27, so row 02 of column 1 lands in DIV 2 and
            ' in DIV 20.
            For cou = 19 To 27
                wCD1 = CType(Page.FindControl("事業名1_" & (cou - 18).ToString("00")), DropDownList).SelectedValue.Substring(0, 2)
                wCD2 = CType(Page.FindControl("事業名1_" & (cou - 18).ToString("00")), DropDownList).SelectedValue.Substring(2, 2)
                wCD3 = CType(Page.FindControl("調整率1_" & (cou - 18).ToString("00")), DropDownList).SelectedValue
                If wCD1 = "00" Or wCD2 = "00" Or wCD3 = "00" Then
                    wJIGYO = ""
                    wCD1 = ""
                    wCD2 = ""
                    wCD3 = ""
                End If

                If wCD1 <> "00" And wCD2 <> "00" And wCD3 <> "00" Then

                    wJIGYO = wCD1 & wCD2 & wCD3

                    sql &= "Update " & wTBL1 & " Set"
                    sql &= " H0001 ='" & wJIGYO & "'"
                    sql &= ",H0002 ='" & wCD1 & "'"
                    sql &= ",H0003 ='" & wCD2 & "'"
                    sql &= ",H0004 ='" & wCD3 & "'"
                    sql &= " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
                    sql &= "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    sql &= "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    sql &= "   And DIV =" & cou
                    sql &= ";"
                End If
            Next

            ' Column 2 is written again to DIV 28 to 36, so row 02 of column 2 lands in DIV 11 and
            ' in DIV 29.
            For cou = 28 To 36
                wCD1 = CType(Page.FindControl("事業名2_" & (cou - 27).ToString("00")), DropDownList).SelectedValue.Substring(0, 2)
                wCD2 = CType(Page.FindControl("事業名2_" & (cou - 27).ToString("00")), DropDownList).SelectedValue.Substring(2, 2)
                wCD3 = CType(Page.FindControl("調整率2_" & (cou - 27).ToString("00")), DropDownList).SelectedValue
                If wCD1 = "00" Or wCD2 = "00" Or wCD3 = "00" Then
                    wJIGYO = ""
                    wCD1 = ""
                    wCD2 = ""
                    wCD3 = ""
                End If

                If wCD1 <> "00" And wCD2 <> "00" And wCD3 <> "00" Then

                    wJIGYO = wCD1 & wCD2 & wCD3

                    sql &= "Update " & wTBL1 & " Set"
                    sql &= " H0001 ='" & wJIGYO & "'"
                    sql &= ",H0002 ='" & wCD1 & "'"
                    sql &= ",H0003 ='" & wCD2 & "'"
                    sql &= ",H0004 ='" & wCD3 & "'"
                    sql &= " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
                    sql &= "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    sql &= "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    sql &= "   And DIV =" & cou
                    sql &= ";"
                End If
            Next

            If sql <> "" Then
                dbClass.ExecuteSql(sql, -1)
                dbClass.Disconnect()
                JMsgBox("完了", "更新しました。")
            End If

        Catch ex As Exception
            Call LogWrite("附表設定H", System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            Call JMsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
            Return False
        Finally
            dbClass.Dispose()
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Saves the grid for the chosen form, then reloads this page on the same form; the button is
    ''' enabled only after ChgYoshikiList has found a real form.
    ''' </summary>
    Protected Sub 実行_Click(sender As Object, e As EventArgs) Handles 実行.Click

        ' The form's tables come from the cached list, so index 0 is the table written row by row
        ' and index 1 the table passed to HEN前 with DIV 0.
        Dim itm = YoshikiNameList.Find(Function(x) x.YoshikiCd = 様式名.SelectedItem.Value)
        Dim tgtTables As String()
        tgtTables = itm.TargetTables.ToArray

        ' Uses the same split as ChgYoshikiList, so rows are written with the layout they were
        ' loaded with.
        If itm.YoshikiCd.Equals("0803F") Or itm.YoshikiCd.Equals("0804F") Then
            If Not Jigyo_Upd09(tgtTables(0), tgtTables(1)) Then Exit Sub
        Else
            If Not Jigyo_Upd15(tgtTables(0), tgtTables(1)) Then Exit Sub

        End If

        終了.OnClientClick = String.Empty

        ' These values survive the redirect in Session("Param"); with gikbn1 at 1 the reloaded
        ' page reselects the form and attaches no confirmation to 終了, so 終了_Click logs a normal
        ' exit.
        pm.gikbn1 = 1
        pm.gikbn2 = 様式名.SelectedIndex
        Session("Param") = pm

        ' The redirect produces a fresh GET, so Page_Load runs its first-load branch and shows the
        ' rows just written.
        Response.Redirect("附表設定H.aspx")

    End Sub

    ''' <summary>
    ''' Clears the grid and fills it with the previous fiscal year's rows for the chosen form;
    ''' nothing is stored until 実行 is pressed.
    ''' </summary>
    Protected Sub 転記ボタン_Click(sender As Object, e As EventArgs) Handles 転記ボタン.Click

        Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Try

            ' Resets every row to the blank "0000" and "00" items, which Jigyo_Set and Chosei_Set
            ' place first in each list.
            For cou As Integer = 1 To 15
                CType(Page.FindControl("事業名CD1_" & cou.ToString("00")), TextBox).Text = ""               '事業名
                CType(Page.FindControl("事業名1_" & cou.ToString("00")), DropDownList).SelectedValue = "0000"
                CType(Page.FindControl("事業名CD2_" & cou.ToString("00")), TextBox).Text = ""               '事業名
                CType(Page.FindControl("事業名2_" & cou.ToString("00")), DropDownList).SelectedValue = "0000"

                CType(Page.FindControl("調整率CD1_" & cou.ToString("00")), TextBox).Text = ""
                CType(Page.FindControl("調整率1_" & cou.ToString("00")), DropDownList).SelectedValue = "00"
                CType(Page.FindControl("調整率CD2_" & cou.ToString("00")), TextBox).Text = ""
                CType(Page.FindControl("調整率2_" & cou.ToString("00")), DropDownList).SelectedValue = "00"
            Next

            ' Each case reads the same table as the form's TargetTables index 0, with wZEN 1 so
            ' the loader reads one year back.
            Select Case 様式名.SelectedItem.Value
                Case "0801F"
                    ' Rate choices are not reloaded, so a previous-year rate missing from the
                    ' current list shows only in the text box.
                    Jigyo_Set15("HENY09F11", 1)
                Case "0801FZ"
                    Jigyo_Set15("HENY092F11", 1)
                Case "0802F"
                    Jigyo_Set15("HENY09F21", 1)
                Case "0802FZ"
                    Jigyo_Set15("HENY092F21", 1)
                Case "0803F"
                    Jigyo_Set09("HENY09F31", 1)
                Case "0804F"
                    Jigyo_Set09("HENY09F41", 1)
                Case Else
                    被保区分.Text = ""
                    備考.Visible = False

                    実行.Enabled = False
                    実行.ForeColor = Drawing.Color.Gray

            End Select

        Catch ex As Exception
            ' Logs the message with the method name and rethrows, so the postback ends in an
            ' unhandled error rather than an alert.
            cm.LogWrite(String.Format("{0}  {1} ({2})", sMethodName, "例外が発生しました", ex.Message))
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Records in the usage log whether the user left after saving or without one, resets the
    ''' session state and returns to the calling menu.
    ''' </summary>
    Protected Sub 終了_Click(sender As Object, e As EventArgs) Handles 終了.Click

        ' An empty OnClientClick means no confirmation was attached, which Page_Load arranges only
        ' when gikbn1 is 1 after a save; otherwise the exit is logged as a cancel.
        If String.IsNullOrEmpty(終了.OnClientClick) Then
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "事業名設定", "")
        Else
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "事業名設定（キャンセル）", "")
        End If

        ' Clearing gikbn1 and gikbn2 makes the next visit start with no form selected and the
        ' confirmation attached again.
        pm.gikbn1 = 0
        pm.gikbn2 = 0
        Session("Param") = pm

        ' Removing the cached list makes the next visit rebuild it from the definitions in
        ' Page_Load.
        Session.Remove("YoshikiNameList")
        Session("YoshikiNameList") = Nothing
        ' An empty gmenu falls back to the fixed menu page.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

    'Windowオープン
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")

        ' Registers a startup script that opens pName in a new window; the script key is an empty
        ' string, so a second call in the same request registers nothing.
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "", "window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750');", True)

    End Sub

    ''メッセージボックス
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        '20190805140000 add st
        'メッセージ内の改行・シングルコーテーション・ダブルコーテーションを消去する
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "")
        ' Line feeds are removed as well as carriage returns, since either would break the
        ' single-line alert script below.
        pMsg2 = pMsg2.Replace(vbLf, "")
        pMsg2 = pMsg2.Replace("'", "")
        ' With backslashes doubled first and line breaks and both quote kinds removed, pMsg2 can
        ' sit inside the single-quoted alert literal; doubling first keeps the \n added between
        ' title and text a real newline escape. pMsg1 is also the script key, so a second alert
        ' with the same title in one request is dropped.
        pMsg2 = pMsg2.Replace("""", "")
        '20190805140000 add ed

        ScriptManager.RegisterStartupScript(Me, Me.GetType(), pMsg1, "alert('" + pMsg1 + "\n" + pMsg2 + "');", True)

    End Sub

    ''エラーログ書き込み
    Private Sub LogWrite(ByVal ClassName As String, ByVal FunctionName As String, ByVal ex As Exception)

        ' Collects the client address, browser name with version, session id and user for one
        ' formatted error line.
        Dim strIP As String = Current.Request.UserHostAddress
        Dim strBrowser As String = Request.Browser.Browser & Request.Browser.Version
        Dim strSSID As String = String.Empty
        Dim strUser As String = guserid
        Dim strLogFormat As String = "USERIP={0} BROWSER={1} SSID={2} USER={3} {4}_{5}  {6}: {7}"

        ' Falls back to Session("USERID") only when guserid is the empty string.
        If String.Empty.Equals(strUser) AndAlso Not Session("USERID") Is Nothing Then strUser = CType(Session("USERID"), String)
        If Not Session Is Nothing Then strSSID = Session.SessionID

        ' Format places the class and method names, then the exception source and message, after
        ' the client details.
        Call cm.LogWrite(String.Format(strLogFormat, strIP, strBrowser, strSSID, strUser, ClassName, FunctionName, ex.Source, ex.Message))

    End Sub

End Class
