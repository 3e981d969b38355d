''' <summary>
''' Holds shared public state: two arrays of record structures, carrying paths, file names and
''' times, plus one parameter structure. The arrays are declared without bounds, so they stay
''' Nothing until a caller ReDims them. Each structure's Initialize resets its fields, so new
''' elements should get it, since a bare structure leaves strings Nothing.
''' </summary>
Public Class cls共有

    Public Structure tag_NETWK2
        Dim SEL As Integer
        Dim NENDO As String
        Dim TCD As String
        Dim HCD As String
        Dim HNM As String
        Dim FULL_PATH As String
        Dim FILE_NAME As String
        Dim LastAccessTime As String
        Dim CreationTime As String

        Sub Initialize()
            SEL = 0
            NENDO = ""
            ' TCD and HCD are strings, so the numeric 0 is converted and both start as "0", not as
            ' an empty string.
            TCD = 0
            HCD = 0
            HNM = ""
            FULL_PATH = ""
            FILE_NAME = ""
            LastAccessTime = ""
            CreationTime = ""
        End Sub
    End Structure

    Public NETWK() As tag_NETWK2
    '結果構造　共有
    Public Structure tag_FILE
        Dim PATH As String
        Dim FNAME As String
        Dim MOTO As String
        Dim CRDATE As String
        Sub Initialize()
            PATH = ""
            FNAME = ""
            MOTO = ""
            CRDATE = ""
        End Sub
    End Structure

    Public UPFILE() As tag_FILE
    '共通構造体宣言
    Public Structure tag_FMENU1R
        '******************************************
        '*　(0)パラメタ利用情報
        '******************************************
        Dim KILLBUF() As String
        Dim IN_CNT As Integer
        Dim pPath As String
        Dim pFold1 As String
        Dim CONTLWK(,) As String
        Dim RET As String
        Dim MES As String
        Dim 入力WK2(,) As String
        Sub Initialize()
            '******************************************
            '*　(0)パラメタ利用情報
            '******************************************
            KILLBUF = Nothing
            ' IN_CNT starts at -1 and RET at "0", which differ from the 0 and Nothing a structure
            ' holds without Initialize.
            IN_CNT = -1
            pPath = ""
            pFold1 = ""
            CONTLWK = Nothing
            RET = "0"
            MES = ""
            入力WK2 = Nothing
        End Sub
    End Structure

    Public FMENU1R As tag_FMENU1R

End Class
