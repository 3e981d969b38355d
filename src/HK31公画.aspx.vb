' Shows and edits one row of HENK03公, picked by the session's fiscal-year date and prefecture
' number with HCD always 999, and writes the edited text fields back. Page_Load copies the session
' Param into fields and, on the first request, sets up the controls and calls Data_Set, which
' builds the query with Sql_Select_Set and fills the controls with Gamen_Set. The register button
' runs Gamen_Check and then, in one transaction, Data_Update, two ClsKousin calls and a reload
' through Data_Set(db), committing or rolling back all of them together. Optimistic locking runs
' through gupdchk and Session("UpdChk"): slot 1 holds the UPDCHK value last read and slot 0 the
' new value being written.
Imports System.Data.Odbc

Public Class HK31公画
    Inherits System.Web.UI.Page
    'Class名：HK31公画
    '変更届画面：交付金の算定
    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Private gﾈﾝｹﾞﾂ As DateTime 'Smallint
    Private gﾈﾝﾄﾞ As DateTime 'Smallint
    Private gdiv As Integer
    Private gmenu As String
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer
    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String
    Private gchkkey As String
    ''' <summary>
    ''' Nine slots, but this file reads and writes only slots 0 and 1; the other slots are carried
    ''' along by the Array.Copy calls and the Session store.
    ''' </summary>
    Private gupdchk(8) As String '2)排他制御用の照合キー（更新日時）

    Dim cm As New ClsCommon
    ''' <summary>
    ''' Replaced by the session copy on every request, so this New instance matters only until
    ''' Page_Load assigns it.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Response.Redirect ends the request here by default, so the field copies below never run
        ' with an empty pm.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = Session("Param")
        End If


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

        'キー項目の設定
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + _
            gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        'Session更新日時が設定されていれば変数に格納する
        If Not Session("UpdChk") Is Nothing Then
            gupdchk = Session("UpdChk")
        End If

        ' Setup and the initial load run only on the first request; postbacks keep the control
        ' state from ViewState, including the OnClientClick value that 戻るボタン_Click checks.
        If IsPostBack = False Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            ' A locked record hides registration and drops the confirm prompt, and 戻るボタン_Click
            ' then redirects before any import or logging.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' Only H0002, H0003, H0004, H0153 and H0154 stay editable, and they are the only boxes
            ' Gamen_Check trims. The read-only ones are still written by Sql_Update_Set_01 using
            ' the values Gamen_Set loaded.
            NENDO.ReadOnly = True
            NENDO.Visible = False
            HCD.Visible = False
            H0151.ReadOnly = True
            H0152.ReadOnly = True

            H0011.ReadOnly = True
            H0012.ReadOnly = True
            H0013.ReadOnly = True
            H0014.ReadOnly = True

            H0021.ReadOnly = True
            H0022.ReadOnly = True
            H0023.ReadOnly = True
            H0024.ReadOnly = True

            H0031.ReadOnly = True
            H0032.ReadOnly = True
            H0033.ReadOnly = True
            H0034.ReadOnly = True

            H0101.ReadOnly = True
            H0102.ReadOnly = True
            H0103.ReadOnly = True
            H0104.ReadOnly = True

            H0121.ReadOnly = True
            H0122.ReadOnly = True
            H0123.ReadOnly = True
            H0124.ReadOnly = True

            'フォーカス時に選択状態をつくる
            H0002.Attributes.Add("onfocus", "this.select();")
            H0003.Attributes.Add("onfocus", "this.select();")
            NENDO.Attributes.Add("onfocus", "this.select();")
            H0004.Attributes.Add("onfocus", "this.select();")

            H0151.Attributes.Add("onfocus", "this.select();")
            H0152.Attributes.Add("onfocus", "this.select();")
            H0153.Attributes.Add("onfocus", "this.select();")
            H0154.Attributes.Add("onfocus", "this.select();")
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0013.Attributes.Add("onfocus", "this.select();")
            H0014.Attributes.Add("onfocus", "this.select();")
            H0021.Attributes.Add("onfocus", "this.select();")
            H0022.Attributes.Add("onfocus", "this.select();")
            H0023.Attributes.Add("onfocus", "this.select();")
            H0024.Attributes.Add("onfocus", "this.select();")
            H0031.Attributes.Add("onfocus", "this.select();")
            H0032.Attributes.Add("onfocus", "this.select();")
            H0033.Attributes.Add("onfocus", "this.select();")
            H0034.Attributes.Add("onfocus", "this.select();")
            H0101.Attributes.Add("onfocus", "this.select();")
            H0102.Attributes.Add("onfocus", "this.select();")
            H0103.Attributes.Add("onfocus", "this.select();")
            H0104.Attributes.Add("onfocus", "this.select();")
            H0121.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")
            H0123.Attributes.Add("onfocus", "this.select();")
            H0124.Attributes.Add("onfocus", "this.select();")

            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            年度.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) _
                & "年度"
            ' Zero-padding matches the stored code form: 5 shows as "005"; prefecture 7 shows as
            ' "07".
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The condition is built from the padded text, so prefecture 7 gives "TCD = 07".
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", _
                "TCD" & " = " & TCD.Text, "")
            ' The Boolean result is ignored; a load failure only shows an alert, and the controls
            ' keep their markup values.
            Data_Set()

            'フォーカス設定
            Dim Ctrl As Object
            Dim txtBox As Object
            For Each Ctrl In Page.Controls
                For Each txtBox In Ctrl.Controls
                    If txtBox.GetType.ToString = "System.Web.UI.WebControls.TextBox" AndAlso
                        (txtBox.Visible = True And txtBox.ReadOnly = False) Then txtBox.Focus() : Exit For
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Opens its own "kokuho" connection for the first load. It returns True even when no row
    ''' matches, in which case nothing is filled and Session("UpdChk") is not set.
    ''' </summary>
    Private Function Data_Set() As Boolean
        '機能：初期データセット 
        '返り値：True=正常取得、False=異常

        Dim Rd As OdbcDataReader = Nothing
        Dim SQLstr As String = ""
        Dim con As OdbcDbIf = New OdbcDbIf()
        Dim Msg As String = ""


        Data_Set = False

        SQLstr = Sql_Select_Set()
        Try
            con.Connect("kokuho")
            Rd = con.ExecuteSql2(SQLstr, -1)

            ' Only the first row is read; the key with HCD fixed to 999 is expected to select a
            ' single row.
            If Rd.HasRows = True Then
                Rd.Read()
                Gamen_Set(Rd)
            End If

            con.Disconnect()
            Rd.Dispose()

            Data_Set = True

        Catch ex As Exception
            If Rd IsNot Nothing Then Rd.Dispose()
            con.Disconnect()

            JMsgBox("Data_Set", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Runs on the caller's connection and transaction, so it reads the row as just updated and not
    ''' yet committed. It logs and rethrows so that 登録ボタン_Click rolls back instead of committing.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        '機能：初期データセット 
        '返り値：True=正常取得、False=異常

        Dim Rd As OdbcDataReader = Nothing
        Dim SQLstr As String = ""

        Dim Msg As String = ""
        Data_Set = False
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        SQLstr = Sql_Select_Set()
        Try
            Rd = db.ExecuteSql2(SQLstr, -1)

            If Rd.HasRows = True Then
                Rd.Read()
                Gamen_Set(Rd)
            End If

            Rd.Dispose()

            Data_Set = True

        Catch ex As Exception
            Dim ipadress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim browserInfo = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipadress, browserInfo, guserid, "HK31公画", methodName, ex.Source, ex.Message))
            If Rd IsNot Nothing Then Rd.Dispose()
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Writes a new UPDCHK stamp only if the stored stamp still equals the one this page read, and
    ''' throws when it does not.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        '機能：初期データセットUpdate 
        '返り値：True=正常取得、False=異常

        Dim SQLstr As String = ""
        Dim Msg As String = ""
        Dim cnt As Integer
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Data_Update = False
        '2)の対応(★必要な場合のみコーディング)↓
        '更新日時のSave。この値で他ユーザが更新したかどうか確認する
        Dim dttime As DateTime = DateTime.Now
        ' "yyyy/MM/dd HH:mm:ss" is 19 characters. The millisecond is appended padded to three
        ' digits, and the cut to 20 keeps only its first digit, so 7 and 70 add "0", 700 adds "7".
        gupdchk(0) = dttime.ToString("yyyy/MM/dd HH:mm:ss") & dttime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        '2)の対応↑


        Try

            SQLstr = Sql_Update_Set_01()
            ' The returned count is taken as rows changed; zero means the WHERE matched nothing,
            ' because UPDCHK changed after it was read or the row is gone. The message then
            ' reaches the user through 登録ボタン_Click's alert.
            cnt = db.ExecuteSql5(SQLstr, -1)
            If cnt = 0 Then
                '2)の対応↓
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
                '2)の対応↑
            End If

            '2)の対応↓
            gupdchk(1) = gupdchk(0)
            ' Stored before the commit; if a later step fails, 登録ボタン_Click puts back the copy it
            ' saved before the update.
            Session("UpdChk") = gupdchk
            '2)の対応↑

            Data_Update = True


        Catch ex As Exception
            Dim ipadress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim browserInfo = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipadress, browserInfo, guserid, "HK31公画", methodName, ex.Source, ex.Message))
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Every column carries a tb1_ alias, and Gamen_Set reads the row by those aliases, so a
    ''' renamed alias must change in both places.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        'SELECT SQL作成

        Dim strSQL As String = ""

        strSQL = "select "
        strSQL = strSQL & " tb1.H0002 as tb1_H0002"
        strSQL = strSQL & ",tb1.H0003 as tb1_H0003"
        strSQL = strSQL & ",tb1.H0004 as tb1_H0004"
        strSQL = strSQL & ",tb1.H0153 as tb1_H0153"
        strSQL = strSQL & ",tb1.H0154 as tb1_H0154"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.H0021 as tb1_H0021"
        strSQL = strSQL & ",tb1.H0022 as tb1_H0022"
        strSQL = strSQL & ",tb1.H0023 as tb1_H0023"
        strSQL = strSQL & ",tb1.H0024 as tb1_H0024"
        strSQL = strSQL & ",tb1.H0031 as tb1_H0031"
        strSQL = strSQL & ",tb1.H0032 as tb1_H0032"
        strSQL = strSQL & ",tb1.H0033 as tb1_H0033"
        strSQL = strSQL & ",tb1.H0034 as tb1_H0034"
        strSQL = strSQL & ",tb1.H0011 as tb1_H0011"
        strSQL = strSQL & ",tb1.H0012 as tb1_H0012"
        strSQL = strSQL & ",tb1.H0013 as tb1_H0013"
        strSQL = strSQL & ",tb1.H0014 as tb1_H0014"
        strSQL = strSQL & ",tb1.H0101 as tb1_H0101"
        strSQL = strSQL & ",tb1.H0102 as tb1_H0102"
        strSQL = strSQL & ",tb1.H0103 as tb1_H0103"
        strSQL = strSQL & ",tb1.H0104 as tb1_H0104"
        strSQL = strSQL & ",tb1.H0121 as tb1_H0121"
        strSQL = strSQL & ",tb1.H0122 as tb1_H0122"
        strSQL = strSQL & ",tb1.H0123 as tb1_H0123"
        strSQL = strSQL & ",tb1.H0124 as tb1_H0124"
        strSQL = strSQL & ",tb1.H0151 as tb1_H0151"
        strSQL = strSQL & ",tb1.H0152 as tb1_H0152"
        strSQL = strSQL & ",tb1.UPDCHK as tb1_UPDCHK"

        strSQL = strSQL & " from HENK03公 as tb1"
        ' gﾈﾝﾄﾞ is a DateTime joined with &, so its text in the literal comes from VB's
        ' date-to-string conversion, not a fixed format. HCD is always 999, whatever the session
        ' insurer number is. Sql_Update_Set_01 repeats this same key.
        strSQL = strSQL & "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "' " _
                        & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                        & " and  tb1.HCD = " & "999"
        strSQL = strSQL & ";"

        Return strSQL

    End Function

    ''' <summary>
    ''' Text columns become empty on NULL. Amounts are shown with thousands separators and NULL
    ''' shows as "0": 1234567 becomes "1,234,567", and 0 becomes "0" because of the last 0
    ''' placeholder. It always returns True.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean
        '機能：画面へのデータセット
        '返り値： True=正常、False=異常

        H0002.Text = IIf(IsDBNull(Rd("tb1_H0002")) = False, Rd("tb1_H0002"), "")
        H0003.Text = IIf(IsDBNull(Rd("tb1_H0003")) = False, Rd("tb1_H0003"), "")
        H0004.Text = IIf(IsDBNull(Rd("tb1_H0004")) = False, Rd("tb1_H0004"), "")
        H0151.Text = IIf(IsDBNull(Rd("tb1_H0151")) = False, Rd("tb1_H0151"), "")
        H0152.Text = IIf(IsDBNull(Rd("tb1_H0152")) = False, Rd("tb1_H0152"), "")
        H0153.Text = IIf(IsDBNull(Rd("tb1_H0153")) = False, Rd("tb1_H0153"), "")
        H0154.Text = IIf(IsDBNull(Rd("tb1_H0154")) = False, Rd("tb1_H0154"), "")

        ' The label reuses the era-year text from cm.GetWareki, as Page_Load does for 年度.
        Text001.Text = "２．" &
            cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
        H0011.Text = IIf(IsDBNull(Rd("tb1_H0011")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0011")), "0")
        H0012.Text = IIf(IsDBNull(Rd("tb1_H0012")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0012")), "0")
        H0013.Text = IIf(IsDBNull(Rd("tb1_H0013")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0013")), "0")
        H0014.Text = IIf(IsDBNull(Rd("tb1_H0014")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0014")), "0")
        H0021.Text = IIf(IsDBNull(Rd("tb1_H0021")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0021")), "0")
        H0022.Text = IIf(IsDBNull(Rd("tb1_H0022")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0022")), "0")
        H0023.Text = IIf(IsDBNull(Rd("tb1_H0023")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0023")), "0")
        H0024.Text = IIf(IsDBNull(Rd("tb1_H0024")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0024")), "0")
        H0031.Text = IIf(IsDBNull(Rd("tb1_H0031")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0031")), "0")
        H0032.Text = IIf(IsDBNull(Rd("tb1_H0032")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0032")), "0")
        H0033.Text = IIf(IsDBNull(Rd("tb1_H0033")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0033")), "0")
        H0034.Text = IIf(IsDBNull(Rd("tb1_H0034")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0034")), "0")
        H0101.Text = IIf(IsDBNull(Rd("tb1_H0101")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0101")), "0")
        H0102.Text = IIf(IsDBNull(Rd("tb1_H0102")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0102")), "0")
        H0103.Text = IIf(IsDBNull(Rd("tb1_H0103")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0103")), "0")
        H0104.Text = IIf(IsDBNull(Rd("tb1_H0104")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0104")), "0")
        H0121.Text = IIf(IsDBNull(Rd("tb1_H0121")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0121")), "0")
        H0122.Text = IIf(IsDBNull(Rd("tb1_H0122")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0122")), "0")
        H0123.Text = IIf(IsDBNull(Rd("tb1_H0123")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0123")), "0")
        H0124.Text = IIf(IsDBNull(Rd("tb1_H0124")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0124")), "0")

        '排他制御
        gupdchk(0) = "" 'コピー先の初期化
        ' Saves the stamp just read as the expected value and clears slot 0, so no new stamp is
        ' pending until Data_Update makes one.
        gupdchk(1) = Rd("tb1_UPDCHK")
        Session("UpdChk") = gupdchk


        Gamen_Set = True


    End Function

    ''' <summary>
    ''' Passes each editable text box with its MaxLength to cm.StrCut and writes the result back.
    ''' Sql_Update_Set_01 then stores that shortened text.
    ''' </summary>
    Private Function Gamen_Check() As Boolean

        Dim errCnt As Integer = 0
        Dim strErrItem As TextBox = Nothing
        Dim txtBuf As String

        '画面入力項目ﾁｪｯｸ
        H0002.Text = cm.StrCut(H0002.Text, H0002.MaxLength)
        H0003.Text = cm.StrCut(H0003.Text, H0003.MaxLength)
        H0153.Text = cm.StrCut(H0153.Text, H0153.MaxLength)
        H0154.Text = cm.StrCut(H0154.Text, H0154.MaxLength)

        If errCnt <> 0 Then
            '入力内容に問題がある場合はフォーカスをセットしメッセージを表示し処理を抜ける
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            strErrItem.Focus()
            Return False
        End If

        Return True

    End Function


    ''' <summary>
    ''' Sets the seven text columns and the new UPDCHK. It requires Data_Update to have filled
    ''' gupdchk(0) first and gupdchk(1) to hold the stamp read by Gamen_Set.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        'Update SQL作成
        Dim strSQL As String = ""

        Dim Msg As String = ""
        '更新SQL条件-----------------------------------------------------
        strSQL = "UPDATE HENK03公 SET "

        '更新するコードの設定-----------------------------------------------------
        strSQL = strSQL & " H0002 = " & "'" & cm.SanitizeSQL(H0002.Text) & "'"
        strSQL = strSQL & ",H0003 = " & "'" & cm.SanitizeSQL(H0003.Text) & "'"
        ' H0004 alone is stored as SQL null when empty; the other text columns store an empty
        ' string instead.
        strSQL += ",H0004 = " & IIf(H0004.Text = "", "null", "'" & cm.SanitizeSQL(H0004.Text) & "'")
        strSQL = strSQL & ",H0151 = " & "'" & cm.SanitizeSQL(H0151.Text) & "'"
        strSQL = strSQL & ",H0152 = " & "'" & cm.SanitizeSQL(H0152.Text) & "'"
        strSQL = strSQL & ",H0153 = " & "'" & cm.SanitizeSQL(H0153.Text) & "'"
        strSQL = strSQL & ",H0154 = " & "'" & cm.SanitizeSQL(H0154.Text) & "'"
        ' Slot 0 goes into SET and slot 1 into WHERE. If the stored stamp is S and another session
        ' has since written T, "UPDCHK = 'S'" matches no row and Data_Update throws.
        strSQL = strSQL & ",UPDCHK = '" & gupdchk(0) & "'" '2)の対応

        '更新条件-----------------------------------------------------
        strSQL = strSQL & "  where NENDO =  " & "'" & gﾈﾝﾄﾞ & "' " _
                & " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                & " and  HCD = " & "999"
        '2)の対応↓
        strSQL = strSQL & " AND UPDCHK = '" & gupdchk(1) & "'"
        strSQL = strSQL & ";"
        '2)の対応↑

        Return strSQL

    End Function

    '登録ボタン押下処理
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        Dim con As OdbcDbIf = New OdbcDbIf()

        ' Holds the lock stamps from before the attempt, so a failed attempt can be retried
        ' against the same expected UPDCHK.
        Dim bakupdchk(8) As String
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        If Gamen_Check() = True Then

            Array.Copy(gupdchk, bakupdchk, 9)

            Try
                con.Connect("kokuho")
                ' The update, the two ClsKousin calls and the reload share this transaction, so a
                ' failure in any of them undoes all of them.
                con.BeginTransaction()

                Data_Update(con)

                Dim HK As ClsKousin = New ClsKousin(con)
                HK.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                HK.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                HK.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                HK.HK31公集2()
                HK.HK31B公集2()


                ' Reloads through the same connection so that the screen and gupdchk match the row
                ' just written before the commit.
                Data_Set(con)

                con.CommitTransaction()
                戻るボタン.OnClientClick = ""
                JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus()
            Catch exp As Exception

                '2)の対応↓
                Array.Copy(bakupdchk, gupdchk, 9)
                gupdchk(0) = String.Empty
                Session("UpdChk") = gupdchk
                '2)の対応↑

                con.RollbackTransaction()
                Dim ipadress As String = System.Web.HttpContext.Current.Request.UserHostAddress
                Dim browserInfo = Request.Browser.Browser + Request.Browser.Version
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipadress, browserInfo, guserid, "HK31公画", methodName, exp.Source, exp.Message))
                JMsgBox(methodName, exp.Message)
            Finally
                ' Runs after both the commit and the rollback paths, so the connection is released
                ' on either outcome.
                con.Disconnect()
            End Try
        Else
            Exit Sub
        End If
    End Sub


    '仕様ボタン押下処理
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click

        ' The PDF name follows the four-digit year of gﾈﾝﾄﾞ, so each fiscal year needs its own
        ' file under PDF/.
        Window_Open("PDF/HK30100T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' For a locked record, Redirect ends the request here; the import and logging below run
        ' only for unlocked records.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU3.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        '変更届内容取込み
        If 戻るボタン.OnClientClick = "" Then
            Dim han As New ClsHan
            han.HSK画(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "入力処理　交付３－１", "")

        Else
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "入力処理　交付３－１（キャンセル）", "")
        End If

        ' An empty gmenu falls back to HMENU3.aspx; the same rule appears in the lock branch
        ' above.
        If gmenu = "" Then
            Response.Redirect("HMENU3.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

    '''' <summary>
    '''' タイマーのスタートアップスクリプトの登録
    '''' </summary>
    '''' <param name="pName">表示する帳票ファイル名</param>
    '''' <param name="pTitle">Windowタイトル</param>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")

        ' RegisterStartupScript keeps one script per type and key, so a random key lets several
        ' windows open in one response. Two calls that draw the same number register only the
        ' first.
        Dim key As Integer = New Random().Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" + key.ToString("00000"),
                                           "<script type='text/javascript'>" +
                                           "window.open('" + pName + "','" + pTitle + "'," +
                                           "'scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')" +
                                           "</script>")
    End Sub

    '''' <summary>
    '''' クライアントサイドでのメッセージボックス処理
    '''' </summary>
    '''' <param name="pMsg1">メッセージのタイトル</param>
    '''' <param name="pMsg2">メッセージ内容</param>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' Backslashes are escaped and line breaks and both quote marks removed, so the text cannot
        ' end the JavaScript string literal. Only pMsg2 is cleaned; titles passed as pMsg1 go in
        ' as given.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The fixed key "Mess1" means only the first message registered in a request is sent;
        ' later JMsgBox calls in the same request are dropped.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1",
                                               "<script type='text/javascript'>" +
                                               "alert('" + pMsg1 + "\n" + pMsg2 + "'); " +
                                               "</script>")
    End Sub

End Class
