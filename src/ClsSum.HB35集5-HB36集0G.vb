' Sets up and fills yearly summary rows per prefecture: HB35集5 seeds HB03052 with a zeroed total
' row, HB35集6 rebuilds HENY08WK2 as grouped sums of HENY08WK, and HB35集7 adds those sums into the
' seeded row. The methods share the year gﾈﾝﾄﾞ, the prefecture number gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and the db
' helper, with values pasted straight into the SQL text. HB35集7 finds nothing to update unless
' HB03052 and HENY08WK2 already hold matching rows, such as those the other two write. HB36集0 and
' HB36集0G clear a year's rows from HB03061 and HB03062. None of them returns False: each returns
' True or throws an exception prefixed with its own name.
Partial Public Class ClsSum

    ''' <summary>
    ''' Inserts one HB03052 row with HCD01 999, HCD02 888, all DIV flags 0 and all twelve HB0111xx
    ''' to HB0114xx counters 0, which HB35集7 later adds into.
    ''' </summary>
    Public Function HB35集5() As Boolean
        Dim odr As System.Data.Odbc.OdbcDataReader = Nothing
        HB35集5 = False
        Dim sql As String
        Dim sql2 As String
        sql = "select "
        sql += " tb1.TCD as tb1_TCD"


        sql += " from 都道府県ﾏｽﾀ as tb1"
        ' The select only serves as an existence check: if the prefecture number is absent from
        ' the master, nothing is inserted and the method still returns True.
        sql += "  where tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString + " "

        Try
            odr = db.ExecuteSql2(sql)
            If odr.HasRows Then
                While odr.Read

                    sql2 = "insert into HB03052("
                    sql2 += "  NENDO"
                    sql2 += " ,TCD"
                    sql2 += " ,HCD01"
                    sql2 += " ,HCD02"
                    sql2 += " ,HCD03"
                    sql2 += " ,DIV01"
                    sql2 += " ,DIV02"
                    sql2 += " ,DIV03"
                    sql2 += " ,CHKKEY01"
                    sql2 += " ,CHKKEY02"
                    sql2 += " ,CHKKEY03"
                    sql2 += " ,HB011101"
                    sql2 += " ,HB011102"
                    sql2 += " ,HB011103"
                    sql2 += " ,HB011201"
                    sql2 += " ,HB011202"
                    sql2 += " ,HB011203"
                    sql2 += " ,HB011301"
                    sql2 += " ,HB011302"
                    sql2 += " ,HB011303"
                    sql2 += " ,HB011401"
                    sql2 += " ,HB011402"
                    sql2 += " ,HB011403"
                    sql2 += ")"
                    sql2 += " values("

                    sql2 += " '" + gﾈﾝﾄﾞ + "'"
                    sql2 += "," & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    sql2 += "," & 999
                    sql2 += "," & 888
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    ' Each key is the first four characters of gﾈﾝﾄﾞ, then "000000", the two-digit
                    ' TCD and a five-character suffix; TCD 5 gives "05" before "88800". A gﾈﾝﾄﾞ
                    ' shorter than four characters makes Substring throw.
                    sql2 += ",'" + gﾈﾝﾄﾞ.ToString.Substring(0, 4) + "000000" + String.Format("{0:00}", odr("tb1_TCD")) + "88800'"
                    sql2 += ",'" + gﾈﾝﾄﾞ.ToString.Substring(0, 4) + "000000" + String.Format("{0:00}", odr("tb1_TCD")) + "99900'"
                    sql2 += ",'" + gﾈﾝﾄﾞ.ToString.Substring(0, 4) + "000000" + String.Format("{0:00}", odr("tb1_TCD")) + "00000'"
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += ");"
                    db.ExecuteSql(sql2)

                End While
            End If
            Return True
        Catch ex As Exception
            ' The inner exception is kept, so the database error stays reachable under the
            ' method-name prefix.
            Throw New Exception("HB35集5 " + ex.Message, ex)
        Finally
            If odr IsNot Nothing Then odr.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Rebuilds HENY08WK2 from scratch with one row per year, prefecture, HCD, DIV and check-key
    ''' group of HENY08WK, carrying only the summed H0044 and H0048.
    ''' </summary>
    Public Function HB35集6() As Boolean
        Dim odr As System.Data.Odbc.OdbcDataReader = Nothing
        HB35集6 = False
        Dim sql As String
        Dim sql2 As String
        Dim daken As Decimal
        Dim toku As Decimal

        'クリア
        Dim sqlDel As String = "delete from HENY08WK2"

        sql = "select "
        sql += " NENDO as tb1_NENDO "
        sql += ",TCD   as tb1_TCD "
        sql += ",HCD   as tb1_HCD "
        sql += ",DIV   as tb1_DIV "
        sql += ",CHKKEY   as tb1_CHKKEY "

        sql += ",sum(H0044) as tb1_H0044"
        sql += ",sum(H0048) as tb1_H0048"

        sql += " from HENY08WK"

        ' Grouping on all five keys means two HENY08WK rows match the same output row only if
        ' every key is equal; their H0044 values add up, e.g. 100 and 50 give 150.
        sql += " group by nendo, tcd, hcd, div, chkkey;"

        Try
            ' The delete has no year or prefecture filter and runs before the select, so every
            ' earlier row in HENY08WK2 is removed each call.
            db.ExecuteSql(sqlDel)

            odr = db.ExecuteSql2(sql)
            If odr.HasRows Then
                While odr.Read

                    ' A group whose sum comes back as a database null cannot be converted to
                    ' Decimal here, so the loop throws and the method fails.
                    daken = odr("tb1_H0044")
                    toku = odr("tb1_H0048")

                    sql2 = "insert into HENY08WK2("
                    sql2 += "  NENDO"
                    sql2 += " ,TUKI"
                    sql2 += " ,TCD"
                    sql2 += " ,HCD"
                    sql2 += " ,DIV"
                    sql2 += " ,CHKKEY"
                    sql2 += " ,H0001"
                    sql2 += " ,H0002"
                    sql2 += " ,H0003"
                    sql2 += " ,H0004"
                    sql2 += " ,H0040"
                    sql2 += " ,H0041"
                    sql2 += " ,H0042"
                    sql2 += " ,H0043"
                    sql2 += " ,H0044"
                    sql2 += " ,H0045"
                    sql2 += " ,H0047"
                    sql2 += " ,H0048"
                    sql2 += ")"
                    sql2 += " values("

                    sql2 += " '" & odr("tb1_NENDO") & "'"
                    ' TUKI is left null and the text fields H0001 to H0004 and H0040 are empty
                    ' strings, while the other amounts are zero.
                    sql2 += ",null"
                    sql2 += "," & odr("tb1_TCD")
                    sql2 += "," & odr("tb1_HCD")
                    sql2 += "," & odr("tb1_DIV")
                    sql2 += ",'" & odr("tb1_CHKKEY") & "'"
                    sql2 += ",''"
                    sql2 += ",''"
                    sql2 += ",''"
                    sql2 += ",''"
                    sql2 += ",''"
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & odr("tb1_H0044")
                    sql2 += "," & 0
                    sql2 += "," & 0
                    sql2 += "," & odr("tb1_H0048")
                    sql2 += ");"
                    db.ExecuteSql(sql2)

                End While
            End If
            Return True
        Catch ex As Exception
            Throw New Exception("HB35集6 " + ex.Message, ex)
        Finally
            If odr IsNot Nothing Then odr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Adds each matching HENY08WK2 row into the HB03052 total row for the current year and
    ''' prefecture, for HCD 300 to 887 and rows with DIV01 0.
    ''' </summary>
    Public Function HB35集7() As Boolean
        Dim odr As System.Data.Odbc.OdbcDataReader = Nothing
        Dim odr2 As System.Data.Odbc.OdbcDataReader = Nothing
        HB35集7 = False
        Dim sql As String
        Dim sql2 As String

        sql = "select "
        sql += " tb1.PKSEQ as tb1_PKSEQ"

        sql += ",tb2.HCD as tb2_HCD"
        sql += ",tb2.H0044 as tb2_H0044"
        sql += ",tb2.H0048 as tb2_H0048"

        sql += " from HB03052 as tb1"
        sql += " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD"

        sql += "  where tb1.NENDO =  '" + gﾈﾝﾄﾞ + "' "
        sql += "  and  tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        sql += " and  tb1.NENDO = tb2.NENDO "
        sql += " and  tb1.TCD = tb2.TCD "
        ' The same 300 to 887 range is tested again per row below, so for rows returned here the
        ' adding branch is the one taken.
        sql += " and  tb2.HCD between 300 and 887 "
        sql += " and  tb1.DIV01 = 0"


        Try
            odr = db.ExecuteSql2(sql)

            If odr.HasRows Then
                While odr.Read

                    ' The HB03052 row is read again by PKSEQ each pass because several HENY08WK2
                    ' rows join the same total row; reading current values lets each update build
                    ' on the last one.
                    sql = "select "
                    sql += " tb1.NENDO as tb1_NENDO"
                    sql += ",tb1.TCD as tb1_TCD"

                    sql += ",tb1.HB011101 as tb1_HB011101"
                    sql += ",tb1.HB011102 as tb1_HB011102"
                    sql += ",tb1.HB011103 as tb1_HB011103"

                    sql += ",tb1.HB011201 as tb1_HB011201"
                    sql += ",tb1.HB011202 as tb1_HB011202"
                    sql += ",tb1.HB011203 as tb1_HB011203"

                    sql += ",tb1.HB011301 as tb1_HB011301"
                    sql += ",tb1.HB011302 as tb1_HB011302"
                    sql += ",tb1.HB011303 as tb1_HB011303"

                    sql += ",tb1.HB011401 as tb1_HB011401"
                    sql += ",tb1.HB011402 as tb1_HB011402"
                    sql += ",tb1.HB011403 as tb1_HB011403"

                    sql += " from HB03052 as tb1"
                    sql += " where PKSEQ = " & odr("tb1_PKSEQ") & ";"

                    odr2 = db.ExecuteSql2(sql)
                    odr2.Read()

                    ' With two joined rows of H0044/H0048 at 100/30 and 50/20, the total ends at
                    ' count 2, H0044 150, H0048 50 and difference 100.
                    Dim d3102_02 As Decimal = If((odr("tb2_HCD") >= 300 And odr("tb2_HCD") <= 887), odr2("tb1_HB011102") + 1, odr2("tb1_HB011102"))
                    Dim d3102_04 As Decimal = If((odr("tb2_HCD") >= 300 And odr("tb2_HCD") <= 887), odr2("tb1_HB011202") + odr("tb2_H0044"), odr2("tb1_HB011202"))
                    Dim d3102_06 As Decimal = If((odr("tb2_HCD") >= 300 And odr("tb2_HCD") <= 887), odr2("tb1_HB011302") + odr("tb2_H0048"), odr2("tb1_HB011302"))
                    Dim d3102_08 As Decimal = If((odr("tb2_HCD") >= 300 And odr("tb2_HCD") <= 887), odr2("tb1_HB011402") + (odr("tb2_H0044") - odr("tb2_H0048")), odr2("tb1_HB011402"))

                    sql2 = "UPDATE HB03052 SET "
                    ' Every 01 column is reset to 0 and the 02 and 03 columns both take the new
                    ' running value.
                    sql2 += " HB011101 =  0"
                    sql2 += ",HB011102 =  " & d3102_02
                    sql2 += ",HB011103 =  " & d3102_02

                    sql2 += ",HB011201 =  0"
                    sql2 += ",HB011202 =  " & d3102_04
                    sql2 += ",HB011203 =  " & d3102_04

                    sql2 += ",HB011301 =  0"
                    sql2 += ",HB011302 =  " & d3102_06
                    sql2 += ",HB011303 =  " & d3102_06

                    sql2 += ",HB011401 =  0"
                    sql2 += ",HB011402 =  " & d3102_08
                    sql2 += ",HB011403 =  " & d3102_08

                    sql2 += " where PKSEQ = " & odr("tb1_PKSEQ") & ";"

                    db.ExecuteSql(sql2)

                    ' The inner reader is closed before the next pass opens a new one; the Finally
                    ' block also covers a failure partway through.
                    odr2.Dispose()

                End While
            End If
            Return True
        Catch ex As Exception
            Throw New Exception("HB35集7 " + ex.Message, ex)
        Finally
            If odr2 IsNot Nothing Then odr2.Dispose()
            If odr IsNot Nothing Then odr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Deletes only the current year's rows from HB03061, leaving other years in place.
    ''' </summary>
    Public Function HB36集0() As Boolean
        HB36集0 = False
        Dim sql As String
        sql = "  Delete From HB03061 as tb1 "
        sql += "  where tb1.NENDO =  '" + gﾈﾝﾄﾞ + "' "
        Try
            db.ExecuteSql(sql)
            HB36集0 = True
        Catch ex As Exception
            Throw New Exception("HB36集0 " + ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Works the same way as HB36集0 but on HB03062.
    ''' </summary>
    Public Function HB36集0G() As Boolean
        HB36集0G = False
        Dim sql As String
        sql = "  Delete From HB03062 as tb1 "
        sql += "  where tb1.NENDO =  '" + gﾈﾝﾄﾞ + "' "
        Try
            db.ExecuteSql(sql)
            HB36集0G = True
        Catch ex As Exception
            Throw New Exception("HB36集0G " + ex.Message, ex)
        End Try
    End Function

End Class
