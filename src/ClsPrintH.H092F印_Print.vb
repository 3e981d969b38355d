' Builds a single SQL query that pulls one row per matching HCD for the year gﾈﾝﾄﾞ and the TCD
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, then hands it to PrintExec under the name "H092F印". The query inner-joins
' HENYFINP1 (tb1) and HENYFINP2 (tb2) on NENDO, TCD and HCD. It adds one scalar subquery per
' column from HENY101F22, four era labels produced by cm.GetWareki, names from two master tables,
' print-status fields from 状況F, and era names and start dates from three GENGO lookups. The method
' returns True only when PrintExec returns True. Any exception is rethrown with the report name in
' front of its message.
Imports System.Web.Configuration

Imports Microsoft.Reporting.WebForms
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Data.SqlTypes

Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page
#Region " 　プロパティ 　"
#End Region
#Region "　共通クラスのインスタンス 　"

#End Region

#Region "　単票印刷用 　"

    '-------------------------------------------------------------------------------
    '　機能：報告書作成時＞被保険者記録の入力　被保険者台帳印刷
    '　戻値：True-正常終了、False-異常終了
    '-------------------------------------------------------------------------------
    Public Function H092F印_Print() As Boolean

        ' Assigning to the function name sets the return value ahead of time, so every path that
        ' does not reach the success branch of PrintExec returns False.
        H092F印_Print = False
        '印刷データテーブル取得

        Dim strsql As String = ""
        ' The query is built up by string concatenation in a fixed order, so each fragment must
        ' begin with its own comma or space to stay valid SQL once joined.
        strsql = "select "
        ' The three key columns come first; TCD, HCD and NENDO are also the join and subquery keys
        ' used further down.
        strsql &= " tb1.TCD as tb1_TCD"
        strsql &= ",tb1.HCD as tb1_HCD"
        strsql &= ",tb1.NENDO as tb1_NENDO"
        ' The tb1 columns run in nine-column groups per prefix (H10111x through H10191x and
        ' H10101x). Each group is aliased with a tb1_ prefix, so the column names the result set
        ' exposes differ from the table's own names and must match whatever consumes the result.
        strsql &= ",tb1.H101101 as tb1_H101101"
        strsql &= ",tb1.H101102 as tb1_H101102"
        strsql &= ",tb1.H101103 as tb1_H101103"
        strsql &= ",tb1.H101104 as tb1_H101104"
        strsql &= ",tb1.H101105 as tb1_H101105"
        strsql &= ",tb1.H101106 as tb1_H101106"
        strsql &= ",tb1.H101107 as tb1_H101107"
        strsql &= ",tb1.H101108 as tb1_H101108"
        strsql &= ",tb1.H101109 as tb1_H101109"
        strsql &= ",tb1.H101201 as tb1_H101201"
        strsql &= ",tb1.H101202 as tb1_H101202"
        strsql &= ",tb1.H101203 as tb1_H101203"
        strsql &= ",tb1.H101204 as tb1_H101204"
        strsql &= ",tb1.H101205 as tb1_H101205"
        strsql &= ",tb1.H101206 as tb1_H101206"
        strsql &= ",tb1.H101207 as tb1_H101207"
        strsql &= ",tb1.H101208 as tb1_H101208"
        strsql &= ",tb1.H101209 as tb1_H101209"
        strsql &= ",tb1.H101301 as tb1_H101301"
        strsql &= ",tb1.H101302 as tb1_H101302"
        strsql &= ",tb1.H101303 as tb1_H101303"
        strsql &= ",tb1.H101304 as tb1_H101304"
        strsql &= ",tb1.H101305 as tb1_H101305"
        strsql &= ",tb1.H101306 as tb1_H101306"
        strsql &= ",tb1.H101307 as tb1_H101307"
        strsql &= ",tb1.H101308 as tb1_H101308"
        strsql &= ",tb1.H101309 as tb1_H101309"
        strsql &= ",tb1.H101401 as tb1_H101401"
        strsql &= ",tb1.H101402 as tb1_H101402"
        strsql &= ",tb1.H101403 as tb1_H101403"
        strsql &= ",tb1.H101404 as tb1_H101404"
        strsql &= ",tb1.H101405 as tb1_H101405"
        strsql &= ",tb1.H101406 as tb1_H101406"
        strsql &= ",tb1.H101407 as tb1_H101407"
        strsql &= ",tb1.H101408 as tb1_H101408"
        strsql &= ",tb1.H101409 as tb1_H101409"
        strsql &= ",tb1.H101501 as tb1_H101501"
        strsql &= ",tb1.H101502 as tb1_H101502"
        strsql &= ",tb1.H101503 as tb1_H101503"
        strsql &= ",tb1.H101504 as tb1_H101504"
        strsql &= ",tb1.H101505 as tb1_H101505"
        strsql &= ",tb1.H101506 as tb1_H101506"
        strsql &= ",tb1.H101507 as tb1_H101507"
        strsql &= ",tb1.H101508 as tb1_H101508"
        strsql &= ",tb1.H101509 as tb1_H101509"
        strsql &= ",tb1.H101601 as tb1_H101601"
        strsql &= ",tb1.H101602 as tb1_H101602"
        strsql &= ",tb1.H101603 as tb1_H101603"
        strsql &= ",tb1.H101604 as tb1_H101604"
        strsql &= ",tb1.H101605 as tb1_H101605"
        strsql &= ",tb1.H101606 as tb1_H101606"
        strsql &= ",tb1.H101607 as tb1_H101607"
        strsql &= ",tb1.H101608 as tb1_H101608"
        strsql &= ",tb1.H101609 as tb1_H101609"
        strsql &= ",tb1.H101701 as tb1_H101701"
        strsql &= ",tb1.H101702 as tb1_H101702"
        strsql &= ",tb1.H101703 as tb1_H101703"
        strsql &= ",tb1.H101704 as tb1_H101704"
        strsql &= ",tb1.H101705 as tb1_H101705"
        strsql &= ",tb1.H101706 as tb1_H101706"
        strsql &= ",tb1.H101707 as tb1_H101707"
        strsql &= ",tb1.H101708 as tb1_H101708"
        strsql &= ",tb1.H101709 as tb1_H101709"
        strsql &= ",tb1.H101801 as tb1_H101801"
        strsql &= ",tb1.H101802 as tb1_H101802"
        strsql &= ",tb1.H101803 as tb1_H101803"
        strsql &= ",tb1.H101804 as tb1_H101804"
        strsql &= ",tb1.H101805 as tb1_H101805"
        strsql &= ",tb1.H101806 as tb1_H101806"
        strsql &= ",tb1.H101807 as tb1_H101807"
        strsql &= ",tb1.H101808 as tb1_H101808"
        strsql &= ",tb1.H101809 as tb1_H101809"
        strsql &= ",tb1.H101001 as tb1_H101001"
        strsql &= ",tb1.H101002 as tb1_H101002"
        strsql &= ",tb1.H101003 as tb1_H101003"
        strsql &= ",tb1.H101004 as tb1_H101004"
        strsql &= ",tb1.H101005 as tb1_H101005"
        strsql &= ",tb1.H101006 as tb1_H101006"
        strsql &= ",tb1.H101007 as tb1_H101007"
        strsql &= ",tb1.H101008 as tb1_H101008"
        strsql &= ",tb1.H101009 as tb1_H101009"
        strsql &= ",tb1.H101901 as tb1_H101901"
        strsql &= ",tb1.H101902 as tb1_H101902"
        strsql &= ",tb1.H101903 as tb1_H101903"
        strsql &= ",tb1.H101904 as tb1_H101904"
        strsql &= ",tb1.H101905 as tb1_H101905"
        strsql &= ",tb1.H101906 as tb1_H101906"
        strsql &= ",tb1.H101907 as tb1_H101907"
        strsql &= ",tb1.H101908 as tb1_H101908"
        strsql &= ",tb1.H101909 as tb1_H101909"
        ' The second tb1 prefix, H201, repeats the same ten groups of nine columns as H101, giving
        ' 90 columns per prefix.
        strsql &= ",tb1.H201101 as tb1_H201101"
        strsql &= ",tb1.H201102 as tb1_H201102"
        strsql &= ",tb1.H201103 as tb1_H201103"
        strsql &= ",tb1.H201104 as tb1_H201104"
        strsql &= ",tb1.H201105 as tb1_H201105"
        strsql &= ",tb1.H201106 as tb1_H201106"
        strsql &= ",tb1.H201107 as tb1_H201107"
        strsql &= ",tb1.H201108 as tb1_H201108"
        strsql &= ",tb1.H201109 as tb1_H201109"
        strsql &= ",tb1.H201201 as tb1_H201201"
        strsql &= ",tb1.H201202 as tb1_H201202"
        strsql &= ",tb1.H201203 as tb1_H201203"
        strsql &= ",tb1.H201204 as tb1_H201204"
        strsql &= ",tb1.H201205 as tb1_H201205"
        strsql &= ",tb1.H201206 as tb1_H201206"
        strsql &= ",tb1.H201207 as tb1_H201207"
        strsql &= ",tb1.H201208 as tb1_H201208"
        strsql &= ",tb1.H201209 as tb1_H201209"
        strsql &= ",tb1.H201301 as tb1_H201301"
        strsql &= ",tb1.H201302 as tb1_H201302"
        strsql &= ",tb1.H201303 as tb1_H201303"
        strsql &= ",tb1.H201304 as tb1_H201304"
        strsql &= ",tb1.H201305 as tb1_H201305"
        strsql &= ",tb1.H201306 as tb1_H201306"
        strsql &= ",tb1.H201307 as tb1_H201307"
        strsql &= ",tb1.H201308 as tb1_H201308"
        strsql &= ",tb1.H201309 as tb1_H201309"
        strsql &= ",tb1.H201401 as tb1_H201401"
        strsql &= ",tb1.H201402 as tb1_H201402"
        strsql &= ",tb1.H201403 as tb1_H201403"
        strsql &= ",tb1.H201404 as tb1_H201404"
        strsql &= ",tb1.H201405 as tb1_H201405"
        strsql &= ",tb1.H201406 as tb1_H201406"
        strsql &= ",tb1.H201407 as tb1_H201407"
        strsql &= ",tb1.H201408 as tb1_H201408"
        strsql &= ",tb1.H201409 as tb1_H201409"
        strsql &= ",tb1.H201501 as tb1_H201501"
        strsql &= ",tb1.H201502 as tb1_H201502"
        strsql &= ",tb1.H201503 as tb1_H201503"
        strsql &= ",tb1.H201504 as tb1_H201504"
        strsql &= ",tb1.H201505 as tb1_H201505"
        strsql &= ",tb1.H201506 as tb1_H201506"
        strsql &= ",tb1.H201507 as tb1_H201507"
        strsql &= ",tb1.H201508 as tb1_H201508"
        strsql &= ",tb1.H201509 as tb1_H201509"
        strsql &= ",tb1.H201601 as tb1_H201601"
        strsql &= ",tb1.H201602 as tb1_H201602"
        strsql &= ",tb1.H201603 as tb1_H201603"
        strsql &= ",tb1.H201604 as tb1_H201604"
        strsql &= ",tb1.H201605 as tb1_H201605"
        strsql &= ",tb1.H201606 as tb1_H201606"
        strsql &= ",tb1.H201607 as tb1_H201607"
        strsql &= ",tb1.H201608 as tb1_H201608"
        strsql &= ",tb1.H201609 as tb1_H201609"
        strsql &= ",tb1.H201701 as tb1_H201701"
        strsql &= ",tb1.H201702 as tb1_H201702"
        strsql &= ",tb1.H201703 as tb1_H201703"
        strsql &= ",tb1.H201704 as tb1_H201704"
        strsql &= ",tb1.H201705 as tb1_H201705"
        strsql &= ",tb1.H201706 as tb1_H201706"
        strsql &= ",tb1.H201707 as tb1_H201707"
        strsql &= ",tb1.H201708 as tb1_H201708"
        strsql &= ",tb1.H201709 as tb1_H201709"
        strsql &= ",tb1.H201801 as tb1_H201801"
        strsql &= ",tb1.H201802 as tb1_H201802"
        strsql &= ",tb1.H201803 as tb1_H201803"
        strsql &= ",tb1.H201804 as tb1_H201804"
        strsql &= ",tb1.H201805 as tb1_H201805"
        strsql &= ",tb1.H201806 as tb1_H201806"
        strsql &= ",tb1.H201807 as tb1_H201807"
        strsql &= ",tb1.H201808 as tb1_H201808"
        strsql &= ",tb1.H201809 as tb1_H201809"
        strsql &= ",tb1.H201001 as tb1_H201001"
        strsql &= ",tb1.H201002 as tb1_H201002"
        strsql &= ",tb1.H201003 as tb1_H201003"
        strsql &= ",tb1.H201004 as tb1_H201004"
        strsql &= ",tb1.H201005 as tb1_H201005"
        strsql &= ",tb1.H201006 as tb1_H201006"
        strsql &= ",tb1.H201007 as tb1_H201007"
        strsql &= ",tb1.H201008 as tb1_H201008"
        strsql &= ",tb1.H201009 as tb1_H201009"
        strsql &= ",tb1.H201901 as tb1_H201901"
        strsql &= ",tb1.H201902 as tb1_H201902"
        strsql &= ",tb1.H201903 as tb1_H201903"
        strsql &= ",tb1.H201904 as tb1_H201904"
        strsql &= ",tb1.H201905 as tb1_H201905"
        strsql &= ",tb1.H201906 as tb1_H201906"
        strsql &= ",tb1.H201907 as tb1_H201907"
        strsql &= ",tb1.H201908 as tb1_H201908"
        strsql &= ",tb1.H201909 as tb1_H201909"

        ' tb2 columns are aliased with a tb2_ prefix in the same way. The H301 and H401 prefixes
        ' each carry the groups listed here, nine columns per group.
        strsql &= ",tb2.H301101 as tb2_H301101"
        strsql &= ",tb2.H301102 as tb2_H301102"
        strsql &= ",tb2.H301103 as tb2_H301103"
        strsql &= ",tb2.H301104 as tb2_H301104"
        strsql &= ",tb2.H301105 as tb2_H301105"
        strsql &= ",tb2.H301106 as tb2_H301106"
        strsql &= ",tb2.H301107 as tb2_H301107"
        strsql &= ",tb2.H301108 as tb2_H301108"
        strsql &= ",tb2.H301109 as tb2_H301109"
        strsql &= ",tb2.H301201 as tb2_H301201"
        strsql &= ",tb2.H301202 as tb2_H301202"
        strsql &= ",tb2.H301203 as tb2_H301203"
        strsql &= ",tb2.H301204 as tb2_H301204"
        strsql &= ",tb2.H301205 as tb2_H301205"
        strsql &= ",tb2.H301206 as tb2_H301206"
        strsql &= ",tb2.H301207 as tb2_H301207"
        strsql &= ",tb2.H301208 as tb2_H301208"
        strsql &= ",tb2.H301209 as tb2_H301209"
        strsql &= ",tb2.H301301 as tb2_H301301"
        strsql &= ",tb2.H301302 as tb2_H301302"
        strsql &= ",tb2.H301303 as tb2_H301303"
        strsql &= ",tb2.H301304 as tb2_H301304"
        strsql &= ",tb2.H301305 as tb2_H301305"
        strsql &= ",tb2.H301306 as tb2_H301306"
        strsql &= ",tb2.H301307 as tb2_H301307"
        strsql &= ",tb2.H301308 as tb2_H301308"
        strsql &= ",tb2.H301309 as tb2_H301309"
        strsql &= ",tb2.H301401 as tb2_H301401"
        strsql &= ",tb2.H301402 as tb2_H301402"
        strsql &= ",tb2.H301403 as tb2_H301403"
        strsql &= ",tb2.H301404 as tb2_H301404"
        strsql &= ",tb2.H301405 as tb2_H301405"
        strsql &= ",tb2.H301406 as tb2_H301406"
        strsql &= ",tb2.H301407 as tb2_H301407"
        strsql &= ",tb2.H301408 as tb2_H301408"
        strsql &= ",tb2.H301409 as tb2_H301409"
        strsql &= ",tb2.H301501 as tb2_H301501"
        strsql &= ",tb2.H301502 as tb2_H301502"
        strsql &= ",tb2.H301503 as tb2_H301503"
        strsql &= ",tb2.H301504 as tb2_H301504"
        strsql &= ",tb2.H301505 as tb2_H301505"
        strsql &= ",tb2.H301506 as tb2_H301506"
        strsql &= ",tb2.H301507 as tb2_H301507"
        strsql &= ",tb2.H301508 as tb2_H301508"
        strsql &= ",tb2.H301509 as tb2_H301509"
        strsql &= ",tb2.H301701 as tb2_H301701"
        strsql &= ",tb2.H301702 as tb2_H301702"
        strsql &= ",tb2.H301703 as tb2_H301703"
        strsql &= ",tb2.H301704 as tb2_H301704"
        strsql &= ",tb2.H301705 as tb2_H301705"
        strsql &= ",tb2.H301706 as tb2_H301706"
        strsql &= ",tb2.H301707 as tb2_H301707"
        strsql &= ",tb2.H301708 as tb2_H301708"
        strsql &= ",tb2.H301709 as tb2_H301709"
        strsql &= ",tb2.H301801 as tb2_H301801"
        strsql &= ",tb2.H301802 as tb2_H301802"
        strsql &= ",tb2.H301803 as tb2_H301803"
        strsql &= ",tb2.H301804 as tb2_H301804"
        strsql &= ",tb2.H301805 as tb2_H301805"
        strsql &= ",tb2.H301806 as tb2_H301806"
        strsql &= ",tb2.H301807 as tb2_H301807"
        strsql &= ",tb2.H301808 as tb2_H301808"
        strsql &= ",tb2.H301809 as tb2_H301809"
        strsql &= ",tb2.H301001 as tb2_H301001"
        strsql &= ",tb2.H301002 as tb2_H301002"
        strsql &= ",tb2.H301003 as tb2_H301003"
        strsql &= ",tb2.H301004 as tb2_H301004"
        strsql &= ",tb2.H301005 as tb2_H301005"
        strsql &= ",tb2.H301006 as tb2_H301006"
        strsql &= ",tb2.H301007 as tb2_H301007"
        strsql &= ",tb2.H301008 as tb2_H301008"
        strsql &= ",tb2.H301009 as tb2_H301009"
        strsql &= ",tb2.H301901 as tb2_H301901"
        strsql &= ",tb2.H301902 as tb2_H301902"
        strsql &= ",tb2.H301903 as tb2_H301903"
        strsql &= ",tb2.H301904 as tb2_H301904"
        strsql &= ",tb2.H301905 as tb2_H301905"
        strsql &= ",tb2.H301906 as tb2_H301906"
        strsql &= ",tb2.H301907 as tb2_H301907"
        strsql &= ",tb2.H301908 as tb2_H301908"
        strsql &= ",tb2.H301909 as tb2_H301909"
        ' The H401 columns follow the same group order as H301 above, so a column added to one
        ' prefix is easy to overlook in the other.
        strsql &= ",tb2.H401101 as tb2_H401101"
        strsql &= ",tb2.H401102 as tb2_H401102"
        strsql &= ",tb2.H401103 as tb2_H401103"
        strsql &= ",tb2.H401104 as tb2_H401104"
        strsql &= ",tb2.H401105 as tb2_H401105"
        strsql &= ",tb2.H401106 as tb2_H401106"
        strsql &= ",tb2.H401107 as tb2_H401107"
        strsql &= ",tb2.H401108 as tb2_H401108"
        strsql &= ",tb2.H401109 as tb2_H401109"
        strsql &= ",tb2.H401201 as tb2_H401201"
        strsql &= ",tb2.H401202 as tb2_H401202"
        strsql &= ",tb2.H401203 as tb2_H401203"
        strsql &= ",tb2.H401204 as tb2_H401204"
        strsql &= ",tb2.H401205 as tb2_H401205"
        strsql &= ",tb2.H401206 as tb2_H401206"
        strsql &= ",tb2.H401207 as tb2_H401207"
        strsql &= ",tb2.H401208 as tb2_H401208"
        strsql &= ",tb2.H401209 as tb2_H401209"
        strsql &= ",tb2.H401301 as tb2_H401301"
        strsql &= ",tb2.H401302 as tb2_H401302"
        strsql &= ",tb2.H401303 as tb2_H401303"
        strsql &= ",tb2.H401304 as tb2_H401304"
        strsql &= ",tb2.H401305 as tb2_H401305"
        strsql &= ",tb2.H401306 as tb2_H401306"
        strsql &= ",tb2.H401307 as tb2_H401307"
        strsql &= ",tb2.H401308 as tb2_H401308"
        strsql &= ",tb2.H401309 as tb2_H401309"
        strsql &= ",tb2.H401401 as tb2_H401401"
        strsql &= ",tb2.H401402 as tb2_H401402"
        strsql &= ",tb2.H401403 as tb2_H401403"
        strsql &= ",tb2.H401404 as tb2_H401404"
        strsql &= ",tb2.H401405 as tb2_H401405"
        strsql &= ",tb2.H401406 as tb2_H401406"
        strsql &= ",tb2.H401407 as tb2_H401407"
        strsql &= ",tb2.H401408 as tb2_H401408"
        strsql &= ",tb2.H401409 as tb2_H401409"
        strsql &= ",tb2.H401501 as tb2_H401501"
        strsql &= ",tb2.H401502 as tb2_H401502"
        strsql &= ",tb2.H401503 as tb2_H401503"
        strsql &= ",tb2.H401504 as tb2_H401504"
        strsql &= ",tb2.H401505 as tb2_H401505"
        strsql &= ",tb2.H401506 as tb2_H401506"
        strsql &= ",tb2.H401507 as tb2_H401507"
        strsql &= ",tb2.H401508 as tb2_H401508"
        strsql &= ",tb2.H401509 as tb2_H401509"
        strsql &= ",tb2.H401701 as tb2_H401701"
        strsql &= ",tb2.H401702 as tb2_H401702"
        strsql &= ",tb2.H401703 as tb2_H401703"
        strsql &= ",tb2.H401704 as tb2_H401704"
        strsql &= ",tb2.H401705 as tb2_H401705"
        strsql &= ",tb2.H401706 as tb2_H401706"
        strsql &= ",tb2.H401707 as tb2_H401707"
        strsql &= ",tb2.H401708 as tb2_H401708"
        strsql &= ",tb2.H401709 as tb2_H401709"
        strsql &= ",tb2.H401801 as tb2_H401801"
        strsql &= ",tb2.H401802 as tb2_H401802"
        strsql &= ",tb2.H401803 as tb2_H401803"
        strsql &= ",tb2.H401804 as tb2_H401804"
        strsql &= ",tb2.H401805 as tb2_H401805"
        strsql &= ",tb2.H401806 as tb2_H401806"
        strsql &= ",tb2.H401807 as tb2_H401807"
        strsql &= ",tb2.H401808 as tb2_H401808"
        strsql &= ",tb2.H401809 as tb2_H401809"
        strsql &= ",tb2.H401001 as tb2_H401001"
        strsql &= ",tb2.H401002 as tb2_H401002"
        strsql &= ",tb2.H401003 as tb2_H401003"
        strsql &= ",tb2.H401004 as tb2_H401004"
        strsql &= ",tb2.H401005 as tb2_H401005"
        strsql &= ",tb2.H401006 as tb2_H401006"
        strsql &= ",tb2.H401007 as tb2_H401007"
        strsql &= ",tb2.H401008 as tb2_H401008"
        strsql &= ",tb2.H401009 as tb2_H401009"
        strsql &= ",tb2.H401901 as tb2_H401901"
        strsql &= ",tb2.H401902 as tb2_H401902"
        strsql &= ",tb2.H401903 as tb2_H401903"
        strsql &= ",tb2.H401904 as tb2_H401904"
        strsql &= ",tb2.H401905 as tb2_H401905"
        strsql &= ",tb2.H401906 as tb2_H401906"
        strsql &= ",tb2.H401907 as tb2_H401907"
        strsql &= ",tb2.H401908 as tb2_H401908"
        strsql &= ",tb2.H401909 as tb2_H401909"

        ' Each correlated subquery returns one scalar from HENY101F22 for the current row's NENDO,
        ' TCD and HCD. It yields NULL when no row matches, and the database rejects the query if
        ' more than one row matches that key. The alias is the bare column name, with no table
        ' prefix.
        strsql &= ",(select H1141 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1141"
        strsql &= ",(select H1142 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1142"
        strsql &= ",(select H1143 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1143"
        strsql &= ",(select H1144 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1144"
        strsql &= ",(select H1145 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1145"
        strsql &= ",(select H1146 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1146"
        strsql &= ",(select H1148 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1148"
        strsql &= ",(select H1149 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H1149"
        strsql &= ",(select H2141 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2141"
        strsql &= ",(select H2142 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2142"
        strsql &= ",(select H2143 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2143"
        strsql &= ",(select H2144 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2144"
        strsql &= ",(select H2145 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2145"
        strsql &= ",(select H2146 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2146"
        strsql &= ",(select H2148 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2148"
        strsql &= ",(select H2149 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H2149"
        strsql &= ",(select H3141 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3141"
        strsql &= ",(select H3142 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3142"
        strsql &= ",(select H3143 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3143"
        strsql &= ",(select H3144 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3144"
        strsql &= ",(select H3145 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3145"
        strsql &= ",(select H3148 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3148"
        strsql &= ",(select H3149 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H3149"
        strsql &= ",(select H4141 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4141"
        strsql &= ",(select H4142 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4142"
        strsql &= ",(select H4143 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4143"
        strsql &= ",(select H4144 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4144"
        strsql &= ",(select H4145 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4145"
        strsql &= ",(select H4148 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4148"
        strsql &= ",(select H4149 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H4149"
        ' H0151 is the last subquery column; the list of subquery columns is exactly the set
        ' written here, and a new one needs its own line with the same three-key filter.
        strsql &= ",(select H0151 from HENY101F22 where  NENDO=tb1.NENDO  and  TCD=tb1.TCD  and  HCD=tb1.HCD) as H0151"

        ' The value returned by cm.GetWareki, with every space removed, is embedded as a quoted
        ' constant, so every row carries the same label. This one is computed for gﾈﾝﾄﾞ moved back
        ' two years with DateAdd("yyyy", -2, ...).
        strsql &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"

        ' The four label columns cover year offsets -2, -1, 0 and +1 from gﾈﾝﾄﾞ, in that order,
        ' aliased Wareki02, Wareki01, Wareki and Wareki1.
        strsql &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strsql &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strsql &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        ' hm1 and tm1 come from left joins, so these name columns are NULL when the master row is
        ' absent, and the tb1 row is still returned.
        strsql &= ", hm1.TNM as hm1_TNM"
        strsql &= ", hm1.HNM as hm1_HNM"
        strsql &= ", tm1.TNM as tm1_TNM"
        ' Shows the HCD as three zero-padded digits. When oldhcd is greater than zero it is
        ' formatted instead of hcd; for example, oldhcd 7 gives '007'. A NULL or zero oldhcd falls
        ' through to hcd, so hcd 42 gives '042'. The FM modifier suppresses the leading blank that
        ' to_char would otherwise add.
        strsql &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        ' jm1 is joined only on rows with DIV='H'. Where no such row exists, these status columns
        ' are NULL.
        strsql &= ", jm1.印刷F as jm1_印刷F"
        strsql &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The check time is rendered as 24-hour text, so a time of 14:05:09 is returned as the
        ' string '14:05:09', not as a time value.
        strsql &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' Three separate GENGO lookups give an era name and start date for three different
        ' reference dates: gm1 for gﾈﾝﾄﾞ, gm2 for gﾈﾝｹﾞﾂ and gm3 for day_stuki. They are exposed
        ' under distinct prefixes so they do not collide.
        strsql &= ", gm1.GENGO as gm1_GENGO"
        strsql &= ", gm1.SDATE as gm1_SDATE"
        strsql &= ", gm2.GENGO as gm2_GENGO"
        strsql &= ", gm2.SDATE as gm2_SDATE"
        strsql &= ", gm3.GENGO as gm3_GENGO"
        strsql &= ", gm3.SDATE as gm3_SDATE"

        ' day_stuki holds the reference date that is both emitted as the stuki column and used for
        ' the gm3 era lookup, so the two always agree.
        Dim day_stuki As Date
        ' VB's And binds tighter than Or, so the condition reads as (1 to 299 inclusive) or
        ' exactly 0 or exactly 999. Those values of gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ move gﾈﾝｹﾞﾂ back three months;
        ' any other value, such as 300 or 998, moves it back two. For a gﾈﾝｹﾞﾂ in June, 150 gives
        ' March and 300 gives April. IIf evaluates both DateAdd calls before choosing one.
        day_stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' day_stuki is inserted through VB's default Date-to-String conversion inside quotes, so
        ' the text of stuki follows the current culture's date format rather than the yyyyMMdd
        ' form used in the joins below.
        strsql &= ",'" & day_stuki & "' as stuki"

        ' tb1 drives the result. Because the join to tb2 is an inner join, a tb1 row with no tb2
        ' row for the same NENDO, TCD and HCD is dropped from the printout entirely.
        strsql &= " from HENYFINP1 as tb1"
        strsql &= " inner join HENYFINP2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The master tables are left-joined so a missing master row only blanks the name columns.
        ' hm1 is matched on both TCD and HCD, and tm1 on TCD alone.
        strsql &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strsql &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        ' The DIV='H' condition sits in the join rather than the WHERE clause. Moving it to WHERE
        ' would discard every row lacking an H status record instead of returning NULLs.
        strsql &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' When gﾈﾝﾄﾞ equals the literal compared here, gm1 is matched against the date five months
        ' later; for every other gﾈﾝﾄﾞ it is matched against gﾈﾝﾄﾞ itself. The same shifted date
        ' is used for both range bounds.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' The date is formatted as an eight-digit yyyyMMdd string. In that form, string
            ' comparison against SDATE and EDATE orders the same way as the dates do, which is
            ' what makes the between-style range test work.
            strsql &= " left join GENGO as gm1 on gm1.SDATE <= '" & (DateAdd("M", 5, gﾈﾝﾄﾞ)).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & (DateAdd("M", 5, gﾈﾝﾄﾞ)).ToString("yyyyMMdd") & "'"
        Else
            ' If no GENGO range covers the date, the gm1 columns are NULL. If more than one range
            ' covers it, each tb1 row is repeated once per match.
            strsql &= " left join GENGO as gm1 on gm1.SDATE <= '" & (gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & (gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        End If
        ' gm2 applies the same range test to gﾈﾝｹﾞﾂ itself, with no offset, so its era can differ
        ' from gm1's when the two dates fall in different eras.
        strsql &= " left join GENGO as gm2 on gm2.SDATE <= '" & (gﾈﾝｹﾞﾂ).ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & (gﾈﾝｹﾞﾂ).ToString("yyyyMMdd") & "'"
        ' gm3 uses day_stuki, which is two or three months before gﾈﾝｹﾞﾂ. Its era can therefore
        ' differ from gm2's near an era boundary.
        strsql &= " left join GENGO as gm3 on gm3.SDATE <= '" & (day_stuki).ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & (day_stuki).ToString("yyyyMMdd") & "'"
        ' NENDO is compared as a quoted literal built from gﾈﾝﾄﾞ's default string form, while TCD
        ' is inserted unquoted from gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString. The filter therefore yields only rows
        ' of that year and that one TCD.
        strsql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Rows are ordered by tb1.hcd, not by the displayed hm1_hcd. When oldhcd is set, the
        ' printed codes may therefore not appear in ascending order.
        strsql &= " ORDER BY tb1.hcd "

        ' The statement is closed with a semicolon before being handed over as a single query
        ' string.
        strsql &= ";"


        Try
            ' "H092F印" is passed alongside the SQL as the report identifier. Only an explicit True
            ' result flips the return value, so a False from PrintExec makes this method return
            ' False without raising.
            If Me.PrintExec("H092F印", strsql) = True Then
                H092F印_Print = True
            End If

        Catch ex As Exception
            ' The report name is prepended directly to the original message with no separator, and
            ' the original exception is kept as the inner exception, so callers still see the
            ' underlying stack and type.
            Throw New Exception("H092F印" & ex.Message, ex)
        End Try


    End Function

#End Region

End Class
