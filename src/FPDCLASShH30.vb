Option Strict Off
Option Explicit On

Imports System.Data.Odbc
Imports System.IO

''' <summary>
''' 電子媒体(データファイル)の入出力。HFDMENU1/HFDMENU2 が様式ごとの交換ファイル HNKnnnn と県の
''' 公表ファイル *.KEN を書き、HK実行中 がその HNKnnnn を読込ワークへ読み、表へ登録する。
''' 
''' 交換ファイルの形式(書く側と読む側で共通、様式ごとの列は表そのものから取る):
'''   Shift_JIS(932)、1 行 1 レコード、CRLF 区切り、見出し行なし(複数の保険者のファイルを連結できる)。
'''   先頭項目は必ず yyTTHHH (西暦年の下 2 桁・都道府県・保険者)。
'''   yyTTHHH,H,表名,列名1,列名2,...   その保険者のその表が次に続く(読込側はその保険者の行を置換える)
'''   yyTTHHH,D,表名,値1,値2,...       表の 1 行。文字列は "..."("" は二重化)、NULL は空、数値・日付は素のまま
''' 1 保険者につき、ファイルのどれかの表に行があれば、ファイルの全表について H 行(と D 行)を出す。
''' HNK0010(トレイラー)は対象の保険者ごとに必ず H 行を出す。
''' </summary>
Partial Public Class FPDCLASShH30
    ''' <summary>
    ''' Late-bound database object created by Open; every query and statement in this class goes
    ''' through it, and Option Strict Off lets its members be called without a declared type.
    ''' </summary>
    Public dbj As Object
    ''' <summary>
    ''' Chooses which connection class Open creates, and whether Close also disposes it.
    ''' </summary>
    Public gBack As Boolean = False
    ''' <summary>
    ''' Running total of D rows written by 書出; it is added to on every write and never reset here,
    ''' so callers read or clear it themselves.
    ''' </summary>
    Public HENCNT As Integer = 0

    ''' <summary>
    ''' Indexed (column, HCD) by 保険者マスタ_READ, so the second index is the insurer code itself rather
    ''' than a row count.
    ''' </summary>
    Public 保険者マスタ(,) As String = Nothing
    ''' <summary>
    ''' Rows of (upper-cased file name, NENDO, TCD) filled by WORK_SET; Nothing when the FILENAME
    ''' table is empty.
    ''' </summary>
    Public FILENAME(,) As String = Nothing
    '読込ワーク (0)様式 (1)REC (2)FILE (3)KEY=yyTTHHH (4)KIND=H/D (5)TBL (6)IDX=値の位置 (7)済
    Public HENYFDW2(,) As String = Nothing
    ''' <summary>
    ''' Rebuilt by 読込 after each Y01 read from every Y01 row in HENYFDW2 so far, not only the latest
    ''' file.
    ''' </summary>
    Public HENY01W1(,) As String = Nothing      'HNK0010 の保険者 (0)yy (1)TCD (2)HCD
    ''' <summary>
    ''' Rebuilt the same way after each K0304 read.
    ''' </summary>
    Public HENK03W1(,) As String = Nothing      'HNK0000 の保険者 (0)yy (1)TCD (2)HCD

    ''' <summary>
    ''' Name and comma-separated column list of each work array; a column's position in its list is
    ''' its first index in that array, which ワーク有 and SORT_TBL rely on.
    ''' </summary>
    Private FDWFLD(20, 5) As Object
    ''' <summary>
    ''' Items are only ever appended, and each HENYFDW2 row stores its item's position, so this list
    ''' and HENYFDW2 must be cleared together, as ワーク削除 does.
    ''' </summary>
    Private 値 As New List(Of String())         'HENYFDW2 の IDX が指す項目値(H は列名)
    ''' <summary>
    ''' Holds upper-cased full paths, so the same file named with different letter case is still
    ''' read once.
    ''' </summary>
    Private 読込済 As New List(Of String)       '読んだファイル(同じファイルを複数のローダが指す)

    '交換ファイル: ファイル名|固定様式|HCD下限|HCD上限|表
    '固定様式はローダ自身が付ける様式(DHI様式 を呼ばないファイル)。その他は DHI様式 で付く。
    Private Shared ReadOnly ファイル表 As String() = {
        "HNK0010|Y01|1|887|HENY01",
        "HNK0060||1|299|HENY071",
        "HNK0814||1|887|HENY09F11,HENY09F12",
        "HNK0815||1|887|HENY092F11,HENY092F12",
        "HNK0810||1|887|HENY091",
        "HNK0824||1|887|HENY09F21,HENY09F22",
        "HNK0825||1|887|HENY092F21,HENY092F22",
        "HNK0820||1|887|HENY0912",
        "HNK0834||1|887|HENY09F31,HENY09F32",
        "HNK0830||1|887|HENY0913",
        "HNK0844||1|887|HENY09F41,HENY09F42",
        "HNK0840||1|887|HENY0914",
        "HNK070A||1|299|HENY08001,HENY08003",
        "HNK071A||1|299|HENY08001A,HENY08003A",
        "HNK070B||1|299|HENY08002",
        "HNK0100||1|299|HENY11",
        "HNK0110||1|299|HENY12",
        "HNK0020||300|887|HENY02",
        "HNK0040||300|887|HENY051",
        "HNK0050|Y05|300|887|HENY06",
        "HNK0061||300|887|HENY071",
        "HNK0062||300|887|HENY072",
        "HNK0914||300|887|HENY101F11,HENY101F12",
        "HNK0910||300|887|HENY1011",
        "HNK0924||300|887|HENY101F21,HENY101F22",
        "HNK0925||300|887|HENY102F21,HENY102F22",
        "HNK0920||300|887|HENY10112",
        "HNK0934||300|887|HENY101F31,HENY101F32",
        "HNK0930||300|887|HENY10113",
        "HNK0944||300|887|HENY101F41,HENY101F42",
        "HNK0940||300|887|HENY10114",
        "HNK0710||300|887|HENY08011,HENY08012",
        "HNK0711||300|887|HENY08011A",
        "HNK0720||300|887|HENY08021,HENY08022",
        "HNK0721||300|887|HENY08021A",
        "HNK0730||300|887|HENY08031",
        "HNK0731||300|887|HENY08031A",
        "HNK0740||300|887|HENY08032",
        "HNK0101||300|887|HENY111",
        "HNK0102||300|887|HENY112",
        "HNK0120||300|887|HENY13",
        "HNK0012||300|887|HENY012",
        "HNK0000|K0304|300|887|HENK03",
        "HNK0990|K0304B|300|887|HENK03B",
        "HNK0002|K0305|300|887|HENK032",
        "HNK0992|K0305B|300|887|HENK032B",
        "HNK2000||300|887|HENKT02",
        "HNK2201||300|887|HENKT22,HENKT222,HENKT223,HENKT224,HENKT225",
        "HNK2202||300|887|",
        "HNK2203||300|887|"}

    ''' <summary>
    ''' Registers the column lists of the five work arrays; each list's order must match the first
    ''' index used when that array is filled.
    ''' </summary>
    Public Sub New()
        FDWFLD(0, 0) = "保険者マスタ"
        FDWFLD(0, 1) = "TCD,HCD,HCD8,PARENTCD,DIV,DIVX,TNM,HNM,ZIP,ADD1,ADD2,SEL,SEL2,ZKM,OLDKBN,OLDHCD,NEWHCD,KOUKBN"
        FDWFLD(1, 0) = "FILENAME"
        FDWFLD(1, 1) = "ファイル名,NENDO,TCD"
        FDWFLD(2, 0) = "HENY01W1"
        FDWFLD(2, 1) = "YY,TCD,HCD"
        FDWFLD(3, 0) = "HENK03W1"
        FDWFLD(3, 1) = "YY,TCD,HCD"
        FDWFLD(4, 0) = "HENYFDW2"
        FDWFLD(4, 1) = "様式,REC,FILE,KEY,KIND,TBL,IDX,済"
    End Sub

#Region "基盤"

    ''' <summary>
    ''' Creates the connection object chosen by gBack and connects; returns True only if Connect did
    ''' not throw, and otherwise rethrows with an "Open " prefix.
    ''' </summary>
    Public Function Open(ByVal pDsn As String) As Boolean

        If gBack = True Then
            dbj = New OdbcDbIf2
        Else
            dbj = New OdbcDbIf
        End If

        Open = False

        Try
            dbj.Connect(pDsn)
            Open = True
        Catch exp As Exception
            Throw New Exception("Open " & exp.Message, exp)
        End Try

    End Function

    ''' <summary>
    ''' Disconnects and, for the non-gBack connection, also disposes it; failures are rethrown with
    ''' a "Close " prefix.
    ''' </summary>
    Public Function Close() As Boolean

        Close = False

        Try
            dbj.Disconnect()

            '前段のシステムはIOに接続しないため
            If gBack = False Then
                dbj.Dispose()
            End If

            Close = True
        Catch exp As Exception
            Throw New Exception("Close " & exp.Message, exp)
        End Try

    End Function

    ''' <summary>
    ''' 0:計算用データ作成時 9:画面表示用のデータ作成時(区分による違いはない)。保険者マスタと FILENAME を読む。
    ''' </summary>
    Public Function WORK_SET(ByVal 区分 As String) As Boolean
        ' The argument does not change the work; both values load 保険者マスタ and then FILENAME.
        Dim dr As OdbcDataReader = Nothing
        Dim rows As New List(Of String())

        WORK_SET = True

        Try
            保険者マスタ_READ()

            ' File names are upper-cased so they compare equal to the upper-cased names 読込 stores.
            dr = dbj.ExecuteSql2("SELECT ファイル名, NENDO, TCD FROM FILENAME", -1)
            Do While dr.Read
                rows.Add(New String() {文字(dr(0)).ToUpper, 文字(dr(1)), 文字(dr(2))})
            Loop
            ' 配列 transposes the rows into (column, row) shape and gives Nothing when there are
            ' none.
            FILENAME = 配列(rows, 3)

        Catch ex As Exception
            Throw New Exception("WORK_SET " & ex.Message, ex)
        Finally
            ' The reader is disposed on both the normal and the failing path.
            If dr IsNot Nothing Then dr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Drops everything built by WORK_SET and 読込 except 保険者マスタ; HENCNT is left untouched.
    ''' </summary>
    Public Function ワーク削除() As Boolean
        HENYFDW2 = Nothing
        HENY01W1 = Nothing
        HENK03W1 = Nothing
        FILENAME = Nothing
        値.Clear()
        読込済.Clear()
        ワーク削除 = True
    End Function

    ''' <summary>
    ''' Returns the array the field currently holds, so SORT_TBL's writes into the result change the
    ''' field itself.
    ''' </summary>
    Private Function OBJ_SET(ByVal CNAME As String) As Object
        OBJ_SET = New Object
        Select Case CNAME
            Case "保険者マスタ"
                OBJ_SET = 保険者マスタ
            Case "FILENAME"
                OBJ_SET = FILENAME
            Case "HENY01W1"
                OBJ_SET = HENY01W1
            Case "HENK03W1"
                OBJ_SET = HENK03W1
            Case "HENYFDW2"
                OBJ_SET = HENYFDW2
        End Select
    End Function

    ''' <summary>
    ''' ワーク(テーブル)に 項目=値 で、条件(名=値 を AND でつないだもの)も満たす行があれば True。
    ''' 比較は文字列で行う。ワークが空(Nothing)なら False。
    ''' </summary>
    Public Function ワーク有(値 As String, テーブル As String, 項目 As String, Optional 条件 As String = "") As Boolean
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim KJ() As String = Nothing
        Dim CJ() As String = Nothing
        Dim KMAX As Integer = 0
        Dim ZCNT As Integer = 0
        Dim WCJ(10, 3) As String
        Dim CO_NAME As Object
        Dim FLD() As String = Nothing
        Dim FLG As Boolean = False
        Dim WJ As String = 条件
        ' Normalises lower and mixed case so the split below finds each conjunction, e.g.
        ' "TCD='13' and HCD='001'" gives two name=value pairs.
        WJ = WJ.Replace("and", "AND")
        WJ = WJ.Replace("And", "AND")
        Try
            WCJ(0, 0) = 項目
            WCJ(0, 1) = 値
            ' KMAX counts the key pair plus each condition pair; WCJ has 11 rows, so the key and
            ' at most 10 conditions fit.
            KMAX = 1

            If 条件 <> "" Then
                KJ = Split(WJ, "AND")
                For i = 0 To KJ.Length - 1
                    CJ = Split(KJ(i), "=")
                    ' Quotes are stripped, so '001', "001" and 001 all compare as the text 001.
                    WCJ(i + 1, 0) = CJ(0).Replace("""", "").Replace("'", "").Trim
                    WCJ(i + 1, 1) = CJ(1).Replace("""", "").Replace("'", "").Trim
                    KMAX = KMAX + 1
                Next
            End If

            ' Finds the work's column list; if the name is not found, ZCNT stays 0.
            For i = 0 To FDWFLD.GetLength(0) - 1
                If FDWFLD(i, 0) = テーブル Then
                    ZCNT = i
                    Exit For
                End If
            Next
            FLD = Split(FDWFLD(ZCNT, 1), ",")
            ' Stores each pair's column position in WCJ(i,2) and stops at the first empty name.
            For i = 0 To WCJ.GetLength(0) - 1 'それぞれのカラムの列番号を割り出し
                If WCJ(i, 0) = "" Then Exit For
                For j = 0 To FLD.Length - 1
                    If WCJ(i, 0) = FLD(j) Then
                        WCJ(i, 2) = j
                        Exit For
                    End If
                Next
            Next
            CO_NAME = OBJ_SET(テーブル)
            If CO_NAME Is Nothing Then Return False

            ' The second dimension holds rows. A row matches when its key column equals the value
            ' and every condition column matches too; for key TCD=13 with HCD=001, KMAX is 2 and
            ' the row qualifies only if ZCNT reaches 2.
            For i = 0 To CO_NAME.GetLength(1) - 1
                '抽出キー項目が有るか？
                If CO_NAME(WCJ(0, 2), i) = WCJ(0, 1) Then
                    'キー項目が有ればそれに関連した他項目もあるか？
                    ZCNT = 1
                    For j = 1 To KMAX - 1
                        If CO_NAME(WCJ(j, 2), i) = WCJ(j, 1) Then
                            ZCNT = ZCNT + 1
                        End If
                    Next
                    If ZCNT = KMAX Then
                        FLG = True
                        Exit For
                    End If
                End If
            Next
            ワーク有 = FLG

        Catch ex As Exception
            Throw New Exception("ワーク有 " + ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' ワークを KEY1..KEY6 の昇順(文字列)に並べ替える。
    ''' </summary>
    Public Function SORT_TBL(ByVal テーブル As String,
                             ByVal KEY1 As String, ByVal KEY2 As String, ByVal KEY3 As String, ByVal KEY4 As String,
                             ByVal KEY5 As String, ByVal KEY6 As String) As Boolean
        ' Copies the work into a DataTable, sorts it through a DataView, and writes the rows back
        ' into the same array in view order.
        Dim I As Integer = 0
        Dim objW As Object
        Dim lngCnt As Integer = 0
        Dim strFld() As String = Nothing
        Dim WK_TABLE As DataTable = New DataTable("wTable")
        Dim WK_ROW As DataRow
        Dim WK_VIEW As DataView
        Dim WK_STR As String
        Dim idx As Integer

        SORT_TBL = False

        Try
            objW = OBJ_SET(テーブル)
            ' A work that holds no array (Nothing) counts as already sorted.
            If objW Is Nothing Then Return True

            For I = 0 To FDWFLD.GetLength(0) - 1
                If FDWFLD(I, 0) = テーブル Then
                    lngCnt = I
                    Exit For
                End If
            Next
            strFld = Split(FDWFLD(lngCnt, 1), ",")
            For col As Integer = 0 To strFld.GetLength(0) - 1
                ' Columns added by name only are String columns, so sorting is by text, e.g. "10"
                ' sorts before "9".
                WK_TABLE.Columns.Add(strFld(col))
            Next

            For I = 0 To objW.getlength(1) - 1
                WK_ROW = WK_TABLE.NewRow
                For hd As Integer = 0 To strFld.Length - 1
                    WK_ROW(strFld(hd)) = objW(hd, I)
                Next
                WK_TABLE.Rows.Add(WK_ROW)
            Next
            WK_TABLE.AcceptChanges()

            WK_VIEW = New DataView(WK_TABLE)

            ' Builds the sort expression from the keys that are given, e.g. KEY1 "TCD" and KEY2
            ' "HCD" give "TCD ASC ,HCD ASC ".
            WK_STR = ""
            If KEY1 <> "" Then WK_STR = WK_STR + KEY1 + " ASC "
            If KEY2 <> "" Then WK_STR = WK_STR + "," + KEY2 + " ASC "
            If KEY3 <> "" Then WK_STR = WK_STR + "," + KEY3 + " ASC "
            If KEY4 <> "" Then WK_STR = WK_STR + "," + KEY4 + " ASC "
            If KEY5 <> "" Then WK_STR = WK_STR + "," + KEY5 + " ASC "
            If KEY6 <> "" Then WK_STR = WK_STR + "," + KEY6 + " ASC "

            WK_VIEW.Sort = WK_STR

            idx = 0
            For Each mRow As DataRowView In WK_VIEW
                ' ビューの並び順で元の配列へ書き戻す
                For hd As Integer = 0 To strFld.Length - 1
                    ' Cells that come back as DBNull are written back as empty strings.
                    If IsDBNull(mRow(strFld(hd))) = False Then
                        objW(hd, idx) = mRow(strFld(hd))
                    Else
                        objW(hd, idx) = ""
                    End If
                Next
                idx = idx + 1
            Next
            WK_VIEW = Nothing

            SORT_TBL = True

        Catch ex As Exception
            Throw New Exception("SORT_TBL " + ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Sizes the master as 21 columns by codes 0..1000 and stores each row at its own HCD, so a
    ''' later row with the same HCD overwrites an earlier one.
    ''' </summary>
    Public Function 保険者マスタ_READ() As Boolean
        ReDim 保険者マスタ(20, 1000)
        Dim strSQL As String = ""
        Dim DR As OdbcDataReader = Nothing
        Dim HCD As Integer = 0

        保険者マスタ_READ = True

        Try
            strSQL = "SELECT * FROM 保険者マスタ"

            DR = dbj.ExecuteSql2(strSQL, -1)

            Do Until DR.Read = False
                ' HCD is used directly as the second array index.
                HCD = DR("HCD")

                保険者マスタ(0, HCD) = Decimal.Parse(DR("TCD")).ToString("00")
                保険者マスタ(1, HCD) = Decimal.Parse(DR("HCD")).ToString("000")
                保険者マスタ(2, HCD) = 0
                保険者マスタ(3, HCD) = 0
                保険者マスタ(4, HCD) = 文字(DR("DIV"))
                保険者マスタ(5, HCD) = 0
                保険者マスタ(6, HCD) = 文字(DR("TNM"))
                保険者マスタ(7, HCD) = 文字(DR("HNM"))
                保険者マスタ(8, HCD) = ""
                保険者マスタ(9, HCD) = ""
                保険者マスタ(10, HCD) = ""
                保険者マスタ(11, HCD) = 文字(DR("SEL"))
                保険者マスタ(12, HCD) = 0
                保険者マスタ(13, HCD) = 0
                保険者マスタ(14, HCD) = 0
                ' Columns 2, 3, 5, 8–10 and 12–14 get fixed values instead of data; columns 15 and
                ' 16 stay Nothing when the database value is NULL.
                If IsDBNull(DR("OLDHCD")) = False Then
                    保険者マスタ(15, HCD) = DR("OLDHCD")
                End If
                If IsDBNull(DR("NEWHCD")) = False Then
                    保険者マスタ(16, HCD) = DR("NEWHCD")
                End If
            Loop

        Catch ex As Exception
            Throw New Exception("保険者マスタ取得エラー " + ex.Message, ex)
        Finally
            If DR IsNot Nothing Then DR.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as a Decimal, and 0 when there is no row or the
    ''' value is NULL; all three arguments are placed into the SQL text as given.
    ''' </summary>
    Public Function Refer2(pTable As String, pItem As String, Optional pCond As String = "") As Decimal
        Dim SQLtxt As String = ""
        Refer2 = Nothing

        Dim myReader As OdbcDataReader = Nothing

        ' An item that looks like an arithmetic expression gets an alias, e.g. "SUM(A) + SUM(B)"
        ' becomes "SUM(A) + SUM(B) As item".
        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or
            pItem.IndexOf("* ") >= 0 Or pItem.IndexOf("/ ") >= 0 Then
            pItem &= " As item"
        End If

        SQLtxt = "SELECT " + pItem + " FROM " + pTable
        If pCond <> "" Then SQLtxt += " Where " + pCond
        SQLtxt += ";"

        Try
            myReader = dbj.ExecuteSql2(SQLtxt, -1)

            If myReader.HasRows Then
                myReader.Read()
                If Not IsDBNull(myReader(0)) Then Refer2 = myReader(0)
            End If
            myReader.Dispose()
        Catch ex As Exception
            Throw New Exception("Refer2 " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function

#End Region

#Region "出力"

    ''' <summary>
    ''' 交換ファイル 1 本を書く。pHCD が 1..887 ならその保険者、それ以外なら 保険者マスタ の SEL=1 の保険者。
    ''' 行がなければファイルを作らない(トレイラー HNK0010 は必ず作る)。書いた D 行の数を HENCNT に足す。
    ''' </summary>
    Private Function 出力(ByVal pFILE As String, ByVal pNENDO As String, ByVal pPATH As String,
                          ByVal pTCD As String, ByVal pHCD As String) As Boolean
        ' Throws when pFILE has no entry in ファイル表; d(2) and d(3) are that file's HCD range, and
        ' d(4) is its table list.
        Dim d() As String = ファイル定義(pFILE)
        ' Val turns non-numeric text into 0, which for the HCD means "all selected insurers".
        Dim tcd As Integer = CInt(Val(pTCD))
        Dim hcd As Integer = CInt(Val(pHCD))
        Dim 対象 As New List(Of Integer)

        Try
            If pFILE = "HNK0010" Then
                'トレイラー: 対象の保険者は行がなくても H 行を出す
                If hcd >= 1 AndAlso hcd <= 887 Then
                    対象.Add(hcd)
                Else
                    ' For the trailer with no single insurer, every SEL=1 insurer of this TCD in
                    ' 1..887 becomes a target, so each gets H rows even without data.
                    Dim dr As OdbcDataReader = dbj.ExecuteSql2("SELECT HCD FROM 保険者マスタ WHERE TCD = ? AND SEL = 1 AND HCD BETWEEN 1 AND 887 ORDER BY HCD", -1, New Object() {tcd})
                    Do While dr.Read
                        対象.Add(CInt(dr(0)))
                    Loop
                    dr.Dispose()
                End If
            End If

            書出(pPATH, pNENDO, tcd, hcd, CInt(d(2)), CInt(d(3)), d(4), 対象, pFILE = "HNK0010")
            出力 = True

        Catch ex As Exception
            ' Errors are rethrown with the file name in front.
            Throw New Exception(pFILE & " " & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' 県の公表ファイル(*.KEN)を書く。その年度・都道府県の表の行すべてを交換ファイルと同じ形で書く。
    ''' </summary>
    Private Function 県出力(ByVal pPATH As String, ByVal pNENDO As String, ByVal pTCD As String, ByVal pTBL As String) As Boolean
        ' HCD -1 skips every insurer filter, the range 0..0 is not used, and an empty target list
        ' with p常時 False means no file is written when the tables are empty.
        Try
            書出(pPATH, pNENDO, CInt(Val(pTCD)), -1, 0, 0, pTBL, New List(Of Integer), False)
            県出力 = True
        Catch ex As Exception
            ' Only the file name from the path goes into the message; backslashes are turned into
            ' slashes before it is taken.
            Throw New Exception(Path.GetFileName(pPATH.Replace("\", "/")) & " " & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' pHCD: 1..887 はその保険者だけ、-1 は絞らない(県)、それ以外は 保険者マスタ の SEL=1。
    ''' pHCD下限..pHCD上限 はその様式の保険者の範囲(pHCD が -1 なら使わない)。p対象 の保険者は行がなくても H 行を出す。
    ''' </summary>
    Private Sub 書出(ByVal pPATH As String, ByVal pNENDO As String, ByVal pTCD As Integer, ByVal pHCD As Integer,
                   ByVal pHCD下限 As Integer, ByVal pHCD上限 As Integer, ByVal pTBL As String,
                   ByVal p対象 As List(Of Integer), ByVal p常時 As Boolean)
        ' The key's year is the last two digits of NENDO's year, e.g. 2024/04/01 gives "24".
        Dim yy As String = (CDate(pNENDO).Year Mod 100).ToString("00")
        ' Empty entries are dropped, so a file whose table list is empty (e.g. HNK2202) reads no
        ' tables and, unless it is the trailer, ends up deleted.
        Dim tbls() As String = pTBL.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
        Dim 見出 As New Dictionary(Of String, String)
        Dim 明細 As New Dictionary(Of String, Dictionary(Of Integer, List(Of String)))
        ' Starts from the targets, drops duplicates, and makes insurers come out in ascending HCD
        ' order.
        Dim 保険者 As New SortedSet(Of Integer)(p対象)
        Dim 件数 As Integer = 0

        For Each tb As String In tbls
            Dim sql As String = "SELECT * FROM " & tb & " WHERE NENDO = ? AND TCD = ?"
            Dim ps As New List(Of Object) From {pNENDO, pTCD}
            ' Filtered output keeps HCD within the file's range and then narrows to one insurer or
            ' to SEL=1; e.g. HNK0060 with pHCD 5 gives BETWEEN 1 AND 299 AND HCD = 5, while pHCD
            ' 500 would give no rows.
            If pHCD <> -1 Then
                sql &= " AND HCD BETWEEN ? AND ?"
                ps.Add(pHCD下限)
                ps.Add(pHCD上限)
                If pHCD >= 1 AndAlso pHCD <= 887 Then
                    sql &= " AND HCD = ?"
                    ps.Add(pHCD)
                Else
                    sql &= " AND HCD IN (SELECT HCD FROM 保険者マスタ WHERE TCD = ? AND SEL = 1)"
                    ps.Add(pTCD)
                End If
                sql &= " ORDER BY HCD"
            End If

            ' Each table's rows are grouped by HCD, keeping read order within each group.
            Dim rows As New Dictionary(Of Integer, List(Of String))
            Dim dr As OdbcDataReader = dbj.ExecuteSql2(sql, -1, ps.ToArray)
            Try
                ' The header is the table's own column names, so the file and the reader on the
                ' other side follow the live table layout.
                Dim cols(dr.FieldCount - 1) As String
                For i As Integer = 0 To dr.FieldCount - 1
                    cols(i) = dr.GetName(i)
                Next
                見出(tb) = String.Join(",", cols)
                Dim hc As Integer = Array.FindIndex(cols, Function(x) x.ToUpper = "HCD")   '県の表には HCD のないものがある(000 とする)
                Do While dr.Read
                    ' Rows with no HCD column or a NULL HCD are filed under insurer 0.
                    Dim h As Integer = If(hc < 0 OrElse IsDBNull(dr(hc)), 0, CInt(dr(hc)))
                    Dim v(dr.FieldCount - 1) As String
                    For i As Integer = 0 To dr.FieldCount - 1
                        v(i) = 値文字(dr(i))
                    Next
                    If Not rows.ContainsKey(h) Then rows(h) = New List(Of String)
                    rows(h).Add(String.Join(",", v))
                    保険者.Add(h)
                Loop
            Finally
                dr.Dispose()
            End Try
            明細(tb) = rows
        Next

        ' Nothing to write and not the trailer: any old file at the path is removed so it cannot
        ' be mistaken for current output.
        If 保険者.Count = 0 AndAlso Not p常時 Then
            If File.Exists(pPATH) Then File.Delete(pPATH)
            Exit Sub
        End If

        ' Overwrites the file in Shift_JIS. For each insurer and each table in list order, it
        ' writes an H row even when that table has no rows, then that insurer's D rows; e.g. year
        ' 24, TCD 13, HCD 5 gives key "2413005".
        Using sw As New StreamWriter(pPATH, False, System.Text.Encoding.GetEncoding(932))
            For Each h As Integer In 保険者
                Dim key As String = yy & pTCD.ToString("00") & h.ToString("000")
                For Each tb As String In tbls
                    sw.Write(key & ",H," & tb & "," & 見出(tb) & vbCrLf)
                    If 明細(tb).ContainsKey(h) Then
                        For Each l As String In 明細(tb)(h)
                            sw.Write(key & ",D," & tb & "," & l & vbCrLf)
                            件数 += 1
                        Next
                    End If
                Next
            Next
        End Using

        ' Only D rows are counted.
        HENCNT = HENCNT + 件数
    End Sub

    ''' <summary>
    ''' Formats one database value as a file field: NULL becomes an empty field, and a string is
    ''' quoted with inner quotes doubled, e.g. ab"c becomes "ab""c".
    ''' </summary>
    Private Shared Function 値文字(ByVal v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        If TypeOf v Is String Then Return """" & CStr(v).Replace("""", """""") & """"
        If TypeOf v Is Date Then
            Dim d As Date = CDate(v)
            ' Escaped separators keep "/" and ":" literal whatever the culture; a midnight value
            ' is written as the date only, and the F specifiers drop trailing zero fractions.
            If d.TimeOfDay = TimeSpan.Zero Then Return d.ToString("yyyy\/MM\/dd")
            Return d.ToString("yyyy\/MM\/dd HH\:mm\:ss.FFFFFFF")
        End If
        ' Invariant culture keeps the decimal point as "." in numbers.
        Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
    End Function

#End Region

#Region "読込"

    ''' <summary>
    ''' 交換ファイルを読込ワーク HENYFDW2 へ読む。同じファイルは一度だけ読む。p様式 が空でなければ
    ''' その様式を付ける(空なら後の DHI様式 で付く)。形の崩れた行は読まずに False を返す。
    ''' </summary>
    Private Function 読込(ByVal pPATH As String, ByVal p様式 As String) As Boolean
        ' The upper-cased bare file name is stored in each row's FILE column.
        Dim ok As Boolean = True
        Dim 新 As New List(Of String())
        Dim fn As String = pPATH.Substring(pPATH.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1).ToUpper

        Try
            ' A path already read returns True without reading again; the path is recorded before
            ' parsing, so a later call does not retry it.
            If 読込済.Contains(pPATH.ToUpper) Then Return True
            ' A missing file returns False and is not recorded, so it can be tried again later.
            If Not File.Exists(pPATH) Then Return False
            読込済.Add(pPATH.ToUpper)

            For Each r As String() In 分解(File.ReadAllText(pPATH, System.Text.Encoding.GetEncoding(932)))
                ' A row needs at least four fields, a 7-digit key, kind H or D, and a valid table
                ' name; other rows are skipped, the result becomes False, and the remaining rows
                ' are still loaded.
                If r.Length < 4 OrElse r(0) Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(r(0), "^[0-9]{7}$") _
                   OrElse (r(1) <> "H" AndAlso r(1) <> "D") OrElse Not 名前(r(2)) Then
                    ok = False
                    Continue For
                End If
                ' The row's values are the fields after the third, e.g. 2413005,D,HENY11,"a",1
                ' gives {"a","1"}.
                Dim v(r.Length - 4) As String
                Array.Copy(r, 3, v, 0, v.Length)
                ' H-row values are column names that 登録 places into INSERT text, so each one must
                ' pass 名前.
                If r(1) = "H" AndAlso Not v.All(Function(x) 名前(x)) Then
                    ok = False
                    Continue For
                End If
                値.Add(v)
                新.Add(New String() {p様式, 値.Count.ToString("0000000"), fn, r(0), r(1), r(2).ToUpper, (値.Count - 1).ToString, ""})
            Next

            ' New rows go on the end of the second dimension, the only one ReDim Preserve can
            ' grow, which is why rows are the second index. REC is the 1-based count across all
            ' files read, and IDX is the 0-based position in 値.
            If 新.Count > 0 Then
                Dim n As Integer = If(HENYFDW2 Is Nothing, 0, HENYFDW2.GetLength(1))
                If HENYFDW2 Is Nothing Then
                    ReDim HENYFDW2(7, 新.Count - 1)
                Else
                    ReDim Preserve HENYFDW2(7, n + 新.Count - 1)
                End If
                For i As Integer = 0 To 新.Count - 1
                    For j As Integer = 0 To 7
                        HENYFDW2(j, n + i) = 新(i)(j)
                    Next
                Next
            End If

            ' Refreshes the insurer lists whenever the file carries one of these fixed styles.
            If p様式 = "Y01" Then HENY01W1 = 保険者一覧("Y01")
            If p様式 = "K0304" Then HENK03W1 = 保険者一覧("K0304")

            読込 = ok

        Catch ex As Exception
            Throw New Exception(fn & " " & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' 直前に読んだファイルの行(様式が空の行)にその様式を付ける。
    ''' </summary>
    Public Function DHI様式(ByVal p様式 As String) As Boolean
        ' Gives the style to every row still without one, i.e. the rows read since styles were
        ' last filled in when 読込 was called with an empty style.
        If HENYFDW2 IsNot Nothing Then
            For i As Integer = 0 To HENYFDW2.GetLength(1) - 1
                If HENYFDW2(0, i) = "" Then HENYFDW2(0, i) = p様式
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' 読込ワークのうち表 pTBL(カンマ区切り)の、年度 pNENDO・都道府県 pTCD の行を表へ登録する。
    ''' H 行でその保険者の行を消し、続く D 行を追加する。登録した行には済を付け、二度は登録しない。
    ''' </summary>
    Private Function 登録(ByVal pTBL As String, ByVal pNENDO As String, ByVal pTCD As String) As Boolean
        ' Only keys whose first four digits match pNENDO's year and pTCD are registered, e.g.
        ' 2024/04/01 with "13" selects keys starting with "2413"; TCD is compared as a number.
        Dim yy As String = (CDate(pNENDO).Year Mod 100).ToString("00")
        Dim tcd As Integer = CInt(Val(pTCD))

        Try
            ' Nothing has been read, so there is nothing to register.
            If HENYFDW2 Is Nothing Then Return True

            For Each tb As String In pTBL.Split(","c)
                Dim 列 As New Dictionary(Of String, String())
                For i As Integer = 0 To HENYFDW2.GetLength(1) - 1
                    Dim key As String = HENYFDW2(3, i)
                    ' Skips rows of other tables and rows already marked as registered.
                    If HENYFDW2(5, i) <> tb OrElse HENYFDW2(7, i) = "1" Then Continue For
                    If key.Substring(0, 2) <> yy OrElse CInt(key.Substring(2, 2)) <> tcd Then Continue For
                    ' The row is marked as registered before any statement runs, and D rows that
                    ' are not inserted are marked too.
                    HENYFDW2(7, i) = "1"

                    ' Digits 5–7 of the key are the HCD.
                    Dim hcd As Integer = CInt(key.Substring(4, 3))
                    Dim v() As String = 値(CInt(HENYFDW2(6, i)))
                    ' An H row deletes that insurer's existing rows and remembers its column list,
                    ' so the file replaces the data rather than merging with it; a D row is
                    ' inserted only after an H row with the same key and only if it has the same
                    ' number of values.
                    If HENYFDW2(4, i) = "H" Then
                        dbj.ExecuteSql5("DELETE FROM " & tb & " WHERE NENDO = ? AND TCD = ? AND HCD = ?", -1, New Object() {pNENDO, tcd, hcd})
                        列(key) = v
                    ElseIf 列.ContainsKey(key) AndAlso 列(key).Length = v.Length Then
                        'PKSEQ はその DB の連番なので持ち込まない
                        Dim c As New List(Of String)
                        Dim ps As New List(Of Object)
                        For j As Integer = 0 To v.Length - 1
                            ' NENDO, TCD and HCD come from the arguments and the key, not from the
                            ' file; PKSEQ is left out, and unquoted empty values become NULL.
                            Select Case 列(key)(j).ToUpper
                                Case "PKSEQ" : Continue For
                                Case "NENDO" : ps.Add(pNENDO)
                                Case "TCD" : ps.Add(tcd)
                                Case "HCD" : ps.Add(hcd)
                                Case Else : ps.Add(If(v(j) Is Nothing, CObj(DBNull.Value), v(j)))
                            End Select
                            c.Add(列(key)(j))
                        Next
                        ' The columns come from the header minus PKSEQ, each with one placeholder,
                        ' e.g. PKSEQ,NENDO,TCD,HCD,A becomes INSERT INTO tb (NENDO,TCD,HCD,A)
                        ' VALUES (?,?,?,?).
                        dbj.ExecuteSql5("INSERT INTO " & tb & " (" & String.Join(",", c) & ") VALUES (" &
                                        String.Join(",", Enumerable.Repeat("?", c.Count)) & ")", -1, ps.ToArray)
                    End If
                Next
            Next
            登録 = True

        Catch ex As Exception
            Throw New Exception(pTBL & " " & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' 保険者ｸﾘｱ: 読込ワークに様式 p様式 の行がある保険者(p様式 が空なら固定様式以外のすべて)について、
    ''' その年度の表 pTBL(空なら固定様式以外の全ファイルの表)の行を消す。
    ''' </summary>
    Private Function 削除(ByVal p様式 As String, ByVal pTBL As String) As Boolean
        ' 固定 collects the fixed styles from ファイル表, 表 the tables to clear, and 済 the keys already
        ' cleared.
        Dim 固定 As New List(Of String)
        Dim 表 As New List(Of String)
        Dim 済 As New List(Of String)

        Try
            If HENYFDW2 Is Nothing Then Return True

            ' Entries with a fixed style add only their style; when no pTBL is given, the other
            ' entries add their tables.
            For Each s As String In ファイル表
                Dim d() As String = s.Split("|"c)
                If d(1) <> "" Then
                    固定.Add(d(1))
                ElseIf pTBL = "" Then
                    表.AddRange(d(4).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries))
                End If
            Next
            If pTBL <> "" Then 表.AddRange(pTBL.Split(","c))

            For i As Integer = 0 To HENYFDW2.GetLength(1) - 1
                Dim f As String = HENYFDW2(0, i)
                Dim key As String = HENYFDW2(3, i)
                ' With an empty style, every row whose style is not fixed is used, including rows
                ' with no style yet; otherwise only rows of p様式 are used. Each key is cleared
                ' once.
                If If(p様式 = "", 固定.Contains(f), f <> p様式) OrElse 済.Contains(key) Then Continue For
                済.Add(key)
                For Each tb As String In 表.Distinct
                    ' NENDO is built from the key's year, e.g. key 2413005 deletes NENDO
                    ' "2024/01/01", TCD 13 and HCD 5.
                    dbj.ExecuteSql5("DELETE FROM " & tb & " WHERE NENDO = ? AND TCD = ? AND HCD = ?", -1,
                                    New Object() {"20" & key.Substring(0, 2) & "/01/01", CInt(key.Substring(2, 2)), CInt(key.Substring(4, 3))})
                Next
            Next
            削除 = True

        Catch ex As Exception
            Throw New Exception("保険者ｸﾘｱ " & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' 読込ワークの様式 p様式 の保険者(yy, TCD, HCD)を重複なく返す。なければ Nothing。
    ''' </summary>
    Private Function 保険者一覧(ByVal p様式 As String) As String(,)
        ' Walks HENYFDW2 in order, keeping the first row of each key with this style and splitting
        ' the key, e.g. "2413005" into "24", "13", "005".
        Dim rows As New List(Of String())
        Dim keys As New List(Of String)
        For i As Integer = 0 To HENYFDW2.GetLength(1) - 1
            Dim key As String = HENYFDW2(3, i)
            If HENYFDW2(0, i) = p様式 AndAlso Not keys.Contains(key) Then
                keys.Add(key)
                rows.Add(New String() {key.Substring(0, 2), key.Substring(2, 2), key.Substring(4, 3)})
            End If
        Next
        Return 配列(rows, 3)
    End Function

#End Region

#Region "共通"

    ''' <summary>
    ''' Matching on the name plus "|" means one file name cannot match a longer one; the result is
    ''' the five fields of the entry.
    ''' </summary>
    Private Shared Function ファイル定義(ByVal pFILE As String) As String()
        For Each s As String In ファイル表
            If s.StartsWith(pFILE & "|") Then Return s.Split("|"c)
        Next
        Throw New Exception("ファイル定義なし " & pFILE)
    End Function

    ''' <summary>
    ''' 行の一覧を (項目, 行) の配列にする。行がなければ Nothing。
    ''' </summary>
    Private Shared Function 配列(ByVal rows As List(Of String()), ByVal n As Integer) As String(,)
        ' Transposes rows into the (field, row) shape the work arrays use; each row must hold at
        ' least n items.
        If rows.Count = 0 Then Return Nothing
        Dim a(n - 1, rows.Count - 1) As String
        For i As Integer = 0 To rows.Count - 1
            For j As Integer = 0 To n - 1
                a(j, i) = rows(i)(j)
            Next
        Next
        Return a
    End Function

    Private Shared Function 文字(ByVal v As Object) As String
        ' NULL and Nothing both read as an empty string.
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return Convert.ToString(v)
    End Function

    '表名・列名に使える名前か(SQL 文へそのまま入るため)
    Private Shared Function 名前(ByVal s As String) As Boolean
        ' \p{L} and \p{N} accept letters and digits of any script, so names such as 保険者マスタ pass,
        ' while spaces, commas, quotes and dots fail.
        Return s IsNot Nothing AndAlso System.Text.RegularExpressions.Regex.IsMatch(s, "^[\p{L}\p{N}_]+$")
    End Function

    ''' <summary>
    ''' ファイルの内容をレコード(項目の配列)に分ける。"..." の中のカンマ・改行はそのまま、"" は " 一つ。
    ''' 引用符なしの空の項目は Nothing(NULL)、"" は空文字列。空の行は飛ばす。
    ''' </summary>
    Private Shared Function 分解(ByVal pText As String) As List(Of String())
        ' A single-pass state machine: q is true inside quotes, and quoted records whether the
        ' current field contained a quote. The loop runs one step past the end with a virtual LF,
        ' so a last line without a line break is still ended.
        Dim recs As New List(Of String())
        Dim fld As New List(Of String)
        Dim sb As New System.Text.StringBuilder
        Dim q As Boolean = False
        Dim quoted As Boolean = False
        Dim i As Integer = 0

        Do While i <= pText.Length
            Dim c As Char = If(i < pText.Length, pText(i), ControlChars.Lf)
            If q Then
                ' Inside quotes, a doubled quote adds one quote and skips the second one.
                If c = """"c AndAlso i + 1 < pText.Length AndAlso pText(i + 1) = """"c Then
                    sb.Append(c)
                    i += 1
                ElseIf c = """"c Then
                    q = False
                Else
                    sb.Append(c)
                End If
            ElseIf c = """"c Then
                q = True
                quoted = True
            ElseIf c = ","c OrElse c = ControlChars.Cr OrElse c = ControlChars.Lf Then
                ' A comma always ends a field. A line break adds a field only when the record
                ' already has fields or the current field has content or quotes, so blank lines
                ' and the LF of CRLF add nothing.
                If c = ","c OrElse fld.Count > 0 OrElse quoted OrElse sb.Length > 0 Then
                    ' For example, 2413005,D,T,"", gives {"2413005","D","T","",Nothing}: the
                    ' quoted empty field is "", and the unquoted one after the last comma is
                    ' Nothing.
                    fld.Add(If(quoted OrElse sb.Length > 0, sb.ToString, Nothing))
                End If
                ' A line break ends the record only when it holds at least one field.
                If c <> ","c AndAlso fld.Count > 0 Then
                    recs.Add(fld.ToArray)
                    fld.Clear()
                End If
                sb.Clear()
                quoted = False
            Else
                sb.Append(c)
            End If
            i += 1
        Loop
        Return recs
    End Function

#End Region

End Class
