' Derives carried-over totals for the current year and clears per-year rows from two other tables.
' HB34集8 lists the keys of HB03042 rows for the year in gﾈﾝﾄﾞ, the prefecture number in
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and DIV01 = 0. For each key it re-reads the row, adds four amounts to the same
' columns of the matching rows in HB03012, HB03022 and HB03032 (looked up with Refer2), and writes
' the sums back. HB35集0 and HB35集0G delete every row of HB03051 and HB03052 for the year. Each
' function returns True on success; on failure it throws an exception whose message starts with
' the function name.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Partial Public Class ClsSum

    Public Function HB34集8() As Boolean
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

        ' The outer query fetches only PKSEQ. Each row's values are then read with a separate
        ' query keyed on that PKSEQ.
        sql = "select "
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & " from HB03042 as tb1"
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "  '年度
        sql = sql & "  and "
        sql = sql & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " '都道府県ページ選択画面
        sql = sql & " and  tb1.DIV01 = 0 "
        Try

            rd1 = db.ExecuteSql2(sql)
            If rd1.HasRows Then

                While rd1.Read

                    ' Of these columns, only NENDO, TCD and the four
                    ' HB0111xx/HB0112xx/HB0113xx/HB0114xx amounts are read below.
                    sql = "select "
                    sql = sql & " tb1.NENDO as tb1_NENDO"
                    sql = sql & ",tb1.TCD as tb1_TCD"
                    sql = sql & ",tb1.HB021101 as tb1_HB021101"
                    sql = sql & ",tb1.HB011101 as tb1_HB011101"
                    sql = sql & ",tb1.NENDO  as tb1_NENDO "
                    sql = sql & ",tb1.TCD  as tb1_TCD "
                    sql = sql & ",tb1.HB021102 as tb1_HB021102"
                    sql = sql & ",tb1.HB021103 as tb1_HB021103"
                    sql = sql & ",tb1.HB021201 as tb1_HB021201"
                    sql = sql & ",tb1.HB011201 as tb1_HB011201"
                    sql = sql & ",tb1.HB021202 as tb1_HB021202"
                    sql = sql & ",tb1.HB021203 as tb1_HB021203"
                    sql = sql & ",tb1.HB021301 as tb1_HB021301"
                    sql = sql & ",tb1.HB011301 as tb1_HB011301"
                    sql = sql & ",tb1.HB021302 as tb1_HB021302"
                    sql = sql & ",tb1.HB021303 as tb1_HB021303"
                    sql = sql & ",tb1.HB021401 as tb1_HB021401"
                    sql = sql & ",tb1.HB011401 as tb1_HB011401"
                    sql = sql & ",tb1.HB021402 as tb1_HB021402"
                    sql = sql & ",tb1.HB021403 as tb1_HB021403"
                    sql = sql & " from HB03042 as tb1"
                    sql += " where PKSEQ = " & rd1("tb1_PKSEQ") & ";"
                    rd2 = db.ExecuteSql2(sql)
                    ' rd2 is read once without checking the result, because each PKSEQ comes from
                    ' the same table.
                    rd2.Read()

                    年前期纏越額 = rd2("tb1_HB011101") + Refer2("HB03012", "HB011101", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03022", "HB011101", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03032", "HB011101", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "")
                    年前期一般会計繰入額 = rd2("tb1_HB011201") + Refer2("HB03012", "HB011201", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03022", "HB011201", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03032", "HB011201", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "")
                    前期一般会計繰入額 = rd2("tb1_HB011301") + Refer2("HB03012", "HB011301", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03022", "HB011301", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03032", "HB011301", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "")
                    年後期一般会計繰入額 = rd2("tb1_HB011401") + Refer2("HB03012", "HB011401", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03022", "HB011401", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "") + Refer2("HB03032", "HB011401", "NENDO = '" & rd2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rd2("tb1_TCD") & " And " & "DIV01" & " = " & "0", "")


                    ' Each total is this row's amount plus the same column from HB03012, HB03022
                    ' and HB03032, matched on this row's NENDO, TCD and DIV01 = 0. For example, if
                    ' HB011101 is 100 and the three lookups return 20, 30 and 50, HB021101 and
                    ' HB021103 both become 200.
                    sql2 = "UPDATE HB03042 SET "
                    sql2 = sql2 & " HB021101 =  " & 年前期纏越額
                    ' Each xx02 column is set to 0, so each xx03 column equals its xx01 column.
                    sql2 = sql2 & ",HB021102 =  " & 0
                    sql2 = sql2 & ",HB021103 =  " & 年前期纏越額
                    sql2 = sql2 & ",HB021201 =  " & 年前期一般会計繰入額
                    sql2 = sql2 & ",HB021202 =  " & 0
                    sql2 = sql2 & ",HB021203 =  " & 年前期一般会計繰入額
                    sql2 = sql2 & ",HB021301 =  " & 前期一般会計繰入額
                    sql2 = sql2 & ",HB021302 =  " & 0
                    sql2 = sql2 & ",HB021303 =  " & 前期一般会計繰入額
                    sql2 = sql2 & ",HB021401 =  " & 年後期一般会計繰入額
                    sql2 = sql2 & ",HB021402 =  " & 0
                    sql2 = sql2 & ",HB021403 =  " & 年後期一般会計繰入額

                    ' The update targets the same PKSEQ that rd1 is currently positioned on.
                    sql2 += " where PKSEQ = " & rd1("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sql2)
                    ' rd2 is disposed on every pass so that only one per-row reader is open at a
                    ' time.
                    rd2.Dispose()

                End While
            End If

            ' flag becomes True only after every key has been processed.
            flag = True
        Catch ex As Exception
            ' Errors are rethrown with context rather than returned, so the caller sees an
            ' exception and never receives False.
            Throw New Exception("HB34集8 " & ex.Message, ex)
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
    ''' Removes all HB03051 rows for the year in gﾈﾝﾄﾞ. Unlike HB34集8, there is no prefecture or
    ''' DIV01 filter.
    ''' </summary>
    Public Function HB35集0() As Boolean
        '    摘要:退職給付費用の引継金額の集計
        'について金額の誘導処理とする。
        '引数:   
        '戻り値:True  = 実行成功、False = 例外発生
        Dim flag As Boolean = False

        Dim sql As String = ""

        sql = "  Delete From HB03051 as tb1 "
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " '年度

        Try
            ' If no rows match, the delete affects nothing and the function still returns True.
            db.ExecuteSql(sql)

            flag = True
        Catch ex As Exception
            Throw New Exception("HB35集0 " & ex.Message, ex)

        End Try
        Return flag
    End Function

    ''' <summary>
    ''' Does the same as HB35集0, but on HB03052.
    ''' </summary>
    Public Function HB35集0G() As Boolean
        '    摘要:退職給付費用の引継金額の集計
        'について金額の誘導処理とする。
        '引数:   
        '戻り値:True  = 実行成功、False = 例外発生
        Dim flag As Boolean = False

        Dim sql As String = ""

        sql = "  Delete From HB03052 as tb1 "
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " '年度

        Try
            db.ExecuteSql(sql)

            flag = True
        Catch ex As Exception
            Throw New Exception("HB35集0G " & ex.Message, ex)

        End Try
        Return flag
    End Function


End Class
