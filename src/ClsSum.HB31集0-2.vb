Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Odbc

Imports Microsoft.VisualBasic

Partial Public Class ClsSum

    ''' <summary>
    ''' Deletes every HB03011 row whose NENDO equals gﾈﾝﾄﾞ. HB31集3 inserts its header rows without
    ''' checking for existing ones, so without this delete a rerun for the same year would add a
    ''' second set.
    ''' </summary>
    Public Function HB31集0() As Boolean

        ' Callers get either True or an exception. Any failure is rethrown, so the False set here
        ' is never returned.
        HB31集0 = False
        Dim strsql As String

        strsql = "  Delete From HB03011 as tb1 "
        strsql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        Try

            db.ExecuteSql(strsql)

            HB31集0 = True

        Catch ex As Exception
            ' The method name is put before the message and the original exception is kept as the
            ' inner exception, so the caller can tell which step failed.
            Throw New Exception("HB31集0 " & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Does the same delete as HB31集0, but on HB03012, the table that HB31集5 inserts its fixed key
    ''' row into.
    ''' </summary>
    Public Function HB31集0G() As Boolean

        HB31集0G = False
        Dim strsql As String

        strsql = "  Delete From HB03012 as tb1 "
        strsql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        Try

            db.ExecuteSql(strsql)

            HB31集0G = True

        Catch ex As Exception
            Throw New Exception("HB31集0G " & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the work table HENY08WK from HENY08001 for year gﾈﾝﾄﾞ and prefecture
    ''' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. It makes one query pass for each column suffix from 01 to 15. Callers get
    ''' True or an exception.
    ''' </summary>
    Public Function HB31集1() As Boolean

        Dim dataReader As OdbcDataReader = Nothing
        HB31集1 = False

        Dim strSQL As String
        Dim strInsert As String
        Dim strDelete As String

        Dim DIV As String = "71"

        strDelete = "delete from HENY08WK"

        Try
            ' HENY08WK is emptied before the loop. HB31集12 appends to this table without clearing
            ' it, so it must run after this method, or its rows are deleted here.
            db.ExecuteSql(strDelete)

            ' Each pass reads the columns whose names end in the two-digit pass number. For i = 3,
            ' tb1.H100103 is read as tb1_H1001 and H104303 as tb1_H1043. Because the aliases never
            ' change, the insert below is the same for every pass.
            For i As Integer = 1 To 15

                '***計上用
                strSQL = "select "
                strSQL += " tb1.NENDO as tb1_NENDO"
                strSQL += ",tb1.TUKI as tb1_TUKI"
                strSQL += ",tb1.TCD as tb1_TCD"
                strSQL += ",tb1.HCD as tb1_HCD"
                strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
                strSQL += ",tb1.H1001" & i.ToString("d2") & " as tb1_H1001"
                strSQL += ",tb1.H1002" & i.ToString("d2") & " as tb1_H1002"
                strSQL += ",tb1.H1003" & i.ToString("d2") & " as tb1_H1003"
                strSQL += ",tb1.H1004" & i.ToString("d2") & " as tb1_H1004"
                strSQL += ",tb1.H1040" & i.ToString("d2") & " as tb1_H1040"
                strSQL += ",tb1.H1043" & i.ToString("d2") & " as tb1_H1043"
                strSQL += ",tb1.H1047" & i.ToString("d2") & " as tb1_H1047"
                strSQL += " from HENY08001 as tb1"
                ' A row is kept only when three things hold: this pass's H1043 column is nonzero,
                ' HCD lies between 1 and 299, and the 報告マスタ row with the same TCD and HCD has
                ' H_ADD equal to 1. One HENY08001 row can therefore be copied up to 15 times, once
                ' for each nonzero pass.
                strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  " &
                        " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  " &
                        " tb1.H1043" & i.ToString("d2") & "<>0 " &
                        " and  tb1.HCD between 001 and 299 " &
                        " and  " &
                        " (select H_ADD from 報告マスタ where  TCD = tb1.TCD " &
                        " and  HCD = tb1.HCD) " &
                        " = 1"

                dataReader = db.ExecuteSql2(strSQL)

                If dataReader.HasRows Then
                    ' CHKKEY is built from gﾈﾝﾄﾞ formatted with yyyy, then six zeros, TCD as two
                    ' digits, HCD as three digits, and 71. For TCD 7 and HCD 12 it ends in
                    ' 0000000701271. The key does not contain the pass number, so copies of one
                    ' row from different passes share a key and are summed together later.
                    While dataReader.Read()
                        'キー
                        Dim strChkkey As String = gﾈﾝﾄﾞ.ToString("yyyy") & "000000" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & String.Format("{0:000}", dataReader("tb1_HCD")) & "71"
                        strInsert = "insert into HENY08WK("
                        strInsert += "  NENDO"
                        strInsert += " ,TUKI"
                        strInsert += " ,TCD"
                        strInsert += " ,HCD"
                        strInsert += " ,DIV"
                        strInsert += " ,CHKKEY"
                        strInsert += " ,H0001"
                        strInsert += " ,H0002"
                        strInsert += " ,H0003"
                        strInsert += " ,H0004"
                        strInsert += " ,H0040"
                        strInsert += " ,H0042"
                        strInsert += " ,H0043"
                        strInsert += " ,H0044"
                        strInsert += " ,H0047"
                        strInsert += " ,H0048"
                        strInsert += ")"
                        strInsert += " values("
                        ' TUKI is written as null, so the pass a row came from is not recorded on
                        ' it.
                        strInsert += " " & "'" & dataReader("tb1_NENDO") & "'"
                        strInsert += ",null"
                        strInsert += "," & dataReader("tb1_TCD")
                        strInsert += "," & dataReader("tb1_HCD")
                        strInsert += "," & DIV
                        strInsert += ",'" & strChkkey & "'"
                        ' The text columns H0001 to H0004 and H0040 take this pass's H1001, H1002,
                        ' H1003, H1004 and H1040. They are quoted, with any single quote doubled.
                        strInsert += ",'" & dataReader("tb1_H1001").ToString.Replace("'", "''") & "'"
                        strInsert += ",'" & dataReader("tb1_H1002").ToString.Replace("'", "''") & "'"
                        strInsert += ",'" & dataReader("tb1_H1003").ToString.Replace("'", "''") & "'"
                        strInsert += ",'" & dataReader("tb1_H1004").ToString.Replace("'", "''") & "'"
                        strInsert += ",'" & dataReader("tb1_H1040").ToString.Replace("'", "''") & "'"
                        ' H0042, H0043 and H0047 are set to 0. H0044 takes this pass's H1043 and
                        ' H0048 takes H1047. These two are the amounts that HB31集2 and HB31集6
                        ' later add up per key.
                        strInsert += "," & 0
                        strInsert += "," & 0
                        strInsert += "," & dataReader("tb1_H1043")
                        strInsert += "," & 0
                        strInsert += "," & dataReader("tb1_H1047")
                        strInsert += ");"
                        db.ExecuteSql(strInsert)

                    End While
                End If
                ' The reader is disposed at the end of each pass, before the next query replaces
                ' it. The Finally block disposes the last reader again, or the one still open when
                ' an insert throws.
                dataReader.Dispose()

            Next i

            HB31集1 = True

        Catch ex As Exception
            Throw New Exception("HB31集1 " & ex.Message, ex)
        Finally
            If dataReader IsNot Nothing Then dataReader.Dispose()
        End Try

    End Function


    ''' <summary>
    ''' Runs the same query passes as HB31集1, but reads from HENY08001A and does not clear HENY08WK
    ''' first. Its rows are added to the ones HB31集1 wrote, and rows from both tables that share a
    ''' key end up in one group in HB31集2.
    ''' </summary>
    Public Function HB31集12() As Boolean

        Dim dataReader As OdbcDataReader = Nothing
        HB31集12 = False

        Dim strSQL As String
        Dim strInsert As String

        Dim DIV As String = "71"

        Try
            For i As Integer = 1 To 15

                '***計上用
                strSQL = "select "
                strSQL += " tb1.NENDO as tb1_NENDO"
                strSQL += ",tb1.TUKI as tb1_TUKI"
                strSQL += ",tb1.TCD as tb1_TCD"
                strSQL += ",tb1.HCD as tb1_HCD"
                strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
                strSQL += ",tb1.H1001" & i.ToString("d2") & " as tb1_H1001"
                strSQL += ",tb1.H1002" & i.ToString("d2") & " as tb1_H1002"
                strSQL += ",tb1.H1003" & i.ToString("d2") & " as tb1_H1003"
                strSQL += ",tb1.H1004" & i.ToString("d2") & " as tb1_H1004"
                strSQL += ",tb1.H1040" & i.ToString("d2") & " as tb1_H1040"
                strSQL += ",tb1.H1043" & i.ToString("d2") & " as tb1_H1043"
                strSQL += ",tb1.H1047" & i.ToString("d2") & " as tb1_H1047"
                ' Only the source table differs from HB31集1. The filters, the column suffixes and
                ' the aliases are the same.
                strSQL += " from HENY08001A as tb1"
                strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  " &
                        " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  " &
                        " tb1.H1043" & i.ToString("d2") & "<>0 " &
                        " and  tb1.HCD between 001 and 299 " &
                        " and  " &
                        " (select H_ADD from 報告マスタ where  TCD = tb1.TCD " &
                        " and  HCD = tb1.HCD) " &
                        " = 1"

                dataReader = db.ExecuteSql2(strSQL)

                If dataReader.HasRows Then
                    While dataReader.Read()
                        'キー
                        Dim strChkkey As String = gﾈﾝﾄﾞ.ToString("yyyy") & "000000" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & String.Format("{0:000}", dataReader("tb1_HCD")) & "71"
                        ' The row is written exactly as in HB31集1, with DIV 71, TUKI null and the
                        ' same CHKKEY layout, so keys from both source tables match.
                        strInsert = "insert into HENY08WK("
                        strInsert += "  NENDO"
                        strInsert += " ,TUKI"
                        strInsert += " ,TCD"
                        strInsert += " ,HCD"
                        strInsert += " ,DIV"
                        strInsert += " ,CHKKEY"
                        strInsert += " ,H0001"
                        strInsert += " ,H0002"
                        strInsert += " ,H0003"
                        strInsert += " ,H0004"
                        strInsert += " ,H0040"
                        strInsert += " ,H0042"
                        strInsert += " ,H0043"
                        strInsert += " ,H0044"
                        strInsert += " ,H0047"
                        strInsert += " ,H0048"
                        strInsert += ")"
                        strInsert += " values("
                        strInsert += " " & "'" & dataReader("tb1_NENDO") & "'"
                        strInsert += ",null"
                        strInsert += "," & dataReader("tb1_TCD")
                        strInsert += "," & dataReader("tb1_HCD")
                        strInsert += "," & DIV
                        strInsert += ",'" & strChkkey & "'"
                        strInsert += ",'" & dataReader("tb1_H1001").ToString.Replace("'", "''") & "'"
                        strInsert += ",'" & dataReader("tb1_H1002").ToString.Replace("'", "''") & "'"
                        strInsert += ",'" & dataReader("tb1_H1003").ToString.Replace("'", "''") & "'"
                        strInsert += ",'" & dataReader("tb1_H1004").ToString.Replace("'", "''") & "'"
                        strInsert += ",'" & dataReader("tb1_H1040").ToString.Replace("'", "''") & "'"
                        strInsert += "," & 0
                        strInsert += "," & 0
                        strInsert += "," & dataReader("tb1_H1043")
                        strInsert += "," & 0
                        strInsert += "," & dataReader("tb1_H1047")
                        strInsert += ");"
                        db.ExecuteSql(strInsert)

                    End While
                End If
                ' The reader for each pass is disposed here. The Finally block handles the reader
                ' left open if a pass fails.
                dataReader.Dispose()

            Next i

            HB31集12 = True

        Catch ex As Exception
            Throw New Exception("HB31集12 " & ex.Message, ex)
        Finally
            If dataReader IsNot Nothing Then dataReader.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Rebuilds HENY08WK2 from HENY08WK, one row per NENDO, TCD, HCD, DIV, CHKKEY and H0002. Each
    ''' row holds the summed H0044 and H0048. Callers get True or an exception.
    ''' </summary>
    Public Function HB31集2() As Boolean

        Dim dataReader As OdbcDataReader = Nothing
        HB31集2 = False

        Dim strSQL As String
        Dim strInsert As String
        Dim strDelete As String

        ' HENY08WK2 is emptied inside the Try block before the grouped select runs. Without this,
        ' groups from an earlier run would stay and be added again by HB31集4.
        strDelete = "delete from HENY08WK2"

        '***計上用
        strSQL = "select "
        strSQL += " NENDO as tb1_NENDO "
        strSQL += ",TCD   as tb1_TCD "
        strSQL += ",HCD   as tb1_HCD "
        strSQL += ",DIV   as tb1_DIV "
        strSQL += ",CHKKEY   as tb1_CHKKEY "
        strSQL += ",H0002 as tb1_H0002"
        strSQL += ",sum(H0044) as tb1_H0044"
        strSQL += ",sum(H0048) as tb1_H0048"
        strSQL += " from HENY08WK"
        ' Unlike HB31集6, this grouping also includes H0002. Two HENY08WK rows with the same key
        ' and the same H0002, with H0044 of 100 and 30, become one row with 130. If their H0002
        ' values differ, they stay as two rows. HB31集4 joins this H0002 against HB0002.
        strSQL += " group by nendo, tcd, hcd, div, chkkey, H0002;"

        Try

            db.ExecuteSql(strDelete)

            dataReader = db.ExecuteSql2(strSQL)

            If dataReader.HasRows Then
                While dataReader.Read()

                    Dim HNTDV As Decimal = CDec(dataReader("tb1_H0044"))
                    Dim KINDV As Decimal = CDec(dataReader("tb1_H0048"))

                    strInsert = "insert into HENY08WK2("
                    strInsert += "  NENDO"
                    strInsert += " ,TUKI"
                    strInsert += " ,TCD"
                    strInsert += " ,HCD"
                    strInsert += " ,DIV"
                    strInsert += " ,CHKKEY"
                    strInsert += " ,H0001"
                    strInsert += " ,H0002"
                    strInsert += " ,H0003"
                    strInsert += " ,H0004"
                    strInsert += " ,H0040"
                    strInsert += " ,H0041"
                    strInsert += " ,H0042"
                    strInsert += " ,H0043"
                    strInsert += " ,H0044"
                    strInsert += " ,H0045"
                    strInsert += " ,H0047"
                    strInsert += " ,H0048"
                    strInsert += ")"
                    strInsert += " values("
                    ' Only the key columns, H0002 and the two sums carry data. TUKI is null, the
                    ' other text fields are empty strings and the remaining amounts are 0.
                    strInsert += " " & "'" & dataReader("tb1_NENDO") & "'"
                    strInsert += ",null"
                    strInsert += "," & dataReader("tb1_TCD")
                    strInsert += "," & dataReader("tb1_HCD")
                    strInsert += "," & dataReader("tb1_DIV")
                    ' CHKKEY is copied unchanged from HENY08WK, so it keeps the DIV 71 ending
                    ' built in HB31集1 and HB31集12.
                    strInsert += ",'" & dataReader("tb1_CHKKEY") & "'"
                    strInsert += ",''"
                    strInsert += ",'" & dataReader("tb1_H0002").ToString.Replace("'", "''") & "'"
                    strInsert += ",''"
                    strInsert += ",''"
                    strInsert += ",''"
                    strInsert += "," & 0
                    strInsert += "," & 0
                    strInsert += "," & 0
                    strInsert += "," & dataReader("tb1_H0044")
                    strInsert += "," & 0
                    strInsert += "," & 0
                    strInsert += "," & dataReader("tb1_H0048")
                    strInsert += ");"
                    db.ExecuteSql(strInsert)

                End While
            End If

            ' This point is reached only after the delete and every insert have succeeded. A
            ' failure partway leaves the rows already inserted in HENY08WK2.
            HB31集2 = True

        Catch ex As Exception
            Throw New Exception("HB31集2 " & ex.Message, ex)
        Finally
            If dataReader IsNot Nothing Then dataReader.Dispose()
        End Try

    End Function

End Class
