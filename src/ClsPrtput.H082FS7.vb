' Copies per-DIV figures from HENY09F21 into the HENYFINP32 row with the same NENDO, TCD and HCD,
' as a data-preparation step for form 82. H082FS7 reads the joined rows for the year in gﾈﾝﾄﾞ and
' the code in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, keeping only DIV values 31 through 45, and issues a separate UPDATE
' through db for each one. The DIV value picks a two-digit slot from 01 to 15 (DIV minus 30). The
' source columns H0010 to H0015 and H0017 to H0019 each land in that slot of a matching column
' group. QuoteSqlText turns values into quoted SQL text literals and is used for NENDO and H0010,
' while the other copied values are spliced in unquoted. Both gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ must be set
' before the call, because they are read while the query text is built.
Option Explicit On
Imports System.Data.Odbc

Imports System.Math
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class ClsPrtput
#Region "データセット 様式番号：82"
    ''' <summary>
    ''' データセット前処理（HENY09F21からのコピー処理）
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>様式番号：82</remarks>
    Public Function H082FS7() As Boolean
        ' Declared outside the Try so that the Finally block can dispose it. It stays Nothing if
        ' the query call throws, and the check in Finally allows for that.
        Dim OdRd As OdbcDataReader = Nothing
        ' Assigning to the function name sets the return value. It becomes True only after every
        ' update has run, and the Catch rethrows, so a caller sees either True or an exception,
        ' never False.
        H082FS7 = False
        ' wkSql holds only the read query; each UPDATE statement is built separately in tbSql
        ' inside the loop.
        Dim wkSql As String
        ' The SELECT is built column by column. Each column gets a tb1_ or tb2_ alias so that
        ' same-named columns from the two joined tables, such as NENDO, stay apart when the reader
        ' looks them up by name.
        wkSql = "select "
        '個人住民税
        wkSql += " tb1.NENDO as tb1_NENDO"
        wkSql += ",tb1.TCD as tb1_TCD"
        wkSql += ",tb1.HCD as tb1_HCD"
        wkSql += ",tb1.H301001 as tb1_H301001"
        wkSql += ",tb1.H301002 as tb1_H301002"
        wkSql += ",tb1.H301003 as tb1_H301003"
        wkSql += ",tb1.H301004 as tb1_H301004"
        wkSql += ",tb1.H301005 as tb1_H301005"
        wkSql += ",tb1.H301006 as tb1_H301006"
        wkSql += ",tb1.H301007 as tb1_H301007"
        wkSql += ",tb1.H301008 as tb1_H301008"
        wkSql += ",tb1.H301009 as tb1_H301009"
        wkSql += ",tb1.H301010 as tb1_H301010"
        wkSql += ",tb1.H301011 as tb1_H301011"
        wkSql += ",tb1.H301012 as tb1_H301012"
        wkSql += ",tb1.H301013 as tb1_H301013"
        wkSql += ",tb1.H301014 as tb1_H301014"
        wkSql += ",tb1.H301015 as tb1_H301015"
        wkSql += ",tb1.H301101 as tb1_H301101"
        wkSql += ",tb1.H301102 as tb1_H301102"
        wkSql += ",tb1.H301103 as tb1_H301103"
        wkSql += ",tb1.H301104 as tb1_H301104"
        wkSql += ",tb1.H301105 as tb1_H301105"
        wkSql += ",tb1.H301106 as tb1_H301106"
        wkSql += ",tb1.H301107 as tb1_H301107"
        wkSql += ",tb1.H301108 as tb1_H301108"
        wkSql += ",tb1.H301109 as tb1_H301109"
        wkSql += ",tb1.H301110 as tb1_H301110"
        wkSql += ",tb1.H301111 as tb1_H301111"
        wkSql += ",tb1.H301112 as tb1_H301112"
        wkSql += ",tb1.H301113 as tb1_H301113"
        wkSql += ",tb1.H301114 as tb1_H301114"
        wkSql += ",tb1.H301115 as tb1_H301115"
        wkSql += ",tb1.H301201 as tb1_H301201"
        wkSql += ",tb1.H301202 as tb1_H301202"
        wkSql += ",tb1.H301203 as tb1_H301203"
        wkSql += ",tb1.H301204 as tb1_H301204"
        wkSql += ",tb1.H301205 as tb1_H301205"
        wkSql += ",tb1.H301206 as tb1_H301206"
        wkSql += ",tb1.H301207 as tb1_H301207"
        wkSql += ",tb1.H301208 as tb1_H301208"
        wkSql += ",tb1.H301209 as tb1_H301209"
        wkSql += ",tb1.H301210 as tb1_H301210"
        wkSql += ",tb1.H301211 as tb1_H301211"
        wkSql += ",tb1.H301212 as tb1_H301212"
        wkSql += ",tb1.H301213 as tb1_H301213"
        wkSql += ",tb1.H301214 as tb1_H301214"
        wkSql += ",tb1.H301215 as tb1_H301215"
        wkSql += ",tb1.H301301 as tb1_H301301"
        wkSql += ",tb1.H301302 as tb1_H301302"
        wkSql += ",tb1.H301303 as tb1_H301303"
        wkSql += ",tb1.H301304 as tb1_H301304"
        wkSql += ",tb1.H301305 as tb1_H301305"
        wkSql += ",tb1.H301306 as tb1_H301306"
        wkSql += ",tb1.H301307 as tb1_H301307"
        wkSql += ",tb1.H301308 as tb1_H301308"
        wkSql += ",tb1.H301309 as tb1_H301309"
        wkSql += ",tb1.H301310 as tb1_H301310"
        wkSql += ",tb1.H301311 as tb1_H301311"
        wkSql += ",tb1.H301312 as tb1_H301312"
        wkSql += ",tb1.H301313 as tb1_H301313"
        wkSql += ",tb1.H301314 as tb1_H301314"
        wkSql += ",tb1.H301315 as tb1_H301315"
        wkSql += ",tb1.H301401 as tb1_H301401"
        wkSql += ",tb1.H301402 as tb1_H301402"
        wkSql += ",tb1.H301403 as tb1_H301403"
        wkSql += ",tb1.H301404 as tb1_H301404"
        wkSql += ",tb1.H301405 as tb1_H301405"
        wkSql += ",tb1.H301406 as tb1_H301406"
        wkSql += ",tb1.H301407 as tb1_H301407"
        wkSql += ",tb1.H301408 as tb1_H301408"
        wkSql += ",tb1.H301409 as tb1_H301409"
        wkSql += ",tb1.H301410 as tb1_H301410"
        wkSql += ",tb1.H301411 as tb1_H301411"
        wkSql += ",tb1.H301412 as tb1_H301412"
        wkSql += ",tb1.H301413 as tb1_H301413"
        wkSql += ",tb1.H301414 as tb1_H301414"
        wkSql += ",tb1.H301415 as tb1_H301415"
        wkSql += ",tb1.H301501 as tb1_H301501"
        wkSql += ",tb1.H301502 as tb1_H301502"
        wkSql += ",tb1.H301503 as tb1_H301503"
        wkSql += ",tb1.H301504 as tb1_H301504"
        wkSql += ",tb1.H301505 as tb1_H301505"
        wkSql += ",tb1.H301506 as tb1_H301506"
        wkSql += ",tb1.H301507 as tb1_H301507"
        wkSql += ",tb1.H301508 as tb1_H301508"
        wkSql += ",tb1.H301509 as tb1_H301509"
        wkSql += ",tb1.H301510 as tb1_H301510"
        wkSql += ",tb1.H301511 as tb1_H301511"
        wkSql += ",tb1.H301512 as tb1_H301512"
        wkSql += ",tb1.H301513 as tb1_H301513"
        wkSql += ",tb1.H301514 as tb1_H301514"
        wkSql += ",tb1.H301515 as tb1_H301515"
        wkSql += ",tb1.H301701 as tb1_H301701"
        wkSql += ",tb1.H301702 as tb1_H301702"
        wkSql += ",tb1.H301703 as tb1_H301703"
        wkSql += ",tb1.H301704 as tb1_H301704"
        wkSql += ",tb1.H301705 as tb1_H301705"
        wkSql += ",tb1.H301706 as tb1_H301706"
        wkSql += ",tb1.H301707 as tb1_H301707"
        wkSql += ",tb1.H301708 as tb1_H301708"
        wkSql += ",tb1.H301709 as tb1_H301709"
        wkSql += ",tb1.H301710 as tb1_H301710"
        wkSql += ",tb1.H301711 as tb1_H301711"
        wkSql += ",tb1.H301712 as tb1_H301712"
        wkSql += ",tb1.H301713 as tb1_H301713"
        wkSql += ",tb1.H301714 as tb1_H301714"
        wkSql += ",tb1.H301715 as tb1_H301715"
        wkSql += ",tb1.H301801 as tb1_H301801"
        wkSql += ",tb1.H301802 as tb1_H301802"
        wkSql += ",tb1.H301803 as tb1_H301803"
        wkSql += ",tb1.H301804 as tb1_H301804"
        wkSql += ",tb1.H301805 as tb1_H301805"
        wkSql += ",tb1.H301806 as tb1_H301806"
        wkSql += ",tb1.H301807 as tb1_H301807"
        wkSql += ",tb1.H301808 as tb1_H301808"
        wkSql += ",tb1.H301809 as tb1_H301809"
        wkSql += ",tb1.H301810 as tb1_H301810"
        wkSql += ",tb1.H301811 as tb1_H301811"
        wkSql += ",tb1.H301812 as tb1_H301812"
        wkSql += ",tb1.H301813 as tb1_H301813"
        wkSql += ",tb1.H301814 as tb1_H301814"
        wkSql += ",tb1.H301815 as tb1_H301815"
        wkSql += ",tb1.H301901 as tb1_H301901"
        wkSql += ",tb1.H301902 as tb1_H301902"
        wkSql += ",tb1.H301903 as tb1_H301903"
        wkSql += ",tb1.H301904 as tb1_H301904"
        wkSql += ",tb1.H301905 as tb1_H301905"
        wkSql += ",tb1.H301906 as tb1_H301906"
        wkSql += ",tb1.H301907 as tb1_H301907"
        wkSql += ",tb1.H301908 as tb1_H301908"
        wkSql += ",tb1.H301909 as tb1_H301909"
        wkSql += ",tb1.H301910 as tb1_H301910"
        wkSql += ",tb1.H301911 as tb1_H301911"
        wkSql += ",tb1.H301912 as tb1_H301912"
        wkSql += ",tb1.H301913 as tb1_H301913"
        wkSql += ",tb1.H301914 as tb1_H301914"
        wkSql += ",tb1.H301915 as tb1_H301915"
        ' DIV chooses the target slot, and H0010 to H0015 plus H0017 to H0019 (there is no H0016)
        ' are the values copied. These tb2 aliases and the three tb1 key aliases are what the loop
        ' reads by name.
        wkSql += ",tb2.DIV as tb2_DIV"
        wkSql += ",tb2.H0010 as tb2_H0010"
        wkSql += ",tb2.H0011 as tb2_H0011"
        wkSql += ",tb2.H0012 as tb2_H0012"
        wkSql += ",tb2.H0013 as tb2_H0013"
        wkSql += ",tb2.H0014 as tb2_H0014"
        wkSql += ",tb2.H0015 as tb2_H0015"
        wkSql += ",tb2.H0017 as tb2_H0017"
        wkSql += ",tb2.H0018 as tb2_H0018"
        wkSql += ",tb2.H0019 as tb2_H0019"
        ' Inner join: a HENYFINP32 row with no HENY09F21 row for the same NENDO, TCD and HCD gets
        ' no update. One HENYFINP32 row can appear several times, once per matching DIV.
        wkSql += " from HENYFINP32 as tb1"
        wkSql += " inner join HENY09F21 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' Only DIV 31 to 45 map to the fifteen slots, and BETWEEN is inclusive, so both ends are
        ' kept. For example, DIV 31 fills slot 01 and DIV 45 fills slot 15.
        wkSql += " where tb2.DIV between 31 and 45"
        ' The year goes in as a quoted text literal through QuoteSqlText. The code value is
        ' appended unquoted via ToString, so this filter relies on TCD comparing as a number.
        wkSql += " and tb1.NENDO = " & QuoteSqlText(gﾈﾝﾄﾞ) & " and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Rows arrive in ascending DIV order, so the updates run in that order. Each DIV writes
        ' its own slot, so order only changes the outcome when two rows share key and DIV; then
        ' the one read later wins.
        wkSql += " order by tb2.DIV;"
        Try

            ' The reader stays open while each UPDATE below runs through db.ExecuteSql, so rows
            ' are consumed one at a time as they are read.
            OdRd = db.ExecuteSql2(wkSql, -1)
            ' With no matching rows nothing is written, and the method still returns True.
            If OdRd.HasRows Then
                ' One UPDATE is built and run per joined row, and a single row only ever writes
                ' the one slot chosen by its DIV.
                Do While OdRd.Read
                    ' The statement text starts fresh on each pass, so assignments from one row
                    ' never carry over to the next.
                    Dim tbSql As String = "UPDATE HENYFINP32 SET "
                    ' Setting NENDO to its own value changes nothing. It gives the SET list a
                    ' first entry, so every later assignment can start with a comma whichever DIV
                    ' branch adds it.
                    tbSql += " NENDO =  " & QuoteSqlText(OdRd("tb1_NENDO"))
                    ' Each of the nine groups below has fifteen tests, one per DIV value. For a
                    ' whole-number DIV in 31 to 45, exactly one test per group matches, so each
                    ' statement sets nine columns besides NENDO. The reader returns Object, so
                    ' each = test is resolved at run time against the column's actual value.
                    If OdRd("tb2_DIV") = 31 Then
                        ' Group H3010xx takes H0010, and it is the only copied value passed
                        ' through QuoteSqlText, so it goes in as a text literal. Its slot is DIV
                        ' minus 30; here 31 - 30 gives 01.
                        tbSql += ",H301001 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    ' DIV 32 maps to slot 02. Every group repeats the same fifteen tests in the
                    ' same order, so adding a DIV value takes a branch in all nine groups plus a
                    ' wider BETWEEN range in the query.
                    If OdRd("tb2_DIV") = 32 Then
                        tbSql += ",H301002 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    If OdRd("tb2_DIV") = 33 Then
                        tbSql += ",H301003 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    If OdRd("tb2_DIV") = 34 Then
                        tbSql += ",H301004 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    If OdRd("tb2_DIV") = 35 Then
                        tbSql += ",H301005 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    If OdRd("tb2_DIV") = 36 Then
                        tbSql += ",H301006 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    If OdRd("tb2_DIV") = 37 Then
                        tbSql += ",H301007 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    If OdRd("tb2_DIV") = 38 Then
                        tbSql += ",H301008 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    If OdRd("tb2_DIV") = 39 Then
                        tbSql += ",H301009 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    If OdRd("tb2_DIV") = 40 Then
                        tbSql += ",H301010 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    If OdRd("tb2_DIV") = 41 Then
                        tbSql += ",H301011 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    If OdRd("tb2_DIV") = 42 Then
                        tbSql += ",H301012 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    If OdRd("tb2_DIV") = 43 Then
                        tbSql += ",H301013 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    If OdRd("tb2_DIV") = 44 Then
                        tbSql += ",H301014 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    ' DIV 45 is the top of the filtered range and maps to the last slot, 45 - 30 =
                    ' 15.
                    If OdRd("tb2_DIV") = 45 Then
                        tbSql += ",H301015 =  " & QuoteSqlText(OdRd("tb2_H0010"))
                    End If
                    ' Group H3011xx takes H0011 in the same slot. From here on values are appended
                    ' through ToString without quotes, so they enter the SQL exactly as their text
                    ' form reads, as bare numbers.
                    If OdRd("tb2_DIV") = 31 Then
                        tbSql += ",H301101 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 32 Then
                        tbSql += ",H301102 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 33 Then
                        tbSql += ",H301103 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 34 Then
                        tbSql += ",H301104 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 35 Then
                        tbSql += ",H301105 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 36 Then
                        tbSql += ",H301106 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 37 Then
                        tbSql += ",H301107 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 38 Then
                        tbSql += ",H301108 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 39 Then
                        tbSql += ",H301109 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 40 Then
                        tbSql += ",H301110 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 41 Then
                        tbSql += ",H301111 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 42 Then
                        tbSql += ",H301112 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 43 Then
                        tbSql += ",H301113 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 44 Then
                        tbSql += ",H301114 =  " & OdRd("tb2_H0011").ToString
                    End If
                    If OdRd("tb2_DIV") = 45 Then
                        tbSql += ",H301115 =  " & OdRd("tb2_H0011").ToString
                    End If
                    ' Group H3012xx takes H0012 with the same slot rule; for example, DIV 33
                    ' writes H301203.
                    If OdRd("tb2_DIV") = 31 Then
                        tbSql += ",H301201 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 32 Then
                        tbSql += ",H301202 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 33 Then
                        tbSql += ",H301203 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 34 Then
                        tbSql += ",H301204 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 35 Then
                        tbSql += ",H301205 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 36 Then
                        tbSql += ",H301206 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 37 Then
                        tbSql += ",H301207 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 38 Then
                        tbSql += ",H301208 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 39 Then
                        tbSql += ",H301209 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 40 Then
                        tbSql += ",H301210 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 41 Then
                        tbSql += ",H301211 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 42 Then
                        tbSql += ",H301212 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 43 Then
                        tbSql += ",H301213 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 44 Then
                        tbSql += ",H301214 =  " & OdRd("tb2_H0012").ToString
                    End If
                    If OdRd("tb2_DIV") = 45 Then
                        tbSql += ",H301215 =  " & OdRd("tb2_H0012").ToString
                    End If
                    ' Group H3013xx takes H0013; for example, DIV 40 gives slot 40 - 30 = 10 and
                    ' writes H301310.
                    If OdRd("tb2_DIV") = 31 Then
                        tbSql += ",H301301 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 32 Then
                        tbSql += ",H301302 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 33 Then
                        tbSql += ",H301303 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 34 Then
                        tbSql += ",H301304 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 35 Then
                        tbSql += ",H301305 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 36 Then
                        tbSql += ",H301306 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 37 Then
                        tbSql += ",H301307 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 38 Then
                        tbSql += ",H301308 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 39 Then
                        tbSql += ",H301309 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 40 Then
                        tbSql += ",H301310 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 41 Then
                        tbSql += ",H301311 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 42 Then
                        tbSql += ",H301312 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 43 Then
                        tbSql += ",H301313 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 44 Then
                        tbSql += ",H301314 =  " & OdRd("tb2_H0013").ToString
                    End If
                    If OdRd("tb2_DIV") = 45 Then
                        tbSql += ",H301315 =  " & OdRd("tb2_H0013").ToString
                    End If
                    ' Group H3014xx takes H0014; for example, DIV 42 writes H301412.
                    If OdRd("tb2_DIV") = 31 Then
                        tbSql += ",H301401 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 32 Then
                        tbSql += ",H301402 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 33 Then
                        tbSql += ",H301403 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 34 Then
                        tbSql += ",H301404 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 35 Then
                        tbSql += ",H301405 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 36 Then
                        tbSql += ",H301406 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 37 Then
                        tbSql += ",H301407 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 38 Then
                        tbSql += ",H301408 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 39 Then
                        tbSql += ",H301409 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 40 Then
                        tbSql += ",H301410 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 41 Then
                        tbSql += ",H301411 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 42 Then
                        tbSql += ",H301412 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 43 Then
                        tbSql += ",H301413 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 44 Then
                        tbSql += ",H301414 =  " & OdRd("tb2_H0014").ToString
                    End If
                    If OdRd("tb2_DIV") = 45 Then
                        tbSql += ",H301415 =  " & OdRd("tb2_H0014").ToString
                    End If
                    ' Group H3015xx takes H0015. After this group, both source and target
                    ' numbering skip 16, so H0017 feeds H3017xx next.
                    If OdRd("tb2_DIV") = 31 Then
                        tbSql += ",H301501 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 32 Then
                        tbSql += ",H301502 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 33 Then
                        tbSql += ",H301503 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 34 Then
                        tbSql += ",H301504 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 35 Then
                        tbSql += ",H301505 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 36 Then
                        tbSql += ",H301506 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 37 Then
                        tbSql += ",H301507 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 38 Then
                        tbSql += ",H301508 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 39 Then
                        tbSql += ",H301509 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 40 Then
                        tbSql += ",H301510 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 41 Then
                        tbSql += ",H301511 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 42 Then
                        tbSql += ",H301512 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 43 Then
                        tbSql += ",H301513 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 44 Then
                        tbSql += ",H301514 =  " & OdRd("tb2_H0015").ToString
                    End If
                    If OdRd("tb2_DIV") = 45 Then
                        tbSql += ",H301515 =  " & OdRd("tb2_H0015").ToString
                    End If
                    ' Group H3017xx takes H0017; for example, DIV 36 writes H301706.
                    If OdRd("tb2_DIV") = 31 Then
                        tbSql += ",H301701 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 32 Then
                        tbSql += ",H301702 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 33 Then
                        tbSql += ",H301703 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 34 Then
                        tbSql += ",H301704 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 35 Then
                        tbSql += ",H301705 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 36 Then
                        tbSql += ",H301706 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 37 Then
                        tbSql += ",H301707 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 38 Then
                        tbSql += ",H301708 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 39 Then
                        tbSql += ",H301709 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 40 Then
                        tbSql += ",H301710 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 41 Then
                        tbSql += ",H301711 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 42 Then
                        tbSql += ",H301712 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 43 Then
                        tbSql += ",H301713 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 44 Then
                        tbSql += ",H301714 =  " & OdRd("tb2_H0017").ToString
                    End If
                    If OdRd("tb2_DIV") = 45 Then
                        tbSql += ",H301715 =  " & OdRd("tb2_H0017").ToString
                    End If
                    ' Group H3018xx takes H0018; for example, DIV 44 writes H301814.
                    If OdRd("tb2_DIV") = 31 Then
                        tbSql += ",H301801 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 32 Then
                        tbSql += ",H301802 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 33 Then
                        tbSql += ",H301803 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 34 Then
                        tbSql += ",H301804 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 35 Then
                        tbSql += ",H301805 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 36 Then
                        tbSql += ",H301806 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 37 Then
                        tbSql += ",H301807 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 38 Then
                        tbSql += ",H301808 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 39 Then
                        tbSql += ",H301809 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 40 Then
                        tbSql += ",H301810 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 41 Then
                        tbSql += ",H301811 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 42 Then
                        tbSql += ",H301812 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 43 Then
                        tbSql += ",H301813 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 44 Then
                        tbSql += ",H301814 =  " & OdRd("tb2_H0018").ToString
                    End If
                    If OdRd("tb2_DIV") = 45 Then
                        tbSql += ",H301815 =  " & OdRd("tb2_H0018").ToString
                    End If
                    ' Group H3019xx takes H0019 and is the last group. For DIV 38, the whole
                    ' statement sets NENDO plus H301008, H301108, H301208, H301308, H301408,
                    ' H301508, H301708, H301808 and H301908.
                    If OdRd("tb2_DIV") = 31 Then
                        tbSql += ",H301901 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 32 Then
                        tbSql += ",H301902 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 33 Then
                        tbSql += ",H301903 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 34 Then
                        tbSql += ",H301904 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 35 Then
                        tbSql += ",H301905 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 36 Then
                        tbSql += ",H301906 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 37 Then
                        tbSql += ",H301907 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 38 Then
                        tbSql += ",H301908 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 39 Then
                        tbSql += ",H301909 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 40 Then
                        tbSql += ",H301910 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 41 Then
                        tbSql += ",H301911 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 42 Then
                        tbSql += ",H301912 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 43 Then
                        tbSql += ",H301913 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 44 Then
                        tbSql += ",H301914 =  " & OdRd("tb2_H0019").ToString
                    End If
                    If OdRd("tb2_DIV") = 45 Then
                        tbSql += ",H301915 =  " & OdRd("tb2_H0019").ToString
                    End If

                    ' The WHERE clause uses tb1's key values from the same joined row, so the
                    ' update hits the HENYFINP32 row that was read. NENDO is quoted as in the
                    ' query, while TCD and HCD are concatenated unquoted.
                    tbSql += " where NENDO = " & QuoteSqlText(OdRd("tb1_NENDO")) & " and TCD = " & OdRd("tb1_TCD") & " and HCD = " & OdRd("tb1_HCD") & ";"
                    ' Each update runs at once, before the next row is read. This method opens no
                    ' transaction of its own, so rows already updated before a later failure are
                    ' not rolled back here.
                    db.ExecuteSql(tbSql, -1)

                Loop
            End If

            ' Reached only when the reader has been read to the end without any exception.
            H082FS7 = True

        Catch ex As Exception
            ' Any failure, whether from the query, a column lookup or an update, is rethrown with
            ' the method name prefixed to the message. The original exception is kept as
            ' InnerException, so the caller can tell which form step failed.
            Throw New Exception("H082FS7 " + ex.Message, ex)
        Finally
            ' Runs on both success and failure. The Nothing check covers the case where
            ' ExecuteSql2 threw before a reader was assigned.
            If OdRd IsNot Nothing Then OdRd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds a single-quoted SQL string literal from any value. Convert.ToString gives the text,
    ''' returning an empty string for Nothing. Each embedded single quote is doubled so it stays
    ''' inside the literal; for example, ab'c becomes 'ab''c', and the number 7 becomes '7'. It is
    ''' Shared and touches no instance state.
    ''' </summary>
    Private Shared Function QuoteSqlText(ByVal value As Object) As String
        Return "'" & Convert.ToString(value).Replace("'", "''") & "'"
    End Function

#End Region

End Class
