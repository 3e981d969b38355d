' Routines that query, sort and fill in-memory work arrays and keep the HJERR error table in the
' database in step with them. Open creates the database object dbj from the gBack flag and
' connects, so it must run before any method that issues SQL, and Close ends that use. ワーク参照2 and
' SORT_TBL both read a table's field list from FDWFLD and its data array from OBJ_SET, addressing
' the array as (field, row). HJERR作 loads the EH error master into errmast once, then turns each
' non-empty error slot in HJERRW into an inserted HJERR row; HJERRW削, HJERRW削2 and ワーク削除 clear
' HJERRW.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc

Partial Public Class ClsCheck
    '=========================================================================================
    '   クラス    : ClsCheck
    '   作成日    : 2013.08
    '=========================================================================================

    '　ＤＢ关连

    '***ローカル・定数宣言************************************************************

    Private Function ワーク参照2(ByVal テーブル As String, ByVal 項目 As String, ByVal 条件 As String, ByVal ST_POS As Integer) As String
        ' Returns the 項目 value from the first row, searching from ST_POS onward, in which every
        ' "field=value" condition in 条件 holds, or "" when no row matches; field names are resolved
        ' to column positions through the FDWFLD field list of テーブル.
        Dim RCNT As Integer
        Dim JPAR() As String
        Dim SPAR() As String
        Dim JCNT As Integer
        ' JCD holds one condition per row: column 0 is the field name, column 1 the wanted value
        ' and column 2 the field's position in the table's field list, which is filled in below.
        Dim JCD(10, 3) As String
        Dim WK_DB As Object
        Dim FPOS As Integer
        Dim VAL As String = ""
        Dim TBLPOS As Integer
        Dim ans As Integer
        Dim F_NM() As String
        Dim i As Integer
        Dim t As Integer

        Try

            ' For example 条件 "TCD='01' AND HCD=5" splits on the literal upper-case AND into two
            ' parts, giving JCD rows ("TCD","01") and ("HCD","5") with quotes stripped and JCNT =
            ' 2.
            JPAR = Split(条件, "AND")

            'ﾃﾞｰﾀ項目と、項目位置の設定
            RCNT = JPAR.Length() - 1

            For i = 0 To RCNT
                SPAR = Split(JPAR(i), "=")
                JCD(i, 0) = SPAR(0).Replace("""", "").Replace("'", "").Trim
                JCD(i, 1) = SPAR(1).Replace("""", "").Replace("'", "").Trim
                JCNT = JCNT + 1
            Next

            'ﾃｰﾌﾞﾙの設定
            For i = 0 To FDWFLD.GetLength(0) - 1

                ' If no FDWFLD entry has this table name, TBLPOS stays 0 and the first entry's
                ' field list is used.
                If FDWFLD(i, 0) = テーブル Then
                    TBLPOS = i
                    Exit For
                End If
            Next

            'ﾃｰﾌﾞﾙ内のﾁｪｯｸ項目の位置を設定する

            '年度,履歴,帳票,表頭,作成年月日,委託者コード

            F_NM = Split(FDWFLD(TBLPOS, 1), ",")

            ' Field names are stored with double quotes, so they are stripped before being
            ' compared with the condition names; an empty name in JCD marks the end of the
            ' conditions.
            For t = 0 To JCD.GetLength(0) - 1

                For i = 0 To F_NM.Length() - 1
                    F_NM(i) = F_NM(i).Replace("""", "")
                Next

                If JCD(t, 0) = "" Then Exit For

                For i = 0 To F_NM.Length() - 1

                    If JCD(t, 0) = F_NM(i) Then
                        JCD(t, 2) = CStr(i)
                        Exit For
                    End If
                Next

            Next

            ' FPOS stays 0 when 項目 is not in the field list, so the first field is returned in
            ' that case.
            For t = 0 To F_NM.Length() - 1

                If 項目 = F_NM(t) Then
                    FPOS = t
                    Exit For
                End If
            Next

            WK_DB = OBJ_SET(テーブル)

            'ﾃﾞｰﾀﾜｰｸより、抽出された項目を返戻
            For i = ST_POS To WK_DB.GetLength(1) - 1

                ans = 0

                ' ans counts how many conditions this row meets; all of them hold only when it
                ' equals JCNT.
                For t = 0 To JCNT - 1

                    If WK_DB(JCD(t, 2), i) = JCD(t, 1) Then
                        ans = ans + 1
                    End If

                Next

                If ans = JCNT Then
                    VAL = WK_DB(FPOS, i)
                    ワーク参照2 = VAL
                    Exit Function
                End If

            Next

            ワーク参照2 = VAL

        Catch exp As Exception

            Throw New Exception("ワーク参照2 " & exp.Message, exp)

        Finally
        End Try

    End Function


    ''' <summary>
    ''' Copies the table's work array into a DataTable with one column per field, sorts it ascending
    ''' by up to six non-empty key names, and writes the rows back into the same array from row 0;
    ''' returns True on success.
    ''' </summary>
    Public Function SORT_TBL(ByVal テーブル As String, ByVal KEY1 As String, ByVal KEY2 As String, ByVal KEY3 As String, ByVal KEY4 As String, ByVal KEY5 As String, ByVal KEY6 As String) As Boolean
        Dim WK_DB As Object
        Dim I As Integer
        Dim DT As New DataTable("wTable")
        Dim DR As DataRow
        Dim DV As DataView
        Dim F_NM() As String
        Dim DVCNT As Integer
        Dim SORT_TEXT As String
        Dim TPOS As Integer

        SORT_TBL = False

        Try

            WK_DB = OBJ_SET(テーブル)

            For I = 0 To FDWFLD.GetLength(0) - 1

                If FDWFLD(I, 0) = テーブル Then
                    TPOS = I
                    Exit For
                End If
            Next

            F_NM = Split(FDWFLD(TPOS, 1), ",")

            For I = 0 To F_NM.GetLength(0) - 1

                F_NM(I) = F_NM(I).Replace("""", "")
                ' Columns added by name only are String columns, so keys sort as text: "10" comes
                ' before "9".
                DT.Columns.Add(F_NM(I))
            Next

            For I = 0 To WK_DB.getlength(1) - 1
                DR = DT.NewRow

                For i2 = 0 To F_NM.Length() - 1
                    ' Array field i2 maps to the field at the same position in the field list.
                    DR.Item(F_NM(i2)) = WK_DB(i2, I)
                Next

                DT.Rows.Add(DR)
            Next

            '取得したデータをソート

            DT.AcceptChanges()

            DV = New DataView(DT)
            SORT_TEXT = ""

            If KEY1 <> "" Then
                SORT_TEXT = SORT_TEXT & KEY1 & " ASC "
            End If

            If KEY2 <> "" Then
                SORT_TEXT = SORT_TEXT & "," & KEY2 & " ASC "
            End If

            If KEY3 <> "" Then
                SORT_TEXT = SORT_TEXT & "," & KEY3 & " ASC "
            End If

            If KEY4 <> "" Then
                SORT_TEXT = SORT_TEXT & "," & KEY4 & " ASC "
            End If

            If KEY5 <> "" Then
                SORT_TEXT = SORT_TEXT & "," & KEY5 & " ASC "
            End If

            If KEY6 <> "" Then
                SORT_TEXT = SORT_TEXT & "," & KEY6 & " ASC "
            End If

            ' A leading comma appears when KEY1 is empty, e.g. KEY1 "" and KEY2 "HCD" give ",HCD
            ' ASC ", trimmed to "HCD ASC "; with all keys empty the sort string is "" and the view
            ' keeps insertion order.
            If SORT_TEXT.StartsWith(",") Then SORT_TEXT = SORT_TEXT.Substring(1)
            DV.Sort = SORT_TEXT

            DVCNT = 0

            For Each ROW As DataRowView In DV

                For s = 0 To F_NM.Length() - 1

                    If IsDBNull(ROW.Item(F_NM(s))) = False Then
                        ' The sorted rows overwrite the array in order; null cells are written
                        ' back as "".
                        WK_DB(s, DVCNT) = ROW.Item(F_NM(s))

                    Else
                        WK_DB(s, DVCNT) = ""
                    End If

                Next

                DVCNT = DVCNT + 1
            Next

            DV = Nothing
            SORT_TBL = True

        Catch exp As Exception

            Throw New Exception("SORT_TBL " & exp.Message, exp)

        Finally
        End Try

    End Function

    Public Function ワーク削除() As Boolean
        ' Discards the HJERRW work array without touching the database.
        HJERRW = Nothing
        ワーク削除 = True

    End Function

    ''' <summary>
    ''' Clears the SEL flag on every 保険者マスタ row; the result is True only when ExecuteSql5 returns a
    ''' positive count.
    ''' </summary>
    Public Function 選択解除() As Boolean
        Dim SQLTEXT As String
        Dim ans As Long

        SQLTEXT = ""

        選択解除 = False

        Try

            SQLTEXT = ""
            SQLTEXT = SQLTEXT & "UPDATE 保険者マスタ"
            SQLTEXT = SQLTEXT & " SET SEL = 0"

            ans = dbj.ExecuteSql5(SQLTEXT)
            If ans > 0 Then
                選択解除 = True
            End If

        Catch exp As Exception

            Throw New Exception("選択解除エラー " & exp.Message, exp)

        Finally

        End Try

    End Function

    ''' <summary>
    ''' Loads every 保険者マスタ row into the 保険者マスタ array at the row index equal to its HCD value, with
    ''' codes formatted and unused slots set to 0 or "".
    ''' </summary>
    Public Function 保険者マスタ_READ() As Boolean

        Dim SQLTEXT As String
        Dim RDR As System.Data.Odbc.OdbcDataReader = Nothing
        Dim CNT = 0

        ' The array is recreated on each call with field indexes 0 to 20 and row indexes 0 to
        ' 1000, so HCD values above 1000 cannot be stored.
        ReDim 保険者マスタ(20, 1000)

        保険者マスタ_READ = False

        Try

            SQLTEXT = "SELECT * FROM 保険者マスタ"

            RDR = dbj.ExecuteSql2(SQLTEXT)

            If RDR.HasRows = True Then

                While RDR.Read

                    ' With HCD = 7 the row goes to index 7, TCD 5 is stored as "05" and HCD as
                    ' "007"; a later row with the same HCD overwrites it.
                    CNT = RDR("HCD")

                    保険者マスタ(0, CNT) = Decimal.Parse(RDR("TCD")).ToString("00")
                    保険者マスタ(1, CNT) = Decimal.Parse(RDR("HCD")).ToString("000")
                    保険者マスタ(2, CNT) = 0
                    保険者マスタ(3, CNT) = 0
                    保険者マスタ(4, CNT) = RDR("DIV")
                    保険者マスタ(5, CNT) = 0
                    保険者マスタ(6, CNT) = RDR("TNM")
                    保険者マスタ(7, CNT) = RDR("HNM")
                    保険者マスタ(8, CNT) = ""
                    保険者マスタ(9, CNT) = ""
                    保険者マスタ(10, CNT) = ""
                    保険者マスタ(11, CNT) = RDR("SEL")
                    保険者マスタ(12, CNT) = 0
                    保険者マスタ(13, CNT) = 0
                    保険者マスタ(14, CNT) = 0

                    ' Slots 15 and 16 stay Nothing when the old or new code is null in the
                    ' database.
                    If IsDBNull(RDR("OLDHCD")) = False Then
                        保険者マスタ(15, CNT) = RDR("OLDHCD")
                    End If

                    If IsDBNull(RDR("NEWHCD")) = False Then
                        保険者マスタ(16, CNT) = RDR("NEWHCD")
                    End If

                End While

            End If


            保険者マスタ_READ = True
            Exit Function

        Catch exp As Exception
            Throw New Exception("保険者マスタ取得エラー " & exp.Message, exp)
        Finally
            ' The Finally block disposes the reader even after the Exit Function in the Try block.
            If Not (RDR Is Nothing) Then
                RDR.Dispose()
                RDR = Nothing
            End If
        End Try

    End Function

    Public Function Open() As Boolean

        ' gBack chooses between the OdbcDbIf2 and OdbcDbIf implementations; ConFlg is set only
        ' after Connect succeeds.
        If gBack = True Then
            dbj = New OdbcDbIf2
        Else
            dbj = New OdbcDbIf
        End If

        Open = False

        Try

            dbj.Connect()
            ConFlg = True
            Open = True

        Catch exp As Exception
            Throw New Exception("Open " & exp.Message, exp)
        End Try

    End Function

    ''' <summary>
    ''' Same as Open() but connects to the given DSN.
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
            ConFlg = True
            Open = True

        Catch exp As Exception
            Throw New Exception("Open " & exp.Message, exp)
        End Try

    End Function

    Public Function Close() As Boolean

        Close = False

        Try

            dbj.Disconnect()

            '前段のシステムはIOに接続しないため
            If gBack = False Then
                dbj.Dispose()
            End If

            ' ConFlg is cleared only when Disconnect and, where called, Dispose complete without
            ' throwing.
            ConFlg = False
            Close = True
        Catch exp As Exception
            Throw New Exception("Close " & exp.Message, exp)
        End Try

    End Function

    Public Function HJERR削() As Boolean
        Dim SQLTEXT As String
        HJERR削 = False
        ' Deletes HJERR rows whose TCD and HCD match a 保険者選択 row with SEL = 0, using the DELETE
        ' ... USING join form.
        SQLTEXT = " Delete From HJERR as tb1 "
        SQLTEXT = SQLTEXT & "  Using 保険者選択 as tb2 "
        SQLTEXT = SQLTEXT & " Where tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        SQLTEXT = SQLTEXT & "  and  tb2.SEL = 0"
        Try

            dbj.ExecuteSql(SQLTEXT)
            HJERR削 = True
        Catch exp As Exception
            Throw New Exception("HJERR削 " & exp.Message, exp)
        End Try
    End Function

    ''' <summary>
    ''' Deletes every HJERR row, resets OUTCNT to -1 and discards HJERRW; HJERRW削2 does the same
    ''' without the database delete.
    ''' </summary>
    Public Function HJERRW削() As Boolean
        Dim SQLTEXT As String

        HJERRW削 = False
        Try
            OUTCNT = -1
            SQLTEXT = " Delete From HJERR "

            dbj.ExecuteSql(SQLTEXT)

            HJERRW = Nothing

            HJERRW削 = True

            Exit Function

        Catch exp As Exception
            Throw New Exception("HJERRW削 " & exp.Message, exp)

        Finally

        End Try

    End Function

    Public Function HJERRW削2() As Boolean

        HJERRW削2 = False
        Try
            OUTCNT = -1
            HJERRW = Nothing

            HJERRW削2 = True

        Catch exp As Exception
            Throw New Exception("HJERRW削2 " & exp.Message, exp)
        End Try

    End Function

    Public Function ERRCD削() As Boolean
        Dim SQLTEXT As String

        ERRCD削 = False
        Try
            SQLTEXT = " Delete From HJERR as tb1 "

            ' Only rows whose ERRCD is the empty string are removed, not rows where it is NULL;
            ' HJERR作 writes "" for codes it cannot find in errmast, so this clears those rows.
            SQLTEXT = SQLTEXT & " where tb1.ERRCD = ''  "

            dbj.ExecuteSql(SQLTEXT)

            ERRCD削 = True

        Catch exp As Exception
            Throw New Exception("ERRCD削 " & exp.Message, exp)
        End Try

    End Function

    ''' <summary>
    ''' Writes one HJERR row for each non-empty error code held in HJERRW, looking up its 対象項目 and
    ''' ﾁｪｯｸ内容 in errmast; returns False when HJERRW is Nothing or its first cell is Nothing.
    ''' </summary>
    Public Function HJERR作(ByVal CNT As Integer) As Boolean

        Dim RDR As System.Data.Odbc.OdbcDataReader = Nothing
        Dim SQLTEXT As String

        HJERR作 = False
        Try

            ' INIT_FLG guards the one-time setup: adding the errmast columns a second time would
            ' throw for duplicate names, so the master is loaded only on the first call and reused
            ' afterwards.
            If INIT_FLG = False Then

                INIT_FLG = True
                errmast.Columns.Add("年度", GetType(Date))
                errmast.Columns.Add("errcd", GetType(String))
                errmast.Columns.Add("level", GetType(Integer))
                errmast.Columns.Add("対象項目", GetType(String))
                errmast.Columns.Add("ﾁｪｯｸ内容", GetType(String))

                SQLTEXT = ""
                SQLTEXT = SQLTEXT & "SELECT * FROM HJERRMST"
                ' Only master rows for the year in gﾈﾝﾄﾞ with codes starting with EH are cached.
                SQLTEXT = SQLTEXT & " WHERE NENDO = '" & gﾈﾝﾄﾞ.ToString("yyyy/MM/dd") & "'"  'R4.3

                SQLTEXT = SQLTEXT & "   AND ERRCD LIKE 'EH%'"
                RDR = dbj.ExecuteSql2(SQLTEXT)

                If RDR.HasRows = True Then
                    Dim dr As DataRow

                    While RDR.Read

                        dr = errmast.NewRow
                        dr("年度") = RDR("nendo")
                        dr("errcd") = RDR("errcd")
                        dr("level") = RDR("level")
                        dr("対象項目") = RDR("対象項目")
                        dr("ﾁｪｯｸ内容") = RDR("ﾁｪｯｸ内容")
                        errmast.Rows.Add(dr)

                    End While

                End If

                errmast.AcceptChanges()
                RDR.Dispose()
                RDR = Nothing


            End If

            If HJERRW Is Nothing Then
                HJERR作 = False
                Exit Function
            End If

            If HJERRW(0, 0) Is Nothing Then
                HJERR作 = False
                Exit Function
            End If


            ' Each HJERRW column j is one record: slots 0 to 5 hold NENDO, TUKI, TCD, HCD, KBN and
            ' 様式, and for error slot i from 1 to 80 the code is at 5+i, 左辺 at 85+i, 右辺 at 165+i
            ' and 正誤 at 245+i; for i = 3 these are 8, 88, 168 and 248.
            For j = 0 To HJERRW.GetLength(1) - 1
                For i = 1 To 80

                    If HJERRW(5 + i, j) IsNot Nothing Then
                        If HJERRW(5 + i, j) <> "" Then

                            Dim errcd As String
                            Dim row() As DataRow
                            ' If the code is not in errmast, errcd, taisho and check stay "", so
                            ' the row is inserted with an empty ERRCD.
                            row = errmast.Select("errcd='" & HJERRW(5 + i, j) & "'")

                            Dim nendo As String = ""
                            errcd = ""
                            Dim level As String = ""
                            Dim taisho As String = ""
                            Dim check As String = ""


                            If row IsNot Nothing Then
                                If row.Length > 0 Then
                                    nendo = row(0)("年度")
                                    errcd = row(0)("errcd")
                                    level = row(0)("level")
                                    taisho = row(0)("対象項目")
                                    check = row(0)("ﾁｪｯｸ内容")

                                End If
                            End If


                            SQLTEXT = ""
                            SQLTEXT = SQLTEXT & "INSERT INTO HJERR("
                            SQLTEXT = SQLTEXT & "NENDO"
                            SQLTEXT = SQLTEXT & ",TUKI"
                            SQLTEXT = SQLTEXT & ",TCD"
                            SQLTEXT = SQLTEXT & ",HCD"
                            SQLTEXT = SQLTEXT & ",KBN"
                            SQLTEXT = SQLTEXT & ",様式"
                            SQLTEXT = SQLTEXT & ",ERRCD"
                            SQLTEXT = SQLTEXT & ",対象項目"
                            SQLTEXT = SQLTEXT & ",ﾁｪｯｸ内容"
                            SQLTEXT = SQLTEXT & ",左辺"
                            SQLTEXT = SQLTEXT & ",右辺"
                            SQLTEXT = SQLTEXT & ",正誤"
                            SQLTEXT = SQLTEXT & ") VALUES ("
                            ' Text values have single quotes doubled so they stay inside the SQL
                            ' string literals.
                            SQLTEXT = SQLTEXT & "'" & Replace(HJERRW(0, j), "'", "''") & "'"

                            ' An empty TUKI is inserted as NULL instead of an empty string.
                            If HJERRW(1, j) <> "" Then
                                SQLTEXT = SQLTEXT & ",'" & Replace(HJERRW(1, j), "'", "''") & "'"
                            Else
                                SQLTEXT = SQLTEXT & ",NULL"
                            End If

                            ' TCD, HCD and KBN are inserted without quotes, so they must hold
                            ' numeric text.
                            SQLTEXT = SQLTEXT & "," & HJERRW(2, j)
                            SQLTEXT = SQLTEXT & "," & HJERRW(3, j)
                            SQLTEXT = SQLTEXT & "," & HJERRW(4, j)              'R4.4 KBN追加
                            SQLTEXT = SQLTEXT & ",'" & Replace(HJERRW(5, j), "'", "''") & "'"

                            SQLTEXT = SQLTEXT & ",'" & Replace(errcd, "'", "''") & "'"
                            SQLTEXT = SQLTEXT & ",'" & Replace(taisho, "'", "''") & "'"
                            SQLTEXT = SQLTEXT & ",'" & Replace(check, "'", "''") & "'"


                            SQLTEXT = SQLTEXT & ",'" & Replace(HJERRW(85 + i, j), "'", "''") & "'"
                            SQLTEXT = SQLTEXT & ",'" & Replace(HJERRW(165 + i, j), "'", "''") & "'"
                            SQLTEXT = SQLTEXT & ",'" & Replace(HJERRW(245 + i, j), "'", "''") & "'"
                            SQLTEXT = SQLTEXT & ")"

                            dbj.ExecuteSql(SQLTEXT)
                        End If
                    End If
                Next

            Next
            HJERR作 = True
            Exit Function
        Catch exp As Exception
            Throw New Exception("HJERR作 " & exp.Message, exp)

        Finally
            If Not (RDR Is Nothing) Then
                RDR.Dispose()
                RDR = Nothing
            End If
        End Try

    End Function


End Class
