' Loads, validates and saves one record of a web page over ODBC. Data_Set builds a select with
' Sql_Select_Set, filtered by the year and two codes held in the page's fields, and passes each
' row to Gamen_Set. Data_Update runs two update statements and treats a zero result from either as
' a change made by someone else, then records a new timestamp in gupdchk and in the session.
' Data_Check clears 120 marker labels, runs ClsCheck, and marks the labels for each of the 60 days
' after the year value that has error rows, then opens a print page. Data_Set and Data_Update each
' come in two forms: one opens its own "kokuho" connection and reports failure with a message box
' and a False result, and the other uses the caller's OdbcDbIf, writes a log line and rethrows.
Option Strict Off
Option Explicit On
Imports System
Imports System.Web.UI.Page
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.Odbc
Imports System.Web
Imports System.Reflection

Partial Public Class H082F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Opens its own "kokuho" connection, reads every row of Sql_Select_Set and calls Gamen_Set
    ''' once per row in read order. It returns True when the read finishes, including when no row
    ''' matches and Gamen_Set is never called. On an exception it releases the reader and
    ''' connection, shows the message, and returns False instead of throwing.
    ''' </summary>
    Private Function Data_Set() As Boolean

        ' Starts as Nothing so the Catch block can tell whether a reader was ever obtained before
        ' it disposes one.
        Dim dr As OdbcDataReader = Nothing
        Dim sSql As String = ""
        Dim odbcDB As New OdbcDbIf
        Dim rtnVal As Boolean = False

        ' Built before the Try, so an exception while the string is being put together goes to the
        ' caller and not to the message box below.
        sSql = Sql_Select_Set()
        Try
            odbcDB.Connect("kokuho")

            dr = odbcDB.ExecuteSql2(sSql, -1)
            ' An empty result skips the loop entirely, so the page fields keep whatever they held
            ' before.
            If dr.HasRows = True Then
                Do While dr.Read
                    Gamen_Set(dr)
                Loop
            End If
            ' Reached only when every row has been passed to Gamen_Set; an exception inside
            ' Gamen_Set jumps to the Catch, which does the same cleanup.
            odbcDB.Disconnect()
            dr.Dispose()
            rtnVal = True
        Catch ex As Exception
            ' dr is still Nothing when Connect or ExecuteSql2 threw, so the guard prevents a
            ' second exception inside the handler.
            If dr IsNot Nothing Then dr.Dispose()
            ' Runs even when Connect itself was what failed.
            odbcDB.Disconnect()
            ' The error is shown and swallowed here, so callers learn of the failure only through
            ' the False result.
            JMsgBox("Data_Set", ex.Message)
        Finally
        End Try

        Return (rtnVal)

    End Function
    ''' <summary>
    ''' Same read as the parameterless form, but on a connection the caller owns: it neither
    ''' connects nor disconnects. On failure it writes a log line and rethrows, so a False result is
    ''' never returned in practice; callers get True or an exception.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        Dim dr As OdbcDataReader = Nothing
        Dim sSql As String = ""
        Dim rtnVal As Boolean = False

        ' Captured before the Try so the log line names the method that failed.
        Dim nowMethod As String = MethodBase.GetCurrentMethod.Name

        sSql = Sql_Select_Set()
        Try
            dr = db.ExecuteSql2(sSql, -1)
            If dr.HasRows = True Then
                Do While dr.Read
                    Gamen_Set(dr)
                Loop
            End If
            dr.Dispose()
            rtnVal = True
        Catch ex As Exception
            ' The client address and browser name plus version are gathered only on the error
            ' path, for the log line.
            Dim rAddr As String = HttpContext.Current.Request.UserHostAddress
            Dim rBrows As String = Request.Browser.Browser + Request.Browser.Version
            ' Fills cm.ErrorLogMessageFormat with, in order, client address, browser, user ID,
            ' page name, method name, exception source and message.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, rAddr, rBrows, GUserID, "H082F画", nowMethod, ex.Source, ex.Message))
            ' Disposes the reader before rethrowing; the connection is left open because it
            ' belongs to the caller.
            If dr IsNot Nothing Then dr.Dispose()
            ' Rethrows with Throw ex, which in VB restarts the exception's stack trace at this
            ' line; the caller decides what happens to its connection.
            Throw ex
        Finally
        End Try

        Return (rtnVal)

    End Function


    ''' <summary>
    ''' Applies both update statements inside one transaction on its own connection. The new
    ''' timestamp is written into gupdchk(0) before either statement is built. A zero result from
    ''' either statement raises an exception that rolls back both. On success the stamp is copied
    ''' into gupdchk(1) and (2) and the array is saved in the session; on failure a message is shown
    ''' and False is returned.
    ''' </summary>
    Private Function Data_Update() As Boolean

        Dim sSql As String = ""
        Dim odbcDB As New OdbcDbIf
        Dim odbcBegin As Boolean = False
        Dim rtnVal As Boolean = False
        ' DateTime.Now is read once so the date, time and millisecond parts of the stamp all come
        ' from the same instant.
        Dim dtDateTime As DateTime = DateTime.Now

        gupdchk(0) = dtDateTime.ToString("yyyy/MM/dd HH:mm:ss") & dtDateTime.Millisecond.ToString("000")
        ' The format gives 19 characters and the millisecond is added padded to three digits, so
        ' keeping 20 characters keeps only its first digit. For example, 7 ms gives "...:ss0" and
        ' 123 ms gives "...:ss1". "/" and ":" in a custom format take the current culture's
        ' separators, so if those separators change length, the cut falls in a different place.
        gupdchk(0) = gupdchk(0).Substring(0, 20)


        Try
            odbcDB.Connect("kokuho")
            ' Set right after Connect succeeds and before BeginTransaction, so the Catch rolls
            ' back and disconnects whenever a connection exists, even if BeginTransaction itself
            ' failed.
            odbcBegin = True

            odbcDB.BeginTransaction()

            sSql = Sql_Update_Set_01()
            ' A zero result is treated as another user having processed the record first; the
            ' message tells the user this and asks them to return to the menu.
            If odbcDB.ExecuteSql5(sSql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            sSql = Sql_Update_Set_02()
            ' If the first statement succeeded and this one returns zero, the exception still
            ' leads to the Catch, where the rollback also undoes the first statement.
            If odbcDB.ExecuteSql5(sSql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' Commit happens only after both statements returned a nonzero result.
            odbcDB.CommitTransaction()

            odbcDB.Disconnect()
            ' gupdchk(1) and (2) change only after the commit, so a failed update leaves them and
            ' the session value as they were, although gupdchk(0) already holds the new stamp.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            ' Stores the array in the session so later requests in this session start from the
            ' stamp written here.
            Session("UpdChk") = gupdchk
            rtnVal = True
        Catch ex As Exception
            ' When Connect failed, odbcBegin is still False, so there is nothing to roll back and
            ' no Disconnect is attempted.
            If odbcBegin = True Then
                odbcDB.RollbackTransaction()
                odbcDB.Disconnect()
            End If
            ' The label passed here is "Data_Updatet"; the error is shown rather than thrown, and
            ' the function returns False.
            JMsgBox("Data_Updatet", ex.Message)
        Finally
        End Try

        Return (rtnVal)

    End Function
    ''' <summary>
    ''' Runs the same two statements on the caller's connection without beginning, committing or
    ''' rolling back a transaction, so the caller controls the outcome of both. A zero result
    ''' throws, is logged and is rethrown. gupdchk(0) gets the new stamp even when this fails, but
    ''' gupdchk(1), gupdchk(2) and the session are updated only on success.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        Dim sSql As String = ""
        Dim rtnVal As Boolean = False

        Dim nowMethod As String = MethodBase.GetCurrentMethod.Name

        Dim dtDateTime As DateTime = DateTime.Now

        ' Same stamp rule as the other Data_Update, including the cut to 20 characters on the next
        ' line.
        gupdchk(0) = dtDateTime.ToString("yyyy/MM/dd HH:mm:ss") & dtDateTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            sSql = Sql_Update_Set_01()
            If db.ExecuteSql5(sSql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            sSql = Sql_Update_Set_02()
            If db.ExecuteSql5(sSql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk
            rtnVal = True
        Catch ex As Exception
            Dim rAddr As String = HttpContext.Current.Request.UserHostAddress
            Dim rBrows As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, rAddr, rBrows, GUserID, "H082F画", nowMethod, ex.Source, ex.Message))
            Throw ex
        Finally
        End Try

        Return (rtnVal)

    End Function

    ''' <summary>
    ''' Runs the checks for the current record and shows their results in the page. It clears every
    ''' marker label, empties and rebuilds the error data through ClsCheck, and marks the pair of
    ''' labels for each day offset 1 to 60 that has error rows, then focuses the first marked entry
    ''' and opens the error print page. It returns True only if all of this finishes without an
    ''' exception.
    ''' </summary>
    Private Function Data_Check() As Boolean

        ' The result stays False unless the end of the Try is reached.
        Data_Check = False

        ' The checker is opened before the Try and closed in Finally, so once Open has succeeded
        ' it is closed on both success and failure.
        Dim CLS As New ClsCheck
        Dim wDate, wDate3 As Date
        Dim i As Integer = 0

        CLS.Open()

        ' The year, both codes and gdiv are copied into the checker before any check method is
        ' called.
        CLS.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        CLS.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        CLS.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        CLS.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        CLS.gdiv = gdiv

        Try

            ' All 120 labels (four groups of 15 positions, two labels per position) are blanked
            ' first, so a day that no longer has errors loses its earlier ERR or CHK marker.
            H1010MK.Text = ""
            H1020MK.Text = ""
            H1030MK.Text = ""
            H1040MK.Text = ""
            H1050MK.Text = ""
            H1060MK.Text = ""
            H1070MK.Text = ""
            H1080MK.Text = ""
            H1090MK.Text = ""
            H1100MK.Text = ""
            H1110MK.Text = ""
            H1120MK.Text = ""
            H1130MK.Text = ""
            H1140MK.Text = ""
            H1150MK.Text = ""
            H1011MK.Text = ""
            H1021MK.Text = ""
            H1031MK.Text = ""
            H1041MK.Text = ""
            H1051MK.Text = ""
            H1061MK.Text = ""
            H1071MK.Text = ""
            H1081MK.Text = ""
            H1091MK.Text = ""
            H1101MK.Text = ""
            H1111MK.Text = ""
            H1121MK.Text = ""
            H1131MK.Text = ""
            H1141MK.Text = ""
            H1151MK.Text = ""
            H2010MK.Text = ""
            H2020MK.Text = ""
            H2030MK.Text = ""
            H2040MK.Text = ""
            H2050MK.Text = ""
            H2060MK.Text = ""
            H2070MK.Text = ""
            H2080MK.Text = ""
            H2090MK.Text = ""
            H2100MK.Text = ""
            H2110MK.Text = ""
            H2120MK.Text = ""
            H2130MK.Text = ""
            H2140MK.Text = ""
            H2150MK.Text = ""
            H2011MK.Text = ""
            H2021MK.Text = ""
            H2031MK.Text = ""
            H2041MK.Text = ""
            H2051MK.Text = ""
            H2061MK.Text = ""
            H2071MK.Text = ""
            H2081MK.Text = ""
            H2091MK.Text = ""
            H2101MK.Text = ""
            H2111MK.Text = ""
            H2121MK.Text = ""
            H2131MK.Text = ""
            H2141MK.Text = ""
            H2151MK.Text = ""
            H3010MK.Text = ""
            H3020MK.Text = ""
            H3030MK.Text = ""
            H3040MK.Text = ""
            H3050MK.Text = ""
            H3060MK.Text = ""
            H3070MK.Text = ""
            H3080MK.Text = ""
            H3090MK.Text = ""
            H3100MK.Text = ""
            H3110MK.Text = ""
            H3120MK.Text = ""
            H3130MK.Text = ""
            H3140MK.Text = ""
            H3150MK.Text = ""
            H3011MK.Text = ""
            H3021MK.Text = ""
            H3031MK.Text = ""
            H3041MK.Text = ""
            H3051MK.Text = ""
            H3061MK.Text = ""
            H3071MK.Text = ""
            H3081MK.Text = ""
            H3091MK.Text = ""
            H3101MK.Text = ""
            H3111MK.Text = ""
            H3121MK.Text = ""
            H3131MK.Text = ""
            H3141MK.Text = ""
            H3151MK.Text = ""
            H4010MK.Text = ""
            H4020MK.Text = ""
            H4030MK.Text = ""
            H4040MK.Text = ""
            H4050MK.Text = ""
            H4060MK.Text = ""
            H4070MK.Text = ""
            H4080MK.Text = ""
            H4090MK.Text = ""
            H4100MK.Text = ""
            H4110MK.Text = ""
            H4120MK.Text = ""
            H4130MK.Text = ""
            H4140MK.Text = ""
            H4150MK.Text = ""
            H4011MK.Text = ""
            H4021MK.Text = ""
            H4031MK.Text = ""
            H4041MK.Text = ""
            H4051MK.Text = ""
            H4061MK.Text = ""
            H4071MK.Text = ""
            H4081MK.Text = ""
            H4091MK.Text = ""
            H4101MK.Text = ""
            H4111MK.Text = ""
            H4121MK.Text = ""
            H4131MK.Text = ""
            H4141MK.Text = ""
            H4151MK.Text = ""

            ' Holds the first day offset (1 to 60) that received a marker; 0 means nothing was
            ' marked yet.
            Dim Focsno As Integer = 0

            ' Both error stores are cleared before H082FCHK and HJERR作 run, in this order, so the
            ' lookups below see only rows from this run.
            CLS.HJERR削()
            CLS.HJERRW削()

            CLS.H082FCHK(0)
            CLS.HJERR作(1)

            ' With Option Strict Off, gﾈﾝﾄﾞ is converted to Date implicitly here; a value that
            ' cannot be read as a date throws and ends in the Catch.
            wDate = gﾈﾝﾄﾞ
            ' Offset i maps to label group (i - 1) \ 15 + 1 and position (i - 1) Mod 15 + 1. For
            ' example, i = 17 gives group 2, position 2, so H2020MK and H2021MK; i = 45 gives
            ' group 3, position 15, so H3150MK and H3151MK.
            For i = 1 To 60
                wDate3 = DateAdd("d", i, wDate)
                ' Asks whether a row marked '×' exists for that date. The date is joined into the
                ' condition through VB's default Date-to-String conversion, so its text depends on
                ' the current culture's date format.
                If CLS.Exist(1, "EH82F01", "HJERR", "ERRCD", "正誤 = '×' And TUKI ='" & wDate3 & "'") = True Then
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
                            H1100MK.Text = "ERR"
                            H1101MK.Text = "ERR"
                        Case 11
                            H1110MK.Text = "ERR"
                            H1111MK.Text = "ERR"
                        Case 12
                            H1120MK.Text = "ERR"
                            H1121MK.Text = "ERR"
                        Case 13
                            H1130MK.Text = "ERR"
                            H1131MK.Text = "ERR"
                        Case 14
                            H1140MK.Text = "ERR"
                            H1141MK.Text = "ERR"
                        Case 15
                            H1150MK.Text = "ERR"
                            H1151MK.Text = "ERR"
                        Case 16
                            H2010MK.Text = "ERR"
                            H2011MK.Text = "ERR"
                        Case 17
                            H2020MK.Text = "ERR"
                            H2021MK.Text = "ERR"
                        Case 18
                            H2030MK.Text = "ERR"
                            H2031MK.Text = "ERR"
                        Case 19
                            H2040MK.Text = "ERR"
                            H2041MK.Text = "ERR"
                        Case 20
                            H2050MK.Text = "ERR"
                            H2051MK.Text = "ERR"
                        Case 21
                            H2060MK.Text = "ERR"
                            H2061MK.Text = "ERR"
                        Case 22
                            H2070MK.Text = "ERR"
                            H2071MK.Text = "ERR"
                        Case 23
                            H2080MK.Text = "ERR"
                            H2081MK.Text = "ERR"
                        Case 24
                            H2090MK.Text = "ERR"
                            H2091MK.Text = "ERR"
                        Case 25
                            H2100MK.Text = "ERR"
                            H2101MK.Text = "ERR"
                        Case 26
                            H2110MK.Text = "ERR"
                            H2111MK.Text = "ERR"
                        Case 27
                            H2120MK.Text = "ERR"
                            H2121MK.Text = "ERR"
                        Case 28
                            H2130MK.Text = "ERR"
                            H2131MK.Text = "ERR"
                        Case 29
                            H2140MK.Text = "ERR"
                            H2141MK.Text = "ERR"
                        Case 30
                            H2150MK.Text = "ERR"
                            H2151MK.Text = "ERR"
                        Case 31
                            H3010MK.Text = "ERR"
                            H3011MK.Text = "ERR"
                        Case 32
                            H3020MK.Text = "ERR"
                            H3021MK.Text = "ERR"
                        Case 33
                            H3030MK.Text = "ERR"
                            H3031MK.Text = "ERR"
                        Case 34
                            H3040MK.Text = "ERR"
                            H3041MK.Text = "ERR"
                        Case 35
                            H3050MK.Text = "ERR"
                            H3051MK.Text = "ERR"
                        Case 36
                            H3060MK.Text = "ERR"
                            H3061MK.Text = "ERR"
                        Case 37
                            H3070MK.Text = "ERR"
                            H3071MK.Text = "ERR"
                        Case 38
                            H3080MK.Text = "ERR"
                            H3081MK.Text = "ERR"
                        Case 39
                            H3090MK.Text = "ERR"
                            H3091MK.Text = "ERR"
                        Case 40
                            H3100MK.Text = "ERR"
                            H3101MK.Text = "ERR"
                        Case 41
                            H3110MK.Text = "ERR"
                            H3111MK.Text = "ERR"
                        Case 42
                            H3120MK.Text = "ERR"
                            H3121MK.Text = "ERR"
                        Case 43
                            H3130MK.Text = "ERR"
                            H3131MK.Text = "ERR"
                        Case 44
                            H3140MK.Text = "ERR"
                            H3141MK.Text = "ERR"
                        Case 45
                            H3150MK.Text = "ERR"
                            H3151MK.Text = "ERR"
                        Case 46
                            H4010MK.Text = "ERR"
                            H4011MK.Text = "ERR"
                        Case 47
                            H4020MK.Text = "ERR"
                            H4021MK.Text = "ERR"
                        Case 48
                            H4030MK.Text = "ERR"
                            H4031MK.Text = "ERR"
                        Case 49
                            H4040MK.Text = "ERR"
                            H4041MK.Text = "ERR"
                        Case 50
                            H4050MK.Text = "ERR"
                            H4051MK.Text = "ERR"
                        Case 51
                            H4060MK.Text = "ERR"
                            H4061MK.Text = "ERR"
                        Case 52
                            H4070MK.Text = "ERR"
                            H4071MK.Text = "ERR"
                        Case 53
                            H4080MK.Text = "ERR"
                            H4081MK.Text = "ERR"
                        Case 54
                            H4090MK.Text = "ERR"
                            H4091MK.Text = "ERR"
                        Case 55
                            H4100MK.Text = "ERR"
                            H4101MK.Text = "ERR"
                        Case 56
                            H4110MK.Text = "ERR"
                            H4111MK.Text = "ERR"
                        Case 57
                            H4120MK.Text = "ERR"
                            H4121MK.Text = "ERR"
                        Case 58
                            H4130MK.Text = "ERR"
                            H4131MK.Text = "ERR"
                        Case 59
                            H4140MK.Text = "ERR"
                            H4141MK.Text = "ERR"
                        Case 60
                            H4150MK.Text = "ERR"
                            H4151MK.Text = "ERR"
                    End Select

                    ' Because i rises, this keeps the earliest day that has an '×' row.
                    If Focsno = 0 Then
                        Focsno = i
                    End If
                End If
            Next i

            ' The '△' pass runs after the '×' pass, so a day that has both kinds of row ends up
            ' showing CHK, not ERR.
            wDate = gﾈﾝﾄﾞ
            For i = 1 To 60
                wDate3 = DateAdd("d", i, wDate)
                If CLS.Exist(1, "EH82F01", "HJERR", "ERRCD", "正誤 = '△' And TUKI ='" & wDate3 & "'") = True Then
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
                            H1100MK.Text = "CHK"
                            H1101MK.Text = "CHK"
                        Case 11
                            H1110MK.Text = "CHK"
                            H1111MK.Text = "CHK"
                        Case 12
                            H1120MK.Text = "CHK"
                            H1121MK.Text = "CHK"
                        Case 13
                            H1130MK.Text = "CHK"
                            H1131MK.Text = "CHK"
                        Case 14
                            H1140MK.Text = "CHK"
                            H1141MK.Text = "CHK"
                        Case 15
                            H1150MK.Text = "CHK"
                            H1151MK.Text = "CHK"
                        Case 16
                            H2010MK.Text = "CHK"
                            H2011MK.Text = "CHK"
                        Case 17
                            H2020MK.Text = "CHK"
                            H2021MK.Text = "CHK"
                        Case 18
                            H2030MK.Text = "CHK"
                            H2031MK.Text = "CHK"
                        Case 19
                            H2040MK.Text = "CHK"
                            H2041MK.Text = "CHK"
                        Case 20
                            H2050MK.Text = "CHK"
                            H2051MK.Text = "CHK"
                        Case 21
                            H2060MK.Text = "CHK"
                            H2061MK.Text = "CHK"
                        Case 22
                            H2070MK.Text = "CHK"
                            H2071MK.Text = "CHK"
                        Case 23
                            H2080MK.Text = "CHK"
                            H2081MK.Text = "CHK"
                        Case 24
                            H2090MK.Text = "CHK"
                            H2091MK.Text = "CHK"
                        Case 25
                            H2100MK.Text = "CHK"
                            H2101MK.Text = "CHK"
                        Case 26
                            H2110MK.Text = "CHK"
                            H2111MK.Text = "CHK"
                        Case 27
                            H2120MK.Text = "CHK"
                            H2121MK.Text = "CHK"
                        Case 28
                            H2130MK.Text = "CHK"
                            H2131MK.Text = "CHK"
                        Case 29
                            H2140MK.Text = "CHK"
                            H2141MK.Text = "CHK"
                        Case 30
                            H2150MK.Text = "CHK"
                            H2151MK.Text = "CHK"
                        Case 31
                            H3010MK.Text = "CHK"
                            H3011MK.Text = "CHK"
                        Case 32
                            H3020MK.Text = "CHK"
                            H3021MK.Text = "CHK"
                        Case 33
                            H3030MK.Text = "CHK"
                            H3031MK.Text = "CHK"
                        Case 34
                            H3040MK.Text = "CHK"
                            H3041MK.Text = "CHK"
                        Case 35
                            H3050MK.Text = "CHK"
                            H3051MK.Text = "CHK"
                        Case 36
                            H3060MK.Text = "CHK"
                            H3061MK.Text = "CHK"
                        Case 37
                            H3070MK.Text = "CHK"
                            H3071MK.Text = "CHK"
                        Case 38
                            H3080MK.Text = "CHK"
                            H3081MK.Text = "CHK"
                        Case 39
                            H3090MK.Text = "CHK"
                            H3091MK.Text = "CHK"
                        Case 40
                            H3100MK.Text = "CHK"
                            H3101MK.Text = "CHK"
                        Case 41
                            H3110MK.Text = "CHK"
                            H3111MK.Text = "CHK"
                        Case 42
                            H3120MK.Text = "CHK"
                            H3121MK.Text = "CHK"
                        Case 43
                            H3130MK.Text = "CHK"
                            H3131MK.Text = "CHK"
                        Case 44
                            H3140MK.Text = "CHK"
                            H3141MK.Text = "CHK"
                        Case 45
                            H3150MK.Text = "CHK"
                            H3151MK.Text = "CHK"
                        Case 46
                            H4010MK.Text = "CHK"
                            H4011MK.Text = "CHK"
                        Case 47
                            H4020MK.Text = "CHK"
                            H4021MK.Text = "CHK"
                        Case 48
                            H4030MK.Text = "CHK"
                            H4031MK.Text = "CHK"
                        Case 49
                            H4040MK.Text = "CHK"
                            H4041MK.Text = "CHK"
                        Case 50
                            H4050MK.Text = "CHK"
                            H4051MK.Text = "CHK"
                        Case 51
                            H4060MK.Text = "CHK"
                            H4061MK.Text = "CHK"
                        Case 52
                            H4070MK.Text = "CHK"
                            H4071MK.Text = "CHK"
                        Case 53
                            H4080MK.Text = "CHK"
                            H4081MK.Text = "CHK"
                        Case 54
                            H4090MK.Text = "CHK"
                            H4091MK.Text = "CHK"
                        Case 55
                            H4100MK.Text = "CHK"
                            H4101MK.Text = "CHK"
                        Case 56
                            H4110MK.Text = "CHK"
                            H4111MK.Text = "CHK"
                        Case 57
                            H4120MK.Text = "CHK"
                            H4121MK.Text = "CHK"
                        Case 58
                            H4130MK.Text = "CHK"
                            H4131MK.Text = "CHK"
                        Case 59
                            H4140MK.Text = "CHK"
                            H4141MK.Text = "CHK"
                        Case 60
                            H4150MK.Text = "CHK"
                            H4151MK.Text = "CHK"
                    End Select
                    ' Focsno is set here only when the first pass marked nothing, so focus goes to
                    ' the earliest ERR day if any exists, and otherwise to the earliest CHK day.
                    If Focsno = 0 Then
                        Focsno = i
                    End If
                End If
            Next i

            If Focsno <> 0 Then
                ' The offset is padded to two digits to form the control ID, so Focsno = 7 gives
                ' "H001107" and 60 gives "H001160". If no control has that ID, calling Focus
                ' throws, and the Catch shows the message and the function returns False.
                Me.Page.FindControl("H0011" & Focsno.ToString("00")).Focus()
            End If

            ' The parameter object is flagged and put in the session before the print window
            ' opens, and this happens whether or not any day was marked.
            pm.gikbn1 = 1
            Session("Param") = pm
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            Data_Check = True
        Catch ex As Exception
            ' An exception anywhere in the Try skips the print window and leaves the result False;
            ' the labels keep whatever markers were set before the failure.
            JMsgBox("Data_Check", ex.Message)
        Finally
            CLS.Close()
        End Try

        Exit Function

    End Function

    ''' <summary>
    ''' Builds the select for the current record. HENY09F21 is left-joined to HENY09F22 on NENDO,
    ''' TCD and HCD, so the main row is returned even when no matching detail row exists; the detail
    ''' columns then come back null. Every column is aliased with a tb1_ or tb2_ prefix, so the two
    ''' UPDCHK columns stay distinguishable in the reader.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim sSql As String
        sSql = ""
        sSql = "select "
        sSql = sSql & " tb1.DIV as tb1_DIV"
        sSql = sSql & ",tb1.NENDO as tb1_NENDO"
        sSql = sSql & ",tb1.TCD as tb1_TCD"
        sSql = sSql & ",tb1.HCD as tb1_HCD"
        sSql = sSql & ",tb1.H0001 as tb1_H0001"
        sSql = sSql & ",tb1.H0011 as tb1_H0011"
        sSql = sSql & ",tb1.H0012 as tb1_H0012"
        sSql = sSql & ",tb1.H0014 as tb1_H0014"
        sSql = sSql & ",tb1.H0015 as tb1_H0015"
        sSql = sSql & ",tb1.H0016 as tb1_H0016"
        sSql = sSql & ",tb1.H0001 as tb1_H0001"
        sSql = sSql & ",tb1.H0010 as tb1_H0010"
        sSql = sSql & ",tb1.H0013 as tb1_H0013"
        sSql = sSql & ",tb1.H0017 as tb1_H0017"
        sSql = sSql & ",tb1.H0018 as tb1_H0018"
        sSql = sSql & ",tb1.H0019 as tb1_H0019"
        sSql = sSql & ",tb2.H0151 as tb2_H0151"
        sSql = sSql & ",tb2.H1501 as tb2_H1501"
        sSql = sSql & ",tb2.H1502 as tb2_H1502"
        sSql = sSql & ",tb2.H1503 as tb2_H1503"
        sSql = sSql & ",tb2.H1504 as tb2_H1504"
        sSql = sSql & ",tb2.H1505 as tb2_H1505"
        sSql = sSql & ",tb2.H1506 as tb2_H1506"
        sSql = sSql & ",tb2.H1508 as tb2_H1508"
        sSql = sSql & ",tb2.H1509 as tb2_H1509"
        sSql = sSql & ",tb2.H2501 as tb2_H2501"
        sSql = sSql & ",tb2.H2502 as tb2_H2502"
        sSql = sSql & ",tb2.H2503 as tb2_H2503"
        sSql = sSql & ",tb2.H2504 as tb2_H2504"
        sSql = sSql & ",tb2.H2505 as tb2_H2505"
        sSql = sSql & ",tb2.H2506 as tb2_H2506"
        sSql = sSql & ",tb2.H2508 as tb2_H2508"
        sSql = sSql & ",tb2.H2509 as tb2_H2509"
        sSql = sSql & ",tb2.H3501 as tb2_H3501"
        sSql = sSql & ",tb2.H3502 as tb2_H3502"
        sSql = sSql & ",tb2.H3503 as tb2_H3503"
        sSql = sSql & ",tb2.H3504 as tb2_H3504"
        sSql = sSql & ",tb2.H3505 as tb2_H3505"
        sSql = sSql & ",tb2.H3508 as tb2_H3508"
        sSql = sSql & ",tb2.H3509 as tb2_H3509"
        sSql = sSql & ",tb2.H4501 as tb2_H4501"
        sSql = sSql & ",tb2.H4502 as tb2_H4502"
        sSql = sSql & ",tb2.H4503 as tb2_H4503"
        sSql = sSql & ",tb2.H4504 as tb2_H4504"
        sSql = sSql & ",tb2.H4505 as tb2_H4505"
        sSql = sSql & ",tb2.H4508 as tb2_H4508"
        sSql = sSql & ",tb2.H4509 as tb2_H4509"
        sSql = sSql & ",tb1.UPDCHK as tb1_UPDCHK"
        sSql = sSql & ",tb2.UPDCHK as tb2_UPDCHK"
        sSql = sSql & " from HENY09F21 as tb1"
        sSql = sSql & " left join HENY09F22 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' NENDO is compared as quoted text, while TCD and HCD are inserted without quotes as
        ' numbers, so the leading zeros in 001 are not significant and the range is 1 to 887. When
        ' HCD falls outside that range, no row is returned and Data_Set ends with no call to
        ' Gamen_Set.
        sSql = sSql & " " & " where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'   and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   tb1.HCD between 001 and 887"
        sSql = sSql & ";"

        ' Returned by assigning to the function name; the text ends with the semicolon added just
        ' above.
        Sql_Select_Set = sSql

    End Function

End Class
