Imports System.Data.Odbc
Partial Public Class ClsPrtput

    ''' <summary>
    ''' テーブルから項目を検索して返す関数(文字列)
    ''' </summary>
    ''' <param name="pTable">テーブル名</param>
    ''' <param name="pItem">検索項目</param>
    ''' <param name="pCond">条件</param>
    ''' <param name="pDsn">データソース名</param>
    ''' <returns>取得した値</returns>
    Public Function Refer(pTable As String,
                          pItem As String,
                          Optional pCond As String = "",
                          Optional pDsn As String = "") As String
        Refer = ""
        Dim pCalc As Boolean = False '計算フラグ(計算対象があればTrueになる)
        Dim myReader As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim dt As New DataTable
        Dim pStrType As String      'stringの型を保持

        Dim pVal As Boolean = False '戻り値の形式(文字列ならFalse、数字ならTrue)

        ' An item holding +, -, * or / is treated as an expression. It is aliased to "item" so
        ' GetValue can find it by name, and its result is treated as numeric, so a missing row or
        ' null gives "0".
        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or pItem.IndexOf("*") >= 0 Or pItem.IndexOf("/") >= 0 Then
            pCalc = True
            pVal = True
            pItem += " as item"
        End If

        '抽出
        strSQL = "SELECT " + pItem + " FROM " + pTable
        ' The condition is appended exactly as given, so the caller must pass valid SQL with any
        ' quoting already done.
        If pCond <> "" Then
            strSQL += " Where " + pCond
        End If
        strSQL += ";"

        Try

            ' The column type is looked up only for a plain column, and it decides which default
            ' is returned when no row or a null comes back.
            If pCalc = False Then

                '計算なし

                'まず、テーブルの列を全て取得
                dt = db.GetSchema(pTable.ToLower())

                '指定列の型を取得
                For ix As Integer = 0 To dt.Rows.Count - 1
                    ' Each COLUMN_NAME is compared with the lowercased item. If nothing matches,
                    ' pVal stays False and the text default "" applies.
                    If dt.Rows(ix)("COLUMN_NAME").ToString() = pItem.ToLower Then
                        pStrType = dt.Rows(ix)("TYPE_NAME")
                        ' Any type name containing char, date or time counts as text; the varchar
                        ' and timestamp tests already fall under these. Every other matched type
                        ' is numeric. For example, "numeric" gives pVal=True and "timestamp" gives
                        ' pVal=False.
                        If pStrType.IndexOf("varchar", StringComparison.OrdinalIgnoreCase) >= 0 Or pStrType.IndexOf("char", StringComparison.OrdinalIgnoreCase) >= 0 Or pStrType.IndexOf("date", StringComparison.OrdinalIgnoreCase) >= 0 Or pStrType.IndexOf("time", StringComparison.OrdinalIgnoreCase) >= 0 Or pStrType.IndexOf("timestamp", StringComparison.OrdinalIgnoreCase) >= 0 Then
                            pVal = False
                            Exit For
                        Else
                            pVal = True
                            Exit For
                        End If
                    End If
                Next
            End If

            '検索実行
            myReader = db.ExecuteSql2(strSQL, -1)

            ' Only the first row is read, and any later rows are ignored.
            If myReader.HasRows Then
                myReader.Read()
                If pCalc Then
                    ' An expression is read through its alias, and a plain column through its own
                    ' name.
                    Refer = GetValue(myReader, "item", pVal)
                Else
                    Refer = GetValue(myReader, pItem, pVal)
                End If
            Else
                '該当レコードが無い場合はデフォルト値を返す
                If pVal Then
                    ' These defaults are the same ones GetValue returns for a null, so a missing
                    ' row and a null value look alike to the caller.
                    Refer = "0"
                Else
                    Refer = ""
                End If
            End If

            myReader.Dispose()

        Catch ex As Exception
            ' The method name is prefixed to the message, and the original error is kept as the
            ' inner exception.
            Throw New Exception("Refer " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function

    Public Function Refer2(pTable As String,
                          pItem As String,
                          Optional pCond As String = "",
                          Optional pDsn As String = "") As Decimal
        Refer2 = 0
        Dim myReader As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim dt As New DataTable

        ' The alias makes no difference here, because the value is read by ordinal 0.
        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or pItem.IndexOf("*") >= 0 Or pItem.IndexOf("/") >= 0 Then
            pItem += " as item"
        End If

        '抽出
        strSQL = "SELECT " + pItem + " FROM " + pTable
        If pCond <> "" Then
            strSQL += " Where " + pCond
        End If
        strSQL += ";"

        Try

            '検索実行
            myReader = db.ExecuteSql2(strSQL, -1)

            If myReader.HasRows Then
                myReader.Read()
                ' This returns the first column of the first row as a Decimal. No row or a null
                ' leaves 0. A value that cannot convert to Decimal throws, and the error is
                ' wrapped with the "Refer2" prefix.
                If Not myReader.IsDBNull(0) Then Refer2 = myReader(0)
            End If

            myReader.Dispose()

        Catch ex As Exception
            Throw New Exception("Refer2 " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' テーブルに項目が存在するか検索して返す関数(文字列)
    ''' </summary>
    ''' <param name="pKbn">0：データが存在しない場合True 1：データが存在する場合True</param>
    ''' <param name="pData">検索データ</param>
    ''' <param name="pTable">テーブル名</param>
    ''' <param name="pItem">検索項目</param>
    ''' <param name="pCond">条件</param>
    ''' <returns>取得結果</returns>
    Public Function Exist(pKbn As Integer,
                          pData As String,
                          pTable As String,
                          pItem As String,
                          Optional pCond As String = "") As Boolean
        Exist = False
        Dim strSQL As String = ""

        '抽出
        strSQL = "SELECT " + pItem + " FROM " + pTable + " Where " + pItem + " = '" + Replace(pData, "'", "''") & "'"
        If pCond <> "" Then
            strSQL += " AND " + pCond
        End If
        strSQL += ";"

        Try

            '検索実行
            Dim myReader As OdbcDataReader = db.ExecuteSql2(strSQL, -1)

            ' With pKbn=1 the result is True when a matching row exists. Any other pKbn inverts
            ' this: with pKbn=0, no match returns True.
            If myReader.HasRows Then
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

            myReader.Dispose()

        Catch ex As Exception
            Throw New Exception("Exist " & ex.Message, ex)
        End Try

    End Function

    Public Function Exist(pKbn As Integer,
                       pData As Long,
                       pTable As String,
                       pItem As String,
                       Optional pCond As String = "") As Boolean
        Exist = False
        Dim strSQL As String = ""

        '抽出
        strSQL = "SELECT " + pItem + " FROM " + pTable + " Where " + pItem + " = " & pData
        If pCond <> "" Then
            strSQL += " AND " + pCond
        End If
        strSQL += ";"

        Try

            '検索実行
            Dim myReader As OdbcDataReader = db.ExecuteSql2(strSQL, -1)

            If myReader.HasRows Then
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

            myReader.Dispose()

        Catch ex As Exception
            Throw New Exception("Exist " & ex.Message, ex)
        End Try

    End Function

    Public Function Exist(pKbn As Integer,
                         pData As Decimal,
                         pTable As String,
                         pItem As String,
                         Optional pCond As String = "") As Boolean
        Exist = False
        Dim strSQL As String = ""

        '抽出
        strSQL = "SELECT " + pItem + " FROM " + pTable + " Where " + pItem + " = " & pData
        If pCond <> "" Then
            strSQL += " AND " + pCond
        End If
        strSQL += ";"

        Try

            '検索実行
            Dim myReader As OdbcDataReader = db.ExecuteSql2(strSQL, -1)

            If myReader.HasRows Then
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

            myReader.Dispose()

        Catch ex As Exception
            Throw New Exception("Exist " & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' 和暦返却
    ''' </summary>
    ''' <param name="pDate">西暦日付</param>
    ''' <returns>和暦</returns>
    Public Function GetWareki(pDate As String) As String
        GetWareki = ""
        Dim myReader As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim pWK As String
        Dim pNen As String

        ' This finds the GENGO row whose SDATE to EDATE range holds pDate, both ends included.
        ' pDate goes in as a quoted literal, so it must have the same format as the stored dates.
        strSQL = "SELECT * FROM GENGO Where SDATE <= " & "'" & Replace(pDate, "'", "''") & "'" & " AND EDATE >= " & "'" & Replace(pDate, "'", "''") & "'" & ";"

        Try
            myReader = db.ExecuteSql2(strSQL, -1)
            ' When no era range matches, the result stays "".
            If myReader.HasRows Then
                myReader.Read()
                pWK = myReader("GENGO")
                pNen = myReader("SDATE")
                pNen = pNen.Substring(0, 4)
                ' The year within the era is the year of pDate minus the start year, plus 1. For
                ' example, "2021/05/01" with an SDATE starting "2019" gives 2021−2019+1=3. pDate
                ' must begin with a four-digit year.
                pNen = Int32.Parse(pDate.Substring(0, 4)) - Int32.Parse(pNen) + 1
                GetWareki = pWK + " " + pNen
            End If

            myReader.Dispose()

        Catch ex As Exception
            Throw New Exception("GetWareki " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' 西暦返却
    ''' </summary>
    ''' <param name="pDate">和暦日付</param>
    ''' <returns>西暦</returns>
    Public Function GetSeireki(pDate As String) As String
        GetSeireki = ""
        Dim myReader As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim pNen As String

        ' The GENGO2 row is matched on pDate the same way GetWareki matches GENGO, inclusive on
        ' both ends.
        strSQL = "SELECT * FROM GENGO2 Where SDATE <= " & "'" & Replace(pDate, "'", "''") & "'" & " AND EDATE >= " & "'" & Replace(pDate, "'", "''") & "'" & ";"

        Try
            myReader = db.ExecuteSql2(strSQL, -1)
            If myReader.HasRows Then
                myReader.Read()
                pNen = myReader("ADDNEN")
                ' The first two characters of pDate are the era year, and adding ADDNEN gives the
                ' western year. The rest of pDate is appended unchanged. For example, "03/05/01"
                ' with ADDNEN 2018 gives "2021/05/01". A one-digit year such as "3/05/01" makes
                ' Int32.Parse throw.
                pNen = Int32.Parse(pDate.Substring(0, 2)) + Int32.Parse(pNen)
                GetSeireki = pNen + pDate.Substring(2)
            End If

            myReader.Dispose()

        Catch ex As Exception
            Throw New Exception("GetSeireki " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function

    Public Function ERRCD削() As Boolean
        ERRCD削 = False
        ' This deletes only the rows whose ERRCD is an empty string. In SQL, = '' does not match
        ' rows where ERRCD is null.
        Dim strSQL As String = "  Delete From GNERR as tb1 "
        strSQL &= " where tb1.ERRCD = '' "

        Try
            db.ExecuteSql(strSQL, -1)

            ' The function never returns False: it either reaches this True or rethrows the
            ' wrapped error.
            ERRCD削 = True

        Catch ex As Exception
            Throw New Exception("ERRCD削 " & ex.Message, ex)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' リーダーから値を取得
    ''' </summary>
    ''' <param name="myReader">リーダー</param>
    ''' <param name="strName">列名</param>
    ''' <param name="pNum">データ型(数値:True 文字列:False)</param>
    ''' <returns>取得した値(文字列型)</returns>
    ''' <remarks>null回避</remarks>
    Public Function GetValue(myReader As OdbcDataReader, _
                             strName As String, _
                             pNum As Boolean) As String
        GetValue = ""
        Dim pOrd As Integer = 0
        '列名から連番を取得
        pOrd = myReader.GetOrdinal(strName)
        ' A null gives "0" when pNum is True and "" otherwise. Any other value is returned through
        ' ToString, so numbers and dates follow the current culture's formatting.
        If myReader.IsDBNull(pOrd) Then
            '列がnullならデフォルト値を返す
            If pNum Then
                GetValue = "0"
            Else
                GetValue = ""
            End If
        Else
            '値が存在すればStringで返す
            GetValue = myReader.GetValue(pOrd).ToString
        End If
    End Function
End Class
