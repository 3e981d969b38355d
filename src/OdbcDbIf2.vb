Option Strict Off
Option Explicit On

''' <summary>
''' ODBC接続クラス（バックグラウンド処理用。OdbcDbIf と同じく HttpContext を使わない）
''' </summary>
Public Class OdbcDbIf2
    Inherits OdbcDbIf
End Class
