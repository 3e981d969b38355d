' Builds summary tables from the HENY08WK worksheet in four steps. HB32集2 empties HENY08WK2 and
' refills it with sums of H0044 and H0048 from HENY08WK. HB32集3 adds one zero-total row to HB03021
' for each year, TCD and H0002 group. HB32集4 then adds the HENY08WK2 amounts into those HB03021
' rows for the year in gﾈﾝﾄﾞ and the TCD in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so it depends on 集2 and 集3 having run
' first. HB32集5 inserts a zeroed HB03022 row for the same TCD. Option Strict Off allows the
' late-bound arithmetic and concatenation on reader values.
Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsSum

#Region "集計"
    ''' <summary>
    ''' Produces one HENY08WK2 row per distinct NENDO, TCD, HCD, DIV, CHKKEY and H0002 combination
    ''' in HENY08WK, carrying the summed H0044 and H0048.
    ''' </summary>
    Public Function HB32集2() As Boolean
        Dim Rs As OdbcDataReader = Nothing
        Dim result As Boolean = False
        Dim sql As String
        Dim sqlsum As String
        Dim KINGAKU_ZKIN As Decimal
        Dim KINGAKU_ZM3 As Decimal
        Try

            ' The table is cleared first so that running the step again replaces the earlier
            ' totals instead of adding a second copy of them.
            sql =
                "delete from HENY08WK2"
            db.ExecuteSql(sql)

            '集計処理
            sqlsum =
                "select " _
                & " NENDO as tb1_NENDO " _
                & ",TCD   as tb1_TCD " _
                & ",HCD   as tb1_HCD " _
                & ",DIV   as tb1_DIV " _
                & ",CHKKEY   as tb1_CHKKEY " _
                & ",H0002 as tb1_H0002" _
                & ",sum(H0044) as tb1_H0044" _
                & ",sum(H0048) as tb1_H0048" _
           & " from HENY08WK" _
           & " group by nendo, tcd, hcd, div, chkkey, H0002;"

            Rs = db.ExecuteSql2(sqlsum)

            If Rs.HasRows Then
                While Rs.Read()


                    KINGAKU_ZKIN = CDec(Rs("tb1_H0044"))
                    KINGAKU_ZM3 = CDec(Rs("tb1_H0048"))
                    sql = "insert into HENY08WK2("
                    sql += "  NENDO"
                    sql += " ,TUKI"
                    sql += " ,TCD"
                    sql += " ,HCD"
                    sql += " ,DIV"
                    sql += " ,CHKKEY"
                    sql += " ,H0001"
                    sql += " ,H0002"
                    sql += " ,H0003"
                    sql += " ,H0004"
                    sql += " ,H0040"
                    sql += " ,H0041"
                    sql += " ,H0042"
                    sql += " ,H0043"
                    sql += " ,H0044"
                    sql += " ,H0045"
                    sql += " ,H0047"
                    sql += " ,H0048"
                    sql += ")"
                    sql += " values("
                    sql += " '" & SqlStr(Rs("tb1_NENDO")) & "'"
                    ' TUKI is not part of the grouping, so the summed row has no month and gets
                    ' null.
                    sql += ",null"
                    ' TCD, HCD and DIV are inserted without quotes, so the SQL only works if they
                    ' read back as numbers.
                    sql += "," & Rs("tb1_TCD")
                    sql += "," & Rs("tb1_HCD")
                    sql += "," & Rs("tb1_DIV")
                    sql += ",'" & SqlStr(Rs("tb1_CHKKEY")) & "'"

                    sql += ",''" 'H0001 

                    sql += ",'" & SqlStr(Rs("tb1_H0002")) & "'" '大分類名

                    sql += ",''" 'H0003 

                    sql += ",''" 'H0004 

                    'モード
                    sql += ",''" 'H0040

                    '前年実数(千円のまま)
                    sql += "," & 0

                    '前年構成比
                    sql += "," & 0

                    '当年予算実数(千円のまま)
                    sql += "," & 0

                    '当年決算実数(千円のまま)
                    sql += "," & Rs("tb1_H0044") '"当年決算実数"

                    '当年決算構成比
                    sql += "," & 0

                    '前年ﾓｰﾄﾞ
                    sql += "," & 0

                    '当年実績m3
                    sql += "," & Rs("tb1_H0048") '"当年決算実数" 'm3へ

                    sql += ");"
                    db.ExecuteSql(sql)
                End While
            End If

            Return True
        Catch ex As Exception
            ' The method name is added in front of the message and the original exception is kept
            ' as the inner exception, so a caller running several steps can tell which one failed.
            Throw New Exception("HB32集2 " & ex.Message, ex)
        Finally
            ' Finally closes the reader whether the loop finished or threw.
            If Rs IsNot Nothing Then Rs.Dispose()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Inserts one header row into HB03021 for each NENDO, TCD and H0002 group in HENY08WK, with
    ''' all totals at zero so HB32集4 can add amounts into them.
    ''' </summary>
    Public Function HB32集3() As Boolean
        Dim Rs As OdbcDataReader = Nothing
        Dim result As Boolean = False
        Dim sql As String
        Dim sqlsum As String
        Dim csCNT As Decimal
        Try
            '集計処理
            sqlsum =
                "select " _
                & " tb1.NENDO as tb1_NENDO" _
                & ",tb1.TCD as tb1_TCD" _
                & ",tb1.H0002 as tb1_H0002" _
                & ",tb1.NENDO  as tb1_NENDO " _
                & " from HENY08WK as tb1" _
                & " group by tb1.NENDO , tb1.TCD , tb1.H0002;"

            Rs = db.ExecuteSql2(sqlsum)

            If Rs.HasRows Then
                While Rs.Read()
                    ' A fixed 999 forms the middle block of the CHKKEY that is built below.
                    csCNT = 999

                    sql = "insert into HB03021("
                    sql += "  NENDO"
                    sql += " ,TCD"
                    sql += " ,HCD"
                    sql += " ,DIV"
                    sql += " ,CHKKEY"
                    sql += " ,HB0001"
                    sql += " ,HB0002"
                    sql += " ,HB0010"
                    sql += " ,HB0011"
                    sql += " ,HB0012"
                    sql += " ,HB0013"
                    sql += " ,HB0014"
                    sql += ")"
                    sql += " values("
                    sql += " '" & SqlStr(Rs("tb1_NENDO")) & "'"
                    sql += "," & Rs("tb1_TCD")
                    ' The header rows get HCD 999 and DIV 0, and HB32集4 only updates rows that
                    ' have DIV = 0.
                    sql += "," & 999
                    sql += "," & 0

                    ' CHKKEY is the first four characters of NENDO, then "000000", then TCD, then
                    ' csCNT, then H0002. For example, NENDO starting "ABCD" with numeric TCD 5 and
                    ' H0002 3 gives "ABCD" & "000000" & "05" & "999" & "03". Substring throws if
                    ' NENDO is shorter than four characters.
                    sql += ",'" & SqlStr(Rs("tb1_NENDO").ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", Rs("tb1_TCD")) _
                        & String.Format("{0:000}", csCNT) _
                        & String.Format("{0:00}", Rs("tb1_H0002"))) & "'" 'HCD桁数11桁

                    sql += ",''" 'HB0001

                    sql += ",'" & SqlStr(Rs("tb1_H0002")) & "'" '大分類区分 2018/09/21 追加
                    ' HB0010 holds whatever Refer returns from 附表大区分 for this year with 区分 = 1 and
                    ' 大CD equal to H0002, with quotes doubled.
                    sql += ",'" & SqlStr(Refer("附表大区分", "大名称", "NENDO = '" & SqlStr(Rs("tb1_NENDO")) & "' And " _
                                       & "区分" & " = " & "1" & " And " _
                                       & "大CD" & " = " & "'" & SqlStr(Rs("tb1_H0002")) & "'", "")) & "'" '大分類名

                    ' The count and both amounts start at zero, and HB0014 (their difference)
                    ' starts at zero too.
                    sql += "," & 0 'HB0011
                    sql += "," & 0 'HB0012 
                    sql += "," & 0 'HB0013 
                    sql += "," & 0 'HB0014 

                    sql += ");"
                    db.ExecuteSql(sql)
                End While
            End If

            Return True
        Catch ex As Exception
            Throw New Exception("HB32集3 " & ex.Message, ex)
        Finally
            If Rs IsNot Nothing Then Rs.Dispose()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Adds HENY08WK2 amounts into the DIV 0 rows of HB03021 for the current year and TCD, joined
    ''' on NENDO, TCD and H0002 = HB0002.
    ''' </summary>
    Public Function HB32集4() As Boolean
        Dim Rs As OdbcDataReader = Nothing
        Dim Rs1 As OdbcDataReader = Nothing
        Dim result As Boolean = False
        Dim sqlsum As String
        Try
            '集計処理
            sqlsum =
                   "select " _
                & " tb1.PKSEQ as tb1_PKSEQ" _
                & ",tb2.H0044 as tb2_H0044" _
                & ",tb2.H0048 as tb2_H0048" _
                & " from HB03021 as tb1" _
                & " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HB0002 =  tb2.H0002" _
                & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.NENDO = tb2.NENDO " _
                & " and  tb1.TCD = tb2.TCD " _
                & " and  tb1.HB0002 = tb2.H0002 " _
                & " and  tb1.DIV = 0"

            ' HENY08WK2 can hold several rows with the same H0002 (one per HCD, DIV and CHKKEY),
            ' so one HB03021 row can come back several times, once for each matching row.
            Rs = db.ExecuteSql2(sqlsum)

            Dim sqlsel As String
            Dim PDCOKA_Y1 As Decimal
            Dim PDCOKA_Z1 As Decimal
            Dim syunyu As String
            If Rs.HasRows Then
                While Rs.Read()
                    sqlsel =
                    "select " _
                & " tb1.NENDO as tb1_NENDO" _
                & ",tb1.TCD as tb1_TCD" _
                & ",tb1.HCD as tb1_HCD" _
                & ",tb1.DIV as tb1_DIV" _
                & ",tb1.CHKKEY as tb1_CHKKEY" _
                & ",tb1.HB0001 as tb1_HB0001" _
                & ",tb1.HB0002 as tb1_HB0002" _
                & ",tb1.HB0010 as tb1_HB0010" _
                & ",tb1.HB0011 as tb1_HB0011" _
                & ",tb1.HB0012 as tb1_HB0012" _
                & ",tb1.HB0013 as tb1_HB0013" _
                & ",tb1.HB0014 as tb1_HB0014" _
                & " from HB03021 as tb1"
                    ' The target row is read again by PKSEQ on each pass, so a second match for
                    ' the same row adds to the totals already written by the first match.
                    sqlsel += " where PKSEQ = " & Rs("tb1_PKSEQ") & ";"
                    Rs1 = db.ExecuteSql2(sqlsel)
                    ' The result of Read is not checked, so the code relies on the PKSEQ row still
                    ' existing.
                    Rs1.Read()
                    ' These are the new HB0012 and HB0013 values. For example, stored 10 and 4
                    ' plus a match of 5 and 2 gives 15 and 6, which makes HB0014 equal 9.
                    PDCOKA_Y1 = Rs1("tb1_HB0012") + Rs("tb2_H0044")
                    PDCOKA_Z1 = Rs1("tb1_HB0013") + Rs("tb2_H0048")

                    syunyu = "UPDATE HB03021 SET "

                    ' HB0011 counts how many HENY08WK2 rows have been added into this header row.
                    ' Arithmetic binds tighter than &, so the sum is done before it is appended as
                    ' text.
                    syunyu += " HB0011 =  " & Rs1("tb1_HB0011") + 1

                    syunyu += ",HB0012 =  " & Rs1("tb1_HB0012") + Rs("tb2_H0044")
                    syunyu += ",HB0013 =  " & Rs1("tb1_HB0013") + Rs("tb2_H0048")
                    ' HB0014 is stored as the difference between the new HB0012 and the new
                    ' HB0013.
                    syunyu += ",HB0014 =  " & PDCOKA_Y1 - PDCOKA_Z1
                    syunyu += " where PKSEQ = " & Rs("tb1_PKSEQ") & ";"
                    db.ExecuteSql(syunyu)
                    ' The inner reader is closed inside the loop so only one of these readers is
                    ' open at a time.
                    Rs1.Dispose()
                End While
            End If

            result = True

            Return result
        Catch ex As Exception
            Throw New Exception("HB32集4 " & ex.Message, ex)
        Finally
            If Rs1 IsNot Nothing Then Rs1.Dispose()
            If Rs IsNot Nothing Then Rs.Dispose()
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Inserts an HB03022 row with all amounts at zero for the TCD in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, but only if
    ''' that TCD exists in 都道府県ﾏｽﾀ.
    ''' </summary>
    Public Function HB32集5() As Boolean
        Dim Rs As OdbcDataReader = Nothing
        Dim result As Boolean = False
        Dim sql As String
        Dim sqlsum As String
        Try
            '集計処理
            sqlsum =
                "select " _
                & " tb1.TCD as tb1_TCD" _
                & " from 都道府県ﾏｽﾀ as tb1" _
                & "  where tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "

            ' The filter is on a single TCD, so the loop inserts one row for each master row that
            ' matches.
            Rs = db.ExecuteSql2(sqlsum)

            If Rs.HasRows Then
                While Rs.Read()
                    sql = "insert into HB03022("
                    sql += "  NENDO"
                    sql += " ,TCD"
                    sql += " ,HCD01"
                    sql += " ,HCD02"
                    sql += " ,HCD03"
                    sql += " ,DIV01"
                    sql += " ,DIV02"
                    sql += " ,DIV03"
                    sql += " ,CHKKEY01"
                    sql += " ,CHKKEY02"
                    sql += " ,CHKKEY03"
                    sql += " ,HB011101"
                    sql += " ,HB011102"
                    sql += " ,HB011103"
                    sql += " ,HB011201"
                    sql += " ,HB011202"
                    sql += " ,HB011203"
                    sql += " ,HB011301"
                    sql += " ,HB011302"
                    sql += " ,HB011303"
                    sql += " ,HB011401"
                    sql += " ,HB011402"
                    sql += " ,HB011403"
                    sql += ")"
                    sql += " values("
                    sql += " '" & gﾈﾝﾄﾞ & "'"
                    sql += "," & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    ' The three HCD columns get 999, 888 and 0, and the three DIV columns all get
                    ' 0.
                    sql += "," & 999
                    sql += "," & 888
                    sql += "," & 0
                    sql += "," & 0
                    sql += "," & 0
                    sql += "," & 0
                    ' For TCD 5, the three keys are the first four characters of gﾈﾝﾄﾞ followed by
                    ' "000000" & "05" and then "88800", "99900" or "00000".
                    sql += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", Rs("tb1_TCD")) & "88800'" 'HCD桁数11桁
                    sql += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", Rs("tb1_TCD")) & "99900'" 'HCD桁数11桁
                    sql += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", Rs("tb1_TCD")) & "00000'" 'HCD桁数11桁
                    ' Twelve zeros fill HB0111 through HB0114, three columns for each.
                    sql += "," & 0
                    sql += "," & 0
                    sql += "," & 0
                    sql += "," & 0
                    sql += "," & 0
                    sql += "," & 0
                    sql += "," & 0
                    sql += "," & 0
                    sql += "," & 0
                    sql += "," & 0
                    sql += "," & 0
                    sql += "," & 0

                    sql += ");"
                    db.ExecuteSql(sql)
                End While
            End If

            Return True
        Catch ex As Exception
            Throw New Exception("HB32集5 " & ex.Message, ex)
        Finally
            If Rs IsNot Nothing Then Rs.Dispose()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Single quotes are doubled so the value can sit inside a quoted SQL literal. Convert.ToString
    ''' turns Nothing or DBNull into an empty string.
    ''' </summary>
    Private Shared Function SqlStr(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
#End Region

End Class
