' Assembles one SQL statement for the H084F印 report and hands it to PrintExec, so it does no data
' access of its own. The statement reads the class-level values gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so these must be set before H084F印_Print runs. Some values are computed in
' Visual Basic and spliced into the SQL as literal columns or join bounds. Those are the era
' labels, the derived month stuki and the yyyyMMdd dates. Option Strict Off matters here because
' the code depends on implicit conversions: IIf's Object result assigned to a Date, Dates
' concatenated straight into the SQL text, and a Date compared with a string literal.
Option Strict Off

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    '変数 ------------------------------------------------------------------------------------------------------

    '更新(H084F印) ---------------------------------------------------------------------------------------
    ''' <summary>
    ''' This builds one SELECT covering every insurer of prefecture gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ for fiscal year
    ''' gﾈﾝﾄﾞ and passes it to PrintExec under the ID H084F印. It returns True only when PrintExec
    ''' reports success. Failures from PrintExec come back as an exception rather than False.
    ''' </summary>
    Public Function H084F印_Print() As Boolean
        ' Sets the result to False up front, so the function returns False on every path that does
        ' not reach the assignment after a successful PrintExec call.
        H084F印_Print = False
        ' The whole query is built in s by plain concatenation, and the appends run in output
        ' order. Moving an append line moves that column's position in the result set.
        Dim s As String = ""

        ' Only the first select-list item may lack a leading comma. Every later append starts with
        ' ",", so a column added before this first one must supply its own separator.
        s = "select "
        ' The three key columns TCD, HCD and NENDO come from tb1. They are the same values the
        ' inner join and every correlated subquery below match on.
        s = s & " tb1.TCD as tb1_TCD"
        s = s & ",tb1.HCD as tb1_HCD"
        s = s & ",tb1.NENDO as tb1_NENDO"
        ' Columns from both source tables carry a tb1_ or tb2_ alias prefix. Code reading the
        ' result by name therefore sees distinct labels even if the two tables share column names.
        s = s & ",tb1.H101101 as tb1_H101101"
        s = s & ",tb1.H101102 as tb1_H101102"
        s = s & ",tb1.H101103 as tb1_H101103"
        s = s & ",tb1.H101104 as tb1_H101104"
        s = s & ",tb1.H101105 as tb1_H101105"
        s = s & ",tb1.H101106 as tb1_H101106"
        s = s & ",tb1.H101107 as tb1_H101107"
        s = s & ",tb1.H101108 as tb1_H101108"
        s = s & ",tb1.H101109 as tb1_H101109"
        s = s & ",tb1.H101201 as tb1_H101201"
        s = s & ",tb1.H101202 as tb1_H101202"
        s = s & ",tb1.H101203 as tb1_H101203"
        s = s & ",tb1.H101204 as tb1_H101204"
        s = s & ",tb1.H101205 as tb1_H101205"
        s = s & ",tb1.H101206 as tb1_H101206"
        s = s & ",tb1.H101207 as tb1_H101207"
        s = s & ",tb1.H101208 as tb1_H101208"
        s = s & ",tb1.H101209 as tb1_H101209"
        s = s & ",tb1.H101301 as tb1_H101301"
        s = s & ",tb1.H101302 as tb1_H101302"
        s = s & ",tb1.H101303 as tb1_H101303"
        s = s & ",tb1.H101304 as tb1_H101304"
        s = s & ",tb1.H101305 as tb1_H101305"
        s = s & ",tb1.H101306 as tb1_H101306"
        s = s & ",tb1.H101307 as tb1_H101307"
        s = s & ",tb1.H101308 as tb1_H101308"
        s = s & ",tb1.H101309 as tb1_H101309"
        s = s & ",tb1.H101401 as tb1_H101401"
        s = s & ",tb1.H101402 as tb1_H101402"
        s = s & ",tb1.H101403 as tb1_H101403"
        s = s & ",tb1.H101404 as tb1_H101404"
        s = s & ",tb1.H101405 as tb1_H101405"
        s = s & ",tb1.H101406 as tb1_H101406"
        s = s & ",tb1.H101407 as tb1_H101407"
        s = s & ",tb1.H101408 as tb1_H101408"
        s = s & ",tb1.H101409 as tb1_H101409"
        s = s & ",tb1.H101501 as tb1_H101501"
        s = s & ",tb1.H101502 as tb1_H101502"
        s = s & ",tb1.H101503 as tb1_H101503"
        s = s & ",tb1.H101504 as tb1_H101504"
        s = s & ",tb1.H101505 as tb1_H101505"
        s = s & ",tb1.H101506 as tb1_H101506"
        s = s & ",tb1.H101507 as tb1_H101507"
        s = s & ",tb1.H101508 as tb1_H101508"
        s = s & ",tb1.H101509 as tb1_H101509"
        s = s & ",tb1.H101601 as tb1_H101601"
        s = s & ",tb1.H101602 as tb1_H101602"
        s = s & ",tb1.H101603 as tb1_H101603"
        s = s & ",tb1.H101604 as tb1_H101604"
        s = s & ",tb1.H101605 as tb1_H101605"
        s = s & ",tb1.H101606 as tb1_H101606"
        s = s & ",tb1.H101607 as tb1_H101607"
        s = s & ",tb1.H101608 as tb1_H101608"
        s = s & ",tb1.H101609 as tb1_H101609"
        s = s & ",tb1.H101701 as tb1_H101701"
        s = s & ",tb1.H101702 as tb1_H101702"
        s = s & ",tb1.H101703 as tb1_H101703"
        s = s & ",tb1.H101704 as tb1_H101704"
        s = s & ",tb1.H101705 as tb1_H101705"
        s = s & ",tb1.H101706 as tb1_H101706"
        s = s & ",tb1.H101707 as tb1_H101707"
        s = s & ",tb1.H101708 as tb1_H101708"
        s = s & ",tb1.H101709 as tb1_H101709"
        s = s & ",tb1.H101801 as tb1_H101801"
        s = s & ",tb1.H101802 as tb1_H101802"
        s = s & ",tb1.H101803 as tb1_H101803"
        s = s & ",tb1.H101804 as tb1_H101804"
        s = s & ",tb1.H101805 as tb1_H101805"
        s = s & ",tb1.H101806 as tb1_H101806"
        s = s & ",tb1.H101807 as tb1_H101807"
        s = s & ",tb1.H101808 as tb1_H101808"
        s = s & ",tb1.H101809 as tb1_H101809"
        s = s & ",tb1.H101001 as tb1_H101001"
        s = s & ",tb1.H101002 as tb1_H101002"
        s = s & ",tb1.H101003 as tb1_H101003"
        s = s & ",tb1.H101004 as tb1_H101004"
        s = s & ",tb1.H101005 as tb1_H101005"
        s = s & ",tb1.H101006 as tb1_H101006"
        s = s & ",tb1.H101007 as tb1_H101007"
        s = s & ",tb1.H101008 as tb1_H101008"
        s = s & ",tb1.H101009 as tb1_H101009"
        s = s & ",tb1.H101901 as tb1_H101901"
        s = s & ",tb1.H101902 as tb1_H101902"
        s = s & ",tb1.H101903 as tb1_H101903"
        s = s & ",tb1.H101904 as tb1_H101904"
        s = s & ",tb1.H101905 as tb1_H101905"
        s = s & ",tb1.H101906 as tb1_H101906"
        s = s & ",tb1.H101907 as tb1_H101907"
        s = s & ",tb1.H101908 as tb1_H101908"
        s = s & ",tb1.H101909 as tb1_H101909"
        ' The H20 block repeats the H10 layout: groups 1 through 8, then 0, then 9, with items 01
        ' to 09 in each group. Keep the two blocks aligned when adding or removing a group.
        s = s & ",tb1.H201101 as tb1_H201101"
        s = s & ",tb1.H201102 as tb1_H201102"
        s = s & ",tb1.H201103 as tb1_H201103"
        s = s & ",tb1.H201104 as tb1_H201104"
        s = s & ",tb1.H201105 as tb1_H201105"
        s = s & ",tb1.H201106 as tb1_H201106"
        s = s & ",tb1.H201107 as tb1_H201107"
        s = s & ",tb1.H201108 as tb1_H201108"
        s = s & ",tb1.H201109 as tb1_H201109"
        s = s & ",tb1.H201201 as tb1_H201201"
        s = s & ",tb1.H201202 as tb1_H201202"
        s = s & ",tb1.H201203 as tb1_H201203"
        s = s & ",tb1.H201204 as tb1_H201204"
        s = s & ",tb1.H201205 as tb1_H201205"
        s = s & ",tb1.H201206 as tb1_H201206"
        s = s & ",tb1.H201207 as tb1_H201207"
        s = s & ",tb1.H201208 as tb1_H201208"
        s = s & ",tb1.H201209 as tb1_H201209"
        s = s & ",tb1.H201301 as tb1_H201301"
        s = s & ",tb1.H201302 as tb1_H201302"
        s = s & ",tb1.H201303 as tb1_H201303"
        s = s & ",tb1.H201304 as tb1_H201304"
        s = s & ",tb1.H201305 as tb1_H201305"
        s = s & ",tb1.H201306 as tb1_H201306"
        s = s & ",tb1.H201307 as tb1_H201307"
        s = s & ",tb1.H201308 as tb1_H201308"
        s = s & ",tb1.H201309 as tb1_H201309"
        s = s & ",tb1.H201401 as tb1_H201401"
        s = s & ",tb1.H201402 as tb1_H201402"
        s = s & ",tb1.H201403 as tb1_H201403"
        s = s & ",tb1.H201404 as tb1_H201404"
        s = s & ",tb1.H201405 as tb1_H201405"
        s = s & ",tb1.H201406 as tb1_H201406"
        s = s & ",tb1.H201407 as tb1_H201407"
        s = s & ",tb1.H201408 as tb1_H201408"
        s = s & ",tb1.H201409 as tb1_H201409"
        s = s & ",tb1.H201501 as tb1_H201501"
        s = s & ",tb1.H201502 as tb1_H201502"
        s = s & ",tb1.H201503 as tb1_H201503"
        s = s & ",tb1.H201504 as tb1_H201504"
        s = s & ",tb1.H201505 as tb1_H201505"
        s = s & ",tb1.H201506 as tb1_H201506"
        s = s & ",tb1.H201507 as tb1_H201507"
        s = s & ",tb1.H201508 as tb1_H201508"
        s = s & ",tb1.H201509 as tb1_H201509"
        s = s & ",tb1.H201601 as tb1_H201601"
        s = s & ",tb1.H201602 as tb1_H201602"
        s = s & ",tb1.H201603 as tb1_H201603"
        s = s & ",tb1.H201604 as tb1_H201604"
        s = s & ",tb1.H201605 as tb1_H201605"
        s = s & ",tb1.H201606 as tb1_H201606"
        s = s & ",tb1.H201607 as tb1_H201607"
        s = s & ",tb1.H201608 as tb1_H201608"
        s = s & ",tb1.H201609 as tb1_H201609"
        s = s & ",tb1.H201701 as tb1_H201701"
        s = s & ",tb1.H201702 as tb1_H201702"
        s = s & ",tb1.H201703 as tb1_H201703"
        s = s & ",tb1.H201704 as tb1_H201704"
        s = s & ",tb1.H201705 as tb1_H201705"
        s = s & ",tb1.H201706 as tb1_H201706"
        s = s & ",tb1.H201707 as tb1_H201707"
        s = s & ",tb1.H201708 as tb1_H201708"
        s = s & ",tb1.H201709 as tb1_H201709"
        s = s & ",tb1.H201801 as tb1_H201801"
        s = s & ",tb1.H201802 as tb1_H201802"
        s = s & ",tb1.H201803 as tb1_H201803"
        s = s & ",tb1.H201804 as tb1_H201804"
        s = s & ",tb1.H201805 as tb1_H201805"
        s = s & ",tb1.H201806 as tb1_H201806"
        s = s & ",tb1.H201807 as tb1_H201807"
        s = s & ",tb1.H201808 as tb1_H201808"
        s = s & ",tb1.H201809 as tb1_H201809"
        s = s & ",tb1.H201001 as tb1_H201001"
        s = s & ",tb1.H201002 as tb1_H201002"
        s = s & ",tb1.H201003 as tb1_H201003"
        s = s & ",tb1.H201004 as tb1_H201004"
        s = s & ",tb1.H201005 as tb1_H201005"
        s = s & ",tb1.H201006 as tb1_H201006"
        s = s & ",tb1.H201007 as tb1_H201007"
        s = s & ",tb1.H201008 as tb1_H201008"
        s = s & ",tb1.H201009 as tb1_H201009"
        s = s & ",tb1.H201901 as tb1_H201901"
        s = s & ",tb1.H201902 as tb1_H201902"
        s = s & ",tb1.H201903 as tb1_H201903"
        s = s & ",tb1.H201904 as tb1_H201904"
        s = s & ",tb1.H201905 as tb1_H201905"
        s = s & ",tb1.H201906 as tb1_H201906"
        s = s & ",tb1.H201907 as tb1_H201907"
        s = s & ",tb1.H201908 as tb1_H201908"
        s = s & ",tb1.H201909 as tb1_H201909"
        ' The tb2 blocks run through groups 1 to 5, 7, 8, 0 and 9, with no group 6, unlike the tb1
        ' blocks. Any column added here must exist in HENYFINP2 or the whole statement fails.
        s = s & ",tb2.H301101 as tb2_H301101"
        s = s & ",tb2.H301102 as tb2_H301102"
        s = s & ",tb2.H301103 as tb2_H301103"
        s = s & ",tb2.H301104 as tb2_H301104"
        s = s & ",tb2.H301105 as tb2_H301105"
        s = s & ",tb2.H301106 as tb2_H301106"
        s = s & ",tb2.H301107 as tb2_H301107"
        s = s & ",tb2.H301108 as tb2_H301108"
        s = s & ",tb2.H301109 as tb2_H301109"
        s = s & ",tb2.H301201 as tb2_H301201"
        s = s & ",tb2.H301202 as tb2_H301202"
        s = s & ",tb2.H301203 as tb2_H301203"
        s = s & ",tb2.H301204 as tb2_H301204"
        s = s & ",tb2.H301205 as tb2_H301205"
        s = s & ",tb2.H301206 as tb2_H301206"
        s = s & ",tb2.H301207 as tb2_H301207"
        s = s & ",tb2.H301208 as tb2_H301208"
        s = s & ",tb2.H301209 as tb2_H301209"
        s = s & ",tb2.H301301 as tb2_H301301"
        s = s & ",tb2.H301302 as tb2_H301302"
        s = s & ",tb2.H301303 as tb2_H301303"
        s = s & ",tb2.H301304 as tb2_H301304"
        s = s & ",tb2.H301305 as tb2_H301305"
        s = s & ",tb2.H301306 as tb2_H301306"
        s = s & ",tb2.H301307 as tb2_H301307"
        s = s & ",tb2.H301308 as tb2_H301308"
        s = s & ",tb2.H301309 as tb2_H301309"
        s = s & ",tb2.H301401 as tb2_H301401"
        s = s & ",tb2.H301402 as tb2_H301402"
        s = s & ",tb2.H301403 as tb2_H301403"
        s = s & ",tb2.H301404 as tb2_H301404"
        s = s & ",tb2.H301405 as tb2_H301405"
        s = s & ",tb2.H301406 as tb2_H301406"
        s = s & ",tb2.H301407 as tb2_H301407"
        s = s & ",tb2.H301408 as tb2_H301408"
        s = s & ",tb2.H301409 as tb2_H301409"
        s = s & ",tb2.H301501 as tb2_H301501"
        s = s & ",tb2.H301502 as tb2_H301502"
        s = s & ",tb2.H301503 as tb2_H301503"
        s = s & ",tb2.H301504 as tb2_H301504"
        s = s & ",tb2.H301505 as tb2_H301505"
        s = s & ",tb2.H301506 as tb2_H301506"
        s = s & ",tb2.H301507 as tb2_H301507"
        s = s & ",tb2.H301508 as tb2_H301508"
        s = s & ",tb2.H301509 as tb2_H301509"
        s = s & ",tb2.H301701 as tb2_H301701"
        s = s & ",tb2.H301702 as tb2_H301702"
        s = s & ",tb2.H301703 as tb2_H301703"
        s = s & ",tb2.H301704 as tb2_H301704"
        s = s & ",tb2.H301705 as tb2_H301705"
        s = s & ",tb2.H301706 as tb2_H301706"
        s = s & ",tb2.H301707 as tb2_H301707"
        s = s & ",tb2.H301708 as tb2_H301708"
        s = s & ",tb2.H301709 as tb2_H301709"
        s = s & ",tb2.H301801 as tb2_H301801"
        s = s & ",tb2.H301802 as tb2_H301802"
        s = s & ",tb2.H301803 as tb2_H301803"
        s = s & ",tb2.H301804 as tb2_H301804"
        s = s & ",tb2.H301805 as tb2_H301805"
        s = s & ",tb2.H301806 as tb2_H301806"
        s = s & ",tb2.H301807 as tb2_H301807"
        s = s & ",tb2.H301808 as tb2_H301808"
        s = s & ",tb2.H301809 as tb2_H301809"
        s = s & ",tb2.H301001 as tb2_H301001"
        s = s & ",tb2.H301002 as tb2_H301002"
        s = s & ",tb2.H301003 as tb2_H301003"
        s = s & ",tb2.H301004 as tb2_H301004"
        s = s & ",tb2.H301005 as tb2_H301005"
        s = s & ",tb2.H301006 as tb2_H301006"
        s = s & ",tb2.H301007 as tb2_H301007"
        s = s & ",tb2.H301008 as tb2_H301008"
        s = s & ",tb2.H301009 as tb2_H301009"
        s = s & ",tb2.H301901 as tb2_H301901"
        s = s & ",tb2.H301902 as tb2_H301902"
        s = s & ",tb2.H301903 as tb2_H301903"
        s = s & ",tb2.H301904 as tb2_H301904"
        s = s & ",tb2.H301905 as tb2_H301905"
        s = s & ",tb2.H301906 as tb2_H301906"
        s = s & ",tb2.H301907 as tb2_H301907"
        s = s & ",tb2.H301908 as tb2_H301908"
        s = s & ",tb2.H301909 as tb2_H301909"
        ' The H40 block mirrors the H30 group sequence exactly, including the same gap after group
        ' 5.
        s = s & ",tb2.H401101 as tb2_H401101"
        s = s & ",tb2.H401102 as tb2_H401102"
        s = s & ",tb2.H401103 as tb2_H401103"
        s = s & ",tb2.H401104 as tb2_H401104"
        s = s & ",tb2.H401105 as tb2_H401105"
        s = s & ",tb2.H401106 as tb2_H401106"
        s = s & ",tb2.H401107 as tb2_H401107"
        s = s & ",tb2.H401108 as tb2_H401108"
        s = s & ",tb2.H401109 as tb2_H401109"
        s = s & ",tb2.H401201 as tb2_H401201"
        s = s & ",tb2.H401202 as tb2_H401202"
        s = s & ",tb2.H401203 as tb2_H401203"
        s = s & ",tb2.H401204 as tb2_H401204"
        s = s & ",tb2.H401205 as tb2_H401205"
        s = s & ",tb2.H401206 as tb2_H401206"
        s = s & ",tb2.H401207 as tb2_H401207"
        s = s & ",tb2.H401208 as tb2_H401208"
        s = s & ",tb2.H401209 as tb2_H401209"
        s = s & ",tb2.H401301 as tb2_H401301"
        s = s & ",tb2.H401302 as tb2_H401302"
        s = s & ",tb2.H401303 as tb2_H401303"
        s = s & ",tb2.H401304 as tb2_H401304"
        s = s & ",tb2.H401305 as tb2_H401305"
        s = s & ",tb2.H401306 as tb2_H401306"
        s = s & ",tb2.H401307 as tb2_H401307"
        s = s & ",tb2.H401308 as tb2_H401308"
        s = s & ",tb2.H401309 as tb2_H401309"
        s = s & ",tb2.H401401 as tb2_H401401"
        s = s & ",tb2.H401402 as tb2_H401402"
        s = s & ",tb2.H401403 as tb2_H401403"
        s = s & ",tb2.H401404 as tb2_H401404"
        s = s & ",tb2.H401405 as tb2_H401405"
        s = s & ",tb2.H401406 as tb2_H401406"
        s = s & ",tb2.H401407 as tb2_H401407"
        s = s & ",tb2.H401408 as tb2_H401408"
        s = s & ",tb2.H401409 as tb2_H401409"
        s = s & ",tb2.H401501 as tb2_H401501"
        s = s & ",tb2.H401502 as tb2_H401502"
        s = s & ",tb2.H401503 as tb2_H401503"
        s = s & ",tb2.H401504 as tb2_H401504"
        s = s & ",tb2.H401505 as tb2_H401505"
        s = s & ",tb2.H401506 as tb2_H401506"
        s = s & ",tb2.H401507 as tb2_H401507"
        s = s & ",tb2.H401508 as tb2_H401508"
        s = s & ",tb2.H401509 as tb2_H401509"
        s = s & ",tb2.H401701 as tb2_H401701"
        s = s & ",tb2.H401702 as tb2_H401702"
        s = s & ",tb2.H401703 as tb2_H401703"
        s = s & ",tb2.H401704 as tb2_H401704"
        s = s & ",tb2.H401705 as tb2_H401705"
        s = s & ",tb2.H401706 as tb2_H401706"
        s = s & ",tb2.H401707 as tb2_H401707"
        s = s & ",tb2.H401708 as tb2_H401708"
        s = s & ",tb2.H401709 as tb2_H401709"
        s = s & ",tb2.H401801 as tb2_H401801"
        s = s & ",tb2.H401802 as tb2_H401802"
        s = s & ",tb2.H401803 as tb2_H401803"
        s = s & ",tb2.H401804 as tb2_H401804"
        s = s & ",tb2.H401805 as tb2_H401805"
        s = s & ",tb2.H401806 as tb2_H401806"
        s = s & ",tb2.H401807 as tb2_H401807"
        s = s & ",tb2.H401808 as tb2_H401808"
        s = s & ",tb2.H401809 as tb2_H401809"
        s = s & ",tb2.H401001 as tb2_H401001"
        s = s & ",tb2.H401002 as tb2_H401002"
        s = s & ",tb2.H401003 as tb2_H401003"
        s = s & ",tb2.H401004 as tb2_H401004"
        s = s & ",tb2.H401005 as tb2_H401005"
        s = s & ",tb2.H401006 as tb2_H401006"
        s = s & ",tb2.H401007 as tb2_H401007"
        s = s & ",tb2.H401008 as tb2_H401008"
        s = s & ",tb2.H401009 as tb2_H401009"
        s = s & ",tb2.H401901 as tb2_H401901"
        s = s & ",tb2.H401902 as tb2_H401902"
        s = s & ",tb2.H401903 as tb2_H401903"
        s = s & ",tb2.H401904 as tb2_H401904"
        s = s & ",tb2.H401905 as tb2_H401905"
        s = s & ",tb2.H401906 as tb2_H401906"
        s = s & ",tb2.H401907 as tb2_H401907"
        s = s & ",tb2.H401908 as tb2_H401908"
        s = s & ",tb2.H401909 as tb2_H401909"

        ' Each of these scalar subqueries pulls one column from HENY09F42 for the same NENDO, TCD
        ' and HCD as the current tb1 row. With no matching row the column is null and the outer
        ' row is kept. With more than one matching row, the database rejects the scalar subquery
        ' and the whole query fails.
        s = s & ",(select H1141 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H1141"

        s = s & ",(select H1142 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H1142"

        s = s & ",(select H1143 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H1143"

        s = s & ",(select H1144 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H1144"

        s = s & ",(select H1145 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H1145"

        s = s & ",(select H1146 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H1146"

        ' The H1 series selects 41 through 46, then 48 and 49. The H3 and H4 series below select
        ' 41 through 45, then 48 and 49. Each alias equals its source column name, without a table
        ' prefix.
        s = s & ",(select H1148 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H1148"

        s = s & ",(select H1149 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H1149"

        s = s & ",(select H2141 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H2141"

        s = s & ",(select H2142 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H2142"

        s = s & ",(select H2143 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H2143"

        s = s & ",(select H2144 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H2144"

        s = s & ",(select H2145 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H2145"

        s = s & ",(select H2146 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H2146"

        s = s & ",(select H2148 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H2148"

        s = s & ",(select H2149 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H2149"

        s = s & ",(select H3141 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H3141"

        s = s & ",(select H3142 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H3142"

        s = s & ",(select H3143 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H3143"

        s = s & ",(select H3144 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H3144"

        s = s & ",(select H3145 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H3145"

        s = s & ",(select H3148 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H3148"

        s = s & ",(select H3149 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H3149"

        s = s & ",(select H4141 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H4141"

        s = s & ",(select H4142 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H4142"

        s = s & ",(select H4143 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H4143"

        s = s & ",(select H4144 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H4144"

        s = s & ",(select H4145 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H4145"

        s = s & ",(select H4148 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H4148"

        s = s & ",(select H4149 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H4149"

        ' H0151 is the last correlated lookup. It is followed by computed literal columns whose
        ' values are the same on every row.
        s = s & ",(select H0151 from HENY09F42 where " & _
            " NENDO=tb1.NENDO " & _
            " and  TCD=tb1.TCD " & _
            " and  HCD=tb1.HCD) as H0151"

        ' Four era labels are computed in Visual Basic from gﾈﾝﾄﾞ shifted by whole years. The
        ' labels are emitted as quoted string literals with all spaces removed. For gﾈﾝﾄﾞ =
        ' 2020/04/01, Wareki02 uses 2018/04/01, Wareki01 uses 2019/04/01, Wareki uses 2020/04/01
        ' and Wareki1 uses 2021/04/01.
        s = s & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        s = s & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        s = s & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        s = s & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        ' The hm1 and tm1 name columns come from left joins. An insurer or prefecture missing from
        ' its master table still produces a row, with these columns null.
        s = s & ", hm1.TNM as hm1_TNM"
        s = s & ", hm1.HNM as hm1_HNM"
        s = s & ", tm1.TNM as tm1_TNM"
        ' Yields a three-digit zero-padded insurer code. hm1.oldhcd is used when it is greater
        ' than zero, otherwise hm1.hcd. For example, oldhcd 7 gives '007'. For oldhcd 0 or null
        ' with hcd 42, the comparison is not true, so the result is '042'. With no hm1 match at
        ' all, the result is null.
        s = s & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' The jm1 values come from the status join restricted to DIV 'H'. A missing status row
        ' leaves these three columns null.
        s = s & ", jm1.印刷F as jm1_印刷F"
        s = s & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The time value is rendered as 24-hour text such as '14:05:09', so no date part or
        ' fractional seconds reach the report.
        s = s & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' The three GENGO joins each locate the era record covering one date: gm1 covers the
        ' fiscal-year date, gm2 covers gﾈﾝｹﾞﾂ and gm3 covers stuki. Each join contributes its era
        ' name and start date here.
        s = s & ", gm1.GENGO as gm1_GENGO"
        s = s & ", gm1.SDATE as gm1_SDATE"
        s = s & ", gm2.GENGO as gm2_GENGO"
        s = s & ", gm2.SDATE as gm2_SDATE"
        s = s & ", gm3.GENGO as gm3_GENGO"
        s = s & ", gm3.SDATE as gm3_SDATE"

        'sta  17/07/19 払過去分は3か月前の月分を集計、EX3月分払は、1月対象
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' stuki is the month literal and the gm3 join date. For insurer number 0, 999, or any
        ' value from 1 to 299, it is gﾈﾝｹﾞﾂ minus three months; otherwise it is minus two. With
        ' gﾈﾝｹﾞﾂ = 2020/03/01, number 150 gives 2019/12/01 and number 300 gives 2020/01/01. IIf
        ' evaluates both DateAdd calls either way. The Date is concatenated through an implicit
        ' conversion, so the literal's text format follows the current culture.
        s = s & ",'" & stuki & "' as stuki"
        'end 17/07/19 

        s = s & " from HENYFINP1 as tb1"
        ' The inner join keeps only tb1 rows that have a HENYFINP2 row with the same NENDO, TCD
        ' and HCD. An insurer present in just one of the two tables is left out of the report.
        s = s & " inner join HENYFINP2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' This join and the ones after it are left joins, so missing master or status data never
        ' removes a report row. A master table holding two rows for the same key would, however,
        ' repeat the tb1 row.
        s = s & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        s = s & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Putting DIV = 'H' in the join condition rather than in WHERE keeps tb1 rows that have no
        ' 'H' status row, with the jm1 columns null.
        s = s & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        '2018/9ﾃﾞｰﾀ排除
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' When gﾈﾝﾄﾞ equals 2019/01/01, the era for gm1 is looked up five months later.
            ' 2019/01/01 becomes '20190601', so Wareki and the gm1 columns can describe different
            ' dates for that year. Comparing the Date with the string literal relies on the
            ' implicit conversion Option Strict Off allows.
            s = s & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' Dates are compared as yyyyMMdd text against SDATE and EDATE. Fixed-width digits sort
            ' the same as the dates themselves; for example, '20191001' lies between '20190501'
            ' and '99991231'. If no era covers the date, the gm1 columns are null.
            s = s & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' gm2 uses the same between-bounds lookup as gm1, applied to gﾈﾝｹﾞﾂ itself rather than to
        ' the fiscal year.
        s = s & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 needs stuki, so stuki must be computed before this append. The same value also feeds
        ' the stuki literal column, keeping the label and the era lookup consistent.
        s = s & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' The filter is applied only to tb1; tb2 and the other tables are narrowed through their
        ' join keys. NENDO is compared with gﾈﾝﾄﾞ's implicit string form in quotes, while TCD is
        ' inserted unquoted as a number's text.
        s = s & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString

        ' Rows are ordered by tb1.hcd, the current code, not by the displayed hm1_hcd. Where
        ' oldhcd replaces the code, the printed codes need not appear in ascending order.
        s = s & " ORDER BY tb1.hcd "

        ' The statement is closed with a semicolon before it is passed on as one complete command
        ' string.
        s = s & ";"


        ' Only exceptions are caught here. A False result from PrintExec just leaves the return
        ' value at False.
        Try
            ' PrintExec receives the report ID and the finished SQL together, and its Boolean
            ' result alone decides this function's result.
            If PrintExec("H084F印", s) Then
                H084F印_Print = True
            End If
        Catch ex As Exception
            ' The rethrown exception's message is the report ID followed directly by the original
            ' message, with no separator. For example, "timeout" becomes "H084F印timeout". The
            ' original exception is kept as InnerException.
            Throw New Exception("H084F印" & ex.Message, ex)
        End Try
    End Function

End Class
