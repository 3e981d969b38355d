Imports System.Web
Imports System.Data.Odbc

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' ＣＳＶデータ出力（年度別保険者別制度別別一般医療給付モデル）
    ''' </summary>
    ''' <param name="pPATH" >ファイルパス</param>
    ''' <param name="pﾈﾝﾄﾞ"></param>
    ''' <param name="pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ"></param>
    ''' <param name="pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ"></param>
    ''' <returns></returns>
    Public Function HY0903FCV1(ByVal pPATH As String,
                          ByVal pﾈﾝﾄﾞ As String,
                          ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String,
                          ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        '2019/07/30 TCD追加
        Dim RS As OdbcDataReader = Nothing 'DataReader 
        ' SQL is built one fragment at a time and sent to DBJ.ExecuteSql2 only after the header
        ' line has been written. Each fragment after the first selected column begins with a comma
        ' or a space, so the pieces join into valid SQL without any separator being added between
        ' them.
        Dim SQL As String = ""
        ' buf holds the header line first. After that it is cleared at the start of every loop
        ' pass and holds one data line. Nothing carries over from one row to the next, so each row
        ' is rebuilt field by field, in header order.
        Dim buf As String = ""
        ' fileOpen records whether objSW still needs closing. It is True from just after the
        ' writer is created until the explicit Close at the end of the Try block, and the Finally
        ' block reads it to decide whether to close the writer itself.
        Dim fileOpen As Boolean = False
        ' wcnt counts the data lines written by this call. In the Finally block a value of zero
        ' deletes the output file, and any other value is added to HENCNT. A row that throws
        ' partway through is not counted, because the increment comes after that row's WriteLine.
        Dim wcnt As Integer = 0

        ' Each selected column name has the form H{section}01{column}0{group}, with section 1
        ' to 4, column digit 0 to 9 and group 1 to 7. Sections 1 and 2 come from tb1 with all
        ' ten column digits. Sections 3 and 4 come from tb2 without column digit 6. The tb1_
        ' and tb2_ aliases are what the reader indexes below, so renaming an alias means
        ' changing every RS(...) lookup that uses it.
        SQL = "SELECT "
        ' The three key columns come only from tb1, and tb2's own key columns are not selected.
        ' The list has 269 columns in all: 3 keys, 70 from each tb1 section and 63 from each tb2
        ' section. OdbcDataReader raises IndexOutOfRangeException for any alias read below that is
        ' missing from this list.
        SQL &= " tb1.TCD As tb1_TCD"
        ' NENDO is read twice per row. It is tested and formatted for the year field, and it is
        ' placed inside single quotes in every Refer2 key condition.
        SQL &= ",tb1.NENDO As tb1_NENDO"
        ' HCD is the join key, the second sort key and part of every lookup key. In the CSV it
        ' goes through Val and the 000 format, so an HCD of 7 becomes 007 and 12345 stays 12345.
        SQL &= ",tb1.HCD As tb1_HCD"
        ' Group 1 of section 1 starts here. Column digit 0 of each group is the only text field,
        ' and the loop wraps it in double quotes unless it is DBNull or empty. Within a group,
        ' columns 1 to 6, 8 and 9 are copied as read, and column 7 is parsed as a decimal.
        SQL &= ",tb1.H101001 As tb1_H101001"
        ' HENYFINP1 must have all 140 tb1 H columns listed in this select. If any one is missing,
        ' the whole query fails and no data line is written.
        SQL &= ",tb1.H101101 As tb1_H101101"
        SQL &= ",tb1.H101201 As tb1_H101201"
        SQL &= ",tb1.H101301 As tb1_H101301"
        SQL &= ",tb1.H101401 As tb1_H101401"
        SQL &= ",tb1.H101501 As tb1_H101501"
        ' Column digit 6 exists only in the tb1 sections. Its value is copied to the CSV as read,
        ' between column 5 and the decimal column 7.
        SQL &= ",tb1.H101601 As tb1_H101601"
        ' Column digit 7 of each group becomes the decimal field in the CSV. Across the four
        ' sections there are 28 such columns, seven per section, and each one is passed through
        ' Decimal.Parse.
        SQL &= ",tb1.H101701 As tb1_H101701"
        SQL &= ",tb1.H101801 As tb1_H101801"
        SQL &= ",tb1.H101901 As tb1_H101901"
        ' Group 2 starts over at column digit 0. The ten columns of each group are contiguous both
        ' here and in the loop, so the header order (group outer, column inner) matches the data
        ' order.
        SQL &= ",tb1.H101002 As tb1_H101002"
        SQL &= ",tb1.H101102 As tb1_H101102"
        SQL &= ",tb1.H101202 As tb1_H101202"
        SQL &= ",tb1.H101302 As tb1_H101302"
        SQL &= ",tb1.H101402 As tb1_H101402"
        SQL &= ",tb1.H101502 As tb1_H101502"
        SQL &= ",tb1.H101602 As tb1_H101602"
        SQL &= ",tb1.H101702 As tb1_H101702"
        SQL &= ",tb1.H101802 As tb1_H101802"
        SQL &= ",tb1.H101902 As tb1_H101902"
        SQL &= ",tb1.H101003 As tb1_H101003"
        SQL &= ",tb1.H101103 As tb1_H101103"
        SQL &= ",tb1.H101203 As tb1_H101203"
        SQL &= ",tb1.H101303 As tb1_H101303"
        SQL &= ",tb1.H101403 As tb1_H101403"
        SQL &= ",tb1.H101503 As tb1_H101503"
        SQL &= ",tb1.H101603 As tb1_H101603"
        SQL &= ",tb1.H101703 As tb1_H101703"
        SQL &= ",tb1.H101803 As tb1_H101803"
        SQL &= ",tb1.H101903 As tb1_H101903"
        SQL &= ",tb1.H101004 As tb1_H101004"
        SQL &= ",tb1.H101104 As tb1_H101104"
        SQL &= ",tb1.H101204 As tb1_H101204"
        SQL &= ",tb1.H101304 As tb1_H101304"
        SQL &= ",tb1.H101404 As tb1_H101404"
        SQL &= ",tb1.H101504 As tb1_H101504"
        SQL &= ",tb1.H101604 As tb1_H101604"
        SQL &= ",tb1.H101704 As tb1_H101704"
        SQL &= ",tb1.H101804 As tb1_H101804"
        SQL &= ",tb1.H101904 As tb1_H101904"
        SQL &= ",tb1.H101005 As tb1_H101005"
        SQL &= ",tb1.H101105 As tb1_H101105"
        SQL &= ",tb1.H101205 As tb1_H101205"
        SQL &= ",tb1.H101305 As tb1_H101305"
        SQL &= ",tb1.H101405 As tb1_H101405"
        SQL &= ",tb1.H101505 As tb1_H101505"
        SQL &= ",tb1.H101605 As tb1_H101605"
        SQL &= ",tb1.H101705 As tb1_H101705"
        SQL &= ",tb1.H101805 As tb1_H101805"
        SQL &= ",tb1.H101905 As tb1_H101905"
        SQL &= ",tb1.H101006 As tb1_H101006"
        SQL &= ",tb1.H101106 As tb1_H101106"
        SQL &= ",tb1.H101206 As tb1_H101206"
        SQL &= ",tb1.H101306 As tb1_H101306"
        SQL &= ",tb1.H101406 As tb1_H101406"
        SQL &= ",tb1.H101506 As tb1_H101506"
        SQL &= ",tb1.H101606 As tb1_H101606"
        SQL &= ",tb1.H101706 As tb1_H101706"
        SQL &= ",tb1.H101806 As tb1_H101806"
        SQL &= ",tb1.H101906 As tb1_H101906"
        SQL &= ",tb1.H101007 As tb1_H101007"
        SQL &= ",tb1.H101107 As tb1_H101107"
        SQL &= ",tb1.H101207 As tb1_H101207"
        SQL &= ",tb1.H101307 As tb1_H101307"
        SQL &= ",tb1.H101407 As tb1_H101407"
        SQL &= ",tb1.H101507 As tb1_H101507"
        SQL &= ",tb1.H101607 As tb1_H101607"
        SQL &= ",tb1.H101707 As tb1_H101707"
        SQL &= ",tb1.H101807 As tb1_H101807"
        ' H101907 is the last of section 1's 70 columns: group 7, column digit 9. In the CSV it is
        ' followed by the eight HENY101F32 lookups before section 2 begins.
        SQL &= ",tb1.H101907 As tb1_H101907"
        ' Section 2 repeats section 1's layout exactly, with the same ten column digits and seven
        ' groups, read from tb1 under the H2 prefix.
        SQL &= ",tb1.H201001 As tb1_H201001"
        SQL &= ",tb1.H201101 As tb1_H201101"
        SQL &= ",tb1.H201201 As tb1_H201201"
        SQL &= ",tb1.H201301 As tb1_H201301"
        SQL &= ",tb1.H201401 As tb1_H201401"
        SQL &= ",tb1.H201501 As tb1_H201501"
        SQL &= ",tb1.H201601 As tb1_H201601"
        SQL &= ",tb1.H201701 As tb1_H201701"
        SQL &= ",tb1.H201801 As tb1_H201801"
        SQL &= ",tb1.H201901 As tb1_H201901"
        SQL &= ",tb1.H201002 As tb1_H201002"
        SQL &= ",tb1.H201102 As tb1_H201102"
        SQL &= ",tb1.H201202 As tb1_H201202"
        SQL &= ",tb1.H201302 As tb1_H201302"
        SQL &= ",tb1.H201402 As tb1_H201402"
        SQL &= ",tb1.H201502 As tb1_H201502"
        SQL &= ",tb1.H201602 As tb1_H201602"
        SQL &= ",tb1.H201702 As tb1_H201702"
        SQL &= ",tb1.H201802 As tb1_H201802"
        SQL &= ",tb1.H201902 As tb1_H201902"
        SQL &= ",tb1.H201003 As tb1_H201003"
        SQL &= ",tb1.H201103 As tb1_H201103"
        SQL &= ",tb1.H201203 As tb1_H201203"
        SQL &= ",tb1.H201303 As tb1_H201303"
        SQL &= ",tb1.H201403 As tb1_H201403"
        SQL &= ",tb1.H201503 As tb1_H201503"
        SQL &= ",tb1.H201603 As tb1_H201603"
        SQL &= ",tb1.H201703 As tb1_H201703"
        SQL &= ",tb1.H201803 As tb1_H201803"
        SQL &= ",tb1.H201903 As tb1_H201903"
        SQL &= ",tb1.H201004 As tb1_H201004"
        SQL &= ",tb1.H201104 As tb1_H201104"
        SQL &= ",tb1.H201204 As tb1_H201204"
        SQL &= ",tb1.H201304 As tb1_H201304"
        SQL &= ",tb1.H201404 As tb1_H201404"
        SQL &= ",tb1.H201504 As tb1_H201504"
        SQL &= ",tb1.H201604 As tb1_H201604"
        SQL &= ",tb1.H201704 As tb1_H201704"
        SQL &= ",tb1.H201804 As tb1_H201804"
        SQL &= ",tb1.H201904 As tb1_H201904"
        SQL &= ",tb1.H201005 As tb1_H201005"
        SQL &= ",tb1.H201105 As tb1_H201105"
        SQL &= ",tb1.H201205 As tb1_H201205"
        SQL &= ",tb1.H201305 As tb1_H201305"
        SQL &= ",tb1.H201405 As tb1_H201405"
        SQL &= ",tb1.H201505 As tb1_H201505"
        SQL &= ",tb1.H201605 As tb1_H201605"
        SQL &= ",tb1.H201705 As tb1_H201705"
        SQL &= ",tb1.H201805 As tb1_H201805"
        SQL &= ",tb1.H201905 As tb1_H201905"
        SQL &= ",tb1.H201006 As tb1_H201006"
        SQL &= ",tb1.H201106 As tb1_H201106"
        SQL &= ",tb1.H201206 As tb1_H201206"
        SQL &= ",tb1.H201306 As tb1_H201306"
        SQL &= ",tb1.H201406 As tb1_H201406"
        SQL &= ",tb1.H201506 As tb1_H201506"
        SQL &= ",tb1.H201606 As tb1_H201606"
        SQL &= ",tb1.H201706 As tb1_H201706"
        SQL &= ",tb1.H201806 As tb1_H201806"
        SQL &= ",tb1.H201906 As tb1_H201906"
        SQL &= ",tb1.H201007 As tb1_H201007"
        SQL &= ",tb1.H201107 As tb1_H201107"
        SQL &= ",tb1.H201207 As tb1_H201207"
        SQL &= ",tb1.H201307 As tb1_H201307"
        SQL &= ",tb1.H201407 As tb1_H201407"
        SQL &= ",tb1.H201507 As tb1_H201507"
        SQL &= ",tb1.H201607 As tb1_H201607"
        SQL &= ",tb1.H201707 As tb1_H201707"
        SQL &= ",tb1.H201807 As tb1_H201807"
        ' H201907 is the last tb1 column in the list. Everything after it carries the tb2_ alias.
        SQL &= ",tb1.H201907 As tb1_H201907"
        ' From here the decimal column H301701 is the seventh name of its group, not the eighth as
        ' in the tb1 groups. Any code that finds a column by its position inside a group must
        ' allow for this.
        SQL &= ",tb2.H301001 As tb2_H301001"
        SQL &= ",tb2.H301101 As tb2_H301101"
        SQL &= ",tb2.H301201 As tb2_H301201"
        SQL &= ",tb2.H301301 As tb2_H301301"
        SQL &= ",tb2.H301401 As tb2_H301401"
        SQL &= ",tb2.H301501 As tb2_H301501"
        SQL &= ",tb2.H301701 As tb2_H301701"
        SQL &= ",tb2.H301801 As tb2_H301801"
        SQL &= ",tb2.H301901 As tb2_H301901"
        SQL &= ",tb2.H301002 As tb2_H301002"
        SQL &= ",tb2.H301102 As tb2_H301102"
        SQL &= ",tb2.H301202 As tb2_H301202"
        SQL &= ",tb2.H301302 As tb2_H301302"
        SQL &= ",tb2.H301402 As tb2_H301402"
        SQL &= ",tb2.H301502 As tb2_H301502"
        SQL &= ",tb2.H301702 As tb2_H301702"
        SQL &= ",tb2.H301802 As tb2_H301802"
        SQL &= ",tb2.H301902 As tb2_H301902"
        SQL &= ",tb2.H301003 As tb2_H301003"
        SQL &= ",tb2.H301103 As tb2_H301103"
        SQL &= ",tb2.H301203 As tb2_H301203"
        SQL &= ",tb2.H301303 As tb2_H301303"
        SQL &= ",tb2.H301403 As tb2_H301403"
        SQL &= ",tb2.H301503 As tb2_H301503"
        SQL &= ",tb2.H301703 As tb2_H301703"
        SQL &= ",tb2.H301803 As tb2_H301803"
        SQL &= ",tb2.H301903 As tb2_H301903"
        SQL &= ",tb2.H301004 As tb2_H301004"
        SQL &= ",tb2.H301104 As tb2_H301104"
        SQL &= ",tb2.H301204 As tb2_H301204"
        SQL &= ",tb2.H301304 As tb2_H301304"
        SQL &= ",tb2.H301404 As tb2_H301404"
        SQL &= ",tb2.H301504 As tb2_H301504"
        SQL &= ",tb2.H301704 As tb2_H301704"
        SQL &= ",tb2.H301804 As tb2_H301804"
        SQL &= ",tb2.H301904 As tb2_H301904"
        SQL &= ",tb2.H301005 As tb2_H301005"
        SQL &= ",tb2.H301105 As tb2_H301105"
        SQL &= ",tb2.H301205 As tb2_H301205"
        SQL &= ",tb2.H301305 As tb2_H301305"
        SQL &= ",tb2.H301405 As tb2_H301405"
        SQL &= ",tb2.H301505 As tb2_H301505"
        SQL &= ",tb2.H301705 As tb2_H301705"
        SQL &= ",tb2.H301805 As tb2_H301805"
        SQL &= ",tb2.H301905 As tb2_H301905"
        SQL &= ",tb2.H301006 As tb2_H301006"
        SQL &= ",tb2.H301106 As tb2_H301106"
        SQL &= ",tb2.H301206 As tb2_H301206"
        SQL &= ",tb2.H301306 As tb2_H301306"
        SQL &= ",tb2.H301406 As tb2_H301406"
        SQL &= ",tb2.H301506 As tb2_H301506"
        SQL &= ",tb2.H301706 As tb2_H301706"
        SQL &= ",tb2.H301806 As tb2_H301806"
        SQL &= ",tb2.H301906 As tb2_H301906"
        SQL &= ",tb2.H301007 As tb2_H301007"
        SQL &= ",tb2.H301107 As tb2_H301107"
        SQL &= ",tb2.H301207 As tb2_H301207"
        SQL &= ",tb2.H301307 As tb2_H301307"
        SQL &= ",tb2.H301407 As tb2_H301407"
        SQL &= ",tb2.H301507 As tb2_H301507"
        SQL &= ",tb2.H301707 As tb2_H301707"
        SQL &= ",tb2.H301807 As tb2_H301807"
        SQL &= ",tb2.H301907 As tb2_H301907"
        ' Section 4 follows section 3's nine-column pattern, again from tb2 and under the H4
        ' prefix.
        SQL &= ",tb2.H401001 As tb2_H401001"
        SQL &= ",tb2.H401101 As tb2_H401101"
        SQL &= ",tb2.H401201 As tb2_H401201"
        SQL &= ",tb2.H401301 As tb2_H401301"
        SQL &= ",tb2.H401401 As tb2_H401401"
        SQL &= ",tb2.H401501 As tb2_H401501"
        SQL &= ",tb2.H401701 As tb2_H401701"
        SQL &= ",tb2.H401801 As tb2_H401801"
        SQL &= ",tb2.H401901 As tb2_H401901"
        SQL &= ",tb2.H401002 As tb2_H401002"
        SQL &= ",tb2.H401102 As tb2_H401102"
        SQL &= ",tb2.H401202 As tb2_H401202"
        SQL &= ",tb2.H401302 As tb2_H401302"
        SQL &= ",tb2.H401402 As tb2_H401402"
        SQL &= ",tb2.H401502 As tb2_H401502"
        SQL &= ",tb2.H401702 As tb2_H401702"
        SQL &= ",tb2.H401802 As tb2_H401802"
        SQL &= ",tb2.H401902 As tb2_H401902"
        SQL &= ",tb2.H401003 As tb2_H401003"
        SQL &= ",tb2.H401103 As tb2_H401103"
        SQL &= ",tb2.H401203 As tb2_H401203"
        SQL &= ",tb2.H401303 As tb2_H401303"
        SQL &= ",tb2.H401403 As tb2_H401403"
        SQL &= ",tb2.H401503 As tb2_H401503"
        SQL &= ",tb2.H401703 As tb2_H401703"
        SQL &= ",tb2.H401803 As tb2_H401803"
        SQL &= ",tb2.H401903 As tb2_H401903"
        SQL &= ",tb2.H401004 As tb2_H401004"
        SQL &= ",tb2.H401104 As tb2_H401104"
        SQL &= ",tb2.H401204 As tb2_H401204"
        SQL &= ",tb2.H401304 As tb2_H401304"
        SQL &= ",tb2.H401404 As tb2_H401404"
        SQL &= ",tb2.H401504 As tb2_H401504"
        SQL &= ",tb2.H401704 As tb2_H401704"
        SQL &= ",tb2.H401804 As tb2_H401804"
        SQL &= ",tb2.H401904 As tb2_H401904"
        SQL &= ",tb2.H401005 As tb2_H401005"
        SQL &= ",tb2.H401105 As tb2_H401105"
        SQL &= ",tb2.H401205 As tb2_H401205"
        SQL &= ",tb2.H401305 As tb2_H401305"
        SQL &= ",tb2.H401405 As tb2_H401405"
        SQL &= ",tb2.H401505 As tb2_H401505"
        SQL &= ",tb2.H401705 As tb2_H401705"
        SQL &= ",tb2.H401805 As tb2_H401805"
        SQL &= ",tb2.H401905 As tb2_H401905"
        SQL &= ",tb2.H401006 As tb2_H401006"
        SQL &= ",tb2.H401106 As tb2_H401106"
        SQL &= ",tb2.H401206 As tb2_H401206"
        SQL &= ",tb2.H401306 As tb2_H401306"
        SQL &= ",tb2.H401406 As tb2_H401406"
        SQL &= ",tb2.H401506 As tb2_H401506"
        SQL &= ",tb2.H401706 As tb2_H401706"
        SQL &= ",tb2.H401806 As tb2_H401806"
        SQL &= ",tb2.H401906 As tb2_H401906"
        SQL &= ",tb2.H401007 As tb2_H401007"
        SQL &= ",tb2.H401107 As tb2_H401107"
        SQL &= ",tb2.H401207 As tb2_H401207"
        SQL &= ",tb2.H401307 As tb2_H401307"
        SQL &= ",tb2.H401407 As tb2_H401407"
        SQL &= ",tb2.H401507 As tb2_H401507"
        SQL &= ",tb2.H401707 As tb2_H401707"
        SQL &= ",tb2.H401807 As tb2_H401807"
        ' H401907 is the 269th and last select item, so the from fragment that follows must not
        ' begin with a comma.
        SQL &= ",tb2.H401907 As tb2_H401907"
        ' The from fragment starts with a space because the previous fragment ends in an alias
        ' with no trailing space; without it the text would read tb2_H401907from. The inner join
        ' and order by fragments depend on the same leading space.
        SQL &= " from HENYFINP1 As tb1 "
        ' The join matches on HCD alone. A tb1 row therefore appears once for every tb2 row
        ' with the same HCD, and tb1 rows with no tb2 counterpart are dropped. Sections 3 and
        ' 4 of a line come from whichever tb2 row was paired with it.
        SQL &= " inner join HENYFINP2 As tb2 On tb1.HCD =  tb2.HCD"
        ' Rows come out by year, then insurer, and the CSV keeps this order because rows are
        ' written as they are read.
        SQL &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' fileOpen is set to False right before the writer is created. This is the same value the
        ' declaration gave it.
        fileOpen = False
        ' Code page 932 is Shift-JIS. Characters it cannot represent are written as the
        ' encoder's replacement character rather than raising an error.
        Dim objEncoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' The writer is created outside the Try. If the path cannot be opened, the exception
        ' leaves unwrapped and skips the cleanup in Finally. The second argument, False,
        ' overwrites any existing file instead of appending to it.
        Dim objSW As New System.IO.StreamWriter(pPATH, False, objEncoding)

        ' The flag is set only once the writer exists, so the Finally block never tries to
        ' close a writer that was not opened.
        fileOpen = True
        ' The Try block covers the header write, the query, the whole row loop and the explicit
        ' close. The Catch rewraps any exception from these steps, and the Finally block runs in
        ' every case once the writer exists.
        Try
            '------------------------------
            'ヘッダセット
            '------------------------------
            buf = ""
            ' The header and each data row must list the same fields in the same order.
            ' Nothing checks the header's field count against the rows built below.
            buf = buf & """" & "年度" & """"      '年/度 m001
            ' Header fields are always wrapped in double quotes, including the H-code names. Data
            ' fields are quoted only for the year, the insurer name and the column-0 text of each
            ' group.
            buf = buf & "," & """" & "保険者番号" & """"      '保険者番号 m001
            ' This header sits over the name found in 保険者マスタ by TCD and HCD of the current row.
            ' When that lookup gives DBNull or an empty string, the field is left empty rather
            ' than dropped, so later fields keep their positions.
            buf = buf & "," & """" & "保険者名" & """"


            ' Header names follow H{section}0{group}{column}, the transposed form of the
            ' database names. For example, header H1023 sits over tb1_H101302 (section 1,
            ' group 2, column digit 3). H0151 is the single figure looked up right after the
            ' insurer name.
            buf = buf & "," & """" & "H0151" & """"
            ' H1010 is the first section 1 field: section 1, group 1, column digit 0, read from
            ' tb1_H101001. It is the group's quoted text field and field 5 of the line.
            buf = buf & "," & """" & "H1010" & """"
            ' Mapping example for the transposed names: H1011 gives section 1 and group 1 from its
            ' second and third digits and column digit 1 from its fourth, which leads to
            ' tb1_H101101.
            buf = buf & "," & """" & "H1011" & """"
            buf = buf & "," & """" & "H1012" & """"
            buf = buf & "," & """" & "H1013" & """"
            buf = buf & "," & """" & "H1014" & """"
            buf = buf & "," & """" & "H1015" & """"
            buf = buf & "," & """" & "H1016" & """"
            buf = buf & "," & """" & "H1017" & """"
            buf = buf & "," & """" & "H1018" & """"
            ' H1019 closes group 1 at column digit 9 (tb1_H101901). The next header, H1020, starts
            ' group 2 at column digit 0 (tb1_H101002).
            buf = buf & "," & """" & "H1019" & """"
            buf = buf & "," & """" & "H1020" & """"
            buf = buf & "," & """" & "H1021" & """"
            buf = buf & "," & """" & "H1022" & """"
            buf = buf & "," & """" & "H1023" & """"
            buf = buf & "," & """" & "H1024" & """"
            buf = buf & "," & """" & "H1025" & """"
            ' H1026 is group 2's column digit 6, which sections 3 and 4 do not have. At the same
            ' spot in section 3 the header jumps from H3025 to H3027.
            buf = buf & "," & """" & "H1026" & """"
            ' H1027 is the group 2 decimal field, written from tb1_H101702 with five decimal
            ' places.
            buf = buf & "," & """" & "H1027" & """"
            buf = buf & "," & """" & "H1028" & """"
            buf = buf & "," & """" & "H1029" & """"
            buf = buf & "," & """" & "H1030" & """"
            buf = buf & "," & """" & "H1031" & """"
            buf = buf & "," & """" & "H1032" & """"
            buf = buf & "," & """" & "H1033" & """"
            ' H1034 maps to tb1_H101403: section 1, group 3, column digit 4, copied as read.
            buf = buf & "," & """" & "H1034" & """"
            buf = buf & "," & """" & "H1035" & """"
            buf = buf & "," & """" & "H1036" & """"
            buf = buf & "," & """" & "H1037" & """"
            buf = buf & "," & """" & "H1038" & """"
            buf = buf & "," & """" & "H1039" & """"
            buf = buf & "," & """" & "H1040" & """"
            buf = buf & "," & """" & "H1041" & """"
            buf = buf & "," & """" & "H1042" & """"
            buf = buf & "," & """" & "H1043" & """"
            buf = buf & "," & """" & "H1044" & """"
            buf = buf & "," & """" & "H1045" & """"
            buf = buf & "," & """" & "H1046" & """"
            buf = buf & "," & """" & "H1047" & """"
            buf = buf & "," & """" & "H1048" & """"
            buf = buf & "," & """" & "H1049" & """"
            buf = buf & "," & """" & "H1050" & """"
            buf = buf & "," & """" & "H1051" & """"
            buf = buf & "," & """" & "H1052" & """"
            buf = buf & "," & """" & "H1053" & """"
            buf = buf & "," & """" & "H1054" & """"
            buf = buf & "," & """" & "H1055" & """"
            buf = buf & "," & """" & "H1056" & """"
            buf = buf & "," & """" & "H1057" & """"
            buf = buf & "," & """" & "H1058" & """"
            buf = buf & "," & """" & "H1059" & """"
            buf = buf & "," & """" & "H1060" & """"
            buf = buf & "," & """" & "H1061" & """"
            buf = buf & "," & """" & "H1062" & """"
            buf = buf & "," & """" & "H1063" & """"
            buf = buf & "," & """" & "H1064" & """"
            buf = buf & "," & """" & "H1065" & """"
            buf = buf & "," & """" & "H1066" & """"
            buf = buf & "," & """" & "H1067" & """"
            buf = buf & "," & """" & "H1068" & """"
            buf = buf & "," & """" & "H1069" & """"
            buf = buf & "," & """" & "H1070" & """"
            buf = buf & "," & """" & "H1071" & """"
            buf = buf & "," & """" & "H1072" & """"
            buf = buf & "," & """" & "H1073" & """"
            buf = buf & "," & """" & "H1074" & """"
            buf = buf & "," & """" & "H1075" & """"
            buf = buf & "," & """" & "H1076" & """"
            buf = buf & "," & """" & "H1077" & """"
            buf = buf & "," & """" & "H1078" & """"
            ' H1079 is group 7, column digit 9 (tb1_H101907), the 70th section 1 field. Counting
            ' the four leading fields, it is field 74 of the line.
            buf = buf & "," & """" & "H1079" & """"
            ' The eight trailing columns of sections 1 and 2 skip 47. They must match, in
            ' order, the Refer2 lookups at the end of each of those data sections.
            buf = buf & "," & """" & "H1141" & """"
            buf = buf & "," & """" & "H1142" & """"
            buf = buf & "," & """" & "H1143" & """"
            buf = buf & "," & """" & "H1144" & """"
            buf = buf & "," & """" & "H1145" & """"
            buf = buf & "," & """" & "H1146" & """"
            buf = buf & "," & """" & "H1148" & """"
            ' With H1141 to H1146 plus H1148 and H1149, the section 1 block ends at field 82 of
            ' the line.
            buf = buf & "," & """" & "H1149" & """"
            ' Section 2 starts at field 83 with H2010, which maps to tb1_H201001. It repeats
            ' section 1's 70 names and its 8 trailing names.
            buf = buf & "," & """" & "H2010" & """"
            buf = buf & "," & """" & "H2011" & """"
            buf = buf & "," & """" & "H2012" & """"
            buf = buf & "," & """" & "H2013" & """"
            buf = buf & "," & """" & "H2014" & """"
            buf = buf & "," & """" & "H2015" & """"
            buf = buf & "," & """" & "H2016" & """"
            buf = buf & "," & """" & "H2017" & """"
            buf = buf & "," & """" & "H2018" & """"
            buf = buf & "," & """" & "H2019" & """"
            buf = buf & "," & """" & "H2020" & """"
            buf = buf & "," & """" & "H2021" & """"
            buf = buf & "," & """" & "H2022" & """"
            buf = buf & "," & """" & "H2023" & """"
            buf = buf & "," & """" & "H2024" & """"
            buf = buf & "," & """" & "H2025" & """"
            buf = buf & "," & """" & "H2026" & """"
            buf = buf & "," & """" & "H2027" & """"
            buf = buf & "," & """" & "H2028" & """"
            buf = buf & "," & """" & "H2029" & """"
            buf = buf & "," & """" & "H2030" & """"
            buf = buf & "," & """" & "H2031" & """"
            buf = buf & "," & """" & "H2032" & """"
            buf = buf & "," & """" & "H2033" & """"
            buf = buf & "," & """" & "H2034" & """"
            buf = buf & "," & """" & "H2035" & """"
            buf = buf & "," & """" & "H2036" & """"
            buf = buf & "," & """" & "H2037" & """"
            buf = buf & "," & """" & "H2038" & """"
            buf = buf & "," & """" & "H2039" & """"
            buf = buf & "," & """" & "H2040" & """"
            buf = buf & "," & """" & "H2041" & """"
            buf = buf & "," & """" & "H2042" & """"
            buf = buf & "," & """" & "H2043" & """"
            buf = buf & "," & """" & "H2044" & """"
            buf = buf & "," & """" & "H2045" & """"
            buf = buf & "," & """" & "H2046" & """"
            ' H2047 belongs to the regular 70 fields (group 4, column digit 7, tb1_H201704, a
            ' decimal field). Only the trailing lookup block leaves out the 47 suffix.
            buf = buf & "," & """" & "H2047" & """"
            buf = buf & "," & """" & "H2048" & """"
            buf = buf & "," & """" & "H2049" & """"
            buf = buf & "," & """" & "H2050" & """"
            buf = buf & "," & """" & "H2051" & """"
            buf = buf & "," & """" & "H2052" & """"
            buf = buf & "," & """" & "H2053" & """"
            buf = buf & "," & """" & "H2054" & """"
            buf = buf & "," & """" & "H2055" & """"
            buf = buf & "," & """" & "H2056" & """"
            buf = buf & "," & """" & "H2057" & """"
            buf = buf & "," & """" & "H2058" & """"
            buf = buf & "," & """" & "H2059" & """"
            buf = buf & "," & """" & "H2060" & """"
            buf = buf & "," & """" & "H2061" & """"
            buf = buf & "," & """" & "H2062" & """"
            buf = buf & "," & """" & "H2063" & """"
            buf = buf & "," & """" & "H2064" & """"
            buf = buf & "," & """" & "H2065" & """"
            buf = buf & "," & """" & "H2066" & """"
            buf = buf & "," & """" & "H2067" & """"
            buf = buf & "," & """" & "H2068" & """"
            buf = buf & "," & """" & "H2069" & """"
            buf = buf & "," & """" & "H2070" & """"
            buf = buf & "," & """" & "H2071" & """"
            buf = buf & "," & """" & "H2072" & """"
            buf = buf & "," & """" & "H2073" & """"
            buf = buf & "," & """" & "H2074" & """"
            buf = buf & "," & """" & "H2075" & """"
            buf = buf & "," & """" & "H2076" & """"
            buf = buf & "," & """" & "H2077" & """"
            buf = buf & "," & """" & "H2078" & """"
            buf = buf & "," & """" & "H2079" & """"
            ' H2141 begins section 2's trailing lookups. In the loop these are filled from
            ' HENY101F32 with the same year, TCD and HCD key used for section 1.
            buf = buf & "," & """" & "H2141" & """"
            buf = buf & "," & """" & "H2142" & """"
            buf = buf & "," & """" & "H2143" & """"
            buf = buf & "," & """" & "H2144" & """"
            buf = buf & "," & """" & "H2145" & """"
            buf = buf & "," & """" & "H2146" & """"
            buf = buf & "," & """" & "H2148" & """"
            ' H2149 closes section 2 at field 160. The next header field, H3010, is the first one
            ' filled from tb2.
            buf = buf & "," & """" & "H2149" & """"
            ' Sections 3 and 4 have no column digit 6, so each group has nine columns. That
            ' gives 7 × 9 = 63 names here instead of the 70 in sections 1 and 2, and the
            ' numbering skips H3016, H3026 and so on.
            buf = buf & "," & """" & "H3010" & """"
            ' Section 3 begins at field 161 with H3010 (tb2_H301001), and H3011 here maps to
            ' tb2_H301101 of the paired tb2 row.
            buf = buf & "," & """" & "H3011" & """"
            buf = buf & "," & """" & "H3012" & """"
            buf = buf & "," & """" & "H3013" & """"
            buf = buf & "," & """" & "H3014" & """"
            buf = buf & "," & """" & "H3015" & """"
            ' H3017 is the seventh field of group 1 in this section, while H1017 is the eighth in
            ' section 1. Code that locates the decimal field by position within a group must allow
            ' for this.
            buf = buf & "," & """" & "H3017" & """"
            buf = buf & "," & """" & "H3018" & """"
            buf = buf & "," & """" & "H3019" & """"
            buf = buf & "," & """" & "H3020" & """"
            buf = buf & "," & """" & "H3021" & """"
            buf = buf & "," & """" & "H3022" & """"
            buf = buf & "," & """" & "H3023" & """"
            buf = buf & "," & """" & "H3024" & """"
            buf = buf & "," & """" & "H3025" & """"
            buf = buf & "," & """" & "H3027" & """"
            buf = buf & "," & """" & "H3028" & """"
            buf = buf & "," & """" & "H3029" & """"
            buf = buf & "," & """" & "H3030" & """"
            buf = buf & "," & """" & "H3031" & """"
            buf = buf & "," & """" & "H3032" & """"
            buf = buf & "," & """" & "H3033" & """"
            buf = buf & "," & """" & "H3034" & """"
            buf = buf & "," & """" & "H3035" & """"
            buf = buf & "," & """" & "H3037" & """"
            buf = buf & "," & """" & "H3038" & """"
            buf = buf & "," & """" & "H3039" & """"
            buf = buf & "," & """" & "H3040" & """"
            buf = buf & "," & """" & "H3041" & """"
            buf = buf & "," & """" & "H3042" & """"
            buf = buf & "," & """" & "H3043" & """"
            buf = buf & "," & """" & "H3044" & """"
            buf = buf & "," & """" & "H3045" & """"
            buf = buf & "," & """" & "H3047" & """"
            buf = buf & "," & """" & "H3048" & """"
            buf = buf & "," & """" & "H3049" & """"
            buf = buf & "," & """" & "H3050" & """"
            buf = buf & "," & """" & "H3051" & """"
            buf = buf & "," & """" & "H3052" & """"
            buf = buf & "," & """" & "H3053" & """"
            buf = buf & "," & """" & "H3054" & """"
            buf = buf & "," & """" & "H3055" & """"
            buf = buf & "," & """" & "H3057" & """"
            buf = buf & "," & """" & "H3058" & """"
            buf = buf & "," & """" & "H3059" & """"
            buf = buf & "," & """" & "H3060" & """"
            buf = buf & "," & """" & "H3061" & """"
            buf = buf & "," & """" & "H3062" & """"
            buf = buf & "," & """" & "H3063" & """"
            buf = buf & "," & """" & "H3064" & """"
            buf = buf & "," & """" & "H3065" & """"
            buf = buf & "," & """" & "H3067" & """"
            buf = buf & "," & """" & "H3068" & """"
            buf = buf & "," & """" & "H3069" & """"
            buf = buf & "," & """" & "H3070" & """"
            buf = buf & "," & """" & "H3071" & """"
            buf = buf & "," & """" & "H3072" & """"
            buf = buf & "," & """" & "H3073" & """"
            buf = buf & "," & """" & "H3074" & """"
            buf = buf & "," & """" & "H3075" & """"
            buf = buf & "," & """" & "H3077" & """"
            buf = buf & "," & """" & "H3078" & """"
            ' H3079 (tb2_H301907) is the 63rd section 3 field and field 223 of the line.
            buf = buf & "," & """" & "H3079" & """"
            ' Sections 3 and 4 have only seven trailing columns, with both 46 and 47 absent,
            ' matching the Refer2 lookups after each tb2 section.
            buf = buf & "," & """" & "H3141" & """"
            buf = buf & "," & """" & "H3142" & """"
            buf = buf & "," & """" & "H3143" & """"
            buf = buf & "," & """" & "H3144" & """"
            buf = buf & "," & """" & "H3145" & """"
            buf = buf & "," & """" & "H3148" & """"
            ' H3149 ends section 3's trailing block at field 230.
            buf = buf & "," & """" & "H3149" & """"
            ' Section 4 begins at field 231 with H4010 (tb2_H401001). Its 63 names and 7 lookups
            ' bring the line to exactly 300 fields.
            buf = buf & "," & """" & "H4010" & """"
            buf = buf & "," & """" & "H4011" & """"
            buf = buf & "," & """" & "H4012" & """"
            buf = buf & "," & """" & "H4013" & """"
            buf = buf & "," & """" & "H4014" & """"
            buf = buf & "," & """" & "H4015" & """"
            buf = buf & "," & """" & "H4017" & """"
            buf = buf & "," & """" & "H4018" & """"
            buf = buf & "," & """" & "H4019" & """"
            buf = buf & "," & """" & "H4020" & """"
            buf = buf & "," & """" & "H4021" & """"
            buf = buf & "," & """" & "H4022" & """"
            buf = buf & "," & """" & "H4023" & """"
            buf = buf & "," & """" & "H4024" & """"
            buf = buf & "," & """" & "H4025" & """"
            buf = buf & "," & """" & "H4027" & """"
            buf = buf & "," & """" & "H4028" & """"
            buf = buf & "," & """" & "H4029" & """"
            buf = buf & "," & """" & "H4030" & """"
            buf = buf & "," & """" & "H4031" & """"
            buf = buf & "," & """" & "H4032" & """"
            buf = buf & "," & """" & "H4033" & """"
            buf = buf & "," & """" & "H4034" & """"
            buf = buf & "," & """" & "H4035" & """"
            buf = buf & "," & """" & "H4037" & """"
            buf = buf & "," & """" & "H4038" & """"
            buf = buf & "," & """" & "H4039" & """"
            buf = buf & "," & """" & "H4040" & """"
            buf = buf & "," & """" & "H4041" & """"
            buf = buf & "," & """" & "H4042" & """"
            buf = buf & "," & """" & "H4043" & """"
            buf = buf & "," & """" & "H4044" & """"
            buf = buf & "," & """" & "H4045" & """"
            buf = buf & "," & """" & "H4047" & """"
            buf = buf & "," & """" & "H4048" & """"
            buf = buf & "," & """" & "H4049" & """"
            buf = buf & "," & """" & "H4050" & """"
            buf = buf & "," & """" & "H4051" & """"
            buf = buf & "," & """" & "H4052" & """"
            buf = buf & "," & """" & "H4053" & """"
            buf = buf & "," & """" & "H4054" & """"
            buf = buf & "," & """" & "H4055" & """"
            buf = buf & "," & """" & "H4057" & """"
            buf = buf & "," & """" & "H4058" & """"
            buf = buf & "," & """" & "H4059" & """"
            buf = buf & "," & """" & "H4060" & """"
            buf = buf & "," & """" & "H4061" & """"
            buf = buf & "," & """" & "H4062" & """"
            buf = buf & "," & """" & "H4063" & """"
            buf = buf & "," & """" & "H4064" & """"
            buf = buf & "," & """" & "H4065" & """"
            buf = buf & "," & """" & "H4067" & """"
            buf = buf & "," & """" & "H4068" & """"
            buf = buf & "," & """" & "H4069" & """"
            buf = buf & "," & """" & "H4070" & """"
            buf = buf & "," & """" & "H4071" & """"
            buf = buf & "," & """" & "H4072" & """"
            buf = buf & "," & """" & "H4073" & """"
            buf = buf & "," & """" & "H4074" & """"
            buf = buf & "," & """" & "H4075" & """"
            buf = buf & "," & """" & "H4077" & """"
            buf = buf & "," & """" & "H4078" & """"
            buf = buf & "," & """" & "H4079" & """"
            buf = buf & "," & """" & "H4141" & """"
            buf = buf & "," & """" & "H4142" & """"
            buf = buf & "," & """" & "H4143" & """"
            buf = buf & "," & """" & "H4144" & """"
            buf = buf & "," & """" & "H4145" & """"
            buf = buf & "," & """" & "H4148" & """"
            ' The last header field has no trailing comma, and neither does the last data field,
            ' because every field after the first is added with a leading comma.
            buf = buf & "," & """" & "H4149" & """"

            ' The header line is written without CNM_CUT, which is applied only to data rows.
            ' Each line carries 300 fields: 4 leading fields, 78 in each of sections 1 and 2
            ' (70 plus 8 lookups), and 70 in each of sections 3 and 4 (63 plus 7 lookups).
            objSW.WriteLine(buf)
            ' The query runs only after the header is written. A query failure therefore
            ' leaves a header-only file, which the Finally block deletes because wcnt is still
            ' 0.
            RS = DBJ.ExecuteSql2(SQL, -1)
            '------------------------------
            'デ－タセット
            '------------------------------
            If RS.HasRows = True Then
                ' HasRows is checked first, so an empty result skips the loop and leaves wcnt at
                ' 0. Each Read advances one joined row. The reader is forward-only, so each row's
                ' values are taken while its line is built and cannot be read again afterwards.
                Do While RS.Read
                    buf = ""
                    'YYYY年MM
                    If RS("tb1_NENDO") = "2019/01/01" Then
                        ' Only a NENDO equal to the literal tested above is moved forward five
                        ' months by DateAdd before GetWareki2 formats it with ggJJ年度. For a
                        ' first-of-January value, that means the first of June of the same year is
                        ' formatted instead.
                        buf = buf & """" & GetWareki2(DateAdd("M", 5, RS("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' Every other year value goes to GetWareki2 unshifted. The result is
                        ' placed in double quotes in both branches, so the year field is always
                        ' quoted, even when the formatted text is empty.
                        buf = buf & """" & GetWareki2(RS("tb1_NENDO"), "ggJJ年度") & """"
                    End If

                    '保険者番号
                    buf = buf & "," & Val(RS("tb1_HCD")).ToString("000")
                    ' The name lookup runs up to three times with the same key. A DBNull or
                    ' empty name gives an empty field, and any other name is written inside
                    ' double quotes. If the key condition changes, all three calls must change
                    ' together.
                    buf = buf & "," & If(Not IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))), If(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) & """", ""), "")

                    '2019/08/30 対象年月以外のデータも出力するよう条件を外す
                    buf = buf & "," & Decimal.Parse(Refer2("HENY101F32", "H0151", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))).ToString("0.0000")

                    '■■■■■■■■■■■■■■■■■■■■■
                    '2019年06月
                    '■■■■■■■■■■■■■■■■■■■■■

                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H101001")), If(RS("tb1_H101001") <> "", """" & RS("tb1_H101001") & """", ""), "")
                    ' Columns 1 to 6 of each tb1 group are appended as the reader returns them, in
                    ' their default string form, with no quoting, trimming or number format.
                    buf = buf & "," & RS("tb1_H101101")
                    buf = buf & "," & RS("tb1_H101201")
                    buf = buf & "," & RS("tb1_H101301")
                    buf = buf & "," & RS("tb1_H101401")
                    buf = buf & "," & RS("tb1_H101501")
                    ' Column 6 completes the seven fields before the decimal one. With columns 8
                    ' and 9 after it, each tb1 group produces ten fields, matching H1010 to H1019
                    ' for group 1.
                    buf = buf & "," & RS("tb1_H101601")
                    ' Column digit 7 is parsed as Decimal with the current culture and written
                    ' with five decimals: 0.123 becomes 0.12300 and 1.234567 becomes 1.23457.
                    ' A DBNull or non-numeric value here throws and ends the export.
                    buf = buf & "," & Decimal.Parse(RS("tb1_H101701")).ToString("0.00000")

                    ' Columns 8 and 9 close the group and are copied as read, like columns 1 to 6.
                    ' The next statement starts group 2 with its text field.
                    buf = buf & "," & RS("tb1_H101801")
                    buf = buf & "," & RS("tb1_H101901")

                    ' Group 2 repeats group 1's field rules with group digit 2 in every alias.
                    ' Only the aliases differ between groups, so copying a group means changing
                    ' all ten of them.
                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H101002")), If(RS("tb1_H101002") <> "", """" & RS("tb1_H101002") & """", ""), "")
                    buf = buf & "," & RS("tb1_H101102")
                    buf = buf & "," & RS("tb1_H101202")
                    buf = buf & "," & RS("tb1_H101302")
                    buf = buf & "," & RS("tb1_H101402")
                    buf = buf & "," & RS("tb1_H101502")
                    buf = buf & "," & RS("tb1_H101602")
                    ' Group 2's decimal field is field 22 of the line: four leading fields, ten
                    ' for group 1, then this is the eighth field of group 2. Each later group's
                    ' decimal field lands ten places further on, up to field 72 in group 7.
                    buf = buf & "," & Decimal.Parse(RS("tb1_H101702")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H101802")
                    buf = buf & "," & RS("tb1_H101902")

                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H101003")), If(RS("tb1_H101003") <> "", """" & RS("tb1_H101003") & """", ""), "")
                    buf = buf & "," & RS("tb1_H101103")
                    buf = buf & "," & RS("tb1_H101203")
                    buf = buf & "," & RS("tb1_H101303")
                    buf = buf & "," & RS("tb1_H101403")
                    buf = buf & "," & RS("tb1_H101503")
                    buf = buf & "," & RS("tb1_H101603")
                    buf = buf & "," & Decimal.Parse(RS("tb1_H101703")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H101803")
                    buf = buf & "," & RS("tb1_H101903")

                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H101004")), If(RS("tb1_H101004") <> "", """" & RS("tb1_H101004") & """", ""), "")
                    buf = buf & "," & RS("tb1_H101104")
                    buf = buf & "," & RS("tb1_H101204")
                    buf = buf & "," & RS("tb1_H101304")
                    buf = buf & "," & RS("tb1_H101404")
                    buf = buf & "," & RS("tb1_H101504")
                    buf = buf & "," & RS("tb1_H101604")
                    buf = buf & "," & Decimal.Parse(RS("tb1_H101704")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H101804")
                    buf = buf & "," & RS("tb1_H101904")

                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H101005")), If(RS("tb1_H101005") <> "", """" & RS("tb1_H101005") & """", ""), "")
                    buf = buf & "," & RS("tb1_H101105")
                    buf = buf & "," & RS("tb1_H101205")
                    buf = buf & "," & RS("tb1_H101305")
                    buf = buf & "," & RS("tb1_H101405")
                    buf = buf & "," & RS("tb1_H101505")
                    buf = buf & "," & RS("tb1_H101605")
                    buf = buf & "," & Decimal.Parse(RS("tb1_H101705")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H101805")
                    buf = buf & "," & RS("tb1_H101905")

                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H101006")), If(RS("tb1_H101006") <> "", """" & RS("tb1_H101006") & """", ""), "")
                    buf = buf & "," & RS("tb1_H101106")
                    buf = buf & "," & RS("tb1_H101206")
                    buf = buf & "," & RS("tb1_H101306")
                    buf = buf & "," & RS("tb1_H101406")
                    buf = buf & "," & RS("tb1_H101506")
                    buf = buf & "," & RS("tb1_H101606")
                    buf = buf & "," & Decimal.Parse(RS("tb1_H101706")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H101806")
                    buf = buf & "," & RS("tb1_H101906")

                    ' Group 7 is the last group of section 1. After its column 9, the section's 70
                    ' fields are complete and the lookups follow.
                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H101007")), If(RS("tb1_H101007") <> "", """" & RS("tb1_H101007") & """", ""), "")
                    buf = buf & "," & RS("tb1_H101107")
                    buf = buf & "," & RS("tb1_H101207")
                    buf = buf & "," & RS("tb1_H101307")
                    buf = buf & "," & RS("tb1_H101407")
                    buf = buf & "," & RS("tb1_H101507")
                    buf = buf & "," & RS("tb1_H101607")
                    buf = buf & "," & Decimal.Parse(RS("tb1_H101707")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H101807")
                    buf = buf & "," & RS("tb1_H101907")

                    ' The trailing columns come from HENY101F32, keyed by year, TCD and HCD of
                    ' the current row. Each value is a separate lookup, so one data line costs
                    ' 31 Refer2 calls plus up to 3 Refer calls. Values are written as
                    ' returned, without quoting or formatting.
                    buf = buf & "," & Refer2("HENY101F32", "H1141", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H1142", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H1143", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H1144", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H1145", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H1146", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H1148", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H1149", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))

                    '■■■■■■■■■■■■■■■■■■■■■
                    '2019年07月
                    '■■■■■■■■■■■■■■■■■■■■■

                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H201001")), If(RS("tb1_H201001") <> "", """" & RS("tb1_H201001") & """", ""), "")
                    ' Section 2's text field is in the statement above. From here the section
                    ' repeats section 1 with every alias carrying the H2 prefix, filling header
                    ' fields H2010 to H2079.
                    buf = buf & "," & RS("tb1_H201101")
                    buf = buf & "," & RS("tb1_H201201")
                    buf = buf & "," & RS("tb1_H201301")
                    buf = buf & "," & RS("tb1_H201401")
                    buf = buf & "," & RS("tb1_H201501")
                    buf = buf & "," & RS("tb1_H201601")
                    ' In section 2 the first decimal field is field 90 of the line, 78 places
                    ' after its section 1 counterpart at field 12.
                    buf = buf & "," & Decimal.Parse(RS("tb1_H201701")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H201801")
                    buf = buf & "," & RS("tb1_H201901")

                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H201002")), If(RS("tb1_H201002") <> "", """" & RS("tb1_H201002") & """", ""), "")
                    buf = buf & "," & RS("tb1_H201102")
                    buf = buf & "," & RS("tb1_H201202")
                    buf = buf & "," & RS("tb1_H201302")
                    buf = buf & "," & RS("tb1_H201402")
                    buf = buf & "," & RS("tb1_H201502")
                    buf = buf & "," & RS("tb1_H201602")
                    buf = buf & "," & Decimal.Parse(RS("tb1_H201702")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H201802")
                    buf = buf & "," & RS("tb1_H201902")

                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H201003")), If(RS("tb1_H201003") <> "", """" & RS("tb1_H201003") & """", ""), "")
                    buf = buf & "," & RS("tb1_H201103")
                    buf = buf & "," & RS("tb1_H201203")
                    buf = buf & "," & RS("tb1_H201303")
                    buf = buf & "," & RS("tb1_H201403")
                    buf = buf & "," & RS("tb1_H201503")
                    buf = buf & "," & RS("tb1_H201603")
                    buf = buf & "," & Decimal.Parse(RS("tb1_H201703")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H201803")
                    buf = buf & "," & RS("tb1_H201903")

                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H201004")), If(RS("tb1_H201004") <> "", """" & RS("tb1_H201004") & """", ""), "")
                    buf = buf & "," & RS("tb1_H201104")
                    buf = buf & "," & RS("tb1_H201204")
                    buf = buf & "," & RS("tb1_H201304")
                    buf = buf & "," & RS("tb1_H201404")
                    buf = buf & "," & RS("tb1_H201504")
                    buf = buf & "," & RS("tb1_H201604")
                    buf = buf & "," & Decimal.Parse(RS("tb1_H201704")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H201804")
                    buf = buf & "," & RS("tb1_H201904")

                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H201005")), If(RS("tb1_H201005") <> "", """" & RS("tb1_H201005") & """", ""), "")
                    buf = buf & "," & RS("tb1_H201105")
                    buf = buf & "," & RS("tb1_H201205")
                    buf = buf & "," & RS("tb1_H201305")
                    buf = buf & "," & RS("tb1_H201405")
                    buf = buf & "," & RS("tb1_H201505")
                    buf = buf & "," & RS("tb1_H201605")
                    buf = buf & "," & Decimal.Parse(RS("tb1_H201705")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H201805")
                    buf = buf & "," & RS("tb1_H201905")

                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H201006")), If(RS("tb1_H201006") <> "", """" & RS("tb1_H201006") & """", ""), "")
                    buf = buf & "," & RS("tb1_H201106")
                    buf = buf & "," & RS("tb1_H201206")
                    buf = buf & "," & RS("tb1_H201306")
                    buf = buf & "," & RS("tb1_H201406")
                    buf = buf & "," & RS("tb1_H201506")
                    buf = buf & "," & RS("tb1_H201606")
                    buf = buf & "," & Decimal.Parse(RS("tb1_H201706")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H201806")
                    buf = buf & "," & RS("tb1_H201906")

                    buf = buf & "," & If(Not IsDBNull(RS("tb1_H201007")), If(RS("tb1_H201007") <> "", """" & RS("tb1_H201007") & """", ""), "")
                    buf = buf & "," & RS("tb1_H201107")
                    buf = buf & "," & RS("tb1_H201207")
                    buf = buf & "," & RS("tb1_H201307")
                    buf = buf & "," & RS("tb1_H201407")
                    buf = buf & "," & RS("tb1_H201507")
                    buf = buf & "," & RS("tb1_H201607")
                    buf = buf & "," & Decimal.Parse(RS("tb1_H201707")).ToString("0.00000")

                    buf = buf & "," & RS("tb1_H201807")
                    buf = buf & "," & RS("tb1_H201907")

                    ' Section 2's lookups use the same HENY101F32 key as section 1's: year, TCD
                    ' and HCD of the current row. Only the column name changes, from H11 to H21.
                    buf = buf & "," & Refer2("HENY101F32", "H2141", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H2142", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H2143", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H2144", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H2145", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H2146", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H2148", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H2149", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))

                    '■■■■■■■■■■■■■■■■■■■■■
                    '2019年08月
                    '■■■■■■■■■■■■■■■■■■■■■

                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H301001")), If(RS("tb2_H301001") <> "", """" & RS("tb2_H301001") & """", ""), "")
                    ' The tb2 groups are read the same way, but with one raw field fewer: columns
                    ' 1 to 5 come here, then the decimal field.
                    buf = buf & "," & RS("tb2_H301101")
                    buf = buf & "," & RS("tb2_H301201")
                    buf = buf & "," & RS("tb2_H301301")
                    buf = buf & "," & RS("tb2_H301401")
                    buf = buf & "," & RS("tb2_H301501")
                    ' tb2 groups have no column digit 6, so the decimal column follows column
                    ' 5 directly. The header and the field count depend on this gap.
                    buf = buf & "," & Decimal.Parse(RS("tb2_H301701")).ToString("0.00000")

                    ' Columns 8 and 9 of a tb2 group follow the decimal field as in tb1, so a tb2
                    ' group yields nine fields. For group 1 these are H3010 to H3019 without
                    ' H3016.
                    buf = buf & "," & RS("tb2_H301801")
                    buf = buf & "," & RS("tb2_H301901")

                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H301002")), If(RS("tb2_H301002") <> "", """" & RS("tb2_H301002") & """", ""), "")
                    buf = buf & "," & RS("tb2_H301102")
                    buf = buf & "," & RS("tb2_H301202")
                    buf = buf & "," & RS("tb2_H301302")
                    buf = buf & "," & RS("tb2_H301402")
                    buf = buf & "," & RS("tb2_H301502")
                    ' In section 3 the decimal field is the seventh of each nine-field group:
                    ' field 167 for group 1 and field 176 for this group 2.
                    buf = buf & "," & Decimal.Parse(RS("tb2_H301702")).ToString("0.00000")

                    buf = buf & "," & RS("tb2_H301802")
                    buf = buf & "," & RS("tb2_H301902")

                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H301003")), If(RS("tb2_H301003") <> "", """" & RS("tb2_H301003") & """", ""), "")
                    buf = buf & "," & RS("tb2_H301103")
                    buf = buf & "," & RS("tb2_H301203")
                    buf = buf & "," & RS("tb2_H301303")
                    buf = buf & "," & RS("tb2_H301403")
                    buf = buf & "," & RS("tb2_H301503")
                    buf = buf & "," & Decimal.Parse(RS("tb2_H301703")).ToString("0.00000")

                    buf = buf & "," & RS("tb2_H301803")
                    buf = buf & "," & RS("tb2_H301903")

                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H301004")), If(RS("tb2_H301004") <> "", """" & RS("tb2_H301004") & """", ""), "")
                    buf = buf & "," & RS("tb2_H301104")
                    buf = buf & "," & RS("tb2_H301204")
                    buf = buf & "," & RS("tb2_H301304")
                    buf = buf & "," & RS("tb2_H301404")
                    buf = buf & "," & RS("tb2_H301504")
                    buf = buf & "," & Decimal.Parse(RS("tb2_H301704")).ToString("0.00000")    '2019/11/13 変更

                    buf = buf & "," & RS("tb2_H301804")
                    buf = buf & "," & RS("tb2_H301904")

                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H301005")), If(RS("tb2_H301005") <> "", """" & RS("tb2_H301005") & """", ""), "")
                    buf = buf & "," & RS("tb2_H301105")
                    buf = buf & "," & RS("tb2_H301205")
                    buf = buf & "," & RS("tb2_H301305")
                    buf = buf & "," & RS("tb2_H301405")
                    buf = buf & "," & RS("tb2_H301505")
                    buf = buf & "," & Decimal.Parse(RS("tb2_H301705")).ToString("0.00000")

                    buf = buf & "," & RS("tb2_H301805")
                    buf = buf & "," & RS("tb2_H301905")

                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H301006")), If(RS("tb2_H301006") <> "", """" & RS("tb2_H301006") & """", ""), "")
                    buf = buf & "," & RS("tb2_H301106")
                    buf = buf & "," & RS("tb2_H301206")
                    buf = buf & "," & RS("tb2_H301306")
                    buf = buf & "," & RS("tb2_H301406")
                    buf = buf & "," & RS("tb2_H301506")
                    buf = buf & "," & Decimal.Parse(RS("tb2_H301706")).ToString("0.00000")

                    buf = buf & "," & RS("tb2_H301806")
                    buf = buf & "," & RS("tb2_H301906")

                    ' Group 7 of section 3 finishes the section's 63 tb2 fields before its seven
                    ' lookups.
                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H301007")), If(RS("tb2_H301007") <> "", """" & RS("tb2_H301007") & """", ""), "")
                    buf = buf & "," & RS("tb2_H301107")
                    buf = buf & "," & RS("tb2_H301207")
                    buf = buf & "," & RS("tb2_H301307")
                    buf = buf & "," & RS("tb2_H301407")
                    buf = buf & "," & RS("tb2_H301507")
                    buf = buf & "," & Decimal.Parse(RS("tb2_H301707")).ToString("0.00000")

                    buf = buf & "," & RS("tb2_H301807")
                    buf = buf & "," & RS("tb2_H301907")

                    ' Sections 3 and 4 take their values from tb2, but these lookups are keyed
                    ' on tb1's year, TCD and HCD.
                    buf = buf & "," & Refer2("HENY101F32", "H3141", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H3142", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H3143", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H3144", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H3145", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H3148", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    ' H3149 is the last section 3 lookup. This section has seven lookups against
                    ' eight in sections 1 and 2, because H3146 is not looked up.
                    buf = buf & "," & Refer2("HENY101F32", "H3149", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))

                    '■■■■■■■■■■■■■■■■■■■■■
                    '2019年08月
                    '■■■■■■■■■■■■■■■■■■■■■

                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H401001")), If(RS("tb2_H401001") <> "", """" & RS("tb2_H401001") & """", ""), "")
                    ' Section 4 is read from the same tb2 row as section 3, under the H4 prefix,
                    ' and fills H4010 to H4079.
                    buf = buf & "," & RS("tb2_H401101")
                    buf = buf & "," & RS("tb2_H401201")
                    buf = buf & "," & RS("tb2_H401301")
                    buf = buf & "," & RS("tb2_H401401")
                    buf = buf & "," & RS("tb2_H401501")
                    ' Section 4's first decimal field is field 237, seventy places after section
                    ' 3's at field 167.
                    buf = buf & "," & Decimal.Parse(RS("tb2_H401701")).ToString("0.00000")

                    buf = buf & "," & RS("tb2_H401801")
                    buf = buf & "," & RS("tb2_H401901")

                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H401002")), If(RS("tb2_H401002") <> "", """" & RS("tb2_H401002") & """", ""), "")
                    buf = buf & "," & RS("tb2_H401102")
                    buf = buf & "," & RS("tb2_H401202")
                    buf = buf & "," & RS("tb2_H401302")
                    buf = buf & "," & RS("tb2_H401402")
                    buf = buf & "," & RS("tb2_H401502")
                    buf = buf & "," & Decimal.Parse(RS("tb2_H401702")).ToString("0.00000")

                    buf = buf & "," & RS("tb2_H401802")
                    buf = buf & "," & RS("tb2_H401902")

                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H401003")), If(RS("tb2_H401003") <> "", """" & RS("tb2_H401003") & """", ""), "")
                    buf = buf & "," & RS("tb2_H401103")
                    buf = buf & "," & RS("tb2_H401203")
                    buf = buf & "," & RS("tb2_H401303")
                    buf = buf & "," & RS("tb2_H401403")
                    buf = buf & "," & RS("tb2_H401503")
                    buf = buf & "," & Decimal.Parse(RS("tb2_H401703")).ToString("0.00000")

                    buf = buf & "," & RS("tb2_H401803")
                    buf = buf & "," & RS("tb2_H401903")

                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H401004")), If(RS("tb2_H401004") <> "", """" & RS("tb2_H401004") & """", ""), "")
                    buf = buf & "," & RS("tb2_H401104")
                    buf = buf & "," & RS("tb2_H401204")
                    buf = buf & "," & RS("tb2_H401304")
                    buf = buf & "," & RS("tb2_H401404")
                    buf = buf & "," & RS("tb2_H401504")
                    buf = buf & "," & Decimal.Parse(RS("tb2_H401704")).ToString("0.00000")    '2019/11/13 変更

                    buf = buf & "," & RS("tb2_H401804")
                    buf = buf & "," & RS("tb2_H401904")

                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H401005")), If(RS("tb2_H401005") <> "", """" & RS("tb2_H401005") & """", ""), "")
                    buf = buf & "," & RS("tb2_H401105")
                    buf = buf & "," & RS("tb2_H401205")
                    buf = buf & "," & RS("tb2_H401305")
                    buf = buf & "," & RS("tb2_H401405")
                    buf = buf & "," & RS("tb2_H401505")
                    buf = buf & "," & Decimal.Parse(RS("tb2_H401705")).ToString("0.00000")

                    buf = buf & "," & RS("tb2_H401805")
                    buf = buf & "," & RS("tb2_H401905")

                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H401006")), If(RS("tb2_H401006") <> "", """" & RS("tb2_H401006") & """", ""), "")
                    buf = buf & "," & RS("tb2_H401106")
                    buf = buf & "," & RS("tb2_H401206")
                    buf = buf & "," & RS("tb2_H401306")
                    buf = buf & "," & RS("tb2_H401406")
                    buf = buf & "," & RS("tb2_H401506")
                    buf = buf & "," & Decimal.Parse(RS("tb2_H401706")).ToString("0.00000")

                    buf = buf & "," & RS("tb2_H401806")
                    buf = buf & "," & RS("tb2_H401906")

                    ' Group 7 of section 4 is the last group of the line. Only the seven section 4
                    ' lookups follow its nine fields.
                    buf = buf & "," & If(Not IsDBNull(RS("tb2_H401007")), If(RS("tb2_H401007") <> "", """" & RS("tb2_H401007") & """", ""), "")
                    buf = buf & "," & RS("tb2_H401107")
                    buf = buf & "," & RS("tb2_H401207")
                    buf = buf & "," & RS("tb2_H401307")
                    buf = buf & "," & RS("tb2_H401407")
                    buf = buf & "," & RS("tb2_H401507")
                    buf = buf & "," & Decimal.Parse(RS("tb2_H401707")).ToString("0.00000")

                    buf = buf & "," & RS("tb2_H401807")
                    buf = buf & "," & RS("tb2_H401907")

                    ' Section 4's seven lookups use tb1's keys, as in section 3, and they are the
                    ' last fields of the line.
                    buf = buf & "," & Refer2("HENY101F32", "H4141", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H4142", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H4143", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H4144", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H4145", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    buf = buf & "," & Refer2("HENY101F32", "H4148", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))
                    ' H4149 is the 300th and final field. Nothing else is added to buf before
                    ' CNM_CUT and WriteLine.
                    buf = buf & "," & Refer2("HENY101F32", "H4149", "NENDO=" & "'" & RS("tb1_NENDO") & "' AND " & "TCD" & "=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))

                    ' CNM_CUT is applied to the finished data line before it is written; the
                    ' header line does not go through it.
                    objSW.WriteLine(CNM_CUT(buf))
                    ' Only data lines are counted, not the header, so a wcnt of 0 means
                    ' nothing but the header was written.
                    wcnt = wcnt + 1
                Loop
            End If
            ' Close flushes the buffered Shift-JIS text to the file. If it throws, fileOpen is
            ' still True, so the Finally block calls Close on the same writer again.
            objSW.Close()
            ' The flag is cleared after the explicit close so the Finally block does not close
            ' the writer a second time. If anything above throws, fileOpen is still True and the
            ' Finally block closes the writer.
            fileOpen = False

        Catch ex As Exception
            ' The method name is prefixed to the message, and the original exception is kept
            ' as the inner exception. Callers learn of failures only this way, never through
            ' the return value.
            Throw New Exception("HY0903FCV1 " & ex.Message, ex)
        Finally
            ' The writer must be closed before the delete below, because File.Delete cannot
            ' remove the file while this handle still holds it open.
            If fileOpen Then objSW.Close()
            '■■ﾜｰｸ用のして削除
            If wcnt = 0 And System.IO.File.Exists(pPATH) Then
                ' This runs when no data line was written, either because the query gave no rows
                ' or because the first row failed before its line was written. The header-only
                ' file is removed and HENCNT is left unchanged.
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT accumulates across calls. This adds the rows written by this call,
                ' even when a later step failed.
                HENCNT = HENCNT + wcnt
            End If
            ' RS stays Nothing if the failure happens before the query returns, hence this
            ' check.
            If RS IsNot Nothing Then RS.Dispose()
        End Try

        ' The method always returns True; an empty result deletes the file but still reports
        ' success.
        Return True

    End Function

End Class
