' Rebuilds two work tables, HENYFINP1 and HENYFINP2, from the HENY09F41 rows that pass one filter
' on NENDO, TCD, HCD, DIV and a selection mode. H084FS1 and H084FS2 build the same select. Each
' then deletes every row of its own table and inserts one row per selected source row, copying
' NENDO, TCD and HCD and seeding every other column with null or 0. The filter uses gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, which must hold the wanted values before either call, along
' with the g選択 argument. Neither function reads the other's table, and each one either returns
' True or throws.
Imports System.Data.Odbc

Partial Public Class ClsPrtput

    '保健指導一覧表基本情報

    'DB

    ''' <summary>
    ''' 保健指導一覧表・一覧表前半データ取得 -年度データ取り出し-
    ''' </summary>
    Public Function H084FS1(ByVal g選択 As Integer) As Boolean

        ' Declared outside the Try so the Finally block can see it. It stays Nothing if the delete
        ' or the select fails before a reader is assigned, which is why the Finally block tests it
        ' before disposing.
        Dim rd As OdbcDataReader = Nothing
        ' Assigning to the function name sets the return value, and it starts as False. The only
        ' exits are the True assignment further down or a rethrown exception, so a caller never
        ' actually receives False.
        H084FS1 = False

        ' wIns carries the statement that empties the work table, and wSel carries the select that
        ' lists the rows to seed. Both are built before the Try block, so an error while building
        ' them is not wrapped with the function name.
        Dim wIns As String
        Dim wSel As String
        ' The delete has no WHERE clause, so it removes every row of HENYFINP1. Rows left from an
        ' earlier call with other filter values do not survive into the new listing.
        wIns = "delete from HENYFINP1;"
        ' The three selected columns are aliased with a tb1_ prefix. The insert loop reads them
        ' back by exactly these alias names, so renaming an alias here means renaming it in
        ' rd(...) too.
        wSel = "select "
        wSel = wSel & " tb1.NENDO as tb1_NENDO"
        wSel = wSel & ",tb1.TCD as tb1_TCD"
        wSel = wSel & ",tb1.HCD as tb1_HCD"
        ' HENY09F41 is the only table in the FROM clause. It is aliased tb1 so the correlated
        ' subquery below can refer to the outer row's TCD and HCD.
        wSel = wSel & " from HENY09F41 as tb1"
        ' NENDO is matched as a quoted literal and written back quoted in the insert. TCD and HCD
        ' are unquoted numbers in both places, so keep that quoting pattern if any of these values
        ' changes type.
        wSel = wSel & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        ' TCD must equal gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ in both selection modes, so every row produced carries
        ' that single TCD.
        wSel = wSel & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' g選択 is pasted into the SQL as a literal, so the mode test happens inside the database.
        ' With g選択 = 0 the text reads 0 = 0 and 0= 1, which keeps only the row whose HCD equals
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. With g選択 = 1 it reads 1 = 0 and 1= 1, which keeps every HCD flagged in the
        ' master table. Any other value, such as 2, makes both branches false, so no rows are
        ' selected and the work table is left empty.
        wSel = wSel & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & g選択.ToString & " = 0) "
        ' The correlated subquery looks up SEL in 保険者マスタ for the outer row's TCD and HCD. If no
        ' master row exists it yields null, which never equals 1, so that source row is excluded
        ' in mode 1. It must return at most one row per TCD and HCD pair, because a scalar
        ' subquery that returns several rows is an error in SQL.
        wSel = wSel & "or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " & " =" & " 1 "
        ' The extra closing parenthesis ends the OR group opened before tb1.HCD. As a result, the
        ' range and DIV conditions that follow apply to both branches.
        wSel = wSel & " and   " & g選択.ToString & "=" & " 1))"
        ' SQL reads the literal 001 as the number 1, so the range is 1 to 887 inclusive. The range
        ' also binds the g選択 = 0 branch, so a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ of 900, for example, matches nothing
        ' and the table ends up empty.
        wSel = wSel & "  and  tb1.HCD between 001 and 887 "
        ' Only source rows with DIV equal to 1 are seeded, in either mode.
        wSel = wSel & " and  tb1.DIV = 1"

        ' The delete is issued first so the work table is emptied before any row is inserted. The
        ' select and every insert run inside the same Try, so a failure at any step reaches the
        ' single handler below.
        Try
            '帳票ワーク削除
            Call db.ExecuteSql(wIns, -1)

            '検索
            rd = db.ExecuteSql2(wSel, -1)
            ' HasRows only guards the loop. With no matching rows nothing is inserted and
            ' HENYFINP1 stays empty after the delete, yet the function still returns True, so an
            ' empty work table is a normal outcome rather than an error.
            If (rd.HasRows) Then
                ' Each Read advances to the next source row, and one insert statement is built and
                ' issued per row. The select has no DISTINCT, so two HENY09F41 rows with the same
                ' NENDO, TCD and HCD lead to two inserts with the same key values.
                While (rd.Read())
                    '帳票ワーク作成
                    Dim sIns As String = "insert into HENYFINP1("
                    ' sIns is declared inside the loop, so each row's statement starts from a
                    ' fresh string. The column list and the values list below are matched by
                    ' position only: the Nth column name receives the Nth value. Adding, removing
                    ' or moving a column means making the same change at the same place in the
                    ' values list; otherwise the insert fails or values land in the wrong columns.
                    sIns = sIns & "  NENDO"
                    sIns = sIns & " ,TCD"
                    sIns = sIns & " ,HCD"
                    ' Column names follow a grid of a section prefix (H101 here), a block digit
                    ' and a position 01 to 09 within the block. This first block, H1010xx, is the
                    ' one seeded with null in the values list.
                    sIns = sIns & " ,H101001"
                    sIns = sIns & " ,H101002"
                    sIns = sIns & " ,H101003"
                    sIns = sIns & " ,H101004"
                    sIns = sIns & " ,H101005"
                    sIns = sIns & " ,H101006"
                    sIns = sIns & " ,H101007"
                    sIns = sIns & " ,H101008"
                    sIns = sIns & " ,H101009"
                    ' Blocks H1011xx to H1019xx follow in order, nine names each, and all are
                    ' seeded with 0 in the values list.
                    sIns = sIns & " ,H101101"
                    sIns = sIns & " ,H101102"
                    sIns = sIns & " ,H101103"
                    sIns = sIns & " ,H101104"
                    sIns = sIns & " ,H101105"
                    sIns = sIns & " ,H101106"
                    sIns = sIns & " ,H101107"
                    sIns = sIns & " ,H101108"
                    sIns = sIns & " ,H101109"
                    sIns = sIns & " ,H101201"
                    sIns = sIns & " ,H101202"
                    sIns = sIns & " ,H101203"
                    sIns = sIns & " ,H101204"
                    sIns = sIns & " ,H101205"
                    sIns = sIns & " ,H101206"
                    sIns = sIns & " ,H101207"
                    sIns = sIns & " ,H101208"
                    sIns = sIns & " ,H101209"
                    sIns = sIns & " ,H101301"
                    sIns = sIns & " ,H101302"
                    sIns = sIns & " ,H101303"
                    sIns = sIns & " ,H101304"
                    sIns = sIns & " ,H101305"
                    sIns = sIns & " ,H101306"
                    sIns = sIns & " ,H101307"
                    sIns = sIns & " ,H101308"
                    sIns = sIns & " ,H101309"
                    sIns = sIns & " ,H101401"
                    sIns = sIns & " ,H101402"
                    sIns = sIns & " ,H101403"
                    sIns = sIns & " ,H101404"
                    sIns = sIns & " ,H101405"
                    sIns = sIns & " ,H101406"
                    sIns = sIns & " ,H101407"
                    sIns = sIns & " ,H101408"
                    sIns = sIns & " ,H101409"
                    sIns = sIns & " ,H101501"
                    sIns = sIns & " ,H101502"
                    sIns = sIns & " ,H101503"
                    sIns = sIns & " ,H101504"
                    sIns = sIns & " ,H101505"
                    sIns = sIns & " ,H101506"
                    sIns = sIns & " ,H101507"
                    sIns = sIns & " ,H101508"
                    sIns = sIns & " ,H101509"
                    sIns = sIns & " ,H101601"
                    sIns = sIns & " ,H101602"
                    sIns = sIns & " ,H101603"
                    sIns = sIns & " ,H101604"
                    sIns = sIns & " ,H101605"
                    sIns = sIns & " ,H101606"
                    sIns = sIns & " ,H101607"
                    sIns = sIns & " ,H101608"
                    sIns = sIns & " ,H101609"
                    sIns = sIns & " ,H101701"
                    sIns = sIns & " ,H101702"
                    sIns = sIns & " ,H101703"
                    sIns = sIns & " ,H101704"
                    sIns = sIns & " ,H101705"
                    sIns = sIns & " ,H101706"
                    sIns = sIns & " ,H101707"
                    sIns = sIns & " ,H101708"
                    sIns = sIns & " ,H101709"
                    sIns = sIns & " ,H101801"
                    sIns = sIns & " ,H101802"
                    sIns = sIns & " ,H101803"
                    sIns = sIns & " ,H101804"
                    sIns = sIns & " ,H101805"
                    sIns = sIns & " ,H101806"
                    sIns = sIns & " ,H101807"
                    sIns = sIns & " ,H101808"
                    sIns = sIns & " ,H101809"
                    sIns = sIns & " ,H101901"
                    sIns = sIns & " ,H101902"
                    sIns = sIns & " ,H101903"
                    sIns = sIns & " ,H101904"
                    sIns = sIns & " ,H101905"
                    sIns = sIns & " ,H101906"
                    sIns = sIns & " ,H101907"
                    sIns = sIns & " ,H101908"
                    sIns = sIns & " ,H101909"
                    ' H1161xx closes the first section, and its values are also 0.
                    sIns = sIns & " ,H116101"
                    sIns = sIns & " ,H116102"
                    sIns = sIns & " ,H116103"
                    sIns = sIns & " ,H116104"
                    sIns = sIns & " ,H116105"
                    sIns = sIns & " ,H116106"
                    sIns = sIns & " ,H116107"
                    sIns = sIns & " ,H116108"
                    sIns = sIns & " ,H116109"
                    ' The second section repeats the same layout under H201 and H216: a
                    ' null-seeded H2010xx block, nine zero-seeded blocks H2011xx to H2019xx, then
                    ' H2161xx.
                    sIns = sIns & " ,H201001"
                    sIns = sIns & " ,H201002"
                    sIns = sIns & " ,H201003"
                    sIns = sIns & " ,H201004"
                    sIns = sIns & " ,H201005"
                    sIns = sIns & " ,H201006"
                    sIns = sIns & " ,H201007"
                    sIns = sIns & " ,H201008"
                    sIns = sIns & " ,H201009"
                    sIns = sIns & " ,H201101"
                    sIns = sIns & " ,H201102"
                    sIns = sIns & " ,H201103"
                    sIns = sIns & " ,H201104"
                    sIns = sIns & " ,H201105"
                    sIns = sIns & " ,H201106"
                    sIns = sIns & " ,H201107"
                    sIns = sIns & " ,H201108"
                    sIns = sIns & " ,H201109"
                    sIns = sIns & " ,H201201"
                    sIns = sIns & " ,H201202"
                    sIns = sIns & " ,H201203"
                    sIns = sIns & " ,H201204"
                    sIns = sIns & " ,H201205"
                    sIns = sIns & " ,H201206"
                    sIns = sIns & " ,H201207"
                    sIns = sIns & " ,H201208"
                    sIns = sIns & " ,H201209"
                    sIns = sIns & " ,H201301"
                    sIns = sIns & " ,H201302"
                    sIns = sIns & " ,H201303"
                    sIns = sIns & " ,H201304"
                    sIns = sIns & " ,H201305"
                    sIns = sIns & " ,H201306"
                    sIns = sIns & " ,H201307"
                    sIns = sIns & " ,H201308"
                    sIns = sIns & " ,H201309"
                    sIns = sIns & " ,H201401"
                    sIns = sIns & " ,H201402"
                    sIns = sIns & " ,H201403"
                    sIns = sIns & " ,H201404"
                    sIns = sIns & " ,H201405"
                    sIns = sIns & " ,H201406"
                    sIns = sIns & " ,H201407"
                    sIns = sIns & " ,H201408"
                    sIns = sIns & " ,H201409"
                    sIns = sIns & " ,H201501"
                    sIns = sIns & " ,H201502"
                    sIns = sIns & " ,H201503"
                    sIns = sIns & " ,H201504"
                    sIns = sIns & " ,H201505"
                    sIns = sIns & " ,H201506"
                    sIns = sIns & " ,H201507"
                    sIns = sIns & " ,H201508"
                    sIns = sIns & " ,H201509"
                    sIns = sIns & " ,H201601"
                    sIns = sIns & " ,H201602"
                    sIns = sIns & " ,H201603"
                    sIns = sIns & " ,H201604"
                    sIns = sIns & " ,H201605"
                    sIns = sIns & " ,H201606"
                    sIns = sIns & " ,H201607"
                    sIns = sIns & " ,H201608"
                    sIns = sIns & " ,H201609"
                    sIns = sIns & " ,H201701"
                    sIns = sIns & " ,H201702"
                    sIns = sIns & " ,H201703"
                    sIns = sIns & " ,H201704"
                    sIns = sIns & " ,H201705"
                    sIns = sIns & " ,H201706"
                    sIns = sIns & " ,H201707"
                    sIns = sIns & " ,H201708"
                    sIns = sIns & " ,H201709"
                    sIns = sIns & " ,H201801"
                    sIns = sIns & " ,H201802"
                    sIns = sIns & " ,H201803"
                    sIns = sIns & " ,H201804"
                    sIns = sIns & " ,H201805"
                    sIns = sIns & " ,H201806"
                    sIns = sIns & " ,H201807"
                    sIns = sIns & " ,H201808"
                    sIns = sIns & " ,H201809"
                    sIns = sIns & " ,H201901"
                    sIns = sIns & " ,H201902"
                    sIns = sIns & " ,H201903"
                    sIns = sIns & " ,H201904"
                    sIns = sIns & " ,H201905"
                    sIns = sIns & " ,H201906"
                    sIns = sIns & " ,H201907"
                    sIns = sIns & " ,H201908"
                    sIns = sIns & " ,H201909"
                    ' H2161xx is the last column group. Together with NENDO, TCD and HCD the list
                    ' names 201 columns, so the values list must supply 201 values in the same
                    ' order.
                    sIns = sIns & " ,H216101"
                    sIns = sIns & " ,H216102"
                    sIns = sIns & " ,H216103"
                    sIns = sIns & " ,H216104"
                    sIns = sIns & " ,H216105"
                    sIns = sIns & " ,H216106"
                    sIns = sIns & " ,H216107"
                    sIns = sIns & " ,H216108"
                    sIns = sIns & " ,H216109"
                    ' Closes the column list opened in the insert header; the values clause
                    ' follows.
                    sIns = sIns & ")"
                    sIns = sIns & " values("
                    ' NENDO is read by its alias and wrapped in single quotes, matching how it was
                    ' compared in the WHERE clause. The & operator turns the reader's Object value
                    ' into text. Because the WHERE clause required NENDO to equal gﾈﾝﾄﾞ, the value
                    ' copied here is that same value.
                    sIns = sIns & " '" & rd("tb1_NENDO") & "'"
                    ' TCD and HCD are written unquoted from ToString. The filter keeps both from
                    ' being null, because TCD had to equal gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and HCD had to fall
                    ' between 1 and 887.
                    sIns = sIns & "," & rd("tb1_TCD").ToString
                    ' HCD is the only copied key that can vary between rows, and only in mode 1.
                    ' In mode 0 every inserted row carries the same HCD, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.
                    sIns = sIns & "," & rd("tb1_HCD").ToString
                    ' The H1010xx block is seeded with SQL null rather than 0. In SQL, an
                    ' expression such as col + 1 on a null column stays null, so an increment
                    ' alone would leave these nine columns null until they are set to a value.
                    sIns = sIns & ",null" '		H101001	対象者数（計）
                    sIns = sIns & ",null" '		H101002	うち男性
                    sIns = sIns & ",null" '		H101003	うち女性
                    sIns = sIns & ",null" '		H101004	修了者数（計）
                    sIns = sIns & ",null" '		H101005	うち男性
                    sIns = sIns & ",null" '		H101006	うち女性
                    sIns = sIns & ",null" '		H101007	40-44歳（計）
                    sIns = sIns & ",null" '		H101008	うち男性
                    sIns = sIns & ",null" '		H101009	うち女性
                    ' From H1011xx onward every counter starts at 0, which gives later arithmetic
                    ' on these columns a numeric starting point. Keep each ,0 aligned with its
                    ' column name when editing.
                    sIns = sIns & ",0" '		H101101	対象者数（計）
                    sIns = sIns & ",0" '		H101102	うち男性
                    sIns = sIns & ",0" '		H101103	うち女性
                    sIns = sIns & ",0" '		H101104	修了者数（計）
                    sIns = sIns & ",0" '		H101105	うち男性
                    sIns = sIns & ",0" '		H101106	うち女性
                    sIns = sIns & ",0" '		H101107	40-44歳（計）
                    sIns = sIns & ",0" '		H101108	うち男性
                    sIns = sIns & ",0" '		H101109	うち女性
                    sIns = sIns & ",0" '		H101201	対象者数（計）
                    sIns = sIns & ",0" '		H101202	うち男性
                    sIns = sIns & ",0" '		H101203	うち女性
                    sIns = sIns & ",0" '		H101204	修了者数（計）
                    sIns = sIns & ",0" '		H101205	うち男性
                    sIns = sIns & ",0" '		H101206	うち女性
                    sIns = sIns & ",0" '		H101207	40-44歳（計）
                    sIns = sIns & ",0" '		H101208	うち男性
                    sIns = sIns & ",0" '		H101209	うち女性
                    sIns = sIns & ",0" '		H101301	対象者数（計）
                    sIns = sIns & ",0" '		H101302	うち男性
                    sIns = sIns & ",0" '		H101303	うち女性
                    sIns = sIns & ",0" '		H101304	修了者数（計）
                    sIns = sIns & ",0" '		H101305	うち男性
                    sIns = sIns & ",0" '		H101306	うち女性
                    sIns = sIns & ",0" '		H101307	40-44歳（計）
                    sIns = sIns & ",0" '		H101308	うち男性
                    sIns = sIns & ",0" '		H101309	うち女性
                    sIns = sIns & ",0" '		H101401	対象者数（計）
                    sIns = sIns & ",0" '		H101402	うち男性
                    sIns = sIns & ",0" '		H101403	うち女性
                    sIns = sIns & ",0" '		H101404	修了者数（計）
                    sIns = sIns & ",0" '		H101405	うち男性
                    sIns = sIns & ",0" '		H101406	うち女性
                    sIns = sIns & ",0" '		H101407	40-44歳（計）
                    sIns = sIns & ",0" '		H101408	うち男性
                    sIns = sIns & ",0" '		H101409	うち女性
                    sIns = sIns & ",0" '		H101501	対象者数（計）
                    sIns = sIns & ",0" '		H101502	うち男性
                    sIns = sIns & ",0" '		H101503	うち女性
                    sIns = sIns & ",0" '		H101504	修了者数（計）
                    sIns = sIns & ",0" '		H101505	うち男性
                    sIns = sIns & ",0" '		H101506	うち女性
                    sIns = sIns & ",0" '		H101507	40-44歳（計）
                    sIns = sIns & ",0" '		H101508	うち男性
                    sIns = sIns & ",0" '		H101509	うち女性
                    sIns = sIns & ",0" '		H101601	対象者数（計）
                    sIns = sIns & ",0" '		H101602	うち男性
                    sIns = sIns & ",0" '		H101603	うち女性
                    sIns = sIns & ",0" '		H101604	修了者数（計）
                    sIns = sIns & ",0" '		H101605	うち男性
                    sIns = sIns & ",0" '		H101606	うち女性
                    sIns = sIns & ",0" '		H101607	40-44歳（計）
                    sIns = sIns & ",0" '		H101608	うち男性
                    sIns = sIns & ",0" '		H101609	うち女性
                    sIns = sIns & ",0" '		H101701	対象者数（計）
                    sIns = sIns & ",0" '		H101702	うち男性
                    sIns = sIns & ",0" '		H101703	うち女性
                    sIns = sIns & ",0" '		H101704	修了者数（計）
                    sIns = sIns & ",0" '		H101705	うち男性
                    sIns = sIns & ",0" '		H101706	うち女性
                    sIns = sIns & ",0" '		H101707	40-44歳（計）
                    sIns = sIns & ",0" '		H101708	うち男性
                    sIns = sIns & ",0" '		H101709	うち女性
                    sIns = sIns & ",0" '		H101801	対象者数（計）
                    sIns = sIns & ",0" '		H101802	うち男性
                    sIns = sIns & ",0" '		H101803	うち女性
                    sIns = sIns & ",0" '		H101804	修了者数（計）
                    sIns = sIns & ",0" '		H101805	うち男性
                    sIns = sIns & ",0" '		H101806	うち女性
                    sIns = sIns & ",0" '		H101807	40-44歳（計）
                    sIns = sIns & ",0" '		H101808	うち男性
                    sIns = sIns & ",0" '		H101809	うち女性
                    sIns = sIns & ",0" '		H101901	対象者数（計）
                    sIns = sIns & ",0" '		H101902	うち男性
                    sIns = sIns & ",0" '		H101903	うち女性
                    sIns = sIns & ",0" '		H101904	修了者数（計）
                    sIns = sIns & ",0" '		H101905	うち男性
                    sIns = sIns & ",0" '		H101906	うち女性
                    sIns = sIns & ",0" '		H101907	40-44歳（計）
                    sIns = sIns & ",0" '		H101908	うち男性
                    sIns = sIns & ",0" '		H101909	うち女性
                    ' The H1161xx block is zero-seeded like the blocks before it. It completes the
                    ' first section's 99 values after the three keys: 9 nulls, 81 zeros and these
                    ' 9 zeros.
                    sIns = sIns & ",0" '		H116101	利用券（C）初回面談者数（計）
                    sIns = sIns & ",0" '		H116102	うち男性
                    sIns = sIns & ",0" '		H116103	うち女性
                    sIns = sIns & ",0" '		H116104	積極的支援終了者数（計）
                    sIns = sIns & ",0" '		H116105	うち男性
                    sIns = sIns & ",0" '		H116106	うち女性
                    sIns = sIns & ",0" '		H116107	継続支援対象者数（計）
                    sIns = sIns & ",0" '		H116108	うち男性
                    sIns = sIns & ",0" '		H116109	うち女性
                    ' The second section's H2010xx block is again seeded with null, mirroring
                    ' H1010xx, so the same null-versus-zero distinction holds in both sections.
                    sIns = sIns & ",null" '		H201001	対象者数（計）
                    sIns = sIns & ",null" '		H201002	積極的支援(含再掲)
                    sIns = sIns & ",null" '		H201003	動機付け支援（非肥満)
                    sIns = sIns & ",null" '		H201004	動機付け支援
                    sIns = sIns & ",null" '		H201005	健診のみ(非肥満)
                    sIns = sIns & ",null" '		H201006	健診のみ
                    sIns = sIns & ",null" '		H201007	階層化対象外
                    sIns = sIns & ",null" '		H201008	分類不能(ｽｸﾘｰﾆﾝｸﾞ対象外)
                    sIns = sIns & ",null" '		H201009	分類不能(ｽｸﾘｰﾆﾝｸﾞ未実施)
                    ' H2011xx through H2019xx start at 0, nine values per block, in the same order
                    ' as the column names.
                    sIns = sIns & ",0" '		H201101	対象者数（計）
                    sIns = sIns & ",0" '		H201102	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H201103	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H201104	動機付け支援
                    sIns = sIns & ",0" '		H201105	健診のみ(非肥満)
                    sIns = sIns & ",0" '		H201106	健診のみ
                    sIns = sIns & ",0" '		H201107	階層化対象外
                    sIns = sIns & ",0" '		H201108	分類不能(ｽｸﾘｰﾆﾝｸﾞ対象外)
                    sIns = sIns & ",0" '		H201109	分類不能(ｽｸﾘｰﾆﾝｸﾞ未実施)
                    sIns = sIns & ",0" '		H201201	対象者数（計）
                    sIns = sIns & ",0" '		H201202	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H201203	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H201204	動機付け支援
                    sIns = sIns & ",0" '		H201205	健診のみ(非肥満)
                    sIns = sIns & ",0" '		H201206	健診のみ
                    sIns = sIns & ",0" '		H201207	階層化対象外
                    sIns = sIns & ",0" '		H201208	分類不能(ｽｸﾘｰﾆﾝｸﾞ対象外)
                    sIns = sIns & ",0" '		H201209	分類不能(ｽｸﾘｰﾆﾝｸﾞ未実施)
                    sIns = sIns & ",0" '		H201301	対象者数（計）
                    sIns = sIns & ",0" '		H201302	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H201303	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H201304	動機付け支援
                    sIns = sIns & ",0" '		H201305	健診のみ(非肥満)
                    sIns = sIns & ",0" '		H201306	健診のみ
                    sIns = sIns & ",0" '		H201307	階層化対象外
                    sIns = sIns & ",0" '		H201308	分類不能(ｽｸﾘｰﾆﾝｸﾞ対象外)
                    sIns = sIns & ",0" '		H201309	分類不能(ｽｸﾘｰﾆﾝｸﾞ未実施)
                    sIns = sIns & ",0" '		H201401	対象者数（計）
                    sIns = sIns & ",0" '		H201402	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H201403	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H201404	動機付け支援
                    sIns = sIns & ",0" '		H201405	健診のみ(非肥満)
                    sIns = sIns & ",0" '		H201406	健診のみ
                    sIns = sIns & ",0" '		H201407	階層化対象外
                    sIns = sIns & ",0" '		H201408	分類不能(ｽｸﾘｰﾆﾝｸﾞ対象外)
                    sIns = sIns & ",0" '		H201409	分類不能(ｽｸﾘｰﾆﾝｸﾞ未実施)
                    sIns = sIns & ",0" '		H201501	対象者数（計）
                    sIns = sIns & ",0" '		H201502	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H201503	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H201504	動機付け支援
                    sIns = sIns & ",0" '		H201505	健診のみ(非肥満)
                    sIns = sIns & ",0" '		H201506	健診のみ
                    sIns = sIns & ",0" '		H201507	階層化対象外
                    sIns = sIns & ",0" '		H201508	分類不能(ｽｸﾘｰﾆﾝｸﾞ対象外)
                    sIns = sIns & ",0" '		H201509	分類不能(ｽｸﾘｰﾆﾝｸﾞ未実施)
                    sIns = sIns & ",0" '		H201601	対象者数（計）
                    sIns = sIns & ",0" '		H201602	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H201603	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H201604	動機付け支援
                    sIns = sIns & ",0" '		H201605	健診のみ(非肥満)
                    sIns = sIns & ",0" '		H201606	健診のみ
                    sIns = sIns & ",0" '		H201607	階層化対象外
                    sIns = sIns & ",0" '		H201608	分類不能(ｽｸﾘｰﾆﾝｸﾞ対象外)
                    sIns = sIns & ",0" '		H201609	分類不能(ｽｸﾘｰﾆﾝｸﾞ未実施)
                    sIns = sIns & ",0" '		H201701	対象者数（計）
                    sIns = sIns & ",0" '		H201702	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H201703	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H201704	動機付け支援
                    sIns = sIns & ",0" '		H201705	健診のみ(非肥満)
                    sIns = sIns & ",0" '		H201706	健診のみ
                    sIns = sIns & ",0" '		H201707	階層化対象外
                    sIns = sIns & ",0" '		H201708	分類不能(ｽｸﾘｰﾆﾝｸﾞ対象外)
                    sIns = sIns & ",0" '		H201709	分類不能(ｽｸﾘｰﾆﾝｸﾞ未実施)
                    sIns = sIns & ",0" '		H201801	対象者数（計）
                    sIns = sIns & ",0" '		H201802	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H201803	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H201804	動機付け支援
                    sIns = sIns & ",0" '		H201805	健診のみ(非肥満)
                    sIns = sIns & ",0" '		H201806	健診のみ
                    sIns = sIns & ",0" '		H201807	階層化対象外
                    sIns = sIns & ",0" '		H201808	分類不能(ｽｸﾘｰﾆﾝｸﾞ対象外)
                    sIns = sIns & ",0" '		H201809	分類不能(ｽｸﾘｰﾆﾝｸﾞ未実施)
                    sIns = sIns & ",0" '		H201901	対象者数（計）
                    sIns = sIns & ",0" '		H201902	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H201903	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H201904	動機付け支援
                    sIns = sIns & ",0" '		H201905	健診のみ(非肥満)
                    sIns = sIns & ",0" '		H201906	健診のみ
                    sIns = sIns & ",0" '		H201907	階層化対象外
                    sIns = sIns & ",0" '		H201908	分類不能(ｽｸﾘｰﾆﾝｸﾞ対象外)
                    sIns = sIns & ",0" '		H201909	分類不能(ｽｸﾘｰﾆﾝｸﾞ未実施)
                    ' The H2161xx block closes the values list with nine zeros. This brings the
                    ' total after the keys to 198, one for each H column named above.
                    sIns = sIns & ",0" '		H216101	初回面談者数（計）
                    sIns = sIns & ",0" '		H216102	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H216103	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H216104	動機付け支援
                    sIns = sIns & ",0" '		H216105	継続支援対象者数（計）
                    sIns = sIns & ",0" '		H216106	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H216107	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H216108	動機付け支援
                    sIns = sIns & ",0" '		H216109	分類不能
                    ' The closing parenthesis ends the values list and the semicolon ends the
                    ' statement, matching the form of the delete statement.
                    sIns = sIns & ");"

                    ' The insert is issued while the reader is still open on the select, once per
                    ' row inside the loop. The call's return value is discarded, so the loop stops
                    ' early only if the call raises an exception, which lands in the Catch.
                    Call db.ExecuteSql(sIns, -1)
                End While
            End If

            ' Reached only after the reader is exhausted and every row's insert has been issued
            ' without an exception.
            H084FS1 = True

            ' Exit Function leaves with True, but the Finally block still runs first and disposes
            ' the reader.
            Exit Function
        Catch ex As Exception
            ' Every failure is rethrown as a new Exception whose message is prefixed with the
            ' function name and whose InnerException holds the original. Callers can see which of
            ' the two functions failed, and the original exception type and stack trace stay
            ' reachable through InnerException.
            Throw New Exception("H084FS1 " & ex.Message, ex)
        Finally
            ' rd is still Nothing when the delete or the select threw before assignment. The check
            ' keeps the cleanup from raising a second exception that would hide the first.
            If rd IsNot Nothing Then
                ' Disposing the OdbcDataReader closes it on both the success path and the error
                ' path.
                rd.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' 保健指導一覧表・一覧表後半データ取得 -年度データ取り出し-
    ''' </summary>
    Public Function H084FS2(ByVal g選択 As Integer) As Boolean

        ' Same role as in H084FS1: declared outside the Try so the Finally block can dispose it,
        ' and left as Nothing if the reader is never created.
        Dim rd As OdbcDataReader = Nothing
        ' Starts as False, but the function only ever sets True or throws, so False is never what
        ' a caller receives.
        H084FS2 = False

        ' wIns and wSel are built before the Try block, so an error while building them is not
        ' wrapped with this function's name.
        Dim wIns As String
        Dim wSel As String
        ' Clears all of HENYFINP2 and nothing else. HENYFINP1 is not touched here, so calling only
        ' this function leaves the other work table as it was.
        wIns = "delete from HENYFINP2;"
        ' The select text matches the one in H084FS1 character for character. Both work tables are
        ' therefore seeded from the same HENY09F41 rows when the shared values and g選択 are
        ' unchanged between the two calls. A change to the filter in one function does not reach
        ' the other.
        wSel = "select "
        ' The tb1_ aliases are the names rd(...) reads in the insert below.
        wSel = wSel & " tb1.NENDO as tb1_NENDO"
        wSel = wSel & ",tb1.TCD as tb1_TCD"
        wSel = wSel & ",tb1.HCD as tb1_HCD"
        ' The tb1 alias is needed by the correlated subquery, which compares the master table's
        ' TCD and HCD with this outer row's values.
        wSel = wSel & " from HENY09F41 as tb1"
        ' gﾈﾝﾄﾞ is quoted here and again in the insert, so NENDO keeps the same text form in the
        ' source filter and the work table.
        wSel = wSel & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        ' Every selected row has TCD equal to gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, whichever mode is chosen.
        wSel = wSel & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' The mode test is done in the SQL text. For g選択 = 0 this branch reads 0 = 0 and keeps
        ' only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ; for g選択 = 1 it reads 1 = 0 and drops out. A
        ' value such as 3 disables both branches and selects nothing.
        wSel = wSel & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & g選択.ToString & " = 0) "
        ' For g選択 = 1 a row is kept when its 保険者マスタ entry for the same TCD and HCD has SEL equal
        ' to 1. A missing entry gives null and excludes the row.
        wSel = wSel & "or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " & " =" & " 1 "
        ' The two closing parentheses end the second branch and the OR group, so the conditions
        ' that follow constrain both modes.
        wSel = wSel & " and   " & g選択.ToString & "=" & " 1))"
        ' Written as 001 but read by SQL as 1, so HCD values 1 through 887 inclusive pass. In mode
        ' 0, a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ outside that range gives an empty result.
        wSel = wSel & "  and  tb1.HCD between 001 and 887 "
        ' DIV = 1 is required of every selected row.
        wSel = wSel & " and  tb1.DIV = 1"

        ' The delete is issued first, then the select and the inserts, all under one handler. This
        ' order means the delete has been issued before the first insert.
        Try
            '帳票ワーク削除
            Call db.ExecuteSql(wIns, -1)

            '検索
            rd = db.ExecuteSql2(wSel, -1)
            ' With no matching rows the loop is skipped and HENYFINP2 holds nothing after the
            ' delete, yet True is still returned.
            If (rd.HasRows) Then
                ' One insert is issued per source row. The select has no DISTINCT, so repeated key
                ' combinations in HENY09F41 produce repeated inserts.
                While (rd.Read())
                    '帳票ワーク作成
                    Dim sIns As String = "insert into HENYFINP2("
                    ' sIns is declared inside the loop, so each row's statement is built from a
                    ' fresh string. The column names here are paired with the values further down
                    ' purely by position.
                    sIns = sIns & "  NENDO"
                    sIns = sIns & " ,TCD"
                    sIns = sIns & " ,HCD"
                    ' Column naming follows a prefix, a block digit and a position 01 to 09. The
                    ' H3010xx block is the null-seeded one, like H1010xx in the other table.
                    sIns = sIns & " ,H301001"
                    sIns = sIns & " ,H301002"
                    sIns = sIns & " ,H301003"
                    sIns = sIns & " ,H301004"
                    sIns = sIns & " ,H301005"
                    sIns = sIns & " ,H301006"
                    sIns = sIns & " ,H301007"
                    sIns = sIns & " ,H301008"
                    sIns = sIns & " ,H301009"
                    ' H3011xx to H3015xx follow, nine names each.
                    sIns = sIns & " ,H301101"
                    sIns = sIns & " ,H301102"
                    sIns = sIns & " ,H301103"
                    sIns = sIns & " ,H301104"
                    sIns = sIns & " ,H301105"
                    sIns = sIns & " ,H301106"
                    sIns = sIns & " ,H301107"
                    sIns = sIns & " ,H301108"
                    sIns = sIns & " ,H301109"
                    sIns = sIns & " ,H301201"
                    sIns = sIns & " ,H301202"
                    sIns = sIns & " ,H301203"
                    sIns = sIns & " ,H301204"
                    sIns = sIns & " ,H301205"
                    sIns = sIns & " ,H301206"
                    sIns = sIns & " ,H301207"
                    sIns = sIns & " ,H301208"
                    sIns = sIns & " ,H301209"
                    sIns = sIns & " ,H301301"
                    sIns = sIns & " ,H301302"
                    sIns = sIns & " ,H301303"
                    sIns = sIns & " ,H301304"
                    sIns = sIns & " ,H301305"
                    sIns = sIns & " ,H301306"
                    sIns = sIns & " ,H301307"
                    sIns = sIns & " ,H301308"
                    sIns = sIns & " ,H301309"
                    sIns = sIns & " ,H301401"
                    sIns = sIns & " ,H301402"
                    sIns = sIns & " ,H301403"
                    sIns = sIns & " ,H301404"
                    sIns = sIns & " ,H301405"
                    sIns = sIns & " ,H301406"
                    sIns = sIns & " ,H301407"
                    sIns = sIns & " ,H301408"
                    sIns = sIns & " ,H301409"
                    sIns = sIns & " ,H301501"
                    sIns = sIns & " ,H301502"
                    sIns = sIns & " ,H301503"
                    sIns = sIns & " ,H301504"
                    sIns = sIns & " ,H301505"
                    sIns = sIns & " ,H301506"
                    sIns = sIns & " ,H301507"
                    sIns = sIns & " ,H301508"
                    sIns = sIns & " ,H301509"
                    ' The list jumps from H3015xx to H3017xx, because this table has no block with
                    ' digit 6 in either section. The values list skips it the same way, so the
                    ' positions stay aligned.
                    sIns = sIns & " ,H301701"
                    sIns = sIns & " ,H301702"
                    sIns = sIns & " ,H301703"
                    sIns = sIns & " ,H301704"
                    sIns = sIns & " ,H301705"
                    sIns = sIns & " ,H301706"
                    sIns = sIns & " ,H301707"
                    sIns = sIns & " ,H301708"
                    sIns = sIns & " ,H301709"
                    sIns = sIns & " ,H301801"
                    sIns = sIns & " ,H301802"
                    sIns = sIns & " ,H301803"
                    sIns = sIns & " ,H301804"
                    sIns = sIns & " ,H301805"
                    sIns = sIns & " ,H301806"
                    sIns = sIns & " ,H301807"
                    sIns = sIns & " ,H301808"
                    sIns = sIns & " ,H301809"
                    sIns = sIns & " ,H301901"
                    sIns = sIns & " ,H301902"
                    sIns = sIns & " ,H301903"
                    sIns = sIns & " ,H301904"
                    sIns = sIns & " ,H301905"
                    sIns = sIns & " ,H301906"
                    sIns = sIns & " ,H301907"
                    sIns = sIns & " ,H301908"
                    sIns = sIns & " ,H301909"
                    ' The second section, H401, repeats the first section's layout: a null-seeded
                    ' H4010xx block, then H4011xx to H4015xx and H4017xx to H4019xx seeded with 0.
                    sIns = sIns & " ,H401001"
                    sIns = sIns & " ,H401002"
                    sIns = sIns & " ,H401003"
                    sIns = sIns & " ,H401004"
                    sIns = sIns & " ,H401005"
                    sIns = sIns & " ,H401006"
                    sIns = sIns & " ,H401007"
                    sIns = sIns & " ,H401008"
                    sIns = sIns & " ,H401009"
                    sIns = sIns & " ,H401101"
                    sIns = sIns & " ,H401102"
                    sIns = sIns & " ,H401103"
                    sIns = sIns & " ,H401104"
                    sIns = sIns & " ,H401105"
                    sIns = sIns & " ,H401106"
                    sIns = sIns & " ,H401107"
                    sIns = sIns & " ,H401108"
                    sIns = sIns & " ,H401109"
                    sIns = sIns & " ,H401201"
                    sIns = sIns & " ,H401202"
                    sIns = sIns & " ,H401203"
                    sIns = sIns & " ,H401204"
                    sIns = sIns & " ,H401205"
                    sIns = sIns & " ,H401206"
                    sIns = sIns & " ,H401207"
                    sIns = sIns & " ,H401208"
                    sIns = sIns & " ,H401209"
                    sIns = sIns & " ,H401301"
                    sIns = sIns & " ,H401302"
                    sIns = sIns & " ,H401303"
                    sIns = sIns & " ,H401304"
                    sIns = sIns & " ,H401305"
                    sIns = sIns & " ,H401306"
                    sIns = sIns & " ,H401307"
                    sIns = sIns & " ,H401308"
                    sIns = sIns & " ,H401309"
                    sIns = sIns & " ,H401401"
                    sIns = sIns & " ,H401402"
                    sIns = sIns & " ,H401403"
                    sIns = sIns & " ,H401404"
                    sIns = sIns & " ,H401405"
                    sIns = sIns & " ,H401406"
                    sIns = sIns & " ,H401407"
                    sIns = sIns & " ,H401408"
                    sIns = sIns & " ,H401409"
                    sIns = sIns & " ,H401501"
                    sIns = sIns & " ,H401502"
                    sIns = sIns & " ,H401503"
                    sIns = sIns & " ,H401504"
                    sIns = sIns & " ,H401505"
                    sIns = sIns & " ,H401506"
                    sIns = sIns & " ,H401507"
                    sIns = sIns & " ,H401508"
                    sIns = sIns & " ,H401509"
                    ' As in the H301 section, block 6 is absent here, so H4015xx is followed
                    ' directly by H4017xx.
                    sIns = sIns & " ,H401701"
                    sIns = sIns & " ,H401702"
                    sIns = sIns & " ,H401703"
                    sIns = sIns & " ,H401704"
                    sIns = sIns & " ,H401705"
                    sIns = sIns & " ,H401706"
                    sIns = sIns & " ,H401707"
                    sIns = sIns & " ,H401708"
                    sIns = sIns & " ,H401709"
                    sIns = sIns & " ,H401801"
                    sIns = sIns & " ,H401802"
                    sIns = sIns & " ,H401803"
                    sIns = sIns & " ,H401804"
                    sIns = sIns & " ,H401805"
                    sIns = sIns & " ,H401806"
                    sIns = sIns & " ,H401807"
                    sIns = sIns & " ,H401808"
                    sIns = sIns & " ,H401809"
                    sIns = sIns & " ,H401901"
                    sIns = sIns & " ,H401902"
                    sIns = sIns & " ,H401903"
                    sIns = sIns & " ,H401904"
                    sIns = sIns & " ,H401905"
                    sIns = sIns & " ,H401906"
                    sIns = sIns & " ,H401907"
                    sIns = sIns & " ,H401908"
                    sIns = sIns & " ,H401909"
                    ' The column list ends after H4019xx. With the three keys it names 165
                    ' columns, so the values list must hold 165 entries.
                    sIns = sIns & ")"
                    sIns = sIns & " values("
                    ' NENDO is copied with quotes, and the filter makes it equal to gﾈﾝﾄﾞ.
                    sIns = sIns & " '" & rd("tb1_NENDO") & "'"
                    ' TCD and HCD are copied unquoted, and the WHERE clause rules out nulls for
                    ' both.
                    sIns = sIns & "," & rd("tb1_TCD").ToString
                    ' In mode 0 every inserted row has HCD equal to gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. The rows then
                    ' differ only if HENY09F41 holds repeats of that one key combination.
                    sIns = sIns & "," & rd("tb1_HCD").ToString
                    ' H3010xx is seeded with nine SQL nulls. Arithmetic such as col + n on these
                    ' columns yields null until they are given a value.
                    sIns = sIns & ",null" '		H301001	計
                    sIns = sIns & ",null" '		H301002	積極的支援(含再掲)
                    sIns = sIns & ",null" '		H301003	動機付け支援（非肥満)
                    sIns = sIns & ",null" '		H301004	動機付け支援
                    sIns = sIns & ",null" '		H301005	計
                    sIns = sIns & ",null" '		H301006	積極的支援(含再掲)
                    sIns = sIns & ",null" '		H301007	動機付け支援（非肥満)
                    sIns = sIns & ",null" '		H301008	動機付け支援
                    sIns = sIns & ",null" '		H301009	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H301101	計
                    ' H3011xx, like every block after it up to H3019xx, starts at 0. The dashed
                    ' separators above each block mark where one block of nine ends.
                    sIns = sIns & ",0" '		H301102	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301103	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301104	動機付け支援
                    sIns = sIns & ",0" '		H301105	計
                    sIns = sIns & ",0" '		H301106	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301107	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301108	動機付け支援
                    sIns = sIns & ",0" '		H301109	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H301201	計
                    sIns = sIns & ",0" '		H301202	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301203	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301204	動機付け支援
                    sIns = sIns & ",0" '		H301205	計
                    sIns = sIns & ",0" '		H301206	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301207	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301208	動機付け支援
                    sIns = sIns & ",0" '		H301209	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H301301	計
                    sIns = sIns & ",0" '		H301302	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301303	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301304	動機付け支援
                    sIns = sIns & ",0" '		H301305	計
                    sIns = sIns & ",0" '		H301306	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301307	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301308	動機付け支援
                    sIns = sIns & ",0" '		H301309	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H301401	計
                    sIns = sIns & ",0" '		H301402	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301403	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301404	動機付け支援
                    sIns = sIns & ",0" '		H301405	計
                    sIns = sIns & ",0" '		H301406	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301407	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301408	動機付け支援
                    sIns = sIns & ",0" '		H301409	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H301501	計
                    sIns = sIns & ",0" '		H301502	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301503	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301504	動機付け支援
                    sIns = sIns & ",0" '		H301505	計
                    sIns = sIns & ",0" '		H301506	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301507	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301508	動機付け支援
                    ' After this H3015xx value the next entries belong to H3017xx, matching the
                    ' gap in the column list.
                    sIns = sIns & ",0" '		H301509	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H301701	計
                    sIns = sIns & ",0" '		H301702	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301703	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301704	動機付け支援
                    sIns = sIns & ",0" '		H301705	計
                    sIns = sIns & ",0" '		H301706	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301707	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301708	動機付け支援
                    sIns = sIns & ",0" '		H301709	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H301801	計
                    sIns = sIns & ",0" '		H301802	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301803	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301804	動機付け支援
                    sIns = sIns & ",0" '		H301805	計
                    sIns = sIns & ",0" '		H301806	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301807	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301808	動機付け支援
                    sIns = sIns & ",0" '		H301809	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H301901	計
                    sIns = sIns & ",0" '		H301902	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301903	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301904	動機付け支援
                    sIns = sIns & ",0" '		H301905	計
                    sIns = sIns & ",0" '		H301906	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H301907	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H301908	動機付け支援
                    ' Last value of the first section, which holds 9 nulls plus 72 zeros, 81
                    ' values in total for the H301 columns.
                    sIns = sIns & ",0" '		H301909	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",null" '		H401001	計
                    ' H4010xx is null-seeded like H3010xx, keeping the same null-versus-zero
                    ' pattern in both sections.
                    sIns = sIns & ",null" '		H401002	積極的支援(含再掲)
                    sIns = sIns & ",null" '		H401003	動機付け支援（非肥満)
                    sIns = sIns & ",null" '		H401004	動機付け支援
                    sIns = sIns & ",null" '		H401005	計
                    sIns = sIns & ",null" '		H401006	積極的支援(含再掲)
                    sIns = sIns & ",null" '		H401007	動機付け支援（非肥満)
                    sIns = sIns & ",null" '		H401008	動機付け支援
                    sIns = sIns & ",null" '		H401009	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H401101	計
                    ' From H4011xx onward the values start at 0, nine per block, in column-list
                    ' order.
                    sIns = sIns & ",0" '		H401102	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401103	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401104	動機付け支援
                    sIns = sIns & ",0" '		H401105	計
                    sIns = sIns & ",0" '		H401106	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401107	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401108	動機付け支援
                    sIns = sIns & ",0" '		H401109	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H401201	計
                    sIns = sIns & ",0" '		H401202	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401203	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401204	動機付け支援
                    sIns = sIns & ",0" '		H401205	計
                    sIns = sIns & ",0" '		H401206	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401207	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401208	動機付け支援
                    sIns = sIns & ",0" '		H401209	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H401301	計
                    sIns = sIns & ",0" '		H401302	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401303	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401304	動機付け支援
                    sIns = sIns & ",0" '		H401305	計
                    sIns = sIns & ",0" '		H401306	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401307	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401308	動機付け支援
                    sIns = sIns & ",0" '		H401309	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H401401	計
                    sIns = sIns & ",0" '		H401402	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401403	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401404	動機付け支援
                    sIns = sIns & ",0" '		H401405	計
                    sIns = sIns & ",0" '		H401406	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401407	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401408	動機付け支援
                    sIns = sIns & ",0" '		H401409	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H401501	計
                    sIns = sIns & ",0" '		H401502	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401503	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401504	動機付け支援
                    sIns = sIns & ",0" '		H401505	計
                    sIns = sIns & ",0" '		H401506	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401507	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401508	動機付け支援
                    sIns = sIns & ",0" '		H401509	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H401701	計
                    sIns = sIns & ",0" '		H401702	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401703	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401704	動機付け支援
                    sIns = sIns & ",0" '		H401705	計
                    sIns = sIns & ",0" '		H401706	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401707	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401708	動機付け支援
                    sIns = sIns & ",0" '		H401709	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H401801	計
                    sIns = sIns & ",0" '		H401802	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401803	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401804	動機付け支援
                    sIns = sIns & ",0" '		H401805	計
                    sIns = sIns & ",0" '		H401806	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401807	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401808	動機付け支援
                    sIns = sIns & ",0" '		H401809	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ",0" '		H401901	計
                    sIns = sIns & ",0" '		H401902	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401903	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401904	動機付け支援
                    sIns = sIns & ",0" '		H401905	計
                    sIns = sIns & ",0" '		H401906	積極的支援(含再掲)
                    sIns = sIns & ",0" '		H401907	動機付け支援（非肥満)
                    sIns = sIns & ",0" '		H401908	動機付け支援
                    ' H4019xx ends the section at 81 entries for the H401 columns. With the three
                    ' keys and the 162 H values, this matches the 165 names above.
                    sIns = sIns & ",0" '		H401909	計
                    '---------------------------------------------------------------------------------------
                    sIns = sIns & ");"

                    ' Issued once per row while the reader is still open. The call's return value
                    ' is discarded, so only an exception stops the loop early.
                    Call db.ExecuteSql(sIns, -1)
                End While
            End If

            ' Set only after every row has been handled.
            H084FS2 = True

            ' The Finally block still runs before the function returns.
            Exit Function
        Catch ex As Exception
            ' The message is prefixed with H084FS2 and the original is kept as InnerException, so
            ' a caller can tell this failure apart from one in H084FS1.
            Throw New Exception("H084FS2 " & ex.Message, ex)
        Finally
            ' Skips the cleanup when no reader was created.
            If rd IsNot Nothing Then
                ' Closes the reader on both the success and the error path.
                rd.Dispose()
            End If
        End Try

    End Function


End Class
