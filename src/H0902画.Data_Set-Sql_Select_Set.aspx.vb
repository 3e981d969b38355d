' Loads one record of this page into the screen, stamps an update-check token, and runs item
' validation that marks error labels. Data_Set builds its query with Sql_Select_Set, runs it on
' the caller's OdbcDbIf and passes the first row to Gamen_Set. Both Data_Update overloads write a
' new timestamp with Sql_Update_Set_01. A result of zero is treated as another user having changed
' the record. On success they copy the stamp into gupdchk(1) and store gupdchk in
' Session("UpdChk"). Data_Check copies the page's key fields into ClsCheck, rebuilds the error
' work tables and sets an "ERR" marker for each of 32 error codes.
Option Explicit On

Imports System.Data.Odbc

Partial Public Class H0902画
    Inherits System.Web.UI.Page

#Region "データ設定"
    '---------------------------------------------------------------------------------------------------
    '　機能：データの設定(API版)
    '　引数：　db           OdbcDbIf         [IN]DBインターフェースクラス
    '　戻値：True=正常、False=異常
    '　機能：
    '　備考：
    '---------------------------------------------------------------------------------------------------
    Private Function Data_Set(db As OdbcDbIf) As Boolean
        ' dr starts as Nothing so the Catch can tell whether ExecuteSql2 returned a reader before
        ' trying to dispose it.
        Dim dr As OdbcDataReader = Nothing
        Dim selDB As String = ""
        ' Each path that finishes returns True, and every failure is logged and rethrown, so
        ' callers see an exception rather than a False result.
        Data_Set = False
        ' The method name is captured up front only for the error log entry written in the Catch.
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        '-----------------------
        'SELECT
        '-----------------------
        selDB = Sql_Select_Set()

        Try
            ' Runs on the connection the caller passed in; this method neither opens, closes nor
            ' commits it.
            dr = db.ExecuteSql2(selDB, -1)
            ' Only the first row is read, since the query keys on year, prefecture and insurer.
            ' With no rows Gamen_Set is skipped, so the screen keeps its current values and the
            ' method still returns True.
            If dr.HasRows = True Then
                dr.Read()
                Gamen_Set(dr)
            End If
            ' The reader is disposed before the success flag is set; if Gamen_Set throws, the
            ' Catch disposes it instead.
            dr.Dispose()
            Data_Set = True
        Catch ex As Exception
            ' The log line combines the client IP, browser name plus version, user id, page name,
            ' method, exception source and message.
            Dim ipaddr As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim useragent As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipaddr, useragent, guserid, "H0902画", methodName, ex.Source, ex.Message))
            If dr IsNot Nothing Then dr.Dispose()
            ' Rethrown so the caller that owns the connection decides what to do with its
            ' transaction.
            Throw ex
        End Try
    End Function
#End Region

#Region "データ更新"
    '---------------------------------------------------------------------------------------------------
    '　機能：データの更新
    '　引数：　なし
    '　戻値：True=正常、False=異常
    '　機能：
    '　備考：
    '---------------------------------------------------------------------------------------------------

    Private Function Data_Update() As Boolean
        Dim updDB As String = ""
        ' This overload creates and owns its own connection to the "kokuho" source, unlike the
        ' overload that takes a db argument.
        Dim db2 As New OdbcDbIf        'インスタンス生成
        ' beginFlg is set right after Connect returns, so the Catch only rolls back and
        ' disconnects when a connection was actually opened.
        Dim beginFlg As Boolean = False
        Data_Update = False
        '----------------------------
        'HJMSTのキー情報に排他情報設定
        '----------------------------
        Dim dtNow As DateTime = DateTime.Now   'Nowは更新チェックテーブル登録用に使用
        ' gupdchk(0) receives the new stamp here; gupdchk(1) is overwritten with it only after the
        ' update succeeds.
        gupdchk(0) = dtNow.ToString("yyyy/MM/dd HH:mm:ss") & dtNow.Millisecond.ToString("000")
        ' The formatted date and time are 19 characters, and the millisecond is appended padded
        ' to three digits, so cutting to 20 keeps its tenths digit. For example, 789 ms leaves
        ' "7" and 5 ms leaves "0". The string is always 22 characters long, so Substring cannot
        ' fail.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            db2.Connect("kokuho")
            beginFlg = True '開始フラグTrue
            db2.BeginTransaction() 'トランザクション開始
            '-----------------------
            'UPDATE　UPDCHECK
            '-----------------------
            updDB = Sql_Update_Set_01()
            ' A result of zero from the update is treated as the record having been changed by
            ' another user. The thrown message reaches the user through the Catch's JMsgBox.
            If db2.ExecuteSql5(updDB, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' Commit comes before Disconnect so the stamp is persisted before the connection is
            ' released.
            db2.CommitTransaction() 'コミット
            db2.Disconnect()
            ' Copying the new stamp into gupdchk(1) and Session only after commit keeps the stored
            ' stamp equal to what the table holds when the update fails.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True
        Catch ex As Exception
            ' Without a connection there is nothing to roll back, so the flag guards both
            ' RollbackTransaction and Disconnect.
            If beginFlg = True Then
                db2.RollbackTransaction() 'ロールバック
                db2.Disconnect()
            End If
            ' This overload reports the error to the user and returns False instead of rethrowing,
            ' so callers must check the return value.
            Call JMsgBox("Data_Updatet", ex.Message)
        End Try
    End Function
#End Region

#Region "データ更新(API版)"
    '---------------------------------------------------------------------------------------------------
    '　機能：データの更新
    '　引数：　なし
    '　戻値：True=正常、False=異常
    '　機能：
    '　備考：
    '---------------------------------------------------------------------------------------------------

    Private Function Data_Update(db As OdbcDbIf) As Boolean
        ' The API overload uses the caller's connection and opens no transaction of its own. The
        ' caller must begin, commit or roll back around it.
        Dim updDB As String = ""
        Data_Update = False
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        '----------------------------
        'HJMSTのキー情報に排他情報設定
        '----------------------------
        Dim dtNow As DateTime = DateTime.Now   'Nowは更新チェックテーブル登録用に使用
        gupdchk(0) = dtNow.ToString("yyyy/MM/dd HH:mm:ss") & dtNow.Millisecond.ToString("000")
        ' The same 20-character cut as in the standalone version applies here. Only the tenths
        ' digit of the padded millisecond is kept.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            '-----------------------
            'UPDATE　UPDCHECK
            '-----------------------
            updDB = Sql_Update_Set_01()
            ' Same zero-result rule as the standalone overload, but the exception here is logged
            ' and rethrown rather than shown.
            If db.ExecuteSql5(updDB, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' Session is updated here, before the caller has committed its transaction.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True
        Catch ex As Exception
            Dim ipaddr As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim useragent As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipaddr, useragent, guserid, "H0902画", methodName, ex.Source, ex.Message))
            ' Rethrowing lets the caller roll back the transaction it owns.
            Throw ex
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Returns True once the check has run and the print window is requested, even when errors were
    ''' found. The ERR markers, not the return value, show which items failed.
    ''' </summary>
    Private Function Data_Check() As Boolean
        Data_Check = False
        Dim chk As New ClsCheck       'チェック処理クラス
        ' chk is opened before the Try, so the Finally can always close it once the check starts.
        chk.Open()
        ' The key fields and gdiv are copied so the check works on the same record the screen
        ' shows.
        chk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        chk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        chk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        chk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        chk.gdiv = gdiv

        ' All 32 markers are cleared first so a label set by an earlier check disappears once its
        ' error is gone.
        Try
            '==エラーラベル初期化
            H0021MK.Text = ""
            H0022MK.Text = ""
            H0023MK.Text = ""
            H0024MK.Text = ""
            H0025MK.Text = ""
            H0026MK.Text = ""
            H0027MK.Text = ""
            H0028MK.Text = ""
            H0041MK.Text = ""
            H0042MK.Text = ""
            H0043MK.Text = ""
            H0044MK.Text = ""
            H0045MK.Text = ""
            H0046MK.Text = ""
            H0047MK.Text = ""
            H0048MK.Text = ""
            H0081MK.Text = ""
            H0082MK.Text = ""
            H0083MK.Text = ""
            H0084MK.Text = ""
            H0085MK.Text = ""
            H0086MK.Text = ""
            H0087MK.Text = ""
            H0101MK.Text = ""
            H0102MK.Text = ""
            H0103MK.Text = ""
            H0104MK.Text = ""
            H0105MK.Text = ""
            H0106MK.Text = ""
            H0107MK.Text = ""
            H0191MK.Text = ""
            H0192MK.Text = ""
            'HJの内容をワークに作成
            chk.HJERR削()
            chk.HJERRW削()
            chk.H0902CHK(0)  'H09(0=ALL:1=subH090:2=subH091::)
            ' The check runs first and the error table is built after it; the Exist lookups below
            ' depend on this order.
            chk.HJERR作(32)

            ' Each Exist call looks for one error code in HJERR.ERRCD among rows where 正誤 is '×'.
            ' The codes map in order to the labels: EH92001 to EH92008 go to H0021MK through
            ' H0028MK, and EH92009 goes to H0041MK. EH92024 goes to H0101MK, and EH92032 goes to
            ' H0192MK. A new check needs a code, a label, and a clear above.
            If chk.Exist(1, "EH92001", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0021MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92002", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0022MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92003", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0023MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92004", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0024MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92005", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0025MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92006", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0026MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92007", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0027MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92008", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0028MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92009", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0041MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92010", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0042MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92011", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0043MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92012", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0044MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92013", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0045MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92014", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0046MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92015", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0047MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92016", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0048MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92017", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0081MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92018", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0082MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92019", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0083MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92020", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0084MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92021", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0085MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92022", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0086MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92023", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0087MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92024", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0101MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92025", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0102MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92026", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0103MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92027", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0104MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92028", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0105MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92029", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0106MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92030", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0107MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92031", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0191MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH92032", "HJERR", "ERRCD", "正誤 = '×' ") = True Then 'ワーク内にエラーが存在する時
                H0192MK.Text = "ERR"
            End If
            '項目チェックの時は、エラーリスト発行
            pm.gikbn1 = 1
            Session("Param") = pm
            Call Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")
            ' Reached only when every Exist call and the window request complete without throwing.
            Data_Check = True
        Catch oExcept As Exception
            ' Any failure in the check is shown to the user and the method returns False.
            Call JMsgBox("Data_Check", oExcept.Message)
        Finally
            ' chk is closed on both the success path and the error path.
            chk.Close()
        End Try
    End Function
    ''' <summary>
    ''' Builds a single SELECT over HENY10112, aliased tb1. Every column is returned with a tb1_
    ''' prefix, and UPDCHK is included alongside the data and input flags.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim selDB As String = ""
        '-----------------------
        'SELECT
        '-----------------------
        selDB = "select "
        selDB += " tb1.NENDO as tb1_NENDO"
        selDB += ",tb1.TCD as tb1_TCD"
        selDB += ",tb1.HCD as tb1_HCD"
        selDB += ",tb1.H0011 as tb1_H0011"
        selDB += ",tb1.H0012 as tb1_H0012"
        selDB += ",tb1.H0014 as tb1_H0014"
        selDB += ",tb1.H0015 as tb1_H0015"
        selDB += ",tb1.H0016 as tb1_H0016"
        selDB += ",tb1.H0031 as tb1_H0031"
        selDB += ",tb1.H0032 as tb1_H0032"
        selDB += ",tb1.H0034 as tb1_H0034"
        selDB += ",tb1.H0035 as tb1_H0035"
        selDB += ",tb1.H0036 as tb1_H0036"
        selDB += ",tb1.H0051 as tb1_H0051"
        selDB += ",tb1.H0052 as tb1_H0052"
        selDB += ",tb1.H0054 as tb1_H0054"
        selDB += ",tb1.H0055 as tb1_H0055"
        selDB += ",tb1.H0056 as tb1_H0056"
        selDB += ",tb1.H0071 as tb1_H0071"
        selDB += ",tb1.H0072 as tb1_H0072"
        selDB += ",tb1.H0074 as tb1_H0074"
        selDB += ",tb1.H0075 as tb1_H0075"
        selDB += ",tb1.H0091 as tb1_H0091"
        selDB += ",tb1.H0092 as tb1_H0092"
        selDB += ",tb1.H0094 as tb1_H0094"
        selDB += ",tb1.H0095 as tb1_H0095"
        selDB += ",tb1.H0111 as tb1_H0111"
        selDB += ",tb1.H0112 as tb1_H0112"
        selDB += ",tb1.H0114 as tb1_H0114"
        selDB += ",tb1.H0115 as tb1_H0115"
        selDB += ",tb1.H0131 as tb1_H0131"
        selDB += ",tb1.H0132 as tb1_H0132"
        selDB += ",tb1.H0134 as tb1_H0134"
        selDB += ",tb1.H0135 as tb1_H0135"
        selDB += ",tb1.H0136 as tb1_H0136"
        selDB += ",tb1.H0141 as tb1_H0141"
        selDB += ",tb1.H0142 as tb1_H0142"
        selDB += ",tb1.H0144 as tb1_H0144"
        selDB += ",tb1.H0145 as tb1_H0145"
        selDB += ",tb1.H0146 as tb1_H0146"
        selDB += ",tb1.H0161 as tb1_H0161"
        selDB += ",tb1.H0162 as tb1_H0162"
        selDB += ",tb1.H0164 as tb1_H0164"
        selDB += ",tb1.H0165 as tb1_H0165"
        selDB += ",tb1.H0166 as tb1_H0166"
        selDB += ",tb1.H0171 as tb1_H0171"
        selDB += ",tb1.H0172 as tb1_H0172"
        selDB += ",tb1.H0174 as tb1_H0174"
        selDB += ",tb1.H0175 as tb1_H0175"
        selDB += ",tb1.H0176 as tb1_H0176"
        selDB += ",tb1.H0001 as tb1_H0001"
        selDB += ",tb1.H0013 as tb1_H0013"
        selDB += ",tb1.H0017 as tb1_H0017"
        selDB += ",tb1.H0018 as tb1_H0018"
        selDB += ",tb1.H0021 as tb1_H0021"
        selDB += ",tb1.H0022 as tb1_H0022"
        selDB += ",tb1.H0023 as tb1_H0023"
        selDB += ",tb1.H0024 as tb1_H0024"
        selDB += ",tb1.H0025 as tb1_H0025"
        selDB += ",tb1.H0026 as tb1_H0026"
        selDB += ",tb1.H0027 as tb1_H0027"
        selDB += ",tb1.H0028 as tb1_H0028"
        selDB += ",tb1.H0033 as tb1_H0033"
        selDB += ",tb1.H0037 as tb1_H0037"
        selDB += ",tb1.H0038 as tb1_H0038"
        selDB += ",tb1.H0041 as tb1_H0041"
        selDB += ",tb1.H0042 as tb1_H0042"
        selDB += ",tb1.H0043 as tb1_H0043"
        selDB += ",tb1.H0044 as tb1_H0044"
        selDB += ",tb1.H0045 as tb1_H0045"
        selDB += ",tb1.H0046 as tb1_H0046"
        selDB += ",tb1.H0047 as tb1_H0047"
        selDB += ",tb1.H0048 as tb1_H0048"
        selDB += ",tb1.H0053 as tb1_H0053"
        selDB += ",tb1.H0057 as tb1_H0057"
        selDB += ",tb1.H0058 as tb1_H0058"
        selDB += ",tb1.H0061 as tb1_H0061"
        selDB += ",tb1.H0062 as tb1_H0062"
        selDB += ",tb1.H0073 as tb1_H0073"
        selDB += ",tb1.H0077 as tb1_H0077"
        selDB += ",tb1.H0078 as tb1_H0078"
        selDB += ",tb1.H0081 as tb1_H0081"
        selDB += ",tb1.H0082 as tb1_H0082"
        selDB += ",tb1.H0083 as tb1_H0083"
        selDB += ",tb1.H0084 as tb1_H0084"
        selDB += ",tb1.H0085 as tb1_H0085"
        selDB += ",tb1.H0087 as tb1_H0087"
        selDB += ",tb1.H0088 as tb1_H0088"
        selDB += ",tb1.H0093 as tb1_H0093"
        selDB += ",tb1.H0097 as tb1_H0097"
        selDB += ",tb1.H0098 as tb1_H0098"
        selDB += ",tb1.H0101 as tb1_H0101"
        selDB += ",tb1.H0102 as tb1_H0102"
        selDB += ",tb1.H0103 as tb1_H0103"
        selDB += ",tb1.H0104 as tb1_H0104"
        selDB += ",tb1.H0105 as tb1_H0105"
        selDB += ",tb1.H0107 as tb1_H0107"
        selDB += ",tb1.H0108 as tb1_H0108"
        selDB += ",tb1.H0113 as tb1_H0113"
        selDB += ",tb1.H0117 as tb1_H0117"
        selDB += ",tb1.H0118 as tb1_H0118"
        selDB += ",tb1.H0121 as tb1_H0121"
        selDB += ",tb1.H0122 as tb1_H0122"
        selDB += ",tb1.H0133 as tb1_H0133"
        selDB += ",tb1.H0137 as tb1_H0137"
        selDB += ",tb1.H0138 as tb1_H0138"
        selDB += ",tb1.H0143 as tb1_H0143"
        selDB += ",tb1.H0147 as tb1_H0147"
        selDB += ",tb1.H0148 as tb1_H0148"
        selDB += ",tb1.H0151 as tb1_H0151"
        selDB += ",tb1.H0152 as tb1_H0152"
        selDB += ",tb1.H0163 as tb1_H0163"
        selDB += ",tb1.H0167 as tb1_H0167"
        selDB += ",tb1.H0168 as tb1_H0168"
        selDB += ",tb1.H0173 as tb1_H0173"
        selDB += ",tb1.H0177 as tb1_H0177"
        selDB += ",tb1.H0178 as tb1_H0178"
        selDB += ",tb1.H0181 as tb1_H0181"
        selDB += ",tb1.H0182 as tb1_H0182"
        selDB += ",tb1.H0191 as tb1_H0191"
        selDB += ",tb1.H0192 as tb1_H0192"
        selDB += ",tb1.H0193 as tb1_H0193"
        selDB += ",tb1.入力フラグ01 as tb1_入力フラグ01"
        selDB += ",tb1.入力フラグ02 as tb1_入力フラグ02"
        selDB += ",tb1.入力フラグ03 as tb1_入力フラグ03"
        selDB += ",tb1.入力フラグ04 as tb1_入力フラグ04"
        selDB += ",tb1.入力フラグ05 as tb1_入力フラグ05"
        selDB += ",tb1.入力フラグ06 as tb1_入力フラグ06"
        selDB += ",tb1.入力フラグ07 as tb1_入力フラグ07"
        selDB += ",tb1.入力フラグ08 as tb1_入力フラグ08"
        selDB += ",tb1.入力フラグ09 as tb1_入力フラグ09"
        selDB += ",tb1.入力フラグ10 as tb1_入力フラグ10"
        selDB += ",tb1.UPDCHK as tb1_UPDCHK"
        selDB += " from HENY10112 as tb1"
        ' NENDO is compared as a quoted string, while TCD and HCD are inserted as bare numbers.
        ' The values are concatenated directly into the SQL text. HCD must also fall between 300
        ' and 887 inclusive. For example, with gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 250 the range excludes the row,
        ' nothing is returned, and Data_Set leaves the screen unchanged.
        selDB += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & _
                " and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & _
                " and  tb1.HCD between 300 and 887"
        '-----------------------
        selDB += ";"
        ' The statement is returned with its trailing semicolon and is run as is by ExecuteSql2.
        Return selDB
    End Function

End Class
