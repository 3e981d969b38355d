' Shifts a date by a number of years, months or days and returns the result as text. The input may
' be empty, an eight-digit compact date, or a date string that DateTime.Parse accepts. The unit is
' picked by an exact match on pYM. Any failure is rethrown with a "HizukeWa" prefix on the
' message.
Imports System.Web.UI
Imports System.Web.UI.WebControls


Partial Public Class HFDMENU2
    Inherits System.Web.UI.Page

    Private Structure tag_FD
        Dim gFold As String
        Dim gPath As String
        Dim HENCNT As Integer
        Dim OUTCNT As Integer

        Dim HENYFDW(,) As String
        Dim HENYFDW2(,) As String
        Dim HENK03W1(,) As String
        Dim HENK03BW1(,) As String
        Dim HENK032W1(,) As String
        Dim HENK032W2(,) As String
        Dim HENK032BW1(,) As String

        Dim HENY06W1(,) As String
        Dim HENY06W2(,) As String                          'ﾃﾞｰﾀ項目仕様書2.1  2015/08対応'
        Dim HENY06W3(,) As String                          'ﾃﾞｰﾀ項目仕様書2.1  2015/08対応'
        Dim HENY01W1(,) As String

        Dim 保険者マスタ(,) As String

    End Structure
    Private Structure tag_SV
        Dim A As String
    End Structure

    '********************************************************************************************************************
    Public Function HIdukeWA(ByVal pDate As String, ByVal KAZU As String, ByVal pYM As String) As String
        'Function  HIdukeWA(pDate,pKAZU,pYM)                                                                             
        '変更履歴
        '日付から月数日数を加減する
        '入力：pDate='yyyy/mm/dd'
        '     pKAZU=数値
        '　　　pYM='Y'/'M'/'D'
        '出力：iCnt + pYM 
        Dim wRtn = pDate

        Try

            ' In VB, Nothing = "" is True, so a Nothing input also comes straight back unchanged.
            If pDate = "" Then
                wRtn = pDate
                Return wRtn
            Else
                ' Only an eight-character value gets slashes after its fourth and sixth
                ' characters. Other lengths go to Parse as they are.
                If Len(pDate) = 8 Then
                    pDate = Mid(pDate, 1, 4) & "/" & Mid(pDate, 5, 2) & "/" & Mid(pDate, 7, 2)
                End If

                ' Parsing follows the current culture. Unparseable text throws, which is caught
                ' below and wrapped.
                Dim wDate As DateTime = DateTime.Parse(pDate)

                ' The three unit checks are exact and case-sensitive, so at most one applies. Any
                ' other pYM returns the parsed date unshifted. KAZU is converted from text, so
                ' non-numeric text throws. AddMonths clamps to the month end, so one month after a
                ' 31st can land on the 30th or earlier.
                If pYM = "Y" Then
                    wDate = wDate.AddYears(KAZU)
                End If

                If pYM = "M" Then
                    wDate = wDate.AddMonths(KAZU)
                End If

                If pYM = "D" Then
                    wDate = wDate.AddDays(CInt(KAZU))
                End If

                ' ToString() uses the current culture's default pattern, time included, so the
                ' output need not match the input's shape.
                wRtn = wDate.ToString()
                Return wRtn
            End If

        Catch ex As Exception
            Throw New Exception("HizukeWa " & ex.Message, ex)
        Finally

        End Try
    End Function
    '********************************************************************************************************************

End Class
