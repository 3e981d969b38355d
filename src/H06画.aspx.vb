' Shows one HENY071 row, picked by the year, prefecture number and insurer number held in the
' session Param, as comma-formatted amounts, and writes edited amounts back. Page_Load copies the
' session values into fields, prepares the boxes on first load and fills them through Data_Set,
' Sql_Select_Set and Gamen_Set, which also stores the row's UPDCHK in gupdchk and
' Session("UpdChk"). 登録ボタン_Click runs Gamen_Check, then runs the conditional update, the ClsKousin
' call and a reload in one transaction, and puts gupdchk back if any step fails. 戻るボタン_Click
' either runs ClsHan after a save or may delete the row, then returns to the menu.
Imports System
Imports System.Data
Imports System.Data.Odbc
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
''' <summary>
''' A new page object serves each request, so every field below is empty until Page_Load refills it
''' from the session. No state survives between requests except through the session and view state.
''' </summary>
Public Class H06画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Read only for the error log lines and for Log_Put in the back button handler.
    ''' </summary>
    Dim guserid As String

    ''' <summary>
    ''' With gﾈﾝﾄﾞ, these two integers form the row key that the SELECT, UPDATE and DELETE all use.
    ''' They are padded ("d2", "000") only for display and for gchkkey, and are joined into SQL
    ''' unpadded, so insurer 7 becomes "HCD = 7".
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Read only while building gchkkey.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    ''' <summary>
    ''' Return address for both redirects in the back button handler; an empty value falls back to
    ''' HMENU1.aspx.
    ''' </summary>
    Dim gmenu As String
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    ''' <summary>
    ''' Built in Page_Load from fixed-width parts: 4 year digits, 6 year-month digits, 2 prefecture
    ''' digits, 3 insurer digits and 2 div digits, so 17 characters as long as each number fits its
    ''' width.
    ''' </summary>
    Private gchkkey As String
    ''' <summary>
    ''' Nine slots shared with the session under "UpdChk". Slot 0 holds the stamp this save writes,
    ''' slot 1 the UPDCHK last read or committed, which the UPDATE must match, and slot 2 is only
    ''' saved and restored around a failed save.
    ''' </summary>
    Private gupdchk(8) As String

    Private cm As New ClsCommon
    Private pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    ''' <summary>
    ''' Response.Redirect with one argument ends the request, so without a session Param nothing
    ''' below runs.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        guserid = pm.guserid

        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ '//ﾕｰｻﾞｰ認証画面のテキストボックスの入力値
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ 'KLUSRRtbl.HCD)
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

        '//比較キー退避
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") &
                  gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' Brings back the UPDCHK read on an earlier request. Without it, a postback would build
        ' the UPDATE's match condition from an empty slot 1 instead of the stamp that was loaded.
        If Not (Session("UpdChk") Is Nothing) Then gupdchk = CType(Session("UpdChk"), String())

        ' On postbacks the boxes keep their text and attributes through view state, so this whole
        ' setup runs only on the first request.
        If Not IsPostBack Then '//初回ロード時

            '20150729
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            '20150612
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' Holds the year as a full date string; it stays in the page but is never shown or
            ' edited.
            NENDO.ReadOnly = True
            NENDO.Visible = False

            ' These boxes are not checked by Gamen_Check, yet Sql_Update_Set_01 passes every one
            ' of them to Decimal.Parse. They must therefore hold parsable text: Gamen_Set fills
            ' them with formatted numbers or "0".
            H0013.ReadOnly = True
            H0031.ReadOnly = True
            H0033.ReadOnly = True
            H0041.ReadOnly = True
            H0043.ReadOnly = True
            H0053.ReadOnly = True
            H0061.ReadOnly = True
            H0071.ReadOnly = True
            H0073.ReadOnly = True
            H0074.ReadOnly = True
            H0081.ReadOnly = True
            H0122.ReadOnly = True
            H0134.ReadOnly = True
            H0144.ReadOnly = True
            H0154.ReadOnly = True
            H0164.ReadOnly = True
            H0174.ReadOnly = True
            H0184.ReadOnly = True
            H0222.ReadOnly = True
            H0234.ReadOnly = True
            H0244.ReadOnly = True
            H0254.ReadOnly = True
            H0264.ReadOnly = True
            H0274.ReadOnly = True
            H0284.ReadOnly = True
            H0293.ReadOnly = True
            H0301.ReadOnly = True
            H0311.ReadOnly = True
            H0313.ReadOnly = True
            H0314.ReadOnly = True
            H0321.ReadOnly = True
            H0341.ReadOnly = True
            H0342.ReadOnly = True
            H0343.ReadOnly = True
            H0344.ReadOnly = True
            H0351.ReadOnly = True
            H0352.ReadOnly = True
            H0353.ReadOnly = True
            H0354.ReadOnly = True

            '2022/02/25 計算は全てテキスト（Enter押下からJqueryの値に入れる）
            '   いらない対応を除外
            NENDO.Attributes.Add("onfocus", "this.select();") '2022/02/25

            ' Selecting the whole text on focus lets a typed value replace the comma-formatted one
            ' instead of being inserted into it.
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0013.Attributes.Add("onfocus", "this.select();")
            H0021.Attributes.Add("onfocus", "this.select();")
            H0031.Attributes.Add("onfocus", "this.select();")
            H0032.Attributes.Add("onfocus", "this.select();")
            H0033.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0043.Attributes.Add("onfocus", "this.select();")
            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0053.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0071.Attributes.Add("onfocus", "this.select();")
            H0073.Attributes.Add("onfocus", "this.select();")
            H0074.Attributes.Add("onfocus", "this.select();")
            H0081.Attributes.Add("onfocus", "this.select();")
            H0092.Attributes.Add("onfocus", "this.select();")
            H0372.Attributes.Add("onfocus", "this.select();")
            H0102.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")
            H0134.Attributes.Add("onfocus", "this.select();")
            H0144.Attributes.Add("onfocus", "this.select();")
            H0154.Attributes.Add("onfocus", "this.select();")
            H0164.Attributes.Add("onfocus", "this.select();")
            H0174.Attributes.Add("onfocus", "this.select();")
            H0184.Attributes.Add("onfocus", "this.select();")
            H0192.Attributes.Add("onfocus", "this.select();")
            H0382.Attributes.Add("onfocus", "this.select();")
            H0202.Attributes.Add("onfocus", "this.select();")
            H0212.Attributes.Add("onfocus", "this.select();")
            H0222.Attributes.Add("onfocus", "this.select();")
            H0234.Attributes.Add("onfocus", "this.select();")
            H0244.Attributes.Add("onfocus", "this.select();")
            H0254.Attributes.Add("onfocus", "this.select();")
            H0264.Attributes.Add("onfocus", "this.select();")
            H0274.Attributes.Add("onfocus", "this.select();")
            H0284.Attributes.Add("onfocus", "this.select();")
            H0291.Attributes.Add("onfocus", "this.select();")
            H0292.Attributes.Add("onfocus", "this.select();")
            H0293.Attributes.Add("onfocus", "this.select();")
            H0301.Attributes.Add("onfocus", "this.select();")
            H0311.Attributes.Add("onfocus", "this.select();")
            H0313.Attributes.Add("onfocus", "this.select();")
            H0314.Attributes.Add("onfocus", "this.select();")
            H0321.Attributes.Add("onfocus", "this.select();")
            H0331.Attributes.Add("onfocus", "this.select();")
            H0332.Attributes.Add("onfocus", "this.select();")
            H0333.Attributes.Add("onfocus", "this.select();")
            H0334.Attributes.Add("onfocus", "this.select();")
            H0341.Attributes.Add("onfocus", "this.select();")
            H0342.Attributes.Add("onfocus", "this.select();")
            H0343.Attributes.Add("onfocus", "this.select();")
            H0344.Attributes.Add("onfocus", "this.select();")
            H0351.Attributes.Add("onfocus", "this.select();")
            H0352.Attributes.Add("onfocus", "this.select();")
            H0353.Attributes.Add("onfocus", "this.select();")
            H0354.Attributes.Add("onfocus", "this.select();")


            ' Text001 uses the year before gﾈﾝﾄﾞ. Substring(2) drops the first two characters
            ' returned by GetWarekiR and GetWareki, so any result shorter than two characters
            ' would throw here.
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            Text001.Text = cm.GetWarekiR(DateAdd("yyyy", -1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")).Substring(2)
            ' When the year equals this one literal date, the heading and both labels are built
            ' from the date five months later instead of from gﾈﾝﾄﾞ itself.
            If gﾈﾝﾄﾞ = CType("2019/01/01", Date) Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険　療養給付費負担金対象費用額算出表"
                Text002.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")).Substring(2)
                Text003.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")).Substring(2)
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険　療養給付費負担金対象費用額算出表"
                Text002.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")).Substring(2)
                Text003.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")).Substring(2)
            End If
            ' The padded text is both shown and embedded in the master lookup's condition; for
            ' prefecture 5 the lookup reads "TCD = 05".
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' The result is not checked. On a database error Data_Set has already queued an alert,
            ' and the boxes stay as the markup left them.
            Call Data_Set()

            ''2023-08-16 CHANGE START
            For Each ctrl In Page.Controls
                ' Each child is late bound, so AndAlso matters: ReadOnly is read only after the
                ' type test has passed. Exit For leaves just the inner loop, so each top-level
                ' container can focus its own first editable box.
                For Each c In ctrl.Controls
                    If c.GetType.ToString = "System.Web.UI.WebControls.TextBox" AndAlso (c.Visible = True And c.ReadOnly = False) Then
                        c.Focus()
                        Exit For
                    End If
                Next
            Next
            ''2023-08-16 CHANGE END

        Else '//オートポストバック時
        End If

    End Sub

    ''' <summary>
    ''' Standalone load with its own connection, used on first display. With no matching row, it
    ''' still returns True, leaves the boxes unchanged and does not refresh gupdchk.
    ''' </summary>
    Private Function Data_Set() As Boolean

        Dim adoRs As OdbcDataReader = Nothing
        Dim strsql As String = ""
        Dim db As OdbcDbIf = New OdbcDbIf
        Dim rtn As Boolean = False

        '//データ取得SQL
        strsql = Sql_Select_Set()
        Try
            ' "kokuho" is the connection name used by every database call on this page.
            db.Connect("kokuho")
            adoRs = db.ExecuteSql2(strsql, -1)

            'データがある場合
            If adoRs.HasRows Then
                ' Only the first returned row is read and shown.
                adoRs.Read()
                Call Gamen_Set(adoRs)
            End If

            rtn = True

        Catch ex As Exception
            ' The exception becomes a browser alert instead of propagating, so the page still
            ' renders and the method returns False.
            Call JMsgBox("Data_Set", ex.Message)
        Finally
            db.Disconnect()
            If Not (adoRs Is Nothing) Then adoRs.Dispose()
        End Try

        Return rtn

    End Function


    ''' <summary>
    ''' Reload that uses the caller's connection, so it runs inside the save transaction and sees
    ''' the uncommitted update. Errors are logged and rethrown, which makes 登録ボタン_Click roll back.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        Dim adoRs As OdbcDataReader = Nothing
        Dim strsql As String = ""
        Dim rtn As Boolean = False
        Dim mName As String = System.Reflection.MethodBase.GetCurrentMethod().Name 'Add 2021/11/18

        '//データ取得SQL
        strsql = Sql_Select_Set()
        Try
            adoRs = db.ExecuteSql2(strsql, -1)

            'データがある場合
            If adoRs.HasRows Then
                adoRs.Read()
                Call Gamen_Set(adoRs)
            End If

            ' The reader is closed here on success, before the caller commits on the same
            ' connection.
            adoRs.Dispose()
            rtn = True

        Catch ex As Exception

            'ADD START 2021/11/18
            Dim userHostAddress = HttpContext.Current.Request.UserHostAddress
            Dim browserInfo = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userHostAddress, browserInfo, guserid, "H06画", mName, ex.Source, ex.Message))
            'ADD E N D 2021/11/18
            If Not (adoRs Is Nothing) Then adoRs.Dispose()

            Throw ex

        End Try

        Return rtn

    End Function

    ''' <summary>
    ''' Self-contained save that opens, commits and closes its own transaction around the same
    ''' conditional UPDATE that Data_Update(db) runs.
    ''' </summary>
    Private Function Data_Update() As Boolean

        Dim strsql As String = ""
        Dim db As OdbcDbIf = New OdbcDbIf
        Dim sqlcnf As Boolean = False
        Dim rtn As Boolean = False
        Dim nowdate As DateTime = DateTime.Now
        ' UPDCHK stamp for this save. "yyyy/MM/dd HH:mm:ss" is 19 characters and Millisecond adds
        ' three digits, so Substring(0, 20) keeps only the first millisecond digit: 7 ms ends in
        ' "0" and 700 ms in "7". The string is never shorter than 20, so the cut cannot throw.
        gupdchk(0) = nowdate.ToString("yyyy/MM/dd HH:mm:ss") & nowdate.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            db.Connect("kokuho")
            ' Set once Connect has succeeded, so the Catch block rolls back and disconnects only
            ' when a connection was opened.
            sqlcnf = True
            db.BeginTransaction()

            '更新SQL
            strsql = Sql_Update_Set_01()
            ' Zero affected rows means no row matched the key together with slot 1. That happens
            ' when another save changed UPDCHK after this screen read it, or when the row is gone.
            If db.ExecuteSql5(strsql, -1) = 0 Then Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")

            db.CommitTransaction()
            db.Disconnect()

            ' Slot 1 moves to the new stamp only after the commit, so the next save from this
            ' screen matches the row as now stored.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            rtn = True

        Catch ex As Exception

            If sqlcnf = True Then
                db.RollbackTransaction()
                db.Disconnect()
            End If

            Call JMsgBox("Data_Updatet", ex.Message)

        End Try

        Return rtn

    End Function

    ''' <summary>
    ''' Same stamp and conditional UPDATE as the standalone version, but the transaction belongs to
    ''' the caller. Any failure, including the zero-row case, is logged and rethrown so that the
    ''' caller rolls back.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        Dim strsql As String = ""
        Dim rtn As Boolean = False
        Dim mName As String = System.Reflection.MethodBase.GetCurrentMethod().Name 'Add 2021/11/18

        Dim nowdate As DateTime = DateTime.Now
        gupdchk(0) = nowdate.ToString("yyyy/MM/dd HH:mm:ss") & nowdate.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try

            '更新SQL
            strsql = Sql_Update_Set_01()
            If db.ExecuteSql5(strsql, -1) = 0 Then Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")

            ' Slot 1 and the session move ahead before the caller commits; 登録ボタン_Click puts them
            ' back if a later step fails.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            rtn = True

        Catch ex As Exception
            'ADD START 2021/11/18
            Dim userHostAddress = HttpContext.Current.Request.UserHostAddress
            Dim browserInfo = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userHostAddress, browserInfo, guserid, "H06画", mName, ex.Source, ex.Message))
            'ADD E N D 2021/11/18

            Throw ex
        End Try

        Return rtn

    End Function

    ''' <summary>
    ''' Every column gets a "tb1_" alias, and Gamen_Set reads values by those aliases. A column
    ''' added here therefore needs a matching line there, and H0081_A feeds the H0081 box.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim strsql As String = ""

        strsql = "select "
        strsql += " tb1.NENDO as tb1_NENDO"
        strsql += ",tb1.TCD as tb1_TCD"
        strsql += ",tb1.HCD as tb1_HCD"
        strsql += ",tb1.H0021 as tb1_H0021"
        strsql += ",tb1.H0032 as tb1_H0032"
        strsql += ",tb1.H0011 as tb1_H0011"
        strsql += ",tb1.H0012 as tb1_H0012"
        strsql += ",tb1.H0051 as tb1_H0051"
        strsql += ",tb1.H0052 as tb1_H0052"
        strsql += ",tb1.H0092 as tb1_H0092"
        strsql += ",tb1.H0102 as tb1_H0102"
        strsql += ",tb1.H0112 as tb1_H0112"
        strsql += ",tb1.H0192 as tb1_H0192"
        strsql += ",tb1.H0202 as tb1_H0202"
        strsql += ",tb1.H0212 as tb1_H0212"
        strsql += ",tb1.H0291 as tb1_H0291"
        strsql += ",tb1.H0292 as tb1_H0292"
        strsql += ",tb1.H0331 as tb1_H0331"
        strsql += ",tb1.H0332 as tb1_H0332"
        strsql += ",tb1.H0333 as tb1_H0333"
        strsql += ",tb1.H0334 as tb1_H0334"
        strsql += ",tb1.H0372 as tb1_H0372"
        strsql += ",tb1.H0382 as tb1_H0382"
        strsql += ",tb1.H0013 as tb1_H0013"
        strsql += ",tb1.H0031 as tb1_H0031"
        strsql += ",tb1.H0033 as tb1_H0033"
        strsql += ",tb1.H0041 as tb1_H0041"
        strsql += ",tb1.H0043 as tb1_H0043"
        strsql += ",tb1.H0053 as tb1_H0053"
        strsql += ",tb1.H0061 as tb1_H0061"
        strsql += ",tb1.H0071 as tb1_H0071"
        strsql += ",tb1.H0073 as tb1_H0073"
        strsql += ",tb1.H0074 as tb1_H0074"
        strsql += ",tb1.H0081_A as tb1_H0081_A"
        strsql += ",tb1.H0122 as tb1_H0122"
        strsql += ",tb1.H0134 as tb1_H0134"
        strsql += ",tb1.H0144 as tb1_H0144"
        strsql += ",tb1.H0154 as tb1_H0154"
        strsql += ",tb1.H0164 as tb1_H0164"
        strsql += ",tb1.H0174 as tb1_H0174"
        strsql += ",tb1.H0184 as tb1_H0184"
        strsql += ",tb1.H0222 as tb1_H0222"
        strsql += ",tb1.H0234 as tb1_H0234"
        strsql += ",tb1.H0244 as tb1_H0244"
        strsql += ",tb1.H0254 as tb1_H0254"
        strsql += ",tb1.H0264 as tb1_H0264"
        strsql += ",tb1.H0274 as tb1_H0274"
        strsql += ",tb1.H0284 as tb1_H0284"
        strsql += ",tb1.H0293 as tb1_H0293"
        strsql += ",tb1.H0301 as tb1_H0301"
        strsql += ",tb1.H0311 as tb1_H0311"
        strsql += ",tb1.H0313 as tb1_H0313"
        strsql += ",tb1.H0314 as tb1_H0314"
        strsql += ",tb1.H0321 as tb1_H0321"
        strsql += ",tb1.H0341 as tb1_H0341"
        strsql += ",tb1.H0342 as tb1_H0342"
        strsql += ",tb1.H0343 as tb1_H0343"
        strsql += ",tb1.H0344 as tb1_H0344"
        strsql += ",tb1.H0351 as tb1_H0351"
        strsql += ",tb1.H0352 as tb1_H0352"
        strsql += ",tb1.H0353 as tb1_H0353"
        strsql += ",tb1.H0354 as tb1_H0354"
        strsql += ",tb1.UPDCHK as tb1_UPDCHK"
        strsql += " from HENY071 as tb1"
        ' The Date is turned into text by VB's own conversion, so the quoted NENDO literal follows
        ' the server culture. The UPDATE and DELETE use the same conversion, so all three match
        ' the same stored value. The HCD range limits results to insurers 1 through 299: insurer
        ' 300 would get no row.
        strsql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
               & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
               & "  and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
               & " and  tb1.HCD between 001 and 299"
        strsql += ";"

        Return strsql

    End Function

    ''' <summary>
    ''' Fills each box from the current reader row. A null column shows "0". Other values get group
    ''' separators: 1234567 shows as "1,234,567", and 0 shows as "0" because the last placeholder is
    ''' a 0.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        '20140425　表示に関するコードのみ変更　桁数毎にカンマをつける（変更理由：金額が多い場合にわかりにくい）
        H0011.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0011")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0011"))), "0"))
        H0012.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0012")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0012"))), "0"))
        H0013.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0013")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0013"))), "0"))
        H0021.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0021")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0021"))), "0"))
        H0031.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0031")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0031"))), "0"))
        H0032.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0032")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0032"))), "0"))
        H0033.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0033")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0033"))), "0"))
        ' These two columns keep three decimals, so 12.5 shows as "12.500"; every other box is
        ' formatted as a whole number.
        H0041.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0041")), (String.Format("{0:###,###,##0.000}", Rd("tb1_H0041"))), "0"))
        H0043.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0043")), (String.Format("{0:###,###,##0.000}", Rd("tb1_H0043"))), "0"))
        H0051.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0051")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0051"))), "0"))
        H0052.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0052")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0052"))), "0"))
        H0053.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0053")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0053"))), "0"))
        H0061.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0061")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0061"))), "0"))
        H0071.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0071")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0071"))), "0"))
        H0073.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0073")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0073"))), "0"))
        H0074.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0074")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0074"))), "0"))
        '2013/02/18　修正
        H0081.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0081_A")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0081_A"))), "0"))
        '2013/02/18　修正 終了
        H0092.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0092")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0092"))), "0"))
        ' H0372 and H0382 are placed on the screen out of numeric order. The same order is used in
        ' Page_Load, Gamen_Check and Sql_Update_Set_01.
        H0372.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0372")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0372"))), "0"))
        H0102.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0102")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0102"))), "0"))
        H0112.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0112")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0112"))), "0"))
        H0122.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0122")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0122"))), "0"))
        H0134.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0134")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0134"))), "0"))
        H0144.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0144")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0144"))), "0"))
        H0154.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0154")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0154"))), "0"))
        H0164.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0164")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0164"))), "0"))
        H0174.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0174")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0174"))), "0"))
        H0184.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0184")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0184"))), "0"))
        H0192.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0192")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0192"))), "0"))
        H0382.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0382")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0382"))), "0"))
        H0202.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0202")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0202"))), "0"))
        H0212.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0212")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0212"))), "0"))
        H0222.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0222")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0222"))), "0"))
        H0234.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0234")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0234"))), "0"))
        H0244.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0244")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0244"))), "0"))
        H0254.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0254")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0254"))), "0"))
        H0264.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0264")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0264"))), "0"))
        H0274.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0274")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0274"))), "0"))
        H0284.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0284")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0284"))), "0"))
        H0291.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0291")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0291"))), "0"))
        H0292.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0292")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0292"))), "0"))
        H0293.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0293")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0293"))), "0"))
        H0301.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0301")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0301"))), "0"))
        H0311.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0311")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0311"))), "0"))
        H0313.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0313")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0313"))), "0"))
        H0314.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0314")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0314"))), "0"))
        H0321.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0321")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0321"))), "0"))
        H0331.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0331")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0331"))), "0"))
        H0332.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0332")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0332"))), "0"))
        H0333.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0333")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0333"))), "0"))
        H0334.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0334")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0334"))), "0"))
        H0341.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0341")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0341"))), "0"))
        H0342.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0342")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0342"))), "0"))
        H0343.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0343")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0343"))), "0"))
        H0344.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0344")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0344"))), "0"))
        H0351.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0351")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0351"))), "0"))
        H0352.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0352")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0352"))), "0"))
        H0353.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0353")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0353"))), "0"))
        H0354.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H0354")), (String.Format("{0:###,###,###,##0}", Rd("tb1_H0354"))), "0"))

        ' An empty slot 0 means no save is pending. Slot 1 becomes the stamp that the next UPDATE
        ' must find in the row, and storing the array in the session carries it to the postback.
        gupdchk(0) = ""
        gupdchk(1) = CStr(Rd("tb1_UPDCHK"))
        Session("UpdChk") = gupdchk

        Return True

    End Function

    ''' <summary>
    ''' Checks only the editable boxes. Each is first narrowed with StrConv, so full-width "１２３４"
    ''' becomes "1234" and is reformatted as "1,234". A box that fails to parse, including an empty
    ''' one, is set to "0", and the first such box is remembered for focus.
    ''' </summary>
    Private Function Gamen_Check() As Boolean

        Dim rtn As Boolean = False
        Dim msg As String = ""
        Dim focus As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        '//数値チェック
        H0011.Text = StrConv(H0011.Text, vbNarrow)
        If Not IsNumeric(H0011.Text) Then
            H0011.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0011
            End If
        Else
            ' Reformatting also rounds. Text "12.7" becomes "13", and because Sql_Update_Set_01
            ' parses this reformatted text, 13 is what gets stored.
            H0011.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0011.Text))
        End If

        '//数値チェック
        H0012.Text = StrConv(H0012.Text, vbNarrow)
        If Not IsNumeric(H0012.Text) Then
            H0012.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0012
            End If
        Else
            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))
        End If

        '//数値チェック
        H0021.Text = StrConv(H0021.Text, vbNarrow)
        If Not IsNumeric(H0021.Text) Then
            H0021.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0021
            End If
        Else
            H0021.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0021.Text))
        End If

        '//数値チェック
        H0032.Text = StrConv(H0032.Text, vbNarrow)
        If Not IsNumeric(H0032.Text) Then
            H0032.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0032
            End If
        Else
            H0032.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0032.Text))
        End If

        '//数値チェック
        H0051.Text = StrConv(H0051.Text, vbNarrow)
        If Not IsNumeric(H0051.Text) Then
            H0051.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0051
            End If
        Else
            H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0051.Text))
        End If

        '//数値チェック
        H0052.Text = StrConv(H0052.Text, vbNarrow)
        If Not IsNumeric(H0052.Text) Then
            H0052.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0052
            End If
        Else
            H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0052.Text))
        End If

        '//数値チェック
        H0092.Text = StrConv(H0092.Text, vbNarrow)
        If Not IsNumeric(H0092.Text) Then
            H0092.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0092
            End If
        Else
            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))
        End If

        '//数値チェック
        H0372.Text = StrConv(H0372.Text, vbNarrow)
        If Not IsNumeric(H0372.Text) Then
            H0372.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0372
            End If
        Else
            H0372.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0372.Text))
        End If

        '//数値チェック
        H0102.Text = StrConv(H0102.Text, vbNarrow)
        If Not IsNumeric(H0102.Text) Then
            H0102.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0102
            End If
        Else
            H0102.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0102.Text))
        End If

        '//数値チェック
        H0112.Text = StrConv(H0112.Text, vbNarrow)
        If Not IsNumeric(H0112.Text) Then
            H0112.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0112
            End If
        Else
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If

        '//数値チェック
        H0192.Text = StrConv(H0192.Text, vbNarrow)
        If Not IsNumeric(H0192.Text) Then
            H0192.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0192
            End If
        Else
            H0192.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0192.Text))
        End If

        '//数値チェック
        H0382.Text = StrConv(H0382.Text, vbNarrow)
        If Not IsNumeric(H0382.Text) Then
            H0382.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0382
            End If
        Else
            H0382.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0382.Text))
        End If

        '//数値チェック
        H0202.Text = StrConv(H0202.Text, vbNarrow)
        If Not IsNumeric(H0202.Text) Then
            H0202.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0202
            End If
        Else
            H0202.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0202.Text))
        End If

        '//数値チェック
        H0212.Text = StrConv(H0212.Text, vbNarrow)
        If Not IsNumeric(H0212.Text) Then
            H0212.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0212
            End If
        Else
            H0212.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0212.Text))
        End If

        '//数値チェック
        H0291.Text = StrConv(H0291.Text, vbNarrow)
        If Not IsNumeric(H0291.Text) Then
            H0291.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0291
            End If
        Else
            H0291.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0291.Text))
        End If

        '//数値チェック
        H0292.Text = StrConv(H0292.Text, vbNarrow)
        If Not IsNumeric(H0292.Text) Then
            H0292.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0292
            End If
        Else
            H0292.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0292.Text))
        End If

        '//数値チェック
        H0331.Text = StrConv(H0331.Text, vbNarrow)
        If Not IsNumeric(H0331.Text) Then
            H0331.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0331
            End If
        Else
            H0331.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0331.Text))
        End If

        '//数値チェック
        H0332.Text = StrConv(H0332.Text, vbNarrow)
        If Not IsNumeric(H0332.Text) Then
            H0332.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0332
            End If
        Else
            H0332.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0332.Text))
        End If

        '//数値チェック
        H0333.Text = StrConv(H0333.Text, vbNarrow)
        If Not IsNumeric(H0333.Text) Then
            H0333.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0333
            End If
        Else
            H0333.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0333.Text))
        End If

        '//数値チェック
        H0334.Text = StrConv(H0334.Text, vbNarrow)
        If Not IsNumeric(H0334.Text) Then
            H0334.Text = "0"
            If msg = "" Then
                msg = "True"
                focus = H0334
            End If
        Else
            H0334.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0334.Text))
        End If

        ' msg works only as a flag, and focus is assigned at the same moment msg is first set, so
        ' focus holds the first failing box here. All boxes have been normalised before the one
        ' alert is shown.
        If msg = "True" Then
            Call JMsgBox("データチェック", "入力内容を確認して下さい。")
            focus.Focus()
            rtn = False
            Exit Function
        End If

        ' Returning True lets the save proceed; Sql_Update_Set_01 then relies on the checked boxes
        ' holding formatted numbers.
        rtn = True

        Return rtn

    End Function

    ''' <summary>
    ''' Builds one UPDATE for every amount column. Decimal.Parse accepts the group separators added
    ''' by formatting: "1,234" is written as 1234. Text that cannot be parsed in any box, including
    ''' the unchecked read-only ones, throws here before any SQL runs.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String

        Dim strsql As String = "UPDATE HENY071 SET "

        strsql += " H0011 =  " & Decimal.Parse(H0011.Text).ToString()
        strsql += ",H0012 =  " & Decimal.Parse(H0012.Text).ToString()
        strsql += ",H0013 =  " & Decimal.Parse(H0013.Text).ToString()
        strsql += ",H0021 =  " & Decimal.Parse(H0021.Text).ToString()
        strsql += ",H0031 =  " & Decimal.Parse(H0031.Text).ToString()
        strsql += ",H0032 =  " & Decimal.Parse(H0032.Text).ToString()
        strsql += ",H0033 =  " & Decimal.Parse(H0033.Text).ToString()
        strsql += ",H0041 =  " & Decimal.Parse(H0041.Text).ToString()
        strsql += ",H0043 =  " & Decimal.Parse(H0043.Text).ToString()
        strsql += ",H0051 =  " & Decimal.Parse(H0051.Text).ToString()
        strsql += ",H0052 =  " & Decimal.Parse(H0052.Text).ToString()
        strsql += ",H0053 =  " & Decimal.Parse(H0053.Text).ToString()
        strsql += ",H0061 =  " & Decimal.Parse(H0061.Text).ToString()
        strsql += ",H0071 =  " & Decimal.Parse(H0071.Text).ToString()
        strsql += ",H0073 =  " & Decimal.Parse(H0073.Text).ToString()
        strsql += ",H0074 =  " & Decimal.Parse(H0074.Text).ToString()
        ' The H0081 box maps to column H0081_A, just as it does in the SELECT.
        strsql += ",H0081_A =  " & Decimal.Parse(H0081.Text).ToString()
        strsql += ",H0092 =  " & Decimal.Parse(H0092.Text).ToString()
        strsql += ",H0372 =  " & Decimal.Parse(H0372.Text).ToString()
        strsql += ",H0102 =  " & Decimal.Parse(H0102.Text).ToString()
        strsql += ",H0112 =  " & Decimal.Parse(H0112.Text).ToString()
        strsql += ",H0122 =  " & Decimal.Parse(H0122.Text).ToString()
        strsql += ",H0134 =  " & Decimal.Parse(H0134.Text).ToString()
        strsql += ",H0144 =  " & Decimal.Parse(H0144.Text).ToString()
        strsql += ",H0154 =  " & Decimal.Parse(H0154.Text).ToString()
        strsql += ",H0164 =  " & Decimal.Parse(H0164.Text).ToString()
        strsql += ",H0174 =  " & Decimal.Parse(H0174.Text).ToString()
        strsql += ",H0184 =  " & Decimal.Parse(H0184.Text).ToString()
        strsql += ",H0192 =  " & Decimal.Parse(H0192.Text).ToString()
        strsql += ",H0382 =  " & Decimal.Parse(H0382.Text).ToString()
        strsql += ",H0202 =  " & Decimal.Parse(H0202.Text).ToString()
        strsql += ",H0212 =  " & Decimal.Parse(H0212.Text).ToString()
        strsql += ",H0222 =  " & Decimal.Parse(H0222.Text).ToString()
        strsql += ",H0234 =  " & Decimal.Parse(H0234.Text).ToString()
        strsql += ",H0244 =  " & Decimal.Parse(H0244.Text).ToString()
        strsql += ",H0254 =  " & Decimal.Parse(H0254.Text).ToString()
        strsql += ",H0264 =  " & Decimal.Parse(H0264.Text).ToString()
        strsql += ",H0274 =  " & Decimal.Parse(H0274.Text).ToString()
        strsql += ",H0284 =  " & Decimal.Parse(H0284.Text).ToString()
        strsql += ",H0291 =  " & Decimal.Parse(H0291.Text).ToString()
        strsql += ",H0292 =  " & Decimal.Parse(H0292.Text).ToString()
        strsql += ",H0293 =  " & Decimal.Parse(H0293.Text).ToString()
        strsql += ",H0301 =  " & Decimal.Parse(H0301.Text).ToString()
        strsql += ",H0311 =  " & Decimal.Parse(H0311.Text).ToString()
        strsql += ",H0313 =  " & Decimal.Parse(H0313.Text).ToString()
        strsql += ",H0314 =  " & Decimal.Parse(H0314.Text).ToString()
        strsql += ",H0321 =  " & Decimal.Parse(H0321.Text).ToString()
        strsql += ",H0331 =  " & Decimal.Parse(H0331.Text).ToString()
        strsql += ",H0332 =  " & Decimal.Parse(H0332.Text).ToString()
        strsql += ",H0333 =  " & Decimal.Parse(H0333.Text).ToString()
        strsql += ",H0334 =  " & Decimal.Parse(H0334.Text).ToString()
        strsql += ",H0341 =  " & Decimal.Parse(H0341.Text).ToString()
        strsql += ",H0342 =  " & Decimal.Parse(H0342.Text).ToString()
        strsql += ",H0343 =  " & Decimal.Parse(H0343.Text).ToString()
        strsql += ",H0344 =  " & Decimal.Parse(H0344.Text).ToString()
        strsql += ",H0351 =  " & Decimal.Parse(H0351.Text).ToString()
        strsql += ",H0352 =  " & Decimal.Parse(H0352.Text).ToString()
        strsql += ",H0353 =  " & Decimal.Parse(H0353.Text).ToString()
        strsql += ",H0354 =  " & Decimal.Parse(H0354.Text).ToString()
        ' Writes the new stamp from slot 0. Together with the slot 1 condition below, each
        ' successful save changes UPDCHK, and that change makes any other screen still holding the
        ' old stamp update zero rows.
        strsql += ",UPDCHK = '" & gupdchk(0) & "'"

        strsql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                & " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                & "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                & " and  HCD between 001 and 299"
        ' The row is only updated if it still carries the UPDCHK this screen loaded or last saved.
        strsql += " AND UPDCHK = '" & gupdchk(1) & "';"

        Return strsql

    End Function

    ''' <summary>
    ''' Saves only after Gamen_Check passes. The update, the ClsKousin call and the reload share one
    ''' connection and one transaction, so a failure in any of them undoes all three.
    ''' </summary>
    Protected Sub 登録ボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 登録ボタン.Click

        Dim db As OdbcDbIf = New OdbcDbIf
        ' Snapshot of slots 0 to 2 taken before Data_Update(db) changes them, so the Catch block
        ' can restore the stamp this screen really holds.
        Dim udParam() As String = {String.Empty, String.Empty, String.Empty}
        Dim mName As String = System.Reflection.MethodBase.GetCurrentMethod().Name 'Add 2021/11/18

        If Gamen_Check() = True Then

            udParam(0) = gupdchk(0)
            udParam(1) = gupdchk(1)
            udParam(2) = gupdchk(2)

            Try
                db.Connect("kokuho")
                db.BeginTransaction()

                '//登録処理
                Call Data_Update(db)

                ' ClsKousin is given the same db object, and its three key properties are set
                ' before H06更 is called.
                Dim clsS As New ClsKousin(db)
                clsS.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                clsS.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                clsS.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                clsS.H06更(0)

                ' The reload comes after the update and the ClsKousin call, so the boxes and slot
                ' 1 show the row as it stands inside the transaction just before the commit.
                Call Data_Set(db)

                ' Clearing OnClientClick after the commit tells the back button that the saved
                ' data should be kept.
                db.CommitTransaction()
                戻るボタン.OnClientClick = ""
                Call JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus() '20150729

            Catch ex As Exception

                ' Slot 0 is cleared and slots 1 and 2 return to their earlier values, so a retry
                ' compares against the UPDCHK still in the database after the rollback.
                gupdchk(0) = String.Empty
                gupdchk(1) = udParam(1)
                gupdchk(2) = udParam(2)

                Session("UpdChk") = gupdchk
                ' Undoes the update and anything else done on this connection since
                ' BeginTransaction.
                db.RollbackTransaction()

                'ADD START 2021/11/18
                Dim userHostAddress = HttpContext.Current.Request.UserHostAddress
                Dim browserInfo = Request.Browser.Browser + Request.Browser.Version
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userHostAddress, browserInfo, guserid, "H06画", mName, ex.Source, ex.Message))
                'ADD E N D 2021/11/18

                Call JMsgBox(mName, ex.Message)
            Finally
                ' Runs on both paths, after the commit or after the rollback.
                db.Disconnect()
            End Try

        End If

    End Sub

    '計算式表示
    Protected Sub 仕様ボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 仕様ボタン.Click
        ' Opens a per-year document: the path is "PDF/H060000_" followed by the four-digit year of
        ' gﾈﾝﾄﾞ and ".pdf".
        Call Window_Open("PDF/H060000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    ''' <summary>
    ''' A locked screen redirects at once, and the redirect ends the request, so neither the ClsHan
    ''' call nor the delete runs for it.
    ''' </summary>
    Protected Sub 戻るボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 戻るボタン.Click

        '//ロックした場合
        If pm.gLock = 1 Then
            If gmenu = "" Then Response.Redirect("HMENU1.aspx") Else Response.Redirect(gmenu)
        End If

        ' OnClientClick doubles as a server-side flag. It is cleared once a save has been
        ' committed, and when the screen is locked, and it is kept in view state across postbacks. So
        ' "" here means there is nothing to discard.
        If 戻るボタン.OnClientClick = "" Then
            ' Reached after a committed save, or when the screen is locked. ClsHan.HS画 gets the
            ' row key plus fixed arguments, and then the action is logged.
            Dim clsS As New ClsHan
            clsS.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 299)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式６", "")
        Else

            ' Cancel path: the user leaves without a committed save in this page's view state.
            Dim db As OdbcDbIf = New OdbcDbIf

            '2017/04/26 No1232
            '入力後、戻るで変更の内容がDBに残ってしまう　更新時に削除してみる
            'Html上、Visible:=Falseなのでロックはされていない
            '更新しているが更新するものがないとUPDATEではDB更新がされないので、10分後にロックがかかる
            'なのでDELETEを行う
            Dim strsql As String = "Delete From HENY071 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' The row is deleted only when Refer2 returns 0 for FLG04 in 変更有無表 under the same key;
            ' otherwise it is kept and only the cancel is logged.
            If cm.Refer2("変更有無表", "FLG04", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then

                db.Connect("kokuho")
                Try
                    ' The affected-row count is ignored. Finally releases the connection even if
                    ' the DELETE throws.
                    db.ExecuteSql5(strsql, -1)
                Finally
                    db.Disconnect()
                    db.Dispose()
                End Try

            End If
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式６（キャンセル）", "")
        End If

        ' Both the save path and the cancel path finish here.
        If gmenu = "" Then Response.Redirect("HMENU1.aspx") Else Response.Redirect(gmenu)

    End Sub


    ''' <summary>
    ''' Queues a script that opens pName in a new window when the page loads, with pTitle as the
    ''' window name.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        ' Next(99999) gives 0 to 99998, shown as five digits, so two windows opened in one
        ' response get different keys unless the random numbers collide.
        Dim nRand As Integer = New System.Random().Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType, "Key" & nRand.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' Shows pMsg1 and pMsg2 as one alert when the page loads.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are doubled and CR, LF and both quote characters are removed, so the message
        ' cannot end the single-quoted JavaScript string early.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The key "Mess1" is fixed, and a second registration under the same type and key is
        ' ignored, so only the first message queued in a request is shown. The "\n" puts pMsg2 on
        ' its own line below pMsg1.
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub

End Class
