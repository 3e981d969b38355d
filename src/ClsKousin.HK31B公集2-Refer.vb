' Recomputes the aggregate rows (HCD = 999) for year gﾈﾝﾄﾞ and code gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ in three
' tables, and supplies a helper that reads one value. Each aggregating function opens a reader
' over the matching rows and builds one UPDATE per row, keyed on PKSEQ. It runs that UPDATE
' through db.ExecuteSql while the reader is still open. H07B公集2 and H10公集2 derive columns inside
' their own tables from sums or halves. HK31B公集2 copies columns into HENK03B公 through Refer2, so
' it sees the H5303, H5313 and H0082 values those two functions write only if they run first.
' Refer builds a SELECT from a table, a column or expression, and an optional condition, and
' returns the first row's value as a string.
Imports System.Data.Odbc

Partial Public Class ClsKousin
    ''' <summary>
    ''' 23(2)シート第5面数値公表隠ぺい集計    （仮設定）
    ''' </summary>
    ''' <returns>True:正常終了  False:エラー有り</returns>
    '''<<2018/03/30. Add.>>
    Public Function HK31B公集2() As Boolean
        Dim R As OdbcDataReader = Nothing
        Dim Ret As Boolean = False
        Dim SQL As String = ""
        SQL = "select "
        SQL += " tb1.PKSEQ as tb1_PKSEQ"
        SQL += ",tb1.NENDO as tb1_NENDO"
        SQL += ",tb1.TUKI as tb1_TUKI"
        SQL += ",tb1.TCD as tb1_TCD"
        SQL += ",tb1.HCD as tb1_HCD"
        SQL += ",tb1.DIV as tb1_DIV"
        SQL += ",tb1.CHKKEY as tb1_CHKKEY"
        SQL += ",tb1.H0011 as tb1_H0011"
        SQL += ",tb1.H0012 as tb1_H0012"
        SQL += ",tb1.H0021 as tb1_H0021"
        SQL += ",tb1.H0061 as tb1_H0061"
        SQL += ",tb1.H0062 as tb1_H0062"
        SQL += ",tb1.H0071 as tb1_H0071"
        SQL += ",tb1.H0072 as tb1_H0072"
        SQL += ",tb1.H0081 as tb1_H0081"
        SQL += ",tb1.H0082 as tb1_H0082"
        SQL += ",tb1.H0091 as tb1_H0091"
        SQL += ",tb1.H0092 as tb1_H0092"
        SQL += ",tb1.SEL as tb1_SEL"
        SQL += ",tb1.CDATE as tb1_CDATE"
        SQL += " from HENK03B公 as tb1"
        ' Only rows for year gﾈﾝﾄﾞ, code gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and HCD 999 are selected. The year is
        ' quoted as text, while the code is spliced in as a bare number.
        SQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        SQL += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.HCD = 999 "
        Try
            R = db.ExecuteSql2(SQL) '再抽出
            ' With no matching rows nothing is updated, and the function still returns True.
            If R.HasRows = True Then
                Do While R.Read = True
                    SQL = "UPDATE HENK03B公 SET "
                    ' Each SET value is whatever Refer2 returns, spliced in unquoted. It is looked
                    ' up in the source table by this row's NENDO, TCD and HCD. H0011 takes the
                    ' expression H0061+H0065 rather than a single column.
                    SQL += " H0011 =  " & Refer2("HENY01公", "H0061+H0065", "NENDO = '" & R("tb1_NENDO") & "' And TCD = " & R("tb1_TCD") & " And HCD = " & R("tb1_HCD"), "")
                    SQL += ",H0012 =  " & Refer2("HENY01公", "H0081", "NENDO = '" & R("tb1_NENDO") & "' And TCD = " & R("tb1_TCD") & " And HCD = " & R("tb1_HCD"), "")
                    ' H0021 reads H0082 of HENY11公, which H10公集2 computes.
                    SQL += ",H0021 =  " & Refer2("HENY11公", "H0082", "NENDO = '" & R("tb1_NENDO") & "' And TCD = " & R("tb1_TCD") & " And HCD = " & R("tb1_HCD"), "")
                    SQL += ",H0061 =  " & Refer2("HENY01公", "H0064", "NENDO = '" & R("tb1_NENDO") & "' And TCD = " & R("tb1_TCD") & " And HCD = " & R("tb1_HCD"), "")
                    SQL += ",H0062 =  " & Refer2("HENY01公", "H0121", "NENDO = '" & R("tb1_NENDO") & "' And TCD = " & R("tb1_TCD") & " And HCD = " & R("tb1_HCD"), "")
                    ' H0071 and H0072 read H5313 and H5303 of HENY08002公, which H07B公集2 computes
                    ' as sums. Running this before that function copies older totals.
                    SQL += ",H0071 =  " & Refer2("HENY08002公", "H5313", "NENDO = '" & R("tb1_NENDO") & "' And TCD = " & R("tb1_TCD") & " And HCD = " & R("tb1_HCD"), "")
                    SQL += ",H0072 =  " & Refer2("HENY08002公", "H5303", "NENDO = '" & R("tb1_NENDO") & "' And TCD = " & R("tb1_TCD") & " And HCD = " & R("tb1_HCD"), "")
                    SQL += ",H0081 =  " & Refer2("HENY01公", "H0063", "NENDO = '" & R("tb1_NENDO") & "' And TCD = " & R("tb1_TCD") & " And HCD = " & R("tb1_HCD"), "")
                    SQL += ",H0082 =  " & Refer2("HENY01公", "H0141", "NENDO = '" & R("tb1_NENDO") & "' And TCD = " & R("tb1_TCD") & " And HCD = " & R("tb1_HCD"), "")
                    SQL += ",H0091 =  " & Refer2("HENY01公", "H0066", "NENDO = '" & R("tb1_NENDO") & "' And TCD = " & R("tb1_TCD") & " And HCD = " & R("tb1_HCD"), "")
                    SQL += ",H0092 =  " & Refer2("HENY01公", "H0171", "NENDO = '" & R("tb1_NENDO") & "' And TCD = " & R("tb1_TCD") & " And HCD = " & R("tb1_HCD"), "")
                    ' PKSEQ limits each UPDATE to the row just read.
                    SQL += " where PKSEQ = " & R("tb1_PKSEQ") & ";"
                    db.ExecuteSql(SQL)
                Loop
            End If
            ' Ret becomes True only after every row is updated. Any error is rethrown, so a normal
            ' return always gives True.
            Ret = True
        Catch ex As Exception
            ' The message is prefixed with the function name, and the original exception is kept
            ' as the inner one.
            Throw New Exception("HK31B公集2 " + ex.Message(), ex)
        Finally
            ' The reader is disposed on both success and failure.
            If R IsNot Nothing Then R.Dispose()
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' 7(2)シート第1～4面数値公表隠ぺい集計　（仮設定)
    ''' </summary>
    ''' <returns>True:正常終了  False:エラー有り</returns>
    '''<<2018/03/30. Add.>>
    Public Function H07B公集2() As Boolean
        Dim R As OdbcDataReader = Nothing
        Dim Ret As Boolean = False
        Dim SQL As String = ""
        SQL = "select "
        SQL += " tb1.PKSEQ as tb1_PKSEQ"
        SQL += ",tb1.NENDO as tb1_NENDO"
        SQL += ",tb1.TUKI as tb1_TUKI"
        SQL += ",tb1.TCD as tb1_TCD"
        SQL += ",tb1.HCD as tb1_HCD"
        SQL += ",tb1.DIV as tb1_DIV"
        SQL += ",tb1.CHKKEY as tb1_CHKKEY"
        SQL += ",tb1.H5211 as tb1_H5211"
        SQL += ",tb1.H5214 as tb1_H5214"
        SQL += ",tb1.H5241 as tb1_H5241"
        SQL += ",tb1.H5244 as tb1_H5244"
        SQL += ",tb1.H5252 as tb1_H5252"
        SQL += ",tb1.H5272 as tb1_H5272"
        SQL += ",tb1.H5301 as tb1_H5301"
        SQL += ",tb1.H5302 as tb1_H5302"
        SQL += ",tb1.H5303 as tb1_H5303"
        SQL += ",tb1.H5311 as tb1_H5311"
        SQL += ",tb1.H5312 as tb1_H5312"
        SQL += ",tb1.H5313 as tb1_H5313"
        SQL += ",tb1.H5331 as tb1_H5331"
        SQL += ",tb1.SEL as tb1_SEL"
        SQL += ",tb1.CDATE as tb1_CDATE"
        SQL += " from HENY08002公 as tb1"
        SQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        SQL += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.HCD = 999 "
        Try
            R = db.ExecuteSql2(SQL) '再抽出
            If R.HasRows = True Then
                Do While R.Read = True
                    ' CDec throws on a DBNull column, which ends in the wrapped exception. So
                    ' every column read here must hold a number for the row to be updated.
                    Dim H5211 As Decimal = CDec(R("tb1_H5211")),
                        H5241 As Decimal = CDec(R("tb1_H5241")),
                        H5252 As Decimal = CDec(R("tb1_H5252")),
                        H5272 As Decimal = CDec(R("tb1_H5272")),
                        H5301 As Decimal = CDec(R("tb1_H5301")),
                        H5302 As Decimal = CDec(R("tb1_H5302")),
                        H5311 As Decimal = CDec(R("tb1_H5311")),
                        H5312 As Decimal = CDec(R("tb1_H5312"))
                    SQL = "UPDATE HENY08002公 SET "
                    ' Each total is the sum of two stored columns of the same row. For example,
                    ' H5301 = 10 and H5302 = 4 write H5303 = 14, which HK31B公集2 later copies into
                    ' H0072.
                    SQL += " H5214 =  " & (H5211 + H5272)
                    SQL += ",H5244 =  " & (H5241 + H5252)
                    SQL += ",H5303 =  " & (H5301 + H5302)
                    SQL += ",H5313 =  " & (H5311 + H5312)
                    SQL += " where PKSEQ = " & R("tb1_PKSEQ") & ";"
                    db.ExecuteSql(SQL)
                Loop
            End If
            ' Ret turns True only after all rows are written. Failures are rethrown rather than
            ' returned as False.
            Ret = True
        Catch ex As Exception
            Throw New Exception("H07B公集2 " + ex.Message(), ex)
        Finally
            If R IsNot Nothing Then R.Dispose()
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' 12シート第3面数値受託調査公表隠ぺい集計　（仮設定）
    ''' </summary>
    ''' <returns>True:正常終了  False:エラー有り</returns>
    '''<<2018/03/30. Add.>>
    Public Function H10公集2() As Boolean
        Dim R As OdbcDataReader = Nothing
        Dim Ret As Boolean = False
        Dim SQL As String = ""
        SQL = "select "
        SQL += " tb1.PKSEQ as tb1_PKSEQ"
        SQL += ",tb1.NENDO as tb1_NENDO"
        SQL += ",tb1.TUKI as tb1_TUKI"
        SQL += ",tb1.TCD as tb1_TCD"
        SQL += ",tb1.HCD as tb1_HCD"
        SQL += ",tb1.DIV as tb1_DIV"
        SQL += ",tb1.CHKKEY as tb1_CHKKEY"
        SQL += ",tb1.H0081 as tb1_H0081"
        SQL += ",tb1.SEL as tb1_SEL"
        SQL += ",tb1.CDATE as tb1_CDATE"
        SQL += " from HENY11公 as tb1"
        SQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        SQL += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.HCD = 999 "
        Try
            R = db.ExecuteSql2(SQL) '再抽出
            If R.HasRows = True Then
                Do While R.Read = True
                    ' CDec throws if H0081 is DBNull, so such a row aborts the whole run.
                    Dim H0081 As Decimal = CDec(R("tb1_H0081"))
                    SQL = "UPDATE HENY11公 SET "
                    ' H0082 is H0081 halved, passed to cm.Round with 0 digits and
                    ' MidpointRounding.AwayFromZero. For example, H0081 = 7 passes 3.5.
                    SQL += " H0082 =  " & cm.Round(H0081 * 1 / 2, 0, MidpointRounding.AwayFromZero)
                    SQL += " where PKSEQ = " & R("tb1_PKSEQ") & ";"
                    db.ExecuteSql(SQL)
                Loop
            End If
            ' A normal return always gives True, because errors are rethrown with the function
            ' name.
            Ret = True
        Catch ex As Exception
            Throw New Exception("H10公集2 " + ex.Message(), ex)
        Finally
            If R IsNot Nothing Then R.Dispose()
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' 参照関数
    ''' </summary>
    ''' <param name="pTable">参照テーブル名</param>
    ''' <param name="pItem">項目名</param>
    ''' <param name="pCond">条件(Optional)</param>
    ''' <param name="pDsn">CSVのファイル名(Optional)</param>
    ''' <returns>抽出項目の文字列を返却（数値であれば0が返る)。エラーの場合は""とする。</returns>
    Public Function Refer(ByVal pTable As String, pItem As String, Optional pCond As String = "", Optional pDsn As String = "") As String
        ' The result starts as "" and is replaced only when the query runs.
        Refer = ""
        Dim WithItem As Boolean = False
        Dim R As OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim myDt As New DataTable
        Dim flg As Boolean = False
        ' Any of + - * / marks pItem as an expression. It is aliased as item so the value can be
        ' read by that name, and it is treated as numeric without a schema check. A column name
        ' containing "-" would also take this path.
        If pItem.IndexOf("+") >= 0 Or pItem.IndexOf("-") >= 0 Or pItem.IndexOf("*") >= 0 Or pItem.IndexOf("/") >= 0 Then
            WithItem = True
            flg = True
            pItem += " as item"
        End If
        ' An example is "SELECT H0061+H0065 as item FROM HENY01公 Where NENDO = '…' And TCD = … And
        ' HCD = …;". The condition part is left out when pCond is empty.
        SQL = "SELECT " & pItem & " FROM " & pTable
        If pCond <> "" Then
            SQL += " Where " & pCond
        End If
        SQL += ";"
        Try
            If WithItem = False Then
                ' For a plain column, the table's schema rows are scanned for the lowercased
                ' column name. Text, date and time types set flg False, and any other type sets it
                ' True. A name that is not found leaves flg False, so the column counts as text.
                myDt = db.GetSchema(pTable.ToLower) 'スキーマ抽出
                For i As Integer = 0 To myDt.Rows.Count - 1 Step 1
                    If myDt.Rows(i).Item("COLUMN_NAME").ToString = pItem.ToLower Then
                        Dim tpe As String = CStr(myDt.Rows(i).Item("TYPE_NAME"))
                        If tpe.IndexOf("varchar", StringComparison.OrdinalIgnoreCase) >= 0 Or
                             tpe.IndexOf("char", StringComparison.OrdinalIgnoreCase) >= 0 Or
                             tpe.IndexOf("date", StringComparison.OrdinalIgnoreCase) >= 0 Or
                             tpe.IndexOf("time", StringComparison.OrdinalIgnoreCase) >= 0 Or
                             tpe.IndexOf("timestamp", StringComparison.OrdinalIgnoreCase) >= 0 Then
                            flg = False
                            Exit For
                        Else
                            flg = True
                            Exit For
                        End If
                    End If
                Next
            End If
            ' Only the first row of the result is read, even if the condition matches several.
            R = db.ExecuteSql2(SQL)
            If R.HasRows = True Then
                R.Read()
                If WithItem = True Then
                    ' flg is passed so the read value is handled as numeric or text, matching the
                    ' schema check above.
                    Refer = GetValue(R, "item", flg)
                Else
                    Refer = GetValue(R, pItem, flg)
                End If
            Else
                ' With no row, a numeric item gives "0" and a text item gives "". For example, a
                ' numeric H0081 with no matching row returns "0".
                If flg = True Then
                    Refer = "0"
                Else
                    Refer = ""
                End If
            End If
            R.Dispose()
        Catch ex As Exception
            ' Errors are rethrown with a "Refer " prefix instead of being returned as a value.
            Throw New Exception("Refer " + ex.Message(), ex)
        Finally
            If R IsNot Nothing Then R.Dispose()
        End Try
    End Function

End Class
