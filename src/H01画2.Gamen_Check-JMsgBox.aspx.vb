Imports Microsoft.VisualBasic
Imports System.Data.Odbc
Imports System.Math
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.IO.Compression

Partial Public Class H01画2
    Inherits System.Web.UI.Page

    '---------------------------------------------------------------------
    '機能：データチェック処理
    '引数：なし
    '戻値：True=正常、False=エラーあり
    '機能説明：
    '---------------------------------------------------------------------
    Private Function Gamen_Check() As Boolean
        ' Only the first failing box is remembered. If both H0031 and H0040 hold bad text, both
        ' are reset to "0", but focus later goes to H0031 because Errflg is already True when
        ' H0040 is checked.
        Dim Errflg As Boolean = False      '//サブルーチン内の条件によりTrueに（エラーが有った時）
        Dim objErrorControl As TextBox = Nothing ' エラー対象オブジェクト
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ''-------------------------------------------------------
        ''--- 代表者事項（年度）
        '--------------------------------------------------------
        Me.H0031.Text = StrConv(Me.H0031.Text, vbNarrow)
        ' StrConv with vbNarrow first turns full-width input into half-width, so "１２３４" becomes
        ' "1234" and passes the test. Empty or non-numeric text fails, is replaced with "0" and
        ' flags the page. Valid text is rewritten with group separators, so 1234567 becomes
        ' "1,234,567" and 0 stays "0".
        If IsNumeric(Me.H0031.Text) = False Then
            Me.H0031.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0031
            End If
        Else
            ' The format has no decimal places, so any fraction is rounded away in the displayed
            ' text, e.g. 12.4 shows as "12". Later saves store this rounded text, not the typed
            ' value.
            Me.H0031.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0031.Text))
        End If

        Me.H0038.Text = StrConv(Me.H0038.Text, vbNarrow)
        ' Same normalise, test and reformat steps as H0031. Each box below repeats them with only
        ' its own target and format string changed.
        If IsNumeric(Me.H0038.Text) = False Then
            Me.H0038.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0038
            End If
        Else
            Me.H0038.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0038.Text))
        End If

        '--- 共同保険者（者の数）
        Me.H0039.Text = StrConv(Me.H0039.Text, vbNarrow)
        ' "{0:0}" writes the number without group separators, so 1234 stays "1234".
        ' Sql_Update_Set_01 stores H0039 as quoted text, not as a parsed number, so the stored
        ' text is exactly what this line produces.
        If IsNumeric(Me.H0039.Text) = False Then
            Me.H0039.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0039
            End If
        Else
            Me.H0039.Text = String.Format("{0:0}", Decimal.Parse(Me.H0039.Text))
        End If

        '--- 準拠規約（改正内容）
        Me.H0040.Text = StrConv(Me.H0040.Text, vbNarrow)
        If IsNumeric(Me.H0040.Text) = False Then
            Me.H0040.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0040
            End If
        Else
            Me.H0040.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0040.Text))
        End If

        '--- 臨時議会（改正内容）
        Me.H0042.Text = StrConv(Me.H0042.Text, vbNarrow)
        If IsNumeric(Me.H0042.Text) = False Then
            Me.H0042.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0042
            End If
        Else
            ' H0042 also gets the plain "{0:0}" form, but unlike H0039 it is re-parsed as a number
            ' when the UPDATE is built.
            Me.H0042.Text = String.Format("{0:0}", Decimal.Parse(Me.H0042.Text))
        End If

        '--- 臨時議員（附帯する事項）
        Me.H0043.Text = StrConv(Me.H0043.Text, vbNarrow)
        If IsNumeric(Me.H0043.Text) = False Then
            Me.H0043.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0043
            End If
        Else
            Me.H0043.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0043.Text))
        End If


        '--- 定率報酬（円）
        Me.H0131.Text = StrConv(Me.H0131.Text, vbNarrow)
        ' The money boxes from here on use the grouped format, so a value typed as "50000" is
        ' shown back as "50,000".
        If IsNumeric(Me.H0131.Text) = False Then
            Me.H0131.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0131
            End If
        Else
            Me.H0131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0131.Text))
        End If

        '--- 定額報酬（円）
        Me.H0134.Text = StrConv(Me.H0134.Text, vbNarrow)
        If IsNumeric(Me.H0134.Text) = False Then
            Me.H0134.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0134
            End If
        Else
            Me.H0134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0134.Text))
        End If

        '--- 支給議員数（）
        Me.H0132.Text = StrConv(Me.H0132.Text, vbNarrow)
        If IsNumeric(Me.H0132.Text) = False Then
            Me.H0132.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0132
            End If
        Else
            ' H0132 keeps the ungrouped "{0:0}" form. Sql_Update_Set_01 writes it as quoted text,
            ' so "12" is stored, never "1,2" style grouping.
            Me.H0132.Text = String.Format("{0:0}", Decimal.Parse(Me.H0132.Text))
        End If

        '--- 活動費（円）
        Me.H0133.Text = StrConv(Me.H0133.Text, vbNarrow)
        If IsNumeric(Me.H0133.Text) = False Then
            Me.H0133.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0133
            End If
        Else
            Me.H0133.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0133.Text))
        End If

        '--- 支給議員数（）
        Me.H0136.Text = StrConv(Me.H0136.Text, vbNarrow)
        If IsNumeric(Me.H0136.Text) = False Then
            Me.H0136.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0136
            End If
        Else
            Me.H0136.Text = String.Format("{0:0}", Decimal.Parse(Me.H0136.Text))
        End If

        '--- 期末手当額（円）
        Me.H0137.Text = StrConv(Me.H0137.Text, vbNarrow)
        If IsNumeric(Me.H0137.Text) = False Then
            Me.H0137.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0137
            End If
        Else
            Me.H0137.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0137.Text))
        End If

        '--- 業務見込書（千円までの見込み）
        Me.H0160.Text = StrConv(Me.H0160.Text, vbNarrow)
        ' "{0:##0}" prints at least one digit and no separators, so 1500 becomes "1500" and 0
        ' becomes "0".
        If IsNumeric(Me.H0160.Text) = False Then
            Me.H0160.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0160
            End If
        Else
            Me.H0160.Text = String.Format("{0:##0}", Decimal.Parse(Me.H0160.Text))
        End If


        ''-------------------------------------------------------
        ''--- 五場（組合）各々の令和２年度決算額
        '--------------------------------------------------------
        '--- 議員報酬（円）
        Me.H0062.Text = StrConv(Me.H0062.Text, vbNarrow)
        If IsNumeric(Me.H0062.Text) = False Then
            Me.H0062.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0062
            End If
        Else
            Me.H0062.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0062.Text))
        End If

        '--- 改選時費用弁償額（円）
        Me.H0063.Text = StrConv(Me.H0063.Text, vbNarrow)
        If IsNumeric(Me.H0063.Text) = False Then
            Me.H0063.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0063
            End If
        Else
            Me.H0063.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0063.Text))
        End If

        '--- 定額分総額（円）
        Me.H0092.Text = StrConv(Me.H0092.Text, vbNarrow)
        If IsNumeric(Me.H0092.Text) = False Then
            Me.H0092.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0092
            End If
        Else
            Me.H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0092.Text))
        End If

        '--- 活動費額（円）
        Me.H0093.Text = StrConv(Me.H0093.Text, vbNarrow)
        If IsNumeric(Me.H0093.Text) = False Then
            Me.H0093.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0093
            End If
        Else
            Me.H0093.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0093.Text))
        End If


        ''-------------------------------------------------------
        ''--- 定額分
        '--------------------------------------------------------
        '--- 支給議員数（）
        Me.H0142.Text = StrConv(Me.H0142.Text, vbNarrow)
        ' This count box uses the grouped format rather than "{0:0}", so 1000 is shown as "1,000".
        ' Decimal.Parse still reads it back as 1000 when saving.
        If IsNumeric(Me.H0142.Text) = False Then
            Me.H0142.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0142
            End If
        Else
            Me.H0142.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0142.Text))
        End If

        '--- 定額単価（円）
        Me.H0143.Text = StrConv(Me.H0143.Text, vbNarrow)
        If IsNumeric(Me.H0143.Text) = False Then
            Me.H0143.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0143
            End If
        Else
            Me.H0143.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0143.Text))
        End If


        ''-------------------------------------------------------
        ''--- 活動費
        '--------------------------------------------------------
        '--- 上限額（円）
        Me.H0122.Text = StrConv(Me.H0122.Text, vbNarrow)
        If IsNumeric(Me.H0122.Text) = False Then
            Me.H0122.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0122
            End If
        Else
            Me.H0122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0122.Text))
        End If

        '--- 支給額（円）
        Me.H0123.Text = StrConv(Me.H0123.Text, vbNarrow)
        If IsNumeric(Me.H0123.Text) = False Then
            Me.H0123.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0123
            End If
        Else
            Me.H0123.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0123.Text))
        End If

        ''-------------------------------------------------------
        ''--- 公用負担額の算定
        '--------------------------------------------------------
        '--- 衛生費・公用負担額（円）
        Me.H0172.Text = StrConv(Me.H0172.Text, vbNarrow)
        ' The last two checks cover H0172 and H0173. Boxes not listed in this function are neither
        ' normalised nor reset here.
        If IsNumeric(Me.H0172.Text) = False Then
            Me.H0172.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0172
            End If
        Else
            Me.H0172.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0172.Text))
        End If
        '--- 一般負担額①（円）
        Me.H0173.Text = StrConv(Me.H0173.Text, vbNarrow)
        If IsNumeric(Me.H0173.Text) = False Then
            Me.H0173.Text = "0"
            If Errflg = False Then
                Errflg = True
                objErrorControl = H0173
            End If
        Else
            Me.H0173.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0173.Text))
        End If


        ' Errflg True always means objErrorControl was set in the same branch, so Focus has a
        ' target. Returning False makes 登録ボタン_Click skip the whole database step.
        If Errflg = True Then
            Call JMsgBox("データチェック", "入力内容を確認して下さい。")
            objErrorControl.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds one UPDATE statement for HENY01 from the current box texts. Every numeric box goes
    ''' through Decimal.Parse, so each must hold parseable text. Boxes that Gamen_Check did not
    ''' normalise can raise a FormatException here, which reaches the caller.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Dim rtn As String = "UPDATE HENY01 SET "

        ''-------------------------------------------------------------
        ''--- １画面
        '--------------------------------------------------------------
        ''--- 代表者事項
        rtn += " H0901 =  " + Decimal.Parse(Me.H0901.Text).ToString
        ' Decimal.Parse(...).ToString drops any group separators, so the SQL receives plain
        ' digits.
        rtn += ",H0021 =  " + Decimal.Parse(Me.H0021.Text).ToString
        rtn += ",H0022 =  " + Decimal.Parse(Me.H0022.Text).ToString

        ' H0031 and H0038 were reformatted by Gamen_Check. The default Number style reads "1,234"
        ' back as 1234, so the separators added there do not break this step.
        rtn += ",H0031 =  " + Decimal.Parse(Me.H0031.Text).ToString
        rtn += ",H0038 =  " + Decimal.Parse(Me.H0038.Text).ToString

        '--- 共同保険者
        rtn += ",H0039 = '" + cm.SanitizeSQL(Me.H0039.Text) + "'"
        rtn += ",H0040 =  " + Decimal.Parse(Me.H0040.Text).ToString

        '--- 規約（定数）
        rtn += ",H0042 =  " + Decimal.Parse(Me.H0042.Text).ToString
        rtn += ",H0043 =  " + Decimal.Parse(Me.H0043.Text).ToString
        rtn += ",H0044 =  " + Decimal.Parse(Me.H0044.Text).ToString
        rtn += ",H0101_A =  " + Decimal.Parse(Me.H0101_A.Text).ToString
        rtn += ",H0111 =  " + Decimal.Parse(Me.H0111.Text).ToString

        ''-------------------------------------------------------------
        ''--- ２画面
        '--------------------------------------------------------------
        '--- 国民健康保険団体連合会の令和２年度の決算額
        rtn += ",H0131 =  " + Decimal.Parse(Me.H0131.Text).ToString
        rtn += ",H0134 =  " + Decimal.Parse(Me.H0134.Text).ToString
        ' H0132 is one of the three columns written as quoted text through cm.SanitizeSQL. The
        ' other two are H0039 and H0309. All other columns are written as bare numbers.
        rtn += ",H0132 = '" + cm.SanitizeSQL(Me.H0132.Text) + "'"
        rtn += ",H0133 =  " + Decimal.Parse(Me.H0133.Text).ToString
        rtn += ",H0136 =  " + Decimal.Parse(Me.H0136.Text).ToString
        rtn += ",H0137 =  " + Decimal.Parse(Me.H0137.Text).ToString
        rtn += ",H0138 =  " + Decimal.Parse(Me.H0138.Text).ToString
        rtn += ",H0139 =  " + Decimal.Parse(Me.H0139.Text).ToString

        '--- 五場（組合）各々の令和２年度決算額
        rtn += ",H0051 =  " + Decimal.Parse(Me.H0051.Text).ToString
        rtn += ",H0052 =  " + Decimal.Parse(Me.H0052.Text).ToString
        rtn += ",H0053 =  " + Decimal.Parse(Me.H0053.Text).ToString
        ' H0160 holds the "##0" text from Gamen_Check, which parses directly.
        rtn += ",H0160 =  " + Decimal.Parse(Me.H0160.Text).ToString
        rtn += ",H0061 =  " + Decimal.Parse(Me.H0061.Text).ToString
        rtn += ",H0062 =  " + Decimal.Parse(Me.H0062.Text).ToString

        rtn += ",H0063 =  " + Decimal.Parse(Me.H0063.Text).ToString
        rtn += ",H0064 =  " + Decimal.Parse(Me.H0064.Text).ToString
        rtn += ",H0065 =  " + Decimal.Parse(Me.H0065.Text).ToString

        '--- 実働員数
        rtn += ",H0071 =  " + Decimal.Parse(Me.H0071.Text).ToString
        rtn += ",H0073 =  " + Decimal.Parse(Me.H0073.Text).ToString
        rtn += ",H0074 =  " + Decimal.Parse(Me.H0074.Text).ToString
        rtn += ",H0075 =  " + Decimal.Parse(Me.H0075.Text).ToString
        rtn += ",H0066 =  " + Decimal.Parse(Me.H0066.Text).ToString


        ''-------------------------------------------------------------
        ''--- ３画面
        '--------------------------------------------------------------
        '--- 定額分
        rtn += ",H0081 =  " + Decimal.Parse(Me.H0081.Text).ToString
        rtn += ",H0082 =  " + Decimal.Parse(Me.H0082.Text).ToString
        rtn += ",H0083 =  " + Decimal.Parse(Me.H0083.Text).ToString
        rtn += ",H0084 =  " + Decimal.Parse(Me.H0084.Text).ToString
        rtn += ",H0085 =  " + Decimal.Parse(Me.H0085.Text).ToString

        '--- 活動費額
        rtn += ",H0091 =  " + Decimal.Parse(Me.H0091.Text).ToString
        rtn += ",H0092 =  " + Decimal.Parse(Me.H0092.Text).ToString
        rtn += ",H0093 =  " + Decimal.Parse(Me.H0093.Text).ToString
        rtn += ",H0094 =  " + Decimal.Parse(Me.H0094.Text).ToString
        rtn += ",H0095 =  " + Decimal.Parse(Me.H0095.Text).ToString


        ''-------------------------------------------------------------
        ''--- ４画面
        '--------------------------------------------------------------
        '--- 定額分
        rtn += ",H0141 =  " + Decimal.Parse(Me.H0141.Text).ToString
        rtn += ",H0142 =  " + Decimal.Parse(Me.H0142.Text).ToString
        rtn += ",H0143 =  " + Decimal.Parse(Me.H0143.Text).ToString
        rtn += ",H0144 =  " + Decimal.Parse(Me.H0144.Text).ToString
        rtn += ",H0145 =  " + Decimal.Parse(Me.H0145.Text).ToString

        '--- 活動費
        rtn += ",H0121 =  " + Decimal.Parse(Me.H0121.Text).ToString
        rtn += ",H0122 =  " + Decimal.Parse(Me.H0122.Text).ToString
        rtn += ",H0123 =  " + Decimal.Parse(Me.H0123.Text).ToString
        rtn += ",H0124 =  " + Decimal.Parse(Me.H0124.Text).ToString
        rtn += ",H0125 =  " + Decimal.Parse(Me.H0125.Text).ToString

        '--- 国民健康保険団体連合会
        rtn += ",H0171 =  " + Decimal.Parse(Me.H0171.Text).ToString
        rtn += ",H0172 =  " + Decimal.Parse(Me.H0172.Text).ToString
        rtn += ",H0173 =  " + Decimal.Parse(Me.H0173.Text).ToString
        rtn += ",H0174 =  " + Decimal.Parse(Me.H0174.Text).ToString
        rtn += ",H0175 =  " + Decimal.Parse(Me.H0175.Text).ToString

        '--- 連合会所在地
        rtn += ",H0309 = '" + cm.SanitizeSQL(Me.H0309.Text) + "'"

        ''-------------------------------------------------------------
        ''--- 排他情報
        '--------------------------------------------------------------
        rtn += ",UPDCHK = '" + gupdchk(0) + "'" '--- 画面起動時点の更新日時
        ' The WHERE clause picks one row by year, prefecture number and insurer number. The HCD
        ' range limits the update to insurer numbers from 300 to 887 inclusive.
        rtn += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                & "  and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                & "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                & " and  HCD between 300 and 887"
        ' SET writes gupdchk(0) into UPDCHK, but the row matches only while its stored UPDCHK
        ' still equals gupdchk(1). If another session changed the row in between, the statement
        ' updates no row at all.
        rtn += " AND UPDCHK = '" + gupdchk(1) + "';" '--- 前回更新日時
        Return rtn

    End Function

    'チェックボタンクリック処理
    Protected Sub ﾁｪｯｸボタン_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ﾁｪｯｸボタン.Click

        ' Only runs Data_Check. No connection or transaction is opened here.
        Call Data_Check()

    End Sub

    '登録ボタンクリック処理
    Protected Sub 登録ボタン_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 登録ボタン.Click
        ' objDB is created before validation, but it is only connected, and therefore only
        ' disconnected in Finally, when Gamen_Check passes.
        Dim objDB As OdbcDbIf = New OdbcDbIf
        ' Copies of all three gupdchk entries are taken before the transaction starts, so the
        ' Catch block can put the page back in its pre-save state.
        Dim save_updchk() As String = New String() {String.Empty, String.Empty, String.Empty}
        Dim MBase As System.Reflection.MethodBase = System.Reflection.MethodBase.GetCurrentMethod()

        ' Gamen_Check rewrites the box texts before anything is saved. Failing boxes hold "0"
        ' after this call even though nothing is stored.
        If Gamen_Check() = True Then
            save_updchk(0) = gupdchk(0)
            save_updchk(1) = gupdchk(1)
            save_updchk(2) = gupdchk(2)
            Try

                ''--- データベース接続
                objDB.Connect("kokuho")
                ' Data_Update, the ClsKousin update and Data_Set all run inside this one
                ' transaction. Commit happens only after all three succeed, and any exception
                ' rolls back every step.
                objDB.BeginTransaction()

                ''--- 登録データのセット
                Data_Update(objDB)

                ''--- 更新 ---
                Dim objKoushin As ClsKousin = New ClsKousin(objDB)
                ' The three key values must be copied onto objKoushin before H01更2 is called, so
                ' it works on the same year, prefecture and insurer as this page.
                With objKoushin
                    .gﾈﾝﾄﾞ = Me.gﾈﾝﾄﾞ
                    .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    .H01更2(0)
                End With

                ''--- データのセット
                Data_Set(objDB)

                ''--- コミット
                objDB.CommitTransaction()

                戻るボタン.OnClientClick = ""

                ' The OnClientClick cleared just before this call is the marker that 戻るボタン_Click
                ' reads. An empty value sends it down the saved path instead of deleting the row.
                Call JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus()

            Catch ex As Exception
                ' gupdchk(0) is cleared and entries 1 and 2 are restored from the saved copies. It
                ' is then stored back into Session("UpdChk"), so the next postback starts from the
                ' values held before this failed attempt.
                gupdchk(0) = String.Empty
                gupdchk(1) = save_updchk(1)
                gupdchk(2) = save_updchk(2)
                Session("UpdChk") = gupdchk
                ' Rollback comes after the session restore and before logging, so the database and
                ' gupdchk are both back to their pre-save state when the error is recorded.
                objDB.RollbackTransaction()
                ' The client address and browser name plus version are only used to fill the error
                ' log line below.
                Dim IP As String = HttpContext.Current.Request.UserHostAddress '//接続先のＩＰアドレスを取得
                Dim AP As String = Request.Browser.Browser + Request.Browser.Version '//接続元のブラウザとバージョン

                ' The log entry is filled in this order: client IP, browser, user id, page name,
                ' method name, exception source and exception message.
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat _
                    , IP, AP, guserid _
                    , "H01画2", MBase.Name, ex.Source, ex.Message))

                ' MBase.Name gives the running method's name, 登録ボタン_Click, which becomes the alert
                ' title. Disconnect in Finally runs on both the success path and the error path.
                Call JMsgBox(MBase.Name, ex.Message)
            Finally
                ''--- ローカルトランザクションの破棄
                objDB.Disconnect()
            End Try
        End If

    End Sub

    '仕様ボタンクリック処理
    Protected Sub 仕様ボタン_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 仕様ボタン.Click

        ''------------------------------------------------------
        ''--- PDF起動
        ''------------------------------------------------------
        Call Window_Open("PDF/H010000K_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub

    '戻るボタンクリック処理
    Protected Sub 戻るボタン_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 戻るボタン.Click

        ' With pm.gLock equal to 1, the page leaves at once. Response.Redirect(url) ends the
        ' response by default, so neither the log nor the delete below runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty OnClientClick means 登録ボタン_Click saved successfully in this page's life. That
        ' path records the exit through ClsHan and a normal log entry.
        If 戻るボタン.OnClientClick = "" Then
            Dim objHan As ClsHan = New ClsHan
            objHan.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 887)
            cm.Log_Put(guserid, CStr(gﾈﾝﾄﾞ), CStr(gﾈﾝﾄﾞ), HNM.Text, "変更申請", "入力処理　様式１", "")
        Else
            ''--- 未登録データの削除
            Dim objDB As OdbcDbIf = New OdbcDbIf
            ' When the button still carries its client-side script, the HENY01 row for this year,
            ' prefecture and insurer is deleted. The delete runs only when cm.Refer2 returns 0 for
            ' FLG30 in 変更有無表.
            Dim strSQL As String = "Delete From HENY01 Where NENDO ='" & CStr(gﾈﾝﾄﾞ) & "' And TCD = " & CStr(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " And HCD = " & CStr(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & ";"
            If cm.Refer2("変更有無表", "FLG30", "NENDO ='" & CStr(gﾈﾝﾄﾞ) & "' And TCD = " & CStr(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " And HCD = " & CStr(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ), "") = 0 Then
                objDB.Connect("kokuho")
                ' Try/Finally guarantees Disconnect and Dispose even if ExecuteSql5 throws. The
                ' exception still propagates and skips the cancel log and the redirect.
                Try
                    objDB.ExecuteSql5(strSQL, -1)
                Finally
                    objDB.Disconnect()
                    objDB.Dispose()
                End Try
            End If
            ' The cancel path logs the same fields as the saved path, but marks the action with
            ' the キャンセル label.
            cm.Log_Put(guserid, CStr(gﾈﾝﾄﾞ), CStr(gﾈﾝﾄﾞ), HNM.Text, "変更申請", "入力処理　様式１（キャンセル）", "")
        End If

        ' Both exit paths return to gmenu when it is set, and otherwise fall back to HMENU1.aspx.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

    ''' <summary>
    ''' Opens pName in a new 900x750 browser window through a startup script. pName and pTitle are
    ''' placed inside single-quoted JavaScript literals exactly as passed in.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        '---------------------------------------------------------
        ' 機能：新しいウィンドウをOPEN
        '  引数：pName  = ファイル名称
        ' 戻値：なし
        '---------------------------------------------------------
        Dim myRandom As Random = New Random()
        ' RegisterStartupScript ignores a second script registered with the same type and key. The
        ' random number gives each call its own key, e.g. 42 becomes "Key00042". Next(99999)
        ' returns values from 0 to 99998.
        Dim vbKey As Integer = myRandom.Next(99999)

        ClientScript.RegisterStartupScript( _
            Me.GetType(), _
            "Key" & vbKey.ToString("00000"), _
            "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")

    End Sub

    ''' <summary>
    ''' Shows pMsg1 and pMsg2 as a two-line browser alert on the next page render. pMsg1 is inserted
    ''' into the script unchanged.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim sMsg As String

        ' pMsg2 must fit inside a single-quoted JavaScript string. Backslashes are doubled, line
        ' breaks are removed and both quote kinds are deleted, so "C:\a 'x'" becomes "C:\\a x".
        sMsg = pMsg2.Replace("\", "\\") _
                    .Replace(vbCr, "") _
                    .Replace(vbLf, "") _
                    .Replace("'", "") _
                    .Replace("""", "")

        ' The key "Mess1" is fixed, so within one request only the first JMsgBox call registers a
        ' script. Any later call in that request is ignored.
        Call ClientScript.RegisterClientScriptBlock( _
               Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & sMsg & "'); </script>")
    End Sub

End Class
