' Assembles one SQL SELECT and passes the text to PrintExec under the name "H082F印". The SELECT
' joins four tables on NENDO, TCD and HCD and adds per-row subquery values, four year labels and
' master-table lookups. The function reads four shared values, gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, which must be set before it is called, since nothing here assigns or checks
' them. All four are written directly into the SQL text as literals, so the statement text changes
' from call to call. It returns True only when PrintExec returns True, and any exception from
' PrintExec is rethrown with the report name prefixed to its message.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WebForms
Imports Microsoft.AspNet.FriendlyUrls

Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.text.xml
Imports System.Web.UI
Imports SELNETIX.StrDB


Imports System.Data.OleDb
Imports System.Web
Partial Public Class ClsPrintH
    Inherits Page

    ''' <summary>
    ''' Takes no arguments because every input comes from the shared g-prefixed values. The Boolean
    ''' result mirrors PrintExec's own result for the built statement.
    ''' </summary>
    Public Function H082F印_Print() As Boolean
        ' Assigning to the function name sets the default result. It stays False unless the
        ' PrintExec check below passes, so a False from PrintExec reports failure without any
        ' further code.
        H082F印_Print = False

        Dim strsql As String = ""

        ' The select list starts with the three key columns from tb1. These are the same values
        ' the joins below use to line up tb2, tb3 and tb4, so they are read only once, from tb1.
        strsql = "select "
        strsql += " tb1.TCD as tb1_TCD"
        strsql += ",tb1.HCD as tb1_HCD"
        strsql += ",tb1.NENDO as tb1_NENDO"
        ' tb1 columns come in blocks of fifteen, numbered 01 to 15 after a block digit: blocks 1
        ' to 8, then block 0, then block 9, for 150 columns. Each is aliased with a tb1_ prefix,
        ' and those aliases are the names the result set carries, so renaming one changes the
        ' field any consumer of the result must look up.
        strsql += ",tb1.H101101 as tb1_H101101"
        strsql += ",tb1.H101102 as tb1_H101102"
        strsql += ",tb1.H101103 as tb1_H101103"
        strsql += ",tb1.H101104 as tb1_H101104"
        strsql += ",tb1.H101105 as tb1_H101105"
        strsql += ",tb1.H101106 as tb1_H101106"
        strsql += ",tb1.H101107 as tb1_H101107"
        strsql += ",tb1.H101108 as tb1_H101108"
        strsql += ",tb1.H101109 as tb1_H101109"
        strsql += ",tb1.H101110 as tb1_H101110"
        strsql += ",tb1.H101111 as tb1_H101111"
        strsql += ",tb1.H101112 as tb1_H101112"
        strsql += ",tb1.H101113 as tb1_H101113"
        strsql += ",tb1.H101114 as tb1_H101114"
        strsql += ",tb1.H101115 as tb1_H101115"
        strsql += ",tb1.H101201 as tb1_H101201"
        strsql += ",tb1.H101202 as tb1_H101202"
        strsql += ",tb1.H101203 as tb1_H101203"
        strsql += ",tb1.H101204 as tb1_H101204"
        strsql += ",tb1.H101205 as tb1_H101205"
        strsql += ",tb1.H101206 as tb1_H101206"
        strsql += ",tb1.H101207 as tb1_H101207"
        strsql += ",tb1.H101208 as tb1_H101208"
        strsql += ",tb1.H101209 as tb1_H101209"
        strsql += ",tb1.H101210 as tb1_H101210"
        strsql += ",tb1.H101211 as tb1_H101211"
        strsql += ",tb1.H101212 as tb1_H101212"
        strsql += ",tb1.H101213 as tb1_H101213"
        strsql += ",tb1.H101214 as tb1_H101214"
        strsql += ",tb1.H101215 as tb1_H101215"
        strsql += ",tb1.H101301 as tb1_H101301"
        strsql += ",tb1.H101302 as tb1_H101302"
        strsql += ",tb1.H101303 as tb1_H101303"
        strsql += ",tb1.H101304 as tb1_H101304"
        strsql += ",tb1.H101305 as tb1_H101305"
        strsql += ",tb1.H101306 as tb1_H101306"
        strsql += ",tb1.H101307 as tb1_H101307"
        strsql += ",tb1.H101308 as tb1_H101308"
        strsql += ",tb1.H101309 as tb1_H101309"
        strsql += ",tb1.H101310 as tb1_H101310"
        strsql += ",tb1.H101311 as tb1_H101311"
        strsql += ",tb1.H101312 as tb1_H101312"
        strsql += ",tb1.H101313 as tb1_H101313"
        strsql += ",tb1.H101314 as tb1_H101314"
        strsql += ",tb1.H101315 as tb1_H101315"
        strsql += ",tb1.H101401 as tb1_H101401"
        strsql += ",tb1.H101402 as tb1_H101402"
        strsql += ",tb1.H101403 as tb1_H101403"
        strsql += ",tb1.H101404 as tb1_H101404"
        strsql += ",tb1.H101405 as tb1_H101405"
        strsql += ",tb1.H101406 as tb1_H101406"
        strsql += ",tb1.H101407 as tb1_H101407"
        strsql += ",tb1.H101408 as tb1_H101408"
        strsql += ",tb1.H101409 as tb1_H101409"
        strsql += ",tb1.H101410 as tb1_H101410"
        strsql += ",tb1.H101411 as tb1_H101411"
        strsql += ",tb1.H101412 as tb1_H101412"
        strsql += ",tb1.H101413 as tb1_H101413"
        strsql += ",tb1.H101414 as tb1_H101414"
        strsql += ",tb1.H101415 as tb1_H101415"
        strsql += ",tb1.H101501 as tb1_H101501"
        strsql += ",tb1.H101502 as tb1_H101502"
        strsql += ",tb1.H101503 as tb1_H101503"
        strsql += ",tb1.H101504 as tb1_H101504"
        strsql += ",tb1.H101505 as tb1_H101505"
        strsql += ",tb1.H101506 as tb1_H101506"
        strsql += ",tb1.H101507 as tb1_H101507"
        strsql += ",tb1.H101508 as tb1_H101508"
        strsql += ",tb1.H101509 as tb1_H101509"
        strsql += ",tb1.H101510 as tb1_H101510"
        strsql += ",tb1.H101511 as tb1_H101511"
        strsql += ",tb1.H101512 as tb1_H101512"
        strsql += ",tb1.H101513 as tb1_H101513"
        strsql += ",tb1.H101514 as tb1_H101514"
        strsql += ",tb1.H101515 as tb1_H101515"
        strsql += ",tb1.H101601 as tb1_H101601"
        strsql += ",tb1.H101602 as tb1_H101602"
        strsql += ",tb1.H101603 as tb1_H101603"
        strsql += ",tb1.H101604 as tb1_H101604"
        strsql += ",tb1.H101605 as tb1_H101605"
        strsql += ",tb1.H101606 as tb1_H101606"
        strsql += ",tb1.H101607 as tb1_H101607"
        strsql += ",tb1.H101608 as tb1_H101608"
        strsql += ",tb1.H101609 as tb1_H101609"
        strsql += ",tb1.H101610 as tb1_H101610"
        strsql += ",tb1.H101611 as tb1_H101611"
        strsql += ",tb1.H101612 as tb1_H101612"
        strsql += ",tb1.H101613 as tb1_H101613"
        strsql += ",tb1.H101614 as tb1_H101614"
        strsql += ",tb1.H101615 as tb1_H101615"
        strsql += ",tb1.H101701 as tb1_H101701"
        strsql += ",tb1.H101702 as tb1_H101702"
        strsql += ",tb1.H101703 as tb1_H101703"
        strsql += ",tb1.H101704 as tb1_H101704"
        strsql += ",tb1.H101705 as tb1_H101705"
        strsql += ",tb1.H101706 as tb1_H101706"
        strsql += ",tb1.H101707 as tb1_H101707"
        strsql += ",tb1.H101708 as tb1_H101708"
        strsql += ",tb1.H101709 as tb1_H101709"
        strsql += ",tb1.H101710 as tb1_H101710"
        strsql += ",tb1.H101711 as tb1_H101711"
        strsql += ",tb1.H101712 as tb1_H101712"
        strsql += ",tb1.H101713 as tb1_H101713"
        strsql += ",tb1.H101714 as tb1_H101714"
        strsql += ",tb1.H101715 as tb1_H101715"
        strsql += ",tb1.H101801 as tb1_H101801"
        strsql += ",tb1.H101802 as tb1_H101802"
        strsql += ",tb1.H101803 as tb1_H101803"
        strsql += ",tb1.H101804 as tb1_H101804"
        strsql += ",tb1.H101805 as tb1_H101805"
        strsql += ",tb1.H101806 as tb1_H101806"
        strsql += ",tb1.H101807 as tb1_H101807"
        strsql += ",tb1.H101808 as tb1_H101808"
        strsql += ",tb1.H101809 as tb1_H101809"
        strsql += ",tb1.H101810 as tb1_H101810"
        strsql += ",tb1.H101811 as tb1_H101811"
        strsql += ",tb1.H101812 as tb1_H101812"
        strsql += ",tb1.H101813 as tb1_H101813"
        strsql += ",tb1.H101814 as tb1_H101814"
        strsql += ",tb1.H101815 as tb1_H101815"
        ' Block 0 is listed after block 8 and before block 9, so the result column order is not
        ' the numeric order of the names. Anything reading columns by position rather than by
        ' alias depends on this order.
        strsql += ",tb1.H101001 as tb1_H101001"
        strsql += ",tb1.H101002 as tb1_H101002"
        strsql += ",tb1.H101003 as tb1_H101003"
        strsql += ",tb1.H101004 as tb1_H101004"
        strsql += ",tb1.H101005 as tb1_H101005"
        strsql += ",tb1.H101006 as tb1_H101006"
        strsql += ",tb1.H101007 as tb1_H101007"
        strsql += ",tb1.H101008 as tb1_H101008"
        strsql += ",tb1.H101009 as tb1_H101009"
        strsql += ",tb1.H101010 as tb1_H101010"
        strsql += ",tb1.H101011 as tb1_H101011"
        strsql += ",tb1.H101012 as tb1_H101012"
        strsql += ",tb1.H101013 as tb1_H101013"
        strsql += ",tb1.H101014 as tb1_H101014"
        strsql += ",tb1.H101015 as tb1_H101015"
        strsql += ",tb1.H101901 as tb1_H101901"
        strsql += ",tb1.H101902 as tb1_H101902"
        strsql += ",tb1.H101903 as tb1_H101903"
        strsql += ",tb1.H101904 as tb1_H101904"
        strsql += ",tb1.H101905 as tb1_H101905"
        strsql += ",tb1.H101906 as tb1_H101906"
        strsql += ",tb1.H101907 as tb1_H101907"
        strsql += ",tb1.H101908 as tb1_H101908"
        strsql += ",tb1.H101909 as tb1_H101909"
        strsql += ",tb1.H101910 as tb1_H101910"
        strsql += ",tb1.H101911 as tb1_H101911"
        strsql += ",tb1.H101912 as tb1_H101912"
        strsql += ",tb1.H101913 as tb1_H101913"
        strsql += ",tb1.H101914 as tb1_H101914"
        strsql += ",tb1.H101915 as tb1_H101915"
        ' tb2 repeats tb1's 150-column layout with H2 names and tb2_ aliases, in the same block
        ' order 1 to 8, 0, 9. The values arrive through an inner join on the same three keys, so a
        ' key absent from HENYFINP22 removes the whole row.
        strsql += ",tb2.H201101 as tb2_H201101"
        strsql += ",tb2.H201102 as tb2_H201102"
        strsql += ",tb2.H201103 as tb2_H201103"
        strsql += ",tb2.H201104 as tb2_H201104"
        strsql += ",tb2.H201105 as tb2_H201105"
        strsql += ",tb2.H201106 as tb2_H201106"
        strsql += ",tb2.H201107 as tb2_H201107"
        strsql += ",tb2.H201108 as tb2_H201108"
        strsql += ",tb2.H201109 as tb2_H201109"
        strsql += ",tb2.H201110 as tb2_H201110"
        strsql += ",tb2.H201111 as tb2_H201111"
        strsql += ",tb2.H201112 as tb2_H201112"
        strsql += ",tb2.H201113 as tb2_H201113"
        strsql += ",tb2.H201114 as tb2_H201114"
        strsql += ",tb2.H201115 as tb2_H201115"
        strsql += ",tb2.H201201 as tb2_H201201"
        strsql += ",tb2.H201202 as tb2_H201202"
        strsql += ",tb2.H201203 as tb2_H201203"
        strsql += ",tb2.H201204 as tb2_H201204"
        strsql += ",tb2.H201205 as tb2_H201205"
        strsql += ",tb2.H201206 as tb2_H201206"
        strsql += ",tb2.H201207 as tb2_H201207"
        strsql += ",tb2.H201208 as tb2_H201208"
        strsql += ",tb2.H201209 as tb2_H201209"
        strsql += ",tb2.H201210 as tb2_H201210"
        strsql += ",tb2.H201211 as tb2_H201211"
        strsql += ",tb2.H201212 as tb2_H201212"
        strsql += ",tb2.H201213 as tb2_H201213"
        strsql += ",tb2.H201214 as tb2_H201214"
        strsql += ",tb2.H201215 as tb2_H201215"
        strsql += ",tb2.H201301 as tb2_H201301"
        strsql += ",tb2.H201302 as tb2_H201302"
        strsql += ",tb2.H201303 as tb2_H201303"
        strsql += ",tb2.H201304 as tb2_H201304"
        strsql += ",tb2.H201305 as tb2_H201305"
        strsql += ",tb2.H201306 as tb2_H201306"
        strsql += ",tb2.H201307 as tb2_H201307"
        strsql += ",tb2.H201308 as tb2_H201308"
        strsql += ",tb2.H201309 as tb2_H201309"
        strsql += ",tb2.H201310 as tb2_H201310"
        strsql += ",tb2.H201311 as tb2_H201311"
        strsql += ",tb2.H201312 as tb2_H201312"
        strsql += ",tb2.H201313 as tb2_H201313"
        strsql += ",tb2.H201314 as tb2_H201314"
        strsql += ",tb2.H201315 as tb2_H201315"
        strsql += ",tb2.H201401 as tb2_H201401"
        strsql += ",tb2.H201402 as tb2_H201402"
        strsql += ",tb2.H201403 as tb2_H201403"
        strsql += ",tb2.H201404 as tb2_H201404"
        strsql += ",tb2.H201405 as tb2_H201405"
        strsql += ",tb2.H201406 as tb2_H201406"
        strsql += ",tb2.H201407 as tb2_H201407"
        strsql += ",tb2.H201408 as tb2_H201408"
        strsql += ",tb2.H201409 as tb2_H201409"
        strsql += ",tb2.H201410 as tb2_H201410"
        strsql += ",tb2.H201411 as tb2_H201411"
        strsql += ",tb2.H201412 as tb2_H201412"
        strsql += ",tb2.H201413 as tb2_H201413"
        strsql += ",tb2.H201414 as tb2_H201414"
        strsql += ",tb2.H201415 as tb2_H201415"
        strsql += ",tb2.H201501 as tb2_H201501"
        strsql += ",tb2.H201502 as tb2_H201502"
        strsql += ",tb2.H201503 as tb2_H201503"
        strsql += ",tb2.H201504 as tb2_H201504"
        strsql += ",tb2.H201505 as tb2_H201505"
        strsql += ",tb2.H201506 as tb2_H201506"
        strsql += ",tb2.H201507 as tb2_H201507"
        strsql += ",tb2.H201508 as tb2_H201508"
        strsql += ",tb2.H201509 as tb2_H201509"
        strsql += ",tb2.H201510 as tb2_H201510"
        strsql += ",tb2.H201511 as tb2_H201511"
        strsql += ",tb2.H201512 as tb2_H201512"
        strsql += ",tb2.H201513 as tb2_H201513"
        strsql += ",tb2.H201514 as tb2_H201514"
        strsql += ",tb2.H201515 as tb2_H201515"
        strsql += ",tb2.H201601 as tb2_H201601"
        strsql += ",tb2.H201602 as tb2_H201602"
        strsql += ",tb2.H201603 as tb2_H201603"
        strsql += ",tb2.H201604 as tb2_H201604"
        strsql += ",tb2.H201605 as tb2_H201605"
        strsql += ",tb2.H201606 as tb2_H201606"
        strsql += ",tb2.H201607 as tb2_H201607"
        strsql += ",tb2.H201608 as tb2_H201608"
        strsql += ",tb2.H201609 as tb2_H201609"
        strsql += ",tb2.H201610 as tb2_H201610"
        strsql += ",tb2.H201611 as tb2_H201611"
        strsql += ",tb2.H201612 as tb2_H201612"
        strsql += ",tb2.H201613 as tb2_H201613"
        strsql += ",tb2.H201614 as tb2_H201614"
        strsql += ",tb2.H201615 as tb2_H201615"
        strsql += ",tb2.H201701 as tb2_H201701"
        strsql += ",tb2.H201702 as tb2_H201702"
        strsql += ",tb2.H201703 as tb2_H201703"
        strsql += ",tb2.H201704 as tb2_H201704"
        strsql += ",tb2.H201705 as tb2_H201705"
        strsql += ",tb2.H201706 as tb2_H201706"
        strsql += ",tb2.H201707 as tb2_H201707"
        strsql += ",tb2.H201708 as tb2_H201708"
        strsql += ",tb2.H201709 as tb2_H201709"
        strsql += ",tb2.H201710 as tb2_H201710"
        strsql += ",tb2.H201711 as tb2_H201711"
        strsql += ",tb2.H201712 as tb2_H201712"
        strsql += ",tb2.H201713 as tb2_H201713"
        strsql += ",tb2.H201714 as tb2_H201714"
        strsql += ",tb2.H201715 as tb2_H201715"
        strsql += ",tb2.H201801 as tb2_H201801"
        strsql += ",tb2.H201802 as tb2_H201802"
        strsql += ",tb2.H201803 as tb2_H201803"
        strsql += ",tb2.H201804 as tb2_H201804"
        strsql += ",tb2.H201805 as tb2_H201805"
        strsql += ",tb2.H201806 as tb2_H201806"
        strsql += ",tb2.H201807 as tb2_H201807"
        strsql += ",tb2.H201808 as tb2_H201808"
        strsql += ",tb2.H201809 as tb2_H201809"
        strsql += ",tb2.H201810 as tb2_H201810"
        strsql += ",tb2.H201811 as tb2_H201811"
        strsql += ",tb2.H201812 as tb2_H201812"
        strsql += ",tb2.H201813 as tb2_H201813"
        strsql += ",tb2.H201814 as tb2_H201814"
        strsql += ",tb2.H201815 as tb2_H201815"
        strsql += ",tb2.H201001 as tb2_H201001"
        strsql += ",tb2.H201002 as tb2_H201002"
        strsql += ",tb2.H201003 as tb2_H201003"
        strsql += ",tb2.H201004 as tb2_H201004"
        strsql += ",tb2.H201005 as tb2_H201005"
        strsql += ",tb2.H201006 as tb2_H201006"
        strsql += ",tb2.H201007 as tb2_H201007"
        strsql += ",tb2.H201008 as tb2_H201008"
        strsql += ",tb2.H201009 as tb2_H201009"
        strsql += ",tb2.H201010 as tb2_H201010"
        strsql += ",tb2.H201011 as tb2_H201011"
        strsql += ",tb2.H201012 as tb2_H201012"
        strsql += ",tb2.H201013 as tb2_H201013"
        strsql += ",tb2.H201014 as tb2_H201014"
        strsql += ",tb2.H201015 as tb2_H201015"
        strsql += ",tb2.H201901 as tb2_H201901"
        strsql += ",tb2.H201902 as tb2_H201902"
        strsql += ",tb2.H201903 as tb2_H201903"
        strsql += ",tb2.H201904 as tb2_H201904"
        strsql += ",tb2.H201905 as tb2_H201905"
        strsql += ",tb2.H201906 as tb2_H201906"
        strsql += ",tb2.H201907 as tb2_H201907"
        strsql += ",tb2.H201908 as tb2_H201908"
        strsql += ",tb2.H201909 as tb2_H201909"
        strsql += ",tb2.H201910 as tb2_H201910"
        strsql += ",tb2.H201911 as tb2_H201911"
        strsql += ",tb2.H201912 as tb2_H201912"
        strsql += ",tb2.H201913 as tb2_H201913"
        strsql += ",tb2.H201914 as tb2_H201914"
        strsql += ",tb2.H201915 as tb2_H201915"
        ' tb3 has nine blocks of fifteen, 135 columns: blocks 1 to 5, then 7, 8, 0 and 9, with no
        ' block 6 in this list.
        strsql += ",tb3.H301101 as tb3_H301101"
        strsql += ",tb3.H301102 as tb3_H301102"
        strsql += ",tb3.H301103 as tb3_H301103"
        strsql += ",tb3.H301104 as tb3_H301104"
        strsql += ",tb3.H301105 as tb3_H301105"
        strsql += ",tb3.H301106 as tb3_H301106"
        strsql += ",tb3.H301107 as tb3_H301107"
        strsql += ",tb3.H301108 as tb3_H301108"
        strsql += ",tb3.H301109 as tb3_H301109"
        strsql += ",tb3.H301110 as tb3_H301110"
        strsql += ",tb3.H301111 as tb3_H301111"
        strsql += ",tb3.H301112 as tb3_H301112"
        strsql += ",tb3.H301113 as tb3_H301113"
        strsql += ",tb3.H301114 as tb3_H301114"
        strsql += ",tb3.H301115 as tb3_H301115"
        strsql += ",tb3.H301201 as tb3_H301201"
        strsql += ",tb3.H301202 as tb3_H301202"
        strsql += ",tb3.H301203 as tb3_H301203"
        strsql += ",tb3.H301204 as tb3_H301204"
        strsql += ",tb3.H301205 as tb3_H301205"
        strsql += ",tb3.H301206 as tb3_H301206"
        strsql += ",tb3.H301207 as tb3_H301207"
        strsql += ",tb3.H301208 as tb3_H301208"
        strsql += ",tb3.H301209 as tb3_H301209"
        strsql += ",tb3.H301210 as tb3_H301210"
        strsql += ",tb3.H301211 as tb3_H301211"
        strsql += ",tb3.H301212 as tb3_H301212"
        strsql += ",tb3.H301213 as tb3_H301213"
        strsql += ",tb3.H301214 as tb3_H301214"
        strsql += ",tb3.H301215 as tb3_H301215"
        strsql += ",tb3.H301301 as tb3_H301301"
        strsql += ",tb3.H301302 as tb3_H301302"
        strsql += ",tb3.H301303 as tb3_H301303"
        strsql += ",tb3.H301304 as tb3_H301304"
        strsql += ",tb3.H301305 as tb3_H301305"
        strsql += ",tb3.H301306 as tb3_H301306"
        strsql += ",tb3.H301307 as tb3_H301307"
        strsql += ",tb3.H301308 as tb3_H301308"
        strsql += ",tb3.H301309 as tb3_H301309"
        strsql += ",tb3.H301310 as tb3_H301310"
        strsql += ",tb3.H301311 as tb3_H301311"
        strsql += ",tb3.H301312 as tb3_H301312"
        strsql += ",tb3.H301313 as tb3_H301313"
        strsql += ",tb3.H301314 as tb3_H301314"
        strsql += ",tb3.H301315 as tb3_H301315"
        strsql += ",tb3.H301401 as tb3_H301401"
        strsql += ",tb3.H301402 as tb3_H301402"
        strsql += ",tb3.H301403 as tb3_H301403"
        strsql += ",tb3.H301404 as tb3_H301404"
        strsql += ",tb3.H301405 as tb3_H301405"
        strsql += ",tb3.H301406 as tb3_H301406"
        strsql += ",tb3.H301407 as tb3_H301407"
        strsql += ",tb3.H301408 as tb3_H301408"
        strsql += ",tb3.H301409 as tb3_H301409"
        strsql += ",tb3.H301410 as tb3_H301410"
        strsql += ",tb3.H301411 as tb3_H301411"
        strsql += ",tb3.H301412 as tb3_H301412"
        strsql += ",tb3.H301413 as tb3_H301413"
        strsql += ",tb3.H301414 as tb3_H301414"
        strsql += ",tb3.H301415 as tb3_H301415"
        strsql += ",tb3.H301501 as tb3_H301501"
        strsql += ",tb3.H301502 as tb3_H301502"
        strsql += ",tb3.H301503 as tb3_H301503"
        strsql += ",tb3.H301504 as tb3_H301504"
        strsql += ",tb3.H301505 as tb3_H301505"
        strsql += ",tb3.H301506 as tb3_H301506"
        strsql += ",tb3.H301507 as tb3_H301507"
        strsql += ",tb3.H301508 as tb3_H301508"
        strsql += ",tb3.H301509 as tb3_H301509"
        strsql += ",tb3.H301510 as tb3_H301510"
        strsql += ",tb3.H301511 as tb3_H301511"
        strsql += ",tb3.H301512 as tb3_H301512"
        strsql += ",tb3.H301513 as tb3_H301513"
        strsql += ",tb3.H301514 as tb3_H301514"
        strsql += ",tb3.H301515 as tb3_H301515"
        strsql += ",tb3.H301701 as tb3_H301701"
        strsql += ",tb3.H301702 as tb3_H301702"
        strsql += ",tb3.H301703 as tb3_H301703"
        strsql += ",tb3.H301704 as tb3_H301704"
        strsql += ",tb3.H301705 as tb3_H301705"
        strsql += ",tb3.H301706 as tb3_H301706"
        strsql += ",tb3.H301707 as tb3_H301707"
        strsql += ",tb3.H301708 as tb3_H301708"
        strsql += ",tb3.H301709 as tb3_H301709"
        strsql += ",tb3.H301710 as tb3_H301710"
        strsql += ",tb3.H301711 as tb3_H301711"
        strsql += ",tb3.H301712 as tb3_H301712"
        strsql += ",tb3.H301713 as tb3_H301713"
        strsql += ",tb3.H301714 as tb3_H301714"
        strsql += ",tb3.H301715 as tb3_H301715"
        strsql += ",tb3.H301801 as tb3_H301801"
        strsql += ",tb3.H301802 as tb3_H301802"
        strsql += ",tb3.H301803 as tb3_H301803"
        strsql += ",tb3.H301804 as tb3_H301804"
        strsql += ",tb3.H301805 as tb3_H301805"
        strsql += ",tb3.H301806 as tb3_H301806"
        strsql += ",tb3.H301807 as tb3_H301807"
        strsql += ",tb3.H301808 as tb3_H301808"
        strsql += ",tb3.H301809 as tb3_H301809"
        strsql += ",tb3.H301810 as tb3_H301810"
        strsql += ",tb3.H301811 as tb3_H301811"
        strsql += ",tb3.H301812 as tb3_H301812"
        strsql += ",tb3.H301813 as tb3_H301813"
        strsql += ",tb3.H301814 as tb3_H301814"
        strsql += ",tb3.H301815 as tb3_H301815"
        strsql += ",tb3.H301001 as tb3_H301001"
        strsql += ",tb3.H301002 as tb3_H301002"
        strsql += ",tb3.H301003 as tb3_H301003"
        strsql += ",tb3.H301004 as tb3_H301004"
        strsql += ",tb3.H301005 as tb3_H301005"
        strsql += ",tb3.H301006 as tb3_H301006"
        strsql += ",tb3.H301007 as tb3_H301007"
        strsql += ",tb3.H301008 as tb3_H301008"
        strsql += ",tb3.H301009 as tb3_H301009"
        strsql += ",tb3.H301010 as tb3_H301010"
        strsql += ",tb3.H301011 as tb3_H301011"
        strsql += ",tb3.H301012 as tb3_H301012"
        strsql += ",tb3.H301013 as tb3_H301013"
        strsql += ",tb3.H301014 as tb3_H301014"
        strsql += ",tb3.H301015 as tb3_H301015"
        strsql += ",tb3.H301901 as tb3_H301901"
        strsql += ",tb3.H301902 as tb3_H301902"
        strsql += ",tb3.H301903 as tb3_H301903"
        strsql += ",tb3.H301904 as tb3_H301904"
        strsql += ",tb3.H301905 as tb3_H301905"
        strsql += ",tb3.H301906 as tb3_H301906"
        strsql += ",tb3.H301907 as tb3_H301907"
        strsql += ",tb3.H301908 as tb3_H301908"
        strsql += ",tb3.H301909 as tb3_H301909"
        strsql += ",tb3.H301910 as tb3_H301910"
        strsql += ",tb3.H301911 as tb3_H301911"
        strsql += ",tb3.H301912 as tb3_H301912"
        strsql += ",tb3.H301913 as tb3_H301913"
        strsql += ",tb3.H301914 as tb3_H301914"
        strsql += ",tb3.H301915 as tb3_H301915"
        ' tb4 follows tb3's nine-block layout, blocks 1 to 5, 7, 8, 0 and 9, giving another 135
        ' columns. That brings the table columns, including the three keys, to 573.
        strsql += ",tb4.H401101 as tb4_H401101"
        strsql += ",tb4.H401102 as tb4_H401102"
        strsql += ",tb4.H401103 as tb4_H401103"
        strsql += ",tb4.H401104 as tb4_H401104"
        strsql += ",tb4.H401105 as tb4_H401105"
        strsql += ",tb4.H401106 as tb4_H401106"
        strsql += ",tb4.H401107 as tb4_H401107"
        strsql += ",tb4.H401108 as tb4_H401108"
        strsql += ",tb4.H401109 as tb4_H401109"
        strsql += ",tb4.H401110 as tb4_H401110"
        strsql += ",tb4.H401111 as tb4_H401111"
        strsql += ",tb4.H401112 as tb4_H401112"
        strsql += ",tb4.H401113 as tb4_H401113"
        strsql += ",tb4.H401114 as tb4_H401114"
        strsql += ",tb4.H401115 as tb4_H401115"
        strsql += ",tb4.H401201 as tb4_H401201"
        strsql += ",tb4.H401202 as tb4_H401202"
        strsql += ",tb4.H401203 as tb4_H401203"
        strsql += ",tb4.H401204 as tb4_H401204"
        strsql += ",tb4.H401205 as tb4_H401205"
        strsql += ",tb4.H401206 as tb4_H401206"
        strsql += ",tb4.H401207 as tb4_H401207"
        strsql += ",tb4.H401208 as tb4_H401208"
        strsql += ",tb4.H401209 as tb4_H401209"
        strsql += ",tb4.H401210 as tb4_H401210"
        strsql += ",tb4.H401211 as tb4_H401211"
        strsql += ",tb4.H401212 as tb4_H401212"
        strsql += ",tb4.H401213 as tb4_H401213"
        strsql += ",tb4.H401214 as tb4_H401214"
        strsql += ",tb4.H401215 as tb4_H401215"
        strsql += ",tb4.H401301 as tb4_H401301"
        strsql += ",tb4.H401302 as tb4_H401302"
        strsql += ",tb4.H401303 as tb4_H401303"
        strsql += ",tb4.H401304 as tb4_H401304"
        strsql += ",tb4.H401305 as tb4_H401305"
        strsql += ",tb4.H401306 as tb4_H401306"
        strsql += ",tb4.H401307 as tb4_H401307"
        strsql += ",tb4.H401308 as tb4_H401308"
        strsql += ",tb4.H401309 as tb4_H401309"
        strsql += ",tb4.H401310 as tb4_H401310"
        strsql += ",tb4.H401311 as tb4_H401311"
        strsql += ",tb4.H401312 as tb4_H401312"
        strsql += ",tb4.H401313 as tb4_H401313"
        strsql += ",tb4.H401314 as tb4_H401314"
        strsql += ",tb4.H401315 as tb4_H401315"
        strsql += ",tb4.H401401 as tb4_H401401"
        strsql += ",tb4.H401402 as tb4_H401402"
        strsql += ",tb4.H401403 as tb4_H401403"
        strsql += ",tb4.H401404 as tb4_H401404"
        strsql += ",tb4.H401405 as tb4_H401405"
        strsql += ",tb4.H401406 as tb4_H401406"
        strsql += ",tb4.H401407 as tb4_H401407"
        strsql += ",tb4.H401408 as tb4_H401408"
        strsql += ",tb4.H401409 as tb4_H401409"
        strsql += ",tb4.H401410 as tb4_H401410"
        strsql += ",tb4.H401411 as tb4_H401411"
        strsql += ",tb4.H401412 as tb4_H401412"
        strsql += ",tb4.H401413 as tb4_H401413"
        strsql += ",tb4.H401414 as tb4_H401414"
        strsql += ",tb4.H401415 as tb4_H401415"
        strsql += ",tb4.H401501 as tb4_H401501"
        strsql += ",tb4.H401502 as tb4_H401502"
        strsql += ",tb4.H401503 as tb4_H401503"
        strsql += ",tb4.H401504 as tb4_H401504"
        strsql += ",tb4.H401505 as tb4_H401505"
        strsql += ",tb4.H401506 as tb4_H401506"
        strsql += ",tb4.H401507 as tb4_H401507"
        strsql += ",tb4.H401508 as tb4_H401508"
        strsql += ",tb4.H401509 as tb4_H401509"
        strsql += ",tb4.H401510 as tb4_H401510"
        strsql += ",tb4.H401511 as tb4_H401511"
        strsql += ",tb4.H401512 as tb4_H401512"
        strsql += ",tb4.H401513 as tb4_H401513"
        strsql += ",tb4.H401514 as tb4_H401514"
        strsql += ",tb4.H401515 as tb4_H401515"
        strsql += ",tb4.H401701 as tb4_H401701"
        strsql += ",tb4.H401702 as tb4_H401702"
        strsql += ",tb4.H401703 as tb4_H401703"
        strsql += ",tb4.H401704 as tb4_H401704"
        strsql += ",tb4.H401705 as tb4_H401705"
        strsql += ",tb4.H401706 as tb4_H401706"
        strsql += ",tb4.H401707 as tb4_H401707"
        strsql += ",tb4.H401708 as tb4_H401708"
        strsql += ",tb4.H401709 as tb4_H401709"
        strsql += ",tb4.H401710 as tb4_H401710"
        strsql += ",tb4.H401711 as tb4_H401711"
        strsql += ",tb4.H401712 as tb4_H401712"
        strsql += ",tb4.H401713 as tb4_H401713"
        strsql += ",tb4.H401714 as tb4_H401714"
        strsql += ",tb4.H401715 as tb4_H401715"
        strsql += ",tb4.H401801 as tb4_H401801"
        strsql += ",tb4.H401802 as tb4_H401802"
        strsql += ",tb4.H401803 as tb4_H401803"
        strsql += ",tb4.H401804 as tb4_H401804"
        strsql += ",tb4.H401805 as tb4_H401805"
        strsql += ",tb4.H401806 as tb4_H401806"
        strsql += ",tb4.H401807 as tb4_H401807"
        strsql += ",tb4.H401808 as tb4_H401808"
        strsql += ",tb4.H401809 as tb4_H401809"
        strsql += ",tb4.H401810 as tb4_H401810"
        strsql += ",tb4.H401811 as tb4_H401811"
        strsql += ",tb4.H401812 as tb4_H401812"
        strsql += ",tb4.H401813 as tb4_H401813"
        strsql += ",tb4.H401814 as tb4_H401814"
        strsql += ",tb4.H401815 as tb4_H401815"
        strsql += ",tb4.H401001 as tb4_H401001"
        strsql += ",tb4.H401002 as tb4_H401002"
        strsql += ",tb4.H401003 as tb4_H401003"
        strsql += ",tb4.H401004 as tb4_H401004"
        strsql += ",tb4.H401005 as tb4_H401005"
        strsql += ",tb4.H401006 as tb4_H401006"
        strsql += ",tb4.H401007 as tb4_H401007"
        strsql += ",tb4.H401008 as tb4_H401008"
        strsql += ",tb4.H401009 as tb4_H401009"
        strsql += ",tb4.H401010 as tb4_H401010"
        strsql += ",tb4.H401011 as tb4_H401011"
        strsql += ",tb4.H401012 as tb4_H401012"
        strsql += ",tb4.H401013 as tb4_H401013"
        strsql += ",tb4.H401014 as tb4_H401014"
        strsql += ",tb4.H401015 as tb4_H401015"
        strsql += ",tb4.H401901 as tb4_H401901"
        strsql += ",tb4.H401902 as tb4_H401902"
        strsql += ",tb4.H401903 as tb4_H401903"
        strsql += ",tb4.H401904 as tb4_H401904"
        strsql += ",tb4.H401905 as tb4_H401905"
        strsql += ",tb4.H401906 as tb4_H401906"
        strsql += ",tb4.H401907 as tb4_H401907"
        strsql += ",tb4.H401908 as tb4_H401908"
        strsql += ",tb4.H401909 as tb4_H401909"
        strsql += ",tb4.H401910 as tb4_H401910"
        strsql += ",tb4.H401911 as tb4_H401911"
        strsql += ",tb4.H401912 as tb4_H401912"
        strsql += ",tb4.H401913 as tb4_H401913"
        strsql += ",tb4.H401914 as tb4_H401914"
        strsql += ",tb4.H401915 as tb4_H401915"


        ' Each correlated subquery reads one column from HENY09F22 for the current row's NENDO,
        ' TCD and HCD. A key with no HENY09F22 row yields NULL instead of dropping the row, unlike
        ' the inner joins. A key with more than one HENY09F22 row makes the scalar subquery fail
        ' at run time, so the statement relies on that key being unique there.
        strsql += ",(select H1501 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H1501"

        strsql += ",(select H1502 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H1502"

        strsql += ",(select H1503 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H1503"

        strsql += ",(select H1504 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H1504"

        strsql += ",(select H1505 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H1505"

        strsql += ",(select H1506 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H1506"

        strsql += ",(select H1508 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H1508"

        strsql += ",(select H1509 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H1509"


        ' The H25xx group takes columns 01 to 06, then 08 and 09, the same numbers as the H15xx
        ' group above, eight columns each.
        strsql += ",(select H2501 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H2501"

        strsql += ",(select H2502 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H2502"

        strsql += ",(select H2503 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H2503"

        strsql += ",(select H2504 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H2504"

        strsql += ",(select H2505 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H2505"

        strsql += ",(select H2506 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H2506"

        strsql += ",(select H2508 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H2508"

        strsql += ",(select H2509 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H2509"

        ' The H35xx and H45xx groups take 01 to 05, then 08 and 09, seven columns each. Together
        ' with H0151 the subqueries add 31 columns.
        strsql += ",(select H3501 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H3501"

        strsql += ",(select H3502 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H3502"

        strsql += ",(select H3503 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H3503"

        strsql += ",(select H3504 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H3504"

        strsql += ",(select H3505 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H3505"

        strsql += ",(select H3508 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H3508"

        strsql += ",(select H3509 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H3509"

        strsql += ",(select H4501 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H4501"

        strsql += ",(select H4502 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H4502"

        strsql += ",(select H4503 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H4503"

        strsql += ",(select H4504 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H4504"

        strsql += ",(select H4505 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H4505"

        strsql += ",(select H4508 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H4508"

        strsql += ",(select H4509 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H4509"

        ' H0151 comes from the same HENY09F22 row. Like every subquery column it is aliased
        ' without a table prefix, so its result name equals the source column name.
        strsql += ",(select H0151 from HENY09F22 where " &
            " NENDO=tb1.NENDO " &
            " and " & " TCD=tb1.TCD " &
            " and " & " HCD=tb1.HCD) as H0151"

        ' Four year labels come from cm.GetWareki applied to gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1
        ' years, with spaces removed. They are embedded as string literals, so every row carries
        ' the same four values. With gﾈﾝﾄﾞ = 2020/04/01 the dates passed are 2018/04/01,
        ' 2019/04/01, 2020/04/01 and 2021/04/01, under Wareki02, Wareki01, Wareki and Wareki1 in
        ' that order.
        strsql += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        strsql += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        strsql += ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        ' DateAdd with "yyyy" keeps month and day but clamps to a valid date: from 2020/02/29, one
        ' year ahead gives 2021/02/28.
        strsql += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"

        ' hm1 and tm1 come from left joins. Their name columns are NULL when 保険者マスタ or 都道府県ﾏｽﾀ has
        ' no row for the key, and the row is still returned.
        strsql += ", hm1.TNM as hm1_TNM"
        strsql += ", hm1.HNM as hm1_HNM"
        strsql += ", tm1.TNM as tm1_TNM"
        ' The three-digit code shows oldhcd when it is positive and hcd otherwise, and 'FM000'
        ' zero-pads to three digits without a leading space. For oldhcd 12 and hcd 205 the value
        ' is '012'; for oldhcd 0 and hcd 7 it is '007'. A NULL oldhcd makes the comparison
        ' unknown, so the else branch applies.
        strsql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' Status fields come from 状況F through a left join, so they are NULL when no matching row
        ' with DIV 'H' exists for the key.
        strsql += ", jm1.印刷F as jm1_印刷F"
        ' ﾁｪｯｸ日付 passes through unformatted, leaving its text form to whatever reads the result.
        ' ﾁｪｯｸ時間 on the next line is formatted in SQL instead.
        strsql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The time is formatted as 24-hour HH24:MI:SS text, so five minutes and nine seconds past
        ' two in the afternoon arrives as '14:05:09'.
        strsql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' gm1, gm2 and gm3 return GENGO and SDATE from the GENGO rows whose range covers three
        ' different dates. These are the year date (or its shifted form), gﾈﾝｹﾞﾂ, and sJCYMD, as
        ' set by the joins further down.
        strsql += ", gm1.GENGO as gm1_GENGO"
        strsql += ", gm1.SDATE as gm1_SDATE"
        strsql += ", gm2.GENGO as gm2_GENGO"
        strsql += ", gm2.SDATE as gm2_SDATE"
        strsql += ", gm3.GENGO as gm3_GENGO"
        strsql += ", gm3.SDATE as gm3_SDATE"

        ' sJCYMD is a date some months before gﾈﾝｹﾞﾂ, chosen by gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. It goes three months
        ' back when that value is 0, 999 or between 1 and 299 inclusive, and two months back for
        ' anything else, including negative values.
        Dim sJCYMD As Date
        ' IIf evaluates both DateAdd calls before choosing, and its Object result is converted to
        ' Date on assignment. With gﾈﾝｹﾞﾂ = 2020/06/01, a value of 150 gives 2020/03/01, while 300
        ' gives 2020/04/01. DateAdd with "m" clamps the day, so 2020/05/31 minus three months
        ' gives 2020/02/29.
        sJCYMD = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0) Or (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999), _
                     DateAdd("m", -3, gﾈﾝｹﾞﾂ), _
                     DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The chosen date is embedded under the alias stuki using VB's default Date-to-String
        ' conversion. Its text therefore follows the current culture, unlike the explicit yyyyMMdd
        ' form used for the same date in the gm3 join.
        strsql += ",'" & sJCYMD & "' as stuki"

        ' tb1 is the driving table, since the WHERE clause filters only on tb1. The three inner
        ' joins then require rows with the same NENDO, TCD and HCD in HENYFINP22, HENYFINP32 and
        ' HENYFINP42, and a key absent from any of them produces no output row at all.
        strsql += " from HENYFINP12 as tb1"
        strsql += " inner join HENYFINP22 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        strsql += " inner join HENYFINP32 as tb3 on tb1.NENDO =  tb3.NENDO and tb1.TCD =  tb3.TCD and tb1.HCD =  tb3.HCD"
        strsql += " inner join HENYFINP42 as tb4 on tb1.NENDO =  tb4.NENDO and tb1.TCD =  tb4.TCD and tb1.HCD =  tb4.HCD"
        ' hm1 joins on TCD and HCD, while tm1 joins on TCD alone. If either table holds more than
        ' one row for its join key, each match repeats the output row, so the result expects at
        ' most one.
        strsql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strsql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' DIV = 'H' sits in the ON clause rather than WHERE, which keeps rows that have no
        ' matching 状況F entry. Moving it to WHERE would discard those rows, because their jm1.DIV
        ' is NULL.
        strsql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' gﾈﾝﾄﾞ is compared with the literal "2019/01/01", which VB converts for the comparison.
        ' Only for that year is gm1 looked up at the date five months later, 2019/06/01, formatted
        ' as 20190601. Any other year uses gﾈﾝﾄﾞ itself, so 2020/04/01 is matched as 20200401.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strsql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' The range check compares eight-digit yyyyMMdd strings, which order the same way as
            ' the dates when SDATE and EDATE hold text in that format. A date outside every range
            ' leaves gm1 NULL, and overlapping ranges would duplicate the row.
            strsql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' gm2 applies the same range check to gﾈﾝｹﾞﾂ, so the month date can fall in a different
        ' GENGO row than the year date.
        strsql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 uses sJCYMD from above, so changing the month offsets there moves both the stuki
        ' text and this lookup together.
        strsql += " left join GENGO as gm3 on gm3.SDATE <= '" & sJCYMD.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & sJCYMD.ToString("yyyyMMdd") & "'"

        ' Only rows for the current year and one TCD are returned. The year is quoted text from
        ' VB's default Date-to-String conversion, so the NENDO match depends on that text
        ' comparing equal to the stored value. TCD is embedded unquoted as the text of
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.
        strsql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Ordering uses the real tb1.hcd, not the displayed hm1_hcd. For hcd 3 with oldhcd 50
        ' followed by hcd 4 with oldhcd 0, the printed codes run '050' then '004'.
        strsql += " ORDER BY tb1.hcd "

        ' The text ends with a semicolon and is handed to PrintExec as one complete statement.
        strsql += ";"

        ' Only the PrintExec call is inside the Try. An exception raised while building strsql
        ' above propagates without the report-name prefix.
        Try
            ' PrintExec receives the report name and the full SQL text. A True result is the only
            ' path that sets the function's result to True.
            If PrintExec("H082F印", strsql) = True Then
                H082F印_Print = True
            End If

        Catch ex As Exception
            ' The new message is the report name followed directly by the original message, with
            ' no separator. The original exception is kept as InnerException, so its type and
            ' stack trace remain available, while callers see every PrintExec failure as a plain
            ' Exception.
            Throw New Exception("H082F印" + ex.Message, ex)
        End Try
    End Function

End Class
