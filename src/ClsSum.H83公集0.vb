' Deletes every HENY0913公 row whose NENDO equals gﾈﾝﾄﾞ, returning True when the statement
' completes.
Partial Public Class ClsSum

    ''' <summary>
    ''' Delete関数（H83公集）
    ''' </summary>
    Public Function H83公集0() As Boolean
        Dim RtnBool As Boolean = False
        Dim cmdText As String = "  Delete From HENY0913公 as tb1 "
        cmdText += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        Try
            db.ExecuteSql(cmdText)
            RtnBool = True
        Catch ex As Exception
            ' Failures are rethrown with the method name prefixed, so this function never returns
            ' False.
            Throw New Exception("H83公集0 " & ex.Message, ex)
        End Try
        Return RtnBool
    End Function

End Class
