' Shows and edits one row of table HENY08002公 as formatted amount text boxes. The row is picked by
' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and a fixed HCD of 999. Page_Load copies the session's Param_Struct into
' page fields on every request, and on first display loads the row through Data_Set,
' Sql_Select_Set and Gamen_Set. Saving runs Gamen_Check, then one transaction that does
' Data_Update, five ClsKousin steps and a reload, guarded by the UPDCHK stamp kept in
' Session("UpdChk"). The back button logs whether data was registered and redirects to the menu.
Imports System.Data.Odbc
Imports System.Web.UI.WebControls


Public Class H07B公画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These fields hold no state between requests; Page_Load refills them from pm each time, so
    ''' any handler can read them.
    ''' </summary>
    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    '
    Dim gmenu As String
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    '
    Dim gchkkey As String
    ''' <summary>
    ''' Optimistic-lock stamps: index 0 is the new UPDCHK value being written, index 1 the value
    ''' last read from the row; only these two of the nine slots are used here. The array survives
    ''' postbacks only through Session("UpdChk").
    ''' </summary>
    Dim gupdchk As String() = New String() {"", "", "", "", "", "", "", "", ""}
    '
    Dim cm As New ClsCommon
    Dim pm As ClsCommon.Param_Struct

    ''' <summary>
    ''' Runs before every click handler, so the fields above are always filled when 登録ボタン_Click or
    ''' 戻るボタン_Click reads them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Session("Param") Is Nothing Then
            ' Response.Redirect(url) ends the response, so the pm reads below are not reached
            ' without a session.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            'パラメータの取得
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        '
        guserid = pm.guserid
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        gdiv = pm.gdiv
        ' メニュー引数
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3
        '表示中のデータを判別するキー(更新時使用)
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")
        '
        If Session("UpdChk") IsNot Nothing Then
            ' Replaces the blank default with the stamps saved by the last Gamen_Set or
            ' Data_Update, so an update in this request compares against the value actually read.
            gupdchk = CType(Session("UpdChk"), String())
        End If
        '
        '画面初期値設定
        If Not IsPostBack Then
            '
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' 処理年月のロックチェック
            If pm.gLock = 1 Then
                ' 更新系処理禁止 
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If
            '
            'デバッグ用
            NENDO.Visible = False
            '
            '常に表示
            H5244.ReadOnly = True
            ' ASP.NET ignores posted text for ReadOnly TextBoxes, so these four keep what
            ' Gamen_Set wrote; Gamen_Check skips them, yet Sql_Update_Set_01 still writes them
            ' back.
            H5214.ReadOnly = True
            H5303.ReadOnly = True
            H5313.ReadOnly = True

            HCD.Visible = False
            '
            H5241.Attributes.Add("onfocus", "this.select();")
            H5252.Attributes.Add("onfocus", "this.select();")
            H5244.Attributes.Add("onfocus", "this.select();")
            H5211.Attributes.Add("onfocus", "this.select();")
            H5272.Attributes.Add("onfocus", "this.select();")
            H5214.Attributes.Add("onfocus", "this.select();")
            H5301.Attributes.Add("onfocus", "this.select();")
            H5302.Attributes.Add("onfocus", "this.select();")
            H5303.Attributes.Add("onfocus", "this.select();")
            H5311.Attributes.Add("onfocus", "this.select();")
            H5312.Attributes.Add("onfocus", "this.select();")
            H5313.Attributes.Add("onfocus", "this.select();")
            H5331.Attributes.Add("onfocus", "this.select();")

            '
            '初期表示
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険　療養給付費等負担金対象費用額内訳表"
            '
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' Two-digit form, e.g. 5 becomes "05"; the same text is placed unquoted into the
            ' 都道府県ﾏｽﾀ lookup condition.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            '
            ' 画面表示
            '
            Data_Set()

            ' Late-bound scan of the page's top-level controls and their direct children, giving
            ' focus to a visible, editable TextBox.
            For Each ctl As Object In Me.Page.Controls
                For Each c As Object In ctl.Controls
                    If c.GetType().ToString = "System.Web.UI.WebControls.TextBox" Then
                        If c.Visible = True And c.ReadOnly = False Then
                            c.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next

        End If
    End Sub

    ''' <summary>
    ''' Standalone load: opens its own "kokuho" connection, fills the screen from the first row if
    ''' any, and reports errors by alert, returning False instead of throwing.
    ''' </summary>
    Private Function Data_Set() As Boolean

        Dim Rd As OdbcDataReader = Nothing
        Dim SQLcmd As String = ""
        Dim OdbcDb As New OdbcDbIf
        Dim rtn As Boolean = False

        ' The SQL is built before the Try, so a failure here is not caught by this method.
        SQLcmd = Sql_Select_Set()

        Try

            '接続文字列をコールすれば、中に入っている情報がコネクションオブジェクトに渡り接続されます
            OdbcDb.Connect("kokuho")
            '読込実行する場合
            Rd = OdbcDb.ExecuteSql2(SQLcmd, -1)

            ' With no matching row the boxes keep their markup values and gupdchk is left
            ' unchanged.
            If (Rd.HasRows) Then
                Rd.Read()
                Gamen_Set(Rd)
            End If

            ' The connection is closed before the reader is disposed; the Catch repeats both steps
            ' for the failure path.
            OdbcDb.Disconnect()
            Rd.Dispose()

            rtn = True

        Catch ex As Exception
            If Rd IsNot Nothing Then Rd.Dispose()
            OdbcDb.Disconnect()
            JMsgBox("Data_Set", ex.Message)

        End Try

        Return rtn

    End Function

    ''' <summary>
    ''' Transactional load used after an update: it reads through the caller's connection, so it
    ''' sees the uncommitted row, and never opens or closes it.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        Dim Rd As OdbcDataReader = Nothing
        Dim SQLcmd As String = ""
        Dim rtn As Boolean = False

        Dim s_meth As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        SQLcmd = Sql_Select_Set()

        Try

            Rd = db.ExecuteSql2(SQLcmd, -1)

            If (Rd.HasRows) Then
                Rd.Read()
                Gamen_Set(Rd)
            End If

            Rd.Dispose()

            rtn = True

        Catch ex As Exception
            If Rd IsNot Nothing Then Rd.Dispose()
            Dim ip As String = Web.HttpContext.Current.Request.UserHostAddress
            Dim browser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ip, browser, guserid, "H07B公画", s_meth, ex.Source, ex.Message))

            ' Rethrown after logging so 登録ボタン_Click rolls back the whole registration.
            Throw ex

        End Try

        Return rtn

    End Function

    ''' <summary>
    ''' Writes the screen values with an UPDCHK compare, and returns False on any error after
    ''' logging and alerting; the caller then throws to roll back.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        Dim SQLcmd As String = ""
        Dim rtn As Boolean = False
        Dim cnt As Integer = 0
        Dim s_meth As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ' gupdchk(0) becomes "yyyy/MM/dd HH:mm:ss" plus three millisecond digits (22 characters);
        ' Substring(0, 20) keeps the first millisecond digit, so 457 ms leaves "…:ss4".
        Dim dt As Date = DateTime.Now
        ' 一応、ミリ秒まで取得するが、jvogd1tmblで保持しているのは秒までなので
        ' 実際に持つ値は秒単位となる。（SQL Server側も秒単位なので同じと考えられる 2017/08/16）
        gupdchk(0) = dt.ToString("yyyy/MM/dd HH:mm:ss") & dt.Millisecond.ToString("000")
        ' 20170912
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        '
        Try

            '
            ' データ更新
            SQLcmd = Sql_Update_Set_01()
            ' The row count decides the lock check: zero rows means UPDCHK no longer equals
            ' gupdchk(1), so another update came first.
            cnt = db.ExecuteSql5(SQLcmd, -1)

            If (cnt = 0) Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If


            ' The new stamp becomes the expected one, so a second save in this session matches the
            ' row just written.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            rtn = True

        Catch ex As Exception
            Dim ip As String = Web.HttpContext.Current.Request.UserHostAddress
            Dim browser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ip, browser, guserid, "H07B公画", s_meth, ex.Source, ex.Message))
            ' Because JMsgBox uses a fixed script key, this alert is the one shown; the caller's
            ' later "更新に失敗しました。" alert is dropped.
            JMsgBox(s_meth, ex.Message)

        End Try

        Return rtn

    End Function

    ''' <summary>
    ''' Select for the single row shown; tb1_ aliases are the names Gamen_Set reads.
    ''' </summary>
    Private Function Sql_Select_Set() As String


        Dim SQLcmd As String = ""

        '
        SQLcmd = "select "
        SQLcmd += " tb1.NENDO as tb1_NENDO"
        SQLcmd += ",tb1.TCD as tb1_TCD"
        SQLcmd += ",tb1.HCD as tb1_HCD"
        SQLcmd += ",tb1.H5211 as tb1_H5211"
        SQLcmd += ",tb1.H5241 as tb1_H5241"
        SQLcmd += ",tb1.H5272 as tb1_H5272"
        SQLcmd += ",tb1.H5301 as tb1_H5301"
        SQLcmd += ",tb1.H5311 as tb1_H5311"
        SQLcmd += ",tb1.H5252 as tb1_H5252"
        SQLcmd += ",tb1.H5302 as tb1_H5302"
        SQLcmd += ",tb1.H5312 as tb1_H5312"
        SQLcmd += ",tb1.H5244 as tb1_H5244"
        SQLcmd += ",tb1.H5214 as tb1_H5214"
        SQLcmd += ",tb1.H5303 as tb1_H5303"
        SQLcmd += ",tb1.H5313 as tb1_H5313"
        SQLcmd += ",tb1.H5331 as tb1_H5331"
        SQLcmd += ",tb1.UPDCHK as tb1_UPDCHK"
        '
        SQLcmd += " from HENY08002公 as tb1"
        ' gﾈﾝﾄﾞ is inserted through Visual Basic's implicit Date-to-String conversion, and HCD is
        ' fixed at 999 rather than taken from gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.
        SQLcmd += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
                      " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() &
                      " and  tb1.HCD = 999"

        SQLcmd += ";"

        Return SQLcmd

    End Function

    ''' <summary>
    ''' Expects the reader already positioned on a row.
    ''' </summary>
    Private Function Gamen_Set(Rd As OdbcDataReader) As Boolean
        ' NULL shows as "0"; other values get group separators, e.g. 1234567 shows as "1,234,567"
        ' and 0 as "0" thanks to the trailing 0 placeholder.
        H5241.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5241")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5241")), "0"))
        H5252.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5252")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5252")), "0"))
        H5244.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5244")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5244")), "0"))
        H5211.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5211")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5211")), "0"))
        H5272.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5272")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5272")), "0"))
        H5214.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5214")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5214")), "0"))
        H5301.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5301")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5301")), "0"))
        H5302.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5302")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5302")), "0"))
        H5303.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5303")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5303")), "0"))
        H5311.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5311")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5311")), "0"))
        H5312.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5312")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5312")), "0"))
        H5313.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5313")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5313")), "0"))
        H5331.Text = CStr(IIf(Not IsDBNull(Rd("tb1_H5331")), String.Format("{0:###,###,###,###,##0}", Rd("tb1_H5331")), "0"))
        '
        Text003.Text = "(" & cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度単年度分)"
        '
        Text004.Text = "(" & cm.GetWarekiR(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度精算額･調整金額)"
        '
        Text001.Text = "(" & cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度単年度分)"
        '
        Text002.Text = "(" & cm.GetWarekiR(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度精算額･調整金額)"
        '
        Text007.Text = "(" & cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度単年度分)"
        '
        Text005.Text = "(" & cm.GetWarekiR(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度精算額･調整金額)"
        '
        Text008.Text = "(" & cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度単年度分)"
        '
        Text006.Text = "(" & cm.GetWarekiR(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度精算額･調整金額)"
        '
        Text009.Text = "(" & cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度単年度分)"



        '
        gupdchk(0) = ""
        ' Records the row's current stamp as the expected value and clears the pending one, then
        ' saves both so the next postback's Data_Update compares against this read.
        gupdchk(1) = CStr(Rd("tb1_UPDCHK"))
        Session("UpdChk") = gupdchk
        Return True
    End Function

    ''' <summary>
    ''' Validates and normalises the nine editable boxes in place; returns False, with an alert and
    ''' focus on the first bad box, if any entry is not numeric.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)
        Gamen_Check = False
        Dim flg As Boolean = False
        Dim obj As TextBox = Nothing
        '
        'トリム処理
        H5241.Text = StrConv(H5241.Text, VbStrConv.Narrow)    '全角を半角に変換
        ' Each box follows the same steps: narrow full-width characters, then either reset to "0"
        ' and remember the first failing box, or reformat with separators. For example, "１２３４"
        ' narrows to "1234" and becomes "1,234"; an empty box fails and becomes "0".
        If Not IsNumeric(H5241.Text) Then
            H5241.Text = "0"
            If Not flg Then
                flg = True
                obj = H5241
            End If
        Else
            ' Reformatting here means Sql_Update_Set_01 later parses text that has already passed
            ' TryParse.
            H5241.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H5241.Text))
        End If
        H5252.Text = StrConv(H5252.Text, VbStrConv.Narrow)    '全角を半角に変換
        If Not IsNumeric(H5252.Text) Then
            H5252.Text = "0"
            If Not flg Then
                flg = True
                obj = H5252
            End If
        Else
            H5252.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H5252.Text))
        End If

        H5211.Text = StrConv(H5211.Text, VbStrConv.Narrow)    '全角を半角に変換
        If Not IsNumeric(H5211.Text) Then
            H5211.Text = "0"
            If Not flg Then
                flg = True
                obj = H5211
            End If
        Else
            H5211.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H5211.Text))
        End If
        H5272.Text = StrConv(H5272.Text, VbStrConv.Narrow)    '全角を半角に変換
        If Not IsNumeric(H5272.Text) Then
            H5272.Text = "0"
            If Not flg Then
                flg = True
                obj = H5272
            End If
        Else
            H5272.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H5272.Text))
        End If
        H5301.Text = StrConv(H5301.Text, VbStrConv.Narrow)    '全角を半角に変換
        If Not IsNumeric(H5301.Text) Then
            H5301.Text = "0"
            If Not flg Then
                flg = True
                obj = H5301
            End If
        Else
            H5301.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H5301.Text))
        End If
        H5302.Text = StrConv(H5302.Text, VbStrConv.Narrow)    '全角を半角に変換
        If Not IsNumeric(H5302.Text) Then
            H5302.Text = "0"
            If Not flg Then
                flg = True
                obj = H5302
            End If
        Else
            H5302.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H5302.Text))
        End If

        H5311.Text = StrConv(H5311.Text, VbStrConv.Narrow)    '全角を半角に変換
        If Not IsNumeric(H5311.Text) Then
            H5311.Text = "0"
            If Not flg Then
                flg = True
                obj = H5311
            End If
        Else
            H5311.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H5311.Text))
        End If

        H5312.Text = StrConv(H5312.Text, VbStrConv.Narrow)    '全角を半角に変換
        If Not IsNumeric(H5312.Text) Then
            H5312.Text = "0"
            If Not flg Then
                flg = True
                obj = H5312
            End If
        Else
            H5312.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H5312.Text))
        End If

        H5331.Text = StrConv(H5331.Text, VbStrConv.Narrow)    '全角を半角に変換
        If Not IsNumeric(H5331.Text) Then
            H5331.Text = "0"
            If Not flg Then
                flg = True
                obj = H5331
            End If
        Else
            H5331.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H5331.Text))
        End If

        '
        'チェック処理

        '未入力時には数値０を入れる
        If flg Then
            ' Every failing box has already been reset to "0", so the user sees zeros where the
            ' bad entries were.
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' obj is set together with flg, so it is never Nothing here.
            obj.Focus()
            Exit Function
        End If

        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the update from the screen text: each formatted amount such as "1,234" is parsed
    ''' back to 1234. The WHERE clause matches Sql_Select_Set plus the UPDCHK compare.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        '
        Dim SQLcmd As String = ""

        SQLcmd = "UPDATE HENY08002公 SET "
        SQLcmd += " H5241 =  " & Decimal.Parse(H5241.Text).ToString()
        SQLcmd += ",H5252 =  " & Decimal.Parse(H5252.Text).ToString()
        ' The read-only boxes are included, so their loaded values are written back unchanged.
        SQLcmd += ",H5244 =  " & Decimal.Parse(H5244.Text).ToString()
        SQLcmd += ",H5211 =  " & Decimal.Parse(H5211.Text).ToString()
        SQLcmd += ",H5272 =  " & Decimal.Parse(H5272.Text).ToString()
        SQLcmd += ",H5214 =  " & Decimal.Parse(H5214.Text).ToString()
        SQLcmd += ",H5301 =  " & Decimal.Parse(H5301.Text).ToString()
        SQLcmd += ",H5302 =  " & Decimal.Parse(H5302.Text).ToString()
        SQLcmd += ",H5303 =  " & Decimal.Parse(H5303.Text).ToString()
        SQLcmd += ",H5311 =  " & Decimal.Parse(H5311.Text).ToString()
        SQLcmd += ",H5312 =  " & Decimal.Parse(H5312.Text).ToString()
        SQLcmd += ",H5313 =  " & Decimal.Parse(H5313.Text).ToString()
        SQLcmd += ",H5331 =  " & Decimal.Parse(H5331.Text).ToString()
        '
        SQLcmd += ",UPDCHK = '" & gupdchk(0) & "'"
        SQLcmd += "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " &
                      " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() &
                        " and  HCD = 999"
        ' Compares against the last-read stamp in gupdchk(1); a mismatch updates zero rows, which
        ' Data_Update treats as a concurrent change.
        SQLcmd += " AND UPDCHK = '" & gupdchk(1) & "'"
        SQLcmd += ";"

        Return (SQLcmd)

    End Function

    ''' <summary>
    ''' Save flow: validate, then in one transaction update the row, run the ClsKousin steps, and
    ''' reload the screen. It commits only if all of these succeed.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        ' DB更新
        Dim db As New OdbcDbIf
        ' Upper bound 8 gives nine slots, matching gupdchk for the full Array.Copy.
        Dim updchk_back(8) As String
        '
        Dim s_meth As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        '
        ' 入力チェック
        If Not Gamen_Check() Then
            ' Validation failure leaves the database and stamps untouched.
            Return
        End If
        '
        '更新日付の保持
        Array.Copy(gupdchk, updchk_back, 9)
        '
        Try
            ' Connect is inside the Try, so a connection failure also takes the rollback and
            ' logging path.
            db.Connect("kokuho")

            ' トランザクション開始
            db.BeginTransaction()

            ' 更新処理実行
            If Not Data_Update(db) Then
                ' Data_Update has already logged and alerted, so this exception mainly forces the
                ' rollback.
                Throw New Exception("更新に失敗しました。")
            End If


            ' エラー処理内でエラーにならなければ、登録完了
            Dim kousin As New ClsKousin(db) With {
                .gﾈﾝﾄﾞ = gﾈﾝﾄﾞ,
                .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ,
                .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            }
            ' These five calls run in this order on the same connection and transaction, using the
            ' keys set above; any exception among them rolls back the row update too.
            kousin.H07B公集2()
            kousin.H11公集2()
            kousin.H01公集2()
            kousin.HK31公集2()
            kousin.HK31B公集2()

            ' Re-reading inside the transaction refreshes the boxes and resets gupdchk(1) to the
            ' stamp just written.
            Call Data_Set(db)

            ' トランザクション終了
            db.CommitTransaction()
            戻るボタン.OnClientClick = ""

            '
            '完了メッセージ
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()

            ' The Finally block still runs, closing the connection after commit.
            Exit Sub

        Catch ex As Exception
            '
            '更新日付を戻す
            Array.Copy(updchk_back, gupdchk, 9)
            ' Restores the pre-save stamps and clears the pending one, so the next attempt
            ' compares against the last successfully read UPDCHK.
            gupdchk(0) = String.Empty
            Session("UpdChk") = gupdchk

            ' トランザクション終了
            db.RollbackTransaction()
            Dim ip As String = Web.HttpContext.Current.Request.UserHostAddress
            Dim browser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ip, browser, guserid, "H07B公画", s_meth, ex.Source, ex.Message))
            JMsgBox(s_meth, ex.Message)

        Finally
            ' Runs on every path, including the early Exit Sub.
            db.Disconnect()

        End Try
    End Sub

    ''' <summary>
    ''' Opens the spec PDF for the fiscal year of gﾈﾝﾄﾞ, e.g. PDF/H070B00T_ followed by the
    ''' four-digit year.
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        '
        Window_Open("PDF/H070B00T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub
    ''' <summary>
    ''' When gLock is 1 it redirects at once with no log. Otherwise an empty OnClientClick, which is
    ''' kept in ViewState and cleared only by a successful save, marks the session as registered.
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' 処理年月のロックチェック
        If pm.gLock = 1 Then
            ' トップメニューへ遷移
            If gmenu = "" Then
                Response.Redirect("HMENU3.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If
        '
        '入力終了推移　変更申請時のみ
        If 戻るボタン.OnClientClick = "" Then
            'メニューVerのみチェック機能
            Dim hc As ClsHan = New ClsHan
            ' Runs only on the registered path, before the log entry.
            hc.HSK画(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, TNM.Text, "変更申請", "入力処理　様式７－Ｂ（公）", "")
        Else
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, TNM.Text, "変更申請", "入力処理　様式７－Ｂ（公）（キャンセル）", "")
        End If
        '
        If gmenu = "" Then
            Response.Redirect("HMENU3.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub
    '
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        'ウィンドウ・オープン
        Dim oRandom As New Random
        ' Random.Next(99999) gives 0–99998, shown as five digits; the varying key lets several
        ' windows in one request register separate startup scripts.
        Dim ikey As Integer = oRandom.Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & ikey.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle &
                                           "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub
    ''' <summary>
    ''' Shows an alert on the next render; only the first call per request appears, because the
    ''' script key "Mess1" is fixed.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        'スクリプトメッセージ
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' Backslashes are doubled and quotes and line breaks are removed from pMsg2 so it fits
        ' inside the single-quoted JavaScript string.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub
End Class
