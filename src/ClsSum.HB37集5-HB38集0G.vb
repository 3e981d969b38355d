' These functions build and fill a per-prefecture summary row, and clear per-year rows from two
' tables. HB37集5 inserts a zeroed seed row into HB03072 for the prefecture in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' the year in gﾈﾝﾄﾞ. HB37集6 rebuilds HENY08WK2 by grouping HENY08WK and summing H0044 and H0048.
' HB37集7 joins the seed row to those grouped rows and adds their values into its counters, so it
' needs both earlier steps to have run first. HB38集0 and HB38集0G delete the gﾈﾝﾄﾞ rows from
' HB03081 and HB03082. Every function returns True or throws an Exception whose message starts
' with its own name.
Option Strict Off

Imports System.Data.Odbc
Imports SELNETIX.DB
Imports System.Math

Partial Public Class ClsSum


    Public Function HB37集5() As Boolean

        Dim rs As OdbcDataReader = Nothing
        Dim mySql As String
        ' Every failure is rethrown, so callers only ever see True or an exception; False is just
        ' the starting value.
        HB37集5 = False

        mySql = "select "
        mySql += " tb1.TCD as tb1_TCD"
        mySql += " from 都道府県ﾏｽﾀ as tb1"
        ' The prefecture code is concatenated unquoted, so it is compared as a number; if the
        ' master has no such code, nothing is inserted and the function still returns True.
        mySql += "  where tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "

        Try
            rs = db.ExecuteSql2(mySql)
            If rs.HasRows = True Then
                While rs.Read
                    Dim mySqlinsert As String
                    '結果集計テーブルにコピー
                    mySqlinsert = "insert into HB03072("
                    mySqlinsert += "  NENDO"
                    mySqlinsert += " ,TCD"
                    mySqlinsert += " ,HCD01"
                    mySqlinsert += " ,HCD02"
                    mySqlinsert += " ,HCD03"
                    mySqlinsert += " ,DIV01"
                    mySqlinsert += " ,DIV02"
                    mySqlinsert += " ,DIV03"
                    mySqlinsert += " ,CHKKEY01"
                    mySqlinsert += " ,CHKKEY02"
                    mySqlinsert += " ,CHKKEY03"
                    mySqlinsert += " ,HB011101"
                    mySqlinsert += " ,HB011102"
                    mySqlinsert += " ,HB011103"
                    mySqlinsert += " ,HB011201"
                    mySqlinsert += " ,HB011202"
                    mySqlinsert += " ,HB011203"
                    mySqlinsert += " ,HB011301"
                    mySqlinsert += " ,HB011302"
                    mySqlinsert += " ,HB011303"
                    mySqlinsert += " ,HB011401" '予備
                    mySqlinsert += " ,HB011402" '予備
                    mySqlinsert += " ,HB011403" '予備
                    mySqlinsert += ")"
                    mySqlinsert += " values("
                    mySqlinsert += " '" & gﾈﾝﾄﾞ & "'"
                    mySqlinsert += "," & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    ' HCD01 is 999, HCD02 is 888, and HCD03 and all three DIV columns are 0;
                    ' HB37集7 finds this row through its DIV01 = 0 filter.
                    mySqlinsert += "," & 999
                    mySqlinsert += "," & 888
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    ' Each key is the first four characters of gﾈﾝﾄﾞ, then "000000", then the code
                    ' padded to at least two digits, then a suffix. For example, code 5 with
                    ' suffix 88800 gives 4 + 6 + 2 + 5 = 17 characters ending in "0588800".
                    ' Substring throws if gﾈﾝﾄﾞ is shorter than four characters.
                    mySqlinsert += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", rs("tb1_TCD")) & "88800'"
                    mySqlinsert += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", rs("tb1_TCD")) & "99900'"
                    mySqlinsert += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", rs("tb1_TCD")) & "00000'"
                    ' All twelve HB01xxxx counters start at 0 because HB37集7 adds onto their
                    ' existing values instead of overwriting them.
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += ");"
                    db.ExecuteSql(mySqlinsert)
                End While
            End If
            HB37集5 = True

        Catch ex As Exception
            Throw New Exception("HB37集5 " & ex.Message, ex)
        Finally
            If rs IsNot Nothing Then rs.Dispose()
        End Try
    End Function


    Public Function HB37集6() As Boolean

        Dim rs As OdbcDataReader = Nothing
        Dim mySql As String
        '合計行計算
        HB37集6 = False
        ' There is no where clause, so every earlier row of HENY08WK2 is removed and each run
        ' replaces the whole table.
        Dim mySqlClear As String = "delete from HENY08WK2"

        mySql = "select "
        mySql += " NENDO as tb1_NENDO "
        mySql += ",TCD   as tb1_TCD "
        mySql += ",HCD   as tb1_HCD "
        mySql += ",DIV   as tb1_DIV "
        mySql += ",CHKKEY   as tb1_CHKKEY "

        mySql += ",sum(H0044) as tb1_H0044"
        mySql += ",sum(H0048) as tb1_H0048"

        mySql += " from HENY08WK"
        ' This gives one output row per distinct nendo, tcd, hcd, div and chkkey combination, with
        ' H0044 and H0048 summed over the rows that share it.
        mySql += " group by nendo, tcd, hcd, div, chkkey;"
        Try

            db.ExecuteSql(mySqlClear)


            rs = db.ExecuteSql2(mySql)

            If rs.HasRows = True Then
                While rs.Read
                    Dim Suryou As Decimal = rs("tb1_H0044")
                    Dim SsnyuKensu As Decimal = rs("tb1_H0048")
                    Dim mySqlinsert As String

                    mySqlinsert = "insert into HENY08WK2("
                    mySqlinsert += "  NENDO"
                    mySqlinsert += " ,TUKI"
                    mySqlinsert += " ,TCD"
                    mySqlinsert += " ,HCD"
                    mySqlinsert += " ,DIV"
                    mySqlinsert += " ,CHKKEY"
                    mySqlinsert += " ,H0001"
                    mySqlinsert += " ,H0002"
                    mySqlinsert += " ,H0003"
                    mySqlinsert += " ,H0004"
                    mySqlinsert += " ,H0040"
                    mySqlinsert += " ,H0041"
                    mySqlinsert += " ,H0042"
                    mySqlinsert += " ,H0043"
                    mySqlinsert += " ,H0044"
                    mySqlinsert += " ,H0045"
                    mySqlinsert += " ,H0047"
                    mySqlinsert += " ,H0048"
                    mySqlinsert += ")"
                    mySqlinsert += " values("
                    mySqlinsert += " '" & rs("tb1_NENDO") & "'"
                    ' TUKI is null and the text columns are blank. The other numeric columns are
                    ' 0, so only the two sums carry data into HENY08WK2.
                    mySqlinsert += ",null"
                    mySqlinsert += "," & rs("tb1_TCD")
                    mySqlinsert += "," & rs("tb1_HCD")
                    mySqlinsert += "," & rs("tb1_DIV")
                    ' CHKKEY is quoted as text, while TCD, HCD and DIV are written unquoted as
                    ' numbers.
                    mySqlinsert += ",'" & rs("tb1_CHKKEY") & "'"
                    mySqlinsert += ",''"
                    mySqlinsert += ",''"
                    mySqlinsert += ",''"
                    mySqlinsert += ",''"
                    mySqlinsert += ",''"
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & rs("tb1_H0044")
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & 0
                    mySqlinsert += "," & rs("tb1_H0048")
                    mySqlinsert += ");"
                    db.ExecuteSql(mySqlinsert)
                End While
            End If
            HB37集6 = True
            ' Exit Function inside Try still runs the Finally block, so the reader is disposed on
            ' success too.
            Exit Function
        Catch ex As Exception
            Throw New Exception("HB37集6 " & ex.Message, ex)
        Finally
            If rs IsNot Nothing Then rs.Dispose()
        End Try
    End Function
    Public Function HB37集7() As Boolean
        Dim rs As OdbcDataReader = Nothing
        Dim rs2 As OdbcDataReader = Nothing

        Dim mySql As String
        '合計行計算
        HB37集7 = False
        mySql = "select "
        mySql += " tb1.PKSEQ as tb1_PKSEQ"
        mySql += ",tb2.HCD as tb2_HCD"
        mySql += ",tb2.H0044 as tb2_H0044"
        mySql += ",tb2.H0048 as tb2_H0048"
        mySql += " from HB03072 as tb1"
        ' Each HENY08WK2 row with the same year and prefecture joins the seed row. The where
        ' clause keeps only HCD from 300 to 887 and seed rows with DIV01 = 0, so one seed row can
        ' appear once per matching partner.
        mySql += " inner join HENY08WK2 as tb2 on tb1.NENDO = " & " tb2.NENDO and tb1.TCD = " & " tb2.TCD"
        mySql += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "'  " & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "" & " and " & " tb1.NENDO = tb2.NENDO " & " and " & " tb1.TCD = tb2.TCD " & " and " & " tb2.HCD between 300 and 887 " & " and " & " tb1.DIV01 = 0"
        Try
            '対象相手先のリスト
            rs = db.ExecuteSql2(mySql)
            Dim mysql2 As String
            If rs.HasRows = True Then
                ' Each joined row triggers a separate read and update of the same PKSEQ row. N
                ' matching partners therefore add N times into the totals.
                While rs.Read
                    mySql = "select "
                    mySql += " tb1.NENDO as tb1_NENDO"
                    mySql += ",tb1.TCD as tb1_TCD"
                    mySql += ",tb1.HB011101 as tb1_HB011101"
                    mySql += ",tb1.HB011102 as tb1_HB011102"
                    mySql += ",tb1.HB011103 as tb1_HB011103"

                    mySql += ",tb1.HB011201 as tb1_HB011201"
                    mySql += ",tb1.HB011202 as tb1_HB011202"
                    mySql += ",tb1.HB011203 as tb1_HB011203"

                    mySql += ",tb1.HB011301 as tb1_HB011301"
                    mySql += ",tb1.HB011302 as tb1_HB011302"
                    mySql += ",tb1.HB011303 as tb1_HB011303"

                    mySql += ",tb1.HB011401 as tb1_HB011401"
                    mySql += ",tb1.HB011402 as tb1_HB011402"
                    mySql += ",tb1.HB011403 as tb1_HB011403"

                    mySql += " from HB03072 as tb1"
                    mySql += " where PKSEQ = " & rs("tb1_PKSEQ") & ";"

                    ' The result of Read is not checked; the row is expected to exist because its
                    ' PKSEQ came from the outer query.
                    rs2 = db.ExecuteSql2(mySql)
                    rs2.Read()

                    ' The range test repeats the SQL filter, so for rows returned here the adding
                    ' branch is the one used. For example, two partners with H0044 of 10 and 4 and
                    ' H0048 of 3 and 1, starting from zeros, end with HB011102 = 2, HB011202 = 14,
                    ' HB011302 = 4 and HB011402 = (10 − 3) + (4 − 1) = 10.
                    Dim goukeiSuryou As Decimal = If(rs("tb2_HCD") >= 300 And rs("tb2_HCD") <= 887, rs2("tb1_HB011102") + 1, rs2("tb1_HB011102"))
                    Dim gokeiReceipt As Decimal = If(rs("tb2_HCD") >= 300 And rs("tb2_HCD") <= 887, rs2("tb1_HB011202") + rs("tb2_H0044"), rs2("tb1_HB011202"))
                    Dim gokeiBunkatsu As Decimal = If(rs("tb2_HCD") >= 300 And rs("tb2_HCD") <= 887, rs2("tb1_HB011302") + rs("tb2_H0048"), rs2("tb1_HB011302"))
                    Dim hyobikikanSuryou As Decimal = If(rs("tb2_HCD") >= 300 And rs("tb2_HCD") <= 887, rs2("tb1_HB011402") + (rs("tb2_H0044") - rs("tb2_H0048")), rs2("tb1_HB011402"))
                    ' Columns ending in 01 are reset to 0, and the 02 and 03 columns of each group
                    ' both receive the same running total.
                    mysql2 = "UPDATE HB03072 SET "

                    mysql2 += " HB011101 = " & " " & 0
                    mysql2 += ",HB011102 = " & " " & goukeiSuryou
                    mysql2 += ",HB011103 = " & " " & goukeiSuryou

                    mysql2 += ",HB011201 = " & " " & 0
                    mysql2 += ",HB011202 = " & " " & gokeiReceipt
                    mysql2 += ",HB011203 = " & " " & gokeiReceipt

                    mysql2 += ",HB011301 = " & " " & 0
                    mysql2 += ",HB011302 = " & " " & gokeiBunkatsu
                    mysql2 += ",HB011303 = " & " " & gokeiBunkatsu

                    mysql2 += ",HB011401 = " & " " & 0
                    mysql2 += ",HB011402 = " & " " & hyobikikanSuryou
                    mysql2 += ",HB011403 = " & " " & hyobikikanSuryou

                    mysql2 += " where PKSEQ = " & rs("tb1_PKSEQ") & ";"

                    db.ExecuteSql(mysql2)
                    ' The inner reader is disposed on every pass so the next pass can open a new
                    ' one; the Finally block also covers a failure partway through a pass.
                    rs2.Dispose()
                End While
            End If
            HB37集7 = True
            Exit Function
        Catch ex As Exception
            Throw New Exception("HB37集7 " & ex.Message, ex)
        Finally
            If rs2 IsNot Nothing Then rs2.Dispose()
            If rs IsNot Nothing Then rs.Dispose()
        End Try
    End Function
    Public Function HB38集0() As Boolean
        Dim rs As OdbcDataReader = Nothing
        Dim mySql As String
        '退避テーブルを空にする。
        HB38集0 = False
        mySql = ""
        ' Only rows whose NENDO equals gﾈﾝﾄﾞ are deleted, and rows for other years stay.
        mySql &= "  Delete From HB03081 as tb1 "
        mySql &= "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
        Try
            db.ExecuteSql(mySql)
            ' Deleting zero rows is not an error, so the function returns True even when the year
            ' had no rows.
            HB38集0 = True
        Catch ex As Exception
            Throw New Exception("HB38集0 " & ex.Message, ex)
        End Try

    End Function

    Public Function HB38集0G() As Boolean
        Dim rs As OdbcDataReader = Nothing
        Dim mySql As String
        '退避テーブルを空にする。
        HB38集0G = False
        mySql = ""
        ' Same per-year delete as HB38集0, applied to HB03082.
        mySql &= "  Delete From HB03082 as tb1 "
        mySql &= "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
        Try
            db.ExecuteSql(mySql)
            HB38集0G = True
        Catch ex As Exception
            Throw New Exception("HB38集0G " & ex.Message, ex)
        End Try

    End Function
End Class
