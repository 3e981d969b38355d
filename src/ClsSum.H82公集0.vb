' Deletes all HENY0912公 rows whose NENDO matches gﾈﾝﾄﾞ, returning True once the statement has run.
Option Strict Off
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Math

Partial Public Class ClsSum

#Region "＜H82公集0＞"
    Public Function H82公集0() As Boolean
        Dim W_Exp As String

        H82公集0 = False
        ' 【dele HENY0912公】
        W_Exp = "  Delete From HENY0912公 as tb1 "
        W_Exp = W_Exp & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        Try
            db.ExecuteSql(W_Exp)

            H82公集0 = True
        Catch ex As Exception
            ' Any failure is rethrown with the method name prefixed, so the function never
            ' actually returns False.
            Throw New Exception("H82公集0 " & ex.Message, ex)
        End Try

    End Function

#End Region

End Class
