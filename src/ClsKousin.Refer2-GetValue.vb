Imports System.Data.Odbc

Partial Public Class ClsKousin

#Region "Refer2"
    ''' <summary>
    ''' 1件のみ取得を取得します。複数の場合の条件
    ''' </summary>
    ''' <param name="pTable">テーブル名</param>
    ''' <param name="pItem">対象項目</param>
    ''' <param name="pCond">条件　Optional</param>
    ''' <param name="pDsn">DSN　Optional</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Refer2(pTable As String,
                           pItem As String,
                           Optional ByVal pCond As String = "",
                           Optional ByVal pDsn As String = "") As Decimal
        ' Returns the first column of the first row as a Decimal, or 0 when no row matches or that
        ' column is null; any further rows are ignored.
        Dim ret As Decimal = 0D
        Dim reader As OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim dt As New DataTable

        ' An item holding +, -, * or / gets the alias "item", so "H0011+H0012" becomes
        ' "H0011+H0012 as item". The value is still read by position, so the alias does not change
        ' what comes back.
        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or pItem.IndexOf("*") >= 0 Or pItem.IndexOf("/") >= 0 Then
            pItem = pItem & " as item"
        End If
        ' Table, item and condition go into the statement as given, so callers must pass valid SQL
        ' fragments. For example, pCond "TCD = 7 And HCD = 000" gives "SELECT ADD1 FROM 保険者マスタ
        ' Where TCD = 7 And HCD = 000;". An empty pCond leaves out the Where clause.
        sql = "SELECT " & pItem & " FROM " & pTable
        If pCond <> "" Then
            sql = sql & " Where " & pCond
        End If
        sql = sql & ";"

        Try

            reader = db.ExecuteSql2(sql)
            If reader.HasRows Then
                reader.Read()
                If Not IsDBNull(reader(0)) Then
                    ' The field is converted to Decimal on assignment. A value that cannot convert
                    ' raises an exception, which the Catch below rethrows with the "Refer2"
                    ' prefix.
                    ret = reader(0)
                End If
            End If
            ' The Finally block disposes the reader as well, so it is released even when Read or
            ' the conversion throws.
            reader.Dispose()

        Catch ex As Exception
            Throw New Exception("Refer2 " & ex.Message, ex)
        Finally
            If reader IsNot Nothing Then reader.Dispose()
        End Try

        Return ret
    End Function
#End Region

#Region "Refer3"
    '*****************************************************
    '*　機能：sum値の取得
    '*　引数：pTable テーブル名
    '*　　　：pItem 対象項目
    '*　　　：pCond 条件　Optional
    '*　　　：pDsn DSN　Optional
    '*　戻値：Decimal
    '*****************************************************
    Public Function Refer3(pTable As String,
                           pItem As String,
                           Optional ByVal pCond As String = "",
                           Optional ByVal pDsn As String = "") As Decimal
        Dim ret As Decimal = 0D
        Dim reader As OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim dt As New DataTable

        ' Wrapping the item in sum() makes the query return a single row. For example, "H0011"
        ' with pCond "TCD = 7" gives "SELECT sum(H0011) as item FROM t Where TCD = 7;". When no
        ' rows match, SUM is null and the method returns 0.
        pItem = "sum(" & pItem & ") as item"
        sql = "SELECT " & pItem & " FROM " & pTable
        If pCond <> "" Then
            sql = sql & " Where " & pCond
        End If
        sql = sql & ";"

        Try

            reader = db.ExecuteSql2(sql)
            If reader.HasRows Then
                reader.Read()
                If Not IsDBNull(reader(0)) Then
                    ret = reader(0)
                End If
            End If
            reader.Dispose()

        Catch ex As Exception
            Throw New Exception("Refer3 " & ex.Message, ex)
        Finally
            If reader IsNot Nothing Then reader.Dispose()
        End Try

        Return ret
    End Function
#End Region

#Region "Last"
    '*****************************************************
    '*　機能：Max値（最後）取得
    '*　引数：pTable テーブル名
    '*　　　：pItem 対象項目
    '*　　　：pCond 条件　Optional
    '*　　　：pDsn DSN　Optional
    '*　戻値：Decimal
    '*****************************************************
    Public Function Last(pTable As String,
                           pItem As String,
                           Optional ByVal pCond As String = "",
                           Optional ByVal pDsn As String = "") As Decimal
        Dim ret As Decimal = 0D
        Dim reader As OdbcDataReader = Nothing
        ' This method opens its own connection to "kokuho" and closes it in Finally. The local db
        ' hides the class-level db the other methods use.
        Dim db As New OdbcDbIf
        Dim sql As String = ""
        Dim dt As New DataTable

        ' max() over no matching rows is null, which returns 0. A result of 0 therefore looks the
        ' same whether no row matched or the largest value really is 0.
        pItem = "max(" & pItem & ") as item"
        sql = "SELECT " & pItem & " FROM " & pTable
        If pCond <> "" Then
            sql = sql & " Where " & pCond
        End If
        sql = sql & ";"

        Try
            db.Connect("kokuho")
            reader = db.ExecuteSql2(sql, -1)
            If reader.HasRows Then
                reader.Read()
                If Not IsDBNull(reader(0)) Then
                    ret = reader(0)
                End If
            End If

        Catch ex As Exception
            ' Errors are rethrown with the prefix "Refer3", the same prefix Refer3 uses.
            Throw New Exception("Refer3 " & ex.Message, ex)
        Finally
            If reader IsNot Nothing Then reader.Dispose()
            db.Disconnect()
        End Try

        Return ret
    End Function
#End Region

#Region "Exist（項目の存在チェック）"
    '*****************************************************
    '*　機能：項目の1件のみ取得有無を返す
    '*　引数：pKbn 0：記録のみ取得 1:記録の削除
    '*　　　：pData 対象項目の値
    '*　　　：pTable テーブル名
    '*　　　：pItem 対象項目
    '*　　　：pCond 条件　Optional
    '*　戻値：True:有り False:無し
    '*****************************************************
    Public Function Exist(pKbn As Integer,
                          pData As String,
                          pTable As String,
                          pItem As String,
                          Optional ByVal pCond As String = "") As Boolean
        ' With pKbn 1 the method returns True when a matching row exists. With any other pKbn it
        ' returns True when no row matches. For example, pKbn 0 with no match gives True.
        ' Apostrophes in pData are doubled, and the value is quoted as a text literal.
        Dim ret As Boolean = False
        Dim reader As OdbcDataReader = Nothing
        Dim sql As String = ""
        sql = "SELECT " & pItem & " FROM " & pTable _
               & " Where " & pItem & " = '" & Replace(pData, "'", "''") & "'"
        If pCond <> "" Then
            sql = sql & " AND " & pCond
        End If
        sql = sql & ";"
        Try
            reader = db.ExecuteSql2(sql)
            ' Only HasRows is checked, so one matching row or many give the same result.
            If reader.HasRows Then
                If pKbn = 1 Then
                    ret = True
                Else
                    ret = False
                End If
            Else
                If pKbn = 1 Then
                    ret = False
                Else
                    ret = True
                End If
            End If
            reader.Dispose()

        Catch ex As Exception
            Throw New Exception("Exist " & ex.Message, ex)
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' This Long overload appends pData unquoted, as a number. The pKbn rules are the same as the
    ''' string version.
    ''' </summary>
    Public Function Exist(pKbn As Integer,
                          pData As Long,
                          pTable As String,
                          pItem As String,
                          Optional ByVal pCond As String = "") As Boolean
        Dim ret As Boolean = False
        Dim reader As OdbcDataReader = Nothing
        Dim sql As String = ""
        sql = "SELECT " & pItem & " FROM " & pTable _
               & " Where " & pItem & " = " & pData
        If pCond <> "" Then
            sql = sql & " AND " & pCond
        End If
        sql = sql & ";"
        Try
            reader = db.ExecuteSql2(sql)
            If reader.HasRows Then
                If pKbn = 1 Then
                    ret = True
                Else
                    ret = False
                End If
            Else
                If pKbn = 1 Then
                    ret = False
                Else
                    ret = True
                End If
            End If
            reader.Dispose()

        Catch ex As Exception
            Throw New Exception("Exist " & ex.Message, ex)
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' This Decimal overload builds the same unquoted comparison from pData's string form, so
    ''' fractional values can be matched.
    ''' </summary>
    Public Function Exist(pKbn As Integer,
                          pData As Decimal,
                          pTable As String,
                          pItem As String,
                          Optional ByVal pCond As String = "") As Boolean
        Dim ret As Boolean = False
        Dim reader As OdbcDataReader = Nothing
        Dim sql As String = ""
        sql = "SELECT " & pItem & " FROM " & pTable _
               & " Where " & pItem & " = " & pData
        If pCond <> "" Then
            sql = sql & " AND " & pCond
        End If
        sql = sql & ";"
        Try
            reader = db.ExecuteSql2(sql)
            If reader.HasRows Then
                If pKbn = 1 Then
                    ret = True
                Else
                    ret = False
                End If
            Else
                If pKbn = 1 Then
                    ret = False
                Else
                    ret = True
                End If
            End If
            reader.Dispose()

        Catch ex As Exception
            Throw New Exception("Exist " & ex.Message, ex)
        End Try
        Return ret
    End Function
#End Region

#Region "GetWareki（和暦取得）"
    ''' <summary>
    ''' Finds the GENGO row whose SDATE to EDATE range contains pDate, comparing them as text.
    ''' Returns the era name, a space, and the year within the era, or an empty string when no era
    ''' matches.
    ''' </summary>
    Public Function GetWareki(pDate As String) As String
        Dim ret As String = ""
        Dim gen As String = ""
        Dim reader As OdbcDataReader = Nothing
        Dim sql As String = ""

        sql = "SELECT * FROM GENGO" _
            & " Where SDATE <= '" & Replace(pDate, "'", "''") & "'" _
            & " AND EDATE >= '" & Replace(pDate, "'", "''") & "';"
        Try

            reader = db.ExecuteSql2(sql)
            If reader.HasRows Then
                reader.Read()
                Dim strGengo As String = reader("GENGO")
                gen = reader("SDATE")
                gen = gen.Substring(0, 4)
                ' The year within the era is pDate's year minus the era's start year, plus 1. For
                ' example, pDate "20190601" with SDATE "20190501" gives 2019 - 2019 + 1 = 1. The
                ' first four characters of both pDate and SDATE must be the year.
                gen = (Integer.Parse(pDate.Substring(0, 4)) - Integer.Parse(gen) + 1)
                ' With an era name G and year 1, the result is "G 1".
                ret = strGengo & " " & gen
            End If
            reader.Dispose()

        Catch ex As Exception
            Throw New Exception("GetWareki " & ex.Message, ex)
        Finally

        End Try

        Return ret

    End Function
#End Region

#Region "GetSeireki（西暦取得）"
    ''' <summary>
    ''' Finds the GENGO2 row whose range contains pDate, comparing them as text, and returns an
    ''' empty string when none matches.
    ''' </summary>
    Public Function GetSeireki(pDate As String) As String
        Dim ret As String = ""
        Dim gen As String = ""
        Dim reader As OdbcDataReader = Nothing
        Dim sql As String = ""

        sql = "SELECT * FROM GENGO2" _
            & " Where SDATE <= '" & Replace(pDate, "'", "''") & "'" _
            & " AND EDATE >= '" & Replace(pDate, "'", "''") & "';"
        Try

            reader = db.ExecuteSql2(sql)
            If reader.HasRows Then
                reader.Read()
                gen = reader("ADDNEN")
                ' The first two digits of pDate are an era year, and ADDNEN turns them into a
                ' Western year. For example, "300401" with ADDNEN 1988 gives 30 + 1988 = 2018.
                gen = (Integer.Parse(pDate.Substring(0, 2)) + Integer.Parse(gen))
                ' The remaining characters are kept unchanged, so "300401" becomes "20180401".
                ret = gen & pDate.Substring(2)
            End If
            reader.Dispose()

        Catch ex As Exception
            Throw New Exception("GetSeireki " & ex.Message, ex)
        Finally

        End Try

        Return ret

    End Function
#End Region

#Region "ERRCD削除"
    ''' <summary>
    ''' ERRCDの削除
    ''' </summary>
    ''' <returns>bool</returns>
    ''' <remarks></remarks>
    Public Function ERRCD削() As Boolean
        Dim ret As Boolean = False
        ' Deletes the GNERR rows whose ERRCD equals the empty-string literal. True is returned
        ' once the statement runs, even when no row was deleted. Failures are rethrown with the
        ' "ERRCD削" prefix.
        Dim sql As String = "  Delete From GNERR as tb1 "
        sql = sql & " where tb1.ERRCD = '' "

        Try

            db.ExecuteSql(sql)
            ret = True

        Catch ex As Exception
            Throw New Exception("ERRCD削 " & ex.Message, ex)
        Finally

        End Try
        Return ret
    End Function
#End Region

#Region "ReaderよりValueを取り出す"
    ''' <summary>
    ''' Reads the column named strName. GetOrdinal throws when the reader has no column of that
    ''' name.
    ''' </summary>
    Public Function GetValue(ByVal myReader As OdbcDataReader, strName As String, pNum As Boolean) As String
        Dim ret As String = ""
        Dim index As Integer = 0
        index = myReader.GetOrdinal(strName)
        If myReader.IsDBNull(index) Then
            ' A null becomes "0" for numeric use, so callers can parse the result without a null
            ' check, and "" otherwise.
            If pNum Then
                Return "0"
            Else
                Return ""
            End If
        Else
            ' A non-null value is turned into text with ToString, which formats numbers and dates
            ' in the current culture.
            ret = myReader.GetValue(index).ToString
        End If

        Return ret
    End Function
#End Region

End Class
