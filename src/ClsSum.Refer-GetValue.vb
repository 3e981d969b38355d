#Region "インポート"
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web.ModelBinding
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Odbc
#End Region

Partial Public Class ClsSum

    ''' <summary>
    ''' テーブルから項目の値を一件参照し、文字列で返します。
    ''' </summary>
    ''' <param name="pTable">参照するテーブル名</param>
    ''' <param name="pItem">取得項目</param>
    ''' <param name="pCond">参照条件(省略可)</param>
    ''' <param name="pDsn"></param>
    ''' <returns>取得した値の文字列</returns>
    ''' <remarks></remarks>
    Public Function Refer(ByVal pTable As String, ByVal pItem As String,
                                Optional ByVal pCond As String = "", Optional ByVal pDsn As String = "") As String
        Dim RefData As String = ""
        Dim flgSum As Boolean = False   '計算項目フラグ
        Dim pOdRd As System.Data.Odbc.OdbcDataReader = Nothing  'OdbcDataReaderクラスの宣言
        Dim strSQL As String = ""
        Dim dt As New DataTable
        Dim FLG_NUMRIC As Boolean = False   'NUMリック項目フラグ
        Dim strField_TYPE As String


        ' Any of +, -, * or / in pItem marks it as an expression, so a column name with a hyphen
        ' also takes this path. The expression gets the alias item, e.g. "H0081+H0082" becomes
        ' "H0081+H0082 as item". Expressions are always treated as numeric.
        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or pItem.IndexOf("*") >= 0 Or pItem.IndexOf("/") >= 0 Then
            flgSum = True
            FLG_NUMRIC = True
            'リターン項目に　"　AS　item　"付加
            pItem = pItem & " as item"
        End If

        ' The statement is SELECT pItem FROM pTable, plus " Where " and pCond only when pCond is
        ' not empty, ending in a semicolon. For example, Refer("保険者マスタ", "ADD1", "TCD = 13 And HCD
        ' = 000") builds "SELECT ADD1 FROM 保険者マスタ Where TCD = 13 And HCD = 000;".
        strSQL = "SELECT " & pItem & " FROM " & pTable          '　ＳＱＬ文編集
        If pCond <> "" Then
            strSQL = strSQL & " Where " & pCond
        End If
        strSQL = strSQL & ";"

        Try
            '項目の型を求める
            If flgSum = False Then

                ' For a plain column, the table's column definitions are read under the lowercased
                ' table name to decide whether a null or missing value comes back as "0" or "".
                dt = db.GetSchema(pTable.ToLower)        'テーブル項目定義クーロン情報を取得

                For i As Integer = 0 To dt.Rows.Count - 1

                    ' The match compares COLUMN_NAME with the lowercased pItem using ordinary
                    ' case-sensitive string equality. If no schema row matches, FLG_NUMRIC stays
                    ' False and the value is handled as text.
                    If dt.Rows(i).Item("COLUMN_NAME").ToString = pItem.ToLower Then
                        strField_TYPE = CType(dt.Rows(i).Item("TYPE_NAME"), String)

                        ' A type name containing char, date or time counts as text; varchar and
                        ' timestamp already contain char and time. Every other type counts as
                        ' numeric.
                        If strField_TYPE.IndexOf("varchar", StringComparison.OrdinalIgnoreCase) >= 0 _
                            Or strField_TYPE.IndexOf("char", StringComparison.OrdinalIgnoreCase) >= 0 _
                            Or strField_TYPE.IndexOf("date", StringComparison.OrdinalIgnoreCase) >= 0 _
                            Or strField_TYPE.IndexOf("time", StringComparison.OrdinalIgnoreCase) >= 0 _
                            Or strField_TYPE.IndexOf("timestamp", StringComparison.OrdinalIgnoreCase) >= 0 Then
                            FLG_NUMRIC = False
                        Else
                            FLG_NUMRIC = True
                        End If

                        Exit For

                    End If
                Next

            End If


            ' The query runs only after the type check. Only the first returned row is read, even
            ' if the condition matches several.
            pOdRd = db.ExecuteSql2(strSQL)              'SELECTの実行

            If pOdRd.HasRows Then
                pOdRd.Read()            'リード処理

                If flgSum Then
                    RefData = GetValue(pOdRd, "item", FLG_NUMRIC)

                Else
                    RefData = GetValue(pOdRd, pItem, FLG_NUMRIC)

                End If

            Else
                ' With no matching row, numeric and expression items give "0" and text items give
                ' "". These are the same values GetValue returns for a null field.
                If FLG_NUMRIC Then
                    RefData = "0"
                Else
                    RefData = ""
                End If
            End If
            pOdRd.Dispose()    'リソースの解放

            Return RefData
        Catch ex As Exception
            If pOdRd IsNot Nothing Then pOdRd.Dispose()    'リソースの解放
            ' The reader is disposed before rethrowing, and the message is prefixed with "Refer "
            ' so the failing helper can be seen from the caller. The original exception is kept as
            ' the inner one.
            Throw New Exception("Refer " & ex.Message, ex)    'エラーが発生したら呼び出し元に
        End Try

    End Function

    '/// <summary>
    '/// 参照文字列を生成する。　ただし、データは戻り値とする
    '/// </summary>
    '/// <param name="pTable">参照するテーブル名</param>
    '/// <param name="pItem">取得項目</param>
    '/// <param name="pCond">参照条件(省略可),(Key1=data and key2=data)　※条件はSQL文で記述できる</param>
    '/// <param name="pDsn"></param>
    Public Function Refer2(ByVal pTable As String, ByVal pItem As String,
                                Optional ByVal pCond As String = "", Optional ByVal pDsn As String = "") As Decimal
        ' Assigning False to the Decimal result stores 0, and that 0 is what comes back when no
        ' row matches.
        Refer2 = False
        Dim pOdRd As System.Data.Odbc.OdbcDataReader = Nothing  'OdbcDataReaderクラスの宣言
        Dim strSQL As String = ""
        Dim dt As New DataTable

        ' Expressions get the alias item as in Refer, but here the value is read by position, so
        ' the alias does not affect the result.
        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or pItem.IndexOf("*") >= 0 Or pItem.IndexOf("/") >= 0 Then
            'リターン項目に　"　AS　item　"付加
            pItem = pItem & " as item"
        End If

        strSQL = "SELECT " & pItem & " FROM " & pTable          '　ＳＱＬ文編集
        If pCond <> "" Then
            strSQL = strSQL & " Where " & pCond
        End If
        strSQL = strSQL & ";"

        Try
            pOdRd = db.ExecuteSql2(strSQL)              'SELECTの実行
            If pOdRd.HasRows Then
                pOdRd.Read()            'リード処理
                ' The first column of the first row is converted to Decimal on assignment, so the
                ' selected value must be numeric and not null; otherwise the conversion throws and
                ' the error is rethrown with "Refer2 ".
                Refer2 = pOdRd.Item(0)
            End If
            pOdRd.Dispose()                'リソースの解放

            Return Refer2
        Catch ex As Exception
            If pOdRd IsNot Nothing Then pOdRd.Dispose()    'リソースの解放
            Throw New Exception("Refer2 " & ex.Message, ex)    'エラーが発生したら呼び出し元に
        End Try

    End Function
    ''' <summary>
    ''' v2 データの存在チェックを行います
    ''' </summary>
    ''' <param name="pKbn">1:無いはエラーとする
    '''                    2:有ればエラーとする</param>
    ''' <param name="pData">対象データ(1,2,300,5)</param>
    ''' <param name="pTable">テーブル名</param>
    ''' <param name="pItem">項目名(item_cd)</param>
    ''' <param name="pCond">その他条件 (データがtrueならfalse</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Exist(ByVal pKbn As Integer, ByVal pData As String,
                                 ByVal pTable As String, ByVal pItem As String, Optional ByVal pCond As String = "") As Boolean
        ' The result depends on pKbn. With 1, True means a row matched; with any other value, True
        ' means no row matched. For example, pKbn 2 with a code already in the table returns
        ' False.
        Exist = False
        Dim strSOL As String = ""
        ' The string is wrapped in single quotes with embedded quotes doubled, e.g. ab'c becomes
        ' 'ab''c'. pCond is joined with AND, not Where.
        strSOL = "SELECT " & pItem & " FROM " & pTable & " Where " & pItem & " = " & "'" & Replace(pData, "'", "''") & "'"   '　ＳＱＬ文編集
        If pCond <> "" Then
            strSOL = strSOL & " AND " & pCond
        End If
        strSOL = strSOL & ";"

        Dim pOdRd As System.Data.Odbc.OdbcDataReader
        Try
            pOdRd = db.ExecuteSql2(strSOL)

            'レコードなし
            If pOdRd.HasRows Then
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

            pOdRd.Dispose()
        Catch ex As Exception
            Throw New Exception("Exist " & ex.Message, ex)    'エラーが発生したら呼び出し元に
        End Try


    End Function

    Public Function Exist(ByVal pKbn As Integer, ByVal pData As Long,
                             ByVal pTable As String, ByVal pItem As String, Optional ByVal pCond As String = "") As Boolean
        Exist = False
        Dim strSOL As String = ""
        ' The Long value is placed unquoted, e.g. pData 300 gives "Where item_cd = 300". The pKbn
        ' rule is the same as in the string overload.
        strSOL = "SELECT " & pItem & " FROM " & pTable & " Where " & pItem & " = " & pData   '　ＳＱＬ文編集
        If pCond <> "" Then
            strSOL = strSOL & " AND " & pCond
        End If
        strSOL = strSOL & ";"

        Dim pOdRd As System.Data.Odbc.OdbcDataReader
        Try
            pOdRd = db.ExecuteSql2(strSOL)

            'レコードなし
            If pOdRd.HasRows Then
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
            pOdRd.Dispose()        'リソースの解放
        Catch ex As Exception
            Throw New Exception("Exist " & ex.Message, ex)    'エラーが発生したら呼び出し元に
        End Try

    End Function
    Public Function Exist(ByVal pKbn As Integer, ByVal pData As Decimal,
                             ByVal pTable As String, ByVal pItem As String, Optional ByVal pCond As String = "") As Boolean
        Exist = False
        Dim strSOL As String = ""
        ' The Decimal is concatenated unquoted as in the Long overload, so the column is compared
        ' as a number.
        strSOL = "SELECT " & pItem & " FROM " & pTable & " Where " & pItem & " = " & pData   '　ＳＱＬ文編集
        If pCond <> "" Then
            strSOL = strSOL & " AND " & pCond
        End If
        strSOL = strSOL & ";"

        Dim pOdRd As System.Data.Odbc.OdbcDataReader
        Try
            pOdRd = db.ExecuteSql2(strSOL)

            'レコードなし
            If pOdRd.HasRows Then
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
            pOdRd.Dispose()        'リソースの解放
        Catch ex As Exception
            Throw New Exception("Exist " & ex.Message, ex)    'エラーが発生したら呼び出し元に
        End Try

    End Function

    ''' <summary>
    ''' 西暦から和暦を求める
    ''' </summary>
    ''' <param name="pDate">西暦日付</param>
    Public Function GetWareki(pDate As String) As String
        ' An empty string is returned when no GENGO row has SDATE ≤ pDate ≤ EDATE.
        GetWareki = ""
        Dim GENGO As String
        Dim SDATE As String
        Dim pOdRd As System.Data.Odbc.OdbcDataReader = Nothing  'OdbcDataReaderクラスの宣言
        Dim strSQL As String = ""

        strSQL = "SELECT * FROM GENGO Where SDATE <= '" & Replace(pDate, "'", "''") & "' AND EDATE >= '" & Replace(pDate, "'", "''") & "';"          '　ＳＱＬ文編集

        Try
            pOdRd = db.ExecuteSql2(strSQL)              'SELECTの実行
            If pOdRd.HasRows Then
                pOdRd.Read()            'リード処理

                '宣言項目の設定
                GENGO = pOdRd.Item("GENGO")
                SDATE = pOdRd.Item("SDATE")
                SDATE = SDATE.Substring(0, 4)
                ' The era year is the year of pDate minus the year of SDATE, plus 1. For example,
                ' pDate "2020/05/01" with SDATE "2019/05/01" gives 2020 − 2019 + 1 = 2, and the
                ' result is GENGO, a space and 2.
                SDATE = (Int32.Parse(pDate.Substring(0, 4)) - Int32.Parse(SDATE) + 1)
                GetWareki = GENGO & " " & SDATE         '文字を連結する
            End If
            pOdRd.Dispose()                'リソースの解放
        Catch ex As Exception
            If pOdRd IsNot Nothing Then pOdRd.Dispose()    'リソースの解放
            Throw New Exception("GetWareki " & ex.Message, ex)    'エラーが発生したら呼び出し元に
        Finally

        End Try

    End Function
    ''' <summary>
    ''' 和暦から西暦を求める
    ''' </summary>
    ''' <param name="pDate">和暦年2桁+月日</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetSeireki(pDate As String) As String

        ' An empty string is returned when no GENGO2 row covers pDate, compared as text in the
        ' same way as GetWareki.
        GetSeireki = ""
        Dim ADDNEN As String
        Dim SDATE As String
        Dim pOdRd As System.Data.Odbc.OdbcDataReader = Nothing  'OdbcDataReaderクラスの宣言
        Dim strSQL As String = ""

        strSQL = "SELECT * FROM GENGO2 Where SDATE <= '" & Replace(pDate, "'", "''") & "' AND EDATE >= '" & Replace(pDate, "'", "''") & "';"          '　ＳＱＬ文編集

        Try
            pOdRd = db.ExecuteSql2(strSQL)              'SELECTの実行
            If pOdRd.HasRows Then
                pOdRd.Read()            'リード処理

                '宣言項目の設定
                ADDNEN = pOdRd.Item("ADDNEN")
                ' The Western year is the two-digit era year plus ADDNEN. For example, "020501"
                ' with ADDNEN 2018 gives 2 + 2018 = 2020, and appending the rest of pDate gives
                ' "20200501".
                SDATE = Int32.Parse(pDate.Substring(0, 2)) + Int32.Parse(ADDNEN)


                GetSeireki = SDATE & pDate.Substring(2)         '文字を連結する
            End If
            pOdRd.Dispose()                'リソースの解放

        Catch ex As Exception
            If pOdRd IsNot Nothing Then pOdRd.Dispose()    'リソースの解放
            Throw New Exception("GetSeireki " & ex.Message, ex)    'エラーが発生したら呼び出し元に
        Finally

        End Try

    End Function

    ''' <summary>
    ''' GNERRテーブルからERRCDが空のレコードを削除します。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ERRCD削() As Boolean
        ' True is returned only after the delete succeeds; a failure is rethrown with "ERRCD削 ",
        ' so callers never see False.
        ERRCD削 = False
        Dim strSQL As String
        strSQL = "  Delete From GNERR as tb1 "
        ' Only rows whose ERRCD equals the empty string are deleted. Rows with a null ERRCD do not
        ' match = '' in SQL and are kept.
        strSQL = strSQL & " where tb1.ERRCD = '' "

        Try
            db.ExecuteSql(strSQL)      'SQL文の実行
            ERRCD削 = True
        Catch ex As Exception
            Throw New Exception("ERRCD削 " & ex.Message, ex)    'エラーが発生したら呼び出し元に

        Finally
        End Try

    End Function
    ''' <summary>
    ''' DB項目データをStringに戻します。
    ''' </summary>
    ''' <param name="myReader">getしたいレコード</param>
    ''' <returns>DB項目データのString</returns>
    ''' <remarks></remarks>
    Public Function GetValue(ByVal myReader As System.Data.Odbc.OdbcDataReader, ByVal strName As String, ByVal pNum As Boolean) As String
        GetValue = ""           '初期化
        Dim intFieldNo As Integer       '項目位置バッファ

        '項目名から位置を求める
        intFieldNo = myReader.GetOrdinal(strName)

        '値がブランク時、Num項目に”０”で返す
        If myReader.IsDBNull(intFieldNo) Then       'ブランクデータマッチ
            ' A null field becomes "0" when pNum is True and "" otherwise. This lets callers
            ' concatenate numeric results into SQL without empty values.
            If pNum Then
                GetValue = "0"
            Else
                GetValue = ""
            End If
        Else
            ' Non-null values are returned through ToString, so dates and decimals are formatted
            ' by the current culture.
            GetValue = myReader.GetValue(intFieldNo).ToString
        End If

    End Function

End Class
