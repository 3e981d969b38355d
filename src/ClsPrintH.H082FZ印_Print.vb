' Builds one SQL SELECT for a single year (gﾈﾝﾄﾞ) and one TCD value (gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ), then passes
' it to PrintExec under the report key "H082FZ印" and reports whether that call succeeded. The
' query joins four tables on the shared NENDO/TCD/HCD key and pulls extra values per key from
' HENY092F22 through scalar subqueries. It adds left-joined master lookups, and four label strings
' built from gﾈﾝﾄﾞ with cm.GetWareki. Three GENGO rows are matched to three dates: gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ
' and a derived date stuki. The method reads class-level values that must be set before it runs:
' gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and cm. The SQL text is assembled strictly in clause
' order: select list, then FROM and joins, then WHERE and ORDER BY.
Imports System.Web
Imports Microsoft.AspNet.FriendlyUrls
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WebForms
Partial Public Class ClsPrintH : Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns True only when PrintExec accepts the generated query for the "H082FZ印" report. It
    ''' returns False when PrintExec returns anything else, and it throws a wrapped exception when
    ''' building or running the report fails.
    ''' </summary>
    Function H082FZ印_Print() As Boolean
        ' Sets the default result so that every path that does not reach the success branch,
        ' including a False from PrintExec, leaves the function returning False.
        H082FZ印_Print = False
        ' Holds the statement as it grows; each later block appends to it, so the pieces must stay
        ' in select/from/join/where/order order for the text to parse.
        Dim SQL As String = ""

        ' The select list starts with the key columns from tb1. It then takes 15 numbered columns
        ' per group from each of the four joined tables. tb1 and tb2 each cover groups 1 to 8, 0
        ' and 9, which is 150 columns apiece. tb3 and tb4 skip group 6, which gives 135 columns
        ' each. Every column is aliased with its table prefix, such as tb2_H201101, so that names
        ' from different tables cannot collide in the result set. After those come scalar
        ' subqueries against HENY092F22, the cm.GetWareki labels, master names and GENGO values.
        SQL = "select " _
            & " tb1.TCD as tb1_TCD" _
            & ",tb1.HCD as tb1_HCD" _
            & ",tb1.NENDO as tb1_NENDO" _
            & ",tb1.H101101 as tb1_H101101" _
            & ",tb1.H101102 as tb1_H101102" _
            & ",tb1.H101103 as tb1_H101103" _
            & ",tb1.H101104 as tb1_H101104" _
            & ",tb1.H101105 as tb1_H101105" _
            & ",tb1.H101106 as tb1_H101106" _
            & ",tb1.H101107 as tb1_H101107" _
            & ",tb1.H101108 as tb1_H101108" _
            & ",tb1.H101109 as tb1_H101109" _
            & ",tb1.H101110 as tb1_H101110" _
            & ",tb1.H101111 as tb1_H101111" _
            & ",tb1.H101112 as tb1_H101112" _
            & ",tb1.H101113 as tb1_H101113" _
            & ",tb1.H101114 as tb1_H101114" _
            & ",tb1.H101115 as tb1_H101115" _
            & ",tb1.H101201 as tb1_H101201" _
            & ",tb1.H101202 as tb1_H101202" _
            & ",tb1.H101203 as tb1_H101203" _
            & ",tb1.H101204 as tb1_H101204" _
            & ",tb1.H101205 as tb1_H101205" _
            & ",tb1.H101206 as tb1_H101206" _
            & ",tb1.H101207 as tb1_H101207" _
            & ",tb1.H101208 as tb1_H101208" _
            & ",tb1.H101209 as tb1_H101209" _
            & ",tb1.H101210 as tb1_H101210" _
            & ",tb1.H101211 as tb1_H101211" _
            & ",tb1.H101212 as tb1_H101212" _
            & ",tb1.H101213 as tb1_H101213" _
            & ",tb1.H101214 as tb1_H101214" _
            & ",tb1.H101215 as tb1_H101215" _
            & ",tb1.H101301 as tb1_H101301" _
            & ",tb1.H101302 as tb1_H101302" _
            & ",tb1.H101303 as tb1_H101303" _
            & ",tb1.H101304 as tb1_H101304" _
            & ",tb1.H101305 as tb1_H101305" _
            & ",tb1.H101306 as tb1_H101306" _
            & ",tb1.H101307 as tb1_H101307" _
            & ",tb1.H101308 as tb1_H101308" _
            & ",tb1.H101309 as tb1_H101309" _
            & ",tb1.H101310 as tb1_H101310" _
            & ",tb1.H101311 as tb1_H101311" _
            & ",tb1.H101312 as tb1_H101312" _
            & ",tb1.H101313 as tb1_H101313" _
            & ",tb1.H101314 as tb1_H101314" _
            & ",tb1.H101315 as tb1_H101315" _
            & ",tb1.H101401 as tb1_H101401" _
            & ",tb1.H101402 as tb1_H101402" _
            & ",tb1.H101403 as tb1_H101403" _
            & ",tb1.H101404 as tb1_H101404" _
            & ",tb1.H101405 as tb1_H101405" _
            & ",tb1.H101406 as tb1_H101406" _
            & ",tb1.H101407 as tb1_H101407" _
            & ",tb1.H101408 as tb1_H101408" _
            & ",tb1.H101409 as tb1_H101409" _
            & ",tb1.H101410 as tb1_H101410" _
            & ",tb1.H101411 as tb1_H101411" _
            & ",tb1.H101412 as tb1_H101412" _
            & ",tb1.H101413 as tb1_H101413" _
            & ",tb1.H101414 as tb1_H101414" _
            & ",tb1.H101415 as tb1_H101415" _
            & ",tb1.H101501 as tb1_H101501" _
            & ",tb1.H101502 as tb1_H101502" _
            & ",tb1.H101503 as tb1_H101503" _
            & ",tb1.H101504 as tb1_H101504" _
            & ",tb1.H101505 as tb1_H101505" _
            & ",tb1.H101506 as tb1_H101506" _
            & ",tb1.H101507 as tb1_H101507" _
            & ",tb1.H101508 as tb1_H101508" _
            & ",tb1.H101509 as tb1_H101509" _
            & ",tb1.H101510 as tb1_H101510" _
            & ",tb1.H101511 as tb1_H101511" _
            & ",tb1.H101512 as tb1_H101512" _
            & ",tb1.H101513 as tb1_H101513" _
            & ",tb1.H101514 as tb1_H101514" _
            & ",tb1.H101515 as tb1_H101515" _
            & ",tb1.H101601 as tb1_H101601" _
            & ",tb1.H101602 as tb1_H101602" _
            & ",tb1.H101603 as tb1_H101603" _
            & ",tb1.H101604 as tb1_H101604" _
            & ",tb1.H101605 as tb1_H101605" _
            & ",tb1.H101606 as tb1_H101606" _
            & ",tb1.H101607 as tb1_H101607" _
            & ",tb1.H101608 as tb1_H101608" _
            & ",tb1.H101609 as tb1_H101609" _
            & ",tb1.H101610 as tb1_H101610" _
            & ",tb1.H101611 as tb1_H101611" _
            & ",tb1.H101612 as tb1_H101612" _
            & ",tb1.H101613 as tb1_H101613" _
            & ",tb1.H101614 as tb1_H101614" _
            & ",tb1.H101615 as tb1_H101615" _
            & ",tb1.H101701 as tb1_H101701" _
            & ",tb1.H101702 as tb1_H101702" _
            & ",tb1.H101703 as tb1_H101703" _
            & ",tb1.H101704 as tb1_H101704" _
            & ",tb1.H101705 as tb1_H101705" _
            & ",tb1.H101706 as tb1_H101706" _
            & ",tb1.H101707 as tb1_H101707" _
            & ",tb1.H101708 as tb1_H101708" _
            & ",tb1.H101709 as tb1_H101709" _
            & ",tb1.H101710 as tb1_H101710" _
            & ",tb1.H101711 as tb1_H101711" _
            & ",tb1.H101712 as tb1_H101712" _
            & ",tb1.H101713 as tb1_H101713" _
            & ",tb1.H101714 as tb1_H101714" _
            & ",tb1.H101715 as tb1_H101715" _
            & ",tb1.H101801 as tb1_H101801" _
            & ",tb1.H101802 as tb1_H101802" _
            & ",tb1.H101803 as tb1_H101803" _
            & ",tb1.H101804 as tb1_H101804" _
            & ",tb1.H101805 as tb1_H101805" _
            & ",tb1.H101806 as tb1_H101806" _
            & ",tb1.H101807 as tb1_H101807" _
            & ",tb1.H101808 as tb1_H101808" _
            & ",tb1.H101809 as tb1_H101809" _
            & ",tb1.H101810 as tb1_H101810" _
            & ",tb1.H101811 as tb1_H101811" _
            & ",tb1.H101812 as tb1_H101812" _
            & ",tb1.H101813 as tb1_H101813" _
            & ",tb1.H101814 as tb1_H101814" _
            & ",tb1.H101815 as tb1_H101815" _
            & ",tb1.H101001 as tb1_H101001" _
            & ",tb1.H101002 as tb1_H101002" _
            & ",tb1.H101003 as tb1_H101003" _
            & ",tb1.H101004 as tb1_H101004" _
            & ",tb1.H101005 as tb1_H101005" _
            & ",tb1.H101006 as tb1_H101006" _
            & ",tb1.H101007 as tb1_H101007" _
            & ",tb1.H101008 as tb1_H101008" _
            & ",tb1.H101009 as tb1_H101009" _
            & ",tb1.H101010 as tb1_H101010" _
            & ",tb1.H101011 as tb1_H101011" _
            & ",tb1.H101012 as tb1_H101012" _
            & ",tb1.H101013 as tb1_H101013" _
            & ",tb1.H101014 as tb1_H101014" _
            & ",tb1.H101015 as tb1_H101015" _
            & ",tb1.H101901 as tb1_H101901" _
            & ",tb1.H101902 as tb1_H101902" _
            & ",tb1.H101903 as tb1_H101903" _
            & ",tb1.H101904 as tb1_H101904" _
            & ",tb1.H101905 as tb1_H101905" _
            & ",tb1.H101906 as tb1_H101906" _
            & ",tb1.H101907 as tb1_H101907" _
            & ",tb1.H101908 as tb1_H101908" _
            & ",tb1.H101909 as tb1_H101909" _
            & ",tb1.H101910 as tb1_H101910" _
            & ",tb1.H101911 as tb1_H101911" _
            & ",tb1.H101912 as tb1_H101912" _
            & ",tb1.H101913 as tb1_H101913" _
            & ",tb1.H101914 as tb1_H101914" _
            & ",tb1.H101915 as tb1_H101915" _
            & ",tb2.H201101 as tb2_H201101" _
            & ",tb2.H201102 as tb2_H201102" _
            & ",tb2.H201103 as tb2_H201103" _
            & ",tb2.H201104 as tb2_H201104" _
            & ",tb2.H201105 as tb2_H201105" _
            & ",tb2.H201106 as tb2_H201106" _
            & ",tb2.H201107 as tb2_H201107" _
            & ",tb2.H201108 as tb2_H201108" _
            & ",tb2.H201109 as tb2_H201109" _
            & ",tb2.H201110 as tb2_H201110" _
            & ",tb2.H201111 as tb2_H201111" _
            & ",tb2.H201112 as tb2_H201112" _
            & ",tb2.H201113 as tb2_H201113" _
            & ",tb2.H201114 as tb2_H201114" _
            & ",tb2.H201115 as tb2_H201115" _
            & ",tb2.H201201 as tb2_H201201" _
            & ",tb2.H201202 as tb2_H201202" _
            & ",tb2.H201203 as tb2_H201203" _
            & ",tb2.H201204 as tb2_H201204" _
            & ",tb2.H201205 as tb2_H201205" _
            & ",tb2.H201206 as tb2_H201206" _
            & ",tb2.H201207 as tb2_H201207" _
            & ",tb2.H201208 as tb2_H201208" _
            & ",tb2.H201209 as tb2_H201209" _
            & ",tb2.H201210 as tb2_H201210" _
            & ",tb2.H201211 as tb2_H201211" _
            & ",tb2.H201212 as tb2_H201212" _
            & ",tb2.H201213 as tb2_H201213" _
            & ",tb2.H201214 as tb2_H201214" _
            & ",tb2.H201215 as tb2_H201215" _
            & ",tb2.H201301 as tb2_H201301" _
            & ",tb2.H201302 as tb2_H201302" _
            & ",tb2.H201303 as tb2_H201303" _
            & ",tb2.H201304 as tb2_H201304" _
            & ",tb2.H201305 as tb2_H201305" _
            & ",tb2.H201306 as tb2_H201306" _
            & ",tb2.H201307 as tb2_H201307" _
            & ",tb2.H201308 as tb2_H201308" _
            & ",tb2.H201309 as tb2_H201309" _
            & ",tb2.H201310 as tb2_H201310" _
            & ",tb2.H201311 as tb2_H201311" _
            & ",tb2.H201312 as tb2_H201312" _
            & ",tb2.H201313 as tb2_H201313" _
            & ",tb2.H201314 as tb2_H201314" _
            & ",tb2.H201315 as tb2_H201315" _
            & ",tb2.H201401 as tb2_H201401" _
            & ",tb2.H201402 as tb2_H201402" _
            & ",tb2.H201403 as tb2_H201403" _
            & ",tb2.H201404 as tb2_H201404" _
            & ",tb2.H201405 as tb2_H201405" _
            & ",tb2.H201406 as tb2_H201406" _
            & ",tb2.H201407 as tb2_H201407" _
            & ",tb2.H201408 as tb2_H201408" _
            & ",tb2.H201409 as tb2_H201409" _
            & ",tb2.H201410 as tb2_H201410" _
            & ",tb2.H201411 as tb2_H201411" _
            & ",tb2.H201412 as tb2_H201412" _
            & ",tb2.H201413 as tb2_H201413" _
            & ",tb2.H201414 as tb2_H201414" _
            & ",tb2.H201415 as tb2_H201415" _
            & ",tb2.H201501 as tb2_H201501" _
            & ",tb2.H201502 as tb2_H201502" _
            & ",tb2.H201503 as tb2_H201503" _
            & ",tb2.H201504 as tb2_H201504" _
            & ",tb2.H201505 as tb2_H201505" _
            & ",tb2.H201506 as tb2_H201506" _
            & ",tb2.H201507 as tb2_H201507" _
            & ",tb2.H201508 as tb2_H201508" _
            & ",tb2.H201509 as tb2_H201509" _
            & ",tb2.H201510 as tb2_H201510" _
            & ",tb2.H201511 as tb2_H201511" _
            & ",tb2.H201512 as tb2_H201512" _
            & ",tb2.H201513 as tb2_H201513" _
            & ",tb2.H201514 as tb2_H201514" _
            & ",tb2.H201515 as tb2_H201515" _
            & ",tb2.H201601 as tb2_H201601" _
            & ",tb2.H201602 as tb2_H201602" _
            & ",tb2.H201603 as tb2_H201603" _
            & ",tb2.H201604 as tb2_H201604" _
            & ",tb2.H201605 as tb2_H201605" _
            & ",tb2.H201606 as tb2_H201606" _
            & ",tb2.H201607 as tb2_H201607" _
            & ",tb2.H201608 as tb2_H201608" _
            & ",tb2.H201609 as tb2_H201609" _
            & ",tb2.H201610 as tb2_H201610" _
            & ",tb2.H201611 as tb2_H201611" _
            & ",tb2.H201612 as tb2_H201612" _
            & ",tb2.H201613 as tb2_H201613" _
            & ",tb2.H201614 as tb2_H201614" _
            & ",tb2.H201615 as tb2_H201615" _
            & ",tb2.H201701 as tb2_H201701" _
            & ",tb2.H201702 as tb2_H201702" _
            & ",tb2.H201703 as tb2_H201703" _
            & ",tb2.H201704 as tb2_H201704" _
            & ",tb2.H201705 as tb2_H201705" _
            & ",tb2.H201706 as tb2_H201706" _
            & ",tb2.H201707 as tb2_H201707" _
            & ",tb2.H201708 as tb2_H201708" _
            & ",tb2.H201709 as tb2_H201709" _
            & ",tb2.H201710 as tb2_H201710" _
            & ",tb2.H201711 as tb2_H201711" _
            & ",tb2.H201712 as tb2_H201712" _
            & ",tb2.H201713 as tb2_H201713" _
            & ",tb2.H201714 as tb2_H201714" _
            & ",tb2.H201715 as tb2_H201715" _
            & ",tb2.H201801 as tb2_H201801" _
            & ",tb2.H201802 as tb2_H201802" _
            & ",tb2.H201803 as tb2_H201803" _
            & ",tb2.H201804 as tb2_H201804" _
            & ",tb2.H201805 as tb2_H201805" _
            & ",tb2.H201806 as tb2_H201806" _
            & ",tb2.H201807 as tb2_H201807" _
            & ",tb2.H201808 as tb2_H201808" _
            & ",tb2.H201809 as tb2_H201809" _
            & ",tb2.H201810 as tb2_H201810" _
            & ",tb2.H201811 as tb2_H201811" _
            & ",tb2.H201812 as tb2_H201812" _
            & ",tb2.H201813 as tb2_H201813" _
            & ",tb2.H201814 as tb2_H201814" _
            & ",tb2.H201815 as tb2_H201815" _
            & ",tb2.H201001 as tb2_H201001" _
            & ",tb2.H201002 as tb2_H201002" _
            & ",tb2.H201003 as tb2_H201003" _
            & ",tb2.H201004 as tb2_H201004" _
            & ",tb2.H201005 as tb2_H201005" _
            & ",tb2.H201006 as tb2_H201006" _
            & ",tb2.H201007 as tb2_H201007" _
            & ",tb2.H201008 as tb2_H201008" _
            & ",tb2.H201009 as tb2_H201009" _
            & ",tb2.H201010 as tb2_H201010" _
            & ",tb2.H201011 as tb2_H201011" _
            & ",tb2.H201012 as tb2_H201012" _
            & ",tb2.H201013 as tb2_H201013" _
            & ",tb2.H201014 as tb2_H201014" _
            & ",tb2.H201015 as tb2_H201015" _
            & ",tb2.H201901 as tb2_H201901" _
            & ",tb2.H201902 as tb2_H201902" _
            & ",tb2.H201903 as tb2_H201903" _
            & ",tb2.H201904 as tb2_H201904" _
            & ",tb2.H201905 as tb2_H201905" _
            & ",tb2.H201906 as tb2_H201906" _
            & ",tb2.H201907 as tb2_H201907" _
            & ",tb2.H201908 as tb2_H201908" _
            & ",tb2.H201909 as tb2_H201909" _
            & ",tb2.H201910 as tb2_H201910" _
            & ",tb2.H201911 as tb2_H201911" _
            & ",tb2.H201912 as tb2_H201912" _
            & ",tb2.H201913 as tb2_H201913" _
            & ",tb2.H201914 as tb2_H201914" _
            & ",tb2.H201915 as tb2_H201915" _
            & ",tb3.H301101 as tb3_H301101" _
            & ",tb3.H301102 as tb3_H301102" _
            & ",tb3.H301103 as tb3_H301103" _
            & ",tb3.H301104 as tb3_H301104" _
            & ",tb3.H301105 as tb3_H301105" _
            & ",tb3.H301106 as tb3_H301106" _
            & ",tb3.H301107 as tb3_H301107" _
            & ",tb3.H301108 as tb3_H301108" _
            & ",tb3.H301109 as tb3_H301109" _
            & ",tb3.H301110 as tb3_H301110" _
            & ",tb3.H301111 as tb3_H301111" _
            & ",tb3.H301112 as tb3_H301112" _
            & ",tb3.H301113 as tb3_H301113" _
            & ",tb3.H301114 as tb3_H301114" _
            & ",tb3.H301115 as tb3_H301115" _
            & ",tb3.H301201 as tb3_H301201" _
            & ",tb3.H301202 as tb3_H301202" _
            & ",tb3.H301203 as tb3_H301203" _
            & ",tb3.H301204 as tb3_H301204" _
            & ",tb3.H301205 as tb3_H301205" _
            & ",tb3.H301206 as tb3_H301206" _
            & ",tb3.H301207 as tb3_H301207" _
            & ",tb3.H301208 as tb3_H301208" _
            & ",tb3.H301209 as tb3_H301209" _
            & ",tb3.H301210 as tb3_H301210" _
            & ",tb3.H301211 as tb3_H301211" _
            & ",tb3.H301212 as tb3_H301212" _
            & ",tb3.H301213 as tb3_H301213" _
            & ",tb3.H301214 as tb3_H301214" _
            & ",tb3.H301215 as tb3_H301215" _
            & ",tb3.H301301 as tb3_H301301" _
            & ",tb3.H301302 as tb3_H301302" _
            & ",tb3.H301303 as tb3_H301303" _
            & ",tb3.H301304 as tb3_H301304" _
            & ",tb3.H301305 as tb3_H301305" _
            & ",tb3.H301306 as tb3_H301306" _
            & ",tb3.H301307 as tb3_H301307" _
            & ",tb3.H301308 as tb3_H301308" _
            & ",tb3.H301309 as tb3_H301309" _
            & ",tb3.H301310 as tb3_H301310" _
            & ",tb3.H301311 as tb3_H301311" _
            & ",tb3.H301312 as tb3_H301312" _
            & ",tb3.H301313 as tb3_H301313" _
            & ",tb3.H301314 as tb3_H301314" _
            & ",tb3.H301315 as tb3_H301315" _
            & ",tb3.H301401 as tb3_H301401" _
            & ",tb3.H301402 as tb3_H301402" _
            & ",tb3.H301403 as tb3_H301403" _
            & ",tb3.H301404 as tb3_H301404" _
            & ",tb3.H301405 as tb3_H301405" _
            & ",tb3.H301406 as tb3_H301406" _
            & ",tb3.H301407 as tb3_H301407" _
            & ",tb3.H301408 as tb3_H301408" _
            & ",tb3.H301409 as tb3_H301409" _
            & ",tb3.H301410 as tb3_H301410" _
            & ",tb3.H301411 as tb3_H301411" _
            & ",tb3.H301412 as tb3_H301412" _
            & ",tb3.H301413 as tb3_H301413" _
            & ",tb3.H301414 as tb3_H301414" _
            & ",tb3.H301415 as tb3_H301415" _
            & ",tb3.H301501 as tb3_H301501" _
            & ",tb3.H301502 as tb3_H301502" _
            & ",tb3.H301503 as tb3_H301503" _
            & ",tb3.H301504 as tb3_H301504" _
            & ",tb3.H301505 as tb3_H301505" _
            & ",tb3.H301506 as tb3_H301506" _
            & ",tb3.H301507 as tb3_H301507" _
            & ",tb3.H301508 as tb3_H301508" _
            & ",tb3.H301509 as tb3_H301509" _
            & ",tb3.H301510 as tb3_H301510" _
            & ",tb3.H301511 as tb3_H301511" _
            & ",tb3.H301512 as tb3_H301512" _
            & ",tb3.H301513 as tb3_H301513" _
            & ",tb3.H301514 as tb3_H301514" _
            & ",tb3.H301515 as tb3_H301515" _
            & ",tb3.H301701 as tb3_H301701" _
            & ",tb3.H301702 as tb3_H301702" _
            & ",tb3.H301703 as tb3_H301703" _
            & ",tb3.H301704 as tb3_H301704" _
            & ",tb3.H301705 as tb3_H301705" _
            & ",tb3.H301706 as tb3_H301706" _
            & ",tb3.H301707 as tb3_H301707" _
            & ",tb3.H301708 as tb3_H301708" _
            & ",tb3.H301709 as tb3_H301709" _
            & ",tb3.H301710 as tb3_H301710" _
            & ",tb3.H301711 as tb3_H301711" _
            & ",tb3.H301712 as tb3_H301712" _
            & ",tb3.H301713 as tb3_H301713" _
            & ",tb3.H301714 as tb3_H301714" _
            & ",tb3.H301715 as tb3_H301715" _
            & ",tb3.H301801 as tb3_H301801" _
            & ",tb3.H301802 as tb3_H301802" _
            & ",tb3.H301803 as tb3_H301803" _
            & ",tb3.H301804 as tb3_H301804" _
            & ",tb3.H301805 as tb3_H301805" _
            & ",tb3.H301806 as tb3_H301806" _
            & ",tb3.H301807 as tb3_H301807" _
            & ",tb3.H301808 as tb3_H301808" _
            & ",tb3.H301809 as tb3_H301809" _
            & ",tb3.H301810 as tb3_H301810" _
            & ",tb3.H301811 as tb3_H301811" _
            & ",tb3.H301812 as tb3_H301812" _
            & ",tb3.H301813 as tb3_H301813" _
            & ",tb3.H301814 as tb3_H301814" _
            & ",tb3.H301815 as tb3_H301815" _
            & ",tb3.H301001 as tb3_H301001" _
            & ",tb3.H301002 as tb3_H301002" _
            & ",tb3.H301003 as tb3_H301003" _
            & ",tb3.H301004 as tb3_H301004" _
            & ",tb3.H301005 as tb3_H301005" _
            & ",tb3.H301006 as tb3_H301006" _
            & ",tb3.H301007 as tb3_H301007" _
            & ",tb3.H301008 as tb3_H301008" _
            & ",tb3.H301009 as tb3_H301009" _
            & ",tb3.H301010 as tb3_H301010" _
            & ",tb3.H301011 as tb3_H301011" _
            & ",tb3.H301012 as tb3_H301012" _
            & ",tb3.H301013 as tb3_H301013" _
            & ",tb3.H301014 as tb3_H301014" _
            & ",tb3.H301015 as tb3_H301015" _
            & ",tb3.H301901 as tb3_H301901" _
            & ",tb3.H301902 as tb3_H301902" _
            & ",tb3.H301903 as tb3_H301903" _
            & ",tb3.H301904 as tb3_H301904" _
            & ",tb3.H301905 as tb3_H301905" _
            & ",tb3.H301906 as tb3_H301906" _
            & ",tb3.H301907 as tb3_H301907" _
            & ",tb3.H301908 as tb3_H301908" _
            & ",tb3.H301909 as tb3_H301909" _
            & ",tb3.H301910 as tb3_H301910" _
            & ",tb3.H301911 as tb3_H301911" _
            & ",tb3.H301912 as tb3_H301912" _
            & ",tb3.H301913 as tb3_H301913" _
            & ",tb3.H301914 as tb3_H301914" _
            & ",tb3.H301915 as tb3_H301915" _
            & ",tb4.H401101 as tb4_H401101" _
            & ",tb4.H401102 as tb4_H401102" _
            & ",tb4.H401103 as tb4_H401103" _
            & ",tb4.H401104 as tb4_H401104" _
            & ",tb4.H401105 as tb4_H401105" _
            & ",tb4.H401106 as tb4_H401106" _
            & ",tb4.H401107 as tb4_H401107" _
            & ",tb4.H401108 as tb4_H401108" _
            & ",tb4.H401109 as tb4_H401109" _
            & ",tb4.H401110 as tb4_H401110" _
            & ",tb4.H401111 as tb4_H401111" _
            & ",tb4.H401112 as tb4_H401112" _
            & ",tb4.H401113 as tb4_H401113" _
            & ",tb4.H401114 as tb4_H401114" _
            & ",tb4.H401115 as tb4_H401115" _
            & ",tb4.H401201 as tb4_H401201" _
            & ",tb4.H401202 as tb4_H401202" _
            & ",tb4.H401203 as tb4_H401203" _
            & ",tb4.H401204 as tb4_H401204" _
            & ",tb4.H401205 as tb4_H401205" _
            & ",tb4.H401206 as tb4_H401206" _
            & ",tb4.H401207 as tb4_H401207" _
            & ",tb4.H401208 as tb4_H401208" _
            & ",tb4.H401209 as tb4_H401209" _
            & ",tb4.H401210 as tb4_H401210" _
            & ",tb4.H401211 as tb4_H401211" _
            & ",tb4.H401212 as tb4_H401212" _
            & ",tb4.H401213 as tb4_H401213" _
            & ",tb4.H401214 as tb4_H401214" _
            & ",tb4.H401215 as tb4_H401215" _
            & ",tb4.H401301 as tb4_H401301" _
            & ",tb4.H401302 as tb4_H401302" _
            & ",tb4.H401303 as tb4_H401303" _
            & ",tb4.H401304 as tb4_H401304" _
            & ",tb4.H401305 as tb4_H401305" _
            & ",tb4.H401306 as tb4_H401306" _
            & ",tb4.H401307 as tb4_H401307" _
            & ",tb4.H401308 as tb4_H401308" _
            & ",tb4.H401309 as tb4_H401309" _
            & ",tb4.H401310 as tb4_H401310" _
            & ",tb4.H401311 as tb4_H401311" _
            & ",tb4.H401312 as tb4_H401312" _
            & ",tb4.H401313 as tb4_H401313" _
            & ",tb4.H401314 as tb4_H401314" _
            & ",tb4.H401315 as tb4_H401315" _
            & ",tb4.H401401 as tb4_H401401" _
            & ",tb4.H401402 as tb4_H401402" _
            & ",tb4.H401403 as tb4_H401403" _
            & ",tb4.H401404 as tb4_H401404" _
            & ",tb4.H401405 as tb4_H401405" _
            & ",tb4.H401406 as tb4_H401406" _
            & ",tb4.H401407 as tb4_H401407" _
            & ",tb4.H401408 as tb4_H401408" _
            & ",tb4.H401409 as tb4_H401409" _
            & ",tb4.H401410 as tb4_H401410" _
            & ",tb4.H401411 as tb4_H401411" _
            & ",tb4.H401412 as tb4_H401412" _
            & ",tb4.H401413 as tb4_H401413" _
            & ",tb4.H401414 as tb4_H401414" _
            & ",tb4.H401415 as tb4_H401415" _
            & ",tb4.H401501 as tb4_H401501" _
            & ",tb4.H401502 as tb4_H401502" _
            & ",tb4.H401503 as tb4_H401503" _
            & ",tb4.H401504 as tb4_H401504" _
            & ",tb4.H401505 as tb4_H401505" _
            & ",tb4.H401506 as tb4_H401506" _
            & ",tb4.H401507 as tb4_H401507" _
            & ",tb4.H401508 as tb4_H401508" _
            & ",tb4.H401509 as tb4_H401509" _
            & ",tb4.H401510 as tb4_H401510" _
            & ",tb4.H401511 as tb4_H401511" _
            & ",tb4.H401512 as tb4_H401512" _
            & ",tb4.H401513 as tb4_H401513" _
            & ",tb4.H401514 as tb4_H401514" _
            & ",tb4.H401515 as tb4_H401515" _
            & ",tb4.H401701 as tb4_H401701" _
            & ",tb4.H401702 as tb4_H401702" _
            & ",tb4.H401703 as tb4_H401703" _
            & ",tb4.H401704 as tb4_H401704" _
            & ",tb4.H401705 as tb4_H401705" _
            & ",tb4.H401706 as tb4_H401706" _
            & ",tb4.H401707 as tb4_H401707" _
            & ",tb4.H401708 as tb4_H401708" _
            & ",tb4.H401709 as tb4_H401709" _
            & ",tb4.H401710 as tb4_H401710" _
            & ",tb4.H401711 as tb4_H401711" _
            & ",tb4.H401712 as tb4_H401712" _
            & ",tb4.H401713 as tb4_H401713" _
            & ",tb4.H401714 as tb4_H401714" _
            & ",tb4.H401715 as tb4_H401715" _
            & ",tb4.H401801 as tb4_H401801" _
            & ",tb4.H401802 as tb4_H401802" _
            & ",tb4.H401803 as tb4_H401803" _
            & ",tb4.H401804 as tb4_H401804" _
            & ",tb4.H401805 as tb4_H401805" _
            & ",tb4.H401806 as tb4_H401806" _
            & ",tb4.H401807 as tb4_H401807" _
            & ",tb4.H401808 as tb4_H401808" _
            & ",tb4.H401809 as tb4_H401809" _
            & ",tb4.H401810 as tb4_H401810" _
            & ",tb4.H401811 as tb4_H401811" _
            & ",tb4.H401812 as tb4_H401812" _
            & ",tb4.H401813 as tb4_H401813" _
            & ",tb4.H401814 as tb4_H401814" _
            & ",tb4.H401815 as tb4_H401815" _
            & ",tb4.H401001 as tb4_H401001" _
            & ",tb4.H401002 as tb4_H401002" _
            & ",tb4.H401003 as tb4_H401003" _
            & ",tb4.H401004 as tb4_H401004" _
            & ",tb4.H401005 as tb4_H401005" _
            & ",tb4.H401006 as tb4_H401006" _
            & ",tb4.H401007 as tb4_H401007" _
            & ",tb4.H401008 as tb4_H401008" _
            & ",tb4.H401009 as tb4_H401009" _
            & ",tb4.H401010 as tb4_H401010" _
            & ",tb4.H401011 as tb4_H401011" _
            & ",tb4.H401012 as tb4_H401012" _
            & ",tb4.H401013 as tb4_H401013" _
            & ",tb4.H401014 as tb4_H401014" _
            & ",tb4.H401015 as tb4_H401015" _
            & ",tb4.H401901 as tb4_H401901" _
            & ",tb4.H401902 as tb4_H401902" _
            & ",tb4.H401903 as tb4_H401903" _
            & ",tb4.H401904 as tb4_H401904" _
            & ",tb4.H401905 as tb4_H401905" _
            & ",tb4.H401906 as tb4_H401906" _
            & ",tb4.H401907 as tb4_H401907" _
            & ",tb4.H401908 as tb4_H401908" _
            & ",tb4.H401909 as tb4_H401909" _
            & ",tb4.H401910 as tb4_H401910" _
            & ",tb4.H401911 as tb4_H401911" _
            & ",tb4.H401912 as tb4_H401912" _
            & ",tb4.H401913 as tb4_H401913" _
            & ",tb4.H401914 as tb4_H401914" _
            & ",tb4.H401915 as tb4_H401915" _
            & ",(select H1501 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H1501" _
            & ",(select H1502 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H1502" _
            & ",(select H1503 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H1503" _
            & ",(select H1504 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H1504" _
            & ",(select H1505 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H1505" _
            & ",(select H1506 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H1506" _
            & ",(select H1508 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H1508" _
            & ",(select H1509 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H1509" _
            & ",(select H2501 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H2501" _
            & ",(select H2502 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H2502" _
            & ",(select H2503 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H2503" _
            & ",(select H2504 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H2504" _
            & ",(select H2505 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H2505" _
            & ",(select H2506 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H2506" _
            & ",(select H2508 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H2508" _
            & ",(select H2509 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H2509" _
            & ",(select H3501 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H3501" _
            & ",(select H3502 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H3502" _
            & ",(select H3503 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H3503" _
            & ",(select H3504 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H3504" _
            & ",(select H3505 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H3505" _
            & ",(select H3508 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H3508" _
            & ",(select H3509 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H3509" _
            & ",(select H4501 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H4501" _
            & ",(select H4502 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H4502" _
            & ",(select H4503 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H4503" _
            & ",(select H4504 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H4504" _
            & ",(select H4505 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H4505" _
            & ",(select H4508 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H4508" _
            & ",(select H4509 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H4509" _
            & ",(select H0151 from HENY092F22 where " _
            &              " NENDO=tb1.NENDO " _
            &          " and  TCD=tb1.TCD " _
            &          " and  HCD=tb1.HCD) as H0151" _
            & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02" _
            & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01" _
            & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki" _
            & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1" _
            & ", hm1.TNM as hm1_TNM" _
            & ", hm1.HNM as hm1_HNM" _
            & ", tm1.TNM as tm1_TNM" _
            & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd" _
            & ", jm1.印刷F as jm1_印刷F" _
            & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付" _
            & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間" _
            & ", gm1.GENGO as gm1_GENGO" _
            & ", gm1.SDATE as gm1_SDATE" _
            & ", gm2.GENGO as gm2_GENGO" _
            & ", gm2.SDATE as gm2_SDATE" _
            & ", gm3.GENGO as gm3_GENGO" _
            & ", gm3.SDATE as gm3_SDATE"
        ' stuki is declared before the FROM clause is built because it is used twice: as a literal
        ' output column and as the lookup date for the gm3 join.
        Dim stuki As Date
        ' VB's And binds tighter than Or, so the test reads (1 <= n <= 299) Or n = 0 Or n = 999.
        ' Matching values step three months back from gﾈﾝｹﾞﾂ, and all others step two months back.
        ' For example, with gﾈﾝｹﾞﾂ = 2020/06/01, n = 150 gives 2020/03/01 and n = 300 gives
        ' 2020/04/01. IIf evaluates both DateAdd branches before choosing, and its Object result
        ' is converted to Date on assignment.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is embedded as a quoted string through VB's implicit Date-to-String conversion.
        ' The text shape therefore follows the current culture, unlike the yyyyMMdd form used for
        ' the GENGO joins below.
        SQL = SQL & ",'" & stuki & "' as stuki"

        ' The three inner joins keep only keys that exist in all four tables for the same NENDO,
        ' TCD and HCD; a key missing from any one of them drops out of the report entirely. The
        ' master joins are left joins, so a key with no 保険者マスタ, 都道府県ﾏｽﾀ or 状況F row still prints,
        ' with those columns NULL. The 状況F join is limited to rows with DIV = 'H'. A NULL
        ' hm1.oldhcd fails the "> 0" test in the CASE, so the output falls back to hcd. FM000 pads
        ' to three digits without a leading space, so 7 becomes "007".
        SQL = SQL _
            &  " from HENYFINP12 as tb1" _
            &  " inner join HENYFINP22 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD" _
            &  " inner join HENYFINP32 as tb3 on tb1.NENDO =  tb3.NENDO and tb1.TCD =  tb3.TCD and tb1.HCD =  tb3.HCD" _
            &  " inner join HENYFINP42 as tb4 on tb1.NENDO =  tb4.NENDO and tb1.TCD =  tb4.TCD and tb1.HCD =  tb4.HCD" _
            &  " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD" _
            &  " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD" _
            &  " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' Only this exact year value changes which date the gm1 era lookup uses. Every other year
        ' uses gﾈﾝﾄﾞ itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' For gﾈﾝﾄﾞ = 2019/01/01 the lookup date is five months later, 2019/06/01, written as
            ' '20190601'. gm1 then takes the GENGO row whose SDATE..EDATE range contains that date
            ' rather than 20190101. The eight-digit yyyyMMdd strings compare in the same order as
            ' the dates, which makes the string range test work.
            SQL = SQL & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' The general case matches gm1 on gﾈﾝﾄﾞ itself. For example, 2020/01/01 becomes
            ' '20200101', and the join picks the GENGO row whose range contains it. No matching
            ' row leaves gm1_GENGO and gm1_SDATE NULL.
            SQL = SQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 is matched on gﾈﾝｹﾞﾂ in the same way. None of the GENGO joins references tb1, so
        ' each one attaches the same GENGO row to every output row. If two GENGO ranges both
        ' contained the date, every output row would be duplicated.
        SQL = SQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 uses the stuki computed above, formatted as yyyyMMdd here. Its era values can
        ' therefore differ from gm2 when the two-month or three-month step back crosses a GENGO
        ' boundary.
        SQL = SQL & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' The filter limits output to one year and one TCD. gﾈﾝﾄﾞ is concatenated into a quoted
        ' literal through implicit Date-to-String conversion. gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ is inserted unquoted,
        ' so it must convert to a numeric literal. If no key matches in all four tables, the query
        ' returns no rows.
        SQL = SQL _
            & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
            & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' The output is ordered by tb1.hcd ascending. Within the single NENDO/TCD chosen above,
        ' this gives one row per HCD in key order, rather than ordering by the padded hm1_hcd
        ' display value.
        SQL = SQL & " ORDER BY tb1.hcd "
        ' Terminates the statement text before it is passed on.
        SQL = SQL & ";"

        ' Every failure raised by PrintExec is caught here and rethrown in wrapped form.
        Try
            ' PrintExec receives the report key together with the full SQL text. Only an exact
            ' True result marks success; any other return value leaves the default False in place.
            If PrintExec("H082FZ印", SQL) = True Then
                ' Set only after PrintExec returns True, so a partial or failed run never reports
                ' success.
                H082FZ印_Print = True
            End If
        Catch ex As Exception
            ' The new message is the report key glued directly to the original message with no
            ' separator, for example "H082FZ印" followed by the database error text. The original
            ' exception is kept as InnerException so its type and stack remain available to
            ' callers.
            Throw New Exception("H082FZ印" + ex.Message, ex)
        End Try
    End Function


End Class
