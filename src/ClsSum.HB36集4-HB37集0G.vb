' Rolls summed H0044 and H0048 amounts from the work table HENY08WK into the summary tables
' HB03061 and HB03062, for the year in gﾈﾝﾄﾞ and the prefecture code in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, and clears
' HB03071 and HB03072 for that year. HB36集6 empties HENY08WK2 and refills it with per-key sums, so
' it has to run before HB36集4 and HB36集7, which read those sums. HB36集5 inserts the zeroed HB03062
' row with DIV01 0 that HB36集7 later finds and adds into. All SQL goes through the shared db
' object: reads use ExecuteSql2, which returns an OdbcDataReader, writes use ExecuteSql, and
' literal values are concatenated into the statement text. Each method either returns True or
' throws a new exception whose message starts with the method name and wraps the original.
Partial Public Class ClsSum

    ''' <summary>
    ''' Adds HENY08WK2 sums into existing HB03061 rows, matched on NENDO, TCD and HB0002 = H0002 and
    ''' limited to the current year, prefecture and DIV 0. Returns True even when the join finds
    ''' nothing.
    ''' </summary>
    Public Function HB36集4() As Boolean

        Dim rs As Odbc.OdbcDataReader = Nothing
        Dim rs2 As Odbc.OdbcDataReader = Nothing
        Dim sql As String
        Dim sql2 As String
        Dim YouguKbn As Integer
        Dim ThisRowCount As Integer
        Dim ThisRowGoukei As Decimal
        Dim Gokg As Decimal

        HB36集4 = False

        sql = "select "
        sql &= " tb1.PKSEQ as tb1_PKSEQ"
        sql &= ",tb2.H0044 as tb2_H0044"
        sql &= ",tb2.H0048 as tb2_H0048"
        sql &= " from HB03061 as tb1"
        sql &= " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HB0002 =  tb2.H0002"
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
                 "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " &
                 "  and  tb1.NENDO = tb2.NENDO " &
                 "  and  tb1.TCD = tb2.TCD " &
                 "  and  tb1.HB0002 = tb2.H0002 " &
                 "  and  tb1.DIV = 0"

        Try

            rs = db.ExecuteSql2(sql)

            If rs.HasRows = True Then
                Do Until rs.Read() = False


                    ' The target row is re-read by PKSEQ on every pass instead of taking values
                    ' from the first query. When several HENY08WK2 rows join the same PKSEQ, each
                    ' update therefore starts from the totals the previous pass wrote, and the
                    ' amounts accumulate.
                    sql = "select "
                    sql &= " tb1.NENDO as tb1_NENDO"
                    sql &= ",tb1.TCD as tb1_TCD"
                    sql &= ",tb1.HCD as tb1_HCD"
                    sql &= ",tb1.DIV as tb1_DIV"
                    sql &= ",tb1.CHKKEY as tb1_CHKKEY"
                    sql &= ",tb1.HB0001 as tb1_HB0001"
                    sql &= ",tb1.HB0002 as tb1_HB0002"
                    sql &= ",tb1.HB0010 as tb1_HB0010"
                    sql &= ",tb1.HB0011 as tb1_HB0011"
                    sql &= ",tb1.HB0012 as tb1_HB0012"
                    sql &= ",tb1.HB0013 as tb1_HB0013"
                    sql &= ",tb1.HB0014 as tb1_HB0014"
                    sql &= " from HB03061 as tb1"
                    sql += " where PKSEQ = " & rs("tb1_PKSEQ") & ";"

                    rs2 = db.ExecuteSql2(sql)
                    rs2.Read()

                    ' Example: HB0012 100 + H0044 30 = 130 and HB0013 50 + H0048 20 = 70. That
                    ' gives HB0014 = 130 - 70 = 60, so after each update HB0014 equals the new
                    ' HB0012 minus the new HB0013.
                    Dim DB0012 As Decimal = rs2("tb1_HB0012") + rs("tb2_H0044")
                    Dim DB0013 As Decimal = rs2("tb1_HB0013") + rs("tb2_H0048")

                    sql2 = "UPDATE HB03061 SET "
                    ' HB0011 goes up by one for each joined row added into this record, so it
                    ' counts the contributions.
                    sql2 += " HB0011 =  " & rs2("tb1_HB0011") + 1
                    sql2 += ",HB0012 =  " & rs2("tb1_HB0012") + rs("tb2_H0044")
                    sql2 += ",HB0013 =  " & rs2("tb1_HB0013") + rs("tb2_H0048")
                    sql2 &= ",HB0014 =  " & (DB0012 - DB0013)

                    sql2 += " where PKSEQ = " & rs("tb1_PKSEQ") & ";"

                    db.ExecuteSql(sql2)
                    ' The inner reader is disposed on each pass so the next iteration opens a
                    ' fresh one. The Finally block covers a reader left open when an exception
                    ' interrupts the loop.
                    rs2.Dispose()
                Loop
            End If

            HB36集4 = True

        Catch ex As Exception
            Throw New Exception("HB36集4 " & ex.Message, ex)
        Finally
            If rs2 IsNot Nothing Then rs2.Dispose()
            If rs IsNot Nothing Then rs.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Inserts one HB03062 total row, with every counter at zero, for each 都道府県ﾏｽﾀ row whose TCD
    ''' matches the current prefecture. If there is no matching master row, nothing is inserted. The
    ''' insert does not look for an existing row, so each call adds another.
    ''' </summary>
    Public Function HB36集5() As Boolean

        Dim rs As Odbc.OdbcDataReader = Nothing
        Dim sql As String
        Dim ThisRowCount As Integer

        HB36集5 = False

        sql = "select "
        sql &= " tb1.TCD as tb1_TCD"
        sql &= " from 都道府県ﾏｽﾀ as tb1"
        sql &= "  where tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "

        Try

            rs = db.ExecuteSql2(sql)

            If rs.HasRows = True Then
                Do Until rs.Read() = False

                    '企画合計
                    sql = "insert into HB03062("
                    sql &= "  NENDO"
                    sql &= " ,TCD"
                    sql &= " ,HCD01"
                    sql &= " ,HCD02"
                    sql &= " ,HCD03"
                    sql &= " ,DIV01"
                    sql &= " ,DIV02"
                    sql &= " ,DIV03"
                    sql &= " ,CHKKEY01"
                    sql &= " ,CHKKEY02"
                    sql &= " ,CHKKEY03"
                    sql &= " ,HB011101"
                    sql &= " ,HB011102"
                    sql &= " ,HB011103"
                    sql &= " ,HB011201"
                    sql &= " ,HB011202"
                    sql &= " ,HB011203"
                    sql &= " ,HB011301"
                    sql &= " ,HB011302"
                    sql &= " ,HB011303"
                    sql &= " ,HB011401"
                    sql &= " ,HB011402"
                    sql &= " ,HB011403"
                    sql &= ")"

                    sql &= " values("
                    sql &= " '" & gﾈﾝﾄﾞ & "'"
                    sql &= "," & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    ' HCD01 is 999, HCD02 is 888 and HCD03 is 0. DIV01 to DIV03 are 0, which is
                    ' the DIV01 value HB36集7 filters on.
                    sql &= "," & 999
                    sql &= "," & 888
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= "," & 0
                    ' Each check key is the first four characters of gﾈﾝﾄﾞ, then six zeros, then
                    ' the TCD as two digits, then a five-character suffix. For TCD 7 the part
                    ' after the year reads 00000007, followed by 88800, 99900 or 00000.
                    ' Substring(0, 4) throws if gﾈﾝﾄﾞ is shorter than four characters.
                    sql &= ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" + String.Format("{0:00}", rs("tb1_TCD")) & "88800'"
                    sql &= ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" + String.Format("{0:00}", rs("tb1_TCD")) & "99900'"
                    sql &= ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" + String.Format("{0:00}", rs("tb1_TCD")) & "00000'"
                    ' All twelve HB0111xx to HB0114xx totals start at zero so that HB36集7 can add
                    ' into them.
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= "," & 0
                    sql &= ");"

                    db.ExecuteSql(sql)
                Loop
            End If

            HB36集5 = True

        Catch ex As Exception
            Throw New Exception("HB36集5 " & ex.Message, ex)
        Finally
            If rs IsNot Nothing Then rs.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds HENY08WK2 from HENY08WK. Every existing row is deleted, then one row is inserted
    ''' for each NENDO, TCD, HCD, DIV and CHKKEY group, holding that group's summed H0044 and H0048.
    ''' </summary>
    Public Function HB36集6() As Boolean

        Dim rs As Odbc.OdbcDataReader = Nothing
        Dim sqlDel As String
        Dim sql As String
        Dim sql2 As String
        Dim ThisRowCount As Integer
        Dim Gokg0044 As Decimal
        Dim Gokg0048 As Decimal
        Dim Gokg0049 As Decimal

        HB36集6 = False

        '点検項目判定データ項目削除
        sqlDel = "delete from HENY08WK2"

        sql = "select "
        sql &= " NENDO as tb1_NENDO "
        sql &= ",TCD   as tb1_TCD "
        sql &= ",HCD   as tb1_HCD "
        sql &= ",DIV   as tb1_DIV "
        sql &= ",CHKKEY   as tb1_CHKKEY "

        sql &= ",sum(H0044) as tb1_H0044"
        sql &= ",sum(H0048) as tb1_H0048"

        sql &= " from HENY08WK"

        sql &= " group by nendo, tcd, hcd, div, chkkey;"

        Try

            db.ExecuteSql(sqlDel)

            rs = db.ExecuteSql2(sql)

            If rs.HasRows = True Then
                Do Until rs.Read() = False


                    Gokg0044 = rs("tb1_H0044")
                    Gokg0048 = rs("tb1_H0048")

                    '項目点検データ_1
                    sql2 = "insert into HENY08WK2("
                    sql2 &= "  NENDO"
                    sql2 &= " ,TUKI"
                    sql2 &= " ,TCD"
                    sql2 &= " ,HCD"
                    sql2 &= " ,DIV"
                    sql2 &= " ,CHKKEY"
                    sql2 &= " ,H0001"
                    sql2 &= " ,H0002"
                    sql2 &= " ,H0003"
                    sql2 &= " ,H0004"

                    sql2 &= " ,H0040"
                    sql2 &= " ,H0041"
                    sql2 &= " ,H0042"
                    sql2 &= " ,H0043"
                    sql2 &= " ,H0044"
                    sql2 &= " ,H0045"
                    sql2 &= " ,H0047"
                    sql2 &= " ,H0048"

                    sql2 &= ")"

                    sql2 &= " values("
                    sql2 += " '" & rs("tb1_NENDO") & "'"
                    ' TUKI is null and the text columns H0001 to H0004 and H0040 are empty
                    ' strings. The numeric columns other than the two sums are zero.
                    sql2 &= ",null"
                    sql2 += "," & rs("tb1_TCD")
                    sql2 += "," & rs("tb1_HCD")
                    sql2 += "," & rs("tb1_DIV")
                    sql2 += ",'" & rs("tb1_CHKKEY") & "'"
                    sql2 &= ",''"
                    sql2 &= ",''"
                    sql2 &= ",''"
                    sql2 &= ",''"
                    sql2 &= ",''"

                    sql2 &= "," & 0
                    sql2 &= "," & 0
                    sql2 &= "," & 0
                    ' The column list and value list match by position: twelve columns follow
                    ' CHKKEY. A new column must get its value at the same position, or every later
                    ' value shifts.
                    sql2 += "," & rs("tb1_H0044")
                    sql2 &= "," & 0
                    sql2 &= "," & 0
                    sql2 += "," & rs("tb1_H0048")

                    sql2 &= ");"
                    db.ExecuteSql(sql2)
                Loop


            End If

            HB36集6 = True

        Catch ex As Exception
            Throw New Exception("HB36集6 " & ex.Message, ex)
        Finally
            If rs IsNot Nothing Then rs.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Adds HENY08WK2 rows with HCD from 300 to 887, for the current year and prefecture, into
    ''' HB03062 rows whose DIV01 is 0. The join uses NENDO and TCD only, so every such HCD row folds
    ''' into the same total row.
    ''' </summary>
    Public Function HB36集7() As Boolean

        Dim rs As Odbc.OdbcDataReader = Nothing
        Dim rs2 As Odbc.OdbcDataReader = Nothing
        Dim sql As String
        Dim sql2 As String
        Dim YouguKbn As Integer
        Dim ThisRowCount As Integer
        Dim ThisRowGoukei As Decimal
        Dim Gokg As Decimal

        HB36集7 = False

        sql = "select "
        sql &= " tb1.PKSEQ as tb1_PKSEQ"
        sql &= ",tb2.HCD as tb2_HCD"
        sql &= ",tb2.H0044 as tb2_H0044"
        sql &= ",tb2.H0048 as tb2_H0048"
        sql &= " from HB03062 as tb1"
        sql &= " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD"
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
                 "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " &
                 "  and  tb1.NENDO = tb2.NENDO " &
                 "  and  tb1.TCD = tb2.TCD " &
                 "  and  tb2.HCD between 300 and 887 " &
                 "  and  tb1.DIV01 = 0"

        Try

            rs = db.ExecuteSql2(sql)

            If rs.HasRows = True Then
                Do Until rs.Read() = False


                    ' Current values are re-read by PKSEQ on every pass, as in HB36集4, so
                    ' successive join rows accumulate.
                    sql = "select "
                    sql &= " tb1.NENDO as tb1_NENDO"
                    sql &= ",tb1.TCD as tb1_TCD"
                    sql &= ",tb1.HB011101 as tb1_HB011101"
                    sql &= ",tb1.HB011102 as tb1_HB011102"
                    sql &= ",tb1.HB011103 as tb1_HB011103"
                    sql &= ",tb1.HB011201 as tb1_HB011201"
                    sql &= ",tb1.HB011202 as tb1_HB011202"
                    sql &= ",tb1.HB011203 as tb1_HB011203"
                    sql &= ",tb1.HB011301 as tb1_HB011301"
                    sql &= ",tb1.HB011302 as tb1_HB011302"
                    sql &= ",tb1.HB011303 as tb1_HB011303"
                    sql &= ",tb1.HB011401 as tb1_HB011401"
                    sql &= ",tb1.HB011402 as tb1_HB011402"
                    sql &= ",tb1.HB011403 as tb1_HB011403"
                    sql &= " from HB03062 as tb1"
                    sql += " where PKSEQ = " & rs("tb1_PKSEQ") & ";"

                    rs2 = db.ExecuteSql2(sql)
                    rs2.Read()

                    ' The HCD range test repeats the where clause filter, so for rows this query
                    ' returns, the first branch is always taken. Example: a row with H0044 40 and
                    ' H0048 15 adds 1 to the count, 40 and 15 to the two sums, and 25 to HB011402.
                    Dim DB011102 As Decimal = If(rs("tb2_HCD") >= 300 And rs("tb2_HCD") <= 887, rs2("tb1_HB011102") + 1, rs2("tb1_HB011102"))
                    Dim DB011202 As Decimal = If(rs("tb2_HCD") >= 300 And rs("tb2_HCD") <= 887, rs2("tb1_HB011202") + rs("tb2_H0044"), rs2("tb1_HB011202"))
                    Dim DB011302 As Decimal = If(rs("tb2_HCD") >= 300 And rs("tb2_HCD") <= 887, rs2("tb1_HB011302") + rs("tb2_H0048"), rs2("tb1_HB011302"))
                    Dim DB011402 As Decimal = If(rs("tb2_HCD") >= 300 And rs("tb2_HCD") <= 887, rs2("tb1_HB011402") + (rs("tb2_H0044") - rs("tb2_H0048")), rs2("tb1_HB011402"))

                    sql2 = "UPDATE HB03062 SET "
                    ' Every update resets the 01 columns to 0 and copies the new 02 values into
                    ' the 03 columns.
                    sql2 &= " HB011101 =  " & 0
                    sql2 &= ",HB011102 =  " & DB011102
                    sql2 &= ",HB011103 =  " & DB011102
                    sql2 &= ",HB011201 =  " & 0
                    sql2 &= ",HB011202 =  " & DB011202
                    sql2 &= ",HB011203 =  " & DB011202
                    sql2 &= ",HB011301 =  " & 0
                    sql2 &= ",HB011302 =  " & DB011302
                    sql2 &= ",HB011303 =  " & DB011302
                    sql2 &= ",HB011401 =  " & 0
                    sql2 &= ",HB011402 =  " & DB011402
                    sql2 &= ",HB011403 =  " & DB011402

                    sql2 += " where PKSEQ = " & rs("tb1_PKSEQ") & ";"

                    db.ExecuteSql(sql2)
                    rs2.Dispose()
                Loop
            End If

            HB36集7 = True

        Catch ex As Exception
            Throw New Exception("HB36集7 " & ex.Message, ex)
        Finally
            If rs2 IsNot Nothing Then rs2.Dispose()
            If rs IsNot Nothing Then rs.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Deletes every HB03071 row for the year in gﾈﾝﾄﾞ, whatever its TCD. No reader is opened, so
    ''' there is no Finally block.
    ''' </summary>
    Public Function HB37集0() As Boolean

        HB37集0 = False

        Dim sql As String = ""

        sql &= "  Delete From HB03071 as tb1 "
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        Try
            db.ExecuteSql(sql)

            HB37集0 = True
        Catch ex As Exception
            Throw New Exception("HB37集0 " & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' The same year-wide delete as HB37集0, applied to HB03072.
    ''' </summary>
    Public Function HB37集0G() As Boolean

        HB37集0G = False

        Dim sql As String = ""

        sql &= "  Delete From HB03072 as tb1 "
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        Try
            db.ExecuteSql(sql)

            HB37集0G = True
        Catch ex As Exception
            Throw New Exception("HB37集0G " & ex.Message, ex)
        End Try

    End Function


End Class
