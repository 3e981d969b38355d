' Shows and edits one HENK032B row, chosen by the session's fiscal year, prefecture number and
' insurer number, as a form of formatted amount boxes. On every request Page_Load copies the
' session Param into fields. On the first request it also fills the header and calls Data_Set,
' which runs Sql_Select_Set and passes the reader to Gamen_Set. The register button runs
' Gamen_Check, then runs Data_Update(db), a ClsKousin call and Data_Set(db) in one transaction.
' The UPDCHK stamp travels in the gupdchk array kept in Session("UpdChk"): Gamen_Set stores the
' stamp it read, and Sql_Update_Set_01 writes a new one only where the old one still matches.
Imports System.Data.Odbc
Imports System.Reflection
Imports System.Web.UI.WebControls

Public Class HK35B画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These values are copied from the session Param at the start of every request. gﾈﾝﾄﾞ,
    ''' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ are the key used by the select, update and delete statements
    ''' below.
    ''' </summary>
    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Private gﾈﾝｹﾞﾂ As Date
    Private gﾈﾝﾄﾞ As Date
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
    ''' Concurrency stamps, restored from Session("UpdChk") on each request. Slot 0 holds the stamp
    ''' about to be written and slot 1 the UPDCHK value last read or written. Slot 2 is saved and
    ''' restored by the register handler. Nine slots exist, and only the first three are touched
    ''' here.
    ''' </summary>
    Private gupdchk(8) As String
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Replaced by the Session("Param") object in Page_Load; pm.gLock is read from it directly
    ''' rather than from a copied field.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Without a session Param the user is sent to the login page; Redirect ends the request,
        ' so the field copies below run only when Param exists.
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
        ' The check key is built from fixed-width parts. After the four-digit year of gﾈﾝﾄﾞ and
        ' the yyyyMM of gﾈﾝｹﾞﾂ, prefecture 7, insurer 45 and gdiv 3 add "07" & "045" & "03".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") _
                    & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' Restores the stamps saved by an earlier request, so a postback compares against the
        ' UPDCHK value read when the row was loaded.
        If Session("UpdChk") IsNot Nothing Then
            gupdchk = Session("UpdChk")
        End If

        ' Runs only on the first request, so a postback never reloads the row over text the user
        ' has posted.
        If Not IsPostBack Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            ' A locked record (gLock = 1) is view-only: the register button is hidden, the confirm
            ' prompt is dropped, and 戻るボタン_Click then redirects at once.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' ReadOnly is set here on NENDO and ten amount boxes. H0032, H0091, H0092, H0061,
            ' H0062 and H0112 are left out, and those six are the boxes Gamen_Check validates.
            NENDO.ReadOnly = True
            NENDO.Visible = False
            H0011.ReadOnly = True
            H0012.ReadOnly = True
            H0071.ReadOnly = True
            H0072.ReadOnly = True
            H0051.ReadOnly = True
            H0052.ReadOnly = True
            H0101.ReadOnly = True
            H0102.ReadOnly = True
            H0031.ReadOnly = True
            H0111.ReadOnly = True


            ' Selecting the whole text on focus lets a typed value replace the formatted figure
            ' instead of being inserted into it.
            NENDO.Attributes.Add("onfocus", "this.select();")
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0071.Attributes.Add("onfocus", "this.select();")
            H0072.Attributes.Add("onfocus", "this.select();")
            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0101.Attributes.Add("onfocus", "this.select();")
            H0102.Attributes.Add("onfocus", "this.select();")
            H0031.Attributes.Add("onfocus", "this.select();")
            H0032.Attributes.Add("onfocus", "this.select();")
            H0091.Attributes.Add("onfocus", "this.select();")
            H0092.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0062.Attributes.Add("onfocus", "this.select();")
            H0111.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")

            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            年度.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
            ' TCD and HCD are zero-padded to 2 and 3 digits, so 5 becomes "05" and "005", and that
            ' same text goes unquoted into the Refer conditions.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")
            ' Fills the boxes from the database; if no row matches, they keep their markup text
            ' and gupdchk is not filled.
            Data_Set()

            ' Puts focus on the first visible, editable TextBox among the children of each
            ' top-level control. Exit For leaves only the inner loop, and boxes nested deeper than
            ' one level are never checked.
            For Each objCtrl In Page.Controls
                For Each TextBoxCtrl In objCtrl.Controls
                    If TextBoxCtrl.GetType().ToString() = "System.Web.UI.WebControls.TextBox" Then
                        If TextBoxCtrl.Visible = True And TextBoxCtrl.ReadOnly = False Then
                            TextBoxCtrl.Focus()
                            Exit For
                        End If
                    End If
                Next TextBoxCtrl
            Next objCtrl
        End If
    End Sub

    ''' <summary>
    ''' Standalone read on its own connection: it runs Sql_Select_Set, passes the first row to
    ''' Gamen_Set and returns True. On any error it closes what it opened, shows the message through
    ''' JMsgBox and returns False instead of throwing.
    ''' </summary>
    Private Function Data_Set() As Boolean
        Dim cn As OdbcDataReader = Nothing
        Dim parm As String = ""
        Dim db As New OdbcDbIf
        Data_Set = False
        Dim ret As Boolean = False
        parm = Sql_Select_Set()
        Try
            db.Connect("kokuho")
            cn = db.ExecuteSql2(parm, -1)
            ' Only the first row is used; with no row the boxes are left as they are and the
            ' method still returns True.
            If cn.HasRows Then
                cn.Read()
                Me.Gamen_Set(cn)
            End If
            db.Disconnect()
            cn.Dispose()
            Data_Set = True
        Catch oExcept As Exception
            If cn IsNot Nothing Then cn.Dispose()
            db.Disconnect()
            JMsgBox("Data_Set", oExcept.Message)
        End Try
    End Function

    ''' <summary>
    ''' The same read on the caller's connection and transaction, used after an update so the form
    ''' and gupdchk pick up the stored values and new stamp. Errors are logged and rethrown so the
    ''' caller can roll back.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        Dim cn As OdbcDataReader = Nothing
        Dim parm As String = ""
        Dim ret As Boolean = False
        Dim c_mname As String = MethodBase.GetCurrentMethod().Name '自メソッド名
        '++++++++++++++++++++++++++++++++++++
        '検索用SQL文の設定
        '++++++++++++++++++++++++++++++++++++
        parm = Sql_Select_Set()
        Try
            cn = db.ExecuteSql2(parm, -1)
            If cn.HasRows Then
                cn.Read()
                Me.Gamen_Set(cn)
            End If
            cn.Dispose()
            Data_Set = True
        Catch oExcept As Exception
            Dim clentIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim clentBW As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, clentIP, _
                                           clentBW, guserid, "HK35B画", c_mname, oExcept.Source, oExcept.Message))
            If cn IsNot Nothing Then cn.Dispose()
            Throw oExcept
        End Try
    End Function

    ''' <summary>
    ''' Update on its own connection and transaction: it makes a new stamp, runs Sql_Update_Set_01
    ''' and commits only when a row was changed. Otherwise it rolls back and shows the message
    ''' through JMsgBox.
    ''' </summary>
    Private Function Data_Update() As Boolean
        Dim parm As String = ""
        Dim db As New OdbcDbIf
        Dim ret As Boolean = False
        Data_Update = False
        Dim bTransactionFlg As Boolean = False
        Dim nowDate As DateTime = DateTime.Now
        ' The stamp is the 19-character "yyyy/MM/dd HH:mm:ss" plus 3 millisecond digits, 22
        ' characters in all. Substring(0, 20) keeps only the first millisecond digit, so 12:34:56
        ' and 789 ms gives a stamp ending "12:34:567".
        gupdchk(0) = nowDate.ToString("yyyy/MM/dd HH:mm:ss") & nowDate.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            db.Connect("kokuho")
            bTransactionFlg = True
            db.BeginTransaction()
            parm = Sql_Update_Set_01()
            ' The code treats a zero result from ExecuteSql5 as no row matching the UPDCHK guard,
            ' meaning the row was saved elsewhere since it was read.
            If db.ExecuteSql5(parm, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            db.CommitTransaction()
            db.Disconnect()
            ' After commit the written stamp becomes the expected one, so a second save from the
            ' same page matches the row again.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True
        Catch oExcept As Exception
            If bTransactionFlg Then
                db.RollbackTransaction()
                db.Disconnect()
            End If
            JMsgBox("Data_Updatet", oExcept.Message)
        End Try
    End Function

    ''' <summary>
    ''' The same update on the caller's transaction; it neither commits nor closes, and it logs then
    ''' rethrows so 登録ボタン_Click rolls back the whole batch.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim parm As String = ""
        Dim ret As Boolean = False
        Dim c_mname As String = MethodBase.GetCurrentMethod().Name '自メソッド名
        Dim nowDate As DateTime = DateTime.Now
        gupdchk(0) = nowDate.ToString("yyyy/MM/dd HH:mm:ss") & nowDate.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        '++++++++++++++++++++++++++++++++++++
        'SQL文の設定
        '++++++++++++++++++++++++++++++++++++
        Try
            parm = Sql_Update_Set_01()
            If db.ExecuteSql5(parm, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' Set only after the update succeeded; on failure 登録ボタン_Click restores slot 1 from its
            ' own copy.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True
        Catch oExcept As Exception
            Dim clentIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim clentBW As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, clentIP, _
                                           clentBW, guserid, "HK35B画", c_mname, oExcept.Source, oExcept.Message))
            Throw oExcept
        End Try
    End Function


    ''' <summary>
    ''' Builds the select for the single HENK032B row of this year, prefecture and insurer, giving
    ''' every column a tb1_ alias that Gamen_Set reads by name.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim parm As String = ""
        parm = "select "
        parm = parm + " tb1.NENDO as tb1_NENDO"            ' 年度
        parm = parm + ",tb1.TCD as tb1_TCD"            ' 都道府県番号
        parm = parm + ",tb1.HCD as tb1_HCD"            ' 保険者番号
        parm = parm + ",tb1.H0032 as tb1_H0032"            ' 前年度の保険料必要額（調定見込額）
        parm = parm + ",tb1.H0092 as tb1_H0092"            ' 前年度の100分の20に相当す・・・
        parm = parm + ",tb1.H0062 as tb1_H0062"            ' 前年度の保険料（税）の収納額
        parm = parm + ",tb1.H0011 as tb1_H0011"            ' 当年度の保険料額（目標額）（１号被保険者分）
        parm = parm + ",tb1.H0012 as tb1_H0012"            ' 当年度の保険料額（目標額）（うち、引地方創生分）（・・・
        parm = parm + ",tb1.H0071 as tb1_H0071"            ' 軽減額（1号被保険者）
        parm = parm + ",tb1.H0072 as tb1_H0072"            ' 軽減額（保険者努力支援制度分）（１号被保険者分）
        parm = parm + ",tb1.H0051 as tb1_H0051"            ' 加入に伴う保険料（延滞金を除く）（・・・
        parm = parm + ",tb1.H0052 as tb1_H0052"            ' 脱退に伴う保険料（延滞金を除く）（・・・
        parm = parm + ",tb1.H0031 as tb1_H0031"            ' 保険料率（０．０１％単位）（被保険者）
        parm = parm + ",tb1.H0091 as tb1_H0091"            ' 当年度に実際に収納した額（1号被保険者の保険料）
        parm = parm + ",tb1.H0061 as tb1_H0061"            ' 当年度に実際に収納する予定の額（・・・
        parm = parm + ",tb1.H0101 as tb1_H0101"            ' 基準総所得金額（被保険者分）（千円単位）
        parm = parm + ",tb1.H0102 as tb1_H0102"            ' 減額後の総所得金額（被保険者分）（千円単位）
        parm = parm + ",tb1.H0111 as tb1_H0111"            ' 滞納繰越額
        parm = parm + ",tb1.H0112 as tb1_H0112"            ' 滞納繰越額がある場合の収納予定額
        parm = parm + ",tb1.UPDCHK as tb1_UPDCHK"            ' 更新チェック

        ' 画像n号別紙３
        parm = parm + " from HENK032B as tb1"
        ' gﾈﾝﾄﾞ is a Date, so & turns it into text through VB's date-to-string conversion and
        ' NENDO is compared as a quoted string. The update and delete build that text the same
        ' way.
        parm = parm + "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        parm = parm + " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        parm = parm + " and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & ""
        ' Only insurer numbers 300 to 887 can match; for HCD 45 no row returns and the form keeps
        ' its markup values.
        parm = parm + " and  tb1.HCD between 300 and 887"

        parm = parm + ";"
        Return parm
    End Function

    ''' <summary>
    ''' Copies each amount into its box as a whole number with thousands separators: 1234567 becomes
    ''' "1,234,567", 1234.6 becomes "1,235", and a NULL column shows "0". Sql_Update_Set_01 later
    ''' parses this text back, so any fraction is not carried into the save.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' 当年度の保険料額（目標額） 画像n11
        H0011.Text = IIf(Not IsDBNull(Rd("tb1_H0011")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
        ' 当年度の保険料額（目標額）（うち、引地方創生分）（・・・
        H0012.Text = IIf(Not IsDBNull(Rd("tb1_H0012")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
        ' 軽減額（1号被保険者） 画像n07
        H0071.Text = IIf(Not IsDBNull(Rd("tb1_H0071")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0071")), "0")
        ' 軽減額（保険者努力支援制度分）（１号被保険者分）
        H0072.Text = IIf(Not IsDBNull(Rd("tb1_H0072")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0072")), "0")
        ' 加入に伴う保険料（延滞金を除く）（・・・ 画像n05
        H0051.Text = IIf(Not IsDBNull(Rd("tb1_H0051")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0051")), "0")
        ' 脱退に伴う保険料（延滞金を除く）（・・・
        H0052.Text = IIf(Not IsDBNull(Rd("tb1_H0052")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0052")), "0")
        ' 基準総所得金額 画像n10
        H0101.Text = IIf(Not IsDBNull(Rd("tb1_H0101")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0101")), "0")
        ' 減額後の総所得金額
        H0102.Text = IIf(Not IsDBNull(Rd("tb1_H0102")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0102")), "0")
        ' 保険料率 画像n03
        H0031.Text = IIf(Not IsDBNull(Rd("tb1_H0031")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0031")), "0")
        ' 前年度の保険料必要額（調定見込額）
        H0032.Text = IIf(Not IsDBNull(Rd("tb1_H0032")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0032")), "0")
        ' 前年度の100分の20に相当す・・・ 画像n09
        H0091.Text = IIf(Not IsDBNull(Rd("tb1_H0091")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0091")), "0")
        ' 当年度に実際に収納した額（1号被保険者の保険料） 画像n09
        H0092.Text = IIf(Not IsDBNull(Rd("tb1_H0092")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0092")), "0")
        ' 前年度の保険料（税）の収納額 画像n06
        H0061.Text = IIf(Not IsDBNull(Rd("tb1_H0061")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        ' 当年度に実際に収納する予定の額（・・・ 
        H0062.Text = IIf(Not IsDBNull(Rd("tb1_H0062")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")), "0")
        ' 滞納繰越額 画像n11
        H0111.Text = IIf(Not IsDBNull(Rd("tb1_H0111")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0111")), "0")
        ' 滞納繰越額がある場合の収納予定額
        H0112.Text = IIf(Not IsDBNull(Rd("tb1_H0112")) = True, String.Format("{0:###,###,###,##0}", Rd("tb1_H0112")), "0")

        ' Slot 0 is cleared and slot 1 takes the stored UPDCHK, which becomes the guard value of
        ' the next update. Saving to Session keeps it for the postback that performs the save.
        gupdchk(0) = ""
        gupdchk(1) = Rd("tb1_UPDCHK")
        Session("UpdChk") = gupdchk

        Gamen_Set = True
    End Function

    ''' <summary>
    ''' Validates and reformats the six editable boxes in a fixed order. Each box is first narrowed
    ''' from full-width to half-width, so "１２３" becomes "123". Text that does not parse, including
    ''' an empty box, is replaced by 0 and flagged, and valid text is rewritten in Gamen_Set's comma
    ''' format.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        Dim erflg As Boolean = False
        Dim errCtrl As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' 基準日時点の被保険者のうち、２号被保険者の数
        H0032.Text = Microsoft.VisualBasic.StrConv(H0032.Text, VbStrConv.Narrow)
        ' Only the first failing box is remembered for focus, but every failing box is reset to 0.
        ' "1,234" passes and is written back as "1,234", while "12a" becomes "0".
        If Not IsNumeric(H0032.Text) Then
            H0032.Text = 0
            If Not erflg Then
                erflg = True
                errCtrl = H0032
            End If
        Else
            H0032.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0032.Text))
        End If

        ' 当年度に実際に収納した額（1号被保険者の保険料）
        H0091.Text = Microsoft.VisualBasic.StrConv(H0091.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0091.Text) Then
            H0091.Text = 0
            If Not erflg Then
                erflg = True
                errCtrl = H0091
            End If
        Else
            H0091.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0091.Text))
        End If

        ' 所得割額・均等割額の額の100分の20に相当す・・・
        H0092.Text = Microsoft.VisualBasic.StrConv(H0092.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0092.Text) Then
            H0092.Text = 0
            If Not erflg Then
                erflg = True
                errCtrl = H0092
            End If
        Else
            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))
        End If

        ' 当年度に実際に収納する予定の額（・・・
        H0061.Text = Microsoft.VisualBasic.StrConv(H0061.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0061.Text) Then
            H0061.Text = 0
            If Not erflg Then
                erflg = True
                errCtrl = H0061
            End If
        Else
            H0061.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0061.Text))
        End If

        ' 前年度の保険料（税）の収納額
        H0062.Text = Microsoft.VisualBasic.StrConv(H0062.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0062.Text) Then
            H0062.Text = 0
            If Not erflg Then
                erflg = True
                errCtrl = H0062
            End If
        Else
            H0062.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0062.Text))
        End If

        ' 滞納繰越額がある場合の収納予定額
        H0112.Text = Microsoft.VisualBasic.StrConv(H0112.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0112.Text) Then
            H0112.Text = 0
            If Not erflg Then
                erflg = True
                errCtrl = H0112
            End If
        Else
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If

        ' On any failure one alert is shown, focus goes to the first bad box and False stops the
        ' save; boxes already rewritten keep their new text.
        If erflg Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            errCtrl.Focus()
            Gamen_Check = False
        Else
            Gamen_Check = True
        End If
    End Function

    ''' <summary>
    ''' SQL文の設定-更新方法1
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Sql_Update_Set_01() As String

        ' Every amount box is parsed with Decimal.Parse, including the read-only ones that still
        ' hold Gamen_Set's formatted text, so "1,234,567" goes into the SQL as 1234567. A box that
        ' cannot parse throws before ExecuteSql5 is reached.
        Dim parm As String = "UPDATE HENK032B SET "
        parm = parm + " H0011 =  " & Decimal.Parse(H0011.Text).ToString()
        parm = parm + ",H0012 =  " & Decimal.Parse(H0012.Text).ToString()
        parm = parm + ",H0071 =  " & Decimal.Parse(H0071.Text).ToString()
        parm = parm + ",H0072 =  " & Decimal.Parse(H0072.Text).ToString()
        parm = parm + ",H0051 =  " & Decimal.Parse(H0051.Text).ToString()
        parm = parm + ",H0052 =  " & Decimal.Parse(H0052.Text).ToString()
        parm = parm + ",H0101 =  " & Decimal.Parse(H0101.Text).ToString()
        parm = parm + ",H0102 =  " & Decimal.Parse(H0102.Text).ToString()
        parm = parm + ",H0031 =  " & Decimal.Parse(H0031.Text).ToString()
        parm = parm + ",H0032 =  " & Decimal.Parse(H0032.Text).ToString()
        parm = parm + ",H0091 =  " & Decimal.Parse(H0091.Text).ToString()
        parm = parm + ",H0092 =  " & Decimal.Parse(H0092.Text).ToString()
        parm = parm + ",H0061 =  " & Decimal.Parse(H0061.Text).ToString()
        parm = parm + ",H0062 =  " & Decimal.Parse(H0062.Text).ToString()
        parm = parm + ",H0111 =  " & Decimal.Parse(H0111.Text).ToString()
        parm = parm + ",H0112 =  " & Decimal.Parse(H0112.Text).ToString()

        ' The new stamp gupdchk(0) is written in the same statement that checks the old one.
        parm = parm + ",UPDCHK = '" & gupdchk(0) & "'"
        parm = parm + "  where NENDO =  '" & gﾈﾝﾄﾞ & "' "
        parm = parm + " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        parm = parm + " and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & ""
        parm = parm + " and  HCD between 300 and 887"

        ' The row is changed only if its UPDCHK still equals the stamp this page read. If another
        ' save wrote a newer stamp in between, no row matches and the caller reports the
        ' other-user message.
        parm = parm + " AND UPDCHK = '" & gupdchk(1) & "'"
        parm = parm + ";"

        Return parm

    End Function

    ''' <summary>
    ''' Save flow: validate, then update, refresh the check list through ClsKousin and reload. All
    ''' of it runs inside one transaction begun on db, and any exception rolls it back.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim db As New OdbcDbIf, chkupd() As String = {String.Empty, String.Empty, String.Empty}
        Dim c_mname As String = MethodBase.GetCurrentMethod().Name '自メソッド名

        If Gamen_Check() Then
            ' Copies of the stamps taken before the save, used to put gupdchk back if anything
            ' below fails.
            chkupd(0) = gupdchk(0)
            chkupd(1) = gupdchk(1)
            chkupd(2) = gupdchk(2)
            Try
                db.Connect("kokuho")
                db.BeginTransaction()
                Data_Update(db)

                '------------------
                'チェックリスト更新
                '------------------
                Dim ko As New ClsKousin(db) With {.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ, .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, _
                                                  .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ}
                ' Any exception thrown here reaches the Catch below, which rolls back the HENK032B
                ' update as well.
                ko.HK35B更(0)

                ' Reloads the saved row before commit, so the boxes and gupdchk(1) hold the values
                ' and stamp just written.
                Data_Set(db)
                ' Commit comes after the reload. The cleared OnClientClick that follows marks the
                ' data as registered, which 戻るボタン_Click tests to choose its path.
                db.CommitTransaction()
                戻るボタン.OnClientClick = ""
                JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus()
            Catch ex As Exception
                ' Restores the stamps to their pre-save values, since the rollback left the old
                ' UPDCHK in the database; slot 0 is emptied so no unused stamp remains.
                gupdchk(0) = String.Empty
                gupdchk(1) = chkupd(1)
                gupdchk(2) = chkupd(2)
                Session("UpdChk") = gupdchk
                db.RollbackTransaction()

                Dim clentIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
                Dim clentBW As String = Request.Browser.Browser + Request.Browser.Version
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, clentIP, _
                                               clentBW, guserid, "HK35B画", c_mname, ex.Source, ex.Message))
                JMsgBox(c_mname, ex.Message)
            Finally
                db.Disconnect()
            End Try
        End If
    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' Opens the calculation-spec PDF in a new window; the file name ends with the four-digit
        ' year of gﾈﾝﾄﾞ.
        Window_Open("PDF/HK30500B_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' Locked records leave at once; Redirect ends the request, so nothing below runs and no
        ' row is handed off or deleted.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' At this point an empty OnClientClick can only come from a successful save, since the
        ' locked case has already redirected. A non-empty one means the user accepted the confirm
        ' and left without registering.
        If 戻るボタン.OnClientClick = "" Then
            Dim han As New ClsHan
            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1, 0, 300, 887)

            cm.Log_Put(guserid _
                , gﾈﾝﾄﾞ, gﾈﾝﾄﾞ _
                , HNM.Text, "変更申請", "入力処理　交付３－５別紙", "")
        Else
            '変更されているデータがなければ、登録したデータを削除する
            Dim db As New OdbcDbIf
            ' The cancel path deletes by the same NENDO, TCD and HCD values as the select, without
            ' the HCD range.
            Dim sqltext As String = "Delete From HENK032B Where NENDO ='" & gﾈﾝﾄﾞ & "'" _
                & " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ _
                & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            '交付マスタの保険料フラグ(FLG35)が"2"ならば 更新しない
            If cm.Refer2("変更有無表", "FLG35", "NENDO ='" & gﾈﾝﾄﾞ & "'" _
                         & " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ _
                         & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                ' Runs only when Refer2 returned 0, so any other FLG35 result keeps the row. The
                ' Finally closes and disposes the connection even if the delete throws.
                db.Connect("kokuho")
                Try
                    db.ExecuteSql5(sqltext, -1)
                Finally
                    db.Disconnect()
                    db.Dispose()
                End Try
            End If
            cm.Log_Put(guserid _
                , gﾈﾝﾄﾞ, gﾈﾝﾄﾞ _
                , HNM.Text, "変更申請", "入力処理　交付３－５別紙（キャンセル）", "")
        End If

        ' Returns to the menu page stored in the session, or to HMENU1.aspx when none is set.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
            Exit Sub
        End If
        Response.Redirect(gmenu)

    End Sub
    ''' <summary>
    ''' Opens pName in a new browser window through a startup script. Each call registers under a
    ''' random key such as Key00042 so that several calls in one response do not share a key;
    ''' r.Next(99999) gives 0 to 99998.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional pTitle As String = "印刷画面")
        Dim r As New Random
        Dim num As Integer = r.Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & num.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' Shows a JavaScript alert with pMsg1 and pMsg2 on separate lines. pMsg2 has backslashes
    ''' doubled and CR, LF and both quote characters removed, so it stays inside the single-quoted
    ''' string. Because the key is always Mess1, only the first call in one response produces an
    ''' alert.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "")
        pMsg2 = pMsg2.Replace(vbLf, "")
        pMsg2 = pMsg2.Replace("'", "")
        pMsg2 = pMsg2.Replace("""", "")
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub

End Class
