' Builds one SELECT statement that gathers a fixed-column report for every insurer row of the
' chosen year (gﾈﾝﾄﾞ) and prefecture (gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ), then passes it to PrintExec under the
' report key "H092FZ印". The rows come from HENYFINP1 joined to HENYFINP2. Each row is widened with
' single values looked up in HENY102F22, era-formatted year labels, master names, status fields,
' era rows for three reference dates and a derived month "stuki". The SQL text and its aliases
' must match what the "H092FZ印" report expects, so column names or aliases cannot be changed here
' alone.
Imports Microsoft.Reporting.WebForms
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

#Region "H09-2FZ 印刷"
    '==================================
    '       印刷ﾌｧｲﾙ出力
    '==================================
    Public Function H092FZ印_Print() As Boolean
        ' The result starts as failure and only becomes True when PrintExec reports success, so a
        ' False return means printing did not complete without an exception.
        H092FZ印_Print = False

        '------------------------------
        'SQL 実行
        '------------------------------
        Dim STRSQL As String = ""

        ' The statement is built by appending to one string in a fixed order; every appended
        ' column after the first begins with a comma, so inserting or removing a line must keep
        ' that leading comma.
        STRSQL = "select "
        ' The three key columns identify a row by prefecture (TCD), insurer (HCD) and year
        ' (NENDO); the same three values tie every other table and subquery in this statement to
        ' the HENYFINP1 row.
        STRSQL &= " tb1.TCD as tb1_TCD"
        STRSQL &= ",tb1.HCD as tb1_HCD"
        STRSQL &= ",tb1.NENDO as tb1_NENDO"
        '計
        STRSQL &= ",tb1.H101101 as tb1_H101101"
        ' Each column is aliased with its table prefix (tb1_ or tb2_) so that same-named columns
        ' from the two tables stay distinct in the result set the report reads.
        STRSQL &= ",tb1.H101102 as tb1_H101102"
        STRSQL &= ",tb1.H101103 as tb1_H101103"
        STRSQL &= ",tb1.H101104 as tb1_H101104"
        STRSQL &= ",tb1.H101105 as tb1_H101105"
        STRSQL &= ",tb1.H101106 as tb1_H101106"
        STRSQL &= ",tb1.H101107 as tb1_H101107"
        STRSQL &= ",tb1.H101108 as tb1_H101108"
        STRSQL &= ",tb1.H101109 as tb1_H101109"
        ' Within the H101 family, groups of nine columns run 11xx through 18xx, then 10xx, then
        ' 19xx, each with suffixes 01 to 09, giving 90 columns; the 10xx group is selected after
        ' 18xx, not first.
        STRSQL &= ",tb1.H101201 as tb1_H101201"
        STRSQL &= ",tb1.H101202 as tb1_H101202"
        STRSQL &= ",tb1.H101203 as tb1_H101203"
        STRSQL &= ",tb1.H101204 as tb1_H101204"
        STRSQL &= ",tb1.H101205 as tb1_H101205"
        STRSQL &= ",tb1.H101206 as tb1_H101206"
        STRSQL &= ",tb1.H101207 as tb1_H101207"
        STRSQL &= ",tb1.H101208 as tb1_H101208"
        STRSQL &= ",tb1.H101209 as tb1_H101209"
        STRSQL &= ",tb1.H101301 as tb1_H101301"
        STRSQL &= ",tb1.H101302 as tb1_H101302"
        STRSQL &= ",tb1.H101303 as tb1_H101303"
        STRSQL &= ",tb1.H101304 as tb1_H101304"
        STRSQL &= ",tb1.H101305 as tb1_H101305"
        STRSQL &= ",tb1.H101306 as tb1_H101306"
        STRSQL &= ",tb1.H101307 as tb1_H101307"
        STRSQL &= ",tb1.H101308 as tb1_H101308"
        STRSQL &= ",tb1.H101309 as tb1_H101309"
        STRSQL &= ",tb1.H101401 as tb1_H101401"
        STRSQL &= ",tb1.H101402 as tb1_H101402"
        STRSQL &= ",tb1.H101403 as tb1_H101403"
        STRSQL &= ",tb1.H101404 as tb1_H101404"
        STRSQL &= ",tb1.H101405 as tb1_H101405"
        STRSQL &= ",tb1.H101406 as tb1_H101406"
        STRSQL &= ",tb1.H101407 as tb1_H101407"
        STRSQL &= ",tb1.H101408 as tb1_H101408"
        STRSQL &= ",tb1.H101409 as tb1_H101409"
        STRSQL &= ",tb1.H101501 as tb1_H101501"
        STRSQL &= ",tb1.H101502 as tb1_H101502"
        STRSQL &= ",tb1.H101503 as tb1_H101503"
        STRSQL &= ",tb1.H101504 as tb1_H101504"
        STRSQL &= ",tb1.H101505 as tb1_H101505"
        STRSQL &= ",tb1.H101506 as tb1_H101506"
        STRSQL &= ",tb1.H101507 as tb1_H101507"
        STRSQL &= ",tb1.H101508 as tb1_H101508"
        STRSQL &= ",tb1.H101509 as tb1_H101509"
        STRSQL &= ",tb1.H101601 as tb1_H101601"
        STRSQL &= ",tb1.H101602 as tb1_H101602"
        STRSQL &= ",tb1.H101603 as tb1_H101603"
        STRSQL &= ",tb1.H101604 as tb1_H101604"
        STRSQL &= ",tb1.H101605 as tb1_H101605"
        STRSQL &= ",tb1.H101606 as tb1_H101606"
        STRSQL &= ",tb1.H101607 as tb1_H101607"
        STRSQL &= ",tb1.H101608 as tb1_H101608"
        STRSQL &= ",tb1.H101609 as tb1_H101609"
        STRSQL &= ",tb1.H101701 as tb1_H101701"
        STRSQL &= ",tb1.H101702 as tb1_H101702"
        STRSQL &= ",tb1.H101703 as tb1_H101703"
        STRSQL &= ",tb1.H101704 as tb1_H101704"
        STRSQL &= ",tb1.H101705 as tb1_H101705"
        STRSQL &= ",tb1.H101706 as tb1_H101706"
        STRSQL &= ",tb1.H101707 as tb1_H101707"
        STRSQL &= ",tb1.H101708 as tb1_H101708"
        STRSQL &= ",tb1.H101709 as tb1_H101709"
        STRSQL &= ",tb1.H101801 as tb1_H101801"
        STRSQL &= ",tb1.H101802 as tb1_H101802"
        STRSQL &= ",tb1.H101803 as tb1_H101803"
        STRSQL &= ",tb1.H101804 as tb1_H101804"
        STRSQL &= ",tb1.H101805 as tb1_H101805"
        STRSQL &= ",tb1.H101806 as tb1_H101806"
        STRSQL &= ",tb1.H101807 as tb1_H101807"
        STRSQL &= ",tb1.H101808 as tb1_H101808"
        STRSQL &= ",tb1.H101809 as tb1_H101809"
        ' The 10xx group is appended after the 18xx group and before the 19xx group; the order of
        ' columns here only affects the result set layout, since the report reads the columns by
        ' their alias.
        STRSQL &= ",tb1.H101001 as tb1_H101001"
        STRSQL &= ",tb1.H101002 as tb1_H101002"
        STRSQL &= ",tb1.H101003 as tb1_H101003"
        STRSQL &= ",tb1.H101004 as tb1_H101004"
        STRSQL &= ",tb1.H101005 as tb1_H101005"
        STRSQL &= ",tb1.H101006 as tb1_H101006"
        STRSQL &= ",tb1.H101007 as tb1_H101007"
        STRSQL &= ",tb1.H101008 as tb1_H101008"
        STRSQL &= ",tb1.H101009 as tb1_H101009"
        STRSQL &= ",tb1.H101901 as tb1_H101901"
        STRSQL &= ",tb1.H101902 as tb1_H101902"
        STRSQL &= ",tb1.H101903 as tb1_H101903"
        STRSQL &= ",tb1.H101904 as tb1_H101904"
        STRSQL &= ",tb1.H101905 as tb1_H101905"
        STRSQL &= ",tb1.H101906 as tb1_H101906"
        STRSQL &= ",tb1.H101907 as tb1_H101907"
        STRSQL &= ",tb1.H101908 as tb1_H101908"
        STRSQL &= ",tb1.H101909 as tb1_H101909"
        ' The H201 family of HENYFINP1 repeats the same ten-group layout as H101: groups 11xx to
        ' 18xx, then 10xx, then 19xx, nine columns each, for 90 columns.
        STRSQL &= ",tb1.H201101 as tb1_H201101"
        STRSQL &= ",tb1.H201102 as tb1_H201102"
        STRSQL &= ",tb1.H201103 as tb1_H201103"
        STRSQL &= ",tb1.H201104 as tb1_H201104"
        STRSQL &= ",tb1.H201105 as tb1_H201105"
        STRSQL &= ",tb1.H201106 as tb1_H201106"
        STRSQL &= ",tb1.H201107 as tb1_H201107"
        STRSQL &= ",tb1.H201108 as tb1_H201108"
        STRSQL &= ",tb1.H201109 as tb1_H201109"
        STRSQL &= ",tb1.H201201 as tb1_H201201"
        STRSQL &= ",tb1.H201202 as tb1_H201202"
        STRSQL &= ",tb1.H201203 as tb1_H201203"
        STRSQL &= ",tb1.H201204 as tb1_H201204"
        STRSQL &= ",tb1.H201205 as tb1_H201205"
        STRSQL &= ",tb1.H201206 as tb1_H201206"
        STRSQL &= ",tb1.H201207 as tb1_H201207"
        STRSQL &= ",tb1.H201208 as tb1_H201208"
        STRSQL &= ",tb1.H201209 as tb1_H201209"
        STRSQL &= ",tb1.H201301 as tb1_H201301"
        STRSQL &= ",tb1.H201302 as tb1_H201302"
        STRSQL &= ",tb1.H201303 as tb1_H201303"
        STRSQL &= ",tb1.H201304 as tb1_H201304"
        STRSQL &= ",tb1.H201305 as tb1_H201305"
        STRSQL &= ",tb1.H201306 as tb1_H201306"
        STRSQL &= ",tb1.H201307 as tb1_H201307"
        STRSQL &= ",tb1.H201308 as tb1_H201308"
        STRSQL &= ",tb1.H201309 as tb1_H201309"
        STRSQL &= ",tb1.H201401 as tb1_H201401"
        STRSQL &= ",tb1.H201402 as tb1_H201402"
        STRSQL &= ",tb1.H201403 as tb1_H201403"
        STRSQL &= ",tb1.H201404 as tb1_H201404"
        STRSQL &= ",tb1.H201405 as tb1_H201405"
        STRSQL &= ",tb1.H201406 as tb1_H201406"
        STRSQL &= ",tb1.H201407 as tb1_H201407"
        STRSQL &= ",tb1.H201408 as tb1_H201408"
        STRSQL &= ",tb1.H201409 as tb1_H201409"
        STRSQL &= ",tb1.H201501 as tb1_H201501"
        STRSQL &= ",tb1.H201502 as tb1_H201502"
        STRSQL &= ",tb1.H201503 as tb1_H201503"
        STRSQL &= ",tb1.H201504 as tb1_H201504"
        STRSQL &= ",tb1.H201505 as tb1_H201505"
        STRSQL &= ",tb1.H201506 as tb1_H201506"
        STRSQL &= ",tb1.H201507 as tb1_H201507"
        STRSQL &= ",tb1.H201508 as tb1_H201508"
        STRSQL &= ",tb1.H201509 as tb1_H201509"
        STRSQL &= ",tb1.H201601 as tb1_H201601"
        STRSQL &= ",tb1.H201602 as tb1_H201602"
        STRSQL &= ",tb1.H201603 as tb1_H201603"
        STRSQL &= ",tb1.H201604 as tb1_H201604"
        STRSQL &= ",tb1.H201605 as tb1_H201605"
        STRSQL &= ",tb1.H201606 as tb1_H201606"
        STRSQL &= ",tb1.H201607 as tb1_H201607"
        STRSQL &= ",tb1.H201608 as tb1_H201608"
        STRSQL &= ",tb1.H201609 as tb1_H201609"
        STRSQL &= ",tb1.H201701 as tb1_H201701"
        STRSQL &= ",tb1.H201702 as tb1_H201702"
        STRSQL &= ",tb1.H201703 as tb1_H201703"
        STRSQL &= ",tb1.H201704 as tb1_H201704"
        STRSQL &= ",tb1.H201705 as tb1_H201705"
        STRSQL &= ",tb1.H201706 as tb1_H201706"
        STRSQL &= ",tb1.H201707 as tb1_H201707"
        STRSQL &= ",tb1.H201708 as tb1_H201708"
        STRSQL &= ",tb1.H201709 as tb1_H201709"
        STRSQL &= ",tb1.H201801 as tb1_H201801"
        STRSQL &= ",tb1.H201802 as tb1_H201802"
        STRSQL &= ",tb1.H201803 as tb1_H201803"
        STRSQL &= ",tb1.H201804 as tb1_H201804"
        STRSQL &= ",tb1.H201805 as tb1_H201805"
        STRSQL &= ",tb1.H201806 as tb1_H201806"
        STRSQL &= ",tb1.H201807 as tb1_H201807"
        STRSQL &= ",tb1.H201808 as tb1_H201808"
        STRSQL &= ",tb1.H201809 as tb1_H201809"
        STRSQL &= ",tb1.H201001 as tb1_H201001"
        STRSQL &= ",tb1.H201002 as tb1_H201002"
        STRSQL &= ",tb1.H201003 as tb1_H201003"
        STRSQL &= ",tb1.H201004 as tb1_H201004"
        STRSQL &= ",tb1.H201005 as tb1_H201005"
        STRSQL &= ",tb1.H201006 as tb1_H201006"
        STRSQL &= ",tb1.H201007 as tb1_H201007"
        STRSQL &= ",tb1.H201008 as tb1_H201008"
        STRSQL &= ",tb1.H201009 as tb1_H201009"
        STRSQL &= ",tb1.H201901 as tb1_H201901"
        STRSQL &= ",tb1.H201902 as tb1_H201902"
        STRSQL &= ",tb1.H201903 as tb1_H201903"
        STRSQL &= ",tb1.H201904 as tb1_H201904"
        STRSQL &= ",tb1.H201905 as tb1_H201905"
        STRSQL &= ",tb1.H201906 as tb1_H201906"
        STRSQL &= ",tb1.H201907 as tb1_H201907"
        STRSQL &= ",tb1.H201908 as tb1_H201908"
        STRSQL &= ",tb1.H201909 as tb1_H201909"
        '男
        STRSQL &= ",tb2.H301101 as tb2_H301101"
        ' The H301 family is read from HENYFINP2 (tb2) and has nine groups rather than ten: 11xx
        ' to 15xx, then 17xx, 18xx, 10xx and 19xx, so no H3016xx column is selected.
        STRSQL &= ",tb2.H301102 as tb2_H301102"
        STRSQL &= ",tb2.H301103 as tb2_H301103"
        STRSQL &= ",tb2.H301104 as tb2_H301104"
        STRSQL &= ",tb2.H301105 as tb2_H301105"
        STRSQL &= ",tb2.H301106 as tb2_H301106"
        STRSQL &= ",tb2.H301107 as tb2_H301107"
        STRSQL &= ",tb2.H301108 as tb2_H301108"
        STRSQL &= ",tb2.H301109 as tb2_H301109"
        STRSQL &= ",tb2.H301201 as tb2_H301201"
        STRSQL &= ",tb2.H301202 as tb2_H301202"
        STRSQL &= ",tb2.H301203 as tb2_H301203"
        STRSQL &= ",tb2.H301204 as tb2_H301204"
        STRSQL &= ",tb2.H301205 as tb2_H301205"
        STRSQL &= ",tb2.H301206 as tb2_H301206"
        STRSQL &= ",tb2.H301207 as tb2_H301207"
        STRSQL &= ",tb2.H301208 as tb2_H301208"
        STRSQL &= ",tb2.H301209 as tb2_H301209"
        STRSQL &= ",tb2.H301301 as tb2_H301301"
        STRSQL &= ",tb2.H301302 as tb2_H301302"
        STRSQL &= ",tb2.H301303 as tb2_H301303"
        STRSQL &= ",tb2.H301304 as tb2_H301304"
        STRSQL &= ",tb2.H301305 as tb2_H301305"
        STRSQL &= ",tb2.H301306 as tb2_H301306"
        STRSQL &= ",tb2.H301307 as tb2_H301307"
        STRSQL &= ",tb2.H301308 as tb2_H301308"
        STRSQL &= ",tb2.H301309 as tb2_H301309"
        STRSQL &= ",tb2.H301401 as tb2_H301401"
        STRSQL &= ",tb2.H301402 as tb2_H301402"
        STRSQL &= ",tb2.H301403 as tb2_H301403"
        STRSQL &= ",tb2.H301404 as tb2_H301404"
        STRSQL &= ",tb2.H301405 as tb2_H301405"
        STRSQL &= ",tb2.H301406 as tb2_H301406"
        STRSQL &= ",tb2.H301407 as tb2_H301407"
        STRSQL &= ",tb2.H301408 as tb2_H301408"
        STRSQL &= ",tb2.H301409 as tb2_H301409"
        STRSQL &= ",tb2.H301501 as tb2_H301501"
        STRSQL &= ",tb2.H301502 as tb2_H301502"
        STRSQL &= ",tb2.H301503 as tb2_H301503"
        STRSQL &= ",tb2.H301504 as tb2_H301504"
        STRSQL &= ",tb2.H301505 as tb2_H301505"
        STRSQL &= ",tb2.H301506 as tb2_H301506"
        STRSQL &= ",tb2.H301507 as tb2_H301507"
        STRSQL &= ",tb2.H301508 as tb2_H301508"
        STRSQL &= ",tb2.H301509 as tb2_H301509"
        ' The block moves from the 15xx group straight to 17xx; a report field bound to an H3016xx
        ' alias would find no such column in this result.
        STRSQL &= ",tb2.H301701 as tb2_H301701"
        STRSQL &= ",tb2.H301702 as tb2_H301702"
        STRSQL &= ",tb2.H301703 as tb2_H301703"
        STRSQL &= ",tb2.H301704 as tb2_H301704"
        STRSQL &= ",tb2.H301705 as tb2_H301705"
        STRSQL &= ",tb2.H301706 as tb2_H301706"
        STRSQL &= ",tb2.H301707 as tb2_H301707"
        STRSQL &= ",tb2.H301708 as tb2_H301708"
        STRSQL &= ",tb2.H301709 as tb2_H301709"
        STRSQL &= ",tb2.H301801 as tb2_H301801"
        STRSQL &= ",tb2.H301802 as tb2_H301802"
        STRSQL &= ",tb2.H301803 as tb2_H301803"
        STRSQL &= ",tb2.H301804 as tb2_H301804"
        STRSQL &= ",tb2.H301805 as tb2_H301805"
        STRSQL &= ",tb2.H301806 as tb2_H301806"
        STRSQL &= ",tb2.H301807 as tb2_H301807"
        STRSQL &= ",tb2.H301808 as tb2_H301808"
        STRSQL &= ",tb2.H301809 as tb2_H301809"
        STRSQL &= ",tb2.H301001 as tb2_H301001"
        STRSQL &= ",tb2.H301002 as tb2_H301002"
        STRSQL &= ",tb2.H301003 as tb2_H301003"
        STRSQL &= ",tb2.H301004 as tb2_H301004"
        STRSQL &= ",tb2.H301005 as tb2_H301005"
        STRSQL &= ",tb2.H301006 as tb2_H301006"
        STRSQL &= ",tb2.H301007 as tb2_H301007"
        STRSQL &= ",tb2.H301008 as tb2_H301008"
        STRSQL &= ",tb2.H301009 as tb2_H301009"
        STRSQL &= ",tb2.H301901 as tb2_H301901"
        STRSQL &= ",tb2.H301902 as tb2_H301902"
        STRSQL &= ",tb2.H301903 as tb2_H301903"
        STRSQL &= ",tb2.H301904 as tb2_H301904"
        STRSQL &= ",tb2.H301905 as tb2_H301905"
        STRSQL &= ",tb2.H301906 as tb2_H301906"
        STRSQL &= ",tb2.H301907 as tb2_H301907"
        STRSQL &= ",tb2.H301908 as tb2_H301908"
        STRSQL &= ",tb2.H301909 as tb2_H301909"
        '女
        STRSQL &= ",tb2.H401101 as tb2_H401101"
        ' The H401 family mirrors H301 exactly, nine groups of nine columns from HENYFINP2, with
        ' the same absence of a 16xx group, giving 81 columns.
        STRSQL &= ",tb2.H401102 as tb2_H401102"
        STRSQL &= ",tb2.H401103 as tb2_H401103"
        STRSQL &= ",tb2.H401104 as tb2_H401104"
        STRSQL &= ",tb2.H401105 as tb2_H401105"
        STRSQL &= ",tb2.H401106 as tb2_H401106"
        STRSQL &= ",tb2.H401107 as tb2_H401107"
        STRSQL &= ",tb2.H401108 as tb2_H401108"
        STRSQL &= ",tb2.H401109 as tb2_H401109"
        STRSQL &= ",tb2.H401201 as tb2_H401201"
        STRSQL &= ",tb2.H401202 as tb2_H401202"
        STRSQL &= ",tb2.H401203 as tb2_H401203"
        STRSQL &= ",tb2.H401204 as tb2_H401204"
        STRSQL &= ",tb2.H401205 as tb2_H401205"
        STRSQL &= ",tb2.H401206 as tb2_H401206"
        STRSQL &= ",tb2.H401207 as tb2_H401207"
        STRSQL &= ",tb2.H401208 as tb2_H401208"
        STRSQL &= ",tb2.H401209 as tb2_H401209"
        STRSQL &= ",tb2.H401301 as tb2_H401301"
        STRSQL &= ",tb2.H401302 as tb2_H401302"
        STRSQL &= ",tb2.H401303 as tb2_H401303"
        STRSQL &= ",tb2.H401304 as tb2_H401304"
        STRSQL &= ",tb2.H401305 as tb2_H401305"
        STRSQL &= ",tb2.H401306 as tb2_H401306"
        STRSQL &= ",tb2.H401307 as tb2_H401307"
        STRSQL &= ",tb2.H401308 as tb2_H401308"
        STRSQL &= ",tb2.H401309 as tb2_H401309"
        STRSQL &= ",tb2.H401401 as tb2_H401401"
        STRSQL &= ",tb2.H401402 as tb2_H401402"
        STRSQL &= ",tb2.H401403 as tb2_H401403"
        STRSQL &= ",tb2.H401404 as tb2_H401404"
        STRSQL &= ",tb2.H401405 as tb2_H401405"
        STRSQL &= ",tb2.H401406 as tb2_H401406"
        STRSQL &= ",tb2.H401407 as tb2_H401407"
        STRSQL &= ",tb2.H401408 as tb2_H401408"
        STRSQL &= ",tb2.H401409 as tb2_H401409"
        STRSQL &= ",tb2.H401501 as tb2_H401501"
        STRSQL &= ",tb2.H401502 as tb2_H401502"
        STRSQL &= ",tb2.H401503 as tb2_H401503"
        STRSQL &= ",tb2.H401504 as tb2_H401504"
        STRSQL &= ",tb2.H401505 as tb2_H401505"
        STRSQL &= ",tb2.H401506 as tb2_H401506"
        STRSQL &= ",tb2.H401507 as tb2_H401507"
        STRSQL &= ",tb2.H401508 as tb2_H401508"
        STRSQL &= ",tb2.H401509 as tb2_H401509"
        ' As in the H301 block, the 15xx group is followed directly by 17xx, so no H4016xx column
        ' reaches the report.
        STRSQL &= ",tb2.H401701 as tb2_H401701"
        STRSQL &= ",tb2.H401702 as tb2_H401702"
        STRSQL &= ",tb2.H401703 as tb2_H401703"
        STRSQL &= ",tb2.H401704 as tb2_H401704"
        STRSQL &= ",tb2.H401705 as tb2_H401705"
        STRSQL &= ",tb2.H401706 as tb2_H401706"
        STRSQL &= ",tb2.H401707 as tb2_H401707"
        STRSQL &= ",tb2.H401708 as tb2_H401708"
        STRSQL &= ",tb2.H401709 as tb2_H401709"
        STRSQL &= ",tb2.H401801 as tb2_H401801"
        STRSQL &= ",tb2.H401802 as tb2_H401802"
        STRSQL &= ",tb2.H401803 as tb2_H401803"
        STRSQL &= ",tb2.H401804 as tb2_H401804"
        STRSQL &= ",tb2.H401805 as tb2_H401805"
        STRSQL &= ",tb2.H401806 as tb2_H401806"
        STRSQL &= ",tb2.H401807 as tb2_H401807"
        STRSQL &= ",tb2.H401808 as tb2_H401808"
        STRSQL &= ",tb2.H401809 as tb2_H401809"
        STRSQL &= ",tb2.H401001 as tb2_H401001"
        STRSQL &= ",tb2.H401002 as tb2_H401002"
        STRSQL &= ",tb2.H401003 as tb2_H401003"
        STRSQL &= ",tb2.H401004 as tb2_H401004"
        STRSQL &= ",tb2.H401005 as tb2_H401005"
        STRSQL &= ",tb2.H401006 as tb2_H401006"
        STRSQL &= ",tb2.H401007 as tb2_H401007"
        STRSQL &= ",tb2.H401008 as tb2_H401008"
        STRSQL &= ",tb2.H401009 as tb2_H401009"
        STRSQL &= ",tb2.H401901 as tb2_H401901"
        STRSQL &= ",tb2.H401902 as tb2_H401902"
        STRSQL &= ",tb2.H401903 as tb2_H401903"
        STRSQL &= ",tb2.H401904 as tb2_H401904"
        STRSQL &= ",tb2.H401905 as tb2_H401905"
        STRSQL &= ",tb2.H401906 as tb2_H401906"
        STRSQL &= ",tb2.H401907 as tb2_H401907"
        STRSQL &= ",tb2.H401908 as tb2_H401908"
        STRSQL &= ",tb2.H401909 as tb2_H401909"
        '療養給付費等交付金
        STRSQL &= ",(select H1141 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H1141"
        ' Each HENY102F22 value is fetched by its own scalar subquery correlated on NENDO, TCD and
        ' HCD of the current tb1 row. When no HENY102F22 row matches, the column comes back null
        ' without dropping the row. When more than one row matches, the database rejects a scalar
        ' subquery, so that table is expected to hold at most one row per key.
        STRSQL &= ",(select H1142 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H1142"
        STRSQL &= ",(select H1143 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H1143"
        STRSQL &= ",(select H1144 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H1144"
        STRSQL &= ",(select H1145 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H1145"
        STRSQL &= ",(select H1146 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H1146"
        ' The H1 series of HENY102F22 selects 41 to 46, then 48 and 49, for eight columns; H2
        ' follows the same set.
        STRSQL &= ",(select H1148 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H1148"
        STRSQL &= ",(select H1149 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H1149"
        STRSQL &= ",(select H2141 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H2141"
        STRSQL &= ",(select H2142 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H2142"
        STRSQL &= ",(select H2143 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H2143"
        STRSQL &= ",(select H2144 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H2144"
        STRSQL &= ",(select H2145 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H2145"
        STRSQL &= ",(select H2146 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H2146"
        STRSQL &= ",(select H2148 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H2148"
        STRSQL &= ",(select H2149 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H2149"
        ' The H3 series selects 41 to 45, then 48 and 49, for seven columns, one fewer than H1 and
        ' H2; H4 follows this shorter set.
        STRSQL &= ",(select H3141 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H3141"
        STRSQL &= ",(select H3142 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H3142"
        STRSQL &= ",(select H3143 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H3143"
        STRSQL &= ",(select H3144 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H3144"
        STRSQL &= ",(select H3145 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H3145"
        STRSQL &= ",(select H3148 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H3148"
        STRSQL &= ",(select H3149 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H3149"
        STRSQL &= ",(select H4141 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H4141"
        STRSQL &= ",(select H4142 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H4142"
        STRSQL &= ",(select H4143 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H4143"
        STRSQL &= ",(select H4144 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H4144"
        STRSQL &= ",(select H4145 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H4145"
        STRSQL &= ",(select H4148 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H4148"
        STRSQL &= ",(select H4149 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H4149"
        ' H0151 is the only HENY102F22 column outside the H1 to H4 series and is looked up with
        ' the same three-key correlation.
        STRSQL &= ",(select H0151 from HENY102F22 where " & _
                    " NENDO=tb1.NENDO " & _
                    " and  TCD=tb1.TCD " & _
                    " and  HCD=tb1.HCD" & _
                    ") as H0151"
        'ワレキ
        STRSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        ' Four era labels are computed in VB rather than SQL and embedded as quoted text literals,
        ' so every row carries the same four strings. They are for the years two before, one
        ' before, equal to and one after gﾈﾝﾄﾞ; for gﾈﾝﾄﾞ 2019/01/01 the dates passed are
        ' 2017/01/01, 2018/01/01, 2019/01/01 and 2020/01/01. Spaces are removed from each
        ' cm.GetWareki result before it is embedded.
        STRSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        STRSQL &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        STRSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        ' hm1 and tm1 come from left joins, so their names are null when no master row matches the
        ' insurer or prefecture.
        STRSQL &= ", hm1.TNM as hm1_TNM"
        STRSQL &= ", hm1.HNM as hm1_HNM"
        STRSQL &= ", tm1.TNM as tm1_TNM"
        ' The printed insurer code prefers oldhcd when it is positive, zero-padded to three
        ' digits; for example oldhcd 7 gives "007", while oldhcd 0 falls back to hcd. A null
        ' oldhcd makes the comparison unknown, so the CASE also falls back to hcd. The 'FM' prefix
        ' keeps to_char from adding a leading space.
        STRSQL &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        ' The status fields come from 状況F restricted to DIV 'H'; the check time is formatted as
        ' 24-hour HH24:MI:SS text so the report receives a string rather than a time value.
        STRSQL &= ", jm1.印刷F as jm1_印刷F"
        STRSQL &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        STRSQL &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' gm1, gm2 and gm3 are the GENGO rows matched for three different dates (the year date,
        ' gﾈﾝｹﾞﾂ and wdate), so each date gets its own era name and start date.
        STRSQL &= ", gm1.GENGO as gm1_GENGO"
        STRSQL &= ", gm1.SDATE as gm1_SDATE"
        STRSQL &= ", gm2.GENGO as gm2_GENGO"
        STRSQL &= ", gm2.SDATE as gm2_SDATE"
        STRSQL &= ", gm3.GENGO as gm3_GENGO"
        STRSQL &= ", gm3.SDATE as gm3_SDATE"

        '<<2019改正>> 訂正
        Dim wdate As Date
        ' wdate is three months before gﾈﾝｹﾞﾂ when the insurer number is 0, 999 or within 1 to
        ' 299, and two months before otherwise. For example, with gﾈﾝｹﾞﾂ 2020/05/01, number 150
        ' gives 2020/02/01 and number 300 gives 2020/03/01. IIf evaluates both DateAdd calls
        ' before choosing, which is harmless here since neither has side effects.
        wdate = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, _
                    DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' wdate is concatenated directly, so its text form follows VB's Date-to-String conversion
        ' for the running culture, not the yyyyMMdd form used in the GENGO join below.
        STRSQL &= ",'" & wdate & "' as stuki"


        ' The inner join keeps only keys present in both HENYFINP1 and HENYFINP2; a year,
        ' prefecture and insurer in just one of them produces no printed row.
        STRSQL &= " from HENYFINP1 as tb1"
        STRSQL &= " inner join HENYFINP2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' The master and status tables are left-joined so that a missing master or status row
        ' leaves its columns null instead of removing the row.
        STRSQL &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        STRSQL &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' The DIV='H' condition sits in the ON clause rather than WHERE, so rows without a
        ' matching status entry still appear with null status columns.
        STRSQL &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' gﾈﾝﾄﾞ is compared with a date string, which VB converts to a Date for the comparison.
        ' For the year 2019/01/01 the era lookup date is shifted five months forward to
        ' 2019/06/01; for every other year gﾈﾝﾄﾞ itself is used.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' GENGO is matched by range: SDATE at or before and EDATE at or after the lookup date,
            ' both compared as yyyyMMdd strings, whose text order equals date order. If no range
            ' contains the date, gm1 columns are null; if two ranges overlap it, every result row
            ' is repeated once per match.
            STRSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            STRSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If


        ' gm2 uses the same range match on gﾈﾝｹﾞﾂ itself, unshifted.
        STRSQL &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 uses the same range match on wdate, so its era can differ from gm2 when the two- or
        ' three-month step crosses an era boundary.
        STRSQL &= " left join GENGO as gm3 on gm3.SDATE <= '" & wdate.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wdate.ToString("yyyyMMdd") & "'"

        ' NENDO is compared as quoted text built from gﾈﾝﾄﾞ's default string form, while TCD is
        ' appended unquoted as a number, so the prefecture value must be numeric.
        STRSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                  " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString

        ' Rows are ordered by the insurer code hcd rather than by the printed hm1_hcd, so an
        ' insurer shown with its oldhcd keeps the position of its current code.
        STRSQL &= " ORDER BY tb1.hcd "

        STRSQL &= ";"

        ' PrintExec receives the report key and the finished SQL; only its True result sets the
        ' return value, so a False from PrintExec leaves this function returning False.
        Try
            If PrintExec("H092FZ印", STRSQL) = True Then
                H092FZ印_Print = True
            End If
        Catch ex As Exception
            ' Any exception is rethrown with the report key prefixed to its message and the
            ' original kept as the inner exception, so callers see which report failed without
            ' losing the underlying error.
            Throw New Exception("H092FZ印" & ex.Message, ex)
        End Try

    End Function
#End Region



End Class
