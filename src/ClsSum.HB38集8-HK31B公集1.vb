Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsSum

    ''' <summary>
    ''' Rewrites the HB0211xx summary columns of HB03082 for the selected year and prefecture, one
    ''' row at a time.
    ''' </summary>
    Public Function HB38集8() As Boolean
        '    摘要:
        '  前期繰越の当月以降を集計
        '引数:   
        '戻り値:True  = 実行成功、False = 例外発生
        Dim rd1 As OdbcDataReader = Nothing
        Dim rd2 As OdbcDataReader = Nothing
        Dim flag As Boolean = False

        Dim sql As String = ""
        Dim sql2 As String
        Dim 年前期纏越額 As Decimal
        Dim 年前期一般会計繰入額 As Decimal
        Dim 前期一般会計繰入額 As Decimal
        Dim 年後期一般会計繰入額 As Decimal

        sql = "select "
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & " from HB03082 as tb1"
        sql = sql & "  where tb1.NENDO = ?"  '年度
        sql = sql & "  and "
        sql = sql & " tb1.TCD = ?" '都道府県ページ選択画面
        ' Only DIV01 = 0 rows are summarised, and the same value filters the three source tables.
        sql = sql & " and  tb1.DIV01 = 0 "
        Try

            rd1 = db.ExecuteSql2(sql, -1, New Object() {gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ})
            If rd1.HasRows Then

                While rd1.Read

                    sql = "select "
                    sql = sql & " tb1.NENDO as tb1_NENDO"
                    sql = sql & ",tb1.TCD as tb1_TCD"
                    sql = sql & ",tb1.HB021101 as tb1_HB021101"
                    sql = sql & ",tb1.HB011102 as tb1_HB011102"
                    sql = sql & ",tb1.NENDO  as tb1_NENDO "
                    sql = sql & ",tb1.TCD  as tb1_TCD "
                    sql = sql & ",tb1.HB021102 as tb1_HB021102"
                    sql = sql & ",tb1.HB021103 as tb1_HB021103"
                    sql = sql & ",tb1.HB021201 as tb1_HB021201"
                    sql = sql & ",tb1.HB011202 as tb1_HB011202"
                    sql = sql & ",tb1.HB021202 as tb1_HB021202"
                    sql = sql & ",tb1.HB021203 as tb1_HB021203"
                    sql = sql & ",tb1.HB021301 as tb1_HB021301"
                    sql = sql & ",tb1.HB011302 as tb1_HB011302"
                    sql = sql & ",tb1.HB021302 as tb1_HB021302"
                    sql = sql & ",tb1.HB021303 as tb1_HB021303"
                    sql = sql & ",tb1.HB021401 as tb1_HB021401"
                    sql = sql & ",tb1.HB011402 as tb1_HB011402"
                    sql = sql & ",tb1.HB021402 as tb1_HB021402"
                    sql = sql & ",tb1.HB021403 as tb1_HB021403"
                    sql = sql & " from HB03082 as tb1"
                    sql += " where PKSEQ = ?;"
                    rd2 = db.ExecuteSql2(sql, -1, New Object() {rd1("tb1_PKSEQ")})
                    ' The PKSEQ comes from rd1 under the same filter, so the row is expected to
                    ' exist and only one is read.
                    rd2.Read()

                    年前期纏越額 = rd2("tb1_HB011102") + Refer2("HB03052", "HB011102", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03062", "HB011102", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03072", "HB011102", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "")
                    年前期一般会計繰入額 = rd2("tb1_HB011202") + Refer2("HB03052", "HB011202", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03062", "HB011202", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03072", "HB011202", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "")
                    前期一般会計繰入額 = rd2("tb1_HB011302") + Refer2("HB03052", "HB011302", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03062", "HB011302", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03072", "HB011302", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "")
                    年後期一般会計繰入額 = rd2("tb1_HB011402") + Refer2("HB03052", "HB011402", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03062", "HB011402", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03072", "HB011402", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "")


                    ' Each amount is this row's HB0111xx plus the same column from HB03052,
                    ' HB03062 and HB03072 for the same year, prefecture and DIV01 = 0. For
                    ' example, 100 here and 20, 30, 0 there give HB021101 = 0, HB021102 = 150 and
                    ' HB021103 = 150.
                    sql2 = "UPDATE HB03082 SET "
                    sql2 = sql2 & " HB021101 = ?"
                    sql2 = sql2 & ",HB021102 = ?"
                    sql2 = sql2 & ",HB021103 = ?"
                    sql2 = sql2 & ",HB021201 = ?"
                    sql2 = sql2 & ",HB021202 = ?"
                    sql2 = sql2 & ",HB021203 = ?"
                    sql2 = sql2 & ",HB021301 = ?"
                    sql2 = sql2 & ",HB021302 = ?"
                    sql2 = sql2 & ",HB021303 = ?"
                    sql2 = sql2 & ",HB021401 = ?"
                    sql2 = sql2 & ",HB021402 = ?"
                    sql2 = sql2 & ",HB021403 = ?"

                    sql2 += " where PKSEQ = ?;"
                    db.ExecuteSql(sql2, -1, New Object() {0, 年前期纏越額, 年前期纏越額, 0, 年前期一般会計繰入額, 年前期一般会計繰入額, 0, 前期一般会計繰入額, 前期一般会計繰入額, 0, 年後期一般会計繰入額, 年後期一般会計繰入額, rd1("tb1_PKSEQ")})
                    rd2.Dispose()

                End While
            End If

            ' The catch rethrows, so this method returns True or throws, and False is never
            ' returned.
            flag = True
        Catch ex As Exception
            Throw New Exception("HB38集8 " & ex.Message, ex)
        Finally
            If rd2 IsNot Nothing Then
                rd2.Dispose()
            End If
            If rd1 IsNot Nothing Then
                rd1.Dispose()
            End If
        End Try
        Return flag
    End Function

    ''' <summary>
    ''' Clears the year's HB03091 rows (様式７－９ detail) so they can be rebuilt, as HB38集0 does
    ''' for HB03081.
    ''' </summary>
    Public Function HB39集0() As Boolean
        Dim mySql As String
        HB39集0 = False
        mySql = ""
        mySql &= "  Delete From HB03091 as tb1 "
        mySql &= "  where tb1.NENDO = ?"
        Try
            db.ExecuteSql(mySql, -1, New Object() {gﾈﾝﾄﾞ})
            HB39集0 = True
        Catch ex As Exception
            Throw New Exception("HB39集0 " & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Clears the year's HB03092 rows (様式７－９ summary), as HB38集0G does for HB03082.
    ''' </summary>
    Public Function HB39集0G() As Boolean
        Dim mySql As String
        HB39集0G = False
        mySql = ""
        mySql &= "  Delete From HB03092 as tb1 "
        mySql &= "  where tb1.NENDO = ?"
        Try
            db.ExecuteSql(mySql, -1, New Object() {gﾈﾝﾄﾞ})
            HB39集0G = True
        Catch ex As Exception
            Throw New Exception("HB39集0G " & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Work rows for 様式７－９: the same HENY08WK rows HB38集1 builds from HENY08032 (HCD 300–887).
    ''' </summary>
    Public Function HB39集1() As Boolean
        Return HB38集1()
    End Function

    ''' <summary>
    ''' One HB03091 row per insurer of the work rows: HB0011 = number of work rows, HB0012 = their
    ''' H0044 total (the count and amount HB38集4 adds into HB03081 per category).
    ''' </summary>
    Public Function HB39集2() As Boolean
        Dim rs As OdbcDataReader = Nothing
        Dim sql As String = "select NENDO as tb1_NENDO, TCD as tb1_TCD, HCD as tb1_HCD, count(*) as tb1_CNT, sum(H0044) as tb1_H0044"
        sql &= " from HENY08WK"
        sql &= " where NENDO = ? and TCD = ?"
        sql &= " group by NENDO, TCD, HCD order by HCD"
        Try
            rs = db.ExecuteSql2(sql, -1, New Object() {gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ})
            Do While rs.Read
                db.ExecuteSql("insert into HB03091(NENDO, TCD, HCD, HB0011, HB0012) values(?, ?, ?, ?, ?)", -1,
                              New Object() {rs("tb1_NENDO"), rs("tb1_TCD"), rs("tb1_HCD"), rs("tb1_CNT"), If(IsDBNull(rs("tb1_H0044")), 0D, rs("tb1_H0044"))})
            Loop
            Return True
        Catch ex As Exception
            Throw New Exception("HB39集2 " & ex.Message, ex)
        Finally
            If rs IsNot Nothing Then rs.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The prefecture's HB03092 row (HCD03 = 0, the mark HMENU3 looks for): 件数03 = number of
    ''' insurers in HB03091, HB001103/HB001203 = totals of HB0011/HB0012. No row when HB03091 is empty.
    ''' </summary>
    Public Function HB39集3() As Boolean
        Dim rs As OdbcDataReader = Nothing
        Dim sql As String = "select count(*) as tb1_CNT, sum(HB0011) as tb1_HB0011, sum(HB0012) as tb1_HB0012"
        sql &= " from HB03091"
        sql &= " where NENDO = ? and TCD = ?"
        Try
            rs = db.ExecuteSql2(sql, -1, New Object() {gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ})
            If rs.Read AndAlso rs("tb1_CNT") > 0 Then
                db.ExecuteSql("insert into HB03092(NENDO, TCD, HCD03, 件数03, HB001103, HB001203) values(?, ?, 0, ?, ?, ?)", -1,
                              New Object() {gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, rs("tb1_CNT"), rs("tb1_HB0011"), rs("tb1_HB0012")})
            End If
            Return True
        Catch ex As Exception
            Throw New Exception("HB39集3 " & ex.Message, ex)
        Finally
            If rs IsNot Nothing Then rs.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Deletes every HENK03公 summary row of the year (all prefectures), as H01公集0 does for
    ''' HENY01公, before HK31公集2/HK31公集1.
    ''' </summary>
    Public Function HK31公集0() As Boolean
        Dim sql As String
        HK31公集0 = False
        sql = "  Delete From HENK03公 as tb1 "
        sql &= "  where tb1.NENDO = ?"
        Try
            db.ExecuteSql(sql, -1, New Object() {gﾈﾝﾄﾞ})
            HK31公集0 = True
        Catch oExcept As Exception
            Throw New Exception("HK31公集0 " & oExcept.Message, oExcept)
        End Try
    End Function

    ''' <summary>
    ''' Deletes every HENK03B公 summary row of the year (all prefectures), before HK31B公集1.
    ''' </summary>
    Public Function HK31B公集0() As Boolean
        Dim sql As String
        HK31B公集0 = False
        sql = "  Delete From HENK03B公 as tb1 "
        sql &= "  where tb1.NENDO = ?"
        Try
            db.ExecuteSql(sql, -1, New Object() {gﾈﾝﾄﾞ})
            HK31B公集0 = True
        Catch oExcept As Exception
            Throw New Exception("HK31B公集0 " & oExcept.Message, oExcept)
        End Try
    End Function

    ''' <summary>
    ''' Inserts the prefecture's HENK03B公 row (HCD 999) from HENY01公, as HK31公集1 does for HENK03公.
    ''' The figures are those HK31B公集2 (ClsKousin) writes: H0011/H0012 = H0061+H0065 / H0081,
    ''' H0021 = HENY11公.H0082, H0061/H0062 = H0064 / H0121, H0071/H0072 = HENY08002公 H5313 / H5303,
    ''' H0081/H0082 = H0063 / H0141, H0091/H0092 = H0066 / H0171.
    ''' </summary>
    Function HK31B公集1() As Boolean

        Dim OdbcDR As OdbcDataReader = Nothing

        Dim SQL As String = "select tb1.TCD as tb1_TCD"
        SQL &= ",tb1.H0061 + tb1.H0065 as tb1_H0011, tb1.H0081 as tb1_H0081, tb2.H0082 as tb2_H0082"
        SQL &= ",tb1.H0064 as tb1_H0064, tb1.H0121 as tb1_H0121, tb3.H5313 as tb3_H5313, tb3.H5303 as tb3_H5303"
        SQL &= ",tb1.H0063 as tb1_H0063, tb1.H0141 as tb1_H0141, tb1.H0066 as tb1_H0066, tb1.H0171 as tb1_H0171"
        SQL &= " from HENY01公 as tb1"
        SQL &= " left join HENY11公 as tb2 on tb2.NENDO = tb1.NENDO and tb2.TCD = tb1.TCD and tb2.HCD = tb1.HCD"
        SQL &= " left join HENY08002公 as tb3 on tb3.NENDO = tb1.NENDO and tb3.TCD = tb1.TCD and tb3.HCD = tb1.HCD"
        SQL &= " where tb1.NENDO = ? and tb1.TCD = ? and tb1.HCD = 999"

        Try
            OdbcDR = db.ExecuteSql2(SQL, -1, New Object() {gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ})
            While OdbcDR.Read
                ' CHKKEY: year, "000000", TCD (2 digits), HCD 999 and "00", as in HK31公集1.
                Dim v As New List(Of Object) From {gﾈﾝﾄﾞ, OdbcDR("tb1_TCD"), gﾈﾝﾄﾞ.ToString("yyyy") & "000000" & CDec(OdbcDR("tb1_TCD")).ToString("00") & "99900"}
                For Each c As String In New String() {"tb1_H0011", "tb1_H0081", "tb2_H0082", "tb1_H0064", "tb1_H0121", "tb3_H5313",
                                                      "tb3_H5303", "tb1_H0063", "tb1_H0141", "tb1_H0066", "tb1_H0171"}
                    v.Add(If(IsDBNull(OdbcDR(c)), 0D, CDec(OdbcDR(c))))
                Next
                v.Add(Now)
                db.ExecuteSql("insert into HENK03B公(NENDO, TUKI, TCD, HCD, DIV, CHKKEY, H0011, H0012, H0021, H0061, H0062, H0071, H0072" &
                              ", H0081, H0082, H0091, H0092, SEL, CDATE) values(?, null, ?, 999, 0, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 0, ?)", -1, v.ToArray())
            End While
            Return True

        Catch ex As Exception
            Throw New Exception("HK31B公集1 " & ex.Message, ex)
        Finally
            If OdbcDR IsNot Nothing Then OdbcDR.Dispose()
        End Try

    End Function

End Class
