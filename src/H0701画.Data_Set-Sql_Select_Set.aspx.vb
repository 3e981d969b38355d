' Loads one year's record for a prefecture and insurer code from two joined tables and hands the
' first row to Gamen_Set. It also writes the record back through two update statements, each
' checked on its result, and runs a check pass that marks screen fields with "ERR" before opening
' an error print window. Data_Set and Data_Update each come in two forms. The parameterless form
' opens and closes its own "kokuho" connection and shows errors with JMsgBox. The form taking an
' OdbcDbIf works on the caller's open connection, writes an error log line and rethrows. Both
' update forms stamp gupdchk and store it in Session("UpdChk") only after both statements affect
' rows.
Imports System.Data.Odbc
Imports SELNETIX.CCM
Imports System.Web
Imports System.Web.UI.WebControls
Imports SELNETIX.ClsComFnc
Imports System.Data.SqlClient

Partial Public Class H0701画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' データ取得
    ''' </summary>
    Private Function Data_Set() As Boolean
        ' Starts as Nothing so the Catch block can tell whether ExecuteSql2 ever returned a reader
        ' before it disposes one.
        Dim dr As OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim db_reader As New OdbcDbIf
        Data_Set = False

        ' The query is built from the key fields as they stand at call time, before any database
        ' work begins.
        sql = Sql_Select_Set()

        Try

            ' This form owns the connection from here until Disconnect. The overload taking an
            ' OdbcDbIf is the one that works on a connection a caller already has open.
            db_reader.Connect("kokuho")

            ' The reader returned here is disposed only after Gamen_Set has consumed the row.
            dr = db_reader.ExecuteSql2(sql)

            ' Only the first row is read, even if the join returns more. With no row, Gamen_Set is
            ' never called and the screen keeps whatever it already showed, yet the method still
            ' returns True. For example, an insurer code of 299 fails the "between 300 and 887"
            ' filter, yields no row and returns True with nothing set.
            If dr.HasRows Then
                dr.Read()
                '画面内容を設定
                Gamen_Set(dr)
            End If

            db_reader.Disconnect()
            dr.Dispose()

            ' True means the query ran without error, not that a row was found.
            Data_Set = True

        Catch ex As Exception
            ' If Connect or ExecuteSql2 threw, dr is still Nothing, so only a reader that was
            ' actually returned is disposed. Disconnect is called on every failure, including when
            ' Connect itself failed.
            If dr IsNot Nothing Then dr.Dispose()
            db_reader.Disconnect()
            ' The error is shown to the user and swallowed, so callers see only the False return.
            JMsgBox("Data_Set", ex.Message)

        End Try
    End Function
    ''' <summary>
    ''' Same read as the parameterless Data_Set, but on a connection the caller opened and will
    ''' close: it neither connects nor disconnects. Since any error is rethrown, it either returns
    ''' True or throws, never returning False.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim sql As String = ""
        Data_Set = False

        ' Taken by reflection so the log line names this method; it resolves to "Data_Set".
        Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        sql = Sql_Select_Set()
        Try

            dr = db.ExecuteSql2(sql)

            ' As in the other form, at most the first row reaches Gamen_Set, and an empty result
            ' still returns True.
            If dr.HasRows Then
                dr.Read()
                '画面内容を設定
                Gamen_Set(dr)
            End If

            dr.Dispose()

            Data_Set = True

        Catch ex As Exception
            ' The log line is formatted from these values, passed in this order to
            ' cm.ErrorLogMessageFormat: the client address, the browser name joined directly to
            ' its version with no separator, guserid, the page name, this method's name, and the
            ' exception's source and message.
            Dim HostIP As String = HttpContext.Current.Request.UserHostAddress
            Dim WebbBrowser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, HostIP, WebbBrowser, guserid, "H0701画", MethodName, ex.Source, ex.Message))
            ' Only the reader is disposed here; the connection is left open for the caller, which
            ' owns it.
            If dr IsNot Nothing Then dr.Dispose()
            ' Rethrown, so the error is not shown to the user here; the caller receives the
            ' exception and decides what to do with its connection.
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' データ 更新
    ''' </summary>
    Private Function Data_Update() As Boolean
        Dim sql As String = ""
        Dim db_update As New OdbcDbIf
        ' Set only once Connect has returned. The Catch block therefore rolls back and disconnects
        ' only when a connection was opened; a failure inside Connect skips both.
        Dim wintrn As Boolean = False

        Data_Update = False
        ' One clock read serves as the new update stamp. It is written to gupdchk(0) before the
        ' Try, so even a failed update leaves gupdchk(0) changed while gupdchk(1), gupdchk(2) and
        ' the session copy keep their previous values.
        Dim dtDate As Date = Date.Now
        '更新チェック用
        gupdchk(0) = dtDate.ToString("yyyy/MM/dd HH:mm:ss") & dtDate.Millisecond.ToString("000")
        ' The stamp is 19 characters of date and time plus the millisecond padded to three digits,
        ' cut to 20. So only the leading digit of the millisecond survives: 456 gives "4" and 7
        ' gives "0". The cut cannot fail, since the millisecond adds three digits.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try

            db_update.Connect("kokuho")
            wintrn = True

            ' Both statements run inside one transaction, so either both changes are committed or,
            ' through the Catch, both are rolled back.
            db_update.BeginTransaction()

            sql = Sql_Update_Set_01()

            ' A zero result from ExecuteSql5 is treated as another user having handled the record
            ' first. The thrown message goes to the Catch, which rolls back and shows it.
            If db_update.ExecuteSql5(sql) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            sql = Sql_Update_Set_02()

            ' The second statement is held to the same rule. If it returns zero, the first
            ' statement's change is rolled back along with it.
            If db_update.ExecuteSql5(sql) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If


            ' Commit comes before the stamps are copied, so gupdchk(1) and gupdchk(2) take the new
            ' value only once the database holds it.
            db_update.CommitTransaction()

            ' The connection is closed here only after a successful commit; on failure the Catch
            ' closes it instead.
            db_update.Disconnect()
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)

            ' The whole array, now holding the same stamp in its first three slots, is stored in
            ' the session.
            Session("UpdChk") = gupdchk

            Data_Update = True

        Catch ex As Exception
            If wintrn Then
                db_update.RollbackTransaction()
                db_update.Disconnect()
            End If
            ' Errors are shown to the user and swallowed, and the method returns False.
            JMsgBox("Data_Updatet", ex.Message)

        End Try
    End Function
    ''' <summary>
    ''' Runs the same two checked statements on the caller's connection with no transaction of its
    ''' own, so commit or rollback after a failure is left to the caller. It returns True or throws.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim sql As String = ""
        Data_Update = False

        Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Dim dtDate As Date = Date.Now
        '更新チェック用
        gupdchk(0) = dtDate.ToString("yyyy/MM/dd HH:mm:ss") & dtDate.Millisecond.ToString("000")
        ' Cut to 20 characters exactly as in the parameterless Data_Update.
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try


            sql = Sql_Update_Set_01()

            ' A zero result throws inside the Try, so it is logged below and rethrown like any
            ' database error.
            If db.ExecuteSql5(sql) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            sql = Sql_Update_Set_02()

            If db.ExecuteSql5(sql) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' Reached only when both statements affected rows; the session copy changes only then.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)

            Session("UpdChk") = gupdchk

            Data_Update = True

        Catch ex As Exception
            ' Same log line as in Data_Set(db), but carrying this method's name.
            Dim HostIP As String = HttpContext.Current.Request.UserHostAddress
            Dim WebbBrowser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, HostIP, WebbBrowser, guserid, "H0701画", MethodName, ex.Source, ex.Message))
            ' This method does not undo the first statement when the second returns zero; that
            ' change stays on the caller's connection.
            Throw ex
        End Try
    End Function

    ''' <summary>
    '''データチェック処理
    ''' </summary>
    Private Function Data_Check() As Boolean
        Data_Check = False
        Dim sm As New ClsCheck

        ' Open and the five key copies sit outside the Try, so a failure there propagates to the
        ' caller instead of reaching JMsgBox, and the Finally does not run.
        sm.Open()

        '本県市番号
        sm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        '保健者番号
        sm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        '処理年月
        sm.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        '年度
        sm.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        'ディビジョン()
        sm.gdiv = gdiv

        Try

            ' All 28 markers are blanked first so that only errors found by this pass are shown.
            ' Without this, an "ERR" from an earlier check would stay on screen after the error
            ' was corrected.
            H1021MK.Text = ""
            H1031MK.Text = ""
            H1171MK.Text = ""
            H1181MK.Text = ""
            H1183MK.Text = ""
            H2021MK.Text = ""
            H2031MK.Text = ""
            H2171MK.Text = ""
            H2181MK.Text = ""
            H2183MK.Text = ""
            H3021MK.Text = ""
            H3031MK.Text = ""
            H3171MK.Text = ""
            H3181MK.Text = ""
            H3183MK.Text = ""
            H4021MK.Text = ""
            H4031MK.Text = ""
            H4171MK.Text = ""
            H4181MK.Text = ""
            H4183MK.Text = ""

            H1191MK.Text = ""
            H2191MK.Text = ""
            H3191MK.Text = ""
            H4191MK.Text = ""

            H1182MK.Text = ""
            H2182MK.Text = ""
            H3182MK.Text = ""
            H4182MK.Text = ""


            'HJERR WORK からHJERRに移送
            sm.HJERR削()
            ' The calls run in this order: HJERR削 and HJERRW削, then H0701CHK(0), then HJERR作(28).
            ' The Exist checks below read HJERR only after all four have finished.
            sm.HJERRW削()
            sm.H0701CHK(0)
            sm.HJERR作(28)


            ' Each check asks whether HJERR holds a row with the given ERRCD and 正誤 = '×', and
            ' sets one marker to "ERR" if so. Codes EH07101 to EH07128 run in blocks of seven, one
            ' block for each prefix H1 to H4, each block in the order 181, 183, 191, 182, 021,
            ' 031, 171. For example, EH07115 is 14 past EH07101, giving block 3 at position 0, so
            ' it flags H3181MK.
            If sm.Exist(1, "EH07101", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H1181MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07102", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H1183MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07103", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H1191MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07104", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H1182MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07105", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H1021MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07106", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H1031MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07107", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H1171MK.Text = "ERR"
            End If

            ' EH07108 starts the second block of seven, so the codes from here to EH07114 flag the
            ' H2 markers.
            If sm.Exist(1, "EH07108", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H2181MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07109", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H2183MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07110", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H2191MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07111", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H2182MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07112", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H2021MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07113", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H2031MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07114", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H2171MK.Text = "ERR"
            End If

            ' EH07115 to EH07121 form the third block and flag the H3 markers.
            If sm.Exist(1, "EH07115", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H3181MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07116", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H3183MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07117", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H3191MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07118", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H3182MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07119", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H3021MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07120", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H3031MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07121", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H3171MK.Text = "ERR"
            End If

            ' EH07122 to EH07128 form the last block and flag the H4 markers.
            If sm.Exist(1, "EH07122", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H4181MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07123", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H4183MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07124", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H4191MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07125", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H4182MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07126", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H4021MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07127", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H4031MK.Text = "ERR"
            End If

            If sm.Exist(1, "EH07128", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H4171MK.Text = "ERR"
            End If

            ' The print window is opened after every pass that reaches this point, whether or not
            ' any marker was set. pm, with gikbn1 set to 1, is stored in Session("Param") before
            ' the window is opened.
            pm.gikbn1 = 1
            Session("Param") = pm

            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            Data_Check = True

        Catch ex As Exception
            ' On failure the message is shown and False is returned. Markers set before the
            ' failure stay as they are, and the print window is not opened.
            JMsgBox("Data_Check", ex.Message)

        Finally
            ' Closes the ClsCheck object opened above, whether the checks succeeded or threw.
            sm.Close()

        End Try
    End Function

    ''' <summary>
    ''' データ取得SQL文作成
    ''' </summary>
    Private Function Sql_Select_Set() As String
        ' The empty assignment is at once replaced by "select ". The statement is then built by
        ' appending fragments that each start with a comma or a space, so no separator is needed
        ' between them.
        Sql_Select_Set = ""

        Sql_Select_Set = "select "

        'HENY08011
        Sql_Select_Set += " tb1.NENDO as tb1_NENDO"                  '年度
        ' Every column carries an alias made of its table prefix and its own name. Names present
        ' in both tables, such as UPDCHK, therefore stay distinct in the result row.
        Sql_Select_Set += ",tb1.TCD as tb1_TCD"
        Sql_Select_Set += ",tb1.HCD as tb1_HCD"
        Sql_Select_Set += ",tb1.H104001 as tb1_H104001"
        Sql_Select_Set += ",tb1.H104002 as tb1_H104002"
        Sql_Select_Set += ",tb1.H104003 as tb1_H104003"
        Sql_Select_Set += ",tb1.H104004 as tb1_H104004"
        Sql_Select_Set += ",tb1.H104005 as tb1_H104005"
        Sql_Select_Set += ",tb1.H104006 as tb1_H104006"
        Sql_Select_Set += ",tb1.H104007 as tb1_H104007"
        Sql_Select_Set += ",tb1.H104008 as tb1_H104008"
        Sql_Select_Set += ",tb1.H104009 as tb1_H104009"
        Sql_Select_Set += ",tb1.H104101 as tb1_H104101"
        Sql_Select_Set += ",tb1.H104102 as tb1_H104102"
        Sql_Select_Set += ",tb1.H104103 as tb1_H104103"
        Sql_Select_Set += ",tb1.H104104 as tb1_H104104"
        Sql_Select_Set += ",tb1.H104105 as tb1_H104105"
        Sql_Select_Set += ",tb1.H104106 as tb1_H104106"
        Sql_Select_Set += ",tb1.H104107 as tb1_H104107"
        Sql_Select_Set += ",tb1.H104108 as tb1_H104108"
        Sql_Select_Set += ",tb1.H104109 as tb1_H104109"
        Sql_Select_Set += ",tb1.H104601 as tb1_H104601"
        Sql_Select_Set += ",tb1.H104602 as tb1_H104602"
        Sql_Select_Set += ",tb1.H104603 as tb1_H104603"
        Sql_Select_Set += ",tb1.H104604 as tb1_H104604"
        Sql_Select_Set += ",tb1.H104605 as tb1_H104605"
        Sql_Select_Set += ",tb1.H104606 as tb1_H104606"
        Sql_Select_Set += ",tb1.H104607 as tb1_H104607"
        Sql_Select_Set += ",tb1.H104608 as tb1_H104608"
        Sql_Select_Set += ",tb1.H104609 as tb1_H104609"
        Sql_Select_Set += ",tb1.H204601 as tb1_H204601"
        Sql_Select_Set += ",tb1.H204602 as tb1_H204602"
        Sql_Select_Set += ",tb1.H204603 as tb1_H204603"
        Sql_Select_Set += ",tb1.H204604 as tb1_H204604"
        Sql_Select_Set += ",tb1.H204605 as tb1_H204605"
        Sql_Select_Set += ",tb1.H204606 as tb1_H204606"
        Sql_Select_Set += ",tb1.H204607 as tb1_H204607"
        Sql_Select_Set += ",tb1.H204608 as tb1_H204608"
        Sql_Select_Set += ",tb1.H204609 as tb1_H204609"
        Sql_Select_Set += ",tb1.H204101 as tb1_H204101"
        Sql_Select_Set += ",tb1.H204102 as tb1_H204102"
        Sql_Select_Set += ",tb1.H204103 as tb1_H204103"
        Sql_Select_Set += ",tb1.H204104 as tb1_H204104"
        Sql_Select_Set += ",tb1.H204105 as tb1_H204105"
        Sql_Select_Set += ",tb1.H204106 as tb1_H204106"
        Sql_Select_Set += ",tb1.H204107 as tb1_H204107"
        Sql_Select_Set += ",tb1.H204108 as tb1_H204108"
        Sql_Select_Set += ",tb1.H204109 as tb1_H204109"
        Sql_Select_Set += ",tb1.H204001 as tb1_H204001"
        Sql_Select_Set += ",tb1.H204002 as tb1_H204002"
        Sql_Select_Set += ",tb1.H204003 as tb1_H204003"
        Sql_Select_Set += ",tb1.H204004 as tb1_H204004"
        Sql_Select_Set += ",tb1.H204005 as tb1_H204005"
        Sql_Select_Set += ",tb1.H204006 as tb1_H204006"
        Sql_Select_Set += ",tb1.H204007 as tb1_H204007"
        Sql_Select_Set += ",tb1.H204008 as tb1_H204008"
        Sql_Select_Set += ",tb1.H204009 as tb1_H204009"
        Sql_Select_Set += ",tb1.H200101 as tb1_H200101"
        Sql_Select_Set += ",tb1.H200102 as tb1_H200102"
        Sql_Select_Set += ",tb1.H200103 as tb1_H200103"
        Sql_Select_Set += ",tb1.H200104 as tb1_H200104"
        Sql_Select_Set += ",tb1.H200105 as tb1_H200105"
        Sql_Select_Set += ",tb1.H200106 as tb1_H200106"
        Sql_Select_Set += ",tb1.H200107 as tb1_H200107"
        Sql_Select_Set += ",tb1.H200108 as tb1_H200108"
        Sql_Select_Set += ",tb1.H200109 as tb1_H200109"
        Sql_Select_Set += ",tb1.H1021 as tb1_H1021"
        Sql_Select_Set += ",tb1.H1022 as tb1_H1022"
        Sql_Select_Set += ",tb1.H1023 as tb1_H1023"
        Sql_Select_Set += ",tb1.H1031 as tb1_H1031"
        Sql_Select_Set += ",tb1.H1032 as tb1_H1032"
        Sql_Select_Set += ",tb1.H1033 as tb1_H1033"
        Sql_Select_Set += ",tb1.H104201 as tb1_H104201"
        Sql_Select_Set += ",tb1.H104301 as tb1_H104301"
        Sql_Select_Set += ",tb1.H104701 as tb1_H104701"
        Sql_Select_Set += ",tb1.H104202 as tb1_H104202"
        Sql_Select_Set += ",tb1.H104302 as tb1_H104302"
        Sql_Select_Set += ",tb1.H104702 as tb1_H104702"
        Sql_Select_Set += ",tb1.H104203 as tb1_H104203"
        Sql_Select_Set += ",tb1.H104303 as tb1_H104303"
        Sql_Select_Set += ",tb1.H104703 as tb1_H104703"
        Sql_Select_Set += ",tb1.H104204 as tb1_H104204"
        Sql_Select_Set += ",tb1.H104304 as tb1_H104304"
        Sql_Select_Set += ",tb1.H104704 as tb1_H104704"
        Sql_Select_Set += ",tb1.H104205 as tb1_H104205"
        Sql_Select_Set += ",tb1.H104305 as tb1_H104305"
        Sql_Select_Set += ",tb1.H104705 as tb1_H104705"
        Sql_Select_Set += ",tb1.H104206 as tb1_H104206"
        Sql_Select_Set += ",tb1.H104306 as tb1_H104306"
        Sql_Select_Set += ",tb1.H104706 as tb1_H104706"
        Sql_Select_Set += ",tb1.H104207 as tb1_H104207"
        Sql_Select_Set += ",tb1.H104307 as tb1_H104307"
        Sql_Select_Set += ",tb1.H104707 as tb1_H104707"
        Sql_Select_Set += ",tb1.H104208 as tb1_H104208"
        Sql_Select_Set += ",tb1.H104308 as tb1_H104308"
        Sql_Select_Set += ",tb1.H104708 as tb1_H104708"
        Sql_Select_Set += ",tb1.H104209 as tb1_H104209"
        Sql_Select_Set += ",tb1.H104309 as tb1_H104309"
        Sql_Select_Set += ",tb1.H104709 as tb1_H104709"
        Sql_Select_Set += ",tb1.H1171 as tb1_H1171"
        Sql_Select_Set += ",tb1.H1173 as tb1_H1173"
        Sql_Select_Set += ",tb1.H1177 as tb1_H1177"
        Sql_Select_Set += ",tb1.H1181 as tb1_H1181"
        Sql_Select_Set += ",tb1.H1183 as tb1_H1183"
        Sql_Select_Set += ",tb1.H1187 as tb1_H1187"
        Sql_Select_Set += ",tb1.H2021 as tb1_H2021"
        Sql_Select_Set += ",tb1.H2022 as tb1_H2022"
        Sql_Select_Set += ",tb1.H2023 as tb1_H2023"
        Sql_Select_Set += ",tb1.H2031 as tb1_H2031"
        Sql_Select_Set += ",tb1.H2032 as tb1_H2032"
        Sql_Select_Set += ",tb1.H2033 as tb1_H2033"
        Sql_Select_Set += ",tb1.H204201 as tb1_H204201"
        Sql_Select_Set += ",tb1.H204301 as tb1_H204301"
        Sql_Select_Set += ",tb1.H204701 as tb1_H204701"
        Sql_Select_Set += ",tb1.H204202 as tb1_H204202"
        Sql_Select_Set += ",tb1.H204302 as tb1_H204302"
        Sql_Select_Set += ",tb1.H204702 as tb1_H204702"
        Sql_Select_Set += ",tb1.H204203 as tb1_H204203"
        Sql_Select_Set += ",tb1.H204303 as tb1_H204303"
        Sql_Select_Set += ",tb1.H204703 as tb1_H204703"
        Sql_Select_Set += ",tb1.H204204 as tb1_H204204"
        Sql_Select_Set += ",tb1.H204304 as tb1_H204304"
        Sql_Select_Set += ",tb1.H204704 as tb1_H204704"
        Sql_Select_Set += ",tb1.H204205 as tb1_H204205"
        Sql_Select_Set += ",tb1.H204305 as tb1_H204305"
        Sql_Select_Set += ",tb1.H204705 as tb1_H204705"
        Sql_Select_Set += ",tb1.H204206 as tb1_H204206"
        Sql_Select_Set += ",tb1.H204306 as tb1_H204306"
        Sql_Select_Set += ",tb1.H204706 as tb1_H204706"
        Sql_Select_Set += ",tb1.H204207 as tb1_H204207"
        Sql_Select_Set += ",tb1.H204307 as tb1_H204307"
        Sql_Select_Set += ",tb1.H204707 as tb1_H204707"
        Sql_Select_Set += ",tb1.H204208 as tb1_H204208"
        Sql_Select_Set += ",tb1.H204308 as tb1_H204308"
        Sql_Select_Set += ",tb1.H204708 as tb1_H204708"
        Sql_Select_Set += ",tb1.H204209 as tb1_H204209"
        Sql_Select_Set += ",tb1.H204309 as tb1_H204309"
        Sql_Select_Set += ",tb1.H204709 as tb1_H204709"
        Sql_Select_Set += ",tb1.H2171 as tb1_H2171"
        Sql_Select_Set += ",tb1.H2173 as tb1_H2173"
        Sql_Select_Set += ",tb1.H2177 as tb1_H2177"
        Sql_Select_Set += ",tb1.H2181 as tb1_H2181"
        Sql_Select_Set += ",tb1.H2183 as tb1_H2183"
        Sql_Select_Set += ",tb1.H2187 as tb1_H2187"

        'HENY08012
        Sql_Select_Set += ",tb2.H304001 as tb2_H304001"
        ' Columns from HENY08012 follow, aliased with the tb2_ prefix in the same way.
        Sql_Select_Set += ",tb2.H304002 as tb2_H304002"
        Sql_Select_Set += ",tb2.H304003 as tb2_H304003"
        Sql_Select_Set += ",tb2.H304004 as tb2_H304004"
        Sql_Select_Set += ",tb2.H304005 as tb2_H304005"
        Sql_Select_Set += ",tb2.H304006 as tb2_H304006"
        Sql_Select_Set += ",tb2.H304007 as tb2_H304007"
        Sql_Select_Set += ",tb2.H304101 as tb2_H304101"
        Sql_Select_Set += ",tb2.H304102 as tb2_H304102"
        Sql_Select_Set += ",tb2.H304103 as tb2_H304103"
        Sql_Select_Set += ",tb2.H304104 as tb2_H304104"
        Sql_Select_Set += ",tb2.H304105 as tb2_H304105"
        Sql_Select_Set += ",tb2.H304106 as tb2_H304106"
        Sql_Select_Set += ",tb2.H304107 as tb2_H304107"
        Sql_Select_Set += ",tb2.H304601 as tb2_H304601"
        Sql_Select_Set += ",tb2.H304602 as tb2_H304602"
        Sql_Select_Set += ",tb2.H304603 as tb2_H304603"
        Sql_Select_Set += ",tb2.H304604 as tb2_H304604"
        Sql_Select_Set += ",tb2.H304605 as tb2_H304605"
        Sql_Select_Set += ",tb2.H304606 as tb2_H304606"
        Sql_Select_Set += ",tb2.H304607 as tb2_H304607"
        Sql_Select_Set += ",tb2.H404001 as tb2_H404001"
        Sql_Select_Set += ",tb2.H404002 as tb2_H404002"
        Sql_Select_Set += ",tb2.H404003 as tb2_H404003"
        Sql_Select_Set += ",tb2.H404004 as tb2_H404004"
        Sql_Select_Set += ",tb2.H404005 as tb2_H404005"
        Sql_Select_Set += ",tb2.H404006 as tb2_H404006"
        Sql_Select_Set += ",tb2.H404007 as tb2_H404007"
        Sql_Select_Set += ",tb2.H404101 as tb2_H404101"
        Sql_Select_Set += ",tb2.H404102 as tb2_H404102"
        Sql_Select_Set += ",tb2.H404103 as tb2_H404103"
        Sql_Select_Set += ",tb2.H404104 as tb2_H404104"
        Sql_Select_Set += ",tb2.H404105 as tb2_H404105"
        Sql_Select_Set += ",tb2.H404106 as tb2_H404106"
        Sql_Select_Set += ",tb2.H404107 as tb2_H404107"
        Sql_Select_Set += ",tb2.H404601 as tb2_H404601"
        Sql_Select_Set += ",tb2.H404602 as tb2_H404602"
        Sql_Select_Set += ",tb2.H404603 as tb2_H404603"
        Sql_Select_Set += ",tb2.H404604 as tb2_H404604"
        Sql_Select_Set += ",tb2.H404605 as tb2_H404605"
        Sql_Select_Set += ",tb2.H404606 as tb2_H404606"
        Sql_Select_Set += ",tb2.H404607 as tb2_H404607"
        Sql_Select_Set += ",tb2.H3021 as tb2_H3021"
        Sql_Select_Set += ",tb2.H3022 as tb2_H3022"
        Sql_Select_Set += ",tb2.H3023 as tb2_H3023"
        Sql_Select_Set += ",tb2.H3031 as tb2_H3031"
        Sql_Select_Set += ",tb2.H3032 as tb2_H3032"
        Sql_Select_Set += ",tb2.H3033 as tb2_H3033"
        Sql_Select_Set += ",tb2.H304201 as tb2_H304201"
        Sql_Select_Set += ",tb2.H304301 as tb2_H304301"
        Sql_Select_Set += ",tb2.H304701 as tb2_H304701"
        Sql_Select_Set += ",tb2.H304202 as tb2_H304202"
        Sql_Select_Set += ",tb2.H304302 as tb2_H304302"
        Sql_Select_Set += ",tb2.H304702 as tb2_H304702"
        Sql_Select_Set += ",tb2.H304203 as tb2_H304203"
        Sql_Select_Set += ",tb2.H304303 as tb2_H304303"
        Sql_Select_Set += ",tb2.H304703 as tb2_H304703"
        Sql_Select_Set += ",tb2.H304204 as tb2_H304204"
        Sql_Select_Set += ",tb2.H304304 as tb2_H304304"
        Sql_Select_Set += ",tb2.H304704 as tb2_H304704"
        Sql_Select_Set += ",tb2.H304205 as tb2_H304205"
        Sql_Select_Set += ",tb2.H304305 as tb2_H304305"
        Sql_Select_Set += ",tb2.H304705 as tb2_H304705"
        Sql_Select_Set += ",tb2.H304206 as tb2_H304206"
        Sql_Select_Set += ",tb2.H304306 as tb2_H304306"
        Sql_Select_Set += ",tb2.H304706 as tb2_H304706"
        Sql_Select_Set += ",tb2.H304207 as tb2_H304207"
        Sql_Select_Set += ",tb2.H304307 as tb2_H304307"
        Sql_Select_Set += ",tb2.H304707 as tb2_H304707"
        Sql_Select_Set += ",tb2.H3171 as tb2_H3171"
        Sql_Select_Set += ",tb2.H3173 as tb2_H3173"
        Sql_Select_Set += ",tb2.H3177 as tb2_H3177"
        Sql_Select_Set += ",tb2.H3181 as tb2_H3181"
        Sql_Select_Set += ",tb2.H3183 as tb2_H3183"
        Sql_Select_Set += ",tb2.H3187 as tb2_H3187"
        Sql_Select_Set += ",tb2.H4021 as tb2_H4021"
        Sql_Select_Set += ",tb2.H4022 as tb2_H4022"
        Sql_Select_Set += ",tb2.H4023 as tb2_H4023"
        Sql_Select_Set += ",tb2.H4031 as tb2_H4031"
        Sql_Select_Set += ",tb2.H4032 as tb2_H4032"
        Sql_Select_Set += ",tb2.H4033 as tb2_H4033"
        Sql_Select_Set += ",tb2.H404201 as tb2_H404201"
        Sql_Select_Set += ",tb2.H404301 as tb2_H404301"
        Sql_Select_Set += ",tb2.H404701 as tb2_H404701"
        Sql_Select_Set += ",tb2.H404202 as tb2_H404202"
        Sql_Select_Set += ",tb2.H404302 as tb2_H404302"
        Sql_Select_Set += ",tb2.H404702 as tb2_H404702"
        Sql_Select_Set += ",tb2.H404203 as tb2_H404203"
        Sql_Select_Set += ",tb2.H404303 as tb2_H404303"
        Sql_Select_Set += ",tb2.H404703 as tb2_H404703"
        Sql_Select_Set += ",tb2.H404204 as tb2_H404204"
        Sql_Select_Set += ",tb2.H404304 as tb2_H404304"
        Sql_Select_Set += ",tb2.H404704 as tb2_H404704"
        Sql_Select_Set += ",tb2.H404205 as tb2_H404205"
        Sql_Select_Set += ",tb2.H404305 as tb2_H404305"
        Sql_Select_Set += ",tb2.H404705 as tb2_H404705"
        Sql_Select_Set += ",tb2.H404206 as tb2_H404206"
        Sql_Select_Set += ",tb2.H404306 as tb2_H404306"
        Sql_Select_Set += ",tb2.H404706 as tb2_H404706"
        Sql_Select_Set += ",tb2.H404207 as tb2_H404207"
        Sql_Select_Set += ",tb2.H404307 as tb2_H404307"
        Sql_Select_Set += ",tb2.H404707 as tb2_H404707"
        Sql_Select_Set += ",tb2.H4171 as tb2_H4171"
        Sql_Select_Set += ",tb2.H4173 as tb2_H4173"
        Sql_Select_Set += ",tb2.H4177 as tb2_H4177"
        Sql_Select_Set += ",tb2.H4181 as tb2_H4181"
        Sql_Select_Set += ",tb2.H4183 as tb2_H4183"
        Sql_Select_Set += ",tb2.H4187 as tb2_H4187"
        Sql_Select_Set += ",tb2.H4201 as tb2_H4201"
        Sql_Select_Set += ",tb2.H4203 as tb2_H4203"
        Sql_Select_Set += ",tb2.H4207 as tb2_H4207"
        Sql_Select_Set += ",tb2.H1191 as tb2_H1191"
        Sql_Select_Set += ",tb2.H2191 as tb2_H2191"
        Sql_Select_Set += ",tb2.H3191 as tb2_H3191"
        Sql_Select_Set += ",tb2.H4191 as tb2_H4191"
        Sql_Select_Set += ",tb2.H5191 as tb2_H5191"

        ' The UPDCHK value of each table is read under its own alias.
        Sql_Select_Set += ",tb1.UPDCHK as tb1_UPDCHK"
        Sql_Select_Set += ",tb2.UPDCHK as tb2_UPDCHK"


        Sql_Select_Set += " from HENY08011 as tb1"

        ' An inner join: a year, prefecture and insurer present in only one of the two tables
        ' returns no row at all.
        Sql_Select_Set += " inner join HENY08012 as tb2"
        Sql_Select_Set += " on tb1.NENDO =  tb2.NENDO"
        Sql_Select_Set += " and tb1.TCD =  tb2.TCD"
        Sql_Select_Set += " and tb1.HCD =  tb2.HCD"
        Sql_Select_Set += " "

        ' NENDO is compared as a quoted string, while TCD and HCD are appended unquoted from
        ' ToString. Spacing aside, gﾈﾝﾄﾞ "5", TCD 13 and HCD 350 give: where tb1.NENDO = '5' and
        ' tb1.TCD = 13 and tb1.HCD = 350.
        Sql_Select_Set += " where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        Sql_Select_Set += "  " & " and " & "  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        Sql_Select_Set += "  " & " and " & "  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        ' A fixed range applies on top of the exact HCD match, with both ends inclusive. HCD 300
        ' or 887 can match, but 299 or 888 returns no row even if the record exists.
        Sql_Select_Set += "  and   tb1.HCD between 300 and 887"
        Sql_Select_Set += ";"

    End Function

End Class
