' Builds one SQL SELECT for the H083F印 print and passes it to PrintExec, returning True only when
' PrintExec returns True. Each HENYFINP1 (tb1) row for the chosen NENDO and TCD is paired with its
' HENYFINP2 (tb2) row on NENDO, TCD and HCD. The query adds per-row values from HENY09F32, names
' from the master tables, the status row from 状況F, and three GENGO rows picked by date. The
' statement reads gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, which are not set here, so they
' must hold the intended year, year-month, insurer number and prefecture number before the call.
Imports System.Web.UI
Imports Microsoft.Reporting.WebForms


Partial Public Class ClsPrintH
    Inherits Page

    '都道府県番号
    '保険者番号
    '明細に出力する年月度
    '年度

    'Clsｸﾗｽ

#Region " 0F3印刷 "


    '----------------------------------------------------------------------------------
    '　機能：F3印刷時のExecute文作成
    '　引数：なし
    '　戻値：True False
    '---------------------------------------------------------------------------------
    Public Function H083F印_Print() As Boolean
        ' Starts False, so any result from PrintExec other than True makes the function return
        ' False.
        Dim blnRtn As Boolean = False
        ' The statement grows by appending fragments in order. Every fragment after "select "
        ' begins with a comma or a space so the pieces join into valid SQL, and any new fragment
        ' must keep that pattern.
        Dim strSQL As String = ""
        ' Holds the month computed further down. It is both emitted as a literal column and used
        ' to pick the gm3 GENGO row, so the two uses always come from the same value.
        Dim stuki As Date

        '------------------------------------------------------------------------------
        '帳票への出力対象をＳＱＬ文にし設定
        '------------------------------------------------------------------------------
        strSQL = "select "
        ' The first three columns are the key shared by tb1, tb2, HENY09F32 and 状況F. Each selected
        ' column is renamed with its table alias and an underscore, so tb1.H101101 becomes
        ' tb1_H101101. These names are what the consumer of the result set receives, so renaming
        ' one here breaks any lookup by the old name.
        strSQL = strSQL & " tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        ' The tb1 H101 columns come in ten runs of nine: H1011nn through H1018nn, then H1010nn,
        ' then H1019nn, each with suffixes 01 to 09, for 90 columns. The run order only sets the
        ' column order of the result.
        strSQL = strSQL & ",tb1.H101101 as tb1_H101101"
        strSQL = strSQL & ",tb1.H101102 as tb1_H101102"
        strSQL = strSQL & ",tb1.H101103 as tb1_H101103"
        strSQL = strSQL & ",tb1.H101104 as tb1_H101104"
        strSQL = strSQL & ",tb1.H101105 as tb1_H101105"
        strSQL = strSQL & ",tb1.H101106 as tb1_H101106"
        strSQL = strSQL & ",tb1.H101107 as tb1_H101107"
        strSQL = strSQL & ",tb1.H101108 as tb1_H101108"
        strSQL = strSQL & ",tb1.H101109 as tb1_H101109"
        ' Within each run the digit after H101 names the run and the last two digits give the
        ' position, 01 to 09.
        strSQL = strSQL & ",tb1.H101201 as tb1_H101201"
        strSQL = strSQL & ",tb1.H101202 as tb1_H101202"
        strSQL = strSQL & ",tb1.H101203 as tb1_H101203"
        strSQL = strSQL & ",tb1.H101204 as tb1_H101204"
        strSQL = strSQL & ",tb1.H101205 as tb1_H101205"
        strSQL = strSQL & ",tb1.H101206 as tb1_H101206"
        strSQL = strSQL & ",tb1.H101207 as tb1_H101207"
        strSQL = strSQL & ",tb1.H101208 as tb1_H101208"
        strSQL = strSQL & ",tb1.H101209 as tb1_H101209"

        strSQL = strSQL & ",tb1.H101301 as tb1_H101301"
        strSQL = strSQL & ",tb1.H101302 as tb1_H101302"
        strSQL = strSQL & ",tb1.H101303 as tb1_H101303"
        strSQL = strSQL & ",tb1.H101304 as tb1_H101304"
        strSQL = strSQL & ",tb1.H101305 as tb1_H101305"
        strSQL = strSQL & ",tb1.H101306 as tb1_H101306"
        strSQL = strSQL & ",tb1.H101307 as tb1_H101307"
        strSQL = strSQL & ",tb1.H101308 as tb1_H101308"
        strSQL = strSQL & ",tb1.H101309 as tb1_H101309"

        strSQL = strSQL & ",tb1.H101401 as tb1_H101401"
        strSQL = strSQL & ",tb1.H101402 as tb1_H101402"
        strSQL = strSQL & ",tb1.H101403 as tb1_H101403"
        strSQL = strSQL & ",tb1.H101404 as tb1_H101404"
        strSQL = strSQL & ",tb1.H101405 as tb1_H101405"
        strSQL = strSQL & ",tb1.H101406 as tb1_H101406"
        strSQL = strSQL & ",tb1.H101407 as tb1_H101407"
        strSQL = strSQL & ",tb1.H101408 as tb1_H101408"
        strSQL = strSQL & ",tb1.H101409 as tb1_H101409"

        strSQL = strSQL & ",tb1.H101501 as tb1_H101501"
        strSQL = strSQL & ",tb1.H101502 as tb1_H101502"
        strSQL = strSQL & ",tb1.H101503 as tb1_H101503"
        strSQL = strSQL & ",tb1.H101504 as tb1_H101504"
        strSQL = strSQL & ",tb1.H101505 as tb1_H101505"
        strSQL = strSQL & ",tb1.H101506 as tb1_H101506"
        strSQL = strSQL & ",tb1.H101507 as tb1_H101507"
        strSQL = strSQL & ",tb1.H101508 as tb1_H101508"
        strSQL = strSQL & ",tb1.H101509 as tb1_H101509"

        strSQL = strSQL & ",tb1.H101601 as tb1_H101601"
        strSQL = strSQL & ",tb1.H101602 as tb1_H101602"
        strSQL = strSQL & ",tb1.H101603 as tb1_H101603"
        strSQL = strSQL & ",tb1.H101604 as tb1_H101604"
        strSQL = strSQL & ",tb1.H101605 as tb1_H101605"
        strSQL = strSQL & ",tb1.H101606 as tb1_H101606"
        strSQL = strSQL & ",tb1.H101607 as tb1_H101607"
        strSQL = strSQL & ",tb1.H101608 as tb1_H101608"
        strSQL = strSQL & ",tb1.H101609 as tb1_H101609"

        strSQL = strSQL & ",tb1.H101701 as tb1_H101701"
        strSQL = strSQL & ",tb1.H101702 as tb1_H101702"
        strSQL = strSQL & ",tb1.H101703 as tb1_H101703"
        strSQL = strSQL & ",tb1.H101704 as tb1_H101704"
        strSQL = strSQL & ",tb1.H101705 as tb1_H101705"
        strSQL = strSQL & ",tb1.H101706 as tb1_H101706"
        strSQL = strSQL & ",tb1.H101707 as tb1_H101707"
        strSQL = strSQL & ",tb1.H101708 as tb1_H101708"
        strSQL = strSQL & ",tb1.H101709 as tb1_H101709"

        strSQL = strSQL & ",tb1.H101801 as tb1_H101801"
        strSQL = strSQL & ",tb1.H101802 as tb1_H101802"
        strSQL = strSQL & ",tb1.H101803 as tb1_H101803"
        strSQL = strSQL & ",tb1.H101804 as tb1_H101804"
        strSQL = strSQL & ",tb1.H101805 as tb1_H101805"
        strSQL = strSQL & ",tb1.H101806 as tb1_H101806"
        strSQL = strSQL & ",tb1.H101807 as tb1_H101807"
        strSQL = strSQL & ",tb1.H101808 as tb1_H101808"
        strSQL = strSQL & ",tb1.H101809 as tb1_H101809"

        ' The 0 run sits between the 8 and 9 runs here, and the H201, H301 and H401 sets keep it
        ' in that same place.
        strSQL = strSQL & ",tb1.H101001 as tb1_H101001"
        strSQL = strSQL & ",tb1.H101002 as tb1_H101002"
        strSQL = strSQL & ",tb1.H101003 as tb1_H101003"
        strSQL = strSQL & ",tb1.H101004 as tb1_H101004"
        strSQL = strSQL & ",tb1.H101005 as tb1_H101005"
        strSQL = strSQL & ",tb1.H101006 as tb1_H101006"
        strSQL = strSQL & ",tb1.H101007 as tb1_H101007"
        strSQL = strSQL & ",tb1.H101008 as tb1_H101008"
        strSQL = strSQL & ",tb1.H101009 as tb1_H101009"

        strSQL = strSQL & ",tb1.H101901 as tb1_H101901"
        strSQL = strSQL & ",tb1.H101902 as tb1_H101902"
        strSQL = strSQL & ",tb1.H101903 as tb1_H101903"
        strSQL = strSQL & ",tb1.H101904 as tb1_H101904"
        strSQL = strSQL & ",tb1.H101905 as tb1_H101905"
        strSQL = strSQL & ",tb1.H101906 as tb1_H101906"
        strSQL = strSQL & ",tb1.H101907 as tb1_H101907"
        strSQL = strSQL & ",tb1.H101908 as tb1_H101908"
        strSQL = strSQL & ",tb1.H101909 as tb1_H101909"

        ' tb1 also supplies the H201 set, laid out like H101: runs 1 to 8, then 0, then 9, each 01
        ' to 09, for 90 columns in all.
        strSQL = strSQL & ",tb1.H201101 as tb1_H201101"
        strSQL = strSQL & ",tb1.H201102 as tb1_H201102"
        strSQL = strSQL & ",tb1.H201103 as tb1_H201103"
        strSQL = strSQL & ",tb1.H201104 as tb1_H201104"
        strSQL = strSQL & ",tb1.H201105 as tb1_H201105"
        strSQL = strSQL & ",tb1.H201106 as tb1_H201106"
        strSQL = strSQL & ",tb1.H201107 as tb1_H201107"
        strSQL = strSQL & ",tb1.H201108 as tb1_H201108"
        strSQL = strSQL & ",tb1.H201109 as tb1_H201109"

        strSQL = strSQL & ",tb1.H201201 as tb1_H201201"
        strSQL = strSQL & ",tb1.H201202 as tb1_H201202"
        strSQL = strSQL & ",tb1.H201203 as tb1_H201203"
        strSQL = strSQL & ",tb1.H201204 as tb1_H201204"
        strSQL = strSQL & ",tb1.H201205 as tb1_H201205"
        strSQL = strSQL & ",tb1.H201206 as tb1_H201206"
        strSQL = strSQL & ",tb1.H201207 as tb1_H201207"
        strSQL = strSQL & ",tb1.H201208 as tb1_H201208"
        strSQL = strSQL & ",tb1.H201209 as tb1_H201209"

        strSQL = strSQL & ",tb1.H201301 as tb1_H201301"
        strSQL = strSQL & ",tb1.H201302 as tb1_H201302"
        strSQL = strSQL & ",tb1.H201303 as tb1_H201303"
        strSQL = strSQL & ",tb1.H201304 as tb1_H201304"
        strSQL = strSQL & ",tb1.H201305 as tb1_H201305"
        strSQL = strSQL & ",tb1.H201306 as tb1_H201306"
        strSQL = strSQL & ",tb1.H201307 as tb1_H201307"
        strSQL = strSQL & ",tb1.H201308 as tb1_H201308"
        strSQL = strSQL & ",tb1.H201309 as tb1_H201309"

        strSQL = strSQL & ",tb1.H201401 as tb1_H201401"
        strSQL = strSQL & ",tb1.H201402 as tb1_H201402"
        strSQL = strSQL & ",tb1.H201403 as tb1_H201403"
        strSQL = strSQL & ",tb1.H201404 as tb1_H201404"
        strSQL = strSQL & ",tb1.H201405 as tb1_H201405"
        strSQL = strSQL & ",tb1.H201406 as tb1_H201406"
        strSQL = strSQL & ",tb1.H201407 as tb1_H201407"
        strSQL = strSQL & ",tb1.H201408 as tb1_H201408"
        strSQL = strSQL & ",tb1.H201409 as tb1_H201409"

        strSQL = strSQL & ",tb1.H201501 as tb1_H201501"
        strSQL = strSQL & ",tb1.H201502 as tb1_H201502"
        strSQL = strSQL & ",tb1.H201503 as tb1_H201503"
        strSQL = strSQL & ",tb1.H201504 as tb1_H201504"
        strSQL = strSQL & ",tb1.H201505 as tb1_H201505"
        strSQL = strSQL & ",tb1.H201506 as tb1_H201506"
        strSQL = strSQL & ",tb1.H201507 as tb1_H201507"
        strSQL = strSQL & ",tb1.H201508 as tb1_H201508"
        strSQL = strSQL & ",tb1.H201509 as tb1_H201509"
        strSQL = strSQL & ",tb1.H201601 as tb1_H201601"
        strSQL = strSQL & ",tb1.H201602 as tb1_H201602"
        strSQL = strSQL & ",tb1.H201603 as tb1_H201603"
        strSQL = strSQL & ",tb1.H201604 as tb1_H201604"
        strSQL = strSQL & ",tb1.H201605 as tb1_H201605"
        strSQL = strSQL & ",tb1.H201606 as tb1_H201606"
        strSQL = strSQL & ",tb1.H201607 as tb1_H201607"
        strSQL = strSQL & ",tb1.H201608 as tb1_H201608"
        strSQL = strSQL & ",tb1.H201609 as tb1_H201609"
        strSQL = strSQL & ",tb1.H201701 as tb1_H201701"
        strSQL = strSQL & ",tb1.H201702 as tb1_H201702"
        strSQL = strSQL & ",tb1.H201703 as tb1_H201703"
        strSQL = strSQL & ",tb1.H201704 as tb1_H201704"
        strSQL = strSQL & ",tb1.H201705 as tb1_H201705"
        strSQL = strSQL & ",tb1.H201706 as tb1_H201706"
        strSQL = strSQL & ",tb1.H201707 as tb1_H201707"
        strSQL = strSQL & ",tb1.H201708 as tb1_H201708"
        strSQL = strSQL & ",tb1.H201709 as tb1_H201709"
        strSQL = strSQL & ",tb1.H201801 as tb1_H201801"
        strSQL = strSQL & ",tb1.H201802 as tb1_H201802"
        strSQL = strSQL & ",tb1.H201803 as tb1_H201803"
        strSQL = strSQL & ",tb1.H201804 as tb1_H201804"
        strSQL = strSQL & ",tb1.H201805 as tb1_H201805"
        strSQL = strSQL & ",tb1.H201806 as tb1_H201806"
        strSQL = strSQL & ",tb1.H201807 as tb1_H201807"
        strSQL = strSQL & ",tb1.H201808 as tb1_H201808"
        strSQL = strSQL & ",tb1.H201809 as tb1_H201809"
        strSQL = strSQL & ",tb1.H201001 as tb1_H201001"
        strSQL = strSQL & ",tb1.H201002 as tb1_H201002"
        strSQL = strSQL & ",tb1.H201003 as tb1_H201003"
        strSQL = strSQL & ",tb1.H201004 as tb1_H201004"
        strSQL = strSQL & ",tb1.H201005 as tb1_H201005"
        strSQL = strSQL & ",tb1.H201006 as tb1_H201006"
        strSQL = strSQL & ",tb1.H201007 as tb1_H201007"
        strSQL = strSQL & ",tb1.H201008 as tb1_H201008"
        strSQL = strSQL & ",tb1.H201009 as tb1_H201009"
        strSQL = strSQL & ",tb1.H201901 as tb1_H201901"
        strSQL = strSQL & ",tb1.H201902 as tb1_H201902"
        strSQL = strSQL & ",tb1.H201903 as tb1_H201903"
        strSQL = strSQL & ",tb1.H201904 as tb1_H201904"
        strSQL = strSQL & ",tb1.H201905 as tb1_H201905"
        strSQL = strSQL & ",tb1.H201906 as tb1_H201906"
        strSQL = strSQL & ",tb1.H201907 as tb1_H201907"
        strSQL = strSQL & ",tb1.H201908 as tb1_H201908"
        strSQL = strSQL & ",tb1.H201909 as tb1_H201909"

        ' From here the columns come from tb2. The H301 set has nine runs (1 to 5, 7, 8, 0 and 9)
        ' with no H3016nn run, so it yields 81 columns rather than 90.
        strSQL = strSQL & ",tb2.H301101 as tb2_H301101"
        strSQL = strSQL & ",tb2.H301102 as tb2_H301102"
        strSQL = strSQL & ",tb2.H301103 as tb2_H301103"
        strSQL = strSQL & ",tb2.H301104 as tb2_H301104"
        strSQL = strSQL & ",tb2.H301105 as tb2_H301105"
        strSQL = strSQL & ",tb2.H301106 as tb2_H301106"
        strSQL = strSQL & ",tb2.H301107 as tb2_H301107"
        strSQL = strSQL & ",tb2.H301108 as tb2_H301108"
        strSQL = strSQL & ",tb2.H301109 as tb2_H301109"
        strSQL = strSQL & ",tb2.H301201 as tb2_H301201"
        strSQL = strSQL & ",tb2.H301202 as tb2_H301202"
        strSQL = strSQL & ",tb2.H301203 as tb2_H301203"
        strSQL = strSQL & ",tb2.H301204 as tb2_H301204"
        strSQL = strSQL & ",tb2.H301205 as tb2_H301205"
        strSQL = strSQL & ",tb2.H301206 as tb2_H301206"
        strSQL = strSQL & ",tb2.H301207 as tb2_H301207"
        strSQL = strSQL & ",tb2.H301208 as tb2_H301208"
        strSQL = strSQL & ",tb2.H301209 as tb2_H301209"
        strSQL = strSQL & ",tb2.H301301 as tb2_H301301"
        strSQL = strSQL & ",tb2.H301302 as tb2_H301302"
        strSQL = strSQL & ",tb2.H301303 as tb2_H301303"
        strSQL = strSQL & ",tb2.H301304 as tb2_H301304"
        strSQL = strSQL & ",tb2.H301305 as tb2_H301305"
        strSQL = strSQL & ",tb2.H301306 as tb2_H301306"
        strSQL = strSQL & ",tb2.H301307 as tb2_H301307"
        strSQL = strSQL & ",tb2.H301308 as tb2_H301308"
        strSQL = strSQL & ",tb2.H301309 as tb2_H301309"
        strSQL = strSQL & ",tb2.H301401 as tb2_H301401"
        strSQL = strSQL & ",tb2.H301402 as tb2_H301402"
        strSQL = strSQL & ",tb2.H301403 as tb2_H301403"
        strSQL = strSQL & ",tb2.H301404 as tb2_H301404"
        strSQL = strSQL & ",tb2.H301405 as tb2_H301405"
        strSQL = strSQL & ",tb2.H301406 as tb2_H301406"
        strSQL = strSQL & ",tb2.H301407 as tb2_H301407"
        strSQL = strSQL & ",tb2.H301408 as tb2_H301408"
        strSQL = strSQL & ",tb2.H301409 as tb2_H301409"
        strSQL = strSQL & ",tb2.H301501 as tb2_H301501"
        strSQL = strSQL & ",tb2.H301502 as tb2_H301502"
        strSQL = strSQL & ",tb2.H301503 as tb2_H301503"
        strSQL = strSQL & ",tb2.H301504 as tb2_H301504"
        strSQL = strSQL & ",tb2.H301505 as tb2_H301505"
        strSQL = strSQL & ",tb2.H301506 as tb2_H301506"
        strSQL = strSQL & ",tb2.H301507 as tb2_H301507"
        strSQL = strSQL & ",tb2.H301508 as tb2_H301508"
        strSQL = strSQL & ",tb2.H301509 as tb2_H301509"
        strSQL = strSQL & ",tb2.H301701 as tb2_H301701"
        strSQL = strSQL & ",tb2.H301702 as tb2_H301702"
        strSQL = strSQL & ",tb2.H301703 as tb2_H301703"
        strSQL = strSQL & ",tb2.H301704 as tb2_H301704"
        strSQL = strSQL & ",tb2.H301705 as tb2_H301705"
        strSQL = strSQL & ",tb2.H301706 as tb2_H301706"
        strSQL = strSQL & ",tb2.H301707 as tb2_H301707"
        strSQL = strSQL & ",tb2.H301708 as tb2_H301708"
        strSQL = strSQL & ",tb2.H301709 as tb2_H301709"
        strSQL = strSQL & ",tb2.H301801 as tb2_H301801"
        strSQL = strSQL & ",tb2.H301802 as tb2_H301802"
        strSQL = strSQL & ",tb2.H301803 as tb2_H301803"
        strSQL = strSQL & ",tb2.H301804 as tb2_H301804"
        strSQL = strSQL & ",tb2.H301805 as tb2_H301805"
        strSQL = strSQL & ",tb2.H301806 as tb2_H301806"
        strSQL = strSQL & ",tb2.H301807 as tb2_H301807"
        strSQL = strSQL & ",tb2.H301808 as tb2_H301808"
        strSQL = strSQL & ",tb2.H301809 as tb2_H301809"
        strSQL = strSQL & ",tb2.H301001 as tb2_H301001"
        strSQL = strSQL & ",tb2.H301002 as tb2_H301002"
        strSQL = strSQL & ",tb2.H301003 as tb2_H301003"
        strSQL = strSQL & ",tb2.H301004 as tb2_H301004"
        strSQL = strSQL & ",tb2.H301005 as tb2_H301005"
        strSQL = strSQL & ",tb2.H301006 as tb2_H301006"
        strSQL = strSQL & ",tb2.H301007 as tb2_H301007"
        strSQL = strSQL & ",tb2.H301008 as tb2_H301008"
        strSQL = strSQL & ",tb2.H301009 as tb2_H301009"
        strSQL = strSQL & ",tb2.H301901 as tb2_H301901"
        strSQL = strSQL & ",tb2.H301902 as tb2_H301902"
        strSQL = strSQL & ",tb2.H301903 as tb2_H301903"
        strSQL = strSQL & ",tb2.H301904 as tb2_H301904"
        strSQL = strSQL & ",tb2.H301905 as tb2_H301905"
        strSQL = strSQL & ",tb2.H301906 as tb2_H301906"
        strSQL = strSQL & ",tb2.H301907 as tb2_H301907"
        strSQL = strSQL & ",tb2.H301908 as tb2_H301908"
        strSQL = strSQL & ",tb2.H301909 as tb2_H301909"

        ' The H401 set in tb2 follows the H301 layout exactly, again without a 6 run, for another
        ' 81 columns.
        strSQL = strSQL & ",tb2.H401101 as tb2_H401101"
        strSQL = strSQL & ",tb2.H401102 as tb2_H401102"
        strSQL = strSQL & ",tb2.H401103 as tb2_H401103"
        strSQL = strSQL & ",tb2.H401104 as tb2_H401104"
        strSQL = strSQL & ",tb2.H401105 as tb2_H401105"
        strSQL = strSQL & ",tb2.H401106 as tb2_H401106"
        strSQL = strSQL & ",tb2.H401107 as tb2_H401107"
        strSQL = strSQL & ",tb2.H401108 as tb2_H401108"
        strSQL = strSQL & ",tb2.H401109 as tb2_H401109"
        strSQL = strSQL & ",tb2.H401201 as tb2_H401201"
        strSQL = strSQL & ",tb2.H401202 as tb2_H401202"
        strSQL = strSQL & ",tb2.H401203 as tb2_H401203"
        strSQL = strSQL & ",tb2.H401204 as tb2_H401204"
        strSQL = strSQL & ",tb2.H401205 as tb2_H401205"
        strSQL = strSQL & ",tb2.H401206 as tb2_H401206"
        strSQL = strSQL & ",tb2.H401207 as tb2_H401207"
        strSQL = strSQL & ",tb2.H401208 as tb2_H401208"
        strSQL = strSQL & ",tb2.H401209 as tb2_H401209"
        strSQL = strSQL & ",tb2.H401301 as tb2_H401301"
        strSQL = strSQL & ",tb2.H401302 as tb2_H401302"
        strSQL = strSQL & ",tb2.H401303 as tb2_H401303"
        strSQL = strSQL & ",tb2.H401304 as tb2_H401304"
        strSQL = strSQL & ",tb2.H401305 as tb2_H401305"
        strSQL = strSQL & ",tb2.H401306 as tb2_H401306"
        strSQL = strSQL & ",tb2.H401307 as tb2_H401307"
        strSQL = strSQL & ",tb2.H401308 as tb2_H401308"
        strSQL = strSQL & ",tb2.H401309 as tb2_H401309"
        strSQL = strSQL & ",tb2.H401401 as tb2_H401401"
        strSQL = strSQL & ",tb2.H401402 as tb2_H401402"
        strSQL = strSQL & ",tb2.H401403 as tb2_H401403"
        strSQL = strSQL & ",tb2.H401404 as tb2_H401404"
        strSQL = strSQL & ",tb2.H401405 as tb2_H401405"
        strSQL = strSQL & ",tb2.H401406 as tb2_H401406"
        strSQL = strSQL & ",tb2.H401407 as tb2_H401407"
        strSQL = strSQL & ",tb2.H401408 as tb2_H401408"
        strSQL = strSQL & ",tb2.H401409 as tb2_H401409"
        strSQL = strSQL & ",tb2.H401501 as tb2_H401501"
        strSQL = strSQL & ",tb2.H401502 as tb2_H401502"
        strSQL = strSQL & ",tb2.H401503 as tb2_H401503"
        strSQL = strSQL & ",tb2.H401504 as tb2_H401504"
        strSQL = strSQL & ",tb2.H401505 as tb2_H401505"
        strSQL = strSQL & ",tb2.H401506 as tb2_H401506"
        strSQL = strSQL & ",tb2.H401507 as tb2_H401507"
        strSQL = strSQL & ",tb2.H401508 as tb2_H401508"
        strSQL = strSQL & ",tb2.H401509 as tb2_H401509"
        strSQL = strSQL & ",tb2.H401701 as tb2_H401701"
        strSQL = strSQL & ",tb2.H401702 as tb2_H401702"
        strSQL = strSQL & ",tb2.H401703 as tb2_H401703"
        strSQL = strSQL & ",tb2.H401704 as tb2_H401704"
        strSQL = strSQL & ",tb2.H401705 as tb2_H401705"
        strSQL = strSQL & ",tb2.H401706 as tb2_H401706"
        strSQL = strSQL & ",tb2.H401707 as tb2_H401707"
        strSQL = strSQL & ",tb2.H401708 as tb2_H401708"
        strSQL = strSQL & ",tb2.H401709 as tb2_H401709"
        strSQL = strSQL & ",tb2.H401801 as tb2_H401801"
        strSQL = strSQL & ",tb2.H401802 as tb2_H401802"
        strSQL = strSQL & ",tb2.H401803 as tb2_H401803"
        strSQL = strSQL & ",tb2.H401804 as tb2_H401804"
        strSQL = strSQL & ",tb2.H401805 as tb2_H401805"
        strSQL = strSQL & ",tb2.H401806 as tb2_H401806"
        strSQL = strSQL & ",tb2.H401807 as tb2_H401807"
        strSQL = strSQL & ",tb2.H401808 as tb2_H401808"
        strSQL = strSQL & ",tb2.H401809 as tb2_H401809"
        strSQL = strSQL & ",tb2.H401001 as tb2_H401001"
        strSQL = strSQL & ",tb2.H401002 as tb2_H401002"
        strSQL = strSQL & ",tb2.H401003 as tb2_H401003"
        strSQL = strSQL & ",tb2.H401004 as tb2_H401004"
        strSQL = strSQL & ",tb2.H401005 as tb2_H401005"
        strSQL = strSQL & ",tb2.H401006 as tb2_H401006"
        strSQL = strSQL & ",tb2.H401007 as tb2_H401007"
        strSQL = strSQL & ",tb2.H401008 as tb2_H401008"
        strSQL = strSQL & ",tb2.H401009 as tb2_H401009"
        strSQL = strSQL & ",tb2.H401901 as tb2_H401901"
        strSQL = strSQL & ",tb2.H401902 as tb2_H401902"
        strSQL = strSQL & ",tb2.H401903 as tb2_H401903"
        strSQL = strSQL & ",tb2.H401904 as tb2_H401904"
        strSQL = strSQL & ",tb2.H401905 as tb2_H401905"
        strSQL = strSQL & ",tb2.H401906 as tb2_H401906"
        strSQL = strSQL & ",tb2.H401907 as tb2_H401907"
        strSQL = strSQL & ",tb2.H401908 as tb2_H401908"
        strSQL = strSQL & ",tb2.H401909 as tb2_H401909"

        '単年601_009(H1-KLV09_S028-1/2)に記載がある被扶養者項目
        strSQL = strSQL & ",(select H1141 from HENY09F32 where " & _
                          " NENDO=tb1.NENDO " & _
                          " and  TCD=tb1.TCD " & _
                          " and  HCD=tb1.HCD) as H1141"
        ' Each of these is a correlated scalar subquery on HENY09F32, keyed by the current row's
        ' NENDO, TCD and HCD. When no HENY09F32 row matches, the column is null and the tb1 row is
        ' still returned. When more than one row matches, the database rejects the subquery at run
        ' time, so the key must be unique in HENY09F32. Each column keeps the bare source name,
        ' with no alias prefix.
        strSQL = strSQL & ",(select H1142 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H1142"
        strSQL = strSQL & ",(select H1143 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H1143"
        strSQL = strSQL & ",(select H1144 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H1144"
        strSQL = strSQL & ",(select H1145 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H1145"
        strSQL = strSQL & ",(select H1146 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H1146"
        strSQL = strSQL & ",(select H1148 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H1148"
        strSQL = strSQL & ",(select H1149 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H1149"
        ' The H2 group repeats the H1 group's eight columns: 141 to 146, 148 and 149.
        strSQL = strSQL & ",(select H2141 from HENY09F32 where " & _
                          " NENDO=tb1.NENDO " & _
                          " and  TCD=tb1.TCD " & _
                          " and  HCD=tb1.HCD) as H2141"
        strSQL = strSQL & ",(select H2142 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H2142"
        strSQL = strSQL & ",(select H2143 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H2143"
        strSQL = strSQL & ",(select H2144 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H2144"
        strSQL = strSQL & ",(select H2145 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H2145"
        strSQL = strSQL & ",(select H2146 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H2146"
        strSQL = strSQL & ",(select H2148 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H2148"
        strSQL = strSQL & ",(select H2149 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H2149"
        ' The H3 group takes seven columns, 141 to 145, 148 and 149, with no 146.
        strSQL = strSQL & ",(select H3141 from HENY09F32 where " & _
                          " NENDO=tb1.NENDO " & _
                          " and  TCD=tb1.TCD " & _
                          " and  HCD=tb1.HCD) as H3141"
        strSQL = strSQL & ",(select H3142 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H3142"
        strSQL = strSQL & ",(select H3143 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H3143"
        strSQL = strSQL & ",(select H3144 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H3144"
        strSQL = strSQL & ",(select H3145 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H3145"
        strSQL = strSQL & ",(select H3148 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H3148"
        strSQL = strSQL & ",(select H3149 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H3149"
        ' The H4 group matches the H3 group's seven columns. With the H1 and H2 groups and H0151
        ' below, 31 subquery columns are read from HENY09F32 for each row.
        strSQL = strSQL & ",(select H4141 from HENY09F32 where " & _
                          " NENDO=tb1.NENDO " & _
                          " and  TCD=tb1.TCD " & _
                          " and  HCD=tb1.HCD) as H4141"
        strSQL = strSQL & ",(select H4142 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H4142"
        strSQL = strSQL & ",(select H4143 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H4143"
        strSQL = strSQL & ",(select H4144 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H4144"
        strSQL = strSQL & ",(select H4145 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H4145"
        strSQL = strSQL & ",(select H4148 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H4148"
        strSQL = strSQL & ",(select H4149 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H4149"
        ' H0151 stands alone and closes the HENY09F32 columns; like the others it is null when no
        ' HENY09F32 row matches.
        strSQL = strSQL & ",(select H0151 from HENY09F32 where " & _
                        " NENDO=tb1.NENDO " & _
                        " and  TCD=tb1.TCD " & _
                        " and  HCD=tb1.HCD) as H0151"
        ' These four columns are constants, the same on every row. Each is the value returned by
        ' cm.GetWareki for gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1 years, with all spaces removed and
        ' placed between single quotes as a string literal. The name suffix follows the offset, so
        ' Wareki02 is two years back and Wareki1 is one year ahead.
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        ' hm1 and tm1 come from left joins, so these names are null when the master row is
        ' missing; the row itself is not dropped.
        strSQL = strSQL & ", hm1.TNM as hm1_TNM"
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"

        strSQL = strSQL & ", tm1.TNM as tm1_TNM"

        ' Picks the code to print: hm1.oldhcd when it is greater than zero, otherwise hm1.hcd.
        ' to_char with FM000 pads to three digits with no leading blank, so an oldhcd of 7 gives
        ' 007 and an oldhcd of 0 falls back to hcd. A null oldhcd makes the comparison unknown,
        ' which also falls to hcd, and with no hm1 row at all the result is null.
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        ' Status values from the 状況F row joined with DIV 'H'; they are null when no such row
        ' exists.
        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The time is formatted in SQL as a 24-hour hours:minutes:seconds string, so it arrives as
        ' text rather than as a timestamp.
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' Each GENGO alias is matched by a different date: gm1 by the year, gm2 by the year-month
        ' and gm3 by the stuki month computed below.
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"

        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"

        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"

        '第三期機能　IIf追加
        stuki = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, _
                    DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' stuki is three months before gﾈﾝｹﾞﾂ when the insurer number is 1 to 299, 0 or 999, and
        ' two months before it for any other number. So for a gﾈﾝｹﾞﾂ in June, insurer 150 gets
        ' March and insurer 300 gets April. IIf evaluates both DateAdd calls and returns Object,
        ' which is converted back to Date on assignment. Here the string concatenation turns the
        ' Date into text, so its format follows the current culture, unlike the yyyyMMdd form used
        ' in the gm3 join.
        strSQL = strSQL & ",'" & stuki & "' as stuki"


        ' tb1 drives the query. The inner join to tb2 on all three key columns drops any tb1 row
        ' without a matching tb2 row, and more than one tb2 row per key would repeat the tb1 row.
        strSQL = strSQL & " from HENYFINP1 as tb1"
        strSQL = strSQL & " inner join HENYFINP2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' The masters are left-joined so missing entries leave null names: hm1 matches on TCD and
        ' HCD, tm1 on TCD alone.
        strSQL = strSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        '第3期改修　状況Ｆの結合項目をＴＢＬ委託元にする
        strSQL = strSQL & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD" & _
                                   " and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' Only when gﾈﾝﾄﾞ equals 2019/01/01 is the gm1 lookup date moved five months forward, so
        ' the chosen GENGO row is the one whose SDATE to EDATE range covers 20190601. For any
        ' other year the date is gﾈﾝﾄﾞ itself in yyyyMMdd form.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '改元対応
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" _
                            & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" _
                            & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            '改元なし
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" _
                            & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" _
                            & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 and gm3 are joined by date range alone, with no link to tb1, so each adds its
        ' columns to every row. One output row per HCD holds only while exactly one GENGO row
        ' covers the date: overlapping ranges would multiply rows, and no covering row leaves the
        ' columns null. The comparison is on yyyyMMdd text, which sorts the same as the dates
        ' while SDATE and EDATE use that form.
        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= '" _
                            & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" _
                            & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 uses the same stuki value emitted as a column above, so the era row and the printed
        ' month derive from one date.
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= '" _
                    & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" _
                    & stuki.ToString("yyyyMMdd") & "'"

        ' NENDO is compared with gﾈﾝﾄﾞ converted to text by concatenation, so the match depends on
        ' that text agreeing with how NENDO is stored. The TCD value on the next line is appended
        ' through ToString without quotes and is compared as a number.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        strSQL = strSQL & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        ' Rows are ordered by the current code hcd, not by the hm1_hcd column, so a row showing an
        ' old code still sorts by its current one.
        strSQL = strSQL & " ORDER BY tb1.hcd "
        ' The statement ends with a semicolon, so anything appended after this line would follow
        ' the terminator.
        strSQL = strSQL & ";"
        '----------------------１レコードを表引数にセット
        Try
            ' The report name and the finished statement go to PrintExec. Only a True result sets
            ' the return value; any other result leaves it False.
            If PrintExec("H083F印", strSQL) = True Then
                blnRtn = True
            End If
        Catch ex As Exception
            ' Any exception inside the Try is rethrown with H083F印 prefixed to its message, and
            ' the original is kept as the inner exception. The SQL building above is outside the
            ' Try, so errors there pass through unwrapped.
            Throw New Exception("H083F印" & ex.Message, ex)

        End Try
        Return blnRtn

    End Function

#End Region

End Class
