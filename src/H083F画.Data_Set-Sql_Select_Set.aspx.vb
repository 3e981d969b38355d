' Loads, saves and checks one record of the H083F画 page through an ODBC connection named "kokuho".
' Data_Set builds its query with Sql_Select_Set from the key fields gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
' and gﾈﾝﾄﾞ, and passes every returned row to Gamen_Set. Data_Update runs Sql_Update_Set_01 and
' Sql_Update_Set_02 and then stores one shared timestamp in gupdchk and Session("UpdChk"). Both
' come in two forms: one opens its own connection and shows failures with JMsgBox, and the other
' runs on a caller's OdbcDbIf, writes an error log line and rethrows. Data_Check hands the same
' key fields to ClsCheck, runs its check steps and marks 36 day slots on the page as ERR or CHK.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Drawing.Color

Partial Public Class H083F画
    Inherits System.Web.UI.Page


    '------------------------------------------------------------------------------
    '   変数定義
    '------------------------------------------------------------------------------
    Dim guserid As String

    ''' <summary>
    ''' Key number copied into ClsCheck by Data_Check and placed unquoted in the TCD condition of
    ''' Sql_Select_Set, so it is compared as a number.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Key number copied into ClsCheck by Data_Check and placed unquoted in the HCD condition of
    ''' Sql_Select_Set, where the between 001 and 887 range also applies.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' Within this page it is only handed to ClsCheck in Data_Check; the select query does not use
    ''' it.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Has two roles: Sql_Select_Set quotes it as the NENDO value, and Data_Check uses it as the
    ''' base date to which 1 to 36 days are added for the slot dates.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date

    ''' <summary>
    ''' Passed to ClsCheck in Data_Check; Sql_Select_Set reads tb1.DIV but does not filter on it.
    ''' </summary>
    Dim gdiv As Integer

    Dim gikbn1 As Integer
    Dim gikbn2 As Integer           'ﾒﾆｭｰ表示制御
    Dim gikbn3 As Integer           'ﾒﾆｭｰ表示制御
    Dim gskbn1 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn2 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn3 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gchkkey As String      '排他制御用キー(年度＋月＋都道府県コード＋保険者コード)


    '------------------------------------------------------------------------------
    '
    '   概要:データセット
    '
    '------------------------------------------------------------------------------
    Private Function Data_Set() As Boolean

        ' Filled only by ExecuteSql2; the Catch block disposes it only when it is not Nothing, so
        ' a failure before the query runs skips the dispose.
        Dim drdata As System.Data.Odbc.OdbcDataReader
        Dim sqlcom As String
        ' This overload owns its connection: it connects here and disconnects on both the success
        ' path and the failure path.
        Dim cn As New OdbcDbIf
        Dim wrtn As Boolean
        wrtn = False
        ' 返り値(値なし)初期設定()
        sqlcom = Sql_Select_Set()
        Try

            ' Connecting inside the Try means a connection failure is reported through JMsgBox,
            ' and the method returns False.
            cn.Connect("kokuho")
            drdata = cn.ExecuteSql2(sqlcom, -1)
            ' With no matching row the loop is skipped and nothing on the screen is set, yet the
            ' method still returns True, so True means the query ran and not that a record was
            ' found.
            If drdata.HasRows() Then
                Do While drdata.Read()
                    ' Gamen_Set is called once for each row, in reader order. With several rows
                    ' each call runs in turn, so the last row's values are the last ones applied.
                    Gamen_Set(drdata)
                Loop
            End If

            cn.Disconnect()
            drdata.Dispose()
            ' Set only after every row has been read and handed over, so any exception along the
            ' way leaves the result False.
            wrtn = True

        Catch ex As Exception

            '---------------------------------------------
            ' 例外が発生したときの処理
            '---------------------------------------------
            If drdata IsNot Nothing Then drdata.Dispose()
            cn.Disconnect()
            ' The exception is not rethrown here; the caller learns of the failure only from the
            ' False return.
            JMsgBox("Data_Set", ex.Message)

        End Try

        Return wrtn

    End Function

    '------------------------------------------------------------------------------
    '
    '   概要:データセット
    '
    '------------------------------------------------------------------------------
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        Dim drdata As System.Data.Odbc.OdbcDataReader
        Dim sqlcom As String
        Dim wrtn As Boolean
        wrtn = False
        ' Holds the method's own name for the error log line.
        Dim mName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        sqlcom = Sql_Select_Set()
        Try
            ' Runs on the caller's connection with no Connect or Disconnect here, so the caller
            ' owns the connection's lifetime and any open transaction.
            drdata = db.ExecuteSql2(sqlcom, -1)
            If drdata.HasRows() Then
                Do While drdata.Read()
                    Gamen_Set(drdata)
                Loop
            End If
            drdata.Dispose()
            wrtn = True
        Catch ex As Exception
            '---------------------------------------------
            ' 例外が発生したときの処理
            '---------------------------------------------
            Dim sIp As String
            sIp = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim sBrowser As String
            sBrowser = Request.Browser.Browser & Request.Browser.Version
            ' The log line is built from cm.ErrorLogMessageFormat with, in order: client address,
            ' browser name and version, guserid, the page name, this method's name, the exception
            ' source and the message.
            Call cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, sIp, sBrowser, guserid, "H083F画", mName, ex.Source, ex.Message))
            If drdata IsNot Nothing Then drdata.Dispose()
            ' The exception is rethrown after logging, so this overload never returns False;
            ' callers must catch instead of testing the result.
            Throw ex
        End Try

        ' Reached only when the Try block finishes, so the value returned here is always True.
        Return wrtn

    End Function

    '------------------------------------------------------------------------------
    '
    '   概要:更新
    '
    '------------------------------------------------------------------------------
    Private Function Data_Update() As Boolean
        Dim sqlcom As String
        Dim cn As New OdbcDbIf
        Dim tran As Boolean
        Dim wrtn As Boolean
        wrtn = False
        tran = False

        'update時間チェック用
        Dim dtnow As Date
        ' The time is read once, so the same truncated value later fills all three gupdchk slots.
        dtnow = DateTime.Now
        ' The formatted part is always 19 characters, and Millisecond is added zero-padded to
        ' three digits. Keeping 20 characters therefore keeps only its first digit: 457 ms keeps
        ' "4", 7 ms keeps "0". Substring cannot fail here, since Millisecond always adds three
        ' digits.
        gupdchk(0) = dtnow.ToString("yyyy/MM/dd HH:mm:ss") & dtnow.Millisecond.ToString("000")
        'ミリ秒を抜く
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        ' The timestamp is computed before the Try, so gupdchk(0) changes even when the update
        ' that follows fails.
        Try
            cn.Connect("kokuho")
            ' The flag is set only after Connect succeeds. If Connect throws, the Catch skips both
            ' the rollback and the disconnect.
            tran = True
            cn.BeginTransaction()

            sqlcom = Sql_Update_Set_01()
            ' ExecuteSql5's result is compared with zero. Zero is treated as the row having been
            ' changed by someone else, and the exception carries a message saying another user has
            ' already processed it. The throw leads to a rollback, so no partial update is
            ' committed.
            If (cn.ExecuteSql5(sqlcom, -1) = 0) Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' The second statement must also report a non-zero result. A zero here also rolls back
            ' the first statement's change, because both run in the same transaction.
            sqlcom = Sql_Update_Set_02()
            If (cn.ExecuteSql5(sqlcom, -1) = 0) Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If


            ' Commit comes before the gupdchk copies and the Session write, so those run only
            ' after both statements are committed.
            cn.CommitTransaction()

            cn.Disconnect()

            'update時間チェック用
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            ' Session("UpdChk") is assigned only on success; a failed update leaves the value from
            ' the previous save in Session.
            Session("UpdChk") = gupdchk

            wrtn = True
        Catch ex As Exception
            If tran Then
                cn.RollbackTransaction()
                cn.Disconnect()
            End If
            ' Failures are shown in a message box and the method returns False, with the
            ' transaction rolled back when one was started.
            JMsgBox("Data_Updatet", ex.Message) 'データ更新
        End Try
        Return wrtn
    End Function

    '------------------------------------------------------------------------------
    '
    '   概要:更新
    '
    '------------------------------------------------------------------------------
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim sqlcom As String
        Dim wrtn As Boolean
        wrtn = False
        Dim mName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        'update時間チェック用
        Dim dtnow As Date
        ' Uses the same truncation as the parameterless overload, so both forms produce timestamps
        ' of the same 20-character shape.
        dtnow = DateTime.Now
        gupdchk(0) = dtnow.ToString("yyyy/MM/dd HH:mm:ss") & dtnow.Millisecond.ToString("000")
        'ミリ秒を抜く
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            ' No transaction is begun or committed here; both statements join whatever the caller
            ' has open, and the caller decides whether to commit or roll back.
            sqlcom = Sql_Update_Set_01()
            ' A zero result throws the same message as the other overload. The Catch logs it and
            ' rethrows it to the caller instead of rolling back.
            If (db.ExecuteSql5(sqlcom, -1) = 0) Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            sqlcom = Sql_Update_Set_02()
            If (db.ExecuteSql5(sqlcom, -1) = 0) Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            'update時間チェック用
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            ' Written once both statements succeed, before the caller commits. Session then holds
            ' the new timestamp even if the caller later rolls back.
            Session("UpdChk") = gupdchk

            wrtn = True
        Catch ex As Exception
            '---------------------------------------------
            ' 例外が発生したときの処理
            '---------------------------------------------
            Dim sIp As String
            sIp = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim sBrowser As String
            sBrowser = Request.Browser.Browser & Request.Browser.Version
            Call cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, sIp, sBrowser, guserid, "H083F画", mName, ex.Source, ex.Message))
            ' After logging, the exception goes to the caller, so False is never returned; the
            ' line after the Try is reached only on success.
            Throw ex
        End Try
        Return wrtn
    End Function

    '------------------------------------------------------------------------------
    '
    '   概要:データチェック
    '
    '------------------------------------------------------------------------------
    Private Function Data_Check() As Boolean

        ' Stays False unless the whole sequence, including opening the print window, finishes
        ' without an exception.
        Data_Check = False

        ' The check object is opened and loaded with the key fields before the Try; the Finally
        ' block closes it on both the success path and the failure path.
        Dim db_chk As New ClsCheck
        db_chk.Open()
        db_chk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        db_chk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        db_chk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ

        db_chk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        db_chk.gdiv = gdiv

        Try

            ' All 72 marker labels are cleared first, so ERR or CHK marks from an earlier check do
            ' not remain on slots that now pass.
            Me.H1010MK.Text = ""
            Me.H1020MK.Text = ""
            Me.H1030MK.Text = ""
            Me.H1040MK.Text = ""
            Me.H1050MK.Text = ""
            Me.H1060MK.Text = ""
            Me.H1070MK.Text = ""
            Me.H1080MK.Text = ""
            Me.H1090MK.Text = ""
            Me.H1011MK.Text = ""
            Me.H1021MK.Text = ""
            Me.H1031MK.Text = ""
            Me.H1041MK.Text = ""
            Me.H1051MK.Text = ""
            Me.H1061MK.Text = ""
            Me.H1071MK.Text = ""
            Me.H1081MK.Text = ""
            Me.H1091MK.Text = ""

            Me.H2010MK.Text = ""
            Me.H2020MK.Text = ""
            Me.H2030MK.Text = ""
            Me.H2040MK.Text = ""
            Me.H2050MK.Text = ""
            Me.H2060MK.Text = ""
            Me.H2070MK.Text = ""
            Me.H2080MK.Text = ""
            Me.H2090MK.Text = ""
            Me.H2011MK.Text = ""
            Me.H2021MK.Text = ""
            Me.H2031MK.Text = ""
            Me.H2041MK.Text = ""
            Me.H2051MK.Text = ""
            Me.H2061MK.Text = ""
            Me.H2071MK.Text = ""
            Me.H2081MK.Text = ""
            Me.H2091MK.Text = ""

            Me.H3010MK.Text = ""
            Me.H3020MK.Text = ""
            Me.H3030MK.Text = ""
            Me.H3040MK.Text = ""
            Me.H3050MK.Text = ""
            Me.H3060MK.Text = ""
            Me.H3070MK.Text = ""
            Me.H3080MK.Text = ""
            Me.H3090MK.Text = ""
            Me.H3011MK.Text = ""
            Me.H3021MK.Text = ""
            Me.H3031MK.Text = ""
            Me.H3041MK.Text = ""
            Me.H3051MK.Text = ""
            Me.H3061MK.Text = ""
            Me.H3071MK.Text = ""
            Me.H3081MK.Text = ""
            Me.H3091MK.Text = ""

            Me.H4010MK.Text = ""
            Me.H4020MK.Text = ""
            Me.H4030MK.Text = ""
            Me.H4040MK.Text = ""
            Me.H4050MK.Text = ""
            Me.H4060MK.Text = ""
            Me.H4070MK.Text = ""
            Me.H4080MK.Text = ""
            Me.H4090MK.Text = ""
            Me.H4011MK.Text = ""
            Me.H4021MK.Text = ""
            Me.H4031MK.Text = ""
            Me.H4041MK.Text = ""
            Me.H4051MK.Text = ""
            Me.H4061MK.Text = ""
            Me.H4071MK.Text = ""
            Me.H4081MK.Text = ""
            Me.H4091MK.Text = ""

            Dim dt1 As Date
            Dim dt As Date
            Dim errset As Integer
            Dim i As Integer

            ' Zero means no flagged slot has been found yet; otherwise it holds the lowest flagged
            ' slot number from the ERR pass, or, if that pass found none, from the CHK pass.
            errset = 0
            ' These four calls run in this order before the loops, and the loops then query HJERR
            ' through Exist. Reordering them would change which rows Exist can see.
            Call db_chk.HJERR削()
            Call db_chk.HJERRW削()
            Call db_chk.H083FCHK(0)
            Call db_chk.HJERR作(1)
            dt = gﾈﾝﾄﾞ
            ' Slot i stands for the date gﾈﾝﾄﾞ plus i days, so the 36 slots cover the 36 days
            ' after gﾈﾝﾄﾞ and never gﾈﾝﾄﾞ itself.
            For i = 1 To 36

                ' DateAdd with "d" adds whole days. For example, i = 3 gives the base date plus
                ' three days.
                dt1 = DateAdd("d", i, dt)

                ' The date is concatenated into the filter through VB's Date-to-String conversion,
                ' so it matches TUKI only when the stored text has the same format.
                If db_chk.Exist(1, "EH83F01", "HJERR", "ERRCD", "正誤 = '×' And TUKI ='" & dt1 & "'") = True Then
                    ' Slots are laid out in four groups of nine: group = (i - 1) \ 9 + 1 and
                    ' column = (i - 1) Mod 9 + 1. For example, i = 12 gives group 2 and column 3,
                    ' so H2030MK and H2031MK are marked.
                    Select Case i
                        Case 1
                            Me.H1010MK.Text = "ERR"
                            Me.H1011MK.Text = "ERR"
                        Case 2
                            Me.H1020MK.Text = "ERR"
                            Me.H1021MK.Text = "ERR"
                        Case 3
                            Me.H1030MK.Text = "ERR"
                            Me.H1031MK.Text = "ERR"
                        Case 4
                            Me.H1040MK.Text = "ERR"
                            Me.H1041MK.Text = "ERR"
                        Case 5
                            Me.H1050MK.Text = "ERR"
                            Me.H1051MK.Text = "ERR"
                        Case 6
                            Me.H1060MK.Text = "ERR"
                            Me.H1061MK.Text = "ERR"
                        Case 7
                            Me.H1070MK.Text = "ERR"
                            Me.H1071MK.Text = "ERR"
                        Case 8
                            Me.H1080MK.Text = "ERR"
                            Me.H1081MK.Text = "ERR"
                        Case 9
                            Me.H1090MK.Text = "ERR"
                            Me.H1091MK.Text = "ERR"

                        Case 10
                            Me.H2010MK.Text = "ERR"
                            Me.H2011MK.Text = "ERR"
                        Case 11
                            Me.H2020MK.Text = "ERR"
                            Me.H2021MK.Text = "ERR"
                        Case 12
                            Me.H2030MK.Text = "ERR"
                            Me.H2031MK.Text = "ERR"
                        Case 13
                            Me.H2040MK.Text = "ERR"
                            Me.H2041MK.Text = "ERR"
                        Case 14
                            Me.H2050MK.Text = "ERR"
                            Me.H2051MK.Text = "ERR"
                        Case 15
                            Me.H2060MK.Text = "ERR"
                            Me.H2061MK.Text = "ERR"
                        Case 16
                            Me.H2070MK.Text = "ERR"
                            Me.H2071MK.Text = "ERR"
                        Case 17
                            Me.H2080MK.Text = "ERR"
                            Me.H2081MK.Text = "ERR"
                        Case 18
                            Me.H2090MK.Text = "ERR"
                            Me.H2091MK.Text = "ERR"

                        Case 19
                            Me.H3010MK.Text = "ERR"
                            Me.H3011MK.Text = "ERR"
                        Case 20
                            Me.H3020MK.Text = "ERR"
                            Me.H3021MK.Text = "ERR"
                        Case 21
                            Me.H3030MK.Text = "ERR"
                            Me.H3031MK.Text = "ERR"
                        Case 22
                            Me.H3040MK.Text = "ERR"
                            Me.H3041MK.Text = "ERR"
                        Case 23
                            Me.H3050MK.Text = "ERR"
                            Me.H3051MK.Text = "ERR"
                        Case 24
                            Me.H3060MK.Text = "ERR"
                            Me.H3061MK.Text = "ERR"
                        Case 25
                            Me.H3070MK.Text = "ERR"
                            Me.H3071MK.Text = "ERR"
                        Case 26
                            Me.H3080MK.Text = "ERR"
                            Me.H3081MK.Text = "ERR"
                        Case 27
                            Me.H3090MK.Text = "ERR"
                            Me.H3091MK.Text = "ERR"

                        Case 28
                            Me.H4010MK.Text = "ERR"
                            Me.H4011MK.Text = "ERR"
                        Case 29
                            Me.H4020MK.Text = "ERR"
                            Me.H4021MK.Text = "ERR"
                        Case 30
                            Me.H4030MK.Text = "ERR"
                            Me.H4031MK.Text = "ERR"
                        Case 31
                            Me.H4040MK.Text = "ERR"
                            Me.H4041MK.Text = "ERR"
                        Case 32
                            Me.H4050MK.Text = "ERR"
                            Me.H4051MK.Text = "ERR"
                        Case 33
                            Me.H4060MK.Text = "ERR"
                            Me.H4061MK.Text = "ERR"
                        Case 34
                            Me.H4070MK.Text = "ERR"
                            Me.H4071MK.Text = "ERR"
                        Case 35
                            Me.H4080MK.Text = "ERR"
                            Me.H4081MK.Text = "ERR"
                        Case 36
                            Me.H4090MK.Text = "ERR"
                            Me.H4091MK.Text = "ERR"
                    End Select
                    ' Only the first flagged slot is kept, because later matches leave a non-zero
                    ' value unchanged.
                    If errset = 0 Then
                        errset = i
                    End If
                End If
            Next

            dt = gﾈﾝﾄﾞ
            ' The second pass runs after the ERR pass, so a slot that has both kinds of row ends
            ' up showing CHK, not ERR.
            For i = 1 To 36

                dt1 = DateAdd("d", i, dt)

                ' Same day-to-slot mapping as the ERR pass; only the 正誤 value in the filter and
                ' the text written differ.
                If db_chk.Exist(1, "EH83F01", "HJERR", "ERRCD", "正誤 = '△' And TUKI ='" & dt1 & "'") = True Then
                    Select Case i
                        Case 1
                            Me.H1010MK.Text = "CHK"
                            Me.H1011MK.Text = "CHK"
                        Case 2
                            Me.H1020MK.Text = "CHK"
                            Me.H1021MK.Text = "CHK"
                        Case 3
                            Me.H1030MK.Text = "CHK"
                            Me.H1031MK.Text = "CHK"
                        Case 4
                            Me.H1040MK.Text = "CHK"
                            Me.H1041MK.Text = "CHK"
                        Case 5
                            Me.H1050MK.Text = "CHK"
                            Me.H1051MK.Text = "CHK"
                        Case 6
                            Me.H1060MK.Text = "CHK"
                            Me.H1061MK.Text = "CHK"
                        Case 7
                            Me.H1070MK.Text = "CHK"
                            Me.H1071MK.Text = "CHK"
                        Case 8
                            Me.H1080MK.Text = "CHK"
                            Me.H1081MK.Text = "CHK"
                        Case 9
                            Me.H1090MK.Text = "CHK"
                            Me.H1091MK.Text = "CHK"

                        Case 10
                            Me.H2010MK.Text = "CHK"
                            Me.H2011MK.Text = "CHK"
                        Case 11
                            Me.H2020MK.Text = "CHK"
                            Me.H2021MK.Text = "CHK"
                        Case 12
                            Me.H2030MK.Text = "CHK"
                            Me.H2031MK.Text = "CHK"
                        Case 13
                            Me.H2040MK.Text = "CHK"
                            Me.H2041MK.Text = "CHK"
                        Case 14
                            Me.H2050MK.Text = "CHK"
                            Me.H2051MK.Text = "CHK"
                        Case 15
                            Me.H2060MK.Text = "CHK"
                            Me.H2061MK.Text = "CHK"
                        Case 16
                            Me.H2070MK.Text = "CHK"
                            Me.H2071MK.Text = "CHK"
                        Case 17
                            Me.H2080MK.Text = "CHK"
                            Me.H2081MK.Text = "CHK"
                        Case 18
                            Me.H2090MK.Text = "CHK"
                            Me.H2091MK.Text = "CHK"

                        Case 19
                            Me.H3010MK.Text = "CHK"
                            Me.H3011MK.Text = "CHK"
                        Case 20
                            Me.H3020MK.Text = "CHK"
                            Me.H3021MK.Text = "CHK"
                        Case 21
                            Me.H3030MK.Text = "CHK"
                            Me.H3031MK.Text = "CHK"
                        Case 22
                            Me.H3040MK.Text = "CHK"
                            Me.H3041MK.Text = "CHK"
                        Case 23
                            Me.H3050MK.Text = "CHK"
                            Me.H3051MK.Text = "CHK"
                        Case 24
                            Me.H3060MK.Text = "CHK"
                            Me.H3061MK.Text = "CHK"
                        Case 25
                            Me.H3070MK.Text = "CHK"
                            Me.H3071MK.Text = "CHK"
                        Case 26
                            Me.H3080MK.Text = "CHK"
                            Me.H3081MK.Text = "CHK"
                        Case 27
                            Me.H3090MK.Text = "CHK"
                            Me.H3091MK.Text = "CHK"

                        Case 28
                            Me.H4010MK.Text = "CHK"
                            Me.H4011MK.Text = "CHK"
                        Case 29
                            Me.H4020MK.Text = "CHK"
                            Me.H4021MK.Text = "CHK"
                        Case 30
                            Me.H4030MK.Text = "CHK"
                            Me.H4031MK.Text = "CHK"
                        Case 31
                            Me.H4040MK.Text = "CHK"
                            Me.H4041MK.Text = "CHK"
                        Case 32
                            Me.H4050MK.Text = "CHK"
                            Me.H4051MK.Text = "CHK"
                        Case 33
                            Me.H4060MK.Text = "CHK"
                            Me.H4061MK.Text = "CHK"
                        Case 34
                            Me.H4070MK.Text = "CHK"
                            Me.H4071MK.Text = "CHK"
                        Case 35
                            Me.H4080MK.Text = "CHK"
                            Me.H4081MK.Text = "CHK"
                        Case 36
                            Me.H4090MK.Text = "CHK"
                            Me.H4091MK.Text = "CHK"
                    End Select
                    ' If the ERR pass found anything, errset is already non-zero and this pass
                    ' does not move the focus target.
                    If errset = 0 Then
                        errset = i
                    End If

                End If
            Next
            ' Focus moves only when some slot was flagged; otherwise focus is left where it was.
            If errset <> 0 Then
                ' The control ID is H0011 followed by the slot number padded to two digits. For
                ' example, errset 7 gives "H001107" and errset 12 gives "H001112".
                DirectCast(Page().FindControl("H0011" & errset.ToString("00")), TextBox).Focus()
            End If
            ' pm is updated and stored in Session("Param") before the print window is opened.
            pm.gikbn1 = 1

            Session("Param") = pm
            ' The error print window opens after every check, whether or not any slot was flagged.
            Call Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            Data_Check = True

        Catch ex As Exception

            '---------------------------------------------
            ' 例外が発生したときの処理
            '---------------------------------------------
            JMsgBox("Data_Check", ex.Message)

        Finally

            ' Runs on both the success path and the exception path, closing the ClsCheck opened at
            ' the start.
            db_chk.Close()

        End Try

    End Function

    '------------------------------------------------------------------------------
    '
    '   概要:データ抽出
    '
    '------------------------------------------------------------------------------
    Private Function Sql_Select_Set() As String

        ' The query is built by appending to the function's return value; nothing is executed
        ' here.
        Sql_Select_Set = ""
        Sql_Select_Set = "select " '発行台帳詳細別 
        ' Each column gets a tb1_ or tb2_ alias, so UPDCHK, which comes from both tables, can be
        ' told apart in the reader.
        Sql_Select_Set = Sql_Select_Set & " tb1.DIV as tb1_DIV"
        Sql_Select_Set = Sql_Select_Set & ",tb1.NENDO as tb1_NENDO"
        Sql_Select_Set = Sql_Select_Set & ",tb1.TCD as tb1_TCD"
        Sql_Select_Set = Sql_Select_Set & ",tb1.HCD as tb1_HCD"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0011 as tb1_H0011"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0012 as tb1_H0012"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0014 as tb1_H0014"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0015 as tb1_H0015"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0016 as tb1_H0016"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0001 as tb1_H0001"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0010 as tb1_H0010"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0013 as tb1_H0013"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0017 as tb1_H0017"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0018 as tb1_H0018"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0019 as tb1_H0019"
        Sql_Select_Set = Sql_Select_Set & ",tb1.入力フラグ as tb1_入力フラグ"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H0151 as tb2_H0151"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H1141 as tb2_H1141"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H1142 as tb2_H1142"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H1143 as tb2_H1143"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H1144 as tb2_H1144"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H1145 as tb2_H1145"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H1146 as tb2_H1146"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H1148 as tb2_H1148"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H1149 as tb2_H1149"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H2141 as tb2_H2141"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H2142 as tb2_H2142"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H2143 as tb2_H2143"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H2144 as tb2_H2144"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H2145 as tb2_H2145"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H2146 as tb2_H2146"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H2148 as tb2_H2148"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H2149 as tb2_H2149"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H3141 as tb2_H3141"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H3142 as tb2_H3142"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H3143 as tb2_H3143"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H3144 as tb2_H3144"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H3145 as tb2_H3145"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H3148 as tb2_H3148"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H3149 as tb2_H3149"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H4141 as tb2_H4141"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H4142 as tb2_H4142"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H4143 as tb2_H4143"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H4144 as tb2_H4144"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H4145 as tb2_H4145"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H4148 as tb2_H4148"
        Sql_Select_Set = Sql_Select_Set & ",tb2.H4149 as tb2_H4149"
        Sql_Select_Set = Sql_Select_Set & ",tb1.UPDCHK as tb1_UPDCHK"
        Sql_Select_Set = Sql_Select_Set & ",tb2.UPDCHK as tb2_UPDCHK"
        ' The left join keeps the tb1 row even when HENY09F32 has no matching NENDO, TCD and HCD.
        ' All tb2 columns are then DBNull.
        Sql_Select_Set = Sql_Select_Set & " from HENY09F31 as tb1"
        Sql_Select_Set = Sql_Select_Set & " left join HENY09F32 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' NENDO is compared as quoted text made from the Date, while TCD and HCD are unquoted
        ' numbers. Because HCD must equal gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and also lie between 1 and 887, a number
        ' such as 900 returns no rows.
        Sql_Select_Set = Sql_Select_Set & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & "  and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & " and   tb1.HCD between 001 and 887"
        ' The statement ends with a semicolon after the WHERE clause; there is no ORDER BY, so the
        ' order of several rows is left to the database.
        Sql_Select_Set = Sql_Select_Set & ";"

    End Function

End Class
