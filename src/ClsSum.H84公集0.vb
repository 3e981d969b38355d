' Deletes the HENY0914公 rows whose NENDO equals gﾈﾝﾄﾞ through db, returning True only after the
' delete runs.
Partial Public Class ClsSum

    Private db As Object
    ''' <summary>
    ''' 合計公共用集ワーク　削除　SQL作成・実行
    ''' </summary>
    ''' <returns></returns>
    Public Function H84公集0() As Boolean

        H84公集0 = False
        Dim strSQL As String = ""

        'SQL文の編集
        strSQL = "  Delete From HENY0914公 as tb1 "
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        Try
            db.ExecuteSql(strSQL)
            H84公集0 = True
        Catch ex As Exception
            ' Prefixes the method name and keeps the original error as InnerException.
            Throw New Exception("H84公集0 " & ex.Message, ex)
        End Try
    End Function
End Class
