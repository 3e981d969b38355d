Option Explicit On

Imports System.Data.OleDb
Imports System.Data.Odbc

Partial Public Class FPDCLASShcsvH30

    '健康マスタインポート
    Function HY0804FCV1(pPATH As String,
                        pﾈﾝﾄﾞ As String,
                        pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String,
                        pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean

        ' Writes a title row and then one CSV line per joined HENYFINP1/HENYFINP2 row, each line
        ' holding 376 fields. It returns True or throws; no path hands back False, because the
        ' Catch below always rethrows.
        Dim odrA As Odbc.OdbcDataReader = Nothing
        ' The query text grows by one column per append. Only the first column goes in without a
        ' leading comma, so any column added later must start with one. The FROM fragment must
        ' keep its leading space so that it does not run into the last alias.
        Dim strSQL As String = ""
        Dim strSQL1 As String = ""
        ' bolOpen stays True while the writer may still be open. The Finally block closes the
        ' writer itself only when the normal path did not get as far as its own Close.
        Dim bolOpen As Boolean = False
        ' intCNT counts data lines only, never the title row. Zero therefore means the file holds
        ' nothing but headings.
        Dim intCNT As Integer = 0

        'SQL文 
        strSQL = "SELECT "
        ' The row loop reads these fields by their tb1_/tb2_ aliases, so renaming a column here
        ' means renaming its reader lookup too. Each data field name is H, the group digit, 01,
        ' the field digit, then the two-digit block number. For example, H101702 is group 1, field
        ' 7 of block 02, and it lands under the heading H1027.
        strSQL += " tb1.TCD As tb1_TCD"
        ' NENDO is put between single quotes in every HENY09F42 lookup below. Those lookups match
        ' only when both tables store the year in the same form.
        strSQL += ",tb1.NENDO As tb1_NENDO"
        ' HCD is used three ways for each row: as the join key between the two tables, as the
        ' printed insurer code after Val, and, without quotes, inside every Refer and Refer2
        ' criterion. It must therefore be a value that can stand bare in such a criterion.
        strSQL += ",tb1.HCD As tb1_HCD"
        ' Field 0 of each block is selected first. It is the only field the row loop checks for
        ' null and writes in quotes. Fields 1 to 9 of the same block follow it in field order.
        strSQL += ",tb1.H101001 As tb1_H101001"
        strSQL += ",tb1.H101101 As tb1_H101101"
        strSQL += ",tb1.H101201 As tb1_H101201"
        strSQL += ",tb1.H101301 As tb1_H101301"
        strSQL += ",tb1.H101401 As tb1_H101401"
        strSQL += ",tb1.H101501 As tb1_H101501"
        strSQL += ",tb1.H101601 As tb1_H101601"
        ' Field 7 is passed through decimal.Parse in the row loop, so every joined row must hold a
        ' parseable number here. The same holds for the field 7 of each of the 36 blocks across
        ' the four groups, which makes 37 parses per line once H0151 is counted.
        strSQL += ",tb1.H101701 As tb1_H101701"
        strSQL += ",tb1.H101801 As tb1_H101801"
        strSQL += ",tb1.H101901 As tb1_H101901"
        ' The loop reads each value by its alias, not by position. The order of columns in this
        ' SELECT therefore does not set the CSV layout; only the order of the appends in the loop
        ' does.
        strSQL += ",tb1.H101002 As tb1_H101002"
        strSQL += ",tb1.H101102 As tb1_H101102"
        strSQL += ",tb1.H101202 As tb1_H101202"
        strSQL += ",tb1.H101302 As tb1_H101302"
        strSQL += ",tb1.H101402 As tb1_H101402"
        strSQL += ",tb1.H101502 As tb1_H101502"
        strSQL += ",tb1.H101602 As tb1_H101602"
        strSQL += ",tb1.H101702 As tb1_H101702"
        strSQL += ",tb1.H101802 As tb1_H101802"
        strSQL += ",tb1.H101902 As tb1_H101902"
        strSQL += ",tb1.H101003 As tb1_H101003"
        strSQL += ",tb1.H101103 As tb1_H101103"
        strSQL += ",tb1.H101203 As tb1_H101203"
        strSQL += ",tb1.H101303 As tb1_H101303"
        strSQL += ",tb1.H101403 As tb1_H101403"
        strSQL += ",tb1.H101503 As tb1_H101503"
        strSQL += ",tb1.H101603 As tb1_H101603"
        strSQL += ",tb1.H101703 As tb1_H101703"
        strSQL += ",tb1.H101803 As tb1_H101803"
        strSQL += ",tb1.H101903 As tb1_H101903"
        ' Block 04 begins here. Its ten values land in output columns 35 to 44, under H1040 to
        ' H1049.
        strSQL += ",tb1.H101004 As tb1_H101004"
        strSQL += ",tb1.H101104 As tb1_H101104"
        strSQL += ",tb1.H101204 As tb1_H101204"
        strSQL += ",tb1.H101304 As tb1_H101304"
        strSQL += ",tb1.H101404 As tb1_H101404"
        strSQL += ",tb1.H101504 As tb1_H101504"
        strSQL += ",tb1.H101604 As tb1_H101604"
        strSQL += ",tb1.H101704 As tb1_H101704"
        strSQL += ",tb1.H101804 As tb1_H101804"
        strSQL += ",tb1.H101904 As tb1_H101904"
        strSQL += ",tb1.H101005 As tb1_H101005"
        strSQL += ",tb1.H101105 As tb1_H101105"
        strSQL += ",tb1.H101205 As tb1_H101205"
        strSQL += ",tb1.H101305 As tb1_H101305"
        strSQL += ",tb1.H101405 As tb1_H101405"
        strSQL += ",tb1.H101505 As tb1_H101505"
        strSQL += ",tb1.H101605 As tb1_H101605"
        strSQL += ",tb1.H101705 As tb1_H101705"
        strSQL += ",tb1.H101805 As tb1_H101805"
        strSQL += ",tb1.H101905 As tb1_H101905"
        strSQL += ",tb1.H101006 As tb1_H101006"
        strSQL += ",tb1.H101106 As tb1_H101106"
        strSQL += ",tb1.H101206 As tb1_H101206"
        strSQL += ",tb1.H101306 As tb1_H101306"
        strSQL += ",tb1.H101406 As tb1_H101406"
        strSQL += ",tb1.H101506 As tb1_H101506"
        strSQL += ",tb1.H101606 As tb1_H101606"
        strSQL += ",tb1.H101706 As tb1_H101706"
        strSQL += ",tb1.H101806 As tb1_H101806"
        strSQL += ",tb1.H101906 As tb1_H101906"
        strSQL += ",tb1.H101007 As tb1_H101007"
        strSQL += ",tb1.H101107 As tb1_H101107"
        strSQL += ",tb1.H101207 As tb1_H101207"
        strSQL += ",tb1.H101307 As tb1_H101307"
        strSQL += ",tb1.H101407 As tb1_H101407"
        strSQL += ",tb1.H101507 As tb1_H101507"
        strSQL += ",tb1.H101607 As tb1_H101607"
        strSQL += ",tb1.H101707 As tb1_H101707"
        strSQL += ",tb1.H101807 As tb1_H101807"
        strSQL += ",tb1.H101907 As tb1_H101907"
        ' Block 08 begins here and fills output columns 75 to 84, under H1080 to H1089.
        strSQL += ",tb1.H101008 As tb1_H101008"
        strSQL += ",tb1.H101108 As tb1_H101108"
        strSQL += ",tb1.H101208 As tb1_H101208"
        strSQL += ",tb1.H101308 As tb1_H101308"
        strSQL += ",tb1.H101408 As tb1_H101408"
        strSQL += ",tb1.H101508 As tb1_H101508"
        strSQL += ",tb1.H101608 As tb1_H101608"
        strSQL += ",tb1.H101708 As tb1_H101708"
        strSQL += ",tb1.H101808 As tb1_H101808"
        strSQL += ",tb1.H101908 As tb1_H101908"
        strSQL += ",tb1.H101009 As tb1_H101009"
        strSQL += ",tb1.H101109 As tb1_H101109"
        strSQL += ",tb1.H101209 As tb1_H101209"
        strSQL += ",tb1.H101309 As tb1_H101309"
        strSQL += ",tb1.H101409 As tb1_H101409"
        strSQL += ",tb1.H101509 As tb1_H101509"
        strSQL += ",tb1.H101609 As tb1_H101609"
        strSQL += ",tb1.H101709 As tb1_H101709"
        strSQL += ",tb1.H101809 As tb1_H101809"
        ' H101909 ends group 1 after 90 selected fields. Group 1's eight closing output columns
        ' are not selected from either table; they are fetched for each row from HENY09F42.
        strSQL += ",tb1.H101909 As tb1_H101909"
        ' Group 2 has the same layout as group 1: nine blocks of ten fields, also taken from
        ' HENYFINP1.
        strSQL += ",tb1.H201001 As tb1_H201001"
        ' These aliases keep the tb1_ prefix because group 2 still comes from HENYFINP1. Reading a
        ' group 2 value with a tb2_ alias would ask the reader for a column this query does not
        ' return.
        strSQL += ",tb1.H201101 As tb1_H201101"
        strSQL += ",tb1.H201201 As tb1_H201201"
        strSQL += ",tb1.H201301 As tb1_H201301"
        strSQL += ",tb1.H201401 As tb1_H201401"
        strSQL += ",tb1.H201501 As tb1_H201501"
        strSQL += ",tb1.H201601 As tb1_H201601"
        strSQL += ",tb1.H201701 As tb1_H201701"
        strSQL += ",tb1.H201801 As tb1_H201801"
        strSQL += ",tb1.H201901 As tb1_H201901"
        strSQL += ",tb1.H201002 As tb1_H201002"
        strSQL += ",tb1.H201102 As tb1_H201102"
        strSQL += ",tb1.H201202 As tb1_H201202"
        strSQL += ",tb1.H201302 As tb1_H201302"
        strSQL += ",tb1.H201402 As tb1_H201402"
        strSQL += ",tb1.H201502 As tb1_H201502"
        strSQL += ",tb1.H201602 As tb1_H201602"
        strSQL += ",tb1.H201702 As tb1_H201702"
        strSQL += ",tb1.H201802 As tb1_H201802"
        strSQL += ",tb1.H201902 As tb1_H201902"
        strSQL += ",tb1.H201003 As tb1_H201003"
        strSQL += ",tb1.H201103 As tb1_H201103"
        strSQL += ",tb1.H201203 As tb1_H201203"
        strSQL += ",tb1.H201303 As tb1_H201303"
        strSQL += ",tb1.H201403 As tb1_H201403"
        strSQL += ",tb1.H201503 As tb1_H201503"
        strSQL += ",tb1.H201603 As tb1_H201603"
        strSQL += ",tb1.H201703 As tb1_H201703"
        strSQL += ",tb1.H201803 As tb1_H201803"
        strSQL += ",tb1.H201903 As tb1_H201903"
        strSQL += ",tb1.H201004 As tb1_H201004"
        strSQL += ",tb1.H201104 As tb1_H201104"
        strSQL += ",tb1.H201204 As tb1_H201204"
        strSQL += ",tb1.H201304 As tb1_H201304"
        strSQL += ",tb1.H201404 As tb1_H201404"
        strSQL += ",tb1.H201504 As tb1_H201504"
        strSQL += ",tb1.H201604 As tb1_H201604"
        strSQL += ",tb1.H201704 As tb1_H201704"
        strSQL += ",tb1.H201804 As tb1_H201804"
        strSQL += ",tb1.H201904 As tb1_H201904"
        ' Block 05 of group 2 begins here. Its values fill output columns 143 to 152, under H2050
        ' to H2059.
        strSQL += ",tb1.H201005 As tb1_H201005"
        strSQL += ",tb1.H201105 As tb1_H201105"
        strSQL += ",tb1.H201205 As tb1_H201205"
        strSQL += ",tb1.H201305 As tb1_H201305"
        strSQL += ",tb1.H201405 As tb1_H201405"
        strSQL += ",tb1.H201505 As tb1_H201505"
        strSQL += ",tb1.H201605 As tb1_H201605"
        strSQL += ",tb1.H201705 As tb1_H201705"
        strSQL += ",tb1.H201805 As tb1_H201805"
        strSQL += ",tb1.H201905 As tb1_H201905"
        strSQL += ",tb1.H201006 As tb1_H201006"
        strSQL += ",tb1.H201106 As tb1_H201106"
        strSQL += ",tb1.H201206 As tb1_H201206"
        strSQL += ",tb1.H201306 As tb1_H201306"
        strSQL += ",tb1.H201406 As tb1_H201406"
        strSQL += ",tb1.H201506 As tb1_H201506"
        strSQL += ",tb1.H201606 As tb1_H201606"
        strSQL += ",tb1.H201706 As tb1_H201706"
        strSQL += ",tb1.H201806 As tb1_H201806"
        strSQL += ",tb1.H201906 As tb1_H201906"
        strSQL += ",tb1.H201007 As tb1_H201007"
        strSQL += ",tb1.H201107 As tb1_H201107"
        strSQL += ",tb1.H201207 As tb1_H201207"
        strSQL += ",tb1.H201307 As tb1_H201307"
        strSQL += ",tb1.H201407 As tb1_H201407"
        strSQL += ",tb1.H201507 As tb1_H201507"
        strSQL += ",tb1.H201607 As tb1_H201607"
        strSQL += ",tb1.H201707 As tb1_H201707"
        strSQL += ",tb1.H201807 As tb1_H201807"
        strSQL += ",tb1.H201907 As tb1_H201907"
        strSQL += ",tb1.H201008 As tb1_H201008"
        strSQL += ",tb1.H201108 As tb1_H201108"
        strSQL += ",tb1.H201208 As tb1_H201208"
        strSQL += ",tb1.H201308 As tb1_H201308"
        strSQL += ",tb1.H201408 As tb1_H201408"
        strSQL += ",tb1.H201508 As tb1_H201508"
        strSQL += ",tb1.H201608 As tb1_H201608"
        strSQL += ",tb1.H201708 As tb1_H201708"
        strSQL += ",tb1.H201808 As tb1_H201808"
        strSQL += ",tb1.H201908 As tb1_H201908"
        strSQL += ",tb1.H201009 As tb1_H201009"
        strSQL += ",tb1.H201109 As tb1_H201109"
        strSQL += ",tb1.H201209 As tb1_H201209"
        strSQL += ",tb1.H201309 As tb1_H201309"
        strSQL += ",tb1.H201409 As tb1_H201409"
        strSQL += ",tb1.H201509 As tb1_H201509"
        strSQL += ",tb1.H201609 As tb1_H201609"
        strSQL += ",tb1.H201709 As tb1_H201709"
        strSQL += ",tb1.H201809 As tb1_H201809"
        ' Group 2 ends here. Counting the three key columns, 183 columns come from tb1: 3 plus 90
        ' plus 90.
        strSQL += ",tb1.H201909 As tb1_H201909"

        ' Groups 3 and 4 come from HENYFINP2. Their blocks have nine fields: field 6 (such as
        ' H301601) is never selected, and its heading is never written.
        strSQL += ",tb2.H301001 As tb2_H301001"
        ' tb2 values come from the HENYFINP2 row whose HCD matched tb1's. They therefore belong to
        ' the same insurer code as the tb1 values on the same output line.
        strSQL += ",tb2.H301101 As tb2_H301101"
        strSQL += ",tb2.H301201 As tb2_H301201"
        strSQL += ",tb2.H301301 As tb2_H301301"
        strSQL += ",tb2.H301401 As tb2_H301401"
        strSQL += ",tb2.H301501 As tb2_H301501"
        ' H301501 is followed directly by H301701. This skip repeats in all 18 blocks of groups 3
        ' and 4, so 18 fields in total are left out of the query.
        strSQL += ",tb2.H301701 As tb2_H301701"
        strSQL += ",tb2.H301801 As tb2_H301801"
        strSQL += ",tb2.H301901 As tb2_H301901"
        strSQL += ",tb2.H301002 As tb2_H301002"
        strSQL += ",tb2.H301102 As tb2_H301102"
        strSQL += ",tb2.H301202 As tb2_H301202"
        strSQL += ",tb2.H301302 As tb2_H301302"
        strSQL += ",tb2.H301402 As tb2_H301402"
        strSQL += ",tb2.H301502 As tb2_H301502"
        strSQL += ",tb2.H301702 As tb2_H301702"
        strSQL += ",tb2.H301802 As tb2_H301802"
        strSQL += ",tb2.H301902 As tb2_H301902"
        strSQL += ",tb2.H301003 As tb2_H301003"
        strSQL += ",tb2.H301103 As tb2_H301103"
        strSQL += ",tb2.H301203 As tb2_H301203"
        strSQL += ",tb2.H301303 As tb2_H301303"
        strSQL += ",tb2.H301403 As tb2_H301403"
        strSQL += ",tb2.H301503 As tb2_H301503"
        strSQL += ",tb2.H301703 As tb2_H301703"
        strSQL += ",tb2.H301803 As tb2_H301803"
        strSQL += ",tb2.H301903 As tb2_H301903"
        strSQL += ",tb2.H301004 As tb2_H301004"
        strSQL += ",tb2.H301104 As tb2_H301104"
        strSQL += ",tb2.H301204 As tb2_H301204"
        strSQL += ",tb2.H301304 As tb2_H301304"
        strSQL += ",tb2.H301404 As tb2_H301404"
        strSQL += ",tb2.H301504 As tb2_H301504"
        strSQL += ",tb2.H301704 As tb2_H301704"
        strSQL += ",tb2.H301804 As tb2_H301804"
        strSQL += ",tb2.H301904 As tb2_H301904"
        ' Block 05 of group 3 begins here. Its nine values fill output columns 237 to 245.
        strSQL += ",tb2.H301005 As tb2_H301005"
        strSQL += ",tb2.H301105 As tb2_H301105"
        strSQL += ",tb2.H301205 As tb2_H301205"
        strSQL += ",tb2.H301305 As tb2_H301305"
        strSQL += ",tb2.H301405 As tb2_H301405"
        strSQL += ",tb2.H301505 As tb2_H301505"
        strSQL += ",tb2.H301705 As tb2_H301705"
        strSQL += ",tb2.H301805 As tb2_H301805"
        strSQL += ",tb2.H301905 As tb2_H301905"
        strSQL += ",tb2.H301006 As tb2_H301006"
        strSQL += ",tb2.H301106 As tb2_H301106"
        strSQL += ",tb2.H301206 As tb2_H301206"
        strSQL += ",tb2.H301306 As tb2_H301306"
        strSQL += ",tb2.H301406 As tb2_H301406"
        strSQL += ",tb2.H301506 As tb2_H301506"
        strSQL += ",tb2.H301706 As tb2_H301706"
        strSQL += ",tb2.H301806 As tb2_H301806"
        strSQL += ",tb2.H301906 As tb2_H301906"
        strSQL += ",tb2.H301007 As tb2_H301007"
        strSQL += ",tb2.H301107 As tb2_H301107"
        strSQL += ",tb2.H301207 As tb2_H301207"
        strSQL += ",tb2.H301307 As tb2_H301307"
        strSQL += ",tb2.H301407 As tb2_H301407"
        strSQL += ",tb2.H301507 As tb2_H301507"
        strSQL += ",tb2.H301707 As tb2_H301707"
        strSQL += ",tb2.H301807 As tb2_H301807"
        strSQL += ",tb2.H301907 As tb2_H301907"
        strSQL += ",tb2.H301008 As tb2_H301008"
        strSQL += ",tb2.H301108 As tb2_H301108"
        strSQL += ",tb2.H301208 As tb2_H301208"
        strSQL += ",tb2.H301308 As tb2_H301308"
        strSQL += ",tb2.H301408 As tb2_H301408"
        strSQL += ",tb2.H301508 As tb2_H301508"
        strSQL += ",tb2.H301708 As tb2_H301708"
        strSQL += ",tb2.H301808 As tb2_H301808"
        strSQL += ",tb2.H301908 As tb2_H301908"
        strSQL += ",tb2.H301009 As tb2_H301009"
        strSQL += ",tb2.H301109 As tb2_H301109"
        strSQL += ",tb2.H301209 As tb2_H301209"
        strSQL += ",tb2.H301309 As tb2_H301309"
        strSQL += ",tb2.H301409 As tb2_H301409"
        strSQL += ",tb2.H301509 As tb2_H301509"
        strSQL += ",tb2.H301709 As tb2_H301709"
        strSQL += ",tb2.H301809 As tb2_H301809"
        ' Group 3 ends after 81 selected fields. Group 4 adds another 81, so 162 columns come from
        ' tb2 and 345 are selected in all.
        strSQL += ",tb2.H301909 As tb2_H301909"

        ' Group 4 keeps group 3's nine-field blocks and changes only the group digit, from 3 to 4.
        strSQL += ",tb2.H401001 As tb2_H401001"
        strSQL += ",tb2.H401101 As tb2_H401101"
        strSQL += ",tb2.H401201 As tb2_H401201"
        strSQL += ",tb2.H401301 As tb2_H401301"
        strSQL += ",tb2.H401401 As tb2_H401401"
        strSQL += ",tb2.H401501 As tb2_H401501"
        strSQL += ",tb2.H401701 As tb2_H401701"
        strSQL += ",tb2.H401801 As tb2_H401801"
        strSQL += ",tb2.H401901 As tb2_H401901"
        strSQL += ",tb2.H401002 As tb2_H401002"
        strSQL += ",tb2.H401102 As tb2_H401102"
        strSQL += ",tb2.H401202 As tb2_H401202"
        strSQL += ",tb2.H401302 As tb2_H401302"
        strSQL += ",tb2.H401402 As tb2_H401402"
        strSQL += ",tb2.H401502 As tb2_H401502"
        strSQL += ",tb2.H401702 As tb2_H401702"
        strSQL += ",tb2.H401802 As tb2_H401802"
        strSQL += ",tb2.H401902 As tb2_H401902"
        strSQL += ",tb2.H401003 As tb2_H401003"
        strSQL += ",tb2.H401103 As tb2_H401103"
        strSQL += ",tb2.H401203 As tb2_H401203"
        strSQL += ",tb2.H401303 As tb2_H401303"
        strSQL += ",tb2.H401403 As tb2_H401403"
        strSQL += ",tb2.H401503 As tb2_H401503"
        strSQL += ",tb2.H401703 As tb2_H401703"
        strSQL += ",tb2.H401803 As tb2_H401803"
        strSQL += ",tb2.H401903 As tb2_H401903"
        strSQL += ",tb2.H401004 As tb2_H401004"
        strSQL += ",tb2.H401104 As tb2_H401104"
        strSQL += ",tb2.H401204 As tb2_H401204"
        strSQL += ",tb2.H401304 As tb2_H401304"
        strSQL += ",tb2.H401404 As tb2_H401404"
        strSQL += ",tb2.H401504 As tb2_H401504"
        strSQL += ",tb2.H401704 As tb2_H401704"
        strSQL += ",tb2.H401804 As tb2_H401804"
        strSQL += ",tb2.H401904 As tb2_H401904"
        ' Block 05 of group 4 begins here and fills output columns 325 to 333.
        strSQL += ",tb2.H401005 As tb2_H401005"
        strSQL += ",tb2.H401105 As tb2_H401105"
        strSQL += ",tb2.H401205 As tb2_H401205"
        strSQL += ",tb2.H401305 As tb2_H401305"
        strSQL += ",tb2.H401405 As tb2_H401405"
        strSQL += ",tb2.H401505 As tb2_H401505"
        strSQL += ",tb2.H401705 As tb2_H401705"
        strSQL += ",tb2.H401805 As tb2_H401805"
        strSQL += ",tb2.H401905 As tb2_H401905"
        strSQL += ",tb2.H401006 As tb2_H401006"
        strSQL += ",tb2.H401106 As tb2_H401106"
        strSQL += ",tb2.H401206 As tb2_H401206"
        strSQL += ",tb2.H401306 As tb2_H401306"
        strSQL += ",tb2.H401406 As tb2_H401406"
        strSQL += ",tb2.H401506 As tb2_H401506"
        strSQL += ",tb2.H401706 As tb2_H401706"
        strSQL += ",tb2.H401806 As tb2_H401806"
        strSQL += ",tb2.H401906 As tb2_H401906"
        strSQL += ",tb2.H401007 As tb2_H401007"
        strSQL += ",tb2.H401107 As tb2_H401107"
        strSQL += ",tb2.H401207 As tb2_H401207"
        strSQL += ",tb2.H401307 As tb2_H401307"
        strSQL += ",tb2.H401407 As tb2_H401407"
        strSQL += ",tb2.H401507 As tb2_H401507"
        strSQL += ",tb2.H401707 As tb2_H401707"
        strSQL += ",tb2.H401807 As tb2_H401807"
        strSQL += ",tb2.H401907 As tb2_H401907"
        strSQL += ",tb2.H401008 As tb2_H401008"
        strSQL += ",tb2.H401108 As tb2_H401108"
        strSQL += ",tb2.H401208 As tb2_H401208"
        strSQL += ",tb2.H401308 As tb2_H401308"
        strSQL += ",tb2.H401408 As tb2_H401408"
        strSQL += ",tb2.H401508 As tb2_H401508"
        strSQL += ",tb2.H401708 As tb2_H401708"
        strSQL += ",tb2.H401808 As tb2_H401808"
        strSQL += ",tb2.H401908 As tb2_H401908"
        strSQL += ",tb2.H401009 As tb2_H401009"
        strSQL += ",tb2.H401109 As tb2_H401109"
        strSQL += ",tb2.H401209 As tb2_H401209"
        strSQL += ",tb2.H401309 As tb2_H401309"
        strSQL += ",tb2.H401409 As tb2_H401409"
        strSQL += ",tb2.H401509 As tb2_H401509"
        strSQL += ",tb2.H401709 As tb2_H401709"
        strSQL += ",tb2.H401809 As tb2_H401809"
        ' H401909 is field 9 of group 4's block 09. It is the last value the row loop reads from
        ' the joined row before the closing lookups.
        strSQL += ",tb2.H401909 As tb2_H401909"

        ' TCD is not part of the join. TCD, NENDO and HCD for the output and for every lookup all
        ' come from tb1.
        strSQL += " from HENYFINP1 As tb1 "
        ' With an inner join, an HCD found in only one of the two tables gives no output line. HCD
        ' is the only column compared, so if either table holds more than one row for the same
        ' HCD, each pairing becomes its own line.
        strSQL += " inner join HENYFINP2 As tb2 On tb1.HCD =  tb2.HCD"
        ' Data lines come out ordered by NENDO and then HCD. The title row is always written
        ' first.
        strSQL += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' The result stays False until the Try block has finished. The caller therefore sees
        ' either True or an exception.
        HY0804FCV1 = False
        ' Code page 932 is the Windows Japanese Shift-JIS encoding, so the Japanese headings and
        ' insurer names are written in it. Characters it cannot encode are replaced rather than
        ' rejected.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' With append set to False, an existing file at pPATH is overwritten. The writer opens
        ' before the Try, so a bad path throws without the function-name prefix and never reaches
        ' the delete in the Finally block.
        Dim sw As New System.IO.StreamWriter(pPATH, False, enc)
        ' strWRK holds one output line at a time. It holds the title row first, then each data
        ' line, which is cleared at the top of the loop before its first field is added.
        Dim strWRK As String = ""


        ' This is set before the Try so that any failure after the writer has opened leaves the
        ' flag True for the Finally block.
        bolOpen = True
        ' Everything from the title row to the normal close runs inside this Try. A failure in the
        ' query, in any row or in that close therefore goes through the Catch and then the Finally
        ' block.
        Try

            'タイトル行
            '********************************************************************************
            strWRK = ""


            ' These headings must match, in number and order, the fields appended to each data
            ' line: year, insurer code, insurer name, H0151, then groups 1 to 4. Adding or
            ' dropping a field on either side shifts every later column.
            strWRK += """年度"""
            ' The doubled quotes in the VB literal give one quote in the file, so this append
            ' writes a comma followed by the quoted heading. Every heading is quoted this way,
            ' while data lines quote only some of their fields.
            strWRK += ",""保険者番号"""
            ' This column receives the insurer name, which is left empty when the lookup returns
            ' null or empty text. The column is therefore present on every data line either way.
            strWRK += ",""保険者名"""
            ' H0151 pairs with the four-decimal HENY09F42 value written right after the insurer
            ' name.
            strWRK += ",""H0151"""
            ' The heading number is H, the group digit, the block number without its leading zero,
            ' and the field digit. So H1010 to H1019 are the ten fields of block 01, and H1090 to
            ' H1099 are the fields of block 09.
            strWRK += ",""H1010"""
            ' H1011 to H1019 pair with fields 1 to 9 of block 01, in output columns 6 to 14. Only
            ' H1017, in column 12, carries the five-decimal number.
            strWRK += ",""H1011"""
            strWRK += ",""H1012"""
            strWRK += ",""H1013"""
            strWRK += ",""H1014"""
            strWRK += ",""H1015"""
            strWRK += ",""H1016"""
            strWRK += ",""H1017"""
            strWRK += ",""H1018"""
            strWRK += ",""H1019"""
            ' Block 02 starts here with H1020 in column 15, which pairs with the block's quoted
            ' field 0.
            strWRK += ",""H1020"""
            strWRK += ",""H1021"""
            strWRK += ",""H1022"""
            strWRK += ",""H1023"""
            strWRK += ",""H1024"""
            strWRK += ",""H1025"""
            strWRK += ",""H1026"""
            strWRK += ",""H1027"""
            strWRK += ",""H1028"""
            strWRK += ",""H1029"""
            strWRK += ",""H1030"""
            strWRK += ",""H1031"""
            strWRK += ",""H1032"""
            strWRK += ",""H1033"""
            strWRK += ",""H1034"""
            strWRK += ",""H1035"""
            strWRK += ",""H1036"""
            strWRK += ",""H1037"""
            strWRK += ",""H1038"""
            strWRK += ",""H1039"""
            ' Block 04's headings begin here with H1040 in column 35. Each group 1 block advances
            ' ten columns.
            strWRK += ",""H1040"""
            strWRK += ",""H1041"""
            strWRK += ",""H1042"""
            strWRK += ",""H1043"""
            strWRK += ",""H1044"""
            strWRK += ",""H1045"""
            strWRK += ",""H1046"""
            strWRK += ",""H1047"""
            strWRK += ",""H1048"""
            strWRK += ",""H1049"""
            strWRK += ",""H1050"""
            strWRK += ",""H1051"""
            strWRK += ",""H1052"""
            strWRK += ",""H1053"""
            strWRK += ",""H1054"""
            strWRK += ",""H1055"""
            strWRK += ",""H1056"""
            strWRK += ",""H1057"""
            strWRK += ",""H1058"""
            strWRK += ",""H1059"""
            ' H1060 opens block 06, which covers columns 55 to 64.
            strWRK += ",""H1060"""
            strWRK += ",""H1061"""
            strWRK += ",""H1062"""
            strWRK += ",""H1063"""
            strWRK += ",""H1064"""
            strWRK += ",""H1065"""
            strWRK += ",""H1066"""
            strWRK += ",""H1067"""
            strWRK += ",""H1068"""
            strWRK += ",""H1069"""
            strWRK += ",""H1070"""
            strWRK += ",""H1071"""
            strWRK += ",""H1072"""
            strWRK += ",""H1073"""
            strWRK += ",""H1074"""
            strWRK += ",""H1075"""
            strWRK += ",""H1076"""
            strWRK += ",""H1077"""
            strWRK += ",""H1078"""
            strWRK += ",""H1079"""
            strWRK += ",""H1080"""
            strWRK += ",""H1081"""
            strWRK += ",""H1082"""
            strWRK += ",""H1083"""
            strWRK += ",""H1084"""
            strWRK += ",""H1085"""
            strWRK += ",""H1086"""
            strWRK += ",""H1087"""
            strWRK += ",""H1088"""
            strWRK += ",""H1089"""
            ' H1090 opens block 09, the last block of group 1, which covers columns 85 to 94.
            strWRK += ",""H1090"""
            strWRK += ",""H1091"""
            strWRK += ",""H1092"""
            strWRK += ",""H1093"""
            strWRK += ",""H1094"""
            strWRK += ",""H1095"""
            strWRK += ",""H1096"""
            strWRK += ",""H1097"""
            strWRK += ",""H1098"""
            strWRK += ",""H1099"""
            ' Group 1 closes with eight lookup headings. H1147 is absent here and from the
            ' lookups, so H1146 is followed by H1148.
            strWRK += ",""H1141"""
            ' Each lookup heading has the same name as the HENY09F42 column read for it in the row
            ' loop. H1142 here, for example, pairs with the Refer2 call for H1142.
            strWRK += ",""H1142"""
            strWRK += ",""H1143"""
            strWRK += ",""H1144"""
            strWRK += ",""H1145"""
            strWRK += ",""H1146"""
            strWRK += ",""H1148"""
            ' H1149 closes group 1 at column 102: four leading columns, plus 90 block fields, plus
            ' eight lookups.
            strWRK += ",""H1149"""

            ' Group 2's headings repeat group 1's with 2 as the group digit. H2010 is column 103,
            ' directly after group 1's last lookup heading.
            strWRK += ",""H2010"""
            strWRK += ",""H2011"""
            strWRK += ",""H2012"""
            strWRK += ",""H2013"""
            strWRK += ",""H2014"""
            strWRK += ",""H2015"""
            strWRK += ",""H2016"""
            strWRK += ",""H2017"""
            strWRK += ",""H2018"""
            strWRK += ",""H2019"""
            strWRK += ",""H2020"""
            strWRK += ",""H2021"""
            strWRK += ",""H2022"""
            strWRK += ",""H2023"""
            strWRK += ",""H2024"""
            strWRK += ",""H2025"""
            strWRK += ",""H2026"""
            strWRK += ",""H2027"""
            strWRK += ",""H2028"""
            strWRK += ",""H2029"""
            strWRK += ",""H2030"""
            strWRK += ",""H2031"""
            strWRK += ",""H2032"""
            strWRK += ",""H2033"""
            strWRK += ",""H2034"""
            strWRK += ",""H2035"""
            strWRK += ",""H2036"""
            strWRK += ",""H2037"""
            strWRK += ",""H2038"""
            strWRK += ",""H2039"""
            ' H2030 opens block 03 of group 2, which covers columns 123 to 132.
            strWRK += ",""H2040"""
            strWRK += ",""H2041"""
            strWRK += ",""H2042"""
            strWRK += ",""H2043"""
            strWRK += ",""H2044"""
            strWRK += ",""H2045"""
            strWRK += ",""H2046"""
            strWRK += ",""H2047"""
            strWRK += ",""H2048"""
            strWRK += ",""H2049"""
            strWRK += ",""H2050"""
            strWRK += ",""H2051"""
            strWRK += ",""H2052"""
            strWRK += ",""H2053"""
            strWRK += ",""H2054"""
            strWRK += ",""H2055"""
            strWRK += ",""H2056"""
            strWRK += ",""H2057"""
            strWRK += ",""H2058"""
            strWRK += ",""H2059"""
            ' H2050 opens block 05 of group 2, which covers columns 143 to 152.
            strWRK += ",""H2060"""
            strWRK += ",""H2061"""
            strWRK += ",""H2062"""
            strWRK += ",""H2063"""
            strWRK += ",""H2064"""
            strWRK += ",""H2065"""
            strWRK += ",""H2066"""
            strWRK += ",""H2067"""
            strWRK += ",""H2068"""
            strWRK += ",""H2069"""
            strWRK += ",""H2070"""
            strWRK += ",""H2071"""
            strWRK += ",""H2072"""
            strWRK += ",""H2073"""
            strWRK += ",""H2074"""
            strWRK += ",""H2075"""
            strWRK += ",""H2076"""
            strWRK += ",""H2077"""
            strWRK += ",""H2078"""
            strWRK += ",""H2079"""
            strWRK += ",""H2080"""
            strWRK += ",""H2081"""
            strWRK += ",""H2082"""
            strWRK += ",""H2083"""
            strWRK += ",""H2084"""
            strWRK += ",""H2085"""
            strWRK += ",""H2086"""
            strWRK += ",""H2087"""
            strWRK += ",""H2088"""
            strWRK += ",""H2089"""
            strWRK += ",""H2090"""
            strWRK += ",""H2091"""
            strWRK += ",""H2092"""
            strWRK += ",""H2093"""
            strWRK += ",""H2094"""
            strWRK += ",""H2095"""
            strWRK += ",""H2096"""
            strWRK += ",""H2097"""
            strWRK += ",""H2098"""
            ' H2099 closes group 2's block headings at column 192.
            strWRK += ",""H2099"""
            ' Group 2 closes the same way: eight headings, with no H2147.
            strWRK += ",""H2141"""
            strWRK += ",""H2142"""
            strWRK += ",""H2143"""
            strWRK += ",""H2144"""
            strWRK += ",""H2145"""
            strWRK += ",""H2146"""
            strWRK += ",""H2148"""
            ' H2149 is column 200, the last column of group 2. Group 3 begins in the next column.
            strWRK += ",""H2149"""

            ' Groups 3 and 4 have no field 6 in any block, so the headings run H3015, then H3017.
            ' Each block there is nine columns wide.
            strWRK += ",""H3010"""
            ' H3010 is column 201. In group 3, field 0 of each block is still the quoted one in
            ' the data line.
            strWRK += ",""H3011"""
            strWRK += ",""H3012"""
            strWRK += ",""H3013"""
            strWRK += ",""H3014"""
            strWRK += ",""H3015"""
            ' H3017 pairs with block 01's five-decimal field 7. In groups 3 and 4 that field is
            ' the seventh column of its block rather than the eighth.
            strWRK += ",""H3017"""
            strWRK += ",""H3018"""
            strWRK += ",""H3019"""
            strWRK += ",""H3020"""
            strWRK += ",""H3021"""
            strWRK += ",""H3022"""
            strWRK += ",""H3023"""
            strWRK += ",""H3024"""
            strWRK += ",""H3025"""
            strWRK += ",""H3027"""
            strWRK += ",""H3028"""
            strWRK += ",""H3029"""
            strWRK += ",""H3030"""
            strWRK += ",""H3031"""
            strWRK += ",""H3032"""
            strWRK += ",""H3033"""
            strWRK += ",""H3034"""
            strWRK += ",""H3035"""
            strWRK += ",""H3037"""
            strWRK += ",""H3038"""
            strWRK += ",""H3039"""
            ' H3040 opens block 04 of group 3, which covers columns 228 to 236. Each group 3 block
            ' advances nine columns, not ten.
            strWRK += ",""H3040"""
            strWRK += ",""H3041"""
            strWRK += ",""H3042"""
            strWRK += ",""H3043"""
            strWRK += ",""H3044"""
            strWRK += ",""H3045"""
            strWRK += ",""H3047"""
            strWRK += ",""H3048"""
            strWRK += ",""H3049"""
            strWRK += ",""H3050"""
            strWRK += ",""H3051"""
            strWRK += ",""H3052"""
            strWRK += ",""H3053"""
            strWRK += ",""H3054"""
            strWRK += ",""H3055"""
            strWRK += ",""H3057"""
            strWRK += ",""H3058"""
            strWRK += ",""H3059"""
            strWRK += ",""H3060"""
            strWRK += ",""H3061"""
            strWRK += ",""H3062"""
            strWRK += ",""H3063"""
            strWRK += ",""H3064"""
            strWRK += ",""H3065"""
            strWRK += ",""H3067"""
            strWRK += ",""H3068"""
            strWRK += ",""H3069"""
            strWRK += ",""H3070"""
            strWRK += ",""H3071"""
            strWRK += ",""H3072"""
            strWRK += ",""H3073"""
            strWRK += ",""H3074"""
            strWRK += ",""H3075"""
            strWRK += ",""H3077"""
            strWRK += ",""H3078"""
            strWRK += ",""H3079"""
            strWRK += ",""H3080"""
            strWRK += ",""H3081"""
            strWRK += ",""H3082"""
            strWRK += ",""H3083"""
            strWRK += ",""H3084"""
            strWRK += ",""H3085"""
            strWRK += ",""H3087"""
            strWRK += ",""H3088"""
            strWRK += ",""H3089"""
            strWRK += ",""H3090"""
            strWRK += ",""H3091"""
            strWRK += ",""H3092"""
            strWRK += ",""H3093"""
            strWRK += ",""H3094"""
            strWRK += ",""H3095"""
            strWRK += ",""H3097"""
            strWRK += ",""H3098"""
            ' H3099 closes group 3's block headings at column 281: 200 earlier columns plus 81.
            strWRK += ",""H3099"""
            ' Group 3 closes with seven lookup headings. H3146 and H3147 are both missing.
            strWRK += ",""H3141"""
            strWRK += ",""H3142"""
            strWRK += ",""H3143"""
            strWRK += ",""H3144"""
            strWRK += ",""H3145"""
            strWRK += ",""H3148"""
            ' H3149 is column 288, the last of group 3's seven lookup headings.
            strWRK += ",""H3149"""

            ' Group 4 mirrors group 3: nine blocks of nine fields plus seven lookups, 88 columns
            ' in all.
            strWRK += ",""H4010"""
            ' H4010 is column 289, the first heading of group 4.
            strWRK += ",""H4011"""
            strWRK += ",""H4012"""
            strWRK += ",""H4013"""
            strWRK += ",""H4014"""
            strWRK += ",""H4015"""
            strWRK += ",""H4017"""
            strWRK += ",""H4018"""
            strWRK += ",""H4019"""
            strWRK += ",""H4020"""
            strWRK += ",""H4021"""
            strWRK += ",""H4022"""
            strWRK += ",""H4023"""
            strWRK += ",""H4024"""
            strWRK += ",""H4025"""
            strWRK += ",""H4027"""
            strWRK += ",""H4028"""
            strWRK += ",""H4029"""
            strWRK += ",""H4030"""
            strWRK += ",""H4031"""
            strWRK += ",""H4032"""
            strWRK += ",""H4033"""
            strWRK += ",""H4034"""
            strWRK += ",""H4035"""
            strWRK += ",""H4037"""
            strWRK += ",""H4038"""
            strWRK += ",""H4039"""
            strWRK += ",""H4040"""
            strWRK += ",""H4041"""
            strWRK += ",""H4042"""
            strWRK += ",""H4043"""
            strWRK += ",""H4044"""
            strWRK += ",""H4045"""
            strWRK += ",""H4047"""
            strWRK += ",""H4048"""
            strWRK += ",""H4049"""
            ' H4050 opens block 05 of group 4, which covers columns 325 to 333.
            strWRK += ",""H4050"""
            strWRK += ",""H4051"""
            strWRK += ",""H4052"""
            strWRK += ",""H4053"""
            strWRK += ",""H4054"""
            strWRK += ",""H4055"""
            strWRK += ",""H4057"""
            strWRK += ",""H4058"""
            strWRK += ",""H4059"""
            strWRK += ",""H4060"""
            strWRK += ",""H4061"""
            strWRK += ",""H4062"""
            strWRK += ",""H4063"""
            strWRK += ",""H4064"""
            strWRK += ",""H4065"""
            strWRK += ",""H4067"""
            strWRK += ",""H4068"""
            strWRK += ",""H4069"""
            strWRK += ",""H4070"""
            strWRK += ",""H4071"""
            strWRK += ",""H4072"""
            strWRK += ",""H4073"""
            strWRK += ",""H4074"""
            strWRK += ",""H4075"""
            strWRK += ",""H4077"""
            strWRK += ",""H4078"""
            strWRK += ",""H4079"""
            strWRK += ",""H4080"""
            strWRK += ",""H4081"""
            strWRK += ",""H4082"""
            strWRK += ",""H4083"""
            strWRK += ",""H4084"""
            strWRK += ",""H4085"""
            strWRK += ",""H4087"""
            strWRK += ",""H4088"""
            strWRK += ",""H4089"""
            strWRK += ",""H4090"""
            strWRK += ",""H4091"""
            strWRK += ",""H4092"""
            strWRK += ",""H4093"""
            strWRK += ",""H4094"""
            strWRK += ",""H4095"""
            strWRK += ",""H4097"""
            strWRK += ",""H4098"""
            ' H4099 is column 369, the last block heading of group 4.
            strWRK += ",""H4099"""
            ' The last seven headings, in columns 370 to 376, pair with the seven HENY09F42
            ' lookups that end each data line.
            strWRK += ",""H4141"""
            strWRK += ",""H4142"""
            strWRK += ",""H4143"""
            strWRK += ",""H4144"""
            strWRK += ",""H4145"""
            strWRK += ",""H4148"""
            ' H4149 is column 376, the last heading. No comma follows it, and data lines likewise
            ' end on their last value.
            strWRK += ",""H4149"""
            ' The title row is written as built. Only data lines pass through CNM_CUT.
            sw.WriteLine(strWRK)

            ' The joined query runs only after the title row has been written. If the query fails,
            ' it leaves a file holding only the title row; intCNT is then 0, and the Finally block
            ' deletes it.
            odrA = DBJ.ExecuteSql2(strSQL, -1)
            ' When the query returns nothing, only the title row is written and intCNT stays 0.
            ' The Finally block then deletes the file.
            If odrA.HasRows Then
                ' Read moves to the next row and returns False after the last one, which ends the
                ' loop. Each row becomes one line at once, and no row is kept after its line is
                ' written.
                Do While odrA.Read
                    ' Clearing strWRK here keeps the previous line out of the next one. The year
                    ' field is appended first without a leading comma, so the line starts with a
                    ' value rather than a separator.
                    strWRK = ""
                    ' Only a NENDO equal to 2019/01/01 is moved five months on, to 2019/06/01,
                    ' before the era format is applied. That calendar year spans the change of
                    ' imperial era, and the shifted date falls after the change. Every other NENDO
                    ' is formatted as stored.
                    If odrA("tb1_NENDO") = "2019/01/01" Then
                        ' The shifted date feeds only the year text. The lookups further down
                        ' still use the stored NENDO.
                        strWRK += """" & GetWareki2(DateAdd("M", 5, odrA("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' This branch formats the stored NENDO with the same format text as the
                        ' shifted case. Both branches wrap the result in double quotes, so the
                        ' year column is always quoted.
                        strWRK += """" & GetWareki2(odrA("tb1_NENDO"), "ggJJ年度") & """"
                    End If

                    ' Val takes the leading number of HCD, and the format pads it to at least
                    ' three digits. For example, "7" gives 007 and "12" gives 012. Longer codes
                    ' are not cut, and a value with no leading digits gives 000.
                    strWRK += "," & Val(odrA("tb1_HCD")).ToString("000")
                    ' The insurer name is looked up by TCD and HCD. A null or empty name leaves
                    ' the field empty; any other name is written in double quotes. The same lookup
                    ' runs up to three times per line, so its three criteria must stay identical.
                    strWRK += "," & If(Not (IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD")))),
                                  If(Refer("保険者マスタ", "HNM", "TCD=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD")) & """", ""), "")

                    ' H0151 must be a value decimal.Parse accepts; anything else throws and stops
                    ' the whole export through the Catch. It is written with four decimals, so
                    ' 12.3 becomes 12.3000 and 0.123456 becomes 0.1235.
                    strWRK += "," & decimal.Parse(Refer2("HENY09F42", "H0151", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))).ToString("0.0000")

                    ' Field 0 opens each block and is the only quoted field in it. It is written
                    ' in double quotes when present and non-empty, and as an empty field
                    ' otherwise.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H101001"))), If(odrA("tb1_H101001") <> "", """" & odrA("tb1_H101001") & """", ""), "")
                    ' Fields 1 to 6, 8 and 9 are written unquoted, exactly as the reader returns
                    ' them.
                    strWRK += "," & odrA("tb1_H101101")
                    ' Fields 2 to 6 are joined with the & operator, which turns each value into
                    ' text with no quotes and no formatting. Such values must contain no comma;
                    ' otherwise the line gains a column and every value after it moves one place
                    ' to the right.
                    strWRK += "," & odrA("tb1_H101201")
                    strWRK += "," & odrA("tb1_H101301")
                    strWRK += "," & odrA("tb1_H101401")
                    strWRK += "," & odrA("tb1_H101501")
                    ' Field 6 exists only in groups 1 and 2. The blocks of groups 3 and 4 have no
                    ' append for it.
                    strWRK += "," & odrA("tb1_H101601")
                    ' Field 7 must parse as a decimal, so a null or non-numeric value throws and
                    ' ends the export. It is written with five decimals: 1.5 becomes 1.50000 and
                    ' 0.1234567 becomes 0.12346.
                    strWRK += "," & decimal.Parse(odrA("tb1_H101701")).ToString("0.00000")
                    ' Fields 8 and 9 are written like fields 1 to 6: unquoted and unformatted.
                    strWRK += "," & odrA("tb1_H101801")
                    ' Field 9 closes block 01 at column 14. Each group 1 block adds exactly ten
                    ' values to the line.
                    strWRK += "," & odrA("tb1_H101901")

                    ' Every later block repeats the same ten-field pattern. Only the last two
                    ' digits of the field names change, giving the block number.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H101002"))), If(odrA("tb1_H101002") <> "", """" & odrA("tb1_H101002") & """", ""), "")
                    ' These aliases end in 02, so fields 1 to 9 here land under H1021 to H1029, in
                    ' columns 16 to 24.
                    strWRK += "," & odrA("tb1_H101102")
                    strWRK += "," & odrA("tb1_H101202")
                    strWRK += "," & odrA("tb1_H101302")
                    strWRK += "," & odrA("tb1_H101402")
                    strWRK += "," & odrA("tb1_H101502")
                    strWRK += "," & odrA("tb1_H101602")
                    strWRK += "," & decimal.Parse(odrA("tb1_H101702")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H101802")
                    strWRK += "," & odrA("tb1_H101902")

                    ' Block 03 begins here. Before this append the line holds 24 values: four
                    ' leading columns and two full blocks of ten.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H101003"))), If(odrA("tb1_H101003") <> "", """" & odrA("tb1_H101003") & """", ""), "")
                    strWRK += "," & odrA("tb1_H101103")
                    strWRK += "," & odrA("tb1_H101203")
                    strWRK += "," & odrA("tb1_H101303")
                    strWRK += "," & odrA("tb1_H101403")
                    strWRK += "," & odrA("tb1_H101503")
                    strWRK += "," & odrA("tb1_H101603")
                    strWRK += "," & decimal.Parse(odrA("tb1_H101703")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H101803")
                    strWRK += "," & odrA("tb1_H101903")

                    ' Block 04 begins with 34 values already on the line, so its field 0 lands in
                    ' column 35.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H101004"))), If(odrA("tb1_H101004") <> "", """" & odrA("tb1_H101004") & """", ""), "")
                    strWRK += "," & odrA("tb1_H101104")
                    strWRK += "," & odrA("tb1_H101204")
                    strWRK += "," & odrA("tb1_H101304")
                    strWRK += "," & odrA("tb1_H101404")
                    strWRK += "," & odrA("tb1_H101504")
                    strWRK += "," & odrA("tb1_H101604")
                    strWRK += "," & decimal.Parse(odrA("tb1_H101704")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H101804")
                    strWRK += "," & odrA("tb1_H101904")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H101005"))), If(odrA("tb1_H101005") <> "", """" & odrA("tb1_H101005") & """", ""), "")
                    strWRK += "," & odrA("tb1_H101105")
                    strWRK += "," & odrA("tb1_H101205")
                    strWRK += "," & odrA("tb1_H101305")
                    strWRK += "," & odrA("tb1_H101405")
                    strWRK += "," & odrA("tb1_H101505")
                    strWRK += "," & odrA("tb1_H101605")
                    strWRK += "," & decimal.Parse(odrA("tb1_H101705")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H101805")
                    strWRK += "," & odrA("tb1_H101905")

                    ' Block 06 begins with 54 values on the line, so its field 0 lands in column
                    ' 55.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H101006"))), If(odrA("tb1_H101006") <> "", """" & odrA("tb1_H101006") & """", ""), "")
                    strWRK += "," & odrA("tb1_H101106")
                    strWRK += "," & odrA("tb1_H101206")
                    strWRK += "," & odrA("tb1_H101306")
                    strWRK += "," & odrA("tb1_H101406")
                    strWRK += "," & odrA("tb1_H101506")
                    strWRK += "," & odrA("tb1_H101606")
                    strWRK += "," & decimal.Parse(odrA("tb1_H101706")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H101806")
                    strWRK += "," & odrA("tb1_H101906")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H101007"))), If(odrA("tb1_H101007") <> "", """" & odrA("tb1_H101007") & """", ""), "")
                    strWRK += "," & odrA("tb1_H101107")
                    strWRK += "," & odrA("tb1_H101207")
                    strWRK += "," & odrA("tb1_H101307")
                    strWRK += "," & odrA("tb1_H101407")
                    strWRK += "," & odrA("tb1_H101507")
                    strWRK += "," & odrA("tb1_H101607")
                    strWRK += "," & decimal.Parse(odrA("tb1_H101707")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H101807")
                    strWRK += "," & odrA("tb1_H101907")

                    ' Block 08 begins with 74 values on the line and fills columns 75 to 84.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H101008"))), If(odrA("tb1_H101008") <> "", """" & odrA("tb1_H101008") & """", ""), "")
                    strWRK += "," & odrA("tb1_H101108")
                    strWRK += "," & odrA("tb1_H101208")
                    strWRK += "," & odrA("tb1_H101308")
                    strWRK += "," & odrA("tb1_H101408")
                    strWRK += "," & odrA("tb1_H101508")
                    strWRK += "," & odrA("tb1_H101608")
                    strWRK += "," & decimal.Parse(odrA("tb1_H101708")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H101808")
                    strWRK += "," & odrA("tb1_H101908")

                    ' Block 09 is the last block of group 1. It begins with 84 values on the line.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H101009"))), If(odrA("tb1_H101009") <> "", """" & odrA("tb1_H101009") & """", ""), "")
                    strWRK += "," & odrA("tb1_H101109")
                    strWRK += "," & odrA("tb1_H101209")
                    strWRK += "," & odrA("tb1_H101309")
                    strWRK += "," & odrA("tb1_H101409")
                    strWRK += "," & odrA("tb1_H101509")
                    strWRK += "," & odrA("tb1_H101609")
                    strWRK += "," & decimal.Parse(odrA("tb1_H101709")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H101809")
                    ' After field 9 of block 09 the line holds 94 values, 90 of them read from the
                    ' joined row for group 1.
                    strWRK += "," & odrA("tb1_H101909")

                    ' Group 1 closes with values from HENY09F42, found by the same NENDO, TCD and
                    ' HCD as H0151. Each field costs its own query, and the values are written as
                    ' returned, without formatting. H1147 is not fetched, matching the title row.
                    strWRK += "," & Refer2("HENY09F42", "H1141", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H1142", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H1143", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H1144", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H1145", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H1146", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H1148", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    ' H1149 is the line's 102nd value. At this point the line matches the title
                    ' row up to the end of group 1.
                    strWRK += "," & Refer2("HENY09F42", "H1149", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    ' Group 2 follows the group 1 pattern field for field: quoted field 0,
                    ' five-decimal field 7, the rest as returned.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H201001"))), If(odrA("tb1_H201001") <> "", """" & odrA("tb1_H201001") & """", ""), "")
                    strWRK += "," & odrA("tb1_H201101")
                    strWRK += "," & odrA("tb1_H201201")
                    strWRK += "," & odrA("tb1_H201301")
                    strWRK += "," & odrA("tb1_H201401")
                    strWRK += "," & odrA("tb1_H201501")
                    strWRK += "," & odrA("tb1_H201601")
                    ' A failure here discards only the line being built, because a line is written
                    ' only after all its fields are in place. Lines written before it stay in the
                    ' file.
                    strWRK += "," & decimal.Parse(odrA("tb1_H201701")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H201801")
                    strWRK += "," & odrA("tb1_H201901")

                    ' Block 02 of group 2 fills columns 113 to 122.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H201002"))), If(odrA("tb1_H201002") <> "", """" & odrA("tb1_H201002") & """", ""), "")
                    strWRK += "," & odrA("tb1_H201102")
                    strWRK += "," & odrA("tb1_H201202")
                    strWRK += "," & odrA("tb1_H201302")
                    strWRK += "," & odrA("tb1_H201402")
                    strWRK += "," & odrA("tb1_H201502")
                    strWRK += "," & odrA("tb1_H201602")
                    strWRK += "," & decimal.Parse(odrA("tb1_H201702")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H201802")
                    strWRK += "," & odrA("tb1_H201902")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H201003"))), If(odrA("tb1_H201003") <> "", """" & odrA("tb1_H201003") & """", ""), "")
                    strWRK += "," & odrA("tb1_H201103")
                    strWRK += "," & odrA("tb1_H201203")
                    strWRK += "," & odrA("tb1_H201303")
                    strWRK += "," & odrA("tb1_H201403")
                    strWRK += "," & odrA("tb1_H201503")
                    strWRK += "," & odrA("tb1_H201603")
                    strWRK += "," & decimal.Parse(odrA("tb1_H201703")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H201803")
                    strWRK += "," & odrA("tb1_H201903")

                    ' Block 04 of group 2 fills columns 133 to 142.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H201004"))), If(odrA("tb1_H201004") <> "", """" & odrA("tb1_H201004") & """", ""), "")
                    strWRK += "," & odrA("tb1_H201104")
                    strWRK += "," & odrA("tb1_H201204")
                    strWRK += "," & odrA("tb1_H201304")
                    strWRK += "," & odrA("tb1_H201404")
                    strWRK += "," & odrA("tb1_H201504")
                    strWRK += "," & odrA("tb1_H201604")
                    strWRK += "," & decimal.Parse(odrA("tb1_H201704")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H201804")
                    strWRK += "," & odrA("tb1_H201904")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H201005"))), If(odrA("tb1_H201005") <> "", """" & odrA("tb1_H201005") & """", ""), "")
                    strWRK += "," & odrA("tb1_H201105")
                    strWRK += "," & odrA("tb1_H201205")
                    strWRK += "," & odrA("tb1_H201305")
                    strWRK += "," & odrA("tb1_H201405")
                    strWRK += "," & odrA("tb1_H201505")
                    strWRK += "," & odrA("tb1_H201605")
                    strWRK += "," & decimal.Parse(odrA("tb1_H201705")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H201805")
                    strWRK += "," & odrA("tb1_H201905")

                    ' Block 06 of group 2 fills columns 153 to 162.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H201006"))), If(odrA("tb1_H201006") <> "", """" & odrA("tb1_H201006") & """", ""), "")
                    strWRK += "," & odrA("tb1_H201106")
                    strWRK += "," & odrA("tb1_H201206")
                    strWRK += "," & odrA("tb1_H201306")
                    strWRK += "," & odrA("tb1_H201406")
                    strWRK += "," & odrA("tb1_H201506")
                    strWRK += "," & odrA("tb1_H201606")
                    strWRK += "," & decimal.Parse(odrA("tb1_H201706")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H201806")
                    strWRK += "," & odrA("tb1_H201906")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H201007"))), If(odrA("tb1_H201007") <> "", """" & odrA("tb1_H201007") & """", ""), "")
                    strWRK += "," & odrA("tb1_H201107")
                    strWRK += "," & odrA("tb1_H201207")
                    strWRK += "," & odrA("tb1_H201307")
                    strWRK += "," & odrA("tb1_H201407")
                    strWRK += "," & odrA("tb1_H201507")
                    strWRK += "," & odrA("tb1_H201607")
                    strWRK += "," & decimal.Parse(odrA("tb1_H201707")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H201807")
                    strWRK += "," & odrA("tb1_H201907")

                    ' Block 08 of group 2 fills columns 173 to 182.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H201008"))), If(odrA("tb1_H201008") <> "", """" & odrA("tb1_H201008") & """", ""), "")
                    strWRK += "," & odrA("tb1_H201108")
                    strWRK += "," & odrA("tb1_H201208")
                    strWRK += "," & odrA("tb1_H201308")
                    strWRK += "," & odrA("tb1_H201408")
                    strWRK += "," & odrA("tb1_H201508")
                    strWRK += "," & odrA("tb1_H201608")
                    strWRK += "," & decimal.Parse(odrA("tb1_H201708")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H201808")
                    strWRK += "," & odrA("tb1_H201908")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb1_H201009"))), If(odrA("tb1_H201009") <> "", """" & odrA("tb1_H201009") & """", ""), "")
                    strWRK += "," & odrA("tb1_H201109")
                    strWRK += "," & odrA("tb1_H201209")
                    strWRK += "," & odrA("tb1_H201309")
                    strWRK += "," & odrA("tb1_H201409")
                    strWRK += "," & odrA("tb1_H201509")
                    strWRK += "," & odrA("tb1_H201609")
                    strWRK += "," & decimal.Parse(odrA("tb1_H201709")).ToString("0.00000")
                    strWRK += "," & odrA("tb1_H201809")
                    ' Field 9 of block 09 is column 192, the last value group 2 reads from the
                    ' joined row.
                    strWRK += "," & odrA("tb1_H201909")

                    ' These are group 2's closing lookups. As in group 1, there is no H2147, so
                    ' the line stays aligned with the headings.
                    strWRK += "," & Refer2("HENY09F42", "H2141", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H2142", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H2143", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H2144", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H2145", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H2146", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H2148", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H2149", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))

                    ' From here the values come from tb2. Each block writes fields 0 to 5 and then
                    ' 7 to 9, in step with headings that skip the sixth digit.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H301001"))), If(odrA("tb2_H301001") <> "", """" & odrA("tb2_H301001") & """", ""), "")
                    strWRK += "," & odrA("tb2_H301101")
                    strWRK += "," & odrA("tb2_H301201")
                    strWRK += "," & odrA("tb2_H301301")
                    strWRK += "," & odrA("tb2_H301401")
                    ' Fields 1 to 5 of groups 3 and 4 are written as returned, in the same way as
                    ' fields 1 to 6 of groups 1 and 2.
                    strWRK += "," & odrA("tb2_H301501")
                    ' Field 7 keeps the five-decimal rule and the same need for a parseable value,
                    ' even though field 6 is absent.
                    strWRK += "," & decimal.Parse(odrA("tb2_H301701")).ToString("0.00000")
                    ' Fields 8 and 9 close each block in groups 3 and 4, so each of those blocks
                    ' adds nine values to the line.
                    strWRK += "," & odrA("tb2_H301801")
                    strWRK += "," & odrA("tb2_H301901")

                    ' Block 02 of group 3 fills columns 210 to 218.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H301002"))), If(odrA("tb2_H301002") <> "", """" & odrA("tb2_H301002") & """", ""), "")
                    strWRK += "," & odrA("tb2_H301102")
                    strWRK += "," & odrA("tb2_H301202")
                    strWRK += "," & odrA("tb2_H301302")
                    strWRK += "," & odrA("tb2_H301402")
                    strWRK += "," & odrA("tb2_H301502")
                    strWRK += "," & decimal.Parse(odrA("tb2_H301702")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H301802")
                    strWRK += "," & odrA("tb2_H301902")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H301003"))), If(odrA("tb2_H301003") <> "", """" & odrA("tb2_H301003") & """", ""), "")
                    strWRK += "," & odrA("tb2_H301103")
                    strWRK += "," & odrA("tb2_H301203")
                    strWRK += "," & odrA("tb2_H301303")
                    strWRK += "," & odrA("tb2_H301403")
                    strWRK += "," & odrA("tb2_H301503")
                    strWRK += "," & decimal.Parse(odrA("tb2_H301703")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H301803")
                    strWRK += "," & odrA("tb2_H301903")

                    ' Block 04 of group 3 fills columns 228 to 236.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H301004"))), If(odrA("tb2_H301004") <> "", """" & odrA("tb2_H301004") & """", ""), "")
                    strWRK += "," & odrA("tb2_H301104")
                    strWRK += "," & odrA("tb2_H301204")
                    strWRK += "," & odrA("tb2_H301304")
                    strWRK += "," & odrA("tb2_H301404")
                    strWRK += "," & odrA("tb2_H301504")
                    strWRK += "," & decimal.Parse(odrA("tb2_H301704")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H301804")
                    strWRK += "," & odrA("tb2_H301904")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H301005"))), If(odrA("tb2_H301005") <> "", """" & odrA("tb2_H301005") & """", ""), "")
                    strWRK += "," & odrA("tb2_H301105")
                    strWRK += "," & odrA("tb2_H301205")
                    strWRK += "," & odrA("tb2_H301305")
                    strWRK += "," & odrA("tb2_H301405")
                    strWRK += "," & odrA("tb2_H301505")
                    strWRK += "," & decimal.Parse(odrA("tb2_H301705")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H301805")
                    strWRK += "," & odrA("tb2_H301905")

                    ' Block 06 of group 3 fills columns 246 to 254.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H301006"))), If(odrA("tb2_H301006") <> "", """" & odrA("tb2_H301006") & """", ""), "")
                    strWRK += "," & odrA("tb2_H301106")
                    strWRK += "," & odrA("tb2_H301206")
                    strWRK += "," & odrA("tb2_H301306")
                    strWRK += "," & odrA("tb2_H301406")
                    strWRK += "," & odrA("tb2_H301506")
                    strWRK += "," & decimal.Parse(odrA("tb2_H301706")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H301806")
                    strWRK += "," & odrA("tb2_H301906")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H301007"))), If(odrA("tb2_H301007") <> "", """" & odrA("tb2_H301007") & """", ""), "")
                    strWRK += "," & odrA("tb2_H301107")
                    strWRK += "," & odrA("tb2_H301207")
                    strWRK += "," & odrA("tb2_H301307")
                    strWRK += "," & odrA("tb2_H301407")
                    strWRK += "," & odrA("tb2_H301507")
                    strWRK += "," & decimal.Parse(odrA("tb2_H301707")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H301807")
                    strWRK += "," & odrA("tb2_H301907")

                    ' Block 08 of group 3 fills columns 264 to 272.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H301008"))), If(odrA("tb2_H301008") <> "", """" & odrA("tb2_H301008") & """", ""), "")
                    strWRK += "," & odrA("tb2_H301108")
                    strWRK += "," & odrA("tb2_H301208")
                    strWRK += "," & odrA("tb2_H301308")
                    strWRK += "," & odrA("tb2_H301408")
                    strWRK += "," & odrA("tb2_H301508")
                    strWRK += "," & decimal.Parse(odrA("tb2_H301708")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H301808")
                    strWRK += "," & odrA("tb2_H301908")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H301009"))), If(odrA("tb2_H301009") <> "", """" & odrA("tb2_H301009") & """", ""), "")
                    strWRK += "," & odrA("tb2_H301109")
                    strWRK += "," & odrA("tb2_H301209")
                    strWRK += "," & odrA("tb2_H301309")
                    strWRK += "," & odrA("tb2_H301409")
                    strWRK += "," & odrA("tb2_H301509")
                    strWRK += "," & decimal.Parse(odrA("tb2_H301709")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H301809")
                    ' Field 9 of block 09 is column 281, the last value group 3 reads from tb2.
                    strWRK += "," & odrA("tb2_H301909")

                    ' Only seven lookups close group 3. H3146 and H3147 are not fetched, matching
                    ' the title row.
                    strWRK += "," & Refer2("HENY09F42", "H3141", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H3142", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H3143", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H3144", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H3145", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H3148", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H3149", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))

                    ' Group 4 repeats the group 3 layout from tb2: nine blocks of nine fields.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H401001"))), If(odrA("tb2_H401001") <> "", """" & odrA("tb2_H401001") & """", ""), "")
                    strWRK += "," & odrA("tb2_H401101")
                    strWRK += "," & odrA("tb2_H401201")
                    strWRK += "," & odrA("tb2_H401301")
                    strWRK += "," & odrA("tb2_H401401")
                    strWRK += "," & odrA("tb2_H401501")
                    strWRK += "," & decimal.Parse(odrA("tb2_H401701")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H401801")
                    strWRK += "," & odrA("tb2_H401901")

                    ' Block 02 of group 4 fills columns 298 to 306.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H401002"))), If(odrA("tb2_H401002") <> "", """" & odrA("tb2_H401002") & """", ""), "")
                    strWRK += "," & odrA("tb2_H401102")
                    strWRK += "," & odrA("tb2_H401202")
                    strWRK += "," & odrA("tb2_H401302")
                    strWRK += "," & odrA("tb2_H401402")
                    strWRK += "," & odrA("tb2_H401502")
                    strWRK += "," & decimal.Parse(odrA("tb2_H401702")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H401802")
                    strWRK += "," & odrA("tb2_H401902")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H401003"))), If(odrA("tb2_H401003") <> "", """" & odrA("tb2_H401003") & """", ""), "")
                    strWRK += "," & odrA("tb2_H401103")
                    strWRK += "," & odrA("tb2_H401203")
                    strWRK += "," & odrA("tb2_H401303")
                    strWRK += "," & odrA("tb2_H401403")
                    strWRK += "," & odrA("tb2_H401503")
                    strWRK += "," & decimal.Parse(odrA("tb2_H401703")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H401803")
                    strWRK += "," & odrA("tb2_H401903")

                    ' Block 04 of group 4 fills columns 316 to 324.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H401004"))), If(odrA("tb2_H401004") <> "", """" & odrA("tb2_H401004") & """", ""), "")
                    strWRK += "," & odrA("tb2_H401104")
                    strWRK += "," & odrA("tb2_H401204")
                    strWRK += "," & odrA("tb2_H401304")
                    strWRK += "," & odrA("tb2_H401404")
                    strWRK += "," & odrA("tb2_H401504")
                    strWRK += "," & decimal.Parse(odrA("tb2_H401704")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H401804")
                    strWRK += "," & odrA("tb2_H401904")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H401005"))), If(odrA("tb2_H401005") <> "", """" & odrA("tb2_H401005") & """", ""), "")
                    strWRK += "," & odrA("tb2_H401105")
                    strWRK += "," & odrA("tb2_H401205")
                    strWRK += "," & odrA("tb2_H401305")
                    strWRK += "," & odrA("tb2_H401405")
                    strWRK += "," & odrA("tb2_H401505")
                    strWRK += "," & decimal.Parse(odrA("tb2_H401705")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H401805")
                    strWRK += "," & odrA("tb2_H401905")

                    ' Block 06 of group 4 fills columns 334 to 342.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H401006"))), If(odrA("tb2_H401006") <> "", """" & odrA("tb2_H401006") & """", ""), "")
                    strWRK += "," & odrA("tb2_H401106")
                    strWRK += "," & odrA("tb2_H401206")
                    strWRK += "," & odrA("tb2_H401306")
                    strWRK += "," & odrA("tb2_H401406")
                    strWRK += "," & odrA("tb2_H401506")
                    strWRK += "," & decimal.Parse(odrA("tb2_H401706")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H401806")
                    strWRK += "," & odrA("tb2_H401906")

                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H401007"))), If(odrA("tb2_H401007") <> "", """" & odrA("tb2_H401007") & """", ""), "")
                    strWRK += "," & odrA("tb2_H401107")
                    strWRK += "," & odrA("tb2_H401207")
                    strWRK += "," & odrA("tb2_H401307")
                    strWRK += "," & odrA("tb2_H401407")
                    strWRK += "," & odrA("tb2_H401507")
                    strWRK += "," & decimal.Parse(odrA("tb2_H401707")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H401807")
                    strWRK += "," & odrA("tb2_H401907")

                    ' Block 08 of group 4 fills columns 352 to 360.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H401008"))), If(odrA("tb2_H401008") <> "", """" & odrA("tb2_H401008") & """", ""), "")
                    strWRK += "," & odrA("tb2_H401108")
                    strWRK += "," & odrA("tb2_H401208")
                    strWRK += "," & odrA("tb2_H401308")
                    strWRK += "," & odrA("tb2_H401408")
                    strWRK += "," & odrA("tb2_H401508")
                    strWRK += "," & decimal.Parse(odrA("tb2_H401708")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H401808")
                    strWRK += "," & odrA("tb2_H401908")

                    ' Block 09 is the last block read from the joined row. It fills columns 361 to
                    ' 369.
                    strWRK += "," & If(Not (IsDBNull(odrA("tb2_H401009"))), If(odrA("tb2_H401009") <> "", """" & odrA("tb2_H401009") & """", ""), "")
                    strWRK += "," & odrA("tb2_H401109")
                    strWRK += "," & odrA("tb2_H401209")
                    strWRK += "," & odrA("tb2_H401309")
                    strWRK += "," & odrA("tb2_H401409")
                    strWRK += "," & odrA("tb2_H401509")
                    strWRK += "," & decimal.Parse(odrA("tb2_H401709")).ToString("0.00000")
                    strWRK += "," & odrA("tb2_H401809")
                    ' Field 9 of block 09 is column 369, the last value of the line that comes
                    ' from the query itself.
                    strWRK += "," & odrA("tb2_H401909")

                    ' Group 4 closes with seven lookups, without H4146 and H4147, just as group 3
                    ' does.
                    strWRK += "," & Refer2("HENY09F42", "H4141", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H4142", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H4143", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H4144", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H4145", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    strWRK += "," & Refer2("HENY09F42", "H4148", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))
                    ' H4149 is the line's 376th and final value. Nothing is appended after it,
                    ' just as the title row ends on its last heading.
                    strWRK += "," & Refer2("HENY09F42", "H4149", "NENDO='" & odrA("tb1_NENDO") & "' AND " & "TCD" & "=" & odrA("tb1_TCD") & " AND " & "HCD" & "=" & odrA("tb1_HCD"))

                    ' CNM_CUT receives the whole line only after all 376 fields are in place.
                    sw.WriteLine(CNM_CUT(strWRK))
                    ' This counts lines actually written in this call. The Finally block uses it
                    ' to decide whether the file is kept.
                    intCNT += 1

                Loop
            End If

            ' Closing here flushes the Shift-JIS output before the Finally block looks at the
            ' file.
            sw.Close()

            ' The flag is cleared only after a successful close, so the Finally block does not
            ' close the writer a second time.
            bolOpen = False

        Catch ex As Exception
            ' The function name is prefixed to the message and the original exception is kept as
            ' the inner one. The caller can then tell which export failed.
            Throw New Exception("HY0804FCV1 " & ex.Message, ex)

        Finally

            ' On the error path, the writer is closed here so that the file is no longer held open
            ' when it may be deleted just below.
            If bolOpen = True Then

                ' This close is reached only when the Try stopped before its own close, because
                ' bolOpen is cleared right after that close succeeds. If that close itself threw,
                ' bolOpen is still True and the close is tried again here.
                sw.Close()
            End If

            ' A file with no data lines is removed, including one abandoned by an error before its
            ' first line. Both conditions are evaluated every time.
            If intCNT = 0 And System.IO.File.Exists(pPATH) = True Then
                ' Only the Else branch adds to HENCNT, so a deleted file adds nothing to the
                ' running total.
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT adds this call's lines to whatever earlier exports left in it. This also
                ' runs when an error stopped the loop part way, so it counts the lines already
                ' written to the file that is kept.
                HENCNT = HENCNT + intCNT
            End If

            ' The reader is disposed last, after the file has been closed and then either kept or
            ' deleted. If the failure came before the query returned, odrA is still Nothing and
            ' the check skips the dispose.
            If odrA IsNot Nothing Then odrA.Dispose()
        End Try

        'Nothing Err
        HY0804FCV1 = True
    End Function


End Class
