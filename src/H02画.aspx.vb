' Shows and saves one HENY02 row of 28 numeric figures for the fiscal-year date, prefecture number
' and insurer number carried in the session's Param structure. Page_Load copies those session
' values into fields on every request. On first load it fills the header labels and calls
' Data_Set, which builds its query with Sql_Select_Set and copies the row into text boxes through
' Gamen_Set. A save runs 登録ボタン_Click → Gamen_Check → Data_Update(cn) → ClsKousin.H02更 →
' Data_Set(cn) inside one transaction. The gupdchk array, kept in Session("UpdChk"), carries the
' row's UPDCHK stamp between requests, so an UPDATE only matches while the row still holds the
' stamp read earlier. 戻るボタン_Click either calls ClsHan.HS画 or deletes the row, depending on whether
' a save happened, and then returns to the menu.
Imports System.Data.Odbc
Imports System.Web.UI.WebControls

Public Class H02画
    Inherits System.Web.UI.Page

    Dim guserid As String       'ユーザーＩＤ
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer '20160620
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer    '20160620
    Dim gﾈﾝｹﾞﾂ As Date          '20160620
    ''' <summary>
    ''' Key date of the row; it is concatenated straight into the WHERE text of the select, update
    ''' and delete statements, so all three use the same Date-to-string conversion and address the
    ''' same row.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date          '20160620
    Dim gdiv As Integer         '20160620
    Dim gmenu As String         '20170331 MOD START 20170410 コメント解除
    Dim gikbn1 As Integer       '保険者規模区分
    Dim gikbn2 As Integer       '財政状況区分
    Dim gikbn3 As Integer       '内訳区分
    Dim gskbn1 As String        '任意給付-出産育児一時金
    Dim gskbn2 As String        '任意給付-葬祭費
    Dim gskbn3 As String        '任意給付-結核・精神

    ''' <summary>
    ''' Composite key text built in Page_Load from the year, month, prefecture, insurer and gdiv
    ''' values.
    ''' </summary>
    Dim gchkkey As String       '更新チェック用

    ''' <summary>
    ''' Nine slots, of which only 0 to 2 are touched here: slot 0 holds the stamp being written by
    ''' the current save, slot 1 the UPDCHK value the row is expected to hold, and slot 2 is only
    ''' copied out and restored around a save.
    ''' </summary>
    Dim gupdchk(8) As String    '更新チェック用
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Refilled from Session("Param") on every request; every g-field above is copied from it in
    ''' Page_Load.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Without Session("Param") the user is sent to the login page; Response.Redirect ends the
        ' response there, so nothing below runs with an empty pm.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = Session("Param")
        End If

        ' Page fields do not survive between requests, so they are copied again on every postback
        ' before any button handler reads them.
        guserid = pm.guserid
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ '20160620
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ    '20160620
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ          '20160620
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ          '20160620
        gdiv = pm.gdiv         '20160620
        gmenu = pm.gmenu          '20170331 MOD START 20170410 コメント解除
        gikbn1 = pm.gikbn1            '保険者規模区分
        gikbn2 = pm.gikbn2            '財政状況区分
        gikbn3 = pm.gikbn3            '内訳区分
        gskbn1 = pm.gskbn1            '任意給付-出産育児一時金
        gskbn2 = pm.gskbn2            '任意給付-葬祭費
        gskbn3 = pm.gskbn3            '任意給付-結核・精神

        ' Year of gﾈﾝﾄﾞ (4 digits) + yyyyMM of gﾈﾝｹﾞﾂ (6) + prefecture as 2 digits + insurer as 3
        ' digits + gdiv as 2 digits, 17 characters in all; prefecture 13, insurer 301 and gdiv 1
        ' give the tail 1330101.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") &
                  gﾈﾝｹﾞﾂ.ToString("yyyyMM") &
                  gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") &
                  gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") &
                   gdiv.ToString("d2")

        '更新チェック用データテーブル
        If Not Session("UpdChk") Is Nothing Then
            ' Restores the stamps saved by an earlier request of this session; on a fresh session
            ' the slots stay Nothing until Gamen_Set fills them.
            gupdchk = Session("UpdChk")
        End If

        ' Setup runs on the first request only; on postbacks the controls keep their text and
        ' attributes through ViewState.
        If Not IsPostBack Then

            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            ' On a locked record the register button is hidden and the confirm prompt removed, so
            ' the back button leaves without asking, and 戻るボタン_Click redirects before any save or
            ' delete logic.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' NENDO stays hidden. H0131 to H0142 are read-only, so ASP.NET ignores their posted
            ' text and they keep what Gamen_Set wrote. For that reason Gamen_Check skips them,
            ' while Sql_Update_Set_01 still parses them.
            NENDO.ReadOnly = True
            NENDO.Visible = False
            H0131.ReadOnly = True
            H0132.ReadOnly = True
            H0141.ReadOnly = True
            H0142.ReadOnly = True
            ' Selecting all text on focus lets a typed figure replace the old one instead of being
            ' appended to it.
            NENDO.Attributes.Add("onfocus", "this.select();")

            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0021.Attributes.Add("onfocus", "this.select();")
            H0022.Attributes.Add("onfocus", "this.select();")
            H0032.Attributes.Add("onfocus", "this.select();")
            H0031.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0042.Attributes.Add("onfocus", "this.select();")
            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0062.Attributes.Add("onfocus", "this.select();")
            H0071.Attributes.Add("onfocus", "this.select();")
            H0072.Attributes.Add("onfocus", "this.select();")
            H0081.Attributes.Add("onfocus", "this.select();")
            H0082.Attributes.Add("onfocus", "this.select();")
            H0091.Attributes.Add("onfocus", "this.select();")
            H0092.Attributes.Add("onfocus", "this.select();")
            H0101.Attributes.Add("onfocus", "this.select();")
            H0102.Attributes.Add("onfocus", "this.select();")
            H0111.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")
            H0121.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")
            H0131.Attributes.Add("onfocus", "this.select();")
            H0132.Attributes.Add("onfocus", "this.select();")
            H0141.Attributes.Add("onfocus", "this.select();")
            H0142.Attributes.Add("onfocus", "this.select();")

            '年度
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' The heading normally converts gﾈﾝﾄﾞ itself; for the single key date compared below,
            ' it converts the date five months later instead.
            Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年"
            '20200817
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険組合　平均被保険者数算出表"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険組合　平均被保険者数算出表"
            End If

            '都道府県コード
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")

            '都道府県名
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")

            '保健者コード
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")

            '保険者名
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' Must run after the key fields are set, because Sql_Select_Set reads them to choose
            ' the row.
            Data_Set()

            '↓この処理を行わないとフォーカス位置を取得できません。
            For Each c1 In Me.Page.Controls
                ' Only two levels are searched, the top-level page controls and their direct
                ' children, so a text box nested deeper is never a focus candidate.
                For Each c2 In c1.Controls
                    If c2.GetType.ToString = "System.Web.UI.WebControls.TextBox" Then
                        ' The first visible, editable text box gets focus; Exit For leaves only
                        ' the inner loop, so the outer loop goes on with the next top-level
                        ' control.
                        If c2.Visible = True And c2.ReadOnly = False Then
                            c2.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next

        End If
    End Sub

    '   入力画面表示データセット
    Private Function Data_Set() As Boolean

        ' Opens its own connection and loads the row for the current key. It returns True even
        ' when no row matches, and in that case the boxes and stamps keep their previous values.
        ' Errors become an alert and give False.
        Dim Rd As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim cn As OdbcDbIf = New OdbcDbIf
        Dim blnRes As Boolean = False

        strSQL = Sql_Select_Set()

        Try
            cn.Connect("kokuho")
            ' Only the first row is read; any further rows are ignored.
            Rd = cn.ExecuteSql2(strSQL, -1)

            If Rd.HasRows = True Then
                Rd.Read()
                Call Gamen_Set(Rd)
            End If
            cn.Disconnect()
            Rd.Dispose()

            blnRes = True
        Catch ex As Exception
            ' Rd is still Nothing when Connect or ExecuteSql2 throws, hence the check before
            ' disposing.
            If Rd IsNot Nothing Then Rd.Dispose()
            cn.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try
        Return blnRes

    End Function

    '   入力画面表示データセット
    Private Function Data_Set(db As OdbcDbIf) As Boolean

        ' Runs on the caller's connection and transaction, so it sees rows the caller has written
        ' but not yet committed; it logs and rethrows instead of alerting, so the caller can roll
        ' back.
        Dim Rd As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim blnRes As Boolean = False

        Dim strPMName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        strSQL = Sql_Select_Set()

        Try
            Rd = db.ExecuteSql2(strSQL, -1)

            If Rd.HasRows = True Then
                Rd.Read()
                Call Gamen_Set(Rd)
            End If

            Rd.Dispose()

            blnRes = True
        Catch ex As Exception
            Dim strErrorClientIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim strErrorUserAgent As String = Request.Browser.Browser & Request.Browser.Version
            '  Log 書き込み
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strErrorClientIP, strErrorUserAgent, guserid, "H02画", strPMName, ex.Source, ex.Message))
            If Rd IsNot Nothing Then Rd.Dispose()
            Throw ex
        End Try
        Return blnRes

    End Function

    Private Function Data_Update() As Boolean

        ' Stand-alone save with its own connection and transaction around the single UPDATE. On
        ' success the new stamp becomes the expected one; on failure it rolls back, alerts and
        ' returns False.
        Dim strSQL As String = ""
        Dim cn As OdbcDbIf = New OdbcDbIf
        Dim bGaibuCn As Boolean = False
        Dim blnRes As Boolean = False

        '******************************
        '***  更新チェック項目発生  ***
        '******************************
        '更新チェック
        Dim nowTime As DateTime = DateTime.Now
        ' The new stamp is made before the statement is built because Sql_Update_Set_01 writes
        ' gupdchk(0) into UPDCHK; the same text is later promoted to gupdchk(1), so a second save
        ' from this page matches the row again.
        gupdchk(0) = nowTime.ToString("yyyy/MM/dd HH:mm:ss") & nowTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            cn.Connect("kokuho")
            ' Set only after Connect succeeds, so the catch rolls back and disconnects only a
            ' connection that was actually opened.
            bGaibuCn = True
            cn.BeginTransaction()

            strSQL = Sql_Update_Set_01()
            ' A count of 0 means no row had both the key and the expected UPDCHK, for example
            ' after another save changed the stamp since this page loaded, or when the insurer
            ' number lies outside 300 to 887.
            If cn.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            cn.CommitTransaction()
            cn.Disconnect()

            '更新チェック

            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            blnRes = True
        Catch ex As Exception
            If bGaibuCn = True Then
                cn.RollbackTransaction()
                cn.Disconnect()
            End If
            JMsgBox("Data_Updatet", ex.Message)
        End Try
        Return blnRes

    End Function

    Private Function Data_Update(db As OdbcDbIf) As Boolean

        ' Same UPDATE, but on the caller's transaction: it neither commits nor rolls back, and on
        ' failure it logs and rethrows. gupdchk(0) is already replaced before the Try, so the
        ' caller must restore the stamps when it rolls back, as 登録ボタン_Click does.
        Dim strSQL As String = ""
        Dim blnRes As Boolean = False

        Dim strPMName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        '******************************
        '***  更新チェック項目発生  ***
        '******************************
        '更新チェック
        Dim nowTime As DateTime = DateTime.Now
        ' The format gives 19 characters and the millisecond adds 3 digits, so Substring(0, 20)
        ' never runs short. Only the leading millisecond digit is kept: 457 ms gives
        ' "…:304"-style endings with "4", 5 ms gives "0" and 500 ms gives "5".
        gupdchk(0) = nowTime.ToString("yyyy/MM/dd HH:mm:ss") & nowTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            strSQL = Sql_Update_Set_01()
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            '更新チェック
            gupdchk(1) = gupdchk(0)
            ' Session is updated before the caller commits; if the commit or a later step fails,
            ' the caller's catch puts the old stamp back.
            Session("UpdChk") = gupdchk

            blnRes = True
        Catch ex As Exception
            Dim strErrorClientIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim strErrorUserAgent As String = Request.Browser.Browser & Request.Browser.Version
            '  Log 書き込み
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strErrorClientIP, strErrorUserAgent, guserid, "H02画", strPMName, ex.Source, ex.Message))
            Throw ex
        End Try
        Return blnRes

    End Function

    '   入力画面データＳＥＬＥＣＴ文設定
    Private Function Sql_Select_Set() As String

        ' Builds the SELECT by concatenation. Every column gets a tb1_ alias that Gamen_Set reads
        ' by name, and the row is chosen by gﾈﾝﾄﾞ, prefecture number and insurer number.
        Sql_Select_Set = ""

        '２．データ取得
        Sql_Select_Set = "select "
        Sql_Select_Set &= " tb1.H0011 as tb1_H0011"
        Sql_Select_Set &= ",tb1.H0021 as tb1_H0021"
        Sql_Select_Set &= ",tb1.H0031 as tb1_H0031"
        Sql_Select_Set &= ",tb1.H0041 as tb1_H0041"
        Sql_Select_Set &= ",tb1.H0051 as tb1_H0051"
        Sql_Select_Set &= ",tb1.H0061 as tb1_H0061"
        Sql_Select_Set &= ",tb1.H0071 as tb1_H0071"
        Sql_Select_Set &= ",tb1.H0081 as tb1_H0081"
        Sql_Select_Set &= ",tb1.H0091 as tb1_H0091"
        Sql_Select_Set &= ",tb1.H0101 as tb1_H0101"
        Sql_Select_Set &= ",tb1.H0111 as tb1_H0111"
        Sql_Select_Set &= ",tb1.H0121 as tb1_H0121"
        Sql_Select_Set &= ",tb1.NENDO as tb1_NENDO"
        Sql_Select_Set &= ",tb1.H0012 as tb1_H0012"
        Sql_Select_Set &= ",tb1.H0022 as tb1_H0022"
        Sql_Select_Set &= ",tb1.H0032 as tb1_H0032"
        Sql_Select_Set &= ",tb1.H0042 as tb1_H0042"
        Sql_Select_Set &= ",tb1.H0052 as tb1_H0052"
        Sql_Select_Set &= ",tb1.H0062 as tb1_H0062"
        Sql_Select_Set &= ",tb1.H0072 as tb1_H0072"
        Sql_Select_Set &= ",tb1.H0082 as tb1_H0082"
        Sql_Select_Set &= ",tb1.H0092 as tb1_H0092"
        Sql_Select_Set &= ",tb1.H0102 as tb1_H0102"
        Sql_Select_Set &= ",tb1.H0112 as tb1_H0112"
        Sql_Select_Set &= ",tb1.H0122 as tb1_H0122"
        Sql_Select_Set &= ",tb1.TCD as tb1_TCD"
        Sql_Select_Set &= ",tb1.HCD as tb1_HCD"
        Sql_Select_Set &= ",tb1.H0131 as tb1_H0131"
        Sql_Select_Set &= ",tb1.H0132 as tb1_H0132"
        Sql_Select_Set &= ",tb1.H0141 as tb1_H0141"
        Sql_Select_Set &= ",tb1.H0142 as tb1_H0142"
        Sql_Select_Set &= ",tb1.UPDCHK as tb1_UPDCHK"
        Sql_Select_Set &= " from HENY02 as tb1"
        ' The date goes in as quoted text through VB's default Date-to-string conversion;
        ' Sql_Update_Set_01 and the delete in 戻るボタン_Click use the same conversion.
        Sql_Select_Set &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        Sql_Select_Set &= " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        Sql_Select_Set &= " and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & ""
        ' Rows with an insurer number outside 300 to 887 are never loaded, and the same condition
        ' in the UPDATE keeps them from being written.
        Sql_Select_Set &= " and  tb1.HCD between 300 and 887" '2021/09/14

        Sql_Select_Set = Sql_Select_Set & ";"

    End Function

    '   入力画面格納
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean
        ' Each figure is shown with thousands separators and no decimals: 1234567 becomes
        ' 1,234,567, and a NULL column shows 0. Values are read by alias, so the order here need
        ' not follow the SELECT.
        H0011.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0011")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0011")), "0"))
        H0012.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0012")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0012")), "0"))
        H0021.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0021")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0021")), "0"))
        H0022.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0022")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0022")), "0"))
        H0032.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0032")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0032")), "0"))
        H0031.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0031")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0031")), "0"))
        H0041.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0041")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0041")), "0"))
        H0042.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0042")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0042")), "0"))
        H0051.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0051")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0051")), "0"))
        H0052.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0052")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0052")), "0"))
        H0061.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0061")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0061")), "0"))
        H0062.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0062")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0062")), "0"))
        H0071.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0071")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0071")), "0"))
        H0072.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0072")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0072")), "0"))
        H0081.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0081")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0081")), "0"))
        H0082.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0082")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0082")), "0"))
        H0091.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0091")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0091")), "0"))
        H0092.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0092")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0092")), "0"))
        H0101.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0101")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0101")), "0"))
        H0102.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0102")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0102")), "0"))
        H0111.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0111")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0111")), "0"))
        H0112.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0112")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0112")), "0"))
        H0121.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0121")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0121")), "0"))
        H0122.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0122")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0122")), "0"))
        H0131.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0131")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0131")), "0"))
        H0132.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0132")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0132")), "0"))
        H0141.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0141")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0141")), "0"))
        H0142.Text = CStr(IIf(IsDBNull(Rd.Item("tb1_H0142")) = False, String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0142")), "0"))

        'グローバル更新チェック用変数に値をセット
        gupdchk(0) = ""                             '今回用
        ' The row's UPDCHK becomes the stamp the next UPDATE must match; slot 0 is cleared because
        ' no save is in progress.
        gupdchk(1) = Rd.Item("tb1_UPDCHK")          '前回用
        '↑このタイミングでSession変数に格納すると、更新中ユーザが異なる場合、チェック処理で更新できなくなってしまう
        'ＤＢの更新時刻はHHmmss形式で取得するため、Millsecondをカットしてから保存。でないと比較がマッチしない

        Session("UpdChk") = gupdchk

        Gamen_Set = True
    End Function

    Private Function Gamen_Check() As Boolean

        ' Checks the 24 editable boxes in a fixed order and keeps going after a failure, so every
        ' bad box is reset to 0 but only the first one gets focus. A False result makes
        ' 登録ボタン_Click stop before touching the database.
        Dim blnRet As Boolean
        Dim blnErrFlg As Boolean = False
        Dim txtErrBox As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' The local name hides the Visual Basic IsNumeric function inside this method.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        '全角英数字を半角に変換
        H0011.Text = StrConv(H0011.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0011.Text) <> True Then
            ' Invalid or empty text is replaced by 0 and counts as an error; "abc" and "" both end
            ' up as 0.
            H0011.Text = 0
            ' Only the first failing box is remembered, for the focus call at the end.
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0011
            End If
        Else
            ' Valid text is normalised: full-width "１，２３４" narrows to "1,234", parses as 1234 and
            ' is shown as "1,234". A fractional entry is rounded to a whole number by the format,
            ' and that rounded text is what Sql_Update_Set_01 later stores.
            H0011.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0011.Text))
        End If

        '全角英数字を半角に変換
        H0012.Text = StrConv(H0012.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0012.Text) <> True Then
            H0012.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0012
            End If
        Else
            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))
        End If

        '全角英数字を半角に変換
        H0021.Text = StrConv(H0021.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0021.Text) <> True Then
            H0021.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0021
            End If
        Else
            H0021.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0021.Text))
        End If

        '全角英数字を半角に変換
        H0022.Text = StrConv(H0022.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0022.Text) <> True Then
            H0022.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0022
            End If
        Else
            H0022.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0022.Text))
        End If

        '全角英数字を半角に変換
        H0032.Text = StrConv(H0032.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0032.Text) <> True Then
            H0032.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0032
            End If
        Else
            H0032.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0032.Text))
        End If

        '全角英数字を半角に変換
        H0031.Text = StrConv(H0031.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0031.Text) <> True Then
            H0031.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0031
            End If
        Else
            H0031.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0031.Text))
        End If

        '全角英数字を半角に変換
        H0041.Text = StrConv(H0041.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0041.Text) <> True Then
            H0041.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0041
            End If
        Else
            H0041.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0041.Text))
        End If

        '全角英数字を半角に変換
        H0042.Text = StrConv(H0042.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0042.Text) <> True Then
            H0042.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0042
            End If
        Else
            H0042.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0042.Text))
        End If

        '全角英数字を半角に変換
        H0051.Text = StrConv(H0051.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0051.Text) <> True Then
            H0051.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0051
            End If
        Else
            H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0051.Text))
        End If

        '全角英数字を半角に変換
        H0052.Text = StrConv(H0052.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0052.Text) <> True Then
            H0052.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0052
            End If
        Else
            H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0052.Text))
        End If

        '全角英数字を半角に変換
        H0061.Text = StrConv(H0061.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0061.Text) <> True Then
            H0061.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0061
            End If
        Else
            H0061.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0061.Text))
        End If

        '全角英数字を半角に変換
        H0062.Text = StrConv(H0062.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0062.Text) <> True Then
            H0062.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0062
            End If
        Else
            H0062.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0062.Text))
        End If

        '全角英数字を半角に変換
        H0071.Text = StrConv(H0071.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0071.Text) <> True Then
            H0071.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0071
            End If
        Else
            H0071.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0071.Text))
        End If

        '全角英数字を半角に変換
        H0072.Text = StrConv(H0072.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0072.Text) <> True Then
            H0072.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0072
            End If
        Else
            H0072.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0072.Text))
        End If

        '全角英数字を半角に変換
        H0081.Text = StrConv(H0081.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0081.Text) <> True Then
            H0081.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0081
            End If
        Else
            H0081.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0081.Text))
        End If

        '全角英数字を半角に変換
        H0082.Text = StrConv(H0082.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0082.Text) <> True Then
            H0082.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0082
            End If
        Else
            H0082.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0082.Text))
        End If

        '全角英数字を半角に変換
        H0091.Text = StrConv(H0091.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0091.Text) <> True Then
            H0091.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0091
            End If
        Else
            H0091.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0091.Text))
        End If

        '全角英数字を半角に変換
        H0092.Text = StrConv(H0092.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0092.Text) <> True Then
            H0092.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0092
            End If
        Else
            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))
        End If

        '全角英数字を半角に変換
        H0101.Text = StrConv(H0101.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0101.Text) <> True Then
            H0101.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0101
            End If
        Else
            H0101.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0101.Text))
        End If

        '全角英数字を半角に変換
        H0102.Text = StrConv(H0102.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0102.Text) <> True Then
            H0102.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0102
            End If
        Else
            H0102.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0102.Text))
        End If

        '全角英数字を半角に変換
        H0111.Text = StrConv(H0111.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0111.Text) <> True Then
            H0111.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0111
            End If
        Else
            H0111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0111.Text))
        End If

        '全角英数字を半角に変換
        H0112.Text = StrConv(H0112.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0112.Text) <> True Then
            H0112.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0112
            End If
        Else
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If

        '全角英数字を半角に変換
        H0121.Text = StrConv(H0121.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0121.Text) <> True Then
            H0121.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0121
            End If
        Else
            H0121.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0121.Text))
        End If

        '全角英数字を半角に変換
        H0122.Text = StrConv(H0122.Text, vbNarrow)
        '数値チェック
        If IsNumeric(H0122.Text) <> True Then
            H0122.Text = 0
            If Not blnErrFlg Then
                blnErrFlg = True
                txtErrBox = H0122

            End If
        Else
            H0122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0122.Text))
        End If

        ' The alert and focus are issued once, after every box has been processed.
        If blnErrFlg Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            txtErrBox.Focus()
            blnRet = False
        Else
            blnRet = True
        End If


        Gamen_Check = blnRet
    End Function

    Private Function Sql_Update_Set_01() As String

        ' Each box is parsed back from its formatted text, which may hold thousands separators,
        ' and written as plain digits, so "1,234" becomes 1234. Gamen_Check must have run first
        ' for the 24 editable boxes; H0131 to H0142 rely on the text Gamen_Set put there.
        Sql_Update_Set_01 = "UPDATE HENY02 SET "
        Sql_Update_Set_01 &= " H0011 =  " & Decimal.Parse(H0011.Text).ToString
        Sql_Update_Set_01 &= ",H0012 =  " & Decimal.Parse(H0012.Text).ToString
        Sql_Update_Set_01 &= ",H0021 =  " & Decimal.Parse(H0021.Text).ToString
        Sql_Update_Set_01 &= ",H0022 =  " & Decimal.Parse(H0022.Text).ToString
        Sql_Update_Set_01 &= ",H0032 =  " & Decimal.Parse(H0032.Text).ToString
        Sql_Update_Set_01 &= ",H0031 =  " & Decimal.Parse(H0031.Text).ToString
        Sql_Update_Set_01 &= ",H0041 =  " & Decimal.Parse(H0041.Text).ToString
        Sql_Update_Set_01 &= ",H0042 =  " & Decimal.Parse(H0042.Text).ToString
        Sql_Update_Set_01 &= ",H0051 =  " & Decimal.Parse(H0051.Text).ToString
        Sql_Update_Set_01 &= ",H0052 =  " & Decimal.Parse(H0052.Text).ToString
        Sql_Update_Set_01 &= ",H0061 =  " & Decimal.Parse(H0061.Text).ToString
        Sql_Update_Set_01 &= ",H0062 =  " & Decimal.Parse(H0062.Text).ToString
        Sql_Update_Set_01 &= ",H0071 =  " & Decimal.Parse(H0071.Text).ToString
        Sql_Update_Set_01 &= ",H0072 =  " & Decimal.Parse(H0072.Text).ToString
        Sql_Update_Set_01 &= ",H0081 =  " & Decimal.Parse(H0081.Text).ToString
        Sql_Update_Set_01 &= ",H0082 =  " & Decimal.Parse(H0082.Text).ToString
        Sql_Update_Set_01 &= ",H0091 =  " & Decimal.Parse(H0091.Text).ToString
        Sql_Update_Set_01 &= ",H0092 =  " & Decimal.Parse(H0092.Text).ToString
        Sql_Update_Set_01 &= ",H0101 =  " & Decimal.Parse(H0101.Text).ToString
        Sql_Update_Set_01 &= ",H0102 =  " & Decimal.Parse(H0102.Text).ToString
        Sql_Update_Set_01 &= ",H0111 =  " & Decimal.Parse(H0111.Text).ToString
        Sql_Update_Set_01 &= ",H0112 =  " & Decimal.Parse(H0112.Text).ToString
        Sql_Update_Set_01 &= ",H0121 =  " & Decimal.Parse(H0121.Text).ToString
        Sql_Update_Set_01 &= ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        Sql_Update_Set_01 &= ",H0131 =  " & Decimal.Parse(H0131.Text).ToString
        Sql_Update_Set_01 &= ",H0132 =  " & Decimal.Parse(H0132.Text).ToString
        Sql_Update_Set_01 &= ",H0141 =  " & Decimal.Parse(H0141.Text).ToString
        Sql_Update_Set_01 &= ",H0142 =  " & Decimal.Parse(H0142.Text).ToString
        ' The new stamp is written while the WHERE below demands the old one. A row changed by
        ' another save since loading therefore no longer matches, and 0 rows are updated.
        Sql_Update_Set_01 &= ",UPDCHK = '" & gupdchk(0) & "'"

        Sql_Update_Set_01 &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "' "
        Sql_Update_Set_01 &= " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        Sql_Update_Set_01 &= " and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & ""
        Sql_Update_Set_01 &= " and  HCD between 300 and 887" '2021/09/14

        Sql_Update_Set_01 &= " AND UPDCHK = '" & gupdchk(1) & "';"

    End Function
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click


        ' Validation comes first; then the update, the ClsKousin step and a re-read share one
        ' transaction, so they commit or roll back together.
        Dim cn As OdbcDbIf = New OdbcDbIf
        Dim UpdChk() As String = {String.Empty, String.Empty, String.Empty}

        Dim strPMName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        If Gamen_Check() = False Then
            Exit Sub
        End If

        ' Copy of the stamps taken before the save, because Data_Update and Data_Set overwrite
        ' gupdchk and Session while the transaction is still open.
        UpdChk(0) = gupdchk(0)
        UpdChk(1) = gupdchk(1)
        UpdChk(2) = gupdchk(2)

        Try
            cn.Connect("kokuho")
            cn.BeginTransaction()
            ' Clearing the back button's OnClientClick after the commit below marks the data as saved.
            ' OnClientClick survives postbacks in ViewState, and 戻るボタン_Click reads it to choose
            ' between finalising and deleting.
            Data_Update(cn)

            '更新累積
            Dim kousin As New ClsKousin(cn)
            kousin.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            kousin.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            kousin.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            ' ClsKousin was given cn, the connection that holds the open transaction, and the same
            ' key as this page.
            kousin.H02更(0)

            ' Reads the row back on the same transaction after the update and H02更, refreshing the
            ' boxes and setting gupdchk(1) to the UPDCHK just written.
            Data_Set(cn)

            cn.CommitTransaction()
            戻るボタン.OnClientClick = ""
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()

        Catch ex As Exception
            ' After rollback the database still holds the old stamp, but Data_Update has already
            ' moved the new one into gupdchk(1). Restoring slots 1 and 2 from the copy keeps the
            ' next save from failing with the other-user error.
            gupdchk(0) = String.Empty
            gupdchk(1) = UpdChk(1)
            gupdchk(2) = UpdChk(2)
            Session("UpdChk") = gupdchk

            cn.RollbackTransaction()
            Dim strErrorClientIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim strErrorUserAgent As String = Request.Browser.Browser & Request.Browser.Version
            '  Log 書き込み
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strErrorClientIP, strErrorUserAgent, guserid, "H02画", strPMName, ex.Source, ex.Message))
            JMsgBox(strPMName, ex.Message)
        Finally
            ' Disconnect runs on success and on failure alike.
            cn.Disconnect()
        End Try
    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click

        ' Opens the formula PDF for the year of gﾈﾝﾄﾞ, named PDF/H020000_ plus the four-digit year
        ' plus .pdf, in a window titled 計算式表示.
        Window_Open("PDF/H020000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        '20160620START
        If pm.gLock = 1 Then
            ' A locked record leaves at once; Response.Redirect ends the response, so the save and
            ' delete branches below never run for it.
            If gmenu = "" Then

                Response.Redirect("HMENU1.aspx")

            Else

                Response.Redirect(gmenu)

            End If
        End If
        '20160620END

        '------------------------------------------
        '  仮登録処理
        '------------------------------------------
        If 戻るボタン.OnClientClick = "" Then
            'Log 書き込み
            Dim han As New ClsHan
            ' This branch follows a successful save in this page: the key and the insurer range
            ' 300 to 887 go to ClsHan.HS画, and the exit is logged as a normal input.
            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式２", "")
        Else
            ' No save happened, so the HENY02 row is deleted, but only when Refer2 returns 0 for
            ' FLG01 of 変更有無表 under the same key; any other value keeps the row.
            Dim cn As OdbcDbIf = New OdbcDbIf
            Dim s As String
            Dim RcdCnt As Decimal
            s = "Delete From HENY02 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            RcdCnt = cm.Refer2("変更有無表", "FLG01", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")
            If RcdCnt = 0 Then
                ' Finally disconnects and disposes even when the delete throws; the exception
                ' itself is not caught here and goes up to the caller.
                Try
                    cn.Connect("kokuho")         'DBへコネクト
                    cn.ExecuteSql5(s, -1)
                Finally
                    cn.Disconnect()
                    cn.Dispose()
                End Try
            End If
            'Log 書き込み
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式２（キャンセル）", "")
        End If

        ' Both branches end at gmenu, or at HMENU1.aspx when gmenu is empty.
        If (gmenu = "") Then

            Response.Redirect("HMENU1.aspx")

        Else

            Response.Redirect(gmenu)

        End If
    End Sub

    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        ' A random key from 0 to 99998 lets several windows be registered in one response, since
        ' ClientScript ignores a second startup script with the same type and key.
        Dim rand As New Random
        Dim intRndValue As Integer
        intRndValue = rand.Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & intRndValue.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are doubled, and line breaks and both kinds of quote are removed from pMsg2,
        ' so it fits inside the single-quoted alert string. The block key is fixed, so only the
        ' first JMsgBox of a request is emitted.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub
End Class
