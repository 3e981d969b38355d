Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' Exports every row of HENYFINP1 joined to HENYFINP2 to pPATH as a Shift-JIS CSV file, ordered
    ''' by NENDO and then HCD. A fixed header line comes first, then one line per joined row. The
    ''' file is overwritten on each call. If no data row was written, the file is deleted; otherwise
    ''' the number of data rows is added to HENCNT. When the function returns normally it returns
    ''' True, and failures inside the Try reach the caller as exceptions.
    ''' </summary>
    Public Function HY0902FZCV1(ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Every value in the loop is fetched from this reader by its alias text, never by
        ' position, so each key used with sr must match an As alias in the SELECT exactly. A key
        ' that matches no alias is only noticed when the first row is processed. The exception it
        ' raises ends the export through the Catch, and because cnt is still 0, the header-only
        ' file is then deleted.
        Dim sr As System.Data.Odbc.OdbcDataReader = Nothing
        ' The statement is built only from literal fragments, one column per statement, and it is
        ' complete before the output file is opened. Building it therefore touches neither the
        ' database nor the disk. Every fragment after the first column starts with a comma, so
        ' removing a column means removing its whole statement. The column directly after SELECT
        ' must keep no leading comma.
        Dim SQL As String = ""
        ' Holds one output line while it is being built. The year field is appended without a
        ' leading comma and every later field with one, so a finished line never starts or ends
        ' with a comma. With 376 fields it carries 375 separators, the same number as the header.
        Dim strWK As String = ""
        ' The writer is assigned outside the Try and is a live object from then on. The Finally
        ' block therefore relies on boolOpenFile, not a Nothing test, to decide whether it still
        ' has to be closed.
        Dim objSW As System.IO.StreamWriter
        ' Counts data rows only, never the header line. The Finally block uses it both to decide
        ' whether the file is deleted and to add to HENCNT.
        Dim cnt As Integer
        ' True from the moment objSW is created until it is closed on the normal path. The Finally
        ' block reads it so it closes the writer only when it is still open.
        Dim boolOpenFile As Boolean = False

        ' Reset on every call, so the zero test in the Finally block and the amount added to
        ' HENCNT describe only the rows of this call, never those of an earlier export.
        cnt = 0

        ' Columns come in blocks H1 to H4. Each block has nine groups (last two digits 01 to 09),
        ' and each group has ten fields, given by the digit before the group suffix (0 to 9).
        ' Column H{b}01{f}{gg} is written under header H{b}{g}{f}. For example, tb1_H101702 is
        ' block 1, group 2, field 7, so its header is H1027. The SELECT list, the header and the
        ' row builder must keep this order in step.
        SQL = "SELECT "
        ' TCD is never written to the file. It is read only to build the filters for the
        ' insurer-name lookup and the HENY102F22 lookups, and it always comes from the tb1 side of
        ' the join.
        SQL += " tb1.TCD As tb1_TCD"
        ' NENDO drives three things: the ORDER BY, the year label in the first field, and the
        ' quoted NENDO='...' part of every HENY102F22 filter. The value compared with 2019/01/01
        ' in the loop is this same reader value.
        SQL += ",tb1.NENDO As tb1_NENDO"
        ' HCD is written in two shapes. The output field pads it through Val, so a stored 7 prints
        ' as 007, while the lookup filters embed the raw reader value unquoted, so the same row
        ' asks for HCD=7. The join and the ordering also use tb1.HCD.
        SQL += ",tb1.HCD As tb1_HCD"
        ' Block 1 starts here with 90 aliases. This first one, group 01 field 0, fills the fifth
        ' field of every line under H1010, right after year, insurer number, insurer name and
        ' H0151. A block 1 column at group g and field f lands at field 5 + 10 × (g − 1) + f of
        ' the line.
        SQL += ",tb1.H101001 As tb1_H101001"
        SQL += ",tb1.H101101 As tb1_H101101"
        SQL += ",tb1.H101201 As tb1_H101201"
        SQL += ",tb1.H101301 As tb1_H101301"
        SQL += ",tb1.H101401 As tb1_H101401"
        SQL += ",tb1.H101501 As tb1_H101501"
        SQL += ",tb1.H101601 As tb1_H101601"
        SQL += ",tb1.H101701 As tb1_H101701"
        SQL += ",tb1.H101801 As tb1_H101801"
        SQL += ",tb1.H101901 As tb1_H101901"
        ' Group 02 of block 1 starts here. Its ten columns, H101002 through H101902, are written
        ' under H1020 to H1029, which by the block 1 position rule are fields 15 to 24 of each
        ' line.
        SQL += ",tb1.H101002 As tb1_H101002"
        SQL += ",tb1.H101102 As tb1_H101102"
        SQL += ",tb1.H101202 As tb1_H101202"
        SQL += ",tb1.H101302 As tb1_H101302"
        SQL += ",tb1.H101402 As tb1_H101402"
        SQL += ",tb1.H101502 As tb1_H101502"
        SQL += ",tb1.H101602 As tb1_H101602"
        SQL += ",tb1.H101702 As tb1_H101702"
        SQL += ",tb1.H101802 As tb1_H101802"
        SQL += ",tb1.H101902 As tb1_H101902"
        ' Group 03 starts here; its columns are written under H1030 to H1039, fields 25 to 34.
        ' Because the reader is addressed by alias, a column added here changes nothing in the
        ' file until the row builder appends it and the header gets a matching label.
        SQL += ",tb1.H101003 As tb1_H101003"
        SQL += ",tb1.H101103 As tb1_H101103"
        SQL += ",tb1.H101203 As tb1_H101203"
        SQL += ",tb1.H101303 As tb1_H101303"
        SQL += ",tb1.H101403 As tb1_H101403"
        SQL += ",tb1.H101503 As tb1_H101503"
        SQL += ",tb1.H101603 As tb1_H101603"
        SQL += ",tb1.H101703 As tb1_H101703"
        SQL += ",tb1.H101803 As tb1_H101803"
        SQL += ",tb1.H101903 As tb1_H101903"
        SQL += ",tb1.H101004 As tb1_H101004"
        SQL += ",tb1.H101104 As tb1_H101104"
        SQL += ",tb1.H101204 As tb1_H101204"
        SQL += ",tb1.H101304 As tb1_H101304"
        SQL += ",tb1.H101404 As tb1_H101404"
        SQL += ",tb1.H101504 As tb1_H101504"
        SQL += ",tb1.H101604 As tb1_H101604"
        SQL += ",tb1.H101704 As tb1_H101704"
        SQL += ",tb1.H101804 As tb1_H101804"
        SQL += ",tb1.H101904 As tb1_H101904"
        SQL += ",tb1.H101005 As tb1_H101005"
        SQL += ",tb1.H101105 As tb1_H101105"
        SQL += ",tb1.H101205 As tb1_H101205"
        SQL += ",tb1.H101305 As tb1_H101305"
        SQL += ",tb1.H101405 As tb1_H101405"
        SQL += ",tb1.H101505 As tb1_H101505"
        SQL += ",tb1.H101605 As tb1_H101605"
        SQL += ",tb1.H101705 As tb1_H101705"
        SQL += ",tb1.H101805 As tb1_H101805"
        SQL += ",tb1.H101905 As tb1_H101905"
        SQL += ",tb1.H101006 As tb1_H101006"
        SQL += ",tb1.H101106 As tb1_H101106"
        SQL += ",tb1.H101206 As tb1_H101206"
        SQL += ",tb1.H101306 As tb1_H101306"
        SQL += ",tb1.H101406 As tb1_H101406"
        SQL += ",tb1.H101506 As tb1_H101506"
        SQL += ",tb1.H101606 As tb1_H101606"
        SQL += ",tb1.H101706 As tb1_H101706"
        SQL += ",tb1.H101806 As tb1_H101806"
        SQL += ",tb1.H101906 As tb1_H101906"
        SQL += ",tb1.H101007 As tb1_H101007"
        SQL += ",tb1.H101107 As tb1_H101107"
        SQL += ",tb1.H101207 As tb1_H101207"
        SQL += ",tb1.H101307 As tb1_H101307"
        SQL += ",tb1.H101407 As tb1_H101407"
        SQL += ",tb1.H101507 As tb1_H101507"
        SQL += ",tb1.H101607 As tb1_H101607"
        SQL += ",tb1.H101707 As tb1_H101707"
        SQL += ",tb1.H101807 As tb1_H101807"
        SQL += ",tb1.H101907 As tb1_H101907"
        SQL += ",tb1.H101008 As tb1_H101008"
        SQL += ",tb1.H101108 As tb1_H101108"
        SQL += ",tb1.H101208 As tb1_H101208"
        SQL += ",tb1.H101308 As tb1_H101308"
        SQL += ",tb1.H101408 As tb1_H101408"
        SQL += ",tb1.H101508 As tb1_H101508"
        SQL += ",tb1.H101608 As tb1_H101608"
        SQL += ",tb1.H101708 As tb1_H101708"
        SQL += ",tb1.H101808 As tb1_H101808"
        SQL += ",tb1.H101908 As tb1_H101908"
        ' Group 09, the last of block 1, starts here and ends at field 94 under H1099. In the
        ' written line the eight HENY102F22 values for block 1 come next, at fields 95 to 102,
        ' although none of them appears in this SELECT list.
        SQL += ",tb1.H101009 As tb1_H101009"
        SQL += ",tb1.H101109 As tb1_H101109"
        SQL += ",tb1.H101209 As tb1_H101209"
        SQL += ",tb1.H101309 As tb1_H101309"
        SQL += ",tb1.H101409 As tb1_H101409"
        SQL += ",tb1.H101509 As tb1_H101509"
        SQL += ",tb1.H101609 As tb1_H101609"
        SQL += ",tb1.H101709 As tb1_H101709"
        SQL += ",tb1.H101809 As tb1_H101809"
        SQL += ",tb1.H101909 As tb1_H101909"
        ' Block 2 follows block 1 directly in this list, but in each line it starts at field 103,
        ' after the eight block 1 lookups. This works because the loop reads values by alias, so
        ' the file layout is set by the order of the row builder's appends, not by the order of
        ' the aliases here.
        SQL += ",tb1.H201001 As tb1_H201001"
        SQL += ",tb1.H201101 As tb1_H201101"
        SQL += ",tb1.H201201 As tb1_H201201"
        SQL += ",tb1.H201301 As tb1_H201301"
        SQL += ",tb1.H201401 As tb1_H201401"
        SQL += ",tb1.H201501 As tb1_H201501"
        SQL += ",tb1.H201601 As tb1_H201601"
        SQL += ",tb1.H201701 As tb1_H201701"
        SQL += ",tb1.H201801 As tb1_H201801"
        SQL += ",tb1.H201901 As tb1_H201901"
        SQL += ",tb1.H201002 As tb1_H201002"
        SQL += ",tb1.H201102 As tb1_H201102"
        SQL += ",tb1.H201202 As tb1_H201202"
        SQL += ",tb1.H201302 As tb1_H201302"
        SQL += ",tb1.H201402 As tb1_H201402"
        SQL += ",tb1.H201502 As tb1_H201502"
        SQL += ",tb1.H201602 As tb1_H201602"
        SQL += ",tb1.H201702 As tb1_H201702"
        SQL += ",tb1.H201802 As tb1_H201802"
        SQL += ",tb1.H201902 As tb1_H201902"
        SQL += ",tb1.H201003 As tb1_H201003"
        SQL += ",tb1.H201103 As tb1_H201103"
        SQL += ",tb1.H201203 As tb1_H201203"
        SQL += ",tb1.H201303 As tb1_H201303"
        SQL += ",tb1.H201403 As tb1_H201403"
        SQL += ",tb1.H201503 As tb1_H201503"
        SQL += ",tb1.H201603 As tb1_H201603"
        SQL += ",tb1.H201703 As tb1_H201703"
        SQL += ",tb1.H201803 As tb1_H201803"
        SQL += ",tb1.H201903 As tb1_H201903"
        SQL += ",tb1.H201004 As tb1_H201004"
        SQL += ",tb1.H201104 As tb1_H201104"
        SQL += ",tb1.H201204 As tb1_H201204"
        SQL += ",tb1.H201304 As tb1_H201304"
        SQL += ",tb1.H201404 As tb1_H201404"
        SQL += ",tb1.H201504 As tb1_H201504"
        SQL += ",tb1.H201604 As tb1_H201604"
        SQL += ",tb1.H201704 As tb1_H201704"
        SQL += ",tb1.H201804 As tb1_H201804"
        SQL += ",tb1.H201904 As tb1_H201904"
        SQL += ",tb1.H201005 As tb1_H201005"
        SQL += ",tb1.H201105 As tb1_H201105"
        SQL += ",tb1.H201205 As tb1_H201205"
        SQL += ",tb1.H201305 As tb1_H201305"
        SQL += ",tb1.H201405 As tb1_H201405"
        SQL += ",tb1.H201505 As tb1_H201505"
        SQL += ",tb1.H201605 As tb1_H201605"
        SQL += ",tb1.H201705 As tb1_H201705"
        SQL += ",tb1.H201805 As tb1_H201805"
        SQL += ",tb1.H201905 As tb1_H201905"
        SQL += ",tb1.H201006 As tb1_H201006"
        SQL += ",tb1.H201106 As tb1_H201106"
        SQL += ",tb1.H201206 As tb1_H201206"
        SQL += ",tb1.H201306 As tb1_H201306"
        SQL += ",tb1.H201406 As tb1_H201406"
        SQL += ",tb1.H201506 As tb1_H201506"
        SQL += ",tb1.H201606 As tb1_H201606"
        SQL += ",tb1.H201706 As tb1_H201706"
        SQL += ",tb1.H201806 As tb1_H201806"
        SQL += ",tb1.H201906 As tb1_H201906"
        SQL += ",tb1.H201007 As tb1_H201007"
        SQL += ",tb1.H201107 As tb1_H201107"
        SQL += ",tb1.H201207 As tb1_H201207"
        SQL += ",tb1.H201307 As tb1_H201307"
        SQL += ",tb1.H201407 As tb1_H201407"
        SQL += ",tb1.H201507 As tb1_H201507"
        SQL += ",tb1.H201607 As tb1_H201607"
        SQL += ",tb1.H201707 As tb1_H201707"
        SQL += ",tb1.H201807 As tb1_H201807"
        SQL += ",tb1.H201907 As tb1_H201907"
        SQL += ",tb1.H201008 As tb1_H201008"
        SQL += ",tb1.H201108 As tb1_H201108"
        SQL += ",tb1.H201208 As tb1_H201208"
        SQL += ",tb1.H201308 As tb1_H201308"
        SQL += ",tb1.H201408 As tb1_H201408"
        SQL += ",tb1.H201508 As tb1_H201508"
        SQL += ",tb1.H201608 As tb1_H201608"
        SQL += ",tb1.H201708 As tb1_H201708"
        SQL += ",tb1.H201808 As tb1_H201808"
        SQL += ",tb1.H201908 As tb1_H201908"
        SQL += ",tb1.H201009 As tb1_H201009"
        SQL += ",tb1.H201109 As tb1_H201109"
        SQL += ",tb1.H201209 As tb1_H201209"
        SQL += ",tb1.H201309 As tb1_H201309"
        SQL += ",tb1.H201409 As tb1_H201409"
        SQL += ",tb1.H201509 As tb1_H201509"
        SQL += ",tb1.H201609 As tb1_H201609"
        SQL += ",tb1.H201709 As tb1_H201709"
        SQL += ",tb1.H201809 As tb1_H201809"
        ' This is the last tb1 column. tb1 supplies 183 aliases, three keys and 180 block values,
        ' and tb2 supplies 162 more. Of these 345, only TCD is not written, so 344 fields come
        ' straight from the reader and the other 32 come from lookups, which gives the 376 fields
        ' of the header.
        SQL += ",tb1.H201909 As tb1_H201909"
        ' The tb2 blocks H3 and H4 have no field 6 in any group, so each group has nine columns
        ' and each block has 81 instead of 90. This gap must match the header and the row builder.
        SQL += ",tb2.H301001 As tb2_H301001"
        ' The tb2 aliases carry a tb2_ prefix that the row builder must use. This column, block 3
        ' group 01 field 1, is written under H3011 at field 202. A block 3 column at group g and
        ' field f lands at field 201 + 9 × (g − 1) + f, minus one more when f is above 6, because
        ' field 6 is absent.
        SQL += ",tb2.H301101 As tb2_H301101"
        SQL += ",tb2.H301201 As tb2_H301201"
        SQL += ",tb2.H301301 As tb2_H301301"
        SQL += ",tb2.H301401 As tb2_H301401"
        SQL += ",tb2.H301501 As tb2_H301501"
        SQL += ",tb2.H301701 As tb2_H301701"
        SQL += ",tb2.H301801 As tb2_H301801"
        SQL += ",tb2.H301901 As tb2_H301901"
        ' Group 02 of block 3 starts here and fills fields 210 to 218, under H3020 to H3029
        ' without H3026. For example, H3027 sits at 201 + 9 + 7 − 1 = 216.
        SQL += ",tb2.H301002 As tb2_H301002"
        SQL += ",tb2.H301102 As tb2_H301102"
        SQL += ",tb2.H301202 As tb2_H301202"
        SQL += ",tb2.H301302 As tb2_H301302"
        SQL += ",tb2.H301402 As tb2_H301402"
        SQL += ",tb2.H301502 As tb2_H301502"
        SQL += ",tb2.H301702 As tb2_H301702"
        SQL += ",tb2.H301802 As tb2_H301802"
        SQL += ",tb2.H301902 As tb2_H301902"
        SQL += ",tb2.H301003 As tb2_H301003"
        SQL += ",tb2.H301103 As tb2_H301103"
        SQL += ",tb2.H301203 As tb2_H301203"
        SQL += ",tb2.H301303 As tb2_H301303"
        SQL += ",tb2.H301403 As tb2_H301403"
        SQL += ",tb2.H301503 As tb2_H301503"
        SQL += ",tb2.H301703 As tb2_H301703"
        SQL += ",tb2.H301803 As tb2_H301803"
        SQL += ",tb2.H301903 As tb2_H301903"
        SQL += ",tb2.H301004 As tb2_H301004"
        SQL += ",tb2.H301104 As tb2_H301104"
        SQL += ",tb2.H301204 As tb2_H301204"
        SQL += ",tb2.H301304 As tb2_H301304"
        SQL += ",tb2.H301404 As tb2_H301404"
        SQL += ",tb2.H301504 As tb2_H301504"
        SQL += ",tb2.H301704 As tb2_H301704"
        SQL += ",tb2.H301804 As tb2_H301804"
        SQL += ",tb2.H301904 As tb2_H301904"
        SQL += ",tb2.H301005 As tb2_H301005"
        SQL += ",tb2.H301105 As tb2_H301105"
        SQL += ",tb2.H301205 As tb2_H301205"
        SQL += ",tb2.H301305 As tb2_H301305"
        SQL += ",tb2.H301405 As tb2_H301405"
        SQL += ",tb2.H301505 As tb2_H301505"
        SQL += ",tb2.H301705 As tb2_H301705"
        SQL += ",tb2.H301805 As tb2_H301805"
        SQL += ",tb2.H301905 As tb2_H301905"
        SQL += ",tb2.H301006 As tb2_H301006"
        SQL += ",tb2.H301106 As tb2_H301106"
        SQL += ",tb2.H301206 As tb2_H301206"
        SQL += ",tb2.H301306 As tb2_H301306"
        SQL += ",tb2.H301406 As tb2_H301406"
        SQL += ",tb2.H301506 As tb2_H301506"
        SQL += ",tb2.H301706 As tb2_H301706"
        SQL += ",tb2.H301806 As tb2_H301806"
        SQL += ",tb2.H301906 As tb2_H301906"
        SQL += ",tb2.H301007 As tb2_H301007"
        SQL += ",tb2.H301107 As tb2_H301107"
        SQL += ",tb2.H301207 As tb2_H301207"
        SQL += ",tb2.H301307 As tb2_H301307"
        SQL += ",tb2.H301407 As tb2_H301407"
        SQL += ",tb2.H301507 As tb2_H301507"
        SQL += ",tb2.H301707 As tb2_H301707"
        SQL += ",tb2.H301807 As tb2_H301807"
        SQL += ",tb2.H301907 As tb2_H301907"
        SQL += ",tb2.H301008 As tb2_H301008"
        SQL += ",tb2.H301108 As tb2_H301108"
        SQL += ",tb2.H301208 As tb2_H301208"
        SQL += ",tb2.H301308 As tb2_H301308"
        SQL += ",tb2.H301408 As tb2_H301408"
        SQL += ",tb2.H301508 As tb2_H301508"
        SQL += ",tb2.H301708 As tb2_H301708"
        SQL += ",tb2.H301808 As tb2_H301808"
        SQL += ",tb2.H301908 As tb2_H301908"
        SQL += ",tb2.H301009 As tb2_H301009"
        SQL += ",tb2.H301109 As tb2_H301109"
        SQL += ",tb2.H301209 As tb2_H301209"
        SQL += ",tb2.H301309 As tb2_H301309"
        SQL += ",tb2.H301409 As tb2_H301409"
        SQL += ",tb2.H301509 As tb2_H301509"
        SQL += ",tb2.H301709 As tb2_H301709"
        SQL += ",tb2.H301809 As tb2_H301809"
        SQL += ",tb2.H301909 As tb2_H301909"
        ' Block 4 begins here with the same nine-column groups. Its first column goes under H4010
        ' at field 289, and the block 3 rule applies with 289 in place of 201, so H4027 sits at
        ' field 289 + 9 + 7 − 1 = 304.
        SQL += ",tb2.H401001 As tb2_H401001"
        SQL += ",tb2.H401101 As tb2_H401101"
        SQL += ",tb2.H401201 As tb2_H401201"
        SQL += ",tb2.H401301 As tb2_H401301"
        SQL += ",tb2.H401401 As tb2_H401401"
        SQL += ",tb2.H401501 As tb2_H401501"
        SQL += ",tb2.H401701 As tb2_H401701"
        SQL += ",tb2.H401801 As tb2_H401801"
        SQL += ",tb2.H401901 As tb2_H401901"
        SQL += ",tb2.H401002 As tb2_H401002"
        SQL += ",tb2.H401102 As tb2_H401102"
        SQL += ",tb2.H401202 As tb2_H401202"
        SQL += ",tb2.H401302 As tb2_H401302"
        SQL += ",tb2.H401402 As tb2_H401402"
        SQL += ",tb2.H401502 As tb2_H401502"
        SQL += ",tb2.H401702 As tb2_H401702"
        SQL += ",tb2.H401802 As tb2_H401802"
        SQL += ",tb2.H401902 As tb2_H401902"
        SQL += ",tb2.H401003 As tb2_H401003"
        SQL += ",tb2.H401103 As tb2_H401103"
        SQL += ",tb2.H401203 As tb2_H401203"
        SQL += ",tb2.H401303 As tb2_H401303"
        SQL += ",tb2.H401403 As tb2_H401403"
        SQL += ",tb2.H401503 As tb2_H401503"
        SQL += ",tb2.H401703 As tb2_H401703"
        SQL += ",tb2.H401803 As tb2_H401803"
        SQL += ",tb2.H401903 As tb2_H401903"
        SQL += ",tb2.H401004 As tb2_H401004"
        SQL += ",tb2.H401104 As tb2_H401104"
        SQL += ",tb2.H401204 As tb2_H401204"
        SQL += ",tb2.H401304 As tb2_H401304"
        SQL += ",tb2.H401404 As tb2_H401404"
        SQL += ",tb2.H401504 As tb2_H401504"
        SQL += ",tb2.H401704 As tb2_H401704"
        SQL += ",tb2.H401804 As tb2_H401804"
        SQL += ",tb2.H401904 As tb2_H401904"
        SQL += ",tb2.H401005 As tb2_H401005"
        SQL += ",tb2.H401105 As tb2_H401105"
        SQL += ",tb2.H401205 As tb2_H401205"
        SQL += ",tb2.H401305 As tb2_H401305"
        SQL += ",tb2.H401405 As tb2_H401405"
        SQL += ",tb2.H401505 As tb2_H401505"
        SQL += ",tb2.H401705 As tb2_H401705"
        SQL += ",tb2.H401805 As tb2_H401805"
        SQL += ",tb2.H401905 As tb2_H401905"
        SQL += ",tb2.H401006 As tb2_H401006"
        SQL += ",tb2.H401106 As tb2_H401106"
        SQL += ",tb2.H401206 As tb2_H401206"
        SQL += ",tb2.H401306 As tb2_H401306"
        SQL += ",tb2.H401406 As tb2_H401406"
        SQL += ",tb2.H401506 As tb2_H401506"
        SQL += ",tb2.H401706 As tb2_H401706"
        SQL += ",tb2.H401806 As tb2_H401806"
        SQL += ",tb2.H401906 As tb2_H401906"
        SQL += ",tb2.H401007 As tb2_H401007"
        SQL += ",tb2.H401107 As tb2_H401107"
        SQL += ",tb2.H401207 As tb2_H401207"
        SQL += ",tb2.H401307 As tb2_H401307"
        SQL += ",tb2.H401407 As tb2_H401407"
        SQL += ",tb2.H401507 As tb2_H401507"
        SQL += ",tb2.H401707 As tb2_H401707"
        SQL += ",tb2.H401807 As tb2_H401807"
        SQL += ",tb2.H401907 As tb2_H401907"
        SQL += ",tb2.H401008 As tb2_H401008"
        SQL += ",tb2.H401108 As tb2_H401108"
        SQL += ",tb2.H401208 As tb2_H401208"
        SQL += ",tb2.H401308 As tb2_H401308"
        SQL += ",tb2.H401408 As tb2_H401408"
        SQL += ",tb2.H401508 As tb2_H401508"
        SQL += ",tb2.H401708 As tb2_H401708"
        SQL += ",tb2.H401808 As tb2_H401808"
        SQL += ",tb2.H401908 As tb2_H401908"
        SQL += ",tb2.H401009 As tb2_H401009"
        SQL += ",tb2.H401109 As tb2_H401109"
        SQL += ",tb2.H401209 As tb2_H401209"
        SQL += ",tb2.H401309 As tb2_H401309"
        SQL += ",tb2.H401409 As tb2_H401409"
        SQL += ",tb2.H401509 As tb2_H401509"
        SQL += ",tb2.H401709 As tb2_H401709"
        SQL += ",tb2.H401809 As tb2_H401809"
        ' Last column of the list and the last block 4 value, written under H4099 at field 369. No
        ' comma follows it, because the FROM fragment opens the next clause.
        SQL += ",tb2.H401909 As tb2_H401909"
        ' The inner join matches on HCD only. A tb1 row with no HCD partner in tb2 is not
        ' exported, and a tb1 row whose HCD appears in several tb2 rows is written once per tb2
        ' row.
        SQL += " from HENYFINP1 As tb1 "
        ' Because the join is an equality on HCD, a row whose HCD is NULL on either side never
        ' matches and is never exported. Only tb1.HCD is selected, so when several tb2 rows share
        ' an HCD, nothing in the output shows which of them supplied blocks 3 and 4.
        SQL += " inner join HENYFINP2 As tb2 On tb1.HCD =  tb2.HCD"
        ' This ordering is the line order of the file. No sorting happens after the query.
        SQL += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "
        ' If an exception escapes before the last line, this False value is never seen by the
        ' caller, because the exception propagates instead.
        HY0902FZCV1 = False

        ' Code page 932 is Shift-JIS. Everything written, including the Japanese header labels and
        ' the insurer names, is encoded with it.
        Dim EncShiftJIS As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' False means an existing file at pPATH is truncated, not appended to. The writer is
        ' created before the Try, so a failure here reaches the caller without the HY0902FZCV1
        ' prefix and without running the Finally block. No file has been opened at that point, so
        ' there is nothing to close or delete.
        objSW = New System.IO.StreamWriter(pPATH, False, EncShiftJIS)

        ' This must be set only after the constructor succeeds, so that the Finally block never
        ' calls Close on a writer that was never created.
        boolOpenFile = True

        ' The Try covers building the header, writing it, running the query, the whole row loop
        ' and the normal Close. A failure anywhere in this span is rethrown with the function name
        ' in front. The Finally block still closes the writer, deletes a file that has no data
        ' rows, and adds any written rows to HENCNT.
        Try
            ' The header has 376 quoted labels: year, insurer number, insurer name and H0151 (4),
            ' then H1 90 + 8, H2 90 + 8, H3 81 + 7 and H4 81 + 7. Each data row must produce the
            ' same count in the same order. Adding or removing a column means changing the SELECT
            ' list, this header and the row builder at the same position.
            Dim strHEADER01 As String

            ' Each label literal such as """年度""" yields the label wrapped in one pair of double
            ' quotes, because a doubled quote inside a VB string stands for a single quote
            ' character. The first label gets no leading comma and each later one adds one, so the
            ' header holds 375 commas between its 376 labels.
            strHEADER01 = ""
            strHEADER01 += """年度"""
            strHEADER01 += ",""保険者番号"""
            strHEADER01 += ",""保険者名"""
            ' H0151 is field 4 of each line. It is the only value that the row builder prints with
            ' four decimals; every other formatted value in the line gets five.
            strHEADER01 += ",""H0151"""
            ' The 90 block 1 labels follow without a gap, from H1010 at field 5 to H1099 at field
            ' 94. They are written out one by one rather than generated, so each label has to be
            ' kept in step by hand with the append at the same position in the row builder.
            strHEADER01 += ",""H1010"""
            strHEADER01 += ",""H1011"""
            strHEADER01 += ",""H1012"""
            strHEADER01 += ",""H1013"""
            strHEADER01 += ",""H1014"""
            strHEADER01 += ",""H1015"""
            strHEADER01 += ",""H1016"""
            strHEADER01 += ",""H1017"""
            strHEADER01 += ",""H1018"""
            strHEADER01 += ",""H1019"""
            strHEADER01 += ",""H1020"""
            strHEADER01 += ",""H1021"""
            strHEADER01 += ",""H1022"""
            strHEADER01 += ",""H1023"""
            strHEADER01 += ",""H1024"""
            strHEADER01 += ",""H1025"""
            strHEADER01 += ",""H1026"""
            strHEADER01 += ",""H1027"""
            strHEADER01 += ",""H1028"""
            strHEADER01 += ",""H1029"""
            strHEADER01 += ",""H1030"""
            strHEADER01 += ",""H1031"""
            strHEADER01 += ",""H1032"""
            strHEADER01 += ",""H1033"""
            strHEADER01 += ",""H1034"""
            strHEADER01 += ",""H1035"""
            strHEADER01 += ",""H1036"""
            strHEADER01 += ",""H1037"""
            strHEADER01 += ",""H1038"""
            strHEADER01 += ",""H1039"""
            strHEADER01 += ",""H1040"""
            strHEADER01 += ",""H1041"""
            strHEADER01 += ",""H1042"""
            strHEADER01 += ",""H1043"""
            strHEADER01 += ",""H1044"""
            strHEADER01 += ",""H1045"""
            strHEADER01 += ",""H1046"""
            strHEADER01 += ",""H1047"""
            strHEADER01 += ",""H1048"""
            strHEADER01 += ",""H1049"""
            strHEADER01 += ",""H1050"""
            strHEADER01 += ",""H1051"""
            strHEADER01 += ",""H1052"""
            strHEADER01 += ",""H1053"""
            strHEADER01 += ",""H1054"""
            strHEADER01 += ",""H1055"""
            strHEADER01 += ",""H1056"""
            strHEADER01 += ",""H1057"""
            strHEADER01 += ",""H1058"""
            strHEADER01 += ",""H1059"""
            strHEADER01 += ",""H1060"""
            strHEADER01 += ",""H1061"""
            strHEADER01 += ",""H1062"""
            strHEADER01 += ",""H1063"""
            strHEADER01 += ",""H1064"""
            strHEADER01 += ",""H1065"""
            strHEADER01 += ",""H1066"""
            strHEADER01 += ",""H1067"""
            strHEADER01 += ",""H1068"""
            strHEADER01 += ",""H1069"""
            strHEADER01 += ",""H1070"""
            strHEADER01 += ",""H1071"""
            strHEADER01 += ",""H1072"""
            strHEADER01 += ",""H1073"""
            strHEADER01 += ",""H1074"""
            strHEADER01 += ",""H1075"""
            strHEADER01 += ",""H1076"""
            strHEADER01 += ",""H1077"""
            strHEADER01 += ",""H1078"""
            strHEADER01 += ",""H1079"""
            strHEADER01 += ",""H1080"""
            strHEADER01 += ",""H1081"""
            strHEADER01 += ",""H1082"""
            strHEADER01 += ",""H1083"""
            strHEADER01 += ",""H1084"""
            strHEADER01 += ",""H1085"""
            strHEADER01 += ",""H1086"""
            strHEADER01 += ",""H1087"""
            strHEADER01 += ",""H1088"""
            strHEADER01 += ",""H1089"""
            strHEADER01 += ",""H1090"""
            strHEADER01 += ",""H1091"""
            strHEADER01 += ",""H1092"""
            strHEADER01 += ",""H1093"""
            strHEADER01 += ",""H1094"""
            strHEADER01 += ",""H1095"""
            strHEADER01 += ",""H1096"""
            strHEADER01 += ",""H1097"""
            strHEADER01 += ",""H1098"""
            ' Last block 1 label, at field 94. The next eight labels belong to HENY102F22 lookups
            ' rather than to reader columns.
            strHEADER01 += ",""H1099"""
            ' These labels skip H1147. They line up one to one with the eight Refer2 lookups that
            ' follow the H1 block in each row.
            strHEADER01 += ",""H1141"""
            strHEADER01 += ",""H1142"""
            strHEADER01 += ",""H1143"""
            strHEADER01 += ",""H1144"""
            strHEADER01 += ",""H1145"""
            strHEADER01 += ",""H1146"""
            strHEADER01 += ",""H1148"""
            strHEADER01 += ",""H1149"""
            ' Block 2 labels start here at field 103 with H2010 and run to H2099 at field 192, ten
            ' per group. This is exactly block 1's pattern shifted by 98 positions, since H1010
            ' sits at field 5.
            strHEADER01 += ",""H2010"""
            strHEADER01 += ",""H2011"""
            strHEADER01 += ",""H2012"""
            strHEADER01 += ",""H2013"""
            strHEADER01 += ",""H2014"""
            strHEADER01 += ",""H2015"""
            strHEADER01 += ",""H2016"""
            strHEADER01 += ",""H2017"""
            strHEADER01 += ",""H2018"""
            strHEADER01 += ",""H2019"""
            strHEADER01 += ",""H2020"""
            strHEADER01 += ",""H2021"""
            strHEADER01 += ",""H2022"""
            strHEADER01 += ",""H2023"""
            strHEADER01 += ",""H2024"""
            strHEADER01 += ",""H2025"""
            strHEADER01 += ",""H2026"""
            strHEADER01 += ",""H2027"""
            strHEADER01 += ",""H2028"""
            strHEADER01 += ",""H2029"""
            strHEADER01 += ",""H2030"""
            strHEADER01 += ",""H2031"""
            strHEADER01 += ",""H2032"""
            strHEADER01 += ",""H2033"""
            strHEADER01 += ",""H2034"""
            strHEADER01 += ",""H2035"""
            strHEADER01 += ",""H2036"""
            strHEADER01 += ",""H2037"""
            strHEADER01 += ",""H2038"""
            strHEADER01 += ",""H2039"""
            strHEADER01 += ",""H2040"""
            strHEADER01 += ",""H2041"""
            strHEADER01 += ",""H2042"""
            strHEADER01 += ",""H2043"""
            strHEADER01 += ",""H2044"""
            strHEADER01 += ",""H2045"""
            strHEADER01 += ",""H2046"""
            strHEADER01 += ",""H2047"""
            strHEADER01 += ",""H2048"""
            strHEADER01 += ",""H2049"""
            strHEADER01 += ",""H2050"""
            strHEADER01 += ",""H2051"""
            strHEADER01 += ",""H2052"""
            strHEADER01 += ",""H2053"""
            strHEADER01 += ",""H2054"""
            strHEADER01 += ",""H2055"""
            strHEADER01 += ",""H2056"""
            strHEADER01 += ",""H2057"""
            strHEADER01 += ",""H2058"""
            strHEADER01 += ",""H2059"""
            strHEADER01 += ",""H2060"""
            strHEADER01 += ",""H2061"""
            strHEADER01 += ",""H2062"""
            strHEADER01 += ",""H2063"""
            strHEADER01 += ",""H2064"""
            strHEADER01 += ",""H2065"""
            strHEADER01 += ",""H2066"""
            strHEADER01 += ",""H2067"""
            strHEADER01 += ",""H2068"""
            strHEADER01 += ",""H2069"""
            strHEADER01 += ",""H2070"""
            strHEADER01 += ",""H2071"""
            strHEADER01 += ",""H2072"""
            strHEADER01 += ",""H2073"""
            strHEADER01 += ",""H2074"""
            strHEADER01 += ",""H2075"""
            strHEADER01 += ",""H2076"""
            strHEADER01 += ",""H2077"""
            strHEADER01 += ",""H2078"""
            strHEADER01 += ",""H2079"""
            strHEADER01 += ",""H2080"""
            strHEADER01 += ",""H2081"""
            strHEADER01 += ",""H2082"""
            strHEADER01 += ",""H2083"""
            strHEADER01 += ",""H2084"""
            strHEADER01 += ",""H2085"""
            strHEADER01 += ",""H2086"""
            strHEADER01 += ",""H2087"""
            strHEADER01 += ",""H2088"""
            strHEADER01 += ",""H2089"""
            strHEADER01 += ",""H2090"""
            strHEADER01 += ",""H2091"""
            strHEADER01 += ",""H2092"""
            strHEADER01 += ",""H2093"""
            strHEADER01 += ",""H2094"""
            strHEADER01 += ",""H2095"""
            strHEADER01 += ",""H2096"""
            strHEADER01 += ",""H2097"""
            strHEADER01 += ",""H2098"""
            ' H2099 closes block 2 at field 192.
            strHEADER01 += ",""H2099"""
            ' Like the H1 summary labels, these skip H2147 to match the eight H2 lookups.
            strHEADER01 += ",""H2141"""
            strHEADER01 += ",""H2142"""
            strHEADER01 += ",""H2143"""
            strHEADER01 += ",""H2144"""
            strHEADER01 += ",""H2145"""
            strHEADER01 += ",""H2146"""
            strHEADER01 += ",""H2148"""
            strHEADER01 += ",""H2149"""
            ' Every label ending in 6 is missing from H3 onward (H3016, H3026 and so on). This
            ' mirrors the missing field 6 in the tb2 columns.
            strHEADER01 += ",""H3010"""
            strHEADER01 += ",""H3011"""
            strHEADER01 += ",""H3012"""
            strHEADER01 += ",""H3013"""
            strHEADER01 += ",""H3014"""
            strHEADER01 += ",""H3015"""
            strHEADER01 += ",""H3017"""
            strHEADER01 += ",""H3018"""
            strHEADER01 += ",""H3019"""
            strHEADER01 += ",""H3020"""
            strHEADER01 += ",""H3021"""
            strHEADER01 += ",""H3022"""
            strHEADER01 += ",""H3023"""
            strHEADER01 += ",""H3024"""
            strHEADER01 += ",""H3025"""
            strHEADER01 += ",""H3027"""
            strHEADER01 += ",""H3028"""
            strHEADER01 += ",""H3029"""
            strHEADER01 += ",""H3030"""
            strHEADER01 += ",""H3031"""
            strHEADER01 += ",""H3032"""
            strHEADER01 += ",""H3033"""
            strHEADER01 += ",""H3034"""
            strHEADER01 += ",""H3035"""
            strHEADER01 += ",""H3037"""
            strHEADER01 += ",""H3038"""
            strHEADER01 += ",""H3039"""
            strHEADER01 += ",""H3040"""
            strHEADER01 += ",""H3041"""
            strHEADER01 += ",""H3042"""
            strHEADER01 += ",""H3043"""
            strHEADER01 += ",""H3044"""
            strHEADER01 += ",""H3045"""
            strHEADER01 += ",""H3047"""
            strHEADER01 += ",""H3048"""
            strHEADER01 += ",""H3049"""
            strHEADER01 += ",""H3050"""
            strHEADER01 += ",""H3051"""
            strHEADER01 += ",""H3052"""
            strHEADER01 += ",""H3053"""
            strHEADER01 += ",""H3054"""
            strHEADER01 += ",""H3055"""
            strHEADER01 += ",""H3057"""
            strHEADER01 += ",""H3058"""
            strHEADER01 += ",""H3059"""
            strHEADER01 += ",""H3060"""
            strHEADER01 += ",""H3061"""
            strHEADER01 += ",""H3062"""
            strHEADER01 += ",""H3063"""
            strHEADER01 += ",""H3064"""
            strHEADER01 += ",""H3065"""
            strHEADER01 += ",""H3067"""
            strHEADER01 += ",""H3068"""
            strHEADER01 += ",""H3069"""
            strHEADER01 += ",""H3070"""
            strHEADER01 += ",""H3071"""
            strHEADER01 += ",""H3072"""
            strHEADER01 += ",""H3073"""
            strHEADER01 += ",""H3074"""
            strHEADER01 += ",""H3075"""
            strHEADER01 += ",""H3077"""
            strHEADER01 += ",""H3078"""
            strHEADER01 += ",""H3079"""
            strHEADER01 += ",""H3080"""
            strHEADER01 += ",""H3081"""
            strHEADER01 += ",""H3082"""
            strHEADER01 += ",""H3083"""
            strHEADER01 += ",""H3084"""
            strHEADER01 += ",""H3085"""
            strHEADER01 += ",""H3087"""
            strHEADER01 += ",""H3088"""
            strHEADER01 += ",""H3089"""
            strHEADER01 += ",""H3090"""
            strHEADER01 += ",""H3091"""
            strHEADER01 += ",""H3092"""
            strHEADER01 += ",""H3093"""
            strHEADER01 += ",""H3094"""
            strHEADER01 += ",""H3095"""
            strHEADER01 += ",""H3097"""
            strHEADER01 += ",""H3098"""
            ' H3099 closes block 3 at field 281.
            strHEADER01 += ",""H3099"""
            ' Both H3146 and H3147 are absent here, leaving seven labels to match the seven H3
            ' lookups.
            strHEADER01 += ",""H3141"""
            strHEADER01 += ",""H3142"""
            strHEADER01 += ",""H3143"""
            strHEADER01 += ",""H3144"""
            strHEADER01 += ",""H3145"""
            strHEADER01 += ",""H3148"""
            strHEADER01 += ",""H3149"""
            ' Block 4 labels begin here at field 289 with H4010 and repeat block 3's
            ' nine-per-group pattern up to H4099 at field 369.
            strHEADER01 += ",""H4010"""
            strHEADER01 += ",""H4011"""
            strHEADER01 += ",""H4012"""
            strHEADER01 += ",""H4013"""
            strHEADER01 += ",""H4014"""
            strHEADER01 += ",""H4015"""
            strHEADER01 += ",""H4017"""
            strHEADER01 += ",""H4018"""
            strHEADER01 += ",""H4019"""
            strHEADER01 += ",""H4020"""
            strHEADER01 += ",""H4021"""
            strHEADER01 += ",""H4022"""
            strHEADER01 += ",""H4023"""
            strHEADER01 += ",""H4024"""
            strHEADER01 += ",""H4025"""
            strHEADER01 += ",""H4027"""
            strHEADER01 += ",""H4028"""
            strHEADER01 += ",""H4029"""
            strHEADER01 += ",""H4030"""
            strHEADER01 += ",""H4031"""
            strHEADER01 += ",""H4032"""
            strHEADER01 += ",""H4033"""
            strHEADER01 += ",""H4034"""
            strHEADER01 += ",""H4035"""
            strHEADER01 += ",""H4037"""
            strHEADER01 += ",""H4038"""
            strHEADER01 += ",""H4039"""
            strHEADER01 += ",""H4040"""
            strHEADER01 += ",""H4041"""
            strHEADER01 += ",""H4042"""
            strHEADER01 += ",""H4043"""
            strHEADER01 += ",""H4044"""
            strHEADER01 += ",""H4045"""
            strHEADER01 += ",""H4047"""
            strHEADER01 += ",""H4048"""
            strHEADER01 += ",""H4049"""
            strHEADER01 += ",""H4050"""
            strHEADER01 += ",""H4051"""
            strHEADER01 += ",""H4052"""
            strHEADER01 += ",""H4053"""
            strHEADER01 += ",""H4054"""
            strHEADER01 += ",""H4055"""
            strHEADER01 += ",""H4057"""
            strHEADER01 += ",""H4058"""
            strHEADER01 += ",""H4059"""
            strHEADER01 += ",""H4060"""
            strHEADER01 += ",""H4061"""
            strHEADER01 += ",""H4062"""
            strHEADER01 += ",""H4063"""
            strHEADER01 += ",""H4064"""
            strHEADER01 += ",""H4065"""
            strHEADER01 += ",""H4067"""
            strHEADER01 += ",""H4068"""
            strHEADER01 += ",""H4069"""
            strHEADER01 += ",""H4070"""
            strHEADER01 += ",""H4071"""
            strHEADER01 += ",""H4072"""
            strHEADER01 += ",""H4073"""
            strHEADER01 += ",""H4074"""
            strHEADER01 += ",""H4075"""
            strHEADER01 += ",""H4077"""
            strHEADER01 += ",""H4078"""
            strHEADER01 += ",""H4079"""
            strHEADER01 += ",""H4080"""
            strHEADER01 += ",""H4081"""
            strHEADER01 += ",""H4082"""
            strHEADER01 += ",""H4083"""
            strHEADER01 += ",""H4084"""
            strHEADER01 += ",""H4085"""
            strHEADER01 += ",""H4087"""
            strHEADER01 += ",""H4088"""
            strHEADER01 += ",""H4089"""
            strHEADER01 += ",""H4090"""
            strHEADER01 += ",""H4091"""
            strHEADER01 += ",""H4092"""
            strHEADER01 += ",""H4093"""
            strHEADER01 += ",""H4094"""
            strHEADER01 += ",""H4095"""
            strHEADER01 += ",""H4097"""
            strHEADER01 += ",""H4098"""
            ' H4099 is the last block label, at field 369.
            strHEADER01 += ",""H4099"""
            ' Same seven-label pattern as the H3 summary: H4146 and H4147 are absent.
            strHEADER01 += ",""H4141"""
            strHEADER01 += ",""H4142"""
            strHEADER01 += ",""H4143"""
            strHEADER01 += ",""H4144"""
            strHEADER01 += ",""H4145"""
            strHEADER01 += ",""H4148"""
            ' H4149 is the 376th and last label. Nothing is appended after it, so the header line
            ' ends with a closing quote and no trailing comma, matching the data rows, whose last
            ' append is also a single field without a trailing separator.
            strHEADER01 += ",""H4149"""

            ' The header is written before the query runs. If the query fails or returns nothing,
            ' cnt stays 0 and the Finally block deletes the file, so a header-only file is never
            ' left behind.
            objSW.WriteLine(strHEADER01)

            ' If this call throws, sr stays Nothing, and the Finally block checks for that before
            ' disposing it.
            sr = DBJ.ExecuteSql2(SQL, -1)
            ' With no rows, only the header has been written, cnt stays 0, and the file is removed
            ' in Finally.
            If sr.HasRows = True Then
                ' Each Read moves to the next joined row in NENDO and HCD order, and the body
                ' turns that row into exactly one line. No condition inside the loop skips a row,
                ' so data lines match joined rows one for one until the reader is exhausted or an
                ' exception ends the loop.
                While sr.Read
                    ' Cleared for every row so that no field from the previous row carries over.
                    strWK = ""
                    ' Only a NENDO equal to 2019/01/01 is moved five months forward, to
                    ' 2019/06/01, before it is turned into an era-based fiscal-year label. The
                    ' shifted date falls after the 1 May 2019 era change. Every other NENDO is
                    ' converted as stored. The shift affects only the printed year: the Refer2
                    ' lookups below still use the unshifted NENDO.
                    If sr("tb1_NENDO") = "2019/01/01" Then
                        ' The raw reader value goes to DateAdd, which returns a Date five months
                        ' later. That Date, not the stored value, is what GetWareki2 receives. The
                        ' result is wrapped in quotes, so the year is the first field of the line
                        ' and is always quoted.
                        strWK += """" & GetWareki2(DateAdd("M", 5, sr("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' Any other NENDO, for example 2018/01/01, reaches GetWareki2 exactly as
                        ' the reader returned it, with the same ggJJ年度 format string and the same
                        ' quoting as the shifted case.
                        strWK += """" & GetWareki2(sr("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    ' Val reads the leading number and the result is padded to at least three
                    ' digits. For example, "7" gives 007, "12" gives 012 and "1234" stays 1234.
                    ' Text with no leading digits gives 0 and prints as 000. This field is written
                    ' without quotes.
                    strWK += "," & Val(sr("tb1_HCD")).ToString("000")
                    ' The insurer name is looked up in 保険者マスタ by TCD and HCD. A NULL result and an
                    ' empty result both give an empty, unquoted field, and any other name is
                    ' wrapped in double quotes. Refer is called once for the NULL test, a second
                    ' time for the empty test if needed, and a third time for the value, so one
                    ' row can make up to three identical calls.
                    strWK += "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & sr("tb1_TCD") & " AND HCD=" & sr("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & sr("tb1_TCD") & " AND HCD=" & sr("tb1_HCD")) = "", "", """" & Refer("保険者マスタ", "HNM", "TCD=" & sr("tb1_TCD") & " AND HCD=" & sr("tb1_HCD")) & """"))
                    ' H0151 is looked up in HENY102F22 by NENDO, TCD and HCD, and printed with
                    ' exactly four decimals. For example, 0.5 becomes 0.5000 and 0.123456 becomes
                    ' 0.1235. The lookup result must parse as a Decimal, or the whole export
                    ' fails. Decimal.Parse and ToString both use the current culture's decimal
                    ' separator.
                    strWK += "," & Decimal.Parse(Refer2("HENY102F22", "H0151", "NENDO='" & sr("tb1_NENDO") & "' AND TCD=" & sr("tb1_TCD") & " AND HCD=" & sr("tb1_HCD"))).ToString("0.0000")
                    ' Field 0 of every group is the only data field put in quotes. A NULL value
                    ' and an empty string both become an empty, unquoted field.
                    strWK += "," & If(Not IsDBNull(sr("tb1_H101001")), If(sr("tb1_H101001") <> "", """" & sr("tb1_H101001") & """", ""), "")
                    ' Fields 1 to 6, 8 and 9 of each group are written exactly as the reader
                    ' returns them, without quotes or number formatting.
                    strWK += "," & sr("tb1_H101101")
                    ' Field 2 of group 1 goes under H1012 at field 7 of the line. These raw values
                    ' are appended one after another with only a comma between them, so dropping
                    ' or duplicating one append moves every later field one position against the
                    ' header.
                    strWK += "," & sr("tb1_H101201")
                    strWK += "," & sr("tb1_H101301")
                    strWK += "," & sr("tb1_H101401")
                    strWK += "," & sr("tb1_H101501")
                    strWK += "," & sr("tb1_H101601")
                    ' Field 7 of every group is parsed as a Decimal and printed with exactly five
                    ' decimals. For example, 1.5 becomes 1.50000 and 0.123456 becomes 0.12346. A
                    ' NULL or non-numeric value throws, and that ends the export. Parsing and
                    ' formatting follow the current culture.
                    strWK += "," & Decimal.Parse(sr("tb1_H101701")).ToString("0.00000")
                    ' Fields 8 and 9 close each group after the five-decimal field 7. Here H101801
                    ' and H101901 land under H1018 and H1019, at fields 13 and 14.
                    strWK += "," & sr("tb1_H101801")
                    strWK += "," & sr("tb1_H101901")
                    ' Group 2 of block 1 starts here, under H1020 at field 15. Every group begins
                    ' with the same NULL and empty check on its field 0, so a blank field 0 still
                    ' produces its separator and the positions after it stay intact.
                    strWK += "," & If(Not IsDBNull(sr("tb1_H101002")), If(sr("tb1_H101002") <> "", """" & sr("tb1_H101002") & """", ""), "")
                    strWK += "," & sr("tb1_H101102")
                    strWK += "," & sr("tb1_H101202")
                    strWK += "," & sr("tb1_H101302")
                    strWK += "," & sr("tb1_H101402")
                    strWK += "," & sr("tb1_H101502")
                    strWK += "," & sr("tb1_H101602")
                    ' H101702 is written under H1027 at field 22. Whatever precision is stored,
                    ' the output shows five decimals, so 3 becomes 3.00000.
                    strWK += "," & Decimal.Parse(sr("tb1_H101702")).ToString("0.00000")
                    strWK += "," & sr("tb1_H101802")
                    strWK += "," & sr("tb1_H101902")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H101003")), If(sr("tb1_H101003") <> "", """" & sr("tb1_H101003") & """", ""), "")
                    strWK += "," & sr("tb1_H101103")
                    strWK += "," & sr("tb1_H101203")
                    strWK += "," & sr("tb1_H101303")
                    strWK += "," & sr("tb1_H101403")
                    strWK += "," & sr("tb1_H101503")
                    strWK += "," & sr("tb1_H101603")
                    strWK += "," & Decimal.Parse(sr("tb1_H101703")).ToString("0.00000")
                    strWK += "," & sr("tb1_H101803")
                    strWK += "," & sr("tb1_H101903")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H101004")), If(sr("tb1_H101004") <> "", """" & sr("tb1_H101004") & """", ""), "")
                    strWK += "," & sr("tb1_H101104")
                    strWK += "," & sr("tb1_H101204")
                    strWK += "," & sr("tb1_H101304")
                    strWK += "," & sr("tb1_H101404")
                    strWK += "," & sr("tb1_H101504")
                    strWK += "," & sr("tb1_H101604")
                    strWK += "," & Decimal.Parse(sr("tb1_H101704")).ToString("0.00000")
                    strWK += "," & sr("tb1_H101804")
                    strWK += "," & sr("tb1_H101904")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H101005")), If(sr("tb1_H101005") <> "", """" & sr("tb1_H101005") & """", ""), "")
                    strWK += "," & sr("tb1_H101105")
                    strWK += "," & sr("tb1_H101205")
                    strWK += "," & sr("tb1_H101305")
                    strWK += "," & sr("tb1_H101405")
                    strWK += "," & sr("tb1_H101505")
                    strWK += "," & sr("tb1_H101605")
                    strWK += "," & Decimal.Parse(sr("tb1_H101705")).ToString("0.00000")
                    strWK += "," & sr("tb1_H101805")
                    strWK += "," & sr("tb1_H101905")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H101006")), If(sr("tb1_H101006") <> "", """" & sr("tb1_H101006") & """", ""), "")
                    strWK += "," & sr("tb1_H101106")
                    strWK += "," & sr("tb1_H101206")
                    strWK += "," & sr("tb1_H101306")
                    strWK += "," & sr("tb1_H101406")
                    strWK += "," & sr("tb1_H101506")
                    strWK += "," & sr("tb1_H101606")
                    strWK += "," & Decimal.Parse(sr("tb1_H101706")).ToString("0.00000")
                    strWK += "," & sr("tb1_H101806")
                    strWK += "," & sr("tb1_H101906")
                    ' Group 7 of block 1 starts here, under H1070 at field 5 + 60 = 65.
                    strWK += "," & If(Not IsDBNull(sr("tb1_H101007")), If(sr("tb1_H101007") <> "", """" & sr("tb1_H101007") & """", ""), "")
                    strWK += "," & sr("tb1_H101107")
                    strWK += "," & sr("tb1_H101207")
                    strWK += "," & sr("tb1_H101307")
                    strWK += "," & sr("tb1_H101407")
                    strWK += "," & sr("tb1_H101507")
                    strWK += "," & sr("tb1_H101607")
                    strWK += "," & Decimal.Parse(sr("tb1_H101707")).ToString("0.00000")
                    strWK += "," & sr("tb1_H101807")
                    strWK += "," & sr("tb1_H101907")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H101008")), If(sr("tb1_H101008") <> "", """" & sr("tb1_H101008") & """", ""), "")
                    strWK += "," & sr("tb1_H101108")
                    strWK += "," & sr("tb1_H101208")
                    strWK += "," & sr("tb1_H101308")
                    strWK += "," & sr("tb1_H101408")
                    strWK += "," & sr("tb1_H101508")
                    strWK += "," & sr("tb1_H101608")
                    strWK += "," & Decimal.Parse(sr("tb1_H101708")).ToString("0.00000")
                    strWK += "," & sr("tb1_H101808")
                    strWK += "," & sr("tb1_H101908")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H101009")), If(sr("tb1_H101009") <> "", """" & sr("tb1_H101009") & """", ""), "")
                    strWK += "," & sr("tb1_H101109")
                    strWK += "," & sr("tb1_H101209")
                    strWK += "," & sr("tb1_H101309")
                    strWK += "," & sr("tb1_H101409")
                    strWK += "," & sr("tb1_H101509")
                    strWK += "," & sr("tb1_H101609")
                    strWK += "," & Decimal.Parse(sr("tb1_H101709")).ToString("0.00000")
                    strWK += "," & sr("tb1_H101809")
                    ' Last block 1 value, H1099 at field 94. Block 1 has now added its 90 fields,
                    ' and the line holds 94 fields at this point.
                    strWK += "," & sr("tb1_H101909")
                    ' Eight summary values for block 1 are looked up in HENY102F22 by this row's
                    ' unshifted NENDO, TCD and HCD. They are written in header order H1141 to
                    ' H1146, then H1148 and H1149, and no number formatting is applied.
                    strWK += "," & CStr(Refer2("HENY102F22", "H1141", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    ' CStr turns each lookup result into text before it is appended. If a lookup
                    ' result is DBNull, CStr throws, and the whole export stops through the Catch,
                    ' so these appends need a value for each of these columns for every NENDO, TCD
                    ' and HCD combination written.
                    strWK += "," & CStr(Refer2("HENY102F22", "H1142", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H1143", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    ' For a row with NENDO 2019/01/01, TCD 13 and HCD 7, every filter here reads
                    ' NENDO='2019/01/01' AND TCD=13 AND HCD=7. Writing TCD and the equals sign as
                    ' two literals produces the same text as the single-literal H0151 filter.
                    strWK += "," & CStr(Refer2("HENY102F22", "H1144", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H1145", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H1146", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H1148", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    ' H1149 is field 102, the last of the eight block 1 lookups. Each row makes 31
                    ' Refer2 calls in all: one for H0151, then 8, 8, 7 and 7 for the four blocks.
                    ' So 200 rows mean 6,200 of these calls, on top of up to three insurer-name
                    ' lookups per row.
                    strWK += "," & CStr(Refer2("HENY102F22", "H1149", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    ' Block 2 repeats block 1's layout exactly: nine groups of ten fields, with
                    ' field 0 quoted and field 7 given five decimals.
                    strWK += "," & If(Not IsDBNull(sr("tb1_H201001")), If(sr("tb1_H201001") <> "", """" & sr("tb1_H201001") & """", ""), "")
                    ' H201101 goes under H2011 at field 104, directly after H2010 at field 103.
                    strWK += "," & sr("tb1_H201101")
                    strWK += "," & sr("tb1_H201201")
                    strWK += "," & sr("tb1_H201301")
                    strWK += "," & sr("tb1_H201401")
                    strWK += "," & sr("tb1_H201501")
                    strWK += "," & sr("tb1_H201601")
                    strWK += "," & Decimal.Parse(sr("tb1_H201701")).ToString("0.00000")
                    strWK += "," & sr("tb1_H201801")
                    strWK += "," & sr("tb1_H201901")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H201002")), If(sr("tb1_H201002") <> "", """" & sr("tb1_H201002") & """", ""), "")
                    strWK += "," & sr("tb1_H201102")
                    strWK += "," & sr("tb1_H201202")
                    strWK += "," & sr("tb1_H201302")
                    strWK += "," & sr("tb1_H201402")
                    strWK += "," & sr("tb1_H201502")
                    strWK += "," & sr("tb1_H201602")
                    strWK += "," & Decimal.Parse(sr("tb1_H201702")).ToString("0.00000")
                    strWK += "," & sr("tb1_H201802")
                    strWK += "," & sr("tb1_H201902")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H201003")), If(sr("tb1_H201003") <> "", """" & sr("tb1_H201003") & """", ""), "")
                    strWK += "," & sr("tb1_H201103")
                    strWK += "," & sr("tb1_H201203")
                    strWK += "," & sr("tb1_H201303")
                    strWK += "," & sr("tb1_H201403")
                    strWK += "," & sr("tb1_H201503")
                    strWK += "," & sr("tb1_H201603")
                    strWK += "," & Decimal.Parse(sr("tb1_H201703")).ToString("0.00000")
                    strWK += "," & sr("tb1_H201803")
                    strWK += "," & sr("tb1_H201903")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H201004")), If(sr("tb1_H201004") <> "", """" & sr("tb1_H201004") & """", ""), "")
                    strWK += "," & sr("tb1_H201104")
                    strWK += "," & sr("tb1_H201204")
                    strWK += "," & sr("tb1_H201304")
                    strWK += "," & sr("tb1_H201404")
                    strWK += "," & sr("tb1_H201504")
                    strWK += "," & sr("tb1_H201604")
                    strWK += "," & Decimal.Parse(sr("tb1_H201704")).ToString("0.00000")
                    strWK += "," & sr("tb1_H201804")
                    strWK += "," & sr("tb1_H201904")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H201005")), If(sr("tb1_H201005") <> "", """" & sr("tb1_H201005") & """", ""), "")
                    strWK += "," & sr("tb1_H201105")
                    strWK += "," & sr("tb1_H201205")
                    strWK += "," & sr("tb1_H201305")
                    strWK += "," & sr("tb1_H201405")
                    strWK += "," & sr("tb1_H201505")
                    strWK += "," & sr("tb1_H201605")
                    strWK += "," & Decimal.Parse(sr("tb1_H201705")).ToString("0.00000")
                    strWK += "," & sr("tb1_H201805")
                    strWK += "," & sr("tb1_H201905")
                    ' Group 6 of block 2 starts here, under H2060 at field 103 + 50 = 153.
                    strWK += "," & If(Not IsDBNull(sr("tb1_H201006")), If(sr("tb1_H201006") <> "", """" & sr("tb1_H201006") & """", ""), "")
                    strWK += "," & sr("tb1_H201106")
                    strWK += "," & sr("tb1_H201206")
                    strWK += "," & sr("tb1_H201306")
                    strWK += "," & sr("tb1_H201406")
                    strWK += "," & sr("tb1_H201506")
                    strWK += "," & sr("tb1_H201606")
                    strWK += "," & Decimal.Parse(sr("tb1_H201706")).ToString("0.00000")
                    strWK += "," & sr("tb1_H201806")
                    strWK += "," & sr("tb1_H201906")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H201007")), If(sr("tb1_H201007") <> "", """" & sr("tb1_H201007") & """", ""), "")
                    strWK += "," & sr("tb1_H201107")
                    strWK += "," & sr("tb1_H201207")
                    strWK += "," & sr("tb1_H201307")
                    strWK += "," & sr("tb1_H201407")
                    strWK += "," & sr("tb1_H201507")
                    strWK += "," & sr("tb1_H201607")
                    strWK += "," & Decimal.Parse(sr("tb1_H201707")).ToString("0.00000")
                    strWK += "," & sr("tb1_H201807")
                    strWK += "," & sr("tb1_H201907")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H201008")), If(sr("tb1_H201008") <> "", """" & sr("tb1_H201008") & """", ""), "")
                    strWK += "," & sr("tb1_H201108")
                    strWK += "," & sr("tb1_H201208")
                    strWK += "," & sr("tb1_H201308")
                    strWK += "," & sr("tb1_H201408")
                    strWK += "," & sr("tb1_H201508")
                    strWK += "," & sr("tb1_H201608")
                    strWK += "," & Decimal.Parse(sr("tb1_H201708")).ToString("0.00000")
                    strWK += "," & sr("tb1_H201808")
                    strWK += "," & sr("tb1_H201908")
                    strWK += "," & If(Not IsDBNull(sr("tb1_H201009")), If(sr("tb1_H201009") <> "", """" & sr("tb1_H201009") & """", ""), "")
                    strWK += "," & sr("tb1_H201109")
                    strWK += "," & sr("tb1_H201209")
                    strWK += "," & sr("tb1_H201309")
                    strWK += "," & sr("tb1_H201409")
                    strWK += "," & sr("tb1_H201509")
                    strWK += "," & sr("tb1_H201609")
                    strWK += "," & Decimal.Parse(sr("tb1_H201709")).ToString("0.00000")
                    strWK += "," & sr("tb1_H201809")
                    ' H201909 is the last block 2 value, written under H2099 at field 192.
                    strWK += "," & sr("tb1_H201909")
                    ' Block 2 summary: eight Refer2 values with the same key as the block 1
                    ' lookups, and H2147 skipped to match the header.
                    strWK += "," & CStr(Refer2("HENY102F22", "H2141", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    ' The eight block 2 lookups fill fields 193 to 200, in the order H2141 to
                    ' H2146, then H2148 and H2149.
                    strWK += "," & CStr(Refer2("HENY102F22", "H2142", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H2143", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H2144", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H2145", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H2146", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H2148", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H2149", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    ' Block 3 comes from tb2 and has no field 6. Field 7, the five-decimal value,
                    ' therefore follows field 5 directly, and each group writes nine fields.
                    strWK += "," & If(Not IsDBNull(sr("tb2_H301001")), If(sr("tb2_H301001") <> "", """" & sr("tb2_H301001") & """", ""), "")
                    ' H301101 goes under H3011 at field 202.
                    strWK += "," & sr("tb2_H301101")
                    strWK += "," & sr("tb2_H301201")
                    strWK += "," & sr("tb2_H301301")
                    strWK += "," & sr("tb2_H301401")
                    ' Field 5 of block 3 group 1 sits under H3015 at field 206. The five-decimal
                    ' field 7 follows at field 207, under H3017.
                    strWK += "," & sr("tb2_H301501")
                    ' Must stay in the position right after field 5. Inserting a field 6 here
                    ' would shift every later column against the header.
                    strWK += "," & Decimal.Parse(sr("tb2_H301701")).ToString("0.00000")
                    ' Fields 8 and 9 close each block 3 group. Here they land under H3018 and
                    ' H3019 at fields 208 and 209, and group 2 then starts under H3020 at field
                    ' 210.
                    strWK += "," & sr("tb2_H301801")
                    strWK += "," & sr("tb2_H301901")
                    strWK += "," & If(Not IsDBNull(sr("tb2_H301002")), If(sr("tb2_H301002") <> "", """" & sr("tb2_H301002") & """", ""), "")
                    strWK += "," & sr("tb2_H301102")
                    strWK += "," & sr("tb2_H301202")
                    strWK += "," & sr("tb2_H301302")
                    strWK += "," & sr("tb2_H301402")
                    strWK += "," & sr("tb2_H301502")
                    strWK += "," & Decimal.Parse(sr("tb2_H301702")).ToString("0.00000")
                    strWK += "," & sr("tb2_H301802")
                    strWK += "," & sr("tb2_H301902")
                    strWK += "," & If(Not IsDBNull(sr("tb2_H301003")), If(sr("tb2_H301003") <> "", """" & sr("tb2_H301003") & """", ""), "")
                    strWK += "," & sr("tb2_H301103")
                    strWK += "," & sr("tb2_H301203")
                    strWK += "," & sr("tb2_H301303")
                    strWK += "," & sr("tb2_H301403")
                    strWK += "," & sr("tb2_H301503")
                    strWK += "," & Decimal.Parse(sr("tb2_H301703")).ToString("0.00000")
                    strWK += "," & sr("tb2_H301803")
                    strWK += "," & sr("tb2_H301903")
                    strWK += "," & If(Not IsDBNull(sr("tb2_H301004")), If(sr("tb2_H301004") <> "", """" & sr("tb2_H301004") & """", ""), "")
                    strWK += "," & sr("tb2_H301104")
                    strWK += "," & sr("tb2_H301204")
                    strWK += "," & sr("tb2_H301304")
                    strWK += "," & sr("tb2_H301404")
                    strWK += "," & sr("tb2_H301504")
                    strWK += "," & Decimal.Parse(sr("tb2_H301704")).ToString("0.00000")
                    strWK += "," & sr("tb2_H301804")
                    strWK += "," & sr("tb2_H301904")
                    strWK += "," & If(Not IsDBNull(sr("tb2_H301005")), If(sr("tb2_H301005") <> "", """" & sr("tb2_H301005") & """", ""), "")
                    strWK += "," & sr("tb2_H301105")
                    strWK += "," & sr("tb2_H301205")
                    strWK += "," & sr("tb2_H301305")
                    strWK += "," & sr("tb2_H301405")
                    strWK += "," & sr("tb2_H301505")
                    strWK += "," & Decimal.Parse(sr("tb2_H301705")).ToString("0.00000")
                    strWK += "," & sr("tb2_H301805")
                    strWK += "," & sr("tb2_H301905")
                    ' Group 6 of block 3 starts here, under H3060 at field 201 + 45 = 246, since
                    ' each earlier group took nine positions.
                    strWK += "," & If(Not IsDBNull(sr("tb2_H301006")), If(sr("tb2_H301006") <> "", """" & sr("tb2_H301006") & """", ""), "")
                    strWK += "," & sr("tb2_H301106")
                    strWK += "," & sr("tb2_H301206")
                    strWK += "," & sr("tb2_H301306")
                    strWK += "," & sr("tb2_H301406")
                    strWK += "," & sr("tb2_H301506")
                    strWK += "," & Decimal.Parse(sr("tb2_H301706")).ToString("0.00000")
                    strWK += "," & sr("tb2_H301806")
                    strWK += "," & sr("tb2_H301906")
                    strWK += "," & If(Not IsDBNull(sr("tb2_H301007")), If(sr("tb2_H301007") <> "", """" & sr("tb2_H301007") & """", ""), "")
                    strWK += "," & sr("tb2_H301107")
                    strWK += "," & sr("tb2_H301207")
                    strWK += "," & sr("tb2_H301307")
                    strWK += "," & sr("tb2_H301407")
                    strWK += "," & sr("tb2_H301507")
                    strWK += "," & Decimal.Parse(sr("tb2_H301707")).ToString("0.00000")
                    strWK += "," & sr("tb2_H301807")
                    strWK += "," & sr("tb2_H301907")
                    strWK += "," & If(Not IsDBNull(sr("tb2_H301008")), If(sr("tb2_H301008") <> "", """" & sr("tb2_H301008") & """", ""), "")
                    strWK += "," & sr("tb2_H301108")
                    strWK += "," & sr("tb2_H301208")
                    strWK += "," & sr("tb2_H301308")
                    strWK += "," & sr("tb2_H301408")
                    strWK += "," & sr("tb2_H301508")
                    strWK += "," & Decimal.Parse(sr("tb2_H301708")).ToString("0.00000")
                    strWK += "," & sr("tb2_H301808")
                    strWK += "," & sr("tb2_H301908")
                    ' Group 9 of block 3 starts here, under H3090 at field 201 + 72 = 273.
                    strWK += "," & If(Not IsDBNull(sr("tb2_H301009")), If(sr("tb2_H301009") <> "", """" & sr("tb2_H301009") & """", ""), "")
                    strWK += "," & sr("tb2_H301109")
                    strWK += "," & sr("tb2_H301209")
                    strWK += "," & sr("tb2_H301309")
                    strWK += "," & sr("tb2_H301409")
                    strWK += "," & sr("tb2_H301509")
                    strWK += "," & Decimal.Parse(sr("tb2_H301709")).ToString("0.00000")
                    strWK += "," & sr("tb2_H301809")
                    ' H301909 is the last block 3 value, written under H3099 at field 281.
                    strWK += "," & sr("tb2_H301909")
                    ' Seven summary values for block 3. H3146 and H3147 are not written, matching
                    ' the header. The key is the same unshifted NENDO, TCD and HCD.
                    strWK += "," & CStr(Refer2("HENY102F22", "H3141", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    ' The seven block 3 lookups fill fields 282 to 288.
                    strWK += "," & CStr(Refer2("HENY102F22", "H3142", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H3143", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H3144", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H3145", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H3148", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H3149", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    ' Block 4 follows block 3's nine-field layout, including the missing field 6.
                    strWK += "," & If(Not IsDBNull(sr("tb2_H401001")), If(sr("tb2_H401001") <> "", """" & sr("tb2_H401001") & """", ""), "")
                    ' H401101 goes under H4011 at field 290, after H4010 at field 289.
                    strWK += "," & sr("tb2_H401101")
                    strWK += "," & sr("tb2_H401201")
                    strWK += "," & sr("tb2_H401301")
                    strWK += "," & sr("tb2_H401401")
                    strWK += "," & sr("tb2_H401501")
                    strWK += "," & Decimal.Parse(sr("tb2_H401701")).ToString("0.00000")
                    strWK += "," & sr("tb2_H401801")
                    strWK += "," & sr("tb2_H401901")
                    strWK += "," & If(Not IsDBNull(sr("tb2_H401002")), If(sr("tb2_H401002") <> "", """" & sr("tb2_H401002") & """", ""), "")
                    strWK += "," & sr("tb2_H401102")
                    strWK += "," & sr("tb2_H401202")
                    strWK += "," & sr("tb2_H401302")
                    strWK += "," & sr("tb2_H401402")
                    strWK += "," & sr("tb2_H401502")
                    strWK += "," & Decimal.Parse(sr("tb2_H401702")).ToString("0.00000")
                    strWK += "," & sr("tb2_H401802")
                    strWK += "," & sr("tb2_H401902")
                    strWK += "," & If(Not IsDBNull(sr("tb2_H401003")), If(sr("tb2_H401003") <> "", """" & sr("tb2_H401003") & """", ""), "")
                    strWK += "," & sr("tb2_H401103")
                    strWK += "," & sr("tb2_H401203")
                    strWK += "," & sr("tb2_H401303")
                    strWK += "," & sr("tb2_H401403")
                    strWK += "," & sr("tb2_H401503")
                    strWK += "," & Decimal.Parse(sr("tb2_H401703")).ToString("0.00000")
                    strWK += "," & sr("tb2_H401803")
                    strWK += "," & sr("tb2_H401903")
                    strWK += "," & If(Not IsDBNull(sr("tb2_H401004")), If(sr("tb2_H401004") <> "", """" & sr("tb2_H401004") & """", ""), "")
                    strWK += "," & sr("tb2_H401104")
                    strWK += "," & sr("tb2_H401204")
                    strWK += "," & sr("tb2_H401304")
                    strWK += "," & sr("tb2_H401404")
                    strWK += "," & sr("tb2_H401504")
                    strWK += "," & Decimal.Parse(sr("tb2_H401704")).ToString("0.00000")
                    strWK += "," & sr("tb2_H401804")
                    strWK += "," & sr("tb2_H401904")
                    strWK += "," & If(Not IsDBNull(sr("tb2_H401005")), If(sr("tb2_H401005") <> "", """" & sr("tb2_H401005") & """", ""), "")
                    strWK += "," & sr("tb2_H401105")
                    strWK += "," & sr("tb2_H401205")
                    strWK += "," & sr("tb2_H401305")
                    strWK += "," & sr("tb2_H401405")
                    strWK += "," & sr("tb2_H401505")
                    strWK += "," & Decimal.Parse(sr("tb2_H401705")).ToString("0.00000")
                    strWK += "," & sr("tb2_H401805")
                    strWK += "," & sr("tb2_H401905")
                    ' Group 6 of block 4 starts here, under H4060 at field 289 + 45 = 334.
                    strWK += "," & If(Not IsDBNull(sr("tb2_H401006")), If(sr("tb2_H401006") <> "", """" & sr("tb2_H401006") & """", ""), "")
                    strWK += "," & sr("tb2_H401106")
                    strWK += "," & sr("tb2_H401206")
                    strWK += "," & sr("tb2_H401306")
                    strWK += "," & sr("tb2_H401406")
                    strWK += "," & sr("tb2_H401506")
                    strWK += "," & Decimal.Parse(sr("tb2_H401706")).ToString("0.00000")
                    strWK += "," & sr("tb2_H401806")
                    strWK += "," & sr("tb2_H401906")
                    strWK += "," & If(Not IsDBNull(sr("tb2_H401007")), If(sr("tb2_H401007") <> "", """" & sr("tb2_H401007") & """", ""), "")
                    strWK += "," & sr("tb2_H401107")
                    strWK += "," & sr("tb2_H401207")
                    strWK += "," & sr("tb2_H401307")
                    strWK += "," & sr("tb2_H401407")
                    strWK += "," & sr("tb2_H401507")
                    strWK += "," & Decimal.Parse(sr("tb2_H401707")).ToString("0.00000")
                    strWK += "," & sr("tb2_H401807")
                    strWK += "," & sr("tb2_H401907")
                    strWK += "," & If(Not IsDBNull(sr("tb2_H401008")), If(sr("tb2_H401008") <> "", """" & sr("tb2_H401008") & """", ""), "")
                    strWK += "," & sr("tb2_H401108")
                    strWK += "," & sr("tb2_H401208")
                    strWK += "," & sr("tb2_H401308")
                    strWK += "," & sr("tb2_H401408")
                    strWK += "," & sr("tb2_H401508")
                    strWK += "," & Decimal.Parse(sr("tb2_H401708")).ToString("0.00000")
                    strWK += "," & sr("tb2_H401808")
                    strWK += "," & sr("tb2_H401908")
                    ' Group 9 of block 4 starts here, under H4090 at field 289 + 72 = 361, and the
                    ' group ends at field 369.
                    strWK += "," & If(Not IsDBNull(sr("tb2_H401009")), If(sr("tb2_H401009") <> "", """" & sr("tb2_H401009") & """", ""), "")
                    strWK += "," & sr("tb2_H401109")
                    strWK += "," & sr("tb2_H401209")
                    strWK += "," & sr("tb2_H401309")
                    strWK += "," & sr("tb2_H401409")
                    strWK += "," & sr("tb2_H401509")
                    strWK += "," & Decimal.Parse(sr("tb2_H401709")).ToString("0.00000")
                    strWK += "," & sr("tb2_H401809")
                    ' H401909 is the last value taken from the reader, written under H4099 at
                    ' field 369.
                    strWK += "," & sr("tb2_H401909")
                    ' Last seven summary values. H4146 and H4147 are not written. Once these are
                    ' added, the row holds all 376 fields.
                    strWK += "," & CStr(Refer2("HENY102F22", "H4141", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    ' The seven block 4 lookups fill fields 370 to 376. H4149 is the final field
                    ' of the line and the last append before the line is written.
                    strWK += "," & CStr(Refer2("HENY102F22", "H4142", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H4143", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H4144", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H4145", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H4148", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    strWK += "," & CStr(Refer2("HENY102F22", "H4149", "NENDO='" & sr("tb1_NENDO") & "' AND TCD" & "=" & sr("tb1_TCD") & " AND HCD" & "=" & sr("tb1_HCD")))
                    ' CNM_CUT is applied to data rows only; the header line is written without it.
                    ' cnt increases only after the line has been handed to the writer.
                    objSW.WriteLine(CNM_CUT(strWK))
                    ' With three joined rows the loop ends with cnt at 3, and the Finally block
                    ' later adds 3 to HENCNT. If writing a line throws, that row is not counted,
                    ' because the exception leaves the loop before this increment.
                    cnt += 1
                End While
            End If
            ' Closing here flushes the buffered lines to disk. The flag is cleared next so the
            ' Finally block does not close the writer a second time.
            objSW.Close()
            ' The flag is cleared only after Close returns. If Close itself throws, the flag still
            ' reads True, and the Finally block calls Close again before it tests cnt.
            boolOpenFile = False
        Catch ex As Exception
            ' The original exception is kept as the inner exception, with the function name added
            ' in front of its message. The Finally block still runs before this exception leaves
            ' the function.
            Throw New Exception("HY0902FZCV1 " & ex.Message, ex)
        Finally
            ' On the error path the writer is still open at this point. It has to be closed before
            ' the delete below, otherwise the file would still be held by this process.
            If boolOpenFile Then
                ' On the error path this Close writes out any lines still buffered. Rows finished
                ' before the failure therefore end up in the file, and when cnt is above 0 the
                ' file is kept.
                objSW.Close()
            End If
            ' A file is deleted only when no data row was written. If an error occurs after some
            ' rows, those rows stay in the file and are still added to HENCNT.
            If cnt = 0 And System.IO.File.Exists(pPATH) Then
                ' If cnt is 0 but no file exists at pPATH, the condition is false and control goes
                ' to the Else branch, which adds 0 to HENCNT and so changes nothing.
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT is not declared in this method, so its total builds up over calls: two
                ' calls writing 3 and 5 rows raise it by 8. The addition also happens while the
                ' Catch's exception is on its way out, as long as at least one row was written.
                HENCNT += cnt
            End If
            ' The reader is disposed on every path once the query has returned, after the file has
            ' been closed.
            If sr IsNot Nothing Then
                ' Disposal comes after the delete test and the HENCNT update, so both have already
                ' happened when Dispose runs, on the normal path and on the error path alike.
                sr.Dispose()
            End If
        End Try

        ' This is reached only when nothing escaped the Try, so a normal return is always True.
        HY0902FZCV1 = True
    End Function

End Class
