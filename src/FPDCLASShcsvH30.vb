Option Strict Off

Imports System.Data.Odbc

Partial Public Class FPDCLASShcsvH30
    ''' <summary>
    ''' Shared ODBC helper used by the database lookups in this class (the date-label functions,
    ''' Refer, Refer2 and the Exist overloads). Each ExecuteSql2 call returns an OdbcDataReader that
    ''' the calling method disposes in its Finally block.
    ''' </summary>
    Public DBJ As New OdbcDbIf

    ''' <summary>
    ''' In-memory table that OBJ_SET hands out under the name 保険者マスタ. HYOU_SEARCH_FPD, ワーク有 and
    ''' ワーク参照1 read it through OBJ_SET, so it must be filled before any of them is called.
    ''' </summary>
    Public 保険者マスタ As String(,) = Nothing
    Public HENCNT As Integer = 0
    ''' <summary>
    ''' Table-definition grid scanned over rows 0 to 20. Column 0 holds a table name and column 1 a
    ''' comma-separated list of field names, so a field's position in that list is its column index.
    ''' Column 3 holds a matching comma-separated list of counts that ワーク参照1 reads.
    ''' </summary>
    Dim FDWFLD(20, 5) As Object

    ''' <summary>
    ''' Shifts a date by KAZU years, months or days, chosen by pYM "Y", "M" or "D". Any other pYM
    ''' returns the parsed date unshifted but reformatted. For example, "20240131" with KAZU "1" and
    ''' pYM "M" becomes 2024/01/31, and AddMonths clamps the result to 2024/02/29.
    ''' </summary>
    Public Function HIdukeWA(pDate As String, KAZU As String,
                            pYM As String) As String

        ' The raw input is the default result, so an empty pDate comes back as "" untouched.
        HIdukeWA = pDate
        Try
            If pDate = "" Then
                Exit Function
            End If

            ' Only an exact 8-character value is treated as yyyyMMdd and given slashes. Any other
            ' form goes to Date.Parse as it stands.
            If Len(pDate) = 8 Then
                pDate = Mid(pDate, 1, 4) + "/" + Mid(pDate, 5, 2) + "/" + Mid(pDate, 7, 2)
            End If

            ' A parse failure, or a KAZU that is not numeric, is caught below and rethrown with
            ' the prefix "HizukeWa".
            Dim WDate As DateTime = Date.Parse(pDate)

            If pYM = "Y" Then
                WDate = WDate.AddYears(CInt(KAZU))
            End If
            If pYM = "M" Then
                WDate = WDate.AddMonths(CInt(KAZU))
            End If
            If pYM = "D" Then
                WDate = WDate.AddDays(CInt(KAZU))
            End If

            ' ToString without a format uses the current culture's general date and time pattern,
            ' so the result includes a time part and need not match the input format.
            HIdukeWA = WDate.ToString

        Catch ex As Exception
            Throw New Exception("HizukeWa " + ex.Message, ex)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Finds the GENGO row whose SDATE to EDATE range contains the date and returns two spaces, the
    ''' GENGO value, a space and a two-digit year count. For example, pDate "2020/05/01" with SDATE
    ''' "20190501" gives NF = 2020 - 2019 + 1 = 2, so the result is "  &lt;GENGO&gt; 02". If no row
    ''' matches, the result is "".
    ''' </summary>
    Public Function GetWareki(ByVal pDate As String) As String

        GetWareki = ""
        Dim GENGO As String = ""
        Dim NF As String
        ' The bounds are compared as yyyyMMdd strings, which orders correctly only because both
        ' sides are 8-digit dates. Date.Parse runs outside the Try, so a bad date propagates
        ' without the "GetWareki" prefix.
        Dim KijunDate As String = Date.Parse(pDate).ToString("yyyyMMdd")
        Dim myReader As OdbcDataReader = Nothing
        Dim SQLtxt As String = ""
        SQLtxt = "Select * FROM GENGO Where SDATE <= '" + KijunDate + "' AND EDATE >= '" _
                + KijunDate + "';"
        Try
            myReader = DBJ.ExecuteSql2(SQLtxt, -1)

            If myReader.HasRows Then
                ' Only the first returned row is used, so if ranges overlap the database's row
                ' order decides the result.
                myReader.Read()

                GENGO = myReader("GENGO")

                NF = myReader("SDATE")
                ' The year count takes the first four characters of both SDATE and pDate. pDate
                ' must therefore start with a four-digit year even though Date.Parse accepts other
                ' layouts.
                NF = NF.Substring(0, 4)

                ' ToString("00") pads to two digits, and counts of 100 or more print in full.
                NF = (Integer.Parse(pDate.Substring(0, 4)) - Integer.Parse(NF) + 1).ToString("00")

                GetWareki = "  " + GENGO + " " + NF
            End If
            myReader.Dispose()
        Catch ex As Exception
            Throw New Exception("GetWareki " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Same lookup and year count as GetWareki, with the two characters at positions 5–6 of pDate
    ''' appended as the month. pDate must be laid out like "2020/05/01", which gives "
    ''' &lt;GENGO&gt; 0205".
    ''' </summary>
    Public Function GetWarekiYM(ByVal pDate As String) As String

        GetWarekiYM = ""
        Dim GENGO As String = ""
        Dim NF As String
        Dim KijunDate As String = Date.Parse(pDate).ToString("yyyyMMdd")
        Dim myReader As OdbcDataReader = Nothing
        Dim SQLtxt As String = ""
        SQLtxt = "Select * FROM GENGO Where SDATE <= '" + KijunDate + "' AND EDATE >= '" _
                + KijunDate + "';"
        Try
            myReader = DBJ.ExecuteSql2(SQLtxt, -1)

            If myReader.HasRows Then
                myReader.Read()

                GENGO = myReader("GENGO")

                NF = myReader("SDATE")
                NF = NF.Substring(0, 4)

                NF = (Integer.Parse(pDate.Substring(0, 4)) - Integer.Parse(NF) + 1).ToString("00")

                GetWarekiYM = "  " + GENGO + " " + NF + pDate.Substring(5, 2)
            End If
        Catch ex As Exception
            Throw New Exception("GetWarekiYM " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Fills the template FMT from the matched GENGO row. GG becomes the GENGO value, JJ the
    ''' two-digit year count, MM and DD the zero-padded month and day, and ZM and ZD the
    ''' space-padded month and day. For example, "gg jj/zm/zd" for 2020/05/01 with SDATE year 2019
    ''' gives "&lt;GENGO&gt; 02/ 5/ 1".
    ''' </summary>
    Public Function GetWareki2(ByVal pDate As String, ByVal FMT As String) As String

        GetWareki2 = ""
        Dim GENGO As String = ""
        Dim NF As String
        Dim KijunDate As String = ""
        Dim FMT2 As String = ""
        Dim myReader As OdbcDataReader = Nothing
        Dim SQLtxt As String = ""
        KijunDate = Date.Parse(pDate).ToString("yyyyMMdd")
        ' Uppercasing lets the tokens be written in either case, but it also uppercases any
        ' literal text in the template.
        FMT2 = FMT.ToUpper
        SQLtxt = "Select * FROM GENGO Where SDATE <= '" + KijunDate + "' AND EDATE >= '" _
                + KijunDate + "';"
        Try
            myReader = DBJ.ExecuteSql2(SQLtxt, -1)

            If myReader.HasRows Then
                myReader.Read()     '該当データあり

                GENGO = myReader("GENGO")

                NF = myReader("SDATE")
                NF = NF.Substring(0, 4)

                ' Padding is not applied here. The JJ replacement pads the count through
                ' Val(...).ToString("00").
                NF = (Integer.Parse(pDate.Substring(0, 4)) - Integer.Parse(NF) + 1).ToString
                GetWareki2 = FMT2
                GetWareki2 = GetWareki2.Replace("GG", GENGO)
                GetWareki2 = GetWareki2.Replace("JJ", Val(NF).ToString("00"))
                ' MM and DD come from the normalised KijunDate, so they are correct whatever
                ' layout pDate used.
                GetWareki2 = GetWareki2.Replace("MM", KijunDate.Substring(4, 2))
                GetWareki2 = GetWareki2.Replace("DD", KijunDate.Substring(6, 2))

                ' Val drops the leading zero, and a space is added before keeping the right two
                ' characters. May gives " 5" and December gives "12".
                If FMT2.IndexOf("ZM") >= 0 Then
                    Dim WMM As String = " " + Val(KijunDate.Substring(4, 2)).ToString
                    WMM = Right(WMM, 2)
                    GetWareki2 = GetWareki2.Replace("ZM", WMM)
                End If
                If FMT2.IndexOf("ZD") >= 0 Then
                    Dim WMM As String = " " + Val(KijunDate.Substring(6, 2)).ToString
                    WMM = Right(WMM, 2)
                    GetWareki2 = GetWareki2.Replace("ZD", WMM)
                End If
            End If
        Catch ex As Exception
            ' Failures from this function carry the prefix "GetWarekiYM2".
            Throw New Exception("GetWarekiYM2 " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function

    Public Function DSPFLG(ByVal SRTWK As String(,),
                           ByVal CNT As Integer) As String
        Dim RTN_FLG As Boolean = False
        Dim WORK As Object
        Dim WS_KEI1 As Integer() = New Integer(2) {}
        Dim WS_KEI2 As Integer() = New Integer(2) {}
        Dim WS_KEI3 As Integer() = New Integer(2) {}
        Dim WS_MON1 As Integer() = New Integer(2) {}
        Dim WS_MON2 As Integer() = New Integer(2) {}
        Dim WS_MON3 As Integer() = New Integer(2) {}

        Return CStr(RTN_FLG)
    End Function


    ''' <summary>
    ''' Finds the first row of table SAKI whose key columns equal those of row MOTO_POS in table
    ''' MOTO, and returns that row index or -1. Key names are turned into column positions through
    ''' the FDWFLD field lists, and the data arrays come from OBJ_SET. For example, KEY_ITEM
    ''' {"A","B"} against the field list "X,A,B" gives positions {1,2}.
    ''' </summary>
    Public Function HYOU_SEARCH_FPD(ByVal MOTO As String,
                                    ByVal MOTO_POS As Integer,
                                    ByVal SAKI As String,
                                    ByVal KEY_ITEM() As String) As Integer

        Dim GYO As Integer = 0
        Dim KOU As Integer = 0
        Dim MOTO_OBJ As New Object
        Dim SAKI_OBJ As New Object
        Dim MOTO_KOUNO() As Integer = Nothing
        Dim SAKI_KOUNO() As Integer = Nothing
        Dim BUFF() As String = Nothing
        Dim MOTOCNT As Integer = -1
        Dim SAKICNT As Integer = -1
        Dim BUFF2 As String = ""

        HYOU_SEARCH_FPD = -1

        Try

            '1.項目名は文字列として保持しているためループで索敵し、項目番号を取得。
            'KEY_ITEMの原表項目ループ時に項目索敵

            ReDim MOTO_KOUNO(0)
            ' Both position arrays start with one slot, and the counters start at -1, so the first
            ' key found lands at index 0.
            ReDim SAKI_KOUNO(0)

            'Loop for field name on object table moto
            For GYO = 0 To 20
                ' Only the first definition row carrying the table name is used, because of the
                ' Exit For after the key scan.
                If FDWFLD(GYO, 0) = MOTO Then

                    'Number Of fields Set To text
                    BUFF2 = FDWFLD(GYO, 1)
                    '参照テーブル名がSRTWKの場合、文字列REPLACEを実施
                    If MOTO = "SRTWK" Then
                        ' The order matters. Existing NENDO and TUKI names are renamed first, then
                        ' 年度 and 年月 take their place. A key "NENDO" therefore matches the column
                        ' originally named 年度.
                        BUFF2 = BUFF2.Replace("NENDO", "NENDO1")
                        BUFF2 = BUFF2.Replace("年度", "NENDO")
                        BUFF2 = BUFF2.Replace("TUKI", "TUKI1")
                        BUFF2 = BUFF2.Replace("年月", "TUKI")
                    End If
                    ' Field names are compared exactly after the split, with no trimming or quote
                    ' removal.
                    BUFF = BUFF2.Split(",")

                    For KEYNO As Integer = 0 To KEY_ITEM.Length - 1

                        For KOU = 0 To BUFF.Length - 1
                            ' A key missing from the list is skipped. MOTO_KOUNO and SAKI_KOUNO
                            ' stay paired by index only when every key is found on both sides.
                            If BUFF(KOU) = KEY_ITEM(KEYNO) Then
                                MOTOCNT = MOTOCNT + 1
                                ReDim Preserve MOTO_KOUNO(MOTOCNT)
                                MOTO_KOUNO(MOTOCNT) = KOU
                                Exit For
                            End If
                        Next
                    Next
                    Exit For
                End If
            Next

            'Loop for field name on object table Saki
            For GYO = 0 To 20
                If FDWFLD(GYO, 0) = SAKI Then
                    ' The SAKI side gets no SRTWK renaming, so its keys must match the stored
                    ' field names directly.
                    BUFF = FDWFLD(GYO, 1).split(",")

                    For KEYNO As Integer = 0 To KEY_ITEM.Length - 1

                        For KOU = 0 To BUFF.Length - 1
                            If BUFF(KOU) = KEY_ITEM(KEYNO) Then
                                SAKICNT = SAKICNT + 1
                                ReDim Preserve SAKI_KOUNO(SAKICNT)
                                SAKI_KOUNO(SAKICNT) = KOU
                                Exit For
                            End If
                        Next
                    Next
                    Exit For
                End If
            Next

            '2.物理参照先テーブルのオブジェクトを生成
            '　※項目名が変わる可能性ありのため、列Noで参照する
            MOTO_OBJ = OBJ_SET(MOTO)
            ' OBJ_SET recognises only 保険者マスタ. For any other name it returns a bare Object, and the
            ' late-bound GetLength below then throws, which surfaces as a HYOU_SEARCH_FPD
            ' exception.
            SAKI_OBJ = OBJ_SET(SAKI)

            '3.キーを基に索敵し、リターン
            Dim FLG As String = ""
            ' MOTOCNT is reused from here on to hold the matched SAKI row.
            MOTOCNT = -1
            For GYO = 0 To SAKI_OBJ.GetLength(0) - 1

                FLG = ""
                ' If no SAKI key was found, SAKICNT is -1, the loop body never runs, FLG stays ""
                ' and the result is -1.
                For KOU = 0 To SAKICNT
                    ' Values are compared through late binding under Option Strict Off. The same
                    ' index KOU picks the column on both sides.
                    If SAKI_OBJ(GYO, SAKI_KOUNO(KOU)) <> MOTO_OBJ(MOTO_POS, MOTO_KOUNO(KOU)) Then
                        FLG = ""
                        Exit For
                    Else
                        ' FLG ends as "1" only when every key compared equal, because any mismatch
                        ' clears it and leaves the loop.
                        FLG = "1"
                        MOTOCNT = GYO
                        Continue For
                    End If
                Next
                If FLG = "1" Then
                    Exit For
                End If
            Next GYO

            'Set MOTOCNT
            If FLG = "1" Then
                HYOU_SEARCH_FPD = MOTOCNT
            End If

        Catch ex As Exception
            Throw New Exception("HYOU_SEARCH_FPD " + ex.Message, ex)
        End Try
    End Function


    ''' <summary>
    ''' Maps a table name to its in-memory array. Only "保険者マスタ" is recognised, and it returns a
    ''' reference to that same array. Every other name yields a new plain Object.
    ''' </summary>
    Private Function OBJ_SET(CNAME As String) As Object
        OBJ_SET = New Object
        Select Case CNAME
            Case "保険者マスタ"
                OBJ_SET = 保険者マスタ
        End Select
    End Function


    ''' <summary>
    ''' Runs SELECT pItem FROM pTable, with an optional WHERE clause, and returns the first row's
    ''' value as text. The value is treated as numeric either when pItem looks like an expression or
    ''' when the schema type is not a character or date/time type. A numeric value with no row or
    ''' NULL gives "0"; a text value gives "".
    ''' </summary>
    Public Function Refer(pTable As String, pItem As String, Optional pCond As String = "") As String
        Dim SQLtxt As String = ""
        Dim Calc As Boolean = False
        Refer = ""

        Dim myReader As OdbcDataReader = Nothing

        Dim OdbcSum As String

        Dim SCHEMA_DT As New DataTable

        Dim SumFlg As Boolean = False

        ' A bare "*" for all columns does not count, because "*" and "/" must be followed by a
        ' space. Any "-" does count, including one inside a name. Expressions are aliased "item",
        ' for example "SELECT KIN + 1 As item FROM T;".
        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or
            pItem.IndexOf("* ") >= 0 Or pItem.IndexOf("/ ") >= 0 Then
            Calc = True
            SumFlg = True
            pItem &= " As item"
        End If

        SQLtxt = "SELECT " + pItem + " FROM " + pTable
        If pCond <> "" Then SQLtxt += " Where " + pCond
        SQLtxt += ";"

        Try
            If Not Calc Then
                ' The schema is fetched by the lowercased table name and matched against the
                ' lowercased pItem. A column not found leaves SumFlg False, so it is treated as
                ' text.
                SCHEMA_DT = DBJ.GetSchema(pTable.ToLower)

                For i As Integer = 0 To SCHEMA_DT.Rows.Count - 1
                    If SCHEMA_DT.Rows(i).Item("COLUMN_NAME").ToString = pItem.ToLower Then
                        OdbcSum = SCHEMA_DT.Rows(i).Item("TYPE_NAME")
                        ' A TYPE_NAME such as "numeric" makes the value numeric, while "datetime"
                        ' or "nvarchar" makes it text.
                        If OdbcSum.IndexOf("varchar", StringComparison.OrdinalIgnoreCase) >= 0 Or
                           OdbcSum.IndexOf("char", StringComparison.OrdinalIgnoreCase) >= 0 Or
                           OdbcSum.IndexOf("Date", StringComparison.OrdinalIgnoreCase) >= 0 Or
                           OdbcSum.IndexOf("time", StringComparison.OrdinalIgnoreCase) >= 0 Or
                           OdbcSum.IndexOf("timestamp", StringComparison.OrdinalIgnoreCase) >= 0 Then
                            SumFlg = False
                        Else
                            SumFlg = True
                        End If
                        Exit For
                    End If
                Next
            End If

            myReader = DBJ.ExecuteSql2(SQLtxt, -1)

            If myReader.HasRows Then
                ' Only the first row is read, whatever pCond matches.
                myReader.Read()
                If Calc Then
                    'すでに aliesしている場合
                    Refer = GetValue(myReader, "item", SumFlg)
                Else
                    Refer = GetValue(myReader, pItem, SumFlg)
                End If
            Else
                If SumFlg Then
                    Refer = "0"
                Else
                    Refer = ""
                End If

            End If
            myReader.Dispose()
        Catch ex As Exception
            ' The outer message is just "Refer", and the database error is kept as the
            ' InnerException.
            Throw New Exception("Refer", ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds the same SELECT as Refer but returns column 0 of the first row as Decimal. No rows or
    ''' NULL leaves Nothing, which is 0 for Decimal. A value that cannot convert throws, and the
    ''' exception is rethrown with the prefix "Refer2".
    ''' </summary>
    Public Function Refer2(pTable As String, pItem As String, Optional pCond As String = "") As Decimal
        Dim SQLtxt As String = ""
        Refer2 = Nothing

        Dim myReader As OdbcDataReader = Nothing

        Dim SCHEMA_DT As New DataTable

        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or
            pItem.IndexOf("* ") >= 0 Or pItem.IndexOf("/ ") >= 0 Then
            pItem &= " As item"
        End If

        SQLtxt = "SELECT " + pItem + " FROM " + pTable
        If pCond <> "" Then SQLtxt += " Where " + pCond
        SQLtxt += ";"

        Try
            myReader = DBJ.ExecuteSql2(SQLtxt, -1)

            If myReader.HasRows Then
                myReader.Read()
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
    ''' Reads a column by name; GetOrdinal throws if the name is absent. NULL becomes "0" when pNum
    ''' is set and "" otherwise. Any other value is converted with ToString, so numbers and dates
    ''' follow the current culture.
    ''' </summary>
    Function GetValue(myReader As OdbcDataReader, strName As String, pNum As Boolean) As String
        GetValue = ""
        Dim ci As Integer = 0
        ci = myReader.GetOrdinal(strName)
        If myReader.IsDBNull(ci) Then
            If pNum Then
                GetValue = "0"
                Exit Function
            Else
                Exit Function
            End If
        End If
        GetValue = myReader.GetValue(ci).ToString()
    End Function

    Private Function CNM_CUT(inSTR As String) As String
        Dim WK As Integer = 0
        Dim LNG As Integer = inSTR.Length
        Dim PCH As String

        For WK = inSTR.Length To 1 Step -1
            LNG = WK
            PCH = Mid(inSTR, WK, 1)
            If PCH <> "," Then
                Exit For
            End If
        Next

        CNM_CUT = Mid(inSTR, 1, LNG)

    End Function

    ''' <summary>
    ''' Checks whether any row has pItem equal to pData, plus pCond if given. pKbn 1 returns True
    ''' when a row exists. Any other pKbn inverts the answer and returns True when none exists. This
    ''' overload quotes the value, doubles single quotes and treats Nothing as "", so "O'Neil"
    ''' becomes = 'O''Neil'.
    ''' </summary>
    Public Function Exist(pKbn As Integer, pData As String, pTable As String, pItem As String, Optional pCond As String = "") As Boolean
        Dim SQLtxt As String = ""
        Exist = False
        Dim myReader As OdbcDataReader = Nothing
        SQLtxt = "SELECT " + pItem + " FROM " + pTable + " Where " + pItem _
        + "= '" + If(pData, "").Replace("'", "''") + "'"
        If pCond <> "" Then SQLtxt += " AND " + pCond
        SQLtxt += ";"
        Try
            myReader = DBJ.ExecuteSql2(SQLtxt, -1)
            If myReader.HasRows Then
                myReader.Read()
                ' HasRows alone decides the result, and the Read has no effect on it.
                If pKbn = 1 Then Exist = True Else Exist = False
            Else
                If pKbn = 1 Then Exist = False Else Exist = True
            End If
        Catch ex As Exception
            Throw New Exception("Exist1 " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Numeric overload: the Long is placed in the condition unquoted via CStr, with the same pKbn
    ''' meaning.
    ''' </summary>
    Public Function Exist(pKbn As Integer, pData As Long, pTable As String, pItem As String, Optional pCond As String = "") As Boolean
        Dim SQLtxt As String = ""
        Exist = False
        Dim myReader As OdbcDataReader = Nothing
        SQLtxt = "SELECT " + pItem + " FROM " + pTable + " Where " + pItem _
        + "= " + CStr(pData)
        If pCond <> "" Then SQLtxt += " AND " + pCond
        SQLtxt += ";"
        Try
            myReader = DBJ.ExecuteSql2(SQLtxt, -1)
            If myReader.HasRows Then
                myReader.Read()
                If pKbn = 1 Then Exist = True Else Exist = False
            Else
                If pKbn = 1 Then Exist = False Else Exist = True
            End If
        Catch ex As Exception
            Throw New Exception("Exist2 " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Decimal overload: the value is placed in the condition unquoted via CStr, with the same pKbn
    ''' meaning.
    ''' </summary>
    Public Function Exist(pKbn As Integer, pData As Decimal, pTable As String, pItem As String, Optional pCond As String = "") As Boolean
        Dim SQLtxt As String = ""
        Exist = False
        Dim myReader As OdbcDataReader = Nothing
        SQLtxt = "SELECT " + pItem + " FROM " + pTable + " Where " + pItem _
        + "= " + CStr(pData)
        If pCond <> "" Then SQLtxt += " AND " + pCond
        SQLtxt += ";"
        Try
            myReader = DBJ.ExecuteSql2(SQLtxt, -1)
            If myReader.HasRows Then
                myReader.Read()
                If pKbn = 1 Then Exist = True Else Exist = False
            Else
                If pKbn = 1 Then Exist = False Else Exist = True
            End If
        Catch ex As Exception
            Throw New Exception("Exist3 " + ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Checks the in-memory array for a record where 項目 equals 値 and every "name = value" pair in
    ''' 条件 also matches. Row 0 of WCJ holds the key and rows 1 onward hold the parsed conditions.
    ''' Column 2 of WCJ receives each name's field position. For example, 項目 "HNO" with 条件 "HCD='01'
    ''' and KBN='2'" gives KMAX = 3.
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
        Dim FCNT As Integer = 0
        Dim FLG As Boolean = False
        Dim WJ As String = 条件
        ' Only "and" and "And" are normalised, by plain substring replacement. Names and values
        ' must therefore not contain those letters, or they are split there too.
        WJ = WJ.Replace("and", "AND")
        WJ = WJ.Replace("And", "AND")
        Try
            WCJ(0, 0) = 項目
            WCJ(0, 1) = 値
            KMAX = 1

            If 条件 <> "" Then
                ' WCJ has 11 rows, so at most 10 conditions fit. Each part must contain "=", or
                ' CJ(1) throws.
                KJ = Split(WJ, "AND")
                For i = 0 To KJ.Length - 1
                    CJ = Split(KJ(i), "=")
                    WCJ(i + 1, 0) = CJ(0).Replace("""", "").Replace("'", "").Trim
                    WCJ(i + 1, 1) = CJ(1).Replace("""", "").Replace("'", "").Trim
                    If WCJ(i + 1, 0) = "HCD" Then
                        FCNT = CInt(Val(WCJ(i + 1, 1)))
                    End If

                    KMAX = KMAX + 1
                Next
            End If

            ' If the table name is not found, ZCNT stays 0 and definition row 0 is used.
            For i = 0 To FDWFLD.GetLength(0) - 1
                If FDWFLD(i, 0) = テーブル Then
                    ZCNT = i
                    Exit For
                End If
            Next
            FLD = Split(FDWFLD(ZCNT, 1), ",")
            For i = 0 To WCJ.GetLength(0) - 1 'それぞれのカラムの列番号を割り出し
                If WCJ(i, 0) = "" Then Exit For
                For j = 0 To FLD.Length - 1
                    ' Double quotes are stripped from the field names before comparing, unlike
                    ' HYOU_SEARCH_FPD.
                    FLD(j) = FLD(j).Replace("""", "")
                    If WCJ(i, 0) = FLD(j) Then
                        WCJ(i, 2) = j
                        Exit For
                    End If
                Next
            Next
            CO_NAME = OBJ_SET(テーブル)

            ' Here the record index runs over dimension 1 and the field position selects dimension
            ' 0.
            For i = 0 To CO_NAME.GetLength(1) - 1
                '抽出キー項目が有るか？
                If CO_NAME(WCJ(0, 2), i) = WCJ(0, 1) Then
                    'キー項目が有ればそれに関連した他項目もあるか？
                    ZCNT = 1
                    For j = 1 To KMAX - 1
                        ' ZCNT starts at 1 for the key match. Reaching KMAX means every condition
                        ' matched in the same record.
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
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Starting at record ST_POS, finds the first record where every 条件 pair matches. It returns
    ''' VCNT consecutive field values beginning at the position of 項目, with "[]" replaced by "01".
    ''' For example, "KIN[]" against fields "HCD,KIN01,KIN02,KIN03" with count "3" at position 1
    ''' returns fields 1 to 3 of that record.
    ''' </summary>
    Private Function ワーク参照1(テーブル As String, 項目 As String, 条件 As String, ST_POS As Integer) As String()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim K As Integer = 0
        Dim KJ() As String = Nothing
        Dim CJ() As String = Nothing
        Dim KMAX As Integer = 0
        Dim ZCNT As Integer = 0
        Dim WCJ(10, 3) As String
        Dim CO_NAME As Object
        Dim WKITEM As String = ""
        Dim FLD() As String = Nothing
        Dim FCNT As Integer = 0
        Dim GCNT As Integer = 0
        Dim WK_VALU() As String = Nothing
        Dim VCNT As Integer = 0
        Dim GZ_CNT As Integer = -1
        ReDim WK_VALU(0)

        Try
            ' Conditions are split only on uppercase "AND", with no normalisation. An empty 条件
            ' leaves a part without "=", and CJ(1) then throws.
            KJ = Split(条件, "AND")
            For i = 0 To KJ.Length - 1
                CJ = Split(KJ(i), "=")
                WCJ(i, 0) = CJ(0).Replace("""", "").Replace("'", "").Trim
                WCJ(i, 1) = CJ(1).Replace("""", "").Replace("'", "").Trim
                KMAX = KMAX + 1
            Next
            '20191212ADD START
            For i = 0 To FDWFLD.GetLength(0) - 1
                If FDWFLD(i, 0) = テーブル Then
                    GCNT = i
                    Exit For
                End If
            Next
            ' A table name that is not found falls back to definition row 0, as in ワーク有.
            FLD = Split(FDWFLD(GCNT, 1), ",")
            '20191212ADD END

            For i = 0 To WCJ.GetLength(0) - 1
                If WCJ(i, 0) = "" Then Exit For

                For j = 0 To FLD.Length - 1
                    FLD(j) = FLD(j).Replace("""", "")
                    If WCJ(i, 0) = FLD(j) Then
                        WCJ(i, 2) = j
                        Exit For
                    End If
                Next
            Next
            '20191212ADD START
            WKITEM = 項目.Replace("[]", "01")
            For j = 0 To FLD.Length - 1
                If WKITEM = FLD(j) Then
                    FCNT = j
                    KJ = Nothing
                    KJ = Split(FDWFLD(GCNT, 3), ",")
                    KJ(j) = KJ(j).Replace("""", "")

                    ' The count is read from column 3 at the same position as the field. If 項目 is
                    ' not found, VCNT stays 0 and the ReDim below makes an empty array.
                    VCNT = Integer.Parse(KJ(j)) '該当原表位置マスタの文字数を取得
                    Exit For
                End If
            Next
            '20191212ADD END
            ReDim WK_VALU(VCNT - 1)

            CO_NAME = OBJ_SET(テーブル)
            ' ST_POS lets a caller skip earlier records. The first matching record from there
            ' wins.
            For i = ST_POS To CO_NAME.GetLength(1) - 1
                '文字列が有るか？かまず一つキーの項目から
                ZCNT = 0
                For j = 0 To KMAX - 1
                    If CO_NAME(WCJ(j, 2), i) = WCJ(j, 1) Then
                        ZCNT = ZCNT + 1
                    End If
                Next

                If ZCNT = KMAX Then
                    GZ_CNT = -1
                    '個別設定「01」からで、かつFLDという名称の変数の行インデックスを格納している変数FCNTか。
                    '格納している値からMAXまでLOOPする

                    For K = FCNT To FCNT + (VCNT - 1)
                        GZ_CNT = GZ_CNT + 1
                        WK_VALU(GZ_CNT) = CO_NAME(K, i)
                    Next
                    ワーク参照1 = WK_VALU

                    Exit Function
                End If
            Next
            ワーク参照1 = WK_VALU

        Catch ex As Exception
            Throw New Exception("ワーク参照1 " + ex.Message, ex)
        Finally
        End Try
    End Function

End Class
