Option Explicit On
Imports Owin
Imports System
Imports iTextSharp.text
Imports System.Drawing.Imaging
Imports iTextSharp.text.pdf
Imports Microsoft.AspNet.Identity
Imports System.Data.Odbc
Imports Microsoft.AspNet.Identity.EntityFramework
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Interaction
Imports Microsoft.VisualBasic.FileIO
Imports i = iTextSharp.text
Imports ns = iTextSharp.text.pdf
Imports system.Web.UI
Imports System.IO.FileSystem
Imports System.Data.SqlClient
Partial Public Class ClsPrtput
    ''' <summary>
    '''健康診断データ２　２科学的所見
    ''' </summary>
    Public Function H082FS5() As Boolean
        ' Declared outside the Try and set to Nothing so the Finally block can test and dispose
        ' it, even when ExecuteSql2 throws before any reader is assigned.
        Dim DR As OdbcDataReader = Nothing
        ' Starts False and becomes True only after every joined row has been handled. The Catch
        ' always rethrows, so a caller gets either True or an exception and never a False return.
        Dim rSession As Boolean = False
        ' The SELECT is built by concatenation. Each fragment begins with a space or a comma so
        ' the pieces join into one valid statement.
        Dim wSQL As String = "select "

        ' The three key columns are the only tb1 values the loop reads back; they form the WHERE
        ' clause of each UPDATE. The tb1_ prefix keeps them apart from the tb2 columns that share
        ' the same names.
        wSQL += " tb1.NENDO as tb1_NENDO"
        wSQL += ",tb1.TCD as tb1_TCD"
        wSQL += ",tb1.HCD as tb1_HCD"
        ' tb1 value columns follow the pattern H101, then a group digit, then a two-digit slot
        ' from 01 to 15. This run is group 0, so H101007 is group 0, slot 07. The loop below
        ' writes these columns back, using tb2.DIV as the slot number.
        wSQL += ",tb1.H101001 as tb1_H101001" '受診結果
        wSQL += ",tb1.H101002 as tb1_H101002" '受診結果
        wSQL += ",tb1.H101003 as tb1_H101003" '受診結果
        wSQL += ",tb1.H101004 as tb1_H101004" '受診結果
        wSQL += ",tb1.H101005 as tb1_H101005" '受診結果
        wSQL += ",tb1.H101006 as tb1_H101006" '受診結果
        wSQL += ",tb1.H101007 as tb1_H101007" '受診結果
        wSQL += ",tb1.H101008 as tb1_H101008" '受診結果
        wSQL += ",tb1.H101009 as tb1_H101009" '受診結果
        wSQL += ",tb1.H101010 as tb1_H101010" '受診結果
        wSQL += ",tb1.H101011 as tb1_H101011" '受診結果
        wSQL += ",tb1.H101012 as tb1_H101012" '受診結果
        wSQL += ",tb1.H101013 as tb1_H101013" '受診結果
        wSQL += ",tb1.H101014 as tb1_H101014" '受診結果
        wSQL += ",tb1.H101015 as tb1_H101015" '受診結果
        ' Group 1, slots 01 to 15. The loop fills H1011nn from tb2.H0011.
        wSQL += ",tb1.H101101 as tb1_H101101" '所見
        wSQL += ",tb1.H101102 as tb1_H101102" '所見
        wSQL += ",tb1.H101103 as tb1_H101103" '所見
        wSQL += ",tb1.H101104 as tb1_H101104" '所見
        wSQL += ",tb1.H101105 as tb1_H101105" '所見
        wSQL += ",tb1.H101106 as tb1_H101106" '所見
        wSQL += ",tb1.H101107 as tb1_H101107" '所見
        wSQL += ",tb1.H101108 as tb1_H101108" '所見
        wSQL += ",tb1.H101109 as tb1_H101109" '所見
        wSQL += ",tb1.H101110 as tb1_H101110" '所見
        wSQL += ",tb1.H101111 as tb1_H101111" '所見
        wSQL += ",tb1.H101112 as tb1_H101112" '所見
        wSQL += ",tb1.H101113 as tb1_H101113" '所見
        wSQL += ",tb1.H101114 as tb1_H101114" '所見
        wSQL += ",tb1.H101115 as tb1_H101115" '所見
        ' Group 2, slots 01 to 15. The loop fills H1012nn from tb2.H0012.
        wSQL += ",tb1.H101201 as tb1_H101201" '再採
        wSQL += ",tb1.H101202 as tb1_H101202" '再採
        wSQL += ",tb1.H101203 as tb1_H101203" '再採
        wSQL += ",tb1.H101204 as tb1_H101204" '再採
        wSQL += ",tb1.H101205 as tb1_H101205" '再採
        wSQL += ",tb1.H101206 as tb1_H101206" '再採
        wSQL += ",tb1.H101207 as tb1_H101207" '再採
        wSQL += ",tb1.H101208 as tb1_H101208" '再採
        wSQL += ",tb1.H101209 as tb1_H101209" '再採
        wSQL += ",tb1.H101210 as tb1_H101210" '再採
        wSQL += ",tb1.H101211 as tb1_H101211" '再採
        wSQL += ",tb1.H101212 as tb1_H101212" '再採
        wSQL += ",tb1.H101213 as tb1_H101213" '再採
        wSQL += ",tb1.H101214 as tb1_H101214" '再採
        wSQL += ",tb1.H101215 as tb1_H101215" '再採
        ' Group 3, slots 01 to 15. The loop fills H1013nn from tb2.H0013.
        wSQL += ",tb1.H101301 as tb1_H101301" '医療機関名
        wSQL += ",tb1.H101302 as tb1_H101302" '医療機関名
        wSQL += ",tb1.H101303 as tb1_H101303" '医療機関名
        wSQL += ",tb1.H101304 as tb1_H101304" '医療機関名
        wSQL += ",tb1.H101305 as tb1_H101305" '医療機関名
        wSQL += ",tb1.H101306 as tb1_H101306" '医療機関名
        wSQL += ",tb1.H101307 as tb1_H101307" '医療機関名
        wSQL += ",tb1.H101308 as tb1_H101308" '医療機関名
        wSQL += ",tb1.H101309 as tb1_H101309" '医療機関名
        wSQL += ",tb1.H101310 as tb1_H101310" '医療機関名
        wSQL += ",tb1.H101311 as tb1_H101311" '医療機関名
        wSQL += ",tb1.H101312 as tb1_H101312" '医療機関名
        wSQL += ",tb1.H101313 as tb1_H101313" '医療機関名
        wSQL += ",tb1.H101314 as tb1_H101314" '医療機関名
        wSQL += ",tb1.H101315 as tb1_H101315" '医療機関名
        ' Group 4, slots 01 to 15. The loop fills H1014nn from tb2.H0014.
        wSQL += ",tb1.H101401 as tb1_H101401" '再検日
        wSQL += ",tb1.H101402 as tb1_H101402" '再検日
        wSQL += ",tb1.H101403 as tb1_H101403" '再検日
        wSQL += ",tb1.H101404 as tb1_H101404" '再検日
        wSQL += ",tb1.H101405 as tb1_H101405" '再検日
        wSQL += ",tb1.H101406 as tb1_H101406" '再検日
        wSQL += ",tb1.H101407 as tb1_H101407" '再検日
        wSQL += ",tb1.H101408 as tb1_H101408" '再検日
        wSQL += ",tb1.H101409 as tb1_H101409" '再検日
        wSQL += ",tb1.H101410 as tb1_H101410" '再検日
        wSQL += ",tb1.H101411 as tb1_H101411" '再検日
        wSQL += ",tb1.H101412 as tb1_H101412" '再検日
        wSQL += ",tb1.H101413 as tb1_H101413" '再検日
        wSQL += ",tb1.H101414 as tb1_H101414" '再検日
        wSQL += ",tb1.H101415 as tb1_H101415" '再検日
        ' Group 5, slots 01 to 15. The loop fills H1015nn from tb2.H0015.
        wSQL += ",tb1.H101501 as tb1_H101501" '結果内容
        wSQL += ",tb1.H101502 as tb1_H101502" '結果内容
        wSQL += ",tb1.H101503 as tb1_H101503" '結果内容
        wSQL += ",tb1.H101504 as tb1_H101504" '結果内容
        wSQL += ",tb1.H101505 as tb1_H101505" '結果内容
        wSQL += ",tb1.H101506 as tb1_H101506" '結果内容
        wSQL += ",tb1.H101507 as tb1_H101507" '結果内容
        wSQL += ",tb1.H101508 as tb1_H101508" '結果内容
        wSQL += ",tb1.H101509 as tb1_H101509" '結果内容
        wSQL += ",tb1.H101510 as tb1_H101510" '結果内容
        wSQL += ",tb1.H101511 as tb1_H101511" '結果内容
        wSQL += ",tb1.H101512 as tb1_H101512" '結果内容
        wSQL += ",tb1.H101513 as tb1_H101513" '結果内容
        wSQL += ",tb1.H101514 as tb1_H101514" '結果内容
        wSQL += ",tb1.H101515 as tb1_H101515" '結果内容
        ' Group 6, slots 01 to 15. The loop fills H1016nn from tb2.H0016.
        wSQL += ",tb1.H101601 as tb1_H101601" '結果コード
        wSQL += ",tb1.H101602 as tb1_H101602" '結果コード
        wSQL += ",tb1.H101603 as tb1_H101603" '結果コード
        wSQL += ",tb1.H101604 as tb1_H101604" '結果コード
        wSQL += ",tb1.H101605 as tb1_H101605" '結果コード
        wSQL += ",tb1.H101606 as tb1_H101606" '結果コード
        wSQL += ",tb1.H101607 as tb1_H101607" '結果コード
        wSQL += ",tb1.H101608 as tb1_H101608" '結果コード
        wSQL += ",tb1.H101609 as tb1_H101609" '結果コード
        wSQL += ",tb1.H101610 as tb1_H101610" '結果コード
        wSQL += ",tb1.H101611 as tb1_H101611" '結果コード
        wSQL += ",tb1.H101612 as tb1_H101612" '結果コード
        wSQL += ",tb1.H101613 as tb1_H101613" '結果コード
        wSQL += ",tb1.H101614 as tb1_H101614" '結果コード
        wSQL += ",tb1.H101615 as tb1_H101615" '結果コード
        ' Group 7, slots 01 to 15. The loop fills H1017nn from tb2.H0017.
        wSQL += ",tb1.H101701 as tb1_H101701" '結果
        wSQL += ",tb1.H101702 as tb1_H101702" '結果
        wSQL += ",tb1.H101703 as tb1_H101703" '結果
        wSQL += ",tb1.H101704 as tb1_H101704" '結果
        wSQL += ",tb1.H101705 as tb1_H101705" '結果
        wSQL += ",tb1.H101706 as tb1_H101706" '結果
        wSQL += ",tb1.H101707 as tb1_H101707" '結果
        wSQL += ",tb1.H101708 as tb1_H101708" '結果
        wSQL += ",tb1.H101709 as tb1_H101709" '結果
        wSQL += ",tb1.H101710 as tb1_H101710" '結果
        wSQL += ",tb1.H101711 as tb1_H101711" '結果
        wSQL += ",tb1.H101712 as tb1_H101712" '結果
        wSQL += ",tb1.H101713 as tb1_H101713" '結果
        wSQL += ",tb1.H101714 as tb1_H101714" '結果
        wSQL += ",tb1.H101715 as tb1_H101715" '結果
        ' Group 8, slots 01 to 15. The loop fills H1018nn from tb2.H0018.
        wSQL += ",tb1.H101801 as tb1_H101801" '内容
        wSQL += ",tb1.H101802 as tb1_H101802" '内容
        wSQL += ",tb1.H101803 as tb1_H101803" '内容
        wSQL += ",tb1.H101804 as tb1_H101804" '内容
        wSQL += ",tb1.H101805 as tb1_H101805" '内容
        wSQL += ",tb1.H101806 as tb1_H101806" '内容
        wSQL += ",tb1.H101807 as tb1_H101807" '内容
        wSQL += ",tb1.H101808 as tb1_H101808" '内容
        wSQL += ",tb1.H101809 as tb1_H101809" '内容
        wSQL += ",tb1.H101810 as tb1_H101810" '内容
        wSQL += ",tb1.H101811 as tb1_H101811" '内容
        wSQL += ",tb1.H101812 as tb1_H101812" '内容
        wSQL += ",tb1.H101813 as tb1_H101813" '内容
        wSQL += ",tb1.H101814 as tb1_H101814" '内容
        wSQL += ",tb1.H101815 as tb1_H101815" '内容
        ' Group 9, the last of ten groups. Ten groups of fifteen slots give 150 tb1 value columns
        ' in this select list. The loop fills H1019nn from tb2.H0019.
        wSQL += ",tb1.H101901 as tb1_H101901" '異常なし有所見有区分
        wSQL += ",tb1.H101902 as tb1_H101902" '異常なし有所見有区分
        wSQL += ",tb1.H101903 as tb1_H101903" '異常なし有所見有区分
        wSQL += ",tb1.H101904 as tb1_H101904" '異常なし有所見有区分
        wSQL += ",tb1.H101905 as tb1_H101905" '異常なし有所見有区分
        wSQL += ",tb1.H101906 as tb1_H101906" '異常なし有所見有区分
        wSQL += ",tb1.H101907 as tb1_H101907" '異常なし有所見有区分
        wSQL += ",tb1.H101908 as tb1_H101908" '異常なし有所見有区分
        wSQL += ",tb1.H101909 as tb1_H101909" '異常なし有所見有区分
        wSQL += ",tb1.H101910 as tb1_H101910" '異常なし有所見有区分
        wSQL += ",tb1.H101911 as tb1_H101911" '異常なし有所見有区分
        wSQL += ",tb1.H101912 as tb1_H101912" '異常なし有所見有区分
        wSQL += ",tb1.H101913 as tb1_H101913" '異常なし有所見有区分
        wSQL += ",tb1.H101914 as tb1_H101914" '異常なし有所見有区分
        wSQL += ",tb1.H101915 as tb1_H101915" '異常なし有所見有区分
        ' DIV chooses the slot. One tb2 row carries the values of a single slot across all ten
        ' groups.
        wSQL += ",tb2.DIV as tb2_DIV"
        ' The last digit of each tb2 column H0010 to H0019 matches the group digit of its target.
        ' For example, H0013 goes to H1013nn, where nn is the row's DIV.
        wSQL += ",tb2.H0010 as tb2_H0010"
        wSQL += ",tb2.H0011 as tb2_H0011"
        wSQL += ",tb2.H0012 as tb2_H0012"
        wSQL += ",tb2.H0013 as tb2_H0013"
        wSQL += ",tb2.H0014 as tb2_H0014"
        wSQL += ",tb2.H0015 as tb2_H0015"
        wSQL += ",tb2.H0016 as tb2_H0016"
        wSQL += ",tb2.H0017 as tb2_H0017"
        wSQL += ",tb2.H0018 as tb2_H0018"
        wSQL += ",tb2.H0019 as tb2_H0019"
        ' HENYFINP12 supplies the keys and is also the table the UPDATE statements below write to.
        wSQL += " from HENYFINP12 as tb1"
        ' The inner join on all three keys means a tb1 record with no matching tb2 row yields no
        ' row and is left unchanged. A record with several tb2 rows appears once for each of them.
        wSQL += " inner join HENY09F21 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' Limits DIV to the slot range 1 to 15. Any other DIV is never read, so for a whole-number
        ' DIV exactly one branch in each block below matches.
        wSQL += " where tb2.DIV between 1 and 15"
        ' gﾈﾝﾄﾞ is placed inside quotes and compared as text, while gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ is appended
        ' bare and compared as a number. Ordering by DIV makes the updates run in ascending slot
        ' order. If two rows share the keys and the DIV, the values read last are the ones left in
        ' the table.
        wSQL += " and tb1.NENDO = '" & gﾈﾝﾄﾞ & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        ' A failure in the query, in reading, or in any single update goes to the Catch. Nothing
        ' here opens or rolls back a transaction, so updates that ran before a failure stay in
        ' place.
        Try
            ' Returns a forward-only reader. Rows are read one at a time, and each row's update is
            ' issued before the next row is read.
            DR = db.ExecuteSql2(wSQL, -1)

            ' With no matching rows the loop is skipped but rSession = True is still reached, so
            ' an empty result counts as success.
            If DR.HasRows = True Then
                ' Issues one UPDATE per joined row. For example, a tb1 record with tb2 rows for
                ' DIV 1, 2 and 3 is updated three times, and each update touches a different slot.
                Do While DR.Read
                    ' Declared inside the loop so every row starts from a fresh statement and no
                    ' assignments carry over from the previous row.
                    Dim strSQL As String = "UPDATE HENYFINP12 SET "
                    ' Setting NENDO to its own value changes nothing. It gives the SET list a
                    ' first item, so every later fragment can start with a comma no matter which
                    ' DIV branch adds it.
                    strSQL += " NENDO =  " & "'" + DR("tb1_NENDO") + "'"
                    ' Group 0 is the only group whose value goes into single quotes, with embedded
                    ' quotes doubled by Replace so the text stays one literal. For example, DIV 4
                    ' with H0010 = A'B adds ,H101004 = 'A''B'. Groups 1 to 9 below are appended
                    ' exactly as ToString renders them, with no quotes.
                    If DR("tb2_DIV") = 1 Then
                        strSQL += ",H101001 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 2 Then
                        strSQL += ",H101002 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 3 Then
                        strSQL += ",H101003 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 4 Then
                        strSQL += ",H101004 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 5 Then
                        strSQL += ",H101005 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 6 Then
                        strSQL += ",H101006 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 7 Then
                        strSQL += ",H101007 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 8 Then
                        strSQL += ",H101008 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 9 Then
                        strSQL += ",H101009 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 10 Then
                        strSQL += ",H101010 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 11 Then
                        strSQL += ",H101011 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 12 Then
                        strSQL += ",H101012 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 13 Then
                        strSQL += ",H101013 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 14 Then
                        strSQL += ",H101014 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If
                    If DR("tb2_DIV") = 15 Then
                        ' The fifteen If tests run one after another instead of as an If/ElseIf
                        ' chain. Because DIV has one value per row, at most one of them adds a
                        ' fragment.
                        strSQL += ",H101015 =  " & "'" + DR("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    ' Group 1: the row's DIV selects the slot and H0011 supplies the value. For
                    ' example, DIV 12 adds ,H101112 = followed by the H0011 text.
                    If DR("tb2_DIV") = 1 Then
                        strSQL = strSQL & ",H101101 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 2 Then
                        strSQL = strSQL & ",H101102 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 3 Then
                        strSQL = strSQL & ",H101103 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 4 Then
                        strSQL = strSQL & ",H101104 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 5 Then
                        strSQL = strSQL & ",H101105 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 6 Then
                        strSQL = strSQL & ",H101106 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 7 Then
                        strSQL = strSQL & ",H101107 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 8 Then
                        strSQL = strSQL & ",H101108 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 9 Then
                        strSQL = strSQL & ",H101109 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 10 Then
                        strSQL = strSQL & ",H101110 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 11 Then
                        strSQL = strSQL & ",H101111 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 12 Then
                        strSQL = strSQL & ",H101112 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 13 Then
                        strSQL = strSQL & ",H101113 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 14 Then
                        strSQL = strSQL & ",H101114 =  " & DR("tb2_H0011").ToString
                    End If
                    If DR("tb2_DIV") = 15 Then
                        strSQL = strSQL & ",H101115 =  " & DR("tb2_H0011").ToString
                    End If

                    ' Group 2 uses the same mapping, writing H0012 into H1012nn. For example, DIV
                    ' 15 sets H101215.
                    If DR("tb2_DIV") = 1 Then
                        strSQL = strSQL & ",H101201 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 2 Then
                        strSQL = strSQL & ",H101202 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 3 Then
                        strSQL = strSQL & ",H101203 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 4 Then
                        strSQL = strSQL & ",H101204 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 5 Then
                        strSQL = strSQL & ",H101205 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 6 Then
                        strSQL = strSQL & ",H101206 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 7 Then
                        strSQL = strSQL & ",H101207 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 8 Then
                        strSQL = strSQL & ",H101208 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 9 Then
                        strSQL = strSQL & ",H101209 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 10 Then
                        strSQL = strSQL & ",H101210 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 11 Then
                        strSQL = strSQL & ",H101211 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 12 Then
                        strSQL = strSQL & ",H101212 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 13 Then
                        strSQL = strSQL & ",H101213 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 14 Then
                        strSQL = strSQL & ",H101214 =  " & DR("tb2_H0012").ToString
                    End If
                    If DR("tb2_DIV") = 15 Then
                        strSQL = strSQL & ",H101215 =  " & DR("tb2_H0012").ToString
                    End If

                    ' Group 3 writes H0013 into H1013nn. For example, DIV 1 sets H101301.
                    If DR("tb2_DIV") = 1 Then
                        strSQL = strSQL & ",H101301 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 2 Then
                        strSQL = strSQL & ",H101302 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 3 Then
                        strSQL = strSQL & ",H101303 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 4 Then
                        strSQL = strSQL & ",H101304 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 5 Then
                        strSQL = strSQL & ",H101305 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 6 Then
                        strSQL = strSQL & ",H101306 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 7 Then
                        strSQL = strSQL & ",H101307 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 8 Then
                        strSQL = strSQL & ",H101308 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 9 Then
                        strSQL = strSQL & ",H101309 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 10 Then
                        strSQL = strSQL & ",H101310 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 11 Then
                        strSQL = strSQL & ",H101311 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 12 Then
                        strSQL = strSQL & ",H101312 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 13 Then
                        strSQL = strSQL & ",H101313 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 14 Then
                        strSQL = strSQL & ",H101314 =  " & DR("tb2_H0013").ToString
                    End If
                    If DR("tb2_DIV") = 15 Then
                        strSQL = strSQL & ",H101315 =  " & DR("tb2_H0013").ToString
                    End If

                    ' Group 4 writes H0014 into H1014nn. For example, DIV 9 sets H101409.
                    If DR("tb2_DIV") = 1 Then
                        strSQL = strSQL & ",H101401 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 2 Then
                        strSQL = strSQL & ",H101402 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 3 Then
                        strSQL = strSQL & ",H101403 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 4 Then
                        strSQL = strSQL & ",H101404 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 5 Then
                        strSQL = strSQL & ",H101405 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 6 Then
                        strSQL = strSQL & ",H101406 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 7 Then
                        strSQL = strSQL & ",H101407 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 8 Then
                        strSQL = strSQL & ",H101408 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 9 Then
                        strSQL = strSQL & ",H101409 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 10 Then
                        strSQL = strSQL & ",H101410 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 11 Then
                        strSQL = strSQL & ",H101411 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 12 Then
                        strSQL = strSQL & ",H101412 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 13 Then
                        strSQL = strSQL & ",H101413 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 14 Then
                        strSQL = strSQL & ",H101414 =  " & DR("tb2_H0014").ToString
                    End If
                    If DR("tb2_DIV") = 15 Then
                        strSQL = strSQL & ",H101415 =  " & DR("tb2_H0014").ToString
                    End If

                    ' Group 5 writes H0015 into H1015nn. For example, DIV 10 sets H101510.
                    If DR("tb2_DIV") = 1 Then
                        strSQL = strSQL & ",H101501 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 2 Then
                        strSQL = strSQL & ",H101502 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 3 Then
                        strSQL = strSQL & ",H101503 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 4 Then
                        strSQL = strSQL & ",H101504 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 5 Then
                        strSQL = strSQL & ",H101505 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 6 Then
                        strSQL = strSQL & ",H101506 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 7 Then
                        strSQL = strSQL & ",H101507 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 8 Then
                        strSQL = strSQL & ",H101508 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 9 Then
                        strSQL = strSQL & ",H101509 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 10 Then
                        strSQL = strSQL & ",H101510 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 11 Then
                        strSQL = strSQL & ",H101511 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 12 Then
                        strSQL = strSQL & ",H101512 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 13 Then
                        strSQL = strSQL & ",H101513 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 14 Then
                        strSQL = strSQL & ",H101514 =  " & DR("tb2_H0015").ToString
                    End If
                    If DR("tb2_DIV") = 15 Then
                        strSQL = strSQL & ",H101515 =  " & DR("tb2_H0015").ToString
                    End If

                    ' Group 6 writes H0016 into H1016nn. For example, DIV 3 sets H101603.
                    If DR("tb2_DIV") = 1 Then
                        strSQL = strSQL & ",H101601 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 2 Then
                        strSQL = strSQL & ",H101602 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 3 Then
                        strSQL = strSQL & ",H101603 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 4 Then
                        strSQL = strSQL & ",H101604 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 5 Then
                        strSQL = strSQL & ",H101605 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 6 Then
                        strSQL = strSQL & ",H101606 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 7 Then
                        strSQL = strSQL & ",H101607 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 8 Then
                        strSQL = strSQL & ",H101608 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 9 Then
                        strSQL = strSQL & ",H101609 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 10 Then
                        strSQL = strSQL & ",H101610 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 11 Then
                        strSQL = strSQL & ",H101611 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 12 Then
                        strSQL = strSQL & ",H101612 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 13 Then
                        strSQL = strSQL & ",H101613 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 14 Then
                        strSQL = strSQL & ",H101614 =  " & DR("tb2_H0016").ToString
                    End If
                    If DR("tb2_DIV") = 15 Then
                        strSQL = strSQL & ",H101615 =  " & DR("tb2_H0016").ToString
                    End If

                    ' Group 7 writes H0017 into H1017nn. For example, DIV 14 sets H101714.
                    If DR("tb2_DIV") = 1 Then
                        strSQL = strSQL & ",H101701 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 2 Then
                        strSQL = strSQL & ",H101702 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 3 Then
                        strSQL = strSQL & ",H101703 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 4 Then
                        strSQL = strSQL & ",H101704 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 5 Then
                        strSQL = strSQL & ",H101705 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 6 Then
                        strSQL = strSQL & ",H101706 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 7 Then
                        strSQL = strSQL & ",H101707 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 8 Then
                        strSQL = strSQL & ",H101708 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 9 Then
                        strSQL = strSQL & ",H101709 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 10 Then
                        strSQL = strSQL & ",H101710 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 11 Then
                        strSQL = strSQL & ",H101711 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 12 Then
                        strSQL = strSQL & ",H101712 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 13 Then
                        strSQL = strSQL & ",H101713 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 14 Then
                        strSQL = strSQL & ",H101714 =  " & DR("tb2_H0017").ToString
                    End If
                    If DR("tb2_DIV") = 15 Then
                        strSQL = strSQL & ",H101715 =  " & DR("tb2_H0017").ToString
                    End If

                    ' Group 8 writes H0018 into H1018nn. For example, DIV 6 sets H101806.
                    If DR("tb2_DIV") = 1 Then
                        strSQL = strSQL & ",H101801 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 2 Then
                        strSQL = strSQL & ",H101802 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 3 Then
                        strSQL = strSQL & ",H101803 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 4 Then
                        strSQL = strSQL & ",H101804 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 5 Then
                        strSQL = strSQL & ",H101805 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 6 Then
                        strSQL = strSQL & ",H101806 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 7 Then
                        strSQL = strSQL & ",H101807 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 8 Then
                        strSQL = strSQL & ",H101808 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 9 Then
                        strSQL = strSQL & ",H101809 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 10 Then
                        strSQL = strSQL & ",H101810 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 11 Then
                        strSQL = strSQL & ",H101811 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 12 Then
                        strSQL = strSQL & ",H101812 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 13 Then
                        strSQL = strSQL & ",H101813 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 14 Then
                        strSQL = strSQL & ",H101814 =  " & DR("tb2_H0018").ToString
                    End If
                    If DR("tb2_DIV") = 15 Then
                        strSQL = strSQL & ",H101815 =  " & DR("tb2_H0018").ToString
                    End If

                    ' Group 9 writes H0019 into H1019nn. After this block, a whole-number DIV has
                    ' produced NENDO plus ten assignments, all for one slot. For example, DIV 7
                    ' sets H101007, H101107 and so on up to H101907.
                    If DR("tb2_DIV") = 1 Then
                        strSQL = strSQL & ",H101901 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 2 Then
                        strSQL = strSQL & ",H101902 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 3 Then
                        strSQL = strSQL & ",H101903 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 4 Then
                        strSQL = strSQL & ",H101904 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 5 Then
                        strSQL = strSQL & ",H101905 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 6 Then
                        strSQL = strSQL & ",H101906 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 7 Then
                        strSQL = strSQL & ",H101907 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 8 Then
                        strSQL = strSQL & ",H101908 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 9 Then
                        strSQL = strSQL & ",H101909 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 10 Then
                        strSQL = strSQL & ",H101910 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 11 Then
                        strSQL = strSQL & ",H101911 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 12 Then
                        strSQL = strSQL & ",H101912 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 13 Then
                        strSQL = strSQL & ",H101913 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 14 Then
                        strSQL = strSQL & ",H101914 =  " & DR("tb2_H0019").ToString
                    End If
                    If DR("tb2_DIV") = 15 Then
                        strSQL = strSQL & ",H101915 =  " & DR("tb2_H0019").ToString
                    End If

                    ' Uses the current row's tb1 keys, which the join made equal to tb2's, so each
                    ' update hits only the record this row came from. NENDO is quoted as text,
                    ' while TCD and HCD are appended unquoted, the same way the select compared
                    ' TCD.
                    strSQL += " where NENDO = '" & DR("tb1_NENDO") & "'" & " and TCD = " & DR("tb1_TCD") &
                                     " and HCD = " & DR("tb1_HCD") & ";"

                    ' Runs while the reader is still open on the select. A throw here leaves the
                    ' loop at once, so rows not yet read get no update.
                    db.ExecuteSql(strSQL, -1)
                Loop
            End If
            ' Reached only when the loop ends normally, or when the query returns no rows.
            rSession = True
        Catch ex As Exception
            ' Prefixes the message with the method name so the error shows which routine failed,
            ' and keeps the original exception as InnerException. This rethrow is how every
            ' failure reaches the caller.
            Throw New Exception("H082FS5 " & ex.Message, ex)
        Finally
            ' Runs on both success and failure. DR is still Nothing if ExecuteSql2 threw, which is
            ' why it is checked before Dispose.
            If DR IsNot Nothing Then
                DR.Dispose()
            End If
        End Try
        ' Always True at this point, because every failure has already left through the Throw in
        ' the Catch.
        Return rSession
    End Function
End Class
