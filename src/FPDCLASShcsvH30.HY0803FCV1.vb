Imports System.Data.SqlClient
Imports System.Math

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' Writes every joined HENYFINP1/HENYFINP2 row to the CSV at pPATH, replacing any existing
    ''' file, and adds the number of data rows written to HENCNT. The function has no path that
    ''' returns False: it either returns True or throws. With no data rows, the header-only file is
    ''' deleted and HENCNT is left unchanged.
    ''' </summary>
    Function HY0803FCV1(ByVal pPATH As String,
                        ByVal pﾈﾝﾄﾞ As String,
                        ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String,
                        ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean

        ' The reader starts as Nothing so the disposal check at the end of Finally can tell
        ' whether ExecuteSql2 ever returned. If the header write fails before the query runs, the
        ' reader is still Nothing and Dispose is skipped.
        Dim drData As System.Data.Odbc.OdbcDataReader = Nothing
        ' The statement is built only from fixed fragments, so every call sends the same query
        ' text.
        Dim strSQL As String = ""
        ' One buffer holds the header first and then each data line. It is emptied before the
        ' header is built and again at the top of each loop pass, so no text carries over from the
        ' previous row.
        Dim strLINE As String = ""
        ' The flag is declared False but set True just before Try starts. Inside Try it therefore
        ' stays True until the normal close clears it.
        Dim swOpen As Boolean = False

        ' This counts data lines written, excluding the header. Finally reads it to choose between
        ' deleting the file and adding to HENCNT.
        Dim lngFILE_CNT As Integer = 0

        ' Every column is aliased with a tb1_ or tb2_ prefix, and each row is read back by those
        ' alias names. Renaming an alias without changing its drData lookup makes the reader throw
        ' IndexOutOfRangeException for the missing name. The prefix also keeps HCD, which exists
        ' in both tables, apart.
        strSQL = "SELECT "
        ' TCD is never written to the CSV on its own. It is read only to build the keys for the
        ' 保険者マスタ name lookup and the HENY09F32 lookups, so it must stay in the SELECT even though
        ' no heading names it.
        strSQL += " tb1.TCD As tb1_TCD"
        ' NENDO has two uses: the formatted year in the first field, and the NENDO='...' key of
        ' every HENY09F32 lookup. The lookups always use the value as read, even for the one value
        ' whose year field is shifted by five months.
        strSQL += ",tb1.NENDO As tb1_NENDO"
        ' Only the HENYFINP1 copy of HCD is selected. The join condition makes it equal to the
        ' HENYFINP2 HCD on every returned row, so the padded code in the second field and all
        ' lookup keys come from this one column.
        strSQL += ",tb1.HCD As tb1_HCD"
        ' After the H1 01 prefix, the next digit is the field and the last two digits are the
        ' group. For example, H101701 is field 7 of group 01, the field written with five
        ' decimals, and H101001 is field 0, the field written as quoted text.
        strSQL += ",tb1.H101001 As tb1_H101001"
        strSQL += ",tb1.H101101 As tb1_H101101"
        strSQL += ",tb1.H101201 As tb1_H101201"
        strSQL += ",tb1.H101301 As tb1_H101301"
        strSQL += ",tb1.H101401 As tb1_H101401"
        strSQL += ",tb1.H101501 As tb1_H101501"
        strSQL += ",tb1.H101601 As tb1_H101601"
        strSQL += ",tb1.H101701 As tb1_H101701"
        strSQL += ",tb1.H101801 As tb1_H101801"
        strSQL += ",tb1.H101901 As tb1_H101901"
        ' Group 02 starts here. The SELECT lists all ten fields of one group before the next
        ' group, matching the order the loop reads them. The reader looks columns up by name,
        ' though, so CSV order comes from the loop, not from this list.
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
        ' Group 03 follows the same ten-field pattern. Its field 7, H101703, is one of the nine
        ' five-decimal H1 fields, one per group.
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
        ' Group 06 of H1 has all ten fields, including H101606. The H3 and H4 blocks are the ones
        ' without field 6.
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
        ' Field 9 of group 09 is the last of the 90 H1 columns, nine groups of ten fields.
        strSQL += ",tb1.H101909 As tb1_H101909"

        ' The H2 columns of HENYFINP1 use the same ten-field by nine-group pattern as H1, with
        ' names H201 + field + group.
        strSQL += ",tb1.H201001 As tb1_H201001"
        ' Field 1 of group 01 in H2, written raw in the second position of its group like H101101.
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
        ' Group 03 of H2 starts here. H201003 is a quoted text field in the output, and H201703 is
        ' its five-decimal field.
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
        ' Group 05 of H2 starts with field 0, which the loop writes as quoted text when present
        ' and non-empty.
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
        ' Group 06 of H2 keeps field 6, so H201606 is selected here, matching the H2066 heading.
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
        ' With this column, HENYFINP1 supplies 180 data columns (90 for H1 and 90 for H2) plus
        ' TCD, NENDO and HCD.
        strSQL += ",tb1.H201909 As tb1_H201909"

        ' The HENYFINP2 H3 columns have no field 6 in any group. The CSV headings leave out the
        ' matching x6 columns.
        strSQL += ",tb2.H301001 As tb2_H301001"
        ' From here on, values come from the HENYFINP2 row the join paired with the current
        ' HENYFINP1 row, under the tb2_ prefix.
        strSQL += ",tb2.H301101 As tb2_H301101"
        strSQL += ",tb2.H301201 As tb2_H301201"
        strSQL += ",tb2.H301301 As tb2_H301301"
        strSQL += ",tb2.H301401 As tb2_H301401"
        strSQL += ",tb2.H301501 As tb2_H301501"
        ' The list goes straight from field 5 (H301501) to field 7 (H301701). Field 7 is still the
        ' five-decimal field, so in these blocks the Decimal.Parse call comes right after field 5.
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
        ' Group 03 of H3 has nine fields, and the seventh one listed, H301703, is its five-decimal
        ' field.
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
        strSQL += ",tb2.H301005 As tb2_H301005"
        strSQL += ",tb2.H301105 As tb2_H301105"
        strSQL += ",tb2.H301205 As tb2_H301205"
        strSQL += ",tb2.H301305 As tb2_H301305"
        strSQL += ",tb2.H301405 As tb2_H301405"
        strSQL += ",tb2.H301505 As tb2_H301505"
        strSQL += ",tb2.H301705 As tb2_H301705"
        strSQL += ",tb2.H301805 As tb2_H301805"
        strSQL += ",tb2.H301905 As tb2_H301905"
        ' Group 06 of H3 is present. Only the field digit 6 is skipped, so H301006 is field 0 of
        ' group 06, not a skipped column.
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
        ' Group 08 of H3 starts here. Its fields appear in the output under headings H3080 to
        ' H3089 without H3086.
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
        ' Field 9 of group 09 ends H3 at 81 columns, nine groups of nine fields.
        strSQL += ",tb2.H301909 As tb2_H301909"

        ' The H4 columns follow the H3 layout, also without field 6.
        strSQL += ",tb2.H401001 As tb2_H401001"
        ' H4 starts with field 0 of group 01, again read from HENYFINP2 through tb2.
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
        ' Group 03 of H4 starts here. It maps to headings H4030 to H4039 without H4036.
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
        strSQL += ",tb2.H401005 As tb2_H401005"
        strSQL += ",tb2.H401105 As tb2_H401105"
        strSQL += ",tb2.H401205 As tb2_H401205"
        strSQL += ",tb2.H401305 As tb2_H401305"
        strSQL += ",tb2.H401405 As tb2_H401405"
        strSQL += ",tb2.H401505 As tb2_H401505"
        strSQL += ",tb2.H401705 As tb2_H401705"
        strSQL += ",tb2.H401805 As tb2_H401805"
        strSQL += ",tb2.H401905 As tb2_H401905"
        ' As in H3, group 06 exists here. H401006 is its field 0 and H401706 is its five-decimal
        ' field.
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
        ' Group 08 of H4 starts here, with the same nine-field layout as every other H4 group.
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
        ' This last column brings the select list to 345 columns: three keys, 90 for H1, 90 for
        ' H2, 81 for H3 and 81 for H4.
        strSQL += ",tb2.H401909 As tb2_H401909"

        ' There is no WHERE clause, so every year and insurer in the joined tables is exported.
        strSQL += " from HENYFINP1 As tb1 "
        ' The join matches on HCD alone, not on NENDO or TCD. Each HENYFINP1 row produces one
        ' output line for every HENYFINP2 row with the same HCD, and rows with no match in the
        ' other table are dropped.
        strSQL += " inner join HENYFINP2 As tb2 On tb1.HCD =  tb2.HCD"
        ' Rows come out ordered by year, then by insurer code, and the file keeps that order.
        strSQL += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' This stays False only until the final assignment. Any exception leaves the function
        ' before that line, so callers never receive False.
        HY0803FCV1 = False

        ' Code page 932 is Shift-JIS. On .NET Framework it is available without registering an
        ' encoding provider. Text is converted to this code page as it is written.
        Dim SWENC As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' The second argument False overwrites any existing file at pPATH instead of appending.
        ' The writer is created outside Try, so a failure to open the path propagates as is: it is
        ' not wrapped, nothing is deleted, and HENCNT is not touched.
        Dim sw As New System.IO.StreamWriter(pPATH, False, SWENC)
        ' The flag records that the writer is still open. Finally uses it to close the writer only
        ' when the normal path did not already close it.
        swOpen = True

        ' The header write, the query and the row loop all run inside Try. Any failure in them
        ' therefore passes through Catch and then Finally, with the writer still open.
        Try
            strLINE = ""
            ' A doubled quote inside a VB string literal stands for one quote character, so this
            ' appends the heading wrapped in double quotes. The first heading has no leading comma
            ' and every later one starts with one. The Japanese text is converted to code page 932
            ' as it is written.
            strLINE += """年度"""
            strLINE += ",""保険者番号"""
            ' The third heading is the insurer name. Its data field is the only one filled from
            ' 保険者マスタ rather than from the join or HENY09F32.
            strLINE += ",""保険者名"""
            ' Heading order is year, insurer number, insurer name, H0151, then four blocks. H1 and
            ' H2 each have 90 table columns plus 8 lookups. H3 and H4 each have 81 table columns
            ' plus 7 lookups.
            strLINE += ",""H0151"""
            ' Headings map to table columns by moving the digits. Heading H1 + group (01-09) +
            ' field (0-9) matches column H101 + field + group. For example, heading H1023 is
            ' column H101302 and heading H1090 is column H101009.
            strLINE += ",""H1010"""
            ' Under the digit mapping, this heading is group 01 field 1 and heads column H101101.
            strLINE += ",""H1011"""
            strLINE += ",""H1012"""
            strLINE += ",""H1013"""
            strLINE += ",""H1014"""
            strLINE += ",""H1015"""
            strLINE += ",""H1016"""
            strLINE += ",""H1017"""
            strLINE += ",""H1018"""
            strLINE += ",""H1019"""
            ' H1020 starts group 02: group 02 field 0, column H101002, the next quoted text field.
            strLINE += ",""H1020"""
            strLINE += ",""H1021"""
            strLINE += ",""H1022"""
            strLINE += ",""H1023"""
            strLINE += ",""H1024"""
            strLINE += ",""H1025"""
            strLINE += ",""H1026"""
            strLINE += ",""H1027"""
            ' H1028 is group 02 field 7, column H101702, so the values under this heading are
            ' written with five decimals.
            strLINE += ",""H1028"""
            strLINE += ",""H1029"""
            strLINE += ",""H1030"""
            strLINE += ",""H1031"""
            strLINE += ",""H1032"""
            strLINE += ",""H1033"""
            strLINE += ",""H1034"""
            strLINE += ",""H1035"""
            strLINE += ",""H1036"""
            strLINE += ",""H1037"""
            strLINE += ",""H1038"""
            strLINE += ",""H1039"""
            ' H1040 is group 04 field 0, column H101004. Headings ending in 0 always head a quoted
            ' text field.
            strLINE += ",""H1040"""
            strLINE += ",""H1041"""
            strLINE += ",""H1042"""
            strLINE += ",""H1043"""
            strLINE += ",""H1044"""
            strLINE += ",""H1045"""
            strLINE += ",""H1046"""
            strLINE += ",""H1047"""
            strLINE += ",""H1048"""
            strLINE += ",""H1049"""
            strLINE += ",""H1050"""
            strLINE += ",""H1051"""
            strLINE += ",""H1052"""
            strLINE += ",""H1053"""
            strLINE += ",""H1054"""
            strLINE += ",""H1055"""
            strLINE += ",""H1056"""
            strLINE += ",""H1057"""
            strLINE += ",""H1058"""
            strLINE += ",""H1059"""
            strLINE += ",""H1060"""
            strLINE += ",""H1061"""
            strLINE += ",""H1062"""
            strLINE += ",""H1063"""
            strLINE += ",""H1064"""
            strLINE += ",""H1065"""
            strLINE += ",""H1066"""
            strLINE += ",""H1067"""
            strLINE += ",""H1068"""
            strLINE += ",""H1069"""
            ' H1070 is group 07 field 0, column H101007.
            strLINE += ",""H1070"""
            strLINE += ",""H1071"""
            strLINE += ",""H1072"""
            strLINE += ",""H1073"""
            strLINE += ",""H1074"""
            strLINE += ",""H1075"""
            strLINE += ",""H1076"""
            strLINE += ",""H1077"""
            strLINE += ",""H1078"""
            ' H1079 is group 07 field 9, column H101907, the last raw field of that group.
            strLINE += ",""H1079"""
            strLINE += ",""H1080"""
            strLINE += ",""H1081"""
            strLINE += ",""H1082"""
            strLINE += ",""H1083"""
            strLINE += ",""H1084"""
            strLINE += ",""H1085"""
            strLINE += ",""H1086"""
            strLINE += ",""H1087"""
            strLINE += ",""H1088"""
            strLINE += ",""H1089"""
            strLINE += ",""H1090"""
            strLINE += ",""H1091"""
            strLINE += ",""H1092"""
            strLINE += ",""H1093"""
            strLINE += ",""H1094"""
            strLINE += ",""H1095"""
            strLINE += ",""H1096"""
            strLINE += ",""H1097"""
            strLINE += ",""H1098"""
            ' H1099 is the 90th H1 table heading and maps to the last H1 column, H101909.
            strLINE += ",""H1099"""
            ' These headings are filled by HENY09F32 lookups, not by the join. H1147 and H2147 are
            ' absent. The H3 and H4 lookup blocks also have no x146.
            strLINE += ",""H1141"""
            ' Lookup headings use no digit mapping. Each one names the HENY09F32 column that fills
            ' it, so H1142 comes from column H1142.
            strLINE += ",""H1142"""
            strLINE += ",""H1143"""
            strLINE += ",""H1144"""
            strLINE += ",""H1145"""
            strLINE += ",""H1146"""
            ' H1148 follows H1146 directly, so the matching Refer2 calls also go straight from
            ' H1146 to H1148.
            strLINE += ",""H1148"""
            strLINE += ",""H1149"""

            ' The H2 headings use the same digit mapping as H1. For example, H2023 is column
            ' H201302.
            strLINE += ",""H2010"""
            ' H2011 maps to column H201101, the same way H1011 maps to H101101.
            strLINE += ",""H2011"""
            strLINE += ",""H2012"""
            strLINE += ",""H2013"""
            strLINE += ",""H2014"""
            strLINE += ",""H2015"""
            strLINE += ",""H2016"""
            strLINE += ",""H2017"""
            strLINE += ",""H2018"""
            strLINE += ",""H2019"""
            strLINE += ",""H2020"""
            strLINE += ",""H2021"""
            strLINE += ",""H2022"""
            strLINE += ",""H2023"""
            strLINE += ",""H2024"""
            strLINE += ",""H2025"""
            strLINE += ",""H2026"""
            strLINE += ",""H2027"""
            strLINE += ",""H2028"""
            strLINE += ",""H2029"""
            strLINE += ",""H2030"""
            ' H2031 is group 03 field 1, column H201103.
            strLINE += ",""H2031"""
            strLINE += ",""H2032"""
            strLINE += ",""H2033"""
            strLINE += ",""H2034"""
            strLINE += ",""H2035"""
            strLINE += ",""H2036"""
            strLINE += ",""H2037"""
            strLINE += ",""H2038"""
            strLINE += ",""H2039"""
            strLINE += ",""H2040"""
            strLINE += ",""H2041"""
            strLINE += ",""H2042"""
            strLINE += ",""H2043"""
            strLINE += ",""H2044"""
            strLINE += ",""H2045"""
            strLINE += ",""H2046"""
            ' H2047 is group 04 field 7, column H201704, a five-decimal field. This table heading
            ' has nothing to do with the H2147 lookup left out below.
            strLINE += ",""H2047"""
            strLINE += ",""H2048"""
            strLINE += ",""H2049"""
            strLINE += ",""H2050"""
            strLINE += ",""H2051"""
            strLINE += ",""H2052"""
            strLINE += ",""H2053"""
            strLINE += ",""H2054"""
            strLINE += ",""H2055"""
            strLINE += ",""H2056"""
            strLINE += ",""H2057"""
            strLINE += ",""H2058"""
            strLINE += ",""H2059"""
            strLINE += ",""H2060"""
            strLINE += ",""H2061"""
            strLINE += ",""H2062"""
            strLINE += ",""H2063"""
            strLINE += ",""H2064"""
            strLINE += ",""H2065"""
            strLINE += ",""H2066"""
            strLINE += ",""H2067"""
            strLINE += ",""H2068"""
            strLINE += ",""H2069"""
            strLINE += ",""H2070"""
            ' H2071 is group 07 field 1, column H201107.
            strLINE += ",""H2071"""
            strLINE += ",""H2072"""
            strLINE += ",""H2073"""
            strLINE += ",""H2074"""
            strLINE += ",""H2075"""
            strLINE += ",""H2076"""
            strLINE += ",""H2077"""
            strLINE += ",""H2078"""
            strLINE += ",""H2079"""
            strLINE += ",""H2080"""
            strLINE += ",""H2081"""
            strLINE += ",""H2082"""
            strLINE += ",""H2083"""
            strLINE += ",""H2084"""
            strLINE += ",""H2085"""
            strLINE += ",""H2086"""
            strLINE += ",""H2087"""
            strLINE += ",""H2088"""
            strLINE += ",""H2089"""
            strLINE += ",""H2090"""
            strLINE += ",""H2091"""
            strLINE += ",""H2092"""
            strLINE += ",""H2093"""
            strLINE += ",""H2094"""
            strLINE += ",""H2095"""
            strLINE += ",""H2096"""
            strLINE += ",""H2097"""
            strLINE += ",""H2098"""
            ' H2099 is the 90th H2 table heading and maps to H201909.
            strLINE += ",""H2099"""

            ' These H2 lookup headings also skip H2147 and must stay in step with the H2 Refer2
            ' calls.
            strLINE += ",""H2141"""
            ' Like H1142, this heading is filled from the HENY09F32 column of the same name, here
            ' H2142.
            strLINE += ",""H2142"""
            strLINE += ",""H2143"""
            strLINE += ",""H2144"""
            strLINE += ",""H2145"""
            ' H2146 is followed directly by H2148, and the H2 Refer2 calls keep the same pair
            ' order.
            strLINE += ",""H2146"""
            strLINE += ",""H2148"""
            strLINE += ",""H2149"""

            ' The H3 and H4 headings skip field 6 in every group (H3016, H3026, ...). This matches
            ' the SELECT, which reads no H3016xx or H4016xx column, so each group here has nine
            ' columns instead of ten.
            strLINE += ",""H3010"""
            ' H3011 maps to H301101, the same way as in H1 and H2.
            strLINE += ",""H3011"""
            strLINE += ",""H3012"""
            strLINE += ",""H3013"""
            strLINE += ",""H3014"""
            strLINE += ",""H3015"""
            ' H3017 follows H3015 directly. Under the mapping it is group 01 field 7, column
            ' H301701, the five-decimal field.
            strLINE += ",""H3017"""
            strLINE += ",""H3018"""
            strLINE += ",""H3019"""
            strLINE += ",""H3020"""
            strLINE += ",""H3021"""
            strLINE += ",""H3022"""
            strLINE += ",""H3023"""
            strLINE += ",""H3024"""
            strLINE += ",""H3025"""
            strLINE += ",""H3027"""
            strLINE += ",""H3028"""
            strLINE += ",""H3029"""
            strLINE += ",""H3030"""
            strLINE += ",""H3031"""
            strLINE += ",""H3032"""
            strLINE += ",""H3033"""
            strLINE += ",""H3034"""
            strLINE += ",""H3035"""
            strLINE += ",""H3037"""
            strLINE += ",""H3038"""
            ' H3039 is group 03 field 9, column H301903. The next heading, H3040, starts group 04.
            strLINE += ",""H3039"""
            strLINE += ",""H3040"""
            strLINE += ",""H3041"""
            strLINE += ",""H3042"""
            strLINE += ",""H3043"""
            strLINE += ",""H3044"""
            strLINE += ",""H3045"""
            strLINE += ",""H3047"""
            strLINE += ",""H3048"""
            strLINE += ",""H3049"""
            ' H3050 is group 05 field 0, column H301005, a quoted text field.
            strLINE += ",""H3050"""
            strLINE += ",""H3051"""
            strLINE += ",""H3052"""
            strLINE += ",""H3053"""
            strLINE += ",""H3054"""
            strLINE += ",""H3055"""
            strLINE += ",""H3057"""
            strLINE += ",""H3058"""
            strLINE += ",""H3059"""
            strLINE += ",""H3060"""
            strLINE += ",""H3061"""
            strLINE += ",""H3062"""
            strLINE += ",""H3063"""
            strLINE += ",""H3064"""
            strLINE += ",""H3065"""
            strLINE += ",""H3067"""
            strLINE += ",""H3068"""
            strLINE += ",""H3069"""
            strLINE += ",""H3070"""
            strLINE += ",""H3071"""
            strLINE += ",""H3072"""
            strLINE += ",""H3073"""
            strLINE += ",""H3074"""
            strLINE += ",""H3075"""
            ' H3077 is group 07 field 7, column H301707, a five-decimal field.
            strLINE += ",""H3077"""
            strLINE += ",""H3078"""
            strLINE += ",""H3079"""
            strLINE += ",""H3080"""
            strLINE += ",""H3081"""
            strLINE += ",""H3082"""
            strLINE += ",""H3083"""
            strLINE += ",""H3084"""
            strLINE += ",""H3085"""
            strLINE += ",""H3087"""
            strLINE += ",""H3088"""
            strLINE += ",""H3089"""
            strLINE += ",""H3090"""
            strLINE += ",""H3091"""
            strLINE += ",""H3092"""
            strLINE += ",""H3093"""
            strLINE += ",""H3094"""
            strLINE += ",""H3095"""
            strLINE += ",""H3097"""
            strLINE += ",""H3098"""
            ' H3099 is the 81st H3 table heading and maps to H301909.
            strLINE += ",""H3099"""

            ' The H3 lookup headings have no H3146 or H3147, one fewer than the H1 and H2 lookup
            ' blocks.
            strLINE += ",""H3141"""
            ' The H3 lookups come from the same HENY09F32 key as the H1 and H2 lookups, because
            ' every lookup key is built from the HENYFINP1 values only.
            strLINE += ",""H3142"""
            strLINE += ",""H3143"""
            strLINE += ",""H3144"""
            strLINE += ",""H3145"""
            strLINE += ",""H3148"""
            strLINE += ",""H3149"""

            ' The H4 headings repeat the H3 layout with field 6 skipped. For example, H4023 is
            ' column H401302.
            strLINE += ",""H4010"""
            ' H4011 maps to H401101.
            strLINE += ",""H4011"""
            strLINE += ",""H4012"""
            strLINE += ",""H4013"""
            strLINE += ",""H4014"""
            strLINE += ",""H4015"""
            strLINE += ",""H4017"""
            strLINE += ",""H4018"""
            strLINE += ",""H4019"""
            strLINE += ",""H4020"""
            strLINE += ",""H4021"""
            strLINE += ",""H4022"""
            strLINE += ",""H4023"""
            strLINE += ",""H4024"""
            strLINE += ",""H4025"""
            strLINE += ",""H4027"""
            ' H4028 is group 02 field 8, column H401802, a raw field.
            strLINE += ",""H4028"""
            strLINE += ",""H4029"""
            strLINE += ",""H4030"""
            strLINE += ",""H4031"""
            strLINE += ",""H4032"""
            strLINE += ",""H4033"""
            strLINE += ",""H4034"""
            strLINE += ",""H4035"""
            ' H4037 is group 03 field 7, column H401703, a five-decimal field.
            strLINE += ",""H4037"""
            strLINE += ",""H4038"""
            strLINE += ",""H4039"""
            strLINE += ",""H4040"""
            strLINE += ",""H4041"""
            strLINE += ",""H4042"""
            strLINE += ",""H4043"""
            strLINE += ",""H4044"""
            strLINE += ",""H4045"""
            strLINE += ",""H4047"""
            strLINE += ",""H4048"""
            strLINE += ",""H4049"""
            strLINE += ",""H4050"""
            strLINE += ",""H4051"""
            strLINE += ",""H4052"""
            strLINE += ",""H4053"""
            strLINE += ",""H4054"""
            strLINE += ",""H4055"""
            strLINE += ",""H4057"""
            strLINE += ",""H4058"""
            strLINE += ",""H4059"""
            strLINE += ",""H4060"""
            strLINE += ",""H4061"""
            strLINE += ",""H4062"""
            strLINE += ",""H4063"""
            strLINE += ",""H4064"""
            strLINE += ",""H4065"""
            strLINE += ",""H4067"""
            strLINE += ",""H4068"""
            strLINE += ",""H4069"""
            strLINE += ",""H4070"""
            strLINE += ",""H4071"""
            strLINE += ",""H4072"""
            strLINE += ",""H4073"""
            strLINE += ",""H4074"""
            strLINE += ",""H4075"""
            strLINE += ",""H4077"""
            strLINE += ",""H4078"""
            ' H4079 is group 07 field 9, column H401907.
            strLINE += ",""H4079"""
            strLINE += ",""H4080"""
            strLINE += ",""H4081"""
            strLINE += ",""H4082"""
            strLINE += ",""H4083"""
            strLINE += ",""H4084"""
            strLINE += ",""H4085"""
            strLINE += ",""H4087"""
            strLINE += ",""H4088"""
            strLINE += ",""H4089"""
            strLINE += ",""H4090"""
            strLINE += ",""H4091"""
            strLINE += ",""H4092"""
            strLINE += ",""H4093"""
            strLINE += ",""H4094"""
            strLINE += ",""H4095"""
            strLINE += ",""H4097"""
            strLINE += ",""H4098"""
            ' H4099 is the 81st H4 table heading and maps to H401909.
            strLINE += ",""H4099"""

            ' These H4 lookup headings match the H3 set, with no H4146 or H4147.
            strLINE += ",""H4141"""
            ' This lookup heading is filled from HENY09F32 column H4142, using the same row key as
            ' the other lookups.
            strLINE += ",""H4142"""
            strLINE += ",""H4143"""
            strLINE += ",""H4144"""
            strLINE += ",""H4145"""
            strLINE += ",""H4148"""
            ' H4149 is the 376th and last heading. The header line ends here with no trailing
            ' comma.
            strLINE += ",""H4149"""
            ' The header goes out before the query runs, so the file always exists by the time
            ' rows are read. Its 376 columns must line up one-for-one with the fields appended per
            ' row below. Adding or removing a heading without the matching field shifts every
            ' later column. Unlike data lines, the header is written as built and not passed
            ' through CNM_CUT.
            sw.WriteLine(strLINE)

            ' The reader stays open for the whole loop, and every Refer and Refer2 call inside the
            ' loop runs while it is open.
            drData = DBJ.ExecuteSql2(strSQL, -1)

            ' With no rows the loop is skipped, only the header is written, and Finally then
            ' deletes the file.
            If drData.HasRows Then
                ' Each Read moves to the next joined row, and the body writes exactly one line for
                ' it. For each row the body makes up to three Refer calls for the insurer name and
                ' 31 Refer2 calls: one for H0151 plus 8, 8, 7 and 7 lookups.
                While drData.Read()
                    ' Emptying the buffer here keeps each line independent of the previous row's
                    ' text.
                    strLINE = ""
                    ' The year value is compared as text against this one literal. Only that value
                    ' is moved five months forward before GetWareki2 formats it as the era year.
                    ' Every other year value is formatted as read.
                    If (drData("tb1_NENDO") = "2019/01/01") Then
                        ' For the matching value, adding five months gives 2019/06/01, so
                        ' GetWareki2 receives 2019/06/01 instead of 2019/01/01 with the same
                        ' format string. Only this first field is affected, and the lookup keys
                        ' below still use the unshifted value.
                        strLINE += """" & GetWareki2(DateAdd("M", 5, drData("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' Every other NENDO value goes to GetWareki2 unchanged, with the same
                        ' format string as the shifted case.
                        strLINE += """" & GetWareki2(drData("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    ' Val reads leading digits, and the result is padded to at least three digits.
                    ' For example, 7 becomes 007, 1234 stays 1234, and text with no leading digits
                    ' becomes 000. This column is not quoted.
                    strLINE += "," & Val(drData("tb1_HCD")).ToString("000")
                    ' The insurer name is looked up in 保険者マスタ by this row's TCD and HCD. A null or
                    ' empty name leaves the field empty. Any other name is wrapped in double
                    ' quotes, but quote characters inside the name are not doubled.
                    strLINE += "," & If(Not IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))), If(Refer("保険者マスタ", "HNM", "TCD=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD")) & """", ""), "")

                    ' H0151 comes from HENY09F32 for the same year, TCD and HCD, and is written
                    ' with four decimals. For example, 12.3 becomes 12.3000. Decimal.Parse needs
                    ' the lookup to return numeric text; anything else throws and the whole export
                    ' fails.
                    strLINE += "," & Decimal.Parse(Refer2("HENY09F32", "H0151", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))).ToString("0.0000")
                    ' Field 0 of each group is text. It is quoted when present and non-empty and
                    ' left empty when null or "". This pattern repeats at the start of every
                    ' ten-field (or nine-field) group below.
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H101001")), If(drData("tb1_H101001") <> "", """" & drData("tb1_H101001") & """", ""), "")
                    ' The remaining fields of each group are appended as the reader returns them,
                    ' with no quoting or formatting.
                    strLINE += "," & drData("tb1_H101101")
                    ' Field 2 of group 01. Like the other raw fields, it is turned into text by
                    ' the & operator and is neither quoted nor formatted, so its exact text
                    ' depends on the type the reader returns for that column.
                    strLINE += "," & drData("tb1_H101201")
                    strLINE += "," & drData("tb1_H101301")
                    strLINE += "," & drData("tb1_H101401")
                    strLINE += "," & drData("tb1_H101501")
                    ' Field 6 of group 01 is the last raw field before the five-decimal field 7.
                    ' The H3 and H4 blocks have no line like this.
                    strLINE += "," & drData("tb1_H101601")
                    ' Field 7 of each group is parsed and written with five decimals, with
                    ' midpoints rounded away from zero. For example, 0.5 becomes 0.50000 and
                    ' 1.234565 becomes 1.23457. A null or non-numeric value throws, which aborts
                    ' the export.
                    strLINE += "," & Decimal.Parse(drData("tb1_H101701")).ToString("0.00000")
                    ' Fields 8 and 9 follow the decimal field as raw values and close the
                    ' ten-field group.
                    strLINE += "," & drData("tb1_H101801")
                    strLINE += "," & drData("tb1_H101901")
                    ' Group 02 field 0 uses the same rule as H101001: a value abc is written as
                    ' "abc" with quotes, while an empty or null value adds only the comma.
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H101002")), If(drData("tb1_H101002") <> "", """" & drData("tb1_H101002") & """", ""), "")
                    strLINE += "," & drData("tb1_H101102")
                    strLINE += "," & drData("tb1_H101202")
                    strLINE += "," & drData("tb1_H101302")
                    strLINE += "," & drData("tb1_H101402")
                    strLINE += "," & drData("tb1_H101502")
                    strLINE += "," & drData("tb1_H101602")
                    ' Field 7 of group 02. For example, a stored 3 is written as 3.00000 and 2.5
                    ' as 2.50000.
                    strLINE += "," & Decimal.Parse(drData("tb1_H101702")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H101802")
                    strLINE += "," & drData("tb1_H101902")
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H101003")), If(drData("tb1_H101003") <> "", """" & drData("tb1_H101003") & """", ""), "")
                    strLINE += "," & drData("tb1_H101103")
                    strLINE += "," & drData("tb1_H101203")
                    strLINE += "," & drData("tb1_H101303")
                    strLINE += "," & drData("tb1_H101403")
                    strLINE += "," & drData("tb1_H101503")
                    strLINE += "," & drData("tb1_H101603")
                    ' Field 7 of group 03. Every five-decimal field goes through Decimal.Parse, so
                    ' each of the 36 such fields in a line can end the export if its value is not
                    ' numeric.
                    strLINE += "," & Decimal.Parse(drData("tb1_H101703")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H101803")
                    strLINE += "," & drData("tb1_H101903")
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H101004")), If(drData("tb1_H101004") <> "", """" & drData("tb1_H101004") & """", ""), "")
                    strLINE += "," & drData("tb1_H101104")
                    strLINE += "," & drData("tb1_H101204")
                    strLINE += "," & drData("tb1_H101304")
                    strLINE += "," & drData("tb1_H101404")
                    strLINE += "," & drData("tb1_H101504")
                    strLINE += "," & drData("tb1_H101604")
                    ' Field 7 of group 04, formatted the same way as the other eight H1 decimal
                    ' fields.
                    strLINE += "," & Decimal.Parse(drData("tb1_H101704")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H101804")
                    strLINE += "," & drData("tb1_H101904")
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H101005")), If(drData("tb1_H101005") <> "", """" & drData("tb1_H101005") & """", ""), "")
                    strLINE += "," & drData("tb1_H101105")
                    strLINE += "," & drData("tb1_H101205")
                    strLINE += "," & drData("tb1_H101305")
                    strLINE += "," & drData("tb1_H101405")
                    strLINE += "," & drData("tb1_H101505")
                    strLINE += "," & drData("tb1_H101605")
                    strLINE += "," & Decimal.Parse(drData("tb1_H101705")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H101805")
                    strLINE += "," & drData("tb1_H101905")
                    ' Group 06 of H1 has all ten fields. The field 6 read a few lines below,
                    ' H101606, has a counterpart only in H2.
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H101006")), If(drData("tb1_H101006") <> "", """" & drData("tb1_H101006") & """", ""), "")
                    strLINE += "," & drData("tb1_H101106")
                    strLINE += "," & drData("tb1_H101206")
                    strLINE += "," & drData("tb1_H101306")
                    strLINE += "," & drData("tb1_H101406")
                    strLINE += "," & drData("tb1_H101506")
                    ' H101606 is written raw, in the seventh position of its group, just before
                    ' the decimal field.
                    strLINE += "," & drData("tb1_H101606")
                    strLINE += "," & Decimal.Parse(drData("tb1_H101706")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H101806")
                    strLINE += "," & drData("tb1_H101906")
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H101007")), If(drData("tb1_H101007") <> "", """" & drData("tb1_H101007") & """", ""), "")
                    strLINE += "," & drData("tb1_H101107")
                    strLINE += "," & drData("tb1_H101207")
                    strLINE += "," & drData("tb1_H101307")
                    strLINE += "," & drData("tb1_H101407")
                    strLINE += "," & drData("tb1_H101507")
                    strLINE += "," & drData("tb1_H101607")
                    strLINE += "," & Decimal.Parse(drData("tb1_H101707")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H101807")
                    strLINE += "," & drData("tb1_H101907")
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H101008")), If(drData("tb1_H101008") <> "", """" & drData("tb1_H101008") & """", ""), "")
                    strLINE += "," & drData("tb1_H101108")
                    strLINE += "," & drData("tb1_H101208")
                    strLINE += "," & drData("tb1_H101308")
                    strLINE += "," & drData("tb1_H101408")
                    strLINE += "," & drData("tb1_H101508")
                    strLINE += "," & drData("tb1_H101608")
                    strLINE += "," & Decimal.Parse(drData("tb1_H101708")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H101808")
                    strLINE += "," & drData("tb1_H101908")
                    ' Group 09 is the last H1 group. Its field 0 follows the same
                    ' quote-if-non-empty rule.
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H101009")), If(drData("tb1_H101009") <> "", """" & drData("tb1_H101009") & """", ""), "")
                    strLINE += "," & drData("tb1_H101109")
                    strLINE += "," & drData("tb1_H101209")
                    strLINE += "," & drData("tb1_H101309")
                    strLINE += "," & drData("tb1_H101409")
                    strLINE += "," & drData("tb1_H101509")
                    strLINE += "," & drData("tb1_H101609")
                    strLINE += "," & Decimal.Parse(drData("tb1_H101709")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H101809")
                    ' After this column the line holds 94 fields: the four leading ones plus the
                    ' 90 H1 columns.
                    strLINE += "," & drData("tb1_H101909")
                    ' Each lookup column is a separate HENY09F32 query keyed by this row's year,
                    ' TCD and HCD. Its result is appended unformatted. The order here must follow
                    ' the H1141-H1149 headings, which skip H1147.
                    strLINE += "," & Refer2("HENY09F32", "H1141", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    ' The key puts NENDO in single quotes and leaves TCD and HCD unquoted. For
                    ' NENDO 2019/01/01, TCD 13 and HCD 7, it reads NENDO='2019/01/01' AND TCD=13
                    ' AND HCD=7. HCD is used as read, not in its padded 007 form.
                    strLINE += "," & Refer2("HENY09F32", "H1142", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H1143", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H1144", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H1145", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    ' H1146 is the sixth H1 lookup. The next call moves straight to H1148, as the
                    ' headings do.
                    strLINE += "," & Refer2("HENY09F32", "H1146", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H1148", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    ' H1149 closes the H1 lookups, and the line now holds 102 fields.
                    strLINE += "," & Refer2("HENY09F32", "H1149", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))

                    ' The H2 block repeats the H1 layout from tb1 H201xxxx columns. Heading H2gg f
                    ' maps to column H201 f gg.
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H201001")), If(drData("tb1_H201001") <> "", """" & drData("tb1_H201001") & """", ""), "")
                    ' H2 field 1 of group 01 is read from HENYFINP1 under the tb1_ prefix, like
                    ' the whole H2 block.
                    strLINE += "," & drData("tb1_H201101")
                    strLINE += "," & drData("tb1_H201201")
                    strLINE += "," & drData("tb1_H201301")
                    strLINE += "," & drData("tb1_H201401")
                    strLINE += "," & drData("tb1_H201501")
                    strLINE += "," & drData("tb1_H201601")
                    strLINE += "," & Decimal.Parse(drData("tb1_H201701")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H201801")
                    strLINE += "," & drData("tb1_H201901")
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H201002")), If(drData("tb1_H201002") <> "", """" & drData("tb1_H201002") & """", ""), "")
                    strLINE += "," & drData("tb1_H201102")
                    strLINE += "," & drData("tb1_H201202")
                    strLINE += "," & drData("tb1_H201302")
                    strLINE += "," & drData("tb1_H201402")
                    strLINE += "," & drData("tb1_H201502")
                    strLINE += "," & drData("tb1_H201602")
                    strLINE += "," & Decimal.Parse(drData("tb1_H201702")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H201802")
                    strLINE += "," & drData("tb1_H201902")
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H201003")), If(drData("tb1_H201003") <> "", """" & drData("tb1_H201003") & """", ""), "")
                    strLINE += "," & drData("tb1_H201103")
                    strLINE += "," & drData("tb1_H201203")
                    strLINE += "," & drData("tb1_H201303")
                    strLINE += "," & drData("tb1_H201403")
                    strLINE += "," & drData("tb1_H201503")
                    strLINE += "," & drData("tb1_H201603")
                    strLINE += "," & Decimal.Parse(drData("tb1_H201703")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H201803")
                    strLINE += "," & drData("tb1_H201903")
                    ' Group 04 of H2 starts with its quoted text field 0, mirroring H101004 in the
                    ' H1 block.
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H201004")), If(drData("tb1_H201004") <> "", """" & drData("tb1_H201004") & """", ""), "")
                    strLINE += "," & drData("tb1_H201104")
                    strLINE += "," & drData("tb1_H201204")
                    strLINE += "," & drData("tb1_H201304")
                    strLINE += "," & drData("tb1_H201404")
                    strLINE += "," & drData("tb1_H201504")
                    strLINE += "," & drData("tb1_H201604")
                    strLINE += "," & Decimal.Parse(drData("tb1_H201704")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H201804")
                    strLINE += "," & drData("tb1_H201904")
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H201005")), If(drData("tb1_H201005") <> "", """" & drData("tb1_H201005") & """", ""), "")
                    strLINE += "," & drData("tb1_H201105")
                    strLINE += "," & drData("tb1_H201205")
                    strLINE += "," & drData("tb1_H201305")
                    strLINE += "," & drData("tb1_H201405")
                    strLINE += "," & drData("tb1_H201505")
                    strLINE += "," & drData("tb1_H201605")
                    strLINE += "," & Decimal.Parse(drData("tb1_H201705")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H201805")
                    strLINE += "," & drData("tb1_H201905")
                    ' Group 06 of H2 keeps field 6 (H201606 below), as H1 does.
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H201006")), If(drData("tb1_H201006") <> "", """" & drData("tb1_H201006") & """", ""), "")
                    strLINE += "," & drData("tb1_H201106")
                    strLINE += "," & drData("tb1_H201206")
                    strLINE += "," & drData("tb1_H201306")
                    strLINE += "," & drData("tb1_H201406")
                    strLINE += "," & drData("tb1_H201506")
                    strLINE += "," & drData("tb1_H201606")
                    strLINE += "," & Decimal.Parse(drData("tb1_H201706")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H201806")
                    strLINE += "," & drData("tb1_H201906")
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H201007")), If(drData("tb1_H201007") <> "", """" & drData("tb1_H201007") & """", ""), "")
                    strLINE += "," & drData("tb1_H201107")
                    strLINE += "," & drData("tb1_H201207")
                    strLINE += "," & drData("tb1_H201307")
                    strLINE += "," & drData("tb1_H201407")
                    strLINE += "," & drData("tb1_H201507")
                    strLINE += "," & drData("tb1_H201607")
                    strLINE += "," & Decimal.Parse(drData("tb1_H201707")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H201807")
                    strLINE += "," & drData("tb1_H201907")
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H201008")), If(drData("tb1_H201008") <> "", """" & drData("tb1_H201008") & """", ""), "")
                    strLINE += "," & drData("tb1_H201108")
                    strLINE += "," & drData("tb1_H201208")
                    strLINE += "," & drData("tb1_H201308")
                    strLINE += "," & drData("tb1_H201408")
                    strLINE += "," & drData("tb1_H201508")
                    strLINE += "," & drData("tb1_H201608")
                    ' Field 7 of group 08 in H2. For example, 12 becomes 12.00000.
                    strLINE += "," & Decimal.Parse(drData("tb1_H201708")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H201808")
                    strLINE += "," & drData("tb1_H201908")
                    strLINE += "," & If(Not IsDBNull(drData("tb1_H201009")), If(drData("tb1_H201009") <> "", """" & drData("tb1_H201009") & """", ""), "")
                    strLINE += "," & drData("tb1_H201109")
                    strLINE += "," & drData("tb1_H201209")
                    strLINE += "," & drData("tb1_H201309")
                    strLINE += "," & drData("tb1_H201409")
                    strLINE += "," & drData("tb1_H201509")
                    strLINE += "," & drData("tb1_H201609")
                    strLINE += "," & Decimal.Parse(drData("tb1_H201709")).ToString("0.00000")
                    strLINE += "," & drData("tb1_H201809")
                    ' H201909 is the last H2 table column, and the line now holds 192 fields.
                    strLINE += "," & drData("tb1_H201909")
                    ' These are the H2 lookups from HENY09F32, in the same order as the
                    ' H2141-H2149 headings, which skip H2148's neighbour H2147.
                    strLINE += "," & Refer2("HENY09F32", "H2141", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    ' All lookups for one row use the same HENY09F32 key and differ only in the
                    ' column requested.
                    strLINE += "," & Refer2("HENY09F32", "H2142", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H2143", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H2144", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H2145", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H2146", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H2148", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    ' H2149 closes the H2 lookups, and the line now holds 200 fields.
                    strLINE += "," & Refer2("HENY09F32", "H2149", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))

                    ' The H3 block comes from HENY09F32's partner table tb2 and has no field 6.
                    ' The five-decimal field is therefore the seventh in each group, and each
                    ' group has nine fields.
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H301001")), If(drData("tb2_H301001") <> "", """" & drData("tb2_H301001") & """", ""), "")
                    ' From here on, values come from the HENYFINP2 row paired with this line. The
                    ' HENY09F32 lookups further down still use the HENYFINP1 keys.
                    strLINE += "," & drData("tb2_H301101")
                    strLINE += "," & drData("tb2_H301201")
                    strLINE += "," & drData("tb2_H301301")
                    strLINE += "," & drData("tb2_H301401")
                    ' Field 5 is the last raw field before the decimal field in H3 and H4, because
                    ' no field 6 is read here.
                    strLINE += "," & drData("tb2_H301501")
                    ' This is field 7 of the group, formatted to five decimals the same way as in
                    ' the H1 block.
                    strLINE += "," & Decimal.Parse(drData("tb2_H301701")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H301801")
                    strLINE += "," & drData("tb2_H301901")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H301002")), If(drData("tb2_H301002") <> "", """" & drData("tb2_H301002") & """", ""), "")
                    strLINE += "," & drData("tb2_H301102")
                    strLINE += "," & drData("tb2_H301202")
                    strLINE += "," & drData("tb2_H301302")
                    strLINE += "," & drData("tb2_H301402")
                    strLINE += "," & drData("tb2_H301502")
                    strLINE += "," & Decimal.Parse(drData("tb2_H301702")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H301802")
                    strLINE += "," & drData("tb2_H301902")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H301003")), If(drData("tb2_H301003") <> "", """" & drData("tb2_H301003") & """", ""), "")
                    strLINE += "," & drData("tb2_H301103")
                    strLINE += "," & drData("tb2_H301203")
                    strLINE += "," & drData("tb2_H301303")
                    strLINE += "," & drData("tb2_H301403")
                    strLINE += "," & drData("tb2_H301503")
                    strLINE += "," & Decimal.Parse(drData("tb2_H301703")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H301803")
                    strLINE += "," & drData("tb2_H301903")
                    ' Group 04 of H3 starts with its quoted text field 0.
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H301004")), If(drData("tb2_H301004") <> "", """" & drData("tb2_H301004") & """", ""), "")
                    strLINE += "," & drData("tb2_H301104")
                    strLINE += "," & drData("tb2_H301204")
                    strLINE += "," & drData("tb2_H301304")
                    strLINE += "," & drData("tb2_H301404")
                    strLINE += "," & drData("tb2_H301504")
                    strLINE += "," & Decimal.Parse(drData("tb2_H301704")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H301804")
                    strLINE += "," & drData("tb2_H301904")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H301005")), If(drData("tb2_H301005") <> "", """" & drData("tb2_H301005") & """", ""), "")
                    strLINE += "," & drData("tb2_H301105")
                    strLINE += "," & drData("tb2_H301205")
                    strLINE += "," & drData("tb2_H301305")
                    strLINE += "," & drData("tb2_H301405")
                    strLINE += "," & drData("tb2_H301505")
                    strLINE += "," & Decimal.Parse(drData("tb2_H301705")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H301805")
                    strLINE += "," & drData("tb2_H301905")
                    ' Group 06 of H3 is present. Only the field digit 6 is absent, so this is
                    ' field 0 of group 06.
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H301006")), If(drData("tb2_H301006") <> "", """" & drData("tb2_H301006") & """", ""), "")
                    strLINE += "," & drData("tb2_H301106")
                    strLINE += "," & drData("tb2_H301206")
                    strLINE += "," & drData("tb2_H301306")
                    strLINE += "," & drData("tb2_H301406")
                    strLINE += "," & drData("tb2_H301506")
                    strLINE += "," & Decimal.Parse(drData("tb2_H301706")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H301806")
                    strLINE += "," & drData("tb2_H301906")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H301007")), If(drData("tb2_H301007") <> "", """" & drData("tb2_H301007") & """", ""), "")
                    strLINE += "," & drData("tb2_H301107")
                    strLINE += "," & drData("tb2_H301207")
                    strLINE += "," & drData("tb2_H301307")
                    strLINE += "," & drData("tb2_H301407")
                    strLINE += "," & drData("tb2_H301507")
                    strLINE += "," & Decimal.Parse(drData("tb2_H301707")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H301807")
                    strLINE += "," & drData("tb2_H301907")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H301008")), If(drData("tb2_H301008") <> "", """" & drData("tb2_H301008") & """", ""), "")
                    strLINE += "," & drData("tb2_H301108")
                    strLINE += "," & drData("tb2_H301208")
                    strLINE += "," & drData("tb2_H301308")
                    strLINE += "," & drData("tb2_H301408")
                    strLINE += "," & drData("tb2_H301508")
                    ' Field 7 of group 08 in H3, written with five decimals.
                    strLINE += "," & Decimal.Parse(drData("tb2_H301708")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H301808")
                    strLINE += "," & drData("tb2_H301908")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H301009")), If(drData("tb2_H301009") <> "", """" & drData("tb2_H301009") & """", ""), "")
                    strLINE += "," & drData("tb2_H301109")
                    strLINE += "," & drData("tb2_H301209")
                    strLINE += "," & drData("tb2_H301309")
                    strLINE += "," & drData("tb2_H301409")
                    strLINE += "," & drData("tb2_H301509")
                    strLINE += "," & Decimal.Parse(drData("tb2_H301709")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H301809")
                    ' H301909 is the last H3 table column, and the line now holds 281 fields.
                    strLINE += "," & drData("tb2_H301909")

                    ' These are the H3 lookups, with no H3146 or H3147, matching the heading block
                    ' exactly.
                    strLINE += "," & Refer2("HENY09F32", "H3141", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H3142", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H3143", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H3144", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H3145", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H3148", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    ' H3149 closes the H3 lookups, and the line now holds 288 fields.
                    strLINE += "," & Refer2("HENY09F32", "H3149", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))

                    ' The H4 block comes from tb2 H401xxxx columns and has the same nine-field
                    ' layout as H3.
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H401001")), If(drData("tb2_H401001") <> "", """" & drData("tb2_H401001") & """", ""), "")
                    ' H4 field 1 of group 01 is read from HENYFINP2 under the tb2_ prefix.
                    strLINE += "," & drData("tb2_H401101")
                    strLINE += "," & drData("tb2_H401201")
                    strLINE += "," & drData("tb2_H401301")
                    strLINE += "," & drData("tb2_H401401")
                    strLINE += "," & drData("tb2_H401501")
                    ' Field 7 of group 01 in H4. It uses the same Decimal.Parse and "0.00000"
                    ' format as the H1, H2 and H3 decimal fields.
                    strLINE += "," & Decimal.Parse(drData("tb2_H401701")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H401801")
                    strLINE += "," & drData("tb2_H401901")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H401002")), If(drData("tb2_H401002") <> "", """" & drData("tb2_H401002") & """", ""), "")
                    strLINE += "," & drData("tb2_H401102")
                    strLINE += "," & drData("tb2_H401202")
                    strLINE += "," & drData("tb2_H401302")
                    strLINE += "," & drData("tb2_H401402")
                    strLINE += "," & drData("tb2_H401502")
                    strLINE += "," & Decimal.Parse(drData("tb2_H401702")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H401802")
                    strLINE += "," & drData("tb2_H401902")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H401003")), If(drData("tb2_H401003") <> "", """" & drData("tb2_H401003") & """", ""), "")
                    strLINE += "," & drData("tb2_H401103")
                    strLINE += "," & drData("tb2_H401203")
                    strLINE += "," & drData("tb2_H401303")
                    strLINE += "," & drData("tb2_H401403")
                    strLINE += "," & drData("tb2_H401503")
                    strLINE += "," & Decimal.Parse(drData("tb2_H401703")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H401803")
                    strLINE += "," & drData("tb2_H401903")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H401004")), If(drData("tb2_H401004") <> "", """" & drData("tb2_H401004") & """", ""), "")
                    strLINE += "," & drData("tb2_H401104")
                    strLINE += "," & drData("tb2_H401204")
                    strLINE += "," & drData("tb2_H401304")
                    strLINE += "," & drData("tb2_H401404")
                    strLINE += "," & drData("tb2_H401504")
                    strLINE += "," & Decimal.Parse(drData("tb2_H401704")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H401804")
                    strLINE += "," & drData("tb2_H401904")
                    ' Group 05 of H4 starts with its quoted text field 0.
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H401005")), If(drData("tb2_H401005") <> "", """" & drData("tb2_H401005") & """", ""), "")
                    strLINE += "," & drData("tb2_H401105")
                    strLINE += "," & drData("tb2_H401205")
                    strLINE += "," & drData("tb2_H401305")
                    strLINE += "," & drData("tb2_H401405")
                    strLINE += "," & drData("tb2_H401505")
                    strLINE += "," & Decimal.Parse(drData("tb2_H401705")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H401805")
                    strLINE += "," & drData("tb2_H401905")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H401006")), If(drData("tb2_H401006") <> "", """" & drData("tb2_H401006") & """", ""), "")
                    strLINE += "," & drData("tb2_H401106")
                    strLINE += "," & drData("tb2_H401206")
                    strLINE += "," & drData("tb2_H401306")
                    strLINE += "," & drData("tb2_H401406")
                    strLINE += "," & drData("tb2_H401506")
                    strLINE += "," & Decimal.Parse(drData("tb2_H401706")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H401806")
                    strLINE += "," & drData("tb2_H401906")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H401007")), If(drData("tb2_H401007") <> "", """" & drData("tb2_H401007") & """", ""), "")
                    strLINE += "," & drData("tb2_H401107")
                    strLINE += "," & drData("tb2_H401207")
                    strLINE += "," & drData("tb2_H401307")
                    strLINE += "," & drData("tb2_H401407")
                    strLINE += "," & drData("tb2_H401507")
                    strLINE += "," & Decimal.Parse(drData("tb2_H401707")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H401807")
                    strLINE += "," & drData("tb2_H401907")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H401008")), If(drData("tb2_H401008") <> "", """" & drData("tb2_H401008") & """", ""), "")
                    strLINE += "," & drData("tb2_H401108")
                    strLINE += "," & drData("tb2_H401208")
                    strLINE += "," & drData("tb2_H401308")
                    strLINE += "," & drData("tb2_H401408")
                    strLINE += "," & drData("tb2_H401508")
                    ' Field 7 of group 08 in H4, written with five decimals.
                    strLINE += "," & Decimal.Parse(drData("tb2_H401708")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H401808")
                    strLINE += "," & drData("tb2_H401908")
                    strLINE += "," & If(Not IsDBNull(drData("tb2_H401009")), If(drData("tb2_H401009") <> "", """" & drData("tb2_H401009") & """", ""), "")
                    strLINE += "," & drData("tb2_H401109")
                    strLINE += "," & drData("tb2_H401209")
                    strLINE += "," & drData("tb2_H401309")
                    strLINE += "," & drData("tb2_H401409")
                    strLINE += "," & drData("tb2_H401509")
                    strLINE += "," & Decimal.Parse(drData("tb2_H401709")).ToString("0.00000")
                    strLINE += "," & drData("tb2_H401809")
                    ' H401909 is the last H4 table column, and the line now holds 369 fields.
                    strLINE += "," & drData("tb2_H401909")

                    ' These are the H4 lookups, with no H4146 or H4147. Together with the blocks
                    ' above, they complete the 376 fields per line.
                    strLINE += "," & Refer2("HENY09F32", "H4141", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    ' This lookup fills the H4142 heading from the HENY09F32 column of the same
                    ' name.
                    strLINE += "," & Refer2("HENY09F32", "H4142", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H4143", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H4144", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H4145", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    strLINE += "," & Refer2("HENY09F32", "H4148", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))
                    ' H4149 is the 376th field, matching the last heading.
                    strLINE += "," & Refer2("HENY09F32", "H4149", "NENDO='" & drData("tb1_NENDO") & "'" & " AND " & "TCD" & "=" & drData("tb1_TCD") & " AND " & "HCD" & "=" & drData("tb1_HCD"))

                    ' Only data lines pass through CNM_CUT before being written.
                    sw.WriteLine(CNM_CUT(strLINE))

                    ' Counts data lines only, not the header. The delete-or-add decision in
                    ' Finally depends on this count.
                    lngFILE_CNT = lngFILE_CNT + 1
                End While
            End If
            ' Closing here flushes the last lines before Finally checks the count and possibly
            ' deletes the file.
            sw.Close()
            ' This is cleared right after the normal close so that Finally does not close the
            ' writer again.
            swOpen = False

        Catch ex As Exception
            ' The error is rethrown with the function name as a prefix, and the original exception
            ' is kept as the inner exception. The caller therefore sees every failure as an
            ' exception, never as a False return.
            Throw New Exception("HY0803FCV1 " & ex.Message, ex)
        Finally
            ' On an exception the normal close was skipped. The writer is closed here so the file
            ' is flushed and released before the delete check runs.
            If swOpen = True Then
                ' This also runs when the normal Close on the success path threw, because swOpen
                ' was still True at that point, so the writer gets a second Close.
                sw.Close()
            End If

            ' A file that got no data lines is removed, so a run with no data leaves no file
            ' behind. Any nonzero count keeps the file and is added to HENCNT. This includes a run
            ' that failed after some lines were written, because Finally runs on both paths.
            If lngFILE_CNT = 0 And System.IO.File.Exists(pPATH) = True Then
                ' For example, a query with no rows writes only the header, leaves the count at 0
                ' and removes the file. A failure before the first data line also removes the
                ' partial file. If the file is already gone with a zero count, the Else branch
                ' runs and adds 0.
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT accumulates across calls, so this adds this file's data-line count to
                ' whatever earlier exports already stored.
                HENCNT = HENCNT + lngFILE_CNT
            End If

            ' The reader is disposed last, after the writer is closed and the count is applied.
            ' This covers both the normal and the failure path, since drData is set whenever
            ' ExecuteSql2 returned.
            If drData IsNot Nothing Then drData.Dispose()
        End Try

        ' This is reached only when neither the loop nor Finally threw.
        HY0803FCV1 = True
    End Function

End Class
