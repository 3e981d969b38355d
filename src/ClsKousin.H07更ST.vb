' Numbers the rows of HENY08WK within each HCD, ordered by H0042 descending, then H0001 and H0047,
' and writes each row's position into its DIV column, matched by CHKKEY.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    Public Function H07更ST() As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim strSQL As String
        Dim strTMP As String
        Dim ICD As Integer = 0 '品目コード
        Dim IPK As Integer = 0 '品目キー

        'SQL文の設定
        strSQL = "select "
        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL += " from HENY08WK as tb1"
        ' This sort order sets the numbering, and rows with the same HCD must sit together so the
        ' counter restarts once per group.
        strSQL += " order by tb1.HCD,tb1.H0042 desc,tb1.H0001,tb1.H0047;"

        Try
            'SQLの実行
            dr = db.ExecuteSql2(strSQL)

            If dr.HasRows Then
                'データがある場合
                While dr.Read
                    '品目チェック
                    If ICD <> dr("tb1_HCD") Then
                        ICD = dr("tb1_HCD")
                        IPK = 1
                    Else
                        IPK += 1
                    End If
                    '更新処理SQL作成
                    strTMP = "UPDATE HENY08WK SET "
                    strTMP += " DIV =  " & IPK
                    ' Single quotes in the key are doubled so the SQL string literal stays intact.
                    strTMP += " where CHKKEY ='" & Replace(dr("tb1_CHKKEY").ToString(), "'", "''") & "';"
                    'SQLの実行
                    db.ExecuteSql(strTMP)
                End While
            End If

            ret = True

        Catch ex As Exception
            ' Failures come back as exceptions prefixed with the method name, so a normal return
            ' is always True.
            Throw New Exception("H07更ST " + ex.Message, ex)
        Finally
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        Return ret
    End Function

End Class
