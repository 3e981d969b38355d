Imports System.Data.Odbc

''' <summary>Test helper: runs setup SQL on the program's DSN kokuho through its own OdbcDbIf.</summary>
Public Module TestDb
    ''' <summary>
    ''' Each call opens its own connection to kokuho, and the Finally block disconnects it even when
    ''' ExecuteSql throws.
    ''' </summary>
    Public Sub Exec(ByVal sql As String, ParamArray values() As Object)
        Dim db As New SELNETIX.OdbcDbIf
        db.Connect("kokuho")
        Try
            db.ExecuteSql(sql, -1, values)
        Finally
            db.Disconnect()
        End Try
    End Sub

    Public Function Scalar(ByVal sql As String, ParamArray values() As Object) As Object
        Dim db As New SELNETIX.OdbcDbIf
        db.Connect("kokuho")
        Try
            Dim t As DataTable = db.ExecuteSql3(sql, -1, values).Tables(0)
            ' Only the first table is read: it returns Nothing when no rows come back, otherwise
            ' the first column of the first row.
            Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
        Finally
            db.Disconnect()
        End Try
    End Function
End Module
