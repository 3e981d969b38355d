' Exports every joined row of HENYFINP1 and HENYFINP2 to a quoted, comma-separated text file at
' pPATH in code page 932, as one header line followed by one line per row. HY0901FCV1 builds a
' single fixed SELECT, writes the header, then walks the ODBC reader; for each row it adds a
' converted year, a three-digit HCD, a name fetched through Refer, and 33 more values fetched one
' at a time through Refer2 from HENY101F12, keyed on that row's NENDO, TCD and HCD. Header and
' data columns are paired only by position, 396 in each list, so the two lists must be changed
' together. When the method ends, the written row count is added to HENCNT, or the file is deleted
' if no row was written. Errors are rethrown with the method name added in front.
Option Strict Off
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Data.Odbc

Partial Public Class FPDCLASShcsvH30


    ''' <summary>
    ''' 保険者別専算調査
    ''' </summary>
    Public Function HY0901FCV1(ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Result flag. It is set to False before the export and to True only after the Try block
        ' ends without an exception escaping, so a failure reaches the caller as an exception and
        ' never as a False return.
        Dim rtn As Boolean
        ' Starts as Nothing so the Finally block can test it before disposing. The query may fail,
        ' or never run, before the reader is assigned.
        Dim dr As OdbcDataReader = Nothing
        ' Holds the whole query text. It is built by concatenation below and passed once to
        ' ExecuteSql2.
        Dim SQLテキスト As String = ""
        ' Reused buffer. It holds the header line first and is then cleared and rebuilt for each
        ' data row before being written.
        Dim strOUT As String = ""
        ' True from the moment the StreamWriter exists until the normal Close below. The Finally
        ' block closes the writer only while this is still True, which covers the exception path.
        Dim fileOpen As Boolean = False
        ' Counts the data lines actually written. In Finally it decides whether the output file is
        ' deleted (zero) or the count is added to HENCNT (non-zero).
        Dim WW_CNT As Integer = 0

        ' The query has no WHERE clause, so it reads every joined pair. Each column gets an alias
        ' with a tb1_ or tb2_ prefix, and the row loop reads columns by these alias names.
        ' Renaming an alias here means changing the matching dr("...") lookup as well.
        SQLテキスト = "SELECT "
        ' TCD is selected but never written as a column. It is used only inside the Refer and
        ' Refer2 conditions that pick the name and the HENY101F12 values for each row.
        SQLテキスト += " tb1.TCD As tb1_TCD"
        SQLテキスト += ",tb1.NENDO As tb1_NENDO"
        SQLテキスト += ",tb1.HCD As tb1_HCD"
        ' The tb1 H1 block is nine groups, suffixes 01 to 09, of eleven columns each, in the slot
        ' order H1010, H1011, H1012, H1013, H1161, H1014 through H1019. That is 99 columns, and
        ' both the header and the data loop follow the same order.
        SQLテキスト += ",tb1.H101001 As tb1_H101001"
        SQLテキスト += ",tb1.H101101 As tb1_H101101"
        SQLテキスト += ",tb1.H101201 As tb1_H101201"
        SQLテキスト += ",tb1.H101301 As tb1_H101301"
        ' H1161xx is the fifth slot of every tb1 H1 group, between H1013xx and H1014xx. The header
        ' lists H1161, H1171 and so on at the same position.
        SQLテキスト += ",tb1.H116101 As tb1_H116101"
        SQLテキスト += ",tb1.H101401 As tb1_H101401"
        SQLテキスト += ",tb1.H101501 As tb1_H101501"
        SQLテキスト += ",tb1.H101601 As tb1_H101601"
        SQLテキスト += ",tb1.H101701 As tb1_H101701"
        SQLテキスト += ",tb1.H101801 As tb1_H101801"
        SQLテキスト += ",tb1.H101901 As tb1_H101901"
        ' The second group starts here with suffix 02. Each later group repeats the same
        ' eleven-slot pattern with only the last two digits increased.
        SQLテキスト += ",tb1.H101002 As tb1_H101002"
        SQLテキスト += ",tb1.H101102 As tb1_H101102"
        SQLテキスト += ",tb1.H101202 As tb1_H101202"
        SQLテキスト += ",tb1.H101302 As tb1_H101302"
        SQLテキスト += ",tb1.H116102 As tb1_H116102"
        SQLテキスト += ",tb1.H101402 As tb1_H101402"
        SQLテキスト += ",tb1.H101502 As tb1_H101502"
        SQLテキスト += ",tb1.H101602 As tb1_H101602"
        SQLテキスト += ",tb1.H101702 As tb1_H101702"
        SQLテキスト += ",tb1.H101802 As tb1_H101802"
        SQLテキスト += ",tb1.H101902 As tb1_H101902"
        SQLテキスト += ",tb1.H101003 As tb1_H101003"
        SQLテキスト += ",tb1.H101103 As tb1_H101103"
        SQLテキスト += ",tb1.H101203 As tb1_H101203"
        SQLテキスト += ",tb1.H101303 As tb1_H101303"
        SQLテキスト += ",tb1.H116103 As tb1_H116103"
        SQLテキスト += ",tb1.H101403 As tb1_H101403"
        SQLテキスト += ",tb1.H101503 As tb1_H101503"
        SQLテキスト += ",tb1.H101603 As tb1_H101603"
        SQLテキスト += ",tb1.H101703 As tb1_H101703"
        SQLテキスト += ",tb1.H101803 As tb1_H101803"
        SQLテキスト += ",tb1.H101903 As tb1_H101903"
        SQLテキスト += ",tb1.H101004 As tb1_H101004"
        SQLテキスト += ",tb1.H101104 As tb1_H101104"
        SQLテキスト += ",tb1.H101204 As tb1_H101204"
        SQLテキスト += ",tb1.H101304 As tb1_H101304"
        SQLテキスト += ",tb1.H116104 As tb1_H116104"
        SQLテキスト += ",tb1.H101404 As tb1_H101404"
        SQLテキスト += ",tb1.H101504 As tb1_H101504"
        SQLテキスト += ",tb1.H101604 As tb1_H101604"
        SQLテキスト += ",tb1.H101704 As tb1_H101704"
        SQLテキスト += ",tb1.H101804 As tb1_H101804"
        SQLテキスト += ",tb1.H101904 As tb1_H101904"
        SQLテキスト += ",tb1.H101005 As tb1_H101005"
        SQLテキスト += ",tb1.H101105 As tb1_H101105"
        SQLテキスト += ",tb1.H101205 As tb1_H101205"
        SQLテキスト += ",tb1.H101305 As tb1_H101305"
        SQLテキスト += ",tb1.H116105 As tb1_H116105"
        SQLテキスト += ",tb1.H101405 As tb1_H101405"
        SQLテキスト += ",tb1.H101505 As tb1_H101505"
        SQLテキスト += ",tb1.H101605 As tb1_H101605"
        SQLテキスト += ",tb1.H101705 As tb1_H101705"
        SQLテキスト += ",tb1.H101805 As tb1_H101805"
        SQLテキスト += ",tb1.H101905 As tb1_H101905"
        SQLテキスト += ",tb1.H101006 As tb1_H101006"
        SQLテキスト += ",tb1.H101106 As tb1_H101106"
        SQLテキスト += ",tb1.H101206 As tb1_H101206"
        SQLテキスト += ",tb1.H101306 As tb1_H101306"
        SQLテキスト += ",tb1.H116106 As tb1_H116106"
        SQLテキスト += ",tb1.H101406 As tb1_H101406"
        SQLテキスト += ",tb1.H101506 As tb1_H101506"
        SQLテキスト += ",tb1.H101606 As tb1_H101606"
        SQLテキスト += ",tb1.H101706 As tb1_H101706"
        SQLテキスト += ",tb1.H101806 As tb1_H101806"
        SQLテキスト += ",tb1.H101906 As tb1_H101906"
        SQLテキスト += ",tb1.H101007 As tb1_H101007"
        SQLテキスト += ",tb1.H101107 As tb1_H101107"
        SQLテキスト += ",tb1.H101207 As tb1_H101207"
        SQLテキスト += ",tb1.H101307 As tb1_H101307"
        SQLテキスト += ",tb1.H116107 As tb1_H116107"
        SQLテキスト += ",tb1.H101407 As tb1_H101407"
        SQLテキスト += ",tb1.H101507 As tb1_H101507"
        SQLテキスト += ",tb1.H101607 As tb1_H101607"
        SQLテキスト += ",tb1.H101707 As tb1_H101707"
        SQLテキスト += ",tb1.H101807 As tb1_H101807"
        SQLテキスト += ",tb1.H101907 As tb1_H101907"
        SQLテキスト += ",tb1.H101008 As tb1_H101008"
        SQLテキスト += ",tb1.H101108 As tb1_H101108"
        SQLテキスト += ",tb1.H101208 As tb1_H101208"
        SQLテキスト += ",tb1.H101308 As tb1_H101308"
        SQLテキスト += ",tb1.H116108 As tb1_H116108"
        SQLテキスト += ",tb1.H101408 As tb1_H101408"
        SQLテキスト += ",tb1.H101508 As tb1_H101508"
        SQLテキスト += ",tb1.H101608 As tb1_H101608"
        SQLテキスト += ",tb1.H101708 As tb1_H101708"
        SQLテキスト += ",tb1.H101808 As tb1_H101808"
        SQLテキスト += ",tb1.H101908 As tb1_H101908"
        SQLテキスト += ",tb1.H101009 As tb1_H101009"
        SQLテキスト += ",tb1.H101109 As tb1_H101109"
        SQLテキスト += ",tb1.H101209 As tb1_H101209"
        SQLテキスト += ",tb1.H101309 As tb1_H101309"
        SQLテキスト += ",tb1.H116109 As tb1_H116109"
        SQLテキスト += ",tb1.H101409 As tb1_H101409"
        SQLテキスト += ",tb1.H101509 As tb1_H101509"
        SQLテキスト += ",tb1.H101609 As tb1_H101609"
        SQLテキスト += ",tb1.H101709 As tb1_H101709"
        SQLテキスト += ",tb1.H101809 As tb1_H101809"
        ' This is the last H1 column, group 09 slot 9. The next line starts the parallel H2 block,
        ' which has exactly the same eleven-by-nine layout.
        SQLテキスト += ",tb1.H101909 As tb1_H101909"
        ' The H2 block of tb1 mirrors H1: 99 columns, with H216xxx in the fifth slot of each
        ' group. The data loop reads it after the nine H1 lookups from HENY101F12.
        SQLテキスト += ",tb1.H201001 As tb1_H201001"
        SQLテキスト += ",tb1.H201101 As tb1_H201101"
        SQLテキスト += ",tb1.H201201 As tb1_H201201"
        SQLテキスト += ",tb1.H201301 As tb1_H201301"
        SQLテキスト += ",tb1.H216101 As tb1_H216101"
        SQLテキスト += ",tb1.H201401 As tb1_H201401"
        SQLテキスト += ",tb1.H201501 As tb1_H201501"
        SQLテキスト += ",tb1.H201601 As tb1_H201601"
        SQLテキスト += ",tb1.H201701 As tb1_H201701"
        SQLテキスト += ",tb1.H201801 As tb1_H201801"
        SQLテキスト += ",tb1.H201901 As tb1_H201901"
        SQLテキスト += ",tb1.H201002 As tb1_H201002"
        SQLテキスト += ",tb1.H201102 As tb1_H201102"
        SQLテキスト += ",tb1.H201202 As tb1_H201202"
        SQLテキスト += ",tb1.H201302 As tb1_H201302"
        SQLテキスト += ",tb1.H216102 As tb1_H216102"
        SQLテキスト += ",tb1.H201402 As tb1_H201402"
        SQLテキスト += ",tb1.H201502 As tb1_H201502"
        SQLテキスト += ",tb1.H201602 As tb1_H201602"
        SQLテキスト += ",tb1.H201702 As tb1_H201702"
        SQLテキスト += ",tb1.H201802 As tb1_H201802"
        SQLテキスト += ",tb1.H201902 As tb1_H201902"
        SQLテキスト += ",tb1.H201003 As tb1_H201003"
        SQLテキスト += ",tb1.H201103 As tb1_H201103"
        SQLテキスト += ",tb1.H201203 As tb1_H201203"
        SQLテキスト += ",tb1.H201303 As tb1_H201303"
        SQLテキスト += ",tb1.H216103 As tb1_H216103"
        SQLテキスト += ",tb1.H201403 As tb1_H201403"
        SQLテキスト += ",tb1.H201503 As tb1_H201503"
        SQLテキスト += ",tb1.H201603 As tb1_H201603"
        SQLテキスト += ",tb1.H201703 As tb1_H201703"
        SQLテキスト += ",tb1.H201803 As tb1_H201803"
        SQLテキスト += ",tb1.H201903 As tb1_H201903"
        SQLテキスト += ",tb1.H201004 As tb1_H201004"
        SQLテキスト += ",tb1.H201104 As tb1_H201104"
        SQLテキスト += ",tb1.H201204 As tb1_H201204"
        SQLテキスト += ",tb1.H201304 As tb1_H201304"
        SQLテキスト += ",tb1.H216104 As tb1_H216104"
        SQLテキスト += ",tb1.H201404 As tb1_H201404"
        SQLテキスト += ",tb1.H201504 As tb1_H201504"
        SQLテキスト += ",tb1.H201604 As tb1_H201604"
        SQLテキスト += ",tb1.H201704 As tb1_H201704"
        SQLテキスト += ",tb1.H201804 As tb1_H201804"
        SQLテキスト += ",tb1.H201904 As tb1_H201904"
        SQLテキスト += ",tb1.H201005 As tb1_H201005"
        SQLテキスト += ",tb1.H201105 As tb1_H201105"
        SQLテキスト += ",tb1.H201205 As tb1_H201205"
        SQLテキスト += ",tb1.H201305 As tb1_H201305"
        SQLテキスト += ",tb1.H216105 As tb1_H216105"
        SQLテキスト += ",tb1.H201405 As tb1_H201405"
        SQLテキスト += ",tb1.H201505 As tb1_H201505"
        SQLテキスト += ",tb1.H201605 As tb1_H201605"
        SQLテキスト += ",tb1.H201705 As tb1_H201705"
        SQLテキスト += ",tb1.H201805 As tb1_H201805"
        SQLテキスト += ",tb1.H201905 As tb1_H201905"
        SQLテキスト += ",tb1.H201006 As tb1_H201006"
        SQLテキスト += ",tb1.H201106 As tb1_H201106"
        SQLテキスト += ",tb1.H201206 As tb1_H201206"
        SQLテキスト += ",tb1.H201306 As tb1_H201306"
        SQLテキスト += ",tb1.H216106 As tb1_H216106"
        SQLテキスト += ",tb1.H201406 As tb1_H201406"
        SQLテキスト += ",tb1.H201506 As tb1_H201506"
        SQLテキスト += ",tb1.H201606 As tb1_H201606"
        SQLテキスト += ",tb1.H201706 As tb1_H201706"
        SQLテキスト += ",tb1.H201806 As tb1_H201806"
        SQLテキスト += ",tb1.H201906 As tb1_H201906"
        SQLテキスト += ",tb1.H201007 As tb1_H201007"
        SQLテキスト += ",tb1.H201107 As tb1_H201107"
        SQLテキスト += ",tb1.H201207 As tb1_H201207"
        SQLテキスト += ",tb1.H201307 As tb1_H201307"
        SQLテキスト += ",tb1.H216107 As tb1_H216107"
        SQLテキスト += ",tb1.H201407 As tb1_H201407"
        SQLテキスト += ",tb1.H201507 As tb1_H201507"
        SQLテキスト += ",tb1.H201607 As tb1_H201607"
        SQLテキスト += ",tb1.H201707 As tb1_H201707"
        SQLテキスト += ",tb1.H201807 As tb1_H201807"
        SQLテキスト += ",tb1.H201907 As tb1_H201907"
        SQLテキスト += ",tb1.H201008 As tb1_H201008"
        SQLテキスト += ",tb1.H201108 As tb1_H201108"
        SQLテキスト += ",tb1.H201208 As tb1_H201208"
        SQLテキスト += ",tb1.H201308 As tb1_H201308"
        SQLテキスト += ",tb1.H216108 As tb1_H216108"
        SQLテキスト += ",tb1.H201408 As tb1_H201408"
        SQLテキスト += ",tb1.H201508 As tb1_H201508"
        SQLテキスト += ",tb1.H201608 As tb1_H201608"
        SQLテキスト += ",tb1.H201708 As tb1_H201708"
        SQLテキスト += ",tb1.H201808 As tb1_H201808"
        SQLテキスト += ",tb1.H201908 As tb1_H201908"
        SQLテキスト += ",tb1.H201009 As tb1_H201009"
        SQLテキスト += ",tb1.H201109 As tb1_H201109"
        SQLテキスト += ",tb1.H201209 As tb1_H201209"
        SQLテキスト += ",tb1.H201309 As tb1_H201309"
        SQLテキスト += ",tb1.H216109 As tb1_H216109"
        SQLテキスト += ",tb1.H201409 As tb1_H201409"
        SQLテキスト += ",tb1.H201509 As tb1_H201509"
        SQLテキスト += ",tb1.H201609 As tb1_H201609"
        SQLテキスト += ",tb1.H201709 As tb1_H201709"
        SQLテキスト += ",tb1.H201809 As tb1_H201809"
        SQLテキスト += ",tb1.H201909 As tb1_H201909"
        ' The tb2 H3 block uses nine-column groups. There is no slot 6 (no H3016xx), and no
        ' equivalent of the tb1 fifth-slot column, which gives 81 columns over the nine groups.
        SQLテキスト += ",tb2.H301001 As tb2_H301001"
        SQLテキスト += ",tb2.H301101 As tb2_H301101"
        SQLテキスト += ",tb2.H301201 As tb2_H301201"
        SQLテキスト += ",tb2.H301301 As tb2_H301301"
        SQLテキスト += ",tb2.H301401 As tb2_H301401"
        SQLテキスト += ",tb2.H301501 As tb2_H301501"
        SQLテキスト += ",tb2.H301701 As tb2_H301701"
        SQLテキスト += ",tb2.H301801 As tb2_H301801"
        SQLテキスト += ",tb2.H301901 As tb2_H301901"
        SQLテキスト += ",tb2.H301002 As tb2_H301002"
        SQLテキスト += ",tb2.H301102 As tb2_H301102"
        SQLテキスト += ",tb2.H301202 As tb2_H301202"
        SQLテキスト += ",tb2.H301302 As tb2_H301302"
        SQLテキスト += ",tb2.H301402 As tb2_H301402"
        SQLテキスト += ",tb2.H301502 As tb2_H301502"
        SQLテキスト += ",tb2.H301702 As tb2_H301702"
        SQLテキスト += ",tb2.H301802 As tb2_H301802"
        SQLテキスト += ",tb2.H301902 As tb2_H301902"
        SQLテキスト += ",tb2.H301003 As tb2_H301003"
        SQLテキスト += ",tb2.H301103 As tb2_H301103"
        SQLテキスト += ",tb2.H301203 As tb2_H301203"
        SQLテキスト += ",tb2.H301303 As tb2_H301303"
        SQLテキスト += ",tb2.H301403 As tb2_H301403"
        SQLテキスト += ",tb2.H301503 As tb2_H301503"
        SQLテキスト += ",tb2.H301703 As tb2_H301703"
        SQLテキスト += ",tb2.H301803 As tb2_H301803"
        SQLテキスト += ",tb2.H301903 As tb2_H301903"
        SQLテキスト += ",tb2.H301004 As tb2_H301004"
        SQLテキスト += ",tb2.H301104 As tb2_H301104"
        SQLテキスト += ",tb2.H301204 As tb2_H301204"
        SQLテキスト += ",tb2.H301304 As tb2_H301304"
        SQLテキスト += ",tb2.H301404 As tb2_H301404"
        SQLテキスト += ",tb2.H301504 As tb2_H301504"
        SQLテキスト += ",tb2.H301704 As tb2_H301704"
        SQLテキスト += ",tb2.H301804 As tb2_H301804"
        SQLテキスト += ",tb2.H301904 As tb2_H301904"
        SQLテキスト += ",tb2.H301005 As tb2_H301005"
        SQLテキスト += ",tb2.H301105 As tb2_H301105"
        SQLテキスト += ",tb2.H301205 As tb2_H301205"
        SQLテキスト += ",tb2.H301305 As tb2_H301305"
        SQLテキスト += ",tb2.H301405 As tb2_H301405"
        SQLテキスト += ",tb2.H301505 As tb2_H301505"
        SQLテキスト += ",tb2.H301705 As tb2_H301705"
        SQLテキスト += ",tb2.H301805 As tb2_H301805"
        SQLテキスト += ",tb2.H301905 As tb2_H301905"
        SQLテキスト += ",tb2.H301006 As tb2_H301006"
        SQLテキスト += ",tb2.H301106 As tb2_H301106"
        SQLテキスト += ",tb2.H301206 As tb2_H301206"
        SQLテキスト += ",tb2.H301306 As tb2_H301306"
        SQLテキスト += ",tb2.H301406 As tb2_H301406"
        SQLテキスト += ",tb2.H301506 As tb2_H301506"
        SQLテキスト += ",tb2.H301706 As tb2_H301706"
        SQLテキスト += ",tb2.H301806 As tb2_H301806"
        SQLテキスト += ",tb2.H301906 As tb2_H301906"
        SQLテキスト += ",tb2.H301007 As tb2_H301007"
        SQLテキスト += ",tb2.H301107 As tb2_H301107"
        SQLテキスト += ",tb2.H301207 As tb2_H301207"
        SQLテキスト += ",tb2.H301307 As tb2_H301307"
        SQLテキスト += ",tb2.H301407 As tb2_H301407"
        SQLテキスト += ",tb2.H301507 As tb2_H301507"
        SQLテキスト += ",tb2.H301707 As tb2_H301707"
        SQLテキスト += ",tb2.H301807 As tb2_H301807"
        SQLテキスト += ",tb2.H301907 As tb2_H301907"
        SQLテキスト += ",tb2.H301008 As tb2_H301008"
        SQLテキスト += ",tb2.H301108 As tb2_H301108"
        SQLテキスト += ",tb2.H301208 As tb2_H301208"
        SQLテキスト += ",tb2.H301308 As tb2_H301308"
        SQLテキスト += ",tb2.H301408 As tb2_H301408"
        SQLテキスト += ",tb2.H301508 As tb2_H301508"
        SQLテキスト += ",tb2.H301708 As tb2_H301708"
        SQLテキスト += ",tb2.H301808 As tb2_H301808"
        SQLテキスト += ",tb2.H301908 As tb2_H301908"
        SQLテキスト += ",tb2.H301009 As tb2_H301009"
        SQLテキスト += ",tb2.H301109 As tb2_H301109"
        SQLテキスト += ",tb2.H301209 As tb2_H301209"
        SQLテキスト += ",tb2.H301309 As tb2_H301309"
        SQLテキスト += ",tb2.H301409 As tb2_H301409"
        SQLテキスト += ",tb2.H301509 As tb2_H301509"
        SQLテキスト += ",tb2.H301709 As tb2_H301709"
        SQLテキスト += ",tb2.H301809 As tb2_H301809"
        SQLテキスト += ",tb2.H301909 As tb2_H301909"
        ' The H4 block of tb2 has the same nine-by-nine layout as H3, with the H401 prefix.
        SQLテキスト += ",tb2.H401001 As tb2_H401001"
        SQLテキスト += ",tb2.H401101 As tb2_H401101"
        SQLテキスト += ",tb2.H401201 As tb2_H401201"
        SQLテキスト += ",tb2.H401301 As tb2_H401301"
        SQLテキスト += ",tb2.H401401 As tb2_H401401"
        SQLテキスト += ",tb2.H401501 As tb2_H401501"
        SQLテキスト += ",tb2.H401701 As tb2_H401701"
        SQLテキスト += ",tb2.H401801 As tb2_H401801"
        SQLテキスト += ",tb2.H401901 As tb2_H401901"
        SQLテキスト += ",tb2.H401002 As tb2_H401002"
        SQLテキスト += ",tb2.H401102 As tb2_H401102"
        SQLテキスト += ",tb2.H401202 As tb2_H401202"
        SQLテキスト += ",tb2.H401302 As tb2_H401302"
        SQLテキスト += ",tb2.H401402 As tb2_H401402"
        SQLテキスト += ",tb2.H401502 As tb2_H401502"
        SQLテキスト += ",tb2.H401702 As tb2_H401702"
        SQLテキスト += ",tb2.H401802 As tb2_H401802"
        SQLテキスト += ",tb2.H401902 As tb2_H401902"
        SQLテキスト += ",tb2.H401003 As tb2_H401003"
        SQLテキスト += ",tb2.H401103 As tb2_H401103"
        SQLテキスト += ",tb2.H401203 As tb2_H401203"
        SQLテキスト += ",tb2.H401303 As tb2_H401303"
        SQLテキスト += ",tb2.H401403 As tb2_H401403"
        SQLテキスト += ",tb2.H401503 As tb2_H401503"
        SQLテキスト += ",tb2.H401703 As tb2_H401703"
        SQLテキスト += ",tb2.H401803 As tb2_H401803"
        SQLテキスト += ",tb2.H401903 As tb2_H401903"
        SQLテキスト += ",tb2.H401004 As tb2_H401004"
        SQLテキスト += ",tb2.H401104 As tb2_H401104"
        SQLテキスト += ",tb2.H401204 As tb2_H401204"
        SQLテキスト += ",tb2.H401304 As tb2_H401304"
        SQLテキスト += ",tb2.H401404 As tb2_H401404"
        SQLテキスト += ",tb2.H401504 As tb2_H401504"
        SQLテキスト += ",tb2.H401704 As tb2_H401704"
        SQLテキスト += ",tb2.H401804 As tb2_H401804"
        SQLテキスト += ",tb2.H401904 As tb2_H401904"
        SQLテキスト += ",tb2.H401005 As tb2_H401005"
        SQLテキスト += ",tb2.H401105 As tb2_H401105"
        SQLテキスト += ",tb2.H401205 As tb2_H401205"
        SQLテキスト += ",tb2.H401305 As tb2_H401305"
        SQLテキスト += ",tb2.H401405 As tb2_H401405"
        SQLテキスト += ",tb2.H401505 As tb2_H401505"
        SQLテキスト += ",tb2.H401705 As tb2_H401705"
        SQLテキスト += ",tb2.H401805 As tb2_H401805"
        SQLテキスト += ",tb2.H401905 As tb2_H401905"
        SQLテキスト += ",tb2.H401006 As tb2_H401006"
        SQLテキスト += ",tb2.H401106 As tb2_H401106"
        SQLテキスト += ",tb2.H401206 As tb2_H401206"
        SQLテキスト += ",tb2.H401306 As tb2_H401306"
        SQLテキスト += ",tb2.H401406 As tb2_H401406"
        SQLテキスト += ",tb2.H401506 As tb2_H401506"
        SQLテキスト += ",tb2.H401706 As tb2_H401706"
        SQLテキスト += ",tb2.H401806 As tb2_H401806"
        SQLテキスト += ",tb2.H401906 As tb2_H401906"
        SQLテキスト += ",tb2.H401007 As tb2_H401007"
        SQLテキスト += ",tb2.H401107 As tb2_H401107"
        SQLテキスト += ",tb2.H401207 As tb2_H401207"
        SQLテキスト += ",tb2.H401307 As tb2_H401307"
        SQLテキスト += ",tb2.H401407 As tb2_H401407"
        SQLテキスト += ",tb2.H401507 As tb2_H401507"
        SQLテキスト += ",tb2.H401707 As tb2_H401707"
        SQLテキスト += ",tb2.H401807 As tb2_H401807"
        SQLテキスト += ",tb2.H401907 As tb2_H401907"
        SQLテキスト += ",tb2.H401008 As tb2_H401008"
        SQLテキスト += ",tb2.H401108 As tb2_H401108"
        SQLテキスト += ",tb2.H401208 As tb2_H401208"
        SQLテキスト += ",tb2.H401308 As tb2_H401308"
        SQLテキスト += ",tb2.H401408 As tb2_H401408"
        SQLテキスト += ",tb2.H401508 As tb2_H401508"
        SQLテキスト += ",tb2.H401708 As tb2_H401708"
        SQLテキスト += ",tb2.H401808 As tb2_H401808"
        SQLテキスト += ",tb2.H401908 As tb2_H401908"
        SQLテキスト += ",tb2.H401009 As tb2_H401009"
        SQLテキスト += ",tb2.H401109 As tb2_H401109"
        SQLテキスト += ",tb2.H401209 As tb2_H401209"
        SQLテキスト += ",tb2.H401309 As tb2_H401309"
        SQLテキスト += ",tb2.H401409 As tb2_H401409"
        SQLテキスト += ",tb2.H401509 As tb2_H401509"
        SQLテキスト += ",tb2.H401709 As tb2_H401709"
        SQLテキスト += ",tb2.H401809 As tb2_H401809"
        SQLテキスト += ",tb2.H401909 As tb2_H401909"
        ' Only HENYFINP1 and HENYFINP2 are read here. The name, H0151 and the H?141–H?149 values
        ' come from separate per-row lookups in the loop.
        SQLテキスト += " from HENYFINP1 As tb1 "
        ' The join key is HCD alone. A tb1 row is paired with every tb2 row that has the same HCD,
        ' whatever its NENDO or TCD, and a tb1 row with no matching HCD in tb2 produces no output
        ' line.
        SQLテキスト += " inner join HENYFINP2 As tb2 On tb1.HCD =  tb2.HCD"
        ' Output lines come out sorted by year and then by HCD. Lines with the same NENDO and HCD
        ' stay in whatever order the database returns them.
        SQLテキスト += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' Set to False before any work, so the value only changes to True when the Try block
        ' finishes.
        rtn = False

        ' Code page 932 is the Windows Japanese Shift-JIS encoding. Both the Japanese header text
        ' and the data are written in it, not in the StreamWriter default of UTF-8.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' The False argument overwrites any existing file at pPATH. The writer is created before
        ' the Try. If opening fails, the exception reaches the caller without the method-name
        ' prefix, and the Finally cleanup does not run.
        Dim sw As New StreamWriter(pPATH, False, enc)
        ' Marks the writer as needing a Close. This must come right after construction so the
        ' Finally block closes the file if anything inside the Try fails.
        fileOpen = True
        Try

            ' The header line has four leading columns (year, insurer number, insurer name,
            ' H0151), then the H1, H2, H3 and H4 headings. Every heading is wrapped in double
            ' quotes.
            strOUT = ""
            ' Each "" inside a Visual Basic string literal is one double-quote character, so this
            ' line appends "年度" in quotes to the header.
            strOUT += """年度"""
            strOUT += ",""保険者番号"""
            strOUT += ",""保険者名"""
            ' The H0151 heading has no column in the SQL. It matches the value fetched from
            ' HENY101F12 and formatted to four decimals in the row loop.
            strOUT += ",""H0151"""
            ' Headings shorten the SQL names by group and slot. H1010 is group 01 slot 0
            ' (H101001), H1020 is group 02 slot 0 (H101002), and H1021 is group 02 slot 1
            ' (H101102).
            strOUT += ",""H1010"""
            strOUT += ",""H1011"""
            strOUT += ",""H1012"""
            strOUT += ",""H1013"""
            ' H1161 takes the fifth slot of group 01, matching tb1_H116101. Later groups use
            ' H1171, H1181 up to H1241 in the same position.
            strOUT += ",""H1161"""
            strOUT += ",""H1014"""
            strOUT += ",""H1015"""
            strOUT += ",""H1016"""
            strOUT += ",""H1017"""
            strOUT += ",""H1018"""
            strOUT += ",""H1019"""
            strOUT += ",""H1020"""
            strOUT += ",""H1021"""
            strOUT += ",""H1022"""
            strOUT += ",""H1023"""
            ' For example, H1171 is the fifth-slot heading of group 02 and lines up with
            ' tb1_H116102 in the data loop.
            strOUT += ",""H1171"""
            strOUT += ",""H1024"""
            strOUT += ",""H1025"""
            strOUT += ",""H1026"""
            strOUT += ",""H1027"""
            strOUT += ",""H1028"""
            strOUT += ",""H1029"""
            strOUT += ",""H1030"""
            strOUT += ",""H1031"""
            strOUT += ",""H1032"""
            strOUT += ",""H1033"""
            strOUT += ",""H1181"""
            strOUT += ",""H1034"""
            strOUT += ",""H1035"""
            strOUT += ",""H1036"""
            strOUT += ",""H1037"""
            strOUT += ",""H1038"""
            strOUT += ",""H1039"""
            strOUT += ",""H1040"""
            strOUT += ",""H1041"""
            strOUT += ",""H1042"""
            strOUT += ",""H1043"""
            strOUT += ",""H1191"""
            strOUT += ",""H1044"""
            strOUT += ",""H1045"""
            strOUT += ",""H1046"""
            strOUT += ",""H1047"""
            strOUT += ",""H1048"""
            strOUT += ",""H1049"""
            strOUT += ",""H1050"""
            strOUT += ",""H1051"""
            strOUT += ",""H1052"""
            strOUT += ",""H1053"""
            strOUT += ",""H1201"""
            strOUT += ",""H1054"""
            strOUT += ",""H1055"""
            strOUT += ",""H1056"""
            strOUT += ",""H1057"""
            strOUT += ",""H1058"""
            strOUT += ",""H1059"""
            strOUT += ",""H1060"""
            strOUT += ",""H1061"""
            strOUT += ",""H1062"""
            strOUT += ",""H1063"""
            strOUT += ",""H1211"""
            strOUT += ",""H1064"""
            strOUT += ",""H1065"""
            strOUT += ",""H1066"""
            strOUT += ",""H1067"""
            strOUT += ",""H1068"""
            strOUT += ",""H1069"""
            strOUT += ",""H1070"""
            strOUT += ",""H1071"""
            strOUT += ",""H1072"""
            strOUT += ",""H1073"""
            strOUT += ",""H1221"""
            strOUT += ",""H1074"""
            strOUT += ",""H1075"""
            strOUT += ",""H1076"""
            strOUT += ",""H1077"""
            strOUT += ",""H1078"""
            strOUT += ",""H1079"""
            strOUT += ",""H1080"""
            strOUT += ",""H1081"""
            strOUT += ",""H1082"""
            strOUT += ",""H1083"""
            strOUT += ",""H1231"""
            strOUT += ",""H1084"""
            strOUT += ",""H1085"""
            strOUT += ",""H1086"""
            strOUT += ",""H1087"""
            strOUT += ",""H1088"""
            strOUT += ",""H1089"""
            strOUT += ",""H1090"""
            strOUT += ",""H1091"""
            strOUT += ",""H1092"""
            strOUT += ",""H1093"""
            strOUT += ",""H1241"""
            ' H1094 through H1099 close group 09. The headings after them are not SQL columns.
            strOUT += ",""H1094"""
            strOUT += ",""H1095"""
            strOUT += ",""H1096"""
            strOUT += ",""H1097"""
            strOUT += ",""H1098"""
            strOUT += ",""H1099"""
            ' These nine headings are for the values fetched from HENY101F12 after the H1 block.
            ' They are in lookup order: H1141, H1142, H1143, H1291, H1144, H1145, H1146, H1148,
            ' H1149. There is no H1147 here or in the lookups.
            strOUT += ",""H1141"""
            strOUT += ",""H1142"""
            strOUT += ",""H1143"""
            strOUT += ",""H1291"""
            strOUT += ",""H1144"""
            strOUT += ",""H1145"""
            strOUT += ",""H1146"""
            strOUT += ",""H1148"""
            strOUT += ",""H1149"""
            ' The H2 headings repeat the H1 pattern exactly (99 SQL columns followed by nine
            ' HENY101F12 headings), so the counts stay equal to the data block that reads
            ' tb1_H2xxxxx.
            strOUT += ",""H2010"""
            strOUT += ",""H2011"""
            strOUT += ",""H2012"""
            strOUT += ",""H2013"""
            strOUT += ",""H2161"""
            strOUT += ",""H2014"""
            strOUT += ",""H2015"""
            strOUT += ",""H2016"""
            strOUT += ",""H2017"""
            strOUT += ",""H2018"""
            strOUT += ",""H2019"""
            strOUT += ",""H2020"""
            strOUT += ",""H2021"""
            strOUT += ",""H2022"""
            strOUT += ",""H2023"""
            strOUT += ",""H2171"""
            strOUT += ",""H2024"""
            strOUT += ",""H2025"""
            strOUT += ",""H2026"""
            strOUT += ",""H2027"""
            strOUT += ",""H2028"""
            strOUT += ",""H2029"""
            strOUT += ",""H2030"""
            strOUT += ",""H2031"""
            strOUT += ",""H2032"""
            strOUT += ",""H2033"""
            strOUT += ",""H2181"""
            strOUT += ",""H2034"""
            strOUT += ",""H2035"""
            strOUT += ",""H2036"""
            strOUT += ",""H2037"""
            strOUT += ",""H2038"""
            strOUT += ",""H2039"""
            strOUT += ",""H2040"""
            strOUT += ",""H2041"""
            strOUT += ",""H2042"""
            strOUT += ",""H2043"""
            strOUT += ",""H2191"""
            strOUT += ",""H2044"""
            strOUT += ",""H2045"""
            strOUT += ",""H2046"""
            strOUT += ",""H2047"""
            strOUT += ",""H2048"""
            strOUT += ",""H2049"""
            strOUT += ",""H2050"""
            strOUT += ",""H2051"""
            strOUT += ",""H2052"""
            strOUT += ",""H2053"""
            strOUT += ",""H2201"""
            strOUT += ",""H2054"""
            strOUT += ",""H2055"""
            strOUT += ",""H2056"""
            strOUT += ",""H2057"""
            strOUT += ",""H2058"""
            strOUT += ",""H2059"""
            strOUT += ",""H2060"""
            strOUT += ",""H2061"""
            strOUT += ",""H2062"""
            strOUT += ",""H2063"""
            strOUT += ",""H2211"""
            strOUT += ",""H2064"""
            strOUT += ",""H2065"""
            strOUT += ",""H2066"""
            strOUT += ",""H2067"""
            strOUT += ",""H2068"""
            strOUT += ",""H2069"""
            strOUT += ",""H2070"""
            strOUT += ",""H2071"""
            strOUT += ",""H2072"""
            strOUT += ",""H2073"""
            strOUT += ",""H2221"""
            strOUT += ",""H2074"""
            strOUT += ",""H2075"""
            strOUT += ",""H2076"""
            strOUT += ",""H2077"""
            strOUT += ",""H2078"""
            strOUT += ",""H2079"""
            strOUT += ",""H2080"""
            strOUT += ",""H2081"""
            strOUT += ",""H2082"""
            strOUT += ",""H2083"""
            strOUT += ",""H2231"""
            strOUT += ",""H2084"""
            strOUT += ",""H2085"""
            strOUT += ",""H2086"""
            strOUT += ",""H2087"""
            strOUT += ",""H2088"""
            strOUT += ",""H2089"""
            strOUT += ",""H2090"""
            strOUT += ",""H2091"""
            strOUT += ",""H2092"""
            strOUT += ",""H2093"""
            strOUT += ",""H2241"""
            strOUT += ",""H2094"""
            strOUT += ",""H2095"""
            strOUT += ",""H2096"""
            strOUT += ",""H2097"""
            strOUT += ",""H2098"""
            strOUT += ",""H2099"""
            ' The H2 lookup headings follow the same order as the H1 ones, including H2291 in
            ' fourth place and no H2147.
            strOUT += ",""H2141"""
            strOUT += ",""H2142"""
            strOUT += ",""H2143"""
            strOUT += ",""H2291"""
            strOUT += ",""H2144"""
            strOUT += ",""H2145"""
            strOUT += ",""H2146"""
            strOUT += ",""H2148"""
            strOUT += ",""H2149"""

            ' The H3 headings come in nine per group, with slots 0–5 and 7–9 and no slot 6. This
            ' matches the nine tb2_H3 columns per group.
            strOUT += ",""H3010"""
            strOUT += ",""H3011"""
            strOUT += ",""H3012"""
            strOUT += ",""H3013"""
            strOUT += ",""H3014"""
            strOUT += ",""H3015"""
            strOUT += ",""H3017"""
            strOUT += ",""H3018"""
            strOUT += ",""H3019"""
            strOUT += ",""H3020"""
            strOUT += ",""H3021"""
            strOUT += ",""H3022"""
            strOUT += ",""H3023"""
            strOUT += ",""H3024"""
            strOUT += ",""H3025"""
            strOUT += ",""H3027"""
            strOUT += ",""H3028"""
            strOUT += ",""H3029"""
            strOUT += ",""H3030"""
            strOUT += ",""H3031"""
            strOUT += ",""H3032"""
            strOUT += ",""H3033"""
            strOUT += ",""H3034"""
            strOUT += ",""H3035"""
            strOUT += ",""H3037"""
            strOUT += ",""H3038"""
            strOUT += ",""H3039"""
            strOUT += ",""H3040"""
            strOUT += ",""H3041"""
            strOUT += ",""H3042"""
            strOUT += ",""H3043"""
            strOUT += ",""H3044"""
            strOUT += ",""H3045"""
            strOUT += ",""H3047"""
            strOUT += ",""H3048"""
            strOUT += ",""H3049"""
            strOUT += ",""H3050"""
            strOUT += ",""H3051"""
            strOUT += ",""H3052"""
            strOUT += ",""H3053"""
            strOUT += ",""H3054"""
            strOUT += ",""H3055"""
            strOUT += ",""H3057"""
            strOUT += ",""H3058"""
            strOUT += ",""H3059"""
            strOUT += ",""H3060"""
            strOUT += ",""H3061"""
            strOUT += ",""H3062"""
            strOUT += ",""H3063"""
            strOUT += ",""H3064"""
            strOUT += ",""H3065"""
            strOUT += ",""H3067"""
            strOUT += ",""H3068"""
            strOUT += ",""H3069"""
            strOUT += ",""H3070"""
            strOUT += ",""H3071"""
            strOUT += ",""H3072"""
            strOUT += ",""H3073"""
            strOUT += ",""H3074"""
            strOUT += ",""H3075"""
            strOUT += ",""H3077"""
            strOUT += ",""H3078"""
            strOUT += ",""H3079"""
            strOUT += ",""H3080"""
            strOUT += ",""H3081"""
            strOUT += ",""H3082"""
            strOUT += ",""H3083"""
            strOUT += ",""H3084"""
            strOUT += ",""H3085"""
            strOUT += ",""H3087"""
            strOUT += ",""H3088"""
            strOUT += ",""H3089"""
            strOUT += ",""H3090"""
            strOUT += ",""H3091"""
            strOUT += ",""H3092"""
            strOUT += ",""H3093"""
            strOUT += ",""H3094"""
            strOUT += ",""H3095"""
            strOUT += ",""H3097"""
            strOUT += ",""H3098"""
            strOUT += ",""H3099"""
            ' Only seven lookup headings follow H3: H3141 to H3145, H3148 and H3149. There is no
            ' H3291 or H3146, matching the seven Refer2 calls for H3 in the loop.
            strOUT += ",""H3141"""
            strOUT += ",""H3142"""
            strOUT += ",""H3143"""
            strOUT += ",""H3144"""
            strOUT += ",""H3145"""
            strOUT += ",""H3148"""
            strOUT += ",""H3149"""

            ' The H4 headings repeat the H3 layout: 81 SQL headings and then seven lookup
            ' headings.
            strOUT += ",""H4010"""
            strOUT += ",""H4011"""
            strOUT += ",""H4012"""
            strOUT += ",""H4013"""
            strOUT += ",""H4014"""
            strOUT += ",""H4015"""
            strOUT += ",""H4017"""
            strOUT += ",""H4018"""
            strOUT += ",""H4019"""
            strOUT += ",""H4020"""
            strOUT += ",""H4021"""
            strOUT += ",""H4022"""
            strOUT += ",""H4023"""
            strOUT += ",""H4024"""
            strOUT += ",""H4025"""
            strOUT += ",""H4027"""
            strOUT += ",""H4028"""
            strOUT += ",""H4029"""
            strOUT += ",""H4030"""
            strOUT += ",""H4031"""
            strOUT += ",""H4032"""
            strOUT += ",""H4033"""
            strOUT += ",""H4034"""
            strOUT += ",""H4035"""
            strOUT += ",""H4037"""
            strOUT += ",""H4038"""
            strOUT += ",""H4039"""
            strOUT += ",""H4040"""
            strOUT += ",""H4041"""
            strOUT += ",""H4042"""
            strOUT += ",""H4043"""
            strOUT += ",""H4044"""
            strOUT += ",""H4045"""
            strOUT += ",""H4047"""
            strOUT += ",""H4048"""
            strOUT += ",""H4049"""
            strOUT += ",""H4050"""
            strOUT += ",""H4051"""
            strOUT += ",""H4052"""
            strOUT += ",""H4053"""
            strOUT += ",""H4054"""
            strOUT += ",""H4055"""
            strOUT += ",""H4057"""
            strOUT += ",""H4058"""
            strOUT += ",""H4059"""
            strOUT += ",""H4060"""
            strOUT += ",""H4061"""
            strOUT += ",""H4062"""
            strOUT += ",""H4063"""
            strOUT += ",""H4064"""
            strOUT += ",""H4065"""
            strOUT += ",""H4067"""
            strOUT += ",""H4068"""
            strOUT += ",""H4069"""
            strOUT += ",""H4070"""
            strOUT += ",""H4071"""
            strOUT += ",""H4072"""
            strOUT += ",""H4073"""
            strOUT += ",""H4074"""
            strOUT += ",""H4075"""
            strOUT += ",""H4077"""
            strOUT += ",""H4078"""
            strOUT += ",""H4079"""
            strOUT += ",""H4080"""
            strOUT += ",""H4081"""
            strOUT += ",""H4082"""
            strOUT += ",""H4083"""
            strOUT += ",""H4084"""
            strOUT += ",""H4085"""
            strOUT += ",""H4087"""
            strOUT += ",""H4088"""
            strOUT += ",""H4089"""
            strOUT += ",""H4090"""
            strOUT += ",""H4091"""
            strOUT += ",""H4092"""
            strOUT += ",""H4093"""
            strOUT += ",""H4094"""
            strOUT += ",""H4095"""
            strOUT += ",""H4097"""
            strOUT += ",""H4098"""
            strOUT += ",""H4099"""
            ' These are the seven H4 lookup headings. With these, the header totals 396 columns: 4
            ' + 108 + 108 + 88 + 88.
            strOUT += ",""H4141"""
            strOUT += ",""H4142"""
            strOUT += ",""H4143"""
            strOUT += ",""H4144"""
            strOUT += ",""H4145"""
            strOUT += ",""H4148"""
            strOUT += ",""H4149"""

            ' The header is written before the query runs, so it is in the file even when no rows
            ' come back. In that case the Finally block deletes the file because the row count is
            ' zero.
            sw.WriteLine(strOUT)


            ' Runs the fixed query through DBJ.ExecuteSql2, passing -1 through unchanged. The code
            ' after this assumes a reader object is returned.
            dr = DBJ.ExecuteSql2(SQLテキスト, -1)
            ' If there are no rows, the loop is skipped, WW_CNT stays 0, and the file holding only
            ' the header is removed in Finally.
            If dr.HasRows Then
                ' Read advances one row per pass and returns False after the last row, which ends
                ' the loop.
                Do Until dr.Read = False
                    ' Cleared for each row so the line is built from scratch. The four leading
                    ' values go first, then the H1, H2, H3 and H4 blocks in header order.
                    strOUT = ""
                    ' Under Option Strict Off this comparison is late-bound, so NENDO is checked
                    ' against the literal 2019/01/01 whatever type the reader returns for it.
                    If dr("tb1_NENDO") = "2019/01/01" Then
                        ' Only the 2019/01/01 year is moved five months later before conversion.
                        ' For example, 2019/01/01 plus 5 months gives 2019/06/01, and GetWareki2
                        ' then formats that date with the pattern ggJJ年度. The result is quoted.
                        strOUT += """" & GetWareki2(DateAdd("M", 5, dr("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' Every other NENDO value goes to GetWareki2 unchanged with the same
                        ' pattern, and the result is wrapped in double quotes.
                        strOUT += """" & GetWareki2(dr("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    ' Val reads the leading numeric part of HCD as a Double, and the format "000"
                    ' pads to at least three digits. For example, 7 becomes 007, 12 becomes 012,
                    ' 1234 stays 1234, and text with no leading digits gives 000.
                    strOUT += "," & Val(dr("tb1_HCD")).ToString("000")
                    ' Looks up HNM in 保険者マスタ by this row's TCD and HCD. The If operator only
                    ' evaluates the branch it takes, so Refer runs once when the result is DBNull,
                    ' twice when it is an empty string, and three times when a name is found. A
                    ' found name is quoted; otherwise the field is left empty.
                    strOUT += "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))) = False, If(Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD")) & """", ""), "")
                    ' Fetches H0151 from HENY101F12 with the condition NENDO='…' AND TCD=… AND
                    ' HCD=…. NENDO is quoted and the other two are not. The result is parsed as
                    ' Decimal and printed with four decimals, so 1.5 becomes 1.5000 and 0.123456
                    ' becomes 0.1235. A value that cannot be parsed throws and aborts the export.
                    strOUT += "," & Decimal.Parse(Refer2("HENY101F12", "H0151", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))).ToString("0.0000")

                    ' Slot 0 of each group is treated as text. A non-null, non-empty value is
                    ' wrapped in double quotes, and a DBNull or empty value gives an empty field,
                    ' so the comma count stays fixed.
                    strOUT += "," & If(IsDBNull(dr("tb1_H101001")) = False, If(dr("tb1_H101001") <> "", """" & dr("tb1_H101001") & """", ""), "")
                    ' The remaining slots are appended in their default string form without quotes
                    ' or formatting. Under Option Strict Off the conversion happens at run time.
                    strOUT += "," & dr("tb1_H101101")
                    strOUT += "," & dr("tb1_H101201")
                    strOUT += "," & dr("tb1_H101301")
                    ' This is the fifth-slot column, under the H1161 heading. Moving it would
                    ' shift every later H1 field out from under its heading.
                    strOUT += "," & dr("tb1_H116101")
                    strOUT += "," & dr("tb1_H101401")
                    strOUT += "," & dr("tb1_H101501")
                    strOUT += "," & dr("tb1_H101601")
                    ' Slot 7 is parsed as Decimal and printed with exactly five decimals, so 12.3
                    ' becomes 12.30000 and 0.123456 becomes 0.12346. Decimal.Parse uses the
                    ' current culture. A null or non-numeric value throws, and the row and all
                    ' rows after it are lost when the method rethrows.
                    strOUT += "," & Decimal.Parse(dr("tb1_H101701")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H101801")
                    strOUT += "," & dr("tb1_H101901")
                    ' Group 02 starts and repeats the same eleven-field pattern. Slot 0 is quoted
                    ' text and slot 7 uses the five-decimal format; all other slots are unquoted.
                    strOUT += "," & If(IsDBNull(dr("tb1_H101002")) = False, If(dr("tb1_H101002") <> "", """" & dr("tb1_H101002") & """", ""), "")
                    strOUT += "," & dr("tb1_H101102")
                    strOUT += "," & dr("tb1_H101202")
                    strOUT += "," & dr("tb1_H101302")
                    strOUT += "," & dr("tb1_H116102")
                    strOUT += "," & dr("tb1_H101402")
                    strOUT += "," & dr("tb1_H101502")
                    strOUT += "," & dr("tb1_H101602")
                    strOUT += "," & Decimal.Parse(dr("tb1_H101702")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H101802")
                    strOUT += "," & dr("tb1_H101902")
                    strOUT += "," & If(IsDBNull(dr("tb1_H101003")) = False, If(dr("tb1_H101003") <> "", """" & dr("tb1_H101003") & """", ""), "")
                    strOUT += "," & dr("tb1_H101103")
                    strOUT += "," & dr("tb1_H101203")
                    strOUT += "," & dr("tb1_H101303")
                    strOUT += "," & dr("tb1_H116103")
                    strOUT += "," & dr("tb1_H101403")
                    strOUT += "," & dr("tb1_H101503")
                    strOUT += "," & dr("tb1_H101603")
                    strOUT += "," & Decimal.Parse(dr("tb1_H101703")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H101803")
                    strOUT += "," & dr("tb1_H101903")
                    strOUT += "," & If(IsDBNull(dr("tb1_H101004")) = False, If(dr("tb1_H101004") <> "", """" & dr("tb1_H101004") & """", ""), "")
                    strOUT += "," & dr("tb1_H101104")
                    strOUT += "," & dr("tb1_H101204")
                    strOUT += "," & dr("tb1_H101304")
                    strOUT += "," & dr("tb1_H116104")
                    strOUT += "," & dr("tb1_H101404")
                    strOUT += "," & dr("tb1_H101504")
                    strOUT += "," & dr("tb1_H101604")
                    strOUT += "," & Decimal.Parse(dr("tb1_H101704")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H101804")
                    strOUT += "," & dr("tb1_H101904")
                    strOUT += "," & If(IsDBNull(dr("tb1_H101005")) = False, If(dr("tb1_H101005") <> "", """" & dr("tb1_H101005") & """", ""), "")
                    strOUT += "," & dr("tb1_H101105")
                    strOUT += "," & dr("tb1_H101205")
                    strOUT += "," & dr("tb1_H101305")
                    strOUT += "," & dr("tb1_H116105")
                    strOUT += "," & dr("tb1_H101405")
                    strOUT += "," & dr("tb1_H101505")
                    strOUT += "," & dr("tb1_H101605")
                    strOUT += "," & Decimal.Parse(dr("tb1_H101705")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H101805")
                    strOUT += "," & dr("tb1_H101905")
                    strOUT += "," & If(IsDBNull(dr("tb1_H101006")) = False, If(dr("tb1_H101006") <> "", """" & dr("tb1_H101006") & """", ""), "")
                    strOUT += "," & dr("tb1_H101106")
                    strOUT += "," & dr("tb1_H101206")
                    strOUT += "," & dr("tb1_H101306")
                    strOUT += "," & dr("tb1_H116106")
                    strOUT += "," & dr("tb1_H101406")
                    strOUT += "," & dr("tb1_H101506")
                    strOUT += "," & dr("tb1_H101606")
                    strOUT += "," & Decimal.Parse(dr("tb1_H101706")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H101806")
                    strOUT += "," & dr("tb1_H101906")
                    strOUT += "," & If(IsDBNull(dr("tb1_H101007")) = False, If(dr("tb1_H101007") <> "", """" & dr("tb1_H101007") & """", ""), "")
                    strOUT += "," & dr("tb1_H101107")
                    strOUT += "," & dr("tb1_H101207")
                    strOUT += "," & dr("tb1_H101307")
                    strOUT += "," & dr("tb1_H116107")
                    strOUT += "," & dr("tb1_H101407")
                    strOUT += "," & dr("tb1_H101507")
                    strOUT += "," & dr("tb1_H101607")
                    strOUT += "," & Decimal.Parse(dr("tb1_H101707")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H101807")
                    strOUT += "," & dr("tb1_H101907")
                    strOUT += "," & If(IsDBNull(dr("tb1_H101008")) = False, If(dr("tb1_H101008") <> "", """" & dr("tb1_H101008") & """", ""), "")
                    strOUT += "," & dr("tb1_H101108")
                    strOUT += "," & dr("tb1_H101208")
                    strOUT += "," & dr("tb1_H101308")
                    strOUT += "," & dr("tb1_H116108")
                    strOUT += "," & dr("tb1_H101408")
                    strOUT += "," & dr("tb1_H101508")
                    strOUT += "," & dr("tb1_H101608")
                    strOUT += "," & Decimal.Parse(dr("tb1_H101708")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H101808")
                    strOUT += "," & dr("tb1_H101908")
                    ' Group 09 is the last H1 group taken from the reader. The next fields come
                    ' from HENY101F12 lookups.
                    strOUT += "," & If(IsDBNull(dr("tb1_H101009")) = False, If(dr("tb1_H101009") <> "", """" & dr("tb1_H101009") & """", ""), "")
                    strOUT += "," & dr("tb1_H101109")
                    strOUT += "," & dr("tb1_H101209")
                    strOUT += "," & dr("tb1_H101309")
                    strOUT += "," & dr("tb1_H116109")
                    strOUT += "," & dr("tb1_H101409")
                    strOUT += "," & dr("tb1_H101509")
                    strOUT += "," & dr("tb1_H101609")
                    strOUT += "," & Decimal.Parse(dr("tb1_H101709")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H101809")
                    strOUT += "," & dr("tb1_H101909")

                    ' Each H1 lookup uses the same NENDO, TCD and HCD condition as H0151. Unlike
                    ' H0151, the result is appended raw, without Decimal formatting or quotes, so
                    ' whatever string form Refer2 returns goes straight into the file.
                    strOUT += "," & Refer2("HENY101F12", "H1141", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H1142", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H1143", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    ' H1291 is read fourth, between H1143 and H1144, matching its position in the
                    ' header. Changing this order would mislabel the columns that follow.
                    strOUT += "," & Refer2("HENY101F12", "H1291", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H1144", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H1145", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H1146", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H1148", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    ' This is the ninth and last H1 lookup. Each output row makes 33 Refer2 calls
                    ' in total (1 for H0151, then 9, 9, 7 and 7) plus one to three Refer calls.
                    strOUT += "," & Refer2("HENY101F12", "H1149", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))

                    ' The H2 block from tb1 uses the same handling as H1: quoted slot 0, H216xxx
                    ' in the fifth slot, five decimals for slot 7, and nine groups.
                    strOUT += "," & If(IsDBNull(dr("tb1_H201001")) = False, If(dr("tb1_H201001") <> "", """" & dr("tb1_H201001") & """", ""), "")
                    strOUT += "," & dr("tb1_H201101")
                    strOUT += "," & dr("tb1_H201201")
                    strOUT += "," & dr("tb1_H201301")
                    strOUT += "," & dr("tb1_H216101")
                    strOUT += "," & dr("tb1_H201401")
                    strOUT += "," & dr("tb1_H201501")
                    strOUT += "," & dr("tb1_H201601")
                    strOUT += "," & Decimal.Parse(dr("tb1_H201701")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H201801")
                    strOUT += "," & dr("tb1_H201901")
                    strOUT += "," & If(IsDBNull(dr("tb1_H201002")) = False, If(dr("tb1_H201002") <> "", """" & dr("tb1_H201002") & """", ""), "")
                    strOUT += "," & dr("tb1_H201102")
                    strOUT += "," & dr("tb1_H201202")
                    strOUT += "," & dr("tb1_H201302")
                    strOUT += "," & dr("tb1_H216102")
                    strOUT += "," & dr("tb1_H201402")
                    strOUT += "," & dr("tb1_H201502")
                    strOUT += "," & dr("tb1_H201602")
                    strOUT += "," & Decimal.Parse(dr("tb1_H201702")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H201802")
                    strOUT += "," & dr("tb1_H201902")
                    strOUT += "," & If(IsDBNull(dr("tb1_H201003")) = False, If(dr("tb1_H201003") <> "", """" & dr("tb1_H201003") & """", ""), "")
                    strOUT += "," & dr("tb1_H201103")
                    strOUT += "," & dr("tb1_H201203")
                    strOUT += "," & dr("tb1_H201303")
                    strOUT += "," & dr("tb1_H216103")
                    strOUT += "," & dr("tb1_H201403")
                    strOUT += "," & dr("tb1_H201503")
                    strOUT += "," & dr("tb1_H201603")
                    strOUT += "," & Decimal.Parse(dr("tb1_H201703")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H201803")
                    strOUT += "," & dr("tb1_H201903")
                    strOUT += "," & If(IsDBNull(dr("tb1_H201004")) = False, If(dr("tb1_H201004") <> "", """" & dr("tb1_H201004") & """", ""), "")
                    strOUT += "," & dr("tb1_H201104")
                    strOUT += "," & dr("tb1_H201204")
                    strOUT += "," & dr("tb1_H201304")
                    strOUT += "," & dr("tb1_H216104")
                    strOUT += "," & dr("tb1_H201404")
                    strOUT += "," & dr("tb1_H201504")
                    strOUT += "," & dr("tb1_H201604")
                    strOUT += "," & Decimal.Parse(dr("tb1_H201704")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H201804")
                    strOUT += "," & dr("tb1_H201904")
                    strOUT += "," & If(IsDBNull(dr("tb1_H201005")) = False, If(dr("tb1_H201005") <> "", """" & dr("tb1_H201005") & """", ""), "")
                    strOUT += "," & dr("tb1_H201105")
                    strOUT += "," & dr("tb1_H201205")
                    strOUT += "," & dr("tb1_H201305")
                    strOUT += "," & dr("tb1_H216105")
                    strOUT += "," & dr("tb1_H201405")
                    strOUT += "," & dr("tb1_H201505")
                    strOUT += "," & dr("tb1_H201605")
                    strOUT += "," & Decimal.Parse(dr("tb1_H201705")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H201805")
                    strOUT += "," & dr("tb1_H201905")
                    strOUT += "," & If(IsDBNull(dr("tb1_H201006")) = False, If(dr("tb1_H201006") <> "", """" & dr("tb1_H201006") & """", ""), "")
                    strOUT += "," & dr("tb1_H201106")
                    strOUT += "," & dr("tb1_H201206")
                    strOUT += "," & dr("tb1_H201306")
                    strOUT += "," & dr("tb1_H216106")
                    strOUT += "," & dr("tb1_H201406")
                    strOUT += "," & dr("tb1_H201506")
                    strOUT += "," & dr("tb1_H201606")
                    strOUT += "," & Decimal.Parse(dr("tb1_H201706")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H201806")
                    strOUT += "," & dr("tb1_H201906")
                    strOUT += "," & If(IsDBNull(dr("tb1_H201007")) = False, If(dr("tb1_H201007") <> "", """" & dr("tb1_H201007") & """", ""), "")
                    strOUT += "," & dr("tb1_H201107")
                    strOUT += "," & dr("tb1_H201207")
                    strOUT += "," & dr("tb1_H201307")
                    strOUT += "," & dr("tb1_H216107")
                    strOUT += "," & dr("tb1_H201407")
                    strOUT += "," & dr("tb1_H201507")
                    strOUT += "," & dr("tb1_H201607")
                    strOUT += "," & Decimal.Parse(dr("tb1_H201707")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H201807")
                    strOUT += "," & dr("tb1_H201907")
                    strOUT += "," & If(IsDBNull(dr("tb1_H201008")) = False, If(dr("tb1_H201008") <> "", """" & dr("tb1_H201008") & """", ""), "")
                    strOUT += "," & dr("tb1_H201108")
                    strOUT += "," & dr("tb1_H201208")
                    strOUT += "," & dr("tb1_H201308")
                    strOUT += "," & dr("tb1_H216108")
                    strOUT += "," & dr("tb1_H201408")
                    strOUT += "," & dr("tb1_H201508")
                    strOUT += "," & dr("tb1_H201608")
                    strOUT += "," & Decimal.Parse(dr("tb1_H201708")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H201808")
                    strOUT += "," & dr("tb1_H201908")
                    strOUT += "," & If(IsDBNull(dr("tb1_H201009")) = False, If(dr("tb1_H201009") <> "", """" & dr("tb1_H201009") & """", ""), "")
                    strOUT += "," & dr("tb1_H201109")
                    strOUT += "," & dr("tb1_H201209")
                    strOUT += "," & dr("tb1_H201309")
                    strOUT += "," & dr("tb1_H216109")
                    strOUT += "," & dr("tb1_H201409")
                    strOUT += "," & dr("tb1_H201509")
                    strOUT += "," & dr("tb1_H201609")
                    strOUT += "," & Decimal.Parse(dr("tb1_H201709")).ToString("0.00000")
                    strOUT += "," & dr("tb1_H201809")
                    strOUT += "," & dr("tb1_H201909")

                    ' The H2 lookups follow the H1 order exactly, including H2291 in fourth place,
                    ' to match the header entries H2141 through H2149.
                    strOUT += "," & Refer2("HENY101F12", "H2141", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H2142", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H2143", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H2291", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H2144", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H2145", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H2146", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H2148", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H2149", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))

                    ' The H3 block from tb2 has nine fields per group. Slot 0 is quoted text, and
                    ' the five-decimal field is the seventh value written (H3017xx), because slot
                    ' 6 does not exist.
                    strOUT += "," & If(IsDBNull(dr("tb2_H301001")) = False, If(dr("tb2_H301001") <> "", """" & dr("tb2_H301001") & """", ""), "")
                    strOUT += "," & dr("tb2_H301101")
                    strOUT += "," & dr("tb2_H301201")
                    strOUT += "," & dr("tb2_H301301")
                    strOUT += "," & dr("tb2_H301401")
                    strOUT += "," & dr("tb2_H301501")
                    ' Same five-decimal conversion as tb1. For example, 3 becomes 3.00000, and an
                    ' empty or null value throws.
                    strOUT += "," & Decimal.Parse(dr("tb2_H301701")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H301801")
                    strOUT += "," & dr("tb2_H301901")
                    strOUT += "," & If(IsDBNull(dr("tb2_H301002")) = False, If(dr("tb2_H301002") <> "", """" & dr("tb2_H301002") & """", ""), "")
                    strOUT += "," & dr("tb2_H301102")
                    strOUT += "," & dr("tb2_H301202")
                    strOUT += "," & dr("tb2_H301302")
                    strOUT += "," & dr("tb2_H301402")
                    strOUT += "," & dr("tb2_H301502")
                    strOUT += "," & Decimal.Parse(dr("tb2_H301702")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H301802")
                    strOUT += "," & dr("tb2_H301902")
                    strOUT += "," & If(IsDBNull(dr("tb2_H301003")) = False, If(dr("tb2_H301003") <> "", """" & dr("tb2_H301003") & """", ""), "")
                    strOUT += "," & dr("tb2_H301103")
                    strOUT += "," & dr("tb2_H301203")
                    strOUT += "," & dr("tb2_H301303")
                    strOUT += "," & dr("tb2_H301403")
                    strOUT += "," & dr("tb2_H301503")
                    strOUT += "," & Decimal.Parse(dr("tb2_H301703")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H301803")
                    strOUT += "," & dr("tb2_H301903")
                    strOUT += "," & If(IsDBNull(dr("tb2_H301004")) = False, If(dr("tb2_H301004") <> "", """" & dr("tb2_H301004") & """", ""), "")
                    strOUT += "," & dr("tb2_H301104")
                    strOUT += "," & dr("tb2_H301204")
                    strOUT += "," & dr("tb2_H301304")
                    strOUT += "," & dr("tb2_H301404")
                    strOUT += "," & dr("tb2_H301504")
                    strOUT += "," & Decimal.Parse(dr("tb2_H301704")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H301804")
                    strOUT += "," & dr("tb2_H301904")
                    strOUT += "," & If(IsDBNull(dr("tb2_H301005")) = False, If(dr("tb2_H301005") <> "", """" & dr("tb2_H301005") & """", ""), "")
                    strOUT += "," & dr("tb2_H301105")
                    strOUT += "," & dr("tb2_H301205")
                    strOUT += "," & dr("tb2_H301305")
                    strOUT += "," & dr("tb2_H301405")
                    strOUT += "," & dr("tb2_H301505")
                    strOUT += "," & Decimal.Parse(dr("tb2_H301705")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H301805")
                    strOUT += "," & dr("tb2_H301905")
                    strOUT += "," & If(IsDBNull(dr("tb2_H301006")) = False, If(dr("tb2_H301006") <> "", """" & dr("tb2_H301006") & """", ""), "")
                    strOUT += "," & dr("tb2_H301106")
                    strOUT += "," & dr("tb2_H301206")
                    strOUT += "," & dr("tb2_H301306")
                    strOUT += "," & dr("tb2_H301406")
                    strOUT += "," & dr("tb2_H301506")
                    strOUT += "," & Decimal.Parse(dr("tb2_H301706")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H301806")
                    strOUT += "," & dr("tb2_H301906")
                    strOUT += "," & If(IsDBNull(dr("tb2_H301007")) = False, If(dr("tb2_H301007") <> "", """" & dr("tb2_H301007") & """", ""), "")
                    strOUT += "," & dr("tb2_H301107")
                    strOUT += "," & dr("tb2_H301207")
                    strOUT += "," & dr("tb2_H301307")
                    strOUT += "," & dr("tb2_H301407")
                    strOUT += "," & dr("tb2_H301507")
                    strOUT += "," & Decimal.Parse(dr("tb2_H301707")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H301807")
                    strOUT += "," & dr("tb2_H301907")
                    strOUT += "," & If(IsDBNull(dr("tb2_H301008")) = False, If(dr("tb2_H301008") <> "", """" & dr("tb2_H301008") & """", ""), "")
                    strOUT += "," & dr("tb2_H301108")
                    strOUT += "," & dr("tb2_H301208")
                    strOUT += "," & dr("tb2_H301308")
                    strOUT += "," & dr("tb2_H301408")
                    strOUT += "," & dr("tb2_H301508")
                    strOUT += "," & Decimal.Parse(dr("tb2_H301708")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H301808")
                    strOUT += "," & dr("tb2_H301908")
                    strOUT += "," & If(IsDBNull(dr("tb2_H301009")) = False, If(dr("tb2_H301009") <> "", """" & dr("tb2_H301009") & """", ""), "")
                    strOUT += "," & dr("tb2_H301109")
                    strOUT += "," & dr("tb2_H301209")
                    strOUT += "," & dr("tb2_H301309")
                    strOUT += "," & dr("tb2_H301409")
                    strOUT += "," & dr("tb2_H301509")
                    strOUT += "," & Decimal.Parse(dr("tb2_H301709")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H301809")
                    ' This ends the 81 H3 columns read from tb2. The H3 lookups that follow still
                    ' use tb1's NENDO, TCD and HCD as their key.
                    strOUT += "," & dr("tb2_H301909")

                    ' These are the seven H3 lookups, in header order. The values are appended raw
                    ' in the same way as the H1 and H2 lookups.
                    strOUT += "," & Refer2("HENY101F12", "H3141", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H3142", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H3143", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H3144", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H3145", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H3148", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H3149", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))


                    ' The H4 block from tb2 uses the same nine-field handling as H3. Slot 0 is
                    ' quoted text and H4017xx uses the five-decimal format.
                    strOUT += "," & If(IsDBNull(dr("tb2_H401001")) = False, If(dr("tb2_H401001") <> "", """" & dr("tb2_H401001") & """", ""), "")
                    strOUT += "," & dr("tb2_H401101")
                    strOUT += "," & dr("tb2_H401201")
                    strOUT += "," & dr("tb2_H401301")
                    strOUT += "," & dr("tb2_H401401")
                    strOUT += "," & dr("tb2_H401501")
                    strOUT += "," & Decimal.Parse(dr("tb2_H401701")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H401801")
                    strOUT += "," & dr("tb2_H401901")
                    strOUT += "," & If(IsDBNull(dr("tb2_H401002")) = False, If(dr("tb2_H401002") <> "", """" & dr("tb2_H401002") & """", ""), "")
                    strOUT += "," & dr("tb2_H401102")
                    strOUT += "," & dr("tb2_H401202")
                    strOUT += "," & dr("tb2_H401302")
                    strOUT += "," & dr("tb2_H401402")
                    strOUT += "," & dr("tb2_H401502")
                    strOUT += "," & Decimal.Parse(dr("tb2_H401702")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H401802")
                    strOUT += "," & dr("tb2_H401902")
                    strOUT += "," & If(IsDBNull(dr("tb2_H401003")) = False, If(dr("tb2_H401003") <> "", """" & dr("tb2_H401003") & """", ""), "")
                    strOUT += "," & dr("tb2_H401103")
                    strOUT += "," & dr("tb2_H401203")
                    strOUT += "," & dr("tb2_H401303")
                    strOUT += "," & dr("tb2_H401403")
                    strOUT += "," & dr("tb2_H401503")
                    strOUT += "," & Decimal.Parse(dr("tb2_H401703")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H401803")
                    strOUT += "," & dr("tb2_H401903")
                    strOUT += "," & If(IsDBNull(dr("tb2_H401004")) = False, If(dr("tb2_H401004") <> "", """" & dr("tb2_H401004") & """", ""), "")
                    strOUT += "," & dr("tb2_H401104")
                    strOUT += "," & dr("tb2_H401204")
                    strOUT += "," & dr("tb2_H401304")
                    strOUT += "," & dr("tb2_H401404")
                    strOUT += "," & dr("tb2_H401504")
                    strOUT += "," & Decimal.Parse(dr("tb2_H401704")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H401804")
                    strOUT += "," & dr("tb2_H401904")
                    strOUT += "," & If(IsDBNull(dr("tb2_H401005")) = False, If(dr("tb2_H401005") <> "", """" & dr("tb2_H401005") & """", ""), "")
                    strOUT += "," & dr("tb2_H401105")
                    strOUT += "," & dr("tb2_H401205")
                    strOUT += "," & dr("tb2_H401305")
                    strOUT += "," & dr("tb2_H401405")
                    strOUT += "," & dr("tb2_H401505")
                    strOUT += "," & Decimal.Parse(dr("tb2_H401705")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H401805")
                    strOUT += "," & dr("tb2_H401905")
                    strOUT += "," & If(IsDBNull(dr("tb2_H401006")) = False, If(dr("tb2_H401006") <> "", """" & dr("tb2_H401006") & """", ""), "")
                    strOUT += "," & dr("tb2_H401106")
                    strOUT += "," & dr("tb2_H401206")
                    strOUT += "," & dr("tb2_H401306")
                    strOUT += "," & dr("tb2_H401406")
                    strOUT += "," & dr("tb2_H401506")
                    strOUT += "," & Decimal.Parse(dr("tb2_H401706")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H401806")
                    strOUT += "," & dr("tb2_H401906")
                    strOUT += "," & If(IsDBNull(dr("tb2_H401007")) = False, If(dr("tb2_H401007") <> "", """" & dr("tb2_H401007") & """", ""), "")
                    strOUT += "," & dr("tb2_H401107")
                    strOUT += "," & dr("tb2_H401207")
                    strOUT += "," & dr("tb2_H401307")
                    strOUT += "," & dr("tb2_H401407")
                    strOUT += "," & dr("tb2_H401507")
                    strOUT += "," & Decimal.Parse(dr("tb2_H401707")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H401807")
                    strOUT += "," & dr("tb2_H401907")
                    strOUT += "," & If(IsDBNull(dr("tb2_H401008")) = False, If(dr("tb2_H401008") <> "", """" & dr("tb2_H401008") & """", ""), "")
                    strOUT += "," & dr("tb2_H401108")
                    strOUT += "," & dr("tb2_H401208")
                    strOUT += "," & dr("tb2_H401308")
                    strOUT += "," & dr("tb2_H401408")
                    strOUT += "," & dr("tb2_H401508")
                    strOUT += "," & Decimal.Parse(dr("tb2_H401708")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H401808")
                    strOUT += "," & dr("tb2_H401908")
                    strOUT += "," & If(IsDBNull(dr("tb2_H401009")) = False, If(dr("tb2_H401009") <> "", """" & dr("tb2_H401009") & """", ""), "")
                    strOUT += "," & dr("tb2_H401109")
                    strOUT += "," & dr("tb2_H401209")
                    strOUT += "," & dr("tb2_H401309")
                    strOUT += "," & dr("tb2_H401409")
                    strOUT += "," & dr("tb2_H401509")
                    strOUT += "," & Decimal.Parse(dr("tb2_H401709")).ToString("0.00000")
                    strOUT += "," & dr("tb2_H401809")
                    strOUT += "," & dr("tb2_H401909")

                    ' The last seven lookups fill the final H4 headings. After them the line holds
                    ' 396 fields, matching the header.
                    strOUT += "," & Refer2("HENY101F12", "H4141", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H4142", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H4143", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H4144", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H4145", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H4148", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))
                    strOUT += "," & Refer2("HENY101F12", "H4149", "NENDO='" & dr("tb1_NENDO") & "' AND " & "TCD" & "=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))

                    ' The assembled line passes through CNM_CUT before it is written. The header
                    ' line above is written directly and does not go through CNM_CUT.
                    sw.WriteLine(CNM_CUT(strOUT))
                    ' This count only goes up after the line has been written, so it equals the
                    ' number of data lines in the file. The Finally block uses it.
                    WW_CNT += 1
                Loop
            End If

            ' Closing flushes the buffered text to disk. This is done inside the Try so a flush or
            ' close error is rethrown with the method prefix.
            sw.Close()
            ' Cleared so the Finally block does not close the writer a second time after a normal
            ' finish.
            fileOpen = False

        Catch ex As Exception
            ' Every failure inside the Try, including parse, lookup and write errors, is rethrown
            ' with "HY0901FCV1 " added in front and the original exception kept as the inner
            ' exception. The Finally block still runs before the exception reaches the caller.
            Throw New Exception("HY0901FCV1 " & ex.Message, ex)
        Finally
            ' On the exception path the writer is still open, so it is closed here. This releases
            ' the file before the delete check below.
            If fileOpen = True Then
                sw.Close()
            End If
            ' A file with no data lines is removed, whether no rows came back or an exception
            ' happened before the first line was written. Because And evaluates both sides,
            ' File.Exists is checked every time.
            If WW_CNT = 0 And File.Exists(pPATH) = True Then
                ' This deletes the header-only file, so the caller finds no file at pPATH when
                ' nothing was exported.
                File.Delete(pPATH)
            Else
                ' Adds this run's line count to HENCNT. This also happens when an exception occurs
                ' after some lines were written, in which case the partly written file stays on
                ' disk and its lines are counted.
                HENCNT += WW_CNT
            End If
            ' Releases the reader on every path that gets this far, including when the query
            ' itself threw and dr is still Nothing.
            If dr IsNot Nothing Then dr.Dispose()
        End Try
        ' Reached only when no exception escaped the Try, so True means the file was written, or
        ' was removed because it had no rows.
        rtn = True

        ' The caller gets True for both an export with rows and an empty export. The two cases can
        ' be told apart only by whether the file exists or by the change in HENCNT.
        Return rtn

    End Function

End Class
