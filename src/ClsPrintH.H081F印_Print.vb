' Builds one SQL query for the H081F印 report and hands it to PrintExec, returning whether that
' call reported success. The query reads rows for the current gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ from four
' tables inner-joined on NENDO, TCD and HCD. Correlated subqueries add per-row values from
' HENY09F12, and left joins add names, a status row and three GENGO lookups. Dates computed in
' Visual Basic (the Wareki texts and stuki) are inlined into the select list as literal columns,
' so every row carries the same values. The shared fields gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ are read only while the text is built, so they must be set before the call.
Option Explicit On


Imports SELNETIX.Cls共通関数
Imports System.Web.HttpContext
Imports System.Web.Configuration
Imports System.Web.UI.Page

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns True only when PrintExec accepts the built query under the report key H081F印. A
    ''' False from PrintExec leaves the result False. An exception from PrintExec is rethrown with
    ''' the key prefixed to its message, while errors raised while building the text propagate
    ''' unchanged because that code runs before the Try.
    ''' </summary>
    Public Function H081F印_Print() As Boolean
        ' Assigning to the function name first makes False the result for every path that does not
        ' reach the success assignment below, including PrintExec returning False.
        H081F印_Print = False

        ' The whole statement is assembled in this one string by repeated concatenation. Every
        ' filter and constant below is written directly into the SQL text, and the finished string
        ' is the only thing passed to PrintExec.
        Dim strSel As String = ""
        ' The select list begins here. Only the first item after this line lacks a leading comma
        ' and every later item starts with one, so new items must be appended after it, never
        ' before it.
        strSel = "select "
        ' The three key columns are taken from tb1 only. Because the inner joins below match tb2,
        ' tb3 and tb4 on all three keys, those tables hold the same key values and their keys are
        ' not selected again.
        strSel &= " tb1.TCD as tb1_TCD"
        strSel &= ",tb1.HCD as tb1_HCD"
        strSel &= ",tb1.NENDO as tb1_NENDO"
        ' tb1 contributes eleven blocks of fifteen columns, numbered 01 to 15 in the last two
        ' digits, each aliased with a tb1_ prefix so names stay unique once tb2 to tb4 add theirs.
        ' The block order used here is 1 to 8, then H116, then 0, then 9, and it fixes the column
        ' order of the result set.
        strSel &= ",tb1.H101101 as tb1_H101101"
        strSel &= ",tb1.H101102 as tb1_H101102"
        strSel &= ",tb1.H101103 as tb1_H101103"
        strSel &= ",tb1.H101104 as tb1_H101104"
        strSel &= ",tb1.H101105 as tb1_H101105"
        strSel &= ",tb1.H101106 as tb1_H101106"
        strSel &= ",tb1.H101107 as tb1_H101107"
        strSel &= ",tb1.H101108 as tb1_H101108"
        strSel &= ",tb1.H101109 as tb1_H101109"
        strSel &= ",tb1.H101110 as tb1_H101110"
        strSel &= ",tb1.H101111 as tb1_H101111"
        strSel &= ",tb1.H101112 as tb1_H101112"
        strSel &= ",tb1.H101113 as tb1_H101113"
        strSel &= ",tb1.H101114 as tb1_H101114"
        strSel &= ",tb1.H101115 as tb1_H101115"
        strSel &= ",tb1.H101201 as tb1_H101201"
        strSel &= ",tb1.H101202 as tb1_H101202"
        strSel &= ",tb1.H101203 as tb1_H101203"
        strSel &= ",tb1.H101204 as tb1_H101204"
        strSel &= ",tb1.H101205 as tb1_H101205"
        strSel &= ",tb1.H101206 as tb1_H101206"
        strSel &= ",tb1.H101207 as tb1_H101207"
        strSel &= ",tb1.H101208 as tb1_H101208"
        strSel &= ",tb1.H101209 as tb1_H101209"
        strSel &= ",tb1.H101210 as tb1_H101210"
        strSel &= ",tb1.H101211 as tb1_H101211"
        strSel &= ",tb1.H101212 as tb1_H101212"
        strSel &= ",tb1.H101213 as tb1_H101213"
        strSel &= ",tb1.H101214 as tb1_H101214"
        strSel &= ",tb1.H101215 as tb1_H101215"
        strSel &= ",tb1.H101301 as tb1_H101301"
        strSel &= ",tb1.H101302 as tb1_H101302"
        strSel &= ",tb1.H101303 as tb1_H101303"
        strSel &= ",tb1.H101304 as tb1_H101304"
        strSel &= ",tb1.H101305 as tb1_H101305"
        strSel &= ",tb1.H101306 as tb1_H101306"
        strSel &= ",tb1.H101307 as tb1_H101307"
        strSel &= ",tb1.H101308 as tb1_H101308"
        strSel &= ",tb1.H101309 as tb1_H101309"
        strSel &= ",tb1.H101310 as tb1_H101310"
        strSel &= ",tb1.H101311 as tb1_H101311"
        strSel &= ",tb1.H101312 as tb1_H101312"
        strSel &= ",tb1.H101313 as tb1_H101313"
        strSel &= ",tb1.H101314 as tb1_H101314"
        strSel &= ",tb1.H101315 as tb1_H101315"
        strSel &= ",tb1.H101401 as tb1_H101401"
        strSel &= ",tb1.H101402 as tb1_H101402"
        strSel &= ",tb1.H101403 as tb1_H101403"
        strSel &= ",tb1.H101404 as tb1_H101404"
        strSel &= ",tb1.H101405 as tb1_H101405"
        strSel &= ",tb1.H101406 as tb1_H101406"
        strSel &= ",tb1.H101407 as tb1_H101407"
        strSel &= ",tb1.H101408 as tb1_H101408"
        strSel &= ",tb1.H101409 as tb1_H101409"
        strSel &= ",tb1.H101410 as tb1_H101410"
        strSel &= ",tb1.H101411 as tb1_H101411"
        strSel &= ",tb1.H101412 as tb1_H101412"
        strSel &= ",tb1.H101413 as tb1_H101413"
        strSel &= ",tb1.H101414 as tb1_H101414"
        strSel &= ",tb1.H101415 as tb1_H101415"
        strSel &= ",tb1.H101501 as tb1_H101501"
        strSel &= ",tb1.H101502 as tb1_H101502"
        strSel &= ",tb1.H101503 as tb1_H101503"
        strSel &= ",tb1.H101504 as tb1_H101504"
        strSel &= ",tb1.H101505 as tb1_H101505"
        strSel &= ",tb1.H101506 as tb1_H101506"
        strSel &= ",tb1.H101507 as tb1_H101507"
        strSel &= ",tb1.H101508 as tb1_H101508"
        strSel &= ",tb1.H101509 as tb1_H101509"
        strSel &= ",tb1.H101510 as tb1_H101510"
        strSel &= ",tb1.H101511 as tb1_H101511"
        strSel &= ",tb1.H101512 as tb1_H101512"
        strSel &= ",tb1.H101513 as tb1_H101513"
        strSel &= ",tb1.H101514 as tb1_H101514"
        strSel &= ",tb1.H101515 as tb1_H101515"
        ' The 6-numbered block exists only in the tb1 and tb2 sections; tb3 and tb4 below carry no
        ' H3016xx or H4016xx columns.
        strSel &= ",tb1.H101601 as tb1_H101601"
        strSel &= ",tb1.H101602 as tb1_H101602"
        strSel &= ",tb1.H101603 as tb1_H101603"
        strSel &= ",tb1.H101604 as tb1_H101604"
        strSel &= ",tb1.H101605 as tb1_H101605"
        strSel &= ",tb1.H101606 as tb1_H101606"
        strSel &= ",tb1.H101607 as tb1_H101607"
        strSel &= ",tb1.H101608 as tb1_H101608"
        strSel &= ",tb1.H101609 as tb1_H101609"
        strSel &= ",tb1.H101610 as tb1_H101610"
        strSel &= ",tb1.H101611 as tb1_H101611"
        strSel &= ",tb1.H101612 as tb1_H101612"
        strSel &= ",tb1.H101613 as tb1_H101613"
        strSel &= ",tb1.H101614 as tb1_H101614"
        strSel &= ",tb1.H101615 as tb1_H101615"
        strSel &= ",tb1.H101701 as tb1_H101701"
        strSel &= ",tb1.H101702 as tb1_H101702"
        strSel &= ",tb1.H101703 as tb1_H101703"
        strSel &= ",tb1.H101704 as tb1_H101704"
        strSel &= ",tb1.H101705 as tb1_H101705"
        strSel &= ",tb1.H101706 as tb1_H101706"
        strSel &= ",tb1.H101707 as tb1_H101707"
        strSel &= ",tb1.H101708 as tb1_H101708"
        strSel &= ",tb1.H101709 as tb1_H101709"
        strSel &= ",tb1.H101710 as tb1_H101710"
        strSel &= ",tb1.H101711 as tb1_H101711"
        strSel &= ",tb1.H101712 as tb1_H101712"
        strSel &= ",tb1.H101713 as tb1_H101713"
        strSel &= ",tb1.H101714 as tb1_H101714"
        strSel &= ",tb1.H101715 as tb1_H101715"
        strSel &= ",tb1.H101801 as tb1_H101801"
        strSel &= ",tb1.H101802 as tb1_H101802"
        strSel &= ",tb1.H101803 as tb1_H101803"
        strSel &= ",tb1.H101804 as tb1_H101804"
        strSel &= ",tb1.H101805 as tb1_H101805"
        strSel &= ",tb1.H101806 as tb1_H101806"
        strSel &= ",tb1.H101807 as tb1_H101807"
        strSel &= ",tb1.H101808 as tb1_H101808"
        strSel &= ",tb1.H101809 as tb1_H101809"
        strSel &= ",tb1.H101810 as tb1_H101810"
        strSel &= ",tb1.H101811 as tb1_H101811"
        strSel &= ",tb1.H101812 as tb1_H101812"
        strSel &= ",tb1.H101813 as tb1_H101813"
        strSel &= ",tb1.H101814 as tb1_H101814"
        strSel &= ",tb1.H101815 as tb1_H101815"
        ' The H116 block comes after block 8 and before block 0, and like every other block it has
        ' fifteen members, 01 to 15.
        strSel &= ",tb1.H116101 as tb1_H116101"
        strSel &= ",tb1.H116102 as tb1_H116102"
        strSel &= ",tb1.H116103 as tb1_H116103"
        strSel &= ",tb1.H116104 as tb1_H116104"
        strSel &= ",tb1.H116105 as tb1_H116105"
        strSel &= ",tb1.H116106 as tb1_H116106"
        strSel &= ",tb1.H116107 as tb1_H116107"
        strSel &= ",tb1.H116108 as tb1_H116108"
        strSel &= ",tb1.H116109 as tb1_H116109"
        strSel &= ",tb1.H116110 as tb1_H116110"
        strSel &= ",tb1.H116111 as tb1_H116111"
        strSel &= ",tb1.H116112 as tb1_H116112"
        strSel &= ",tb1.H116113 as tb1_H116113"
        strSel &= ",tb1.H116114 as tb1_H116114"
        strSel &= ",tb1.H116115 as tb1_H116115"
        ' Block 0 (H101001 to H101015) is listed after the H116 block rather than first, so
        ' anything reading columns by position finds it here.
        strSel &= ",tb1.H101001 as tb1_H101001"
        strSel &= ",tb1.H101002 as tb1_H101002"
        strSel &= ",tb1.H101003 as tb1_H101003"
        strSel &= ",tb1.H101004 as tb1_H101004"
        strSel &= ",tb1.H101005 as tb1_H101005"
        strSel &= ",tb1.H101006 as tb1_H101006"
        strSel &= ",tb1.H101007 as tb1_H101007"
        strSel &= ",tb1.H101008 as tb1_H101008"
        strSel &= ",tb1.H101009 as tb1_H101009"
        strSel &= ",tb1.H101010 as tb1_H101010"
        strSel &= ",tb1.H101011 as tb1_H101011"
        strSel &= ",tb1.H101012 as tb1_H101012"
        strSel &= ",tb1.H101013 as tb1_H101013"
        strSel &= ",tb1.H101014 as tb1_H101014"
        strSel &= ",tb1.H101015 as tb1_H101015"
        ' Block 9 closes tb1's section: eleven blocks times fifteen gives 165 value columns, plus
        ' the three key columns makes 168 columns from tb1.
        strSel &= ",tb1.H101901 as tb1_H101901"
        strSel &= ",tb1.H101902 as tb1_H101902"
        strSel &= ",tb1.H101903 as tb1_H101903"
        strSel &= ",tb1.H101904 as tb1_H101904"
        strSel &= ",tb1.H101905 as tb1_H101905"
        strSel &= ",tb1.H101906 as tb1_H101906"
        strSel &= ",tb1.H101907 as tb1_H101907"
        strSel &= ",tb1.H101908 as tb1_H101908"
        strSel &= ",tb1.H101909 as tb1_H101909"
        strSel &= ",tb1.H101910 as tb1_H101910"
        strSel &= ",tb1.H101911 as tb1_H101911"
        strSel &= ",tb1.H101912 as tb1_H101912"
        strSel &= ",tb1.H101913 as tb1_H101913"
        strSel &= ",tb1.H101914 as tb1_H101914"
        strSel &= ",tb1.H101915 as tb1_H101915"
        ' tb2 mirrors tb1's layout digit for digit, with H2 in place of H1. It has the same eleven
        ' blocks in the same order, 165 columns, each aliased with tb2_.
        strSel &= ",tb2.H201101 as tb2_H201101"
        strSel &= ",tb2.H201102 as tb2_H201102"
        strSel &= ",tb2.H201103 as tb2_H201103"
        strSel &= ",tb2.H201104 as tb2_H201104"
        strSel &= ",tb2.H201105 as tb2_H201105"
        strSel &= ",tb2.H201106 as tb2_H201106"
        strSel &= ",tb2.H201107 as tb2_H201107"
        strSel &= ",tb2.H201108 as tb2_H201108"
        strSel &= ",tb2.H201109 as tb2_H201109"
        strSel &= ",tb2.H201110 as tb2_H201110"
        strSel &= ",tb2.H201111 as tb2_H201111"
        strSel &= ",tb2.H201112 as tb2_H201112"
        strSel &= ",tb2.H201113 as tb2_H201113"
        strSel &= ",tb2.H201114 as tb2_H201114"
        strSel &= ",tb2.H201115 as tb2_H201115"
        strSel &= ",tb2.H201201 as tb2_H201201"
        strSel &= ",tb2.H201202 as tb2_H201202"
        strSel &= ",tb2.H201203 as tb2_H201203"
        strSel &= ",tb2.H201204 as tb2_H201204"
        strSel &= ",tb2.H201205 as tb2_H201205"
        strSel &= ",tb2.H201206 as tb2_H201206"
        strSel &= ",tb2.H201207 as tb2_H201207"
        strSel &= ",tb2.H201208 as tb2_H201208"
        strSel &= ",tb2.H201209 as tb2_H201209"
        strSel &= ",tb2.H201210 as tb2_H201210"
        strSel &= ",tb2.H201211 as tb2_H201211"
        strSel &= ",tb2.H201212 as tb2_H201212"
        strSel &= ",tb2.H201213 as tb2_H201213"
        strSel &= ",tb2.H201214 as tb2_H201214"
        strSel &= ",tb2.H201215 as tb2_H201215"
        strSel &= ",tb2.H201301 as tb2_H201301"
        strSel &= ",tb2.H201302 as tb2_H201302"
        strSel &= ",tb2.H201303 as tb2_H201303"
        strSel &= ",tb2.H201304 as tb2_H201304"
        strSel &= ",tb2.H201305 as tb2_H201305"
        strSel &= ",tb2.H201306 as tb2_H201306"
        strSel &= ",tb2.H201307 as tb2_H201307"
        strSel &= ",tb2.H201308 as tb2_H201308"
        strSel &= ",tb2.H201309 as tb2_H201309"
        strSel &= ",tb2.H201310 as tb2_H201310"
        strSel &= ",tb2.H201311 as tb2_H201311"
        strSel &= ",tb2.H201312 as tb2_H201312"
        strSel &= ",tb2.H201313 as tb2_H201313"
        strSel &= ",tb2.H201314 as tb2_H201314"
        strSel &= ",tb2.H201315 as tb2_H201315"
        strSel &= ",tb2.H201401 as tb2_H201401"
        strSel &= ",tb2.H201402 as tb2_H201402"
        strSel &= ",tb2.H201403 as tb2_H201403"
        strSel &= ",tb2.H201404 as tb2_H201404"
        strSel &= ",tb2.H201405 as tb2_H201405"
        strSel &= ",tb2.H201406 as tb2_H201406"
        strSel &= ",tb2.H201407 as tb2_H201407"
        strSel &= ",tb2.H201408 as tb2_H201408"
        strSel &= ",tb2.H201409 as tb2_H201409"
        strSel &= ",tb2.H201410 as tb2_H201410"
        strSel &= ",tb2.H201411 as tb2_H201411"
        strSel &= ",tb2.H201412 as tb2_H201412"
        strSel &= ",tb2.H201413 as tb2_H201413"
        strSel &= ",tb2.H201414 as tb2_H201414"
        strSel &= ",tb2.H201415 as tb2_H201415"
        strSel &= ",tb2.H201501 as tb2_H201501"
        strSel &= ",tb2.H201502 as tb2_H201502"
        strSel &= ",tb2.H201503 as tb2_H201503"
        strSel &= ",tb2.H201504 as tb2_H201504"
        strSel &= ",tb2.H201505 as tb2_H201505"
        strSel &= ",tb2.H201506 as tb2_H201506"
        strSel &= ",tb2.H201507 as tb2_H201507"
        strSel &= ",tb2.H201508 as tb2_H201508"
        strSel &= ",tb2.H201509 as tb2_H201509"
        strSel &= ",tb2.H201510 as tb2_H201510"
        strSel &= ",tb2.H201511 as tb2_H201511"
        strSel &= ",tb2.H201512 as tb2_H201512"
        strSel &= ",tb2.H201513 as tb2_H201513"
        strSel &= ",tb2.H201514 as tb2_H201514"
        strSel &= ",tb2.H201515 as tb2_H201515"
        strSel &= ",tb2.H201601 as tb2_H201601"
        strSel &= ",tb2.H201602 as tb2_H201602"
        strSel &= ",tb2.H201603 as tb2_H201603"
        strSel &= ",tb2.H201604 as tb2_H201604"
        strSel &= ",tb2.H201605 as tb2_H201605"
        strSel &= ",tb2.H201606 as tb2_H201606"
        strSel &= ",tb2.H201607 as tb2_H201607"
        strSel &= ",tb2.H201608 as tb2_H201608"
        strSel &= ",tb2.H201609 as tb2_H201609"
        strSel &= ",tb2.H201610 as tb2_H201610"
        strSel &= ",tb2.H201611 as tb2_H201611"
        strSel &= ",tb2.H201612 as tb2_H201612"
        strSel &= ",tb2.H201613 as tb2_H201613"
        strSel &= ",tb2.H201614 as tb2_H201614"
        strSel &= ",tb2.H201615 as tb2_H201615"
        strSel &= ",tb2.H201701 as tb2_H201701"
        strSel &= ",tb2.H201702 as tb2_H201702"
        strSel &= ",tb2.H201703 as tb2_H201703"
        strSel &= ",tb2.H201704 as tb2_H201704"
        strSel &= ",tb2.H201705 as tb2_H201705"
        strSel &= ",tb2.H201706 as tb2_H201706"
        strSel &= ",tb2.H201707 as tb2_H201707"
        strSel &= ",tb2.H201708 as tb2_H201708"
        strSel &= ",tb2.H201709 as tb2_H201709"
        strSel &= ",tb2.H201710 as tb2_H201710"
        strSel &= ",tb2.H201711 as tb2_H201711"
        strSel &= ",tb2.H201712 as tb2_H201712"
        strSel &= ",tb2.H201713 as tb2_H201713"
        strSel &= ",tb2.H201714 as tb2_H201714"
        strSel &= ",tb2.H201715 as tb2_H201715"
        strSel &= ",tb2.H201801 as tb2_H201801"
        strSel &= ",tb2.H201802 as tb2_H201802"
        strSel &= ",tb2.H201803 as tb2_H201803"
        strSel &= ",tb2.H201804 as tb2_H201804"
        strSel &= ",tb2.H201805 as tb2_H201805"
        strSel &= ",tb2.H201806 as tb2_H201806"
        strSel &= ",tb2.H201807 as tb2_H201807"
        strSel &= ",tb2.H201808 as tb2_H201808"
        strSel &= ",tb2.H201809 as tb2_H201809"
        strSel &= ",tb2.H201810 as tb2_H201810"
        strSel &= ",tb2.H201811 as tb2_H201811"
        strSel &= ",tb2.H201812 as tb2_H201812"
        strSel &= ",tb2.H201813 as tb2_H201813"
        strSel &= ",tb2.H201814 as tb2_H201814"
        strSel &= ",tb2.H201815 as tb2_H201815"
        ' tb2's H216 block sits in the same position as tb1's H116 block, so column offsets inside
        ' the tb1 and tb2 sections line up one for one.
        strSel &= ",tb2.H216101 as tb2_H216101"
        strSel &= ",tb2.H216102 as tb2_H216102"
        strSel &= ",tb2.H216103 as tb2_H216103"
        strSel &= ",tb2.H216104 as tb2_H216104"
        strSel &= ",tb2.H216105 as tb2_H216105"
        strSel &= ",tb2.H216106 as tb2_H216106"
        strSel &= ",tb2.H216107 as tb2_H216107"
        strSel &= ",tb2.H216108 as tb2_H216108"
        strSel &= ",tb2.H216109 as tb2_H216109"
        strSel &= ",tb2.H216110 as tb2_H216110"
        strSel &= ",tb2.H216111 as tb2_H216111"
        strSel &= ",tb2.H216112 as tb2_H216112"
        strSel &= ",tb2.H216113 as tb2_H216113"
        strSel &= ",tb2.H216114 as tb2_H216114"
        strSel &= ",tb2.H216115 as tb2_H216115"
        ' As in tb1, block 0 follows the H216 block and block 9 follows block 0.
        strSel &= ",tb2.H201001 as tb2_H201001"
        strSel &= ",tb2.H201002 as tb2_H201002"
        strSel &= ",tb2.H201003 as tb2_H201003"
        strSel &= ",tb2.H201004 as tb2_H201004"
        strSel &= ",tb2.H201005 as tb2_H201005"
        strSel &= ",tb2.H201006 as tb2_H201006"
        strSel &= ",tb2.H201007 as tb2_H201007"
        strSel &= ",tb2.H201008 as tb2_H201008"
        strSel &= ",tb2.H201009 as tb2_H201009"
        strSel &= ",tb2.H201010 as tb2_H201010"
        strSel &= ",tb2.H201011 as tb2_H201011"
        strSel &= ",tb2.H201012 as tb2_H201012"
        strSel &= ",tb2.H201013 as tb2_H201013"
        strSel &= ",tb2.H201014 as tb2_H201014"
        strSel &= ",tb2.H201015 as tb2_H201015"
        strSel &= ",tb2.H201901 as tb2_H201901"
        strSel &= ",tb2.H201902 as tb2_H201902"
        strSel &= ",tb2.H201903 as tb2_H201903"
        strSel &= ",tb2.H201904 as tb2_H201904"
        strSel &= ",tb2.H201905 as tb2_H201905"
        strSel &= ",tb2.H201906 as tb2_H201906"
        strSel &= ",tb2.H201907 as tb2_H201907"
        strSel &= ",tb2.H201908 as tb2_H201908"
        strSel &= ",tb2.H201909 as tb2_H201909"
        strSel &= ",tb2.H201910 as tb2_H201910"
        strSel &= ",tb2.H201911 as tb2_H201911"
        strSel &= ",tb2.H201912 as tb2_H201912"
        strSel &= ",tb2.H201913 as tb2_H201913"
        strSel &= ",tb2.H201914 as tb2_H201914"
        strSel &= ",tb2.H201915 as tb2_H201915"
        ' tb3 has nine fifteen-column blocks (1 to 5, 7, 8, 0 and 9), 135 columns in all, each
        ' aliased with tb3_. There is no 6 block and no H316 block here, unlike tb1 and tb2.
        strSel &= ",tb3.H301101 as tb3_H301101"
        strSel &= ",tb3.H301102 as tb3_H301102"
        strSel &= ",tb3.H301103 as tb3_H301103"
        strSel &= ",tb3.H301104 as tb3_H301104"
        strSel &= ",tb3.H301105 as tb3_H301105"
        strSel &= ",tb3.H301106 as tb3_H301106"
        strSel &= ",tb3.H301107 as tb3_H301107"
        strSel &= ",tb3.H301108 as tb3_H301108"
        strSel &= ",tb3.H301109 as tb3_H301109"
        strSel &= ",tb3.H301110 as tb3_H301110"
        strSel &= ",tb3.H301111 as tb3_H301111"
        strSel &= ",tb3.H301112 as tb3_H301112"
        strSel &= ",tb3.H301113 as tb3_H301113"
        strSel &= ",tb3.H301114 as tb3_H301114"
        strSel &= ",tb3.H301115 as tb3_H301115"
        strSel &= ",tb3.H301201 as tb3_H301201"
        strSel &= ",tb3.H301202 as tb3_H301202"
        strSel &= ",tb3.H301203 as tb3_H301203"
        strSel &= ",tb3.H301204 as tb3_H301204"
        strSel &= ",tb3.H301205 as tb3_H301205"
        strSel &= ",tb3.H301206 as tb3_H301206"
        strSel &= ",tb3.H301207 as tb3_H301207"
        strSel &= ",tb3.H301208 as tb3_H301208"
        strSel &= ",tb3.H301209 as tb3_H301209"
        strSel &= ",tb3.H301210 as tb3_H301210"
        strSel &= ",tb3.H301211 as tb3_H301211"
        strSel &= ",tb3.H301212 as tb3_H301212"
        strSel &= ",tb3.H301213 as tb3_H301213"
        strSel &= ",tb3.H301214 as tb3_H301214"
        strSel &= ",tb3.H301215 as tb3_H301215"
        strSel &= ",tb3.H301301 as tb3_H301301"
        strSel &= ",tb3.H301302 as tb3_H301302"
        strSel &= ",tb3.H301303 as tb3_H301303"
        strSel &= ",tb3.H301304 as tb3_H301304"
        strSel &= ",tb3.H301305 as tb3_H301305"
        strSel &= ",tb3.H301306 as tb3_H301306"
        strSel &= ",tb3.H301307 as tb3_H301307"
        strSel &= ",tb3.H301308 as tb3_H301308"
        strSel &= ",tb3.H301309 as tb3_H301309"
        strSel &= ",tb3.H301310 as tb3_H301310"
        strSel &= ",tb3.H301311 as tb3_H301311"
        strSel &= ",tb3.H301312 as tb3_H301312"
        strSel &= ",tb3.H301313 as tb3_H301313"
        strSel &= ",tb3.H301314 as tb3_H301314"
        strSel &= ",tb3.H301315 as tb3_H301315"
        strSel &= ",tb3.H301401 as tb3_H301401"
        strSel &= ",tb3.H301402 as tb3_H301402"
        strSel &= ",tb3.H301403 as tb3_H301403"
        strSel &= ",tb3.H301404 as tb3_H301404"
        strSel &= ",tb3.H301405 as tb3_H301405"
        strSel &= ",tb3.H301406 as tb3_H301406"
        strSel &= ",tb3.H301407 as tb3_H301407"
        strSel &= ",tb3.H301408 as tb3_H301408"
        strSel &= ",tb3.H301409 as tb3_H301409"
        strSel &= ",tb3.H301410 as tb3_H301410"
        strSel &= ",tb3.H301411 as tb3_H301411"
        strSel &= ",tb3.H301412 as tb3_H301412"
        strSel &= ",tb3.H301413 as tb3_H301413"
        strSel &= ",tb3.H301414 as tb3_H301414"
        strSel &= ",tb3.H301415 as tb3_H301415"
        strSel &= ",tb3.H301501 as tb3_H301501"
        strSel &= ",tb3.H301502 as tb3_H301502"
        strSel &= ",tb3.H301503 as tb3_H301503"
        strSel &= ",tb3.H301504 as tb3_H301504"
        strSel &= ",tb3.H301505 as tb3_H301505"
        strSel &= ",tb3.H301506 as tb3_H301506"
        strSel &= ",tb3.H301507 as tb3_H301507"
        strSel &= ",tb3.H301508 as tb3_H301508"
        strSel &= ",tb3.H301509 as tb3_H301509"
        strSel &= ",tb3.H301510 as tb3_H301510"
        strSel &= ",tb3.H301511 as tb3_H301511"
        strSel &= ",tb3.H301512 as tb3_H301512"
        strSel &= ",tb3.H301513 as tb3_H301513"
        strSel &= ",tb3.H301514 as tb3_H301514"
        strSel &= ",tb3.H301515 as tb3_H301515"
        ' Block 7 follows block 5 directly in tb3's list, in keeping with tb3's nine-block set.
        strSel &= ",tb3.H301701 as tb3_H301701"
        strSel &= ",tb3.H301702 as tb3_H301702"
        strSel &= ",tb3.H301703 as tb3_H301703"
        strSel &= ",tb3.H301704 as tb3_H301704"
        strSel &= ",tb3.H301705 as tb3_H301705"
        strSel &= ",tb3.H301706 as tb3_H301706"
        strSel &= ",tb3.H301707 as tb3_H301707"
        strSel &= ",tb3.H301708 as tb3_H301708"
        strSel &= ",tb3.H301709 as tb3_H301709"
        strSel &= ",tb3.H301710 as tb3_H301710"
        strSel &= ",tb3.H301711 as tb3_H301711"
        strSel &= ",tb3.H301712 as tb3_H301712"
        strSel &= ",tb3.H301713 as tb3_H301713"
        strSel &= ",tb3.H301714 as tb3_H301714"
        strSel &= ",tb3.H301715 as tb3_H301715"
        strSel &= ",tb3.H301801 as tb3_H301801"
        strSel &= ",tb3.H301802 as tb3_H301802"
        strSel &= ",tb3.H301803 as tb3_H301803"
        strSel &= ",tb3.H301804 as tb3_H301804"
        strSel &= ",tb3.H301805 as tb3_H301805"
        strSel &= ",tb3.H301806 as tb3_H301806"
        strSel &= ",tb3.H301807 as tb3_H301807"
        strSel &= ",tb3.H301808 as tb3_H301808"
        strSel &= ",tb3.H301809 as tb3_H301809"
        strSel &= ",tb3.H301810 as tb3_H301810"
        strSel &= ",tb3.H301811 as tb3_H301811"
        strSel &= ",tb3.H301812 as tb3_H301812"
        strSel &= ",tb3.H301813 as tb3_H301813"
        strSel &= ",tb3.H301814 as tb3_H301814"
        strSel &= ",tb3.H301815 as tb3_H301815"
        ' Block 0 follows block 8 here because tb3 has no H316 block to sit between them.
        strSel &= ",tb3.H301001 as tb3_H301001"
        strSel &= ",tb3.H301002 as tb3_H301002"
        strSel &= ",tb3.H301003 as tb3_H301003"
        strSel &= ",tb3.H301004 as tb3_H301004"
        strSel &= ",tb3.H301005 as tb3_H301005"
        strSel &= ",tb3.H301006 as tb3_H301006"
        strSel &= ",tb3.H301007 as tb3_H301007"
        strSel &= ",tb3.H301008 as tb3_H301008"
        strSel &= ",tb3.H301009 as tb3_H301009"
        strSel &= ",tb3.H301010 as tb3_H301010"
        strSel &= ",tb3.H301011 as tb3_H301011"
        strSel &= ",tb3.H301012 as tb3_H301012"
        strSel &= ",tb3.H301013 as tb3_H301013"
        strSel &= ",tb3.H301014 as tb3_H301014"
        strSel &= ",tb3.H301015 as tb3_H301015"
        strSel &= ",tb3.H301901 as tb3_H301901"
        strSel &= ",tb3.H301902 as tb3_H301902"
        strSel &= ",tb3.H301903 as tb3_H301903"
        strSel &= ",tb3.H301904 as tb3_H301904"
        strSel &= ",tb3.H301905 as tb3_H301905"
        strSel &= ",tb3.H301906 as tb3_H301906"
        strSel &= ",tb3.H301907 as tb3_H301907"
        strSel &= ",tb3.H301908 as tb3_H301908"
        strSel &= ",tb3.H301909 as tb3_H301909"
        strSel &= ",tb3.H301910 as tb3_H301910"
        strSel &= ",tb3.H301911 as tb3_H301911"
        strSel &= ",tb3.H301912 as tb3_H301912"
        strSel &= ",tb3.H301913 as tb3_H301913"
        strSel &= ",tb3.H301914 as tb3_H301914"
        strSel &= ",tb3.H301915 as tb3_H301915"
        ' tb4 uses tb3's nine-block layout with H4 in place of H3, giving another 135 tb4_
        ' columns. The four tables together supply 165 + 165 + 135 + 135 = 600 value columns.
        strSel &= ",tb4.H401101 as tb4_H401101"
        strSel &= ",tb4.H401102 as tb4_H401102"
        strSel &= ",tb4.H401103 as tb4_H401103"
        strSel &= ",tb4.H401104 as tb4_H401104"
        strSel &= ",tb4.H401105 as tb4_H401105"
        strSel &= ",tb4.H401106 as tb4_H401106"
        strSel &= ",tb4.H401107 as tb4_H401107"
        strSel &= ",tb4.H401108 as tb4_H401108"
        strSel &= ",tb4.H401109 as tb4_H401109"
        strSel &= ",tb4.H401110 as tb4_H401110"
        strSel &= ",tb4.H401111 as tb4_H401111"
        strSel &= ",tb4.H401112 as tb4_H401112"
        strSel &= ",tb4.H401113 as tb4_H401113"
        strSel &= ",tb4.H401114 as tb4_H401114"
        strSel &= ",tb4.H401115 as tb4_H401115"
        strSel &= ",tb4.H401201 as tb4_H401201"
        strSel &= ",tb4.H401202 as tb4_H401202"
        strSel &= ",tb4.H401203 as tb4_H401203"
        strSel &= ",tb4.H401204 as tb4_H401204"
        strSel &= ",tb4.H401205 as tb4_H401205"
        strSel &= ",tb4.H401206 as tb4_H401206"
        strSel &= ",tb4.H401207 as tb4_H401207"
        strSel &= ",tb4.H401208 as tb4_H401208"
        strSel &= ",tb4.H401209 as tb4_H401209"
        strSel &= ",tb4.H401210 as tb4_H401210"
        strSel &= ",tb4.H401211 as tb4_H401211"
        strSel &= ",tb4.H401212 as tb4_H401212"
        strSel &= ",tb4.H401213 as tb4_H401213"
        strSel &= ",tb4.H401214 as tb4_H401214"
        strSel &= ",tb4.H401215 as tb4_H401215"
        strSel &= ",tb4.H401301 as tb4_H401301"
        strSel &= ",tb4.H401302 as tb4_H401302"
        strSel &= ",tb4.H401303 as tb4_H401303"
        strSel &= ",tb4.H401304 as tb4_H401304"
        strSel &= ",tb4.H401305 as tb4_H401305"
        strSel &= ",tb4.H401306 as tb4_H401306"
        strSel &= ",tb4.H401307 as tb4_H401307"
        strSel &= ",tb4.H401308 as tb4_H401308"
        strSel &= ",tb4.H401309 as tb4_H401309"
        strSel &= ",tb4.H401310 as tb4_H401310"
        strSel &= ",tb4.H401311 as tb4_H401311"
        strSel &= ",tb4.H401312 as tb4_H401312"
        strSel &= ",tb4.H401313 as tb4_H401313"
        strSel &= ",tb4.H401314 as tb4_H401314"
        strSel &= ",tb4.H401315 as tb4_H401315"
        strSel &= ",tb4.H401401 as tb4_H401401"
        strSel &= ",tb4.H401402 as tb4_H401402"
        strSel &= ",tb4.H401403 as tb4_H401403"
        strSel &= ",tb4.H401404 as tb4_H401404"
        strSel &= ",tb4.H401405 as tb4_H401405"
        strSel &= ",tb4.H401406 as tb4_H401406"
        strSel &= ",tb4.H401407 as tb4_H401407"
        strSel &= ",tb4.H401408 as tb4_H401408"
        strSel &= ",tb4.H401409 as tb4_H401409"
        strSel &= ",tb4.H401410 as tb4_H401410"
        strSel &= ",tb4.H401411 as tb4_H401411"
        strSel &= ",tb4.H401412 as tb4_H401412"
        strSel &= ",tb4.H401413 as tb4_H401413"
        strSel &= ",tb4.H401414 as tb4_H401414"
        strSel &= ",tb4.H401415 as tb4_H401415"
        strSel &= ",tb4.H401501 as tb4_H401501"
        strSel &= ",tb4.H401502 as tb4_H401502"
        strSel &= ",tb4.H401503 as tb4_H401503"
        strSel &= ",tb4.H401504 as tb4_H401504"
        strSel &= ",tb4.H401505 as tb4_H401505"
        strSel &= ",tb4.H401506 as tb4_H401506"
        strSel &= ",tb4.H401507 as tb4_H401507"
        strSel &= ",tb4.H401508 as tb4_H401508"
        strSel &= ",tb4.H401509 as tb4_H401509"
        strSel &= ",tb4.H401510 as tb4_H401510"
        strSel &= ",tb4.H401511 as tb4_H401511"
        strSel &= ",tb4.H401512 as tb4_H401512"
        strSel &= ",tb4.H401513 as tb4_H401513"
        strSel &= ",tb4.H401514 as tb4_H401514"
        strSel &= ",tb4.H401515 as tb4_H401515"
        strSel &= ",tb4.H401701 as tb4_H401701"
        strSel &= ",tb4.H401702 as tb4_H401702"
        strSel &= ",tb4.H401703 as tb4_H401703"
        strSel &= ",tb4.H401704 as tb4_H401704"
        strSel &= ",tb4.H401705 as tb4_H401705"
        strSel &= ",tb4.H401706 as tb4_H401706"
        strSel &= ",tb4.H401707 as tb4_H401707"
        strSel &= ",tb4.H401708 as tb4_H401708"
        strSel &= ",tb4.H401709 as tb4_H401709"
        strSel &= ",tb4.H401710 as tb4_H401710"
        strSel &= ",tb4.H401711 as tb4_H401711"
        strSel &= ",tb4.H401712 as tb4_H401712"
        strSel &= ",tb4.H401713 as tb4_H401713"
        strSel &= ",tb4.H401714 as tb4_H401714"
        strSel &= ",tb4.H401715 as tb4_H401715"
        strSel &= ",tb4.H401801 as tb4_H401801"
        strSel &= ",tb4.H401802 as tb4_H401802"
        strSel &= ",tb4.H401803 as tb4_H401803"
        strSel &= ",tb4.H401804 as tb4_H401804"
        strSel &= ",tb4.H401805 as tb4_H401805"
        strSel &= ",tb4.H401806 as tb4_H401806"
        strSel &= ",tb4.H401807 as tb4_H401807"
        strSel &= ",tb4.H401808 as tb4_H401808"
        strSel &= ",tb4.H401809 as tb4_H401809"
        strSel &= ",tb4.H401810 as tb4_H401810"
        strSel &= ",tb4.H401811 as tb4_H401811"
        strSel &= ",tb4.H401812 as tb4_H401812"
        strSel &= ",tb4.H401813 as tb4_H401813"
        strSel &= ",tb4.H401814 as tb4_H401814"
        strSel &= ",tb4.H401815 as tb4_H401815"
        strSel &= ",tb4.H401001 as tb4_H401001"
        strSel &= ",tb4.H401002 as tb4_H401002"
        strSel &= ",tb4.H401003 as tb4_H401003"
        strSel &= ",tb4.H401004 as tb4_H401004"
        strSel &= ",tb4.H401005 as tb4_H401005"
        strSel &= ",tb4.H401006 as tb4_H401006"
        strSel &= ",tb4.H401007 as tb4_H401007"
        strSel &= ",tb4.H401008 as tb4_H401008"
        strSel &= ",tb4.H401009 as tb4_H401009"
        strSel &= ",tb4.H401010 as tb4_H401010"
        strSel &= ",tb4.H401011 as tb4_H401011"
        strSel &= ",tb4.H401012 as tb4_H401012"
        strSel &= ",tb4.H401013 as tb4_H401013"
        strSel &= ",tb4.H401014 as tb4_H401014"
        strSel &= ",tb4.H401015 as tb4_H401015"
        strSel &= ",tb4.H401901 as tb4_H401901"
        strSel &= ",tb4.H401902 as tb4_H401902"
        strSel &= ",tb4.H401903 as tb4_H401903"
        strSel &= ",tb4.H401904 as tb4_H401904"
        strSel &= ",tb4.H401905 as tb4_H401905"
        strSel &= ",tb4.H401906 as tb4_H401906"
        strSel &= ",tb4.H401907 as tb4_H401907"
        strSel &= ",tb4.H401908 as tb4_H401908"
        strSel &= ",tb4.H401909 as tb4_H401909"
        strSel &= ",tb4.H401910 as tb4_H401910"
        strSel &= ",tb4.H401911 as tb4_H401911"
        strSel &= ",tb4.H401912 as tb4_H401912"
        strSel &= ",tb4.H401913 as tb4_H401913"
        strSel &= ",tb4.H401914 as tb4_H401914"
        ' This is the last column from the inner-joined tables; every item after it comes from
        ' subqueries, literals or the left-joined tables.
        strSel &= ",tb4.H401915 as tb4_H401915"
        ' Each of these columns is a correlated scalar subquery against HENY09F12, matched on
        ' tb1's NENDO, TCD and HCD. When no HENY09F12 row matches, the column is NULL and the main
        ' row is still returned. When more than one matches, the database rejects the whole
        ' statement, so the three keys must identify at most one HENY09F12 row.
        strSel &= ",(select H1501 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H1501"
        strSel &= ",(select H1502 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H1502"
        strSel &= ",(select H1503 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H1503"
        ' H1311 is placed between H1503 and H1504, and the H1 group has no H1507. The order of
        ' these appends, not the numeric order, decides column positions.
        strSel &= ",(select H1311 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H1311"
        strSel &= ",(select H1504 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H1504"
        strSel &= ",(select H1505 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H1505"
        strSel &= ",(select H1506 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H1506"
        ' H1508 follows H1506 directly; the H1 group ends with H1509, nine columns in all, each
        ' named without a table prefix.
        strSel &= ",(select H1508 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H1508"
        strSel &= ",(select H1509 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H1509"

        ' The H2 group repeats the H1 pattern exactly: 2501 to 2503, then H2311, then 2504 to
        ' 2506, then 2508 and 2509, nine columns aliased by their plain names.
        strSel &= ",(select H2501 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H2501"
        strSel &= ",(select H2502 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H2502"
        strSel &= ",(select H2503 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H2503"
        strSel &= ",(select H2311 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H2311"
        strSel &= ",(select H2504 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H2504"
        strSel &= ",(select H2505 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H2505"
        strSel &= ",(select H2506 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H2506"
        strSel &= ",(select H2508 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H2508"
        strSel &= ",(select H2509 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H2509"

        ' The H3 group has seven columns (3501 to 3505, 3508 and 3509) and, unlike the H1 and H2
        ' groups, no H3311 or H3506 entry.
        strSel &= ",(select H3501 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H3501"
        strSel &= ",(select H3502 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H3502"
        strSel &= ",(select H3503 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H3503"
        strSel &= ",(select H3504 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H3504"
        strSel &= ",(select H3505 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H3505"
        strSel &= ",(select H3508 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H3508"
        strSel &= ",(select H3509 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H3509"

        ' The H4 group has the same seven-column shape as the H3 group, with the same correlation
        ' on tb1's three keys.
        strSel &= ",(select H4501 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H4501"
        strSel &= ",(select H4502 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H4502"
        strSel &= ",(select H4503 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H4503"
        strSel &= ",(select H4504 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H4504"
        strSel &= ",(select H4505 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H4505"
        strSel &= ",(select H4508 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H4508"
        strSel &= ",(select H4509 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H4509"

        ' H0151 is the last HENY09F12 value. With it, 33 scalar subqueries (9 + 9 + 7 + 7 + 1) run
        ' against HENY09F12 for each output row.
        strSel &= ",(select H0151 from HENY09F12 where " _
                        & " NENDO=tb1.NENDO " _
                        & " and  TCD=tb1.TCD " _
                        & " and  HCD=tb1.HCD" _
                    & ") as H0151"

        ' The four era texts are computed once in Visual Basic, not in SQL. cm.GetWareki is given
        ' gﾈﾝﾄﾞ moved by -2, -1, 0 and +1 years, its spaces are removed, and the result is quoted
        ' into the select list as a constant column repeated on every row. The alias suffix
        ' follows the offset: 02 is two years back, 01 is one back, none is the year itself, and 1
        ' is one ahead. For gﾈﾝﾄﾞ 2020/04/01 the inputs are 2018/04/01, 2019/04/01, 2020/04/01 and
        ' 2021/04/01.
        strSel += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSel += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSel += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        ' The += used on these lines concatenates just as &= does, because strSel and every
        ' operand here are strings.
        strSel += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        ' Name columns come from left-joined masters, so a key with no master row still appears,
        ' with NULL names.
        strSel &= ", hm1.TNM as hm1_TNM"
        strSel &= ", hm1.HNM as hm1_HNM"
        strSel &= ", tm1.TNM as tm1_TNM"
        ' The displayed code uses oldhcd when it is positive and hcd otherwise, zero-padded by
        ' to_char with 'FM000' to three digits without a leading sign space. For example, oldhcd 7
        ' gives '007', and oldhcd 0 or NULL with hcd 42 gives '042'. A NULL oldhcd fails the > 0
        ' test and so falls through to hcd.
        strSel &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' The jm1 columns are NULL when no status row with DIV 'H' exists for the key, because
        ' that filter is part of the left join condition.
        strSel &= ", jm1.印刷F as jm1_印刷F"
        ' ﾁｪｯｸ日付 is passed through as stored, while the check time is turned into text in SQL.
        strSel &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The HH24:MI:SS pattern gives 24-hour text such as 14:05:09, so the print side receives a
        ' string rather than a time value.
        strSel &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' gm1, gm2 and gm3 are three lookups into the same GENGO table for three dates: the year
        ' date, gﾈﾝｹﾞﾂ and stuki. Each contributes its GENGO value and the SDATE that starts the
        ' matched range.
        strSel &= ", gm1.GENGO as gm1_GENGO"
        strSel &= ", gm1.SDATE as gm1_SDATE"
        strSel &= ", gm2.GENGO as gm2_GENGO"
        strSel &= ", gm2.SDATE as gm2_SDATE"
        strSel &= ", gm3.GENGO as gm3_GENGO"
        strSel &= ", gm3.SDATE as gm3_SDATE"

        ' stuki holds a month derived from gﾈﾝｹﾞﾂ. It is used twice: as a literal column and as
        ' the lookup date for gm3.
        Dim stuki As Date

        ' VB's And binds tighter than Or, so the test reads (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ from 1 to 299) Or 0 Or
        ' 999. Those numbers step back three months from gﾈﾝｹﾞﾂ, and any other steps back two.
        ' With gﾈﾝｹﾞﾂ 2020/06/01, 150 gives 2020/03/01 and 300 gives 2020/04/01. IIf evaluates
        ' both DateAdd calls before choosing, which does no harm here because neither has side
        ' effects.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Concatenating stuki uses Visual Basic's default Date-to-String conversion, which follows
        ' the current culture. The gm3 join below formats the same date as yyyyMMdd instead.
        strSel += ",'" & stuki & "' as stuki" ' 該月

        ' tb1 is the driving table: the where clause filters only tb1, and every join and subquery
        ' is keyed on tb1's columns.
        strSel &= " from HENYFINP12 as tb1"
        ' These inner joins mean a key is output only if HENYFINP12, HENYFINP22, HENYFINP32 and
        ' HENYFINP42 all hold a row for the same NENDO, TCD and HCD. A key missing from any one of
        ' them is dropped entirely, and duplicate keys in a joined table multiply rows.
        strSel &= " inner join HENYFINP22 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        strSel &= " inner join HENYFINP32 as tb3 on tb1.NENDO =  tb3.NENDO and tb1.TCD =  tb3.TCD and tb1.HCD =  tb3.HCD"
        strSel &= " inner join HENYFINP42 as tb4 on tb1.NENDO =  tb4.NENDO and tb1.TCD =  tb4.TCD and tb1.HCD =  tb4.HCD"

        ' The master join uses TCD and HCD but not NENDO, so the same master row serves every
        ' year.
        strSel &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        ' This master is joined on TCD alone, so for one gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ every row gets the same
        ' tm1_TNM.
        strSel &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Placing DIV='H' in the ON clause keeps rows whose key has no DIV 'H' status record,
        ' leaving the jm1 columns NULL. In the where clause, the same test would remove those rows
        ' instead.
        strSel &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' gm1 normally looks up the GENGO row whose SDATE-to-EDATE range contains gﾈﾝﾄﾞ, with both
        ' sides as yyyyMMdd text. When gﾈﾝﾄﾞ equals 2019/01/01, the lookup date is first moved
        ' five months ahead, to 20190601.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strSel &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' yyyyMMdd strings compare in the same order as the dates they encode, which is why
            ' the bounds are tested as text. GENGO ranges must not overlap at a date, or this left
            ' join emits one output row per matching GENGO row.
            strSel &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 runs the same range lookup for gﾈﾝｹﾞﾂ itself. If no range covers the date, the gm2
        ' columns are NULL and the row is kept.
        strSel &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 uses stuki, the date chosen by the gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ test above, so its result changes
        ' with that test's branch.
        strSel &= " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' The year filter is gﾈﾝﾄﾞ concatenated with the default Date-to-String conversion and
        ' then quoted, so NENDO is compared with that text form.
        strSel &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        ' The TCD filter is appended unquoted, so the value is compared as a number.
        strSel &= "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString

        ' Rows are sorted by the raw HCD, not by the hm1_hcd text. A row displayed with its oldhcd
        ' therefore keeps the position of its current hcd.
        strSel &= " ORDER BY tb1.hcd "
        ' The statement ends with a semicolon and is passed to PrintExec exactly as built.
        strSel &= ";"

        ' Only the PrintExec call sits inside Try; failures while building the text above
        ' propagate without the H081F印 prefix.
        Try
            ' PrintExec receives the report key and the full SQL, and only a return of True turns
            ' the function's result to True.
            If PrintExec("H081F印", strSel) = True Then
                H081F印_Print = True
            End If
        Catch ex As Exception
            ' The new exception keeps the original as InnerException and joins the report key
            ' directly to the original message with no separator, so the message reads H081F印
            ' followed immediately by the original text.
            Throw New Exception("H081F印" & ex.Message, ex)
        Finally
        End Try

    End Function

End Class
