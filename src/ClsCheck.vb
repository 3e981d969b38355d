Partial Public Class ClsCheck
    ''' <summary>
    ''' Late-bound database object. Every query method here calls ExecuteSql2 on it, and Refer also
    ''' calls GetSchema, so it must be assigned before any of them run.
    ''' </summary>
    Public dbj As Object
    Public gBack As Boolean = False
    Public OUTCNT As Integer = 0

    Public gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer = 0
    Public gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer = 0

    Public gﾈﾝﾄﾞ As DateTime = Nothing
    Public gﾈﾝｹﾞﾂ As DateTime = Nothing
    Public gdiv As Integer = 0
    Private gchkkey As String = ""

    Private ConFlg As Boolean = False 'DBｵｰﾌﾟﾝﾌﾗｸﾞ 追加

    Private errmast As New DataTable("errmast")
    Private INIT_FLG As Boolean = False
    ''' <summary>
    ''' Two-dimensional work array returned by OBJ_SET. ワーク有 and ワーク参照1 index it as (field position,
    ''' row), so the first dimension picks a field and the second picks a record.
    ''' </summary>
    Public HJERRW(,) As String = Nothing '保険者エラー用
    Public 保険者マスタ(,) As String = Nothing
    'FDW WorkArea
    Public JISCNT As Integer = 0
    ''' <summary>
    ''' Describes the work arrays, one row each. Column 0 holds the table name compared with テーブル.
    ''' Column 1 holds a comma-separated field list whose double quotes are stripped before use.
    ''' Column 3 holds a parallel comma-separated list of counts that ワーク参照1 reads. If no row's name
    ''' matches, callers fall back to row 0.
    ''' </summary>
    Private FDWFLD(20, 5) As Object



    ''' <summary>
    ''' Shifts a date by KAZU years, months or days, chosen by a case-sensitive pYM of "Y", "M" or
    ''' "D", and returns it as yyyy/MM/dd. Any other pYM only reformats the date, and an empty pDate
    ''' comes back unchanged. AddMonths clamps to the month end, so adding 1 month to a 31st gives
    ''' the last day of the next month.
    ''' </summary>
    Public Function HIdukeWA(ByVal pDate As String, ByVal KAZU As String, ByVal pYM As String) As String
        Dim Hdate As String = pDate
        Dim Pdate1 As DateTime

        Try
            If pDate = "" Then
                Return Hdate
            End If
            ' Eight-character input is taken as yyyyMMdd and gets slashes inserted so
            ' DateTime.Parse reads it as year/month/day; other lengths go to Parse as they are.
            If Len(pDate) = 8 Then pDate = Mid(pDate, 1, 4) & "/" & Mid(pDate, 5, 2) & "/" & Mid(pDate, 7, 2)
            Pdate1 = DateTime.Parse(pDate)
            ' CInt throws on a non-numeric KAZU, and the Catch below rewraps that exception with
            ' the method-name prefix.
            If pYM = "Y" Then Pdate1 = Pdate1.AddYears(CInt(KAZU))
            If pYM = "M" Then Pdate1 = Pdate1.AddMonths(CInt(KAZU))
            If pYM = "D" Then Pdate1 = Pdate1.AddDays(CInt(KAZU))

            Hdate = Pdate1.ToString("yyyy/MM/dd")
            Return Hdate

        Catch ex As Exception
            Throw New Exception("HizukeWa " + ex.Message, ex)
        Finally

        End Try
    End Function


    ''' <summary>
    ''' Finds the GENGO row whose SDATE..EDATE range holds the date and computes the year within
    ''' that era as calendar year minus era start year plus 1. For example, calendar year 2005 with
    ''' an SDATE starting 2001 gives 2005-2001+1=5, formatted "05". The result is two spaces, GENGO,
    ''' a space and "05", or "" when no row matches.
    ''' </summary>
    Public Function GetWareki(ByVal pDate As String) As String
        Dim WK_Gengo As String = ""
        Dim WK_SDATE As String = ""
        Dim WK_wareki As String = ""
        Dim WK_pDate As String = ""

        Dim myReader As Odbc.OdbcDataReader = Nothing
        Dim sqlstr As String = ""
        Dim commandTimeout As Integer = 300

        GetWareki = ""

        ' Parsing happens outside the Try, so a bad date surfaces unwrapped. SDATE and EDATE are
        ' compared as fixed-width yyyyMMdd text, which orders the same as the dates.
        WK_pDate = DateTime.Parse(pDate).ToString("yyyyMMdd")

        sqlstr = "Select * FROM GENGO Where SDATE <= '" + WK_pDate + "' AND EDATE >= '" + WK_pDate + "';"
        Try
            myReader = dbj.ExecuteSql2(sqlstr)

            If myReader.HasRows Then
                myReader.Read()
                WK_Gengo = myReader("GENGO")
                WK_SDATE = myReader("SDATE")
                WK_SDATE = WK_SDATE.Substring(0, 4)
                ' The calendar year comes from the first four characters of pDate itself, not from
                ' the parsed value, so pDate must start with a four-digit year. The era year
                ' likewise comes from the first four characters of SDATE.
                WK_wareki = (Integer.Parse(pDate.Substring(0, 4)) - Integer.Parse(WK_SDATE) + 1).ToString("00")
                GetWareki = "  " & WK_Gengo & " " & WK_wareki
            End If
            ' The Finally disposes the reader again; that second call is what releases it when an
            ' exception skips this line.
            myReader.Dispose()

        Catch ex As Exception
            Throw New Exception("GetWareki " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Same era lookup as GetWareki, but characters 6-7 of pDate are appended as the month with no
    ''' separator. pDate must therefore be laid out like yyyy/MM..., giving for example "  GG 0503".
    ''' </summary>
    Public Function GetWarekiYM(ByVal pDate As String) As String
        Dim WK_Gengo As String = ""
        Dim WK_SDATE As String = ""
        Dim WK_wareki As String = ""
        Dim WK_pDate As String = ""

        Dim myReader As Odbc.OdbcDataReader = Nothing
        Dim sqlstr As String = ""
        Dim commandTimeout As Integer = 300

        GetWarekiYM = ""

        WK_pDate = DateTime.Parse(pDate).ToString("yyyyMMdd")

        sqlstr = "Select * FROM GENGO Where SDATE <= '" + WK_pDate + "' AND EDATE >= '" + WK_pDate + "';"
        Try
            myReader = dbj.ExecuteSql2(sqlstr)

            If myReader.HasRows Then
                myReader.Read()
                WK_Gengo = myReader("GENGO")
                WK_SDATE = myReader("SDATE")
                WK_SDATE = WK_SDATE.Substring(0, 4)
                WK_wareki = (Integer.Parse(pDate.Substring(0, 4)) - Integer.Parse(WK_SDATE) + 1).ToString("00")
                GetWarekiYM = "  " & WK_Gengo & " " & WK_wareki & pDate.Substring(5, 2)
            End If

        Catch ex As Exception
            Throw New Exception("GetWarekiYM " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Builds an era date from a pattern. FMT is upper-cased, then the tokens GG, JJ, MM and DD are
    ''' replaced in that order by era name, two-digit era year, month and day. Month and day come
    ''' from the normalised yyyyMMdd, while the year still comes from pDate's first four characters.
    ''' Because the replacements run in sequence, an era name containing JJ, MM or DD would itself
    ''' be rewritten by the later steps.
    ''' </summary>
    Public Function GetWareki2(ByVal pDate As String, ByVal FMT As String) As String
        Dim WK_Gengo As String = ""
        Dim WK_SDATE As String = ""
        Dim WK_wareki As String = ""
        Dim WK_pDate As String = ""
        Dim WK_FMT As String = ""

        Dim myReader As Odbc.OdbcDataReader = Nothing
        Dim sqlstr As String = ""
        Dim commandTimeout As Integer = 300

        GetWareki2 = ""

        WK_pDate = DateTime.Parse(pDate).ToString("yyyyMMdd")

        WK_FMT = FMT.ToUpper

        sqlstr = "Select * FROM GENGO Where SDATE <= '" + WK_pDate + "' AND EDATE >= '" + WK_pDate + "';"
        Try
            myReader = dbj.ExecuteSql2(sqlstr)

            If myReader.HasRows Then
                myReader.Read()
                WK_Gengo = myReader("GENGO")
                WK_SDATE = myReader("SDATE")
                WK_SDATE = WK_SDATE.Substring(0, 4)
                ' The integer difference is stored in a String and turned back into a number by
                ' Val on the JJ step, so it can be formatted with two digits.
                WK_wareki = Integer.Parse(pDate.Substring(0, 4)) - Integer.Parse(WK_SDATE) + 1
                GetWareki2 = WK_FMT
                GetWareki2 = GetWareki2.Replace("GG", WK_Gengo)
                GetWareki2 = GetWareki2.Replace("JJ", Val(WK_wareki).ToString("00"))
                GetWareki2 = GetWareki2.Replace("MM", WK_pDate.Substring(4, 2))
                GetWareki2 = GetWareki2.Replace("DD", WK_pDate.Substring(6, 2))
            End If

        Catch ex As Exception
            ' Errors from this method carry the same "GetWarekiYM" prefix as the previous method.
            Throw New Exception("GetWarekiYM " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Maps a work-table name to one of the two array fields. Any other name yields a plain Object
    ''' with no GetLength, so the late-bound calls in the callers fail and are rewrapped by their
    ''' Catch blocks.
    ''' </summary>
    Private Function OBJ_SET(ByVal CNAME As String) As Object
        OBJ_SET = New Object
        Select Case CNAME
            Case "HJERRW"
                OBJ_SET = HJERRW
            Case "保険者マスタ"
                OBJ_SET = 保険者マスタ
            Case Else
        End Select
    End Function
    ''' <summary>
    ''' Returns the first row's single selected value as text. An item containing "+", "-", "* " or
    ''' "/ " is treated as an expression, aliased "item" and treated as numeric. A bare "*" or "a/b"
    ''' with no following space does not count. Otherwise the column type decides: char, date and
    ''' time types are text, every other type is numeric. Numeric matters only for emptiness, where
    ''' a NULL or missing row gives "0" instead of "".
    ''' </summary>
    Public Function Refer(ByVal pTable As String, ByVal pItem As String, Optional ByVal pCond As String = "") As String
        Dim strRet As String = ""
        Dim fExpr As Boolean = False
        Dim myReader As Odbc.OdbcDataReader = Nothing 'odbc 追加   
        Dim sqlstr As String = ""
        Dim table = New DataTable()
        Dim TypeName As String
        Dim myAnswer2 As Boolean = False

        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or pItem.IndexOf("* ") >= 0 Or pItem.IndexOf("/ ") >= 0 Then
            fExpr = True
            myAnswer2 = True
            pItem = pItem & " As item"
        End If

        sqlstr = "SELECT " + pItem + " FROM " + pTable
        If pCond <> "" Then
            sqlstr = sqlstr & " Where " & pCond
        End If
        sqlstr = sqlstr & ";"
        Try
            If fExpr = False Then
                table = dbj.GetSchema(pTable.ToLower)
                For i As Integer = 0 To table.Rows.Count - 1
                    ' COLUMN_NAME is matched exactly against the lower-cased item. A qualified
                    ' name or an alias finds no row, which leaves myAnswer2 False, so the value is
                    ' treated as text.
                    If table.Rows(i)("COLUMN_NAME").ToString = pItem.ToLower Then
                        TypeName = table.Rows(i)("TYPE_NAME")
                        If TypeName.IndexOf("varchar", StringComparison.OrdinalIgnoreCase) >= 0 Or
                        TypeName.IndexOf("char", StringComparison.OrdinalIgnoreCase) >= 0 Or
                        TypeName.IndexOf("Date", StringComparison.OrdinalIgnoreCase) >= 0 Or
                        TypeName.IndexOf("time", StringComparison.OrdinalIgnoreCase) >= 0 Or
                        TypeName.IndexOf("timestamp", StringComparison.OrdinalIgnoreCase) >= 0 Then
                            myAnswer2 = False
                        Else
                            myAnswer2 = True
                        End If
                        Exit For
                    End If
                Next
            End If
            myReader = dbj.ExecuteSql2(sqlstr)

            If myReader.HasRows Then
                myReader.Read()
                If fExpr = True Then
                    ' Expressions are read through their "item" alias; plain columns are read by
                    ' their own name.
                    Refer = GetValue(myReader, "item", myAnswer2)
                Else
                    Refer = GetValue(myReader, pItem, myAnswer2)
                End If
            Else
                If myAnswer2 = True Then
                    Refer = "0"
                Else
                    Refer = ""
                End If
            End If

            myReader.Dispose()

        Catch ex As Exception
            ' Only "Refer" is used as the message; the database error is kept in InnerException.
            Throw New Exception("Refer", ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Numeric counterpart of Refer. It always reads column 0 whatever the alias, and returns 0 for
    ''' a NULL value or when no row comes back.
    ''' </summary>
    Public Function Refer2(ByVal pTable As String, ByVal pItem As String, Optional ByVal pCond As String = "") As Decimal
        Dim strRet As String = ""
        Refer2 = 0
        Dim myReader As Odbc.OdbcDataReader = Nothing 'odbc 追加   
        Dim sqlstr As String = ""
        Dim table = New DataTable()

        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or pItem.IndexOf("* ") >= 0 Or pItem.IndexOf("/ ") >= 0 Then
            pItem = pItem & " As item"
        End If

        sqlstr = "SELECT " + pItem + " FROM " + pTable
        If pCond <> "" Then
            sqlstr = sqlstr & " Where " & pCond
        End If
        sqlstr = sqlstr & ";"
        Try
            myReader = dbj.ExecuteSql2(sqlstr)
            If myReader.HasRows Then
                myReader.Read()
                ' The reader value is converted implicitly to Decimal; non-numeric text throws and
                ' is rewrapped below.
                If Not myReader.IsDBNull(0) Then Refer2 = myReader(0)
            End If
            myReader.Dispose()

        Catch ex As Exception
            Throw New Exception("Refer2 " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Reads one named column from a reader already positioned on a row. A NULL becomes "0" when
    ''' pNum is True and "" otherwise, and any other value goes through ToString. GetOrdinal throws
    ''' if the name isn't in the result.
    ''' </summary>
    Public Function GetValue(ByVal myReader As Odbc.OdbcDataReader, ByVal strName As String, ByVal pNum As Boolean) As String
        Dim strRet As String = ""
        Dim myOrdinal As Integer = 0
        Dim myAnswer As Boolean = False
        myOrdinal = myReader.GetOrdinal(strName)
        myAnswer = myReader.IsDBNull(myOrdinal)
        If myAnswer = True Then
            If pNum = True Then
                strRet = "0"
            Else
                strRet = ""
            End If
        Else
            strRet = myReader.GetValue(myOrdinal).ToString
        End If
        Return strRet
    End Function

    ''' <summary>
    ''' Strips trailing commas. For "a,b,,", the scan runs from the end, skips positions 4 and 3,
    ''' stops at "b" in position 2 and returns "a,b". An all-comma input keeps its first character,
    ''' since WK_POS ends at 1, and an empty input returns "".
    ''' </summary>
    Private Function CNM_CUT(ByVal inSTR As String) As String
        Dim I As Integer = 0
        Dim WK_POS As Integer = inSTR.Length
        Dim WK_STR As String = ""

        For I = inSTR.Length To 1 Step -1
            WK_POS = I
            WK_STR = Mid(inSTR, I, 1)
            If WK_STR <> "," Then
                Exit For
            End If
        Next

        CNM_CUT = Mid(inSTR, 1, WK_POS)

    End Function
    ''' <summary>
    ''' Checks for a row with pItem equal to pData. With pKbn 1 the result is True when a row
    ''' exists; with any other pKbn the test is inverted, so the result is True when no row exists.
    ''' </summary>
    Public Function Exist(ByVal pKbn As Integer, ByVal pData As String, ByVal pTable As String, ByVal pItem As String, Optional ByVal pCond As String = "") As Boolean
        Dim strRet As String = ""
        Exist = False
        Dim myReader As Odbc.OdbcDataReader = Nothing
        Dim myAnswer As Boolean = False   'odbc 追加
        Dim sqlstr As String = ""

        ' Single quotes in pData are doubled so the value stays one quoted SQL literal.
        sqlstr = "SELECT " + pItem + " FROM " + pTable + " Where " + pItem + "= '" + Replace(pData, "'", "''") + "'"
        If pCond <> "" Then
            sqlstr = sqlstr & "AND " & pCond
        End If
        sqlstr = sqlstr & ";"

        Try
            myReader = dbj.ExecuteSql2(sqlstr)
            If myReader.HasRows Then
                myReader.Read()
                If pKbn = 1 Then
                    Exist = True
                Else
                    Exist = False
                End If
            Else
                If pKbn = 1 Then
                    Exist = False
                Else
                    Exist = True
                End If
            End If
        Catch ex As Exception
            Throw New Exception("Exist1 " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Long overload: pData is appended without quotes, so the column is compared as a number.
    ''' </summary>
    Public Function Exist(ByVal pKbn As Integer, ByVal pData As Long, ByVal pTable As String, ByVal pItem As String, Optional ByVal pCond As String = "") As Boolean
        Dim strRet As String = ""
        Exist = False
        Dim myReader As Odbc.OdbcDataReader = Nothing
        Dim myAnswer As Boolean = False  'odbc 追加

        Dim sqlstr As String = ""

        sqlstr = "SELECT " + pItem + " FROM " + pTable + " Where " + pItem + "= " & pData
        If pCond <> "" Then
            sqlstr = sqlstr & " AND " & pCond
        End If
        sqlstr = sqlstr & ";"

        Try
            myReader = dbj.ExecuteSql2(sqlstr)
            If myReader.HasRows Then
                myReader.Read()
                If pKbn = 1 Then
                    Exist = True
                Else
                    Exist = False
                End If
            Else
                If pKbn = 1 Then
                    Exist = False
                Else
                    Exist = True
                End If
            End If
        Catch ex As Exception
            Throw New Exception("Exist2 " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Decimal overload, built the same way as the Long one, with an unquoted value.
    ''' </summary>
    Public Function Exist(ByVal pKbn As Integer, ByVal pData As Decimal, ByVal pTable As String, ByVal pItem As String, Optional ByVal pCond As String = "") As Boolean
        Dim strRet As String = ""
        Exist = False
        Dim myReader As Odbc.OdbcDataReader = Nothing
        Dim myAnswer As Boolean = False   'odbc 追加

        Dim sqlstr As String = ""

        sqlstr = "SELECT " + pItem + " FROM " + pTable + " Where " + pItem + "= " & pData
        If pCond <> "" Then
            sqlstr = sqlstr & " AND " & pCond
        End If
        sqlstr = sqlstr & ";"

        Try
            myReader = dbj.ExecuteSql2(sqlstr)
            If myReader.HasRows Then
                myReader.Read()
                If pKbn = 1 Then
                    Exist = True
                Else
                    Exist = False
                End If
            Else
                If pKbn = 1 Then
                    Exist = False
                Else
                    Exist = True
                End If
            End If
        Catch ex As Exception
            Throw New Exception("Exist3 " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Tests whether the work array for テーブル has a record where 項目 equals 値 and every "name =
    ''' value" pair in 条件 also matches. Row 0 of WK holds the main key and rows 1 onward hold the
    ''' conditions. Column 2 of each row receives the matching field's position in the table's field
    ''' list. WK has 11 rows, so at most 10 conditions fit.
    ''' </summary>
    Public Function ワーク有(ByVal 値 As String, ByVal テーブル As String, ByVal 項目 As String, Optional ByVal 条件 As String = "") As Boolean
        Dim i As Integer = 0
        Dim k As Integer = 0
        Dim WK1() As String = Nothing
        Dim WK2() As String = Nothing
        Dim WK_IDX As Integer = 0
        Dim WK_COL As Integer = 0
        Dim WK(10, 3) As String
        Dim objDV As Object
        Dim WK_FLD() As String = Nothing
        Dim WK_FDCNT As Integer = 0
        Dim WK_FLG As Boolean = False
        ワーク有 = False

        ' Only "and" and "And" are turned into "AND" before splitting. The replacement also
        ' reaches into names and values that contain those letters.
        Dim WK_DATE As String = 条件.Replace("and", "AND")
        WK_DATE = WK_DATE.Replace("And", "AND")

        Try
            'データの設定
            WK(0, 0) = 項目
            WK(0, 1) = 値
            WK_IDX = 1

            If 条件 <> "" Then
                WK1 = Split(WK_DATE, "AND")
                For i = 0 To WK1.Length - 1
                    WK2 = Split(WK1(i), "=")
                    ' Every condition part needs an "="; without one, WK2(1) is out of range and
                    ' the error is rewrapped. Quotes are removed, so all comparisons are plain
                    ' text.
                    WK(i + 1, 0) = WK2(0).Replace(""""c, "").Replace("'"c, "").Trim
                    WK(i + 1, 1) = WK2(1).Replace(""""c, "").Replace("'"c, "").Trim
                    If WK(i + 1, 0) = "HCD" Then
                        Dim WK_VAL As Integer = Val(WK(i + 1, 1))
                    End If
                    WK_IDX = WK_IDX + 1
                Next
            End If

            'フィールド配列の項目位置を取得
            For i = 0 To FDWFLD.GetLength(0) - 1
                If FDWFLD(i, 0) = テーブル Then
                    WK_COL = i
                    Exit For
                End If
            Next
            WK_FLD = Split(FDWFLD(WK_COL, 1), ",")
            ' The loop stops at the first unused WK row, because an unassigned String compares
            ' equal to "" in VB.
            For k = 0 To WK.GetLength(0) - 1
                If WK(k, 0) = "" Then
                    Exit For
                End If
                For i = 0 To WK_FLD.Length - 1
                    WK_FLD(i) = WK_FLD(i).Replace(""""c, "")
                    If WK(k, 0) = WK_FLD(i) Then
                        WK(k, 2) = i
                        Exit For
                    End If
                Next
            Next
            objDV = OBJ_SET(テーブル)

            ' Walks the records along dimension 1. For example, with 条件 "HCD = '12' and KBN = 1",
            ' WK_IDX is 3. A record must then match the main key plus both conditions so that
            ' WK_FDCNT reaches 3.
            For i = 0 To objDV.GetLength(1) - 1
                If objDV(WK(0, 2), i) = WK(0, 1) Then
                    WK_FDCNT = 1
                    For k = 1 To WK_IDX - 1
                        If objDV(WK(k, 2), i) = WK(k, 1) Then
                            WK_FDCNT = WK_FDCNT + 1
                        End If
                    Next
                    If WK_FDCNT = WK_IDX Then
                        WK_FLG = True
                        Exit For
                    End If
                End If
            Next
            ワーク有 = WK_FLG

        Catch ex As Exception
            Throw New Exception("ワーク有 " + ex.Message, ex)
        Finally

        End Try

    End Function
    ''' <summary>
    ''' Returns a run of consecutive field values from the first record, from ST_POS onward, that
    ''' matches every condition in 条件. 項目 names the run's first field, with "[]" standing for "01".
    ''' The run length comes from column 3 of FDWFLD at that field's position. For example, "X[]"
    ''' found at position 5 with count 3 returns fields 5 to 7 of the matching record.
    ''' </summary>
    Private Function ワーク参照1(ByVal テーブル As String, ByVal 項目 As String, ByVal 条件 As String, ByVal ST_POS As Integer) As String()
        Dim i As Integer = 0
        Dim k As Integer = 0
        Dim n As Integer = 0
        Dim WK1() As String = Nothing
        Dim WK2() As String = Nothing
        Dim WK_IDX As Integer = 0
        Dim WK_COL As Integer = 0
        Dim WK(10, 3) As String
        Dim objDV As Object
        Dim WK_ITEM As String = ""
        Dim WK_FLD() As String = Nothing
        Dim WK_FDCNT As Integer = 0
        Dim WK_CNT As Integer = 0
        Dim WK_FLG As Boolean = False
        Dim WK_POINT As Integer = 0
        Dim WK_MAX As Integer = 0
        Dim WK_IDX2 As Integer = -1
        Dim WK_DATA(0) As String

        Try
            ' Unlike ワーク有, there is no main key and no case folding here. Conditions fill WK from
            ' row 0, and only an upper-case "AND" separates them.
            WK1 = Split(条件, "AND")
            For i = 0 To WK1.Length - 1
                WK2 = Split(WK1(i), "=")
                WK(i, 0) = WK2(0).Replace(""""c, "").Replace("'"c, "").Trim
                WK(i, 1) = WK2(1).Replace(""""c, "").Replace("'"c, "").Trim
                WK_IDX = WK_IDX + 1
            Next

            'フィールド配列の項目位置を取得
            For i = 0 To FDWFLD.GetLength(0) - 1
                If FDWFLD(i, 0) = テーブル Then
                    WK_COL = i
                    Exit For
                End If
            Next
            WK_FLD = Split(FDWFLD(WK_COL, 1), ",")
            For k = 0 To WK.GetLength(0) - 1
                If WK(k, 0) = "" Then
                    Exit For
                End If
                For i = 0 To WK_FLD.Length - 1
                    WK_FLD(i) = WK_FLD(i).Replace(""""c, "")
                    If WK(k, 0) = WK_FLD(i) Then
                        WK(k, 2) = i
                        Exit For
                    End If
                Next
            Next
            WK_ITEM = 項目.Replace("[]", "01")
            For k = 0 To WK_FLD.Length - 1
                If WK_ITEM = WK_FLD(k) Then
                    WK_POINT = k
                    WK1 = Nothing
                    ' The count list in column 3 runs parallel to the field list, so index k gives
                    ' the length of the run starting at field k.
                    WK1 = Split(FDWFLD(WK_COL, 3), ",")
                    WK1(k) = WK1(k).Replace(""""c, "")
                    WK_MAX = Integer.Parse(WK1(k))
                    Exit For
                End If
            Next
            ' The result is sized to the run length. If 項目 is not found, WK_MAX stays 0 and the
            ' array is empty.
            ReDim WK_DATA(WK_MAX - 1)
            objDV = OBJ_SET(テーブル)
            ' Records before ST_POS are skipped, so passing a later start position finds later
            ' matches.
            For i = ST_POS To objDV.GetLength(1) - 1
                WK_FDCNT = 0
                For k = 0 To WK_IDX - 1
                    If objDV(WK(k, 2), i) = WK(k, 1) Then
                        WK_FDCNT = WK_FDCNT + 1
                    End If
                Next
                If WK_FDCNT = WK_IDX Then
                    WK_IDX2 = -1
                    ' WK_IDX2 restarts at -1 for each record, so element 0 of the result is always
                    ' field WK_POINT.
                    For n = WK_POINT To WK_POINT + WK_MAX - 1
                        WK_IDX2 = WK_IDX2 + 1
                        WK_DATA(WK_IDX2) = objDV(n, i)
                    Next
                    Return WK_DATA
                End If
            Next
            ' When no record matches, the array comes back with WK_MAX entries that were never
            ' filled.
            Return WK_DATA

        Catch ex As Exception
            Throw New Exception("ワーク参照1 " + ex.Message, ex)
        Finally

        End Try

    End Function
End Class
