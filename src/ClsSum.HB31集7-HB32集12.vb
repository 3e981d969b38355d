Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Microsoft.Reporting.WebForms

Partial Public Class ClsSum

#Region "合計 HB31"
    '割増／外国、持込
    Public Function HB31集7() As Boolean

        ' The outer reader walks the joined rows while reader2 re-reads one HB03012 row per pass;
        ' both readers are disposed in Finally.
        Dim reader As OdbcDataReader = Nothing
        Dim reader2 As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim sql As String

        ' 既存データを再集計
        sql = "select "
        ' Each HB03012 row is joined to the HENY08WK2 totals that HB32集2 writes, matched on NENDO
        ' and TCD, so this method only has data to add after HB32集2 has run.
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & ",tb2.HCD as tb2_HCD"
        sql = sql & ",tb2.H0044 as tb2_H0044"
        sql = sql & ",tb2.H0048 as tb2_H0048"
        sql = sql & " from HB03012 as tb1"
        sql = sql & " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD"
        ' Only the current year and prefecture are read, HENY08WK2 rows with HCD from 1 to 299,
        ' and HB03012 rows with DIV01 = 0.
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.NENDO = tb2.NENDO  and  tb1.TCD = tb2.TCD  and  tb2.HCD between 001 and 299  and  tb1.DIV01 = 0"

        Try
            reader = db.ExecuteSql2(sql)
            If reader.HasRows Then
                While reader.Read()

                    sql = "select "
                    sql = sql & " tb1.NENDO as tb1_NENDO"
                    sql = sql & ",tb1.TCD as tb1_TCD"
                    sql = sql & ",tb1.HB011101 as tb1_HB011101"
                    sql = sql & ",tb1.HB011102 as tb1_HB011102"
                    sql = sql & ",tb1.HB011103 as tb1_HB011103"
                    sql = sql & ",tb1.HB011201 as tb1_HB011201"
                    sql = sql & ",tb1.HB011202 as tb1_HB011202"
                    sql = sql & ",tb1.HB011203 as tb1_HB011203"
                    sql = sql & ",tb1.HB011301 as tb1_HB011301"
                    sql = sql & ",tb1.HB011302 as tb1_HB011302"
                    sql = sql & ",tb1.HB011303 as tb1_HB011303"
                    sql = sql & ",tb1.HB011401 as tb1_HB011401"
                    sql = sql & ",tb1.HB011402 as tb1_HB011402"
                    sql = sql & ",tb1.HB011403 as tb1_HB011403"
                    sql = sql & " from HB03012 as tb1"
                    ' The row is fetched again by PKSEQ on every pass. When several HENY08WK2 rows
                    ' join the same HB03012 row, each pass then starts from the values the
                    ' previous UPDATE wrote.
                    sql += " where PKSEQ = " & reader("tb1_PKSEQ") & ";"

                    reader2 = db.ExecuteSql2(sql)
                    reader2.Read()

                    ' The HCD range test repeats the WHERE filter, so for every returned row the
                    ' first branch is taken. The count in HB011101 then grows by one per joined
                    ' total, for example from 2 to 3.
                    Dim p51 As Decimal = If(reader("tb2_HCD") >= 1 And reader("tb2_HCD") <= 299, reader2("tb1_HB011101") + 1, reader2("tb1_HB011101"))
                    Dim p1 As Decimal = If(reader("tb2_HCD") >= 1 And reader("tb2_HCD") <= 299, reader2("tb1_HB011201") + reader("tb2_H0044"), reader2("tb1_HB011201"))
                    Dim p2 As Decimal = If(reader("tb2_HCD") >= 1 And reader("tb2_HCD") <= 299, reader2("tb1_HB011301") + reader("tb2_H0048"), reader2("tb1_HB011301"))
                    ' p3 adds the difference of the two totals. For example, 200, 80 and 120 in
                    ' HB011201, HB011301 and HB011401, with H0044 = 50 and H0048 = 20, give 250,
                    ' 100 and 150. That keeps p3 equal to p1 minus p2 whenever it started that
                    ' way.
                    Dim p3 As Decimal = If(reader("tb2_HCD") >= 1 And reader("tb2_HCD") <= 299, reader2("tb1_HB011401") + (reader("tb2_H0044") - reader("tb2_H0048")), reader2("tb1_HB011401"))
                    ' In each group the new value goes into both its 01 and 03 columns, and its 02
                    ' column is reset to 0.
                    sql = "UPDATE HB03012 SET "
                    sql = sql & " HB011101 =  " & p51
                    sql = sql & ",HB011102 =  0"
                    sql = sql & ",HB011103 =  " & p51
                    sql = sql & ",HB011201 =  " & p1
                    sql = sql & ",HB011202 =  0"
                    sql = sql & ",HB011203 =  " & p1
                    sql = sql & ",HB011301 =  " & p2
                    sql = sql & ",HB011302 =  0"
                    sql = sql & ",HB011303 =  " & p2
                    sql = sql & ",HB011401 =  " & p3
                    sql = sql & ",HB011402 =  0"
                    sql = sql & ",HB011403 =  " & p3

                    sql += " where PKSEQ = " & reader("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sql)
                    ' The inner reader is released before the next outer row reassigns it. The
                    ' Finally block disposes it again, which a second Dispose call tolerates.
                    reader2.Dispose()

                End While
            End If


            '戻り値
            ret = True

        Catch ex As Exception
            ' The method name is added to the message and the original exception becomes the inner
            ' exception.
            Throw New Exception("HB31集7 " & ex.Message, ex)

        Finally
            If reader2 IsNot Nothing Then reader2.Dispose()
            If reader IsNot Nothing Then reader.Dispose()
        End Try


        ' Because failures are rethrown, callers only ever receive True.
        Return ret
    End Function
#End Region

#Region "合計 HB32"
    Public Function HB32集0() As Boolean

        ' 削除処理
        Dim ret As Boolean = False
        Dim sql As String
        sql = "  Delete From HB03021 as tb1 "
        ' The filter is on year only, so rows for every prefecture in that year are deleted.
        ' Running this before HB32集3 means its header rows are rebuilt rather than inserted twice.
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        Try
            db.ExecuteSql(sql)
            ret = True

        Catch ex As Exception
            Throw New Exception("HB32集0 " & ex.Message, ex)

        End Try

        Return ret
    End Function

    '割増／外国、持込
    Public Function HB32集0G() As Boolean

        ' 削除処理
        Dim ret As Boolean = False
        Dim sql As String
        sql = "  Delete From HB03022 as tb1 "
        ' HB03022 is cleared for the whole year, so the total row HB32集5 inserts is not duplicated
        ' on a rerun.
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        Try
            db.ExecuteSql(sql)
            ret = True

        Catch ex As Exception
            Throw New Exception("HB32集0G " & ex.Message, ex)

        End Try

        Return ret
    End Function

    Public Function HB32集1() As Boolean

        ' 既存データを再集計
        Dim reader As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim sql As String

        ' The value 71 is written to DIV. The same two digits are also typed separately at the end
        ' of the CHKKEY built below.
        Dim div As String = "71"
        ' With no WHERE clause, every year and prefecture is removed from HENY08WK. HB32集12 does
        ' not clear the table, so this method must run before it, and both must run before HB32集2
        ' groups the table.
        sql = "delete from HENY08WK"
        Try
            db.ExecuteSql(sql)

            ' i selects one of 15 column sets by a two-digit suffix. For example, i = 3 reads
            ' H200103 and H204303. Each set is aliased to the same names, so one insert serves all
            ' passes. A source row with nonzero H2043 in several sets yields several HENY08WK
            ' rows.
            For i As Integer = 1 To 15

                sql = "select "
                sql = sql & " tb1.NENDO as tb1_NENDO"
                sql = sql & ",tb1.TUKI as tb1_TUKI"
                sql = sql & ",tb1.TCD as tb1_TCD"
                sql = sql & ",tb1.HCD as tb1_HCD"
                sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
                sql = sql & ",tb1.H2001" & i.ToString("d2") & " as tb1_H2001"
                sql = sql & ",tb1.H2002" & i.ToString("d2") & " as tb1_H2002"
                sql = sql & ",tb1.H2003" & i.ToString("d2") & " as tb1_H2003"
                sql = sql & ",tb1.H2004" & i.ToString("d2") & " as tb1_H2004"
                sql = sql & ",tb1.H2040" & i.ToString("d2") & " as tb1_H2040"
                sql = sql & ",tb1.H2043" & i.ToString("d2") & " as tb1_H2043"
                sql = sql & ",tb1.H2047" & i.ToString("d2") & " as tb1_H2047"
                sql = sql & " from HENY08003 as tb1"
                ' A row is kept only when its H2043 column for this set is nonzero, its HCD is 1
                ' to 299, and 報告マスタ has H_ADD = 1 for its TCD and HCD. With no matching master row
                ' the subquery yields NULL, the comparison is not true, and the row is skipped.
                sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and " &
                    "  tb1.H2043" & i.ToString("d2") & "<>0  and  tb1.HCD between 001 and 299  and  " &
                    " (select H_ADD from 報告マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1"


                reader = db.ExecuteSql2(sql)

                If reader.HasRows Then

                    While reader.Read()

                        ' The key is the year, six zeros, a two-digit TCD, a three-digit HCD and
                        ' 71. For example, year 2023, TCD 13 and HCD 45 give "20230000001304571".
                        Dim t As String = gﾈﾝﾄﾞ.ToString("yyyy") & "000000" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & String.Format("{0:000}", reader("tb1_HCD")) & "71"
                        sql = "insert into HENY08WK("
                        sql = sql & "  NENDO"
                        sql = sql & " ,TUKI"
                        sql = sql & " ,TCD"
                        sql = sql & " ,HCD"
                        sql = sql & " ,DIV"
                        sql = sql & " ,CHKKEY"
                        sql = sql & " ,H0001"
                        sql = sql & " ,H0002"
                        sql = sql & " ,H0003"
                        sql = sql & " ,H0004"
                        sql = sql & " ,H0040"
                        sql = sql & " ,H0042"
                        sql = sql & " ,H0043"
                        sql = sql & " ,H0044"
                        sql = sql & " ,H0047"
                        sql = sql & " ,H0048"
                        sql = sql & ")"
                        sql = sql & " values("
                        sql = sql & " '" & reader("tb1_NENDO") & "'"
                        ' TUKI stays null.
                        sql = sql & ",null"
                        sql = sql & "," & reader("tb1_TCD")
                        sql = sql & "," & reader("tb1_HCD")
                        sql = sql & "," & div
                        sql = sql & ",'" & t & "'"
                        ' Text columns are quoted with apostrophes doubled. TCD, HCD, H2043 and
                        ' H2047 are written unquoted.
                        sql = sql & ",'" & reader("tb1_H2001").ToString.Replace("'", "''") & "'"
                        sql = sql & ",'" & reader("tb1_H2002").ToString.Replace("'", "''") & "'"
                        sql = sql & ",'" & reader("tb1_H2003").ToString.Replace("'", "''") & "'"
                        sql = sql & ",'" & reader("tb1_H2004").ToString.Replace("'", "''") & "'"
                        sql = sql & ",'" & reader("tb1_H2040").ToString.Replace("'", "''") & "'"
                        ' H0042, H0043 and H0047 are set to 0, H2043 goes to H0044, and H2047 goes
                        ' to H0048. These are the two columns that HB32集2 sums.
                        sql = sql & "," & 0
                        sql = sql & "," & 0
                        sql = sql & "," & reader("tb1_H2043")
                        sql = sql & "," & 0
                        sql = sql & "," & reader("tb1_H2047")
                        sql = sql & ");"
                        db.ExecuteSql(sql)

                    End While
                End If

                ' Each pass disposes its reader before the next query replaces it, and Finally
                ' covers a pass that throws.
                reader.Dispose()
            Next

            '戻り値
            ret = True

        Catch ex As Exception
            Throw New Exception("HB32集1 " & ex.Message, ex)

        Finally
            If reader IsNot Nothing Then reader.Dispose()
        End Try


        Return ret
    End Function

    '割増／外国、持込
    Public Function HB32集12() As Boolean

        ' 既存データを再集計
        Dim reader As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim sql As String

        Dim div As String = "71"
        ' This method repeats HB32集1 against HENY08003A, but without clearing HENY08WK, so its
        ' rows are appended to those HB32集1 wrote.
        Try
            For i As Integer = 1 To 15

                sql = "select "
                sql = sql & " tb1.NENDO as tb1_NENDO"
                sql = sql & ",tb1.TUKI as tb1_TUKI"
                sql = sql & ",tb1.TCD as tb1_TCD"
                sql = sql & ",tb1.HCD as tb1_HCD"
                sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
                sql = sql & ",tb1.H2001" & i.ToString("d2") & " as tb1_H2001"
                sql = sql & ",tb1.H2002" & i.ToString("d2") & " as tb1_H2002"
                sql = sql & ",tb1.H2003" & i.ToString("d2") & " as tb1_H2003"
                sql = sql & ",tb1.H2004" & i.ToString("d2") & " as tb1_H2004"
                sql = sql & ",tb1.H2040" & i.ToString("d2") & " as tb1_H2040"
                sql = sql & ",tb1.H2043" & i.ToString("d2") & " as tb1_H2043"
                sql = sql & ",tb1.H2047" & i.ToString("d2") & " as tb1_H2047"
                ' The source table differs from HB32集1's, while the filters, key and column
                ' mapping stay the same.
                sql = sql & " from HENY08003A as tb1"
                sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and " &
                    "  tb1.H2043" & i.ToString("d2") & "<>0  and  tb1.HCD between 001 and 299  and  " &
                    " (select H_ADD from 報告マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1"


                reader = db.ExecuteSql2(sql)
                If reader.HasRows Then

                    While reader.Read()

                        ' The key is built exactly as in HB32集1. A row from either source with the
                        ' same year, TCD, HCD and H0002 therefore falls into one HB32集2 group and
                        ' is summed with the rest.
                        Dim t As String = gﾈﾝﾄﾞ.ToString("yyyy") & "000000" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & String.Format("{0:000}", reader("tb1_HCD")) & "71"
                        sql = "insert into HENY08WK("
                        sql = sql & "  NENDO"
                        sql = sql & " ,TUKI"
                        sql = sql & " ,TCD"
                        sql = sql & " ,HCD"
                        sql = sql & " ,DIV"
                        sql = sql & " ,CHKKEY"
                        sql = sql & " ,H0001"
                        sql = sql & " ,H0002"
                        sql = sql & " ,H0003"
                        sql = sql & " ,H0004"
                        sql = sql & " ,H0040"
                        sql = sql & " ,H0042"
                        sql = sql & " ,H0043"
                        sql = sql & " ,H0044"
                        sql = sql & " ,H0047"
                        sql = sql & " ,H0048"
                        sql = sql & ")"
                        sql = sql & " values("
                        sql = sql & " '" & reader("tb1_NENDO") & "'"
                        sql = sql & ",null"
                        sql = sql & "," & reader("tb1_TCD")
                        sql = sql & "," & reader("tb1_HCD")
                        sql = sql & "," & div
                        sql = sql & ",'" & t & "'"
                        sql = sql & ",'" & reader("tb1_H2001").ToString.Replace("'", "''") & "'"
                        sql = sql & ",'" & reader("tb1_H2002").ToString.Replace("'", "''") & "'"
                        sql = sql & ",'" & reader("tb1_H2003").ToString.Replace("'", "''") & "'"
                        sql = sql & ",'" & reader("tb1_H2004").ToString.Replace("'", "''") & "'"
                        sql = sql & ",'" & reader("tb1_H2040").ToString.Replace("'", "''") & "'"
                        sql = sql & "," & 0
                        sql = sql & "," & 0
                        sql = sql & "," & reader("tb1_H2043")
                        sql = sql & "," & 0
                        sql = sql & "," & reader("tb1_H2047")
                        sql = sql & ");"
                        db.ExecuteSql(sql)

                    End While
                End If

                ' As in HB32集1, the reader is released on each pass so the next query can replace
                ' it.
                reader.Dispose()
            Next

            '戻り値
            ret = True

        Catch ex As Exception
            Throw New Exception("HB32集12 " & ex.Message, ex)

        Finally
            If reader IsNot Nothing Then reader.Dispose()
        End Try


        ' Like the other methods here, this returns True or throws.
        Return ret
    End Function
#End Region

End Class
