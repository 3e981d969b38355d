' Rebuilds the DIV 'H' rows of ﾈｯﾄﾜｰｸＦ for the year in NENDO.Value inside one transaction on the
' "kokuho" connection, either from every .lzh/.zip file named dh* under the UpPath folder
' (FSEARCH2) or from the single upload held in Session (FSEARCH3). Both first make sure a row
' exists for each 保険者マスタ row, then clear the file columns of every row for the year, then write
' the name and flags of each matching file. The 存在有無 and 読込Ｆ values come from Refer, which reads
' one 変更有無表 column and relies on GetValue to turn NULL into "0" or "". The remaining helpers
' convert dates to era year-month text, add years, months or days, and count whole elapsed months
' or years. Failures surface through MSG_STR and MSG_KBN.
Imports System.IO
Imports System.Web.HttpContext
Imports System.Data.Odbc
Imports System.IO.Compression

Partial Public Class NET読選
    Inherits System.Web.UI.Page

    '-------------------------------------------------------------------------------
    '   SQL文字列のエスケープ
    '-------------------------------------------------------------------------------
    Private Function SqlEsc(ByVal pStr As String) As String
        ' A Nothing argument yields "" so callers can concatenate the result without a null check.
        If pStr Is Nothing Then Return ""
        ' Doubling each single quote lets the value sit inside a '...' literal, e.g. ab'c becomes
        ' ab''c.
        Return pStr.Replace("'", "''")
    End Function

    '-------------------------------------------------------------------------------
    '   全件検索処理
    '-------------------------------------------------------------------------------
    Private Function FSEARCH2() As Boolean
        Dim SQLSTR As String = ""
        Dim db As New OdbcDbIf
        Dim DBOpen As Boolean = False
        Dim myReader As OdbcDataReader = Nothing
        ' The result stays False on every path here, so success or failure is signalled only
        ' through MSG_STR and MSG_KBN.
        FSEARCH2 = False

        Dim LZHCNT As Integer = 0
        ' The folder comes from the UpPath appSettings entry and is searched recursively for names
        ' matching dh*.*.
        Dim Upath As String = System.Configuration.ConfigurationManager.AppSettings("UpPath")
        Dim di As New DirectoryInfo(Upath)
        Dim fis As IEnumerable(Of FileInfo) = di.EnumerateFiles("dh*.*", SearchOption.AllDirectories)
        ' BF starts with one initialized slot, and the first accepted file overwrites it: LZHCNT
        ' goes from -1 to 0 and ReDim Preserve BF(0) keeps the length at 1. With no accepted files
        ' the blank slot remains and is still visited by the loop at the end.
        Dim BF(0) As tag_NETWK2
        BF(0).Initialize()
        Try
            ' DBOpen is set only after Connect succeeds, so Finally disconnects only an opened
            ' connection.
            db.Connect("kokuho")
            DBOpen = True
            Call db.BeginTransaction()
            SQLSTR = ""
            SQLSTR = SQLSTR & "UPDATE 保険者マスタ"
            SQLSTR = SQLSTR & " SET SEL = 0"
            ' Clears SEL on every 保険者マスタ row before the rows are walked.
            Call db.ExecuteSql5(SQLSTR, -1)
            SQLSTR = ""
            SQLSTR = SQLSTR & " SELECT * FROM 保険者マスタ"
            myReader = db.ExecuteSql2(SQLSTR, -1)
            If myReader.HasRows Then
                Do While myReader.Read
                    SQLSTR = ""
                    SQLSTR = SQLSTR & " UPDATE ﾈｯﾄﾜｰｸＦ"
                    ' Setting TCD to its own value changes nothing; the statement serves as an
                    ' existence test, because a result of 0 from ExecuteSql5 leads to the INSERT
                    ' of a default row.
                    SQLSTR = SQLSTR & "   SET TCD = " & myReader("TCD")
                    SQLSTR = SQLSTR & " WHERE TCD = " & myReader("TCD")
                    SQLSTR = SQLSTR & "   AND HCD = " & myReader("HCD")
                    SQLSTR = SQLSTR & "   AND DIV = 'H'"
                    SQLSTR = SQLSTR & "   AND NENDO = '" & SqlEsc(NENDO.Value) & "'"
                    If db.ExecuteSql5(SQLSTR, -1) = 0 Then
                        SQLSTR = ""
                        ' A new row gets a NULL TUKI, an empty file name and 0 in 存在有無, 圧縮有無, 読込Ｆ
                        ' and 読込SEQ, so later passes only need UPDATE statements.
                        SQLSTR = SQLSTR & "INSERT INTO ﾈｯﾄﾜｰｸＦ"
                        SQLSTR = SQLSTR & "(NENDO"
                        SQLSTR = SQLSTR & ",TUKI"
                        SQLSTR = SQLSTR & ",TCD"
                        SQLSTR = SQLSTR & ",HCD"
                        SQLSTR = SQLSTR & ",DIV"
                        SQLSTR = SQLSTR & ",存在有無"
                        SQLSTR = SQLSTR & ",圧縮ファイル"
                        SQLSTR = SQLSTR & ",圧縮有無"
                        SQLSTR = SQLSTR & ",読込Ｆ"
                        SQLSTR = SQLSTR & ",読込SEQ"
                        SQLSTR = SQLSTR & ",NENDOW"
                        SQLSTR = SQLSTR & ",TUKIW"
                        SQLSTR = SQLSTR & ") VALUES ("
                        SQLSTR = SQLSTR & "'" & SqlEsc(NENDO.Value) & "'"
                        SQLSTR = SQLSTR & ",NULL"
                        SQLSTR = SQLSTR & "," & myReader("TCD")
                        SQLSTR = SQLSTR & "," & myReader("HCD")
                        SQLSTR = SQLSTR & ",'H'"
                        SQLSTR = SQLSTR & ",0"
                        SQLSTR = SQLSTR & ",''" 'ﾌｧｲﾙ名
                        SQLSTR = SQLSTR & ",0"
                        SQLSTR = SQLSTR & ",0" '読込F
                        SQLSTR = SQLSTR & ",0" '読込SEQ
                        SQLSTR = SQLSTR & ",''"
                        SQLSTR = SQLSTR & ",''"
                        SQLSTR = SQLSTR & ")"
                        Call db.ExecuteSql5(SQLSTR, -1)
                    End If
                Loop
            End If
            ' The first reader is released before the file scan and before the next reader is
            ' opened on the same connection.
            Call myReader.Dispose()
            LZHCNT = -1
            ' Only names ending in .lzh or .zip, in any letter case, reach the Else branch; the
            ' empty Then branch skips every other file.
            For Each fi As FileInfo In fis
                '圧縮ファイルではないのは対象外　2018/04/13
                If Not fi.Name.Substring(fi.Name.Length - 4, 4).ToLower.Equals(".lzh") _
                   And Not fi.Name.Substring(fi.Name.Length - 4, 4).ToLower.Equals(".zip") Then
                Else
                    LZHCNT = LZHCNT + 1
                    ReDim Preserve BF(LZHCNT)
                    BF(LZHCNT).Initialize()
                    BF(LZHCNT).FULL_PATH = fi.FullName
                    BF(LZHCNT).LZH_NAME = fi.Name
                    ' The file's creation time is kept as yyyy/MM/dd text.
                    BF(LZHCNT).FILE_DATE = Date.Parse(fi.CreationTime).ToString("yyyy/MM/dd")
                    With BF(LZHCNT)
                        ' The name is read by position: chars 2-3 give TCD, 4-6 give HCD and 7-10
                        ' the year. For dh012342024x.zip this yields TCD 1, HCD 234 and NENDO
                        ' "2024/01/01". A shorter or non-numeric name throws, which rolls the
                        ' whole transaction back.
                        .NENDO = .LZH_NAME.Substring(7, 4) & "/01/01"
                        .TCD = CInt(.LZH_NAME.Substring(2, 2))
                        .HCD = CInt(.LZH_NAME.Substring(4, 3))
                    End With
                End If
            Next
            '入力済になって圧縮ファイルがない場合に
            '古いファイル名が残ってしまう事象の対策
            SQLSTR = ""
            ' Every DIV 'H' row of the year is reset first, so a row whose file has gone no longer
            ' keeps an old file name.
            SQLSTR = SQLSTR & "SELECT * FROM ﾈｯﾄﾜｰｸＦ"
            SQLSTR = SQLSTR & " WHERE DIV = 'H'"
            SQLSTR = SQLSTR & "   AND NENDO = '" & SqlEsc(NENDO.Value) & "'"
            myReader = db.ExecuteSql2(SQLSTR, -1)
            If myReader.HasRows Then
                Do While myReader.Read
                    Dim FLG As Integer = 0
                    SQLSTR = ""
                    SQLSTR = SQLSTR & "UPDATE ﾈｯﾄﾜｰｸＦ"
                    SQLSTR = SQLSTR & " SET 存在有無 = "
                    ' HCD 1 to 299 reads FLG30 of 変更有無表, and any other HCD, including 0, reads
                    ' FLG35. The value Refer returns becomes 存在有無 as it stands.
                    If myReader("HCD") >= 1 And myReader("HCD") <= 299 Then
                        FLG = Refer("変更有無表", "FLG30", "NENDO='" & SqlEsc(myReader("NENDO").ToString()) & "' AND TCD=" & myReader("TCD") & " AND HCD=" & myReader("HCD"), db)
                        SQLSTR = SQLSTR & FLG
                    Else
                        FLG = Refer("変更有無表", "FLG35", "NENDO='" & SqlEsc(myReader("NENDO").ToString()) & "' AND TCD=" & myReader("TCD") & " AND HCD=" & myReader("HCD"), db)
                        SQLSTR = SQLSTR & FLG
                    End If
                    ' File columns and 読込SEQ are cleared here; the loop below fills them again
                    ' only for files that were found.
                    SQLSTR = SQLSTR & ",圧縮ファイル  = ''"
                    SQLSTR = SQLSTR & ",圧縮有無      = 0"
                    SQLSTR = SQLSTR & ",読込Ｆ        = 0"
                    SQLSTR = SQLSTR & ",読込SEQ       = 0"
                    SQLSTR = SQLSTR & ",NENDOW        = ''"
                    SQLSTR = SQLSTR & ",TUKIW        = ''"
                    SQLSTR = SQLSTR & " WHERE TCD  = " & myReader("TCD")
                    SQLSTR = SQLSTR & "   AND HCD  = " & myReader("HCD")
                    SQLSTR = SQLSTR & "   AND NENDO = '" & SqlEsc(myReader("NENDO").ToString()) & "'"
                    SQLSTR = SQLSTR & "   AND DIV = 'H'"
                    Call db.ExecuteSql5(SQLSTR, -1)
                Loop
            End If
            ' Only entries whose TCD equals Val(TCD_INI.Value) and whose HCD is 1 to 887 are
            ' written; for example, with TCD_INI "1" a file giving TCD 1 and HCD 900 is ignored.
            For i As Integer = 0 To BF.Length - 1
                If BF(i).TCD = Val(TCD_INI.Value) And _
                   BF(i).HCD >= 1 And BF(i).HCD <= 887 Then
                    SQLSTR = ""
                    SQLSTR = SQLSTR & "UPDATE ﾈｯﾄﾜｰｸＦ"
                    Dim FLG As String = ""
                    SQLSTR = SQLSTR & " SET 存在有無 = "
                    ' Same FLG30/FLG35 split as the reset pass, but keyed by the year, TCD and HCD
                    ' parsed from the file name.
                    If BF(i).HCD >= 1 And BF(i).HCD <= 299 Then
                        FLG = Refer("変更有無表", "FLG30", "NENDO='" & SqlEsc(BF(i).NENDO) & "' AND TCD=" & BF(i).TCD & " AND HCD=" & BF(i).HCD, db)
                        SQLSTR = SQLSTR & FLG
                    Else
                        FLG = Refer("変更有無表", "FLG35", "NENDO='" & SqlEsc(BF(i).NENDO) & "' AND TCD=" & BF(i).TCD & " AND HCD=" & BF(i).HCD, db)
                        SQLSTR = SQLSTR & FLG
                    End If
                    SQLSTR = SQLSTR & ",圧縮ファイル  = '" & SqlEsc(BF(i).LZH_NAME) & "'"
                    SQLSTR = SQLSTR & ",圧縮有無      = 1"
                    SQLSTR = SQLSTR & ",読込Ｆ        = "
                    ' 読込Ｆ becomes 1 only when the flag text is exactly "0"; "1" or "" gives 0.
                    If FLG = "0" Then SQLSTR = SQLSTR & "1" Else SQLSTR = SQLSTR & "0"
                    SQLSTR = SQLSTR & ",NENDOW        = ''"
                    SQLSTR = SQLSTR & ",TUKIW        = ''"
                    SQLSTR = SQLSTR & " WHERE TCD  = " & BF(i).TCD
                    SQLSTR = SQLSTR & "   AND HCD  = " & BF(i).HCD
                    ' The row is matched by the year taken from the file name, which may differ
                    ' from NENDO.Value in this scan.
                    SQLSTR = SQLSTR & "   AND NENDO = '" & SqlEsc(BF(i).NENDO) & "'"
                    SQLSTR = SQLSTR & "   AND DIV = 'H'"
                    Call db.ExecuteSql5(SQLSTR, -1)
                End If
            Next
            ' The second reader is disposed only after the file loop, then all statements are
            ' committed together.
            Call myReader.Dispose()
            Call db.CommitTransaction()
        Catch ex As Exception
            ' Any exception undoes every statement of this run, and the message text is shown with
            ' MSG_KBN "1".
            Call db.RollbackTransaction()
            Me.MSG_STR.Value = "読込ファイル情報の作成に失敗しました。:" & ex.Message
            Me.MSG_KBN.Value = "1"
        Finally
            If DBOpen = True Then
                Call db.Disconnect()
            End If
        End Try
    End Function
    '-------------------------------------------------------------------------------
    '   全件検索処理
    '-------------------------------------------------------------------------------
    Private Function FSEARCH3() As Boolean
        Dim SQLSTR As String = ""
        Dim db As New OdbcDbIf
        Dim DBOpen As Boolean = False
        Dim myReader As OdbcDataReader = Nothing
        FSEARCH3 = False

        ' Without an upload in Session the database is not touched and False is returned.
        If Session("変FMENU1_FILE") Is Nothing Then
            FSEARCH3 = False
        Else
            ' Only element 0 of UPFILE is used: PATH is the folder, MOTO the file name and CRDATE
            ' the stored date.
            ky.UPFILE = Session("変FMENU1_FILE")

            Dim LZHCNT As Integer = 0
            Dim Upath As String = ky.UPFILE(0).PATH
            Dim di As New DirectoryInfo(Upath)
            Dim fis As IEnumerable(Of FileInfo) = di.EnumerateFiles("dh*.*", SearchOption.AllDirectories)
            Dim BF(0) As tag_NETWK2
            BF(0).Initialize()
            Try
                db.Connect("kokuho")
                DBOpen = True
                Call db.BeginTransaction()
                SQLSTR = ""
                SQLSTR = SQLSTR & "UPDATE 保険者マスタ"
                SQLSTR = SQLSTR & " SET SEL = 0"
                Call db.ExecuteSql5(SQLSTR, -1)
                SQLSTR = ""
                SQLSTR = SQLSTR & " SELECT * FROM 保険者マスタ"
                myReader = db.ExecuteSql2(SQLSTR, -1)
                If myReader.HasRows Then
                    Do While myReader.Read
                        SQLSTR = ""
                        SQLSTR = SQLSTR & " UPDATE ﾈｯﾄﾜｰｸＦ"
                        SQLSTR = SQLSTR & "   SET TCD = " & myReader("TCD")
                        SQLSTR = SQLSTR & " WHERE TCD = " & myReader("TCD")
                        SQLSTR = SQLSTR & "   AND HCD = " & myReader("HCD")
                        SQLSTR = SQLSTR & "   AND DIV = 'H'"
                        SQLSTR = SQLSTR & "   AND NENDO = '" & SqlEsc(NENDO.Value) & "'"
                        If db.ExecuteSql5(SQLSTR, -1) = 0 Then
                            SQLSTR = ""
                            SQLSTR = SQLSTR & "INSERT INTO ﾈｯﾄﾜｰｸＦ"
                            SQLSTR = SQLSTR & "(NENDO"
                            SQLSTR = SQLSTR & ",TUKI"
                            SQLSTR = SQLSTR & ",TCD"
                            SQLSTR = SQLSTR & ",HCD"
                            SQLSTR = SQLSTR & ",DIV"
                            SQLSTR = SQLSTR & ",存在有無"
                            SQLSTR = SQLSTR & ",圧縮ファイル"
                            SQLSTR = SQLSTR & ",圧縮有無"
                            SQLSTR = SQLSTR & ",読込Ｆ"
                            SQLSTR = SQLSTR & ",読込SEQ"
                            SQLSTR = SQLSTR & ",NENDOW"
                            SQLSTR = SQLSTR & ",TUKIW"
                            SQLSTR = SQLSTR & ") VALUES ("
                            SQLSTR = SQLSTR & "'" & SqlEsc(NENDO.Value) & "'"
                            SQLSTR = SQLSTR & ",NULL"
                            SQLSTR = SQLSTR & "," & myReader("TCD")
                            SQLSTR = SQLSTR & "," & myReader("HCD")
                            SQLSTR = SQLSTR & ",'H'"
                            SQLSTR = SQLSTR & ",0"
                            SQLSTR = SQLSTR & ",''" 'ﾌｧｲﾙ名
                            SQLSTR = SQLSTR & ",0"
                            SQLSTR = SQLSTR & ",0" '読込F
                            SQLSTR = SQLSTR & ",0" '読込SEQ
                            SQLSTR = SQLSTR & ",''"
                            SQLSTR = SQLSTR & ",''"
                            SQLSTR = SQLSTR & ")"
                            Call db.ExecuteSql5(SQLSTR, -1)
                        End If
                    Loop
                End If
                Call myReader.Dispose()
                LZHCNT = -1
                ' The uploaded name is parsed by the same positions as in FSEARCH2: year at 7-10,
                ' TCD at 2-3, HCD at 4-6.
                Dim zipFILE As String = ky.UPFILE(0).MOTO
                Dim Zip_NENDO = zipFILE.Substring(7, 4)
                Dim Zip_TCD = zipFILE.Substring(2, 2)
                Dim Zip_HCD = zipFILE.Substring(4, 3)
                ' The file year must equal the year of NENDO.Value; with a name holding 2023 and
                ' NENDO "2024/01/01" the run calls cm.Log_Put with the file name, sets the message
                ' and returns False, and Finally still closes the connection.
                If Zip_NENDO <> Date.Parse(NENDO.Value).ToString("yyyy") Then
                    Call cm.Log_Put(userid.Value, NENDO.Value, NENDO.Value, TNM.Text, "変更申請", "データ入力：年度違い:" & ky.UPFILE(0).MOTO, "")
                    Me.MSG_STR.Value = "データ入力：年度違い"
                    Me.MSG_KBN.Value = "1"
                    Return False
                End If
                ' TCD_INI is padded to two digits before comparing, so TCD_INI "1" matches a name
                ' holding "01".
                If Zip_TCD <> Val(TCD_INI.Value).ToString("00") Then
                    Call cm.Log_Put(userid.Value, NENDO.Value, NENDO.Value, TNM.Text, "変更申請", "データ入力：都道府県番号違い:" & ky.UPFILE(0).MOTO, "")
                    Me.MSG_STR.Value = "データ入力：都道府県番号違い"
                    Me.MSG_KBN.Value = "1"
                    Return False
                End If
                ' LZHCNT moves from -1 to 0, so the single upload fills BF(0) and BF keeps length
                ' 1.
                LZHCNT = LZHCNT + 1
                ReDim Preserve BF(LZHCNT)
                BF(LZHCNT).Initialize()
                BF(LZHCNT).FULL_PATH = ky.UPFILE(0).PATH & "\" & ky.UPFILE(0).MOTO
                BF(LZHCNT).LZH_NAME = ky.UPFILE(0).MOTO
                BF(LZHCNT).FILE_DATE = ky.UPFILE(0).CRDATE
                With BF(LZHCNT)
                    .NENDO = .LZH_NAME.Substring(7, 4) & "/01/01"
                    .TCD = CInt(.LZH_NAME.Substring(2, 2))
                    .HCD = CInt(.LZH_NAME.Substring(4, 3))
                End With
                '入力済になって圧縮ファイルがない場合に
                '古いファイル名が残ってしまう事象の対策
                SQLSTR = ""
                SQLSTR = SQLSTR & "SELECT * FROM ﾈｯﾄﾜｰｸＦ"
                SQLSTR = SQLSTR & " WHERE DIV = 'H'"
                SQLSTR = SQLSTR & "   AND NENDO = '" & SqlEsc(NENDO.Value) & "'"
                myReader = db.ExecuteSql2(SQLSTR, -1)
                If myReader.HasRows Then
                    Do While myReader.Read
                        Dim FLG As Integer = 0
                        SQLSTR = ""
                        SQLSTR = SQLSTR & "UPDATE ﾈｯﾄﾜｰｸＦ"
                        SQLSTR = SQLSTR & " SET 存在有無 = "
                        If myReader("HCD") >= 1 And myReader("HCD") <= 299 Then
                            FLG = Refer("変更有無表", "FLG30", "NENDO='" & SqlEsc(myReader("NENDO").ToString()) & "' AND TCD=" & myReader("TCD") & " AND HCD=" & myReader("HCD"), db)
                            SQLSTR = SQLSTR & FLG
                        Else
                            FLG = Refer("変更有無表", "FLG35", "NENDO='" & SqlEsc(myReader("NENDO").ToString()) & "' AND TCD=" & myReader("TCD") & " AND HCD=" & myReader("HCD"), db)
                            SQLSTR = SQLSTR & FLG
                        End If
                        SQLSTR = SQLSTR & ",圧縮ファイル  = ''"
                        SQLSTR = SQLSTR & ",圧縮有無      = 0"
                        SQLSTR = SQLSTR & ",読込Ｆ        = 0"
                        SQLSTR = SQLSTR & ",読込SEQ       = 0"
                        SQLSTR = SQLSTR & ",NENDOW        = ''"
                        SQLSTR = SQLSTR & ",TUKIW        = ''"
                        SQLSTR = SQLSTR & " WHERE TCD  = " & myReader("TCD")
                        SQLSTR = SQLSTR & "   AND HCD  = " & myReader("HCD")
                        SQLSTR = SQLSTR & "   AND NENDO = '" & SqlEsc(myReader("NENDO").ToString()) & "'"
                        SQLSTR = SQLSTR & "   AND DIV = 'H'"
                        Call db.ExecuteSql5(SQLSTR, -1)
                    Loop
                End If
                For i As Integer = 0 To BF.Length - 1
                    If BF(i).TCD = Val(TCD_INI.Value) And _
                   BF(i).HCD >= 1 And BF(i).HCD <= 887 Then
                        SQLSTR = ""
                        SQLSTR = SQLSTR & "UPDATE ﾈｯﾄﾜｰｸＦ"
                        ' Unlike FSEARCH2, the row's NENDO is rewritten to NENDO.Value. The WHERE
                        ' clause matches the year parsed from the name, e.g. "2024/01/01", which
                        ' shares its year with NENDO.Value after the check above.
                        SQLSTR = SQLSTR & " SET NENDO = '" & SqlEsc(NENDO.Value) & "'"
                        Dim FLG As String = ""
                        SQLSTR = SQLSTR & ",存在有無 = "
                        If BF(i).HCD >= 1 And BF(i).HCD <= 299 Then
                            FLG = Refer("変更有無表", "FLG30", "NENDO='" & SqlEsc(BF(i).NENDO) & "' AND TCD=" & BF(i).TCD & " AND HCD=" & BF(i).HCD, db)
                            SQLSTR = SQLSTR & FLG
                        Else
                            FLG = Refer("変更有無表", "FLG35", "NENDO='" & SqlEsc(BF(i).NENDO) & "' AND TCD=" & BF(i).TCD & " AND HCD=" & BF(i).HCD, db)
                            SQLSTR = SQLSTR & FLG
                        End If
                        SQLSTR = SQLSTR & ",圧縮ファイル  = '" & SqlEsc(BF(i).LZH_NAME) & "'"
                        SQLSTR = SQLSTR & ",圧縮有無      = 1"
                        SQLSTR = SQLSTR & ",読込Ｆ        = "
                        ' As in FSEARCH2, 読込Ｆ is 1 only when the flag text is "0".
                        If FLG = "0" Then SQLSTR = SQLSTR & "1" Else SQLSTR = SQLSTR & "0"
                        SQLSTR = SQLSTR & ",NENDOW        = ''"
                        SQLSTR = SQLSTR & ",TUKIW        = ''"
                        SQLSTR = SQLSTR & " WHERE TCD  = " & BF(i).TCD
                        SQLSTR = SQLSTR & "   AND HCD  = " & BF(i).HCD
                        SQLSTR = SQLSTR & "   AND NENDO = '" & SqlEsc(BF(i).NENDO) & "'"
                        SQLSTR = SQLSTR & "   AND DIV = 'H'"
                        Call db.ExecuteSql5(SQLSTR, -1)
                    End If
                Next
                Call myReader.Dispose()
                Call db.CommitTransaction()
            Catch ex As Exception
                Call db.RollbackTransaction()
                Me.MSG_STR.Value = "読込ファイル情報の作成に失敗しました。:" & ex.Message
                Me.MSG_KBN.Value = "1"
            Finally
                If DBOpen = True Then
                    Call db.Disconnect()
                End If
            End Try
        End If
    End Function

    '-------------------------------------------------------------------------------
    '指定日付を和暦年月に変換します
    '-------------------------------------------------------------------------------
    Private Function GetWarekiYM(db As OdbcDbIf, pDate As String) As String
        ' An empty string is returned when no GENGO row covers the date.
        GetWarekiYM = ""
        Dim strGengo As String
        Dim strYear As String
        Dim myReader As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        ' SDATE and EDATE are compared to pDate as text, so pDate has to be written in the same
        ' yyyy/MM/dd layout for the range test to hold.
        strSQL = "Select * FROM GENGO Where SDATE <= '" & SqlEsc(pDate) & "' AND EDATE >= '" & SqlEsc(pDate) & "';"
        Try
            myReader = db.ExecuteSql2(strSQL, -1)
            If myReader.HasRows = True Then
                myReader.Read()
                strGengo = myReader("GENGO")
                strYear = myReader("SDATE")
                strYear = strYear.Substring(0, 4)
                ' Era year = calendar year minus the era's start year plus 1; with SDATE
                ' "2019/05/01" and pDate "2020/03/15" it is 2, giving GENGO & "02" & "03".
                strYear = (Integer.Parse(pDate.Substring(0, 4)) - Integer.Parse(strYear) + 1).ToString()
                Return strGengo & Val(strYear).ToString("00") & pDate.Substring(5, 2)
            End If
        Catch oExcept As Exception
            ' エラー内容をメッセージで返す
            Throw New Exception("GetWareki " & oExcept.Message, oExcept)
        Finally
            ' The reader is disposed on every path, including after the early Return.
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function

    '-------------------------------------------------------------------------------
    '   日付加算
    '
    '   引き数      : ｙｙｙｙｍｍｄｄ
    '   KAZU        : 年,月又は日の数
    '   pYM         : "Y"ならば年加算、 "M"ならば月加算、 "D"ならば日加算
    '　 戻り値      : 加算後の日付文字列
    '-------------------------------------------------------------------------------
    Private Function HIdukeWA(ByVal pDate As String, ByVal KAZU As String, pYM As String) As String
        Dim strWork As String
        strWork = pDate
        Try
            ' An empty date is returned unchanged without parsing.
            If pDate = "" Then
                '2018/04/19
                Return strWork
            Else
                ' An 8-character value such as "20240131" becomes "2024/01/31" before Date.Parse;
                ' other lengths are parsed as given.
                If Len(pDate) = 8 Then
                    pDate = Mid(pDate, 1, 4) & "/" & Mid(pDate, 5, 2) & "/" & Mid(pDate, 7, 2)
                End If
            End If
            Dim MyYmd As Date = Date.Parse(pDate)
            If pYM = "Y" Then
                ' KAZU is text converted to a number. AddMonths clamps to month end, so "20240131"
                ' with "M" and "1" gives 2024/02/29.
                MyYmd = MyYmd.AddYears(KAZU)   '年加算
            End If
            If pYM = "M" Then
                MyYmd = MyYmd.AddMonths(KAZU)  '月加算
            End If
            If pYM = "D" Then
                MyYmd = MyYmd.AddDays(CInt(KAZU))  '日加算
            End If
            ' The result is the date's default ToString, which uses the current culture and
            ' includes the time; a pYM other than Y, M or D returns the parsed date unchanged in
            ' that format.
            strWork = MyYmd.ToString
            Return strWork
        Catch oExcept As Exception
            ' エラー内容をメッセージで返す
            Throw New Exception("HizukeWa " & oExcept.Message, oExcept)
        Finally
        End Try
    End Function

    Private Function GetElapsedMonths(ByVal baseDay As Date _
                                  , ByVal day As Date) As Integer
        ' A day earlier than baseDay is rejected, so the count is never negative.
        If day < baseDay Then
            Throw New ArgumentException()
        End If

        ' Raw difference in calendar months, e.g. 2024/01/15 to 2024/03/10 gives 2 before the day
        ' check.
        Dim ret As Integer = (day.Year - baseDay.Year) * 12 + (day.Month - baseDay.Month)

        ' A full month counts only once the day of month is reached; 2024/01/15 to 2024/03/10
        ' gives 2 - 1 = 1.
        If baseDay.Day <= day.Day Then
            Return ret
        Else
            ' Reaching the last day of a shorter month completes the month: 2024/01/31 to
            ' 2024/02/29 gives 1, not 0.
            If day.Day = Date.DaysInMonth(day.Year, day.Month) AndAlso _
                day.Day <= baseDay.Day Then
                Return ret
            Else
                Return ret - 1
            End If
        End If
    End Function

    Private Function GetElapsedYears(ByVal baseDay As Date _
                                 , ByVal day As Date) As Integer

        ' Whole years are whole months divided by 12 with truncation, e.g. 23 months gives 1 and
        ' 24 gives 2.
        Return GetElapsedMonths(baseDay, day) \ 12

    End Function
    '-------------------------------------------------------------------------------
    '　項目参照 
    '-------------------------------------------------------------------------------
    Private Function Refer(pTable As String, pItem As String, pCond As String, db As OdbcDbIf, Optional pDsn As String = "") As String
        Refer = ""
        Dim chkSUM As Boolean = False
        Dim myReader As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim dt As New DataTable
        Dim strWork As String
        Dim strType As String = ""
        Dim pNum As Boolean = False
        'SUM有無
        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or pItem.IndexOf("*") >= 0 Or pItem.IndexOf("/") >= 0 Then
            chkSUM = True '関数判定
            pNum = True
            pItem = pItem & " as item"
        End If

        ' The SQL text is built from the arguments as given, so pCond must already be a valid
        ' condition with its literals quoted.
        strSQL = "SELECT " & pItem & " FROM " & pTable
        If pCond <> "" Then
            strSQL = strSQL & " Where " & pCond
        End If
        strSQL = strSQL & ";"

        Try
            If chkSUM = False Then
                ' For a plain column name, the table's schema is scanned for that column to decide
                ' whether an empty result should read "0" or ""; if the column is not found, pNum
                ' stays False.
                dt = db.GetSchema(pTable.ToLower)
                For Ctr As Integer = 0 To dt.Rows.Count - 1

                    If dt.Rows(Ctr)("COLUMN_NAME").ToString = pItem.ToLower Then
                        strWork = CStr(dt.Rows(Ctr)("TYPE_NAME"))
                        ' char, date and time type names, in any letter case, mark the column as
                        ' text; every other type counts as numeric.
                        If strWork.IndexOf("varchar", StringComparison.OrdinalIgnoreCase) >= 0 _
                        Or strWork.IndexOf("char", StringComparison.OrdinalIgnoreCase) >= 0 _
                        Or strWork.IndexOf("date", StringComparison.OrdinalIgnoreCase) >= 0 _
                        Or strWork.IndexOf("time", StringComparison.OrdinalIgnoreCase) >= 0 _
                        Or strWork.IndexOf("timestamp", StringComparison.OrdinalIgnoreCase) >= 0 Then
                            pNum = False
                        Else
                            pNum = True
                        End If
                        Exit For
                    End If
                Next
            End If

            myReader = db.ExecuteSql2(strSQL, -1)
            ' Only the first returned row is read.
            If myReader.HasRows = True Then
                myReader.Read()
                If chkSUM = True Then
                    Refer = GetValue(myReader, "item", pNum)
                Else
                    Refer = GetValue(myReader, pItem, pNum)
                End If
            Else
                ' With no matching row a numeric column gives "0" and a text column gives ""; so
                ' if FLG30 is numeric and 変更有無表 has no row, FSEARCH2 writes 存在有無 0 and 読込Ｆ 1.
                If pNum = True Then
                    Refer = "0"
                Else
                    Refer = ""
                End If
            End If
            myReader.Dispose()

        Catch oExcept As Exception
            ' エラー内容をメッセージで返す
            Throw New Exception("Refer " & oExcept.Message, oExcept)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function
    '------------------------------------------------------------------------------- 
    ' 値を取得する関数
    '-------------------------------------------------------------------------------
    Private Function GetValue(ByVal myReader As OdbcDataReader, ByVal strName As String, pNum As Boolean) As String
        GetValue = ""
        Dim dataindex As Integer = 0
        ' GetOrdinal throws when no column of that name is in the result, and Refer rewraps that
        ' error with its "Refer " prefix.
        dataindex = myReader.GetOrdinal(strName)
        ' A NULL gives "0" for numeric columns and "" otherwise, matching Refer's no-row result.
        If myReader.IsDBNull(dataindex) Then
            If pNum = True Then
                GetValue = "0"
            Else
                GetValue = ""
            End If
        Else
            ' Non-NULL values are returned as their ToString text.
            GetValue = myReader.GetValue(dataindex).ToString()
        End If
    End Function

    ''' <summary>
    ''' Each of these checkbox handlers only passes its own control name, as text, to CHK_SET.
    ''' </summary>
    Protected Sub 読込Ｆ101_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ101.CheckedChanged
        CHK_SET("読込Ｆ101")
    End Sub
    Protected Sub 読込Ｆ102_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ102.CheckedChanged
        CHK_SET("読込Ｆ102")
    End Sub
    Protected Sub 読込Ｆ103_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ103.CheckedChanged
        CHK_SET("読込Ｆ103")
    End Sub
    Protected Sub 読込Ｆ104_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ104.CheckedChanged
        CHK_SET("読込Ｆ104")
    End Sub
    Protected Sub 読込Ｆ105_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ105.CheckedChanged
        CHK_SET("読込Ｆ105")
    End Sub
    Protected Sub 読込Ｆ106_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ106.CheckedChanged
        CHK_SET("読込Ｆ106")
    End Sub
    Protected Sub 読込Ｆ107_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ107.CheckedChanged
        CHK_SET("読込Ｆ107")
    End Sub
    Protected Sub 読込Ｆ108_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ108.CheckedChanged
        CHK_SET("読込Ｆ108")
    End Sub
    Protected Sub 読込Ｆ109_CheckedChanged(sender As Object, e As EventArgs) Handles 読込Ｆ109.CheckedChanged
        CHK_SET("読込Ｆ109")
    End Sub
End Class
