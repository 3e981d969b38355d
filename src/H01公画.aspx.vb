' Shows and edits one row of table HENY01公 for the session's fiscal year and prefecture, with HCD
' fixed at 999. Page_Load copies the session parameters into fields, and on the first request it
' loads the row through Data_Set and Gamen_Set into the text boxes. The save button checks the
' nine editable boxes with Gamen_Check, then runs Data_Update, the ClsKousin steps and a re-read
' inside one transaction. Concurrency rests on the UPDCHK column: Gamen_Set keeps the value read
' from the database in gupdchk(1), and the update only matches when the row still holds it.
' gupdchk lives in Session("UpdChk") between requests, so each postback sees the value from the
' last read or save.
Imports System.Data.Odbc
Imports System.Web.UI.WebControls
Public Class H01公画
    Inherits System.Web.UI.Page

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
    ''' Nine slots, kept in Session("UpdChk"). Slot 0 holds the new UPDCHK stamp during a save and
    ''' is empty otherwise, and slot 1 holds the UPDCHK value the page expects to find in the row.
    ''' The save path copies exactly nine entries, so the length must stay nine.
    ''' </summary>
    Private gupdchk() As String = {"", "", "", "", "", "", "", "", ""}
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ctl As Object
        Dim obj As Object
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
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
        ' Fixed-width key: year of gﾈﾝﾄﾞ, yyyyMM of gﾈﾝｹﾞﾂ, prefecture (2 digits), gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' (3) and gdiv (2). For example 2020, 2020/04, 13, 5 and 1 give "20202020041300501", 17
        ' characters.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")
        ' A new page object is built for each request, so the concurrency stamps must be reloaded
        ' from the session before any save handler runs.
        If Session("UpdChk") IsNot Nothing Then
            gupdchk = DirectCast(Session("UpdChk"), String())
        End If
        ' Setup and the data load run only on the first request. On postbacks the boxes keep the
        ' values the user posted or the values held in view state.
        If Not IsPostBack Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' When the data is locked, the save button is hidden and the back button loses its
            ' confirm prompt, so the page becomes view only.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' The boxes made read-only here are display-only totals. The nine boxes left editable
            ' are exactly the ones Gamen_Check validates.
            NENDO.Visible = False
            H0061.ReadOnly = True
            H0063.ReadOnly = True
            H0064.ReadOnly = True
            H0065.ReadOnly = True
            H0066.ReadOnly = True

            H0071.ReadOnly = True
            H0072.ReadOnly = True
            H0073.ReadOnly = True
            H0074.ReadOnly = True
            H0075.ReadOnly = True

            H0081.ReadOnly = True
            H0084.ReadOnly = True
            H0085.ReadOnly = True

            H0141.ReadOnly = True
            H0144.ReadOnly = True
            H0145.ReadOnly = True

            H0121.ReadOnly = True
            H0124.ReadOnly = True
            H0125.ReadOnly = True
            H0174.ReadOnly = True
            H0175.ReadOnly = True

            H0309.ReadOnly = True

            HCD.Visible = False

            ' Selecting the whole text on focus lets a typed number replace the shown value
            ' instead of being appended to it.
            Dim valstr As String = "this.select();"

            H0061.Attributes.Add("onfocus", valstr)
            H0063.Attributes.Add("onfocus", valstr)
            H0064.Attributes.Add("onfocus", valstr)
            H0065.Attributes.Add("onfocus", valstr)
            H0066.Attributes.Add("onfocus", valstr)

            H0071.Attributes.Add("onfocus", valstr)
            H0072.Attributes.Add("onfocus", valstr)
            H0073.Attributes.Add("onfocus", valstr)
            H0074.Attributes.Add("onfocus", valstr)
            H0075.Attributes.Add("onfocus", valstr)

            H0081.Attributes.Add("onfocus", valstr)
            H0082.Attributes.Add("onfocus", valstr)
            H0083.Attributes.Add("onfocus", valstr)
            H0084.Attributes.Add("onfocus", valstr)
            H0085.Attributes.Add("onfocus", valstr)

            H0141.Attributes.Add("onfocus", valstr)
            H0142.Attributes.Add("onfocus", valstr)
            H0143.Attributes.Add("onfocus", valstr)
            H0144.Attributes.Add("onfocus", valstr)
            H0145.Attributes.Add("onfocus", valstr)

            H0121.Attributes.Add("onfocus", valstr)
            H0122.Attributes.Add("onfocus", valstr)
            H0123.Attributes.Add("onfocus", valstr)
            H0124.Attributes.Add("onfocus", valstr)
            H0125.Attributes.Add("onfocus", valstr)

            H0171.Attributes.Add("onfocus", valstr)
            H0172.Attributes.Add("onfocus", valstr)
            H0173.Attributes.Add("onfocus", valstr)
            H0174.Attributes.Add("onfocus", valstr)
            H0175.Attributes.Add("onfocus", valstr)


            H0309.Attributes.Add("onfocus", valstr)

            ' The heading set here is overwritten by Gamen_Set whenever a row is found.
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")

            Call Data_Set()

            ' Late-bound search for the first visible, editable TextBox, one level below each
            ' top-level control. Exit For leaves only the inner loop, so the outer loop goes on to
            ' the next top-level control.
            For Each ctl In Me.Page.Controls
                For Each obj In ctl.Controls
                    If obj.GetType.ToString = "System.Web.UI.WebControls.TextBox" AndAlso (obj.Visible = True And obj.ReadOnly = False) Then
                        obj.Focus()
                        Exit For
                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Used on the first load. It opens and closes its own connection. A failure shows an alert and
    ''' returns False instead of throwing, and the Finally block disposes the reader and disconnects
    ''' on both paths.
    ''' </summary>
    Private Function Data_Set() As Boolean
        Dim dbRead As OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim db As New OdbcDbIf
        Data_Set = False

        sql = Sql_Select_Set()
        Try
            db.Connect("kokuho")
            dbRead = db.ExecuteSql2(sql, -1)
            ' When no row matches, the boxes keep their markup defaults and gupdchk is not
            ' refreshed from the database.
            If dbRead.HasRows Then
                dbRead.Read()
                Call Gamen_Set(dbRead)
            End If
            Data_Set = True
        Catch ex As Exception
            Call JMsgBox("Data_Set", ex.Message)
            Exit Function
        Finally
            If dbRead IsNot Nothing Then dbRead.Dispose()
            db.Disconnect()
        End Try
    End Function

    ''' <summary>
    ''' Used inside the save transaction on the caller's connection, so it neither connects nor
    ''' disconnects. It logs and rethrows, so a failed re-read makes the caller roll back the whole
    ''' save.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        Dim dbRead As OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        Data_Set = False
        sql = Sql_Select_Set()

        Try

            dbRead = db.ExecuteSql2(sql, -1)
            If dbRead.HasRows Then
                dbRead.Read()
                Call Gamen_Set(dbRead)
            End If
            dbRead.Dispose()
            Data_Set = True
        Catch ex As Exception
            Dim userHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim browserInfo As String = Me.Request.Browser.Browser & Me.Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userHostAddress, browserInfo, guserid, "H01公画", methodName, ex.Source, ex.Message))
            If dbRead IsNot Nothing Then dbRead.Dispose()
            ' Rethrowing lets 登録ボタン_Click reach its rollback branch.
            Throw ex

        End Try
    End Function

    ''' <summary>
    ''' The new UPDCHK is stamped before the SQL is built, because Sql_Update_Set_01 writes
    ''' gupdchk(0). On failure this logs and rethrows so the caller rolls back.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim sql As String = ""
        Dim cnt As Integer = 0
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        Data_Update = False
        Dim DateD As DateTime = DateTime.Now
        gupdchk(0) = DateD.ToString("yyyy/MM/dd HH:mm:ss") & DateD.Millisecond.ToString("000")
        ' "yyyy/MM/dd HH:mm:ss" is 19 characters, so the cut keeps only the first digit of the
        ' millisecond padded to three digits: 457 gives "4" and 4 gives "0".
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try
            sql = Sql_Update_Set_01()
            ' The UPDATE's WHERE clause includes the UPDCHK value the page last read. A count of 0
            ' therefore means another save changed the stamp in the meantime, or the row is gone.
            cnt = db.ExecuteSql5(sql, -1)
            If cnt = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' After a successful write, the new stamp becomes the expected value, so a second save
            ' from the same page matches the row.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True
        Catch ex As Exception

            Dim userHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim browserInfo As String = Me.Request.Browser.Browser & Me.Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userHostAddress, browserInfo, guserid, "H01公画", methodName, ex.Source, ex.Message))
            Throw

        End Try

    End Function

    ''' <summary>
    ''' Selects the single row keyed by NENDO, TCD and HCD = 999. gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is only shown in the
    ''' HCD box and does not take part in the key.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim sql As String

        sql = ""
        'SQL文の設定
        sql = "select "
        sql += " tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.H0082 as tb1_H0082"
        sql += ",tb1.H0122 as tb1_H0122"
        sql += ",tb1.H0083 as tb1_H0083"
        sql += ",tb1.H0123 as tb1_H0123"
        sql += ",tb1.H0142 as tb1_H0142"
        sql += ",tb1.H0143 as tb1_H0143"
        sql += ",tb1.H0061 as tb1_H0061"
        sql += ",tb1.H0063 as tb1_H0063"
        sql += ",tb1.H0064 as tb1_H0064"
        sql += ",tb1.H0065 as tb1_H0065"
        sql += ",tb1.H0066 as tb1_H0066"
        sql += ",tb1.H0071 as tb1_H0071"
        sql += ",tb1.H0072 as tb1_H0072"
        sql += ",tb1.H0073 as tb1_H0073"
        sql += ",tb1.H0074 as tb1_H0074"
        sql += ",tb1.H0075 as tb1_H0075"
        sql += ",tb1.H0081 as tb1_H0081"
        sql += ",tb1.H0084 as tb1_H0084"
        sql += ",tb1.H0085 as tb1_H0085"
        sql += ",tb1.H0141 as tb1_H0141"
        sql += ",tb1.H0144 as tb1_H0144"
        sql += ",tb1.H0145 as tb1_H0145"
        sql += ",tb1.H0121 as tb1_H0121"
        sql += ",tb1.H0124 as tb1_H0124"
        sql += ",tb1.H0125 as tb1_H0125"
        sql += ",tb1.H0171 as tb1_H0171"
        sql += ",tb1.H0172 as tb1_H0172"
        sql += ",tb1.H0173 as tb1_H0173"
        sql += ",tb1.H0174 as tb1_H0174"
        sql += ",tb1.H0175 as tb1_H0175"
        sql += ",tb1.H0309 as tb1_H0309"
        sql += ",tb1.UPDCHK as tb1_UPDCHK"
        sql += " from HENY01公 as tb1"
        ' gﾈﾝﾄﾞ is a Date and is turned into quoted text by VB's string conversion.
        ' Sql_Update_Set_01 builds the same WHERE text, so the two statements address the same
        ' row.
        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
         & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.HCD = 999"

        sql += ";"

        Sql_Select_Set = sql
    End Function

    ''' <summary>
    ''' Fills every box from the current reader row. A database null becomes "0" for numeric boxes
    ''' and an empty string for H0309. It also records the row's UPDCHK as the expected stamp, so it
    ''' must run before any save.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' The custom format adds group separators and keeps at least one digit. For example
        ' 1234567 shows as "1,234,567" and 0 shows as "0".
        H0061.Text = IIf(IsDBNull(Rd("tb1_H0061")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0063.Text = IIf(IsDBNull(Rd("tb1_H0063")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0063")), "0")
        H0064.Text = IIf(IsDBNull(Rd("tb1_H0064")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0064")), "0")
        H0065.Text = IIf(IsDBNull(Rd("tb1_H0065")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0065")), "0")
        H0066.Text = IIf(IsDBNull(Rd("tb1_H0066")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0066")), "0")

        H0071.Text = IIf(IsDBNull(Rd("tb1_H0071")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0071")), "0")
        H0072.Text = IIf(IsDBNull(Rd("tb1_H0072")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0072")), "0")
        H0073.Text = IIf(IsDBNull(Rd("tb1_H0073")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0073")), "0")
        H0074.Text = IIf(IsDBNull(Rd("tb1_H0074")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0074")), "0")
        H0075.Text = IIf(IsDBNull(Rd("tb1_H0075")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0075")), "0")

        H0081.Text = IIf(IsDBNull(Rd("tb1_H0081")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0081")), "0")
        H0082.Text = IIf(IsDBNull(Rd("tb1_H0082")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0082")), "0")
        H0083.Text = IIf(IsDBNull(Rd("tb1_H0083")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0083")), "0")
        H0084.Text = IIf(IsDBNull(Rd("tb1_H0084")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0084")), "0")
        H0085.Text = IIf(IsDBNull(Rd("tb1_H0085")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0085")), "0")

        H0141.Text = IIf(IsDBNull(Rd("tb1_H0141")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0141")), "0")
        H0142.Text = IIf(IsDBNull(Rd("tb1_H0142")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0142")), "0")
        H0143.Text = IIf(IsDBNull(Rd("tb1_H0143")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0143")), "0")
        H0144.Text = IIf(IsDBNull(Rd("tb1_H0144")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0144")), "0")
        H0145.Text = IIf(IsDBNull(Rd("tb1_H0145")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0145")), "0")

        H0121.Text = IIf(IsDBNull(Rd("tb1_H0121")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0121")), "0")
        H0122.Text = IIf(IsDBNull(Rd("tb1_H0122")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0122")), "0")
        H0123.Text = IIf(IsDBNull(Rd("tb1_H0123")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0123")), "0")
        H0124.Text = IIf(IsDBNull(Rd("tb1_H0124")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0124")), "0")
        H0125.Text = IIf(IsDBNull(Rd("tb1_H0125")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0125")), "0")

        H0171.Text = IIf(IsDBNull(Rd("tb1_H0171")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0171")), "0")
        H0172.Text = IIf(IsDBNull(Rd("tb1_H0172")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0172")), "0")
        H0173.Text = IIf(IsDBNull(Rd("tb1_H0173")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0173")), "0")
        H0174.Text = IIf(IsDBNull(Rd("tb1_H0174")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0174")), "0")
        H0175.Text = IIf(IsDBNull(Rd("tb1_H0175")) = False, String.Format("{0:###,###,###,###,##0}", Rd("tb1_H0175")), "0")

        H0309.Text = IIf(IsDBNull(Rd("tb1_H0309")) = False, Rd("tb1_H0309"), "")
        見出し.Text = cm.GetWareki(DateAdd("m", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度"

        ' Slot 0 is cleared because no save is in progress after a read.
        gupdchk(0) = ""
        gupdchk(1) = Rd("tb1_UPDCHK")
        Session("UpdChk") = gupdchk

        Gamen_Set = True
    End Function

    ''' <summary>
    ''' Validates and reformats the nine editable boxes in place. Every box is processed even after
    ''' a failure, so all bad entries are reset. Only the first failing box gets the focus and the
    ''' alert.
    ''' </summary>
    Private Function Gamen_Check() As Boolean

        Dim chkflg As Boolean = False
        Dim txtBox As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' Narrow conversion turns full-width digits and signs into half-width ones. For example
        ' "１２３４" becomes "1234", which then shows as "1,234".
        H0082.Text = StrConv(H0082.Text, VbStrConv.Narrow)
        If IsNumeric(H0082.Text) = False Then
            ' Text that does not parse is replaced by "0" and the box is flagged. A save needs a
            ' clean pass, so the user sees the zero and must confirm it by saving again.
            H0082.Text = 0
            If chkflg = False Then
                chkflg = True
                txtBox = H0082
            End If
        Else
            H0082.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H0082.Text))
        End If
        H0083.Text = StrConv(H0083.Text, VbStrConv.Narrow)
        If IsNumeric(H0083.Text) = False Then
            H0083.Text = 0
            If chkflg = False Then
                chkflg = True
                txtBox = H0083
            End If
        Else
            H0083.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H0083.Text))
        End If
        H0142.Text = StrConv(H0142.Text, VbStrConv.Narrow)
        If IsNumeric(H0142.Text) = False Then
            H0142.Text = 0
            If chkflg = False Then
                chkflg = True
                txtBox = H0142
            End If
        Else
            H0142.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H0142.Text))
        End If
        H0143.Text = StrConv(H0143.Text, VbStrConv.Narrow)
        If IsNumeric(H0143.Text) = False Then
            H0143.Text = 0
            If chkflg = False Then
                chkflg = True
                txtBox = H0143
            End If
        Else
            H0143.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H0143.Text))
        End If

        H0122.Text = StrConv(H0122.Text, VbStrConv.Narrow)
        If IsNumeric(H0122.Text) = False Then
            H0122.Text = 0
            If chkflg = False Then
                chkflg = True
                txtBox = H0122
            End If
        Else
            H0122.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H0122.Text))
        End If
        H0123.Text = StrConv(H0123.Text, VbStrConv.Narrow)
        If IsNumeric(H0123.Text) = False Then
            H0123.Text = 0
            If chkflg = False Then
                chkflg = True
                txtBox = H0123
            End If
        Else
            H0123.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H0123.Text))
        End If

        H0171.Text = StrConv(H0171.Text, VbStrConv.Narrow)
        If IsNumeric(H0171.Text) = False Then
            H0171.Text = 0
            If chkflg = False Then
                chkflg = True
                txtBox = H0171
            End If
        Else
            H0171.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H0171.Text))
        End If
        H0172.Text = StrConv(H0172.Text, VbStrConv.Narrow)
        If IsNumeric(H0172.Text) = False Then
            H0172.Text = 0
            If chkflg = False Then
                chkflg = True
                txtBox = H0172
            End If
        Else
            H0172.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H0172.Text))
        End If
        H0173.Text = StrConv(H0173.Text, VbStrConv.Narrow)
        If IsNumeric(H0173.Text) = False Then
            H0173.Text = 0
            If chkflg = False Then
                chkflg = True
                txtBox = H0173
            End If
        Else
            H0173.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H0173.Text))
        End If

        If chkflg = True Then

            Call JMsgBox("データチェック", "入力内容を確認して下さい。")
            txtBox.Focus()
            Gamen_Check = False
        Else
            Gamen_Check = True
        End If

    End Function

    ''' <summary>
    ''' Rebuilds every numeric column from the box text, read-only totals included. Decimal.Parse
    ''' accepts the group separators added by the formatting, so "1,234" is written as 1234.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Dim sql As String

        sql = ""
        'SQL文の設定
        sql = "UPDATE HENY01公 " _
         & "SET "
        sql += " H0061 =  " & Decimal.Parse(H0061.Text).ToString
        sql += ",H0063 =  " & Decimal.Parse(H0063.Text).ToString
        sql += ",H0064 =  " & Decimal.Parse(H0064.Text).ToString
        sql += ",H0065 =  " & Decimal.Parse(H0065.Text).ToString
        sql += ",H0066 =  " & Decimal.Parse(H0066.Text).ToString

        sql += ",H0071 =  " & Decimal.Parse(H0071.Text).ToString
        sql += ",H0072 =  " & Decimal.Parse(H0072.Text).ToString
        sql += ",H0073 =  " & Decimal.Parse(H0073.Text).ToString
        sql += ",H0074 =  " & Decimal.Parse(H0074.Text).ToString
        sql += ",H0075 =  " & Decimal.Parse(H0075.Text).ToString

        sql += ",H0081 =  " & Decimal.Parse(H0081.Text).ToString
        sql += ",H0082 =  " & Decimal.Parse(H0082.Text).ToString
        sql += ",H0083 =  " & Decimal.Parse(H0083.Text).ToString
        sql += ",H0084 =  " & Decimal.Parse(H0084.Text).ToString
        sql += ",H0085 =  " & Decimal.Parse(H0085.Text).ToString

        sql += ",H0141 =  " & Decimal.Parse(H0141.Text).ToString
        sql += ",H0142 =  " & Decimal.Parse(H0142.Text).ToString
        sql += ",H0143 =  " & Decimal.Parse(H0143.Text).ToString
        sql += ",H0144 =  " & Decimal.Parse(H0144.Text).ToString
        sql += ",H0145 =  " & Decimal.Parse(H0145.Text).ToString

        sql += ",H0121 =  " & Decimal.Parse(H0121.Text).ToString
        sql += ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        sql += ",H0123 =  " & Decimal.Parse(H0123.Text).ToString
        sql += ",H0124 =  " & Decimal.Parse(H0124.Text).ToString
        sql += ",H0125 =  " & Decimal.Parse(H0125.Text).ToString

        sql += ",H0171 =  " & Decimal.Parse(H0171.Text).ToString
        sql += ",H0172 =  " & Decimal.Parse(H0172.Text).ToString
        sql += ",H0173 =  " & Decimal.Parse(H0173.Text).ToString
        sql += ",H0174 =  " & Decimal.Parse(H0174.Text).ToString
        sql += ",H0175 =  " & Decimal.Parse(H0175.Text).ToString

        sql += ",H0309 = '" & cm.SanitizeSQL(H0309.Text) & "'"


        ' gupdchk(0) must already hold the new stamp. Data_Update sets it before calling this
        ' function.
        sql += ",UPDCHK = '" & gupdchk(0) & "'"

        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "  and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  HCD = 999"
        ' The optimistic check: the row is updated only if its UPDCHK still equals the value this
        ' page read.
        sql += " AND UPDCHK = '" & gupdchk(1) & "';"

        Sql_Update_Set_01 = sql
    End Function

    ''' <summary>
    ''' The save runs in this order: validate, update the row, run the three ClsKousin steps on the
    ''' same connection, re-read the row, then commit. Any exception in these steps rolls back the
    ''' whole transaction.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim db As OdbcDbIf = New OdbcDbIf()
        Dim work(8) As String

        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        If Gamen_Check() = False Then
            Exit Sub
        End If

        ' A snapshot of the stamps taken before Data_Update changes them and the session. The
        ' catch block restores it, so a failed save leaves the page expecting the same UPDCHK as
        ' before.
        Array.Copy(gupdchk, work, 9)

        Try
            db.Connect("kokuho")
            db.BeginTransaction()
            Call Data_Update(db)
            ' ClsKousin receives the open connection wrapper used by the update, so its work is
            ' part of the commit or rollback below.
            Dim wk_Kousin As New ClsKousin(db)
            wk_Kousin.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            wk_Kousin.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            wk_Kousin.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            wk_Kousin.H01公集2()
            wk_Kousin.HK31公集2()
            wk_Kousin.HK31B公集2()
            ' The re-read refreshes the boxes with the results of the ClsKousin steps. Through
            ' Gamen_Set it also stores the committed UPDCHK in gupdchk(1) and clears slot 0.
            Call Data_Set(db)
            db.CommitTransaction()
            戻るボタン.OnClientClick = ""
            Call JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()
        Catch ex As Exception
            ' Restores the expected stamp and drops the new one. The restored array is written
            ' back to the session so the next postback matches the row that is still in the
            ' database.
            Array.Copy(work, gupdchk, 9)
            gupdchk(0) = String.Empty
            Session("UpdChk") = gupdchk
            db.RollbackTransaction()
            Call JMsgBox(methodName, ex.Message)
            Dim userHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim browserInfo As String = Me.Request.Browser.Browser & Me.Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userHostAddress, browserInfo, guserid, "H01公画", methodName, ex.Source, ex.Message))

        Finally
            db.Disconnect()
        End Try

    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' The PDF name includes the fiscal year. For example a gﾈﾝﾄﾞ in 2021 opens
        ' "PDF/H010000T_2021.pdf".
        Call Window_Open("PDF/H010000T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' Response.Redirect ends the request here, so a locked page leaves without running the
        ' post-processing or writing a log entry.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU3.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty prompt means a save succeeded or the page is locked, and the locked case has
        ' already redirected. Only a page that saved data runs ClsHan.HSK画 and logs a normal exit.
        ' Otherwise the log records a cancel.
        If 戻るボタン.OnClientClick = "" Then
            Dim wHan As New ClsHan
            wHan.HSK画(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, TNM.Text, "変更申請", "入力処理　様式１(公）", "")
        Else
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, TNM.Text, "変更申請", "入力処理　様式１(公）（キャンセル）", "")
        End If

        If gmenu = "" Then
            Response.Redirect("HMENU3.aspx")
        Else
            Response.Redirect(gmenu)

        End If
    End Sub

    ''' <summary>
    ''' Registers a startup script that opens pName in a new window named by pTitle.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        Dim wkNo As New Random
        ' A random key in 0 to 99998, padded to five digits (42 gives "Key00042"). A different key
        ' for each call stops the registration from being skipped as a duplicate of an earlier
        ' script.
        Dim wkKey As Integer = wkNo.Next(99999)

        ClientScript.RegisterStartupScript(Me.GetType(),
                                               "Key" & wkKey.ToString("00000"),
                                               "<script type='text/javascript'>" &
                                                     "window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')" &
                                               "</script>")

    End Sub

    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' pMsg2 goes inside a single-quoted JavaScript string. Backslashes are doubled and line
        ' breaks and quotes are removed so that the literal stays closed.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")

        ' The key "Mess1" is fixed, so only the first message registered in a request is emitted.
        ' Later calls in the same request add nothing.
        ClientScript.RegisterClientScriptBlock(Me.GetType(),
                                               "Mess1",
                                               "<script type='text/javascript'>" &
                                                     "alert('" & pMsg1 & "\n" & pMsg2 & "'); " &
                                               "</script>")
    End Sub

End Class
