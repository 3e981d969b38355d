Option Strict Off
Option Explicit On

Imports System.Configuration
Imports System.Data.Odbc
Imports System.IO

''' <summary>
''' 共通クラス
''' </summary>
''' <remarks>DBを使うメンバーは呼び出しごとに自分で接続・切断する。HttpContext は使わない。</remarks>
Public Class ClsCommon

    ''' <summary>エラーログ書式（IP, ブラウザ, ユーザー, クラス, メソッド, Source, Message）</summary>
    Public Const ErrorLogMessageFormat As String = "USERIP={0} BROWSER={1} USER={2} {3}_{4}  {5}: {6}"

    ''' <summary>DSN（未設定なら kokuho）</summary>
    Public gDsn As String

    ''' <summary>
    ''' Shared across all instances, so appends from concurrent requests in this process go to the
    ''' log file one at a time.
    ''' </summary>
    Private Shared ReadOnly LogLock As New Object

    ''' <summary>
    ''' パラメータ（Session("Param")）
    ''' </summary>
    <Serializable()>
    Public Structure Param_Struct
        Public guserid As String                    ';ログインユーザーID
        Public gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer             ';県番号
        Public gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer               ';保険者番号
        Public gﾈﾝｹﾞﾂ As Date                       ';年月
        Public gﾈﾝﾄﾞ As Date                        ';年度
        Public gdiv As Integer                      ';導入形態
        Public gmenu As String                      ';メニュー
        Public gmenu1 As String
        Public gmenu2 As String
        Public gmenu3 As String
        Public gikbn1 As Integer
        Public gikbn2 As Integer
        Public gikbn3 As Integer
        Public gskbn1 As String
        Public gskbn2 As String
        Public gskbn3 As String
        Public gLock As Integer                     ';システムロック
        Public gklpara As String                    ';klparam クッキー
        Public gken As String
        Public ggap As String                       ';ｷｬｯｼｭ解決用Key
        Public gopt1 As String
        Public gopt2 As String
        Public gopt3 As String                      ';オプション権
    End Structure

    ''' <summary>
    ''' 印刷選択（Session("PriSel")）
    ''' </summary>
    <Serializable()>
    Public Structure PriSel_Struct
        ''' <summary>
        ''' Arrays are reference types, so Sel stays Nothing until the caller sizes it, and a copy
        ''' of the structure still points at the same array.
        ''' </summary>
        Public Sel() As Integer
    End Structure

    ''' <summary>
    ''' メニューフラグ（Session("HMENU1"/"HMENU2"/"HMENU3")）
    ''' </summary>
    <Serializable()>
    Public Structure MenuF
        Dim 処理F As Integer
        Dim 県計F As Integer
        Dim 複保F As Integer
        Dim 継続F As String
        Dim 再設F As Integer
        ''' <summary>
        ''' Like Sel, 選択F is Nothing until sized, and copies of a MenuF share the array.
        ''' </summary>
        Dim 選択F() As Integer
    End Structure

    ''' <summary>
    ''' An explicit argument wins, then the instance gDsn, then "kokuho". VB's string "&lt;&gt;"
    ''' treats Nothing as "", so an unset value falls through as well.
    ''' </summary>
    Private Function Dsn(ByVal pDsn As String) As String
        If pDsn <> "" Then Return pDsn
        If gDsn <> "" Then Return gDsn
        Return "kokuho"
    End Function

    ''' <summary>
    ''' SQL文字列のエスケープ（' を '' に。引用符は呼び出し側で付ける）
    ''' </summary>
    Public Shared Function SanitizeSQL(ByVal value As Object) As String
        ' Convert.ToString turns Nothing or DBNull into "". Doubling quotes only helps inside a
        ' single-quoted literal: "it's" becomes "it''s", and the caller wraps it as 'it''s'.
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' 丸め（mode 0:ToEven  1:AwayFromZero（四捨五入））
    ''' </summary>
    Public Shared Function Round(ByVal value As Decimal, Optional ByVal digits As Integer = 0, Optional ByVal mode As MidpointRounding = MidpointRounding.AwayFromZero) As Decimal
        ' With the default mode 2.5 gives 3 and -2.5 gives -3. With MidpointRounding.ToEven 2.5
        ' gives 2. With digits 1, 1.25 gives 1.3 by default.
        Return Math.Round(value, digits, mode)
    End Function

    ''' <summary>
    ''' 和暦取得（例："令和 2"。該当なしは ""）
    ''' </summary>
    Public Function GetWareki(ByVal pDate As Object) As String
        ' Each call builds a ClsCommon2 and hands it this instance's resolved DSN, so the era
        ' lookup uses the same database and opens its own connection.
        Dim cm2 As New ClsCommon2
        cm2.gDsn = Dsn("")
        Return cm2.GetWareki(pDate)
    End Function

    ''' <summary>
    ''' 和暦取得（2019年の5月前は令和として取得）
    ''' </summary>
    Public Function GetWarekiR(ByVal pDate As Object) As String
        ' A Date is used as is. An 8-character string is parsed as yyyyMMdd, for example
        ' "20190415". Anything else goes through CDate with the current culture, and unparseable
        ' input throws.
        Dim d As Date = If(TypeOf pDate Is Date, CDate(pDate), If(Len(CStr(pDate)) = 8, Date.ParseExact(CStr(pDate), "yyyyMMdd", Nothing), CDate(pDate)))
        ' Fiscal year 2019 is labelled with the era that starts 2019/05/01 (the callers'
        ' DateAdd("M", 5, ...) rule).
        If d.Year = 2019 AndAlso d.Month < 5 Then d = DateAdd("M", 5, d)
        ' Example: 2019/04/15 becomes 2019/09/15 before the lookup. Dates in 2018 or from May 2019
        ' onward are not shifted.
        Return GetWareki(d)
    End Function

    ''' <summary>
    ''' テキストログ出力（LogPath、なければ WorkPath、なければ一時フォルダ。例外は出さない）
    ''' </summary>
    Public Shared Sub LogWrite(ByVal message As String)
        ' Every failure, including a bad path or a locked file, lands in the empty Catch. A log
        ' line may be lost, but the caller never sees an error.
        Try
            Dim fn As String = ConfigurationManager.AppSettings("LogPath")
            If String.IsNullOrEmpty(fn) Then
                Dim dir As String = ConfigurationManager.AppSettings("WorkPath")
                If String.IsNullOrEmpty(dir) Then dir = Path.GetTempPath()
                fn = Path.Combine(dir, "SELNETIX.log")
            End If
            ' The lock serialises only writers in this process, and any other failed append is
            ' dropped by the empty Catch.
            SyncLock LogLock
                ' AppendAllText creates the file if it is missing. Each line starts with a
                ' millisecond timestamp, so lines from one request can be ordered.
                File.AppendAllText(fn, Date.Now.ToString("yyyy/MM/dd HH:mm:ss.fff") & " " & message & Environment.NewLine, Text.Encoding.UTF8)
            End SyncLock
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' SQLログ出力
    ''' </summary>
    Public Shared Sub MakeSQLlog(ByVal procName As String, ByVal sql As String)
        ' The whole SQL text, including any values concatenated into it, goes to the same text log
        ' as LogWrite.
        LogWrite("SQL " & procName & ": " & sql)
    End Sub

    ''' <summary>
    ''' The seven "?" placeholders are positional and must match the order of the value array in
    ''' Log_Put and Log_Put2. 日付 takes the database server's clock.
    ''' </summary>
    Private Const LogInsert As String = "INSERT INTO log情報 (ID, NENDO, NENDO2, 名称, 業務, 動作内容, 備考, 日付) VALUES (?, ?, ?, ?, ?, ?, ?, CURRENT_TIMESTAMP)"

    ''' <summary>
    ''' 操作ログ（log情報）出力。自前の接続で即時確定し、例外は出さない
    ''' </summary>
    Public Function Log_Put(ByVal pUserId As String, ByVal pNendo As String, ByVal pNendo2 As String, ByVal pName As String, ByVal p業務 As String, ByVal p動作内容 As String, ByVal p備考 As String) As Boolean
        ' Uses a private connection, so the row is stored whatever happens to the caller's
        ' transaction. On failure the message goes to the text log and False is returned.
        Dim db As New OdbcDbIf
        Try
            db.Connect(Dsn(""))
            db.ExecuteSql(LogInsert, -1, New Object() {pUserId, pNendo, pNendo2, pName, p業務, p動作内容, p備考})
            Return True
        Catch ex As Exception
            LogWrite("Log_Put " & ex.Message)
            Return False
        Finally
            Try
                ' A failing Disconnect is swallowed so it cannot replace the True/False result.
                db.Disconnect()
            Catch
            End Try
        End Try
    End Function

    ''' <summary>
    ''' 操作ログ（log情報）出力。呼び出し側の接続（OdbcDbIf/OdbcDbIf2）とトランザクションで行う
    ''' </summary>
    Public Function Log_Put2(ByVal pDb As Object, ByVal pUserId As String, ByVal pNendo As String, ByVal pNendo2 As String, ByVal pName As String, ByVal p業務 As String, ByVal p動作内容 As String, ByVal p備考 As String) As Boolean
        ' pDb is late-bound under Option Strict Off, so any object with a matching ExecuteSql
        ' works. Errors propagate, so this never returns False, and committing is left to the
        ' caller.
        pDb.ExecuteSql(LogInsert, -1, New Object() {pUserId, pNendo, pNendo2, pName, p業務, p動作内容, p備考})
        Return True
    End Function

    ''' <summary>
    ''' 参照関数
    ''' </summary>
    ''' <param name="pTable">参照テーブル名</param>
    ''' <param name="pItem">項目名</param>
    ''' <param name="pCond">条件(Optional)</param>
    ''' <param name="pDsn">DSN(Optional)</param>
    ''' <returns>抽出項目の文字列を返却（数値であれば0が返る)。</returns>
    Public Function Refer(ByVal pTable As String, pItem As String, Optional pCond As String = "", Optional pDsn As String = "") As String
        Refer = ""
        Dim WithItem As Boolean = False
        Dim R As OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim myDt As New DataTable
        Dim flg As Boolean = False
        Dim db As New OdbcDbIf
        ' Any of + - * / marks pItem as an expression. It is aliased "item" and treated as
        ' numeric, so "H0012+H0013" runs as "SELECT H0012+H0013 as item FROM ...".
        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or pItem.IndexOf("*") >= 0 Or pItem.IndexOf("/") >= 0 Then
            WithItem = True
            flg = True
            pItem += " as item"
        End If
        ' pTable, pItem and pCond are pasted into the SQL as they stand, so values inside pCond
        ' must already be quoted and escaped, for example with SanitizeSQL.
        SQL = "SELECT " & pItem & " FROM " & pTable
        If pCond <> "" Then
            SQL += " Where " & pCond
        End If
        SQL += ";"
        Try
            db.Connect(Dsn(pDsn))
            If WithItem = False Then
                ' For a plain column, the schema decides what NULL or no row returns. A type
                ' containing char, date or time gives "". Any other found type gives "0". A column
                ' that is not found leaves flg False, so the result is "".
                myDt = db.GetSchema(pTable.ToLower) 'スキーマ抽出
                For i As Integer = 0 To myDt.Rows.Count - 1 Step 1
                    ' The match is against the lower-cased pItem, so it succeeds only when the
                    ' schema reports lower-case column names.
                    If myDt.Rows(i).Item("COLUMN_NAME").ToString = pItem.ToLower Then
                        Dim tpe As String = CStr(myDt.Rows(i).Item("TYPE_NAME"))
                        If tpe.IndexOf("varchar", StringComparison.OrdinalIgnoreCase) >= 0 Or
                             tpe.IndexOf("char", StringComparison.OrdinalIgnoreCase) >= 0 Or
                             tpe.IndexOf("date", StringComparison.OrdinalIgnoreCase) >= 0 Or
                             tpe.IndexOf("time", StringComparison.OrdinalIgnoreCase) >= 0 Or
                             tpe.IndexOf("timestamp", StringComparison.OrdinalIgnoreCase) >= 0 Then
                            flg = False
                            Exit For
                        Else
                            flg = True
                            Exit For
                        End If
                    End If
                Next
            End If
            ' Only the first row is read. Any further rows are ignored.
            R = db.ExecuteSql2(SQL)
            If R.HasRows = True Then
                R.Read()
                If WithItem = True Then
                    Refer = GetValue(R, "item", flg)
                Else
                    Refer = GetValue(R, pItem, flg)
                End If
            Else
                ' No row gives "0" for a numeric item and "" otherwise, the same values GetValue
                ' uses for NULL.
                If flg = True Then
                    Refer = "0"
                Else
                    Refer = ""
                End If
            End If
            R.Dispose()
        Catch ex As Exception
            ' The error is rethrown with the method name in front, and Disconnect still runs in
            ' Finally.
            Throw New Exception("Refer " + ex.Message(), ex)
        Finally
            db.Disconnect()
        End Try
    End Function

    ''' <summary>
    ''' 1件のみ取得を取得します。複数の場合の条件
    ''' </summary>
    ''' <param name="pTable">テーブル名</param>
    ''' <param name="pItem">対象項目</param>
    ''' <param name="pCond">条件　Optional</param>
    ''' <param name="pDsn">DSN　Optional</param>
    Public Function Refer2(pTable As String,
                           pItem As String,
                           Optional ByVal pCond As String = "",
                           Optional ByVal pDsn As String = "") As Decimal
        ' Stays 0 when no row matches or the first column is NULL.
        Dim ret As Decimal = 0D
        Dim reader As OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim db As New OdbcDbIf

        ' The alias only keeps the expression valid SQL. The value is read by ordinal 0 either
        ' way.
        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or pItem.IndexOf("*") >= 0 Or pItem.IndexOf("/") >= 0 Then
            pItem = pItem & " as item"
        End If
        sql = "SELECT " & pItem & " FROM " & pTable
        If pCond <> "" Then
            sql = sql & " Where " & pCond
        End If
        sql = sql & ";"

        Try
            db.Connect(Dsn(pDsn))
            reader = db.ExecuteSql2(sql)
            If reader.HasRows Then
                reader.Read()
                If Not IsDBNull(reader(0)) Then
                    ' Option Strict Off converts the value to Decimal implicitly. A non-numeric
                    ' value throws, and the error is rethrown with "Refer2" in front.
                    ret = reader(0)
                End If
            End If
            reader.Dispose()

        Catch ex As Exception
            Throw New Exception("Refer2 " & ex.Message, ex)
        Finally
            db.Disconnect()
        End Try

        Return ret
    End Function

    '*****************************************************
    '*　機能：項目の1件のみ取得有無を返す
    '*　引数：pKbn 1：有りで True  0：無しで True
    '*　　　：pData 対象項目の値
    '*　　　：pTable テーブル名
    '*　　　：pItem 対象項目
    '*　　　：pCond 条件　Optional
    '*****************************************************
    Public Function Exist(pKbn As Integer, pData As String, pTable As String, pItem As String, Optional ByVal pCond As String = "") As Boolean
        ' The string is quoted and its apostrophes are doubled, so "A'B" is compared as 'A''B'.
        Return ExistSql(pKbn, pTable, pItem, "'" & Replace(pData, "'", "''") & "'", pCond)
    End Function
    Public Function Exist(pKbn As Integer, pData As Long, pTable As String, pItem As String, Optional ByVal pCond As String = "") As Boolean
        Return ExistSql(pKbn, pTable, pItem, pData, pCond)
    End Function
    Public Function Exist(pKbn As Integer, pData As Decimal, pTable As String, pItem As String, Optional ByVal pCond As String = "") As Boolean
        ' Invariant culture keeps "." as the decimal separator whatever the server culture is:
        ' 1234.5 becomes "1234.5".
        Return ExistSql(pKbn, pTable, pItem, pData.ToString(Globalization.CultureInfo.InvariantCulture), pCond)
    End Function

    ''' <summary>
    ''' With pKbn 1 the result is True when a matching row exists. With any other pKbn it is True
    ''' when none exists. For example, pKbn 0 with no row gives True.
    ''' </summary>
    Private Function ExistSql(pKbn As Integer, pTable As String, pItem As String, pValue As String, pCond As String) As Boolean
        Dim ret As Boolean = False
        Dim reader As OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim db As New OdbcDbIf
        sql = "SELECT " & pItem & " FROM " & pTable _
               & " Where " & pItem & " = " & pValue
        If pCond <> "" Then
            sql = sql & " AND " & pCond
        End If
        sql = sql & ";"
        Try
            ' Always uses the instance default DSN, because Exist has no DSN argument.
            db.Connect(Dsn(""))
            reader = db.ExecuteSql2(sql)
            If reader.HasRows Then
                ret = (pKbn = 1)
            Else
                ret = (pKbn <> 1)
            End If
            reader.Dispose()

        Catch ex As Exception
            Throw New Exception("Exist " & ex.Message, ex)
        Finally
            db.Disconnect()
        End Try
        Return ret
    End Function

    Private Function GetValue(ByVal myReader As OdbcDataReader, strName As String, pNum As Boolean) As String
        ' GetOrdinal throws if strName is not a column of the result. pNum only chooses the
        ' substitute for NULL.
        Dim index As Integer = myReader.GetOrdinal(strName)
        If myReader.IsDBNull(index) Then
            Return If(pNum, "0", "")
        End If
        ' ToString uses the current culture, so dates and decimals come back in the server's
        ' format.
        Return myReader.GetValue(index).ToString
    End Function

    ''' <summary>
    ''' 割合区分５桁表示
    ''' </summary>
    Public Shared Function 割合区分表示(ByVal value As Object) As String
        ' Only trims. Nothing or DBNull gives "".
        Return Convert.ToString(value).Trim()
    End Function

    ''' <summary>
    ''' 文字列を最大長で切る（ブラウザの MaxLength はポストされたデータを縛らないため）
    ''' </summary>
    Public Shared Function StrCut(ByVal text As String, ByVal maxLength As Integer) As String
        If text Is Nothing Then Return ""
        ' A maxLength of 0 or less means no limit. Length counts UTF-16 characters, so "ABCDEF"
        ' with 4 gives "ABCD".
        If maxLength > 0 AndAlso text.Length > maxLength Then Return text.Substring(0, maxLength)
        Return text
    End Function

End Class
