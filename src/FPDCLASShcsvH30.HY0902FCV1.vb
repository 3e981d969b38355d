Option Strict Off

Partial Public Class FPDCLASShcsvH30


    ''' <summary>
    ''' Writes one CSV file to pPATH: a quoted header row, then one row per joined record, ordered
    ''' by year and then insurer code. Option Strict Off lets reader values, typed Object, be
    ''' compared with "" and passed to Decimal.Parse by late binding. Each data row must give the
    ''' same 376 columns, in the same order, as the header. Every path through the shown code either
    ''' returns True or throws.
    ''' </summary>
    Public Function HY0902FCV1(ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' READER stays Nothing until ExecuteSql2 returns. If creating the header or running the
        ' query fails first, the Finally sees Nothing and skips Dispose. Dispose therefore only
        ' runs on a reader this method actually received.
        Dim READER As System.Data.Odbc.OdbcDataReader = Nothing
        ' SQLSTR grows into one SELECT with 345 aliased items: TCD, NENDO and HCD, then 180
        ' columns from tb1 and 162 from tb2. It is sent to the database in a single call, and only
        ' after the header has been written.
        Dim SQLSTR As String = ""
        ' CSV_STR holds exactly one output line at a time. It first carries the 376 quoted
        ' headings, then each data row in turn, and it is passed to WriteLine only once the line
        ' is complete.
        Dim CSV_STR As String = ""
        ' fileOpen starts False and becomes True only after the StreamWriter exists. The Finally
        ' is the only code that reads it to decide on a second Close.
        Dim fileOpen As Boolean = False
        ' cnt is the number of data rows already written and never counts the header. In the
        ' Finally, 0 means the file is deleted. Any other value is added to HENCNT, so it must
        ' match the rows really on disk.
        Dim cnt As Integer = 0

        ' Every column gets a tb1_ or tb2_ alias, and the row builder reads values by these names.
        ' The output column order is set by the row builder, not by this list. Renaming an alias
        ' means changing the matching READER lookup.
        SQLSTR = "SELECT "

        ' TCD is never written as a column of its own. It appears only inside the criteria of the
        ' name lookup and of every HENY101F22 lookup, inserted without quotes, so the criterion
        ' reads in the form TCD=13.
        SQLSTR &= " tb1.TCD As tb1_TCD"
        ' NENDO is used three ways: converted to era text for the first column, inserted between
        ' single quotes in each HENY101F22 criterion, and used as the first sort key. Only the
        ' first use sees the five-month shift.
        SQLSTR &= ",tb1.NENDO As tb1_NENDO"
        ' HCD is the join key, the second sort key, the padded second column and an unquoted key
        ' in every lookup. Each lookup uses this tb1 value, which equals the tb2 code because the
        ' join matched on it.
        SQLSTR &= ",tb1.HCD As tb1_HCD"
        ' Alias names follow H101{b}0{a}, where b is the position inside a group (0 to 9) and a is
        ' the group (1 to 9). H101001 is group 1, position 0, the quoted text field, and lands in
        ' output column 5.
        SQLSTR &= ",tb1.H101001 As tb1_H101001"
        SQLSTR &= ",tb1.H101101 As tb1_H101101"
        SQLSTR &= ",tb1.H101201 As tb1_H101201"
        SQLSTR &= ",tb1.H101301 As tb1_H101301"
        SQLSTR &= ",tb1.H101401 As tb1_H101401"
        SQLSTR &= ",tb1.H101501 As tb1_H101501"
        ' Position 6 exists in both tb1 blocks, so each tb1 group spends ten output columns.
        ' H101601 lands at column 11. In general an H1 column lands at 5 + 10×(a−1) + b.
        SQLSTR &= ",tb1.H101601 As tb1_H101601"
        ' H101701 is the Decimal-formatted field of group 1. It is written at output column 12
        ' under heading H1017.
        SQLSTR &= ",tb1.H101701 As tb1_H101701"
        SQLSTR &= ",tb1.H101801 As tb1_H101801"
        ' H101901 closes group 01 at column 14. The next alias, H101002, opens group 02 at column
        ' 15.
        SQLSTR &= ",tb1.H101901 As tb1_H101901"
        SQLSTR &= ",tb1.H101002 As tb1_H101002"
        SQLSTR &= ",tb1.H101102 As tb1_H101102"
        SQLSTR &= ",tb1.H101202 As tb1_H101202"
        SQLSTR &= ",tb1.H101302 As tb1_H101302"
        SQLSTR &= ",tb1.H101402 As tb1_H101402"
        SQLSTR &= ",tb1.H101502 As tb1_H101502"
        SQLSTR &= ",tb1.H101602 As tb1_H101602"
        SQLSTR &= ",tb1.H101702 As tb1_H101702"
        SQLSTR &= ",tb1.H101802 As tb1_H101802"
        SQLSTR &= ",tb1.H101902 As tb1_H101902"
        SQLSTR &= ",tb1.H101003 As tb1_H101003"
        SQLSTR &= ",tb1.H101103 As tb1_H101103"
        SQLSTR &= ",tb1.H101203 As tb1_H101203"
        SQLSTR &= ",tb1.H101303 As tb1_H101303"
        SQLSTR &= ",tb1.H101403 As tb1_H101403"
        SQLSTR &= ",tb1.H101503 As tb1_H101503"
        SQLSTR &= ",tb1.H101603 As tb1_H101603"
        SQLSTR &= ",tb1.H101703 As tb1_H101703"
        SQLSTR &= ",tb1.H101803 As tb1_H101803"
        SQLSTR &= ",tb1.H101903 As tb1_H101903"
        SQLSTR &= ",tb1.H101004 As tb1_H101004"
        SQLSTR &= ",tb1.H101104 As tb1_H101104"
        SQLSTR &= ",tb1.H101204 As tb1_H101204"
        SQLSTR &= ",tb1.H101304 As tb1_H101304"
        SQLSTR &= ",tb1.H101404 As tb1_H101404"
        SQLSTR &= ",tb1.H101504 As tb1_H101504"
        SQLSTR &= ",tb1.H101604 As tb1_H101604"
        SQLSTR &= ",tb1.H101704 As tb1_H101704"
        SQLSTR &= ",tb1.H101804 As tb1_H101804"
        SQLSTR &= ",tb1.H101904 As tb1_H101904"
        SQLSTR &= ",tb1.H101005 As tb1_H101005"
        SQLSTR &= ",tb1.H101105 As tb1_H101105"
        SQLSTR &= ",tb1.H101205 As tb1_H101205"
        SQLSTR &= ",tb1.H101305 As tb1_H101305"
        SQLSTR &= ",tb1.H101405 As tb1_H101405"
        SQLSTR &= ",tb1.H101505 As tb1_H101505"
        SQLSTR &= ",tb1.H101605 As tb1_H101605"
        SQLSTR &= ",tb1.H101705 As tb1_H101705"
        SQLSTR &= ",tb1.H101805 As tb1_H101805"
        SQLSTR &= ",tb1.H101905 As tb1_H101905"
        SQLSTR &= ",tb1.H101006 As tb1_H101006"
        SQLSTR &= ",tb1.H101106 As tb1_H101106"
        SQLSTR &= ",tb1.H101206 As tb1_H101206"
        SQLSTR &= ",tb1.H101306 As tb1_H101306"
        SQLSTR &= ",tb1.H101406 As tb1_H101406"
        SQLSTR &= ",tb1.H101506 As tb1_H101506"
        SQLSTR &= ",tb1.H101606 As tb1_H101606"
        SQLSTR &= ",tb1.H101706 As tb1_H101706"
        SQLSTR &= ",tb1.H101806 As tb1_H101806"
        SQLSTR &= ",tb1.H101906 As tb1_H101906"
        SQLSTR &= ",tb1.H101007 As tb1_H101007"
        SQLSTR &= ",tb1.H101107 As tb1_H101107"
        SQLSTR &= ",tb1.H101207 As tb1_H101207"
        SQLSTR &= ",tb1.H101307 As tb1_H101307"
        SQLSTR &= ",tb1.H101407 As tb1_H101407"
        SQLSTR &= ",tb1.H101507 As tb1_H101507"
        SQLSTR &= ",tb1.H101607 As tb1_H101607"
        SQLSTR &= ",tb1.H101707 As tb1_H101707"
        SQLSTR &= ",tb1.H101807 As tb1_H101807"
        SQLSTR &= ",tb1.H101907 As tb1_H101907"
        SQLSTR &= ",tb1.H101008 As tb1_H101008"
        SQLSTR &= ",tb1.H101108 As tb1_H101108"
        SQLSTR &= ",tb1.H101208 As tb1_H101208"
        SQLSTR &= ",tb1.H101308 As tb1_H101308"
        SQLSTR &= ",tb1.H101408 As tb1_H101408"
        SQLSTR &= ",tb1.H101508 As tb1_H101508"
        SQLSTR &= ",tb1.H101608 As tb1_H101608"
        SQLSTR &= ",tb1.H101708 As tb1_H101708"
        SQLSTR &= ",tb1.H101808 As tb1_H101808"
        SQLSTR &= ",tb1.H101908 As tb1_H101908"
        SQLSTR &= ",tb1.H101009 As tb1_H101009"
        SQLSTR &= ",tb1.H101109 As tb1_H101109"
        SQLSTR &= ",tb1.H101209 As tb1_H101209"
        SQLSTR &= ",tb1.H101309 As tb1_H101309"
        SQLSTR &= ",tb1.H101409 As tb1_H101409"
        SQLSTR &= ",tb1.H101509 As tb1_H101509"
        SQLSTR &= ",tb1.H101609 As tb1_H101609"
        SQLSTR &= ",tb1.H101709 As tb1_H101709"
        SQLSTR &= ",tb1.H101809 As tb1_H101809"
        ' H101909 is the last H1 column: group 9, position 9, column 5 + 80 + 9 = 94. The eight H1
        ' extras from HENY101F22 follow in the output at columns 95 to 102, though they are not
        ' part of this SELECT.
        SQLSTR &= ",tb1.H101909 As tb1_H101909"
        ' The H2 block repeats the H1 naming with the prefix H201. Its values are written from
        ' column 103 at 103 + 10×(a−1) + b, so H201701 lands at 110.
        SQLSTR &= ",tb1.H201001 As tb1_H201001"
        SQLSTR &= ",tb1.H201101 As tb1_H201101"
        SQLSTR &= ",tb1.H201201 As tb1_H201201"
        SQLSTR &= ",tb1.H201301 As tb1_H201301"
        SQLSTR &= ",tb1.H201401 As tb1_H201401"
        SQLSTR &= ",tb1.H201501 As tb1_H201501"
        SQLSTR &= ",tb1.H201601 As tb1_H201601"
        SQLSTR &= ",tb1.H201701 As tb1_H201701"
        SQLSTR &= ",tb1.H201801 As tb1_H201801"
        SQLSTR &= ",tb1.H201901 As tb1_H201901"
        SQLSTR &= ",tb1.H201002 As tb1_H201002"
        SQLSTR &= ",tb1.H201102 As tb1_H201102"
        SQLSTR &= ",tb1.H201202 As tb1_H201202"
        SQLSTR &= ",tb1.H201302 As tb1_H201302"
        SQLSTR &= ",tb1.H201402 As tb1_H201402"
        SQLSTR &= ",tb1.H201502 As tb1_H201502"
        SQLSTR &= ",tb1.H201602 As tb1_H201602"
        SQLSTR &= ",tb1.H201702 As tb1_H201702"
        SQLSTR &= ",tb1.H201802 As tb1_H201802"
        SQLSTR &= ",tb1.H201902 As tb1_H201902"
        SQLSTR &= ",tb1.H201003 As tb1_H201003"
        SQLSTR &= ",tb1.H201103 As tb1_H201103"
        SQLSTR &= ",tb1.H201203 As tb1_H201203"
        SQLSTR &= ",tb1.H201303 As tb1_H201303"
        SQLSTR &= ",tb1.H201403 As tb1_H201403"
        SQLSTR &= ",tb1.H201503 As tb1_H201503"
        SQLSTR &= ",tb1.H201603 As tb1_H201603"
        SQLSTR &= ",tb1.H201703 As tb1_H201703"
        SQLSTR &= ",tb1.H201803 As tb1_H201803"
        SQLSTR &= ",tb1.H201903 As tb1_H201903"
        SQLSTR &= ",tb1.H201004 As tb1_H201004"
        SQLSTR &= ",tb1.H201104 As tb1_H201104"
        SQLSTR &= ",tb1.H201204 As tb1_H201204"
        SQLSTR &= ",tb1.H201304 As tb1_H201304"
        SQLSTR &= ",tb1.H201404 As tb1_H201404"
        SQLSTR &= ",tb1.H201504 As tb1_H201504"
        SQLSTR &= ",tb1.H201604 As tb1_H201604"
        SQLSTR &= ",tb1.H201704 As tb1_H201704"
        SQLSTR &= ",tb1.H201804 As tb1_H201804"
        SQLSTR &= ",tb1.H201904 As tb1_H201904"
        SQLSTR &= ",tb1.H201005 As tb1_H201005"
        SQLSTR &= ",tb1.H201105 As tb1_H201105"
        SQLSTR &= ",tb1.H201205 As tb1_H201205"
        SQLSTR &= ",tb1.H201305 As tb1_H201305"
        SQLSTR &= ",tb1.H201405 As tb1_H201405"
        SQLSTR &= ",tb1.H201505 As tb1_H201505"
        SQLSTR &= ",tb1.H201605 As tb1_H201605"
        SQLSTR &= ",tb1.H201705 As tb1_H201705"
        SQLSTR &= ",tb1.H201805 As tb1_H201805"
        SQLSTR &= ",tb1.H201905 As tb1_H201905"
        SQLSTR &= ",tb1.H201006 As tb1_H201006"
        SQLSTR &= ",tb1.H201106 As tb1_H201106"
        SQLSTR &= ",tb1.H201206 As tb1_H201206"
        SQLSTR &= ",tb1.H201306 As tb1_H201306"
        SQLSTR &= ",tb1.H201406 As tb1_H201406"
        SQLSTR &= ",tb1.H201506 As tb1_H201506"
        SQLSTR &= ",tb1.H201606 As tb1_H201606"
        SQLSTR &= ",tb1.H201706 As tb1_H201706"
        SQLSTR &= ",tb1.H201806 As tb1_H201806"
        SQLSTR &= ",tb1.H201906 As tb1_H201906"
        SQLSTR &= ",tb1.H201007 As tb1_H201007"
        SQLSTR &= ",tb1.H201107 As tb1_H201107"
        SQLSTR &= ",tb1.H201207 As tb1_H201207"
        SQLSTR &= ",tb1.H201307 As tb1_H201307"
        SQLSTR &= ",tb1.H201407 As tb1_H201407"
        SQLSTR &= ",tb1.H201507 As tb1_H201507"
        SQLSTR &= ",tb1.H201607 As tb1_H201607"
        SQLSTR &= ",tb1.H201707 As tb1_H201707"
        SQLSTR &= ",tb1.H201807 As tb1_H201807"
        SQLSTR &= ",tb1.H201907 As tb1_H201907"
        SQLSTR &= ",tb1.H201008 As tb1_H201008"
        SQLSTR &= ",tb1.H201108 As tb1_H201108"
        SQLSTR &= ",tb1.H201208 As tb1_H201208"
        SQLSTR &= ",tb1.H201308 As tb1_H201308"
        SQLSTR &= ",tb1.H201408 As tb1_H201408"
        SQLSTR &= ",tb1.H201508 As tb1_H201508"
        SQLSTR &= ",tb1.H201608 As tb1_H201608"
        SQLSTR &= ",tb1.H201708 As tb1_H201708"
        SQLSTR &= ",tb1.H201808 As tb1_H201808"
        SQLSTR &= ",tb1.H201908 As tb1_H201908"
        SQLSTR &= ",tb1.H201009 As tb1_H201009"
        SQLSTR &= ",tb1.H201109 As tb1_H201109"
        SQLSTR &= ",tb1.H201209 As tb1_H201209"
        SQLSTR &= ",tb1.H201309 As tb1_H201309"
        SQLSTR &= ",tb1.H201409 As tb1_H201409"
        SQLSTR &= ",tb1.H201509 As tb1_H201509"
        SQLSTR &= ",tb1.H201609 As tb1_H201609"
        SQLSTR &= ",tb1.H201709 As tb1_H201709"
        SQLSTR &= ",tb1.H201809 As tb1_H201809"
        ' H201909 is the last tb1 item and the 183rd in the select list, and it is written at
        ' output column 192. After it the list switches to tb2 and to groups of nine columns.
        SQLSTR &= ",tb1.H201909 As tb1_H201909"
        ' tb2 groups have no position-6 column (no H3016xx or H4016xx), so each has 9 fields
        ' instead of 10.
        SQLSTR &= ",tb2.H301001 As tb2_H301001"
        ' tb2 positions are packed together in the output. An H3 column lands at 201 + 9×(a−1) +
        ' k, where k equals b for positions 0 to 5 and b − 1 for positions 7 to 9. H301101 has k =
        ' 1 and goes to column 202.
        SQLSTR &= ",tb2.H301101 As tb2_H301101"
        SQLSTR &= ",tb2.H301201 As tb2_H301201"
        SQLSTR &= ",tb2.H301301 As tb2_H301301"
        SQLSTR &= ",tb2.H301401 As tb2_H301401"
        SQLSTR &= ",tb2.H301501 As tb2_H301501"
        ' H301701 follows H301501 directly in this list. With k = 6 it is written at column 207
        ' and is the Decimal-formatted field of H3 group 01.
        SQLSTR &= ",tb2.H301701 As tb2_H301701"
        SQLSTR &= ",tb2.H301801 As tb2_H301801"
        ' H301901 ends H3 group 01 at column 209. H301002 starts group 02 at column 210, nine
        ' columns after group 01 began.
        SQLSTR &= ",tb2.H301901 As tb2_H301901"
        SQLSTR &= ",tb2.H301002 As tb2_H301002"
        SQLSTR &= ",tb2.H301102 As tb2_H301102"
        SQLSTR &= ",tb2.H301202 As tb2_H301202"
        SQLSTR &= ",tb2.H301302 As tb2_H301302"
        SQLSTR &= ",tb2.H301402 As tb2_H301402"
        SQLSTR &= ",tb2.H301502 As tb2_H301502"
        SQLSTR &= ",tb2.H301702 As tb2_H301702"
        SQLSTR &= ",tb2.H301802 As tb2_H301802"
        SQLSTR &= ",tb2.H301902 As tb2_H301902"
        SQLSTR &= ",tb2.H301003 As tb2_H301003"
        SQLSTR &= ",tb2.H301103 As tb2_H301103"
        SQLSTR &= ",tb2.H301203 As tb2_H301203"
        SQLSTR &= ",tb2.H301303 As tb2_H301303"
        SQLSTR &= ",tb2.H301403 As tb2_H301403"
        SQLSTR &= ",tb2.H301503 As tb2_H301503"
        SQLSTR &= ",tb2.H301703 As tb2_H301703"
        SQLSTR &= ",tb2.H301803 As tb2_H301803"
        SQLSTR &= ",tb2.H301903 As tb2_H301903"
        SQLSTR &= ",tb2.H301004 As tb2_H301004"
        SQLSTR &= ",tb2.H301104 As tb2_H301104"
        SQLSTR &= ",tb2.H301204 As tb2_H301204"
        SQLSTR &= ",tb2.H301304 As tb2_H301304"
        SQLSTR &= ",tb2.H301404 As tb2_H301404"
        SQLSTR &= ",tb2.H301504 As tb2_H301504"
        SQLSTR &= ",tb2.H301704 As tb2_H301704"
        SQLSTR &= ",tb2.H301804 As tb2_H301804"
        SQLSTR &= ",tb2.H301904 As tb2_H301904"
        SQLSTR &= ",tb2.H301005 As tb2_H301005"
        SQLSTR &= ",tb2.H301105 As tb2_H301105"
        SQLSTR &= ",tb2.H301205 As tb2_H301205"
        SQLSTR &= ",tb2.H301305 As tb2_H301305"
        SQLSTR &= ",tb2.H301405 As tb2_H301405"
        SQLSTR &= ",tb2.H301505 As tb2_H301505"
        SQLSTR &= ",tb2.H301705 As tb2_H301705"
        SQLSTR &= ",tb2.H301805 As tb2_H301805"
        SQLSTR &= ",tb2.H301905 As tb2_H301905"
        SQLSTR &= ",tb2.H301006 As tb2_H301006"
        SQLSTR &= ",tb2.H301106 As tb2_H301106"
        SQLSTR &= ",tb2.H301206 As tb2_H301206"
        SQLSTR &= ",tb2.H301306 As tb2_H301306"
        SQLSTR &= ",tb2.H301406 As tb2_H301406"
        SQLSTR &= ",tb2.H301506 As tb2_H301506"
        SQLSTR &= ",tb2.H301706 As tb2_H301706"
        SQLSTR &= ",tb2.H301806 As tb2_H301806"
        SQLSTR &= ",tb2.H301906 As tb2_H301906"
        SQLSTR &= ",tb2.H301007 As tb2_H301007"
        SQLSTR &= ",tb2.H301107 As tb2_H301107"
        SQLSTR &= ",tb2.H301207 As tb2_H301207"
        SQLSTR &= ",tb2.H301307 As tb2_H301307"
        SQLSTR &= ",tb2.H301407 As tb2_H301407"
        SQLSTR &= ",tb2.H301507 As tb2_H301507"
        SQLSTR &= ",tb2.H301707 As tb2_H301707"
        SQLSTR &= ",tb2.H301807 As tb2_H301807"
        SQLSTR &= ",tb2.H301907 As tb2_H301907"
        SQLSTR &= ",tb2.H301008 As tb2_H301008"
        SQLSTR &= ",tb2.H301108 As tb2_H301108"
        SQLSTR &= ",tb2.H301208 As tb2_H301208"
        SQLSTR &= ",tb2.H301308 As tb2_H301308"
        SQLSTR &= ",tb2.H301408 As tb2_H301408"
        SQLSTR &= ",tb2.H301508 As tb2_H301508"
        SQLSTR &= ",tb2.H301708 As tb2_H301708"
        SQLSTR &= ",tb2.H301808 As tb2_H301808"
        SQLSTR &= ",tb2.H301908 As tb2_H301908"
        SQLSTR &= ",tb2.H301009 As tb2_H301009"
        SQLSTR &= ",tb2.H301109 As tb2_H301109"
        SQLSTR &= ",tb2.H301209 As tb2_H301209"
        SQLSTR &= ",tb2.H301309 As tb2_H301309"
        SQLSTR &= ",tb2.H301409 As tb2_H301409"
        SQLSTR &= ",tb2.H301509 As tb2_H301509"
        SQLSTR &= ",tb2.H301709 As tb2_H301709"
        SQLSTR &= ",tb2.H301809 As tb2_H301809"
        ' H301909 gives k = 8, so its column is 201 + 72 + 8 = 281, the last H3 core column. The
        ' seven H3 extras then fill columns 282 to 288.
        SQLSTR &= ",tb2.H301909 As tb2_H301909"
        ' The H4 block uses the same packed layout, starting at column 289. H401001 is written at
        ' 289, and an H4 column lands at 289 + 9×(a−1) + k.
        SQLSTR &= ",tb2.H401001 As tb2_H401001"
        SQLSTR &= ",tb2.H401101 As tb2_H401101"
        SQLSTR &= ",tb2.H401201 As tb2_H401201"
        SQLSTR &= ",tb2.H401301 As tb2_H401301"
        SQLSTR &= ",tb2.H401401 As tb2_H401401"
        SQLSTR &= ",tb2.H401501 As tb2_H401501"
        ' H401701 is the Decimal-formatted field of H4 group 01, at column 289 + 6 = 295.
        SQLSTR &= ",tb2.H401701 As tb2_H401701"
        SQLSTR &= ",tb2.H401801 As tb2_H401801"
        SQLSTR &= ",tb2.H401901 As tb2_H401901"
        SQLSTR &= ",tb2.H401002 As tb2_H401002"
        SQLSTR &= ",tb2.H401102 As tb2_H401102"
        SQLSTR &= ",tb2.H401202 As tb2_H401202"
        SQLSTR &= ",tb2.H401302 As tb2_H401302"
        SQLSTR &= ",tb2.H401402 As tb2_H401402"
        SQLSTR &= ",tb2.H401502 As tb2_H401502"
        SQLSTR &= ",tb2.H401702 As tb2_H401702"
        SQLSTR &= ",tb2.H401802 As tb2_H401802"
        SQLSTR &= ",tb2.H401902 As tb2_H401902"
        SQLSTR &= ",tb2.H401003 As tb2_H401003"
        SQLSTR &= ",tb2.H401103 As tb2_H401103"
        SQLSTR &= ",tb2.H401203 As tb2_H401203"
        SQLSTR &= ",tb2.H401303 As tb2_H401303"
        SQLSTR &= ",tb2.H401403 As tb2_H401403"
        SQLSTR &= ",tb2.H401503 As tb2_H401503"
        SQLSTR &= ",tb2.H401703 As tb2_H401703"
        SQLSTR &= ",tb2.H401803 As tb2_H401803"
        SQLSTR &= ",tb2.H401903 As tb2_H401903"
        SQLSTR &= ",tb2.H401004 As tb2_H401004"
        SQLSTR &= ",tb2.H401104 As tb2_H401104"
        SQLSTR &= ",tb2.H401204 As tb2_H401204"
        SQLSTR &= ",tb2.H401304 As tb2_H401304"
        SQLSTR &= ",tb2.H401404 As tb2_H401404"
        SQLSTR &= ",tb2.H401504 As tb2_H401504"
        SQLSTR &= ",tb2.H401704 As tb2_H401704"
        SQLSTR &= ",tb2.H401804 As tb2_H401804"
        SQLSTR &= ",tb2.H401904 As tb2_H401904"
        SQLSTR &= ",tb2.H401005 As tb2_H401005"
        SQLSTR &= ",tb2.H401105 As tb2_H401105"
        SQLSTR &= ",tb2.H401205 As tb2_H401205"
        SQLSTR &= ",tb2.H401305 As tb2_H401305"
        SQLSTR &= ",tb2.H401405 As tb2_H401405"
        SQLSTR &= ",tb2.H401505 As tb2_H401505"
        SQLSTR &= ",tb2.H401705 As tb2_H401705"
        SQLSTR &= ",tb2.H401805 As tb2_H401805"
        SQLSTR &= ",tb2.H401905 As tb2_H401905"
        SQLSTR &= ",tb2.H401006 As tb2_H401006"
        SQLSTR &= ",tb2.H401106 As tb2_H401106"
        SQLSTR &= ",tb2.H401206 As tb2_H401206"
        SQLSTR &= ",tb2.H401306 As tb2_H401306"
        SQLSTR &= ",tb2.H401406 As tb2_H401406"
        SQLSTR &= ",tb2.H401506 As tb2_H401506"
        SQLSTR &= ",tb2.H401706 As tb2_H401706"
        SQLSTR &= ",tb2.H401806 As tb2_H401806"
        SQLSTR &= ",tb2.H401906 As tb2_H401906"
        SQLSTR &= ",tb2.H401007 As tb2_H401007"
        SQLSTR &= ",tb2.H401107 As tb2_H401107"
        SQLSTR &= ",tb2.H401207 As tb2_H401207"
        SQLSTR &= ",tb2.H401307 As tb2_H401307"
        SQLSTR &= ",tb2.H401407 As tb2_H401407"
        SQLSTR &= ",tb2.H401507 As tb2_H401507"
        SQLSTR &= ",tb2.H401707 As tb2_H401707"
        SQLSTR &= ",tb2.H401807 As tb2_H401807"
        SQLSTR &= ",tb2.H401907 As tb2_H401907"
        SQLSTR &= ",tb2.H401008 As tb2_H401008"
        SQLSTR &= ",tb2.H401108 As tb2_H401108"
        SQLSTR &= ",tb2.H401208 As tb2_H401208"
        SQLSTR &= ",tb2.H401308 As tb2_H401308"
        SQLSTR &= ",tb2.H401408 As tb2_H401408"
        SQLSTR &= ",tb2.H401508 As tb2_H401508"
        SQLSTR &= ",tb2.H401708 As tb2_H401708"
        SQLSTR &= ",tb2.H401808 As tb2_H401808"
        SQLSTR &= ",tb2.H401908 As tb2_H401908"
        SQLSTR &= ",tb2.H401009 As tb2_H401009"
        SQLSTR &= ",tb2.H401109 As tb2_H401109"
        SQLSTR &= ",tb2.H401209 As tb2_H401209"
        SQLSTR &= ",tb2.H401309 As tb2_H401309"
        SQLSTR &= ",tb2.H401409 As tb2_H401409"
        SQLSTR &= ",tb2.H401509 As tb2_H401509"
        SQLSTR &= ",tb2.H401709 As tb2_H401709"
        SQLSTR &= ",tb2.H401809 As tb2_H401809"
        ' H401909 is the 345th and last select item, written at output column 289 + 72 + 8 = 369.
        ' The seven H4 extras take columns 370 to 376. The FROM text that follows begins with a
        ' space, so it does not run into this alias.
        SQLSTR &= ",tb2.H401909 As tb2_H401909"

        ' With no WHERE clause, every joined row is exported, across all years and insurers in the
        ' tables.
        SQLSTR &= " from HENYFINP1 As tb1 "
        ' The join matches on HCD alone. A tb1 row without a tb2 match produces no output row. A
        ' tb1 row that matches several tb2 rows is written once per match. NENDO and TCD always
        ' come from tb1.
        SQLSTR &= " inner join HENYFINP2 As tb2 On tb1.HCD =  tb2.HCD"

        ' This ordering is the file's row order. NENDO sorts by its stored column type.
        SQLSTR &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' This False is always overwritten on a normal exit, because any failure leaves by
        ' exception instead.
        HY0902FCV1 = False
        ' Code page 932 is the Windows Shift-JIS encoding. The Japanese headings and names are
        ' written in it, so readers of the file must decode with the same code page.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' The writer is created before the Try, with append False, so an existing file at pPATH is
        ' overwritten. If the path cannot be opened, the exception leaves unwrapped, without the
        ' "HY0902FCV1" prefix, and the Finally below does not run.
        Dim writer As System.IO.StreamWriter = New System.IO.StreamWriter(pPATH, False, enc)
        ' fileOpen records whether the writer still needs closing. It is cleared after the normal
        ' close, so the Finally does not close the writer a second time.
        fileOpen = True
        ' Everything from the header write to the normal Close runs inside this Try. A failure in
        ' the header, the query, any lookup or any row therefore takes the same Catch and Finally
        ' path.
        Try

            'ヘッダー
            CSV_STR = ""

            ' All header fields are quoted. Unlike data rows, the header is written without
            ' CNM_CUT.
            CSV_STR &= """年度"""
            ' This heading sits over the three-digit padded HCD, not over the raw code used inside
            ' the lookups.
            CSV_STR &= ",""保険者番号"""
            ' This heading sits over the name from 保険者マスタ. The name is left as an empty field when
            ' the lookup gives DBNull or an empty string.
            CSV_STR &= ",""保険者名"""
            ' Header layout: 4 leading columns, then H1 with 90 plus 8 extras, H2 with 90 plus 8,
            ' H3 with 81 plus 7, and H4 with 81 plus 7. That makes 376 columns. Adding or removing
            ' a field means changing the SELECT list, this header and the row builder together.
            CSV_STR &= ",""H0151"""
            ' Heading H1{a}{b} pairs with column H101{b}0{a}, where a is the group from 1 to 9 and
            ' b the position from 0 to 9. For example, H1037 pairs with tb1_H101703, a
            ' Decimal-formatted field. The H2, H3 and H4 headings follow the same rule.
            CSV_STR &= ",""H1010"""
            ' H1011 pairs with tb1_H101101, written raw at output column 6.
            CSV_STR &= ",""H1011"""
            CSV_STR &= ",""H1012"""
            CSV_STR &= ",""H1013"""
            CSV_STR &= ",""H1014"""
            CSV_STR &= ",""H1015"""
            CSV_STR &= ",""H1016"""
            CSV_STR &= ",""H1017"""
            CSV_STR &= ",""H1018"""
            ' H1019 pairs with tb1_H101901 at column 14, the last field of group 01.
            CSV_STR &= ",""H1019"""
            ' H1020 pairs with tb1_H101002 at column 15. In all four blocks, a core heading ending
            ' in 0 sits over a quoted text field or an empty field.
            CSV_STR &= ",""H1020"""
            CSV_STR &= ",""H1021"""
            CSV_STR &= ",""H1022"""
            CSV_STR &= ",""H1023"""
            CSV_STR &= ",""H1024"""
            CSV_STR &= ",""H1025"""
            CSV_STR &= ",""H1026"""
            CSV_STR &= ",""H1027"""
            CSV_STR &= ",""H1028"""
            CSV_STR &= ",""H1029"""
            CSV_STR &= ",""H1030"""
            CSV_STR &= ",""H1031"""
            CSV_STR &= ",""H1032"""
            CSV_STR &= ",""H1033"""
            CSV_STR &= ",""H1034"""
            CSV_STR &= ",""H1035"""
            CSV_STR &= ",""H1036"""
            CSV_STR &= ",""H1037"""
            CSV_STR &= ",""H1038"""
            CSV_STR &= ",""H1039"""
            CSV_STR &= ",""H1040"""
            CSV_STR &= ",""H1041"""
            CSV_STR &= ",""H1042"""
            CSV_STR &= ",""H1043"""
            CSV_STR &= ",""H1044"""
            CSV_STR &= ",""H1045"""
            CSV_STR &= ",""H1046"""
            CSV_STR &= ",""H1047"""
            CSV_STR &= ",""H1048"""
            CSV_STR &= ",""H1049"""
            CSV_STR &= ",""H1050"""
            CSV_STR &= ",""H1051"""
            CSV_STR &= ",""H1052"""
            CSV_STR &= ",""H1053"""
            CSV_STR &= ",""H1054"""
            CSV_STR &= ",""H1055"""
            CSV_STR &= ",""H1056"""
            CSV_STR &= ",""H1057"""
            CSV_STR &= ",""H1058"""
            CSV_STR &= ",""H1059"""
            CSV_STR &= ",""H1060"""
            CSV_STR &= ",""H1061"""
            CSV_STR &= ",""H1062"""
            CSV_STR &= ",""H1063"""
            CSV_STR &= ",""H1064"""
            CSV_STR &= ",""H1065"""
            CSV_STR &= ",""H1066"""
            CSV_STR &= ",""H1067"""
            CSV_STR &= ",""H1068"""
            CSV_STR &= ",""H1069"""
            CSV_STR &= ",""H1070"""
            CSV_STR &= ",""H1071"""
            CSV_STR &= ",""H1072"""
            CSV_STR &= ",""H1073"""
            CSV_STR &= ",""H1074"""
            CSV_STR &= ",""H1075"""
            CSV_STR &= ",""H1076"""
            CSV_STR &= ",""H1077"""
            CSV_STR &= ",""H1078"""
            CSV_STR &= ",""H1079"""
            CSV_STR &= ",""H1080"""
            CSV_STR &= ",""H1081"""
            CSV_STR &= ",""H1082"""
            CSV_STR &= ",""H1083"""
            CSV_STR &= ",""H1084"""
            CSV_STR &= ",""H1085"""
            CSV_STR &= ",""H1086"""
            CSV_STR &= ",""H1087"""
            CSV_STR &= ",""H1088"""
            CSV_STR &= ",""H1089"""
            CSV_STR &= ",""H1090"""
            CSV_STR &= ",""H1091"""
            CSV_STR &= ",""H1092"""
            CSV_STR &= ",""H1093"""
            CSV_STR &= ",""H1094"""
            CSV_STR &= ",""H1095"""
            CSV_STR &= ",""H1096"""
            CSV_STR &= ",""H1097"""
            CSV_STR &= ",""H1098"""
            ' H1099 pairs with tb1_H101909 at column 94. Nine groups of ten give the 90 core H1
            ' headings.
            CSV_STR &= ",""H1099"""
            ' There is no H1147 heading. The extra lookups for each block likewise skip position
            ' 47, so headings and values stay aligned.
            CSV_STR &= ",""H1141"""
            ' H1142 sits over the value of column H1142 in HENY101F22, at output column 96. For
            ' every extra heading, the heading text is the same as the column name passed to
            ' Refer2.
            CSV_STR &= ",""H1142"""
            CSV_STR &= ",""H1143"""
            CSV_STR &= ",""H1144"""
            CSV_STR &= ",""H1145"""
            CSV_STR &= ",""H1146"""
            CSV_STR &= ",""H1148"""
            CSV_STR &= ",""H1149"""
            ' H2010 opens the H2 headings at column 103. H2{a}{b} pairs with tb1_H201{b}0{a}, so
            ' H2010 is the quoted text of tb1_H201001.
            CSV_STR &= ",""H2010"""
            CSV_STR &= ",""H2011"""
            CSV_STR &= ",""H2012"""
            CSV_STR &= ",""H2013"""
            CSV_STR &= ",""H2014"""
            CSV_STR &= ",""H2015"""
            CSV_STR &= ",""H2016"""
            CSV_STR &= ",""H2017"""
            CSV_STR &= ",""H2018"""
            CSV_STR &= ",""H2019"""
            CSV_STR &= ",""H2020"""
            CSV_STR &= ",""H2021"""
            CSV_STR &= ",""H2022"""
            CSV_STR &= ",""H2023"""
            CSV_STR &= ",""H2024"""
            CSV_STR &= ",""H2025"""
            CSV_STR &= ",""H2026"""
            CSV_STR &= ",""H2027"""
            CSV_STR &= ",""H2028"""
            CSV_STR &= ",""H2029"""
            CSV_STR &= ",""H2030"""
            CSV_STR &= ",""H2031"""
            CSV_STR &= ",""H2032"""
            CSV_STR &= ",""H2033"""
            CSV_STR &= ",""H2034"""
            CSV_STR &= ",""H2035"""
            CSV_STR &= ",""H2036"""
            CSV_STR &= ",""H2037"""
            CSV_STR &= ",""H2038"""
            CSV_STR &= ",""H2039"""
            CSV_STR &= ",""H2040"""
            CSV_STR &= ",""H2041"""
            CSV_STR &= ",""H2042"""
            CSV_STR &= ",""H2043"""
            CSV_STR &= ",""H2044"""
            CSV_STR &= ",""H2045"""
            CSV_STR &= ",""H2046"""
            ' H2047 is a core heading and is present. It pairs with tb1_H201704, the
            ' Decimal-formatted field of group 4, at column 103 + 30 + 7 = 140. Only the extras
            ' skip the number 47.
            CSV_STR &= ",""H2047"""
            CSV_STR &= ",""H2048"""
            CSV_STR &= ",""H2049"""
            CSV_STR &= ",""H2050"""
            CSV_STR &= ",""H2051"""
            CSV_STR &= ",""H2052"""
            CSV_STR &= ",""H2053"""
            CSV_STR &= ",""H2054"""
            CSV_STR &= ",""H2055"""
            CSV_STR &= ",""H2056"""
            CSV_STR &= ",""H2057"""
            CSV_STR &= ",""H2058"""
            CSV_STR &= ",""H2059"""
            CSV_STR &= ",""H2060"""
            CSV_STR &= ",""H2061"""
            CSV_STR &= ",""H2062"""
            CSV_STR &= ",""H2063"""
            CSV_STR &= ",""H2064"""
            CSV_STR &= ",""H2065"""
            CSV_STR &= ",""H2066"""
            CSV_STR &= ",""H2067"""
            CSV_STR &= ",""H2068"""
            CSV_STR &= ",""H2069"""
            CSV_STR &= ",""H2070"""
            CSV_STR &= ",""H2071"""
            CSV_STR &= ",""H2072"""
            CSV_STR &= ",""H2073"""
            CSV_STR &= ",""H2074"""
            CSV_STR &= ",""H2075"""
            CSV_STR &= ",""H2076"""
            CSV_STR &= ",""H2077"""
            CSV_STR &= ",""H2078"""
            CSV_STR &= ",""H2079"""
            CSV_STR &= ",""H2080"""
            CSV_STR &= ",""H2081"""
            CSV_STR &= ",""H2082"""
            CSV_STR &= ",""H2083"""
            CSV_STR &= ",""H2084"""
            CSV_STR &= ",""H2085"""
            CSV_STR &= ",""H2086"""
            CSV_STR &= ",""H2087"""
            CSV_STR &= ",""H2088"""
            CSV_STR &= ",""H2089"""
            CSV_STR &= ",""H2090"""
            CSV_STR &= ",""H2091"""
            CSV_STR &= ",""H2092"""
            CSV_STR &= ",""H2093"""
            CSV_STR &= ",""H2094"""
            CSV_STR &= ",""H2095"""
            CSV_STR &= ",""H2096"""
            CSV_STR &= ",""H2097"""
            CSV_STR &= ",""H2098"""
            ' H2099 pairs with tb1_H201909 at column 192, the last value in a row that comes from
            ' tb1.
            CSV_STR &= ",""H2099"""
            ' H2141 starts the H2 extras at column 193. Like every extra, its value is fetched
            ' from HENY101F22 with the row's tb1 NENDO, TCD and HCD.
            CSV_STR &= ",""H2141"""
            CSV_STR &= ",""H2142"""
            CSV_STR &= ",""H2143"""
            CSV_STR &= ",""H2144"""
            CSV_STR &= ",""H2145"""
            CSV_STR &= ",""H2146"""
            CSV_STR &= ",""H2148"""
            CSV_STR &= ",""H2149"""
            ' The H3 and H4 headings skip position 6 (H3016, H3026, …) and the extras H3146 and
            ' H3147. This matches the tb2 columns and lookups, which have neither.
            CSV_STR &= ",""H3010"""
            ' H3011 pairs with tb2_H301101 at column 202.
            CSV_STR &= ",""H3011"""
            CSV_STR &= ",""H3012"""
            CSV_STR &= ",""H3013"""
            CSV_STR &= ",""H3014"""
            CSV_STR &= ",""H3015"""
            ' H3017 pairs with tb2_H301701, the Decimal-formatted field, at column 207. It comes
            ' directly after H3015 at column 206.
            CSV_STR &= ",""H3017"""
            CSV_STR &= ",""H3018"""
            ' H3019 pairs with tb2_H301901 at column 209. H3020, which follows it, starts group 02
            ' at column 210.
            CSV_STR &= ",""H3019"""
            CSV_STR &= ",""H3020"""
            CSV_STR &= ",""H3021"""
            CSV_STR &= ",""H3022"""
            CSV_STR &= ",""H3023"""
            CSV_STR &= ",""H3024"""
            CSV_STR &= ",""H3025"""
            CSV_STR &= ",""H3027"""
            CSV_STR &= ",""H3028"""
            CSV_STR &= ",""H3029"""
            CSV_STR &= ",""H3030"""
            CSV_STR &= ",""H3031"""
            CSV_STR &= ",""H3032"""
            CSV_STR &= ",""H3033"""
            CSV_STR &= ",""H3034"""
            CSV_STR &= ",""H3035"""
            CSV_STR &= ",""H3037"""
            CSV_STR &= ",""H3038"""
            CSV_STR &= ",""H3039"""
            CSV_STR &= ",""H3040"""
            CSV_STR &= ",""H3041"""
            CSV_STR &= ",""H3042"""
            CSV_STR &= ",""H3043"""
            CSV_STR &= ",""H3044"""
            CSV_STR &= ",""H3045"""
            CSV_STR &= ",""H3047"""
            CSV_STR &= ",""H3048"""
            CSV_STR &= ",""H3049"""
            CSV_STR &= ",""H3050"""
            CSV_STR &= ",""H3051"""
            CSV_STR &= ",""H3052"""
            CSV_STR &= ",""H3053"""
            CSV_STR &= ",""H3054"""
            CSV_STR &= ",""H3055"""
            CSV_STR &= ",""H3057"""
            CSV_STR &= ",""H3058"""
            CSV_STR &= ",""H3059"""
            CSV_STR &= ",""H3060"""
            CSV_STR &= ",""H3061"""
            CSV_STR &= ",""H3062"""
            CSV_STR &= ",""H3063"""
            CSV_STR &= ",""H3064"""
            CSV_STR &= ",""H3065"""
            CSV_STR &= ",""H3067"""
            CSV_STR &= ",""H3068"""
            CSV_STR &= ",""H3069"""
            CSV_STR &= ",""H3070"""
            CSV_STR &= ",""H3071"""
            CSV_STR &= ",""H3072"""
            CSV_STR &= ",""H3073"""
            CSV_STR &= ",""H3074"""
            CSV_STR &= ",""H3075"""
            CSV_STR &= ",""H3077"""
            CSV_STR &= ",""H3078"""
            CSV_STR &= ",""H3079"""
            CSV_STR &= ",""H3080"""
            CSV_STR &= ",""H3081"""
            CSV_STR &= ",""H3082"""
            CSV_STR &= ",""H3083"""
            CSV_STR &= ",""H3084"""
            CSV_STR &= ",""H3085"""
            CSV_STR &= ",""H3087"""
            CSV_STR &= ",""H3088"""
            CSV_STR &= ",""H3089"""
            CSV_STR &= ",""H3090"""
            CSV_STR &= ",""H3091"""
            CSV_STR &= ",""H3092"""
            CSV_STR &= ",""H3093"""
            CSV_STR &= ",""H3094"""
            CSV_STR &= ",""H3095"""
            CSV_STR &= ",""H3097"""
            CSV_STR &= ",""H3098"""
            ' H3099 pairs with tb2_H301909 at column 281. Nine groups of nine give the 81 core H3
            ' headings.
            CSV_STR &= ",""H3099"""
            ' H3141 starts the seven H3 extras at column 282.
            CSV_STR &= ",""H3141"""
            CSV_STR &= ",""H3142"""
            CSV_STR &= ",""H3143"""
            CSV_STR &= ",""H3144"""
            CSV_STR &= ",""H3145"""
            CSV_STR &= ",""H3148"""
            CSV_STR &= ",""H3149"""
            ' H4010 pairs with tb2_H401001 at column 289, the first H4 value.
            CSV_STR &= ",""H4010"""
            CSV_STR &= ",""H4011"""
            CSV_STR &= ",""H4012"""
            CSV_STR &= ",""H4013"""
            CSV_STR &= ",""H4014"""
            CSV_STR &= ",""H4015"""
            ' H4017 pairs with tb2_H401701 at column 295.
            CSV_STR &= ",""H4017"""
            CSV_STR &= ",""H4018"""
            CSV_STR &= ",""H4019"""
            CSV_STR &= ",""H4020"""
            CSV_STR &= ",""H4021"""
            CSV_STR &= ",""H4022"""
            CSV_STR &= ",""H4023"""
            CSV_STR &= ",""H4024"""
            CSV_STR &= ",""H4025"""
            CSV_STR &= ",""H4027"""
            CSV_STR &= ",""H4028"""
            CSV_STR &= ",""H4029"""
            CSV_STR &= ",""H4030"""
            CSV_STR &= ",""H4031"""
            CSV_STR &= ",""H4032"""
            CSV_STR &= ",""H4033"""
            CSV_STR &= ",""H4034"""
            CSV_STR &= ",""H4035"""
            CSV_STR &= ",""H4037"""
            CSV_STR &= ",""H4038"""
            CSV_STR &= ",""H4039"""
            CSV_STR &= ",""H4040"""
            CSV_STR &= ",""H4041"""
            CSV_STR &= ",""H4042"""
            CSV_STR &= ",""H4043"""
            CSV_STR &= ",""H4044"""
            CSV_STR &= ",""H4045"""
            CSV_STR &= ",""H4047"""
            CSV_STR &= ",""H4048"""
            CSV_STR &= ",""H4049"""
            CSV_STR &= ",""H4050"""
            CSV_STR &= ",""H4051"""
            CSV_STR &= ",""H4052"""
            CSV_STR &= ",""H4053"""
            CSV_STR &= ",""H4054"""
            CSV_STR &= ",""H4055"""
            CSV_STR &= ",""H4057"""
            CSV_STR &= ",""H4058"""
            CSV_STR &= ",""H4059"""
            CSV_STR &= ",""H4060"""
            CSV_STR &= ",""H4061"""
            CSV_STR &= ",""H4062"""
            CSV_STR &= ",""H4063"""
            CSV_STR &= ",""H4064"""
            CSV_STR &= ",""H4065"""
            CSV_STR &= ",""H4067"""
            CSV_STR &= ",""H4068"""
            CSV_STR &= ",""H4069"""
            CSV_STR &= ",""H4070"""
            CSV_STR &= ",""H4071"""
            CSV_STR &= ",""H4072"""
            CSV_STR &= ",""H4073"""
            CSV_STR &= ",""H4074"""
            CSV_STR &= ",""H4075"""
            CSV_STR &= ",""H4077"""
            CSV_STR &= ",""H4078"""
            CSV_STR &= ",""H4079"""
            CSV_STR &= ",""H4080"""
            CSV_STR &= ",""H4081"""
            CSV_STR &= ",""H4082"""
            CSV_STR &= ",""H4083"""
            CSV_STR &= ",""H4084"""
            CSV_STR &= ",""H4085"""
            CSV_STR &= ",""H4087"""
            CSV_STR &= ",""H4088"""
            CSV_STR &= ",""H4089"""
            CSV_STR &= ",""H4090"""
            CSV_STR &= ",""H4091"""
            CSV_STR &= ",""H4092"""
            CSV_STR &= ",""H4093"""
            CSV_STR &= ",""H4094"""
            CSV_STR &= ",""H4095"""
            CSV_STR &= ",""H4097"""
            CSV_STR &= ",""H4098"""
            ' H4099 pairs with tb2_H401909 at column 369, the last core heading before the H4
            ' extras.
            CSV_STR &= ",""H4099"""
            CSV_STR &= ",""H4141"""
            CSV_STR &= ",""H4142"""
            CSV_STR &= ",""H4143"""
            CSV_STR &= ",""H4144"""
            CSV_STR &= ",""H4145"""
            CSV_STR &= ",""H4148"""
            ' H4149 is the 376th and last heading. The header string ends without a comma, and
            ' WriteLine adds the line terminator.
            CSV_STR &= ",""H4149"""
            ' The header goes out before the query runs, so an empty result still leaves a
            ' header-only file until the Finally removes it.
            writer.WriteLine(CSV_STR)

            ' The query runs only after the header is already in the writer's buffer. If
            ' ExecuteSql2 throws, cnt is still 0, so the Finally closes the writer and deletes the
            ' header-only file before the wrapped exception leaves.
            READER = DBJ.ExecuteSql2(SQLSTR, -1)
            ' With no rows the loop is skipped, cnt stays 0, and the file is deleted in the
            ' Finally.
            If READER.HasRows = True Then
                ' Each Read moves to the next joined row in NENDO, then HCD order, and the loop
                ' stops when Read returns False. One pass writes one complete line, so on a normal
                ' finish the number of data lines equals cnt.
                Do Until Not READER.Read
                    ' CSV_STR is reset for each row, so values never carry over from the previous
                    ' record.
                    CSV_STR = ""
                    ' Only a year stored as the text 2019/01/01 is moved forward five months
                    ' before formatting. 2019/01/01 plus five months is 2019/06/01, which falls
                    ' after the Japanese era change of 1 May 2019, while 2019/01/01 falls before
                    ' it. Every other year is formatted from its stored date unchanged, so this
                    ' text must match exactly for the shift to apply.
                    If READER("tb1_NENDO") = "2019/01/01" Then
                        ' The stored value arrives as Object and is converted by late binding for
                        ' DateAdd. The shifted date then goes to GetWareki2 with the same format
                        ' string as the other branch.
                        CSV_STR &= """" & GetWareki2(DateAdd("M", 5, READER("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' Both branches wrap the formatted year in double quotes, so the first
                        ' column is always quoted text.
                        CSV_STR &= """" & GetWareki2(READER("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    ' Val takes the leading numeric part, and "000" pads it to at least three
                    ' digits. "7" gives "007", "45" gives "045" and "1234" gives "1234". Text with
                    ' no leading digits gives 0, which becomes "000". The lookups below use the
                    ' raw HCD, not this padded form.
                    CSV_STR &= "," & Val(READER("tb1_HCD")).ToString("000")
                    ' The name comes from 保険者マスタ keyed by TCD and HCD, and the same lookup runs up
                    ' to three times per row. A non-null, non-empty name is quoted. Otherwise the
                    ' field stays empty, so the column count holds.
                    CSV_STR &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))) = False AndAlso Refer("保険者マスタ", "HNM", "TCD=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD")) & """", "")


                    ' H0151 is looked up in HENY101F22 by NENDO, a quoted literal, and by TCD and
                    ' HCD, both unquoted. The result must parse as a Decimal under the current
                    ' culture, or the export aborts at this row. It is written with four decimals:
                    ' 1.5 gives "1.5000".
                    CSV_STR &= "," & Decimal.Parse(Refer2("HENY101F22", "H0151", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))).ToString("0.0000")

                    ' Each group has the same layout. Position 0 is text, quoted when it is
                    ' non-null and non-empty, otherwise left as an empty field so the column count
                    ' holds. Positions 1–6 and 8–9 are written as the reader returns them,
                    ' unquoted. Position 7 is parsed and written with five decimals. The pattern
                    ' repeats for groups 01 to 09 in all four blocks.
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H101001")) = False AndAlso READER("tb1_H101001") <> "", """" & READER("tb1_H101001") & """", "")
                    ' Raw fields are appended as the reader returns them, with no quoting or
                    ' number formatting.
                    CSV_STR &= "," & READER("tb1_H101101")
                    ' Raw fields are joined with &. In Visual Basic, & treats a DBNull value as an
                    ' empty string, so a null here still produces its comma and an empty column,
                    ' and later values stay in their columns. H101201 is column 7.
                    CSV_STR &= "," & READER("tb1_H101201")
                    CSV_STR &= "," & READER("tb1_H101301")
                    CSV_STR &= "," & READER("tb1_H101401")
                    CSV_STR &= "," & READER("tb1_H101501")
                    ' H101601 is written at column 11. tb1 groups write position 6, unlike the tb2
                    ' groups further on.
                    CSV_STR &= "," & READER("tb1_H101601")
                    ' Position 7 of each group must hold non-null numeric text. Decimal.Parse
                    ' cannot take DBNull or non-numeric text and throws, which aborts the whole
                    ' export. The output has five decimals: 0.25 gives "0.25000", 3 gives
                    ' "3.00000", and 0.123456 rounds to "0.12346".
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H101701")).ToString("0.00000")
                    ' H101801 comes right after the Decimal-formatted field, at column 13, and is
                    ' written raw.
                    CSV_STR &= "," & READER("tb1_H101801")
                    CSV_STR &= "," & READER("tb1_H101901")
                    ' Group 02 starts at column 15. AndAlso skips the text comparison when the
                    ' value is DBNull. A value abc is written as "abc" with its quotes, while
                    ' DBNull and an empty string both leave only the comma.
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H101002")) = False AndAlso READER("tb1_H101002") <> "", """" & READER("tb1_H101002") & """", "")
                    CSV_STR &= "," & READER("tb1_H101102")
                    CSV_STR &= "," & READER("tb1_H101202")
                    CSV_STR &= "," & READER("tb1_H101302")
                    CSV_STR &= "," & READER("tb1_H101402")
                    CSV_STR &= "," & READER("tb1_H101502")
                    CSV_STR &= "," & READER("tb1_H101602")
                    ' H101702 is column 22. Decimal.Parse follows the current culture. Under a
                    ' culture with a period as decimal sign and a comma as group separator,
                    ' "1,234.5" parses to 1234.5 and is written as 1234.50000, so no grouping
                    ' comma reaches the CSV.
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H101702")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H101802")
                    CSV_STR &= "," & READER("tb1_H101902")
                    ' Group 03 starts at column 25. Each later H1 group starts ten columns after
                    ' the one before it.
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H101003")) = False AndAlso READER("tb1_H101003") <> "", """" & READER("tb1_H101003") & """", "")
                    CSV_STR &= "," & READER("tb1_H101103")
                    CSV_STR &= "," & READER("tb1_H101203")
                    CSV_STR &= "," & READER("tb1_H101303")
                    CSV_STR &= "," & READER("tb1_H101403")
                    CSV_STR &= "," & READER("tb1_H101503")
                    CSV_STR &= "," & READER("tb1_H101603")
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H101703")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H101803")
                    CSV_STR &= "," & READER("tb1_H101903")
                    ' Group 04 starts at column 35.
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H101004")) = False AndAlso READER("tb1_H101004") <> "", """" & READER("tb1_H101004") & """", "")
                    CSV_STR &= "," & READER("tb1_H101104")
                    CSV_STR &= "," & READER("tb1_H101204")
                    CSV_STR &= "," & READER("tb1_H101304")
                    CSV_STR &= "," & READER("tb1_H101404")
                    CSV_STR &= "," & READER("tb1_H101504")
                    CSV_STR &= "," & READER("tb1_H101604")
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H101704")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H101804")
                    CSV_STR &= "," & READER("tb1_H101904")
                    ' Group 05 starts at column 45, and its Decimal-formatted field H101705 is at
                    ' column 52.
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H101005")) = False AndAlso READER("tb1_H101005") <> "", """" & READER("tb1_H101005") & """", "")
                    CSV_STR &= "," & READER("tb1_H101105")
                    CSV_STR &= "," & READER("tb1_H101205")
                    CSV_STR &= "," & READER("tb1_H101305")
                    CSV_STR &= "," & READER("tb1_H101405")
                    CSV_STR &= "," & READER("tb1_H101505")
                    CSV_STR &= "," & READER("tb1_H101605")
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H101705")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H101805")
                    CSV_STR &= "," & READER("tb1_H101905")
                    ' Group 06 starts at column 55.
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H101006")) = False AndAlso READER("tb1_H101006") <> "", """" & READER("tb1_H101006") & """", "")
                    CSV_STR &= "," & READER("tb1_H101106")
                    CSV_STR &= "," & READER("tb1_H101206")
                    CSV_STR &= "," & READER("tb1_H101306")
                    CSV_STR &= "," & READER("tb1_H101406")
                    CSV_STR &= "," & READER("tb1_H101506")
                    CSV_STR &= "," & READER("tb1_H101606")
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H101706")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H101806")
                    CSV_STR &= "," & READER("tb1_H101906")
                    ' Group 07 starts at column 65.
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H101007")) = False AndAlso READER("tb1_H101007") <> "", """" & READER("tb1_H101007") & """", "")
                    CSV_STR &= "," & READER("tb1_H101107")
                    CSV_STR &= "," & READER("tb1_H101207")
                    CSV_STR &= "," & READER("tb1_H101307")
                    CSV_STR &= "," & READER("tb1_H101407")
                    CSV_STR &= "," & READER("tb1_H101507")
                    CSV_STR &= "," & READER("tb1_H101607")
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H101707")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H101807")
                    CSV_STR &= "," & READER("tb1_H101907")
                    ' Group 08 starts at column 75.
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H101008")) = False AndAlso READER("tb1_H101008") <> "", """" & READER("tb1_H101008") & """", "")
                    CSV_STR &= "," & READER("tb1_H101108")
                    CSV_STR &= "," & READER("tb1_H101208")
                    CSV_STR &= "," & READER("tb1_H101308")
                    CSV_STR &= "," & READER("tb1_H101408")
                    CSV_STR &= "," & READER("tb1_H101508")
                    CSV_STR &= "," & READER("tb1_H101608")
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H101708")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H101808")
                    CSV_STR &= "," & READER("tb1_H101908")
                    ' Group 09, the last H1 group, starts at column 85.
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H101009")) = False AndAlso READER("tb1_H101009") <> "", """" & READER("tb1_H101009") & """", "")
                    CSV_STR &= "," & READER("tb1_H101109")
                    CSV_STR &= "," & READER("tb1_H101209")
                    CSV_STR &= "," & READER("tb1_H101309")
                    CSV_STR &= "," & READER("tb1_H101409")
                    CSV_STR &= "," & READER("tb1_H101509")
                    CSV_STR &= "," & READER("tb1_H101609")
                    ' H101709 is column 92. Negative values keep their sign: -2 is written as
                    ' -2.00000.
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H101709")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H101809")
                    ' H101909 is column 94, the last tb1 value of the H1 block. After it the row
                    ' switches to lookups for the H1 extras.
                    CSV_STR &= "," & READER("tb1_H101909")

                    ' Eight extra values per block come from HENY101F22, keyed like H0151, with
                    ' one query per value. They are appended as returned, with no parsing or
                    ' quoting. Each row makes 1 + 8 + 8 + 7 + 7 = 31 such lookups plus up to three
                    ' name lookups. 500 rows therefore cost 15,500 lookups plus up to 1,500.
                    CSV_STR &= "," & Refer2("HENY101F22", "H1141", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    ' Every extra uses this criterion shape. For NENDO read as 2019/01/01, TCD 13
                    ' and HCD 7, the criterion reads NENDO='2019/01/01' AND TCD=13 AND HCD=7.
                    ' NENDO here is the stored value, not the shifted date used for the first
                    ' column.
                    CSV_STR &= "," & Refer2("HENY101F22", "H1142", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H1143", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H1144", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H1145", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    ' H1146 is column 100, and H1148 follows it at column 101.
                    CSV_STR &= "," & Refer2("HENY101F22", "H1146", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H1148", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    ' H1149 is column 102, the last value of the H1 block.
                    CSV_STR &= "," & Refer2("HENY101F22", "H1149", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))

                    ' The H2 block starts at column 103 with the quoted text of group 01. The
                    ' tb1_H2 columns use the same ten-position layout as H1.
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H201001")) = False AndAlso READER("tb1_H201001") <> "", """" & READER("tb1_H201001") & """", "")
                    CSV_STR &= "," & READER("tb1_H201101")
                    CSV_STR &= "," & READER("tb1_H201201")
                    CSV_STR &= "," & READER("tb1_H201301")
                    CSV_STR &= "," & READER("tb1_H201401")
                    CSV_STR &= "," & READER("tb1_H201501")
                    CSV_STR &= "," & READER("tb1_H201601")
                    ' H201701 is column 110.
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H201701")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H201801")
                    CSV_STR &= "," & READER("tb1_H201901")
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H201002")) = False AndAlso READER("tb1_H201002") <> "", """" & READER("tb1_H201002") & """", "")
                    CSV_STR &= "," & READER("tb1_H201102")
                    CSV_STR &= "," & READER("tb1_H201202")
                    CSV_STR &= "," & READER("tb1_H201302")
                    CSV_STR &= "," & READER("tb1_H201402")
                    CSV_STR &= "," & READER("tb1_H201502")
                    CSV_STR &= "," & READER("tb1_H201602")
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H201702")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H201802")
                    CSV_STR &= "," & READER("tb1_H201902")
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H201003")) = False AndAlso READER("tb1_H201003") <> "", """" & READER("tb1_H201003") & """", "")
                    CSV_STR &= "," & READER("tb1_H201103")
                    CSV_STR &= "," & READER("tb1_H201203")
                    CSV_STR &= "," & READER("tb1_H201303")
                    CSV_STR &= "," & READER("tb1_H201403")
                    CSV_STR &= "," & READER("tb1_H201503")
                    CSV_STR &= "," & READER("tb1_H201603")
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H201703")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H201803")
                    CSV_STR &= "," & READER("tb1_H201903")
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H201004")) = False AndAlso READER("tb1_H201004") <> "", """" & READER("tb1_H201004") & """", "")
                    CSV_STR &= "," & READER("tb1_H201104")
                    CSV_STR &= "," & READER("tb1_H201204")
                    CSV_STR &= "," & READER("tb1_H201304")
                    CSV_STR &= "," & READER("tb1_H201404")
                    CSV_STR &= "," & READER("tb1_H201504")
                    CSV_STR &= "," & READER("tb1_H201604")
                    ' H201704 is column 140 and is written under heading H2047.
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H201704")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H201804")
                    CSV_STR &= "," & READER("tb1_H201904")
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H201005")) = False AndAlso READER("tb1_H201005") <> "", """" & READER("tb1_H201005") & """", "")
                    CSV_STR &= "," & READER("tb1_H201105")
                    CSV_STR &= "," & READER("tb1_H201205")
                    CSV_STR &= "," & READER("tb1_H201305")
                    CSV_STR &= "," & READER("tb1_H201405")
                    CSV_STR &= "," & READER("tb1_H201505")
                    CSV_STR &= "," & READER("tb1_H201605")
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H201705")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H201805")
                    CSV_STR &= "," & READER("tb1_H201905")
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H201006")) = False AndAlso READER("tb1_H201006") <> "", """" & READER("tb1_H201006") & """", "")
                    CSV_STR &= "," & READER("tb1_H201106")
                    CSV_STR &= "," & READER("tb1_H201206")
                    CSV_STR &= "," & READER("tb1_H201306")
                    CSV_STR &= "," & READER("tb1_H201406")
                    CSV_STR &= "," & READER("tb1_H201506")
                    CSV_STR &= "," & READER("tb1_H201606")
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H201706")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H201806")
                    CSV_STR &= "," & READER("tb1_H201906")
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H201007")) = False AndAlso READER("tb1_H201007") <> "", """" & READER("tb1_H201007") & """", "")
                    CSV_STR &= "," & READER("tb1_H201107")
                    CSV_STR &= "," & READER("tb1_H201207")
                    CSV_STR &= "," & READER("tb1_H201307")
                    CSV_STR &= "," & READER("tb1_H201407")
                    CSV_STR &= "," & READER("tb1_H201507")
                    CSV_STR &= "," & READER("tb1_H201607")
                    ' H201707 is column 103 + 60 + 7 = 170.
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H201707")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H201807")
                    CSV_STR &= "," & READER("tb1_H201907")
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H201008")) = False AndAlso READER("tb1_H201008") <> "", """" & READER("tb1_H201008") & """", "")
                    CSV_STR &= "," & READER("tb1_H201108")
                    CSV_STR &= "," & READER("tb1_H201208")
                    CSV_STR &= "," & READER("tb1_H201308")
                    CSV_STR &= "," & READER("tb1_H201408")
                    CSV_STR &= "," & READER("tb1_H201508")
                    CSV_STR &= "," & READER("tb1_H201608")
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H201708")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H201808")
                    CSV_STR &= "," & READER("tb1_H201908")
                    CSV_STR &= "," & If(IsDBNull(READER("tb1_H201009")) = False AndAlso READER("tb1_H201009") <> "", """" & READER("tb1_H201009") & """", "")
                    CSV_STR &= "," & READER("tb1_H201109")
                    CSV_STR &= "," & READER("tb1_H201209")
                    CSV_STR &= "," & READER("tb1_H201309")
                    CSV_STR &= "," & READER("tb1_H201409")
                    CSV_STR &= "," & READER("tb1_H201509")
                    CSV_STR &= "," & READER("tb1_H201609")
                    CSV_STR &= "," & Decimal.Parse(READER("tb1_H201709")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb1_H201809")
                    ' H201909 is column 192, the last value read from the tb1 side of the join.
                    CSV_STR &= "," & READER("tb1_H201909")

                    ' The H2 extras fill columns 193 to 200.
                    CSV_STR &= "," & Refer2("HENY101F22", "H2141", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H2142", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H2143", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H2144", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H2145", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H2146", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H2148", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    ' H2149 is column 200 and closes the H2 block.
                    CSV_STR &= "," & Refer2("HENY101F22", "H2149", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))

                    ' In tb2 groups the Decimal-formatted column H3017xx/H4017xx is the seventh
                    ' field written, because position 6 is absent.
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H301001")) = False AndAlso READER("tb2_H301001") <> "", """" & READER("tb2_H301001") & """", "")
                    ' From here values come from the tb2 side. When one tb1 row matched several
                    ' tb2 rows, columns 1 to 200 and all extras repeat in each output row, and
                    ' only the tb2 columns differ. H301101 is column 202.
                    CSV_STR &= "," & READER("tb2_H301101")
                    CSV_STR &= "," & READER("tb2_H301201")
                    CSV_STR &= "," & READER("tb2_H301301")
                    CSV_STR &= "," & READER("tb2_H301401")
                    CSV_STR &= "," & READER("tb2_H301501")
                    ' H301701 is column 207, the Decimal-formatted field of H3 group 01.
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H301701")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H301801")
                    CSV_STR &= "," & READER("tb2_H301901")
                    ' H3 group 02 starts at column 210, nine columns after group 01.
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H301002")) = False AndAlso READER("tb2_H301002") <> "", """" & READER("tb2_H301002") & """", "")
                    CSV_STR &= "," & READER("tb2_H301102")
                    CSV_STR &= "," & READER("tb2_H301202")
                    CSV_STR &= "," & READER("tb2_H301302")
                    CSV_STR &= "," & READER("tb2_H301402")
                    CSV_STR &= "," & READER("tb2_H301502")
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H301702")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H301802")
                    CSV_STR &= "," & READER("tb2_H301902")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H301003")) = False AndAlso READER("tb2_H301003") <> "", """" & READER("tb2_H301003") & """", "")
                    CSV_STR &= "," & READER("tb2_H301103")
                    CSV_STR &= "," & READER("tb2_H301203")
                    CSV_STR &= "," & READER("tb2_H301303")
                    CSV_STR &= "," & READER("tb2_H301403")
                    CSV_STR &= "," & READER("tb2_H301503")
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H301703")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H301803")
                    CSV_STR &= "," & READER("tb2_H301903")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H301004")) = False AndAlso READER("tb2_H301004") <> "", """" & READER("tb2_H301004") & """", "")
                    CSV_STR &= "," & READER("tb2_H301104")
                    CSV_STR &= "," & READER("tb2_H301204")
                    CSV_STR &= "," & READER("tb2_H301304")
                    CSV_STR &= "," & READER("tb2_H301404")
                    CSV_STR &= "," & READER("tb2_H301504")
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H301704")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H301804")
                    CSV_STR &= "," & READER("tb2_H301904")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H301005")) = False AndAlso READER("tb2_H301005") <> "", """" & READER("tb2_H301005") & """", "")
                    CSV_STR &= "," & READER("tb2_H301105")
                    CSV_STR &= "," & READER("tb2_H301205")
                    CSV_STR &= "," & READER("tb2_H301305")
                    CSV_STR &= "," & READER("tb2_H301405")
                    CSV_STR &= "," & READER("tb2_H301505")
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H301705")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H301805")
                    CSV_STR &= "," & READER("tb2_H301905")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H301006")) = False AndAlso READER("tb2_H301006") <> "", """" & READER("tb2_H301006") & """", "")
                    CSV_STR &= "," & READER("tb2_H301106")
                    CSV_STR &= "," & READER("tb2_H301206")
                    CSV_STR &= "," & READER("tb2_H301306")
                    CSV_STR &= "," & READER("tb2_H301406")
                    CSV_STR &= "," & READER("tb2_H301506")
                    ' H301706 is column 201 + 45 + 6 = 252.
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H301706")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H301806")
                    CSV_STR &= "," & READER("tb2_H301906")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H301007")) = False AndAlso READER("tb2_H301007") <> "", """" & READER("tb2_H301007") & """", "")
                    CSV_STR &= "," & READER("tb2_H301107")
                    CSV_STR &= "," & READER("tb2_H301207")
                    CSV_STR &= "," & READER("tb2_H301307")
                    CSV_STR &= "," & READER("tb2_H301407")
                    CSV_STR &= "," & READER("tb2_H301507")
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H301707")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H301807")
                    CSV_STR &= "," & READER("tb2_H301907")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H301008")) = False AndAlso READER("tb2_H301008") <> "", """" & READER("tb2_H301008") & """", "")
                    CSV_STR &= "," & READER("tb2_H301108")
                    CSV_STR &= "," & READER("tb2_H301208")
                    CSV_STR &= "," & READER("tb2_H301308")
                    CSV_STR &= "," & READER("tb2_H301408")
                    CSV_STR &= "," & READER("tb2_H301508")
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H301708")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H301808")
                    CSV_STR &= "," & READER("tb2_H301908")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H301009")) = False AndAlso READER("tb2_H301009") <> "", """" & READER("tb2_H301009") & """", "")
                    CSV_STR &= "," & READER("tb2_H301109")
                    CSV_STR &= "," & READER("tb2_H301209")
                    CSV_STR &= "," & READER("tb2_H301309")
                    CSV_STR &= "," & READER("tb2_H301409")
                    CSV_STR &= "," & READER("tb2_H301509")
                    ' H301709 is column 279.
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H301709")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H301809")
                    ' H301909 is column 281, the last H3 core value.
                    CSV_STR &= "," & READER("tb2_H301909")

                    ' H3 has seven extras, without H3146 and H3147, matching the header.
                    CSV_STR &= "," & Refer2("HENY101F22", "H3141", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H3142", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H3143", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H3144", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H3145", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H3148", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    ' H3149 is column 288 and closes the H3 block.
                    CSV_STR &= "," & Refer2("HENY101F22", "H3149", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))

                    ' The H4 block starts at column 289 with the quoted text of group 01.
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H401001")) = False AndAlso READER("tb2_H401001") <> "", """" & READER("tb2_H401001") & """", "")
                    CSV_STR &= "," & READER("tb2_H401101")
                    CSV_STR &= "," & READER("tb2_H401201")
                    CSV_STR &= "," & READER("tb2_H401301")
                    CSV_STR &= "," & READER("tb2_H401401")
                    CSV_STR &= "," & READER("tb2_H401501")
                    ' H401701 is column 295.
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H401701")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H401801")
                    CSV_STR &= "," & READER("tb2_H401901")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H401002")) = False AndAlso READER("tb2_H401002") <> "", """" & READER("tb2_H401002") & """", "")
                    CSV_STR &= "," & READER("tb2_H401102")
                    CSV_STR &= "," & READER("tb2_H401202")
                    CSV_STR &= "," & READER("tb2_H401302")
                    CSV_STR &= "," & READER("tb2_H401402")
                    CSV_STR &= "," & READER("tb2_H401502")
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H401702")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H401802")
                    CSV_STR &= "," & READER("tb2_H401902")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H401003")) = False AndAlso READER("tb2_H401003") <> "", """" & READER("tb2_H401003") & """", "")
                    CSV_STR &= "," & READER("tb2_H401103")
                    CSV_STR &= "," & READER("tb2_H401203")
                    CSV_STR &= "," & READER("tb2_H401303")
                    CSV_STR &= "," & READER("tb2_H401403")
                    CSV_STR &= "," & READER("tb2_H401503")
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H401703")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H401803")
                    CSV_STR &= "," & READER("tb2_H401903")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H401004")) = False AndAlso READER("tb2_H401004") <> "", """" & READER("tb2_H401004") & """", "")
                    CSV_STR &= "," & READER("tb2_H401104")
                    CSV_STR &= "," & READER("tb2_H401204")
                    CSV_STR &= "," & READER("tb2_H401304")
                    CSV_STR &= "," & READER("tb2_H401404")
                    CSV_STR &= "," & READER("tb2_H401504")
                    ' H401704 is column 289 + 27 + 6 = 322.
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H401704")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H401804")
                    CSV_STR &= "," & READER("tb2_H401904")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H401005")) = False AndAlso READER("tb2_H401005") <> "", """" & READER("tb2_H401005") & """", "")
                    CSV_STR &= "," & READER("tb2_H401105")
                    CSV_STR &= "," & READER("tb2_H401205")
                    CSV_STR &= "," & READER("tb2_H401305")
                    CSV_STR &= "," & READER("tb2_H401405")
                    CSV_STR &= "," & READER("tb2_H401505")
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H401705")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H401805")
                    CSV_STR &= "," & READER("tb2_H401905")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H401006")) = False AndAlso READER("tb2_H401006") <> "", """" & READER("tb2_H401006") & """", "")
                    CSV_STR &= "," & READER("tb2_H401106")
                    CSV_STR &= "," & READER("tb2_H401206")
                    CSV_STR &= "," & READER("tb2_H401306")
                    CSV_STR &= "," & READER("tb2_H401406")
                    CSV_STR &= "," & READER("tb2_H401506")
                    ' H401706 is column 289 + 45 + 6 = 340.
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H401706")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H401806")
                    CSV_STR &= "," & READER("tb2_H401906")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H401007")) = False AndAlso READER("tb2_H401007") <> "", """" & READER("tb2_H401007") & """", "")
                    CSV_STR &= "," & READER("tb2_H401107")
                    CSV_STR &= "," & READER("tb2_H401207")
                    CSV_STR &= "," & READER("tb2_H401307")
                    CSV_STR &= "," & READER("tb2_H401407")
                    CSV_STR &= "," & READER("tb2_H401507")
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H401707")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H401807")
                    CSV_STR &= "," & READER("tb2_H401907")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H401008")) = False AndAlso READER("tb2_H401008") <> "", """" & READER("tb2_H401008") & """", "")
                    CSV_STR &= "," & READER("tb2_H401108")
                    CSV_STR &= "," & READER("tb2_H401208")
                    CSV_STR &= "," & READER("tb2_H401308")
                    CSV_STR &= "," & READER("tb2_H401408")
                    CSV_STR &= "," & READER("tb2_H401508")
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H401708")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H401808")
                    CSV_STR &= "," & READER("tb2_H401908")
                    CSV_STR &= "," & If(IsDBNull(READER("tb2_H401009")) = False AndAlso READER("tb2_H401009") <> "", """" & READER("tb2_H401009") & """", "")
                    CSV_STR &= "," & READER("tb2_H401109")
                    CSV_STR &= "," & READER("tb2_H401209")
                    CSV_STR &= "," & READER("tb2_H401309")
                    CSV_STR &= "," & READER("tb2_H401409")
                    CSV_STR &= "," & READER("tb2_H401509")
                    ' H401709 is column 367.
                    CSV_STR &= "," & Decimal.Parse(READER("tb2_H401709")).ToString("0.00000")
                    CSV_STR &= "," & READER("tb2_H401809")
                    ' H401909 is column 369, the last value taken from the reader.
                    CSV_STR &= "," & READER("tb2_H401909")

                    ' The H4 extras fill columns 370 to 376.
                    CSV_STR &= "," & Refer2("HENY101F22", "H4141", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H4142", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H4143", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H4144", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H4145", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    CSV_STR &= "," & Refer2("HENY101F22", "H4148", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))
                    ' H4149 is column 376, the last field. No comma follows it, matching the
                    ' header's last heading.
                    CSV_STR &= "," & Refer2("HENY101F22", "H4149", "NENDO='" & READER("tb1_NENDO") & "' AND " & "TCD" & "=" & READER("tb1_TCD") & " AND " & "HCD" & "=" & READER("tb1_HCD"))

                    ' Only data rows pass through CNM_CUT. cnt counts a row only after its
                    ' WriteLine has returned.
                    writer.WriteLine(CNM_CUT(CSV_STR))
                    ' If CNM_CUT or WriteLine throws, this increment is skipped, so a row that
                    ' failed is never counted in cnt or HENCNT.
                    cnt = cnt + 1
                Loop
            End If
            ' Close flushes the buffered text to disk. A row count is final only after this line.
            writer.Close()
            ' fileOpen is cleared only after Close returns. If Close itself throws, the flag is
            ' still True and the Finally calls Close once more.
            fileOpen = False
        Catch ex As Exception
            ' The message is prefixed with the method name, and the original exception is kept as
            ' InnerException. The Finally still runs before the new exception leaves.
            Throw New Exception("HY0902FCV1 " & ex.Message, ex)
        Finally
            ' The writer has to be closed before the delete below. An open StreamWriter holds the
            ' file, and File.Delete on it would fail. fileOpen is still True only when an
            ' exception interrupted the writing.
            If fileOpen = True Then
                ' On the failure path this is the only Close. It runs before the delete decision,
                ' so a header-only file is released and can be removed.
                writer.Close()
            End If
            ' The header is always written, so the file exists even when the query returns
            ' nothing. With cnt at 0 the header-only file is removed. This also happens when an
            ' exception is thrown before the first data row. If an exception comes after some rows
            ' were written, cnt is above 0, so the partly written file is kept and HENCNT still
            ' grows before the exception leaves. And evaluates both sides here.
            If cnt = 0 And System.IO.File.Exists(pPATH) = True Then
                ' The delete runs only when no data row was written and the file exists. When cnt
                ' is 0 but the file is already missing, the Else branch runs instead and adds 0 to
                ' HENCNT.
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT is a running total kept outside this method. It grows only by data rows,
                ' never by the header: 120 written rows add 120.
                HENCNT = HENCNT + cnt
            End If
            ' The reader is disposed after the file cleanup above.
            If READER IsNot Nothing Then READER.Dispose()
        End Try

        ' This line is reached only when no exception was thrown, so every normal return gives
        ' True.
        HY0902FCV1 = True         'Trueであれば後続処理継続

    End Function

End Class
