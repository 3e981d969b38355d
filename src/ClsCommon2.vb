Option Strict Off
Option Explicit On

Imports System.Configuration
Imports System.Data.Odbc
Imports System.IO

''' <summary>
''' 共通クラス（バックグラウンド処理用。HttpContext を使わない）
''' </summary>
Public Class ClsCommon2
    ''' <summary>DSN（未設定なら kokuho）</summary>
    Public gDsn As String

    ''' <summary>
    ''' 和暦取得（例："令和 2"。該当なしは ""）
    ''' </summary>
    ''' <param name="pDate">日付（Date、yyyyMMdd、日付文字列）</param>
    Public Function GetWareki(ByVal pDate As Object) As String
        ' Stays "" when no GENGO row covers the date.
        Dim ret As String = ""
        Dim d As String = If(TypeOf pDate Is Date, CDate(pDate).ToString("yyyyMMdd"), Convert.ToString(pDate))
        ' An 8-digit string is taken as yyyyMMdd without checking it is a real date. Other input
        ' goes through CDate outside the Try, so parse errors reach the caller unwrapped.
        If d.Length <> 8 OrElse Not IsNumeric(d) Then d = CDate(d).ToString("yyyyMMdd")
        Dim db As New OdbcDbIf2
        Try
            db.Connect(If(String.IsNullOrEmpty(gDsn), "kokuho", gDsn))
            ' The same yyyyMMdd value is bound to both placeholders, so the row whose SDATE..EDATE
            ' range contains the date is chosen.
            Using reader As OdbcDataReader = db.ExecuteSql2("SELECT GENGO, SDATE FROM GENGO WHERE SDATE <= ? AND EDATE >= ?", -1, New Object() {d, d})
                If reader.Read() Then
                    ' Example: "20200401" with SDATE "20190501" gives 2020 - 2019 + 1 = 2,
                    ' appended after GENGO and a space. SDATE must start with a 4-digit year.
                    ret = reader("GENGO") & " " & (CInt(d.Substring(0, 4)) - CInt(CStr(reader("SDATE")).Substring(0, 4)) + 1).ToString
                End If
            End Using
        Catch ex As Exception
            Throw New Exception("GetWareki " & ex.Message, ex)
        Finally
            db.Disconnect()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' 処理状況ファイル書込（カンマ区切り1レコードで上書き）
    ''' </summary>
    ''' <param name="pText">レコード</param>
    ''' <param name="pFile">ファイル名</param>
    Public Sub TaskWrite(ByVal pText As String, ByVal pFile As String)
        ' Written to a temporary file and moved into place, so the polling reader never sees a
        ' half-written record.
        Dim tmp As String = pFile & "." & Guid.NewGuid().ToString("N")
        ' The GUID suffix keeps the temp file unique and beside the target, so the later Replace
        ' or Move stays on one volume.
        File.WriteAllText(tmp, pText, Text.Encoding.UTF8)
        If File.Exists(pFile) Then
            File.Replace(tmp, pFile, Nothing)
        Else
            File.Move(tmp, pFile)
        End If
    End Sub

    ''' <summary>
    ''' 処理状況ファイル読込（無い・空・読めない場合は ""）
    ''' </summary>
    ''' <param name="pFile">ファイル名</param>
    Public Function TaskRead(ByVal pFile As String) As String
        Try
            If Not File.Exists(pFile) Then Return ""
            ' Surrounding whitespace is trimmed. Only IOException is caught; other errors, such as
            ' access denied, propagate.
            Return File.ReadAllText(pFile, Text.Encoding.UTF8).Trim()
        Catch ex As IOException
            Return ""
        End Try
    End Function

End Class
