Imports Microsoft.Reporting.WebForms
Imports System.Web.UI.WebControls
Imports System.Web
Imports System.Data.Odbc
Imports System.Data.SqlClient

Partial Public Class ClsPrtput

    ''' <summary>
    '''  [HENYFINP22]のデータを変換する
    '''  2019/10/15
    ''' </summary>
    Public Function H082FZS6() As Boolean

        ' dbReader is declared outside the Try so the Finally block can reach it. It starts as
        ' Nothing so the IsNot Nothing test there also holds when the select throws before a
        ' reader is assigned.
        Dim dbReader As OdbcDataReader = Nothing
        ' W_BL starts False and is set True only once every update has run without an exception.
        Dim W_BL As Boolean = False
        ' W_SQL is built once by appending one select-list item per statement. It is run as the
        ' select and not changed afterwards.
        Dim W_SQL As String        ' SQL
        ' W_SQL_UPDATE is overwritten at the top of each loop pass, so it only ever holds the
        ' statement for the current reader row.
        Dim W_SQL_UPDATE As String

        ' Every column is aliased with a tb1_ or tb2_ prefix because NENDO, TCD and HCD exist in
        ' both tables. The reader must address them by these aliases; renaming an alias here means
        ' changing every dbReader lookup that uses it.
        W_SQL = "select "
        ' The first select item has no leading comma, and every later item starts with one. A
        ' column inserted above this item would need that comma moved onto tb1_NENDO. tb1_NENDO is
        ' what the loop writes back, quoted with single quotes doubled, both in the SET no-op and
        ' in the WHERE clause.
        W_SQL = W_SQL & " tb1.NENDO as tb1_NENDO"
        ' tb1_TCD is read back only in the UPDATE's WHERE clause. It is appended there with & and
        ' no quotes, so its text form must be a valid numeric literal.
        W_SQL = W_SQL & ",tb1.TCD as tb1_TCD"
        ' tb1_HCD is handled the same way as tb1_TCD, unquoted in the WHERE clause. Together with
        ' NENDO and TCD it picks the row to update.
        W_SQL = W_SQL & ",tb1.HCD as tb1_HCD"
        ' The tb1 value columns follow one pattern: H20, then a two-digit group from 10 to 19,
        ' then a two-digit suffix from 01 to 15. Ten groups of fifteen give 150 columns, ending at
        ' H201915, and each alias is the column name with tb1_ in front.
        W_SQL = W_SQL & ",tb1.H201001 as tb1_H201001"
        W_SQL = W_SQL & ",tb1.H201002 as tb1_H201002"
        W_SQL = W_SQL & ",tb1.H201003 as tb1_H201003"
        W_SQL = W_SQL & ",tb1.H201004 as tb1_H201004"
        W_SQL = W_SQL & ",tb1.H201005 as tb1_H201005"
        W_SQL = W_SQL & ",tb1.H201006 as tb1_H201006"
        W_SQL = W_SQL & ",tb1.H201007 as tb1_H201007"
        W_SQL = W_SQL & ",tb1.H201008 as tb1_H201008"
        W_SQL = W_SQL & ",tb1.H201009 as tb1_H201009"
        W_SQL = W_SQL & ",tb1.H201010 as tb1_H201010"
        W_SQL = W_SQL & ",tb1.H201011 as tb1_H201011"
        W_SQL = W_SQL & ",tb1.H201012 as tb1_H201012"
        W_SQL = W_SQL & ",tb1.H201013 as tb1_H201013"
        W_SQL = W_SQL & ",tb1.H201014 as tb1_H201014"
        ' H201015 closes group 10. Suffix 15 is the highest any column has, and it is the one the
        ' loop reaches for DIV 30.
        W_SQL = W_SQL & ",tb1.H201015 as tb1_H201015"
        ' Group 11 starts here. These columns share the last two group digits with H0011, the
        ' value the loop writes into them.
        W_SQL = W_SQL & ",tb1.H201101 as tb1_H201101"
        W_SQL = W_SQL & ",tb1.H201102 as tb1_H201102"
        W_SQL = W_SQL & ",tb1.H201103 as tb1_H201103"
        W_SQL = W_SQL & ",tb1.H201104 as tb1_H201104"
        W_SQL = W_SQL & ",tb1.H201105 as tb1_H201105"
        W_SQL = W_SQL & ",tb1.H201106 as tb1_H201106"
        W_SQL = W_SQL & ",tb1.H201107 as tb1_H201107"
        W_SQL = W_SQL & ",tb1.H201108 as tb1_H201108"
        W_SQL = W_SQL & ",tb1.H201109 as tb1_H201109"
        W_SQL = W_SQL & ",tb1.H201110 as tb1_H201110"
        W_SQL = W_SQL & ",tb1.H201111 as tb1_H201111"
        W_SQL = W_SQL & ",tb1.H201112 as tb1_H201112"
        W_SQL = W_SQL & ",tb1.H201113 as tb1_H201113"
        W_SQL = W_SQL & ",tb1.H201114 as tb1_H201114"
        W_SQL = W_SQL & ",tb1.H201115 as tb1_H201115"
        ' Group 12. A column's group digits match the last two digits of its source in HENY092F21,
        ' so H201207 takes H0012 on a row with DIV 22, because 22 - 15 = 7.
        W_SQL = W_SQL & ",tb1.H201201 as tb1_H201201"
        W_SQL = W_SQL & ",tb1.H201202 as tb1_H201202"
        W_SQL = W_SQL & ",tb1.H201203 as tb1_H201203"
        W_SQL = W_SQL & ",tb1.H201204 as tb1_H201204"
        W_SQL = W_SQL & ",tb1.H201205 as tb1_H201205"
        W_SQL = W_SQL & ",tb1.H201206 as tb1_H201206"
        W_SQL = W_SQL & ",tb1.H201207 as tb1_H201207"
        W_SQL = W_SQL & ",tb1.H201208 as tb1_H201208"
        W_SQL = W_SQL & ",tb1.H201209 as tb1_H201209"
        W_SQL = W_SQL & ",tb1.H201210 as tb1_H201210"
        W_SQL = W_SQL & ",tb1.H201211 as tb1_H201211"
        W_SQL = W_SQL & ",tb1.H201212 as tb1_H201212"
        W_SQL = W_SQL & ",tb1.H201213 as tb1_H201213"
        W_SQL = W_SQL & ",tb1.H201214 as tb1_H201214"
        W_SQL = W_SQL & ",tb1.H201215 as tb1_H201215"
        ' Group 13. As an example, H201314 receives H0013 when DIV is 29, since 29 - 15 = 14.
        W_SQL = W_SQL & ",tb1.H201301 as tb1_H201301"
        W_SQL = W_SQL & ",tb1.H201302 as tb1_H201302"
        W_SQL = W_SQL & ",tb1.H201303 as tb1_H201303"
        W_SQL = W_SQL & ",tb1.H201304 as tb1_H201304"
        W_SQL = W_SQL & ",tb1.H201305 as tb1_H201305"
        W_SQL = W_SQL & ",tb1.H201306 as tb1_H201306"
        W_SQL = W_SQL & ",tb1.H201307 as tb1_H201307"
        W_SQL = W_SQL & ",tb1.H201308 as tb1_H201308"
        W_SQL = W_SQL & ",tb1.H201309 as tb1_H201309"
        W_SQL = W_SQL & ",tb1.H201310 as tb1_H201310"
        W_SQL = W_SQL & ",tb1.H201311 as tb1_H201311"
        W_SQL = W_SQL & ",tb1.H201312 as tb1_H201312"
        W_SQL = W_SQL & ",tb1.H201313 as tb1_H201313"
        W_SQL = W_SQL & ",tb1.H201314 as tb1_H201314"
        W_SQL = W_SQL & ",tb1.H201315 as tb1_H201315"
        ' Group 14. H201401 is filled by the DIV 16 row and H201415 by the DIV 30 row, the two
        ' ends of the selected DIV range.
        W_SQL = W_SQL & ",tb1.H201401 as tb1_H201401"
        W_SQL = W_SQL & ",tb1.H201402 as tb1_H201402"
        W_SQL = W_SQL & ",tb1.H201403 as tb1_H201403"
        W_SQL = W_SQL & ",tb1.H201404 as tb1_H201404"
        W_SQL = W_SQL & ",tb1.H201405 as tb1_H201405"
        W_SQL = W_SQL & ",tb1.H201406 as tb1_H201406"
        W_SQL = W_SQL & ",tb1.H201407 as tb1_H201407"
        W_SQL = W_SQL & ",tb1.H201408 as tb1_H201408"
        W_SQL = W_SQL & ",tb1.H201409 as tb1_H201409"
        W_SQL = W_SQL & ",tb1.H201410 as tb1_H201410"
        W_SQL = W_SQL & ",tb1.H201411 as tb1_H201411"
        W_SQL = W_SQL & ",tb1.H201412 as tb1_H201412"
        W_SQL = W_SQL & ",tb1.H201413 as tb1_H201413"
        W_SQL = W_SQL & ",tb1.H201414 as tb1_H201414"
        W_SQL = W_SQL & ",tb1.H201415 as tb1_H201415"
        ' Group 15, whose columns are filled from H0015. DIV 27 gives suffix 12, so it writes
        ' H201512.
        W_SQL = W_SQL & ",tb1.H201501 as tb1_H201501"
        W_SQL = W_SQL & ",tb1.H201502 as tb1_H201502"
        W_SQL = W_SQL & ",tb1.H201503 as tb1_H201503"
        W_SQL = W_SQL & ",tb1.H201504 as tb1_H201504"
        W_SQL = W_SQL & ",tb1.H201505 as tb1_H201505"
        W_SQL = W_SQL & ",tb1.H201506 as tb1_H201506"
        W_SQL = W_SQL & ",tb1.H201507 as tb1_H201507"
        W_SQL = W_SQL & ",tb1.H201508 as tb1_H201508"
        W_SQL = W_SQL & ",tb1.H201509 as tb1_H201509"
        W_SQL = W_SQL & ",tb1.H201510 as tb1_H201510"
        W_SQL = W_SQL & ",tb1.H201511 as tb1_H201511"
        W_SQL = W_SQL & ",tb1.H201512 as tb1_H201512"
        W_SQL = W_SQL & ",tb1.H201513 as tb1_H201513"
        W_SQL = W_SQL & ",tb1.H201514 as tb1_H201514"
        W_SQL = W_SQL & ",tb1.H201515 as tb1_H201515"
        ' Group 16, filled from H0016. The suffix 08 column, H201608, comes from the DIV 23 row.
        W_SQL = W_SQL & ",tb1.H201601 as tb1_H201601"
        W_SQL = W_SQL & ",tb1.H201602 as tb1_H201602"
        W_SQL = W_SQL & ",tb1.H201603 as tb1_H201603"
        W_SQL = W_SQL & ",tb1.H201604 as tb1_H201604"
        W_SQL = W_SQL & ",tb1.H201605 as tb1_H201605"
        W_SQL = W_SQL & ",tb1.H201606 as tb1_H201606"
        W_SQL = W_SQL & ",tb1.H201607 as tb1_H201607"
        W_SQL = W_SQL & ",tb1.H201608 as tb1_H201608"
        W_SQL = W_SQL & ",tb1.H201609 as tb1_H201609"
        W_SQL = W_SQL & ",tb1.H201610 as tb1_H201610"
        W_SQL = W_SQL & ",tb1.H201611 as tb1_H201611"
        W_SQL = W_SQL & ",tb1.H201612 as tb1_H201612"
        W_SQL = W_SQL & ",tb1.H201613 as tb1_H201613"
        W_SQL = W_SQL & ",tb1.H201614 as tb1_H201614"
        W_SQL = W_SQL & ",tb1.H201615 as tb1_H201615"
        ' Group 17, filled from H0017. DIV 28 reaches H201713.
        W_SQL = W_SQL & ",tb1.H201701 as tb1_H201701"
        W_SQL = W_SQL & ",tb1.H201702 as tb1_H201702"
        W_SQL = W_SQL & ",tb1.H201703 as tb1_H201703"
        W_SQL = W_SQL & ",tb1.H201704 as tb1_H201704"
        W_SQL = W_SQL & ",tb1.H201705 as tb1_H201705"
        W_SQL = W_SQL & ",tb1.H201706 as tb1_H201706"
        W_SQL = W_SQL & ",tb1.H201707 as tb1_H201707"
        W_SQL = W_SQL & ",tb1.H201708 as tb1_H201708"
        W_SQL = W_SQL & ",tb1.H201709 as tb1_H201709"
        W_SQL = W_SQL & ",tb1.H201710 as tb1_H201710"
        W_SQL = W_SQL & ",tb1.H201711 as tb1_H201711"
        W_SQL = W_SQL & ",tb1.H201712 as tb1_H201712"
        W_SQL = W_SQL & ",tb1.H201713 as tb1_H201713"
        W_SQL = W_SQL & ",tb1.H201714 as tb1_H201714"
        W_SQL = W_SQL & ",tb1.H201715 as tb1_H201715"
        ' Group 18, filled from H0018. DIV 24 reaches H201809.
        W_SQL = W_SQL & ",tb1.H201801 as tb1_H201801"
        W_SQL = W_SQL & ",tb1.H201802 as tb1_H201802"
        W_SQL = W_SQL & ",tb1.H201803 as tb1_H201803"
        W_SQL = W_SQL & ",tb1.H201804 as tb1_H201804"
        W_SQL = W_SQL & ",tb1.H201805 as tb1_H201805"
        W_SQL = W_SQL & ",tb1.H201806 as tb1_H201806"
        W_SQL = W_SQL & ",tb1.H201807 as tb1_H201807"
        W_SQL = W_SQL & ",tb1.H201808 as tb1_H201808"
        W_SQL = W_SQL & ",tb1.H201809 as tb1_H201809"
        W_SQL = W_SQL & ",tb1.H201810 as tb1_H201810"
        W_SQL = W_SQL & ",tb1.H201811 as tb1_H201811"
        W_SQL = W_SQL & ",tb1.H201812 as tb1_H201812"
        W_SQL = W_SQL & ",tb1.H201813 as tb1_H201813"
        W_SQL = W_SQL & ",tb1.H201814 as tb1_H201814"
        W_SQL = W_SQL & ",tb1.H201815 as tb1_H201815"
        ' Group 19 is the last block. Its columns are filled from H0019, with the same suffix rule
        ' as every other group.
        W_SQL = W_SQL & ",tb1.H201901 as tb1_H201901"
        W_SQL = W_SQL & ",tb1.H201902 as tb1_H201902"
        W_SQL = W_SQL & ",tb1.H201903 as tb1_H201903"
        W_SQL = W_SQL & ",tb1.H201904 as tb1_H201904"
        W_SQL = W_SQL & ",tb1.H201905 as tb1_H201905"
        W_SQL = W_SQL & ",tb1.H201906 as tb1_H201906"
        W_SQL = W_SQL & ",tb1.H201907 as tb1_H201907"
        W_SQL = W_SQL & ",tb1.H201908 as tb1_H201908"
        W_SQL = W_SQL & ",tb1.H201909 as tb1_H201909"
        W_SQL = W_SQL & ",tb1.H201910 as tb1_H201910"
        W_SQL = W_SQL & ",tb1.H201911 as tb1_H201911"
        W_SQL = W_SQL & ",tb1.H201912 as tb1_H201912"
        W_SQL = W_SQL & ",tb1.H201913 as tb1_H201913"
        W_SQL = W_SQL & ",tb1.H201914 as tb1_H201914"
        ' H201915 is the last tb1 item: group 19 at suffix 15, the column that the DIV 30 row
        ' fills from H0019. The tb2 items that follow keep the comma-prefixed form.
        W_SQL = W_SQL & ",tb1.H201915 as tb1_H201915"
        ' DIV selects the target suffix. H0010 to H0019 are the ten values copied for that DIV,
        ' H0010 into the H2010xx columns through H0019 into the H2019xx columns.
        W_SQL = W_SQL & ",tb2.DIV as tb2_DIV"
        ' tb2_H0010 is the only tb2 value later wrapped in quotes with single quotes doubled.
        ' Unlike H0011 to H0019, it may therefore come back as text.
        W_SQL = W_SQL & ",tb2.H0010 as tb2_H0010"
        ' tb2_H0011 through tb2_H0019 are later pasted into the UPDATE unquoted through ToString.
        ' Each must therefore read back as something whose string form is a numeric literal.
        W_SQL = W_SQL & ",tb2.H0011 as tb2_H0011"
        W_SQL = W_SQL & ",tb2.H0012 as tb2_H0012"
        W_SQL = W_SQL & ",tb2.H0013 as tb2_H0013"
        W_SQL = W_SQL & ",tb2.H0014 as tb2_H0014"
        ' The alias for each source column keeps the tb2_ prefix. The loop reads every value by
        ' that alias, so renaming one here means renaming its reads in the matching group below.
        W_SQL = W_SQL & ",tb2.H0015 as tb2_H0015"
        W_SQL = W_SQL & ",tb2.H0016 as tb2_H0016"
        W_SQL = W_SQL & ",tb2.H0017 as tb2_H0017"
        W_SQL = W_SQL & ",tb2.H0018 as tb2_H0018"
        ' The tb2 list ends here. The next fragment begins with a space before "from", which keeps
        ' the keyword from running into this alias.
        W_SQL = W_SQL & ",tb2.H0019 as tb2_H0019"

        ' HENYFINP22 is both the table read here as tb1 and the table updated below, so the key
        ' values used in the UPDATE come from the same row that was joined.
        W_SQL = W_SQL & " from HENYFINP22 as tb1"

        ' The join can return several HENY092F21 rows, one per DIV, for the same NENDO, TCD and
        ' HCD. Each one produces its own UPDATE of the same HENYFINP22 row, and each fills a
        ' different column suffix. If two rows share a key and a DIV, the one executed later
        ' overwrites the earlier.
        W_SQL = W_SQL & " inner join HENY092F21 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' Only DIV 16 to 30 are read because the branches below cover exactly these 15 values. A
        ' DIV outside this range would match no branch, and its UPDATE would set only NENDO.
        W_SQL = W_SQL & " where tb2.DIV between 16 and 30"
        ' gﾈﾝﾄﾞ is compared as a string literal, with single quotes doubled so a quote in the
        ' value cannot end the literal early.
        W_SQL = W_SQL & " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "'"
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ is inserted without quotes, so its ToString must be a numeric literal. An
        ' empty value would leave "tb1.TCD =" with nothing after it and fail the select.
        W_SQL = W_SQL & " and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Rows are processed in ascending DIV order, so updates for suffix 01 run before those for
        ' suffix 15.
        W_SQL = W_SQL & " order by tb2.DIV;"

        ' The Try covers the select and the whole update loop. A failure in the query, in a column
        ' lookup or in any single UPDATE therefore leaves through the same Catch and is wrapped
        ' the same way.
        Try
            ' The built select is run here and its result is kept in dbReader. The loop below
            ' reads it forward only, one row per Read call.
            dbReader = db.ExecuteSql2(W_SQL, -1)

            ' No matching rows means no year, TCD or DIV combination to copy. The loop is skipped
            ' and the method still reports success.
            If dbReader.HasRows Then

                ' Each Read moves to the next join row in ascending DIV order, and the body builds
                ' and runs exactly one UPDATE from that row. The loop stops when Read returns
                ' False.
                While dbReader.Read

                    ' A fresh statement is built for each reader row. Nothing carries over between
                    ' rows except the reader position.
                    W_SQL_UPDATE = "UPDATE HENYFINP22 SET "

                    ' SET starts with NENDO set to its own value, a no-op, so the SET list is
                    ' never empty. This lets every assignment below begin with a comma whichever
                    ' DIV branch matches. Moving any other column to the front would need the
                    ' comma handling changed.
                    W_SQL_UPDATE = W_SQL_UPDATE + " NENDO =  " + ("'" + Replace(dbReader("tb1_NENDO") & "", "'", "''") + "'")

                    ' DIV picks the column suffix: suffix = DIV - 15, giving 01 to 15. For
                    ' example, a row with DIV 20 writes H0010 into H201005, H0011 into H201105 and
                    ' so on up to H0019 into H201905. Each of the ten column groups below has
                    ' exactly one branch per DIV, so every row adds ten assignments.
                    If dbReader("tb2_DIV") = 16 Then
                        ' H0010 is the only value written as a quoted string literal, with single
                        ' quotes doubled. A null H0010 becomes '' through the & "" concatenation,
                        ' so the column receives an empty string, not NULL.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201001 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    ' Each DIV test is a separate If rather than ElseIf, so all fifteen tests in a
                    ' group run on every row. Exactly one of them matches, because the select
                    ' returns only DIV 16 to 30. DIV 17 gives suffix 02, so H0010 goes into
                    ' H201002.
                    If dbReader("tb2_DIV") = 17 Then
                        ' A value such as ab'c is written as 'ab''c', so the doubled quote keeps
                        ' the literal closed at the right place.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201002 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    ' DIV 18 writes H201003. Rows for one key with DIV 16, 17 and 18 come back in
                    ' that order and give three separate UPDATEs of one HENYFINP22 row, filling
                    ' suffixes 01, 02 and 03 in turn.
                    If dbReader("tb2_DIV") = 18 Then
                        ' Because every H0010 branch quotes its value, a numeric H0010 such as 12
                        ' is sent as '12'. Whether the target column accepts that text depends on
                        ' the column's type.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201003 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    ' DIV 19 gives suffix 04. Each branch names its column as fixed text rather
                    ' than computing it from DIV. Supporting another DIV value therefore means
                    ' adding a branch in all ten groups and widening the between range in the
                    ' select.
                    If dbReader("tb2_DIV") = 19 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201004 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    If dbReader("tb2_DIV") = 20 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201005 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    ' dbReader("tb2_DIV") returns Object, so = 21 is a late-bound comparison that
                    ' compiles only with Option Strict Off. The column is looked up by name again
                    ' in each of the 150 tests a row goes through.
                    If dbReader("tb2_DIV") = 21 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201006 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    ' A NULL DIV never reaches these tests. NULL fails the between filter, so
                    ' every comparison here sees a value from 16 to 30.
                    If dbReader("tb2_DIV") = 22 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201007 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    ' DIV 23 gives 23 - 15 = 8, written as the two-digit suffix 08 in H201008.
                    If dbReader("tb2_DIV") = 23 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201008 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    If dbReader("tb2_DIV") = 24 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201009 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    ' DIV 25 gives suffix 10, so H0010 lands in H201010. That name is group 10 and
                    ' suffix 10, not an eleventh group.
                    If dbReader("tb2_DIV") = 25 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201010 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    If dbReader("tb2_DIV") = 26 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201011 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    If dbReader("tb2_DIV") = 27 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201012 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    If dbReader("tb2_DIV") = 28 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201013 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    If dbReader("tb2_DIV") = 29 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201014 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    ' DIV 30 is the last branch and gives suffix 15, the highest suffix any tb1
                    ' column has. After this test, exactly one H0010 assignment has been appended.
                    If dbReader("tb2_DIV") = 30 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201015 =  " + ("'" + Replace(dbReader("tb2_H0010") & "", "'", "''") + "'")
                    End If

                    ' From here on, H0011 to H0019 are pasted in unquoted from ToString. Each must
                    ' therefore render as a plain numeric literal. A null value renders as
                    ' nothing, leaving "column =" with no value, and the UPDATE fails on
                    ' execution.
                    If dbReader("tb2_DIV") = 16 Then
                        ' H0011 on a DIV 16 row goes to H201101, which is group 11, suffix 01. The
                        ' + here joins two strings, since ToString has already turned the reader's
                        ' Object into text.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201101 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 17 Then
                        ' ToString on a numeric value follows the current culture's number format.
                        ' A fractional value is a valid SQL literal only where that culture uses a
                        ' period as its decimal separator.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201102 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 18 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201103 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 19 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201104 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 20 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201105 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 21 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201106 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 22 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201107 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 23 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201108 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 24 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201109 =  " + dbReader("tb2_H0011").ToString
                    End If

                    ' DIV 25 gives H201110, which is group 11, suffix 10, the same suffix as
                    ' H201010 in the group above.
                    If dbReader("tb2_DIV") = 25 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201110 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 26 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201111 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 27 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201112 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 28 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201113 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 29 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201114 =  " + dbReader("tb2_H0011").ToString
                    End If

                    If dbReader("tb2_DIV") = 30 Then
                        ' DIV 30 ends the H0011 group with H201115. The next group begins its own
                        ' fifteen tests on the same row.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201115 =  " + dbReader("tb2_H0011").ToString
                    End If

                    ' H0012 fills the H2012xx columns. The suffix follows the same DIV - 15 rule
                    ' as above.
                    If dbReader("tb2_DIV") = 16 Then
                        ' H0012 on a DIV 16 row goes to H201201. Each group's assignment is
                        ' appended after the previous group's, so the SET list runs group by group
                        ' with NENDO first.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201201 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 17 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201202 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 18 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201203 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 19 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201204 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 20 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201205 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 21 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201206 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 22 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201207 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 23 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201208 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 24 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201209 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 25 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201210 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 26 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201211 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 27 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201212 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 28 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201213 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 29 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201214 =  " + dbReader("tb2_H0012").ToString
                    End If

                    If dbReader("tb2_DIV") = 30 Then
                        ' DIV 30 writes H201215, the last H0012 column. Groups 10 to 12 have now
                        ' each added one assignment for this row.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201215 =  " + dbReader("tb2_H0012").ToString
                    End If


                    ' H0013 fills the H2013xx columns. The suffix follows the same DIV - 15 rule.
                    If dbReader("tb2_DIV") = 16 Then
                        ' H0013 for DIV 16 fills H201301. The order of the SET list does not
                        ' change the result, because every assigned value comes from the reader
                        ' row and none from another column being set.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201301 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 17 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201302 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 18 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201303 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 19 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201304 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 20 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201305 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 21 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201306 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 22 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201307 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 23 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201308 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 24 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201309 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 25 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201310 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 26 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201311 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 27 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201312 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 28 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201313 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 29 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201314 =  " + dbReader("tb2_H0013").ToString
                    End If

                    If dbReader("tb2_DIV") = 30 Then
                        ' DIV 30 writes H201315. Each group has fifteen tests but contributes one
                        ' assignment per row.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201315 =  " + dbReader("tb2_H0013").ToString
                    End If

                    ' H0014 fills the H2014xx columns. The suffix follows the same DIV - 15 rule.
                    If dbReader("tb2_DIV") = 16 Then
                        ' H0014 group. For example, a DIV 21 row skips this test and matches five
                        ' branches further down, writing H201406.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201401 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 17 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201402 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 18 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201403 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 19 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201404 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 20 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201405 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 21 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201406 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 22 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201407 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 23 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201408 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 24 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201409 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 25 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201410 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 26 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201411 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 27 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201412 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 28 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201413 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 29 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201414 =  " + dbReader("tb2_H0014").ToString
                    End If

                    If dbReader("tb2_DIV") = 30 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201415 =  " + dbReader("tb2_H0014").ToString
                    End If

                    ' H0015 fills the H2015xx columns. The suffix follows the same DIV - 15 rule.
                    If dbReader("tb2_DIV") = 16 Then
                        ' H0015 group. DIV 16 fills H201501, and DIV 27 further down fills
                        ' H201512.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201501 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 17 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201502 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 18 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201503 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 19 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201504 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 20 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201505 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 21 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201506 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 22 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201507 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 23 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201508 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 24 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201509 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 25 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201510 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 26 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201511 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 27 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201512 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 28 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201513 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 29 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201514 =  " + dbReader("tb2_H0015").ToString
                    End If

                    If dbReader("tb2_DIV") = 30 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201515 =  " + dbReader("tb2_H0015").ToString
                    End If

                    ' H0016 fills the H2016xx columns. The suffix follows the same DIV - 15 rule.
                    If dbReader("tb2_DIV") = 16 Then
                        ' H0016 group. DIV 19, four branches down, fills H201604.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201601 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 17 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201602 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 18 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201603 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 19 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201604 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 20 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201605 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 21 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201606 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 22 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201607 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 23 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201608 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 24 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201609 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 25 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201610 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 26 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201611 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 27 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201612 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 28 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201613 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 29 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201614 =  " + dbReader("tb2_H0016").ToString
                    End If

                    If dbReader("tb2_DIV") = 30 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201615 =  " + dbReader("tb2_H0016").ToString
                    End If

                    ' H0017 fills the H2017xx columns. The suffix follows the same DIV - 15 rule.
                    If dbReader("tb2_DIV") = 16 Then
                        ' H0017 group. DIV 28 fills H201713 near the end of this group.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201701 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 17 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201702 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 18 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201703 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 19 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201704 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 20 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201705 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 21 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201706 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 22 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201707 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 23 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201708 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 24 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201709 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 25 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201710 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 26 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201711 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 27 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201712 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 28 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201713 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 29 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201714 =  " + dbReader("tb2_H0017").ToString
                    End If

                    If dbReader("tb2_DIV") = 30 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201715 =  " + dbReader("tb2_H0017").ToString
                    End If

                    ' H0018 fills the H2018xx columns. The suffix follows the same DIV - 15 rule.
                    If dbReader("tb2_DIV") = 16 Then
                        ' H0018 group. DIV 24 fills H201809.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201801 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 17 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201802 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 18 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201803 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 19 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201804 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 20 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201805 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 21 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201806 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 22 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201807 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 23 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201808 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 24 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201809 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 25 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201810 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 26 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201811 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 27 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201812 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 28 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201813 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 29 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201814 =  " + dbReader("tb2_H0018").ToString
                    End If

                    If dbReader("tb2_DIV") = 30 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201815 =  " + dbReader("tb2_H0018").ToString
                    End If

                    ' H0019 fills the H2019xx columns. This is the last group, and after it each
                    ' statement holds NENDO plus ten assignments.
                    If dbReader("tb2_DIV") = 16 Then
                        ' For a DIV 16 row, the finished SET list reads NENDO, then H201001,
                        ' H201101, H201201 and so on up to H201901: ten columns that share suffix
                        ' 01, of which only the first takes a quoted value.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201901 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 17 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201902 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 18 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201903 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 19 Then
                        ' DIV 19 writes H201904. Along with the earlier groups, this row has then
                        ' set every H20xx04 column from group 10 to group 19.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201904 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 20 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201905 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 21 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201906 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 22 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201907 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 23 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201908 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 24 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201909 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 25 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201910 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 26 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201911 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 27 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201912 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 28 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201913 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 29 Then
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201914 =  " + dbReader("tb2_H0019").ToString
                    End If

                    If dbReader("tb2_DIV") = 30 Then
                        ' After this branch, the statement lacks only its WHERE clause and
                        ' terminator, which are appended next using the tb1 key values of the same
                        ' reader row.
                        W_SQL_UPDATE = W_SQL_UPDATE + ",H201915 =  " + dbReader("tb2_H0019").ToString
                    End If

                    ' The WHERE clause uses the same three key columns as the join, so the update
                    ' lands on the HENYFINP22 rows that produced this reader row. TCD and HCD are
                    ' inserted unquoted and must be numeric. NENDO is quoted and escaped like the
                    ' filter above.
                    W_SQL_UPDATE = W_SQL_UPDATE + (" where NENDO = '" & Replace(dbReader("tb1_NENDO") & "", "'", "''") & "'" &
                                                   " and TCD = " & dbReader("tb1_TCD") &
                                                   " and HCD = " & dbReader("tb1_HCD") &
                                                   ";")

                    ' One statement runs per reader row while the reader is still open on the
                    ' select. This method starts no transaction of its own, so updates already run
                    ' are not undone here if a later one fails.
                    db.ExecuteSql(W_SQL_UPDATE, -1)

                End While

            End If

            ' This point is reached both after all updates have run and when the select returned
            ' no rows. An empty result is not an error: nothing is written and True is returned.
            W_BL = True

        Catch ex As Exception
            ' The method name is prefixed to the message, and the original exception is kept as
            ' the inner exception. Because every failure is rethrown, the function never returns
            ' False; callers get either True or an exception.
            Throw New Exception("H082FZS6 " & ex.Message, ex)
        Finally
            ' The reader is disposed on every path, including when an update throws part way
            ' through the loop. It stays Nothing only if the select itself failed before returning
            ' a reader.
            If dbReader IsNot Nothing Then
                ' Disposing the OdbcDataReader closes it, so it does not stay open after the
                ' method ends, whether the loop finished, the result was empty or an UPDATE threw
                ' part way.
                dbReader.Dispose()
            End If
        End Try

        ' Only True ever reaches this return; any failure leaves through the rethrow instead.
        Return W_BL

    End Function

End Class
