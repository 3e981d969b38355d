' Reads one keyed record from HENY09F41, left-joined with HENY09F42, into the page. It writes that
' record back with two updates that must each affect a row, and runs a check that marks 36
' consecutive days of labels with ERR or CHK. Data_Set and Data_Update each have two forms: one
' opens and closes its own "kokuho" connection and reports failures through JMsgBox, while the
' other works on a caller-supplied OdbcDbIf, logs the error and rethrows. The update stamp in
' gupdchk(0) is built from the current time before any SQL runs, and is copied into slots 1 and 2
' and into session state only after both updates succeed.
Imports System.Data.Odbc
Imports System.Web.UI.WebControls
Imports SELNETIX.ClsCommon
Partial Public Class H084F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Copied into ClsCheck before the checks run; the queries in this class do not read it.
    ''' </summary>
    Private gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Passed to ClsCheck along with the key fields; the select and update paths here do not use
    ''' it.
    ''' </summary>
    Private gdiv As Integer
    Private gikbn1 As Integer
    Private gikbn2 As Integer           'ﾒﾆｭｰ表示制御
    Private gikbn3 As Integer           'ﾒﾆｭｰ表示制御
    Private gskbn1 As String        'ﾒﾆｭｰ表示制御(支部名)
    Private gskbn2 As String        'ﾒﾆｭｰ表示制御(支部名)
    Private gskbn3 As String        'ﾒﾆｭｰ表示制御(支部名)
    Private gchkkey As String      '排他制御用キー(年度＋月＋都道府県コード＋保険者コード)
    '' スーパークラスのインスタンス

#Region "データ取得処理"
    ''' <summary>
    ''' データ表示
    ''' </summary>
    Private Function Data_Set() As Boolean

        ' Starts as Nothing so the Catch can tell whether ExecuteSql2 returned a reader before
        ' disposing it.
        Dim dbReader As OdbcDataReader = Nothing

        Dim strSQL As String = ""

        Dim cn As New OdbcDbIf
        Data_Set = False
        strSQL = Sql_Select_Set()
        Try
            cn.Connect("kokuho")
            dbReader = cn.ExecuteSql2(strSQL)
            ' Zero matching rows leaves the page unfilled, yet the method still returns True
            ' because no exception occurred.
            If dbReader.HasRows = True Then
                Do While dbReader.Read()

                    '' データセット
                    Gamen_Set(dbReader)

                Loop
            End If
            cn.Disconnect()
            dbReader.Dispose()
            Data_Set = True

        Catch ex As Exception
            ' Connect, the query and the row loop all sit inside one Try, so any failure disposes
            ' the reader if one exists, disconnects, shows the message and returns False.
            If dbReader IsNot Nothing Then dbReader.Dispose()
            cn.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try

        Return Data_Set
    End Function
    ''' <summary>
    ''' Runs on a connection the caller already opened and leaves connecting and disconnecting to
    ''' it; a failure is logged and rethrown, so this form never returns False.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        Dim dbReader As OdbcDataReader = Nothing

        Dim strSQL As String = ""

        ' GetCurrentMethod gives "Data_Set", which goes into the error log line.
        Dim Method As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        Data_Set = False
        strSQL = Sql_Select_Set()
        Try
            dbReader = db.ExecuteSql2(strSQL)
            If dbReader.HasRows = True Then
                Do While dbReader.Read()

                    '' データセット
                    Gamen_Set(dbReader)

                Loop
            End If
            dbReader.Dispose()
            Data_Set = True
        Catch ex As Exception
            ' エラーログ出力
            Dim strIpAdd As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim strBrowser As String = Request.Browser.Browser & Request.Browser.Version
            ' The log line combines client address, browser name and version, user id, page name,
            ' method name, exception source and message through cm.ErrorLogMessageFormat.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strIpAdd, strBrowser, guserid, "H084F画", Method, ex.Source, ex.Message))
            If dbReader IsNot Nothing Then dbReader.Dispose()
            ' Rethrown after the reader is disposed, leaving the connection for the caller to
            ' close.
            Throw ex
        End Try

        Return Data_Set
    End Function
#End Region

#Region "更新処理"
    ''' <summary>
    ''' Opens its own connection and wraps both table updates in one transaction, returning True
    ''' only after commit; any failure rolls back, disconnects, shows a message and returns False.
    ''' </summary>
    Private Function Data_Update() As Boolean
        Dim strSQL As String = ""

        Dim cn As New OdbcDbIf
        Dim blnConect As Boolean = False

        Data_Update = False

        ' The stamp is built before the Try, so gupdchk(0) holds the new value even when the
        ' update later fails; slots 1 and 2 change only on success.
        Dim dtToday As DateTime = DateTime.Now()
        ' "yyyy/MM/dd HH:mm:ss" is always 19 characters and Millisecond adds three zero-padded
        ' digits, so the string has 22 characters. Substring(0, 20) never throws and keeps only
        ' the tenths digit of the millisecond value.
        gupdchk(0) = dtToday.ToString("yyyy/MM/dd HH:mm:ss") & dtToday.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try
            cn.Connect("kokuho")

            ' Set only after Connect returns, so a failed connect skips rollback and disconnect in
            ' the Catch.
            blnConect = True
            cn.BeginTransaction()
            strSQL = Sql_Update_Set_01()
            ' An affected-row count of zero is treated as another user having processed the
            ' record. Example: if the first update matches one row and the second matches none,
            ' the exception rolls back the first update as well.
            If cn.ExecuteSql5(strSQL) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            strSQL = Sql_Update_Set_02()
            If cn.ExecuteSql5(strSQL) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            cn.CommitTransaction()
            cn.Disconnect()
            ' Reached only after commit, so a failed attempt never copies the new stamp into slots
            ' 1 and 2 or into Session("UpdChk").
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True
        Catch ex As Exception
            If blnConect = True Then
                cn.RollbackTransaction()
                cn.Disconnect()
            End If
            JMsgBox("Data_Updatet", ex.Message)
        End Try

        Return Data_Update
    End Function
    ''' <summary>
    ''' Runs both updates on the caller's connection without beginning or committing a transaction,
    ''' leaving commit and rollback to the caller. On failure it logs and rethrows instead of
    ''' returning False.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim strSQL As String = ""
        Data_Update = False

        Dim Method As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Dim dtToday As DateTime = DateTime.Now()
        ' Same 20-character stamp as the other form: with Millisecond 987 the appended "987" is
        ' cut to "9".
        gupdchk(0) = dtToday.ToString("yyyy/MM/dd HH:mm:ss") & dtToday.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try

            strSQL = Sql_Update_Set_01()
            If db.ExecuteSql5(strSQL) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            strSQL = Sql_Update_Set_02()
            If db.ExecuteSql5(strSQL) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True
        Catch ex As Exception
            ' エラーログ出力
            Dim strIpAdd As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim strBrowser As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strIpAdd, strBrowser, guserid, "H084F画", Method, ex.Source, ex.Message))
            Throw ex
        End Try
    End Function
#End Region

#Region "チェック処理"
    ''' <summary>
    ''' Returns True when the check ran without an exception, not when the data passed. Day marks
    ''' and the print window appear in either case.
    ''' </summary>
    Private Function Data_Check() As Boolean

        Data_Check = False
        Dim Chkobj As New ClsCheck
        ' Open runs before the Try, so an exception from it reaches the caller directly instead of
        ' being shown through JMsgBox, and Close is then not called.
        Chkobj.Open()
        Chkobj.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        Chkobj.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        Chkobj.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        Chkobj.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        Chkobj.gdiv = gdiv
        Try

            '====================
            '初期化
            '====================
            H1010MK.Text = ""
            ' All 72 marker labels, two per day for 36 days, are blanked first because the loops
            ' below only ever set text. Without this, a day flagged in an earlier check would stay
            ' flagged.
            H1020MK.Text = ""
            H1030MK.Text = ""
            H1040MK.Text = ""
            H1050MK.Text = ""
            H1060MK.Text = ""
            H1070MK.Text = ""
            H1080MK.Text = ""
            H1090MK.Text = ""
            H1011MK.Text = ""
            H1021MK.Text = ""
            H1031MK.Text = ""
            H1041MK.Text = ""
            H1051MK.Text = ""
            H1061MK.Text = ""
            H1071MK.Text = ""
            H1081MK.Text = ""
            H1091MK.Text = ""

            H2010MK.Text = ""
            H2020MK.Text = ""
            H2030MK.Text = ""
            H2040MK.Text = ""
            H2050MK.Text = ""
            H2060MK.Text = ""
            H2070MK.Text = ""
            H2080MK.Text = ""
            H2090MK.Text = ""
            H2011MK.Text = ""
            H2021MK.Text = ""
            H2031MK.Text = ""
            H2041MK.Text = ""
            H2051MK.Text = ""
            H2061MK.Text = ""
            H2071MK.Text = ""
            H2081MK.Text = ""
            H2091MK.Text = ""

            H3010MK.Text = ""
            H3020MK.Text = ""
            H3030MK.Text = ""
            H3040MK.Text = ""
            H3050MK.Text = ""
            H3060MK.Text = ""
            H3070MK.Text = ""
            H3080MK.Text = ""
            H3090MK.Text = ""
            H3011MK.Text = ""
            H3021MK.Text = ""
            H3031MK.Text = ""
            H3041MK.Text = ""
            H3051MK.Text = ""
            H3061MK.Text = ""
            H3071MK.Text = ""
            H3081MK.Text = ""
            H3091MK.Text = ""

            H4010MK.Text = ""
            H4020MK.Text = ""
            H4030MK.Text = ""
            H4040MK.Text = ""
            H4050MK.Text = ""
            H4060MK.Text = ""
            H4070MK.Text = ""
            H4080MK.Text = ""
            H4090MK.Text = ""
            H4011MK.Text = ""
            H4021MK.Text = ""
            H4031MK.Text = ""
            H4041MK.Text = ""
            H4051MK.Text = ""
            H4061MK.Text = ""
            H4071MK.Text = ""
            H4081MK.Text = ""
            H4091MK.Text = ""

            Dim wkdate0 As Date
            Dim wkdate1 As Date
            Dim idx0 As Integer = 0
            Chkobj.HJERR削()
            Chkobj.HJERRW削()
            Chkobj.H084FCHK(0)
            Chkobj.HJERR作(1)
            ' gﾈﾝﾄﾞ is converted to a Date; day 1 is the day after it, so the loop covers the 36
            ' days following that date.
            wkdate0 = gﾈﾝﾄﾞ
            For i As Integer = 1 To 36
                wkdate1 = DateAdd("d", i, wkdate0)
                ' wkdate1 is turned into text by string concatenation, so the TUKI literal follows
                ' the current culture's Date-to-string conversion.
                If Chkobj.Exist(1, "EH84F01", "HJERR", "ERRCD",
                               "正誤 = '×' And TUKI ='" & wkdate1 & "'") = True Then

                    ' Day i maps to group (i-1)\9+1 and position (i-1) Mod 9+1. Example: i=14
                    ' gives group 2, position 5, so H2050MK and H2051MK.
                    Select Case i
                        Case 1
                            H1010MK.Text = "ERR"
                            H1011MK.Text = "ERR"
                        Case 2
                            H1020MK.Text = "ERR"
                            H1021MK.Text = "ERR"
                        Case 3
                            H1030MK.Text = "ERR"
                            H1031MK.Text = "ERR"
                        Case 4
                            H1040MK.Text = "ERR"
                            H1041MK.Text = "ERR"
                        Case 5
                            H1050MK.Text = "ERR"
                            H1051MK.Text = "ERR"
                        Case 6
                            H1060MK.Text = "ERR"
                            H1061MK.Text = "ERR"
                        Case 7
                            H1070MK.Text = "ERR"
                            H1071MK.Text = "ERR"
                        Case 8
                            H1080MK.Text = "ERR"
                            H1081MK.Text = "ERR"
                        Case 9
                            H1090MK.Text = "ERR"
                            H1091MK.Text = "ERR"

                        Case 10
                            H2010MK.Text = "ERR"
                            H2011MK.Text = "ERR"
                        Case 11
                            H2020MK.Text = "ERR"
                            H2021MK.Text = "ERR"
                        Case 12
                            H2030MK.Text = "ERR"
                            H2031MK.Text = "ERR"
                        Case 13
                            H2040MK.Text = "ERR"
                            H2041MK.Text = "ERR"
                        Case 14
                            H2050MK.Text = "ERR"
                            H2051MK.Text = "ERR"
                        Case 15
                            H2060MK.Text = "ERR"
                            H2061MK.Text = "ERR"
                        Case 16
                            H2070MK.Text = "ERR"
                            H2071MK.Text = "ERR"
                        Case 17
                            H2080MK.Text = "ERR"
                            H2081MK.Text = "ERR"
                        Case 18
                            H2090MK.Text = "ERR"
                            H2091MK.Text = "ERR"

                        Case 19
                            H3010MK.Text = "ERR"
                            H3011MK.Text = "ERR"
                        Case 20
                            H3020MK.Text = "ERR"
                            H3021MK.Text = "ERR"
                        Case 21
                            H3030MK.Text = "ERR"
                            H3031MK.Text = "ERR"
                        Case 22
                            H3040MK.Text = "ERR"
                            H3041MK.Text = "ERR"
                        Case 23
                            H3050MK.Text = "ERR"
                            H3051MK.Text = "ERR"
                        Case 24
                            H3060MK.Text = "ERR"
                            H3061MK.Text = "ERR"
                        Case 25
                            H3070MK.Text = "ERR"
                            H3071MK.Text = "ERR"
                        Case 26
                            H3080MK.Text = "ERR"
                            H3081MK.Text = "ERR"
                        Case 27
                            H3090MK.Text = "ERR"
                            H3091MK.Text = "ERR"

                        Case 28
                            H4010MK.Text = "ERR"
                            H4011MK.Text = "ERR"
                        Case 29
                            H4020MK.Text = "ERR"
                            H4021MK.Text = "ERR"
                        Case 30
                            H4030MK.Text = "ERR"
                            H4031MK.Text = "ERR"
                        Case 31
                            H4040MK.Text = "ERR"
                            H4041MK.Text = "ERR"
                        Case 32
                            H4050MK.Text = "ERR"
                            H4051MK.Text = "ERR"
                        Case 33
                            H4060MK.Text = "ERR"
                            H4061MK.Text = "ERR"
                        Case 34
                            H4070MK.Text = "ERR"
                            H4071MK.Text = "ERR"
                        Case 35
                            H4080MK.Text = "ERR"
                            H4081MK.Text = "ERR"
                        Case 36
                            H4090MK.Text = "ERR"
                            H4091MK.Text = "ERR"
                    End Select
                    ' Keeps the earliest day with an ERR mark, because the ERR pass runs first.
                    If idx0 = 0 Then
                        idx0 = i
                    End If

                End If
            Next
            ' The second pass looks for '△' rows over the same 36 days.
            wkdate0 = gﾈﾝﾄﾞ
            For i As Integer = 1 To 36
                wkdate1 = DateAdd("d", i, wkdate0)
                If Chkobj.Exist(1, "EH84F01", "HJERR", "ERRCD",
                               "正誤 = '△' And TUKI ='" & wkdate1 & "'") = True Then

                    ' Runs after the ERR pass, so a day with both kinds of row ends up showing
                    ' CHK.
                    Select Case i
                        Case 1
                            H1010MK.Text = "CHK"
                            H1011MK.Text = "CHK"
                        Case 2
                            H1020MK.Text = "CHK"
                            H1021MK.Text = "CHK"
                        Case 3
                            H1030MK.Text = "CHK"
                            H1031MK.Text = "CHK"
                        Case 4
                            H1040MK.Text = "CHK"
                            H1041MK.Text = "CHK"
                        Case 5
                            H1050MK.Text = "CHK"
                            H1051MK.Text = "CHK"
                        Case 6
                            H1060MK.Text = "CHK"
                            H1061MK.Text = "CHK"
                        Case 7
                            H1070MK.Text = "CHK"
                            H1071MK.Text = "CHK"
                        Case 8
                            H1080MK.Text = "CHK"
                            H1081MK.Text = "CHK"
                        Case 9
                            H1090MK.Text = "CHK"
                            H1091MK.Text = "CHK"

                        Case 10
                            H2010MK.Text = "CHK"
                            H2011MK.Text = "CHK"
                        Case 11
                            H2020MK.Text = "CHK"
                            H2021MK.Text = "CHK"
                        Case 12
                            H2030MK.Text = "CHK"
                            H2031MK.Text = "CHK"
                        Case 13
                            H2040MK.Text = "CHK"
                            H2041MK.Text = "CHK"
                        Case 14
                            H2050MK.Text = "CHK"
                            H2051MK.Text = "CHK"
                        Case 15
                            H2060MK.Text = "CHK"
                            H2061MK.Text = "CHK"
                        Case 16
                            H2070MK.Text = "CHK"
                            H2071MK.Text = "CHK"
                        Case 17
                            H2080MK.Text = "CHK"
                            H2081MK.Text = "CHK"
                        Case 18
                            H2090MK.Text = "CHK"
                            H2091MK.Text = "CHK"

                        Case 19
                            H3010MK.Text = "CHK"
                            H3011MK.Text = "CHK"
                        Case 20
                            H3020MK.Text = "CHK"
                            H3021MK.Text = "CHK"
                        Case 21
                            H3030MK.Text = "CHK"
                            H3031MK.Text = "CHK"
                        Case 22
                            H3040MK.Text = "CHK"
                            H3041MK.Text = "CHK"
                        Case 23
                            H3050MK.Text = "CHK"
                            H3051MK.Text = "CHK"
                        Case 24
                            H3060MK.Text = "CHK"
                            H3061MK.Text = "CHK"
                        Case 25
                            H3070MK.Text = "CHK"
                            H3071MK.Text = "CHK"
                        Case 26
                            H3080MK.Text = "CHK"
                            H3081MK.Text = "CHK"
                        Case 27
                            H3090MK.Text = "CHK"
                            H3091MK.Text = "CHK"

                        Case 28
                            H4010MK.Text = "CHK"
                            H4011MK.Text = "CHK"
                        Case 29
                            H4020MK.Text = "CHK"
                            H4021MK.Text = "CHK"
                        Case 30
                            H4030MK.Text = "CHK"
                            H4031MK.Text = "CHK"
                        Case 31
                            H4040MK.Text = "CHK"
                            H4041MK.Text = "CHK"
                        Case 32
                            H4050MK.Text = "CHK"
                            H4051MK.Text = "CHK"
                        Case 33
                            H4060MK.Text = "CHK"
                            H4061MK.Text = "CHK"
                        Case 34
                            H4070MK.Text = "CHK"
                            H4071MK.Text = "CHK"
                        Case 35
                            H4080MK.Text = "CHK"
                            H4081MK.Text = "CHK"
                        Case 36
                            H4090MK.Text = "CHK"
                            H4091MK.Text = "CHK"
                    End Select
                    ' Takes the earliest CHK day only when no ERR day was found.
                    If idx0 = 0 Then
                        idx0 = i
                    End If
                End If
            Next
            If idx0 <> 0 Then
                ' Builds the input's ID from the day index padded to two digits. Example: idx0=7
                ' focuses "H001107". If no day is flagged, focus is left unchanged.
                CType(Page.FindControl("H0011" & idx0.ToString("00")), TextBox).Focus()
            End If
            ' Runs on every successful check, whether or not any day was flagged, so the error
            ' print window always opens with pm stored in session first.
            pm.gikbn1 = 1
            Session("Param") = pm
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")
            Data_Check = True

        Catch ex As Exception
            JMsgBox("Data_Check", ex.Message)
        Finally
            ' Closes the checker even when an exception occurred inside the Try.
            Chkobj.Close()
        End Try

    End Function
#End Region

#Region "SQL文字列取得処理"
    ''' <summary>
    ''' Builds the select for the current gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, with every column
    ''' prefixed tb1_ or tb2_ so the reader can tell the two tables' fields apart.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim strSQL As String = ""

        strSQL = "select "
        strSQL = strSQL & " tb1.DIV as tb1_DIV"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.H0011 as tb1_H0011"
        strSQL = strSQL & ",tb1.H0012 as tb1_H0012"
        strSQL = strSQL & ",tb1.H0014 as tb1_H0014"
        strSQL = strSQL & ",tb1.H0015 as tb1_H0015"
        strSQL = strSQL & ",tb1.H0016 as tb1_H0016"
        strSQL = strSQL & ",tb1.H0001 as tb1_H0001"
        strSQL = strSQL & ",tb1.H0010 as tb1_H0010"
        strSQL = strSQL & ",tb1.H0013 as tb1_H0013"
        strSQL = strSQL & ",tb1.H0017 as tb1_H0017"
        strSQL = strSQL & ",tb1.H0018 as tb1_H0018"
        strSQL = strSQL & ",tb1.H0019 as tb1_H0019"
        strSQL = strSQL & ",tb1.入力フラグ as tb1_入力フラグ"

        strSQL = strSQL & ",tb2.H0151 as tb2_H0151"
        strSQL = strSQL & ",tb2.H1141 as tb2_H1141"
        strSQL = strSQL & ",tb2.H1142 as tb2_H1142"
        strSQL = strSQL & ",tb2.H1143 as tb2_H1143"
        strSQL = strSQL & ",tb2.H1144 as tb2_H1144"
        strSQL = strSQL & ",tb2.H1145 as tb2_H1145"
        strSQL = strSQL & ",tb2.H1146 as tb2_H1146"
        strSQL = strSQL & ",tb2.H1148 as tb2_H1148"
        strSQL = strSQL & ",tb2.H1149 as tb2_H1149"
        strSQL = strSQL & ",tb2.H2141 as tb2_H2141"
        strSQL = strSQL & ",tb2.H2142 as tb2_H2142"
        strSQL = strSQL & ",tb2.H2143 as tb2_H2143"
        strSQL = strSQL & ",tb2.H2144 as tb2_H2144"
        strSQL = strSQL & ",tb2.H2145 as tb2_H2145"
        strSQL = strSQL & ",tb2.H2146 as tb2_H2146"
        strSQL = strSQL & ",tb2.H2148 as tb2_H2148"
        strSQL = strSQL & ",tb2.H2149 as tb2_H2149"
        strSQL = strSQL & ",tb2.H3141 as tb2_H3141"
        strSQL = strSQL & ",tb2.H3142 as tb2_H3142"
        strSQL = strSQL & ",tb2.H3143 as tb2_H3143"
        strSQL = strSQL & ",tb2.H3144 as tb2_H3144"
        strSQL = strSQL & ",tb2.H3145 as tb2_H3145"
        strSQL = strSQL & ",tb2.H3148 as tb2_H3148"
        strSQL = strSQL & ",tb2.H3149 as tb2_H3149"
        strSQL = strSQL & ",tb2.H4141 as tb2_H4141"
        strSQL = strSQL & ",tb2.H4142 as tb2_H4142"
        strSQL = strSQL & ",tb2.H4143 as tb2_H4143"
        strSQL = strSQL & ",tb2.H4144 as tb2_H4144"
        strSQL = strSQL & ",tb2.H4145 as tb2_H4145"
        strSQL = strSQL & ",tb2.H4148 as tb2_H4148"
        strSQL = strSQL & ",tb2.H4149 as tb2_H4149"

        ' Both tables have an UPDCHK column; the aliases tb1_UPDCHK and tb2_UPDCHK keep them
        ' distinct in the reader.
        strSQL = strSQL & ",tb1.UPDCHK as tb1_UPDCHK"
        strSQL = strSQL & ",tb2.UPDCHK as tb2_UPDCHK"


        strSQL = strSQL & " from HENY09F41 as tb1"

        ' A left join keeps the HENY09F41 row even when HENY09F42 has no matching NENDO, TCD and
        ' HCD, in which case every tb2_ column comes back null.
        strSQL = strSQL & " left join HENY09F42 as tb2 on tb1.NENDO =  tb2.NENDO"

        strSQL = strSQL & " and tb1.TCD =  tb2.TCD"
        strSQL = strSQL & " and tb1.HCD =  tb2.HCD"
        ' NENDO is compared as a quoted string, while TCD and HCD are inserted unquoted as
        ' numbers.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  "
        strSQL = strSQL & " and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "  "
        strSQL = strSQL & " and   tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  "
        ' Compared as numbers, 001 equals 1. Example: gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 900 matches no row, so
        ' Data_Set fills nothing yet still succeeds.
        strSQL = strSQL & "and   tb1.HCD between 001 and 887"
        strSQL = strSQL & ";"
        Return strSQL
    End Function

#End Region

End Class
