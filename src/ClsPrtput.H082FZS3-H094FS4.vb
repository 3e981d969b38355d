Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsPrtput

    ' 様式８－２附表（続紙）: H082FS3 on HENY092F21. The insurer range stays 001–887, as in
    ' H082FZS1/H082FZS2 and H082FZ更1, so HENYFINP32 gets the same insurers as HENYFINP12.
    Public Function H082FZS3(ByVal g選択 As Integer) As Boolean
        Return H082FS3(g選択, "HENY092F21")
    End Function

    ' 様式８－２附表（続紙）: H082FS4 on HENY092F21 (HENYFINP42).
    Public Function H082FZS4(ByVal g選択 As Integer) As Boolean
        Return H082FS4(g選択, "HENY092F21")
    End Function

    ' 様式９－４附表: H093FS4 on HENY101F41.
    Public Function H094FS4() As Boolean
        Return H093FS4("HENY101F41")
    End Function

End Class
