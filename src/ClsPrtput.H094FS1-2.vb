Imports System.Data.Odbc
Imports System.Math

Partial Public Class ClsPrtput

#Region "新料金月報 H094"

    ''' <summary>
    ''' Clears HENYFINP1, then inserts one placeholder row per matching insurer in HENY101F41 for
    ''' the fiscal year in gﾈﾝﾄﾞ and the prefecture code in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. g選択 = 0 picks only the
    ''' single insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and g選択 = 1 picks every insurer whose SEL is 1 in 保険者マスタ.
    ''' Any other value matches neither branch, so the table is cleared, nothing is inserted and the
    ''' call still returns True.
    ''' </summary>
    Public Function H094FS1(ByVal g選択 As Integer) As Boolean

        ' dr starts as Nothing so the Finally block can tell whether a reader was ever opened. If
        ' the delete or the select throws before ExecuteSql2 returns, dr stays Nothing and the
        ' Dispose call is skipped instead of failing on a null reference.
        Dim dr As OdbcDataReader = Nothing
        ' ret is the only value Return hands back, and it changes from False to True in a single
        ' place, after the read loop has finished.
        Dim ret As Boolean = False
        ' Three separate statement strings are kept. The delete runs once, the select runs once
        ' and opens the reader, and the insert string is rebuilt for each row read from that
        ' reader.
        Dim sSqlDel As String
        Dim sSql As String
        ' At the start of each loop pass sSqlIns is assigned a fresh "insert into" prefix rather
        ' than appended to, so one row's statement never carries text left over from the previous
        ' row.
        Dim sSqlIns As String

        '削除
        sSqlDel = "delete from HENYFINP1;"

        ' Only the key columns are read. Every report column in the work table is filled with a
        ' fixed null or zero.
        sSql = "select "
        ' Each selected column gets a tb1_ alias, and the loop reads values back by these aliases
        ' rather than by position. Renaming an alias here needs the same change in the dr(...)
        ' reads that build the values list, or the lookup by name fails for every row.
        sSql = sSql & " tb1.NENDO" & " as tb1_NENDO"
        sSql = sSql & ",tb1.TCD" & " as tb1_TCD"
        sSql = sSql & ",tb1.HCD" & " as tb1_HCD"

        ' HENY101F41 is the only table rows come from. The master table is used only inside the
        ' filter and adds no columns to the result.
        sSql = sSql & " from HENY101F41 as tb1"
        ' The Date is turned into text by VB string concatenation, which follows the current
        ' culture's date format and appends the time when it is not midnight. The literal must be
        ' in a form the database compares equal to the stored NENDO.
        sSql = sSql & "  where tb1.NENDO = " & " " & "'" & gﾈﾝﾄﾞ & "'" & ""
        ' TCD is compared without quotes, so the ToString text of gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ goes into the SQL
        ' as a bare literal. For example, a value of 13 appends "  and  tb1.TCD =  13".
        sSql = sSql & "  and  tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & ""
        ' This opening parenthesis wraps both mode branches and is closed by the final ")"
        ' appended after the subquery comparison. SQL binds AND tighter than OR, so without this
        ' grouping the OR branch would sit outside the NENDO and TCD conditions and could match
        ' rows of any year or prefecture.
        sSql = sSql & "  and " & " " & "(" & ""
        ' g選択 is compared inside the SQL rather than in VB, so both branches stay in one query and
        ' only the one whose literal comparison holds can match. With g選択 = 0 the second branch
        ' reads "1= 1" false and only HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ counts. With g選択 = 1 the first branch
        ' reads "1 = 0" false and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is ignored.
        sSql = sSql & "(tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and  " & " " & g選択.ToString & " = 0" & ")"
        ' Traced with g選択 = 0 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 301, the first branch reads "(tb1.HCD =  301  and
        ' 0 = 0)" and the second ends in "and   0= 1)". Only source rows with HCD 301 pass this
        ' group, whatever their SEL value in the master.
        sSql = sSql & " or ( "
        ' Scalar subquery on the master for the same TCD and HCD. It must yield at most one row
        ' per pair. When no master row exists it yields NULL, which never equals 1, so that
        ' insurer is left out in the all-insurers mode.
        sSql = sSql & "(select SEL from 保険者マスタ where" & " " & " TCD = tb1.TCD" & " " & " and" & " " & " HCD = tb1.HCD"
        ' Closes the scalar subquery so that the "= 1" comparison applies to its single result.
        sSql = sSql & ")"
        ' With g選択 = 1 this appends "  = 1  and   1= 1)", which holds, so the branch reduces to
        ' the SEL test. With g選択 = 0 the same text ends in "0= 1" and the branch is false for
        ' every row.
        sSql = sSql & "  = 1 " & " and  " & " " & g選択.ToString & "= 1" & ")"
        ' Closes the outer group opened after the TCD condition. The range and DIV conditions that
        ' follow therefore apply to rows let through by either branch.
        sSql = sSql & ")"
        ' Both bounds are inclusive, so only HCD 300 through 887 are kept, and only rows with DIV
        ' = 1. In single-insurer mode a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ outside 300–887 therefore yields no rows.
        sSql = sSql & "  and  tb1.HCD between 300 and 887"
        ' DIV = 1 is required in both modes. An insurer that appears in HENY101F41 only with other
        ' DIV values gets no work row, even when it is named in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ or has SEL 1.
        sSql = sSql & "  and  tb1.DIV = 1"

        ' The delete runs before the select, so the table is already emptied if anything later
        ' throws.
        Try


            '削除
            db.ExecuteSql(sSqlDel, -1)

            ' The reader stays open while the inserts run on the same db object inside the loop.
            dr = db.ExecuteSql2(sSql, -1)

            ' An empty result skips the loop, leaving HENYFINP1 empty after the delete while still
            ' returning True.
            If dr.HasRows Then
                ' Read returns False after the last row, which ends the loop. The reader sits on
                ' one source row per pass, and only the three key columns of that row go into the
                ' insert built below.
                Do While dr.Read()
                    ' One insert statement is built and executed per source row. The select does
                    ' not collapse duplicates, so repeated NENDO/TCD/HCD rows in HENY101F41 each
                    ' produce their own insert.
                    sSqlIns = "insert into HENYFINP1("
                    ' The column list is written out in full for every row. After the three keys
                    ' come the H1 part, ten groups H1010xx through H1019xx of nine columns each
                    ' followed by H116101–H116109, and then the H2 part with the same shape,
                    ' giving 3 + (90 + 9) + (90 + 9) = 201 columns.
                    sSqlIns = sSqlIns & "  NENDO"
                    sSqlIns = sSqlIns & " ,TCD"
                    sSqlIns = sSqlIns & " ,HCD"
                    sSqlIns = sSqlIns & " ,H101001"
                    sSqlIns = sSqlIns & " ,H101002"
                    sSqlIns = sSqlIns & " ,H101003"
                    sSqlIns = sSqlIns & " ,H101004"
                    sSqlIns = sSqlIns & " ,H101005"
                    sSqlIns = sSqlIns & " ,H101006"
                    sSqlIns = sSqlIns & " ,H101007"
                    sSqlIns = sSqlIns & " ,H101008"
                    sSqlIns = sSqlIns & " ,H101009"

                    ' H1011xx is the first H1 group that receives zeros. Only the H1010xx group
                    ' before it receives nulls.
                    sSqlIns = sSqlIns & " ,H101101"
                    sSqlIns = sSqlIns & " ,H101102"
                    sSqlIns = sSqlIns & " ,H101103"
                    sSqlIns = sSqlIns & " ,H101104"
                    sSqlIns = sSqlIns & " ,H101105"
                    sSqlIns = sSqlIns & " ,H101106"
                    sSqlIns = sSqlIns & " ,H101107"
                    sSqlIns = sSqlIns & " ,H101108"
                    sSqlIns = sSqlIns & " ,H101109"

                    sSqlIns = sSqlIns & " ,H101201"
                    sSqlIns = sSqlIns & " ,H101202"
                    sSqlIns = sSqlIns & " ,H101203"
                    sSqlIns = sSqlIns & " ,H101204"
                    sSqlIns = sSqlIns & " ,H101205"
                    sSqlIns = sSqlIns & " ,H101206"
                    sSqlIns = sSqlIns & " ,H101207"
                    sSqlIns = sSqlIns & " ,H101208"
                    sSqlIns = sSqlIns & " ,H101209"

                    sSqlIns = sSqlIns & " ,H101301"
                    sSqlIns = sSqlIns & " ,H101302"
                    sSqlIns = sSqlIns & " ,H101303"
                    sSqlIns = sSqlIns & " ,H101304"
                    sSqlIns = sSqlIns & " ,H101305"
                    sSqlIns = sSqlIns & " ,H101306"
                    sSqlIns = sSqlIns & " ,H101307"
                    sSqlIns = sSqlIns & " ,H101308"
                    sSqlIns = sSqlIns & " ,H101309"

                    sSqlIns = sSqlIns & " ,H101401"
                    sSqlIns = sSqlIns & " ,H101402"
                    sSqlIns = sSqlIns & " ,H101403"
                    sSqlIns = sSqlIns & " ,H101404"
                    sSqlIns = sSqlIns & " ,H101405"
                    sSqlIns = sSqlIns & " ,H101406"
                    sSqlIns = sSqlIns & " ,H101407"
                    sSqlIns = sSqlIns & " ,H101408"
                    sSqlIns = sSqlIns & " ,H101409"

                    sSqlIns = sSqlIns & " ,H101501"
                    sSqlIns = sSqlIns & " ,H101502"
                    sSqlIns = sSqlIns & " ,H101503"
                    sSqlIns = sSqlIns & " ,H101504"
                    sSqlIns = sSqlIns & " ,H101505"
                    sSqlIns = sSqlIns & " ,H101506"
                    sSqlIns = sSqlIns & " ,H101507"
                    sSqlIns = sSqlIns & " ,H101508"
                    sSqlIns = sSqlIns & " ,H101509"

                    ' The groups continue in order of their fifth character, H1016xx here. Unlike
                    ' the HENYFINP2 layout, this list has no gap in that numbering.
                    sSqlIns = sSqlIns & " ,H101601"
                    sSqlIns = sSqlIns & " ,H101602"
                    sSqlIns = sSqlIns & " ,H101603"
                    sSqlIns = sSqlIns & " ,H101604"
                    sSqlIns = sSqlIns & " ,H101605"
                    sSqlIns = sSqlIns & " ,H101606"
                    sSqlIns = sSqlIns & " ,H101607"
                    sSqlIns = sSqlIns & " ,H101608"
                    sSqlIns = sSqlIns & " ,H101609"

                    sSqlIns = sSqlIns & " ,H101701"
                    sSqlIns = sSqlIns & " ,H101702"
                    sSqlIns = sSqlIns & " ,H101703"
                    sSqlIns = sSqlIns & " ,H101704"
                    sSqlIns = sSqlIns & " ,H101705"
                    sSqlIns = sSqlIns & " ,H101706"
                    sSqlIns = sSqlIns & " ,H101707"
                    sSqlIns = sSqlIns & " ,H101708"
                    sSqlIns = sSqlIns & " ,H101709"

                    sSqlIns = sSqlIns & " ,H101801"
                    sSqlIns = sSqlIns & " ,H101802"
                    sSqlIns = sSqlIns & " ,H101803"
                    sSqlIns = sSqlIns & " ,H101804"
                    sSqlIns = sSqlIns & " ,H101805"
                    sSqlIns = sSqlIns & " ,H101806"
                    sSqlIns = sSqlIns & " ,H101807"
                    sSqlIns = sSqlIns & " ,H101808"
                    sSqlIns = sSqlIns & " ,H101809"

                    sSqlIns = sSqlIns & " ,H101901"
                    sSqlIns = sSqlIns & " ,H101902"
                    sSqlIns = sSqlIns & " ,H101903"
                    sSqlIns = sSqlIns & " ,H101904"
                    sSqlIns = sSqlIns & " ,H101905"
                    sSqlIns = sSqlIns & " ,H101906"
                    sSqlIns = sSqlIns & " ,H101907"
                    sSqlIns = sSqlIns & " ,H101908"
                    sSqlIns = sSqlIns & " ,H101909"


                    ' H116 columns sit after H1019xx and before the H2 block, and their values
                    ' must keep that same place in the list.
                    sSqlIns = sSqlIns & " ,H116101"
                    ' The H116 group has nine columns, and the single group of nine zeros after
                    ' the H1019xx zeros matches it.
                    sSqlIns = sSqlIns & " ,H116102"
                    sSqlIns = sSqlIns & " ,H116103"
                    sSqlIns = sSqlIns & " ,H116104"
                    sSqlIns = sSqlIns & " ,H116105"
                    sSqlIns = sSqlIns & " ,H116106"
                    sSqlIns = sSqlIns & " ,H116107"
                    sSqlIns = sSqlIns & " ,H116108"
                    sSqlIns = sSqlIns & " ,H116109"


                    ' The H2 part starts here and mirrors the H1 part group for group: H2010xx,
                    ' then H2011xx–H2019xx, then H216101–H216109, for another 99 columns.
                    sSqlIns = sSqlIns & " ,H201001"
                    sSqlIns = sSqlIns & " ,H201002"
                    sSqlIns = sSqlIns & " ,H201003"
                    sSqlIns = sSqlIns & " ,H201004"
                    sSqlIns = sSqlIns & " ,H201005"
                    sSqlIns = sSqlIns & " ,H201006"
                    sSqlIns = sSqlIns & " ,H201007"
                    sSqlIns = sSqlIns & " ,H201008"
                    sSqlIns = sSqlIns & " ,H201009"

                    sSqlIns = sSqlIns & " ,H201101"
                    sSqlIns = sSqlIns & " ,H201102"
                    sSqlIns = sSqlIns & " ,H201103"
                    sSqlIns = sSqlIns & " ,H201104"
                    sSqlIns = sSqlIns & " ,H201105"
                    sSqlIns = sSqlIns & " ,H201106"
                    sSqlIns = sSqlIns & " ,H201107"
                    sSqlIns = sSqlIns & " ,H201108"
                    sSqlIns = sSqlIns & " ,H201109"

                    sSqlIns = sSqlIns & " ,H201201"
                    sSqlIns = sSqlIns & " ,H201202"
                    sSqlIns = sSqlIns & " ,H201203"
                    sSqlIns = sSqlIns & " ,H201204"
                    sSqlIns = sSqlIns & " ,H201205"
                    sSqlIns = sSqlIns & " ,H201206"
                    sSqlIns = sSqlIns & " ,H201207"
                    sSqlIns = sSqlIns & " ,H201208"
                    sSqlIns = sSqlIns & " ,H201209"

                    sSqlIns = sSqlIns & " ,H201301"
                    sSqlIns = sSqlIns & " ,H201302"
                    sSqlIns = sSqlIns & " ,H201303"
                    sSqlIns = sSqlIns & " ,H201304"
                    sSqlIns = sSqlIns & " ,H201305"
                    sSqlIns = sSqlIns & " ,H201306"
                    sSqlIns = sSqlIns & " ,H201307"
                    sSqlIns = sSqlIns & " ,H201308"
                    sSqlIns = sSqlIns & " ,H201309"

                    sSqlIns = sSqlIns & " ,H201401"
                    sSqlIns = sSqlIns & " ,H201402"
                    sSqlIns = sSqlIns & " ,H201403"
                    sSqlIns = sSqlIns & " ,H201404"
                    sSqlIns = sSqlIns & " ,H201405"
                    sSqlIns = sSqlIns & " ,H201406"
                    sSqlIns = sSqlIns & " ,H201407"
                    sSqlIns = sSqlIns & " ,H201408"
                    sSqlIns = sSqlIns & " ,H201409"

                    sSqlIns = sSqlIns & " ,H201501"
                    sSqlIns = sSqlIns & " ,H201502"
                    sSqlIns = sSqlIns & " ,H201503"
                    sSqlIns = sSqlIns & " ,H201504"
                    sSqlIns = sSqlIns & " ,H201505"
                    sSqlIns = sSqlIns & " ,H201506"
                    sSqlIns = sSqlIns & " ,H201507"
                    sSqlIns = sSqlIns & " ,H201508"
                    sSqlIns = sSqlIns & " ,H201509"

                    sSqlIns = sSqlIns & " ,H201601"
                    sSqlIns = sSqlIns & " ,H201602"
                    sSqlIns = sSqlIns & " ,H201603"
                    sSqlIns = sSqlIns & " ,H201604"
                    sSqlIns = sSqlIns & " ,H201605"
                    sSqlIns = sSqlIns & " ,H201606"
                    sSqlIns = sSqlIns & " ,H201607"
                    sSqlIns = sSqlIns & " ,H201608"
                    sSqlIns = sSqlIns & " ,H201609"

                    sSqlIns = sSqlIns & " ,H201701"
                    sSqlIns = sSqlIns & " ,H201702"
                    sSqlIns = sSqlIns & " ,H201703"
                    sSqlIns = sSqlIns & " ,H201704"
                    sSqlIns = sSqlIns & " ,H201705"
                    sSqlIns = sSqlIns & " ,H201706"
                    sSqlIns = sSqlIns & " ,H201707"
                    sSqlIns = sSqlIns & " ,H201708"
                    sSqlIns = sSqlIns & " ,H201709"

                    sSqlIns = sSqlIns & " ,H201801"
                    sSqlIns = sSqlIns & " ,H201802"
                    sSqlIns = sSqlIns & " ,H201803"
                    sSqlIns = sSqlIns & " ,H201804"
                    sSqlIns = sSqlIns & " ,H201805"
                    sSqlIns = sSqlIns & " ,H201806"
                    sSqlIns = sSqlIns & " ,H201807"
                    sSqlIns = sSqlIns & " ,H201808"
                    sSqlIns = sSqlIns & " ,H201809"

                    sSqlIns = sSqlIns & " ,H201901"
                    sSqlIns = sSqlIns & " ,H201902"
                    sSqlIns = sSqlIns & " ,H201903"
                    sSqlIns = sSqlIns & " ,H201904"
                    sSqlIns = sSqlIns & " ,H201905"
                    sSqlIns = sSqlIns & " ,H201906"
                    sSqlIns = sSqlIns & " ,H201907"
                    sSqlIns = sSqlIns & " ,H201908"
                    sSqlIns = sSqlIns & " ,H201909"


                    ' H216101–H216109 are the last nine columns. Their values are the final group
                    ' of zeros before the values list closes.
                    sSqlIns = sSqlIns & " ,H216101"
                    sSqlIns = sSqlIns & " ,H216102"
                    sSqlIns = sSqlIns & " ,H216103"
                    sSqlIns = sSqlIns & " ,H216104"
                    sSqlIns = sSqlIns & " ,H216105"
                    sSqlIns = sSqlIns & " ,H216106"
                    sSqlIns = sSqlIns & " ,H216107"
                    sSqlIns = sSqlIns & " ,H216108"
                    sSqlIns = sSqlIns & " ,H216109"

                    ' Closes the column list after 201 names. The values list that follows must
                    ' also reach 201 entries, one per name, in the same order.
                    sSqlIns = sSqlIns & ")"

                    ' The values list opens here. Its first three entries come from the current
                    ' reader row and every later entry is a fixed literal, so all rows inserted by
                    ' one call differ only in NENDO, TCD and HCD.
                    sSqlIns = sSqlIns & " values("
                    ' NENDO is copied back into the new row as a quoted literal, so each work row
                    ' keeps the fiscal year it was selected under.
                    sSqlIns += " " + "'" + dr("tb1_NENDO") + "'"
                    ' TCD and HCD are written unquoted, as numbers, in the same order as the
                    ' column list.
                    sSqlIns = sSqlIns & "," & dr("tb1_TCD").ToString
                    sSqlIns = sSqlIns & "," & dr("tb1_HCD").ToString
                    ' Values are matched to columns by position only. Every column added to or
                    ' removed from the list above needs a value at the same position here, or the
                    ' insert fails or fills the wrong column.
                    sSqlIns = sSqlIns & ",null"
                    ' With the line before it, this run of nine nulls fills H101001–H101009. The
                    ' H1010xx group therefore starts empty, while every other H1 column, including
                    ' H116101–H116109, starts at zero.
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"

                    ' These nine zeros each fill H1011xx through H1019xx in turn, 81 values in
                    ' all.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    ' This is the second of the nine zero groups and matches H1012xx. Each later
                    ' group of nine lines matches the next group of column names in the same
                    ' order.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    ' This is the last of the H1 zero groups and matches H1019xx. Counting from
                    ' the start of the values list, it ends at entry 93: 3 keys + 9 nulls + 81
                    ' zeros.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"


                    ' This group of zeros fills H116101–H116109.
                    sSqlIns = sSqlIns & ",0"
                    ' With the line above, these nine zeros end at entry 102, the last value of
                    ' the H1 part, so the next value lines up with H201001.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"


                    ' These nine nulls are entries 103 through 111 and fill H201001–H201009. They
                    ' repeat the null start the H1 part has for H101001–H101009.
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"

                    ' From here, ten groups of nine zeros follow with no marker between them. The
                    ' first nine groups fill H2011xx through H2019xx and the tenth fills
                    ' H216101–H216109, 90 values ending at entry 201.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    ' This is the tenth and final zero group of the H2 part and matches
                    ' H216101–H216109. Adding or removing a group anywhere above shifts this
                    ' position and every later value with it.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"



                    ' Closes the values list and ends the statement with a semicolon, the same
                    ' terminator the delete string uses.
                    sSqlIns = sSqlIns & ");"

                    ' Each insert runs as soon as it is built, while the reader still has rows
                    ' left. If it throws, control leaves the loop for the Catch and the remaining
                    ' source rows are not read. This method does not remove the rows inserted in
                    ' earlier passes.
                    db.ExecuteSql(sSqlIns, -1)

                Loop

            End If


            ' Reached only when no exception was thrown. Since failures are rethrown, a returned
            ' value is always True.
            ret = True
        Catch ex As Exception
            ' Wraps every failure with the method name prefixed to the message and keeps the
            ' original as the inner exception.
            Throw New Exception("H094FS1 " & ex.Message, ex)
        Finally

            ' Disposing in Finally closes the reader on both the normal and the exception path,
            ' after the last insert has run.
            If dr IsNot Nothing Then dr.Dispose()


        End Try

        ' The value is returned after the Finally block has run, so the reader is already disposed
        ' when the caller receives True.
        Return ret
    End Function

    ''' <summary>
    ''' Same selection as H094FS1 (same source table, g選択 meaning, HCD range and DIV filter), but it
    ''' fills HENYFINP2 with the H301 and H401 column blocks. Any value of g選択 other than 0 or 1
    ''' clears the table, inserts nothing and returns True.
    ''' </summary>
    Public Function H094FS2(ByVal g選択 As Integer) As Boolean

        ' These locals play the same roles as in H094FS1. dr is tested in Finally, ret becomes
        ' True only after every insert, and the three strings hold the delete, the select and the
        ' per-row insert.
        Dim dr As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim sSqlDel As String
        Dim sSql As String
        Dim sSqlIns As String
        ' Only HENYFINP2 is cleared here. HENYFINP1 keeps whatever H094FS1 last put there, so each
        ' work table is rebuilt only by its own method.
        sSqlDel = "delete from HENYFINP2;"

        ' The select is built the same way as in H094FS1, piece by piece, with the same tb1_
        ' aliases that the loop reads back by name.
        sSql = "select "
        sSql = sSql & " tb1.NENDO" & " as tb1_NENDO"
        sSql = sSql & ",tb1.TCD" & " as tb1_TCD"
        sSql = sSql & ",tb1.HCD" & " as tb1_HCD"
        sSql = sSql & " from HENY101F41 as tb1"
        ' Culture-formatted Date text, as in H094FS1. It must compare equal to the stored NENDO.
        sSql = sSql & "  where tb1.NENDO = " & " " & "'" & gﾈﾝﾄﾞ & "'" & ""
        ' TCD is a bare literal here too. For a value of 13 this appends "  and  tb1.TCD =  13".
        sSql = sSql & "  and  tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & ""
        ' Groups the two mode branches so the OR cannot escape the NENDO and TCD conditions. The
        ' final ")" appended after the subquery comparison closes it.
        sSql = sSql & "  and " & " " & "(" & ""
        ' Same mode switch as in H094FS1. Only the branch whose literal comparison on g選択 holds
        ' can match.
        sSql = sSql & "(tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and  " & " " & g選択.ToString & " = 0" & ")"
        ' Traced with g選択 = 1 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 301, the first branch reads "(tb1.HCD =  301  and
        ' 1 = 0)" and is false, while the second ends in "and   1= 1)". The master's SEL alone
        ' then decides which HCD values pass, and 301 plays no part.
        sSql = sSql & " or ( "
        ' Must yield at most one master row per TCD and HCD. A missing master row gives NULL and
        ' excludes that insurer.
        sSql = sSql & "(select SEL from 保険者マスタ where" & " " & " TCD = tb1.TCD" & " " & " and" & " " & " HCD = tb1.HCD"
        ' Closes the correlated subquery. Its single SEL value is what the next line compares with
        ' 1.
        sSql = sSql & ")"
        ' The literal g選択 comparison is appended after the SEL test, so with g選択 = 0 this whole
        ' branch is false whatever the master holds.
        sSql = sSql & "  = 1 " & " and  " & " " & g選択.ToString & "= 1" & ")"
        ' Closes the outer group. After it, the range and DIV conditions apply to every row that
        ' either branch let through.
        sSql = sSql & ")"
        ' Inclusive range, identical to H094FS1, so both work tables hold the same set of insurers
        ' for the same inputs.
        sSql = sSql & "  and  tb1.HCD between 300 and 887"
        ' DIV = 1 is the last filter. Each row that passes every condition becomes one HENYFINP2
        ' row.
        sSql = sSql & "  and  tb1.DIV = 1"

        Try

            '削除
            db.ExecuteSql(sSqlDel, -1)

            ' The reader stays open while each row's insert runs on the same db object.
            dr = db.ExecuteSql2(sSql, -1)

            ' An empty result leaves HENYFINP2 empty after the delete and still returns True.
            If dr.HasRows Then
                ' Each pass builds and runs one complete insert for the current reader row. Read
                ' returning False ends the loop.
                Do While dr.Read()
                    ' One insert per selected source row. Duplicate source rows are not merged.
                    sSqlIns = "insert into HENYFINP2("
                    ' The three key columns come first, in the same order as in H094FS1, and their
                    ' values are taken from the reader in that same order.
                    sSqlIns = sSqlIns & "  NENDO"
                    sSqlIns = sSqlIns & " ,TCD"
                    sSqlIns = sSqlIns & " ,HCD"

                    ' Each block has nine-column groups numbered by their fifth digit: H3010xx,
                    ' H3011xx–H3015xx, then H3017xx–H3019xx. There is no H3016xx group, and the
                    ' value list below skips it the same way.
                    sSqlIns = sSqlIns & " ,H301001"
                    sSqlIns = sSqlIns & " ,H301002"
                    sSqlIns = sSqlIns & " ,H301003"
                    sSqlIns = sSqlIns & " ,H301004"
                    sSqlIns = sSqlIns & " ,H301005"
                    sSqlIns = sSqlIns & " ,H301006"
                    sSqlIns = sSqlIns & " ,H301007"
                    sSqlIns = sSqlIns & " ,H301008"
                    sSqlIns = sSqlIns & " ,H301009"

                    ' This is the first of the five consecutive zero-filled groups, H3011xx
                    ' through H3015xx.
                    sSqlIns = sSqlIns & " ,H301101"
                    sSqlIns = sSqlIns & " ,H301102"
                    sSqlIns = sSqlIns & " ,H301103"
                    sSqlIns = sSqlIns & " ,H301104"
                    sSqlIns = sSqlIns & " ,H301105"
                    sSqlIns = sSqlIns & " ,H301106"
                    sSqlIns = sSqlIns & " ,H301107"
                    sSqlIns = sSqlIns & " ,H301108"
                    sSqlIns = sSqlIns & " ,H301109"

                    sSqlIns = sSqlIns & " ,H301201"
                    sSqlIns = sSqlIns & " ,H301202"
                    sSqlIns = sSqlIns & " ,H301203"
                    sSqlIns = sSqlIns & " ,H301204"
                    sSqlIns = sSqlIns & " ,H301205"
                    sSqlIns = sSqlIns & " ,H301206"
                    sSqlIns = sSqlIns & " ,H301207"
                    sSqlIns = sSqlIns & " ,H301208"
                    sSqlIns = sSqlIns & " ,H301209"

                    sSqlIns = sSqlIns & " ,H301301"
                    sSqlIns = sSqlIns & " ,H301302"
                    sSqlIns = sSqlIns & " ,H301303"
                    sSqlIns = sSqlIns & " ,H301304"
                    sSqlIns = sSqlIns & " ,H301305"
                    sSqlIns = sSqlIns & " ,H301306"
                    sSqlIns = sSqlIns & " ,H301307"
                    sSqlIns = sSqlIns & " ,H301308"
                    sSqlIns = sSqlIns & " ,H301309"

                    sSqlIns = sSqlIns & " ,H301401"
                    sSqlIns = sSqlIns & " ,H301402"
                    sSqlIns = sSqlIns & " ,H301403"
                    sSqlIns = sSqlIns & " ,H301404"
                    sSqlIns = sSqlIns & " ,H301405"
                    sSqlIns = sSqlIns & " ,H301406"
                    sSqlIns = sSqlIns & " ,H301407"
                    sSqlIns = sSqlIns & " ,H301408"
                    sSqlIns = sSqlIns & " ,H301409"

                    sSqlIns = sSqlIns & " ,H301501"
                    sSqlIns = sSqlIns & " ,H301502"
                    sSqlIns = sSqlIns & " ,H301503"
                    sSqlIns = sSqlIns & " ,H301504"
                    sSqlIns = sSqlIns & " ,H301505"
                    sSqlIns = sSqlIns & " ,H301506"
                    sSqlIns = sSqlIns & " ,H301507"
                    sSqlIns = sSqlIns & " ,H301508"
                    sSqlIns = sSqlIns & " ,H301509"

                    ' The group numbering jumps from H3015xx to H3017xx here, and the value list
                    ' has no group for it either.
                    sSqlIns = sSqlIns & " ,H301701"
                    sSqlIns = sSqlIns & " ,H301702"
                    sSqlIns = sSqlIns & " ,H301703"
                    sSqlIns = sSqlIns & " ,H301704"
                    sSqlIns = sSqlIns & " ,H301705"
                    sSqlIns = sSqlIns & " ,H301706"
                    sSqlIns = sSqlIns & " ,H301707"
                    sSqlIns = sSqlIns & " ,H301708"
                    sSqlIns = sSqlIns & " ,H301709"

                    ' H3018xx is the second of the three groups after the gap. Its values are the
                    ' second of the three trailing zero groups.
                    sSqlIns = sSqlIns & " ,H301801"
                    sSqlIns = sSqlIns & " ,H301802"
                    sSqlIns = sSqlIns & " ,H301803"
                    sSqlIns = sSqlIns & " ,H301804"
                    sSqlIns = sSqlIns & " ,H301805"
                    sSqlIns = sSqlIns & " ,H301806"
                    sSqlIns = sSqlIns & " ,H301807"
                    sSqlIns = sSqlIns & " ,H301808"
                    sSqlIns = sSqlIns & " ,H301809"

                    sSqlIns = sSqlIns & " ,H301901"
                    sSqlIns = sSqlIns & " ,H301902"
                    sSqlIns = sSqlIns & " ,H301903"
                    sSqlIns = sSqlIns & " ,H301904"
                    sSqlIns = sSqlIns & " ,H301905"
                    sSqlIns = sSqlIns & " ,H301906"
                    sSqlIns = sSqlIns & " ,H301907"
                    sSqlIns = sSqlIns & " ,H301908"
                    sSqlIns = sSqlIns & " ,H301909"


                    ' The H401 block repeats the H301 layout exactly, including the missing
                    ' H4016xx group.
                    sSqlIns = sSqlIns & " ,H401001"
                    ' The H401 part begins with the line above. Its first group, H401001–H401009,
                    ' is the one that receives nulls.
                    sSqlIns = sSqlIns & " ,H401002"
                    sSqlIns = sSqlIns & " ,H401003"
                    sSqlIns = sSqlIns & " ,H401004"
                    sSqlIns = sSqlIns & " ,H401005"
                    sSqlIns = sSqlIns & " ,H401006"
                    sSqlIns = sSqlIns & " ,H401007"
                    sSqlIns = sSqlIns & " ,H401008"
                    sSqlIns = sSqlIns & " ,H401009"

                    sSqlIns = sSqlIns & " ,H401101"
                    sSqlIns = sSqlIns & " ,H401102"
                    sSqlIns = sSqlIns & " ,H401103"
                    sSqlIns = sSqlIns & " ,H401104"
                    sSqlIns = sSqlIns & " ,H401105"
                    sSqlIns = sSqlIns & " ,H401106"
                    sSqlIns = sSqlIns & " ,H401107"
                    sSqlIns = sSqlIns & " ,H401108"
                    sSqlIns = sSqlIns & " ,H401109"

                    sSqlIns = sSqlIns & " ,H401201"
                    sSqlIns = sSqlIns & " ,H401202"
                    sSqlIns = sSqlIns & " ,H401203"
                    sSqlIns = sSqlIns & " ,H401204"
                    sSqlIns = sSqlIns & " ,H401205"
                    sSqlIns = sSqlIns & " ,H401206"
                    sSqlIns = sSqlIns & " ,H401207"
                    sSqlIns = sSqlIns & " ,H401208"
                    sSqlIns = sSqlIns & " ,H401209"

                    sSqlIns = sSqlIns & " ,H401301"
                    sSqlIns = sSqlIns & " ,H401302"
                    sSqlIns = sSqlIns & " ,H401303"
                    sSqlIns = sSqlIns & " ,H401304"
                    sSqlIns = sSqlIns & " ,H401305"
                    sSqlIns = sSqlIns & " ,H401306"
                    sSqlIns = sSqlIns & " ,H401307"
                    sSqlIns = sSqlIns & " ,H401308"
                    sSqlIns = sSqlIns & " ,H401309"

                    sSqlIns = sSqlIns & " ,H401401"
                    sSqlIns = sSqlIns & " ,H401402"
                    sSqlIns = sSqlIns & " ,H401403"
                    sSqlIns = sSqlIns & " ,H401404"
                    sSqlIns = sSqlIns & " ,H401405"
                    sSqlIns = sSqlIns & " ,H401406"
                    sSqlIns = sSqlIns & " ,H401407"
                    sSqlIns = sSqlIns & " ,H401408"
                    sSqlIns = sSqlIns & " ,H401409"

                    sSqlIns = sSqlIns & " ,H401501"
                    sSqlIns = sSqlIns & " ,H401502"
                    sSqlIns = sSqlIns & " ,H401503"
                    sSqlIns = sSqlIns & " ,H401504"
                    sSqlIns = sSqlIns & " ,H401505"
                    sSqlIns = sSqlIns & " ,H401506"
                    sSqlIns = sSqlIns & " ,H401507"
                    sSqlIns = sSqlIns & " ,H401508"
                    sSqlIns = sSqlIns & " ,H401509"

                    ' The numbering jumps from H4015xx to H4017xx, matching the H301 block.
                    sSqlIns = sSqlIns & " ,H401701"
                    sSqlIns = sSqlIns & " ,H401702"
                    sSqlIns = sSqlIns & " ,H401703"
                    sSqlIns = sSqlIns & " ,H401704"
                    sSqlIns = sSqlIns & " ,H401705"
                    sSqlIns = sSqlIns & " ,H401706"
                    sSqlIns = sSqlIns & " ,H401707"
                    sSqlIns = sSqlIns & " ,H401708"
                    sSqlIns = sSqlIns & " ,H401709"

                    ' H4018xx is zero-filled, like H3018xx.
                    sSqlIns = sSqlIns & " ,H401801"
                    sSqlIns = sSqlIns & " ,H401802"
                    sSqlIns = sSqlIns & " ,H401803"
                    sSqlIns = sSqlIns & " ,H401804"
                    sSqlIns = sSqlIns & " ,H401805"
                    sSqlIns = sSqlIns & " ,H401806"
                    sSqlIns = sSqlIns & " ,H401807"
                    sSqlIns = sSqlIns & " ,H401808"
                    sSqlIns = sSqlIns & " ,H401809"

                    sSqlIns = sSqlIns & " ,H401901"
                    sSqlIns = sSqlIns & " ,H401902"
                    sSqlIns = sSqlIns & " ,H401903"
                    sSqlIns = sSqlIns & " ,H401904"
                    sSqlIns = sSqlIns & " ,H401905"
                    sSqlIns = sSqlIns & " ,H401906"
                    sSqlIns = sSqlIns & " ,H401907"
                    sSqlIns = sSqlIns & " ,H401908"
                    sSqlIns = sSqlIns & " ,H401909"

                    ' Closes the column list after 165 names.
                    sSqlIns = sSqlIns & ")"

                    ' Values are matched to columns by position only. The total is 3 keys + 2 × (9
                    ' null + 72 zero) = 165, equal to the 3 + 81 + 81 columns listed above.
                    sSqlIns = sSqlIns & " values("
                    ' NENDO is wrapped in single quotes as text, just as the select quotes gﾈﾝﾄﾞ
                    ' when comparing it.
                    sSqlIns += " " + "'" + dr("tb1_NENDO") + "'"
                    ' For a source row with TCD 13 and HCD 301, these two lines append ",13,301"
                    ' directly after the quoted NENDO.
                    sSqlIns = sSqlIns & "," & dr("tb1_TCD").ToString
                    sSqlIns = sSqlIns & "," & dr("tb1_HCD").ToString
                    ' These nine nulls fill H301001–H301009. Every other H301 column starts at 0.
                    sSqlIns = sSqlIns & ",null"
                    ' This run of nulls is entries 4 through 12 of the values list, directly after
                    ' the three keys.
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"

                    ' These five groups of zeros fill H3011xx through H3015xx.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    ' This second group of zeros matches H3012xx. The five groups here run from
                    ' entry 13 to entry 57.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"


                    ' These three groups fill H3017xx through H3019xx, completing 9 + 72 = 81
                    ' values for the H301 block.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    ' This is the middle of the three trailing groups and matches H3018xx. The
                    ' H301 values end at entry 84, when the group after this one finishes.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"


                    ' These nine nulls fill H401001–H401009, mirroring the nulls at the start of
                    ' the H301 block.
                    sSqlIns = sSqlIns & ",null"
                    ' This null run is entries 85 through 93, the first values of the H401 part.
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"
                    sSqlIns = sSqlIns & ",null"

                    ' These five groups of zeros fill H4011xx through H4015xx.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    ' This group matches H4012xx. The five groups of zeros here are entries 94
                    ' through 138.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"


                    ' These three groups fill H4017xx through H4019xx, the last 27 of the 81 H401
                    ' values.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    ' This group matches H4018xx, between the H4017xx and H4019xx groups. The last
                    ' group after it ends at entry 165, which matches the 165 columns.
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"
                    sSqlIns = sSqlIns & ",0"

                    ' Closes the values list and ends the statement with a semicolon.
                    sSqlIns = sSqlIns & ");"

                    ' The insert runs at once, while the reader stays on the current row. A
                    ' failure skips the remaining source rows, and this method does not remove
                    ' rows already inserted into HENYFINP2.
                    db.ExecuteSql(sSqlIns, -1)

                Loop

            End If

            ' Reached only without an exception, so a returned value is always True.
            ret = True
        Catch ex As Exception
            ' Prefixes the method name and keeps the original exception as the inner exception.
            Throw New Exception("H094FS2 " & ex.Message, ex)
        Finally

            ' Closes the reader whether the method finishes or throws. dr is Nothing only when no
            ' reader was ever opened.
            If dr IsNot Nothing Then dr.Dispose()


        End Try

        ' As in H094FS1, the reader has already been disposed when this value reaches the caller.
        Return ret
    End Function


#End Region
End Class
