' Builds per-key totals and adds them into running counters. HB34集6 empties the work table
' HENY08WK2 and refills it with H0044 and H0048 summed from HENY08WK per NENDO, TCD, HCD, DIV and
' CHKKEY. HB34集7 joins those totals to HB03042 rows for the year gﾈﾝﾄﾞ and code gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' adds them into the HB0111xx to HB0114xx columns. HB34集7 reads only what HB34集6 wrote, so HB34集6
' must run first for the counters to reflect current HENY08WK data. Both use the shared db object,
' return True on success and rethrow any failure wrapped with the method name, so False never
' reaches a caller.
Partial Public Class ClsSum

    Public Function HB34集6() As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim sql As String
        Dim sqlInsert As String
        Dim utiH0044 As Decimal
        Dim zanH0044 As Decimal
        ' HENY08WK2 is emptied first so it holds only this run's totals; without it, rows from
        ' earlier runs would stay and be added again by HB34集7.
        Dim sqlDelete As String = "delete from HENY08WK2"

        sql = "select "
        sql &= " NENDO as tb1_NENDO "
        sql &= ",TCD   as tb1_TCD "
        sql &= ",HCD   as tb1_HCD "
        sql &= ",DIV   as tb1_DIV "
        sql &= ",CHKKEY   as tb1_CHKKEY "
        sql &= ",sum(H0044) as tb1_H0044"
        sql &= ",sum(H0048) as tb1_H0048"
        sql &= " from HENY08WK"
        ' Gives one row per distinct key; for example, two HENY08WK rows with the same key and
        ' H0044 of 5 and 7 give one row with 12.
        sql &= " group by nendo, tcd, hcd, div, chkkey;"

        Try
            db.ExecuteSql(sqlDelete)

            dr = db.ExecuteSql2(sql)
            If dr.HasRows Then
                While dr.Read
                    utiH0044 = dr.Item("tb1_H0044")
                    zanH0044 = dr.Item("tb1_H0048")

                    sqlInsert = "insert into HENY08WK2("
                    sqlInsert += "  NENDO"
                    sqlInsert += " ,TUKI"
                    sqlInsert += " ,TCD"
                    sqlInsert += " ,HCD"
                    sqlInsert += " ,DIV"
                    sqlInsert += " ,CHKKEY"
                    sqlInsert += " ,H0001"
                    sqlInsert += " ,H0002"
                    sqlInsert += " ,H0003"
                    sqlInsert += " ,H0004"

                    sqlInsert += " ,H0040"
                    sqlInsert += " ,H0041"
                    sqlInsert += " ,H0042"
                    sqlInsert += " ,H0043"
                    sqlInsert += " ,H0044"
                    sqlInsert += " ,H0045"

                    sqlInsert += " ,H0047"
                    sqlInsert += " ,H0048"
                    sqlInsert += ")"
                    sqlInsert += " values("
                    ' NENDO and CHKKEY are quoted as text, while TCD, HCD and DIV are written
                    ' unquoted as numbers; TUKI is left null.
                    sqlInsert += " '" & dr.Item("tb1_NENDO") & "'"
                    sqlInsert += ",null"

                    sqlInsert += "," & dr.Item("tb1_TCD")
                    sqlInsert += "," & dr.Item("tb1_HCD")
                    sqlInsert += "," & dr.Item("tb1_DIV")
                    sqlInsert += ",'" & dr.Item("tb1_CHKKEY") & "'"

                    ' Five empty strings fill H0001 to H0004 and H0040, and zeros fill H0041 to
                    ' H0043, H0045 and H0047, so only H0044 and H0048 carry sums; this value order
                    ' must match the column list above.
                    sqlInsert += ",''"
                    sqlInsert += ",''"
                    sqlInsert += ",''"
                    sqlInsert += ",''"
                    sqlInsert += ",''"

                    sqlInsert += "," & 0
                    sqlInsert += "," & 0
                    sqlInsert += "," & 0
                    sqlInsert += "," & dr.Item("tb1_H0044")
                    sqlInsert += "," & 0
                    sqlInsert += "," & 0


                    sqlInsert += "," & dr.Item("tb1_H0048")

                    sqlInsert += ");"
                    db.ExecuteSql(sqlInsert)
                End While
            End If

            ret = True
        Catch ex As System.Exception
            ' Prefixing the method name shows which step failed; the Finally block still closes
            ' the reader.
            Throw New System.Exception("HB34集6 " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        Return ret
    End Function

    Public Function HB34集7() As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim dr2 As Odbc.OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim Sql As String
        Dim sql2 As String

        'Get data from HENY08WK2
        Sql = "select "
        Sql += " tb1.PKSEQ as tb1_PKSEQ"
        Sql += ",tb2.HCD as tb2_HCD"
        Sql += ",tb2.H0044 as tb2_H0044"
        Sql += ",tb2.H0048 as tb2_H0048"

        Sql += " from HB03042 as tb1"
        Sql += " inner join HENY08WK2 as tb2 on" & _
            " tb1.NENDO =  tb2.NENDO and" & _
            " tb1.TCD =  tb2.TCD"
        ' Only HB03042 rows with DIV01 of 0, matched to HENY08WK2 rows with HCD from 1 to 299, are
        ' processed; one HB03042 row can match several HENY08WK2 rows and then comes back once per
        ' match.
        Sql += "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "'" & "  " & _
            " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and " & _
            " tb1.NENDO = tb2.NENDO " & _
            " and  tb1.TCD = tb2.TCD " & _
            " and  tb2.HCD between 001 and 299 " & _
            " and  tb1.DIV01 = 0"
        Try
            dr = db.ExecuteSql2(Sql)
            If dr.HasRows Then
                While dr.Read
                    Sql = "select "
                    Sql += " tb1.NENDO as tb1_NENDO"
                    Sql += ",tb1.TCD as tb1_TCD"
                    Sql += ",tb1.HB011101 as tb1_HB011101"
                    Sql += ",tb1.HB011102 as tb1_HB011102"
                    Sql += ",tb1.HB011103 as tb1_HB011103"
                    Sql += ",tb1.HB011201 as tb1_HB011201"
                    Sql += ",tb1.HB011202 as tb1_HB011202"
                    Sql += ",tb1.HB011203 as tb1_HB011203"
                    Sql += ",tb1.HB011301 as tb1_HB011301"
                    Sql += ",tb1.HB011302 as tb1_HB011302"
                    Sql += ",tb1.HB011303 as tb1_HB011303"
                    Sql += ",tb1.HB011401 as tb1_HB011401"
                    Sql += ",tb1.HB011402 as tb1_HB011402"
                    Sql += ",tb1.HB011403 as tb1_HB011403"
                    Sql += " from HB03042 as tb1"

                    ' The row is re-read by PKSEQ on each pass instead of taken from the join, so
                    ' a second match for the same row adds onto what the previous UPDATE wrote.
                    Sql += " where PKSEQ = " & dr.Item("tb1_PKSEQ") & ";"
                    dr2 = db.ExecuteSql2(Sql)
                    dr2.Read()

                    ' In the HCD range each match adds 1 to the count and its sums to the totals;
                    ' for example, HB011201 of 100, H0044 of 30 and H0048 of 10 give w02 of 130,
                    ' w03 of HB011301 plus 10 and w04 of HB011401 plus 20. Outside the range the
                    ' stored values are kept.
                    Dim w01 As Decimal = If(dr("tb2_HCD") >= 1 And dr("tb2_HCD") <= 299, dr2("tb1_HB011101") + 1, dr2("tb1_HB011101"))
                    Dim w02 As Decimal = If(dr("tb2_HCD") >= 1 And dr("tb2_HCD") <= 299, dr2("tb1_HB011201") + dr("tb2_H0044"), dr2("tb1_HB011201"))
                    Dim w03 As Decimal = If(dr("tb2_HCD") >= 1 And dr("tb2_HCD") <= 299, dr2("tb1_HB011301") + dr("tb2_H0048"), dr2("tb1_HB011301"))
                    Dim w04 As Decimal = If(dr("tb2_HCD") >= 1 And dr("tb2_HCD") <= 299, dr2("tb1_HB011401") + (dr("tb2_H0044") - dr("tb2_H0048")), dr2("tb1_HB011401"))

                    ' In each group, columns ending 01 and 03 both get the new total and the
                    ' column ending 02 is reset to 0.
                    sql2 = "UPDATE HB03042 SET "
                    sql2 += " HB011101 =  " & w01
                    sql2 += ",HB011102 =  " & 0
                    sql2 += ",HB011103 =  " & w01
                    sql2 += ",HB011201 =  " & w02
                    sql2 += ",HB011202 =  " & 0
                    sql2 += ",HB011203 =  " & w02
                    sql2 += ",HB011301 =  " & w03
                    sql2 += ",HB011302 =  " & 0
                    sql2 += ",HB011303 =  " & w03
                    sql2 += ",HB011401 =  " & w04
                    sql2 += ",HB011402 =  " & 0
                    sql2 += ",HB011403 =  " & w04

                    sql2 += " where PKSEQ = " & dr.Item("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sql2)

                    ' The inner reader is closed before the next pass opens a new one.
                    dr2.Dispose()
                End While
            End If

            ret = True
        Catch ex As System.Exception
            Throw New System.Exception("HB34集7 " & ex.Message, ex)
        Finally
            If dr2 IsNot Nothing Then
                dr2.Dispose()
            End If
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        Return ret
    End Function

End Class
