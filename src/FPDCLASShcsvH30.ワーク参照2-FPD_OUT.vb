' Looks up, sorts and fills in-memory tables held as two-dimensional arrays whose first index is
' the field position and whose second is the record. FDWFLD holds one definition per table: the
' name in column 0 and the comma-separated field names in column 1. ワーク参照2 and SORT_TBL find a
' table's definition by name and turn field names into array positions, so the field order in a
' definition must match the slots its loader fills. WORK_SET registers the insurer-master
' definition and then loads 保険者マスタ from the database, indexed by HCD. 選択解除 resets SEL on every
' master row, and FPD_OUT runs the form writers in one fixed order.
Option Explicit On
Option Strict Off

Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc

Partial Public Class FPDCLASShcsvH30
    '---------------------------------------------------------------------------------------
    '   クラス変数宣言
    '---------------------------------------------------------------------------------------
    '
    '
    '---------------------------------------------------------------------------------------
    '   処理名  : ワーク参照2
    '   機能    : 指定されたテーブルより条件に一致するデータを検索し、指定された
    '             項目の値を返す(条件は複数の項目指定が可能)
    '   引数    : テーブル  検索するテーブル名称
    '           : 項目      戻り値にしたい項目
    '           : 条件      検索条件(例 R場所,R所有者,R番号)
    '           : ST_POS    検索開始行
    '   戻り値  : 検索によって求めた値
    '---------------------------------------------------------------------------------------
    Private Function ワーク参照2(ByVal テーブル As String, ByVal 項目 As String, ByVal 条件 As String, ByVal ST_POS As Integer) As String
        Dim R1 As Integer = 0
        Dim R2 As Integer = 0
        Dim 条件Split() As String = Nothing
        Dim 項目Split() As String = Nothing

        Dim lngCnt As Integer = 0
        Dim lngHozon As Integer = 0
        ' Each row holds one condition: column 0 is the field name, 1 the wanted value, 2 the
        ' field's position. Rows 0 to 10 give room for at most eleven conditions; a twelfth raises
        ' an index error.
        Dim strKen(10, 3) As String
        Dim objW As Object
        Dim strKOMK As String = ""
        Dim strKOMK_NO As Integer = 0
        Dim strJYOKEN() As String = Nothing
        Dim cNT As Integer = 0
        Dim V As String = ""

        Try

            条件Split = Split(条件, "AND")
            ' Each part must contain "="; a part without it has no element 1, and the resulting
            ' error is rethrown with this method's prefix.
            For R1 = 0 To 条件Split.Length - 1
                項目Split = Split(条件Split(R1), "=")
                ' Quotes and apostrophes are stripped, so "R場所 = '01' AND R番号 = '5'" yields the
                ' pairs (R場所, 01) and (R番号, 5) and lngCnt = 2.
                strKen(R1, 0) = 項目Split(0).Replace("""", "").Replace("'", "").Trim
                strKen(R1, 1) = 項目Split(1).Replace("""", "").Replace("'", "").Trim
                lngCnt = lngCnt + 1
            Next R1
            '
            For R1 = 0 To FDWFLD.GetLength(0) - 1
                ' If no definition has this name, lngHozon stays 0 and the first definition's
                ' field list is used.
                If FDWFLD(R1, 0) = テーブル Then
                    lngHozon = R1
                    Exit For
                End If
            Next
            '
            strJYOKEN = Split(FDWFLD(lngHozon, 1).Replace("""", ""), ",")

            For R2 = 0 To strKen.GetLength(0) - 1
                ' Unused rows still hold empty names, so the loop ends after the last parsed
                ' condition.
                If strKen(R2, 0) = "" Then Exit For

                For R1 = 0 To strJYOKEN.Length - 1
                    If strKen(R2, 0) = strJYOKEN(R1) Then
                        ' The position is stored as text in the String array and converted back
                        ' when it is used as an array index below.
                        strKen(R2, 2) = R1
                        Exit For
                    End If
                Next R1

            Next

            ' If 項目 is not in the field list, strKOMK_NO stays 0 and the first field's value is
            ' returned.
            strKOMK = 項目
            For R2 = 0 To strJYOKEN.Length - 1
                If strKOMK = strJYOKEN(R2) Then
                    strKOMK_NO = R2
                    Exit For
                End If
            Next

            objW = OBJ_SET(テーブル)
            ' Records before ST_POS are skipped; GetLength(1) is the record count of the array
            ' from OBJ_SET.
            For R1 = ST_POS To objW.GetLength(1) - 1

                cNT = 0

                For R2 = 0 To lngCnt - 1
                    If objW(strKen(R2, 2), R1) = strKen(R2, 1) Then
                        cNT = cNT + 1
                    End If
                Next
                ' Every condition must match, and the first such record from ST_POS onward wins;
                ' if none matches, the empty V is returned.
                If cNT = lngCnt Then
                    V = objW(strKOMK_NO, R1)
                    ワーク参照2 = V
                    Exit Function
                End If
            Next
            ワーク参照2 = V

        Catch ex As Exception
            ' The original exception is kept as the inner exception, and its message is prefixed
            ' with the method name.
            Throw New Exception("ワーク参照2 " + ex.Message, ex)
        Finally
        End Try
    End Function
    '---------------------------------------------------------------------------------------
    '   処理名  : SORT_TBL
    '   機能    : テーブルの並び替え処理
    '   引数    : テーブル  テーブル名称
    '           : KEY1      ソートキー項目１
    '           : KEY2      ソートキー項目２
    '           : KEY3      ソートキー項目３
    '           : KEY4      ソートキー項目４
    '           : KEY5      ソートキー項目５
    '           : KEY6      ソートキー項目６
    '   戻り値  : True 成功, False 失敗
    '---------------------------------------------------------------------------------------
    Public Function SORT_TBL(ByVal テーブル As String,
                             ByVal KEY1 As String, ByVal KEY2 As String, ByVal KEY3 As String, ByVal KEY4 As String,
                             ByVal KEY5 As String, ByVal KEY6 As String) As Boolean
        Dim I As Integer = 0
        Dim objW As Object

        Dim lngCnt As Integer = 0
        Dim strFld() As String = Nothing

        Dim WK_TABLE As DataTable = New DataTable("wTable")
        Dim WK_ROW As DataRow
        '
        Dim WK_VIEW As DataView
        Dim WK_STR As String
        Dim idx As Integer

        SORT_TBL = False

        Try
            '
            objW = OBJ_SET(テーブル)
            '
            For I = 0 To FDWFLD.GetLength(0) - 1
                ' As in ワーク参照2, an unknown table name leaves lngCnt at 0, so the first definition
                ' is used.
                If FDWFLD(I, 0) = テーブル Then
                    lngCnt = I
                    Exit For
                End If
            Next
            strFld = Split(FDWFLD(lngCnt, 1), ",")
            ' The columns are added without a data type, so they are String columns and the sort
            ' compares text: "10" comes before "9".
            For col As Integer = 0 To strFld.GetLength(0) - 1
                strFld(col) = strFld(col).Replace("""", "")
                WK_TABLE.Columns.Add(strFld(col))
            Next

            '
            For I = 0 To objW.getlength(1) - 1
                '
                WK_ROW = WK_TABLE.NewRow
                '
                For hd As Integer = 0 To strFld.Length - 1
                    WK_ROW(strFld(hd)) = objW(hd, I)
                Next

                WK_TABLE.Rows.Add(WK_ROW)
            Next
            WK_TABLE.AcceptChanges()
            '
            WK_VIEW = New DataView(WK_TABLE)

            ' Each non-empty key adds "KEY ASC " after a comma; for example KEY1 = "TCD" and KEY2
            ' = "HCD" give "TCD ASC ,HCD ASC ". If every key is empty, the sort string stays empty
            ' and the view keeps the insertion order.
            WK_STR = ""
            '
            If KEY1 <> "" Then WK_STR = WK_STR + KEY1 + " ASC "
            If KEY2 <> "" Then WK_STR = WK_STR + "," + KEY2 + " ASC "
            If KEY3 <> "" Then WK_STR = WK_STR + "," + KEY3 + " ASC "
            If KEY4 <> "" Then WK_STR = WK_STR + "," + KEY4 + " ASC "
            If KEY5 <> "" Then WK_STR = WK_STR + "," + KEY5 + " ASC "
            If KEY6 <> "" Then WK_STR = WK_STR + "," + KEY6 + " ASC "
            '
            WK_VIEW.Sort = WK_STR
            '
            idx = 0
            '
            For Each mRow As DataRowView In WK_VIEW
                ' ビューの並び順で元の配列へ書き戻す
                '
                For hd As Integer = 0 To strFld.Length - 1
                    ' A DBNull value is written back as "", so empty cells come back as empty
                    ' strings.
                    If IsDBNull(mRow(strFld(hd))) = False Then
                        objW(hd, idx) = mRow(strFld(hd))
                    Else
                        objW(hd, idx) = ""
                    End If
                Next

                idx = idx + 1
            Next
            WK_VIEW = Nothing

            ' The result is True only when the whole copy and sort complete; any failure raises an
            ' exception instead of returning False.
            SORT_TBL = True

        Catch ex As Exception
            Throw New Exception("SORT_TBL " + ex.Message, ex)
        Finally
        End Try
    End Function
    '
    '---------------------------------------------------------------------------
    '
    '   処理名  : 選択解除
    '
    '   戻り値  : True 成功, False 失敗
    '
    '---------------------------------------------------------------------------
    Public Function 選択解除() As Boolean
        Dim strSQL As String = ""

        選択解除 = False

        Try

            strSQL = ""
            ' There is no WHERE clause, so every row in the master gets SEL = 0.
            strSQL = strSQL & "UPDATE 保険者マスタ"
            strSQL = strSQL & " SET SEL = 0"

            ' The result is True only when ExecuteSql5 returns a value above zero; zero or less
            ' leaves it False.
            If DBJ.ExecuteSql5(strSQL, -1) <= 0 Then
            Else
                選択解除 = True
            End If

        Catch ex As Exception
            Throw New Exception("選択解除エラー " + ex.Message, ex)
        Finally
        End Try

    End Function
    Public Function 保険者マスタ_READ() As Boolean
        ' Each record is stored in the second dimension at the index equal to its HCD. An HCD
        ' above 1000 raises an out-of-range error, and a later record with the same HCD overwrites
        ' an earlier one. Slots with no record stay Nothing.
        ReDim 保険者マスタ(20, 1000)
        Dim strSQL As String = ""
        Dim DR As OdbcDataReader = Nothing
        Dim HCD As Integer = 0

        保険者マスタ_READ = True

        Try

            strSQL = "SELECT * FROM 保険者マスタ"

            DR = DBJ.ExecuteSql2(strSQL, -1)

            If DR.HasRows Then
                '
                Do Until DR.Read = False

                    ' TCD is padded to two digits and HCD to three, so 7 becomes "07" and 12
                    ' becomes "012".
                    HCD = DR("HCD")
                    '
                    保険者マスタ(0, HCD) = Decimal.Parse(DR("TCD")).ToString("00")
                    保険者マスタ(1, HCD) = Decimal.Parse(DR("HCD")).ToString("000")
                    保険者マスタ(2, HCD) = 0
                    保険者マスタ(3, HCD) = 0
                    保険者マスタ(4, HCD) = DR("DIV")
                    保険者マスタ(5, HCD) = 0
                    保険者マスタ(6, HCD) = DR("TNM")
                    保険者マスタ(7, HCD) = DR("HNM")
                    保険者マスタ(8, HCD) = ""
                    保険者マスタ(9, HCD) = ""
                    保険者マスタ(10, HCD) = ""
                    保険者マスタ(11, HCD) = DR("SEL")
                    保険者マスタ(12, HCD) = 0
                    保険者マスタ(13, HCD) = 0
                    保険者マスタ(14, HCD) = 0
                    ' If OLDHCD or NEWHCD is null, the slot keeps the Nothing value left by the
                    ' ReDim.
                    If IsDBNull(DR("OLDHCD")) = False Then
                        保険者マスタ(15, HCD) = DR("OLDHCD")
                    End If
                    If IsDBNull(DR("NEWHCD")) = False Then
                        保険者マスタ(16, HCD) = DR("NEWHCD")
                    End If

                Loop

            End If
        Catch ex As Exception
            Throw New Exception("保険者マスタ取得エラー " + ex.Message, ex)
        Finally
            ' The reader is disposed whether the loop ends normally or throws.
            If DR IsNot Nothing Then DR.Dispose()
        End Try
    End Function
    Public Function WORK_SET() As Boolean
        WORK_SET = True

        FDWFLD(0, 0) = "保険者マスタ"
        ' The fields occupy the same slots, 0 to 17, that 保険者マスタ_READ fills, so lookups by name
        ' land on the right column.
        FDWFLD(0, 1) = "TCD,HCD,HCD8,PARENTCD,DIV,DIVX,TNM,HNM,ZIP,ADD1,ADD2,SEL,SEL2,ZKM,OLDKBN,OLDHCD,NEWHCD,KOUKBN"
        ' Each of these comma lists has one entry per field, 18 in all, in the same order as the
        ' names.
        FDWFLD(0, 2) = "N,N,N,N,N,N,X,X,X,X,X,N,N,N,N,N,N,N"
        FDWFLD(0, 3) = "1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1"
        FDWFLD(0, 4) = "3,4,9,4,2,2,8,20,8,30,30,2,2,2,2,4,4,2"
        '
        保険者マスタ_READ()

    End Function

#Region "申請書出力"

    '----------------------------------------------------------------------------
    '　処理名：ファイル出力処理
    '----------------------------------------------------------------------------
    Public Function FPD_OUT(ByVal g複数保険者 As Integer, ByVal gPATH As String, ByVal NENDO As String, ByVal TCD As String, ByVal HCD As String) As Boolean

        Try

            ' HENCNT is reset to 0 before the first writer runs.
            HENCNT = 0

            ' The writers run in this fixed order. Their return values are ignored, so only an
            ' exception stops the sequence and skips every later writer.
            HY02CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY04CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY05CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY06CV(g複数保険者, gPATH, NENDO, TCD, HCD)

            HY0601CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0602CV(g複数保険者, gPATH, NENDO, TCD, HCD)

            ' The calls ending in FCV1, and those ending in FZCV1, are not passed g複数保険者.
            HY0801FCV1(gPATH, NENDO, TCD, HCD)
            HY0801CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0802FCV1(gPATH, NENDO, TCD, HCD)
            HY0802FZCV1(gPATH, NENDO, TCD, HCD)
            HY0802CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0803FCV1(gPATH, NENDO, TCD, HCD)
            HY0803CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0804FCV1(gPATH, NENDO, TCD, HCD)
            HY0804CV(g複数保険者, gPATH, NENDO, TCD, HCD)

            HY0901FCV1(gPATH, NENDO, TCD, HCD)
            HY0901CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0902FCV1(gPATH, NENDO, TCD, HCD)
            HY0902FZCV1(gPATH, NENDO, TCD, HCD)
            HY0902CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0903FCV1(gPATH, NENDO, TCD, HCD)
            HY0903CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0904FCV1(gPATH, NENDO, TCD, HCD)
            HY0904CV(g複数保険者, gPATH, NENDO, TCD, HCD)

            HY070ACV1(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY070AZCV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY070BCV(g複数保険者, gPATH, NENDO, TCD, HCD)

            HY0701CV1(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0701ZCV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0702CV1(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0702ZCV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0703CV1(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0703ZCV(g複数保険者, gPATH, NENDO, TCD, HCD)


            HY10CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY1001CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY1002CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            '
            HY11CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY12CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY01CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HY0102CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HK0304CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HK0304BCV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HK0305CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HK0305BCV(g複数保険者, gPATH, NENDO, TCD, HCD)

            HB02CV2(g複数保険者, gPATH, NENDO, TCD, HCD)
            HB02021CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HB02022CV(g複数保険者, gPATH, NENDO, TCD, HCD)
            HB02023CV(g複数保険者, gPATH, NENDO, TCD, HCD)

            ' The result is True only after every writer has returned without an exception.
            FPD_OUT = True

        Catch ex As Exception
            Throw New Exception("FPD_OUT " + ex.Message, ex)
        Finally
        End Try

    End Function

#End Region

End Class
