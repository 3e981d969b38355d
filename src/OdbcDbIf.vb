Option Strict Off
Option Explicit On

Imports System.Data.Odbc

''' <summary>
''' ODBC接続クラス（DSNの odbc.ini がユーザー・パスワードを持つ）
''' </summary>
''' <remarks>1オブジェクト1接続・1トランザクション。HttpContext を使わない（バックグラウンド処理からも使用）。</remarks>
Public Class OdbcDbIf
    Implements IDisposable

    ' -1 (timeout not specified) becomes this many seconds.
    Private Const DefaultTimeout As Integer = 300
    ''' <summary>
    ''' Nothing while disconnected; Connect assigns it only after Open has succeeded, so a failed
    ''' Connect leaves the object disconnected.
    ''' </summary>
    Private mCon As OdbcConnection
    ''' <summary>
    ''' Not Nothing only between BeginTransaction and Commit or Rollback; NewCommand passes it to
    ''' every command, so commands run inside the open transaction.
    ''' </summary>
    Private mTran As OdbcTransaction

    ''' <summary>DB接続（DSN kokuho）</summary>
    Public Sub Connect()
        Connect("kokuho")
    End Sub

    ''' <summary>DB接続。ユーザー・パスワードは DSN（odbc.ini）が持つ</summary>
    Public Sub Connect(ByVal pDsn As String)
        ' Connecting again on a connected object first rolls back any pending transaction and
        ' closes the old connection.
        Disconnect()
        Dim con As New OdbcConnection("DSN=" & pDsn)
        Try
            con.Open()
        Catch
            ' The failed connection is released here and never stored, so mCon stays Nothing.
            con.Dispose()
            Throw
        End Try
        mCon = con
    End Sub

    ''' <summary>DB接続（Connect と同じ。DSN が空なら kokuho: メニューは ClsPrtput の gdsn を設定せずに Open する）</summary>
    Public Sub Connect2(ByVal pDsn As String)
        ' Both Nothing and "" fall back to the kokuho DSN.
        Connect(If(String.IsNullOrEmpty(pDsn), "kokuho", pDsn))
    End Sub

    ''' <summary>共通DB接続（DSN klkyo: KLSYSLOCK, KLUSER）</summary>
    Public Sub ConnectKyo(Optional ByVal pDsn As String = "klkyo")
        Connect(pDsn)
    End Sub

    ''' <summary>DB切断（未接続なら何もしない。未確定のトランザクションはロールバック）</summary>
    Public Sub Disconnect()
        Try
            ' The rollback sits inside Try so the connection is still disposed when Rollback
            ' throws.
            RollbackTransaction()
        Finally
            If mCon IsNot Nothing Then
                mCon.Dispose()
                mCon = Nothing
            End If
        End Try
    End Sub

    ''' <summary>解放（オブジェクトは再接続できる）</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Disconnect()
    End Sub

    Private Function NewCommand(ByVal pSql As String, ByVal pTimeout As Integer, ByVal pParams As Object()) As OdbcCommand
        Dim cmd As New OdbcCommand(pSql, mCon, mTran)
        ' A negative timeout gives 300 seconds; 0 or a positive value is used as given. For
        ' example, -1 gives 300 and 30 gives 30.
        cmd.CommandTimeout = If(pTimeout < 0, DefaultTimeout, pTimeout)
        If pParams IsNot Nothing Then
            For Each v As Object In pParams
                ' Parameters bind by position to the ? markers, so the array order must match the
                ' marker order in the SQL. A Nothing element is sent as DBNull.
                cmd.Parameters.Add(New OdbcParameter With {.Value = If(v, DBNull.Value)})
            Next
        End If
        Return cmd
    End Function

    ''' <summary>SQL実行（更新系）</summary>
    Public Function ExecuteSql(ByVal pSql As String, Optional ByVal pTimeout As Integer = -1, Optional ByVal pParams As Object() = Nothing) As Integer
        Using cmd As OdbcCommand = NewCommand(pSql, pTimeout, pParams)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>SQL実行（DataReaderを返す。呼び出し側でDispose）</summary>
    Public Function ExecuteSql2(ByVal pSql As String, Optional ByVal pTimeout As Integer = -1, Optional ByVal pParams As Object() = Nothing) As OdbcDataReader
        ' The command is not disposed here. The caller must dispose the reader, which keeps the
        ' connection busy until then.
        Return NewCommand(pSql, pTimeout, pParams).ExecuteReader()
    End Function

    ''' <summary>SQL実行（DataSetを返す。結果は Tables(0)）</summary>
    Public Function ExecuteSql3(ByVal pSql As String, Optional ByVal pTimeout As Integer = -1, Optional ByVal pParams As Object() = Nothing) As DataSet
        Dim ds As New DataSet
        Using da As New OdbcDataAdapter(NewCommand(pSql, pTimeout, pParams))
            da.Fill(ds)
        End Using
        Return ds
    End Function

    ''' <summary>SQL実行（更新件数を返す）</summary>
    Public Function ExecuteSql5(ByVal pSql As String, Optional ByVal pTimeout As Integer = -1, Optional ByVal pParams As Object() = Nothing) As Integer
        Return ExecuteSql(pSql, pTimeout, pParams)
    End Function

    Public Sub BeginTransaction()
        ' Connect must have succeeded first, because mCon is used directly.
        mTran = mCon.BeginTransaction()
    End Sub

    Public Sub CommitTransaction()
        mTran.Commit()
        ' Cleared so that a later Disconnect or Rollback does not act on a committed transaction.
        mTran = Nothing
    End Sub

    ''' <summary>ロールバック（トランザクションが無ければ何もしない）</summary>
    Public Sub RollbackTransaction()
        If mTran Is Nothing Then Exit Sub
        Try
            mTran.Rollback()
        Finally
            ' Cleared in Finally, so a failed Rollback is not retried by Disconnect.
            mTran = Nothing
        End Try
    End Sub

    ''' <summary>スキーマ抽出（COLUMN_NAME, TYPE_NAME）</summary>
    Public Function GetSchema(ByVal pTable As String) As DataTable
        ' The table name is passed as a parameter. The quoted aliases return the columns as
        ' COLUMN_NAME and TYPE_NAME, and the rows are in Tables(0) of the DataSet.
        Return ExecuteSql3("SELECT column_name AS ""COLUMN_NAME"", data_type AS ""TYPE_NAME"" FROM information_schema.columns WHERE table_name = ?", -1, New Object() {pTable}).Tables(0)
    End Function

End Class
