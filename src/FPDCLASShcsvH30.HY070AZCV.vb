' Exports one CSV file that joins HENY08003A and HENY08001A rows for a given NENDO and TCD, for
' either a single HCD or every HCD flagged in 保険者マスタ. HY070AZCV builds the SELECT text and opens a
' code page 932 (Shift_JIS) writer over pPATH. It writes a fixed header line, then turns each
' reader row into one comma-separated line whose field order follows the header, not the SELECT
' list. Option Strict Off lets the untyped reader values be compared with strings, concatenated
' and passed to decimal.Parse without casts. The Finally block closes the writer, deletes the file
' when no data line was written, and otherwise adds the row count to HENCNT.
Option Strict Off
Imports System.Math
Partial Public Class FPDCLASShcsvH30
    ''' <summary>
    ''' Returns True once the file is complete, and every failure surfaces as an exception instead,
    ''' so a caller never receives False. g選択 selects the mode: 0 matches one HCD, 1 matches the
    ''' flagged set, and any other value matches no rows. pPATH is overwritten, pﾈﾝﾄﾞ is compared as
    ''' quoted text, and pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ are reduced to numbers with Val before they
    ''' enter the SQL.
    ''' </summary>
    Public Function HY070AZCV(ByVal g選択 As Integer,
                            ByVal pPATH As String,
                            ByVal pﾈﾝﾄﾞ As String,
                            ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String,
                            ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Stays Nothing if ExecuteSql2 throws, which is why the Finally block tests it before
        ' calling Dispose.
        Dim dbReader As System.Data.Odbc.OdbcDataReader = Nothing
        ' The whole statement is assembled as one string and passed to ExecuteSql2 unchanged, so
        ' each filter value is written into it as literal text.
        Dim strSQL As String = ""
        ' Reused for the header and then reset at the start of each row, so it holds exactly one
        ' output line at a time.
        Dim strLine As String = ""
        Dim fileOpen As Boolean = False
        ' Counts data lines only, not the header. A value of zero after the Try triggers the
        ' deletion in Finally, and any other value is added to HENCNT. If an exception occurs
        ' mid-loop, it still holds the number of rows already written.
        Dim cntRec As Integer = 0

        ' Each selected column gets an alias prefixed with tb1_ or tb2_, and the row code reads
        ' values only by these aliases. The order of this list therefore has no effect on the CSV;
        ' only the header and row code fix the output order.
        strSQL = "SELECT "
        ' Of the key columns, NENDO becomes the first CSV field and HCD the second, and TCD with
        ' HCD forms the lookup condition for the name field. The tb2 keys are not selected because
        ' the join makes them equal to these.
        strSQL = strSQL & " tb1.TCD As tb1_TCD"
        strSQL = strSQL & ",tb1.NENDO As tb1_NENDO"
        strSQL = strSQL & ",tb1.HCD As tb1_HCD"
        ' The tb1 columns follow one pattern. For each two-digit group from 01 to 15, nine columns
        ' appear in the sequence H2040, H2041, H2042, H2043, H2044, H2048, H2049, H2046, H2047,
        ' with the group number appended. That gives 135 columns, and the row code reads them in
        ' the same nine-step order.
        strSQL = strSQL & ",tb1.H204001 As tb1_H204001"
        strSQL = strSQL & ",tb1.H204101 As tb1_H204101"
        strSQL = strSQL & ",tb1.H204201 As tb1_H204201"
        strSQL = strSQL & ",tb1.H204301 As tb1_H204301"
        strSQL = strSQL & ",tb1.H204401 As tb1_H204401"
        strSQL = strSQL & ",tb1.H204801 As tb1_H204801"
        strSQL = strSQL & ",tb1.H204901 As tb1_H204901"
        strSQL = strSQL & ",tb1.H204601 As tb1_H204601"
        strSQL = strSQL & ",tb1.H204701 As tb1_H204701"
        strSQL = strSQL & ",tb1.H204002 As tb1_H204002"
        strSQL = strSQL & ",tb1.H204102 As tb1_H204102"
        strSQL = strSQL & ",tb1.H204202 As tb1_H204202"
        strSQL = strSQL & ",tb1.H204302 As tb1_H204302"
        strSQL = strSQL & ",tb1.H204402 As tb1_H204402"
        strSQL = strSQL & ",tb1.H204802 As tb1_H204802"
        strSQL = strSQL & ",tb1.H204902 As tb1_H204902"
        strSQL = strSQL & ",tb1.H204602 As tb1_H204602"
        strSQL = strSQL & ",tb1.H204702 As tb1_H204702"
        strSQL = strSQL & ",tb1.H204003 As tb1_H204003"
        strSQL = strSQL & ",tb1.H204103 As tb1_H204103"
        strSQL = strSQL & ",tb1.H204203 As tb1_H204203"
        strSQL = strSQL & ",tb1.H204303 As tb1_H204303"
        strSQL = strSQL & ",tb1.H204403 As tb1_H204403"
        strSQL = strSQL & ",tb1.H204803 As tb1_H204803"
        strSQL = strSQL & ",tb1.H204903 As tb1_H204903"
        strSQL = strSQL & ",tb1.H204603 As tb1_H204603"
        strSQL = strSQL & ",tb1.H204703 As tb1_H204703"
        strSQL = strSQL & ",tb1.H204004 As tb1_H204004"
        strSQL = strSQL & ",tb1.H204104 As tb1_H204104"
        strSQL = strSQL & ",tb1.H204204 As tb1_H204204"
        strSQL = strSQL & ",tb1.H204304 As tb1_H204304"
        strSQL = strSQL & ",tb1.H204404 As tb1_H204404"
        strSQL = strSQL & ",tb1.H204804 As tb1_H204804"
        strSQL = strSQL & ",tb1.H204904 As tb1_H204904"
        strSQL = strSQL & ",tb1.H204604 As tb1_H204604"
        strSQL = strSQL & ",tb1.H204704 As tb1_H204704"
        strSQL = strSQL & ",tb1.H204005 As tb1_H204005"
        strSQL = strSQL & ",tb1.H204105 As tb1_H204105"
        strSQL = strSQL & ",tb1.H204205 As tb1_H204205"
        strSQL = strSQL & ",tb1.H204305 As tb1_H204305"
        strSQL = strSQL & ",tb1.H204405 As tb1_H204405"
        strSQL = strSQL & ",tb1.H204805 As tb1_H204805"
        strSQL = strSQL & ",tb1.H204905 As tb1_H204905"
        strSQL = strSQL & ",tb1.H204605 As tb1_H204605"
        strSQL = strSQL & ",tb1.H204705 As tb1_H204705"
        strSQL = strSQL & ",tb1.H204006 As tb1_H204006"
        strSQL = strSQL & ",tb1.H204106 As tb1_H204106"
        strSQL = strSQL & ",tb1.H204206 As tb1_H204206"
        strSQL = strSQL & ",tb1.H204306 As tb1_H204306"
        strSQL = strSQL & ",tb1.H204406 As tb1_H204406"
        strSQL = strSQL & ",tb1.H204806 As tb1_H204806"
        strSQL = strSQL & ",tb1.H204906 As tb1_H204906"
        strSQL = strSQL & ",tb1.H204606 As tb1_H204606"
        strSQL = strSQL & ",tb1.H204706 As tb1_H204706"
        strSQL = strSQL & ",tb1.H204007 As tb1_H204007"
        strSQL = strSQL & ",tb1.H204107 As tb1_H204107"
        strSQL = strSQL & ",tb1.H204207 As tb1_H204207"
        strSQL = strSQL & ",tb1.H204307 As tb1_H204307"
        strSQL = strSQL & ",tb1.H204407 As tb1_H204407"
        strSQL = strSQL & ",tb1.H204807 As tb1_H204807"
        strSQL = strSQL & ",tb1.H204907 As tb1_H204907"
        strSQL = strSQL & ",tb1.H204607 As tb1_H204607"
        strSQL = strSQL & ",tb1.H204707 As tb1_H204707"
        strSQL = strSQL & ",tb1.H204008 As tb1_H204008"
        strSQL = strSQL & ",tb1.H204108 As tb1_H204108"
        strSQL = strSQL & ",tb1.H204208 As tb1_H204208"
        strSQL = strSQL & ",tb1.H204308 As tb1_H204308"
        strSQL = strSQL & ",tb1.H204408 As tb1_H204408"
        strSQL = strSQL & ",tb1.H204808 As tb1_H204808"
        strSQL = strSQL & ",tb1.H204908 As tb1_H204908"
        strSQL = strSQL & ",tb1.H204608 As tb1_H204608"
        strSQL = strSQL & ",tb1.H204708 As tb1_H204708"
        strSQL = strSQL & ",tb1.H204009 As tb1_H204009"
        strSQL = strSQL & ",tb1.H204109 As tb1_H204109"
        strSQL = strSQL & ",tb1.H204209 As tb1_H204209"
        strSQL = strSQL & ",tb1.H204309 As tb1_H204309"
        strSQL = strSQL & ",tb1.H204409 As tb1_H204409"
        strSQL = strSQL & ",tb1.H204809 As tb1_H204809"
        strSQL = strSQL & ",tb1.H204909 As tb1_H204909"
        strSQL = strSQL & ",tb1.H204609 As tb1_H204609"
        strSQL = strSQL & ",tb1.H204709 As tb1_H204709"
        strSQL = strSQL & ",tb1.H204010 As tb1_H204010"
        strSQL = strSQL & ",tb1.H204110 As tb1_H204110"
        strSQL = strSQL & ",tb1.H204210 As tb1_H204210"
        strSQL = strSQL & ",tb1.H204310 As tb1_H204310"
        strSQL = strSQL & ",tb1.H204410 As tb1_H204410"
        strSQL = strSQL & ",tb1.H204810 As tb1_H204810"
        strSQL = strSQL & ",tb1.H204910 As tb1_H204910"
        strSQL = strSQL & ",tb1.H204610 As tb1_H204610"
        strSQL = strSQL & ",tb1.H204710 As tb1_H204710"
        strSQL = strSQL & ",tb1.H204011 As tb1_H204011"
        strSQL = strSQL & ",tb1.H204111 As tb1_H204111"
        strSQL = strSQL & ",tb1.H204211 As tb1_H204211"
        strSQL = strSQL & ",tb1.H204311 As tb1_H204311"
        strSQL = strSQL & ",tb1.H204411 As tb1_H204411"
        strSQL = strSQL & ",tb1.H204811 As tb1_H204811"
        strSQL = strSQL & ",tb1.H204911 As tb1_H204911"
        strSQL = strSQL & ",tb1.H204611 As tb1_H204611"
        strSQL = strSQL & ",tb1.H204711 As tb1_H204711"
        strSQL = strSQL & ",tb1.H204012 As tb1_H204012"
        strSQL = strSQL & ",tb1.H204112 As tb1_H204112"
        strSQL = strSQL & ",tb1.H204212 As tb1_H204212"
        strSQL = strSQL & ",tb1.H204312 As tb1_H204312"
        strSQL = strSQL & ",tb1.H204412 As tb1_H204412"
        strSQL = strSQL & ",tb1.H204812 As tb1_H204812"
        strSQL = strSQL & ",tb1.H204912 As tb1_H204912"
        strSQL = strSQL & ",tb1.H204612 As tb1_H204612"
        strSQL = strSQL & ",tb1.H204712 As tb1_H204712"
        strSQL = strSQL & ",tb1.H204013 As tb1_H204013"
        strSQL = strSQL & ",tb1.H204113 As tb1_H204113"
        strSQL = strSQL & ",tb1.H204213 As tb1_H204213"
        strSQL = strSQL & ",tb1.H204313 As tb1_H204313"
        strSQL = strSQL & ",tb1.H204413 As tb1_H204413"
        strSQL = strSQL & ",tb1.H204813 As tb1_H204813"
        strSQL = strSQL & ",tb1.H204913 As tb1_H204913"
        strSQL = strSQL & ",tb1.H204613 As tb1_H204613"
        strSQL = strSQL & ",tb1.H204713 As tb1_H204713"
        strSQL = strSQL & ",tb1.H204014 As tb1_H204014"
        strSQL = strSQL & ",tb1.H204114 As tb1_H204114"
        strSQL = strSQL & ",tb1.H204214 As tb1_H204214"
        strSQL = strSQL & ",tb1.H204314 As tb1_H204314"
        strSQL = strSQL & ",tb1.H204414 As tb1_H204414"
        strSQL = strSQL & ",tb1.H204814 As tb1_H204814"
        strSQL = strSQL & ",tb1.H204914 As tb1_H204914"
        strSQL = strSQL & ",tb1.H204614 As tb1_H204614"
        strSQL = strSQL & ",tb1.H204714 As tb1_H204714"
        strSQL = strSQL & ",tb1.H204015 As tb1_H204015"
        strSQL = strSQL & ",tb1.H204115 As tb1_H204115"
        strSQL = strSQL & ",tb1.H204215 As tb1_H204215"
        strSQL = strSQL & ",tb1.H204315 As tb1_H204315"
        strSQL = strSQL & ",tb1.H204415 As tb1_H204415"
        strSQL = strSQL & ",tb1.H204815 As tb1_H204815"
        strSQL = strSQL & ",tb1.H204915 As tb1_H204915"
        strSQL = strSQL & ",tb1.H204615 As tb1_H204615"
        strSQL = strSQL & ",tb1.H204715 As tb1_H204715"
        ' Six single columns follow the fifteen groups, in the order 01, 03, 04, 08, 09, 07. The
        ' header and the row code repeat this order exactly, so any change here must be mirrored
        ' in both.
        strSQL = strSQL & ",tb1.H2201 As tb1_H2201"
        strSQL = strSQL & ",tb1.H2203 As tb1_H2203"
        strSQL = strSQL & ",tb1.H2204 As tb1_H2204"
        strSQL = strSQL & ",tb1.H2208 As tb1_H2208"
        strSQL = strSQL & ",tb1.H2209 As tb1_H2209"
        strSQL = strSQL & ",tb1.H2207 As tb1_H2207"

        ' The tb2 block mirrors tb1 with the H1040 prefix. It has the same fifteen groups of nine
        ' columns in the same order inside each group, followed by its own six H120x columns.
        strSQL = strSQL & ",tb2.H104001 As tb2_H104001"
        strSQL = strSQL & ",tb2.H104101 As tb2_H104101"
        strSQL = strSQL & ",tb2.H104201 As tb2_H104201"
        strSQL = strSQL & ",tb2.H104301 As tb2_H104301"
        strSQL = strSQL & ",tb2.H104401 As tb2_H104401"
        strSQL = strSQL & ",tb2.H104801 As tb2_H104801"
        strSQL = strSQL & ",tb2.H104901 As tb2_H104901"
        strSQL = strSQL & ",tb2.H104601 As tb2_H104601"
        strSQL = strSQL & ",tb2.H104701 As tb2_H104701"
        strSQL = strSQL & ",tb2.H104002 As tb2_H104002"
        strSQL = strSQL & ",tb2.H104102 As tb2_H104102"
        strSQL = strSQL & ",tb2.H104202 As tb2_H104202"
        strSQL = strSQL & ",tb2.H104302 As tb2_H104302"
        strSQL = strSQL & ",tb2.H104402 As tb2_H104402"
        strSQL = strSQL & ",tb2.H104802 As tb2_H104802"
        strSQL = strSQL & ",tb2.H104902 As tb2_H104902"
        strSQL = strSQL & ",tb2.H104602 As tb2_H104602"
        strSQL = strSQL & ",tb2.H104702 As tb2_H104702"
        strSQL = strSQL & ",tb2.H104003 As tb2_H104003"
        strSQL = strSQL & ",tb2.H104103 As tb2_H104103"
        strSQL = strSQL & ",tb2.H104203 As tb2_H104203"
        strSQL = strSQL & ",tb2.H104303 As tb2_H104303"
        strSQL = strSQL & ",tb2.H104403 As tb2_H104403"
        strSQL = strSQL & ",tb2.H104803 As tb2_H104803"
        strSQL = strSQL & ",tb2.H104903 As tb2_H104903"
        strSQL = strSQL & ",tb2.H104603 As tb2_H104603"
        strSQL = strSQL & ",tb2.H104703 As tb2_H104703"
        strSQL = strSQL & ",tb2.H104004 As tb2_H104004"
        strSQL = strSQL & ",tb2.H104104 As tb2_H104104"
        strSQL = strSQL & ",tb2.H104204 As tb2_H104204"
        strSQL = strSQL & ",tb2.H104304 As tb2_H104304"
        strSQL = strSQL & ",tb2.H104404 As tb2_H104404"
        strSQL = strSQL & ",tb2.H104804 As tb2_H104804"
        strSQL = strSQL & ",tb2.H104904 As tb2_H104904"
        strSQL = strSQL & ",tb2.H104604 As tb2_H104604"
        strSQL = strSQL & ",tb2.H104704 As tb2_H104704"
        strSQL = strSQL & ",tb2.H104005 As tb2_H104005"
        strSQL = strSQL & ",tb2.H104105 As tb2_H104105"
        strSQL = strSQL & ",tb2.H104205 As tb2_H104205"
        strSQL = strSQL & ",tb2.H104305 As tb2_H104305"
        strSQL = strSQL & ",tb2.H104405 As tb2_H104405"
        strSQL = strSQL & ",tb2.H104805 As tb2_H104805"
        strSQL = strSQL & ",tb2.H104905 As tb2_H104905"
        strSQL = strSQL & ",tb2.H104605 As tb2_H104605"
        strSQL = strSQL & ",tb2.H104705 As tb2_H104705"
        strSQL = strSQL & ",tb2.H104006 As tb2_H104006"
        strSQL = strSQL & ",tb2.H104106 As tb2_H104106"
        strSQL = strSQL & ",tb2.H104206 As tb2_H104206"
        strSQL = strSQL & ",tb2.H104306 As tb2_H104306"
        strSQL = strSQL & ",tb2.H104406 As tb2_H104406"
        strSQL = strSQL & ",tb2.H104806 As tb2_H104806"
        strSQL = strSQL & ",tb2.H104906 As tb2_H104906"
        strSQL = strSQL & ",tb2.H104606 As tb2_H104606"
        strSQL = strSQL & ",tb2.H104706 As tb2_H104706"
        strSQL = strSQL & ",tb2.H104007 As tb2_H104007"
        strSQL = strSQL & ",tb2.H104107 As tb2_H104107"
        strSQL = strSQL & ",tb2.H104207 As tb2_H104207"
        strSQL = strSQL & ",tb2.H104307 As tb2_H104307"
        strSQL = strSQL & ",tb2.H104407 As tb2_H104407"
        strSQL = strSQL & ",tb2.H104807 As tb2_H104807"
        strSQL = strSQL & ",tb2.H104907 As tb2_H104907"
        strSQL = strSQL & ",tb2.H104607 As tb2_H104607"
        strSQL = strSQL & ",tb2.H104707 As tb2_H104707"
        strSQL = strSQL & ",tb2.H104008 As tb2_H104008"
        strSQL = strSQL & ",tb2.H104108 As tb2_H104108"
        strSQL = strSQL & ",tb2.H104208 As tb2_H104208"
        strSQL = strSQL & ",tb2.H104308 As tb2_H104308"
        strSQL = strSQL & ",tb2.H104408 As tb2_H104408"
        strSQL = strSQL & ",tb2.H104808 As tb2_H104808"
        strSQL = strSQL & ",tb2.H104908 As tb2_H104908"
        strSQL = strSQL & ",tb2.H104608 As tb2_H104608"
        strSQL = strSQL & ",tb2.H104708 As tb2_H104708"
        strSQL = strSQL & ",tb2.H104009 As tb2_H104009"
        strSQL = strSQL & ",tb2.H104109 As tb2_H104109"
        strSQL = strSQL & ",tb2.H104209 As tb2_H104209"
        strSQL = strSQL & ",tb2.H104309 As tb2_H104309"
        strSQL = strSQL & ",tb2.H104409 As tb2_H104409"
        strSQL = strSQL & ",tb2.H104809 As tb2_H104809"
        strSQL = strSQL & ",tb2.H104909 As tb2_H104909"
        strSQL = strSQL & ",tb2.H104609 As tb2_H104609"
        strSQL = strSQL & ",tb2.H104709 As tb2_H104709"
        strSQL = strSQL & ",tb2.H104010 As tb2_H104010"
        strSQL = strSQL & ",tb2.H104110 As tb2_H104110"
        strSQL = strSQL & ",tb2.H104210 As tb2_H104210"
        strSQL = strSQL & ",tb2.H104310 As tb2_H104310"
        strSQL = strSQL & ",tb2.H104410 As tb2_H104410"
        strSQL = strSQL & ",tb2.H104810 As tb2_H104810"
        strSQL = strSQL & ",tb2.H104910 As tb2_H104910"
        strSQL = strSQL & ",tb2.H104610 As tb2_H104610"
        strSQL = strSQL & ",tb2.H104710 As tb2_H104710"
        strSQL = strSQL & ",tb2.H104011 As tb2_H104011"
        strSQL = strSQL & ",tb2.H104111 As tb2_H104111"
        strSQL = strSQL & ",tb2.H104211 As tb2_H104211"
        strSQL = strSQL & ",tb2.H104311 As tb2_H104311"
        strSQL = strSQL & ",tb2.H104411 As tb2_H104411"
        strSQL = strSQL & ",tb2.H104811 As tb2_H104811"
        strSQL = strSQL & ",tb2.H104911 As tb2_H104911"
        strSQL = strSQL & ",tb2.H104611 As tb2_H104611"
        strSQL = strSQL & ",tb2.H104711 As tb2_H104711"
        strSQL = strSQL & ",tb2.H104012 As tb2_H104012"
        strSQL = strSQL & ",tb2.H104112 As tb2_H104112"
        strSQL = strSQL & ",tb2.H104212 As tb2_H104212"
        strSQL = strSQL & ",tb2.H104312 As tb2_H104312"
        strSQL = strSQL & ",tb2.H104412 As tb2_H104412"
        strSQL = strSQL & ",tb2.H104812 As tb2_H104812"
        strSQL = strSQL & ",tb2.H104912 As tb2_H104912"
        strSQL = strSQL & ",tb2.H104612 As tb2_H104612"
        strSQL = strSQL & ",tb2.H104712 As tb2_H104712"
        strSQL = strSQL & ",tb2.H104013 As tb2_H104013"
        strSQL = strSQL & ",tb2.H104113 As tb2_H104113"
        strSQL = strSQL & ",tb2.H104213 As tb2_H104213"
        strSQL = strSQL & ",tb2.H104313 As tb2_H104313"
        strSQL = strSQL & ",tb2.H104413 As tb2_H104413"
        strSQL = strSQL & ",tb2.H104813 As tb2_H104813"
        strSQL = strSQL & ",tb2.H104913 As tb2_H104913"
        strSQL = strSQL & ",tb2.H104613 As tb2_H104613"
        strSQL = strSQL & ",tb2.H104713 As tb2_H104713"
        strSQL = strSQL & ",tb2.H104014 As tb2_H104014"
        strSQL = strSQL & ",tb2.H104114 As tb2_H104114"
        strSQL = strSQL & ",tb2.H104214 As tb2_H104214"
        strSQL = strSQL & ",tb2.H104314 As tb2_H104314"
        strSQL = strSQL & ",tb2.H104414 As tb2_H104414"
        strSQL = strSQL & ",tb2.H104814 As tb2_H104814"
        strSQL = strSQL & ",tb2.H104914 As tb2_H104914"
        strSQL = strSQL & ",tb2.H104614 As tb2_H104614"
        strSQL = strSQL & ",tb2.H104714 As tb2_H104714"
        strSQL = strSQL & ",tb2.H104015 As tb2_H104015"
        strSQL = strSQL & ",tb2.H104115 As tb2_H104115"
        strSQL = strSQL & ",tb2.H104215 As tb2_H104215"
        strSQL = strSQL & ",tb2.H104315 As tb2_H104315"
        strSQL = strSQL & ",tb2.H104415 As tb2_H104415"
        strSQL = strSQL & ",tb2.H104815 As tb2_H104815"
        strSQL = strSQL & ",tb2.H104915 As tb2_H104915"
        strSQL = strSQL & ",tb2.H104615 As tb2_H104615"
        strSQL = strSQL & ",tb2.H104715 As tb2_H104715"
        ' These six tb2 columns are read by alias after the fifteenth tb2 group and before any tb1
        ' value, matching the header position of the H120x names.
        strSQL = strSQL & ",tb2.H1201 As tb2_H1201"
        strSQL = strSQL & ",tb2.H1203 As tb2_H1203"
        strSQL = strSQL & ",tb2.H1204 As tb2_H1204"
        strSQL = strSQL & ",tb2.H1208 As tb2_H1208"
        strSQL = strSQL & ",tb2.H1209 As tb2_H1209"
        strSQL = strSQL & ",tb2.H1207 As tb2_H1207"

        ' HENY08003A drives the query: its NENDO, TCD and HCD are filtered and sorted. HENY08001A
        ' is joined only to supply the tb2 columns.
        strSQL = strSQL & " from HENY08003A As tb1 "
        ' Because this is an inner join on all three keys, a tb1 row with no tb2 partner for the
        ' same NENDO, TCD and HCD produces no CSV line. Several tb2 rows for one key would each
        ' produce a separate line.
        strSQL = strSQL & " INNER JOIN HENY08001A As tb2 On tb1.NENDO =  tb2.NENDO AND tb1.TCD =  tb2.TCD AND tb1.HCD =  tb2.HCD"
        ' Embedded single quotes in NENDO are doubled, so 20'19 becomes '20''19'. Val keeps the
        ' leading number: "13" and "013" both give 13, and "abc" gives 0. The g選択 literal appears
        ' in both OR branches, so mode 0 keys on the given HCD and mode 1 on SEL = 1 in 保険者マスタ.
        ' When no master row exists, the subquery yields NULL and the row is excluded. In both
        ' modes HCD is also limited to 1 through 299, with 001 read as the number 1.
        strSQL = strSQL & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " &
                     " and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " &
                     " and  ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) " &
                     "or  ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1)) " &
                     "and tb1.HCD between 001 and 299 "
        ' NENDO is fixed by the WHERE clause, so rows come out in ascending HCD order. For
        ' example, HCD 3, 12 and 150 are written in that sequence, which matters mainly in mode 1,
        ' where several HCD values can match.
        strSQL = strSQL & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' The result starts as False and is replaced by True only at the very end, after the Try
        ' block completes without an exception.
        HY070AZCV = False

        ' The writer is created before the Try, so a bad path or a locked file throws straight to
        ' the caller without the HY070AZCV prefix and without the Finally processing. Passing
        ' False truncates any existing file at pPATH. Code page 932 encodes both the Japanese
        ' header names and the data.
        Dim MySw As New System.IO.StreamWriter(pPATH, False, System.Text.Encoding.GetEncoding(932))
        ' fileOpen stays True until the normal Close inside the Try. The Finally block therefore closes
        ' the writer only when the Try body failed before that point. The file must be closed
        ' there before the empty-file check can delete it.
        fileOpen = True
        ' Everything from the header onward runs inside the Try. Any failure there is wrapped by
        ' the Catch and still passes through the Finally block for closing and the empty-file
        ' check.
        Try

            ' The header is written even when the query later returns no rows. In that case the
            ' deletion in Finally removes the file again, so a header-only file is not left
            ' behind.
            strLine = ""
            ' Each header name is wrapped in double quotes, hence the doubled quote characters in
            ' every literal. The line has 285 fields: year, HCD and name, then 135 H1 group names
            ' and six H120x names, then 135 H2 group names and six H220x names.
            strLine = strLine & """年度"""
            strLine = strLine & ",""保険者番号"""
            strLine = strLine & ",""保険者名"""
            ' Group names are numbered by output position, not copied from the database columns.
            ' Group k of tb2 is named H1, then 3+k as two digits, then the column's fourth digit.
            ' For example, tb2.H104203 is group 03 with digit 2, which gives H1062, and
            ' tb2.H104715 gives H1187.
            strLine = strLine & ",""H1040"""
            strLine = strLine & ",""H1041"""
            strLine = strLine & ",""H1042"""
            strLine = strLine & ",""H1043"""
            strLine = strLine & ",""H1044"""
            strLine = strLine & ",""H1048"""
            strLine = strLine & ",""H1049"""
            strLine = strLine & ",""H1046"""
            strLine = strLine & ",""H1047"""
            strLine = strLine & ",""H1050"""
            strLine = strLine & ",""H1051"""
            strLine = strLine & ",""H1052"""
            strLine = strLine & ",""H1053"""
            strLine = strLine & ",""H1054"""
            strLine = strLine & ",""H1058"""
            strLine = strLine & ",""H1059"""
            strLine = strLine & ",""H1056"""
            strLine = strLine & ",""H1057"""
            strLine = strLine & ",""H1060"""
            strLine = strLine & ",""H1061"""
            strLine = strLine & ",""H1062"""
            strLine = strLine & ",""H1063"""
            strLine = strLine & ",""H1064"""
            strLine = strLine & ",""H1068"""
            strLine = strLine & ",""H1069"""
            strLine = strLine & ",""H1066"""
            strLine = strLine & ",""H1067"""
            strLine = strLine & ",""H1070"""
            strLine = strLine & ",""H1071"""
            strLine = strLine & ",""H1072"""
            strLine = strLine & ",""H1073"""
            strLine = strLine & ",""H1074"""
            strLine = strLine & ",""H1078"""
            strLine = strLine & ",""H1079"""
            strLine = strLine & ",""H1076"""
            strLine = strLine & ",""H1077"""
            strLine = strLine & ",""H1080"""
            strLine = strLine & ",""H1081"""
            strLine = strLine & ",""H1082"""
            strLine = strLine & ",""H1083"""
            strLine = strLine & ",""H1084"""
            strLine = strLine & ",""H1088"""
            strLine = strLine & ",""H1089"""
            strLine = strLine & ",""H1086"""
            strLine = strLine & ",""H1087"""
            strLine = strLine & ",""H1090"""
            strLine = strLine & ",""H1091"""
            strLine = strLine & ",""H1092"""
            strLine = strLine & ",""H1093"""
            strLine = strLine & ",""H1094"""
            strLine = strLine & ",""H1098"""
            strLine = strLine & ",""H1099"""
            strLine = strLine & ",""H1096"""
            strLine = strLine & ",""H1097"""
            strLine = strLine & ",""H1100"""
            strLine = strLine & ",""H1101"""
            strLine = strLine & ",""H1102"""
            strLine = strLine & ",""H1103"""
            strLine = strLine & ",""H1104"""
            strLine = strLine & ",""H1108"""
            strLine = strLine & ",""H1109"""
            strLine = strLine & ",""H1106"""
            strLine = strLine & ",""H1107"""
            strLine = strLine & ",""H1110"""
            strLine = strLine & ",""H1111"""
            strLine = strLine & ",""H1112"""
            strLine = strLine & ",""H1113"""
            strLine = strLine & ",""H1114"""
            strLine = strLine & ",""H1118"""
            strLine = strLine & ",""H1119"""
            strLine = strLine & ",""H1116"""
            strLine = strLine & ",""H1117"""
            strLine = strLine & ",""H1120"""
            strLine = strLine & ",""H1121"""
            strLine = strLine & ",""H1122"""
            strLine = strLine & ",""H1123"""
            strLine = strLine & ",""H1124"""
            strLine = strLine & ",""H1128"""
            strLine = strLine & ",""H1129"""
            strLine = strLine & ",""H1126"""
            strLine = strLine & ",""H1127"""
            strLine = strLine & ",""H1130"""
            strLine = strLine & ",""H1131"""
            strLine = strLine & ",""H1132"""
            strLine = strLine & ",""H1133"""
            strLine = strLine & ",""H1134"""
            strLine = strLine & ",""H1138"""
            strLine = strLine & ",""H1139"""
            strLine = strLine & ",""H1136"""
            strLine = strLine & ",""H1137"""
            strLine = strLine & ",""H1140"""
            strLine = strLine & ",""H1141"""
            strLine = strLine & ",""H1142"""
            strLine = strLine & ",""H1143"""
            strLine = strLine & ",""H1144"""
            strLine = strLine & ",""H1148"""
            strLine = strLine & ",""H1149"""
            strLine = strLine & ",""H1146"""
            strLine = strLine & ",""H1147"""
            strLine = strLine & ",""H1150"""
            strLine = strLine & ",""H1151"""
            strLine = strLine & ",""H1152"""
            strLine = strLine & ",""H1153"""
            strLine = strLine & ",""H1154"""
            strLine = strLine & ",""H1158"""
            strLine = strLine & ",""H1159"""
            strLine = strLine & ",""H1156"""
            strLine = strLine & ",""H1157"""
            strLine = strLine & ",""H1160"""
            strLine = strLine & ",""H1161"""
            strLine = strLine & ",""H1162"""
            strLine = strLine & ",""H1163"""
            strLine = strLine & ",""H1164"""
            strLine = strLine & ",""H1168"""
            strLine = strLine & ",""H1169"""
            strLine = strLine & ",""H1166"""
            strLine = strLine & ",""H1167"""
            strLine = strLine & ",""H1170"""
            strLine = strLine & ",""H1171"""
            strLine = strLine & ",""H1172"""
            strLine = strLine & ",""H1173"""
            strLine = strLine & ",""H1174"""
            strLine = strLine & ",""H1178"""
            strLine = strLine & ",""H1179"""
            strLine = strLine & ",""H1176"""
            strLine = strLine & ",""H1177"""
            strLine = strLine & ",""H1180"""
            strLine = strLine & ",""H1181"""
            strLine = strLine & ",""H1182"""
            strLine = strLine & ",""H1183"""
            strLine = strLine & ",""H1184"""
            strLine = strLine & ",""H1188"""
            strLine = strLine & ",""H1189"""
            strLine = strLine & ",""H1186"""
            strLine = strLine & ",""H1187"""
            ' The six H120x names keep their database suffixes unchanged. Their order matches the
            ' tb2_H120x reads that follow the fifteenth tb2 group in the row code.
            strLine = strLine & ",""H1201"""
            strLine = strLine & ",""H1203"""
            strLine = strLine & ",""H1204"""
            strLine = strLine & ",""H1208"""
            strLine = strLine & ",""H1209"""
            strLine = strLine & ",""H1207"""
            ' The second block uses the same numbering rule with H2 in front, so tb1.H204201
            ' becomes H2042 and tb1.H204615 becomes H2186. As a result the tb1 values come after
            ' the tb2 values on every line, even though tb1 is listed first in the SELECT.
            strLine = strLine & ",""H2040"""
            strLine = strLine & ",""H2041"""
            strLine = strLine & ",""H2042"""
            strLine = strLine & ",""H2043"""
            strLine = strLine & ",""H2044"""
            strLine = strLine & ",""H2048"""
            strLine = strLine & ",""H2049"""
            strLine = strLine & ",""H2046"""
            strLine = strLine & ",""H2047"""
            strLine = strLine & ",""H2050"""
            strLine = strLine & ",""H2051"""
            strLine = strLine & ",""H2052"""
            strLine = strLine & ",""H2053"""
            strLine = strLine & ",""H2054"""
            strLine = strLine & ",""H2058"""
            strLine = strLine & ",""H2059"""
            strLine = strLine & ",""H2056"""
            strLine = strLine & ",""H2057"""
            strLine = strLine & ",""H2060"""
            strLine = strLine & ",""H2061"""
            strLine = strLine & ",""H2062"""
            strLine = strLine & ",""H2063"""
            strLine = strLine & ",""H2064"""
            strLine = strLine & ",""H2068"""
            strLine = strLine & ",""H2069"""
            strLine = strLine & ",""H2066"""
            strLine = strLine & ",""H2067"""
            strLine = strLine & ",""H2070"""
            strLine = strLine & ",""H2071"""
            strLine = strLine & ",""H2072"""
            strLine = strLine & ",""H2073"""
            strLine = strLine & ",""H2074"""
            strLine = strLine & ",""H2078"""
            strLine = strLine & ",""H2079"""
            strLine = strLine & ",""H2076"""
            strLine = strLine & ",""H2077"""
            strLine = strLine & ",""H2080"""
            strLine = strLine & ",""H2081"""
            strLine = strLine & ",""H2082"""
            strLine = strLine & ",""H2083"""
            strLine = strLine & ",""H2084"""
            strLine = strLine & ",""H2088"""
            strLine = strLine & ",""H2089"""
            strLine = strLine & ",""H2086"""
            strLine = strLine & ",""H2087"""
            strLine = strLine & ",""H2090"""
            strLine = strLine & ",""H2091"""
            strLine = strLine & ",""H2092"""
            strLine = strLine & ",""H2093"""
            strLine = strLine & ",""H2094"""
            strLine = strLine & ",""H2098"""
            strLine = strLine & ",""H2099"""
            strLine = strLine & ",""H2096"""
            strLine = strLine & ",""H2097"""
            strLine = strLine & ",""H2100"""
            strLine = strLine & ",""H2101"""
            strLine = strLine & ",""H2102"""
            strLine = strLine & ",""H2103"""
            strLine = strLine & ",""H2104"""
            strLine = strLine & ",""H2108"""
            strLine = strLine & ",""H2109"""
            strLine = strLine & ",""H2106"""
            strLine = strLine & ",""H2107"""
            strLine = strLine & ",""H2110"""
            strLine = strLine & ",""H2111"""
            strLine = strLine & ",""H2112"""
            strLine = strLine & ",""H2113"""
            strLine = strLine & ",""H2114"""
            strLine = strLine & ",""H2118"""
            strLine = strLine & ",""H2119"""
            strLine = strLine & ",""H2116"""
            strLine = strLine & ",""H2117"""
            strLine = strLine & ",""H2120"""
            strLine = strLine & ",""H2121"""
            strLine = strLine & ",""H2122"""
            strLine = strLine & ",""H2123"""
            strLine = strLine & ",""H2124"""
            strLine = strLine & ",""H2128"""
            strLine = strLine & ",""H2129"""
            strLine = strLine & ",""H2126"""
            strLine = strLine & ",""H2127"""
            strLine = strLine & ",""H2130"""
            strLine = strLine & ",""H2131"""
            strLine = strLine & ",""H2132"""
            strLine = strLine & ",""H2133"""
            strLine = strLine & ",""H2134"""
            strLine = strLine & ",""H2138"""
            strLine = strLine & ",""H2139"""
            strLine = strLine & ",""H2136"""
            strLine = strLine & ",""H2137"""
            strLine = strLine & ",""H2140"""
            strLine = strLine & ",""H2141"""
            strLine = strLine & ",""H2142"""
            strLine = strLine & ",""H2143"""
            strLine = strLine & ",""H2144"""
            strLine = strLine & ",""H2148"""
            strLine = strLine & ",""H2149"""
            strLine = strLine & ",""H2146"""
            strLine = strLine & ",""H2147"""
            strLine = strLine & ",""H2150"""
            strLine = strLine & ",""H2151"""
            strLine = strLine & ",""H2152"""
            strLine = strLine & ",""H2153"""
            strLine = strLine & ",""H2154"""
            strLine = strLine & ",""H2158"""
            strLine = strLine & ",""H2159"""
            strLine = strLine & ",""H2156"""
            strLine = strLine & ",""H2157"""
            strLine = strLine & ",""H2160"""
            strLine = strLine & ",""H2161"""
            strLine = strLine & ",""H2162"""
            strLine = strLine & ",""H2163"""
            strLine = strLine & ",""H2164"""
            strLine = strLine & ",""H2168"""
            strLine = strLine & ",""H2169"""
            strLine = strLine & ",""H2166"""
            strLine = strLine & ",""H2167"""
            strLine = strLine & ",""H2170"""
            strLine = strLine & ",""H2171"""
            strLine = strLine & ",""H2172"""
            strLine = strLine & ",""H2173"""
            strLine = strLine & ",""H2174"""
            strLine = strLine & ",""H2178"""
            strLine = strLine & ",""H2179"""
            strLine = strLine & ",""H2176"""
            strLine = strLine & ",""H2177"""
            strLine = strLine & ",""H2180"""
            strLine = strLine & ",""H2181"""
            strLine = strLine & ",""H2182"""
            strLine = strLine & ",""H2183"""
            strLine = strLine & ",""H2184"""
            strLine = strLine & ",""H2188"""
            strLine = strLine & ",""H2189"""
            strLine = strLine & ",""H2186"""
            strLine = strLine & ",""H2187"""
            ' The header ends with the six H220x names, which mirror the last six reads in the row
            ' loop.
            strLine = strLine & ",""H2201"""
            strLine = strLine & ",""H2203"""
            strLine = strLine & ",""H2204"""
            strLine = strLine & ",""H2208"""
            strLine = strLine & ",""H2209"""
            strLine = strLine & ",""H2207"""
            ' The header goes out as built, while each data line is passed through CNM_CUT before
            ' it is written.
            MySw.WriteLine(strLine)

            ' The reader returned here is walked forward once. An exception from this call reaches
            ' the Catch below, and dbReader then stays Nothing for the Finally block.
            dbReader = DBJ.ExecuteSql2(strSQL, -1)

            ' When the query matches nothing, the loop is skipped and cntRec stays 0. Only the
            ' header has been written at that point, and the Finally block deletes the file.
            If dbReader.HasRows Then
                ' Each Read advances one row, and the loop ends when Read returns False. Every
                ' matched row therefore produces exactly one written line, in ORDER BY sequence.
                Do Until dbReader.Read = False

                    ' Each row rebuilds the line from empty. Fields must be appended in the same
                    ' order as the header names, because only position links a value to its header
                    ' name.
                    strLine = ""
                    ' With Option Strict Off, the reader's Object is compared to the string
                    ' late-bound. A NENDO equal to 2019/01/01 is moved five months forward by
                    ' DateAdd with interval "M", to 2019/06/01, before GetWareki2 formats it with
                    ' the ggJJ年度 pattern. The result is wrapped in double quotes.
                    If dbReader("tb1_NENDO") = "2019/01/01" Then
                        strLine = strLine & """" & GetWareki2(DateAdd("M", 5, dbReader("tb1_NENDO")), "ggJJ年度") & """" '年度
                    Else
                        ' Any other NENDO goes to GetWareki2 without adjustment, so for those rows
                        ' the first field depends only on the stored value.
                        strLine = strLine & """" & GetWareki2(dbReader("tb1_NENDO"), "ggJJ年度") & """" '年度
                    End If

                    ' The HCD is written unquoted and zero-padded by formatting its Val result
                    ' with 000, so 7 becomes 007 and 123 stays 123. Within the filtered range of 1
                    ' to 299, that is always exactly three digits.
                    strLine = strLine & "," & Val(dbReader("tb1_HCD")).ToString("000")
                    ' The name field comes from Refer, called with 保険者マスタ, HNM and the condition
                    ' TCD=… AND HCD=… for the current row. The If operator short-circuits, so the
                    ' same lookup runs up to three times per row: to test for DBNull, to test for
                    ' empty text, and to fetch the value. DBNull or empty text leaves an empty
                    ' field, and anything else is wrapped in double quotes.
                    strLine = strLine & "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & dbReader("tb1_TCD") & " AND " & "HCD" & "=" & dbReader("tb1_HCD"))) = False,
                                    If(Refer("保険者マスタ", "HNM", "TCD=" & dbReader("tb1_TCD") & " AND " & "HCD" & "=" & dbReader("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & dbReader("tb1_TCD") & " AND " & "HCD" & "=" & dbReader("tb1_HCD")) & """", ""), "")
                    '→３頁目（個別項目）
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104001")) = False, If(dbReader("tb2_H104001") <> "", """" & dbReader("tb2_H104001") & """", ""), "")    'H1040
                    ' After the name come the tb2 values. In each group, only the first column is
                    ' quoted: it is quoted when present and non-empty, and left as an empty field
                    ' when DBNull or empty, as for H1040 here. The other columns are appended as
                    ' the reader returns them, except the third and eighth, which are reformatted
                    ' as decimals.
                    strLine = strLine & "," & dbReader("tb2_H104101")    'H1041
                    ' decimal.Parse receives the reader value converted to text under the current
                    ' culture, and the result is written with exactly four decimal places. For
                    ' example, 12.3 becomes 12.3000 and 5 becomes 5.0000. A DBNull or non-numeric
                    ' value throws here, which ends the export through the Catch.
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104201")).ToString("0.0000")    'H1042
                    strLine = strLine & "," & dbReader("tb2_H104301")    'H1043
                    strLine = strLine & "," & dbReader("tb2_H104401")    'H1044
                    ' In both header and row, H1048 and H1049 come before H1046 and H1047. This
                    ' follows the in-group order 0, 1, 2, 3, 4, 8, 9, 6, 7, and keeping that order
                    ' in step between header and row keeps each value under its own name.
                    strLine = strLine & "," & dbReader("tb2_H104801")    'H1048
                    strLine = strLine & "," & dbReader("tb2_H104901")    'H1049
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104601")).ToString("0.0000")    'H1046
                    strLine = strLine & "," & dbReader("tb2_H104701")    'H1047
                    ' The second group starts here with the same nine-step layout as the first.
                    ' Only the two-digit suffix changes, from 01 up to 15.
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104002")) = False, If(dbReader("tb2_H104002") <> "", """" & dbReader("tb2_H104002") & """", ""), "")    'H1050
                    strLine = strLine & "," & dbReader("tb2_H104102")    'H1051
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104202")).ToString("0.0000")    'H1052
                    strLine = strLine & "," & dbReader("tb2_H104302")    'H1053
                    strLine = strLine & "," & dbReader("tb2_H104402")    'H1054
                    strLine = strLine & "," & dbReader("tb2_H104802")    'H1058
                    strLine = strLine & "," & dbReader("tb2_H104902")    'H1059
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104602")).ToString("0.0000")    'H1056
                    strLine = strLine & "," & dbReader("tb2_H104702")    'H1057
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104003")) = False, If(dbReader("tb2_H104003") <> "", """" & dbReader("tb2_H104003") & """", ""), "")    'H1060
                    strLine = strLine & "," & dbReader("tb2_H104103")    'H1061
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104203")).ToString("0.0000")    'H1062
                    strLine = strLine & "," & dbReader("tb2_H104303")    'H1063
                    strLine = strLine & "," & dbReader("tb2_H104403")    'H1064
                    strLine = strLine & "," & dbReader("tb2_H104803")    'H1068
                    strLine = strLine & "," & dbReader("tb2_H104903")    'H1069
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104603")).ToString("0.0000")    'H1066
                    strLine = strLine & "," & dbReader("tb2_H104703")    'H1067
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104004")) = False, If(dbReader("tb2_H104004") <> "", """" & dbReader("tb2_H104004") & """", ""), "")    'H1070
                    strLine = strLine & "," & dbReader("tb2_H104104")    'H1071
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104204")).ToString("0.0000")    'H1072
                    strLine = strLine & "," & dbReader("tb2_H104304")    'H1073
                    strLine = strLine & "," & dbReader("tb2_H104404")    'H1074
                    strLine = strLine & "," & dbReader("tb2_H104804")    'H1078
                    strLine = strLine & "," & dbReader("tb2_H104904")    'H1079
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104604")).ToString("0.0000")    'H1076
                    strLine = strLine & "," & dbReader("tb2_H104704")    'H1077
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104005")) = False, If(dbReader("tb2_H104005") <> "", """" & dbReader("tb2_H104005") & """", ""), "")    'H1080
                    strLine = strLine & "," & dbReader("tb2_H104105")    'H1081
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104205")).ToString("0.0000")    'H1082
                    strLine = strLine & "," & dbReader("tb2_H104305")    'H1083
                    strLine = strLine & "," & dbReader("tb2_H104405")    'H1084
                    strLine = strLine & "," & dbReader("tb2_H104805")    'H1088
                    strLine = strLine & "," & dbReader("tb2_H104905")    'H1089
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104605")).ToString("0.0000")    'H1086
                    strLine = strLine & "," & dbReader("tb2_H104705")    'H1087
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104006")) = False, If(dbReader("tb2_H104006") <> "", """" & dbReader("tb2_H104006") & """", ""), "")    'H1090
                    strLine = strLine & "," & dbReader("tb2_H104106")    'H1091
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104206")).ToString("0.0000")    'H1092
                    strLine = strLine & "," & dbReader("tb2_H104306")    'H1093
                    strLine = strLine & "," & dbReader("tb2_H104406")    'H1094
                    strLine = strLine & "," & dbReader("tb2_H104806")    'H1098
                    strLine = strLine & "," & dbReader("tb2_H104906")    'H1099
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104606")).ToString("0.0000")    'H1096
                    strLine = strLine & "," & dbReader("tb2_H104706")    'H1097
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104007")) = False, If(dbReader("tb2_H104007") <> "", """" & dbReader("tb2_H104007") & """", ""), "")    'H1100
                    strLine = strLine & "," & dbReader("tb2_H104107")    'H1101
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104207")).ToString("0.0000")    'H1102
                    strLine = strLine & "," & dbReader("tb2_H104307")    'H1103
                    strLine = strLine & "," & dbReader("tb2_H104407")    'H1104
                    strLine = strLine & "," & dbReader("tb2_H104807")    'H1108
                    strLine = strLine & "," & dbReader("tb2_H104907")    'H1109
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104607")).ToString("0.0000")    'H1106
                    strLine = strLine & "," & dbReader("tb2_H104707")    'H1107
                    ' An example of the mapping: the eighth group's text column tb2_H104008 lands
                    ' under header H1110. It is quoted when non-empty, and a DBNull or empty value
                    ' leaves just the separating comma.
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104008")) = False, If(dbReader("tb2_H104008") <> "", """" & dbReader("tb2_H104008") & """", ""), "")    'H1110
                    strLine = strLine & "," & dbReader("tb2_H104108")    'H1111
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104208")).ToString("0.0000")    'H1112
                    strLine = strLine & "," & dbReader("tb2_H104308")    'H1113
                    strLine = strLine & "," & dbReader("tb2_H104408")    'H1114
                    strLine = strLine & "," & dbReader("tb2_H104808")    'H1118
                    strLine = strLine & "," & dbReader("tb2_H104908")    'H1119
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104608")).ToString("0.0000")    'H1116
                    strLine = strLine & "," & dbReader("tb2_H104708")    'H1117
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104009")) = False, If(dbReader("tb2_H104009") <> "", """" & dbReader("tb2_H104009") & """", ""), "")    'H1120
                    strLine = strLine & "," & dbReader("tb2_H104109")    'H1121
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104209")).ToString("0.0000")    'H1122
                    strLine = strLine & "," & dbReader("tb2_H104309")    'H1123
                    strLine = strLine & "," & dbReader("tb2_H104409")    'H1124
                    strLine = strLine & "," & dbReader("tb2_H104809")    'H1128
                    strLine = strLine & "," & dbReader("tb2_H104909")    'H1129
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104609")).ToString("0.0000")    'H1126
                    strLine = strLine & "," & dbReader("tb2_H104709")    'H1127
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104010")) = False, If(dbReader("tb2_H104010") <> "", """" & dbReader("tb2_H104010") & """", ""), "")    'H1130
                    strLine = strLine & "," & dbReader("tb2_H104110")    'H1131
                    ' Another worked case: tb2_H104210 is digit 2 of group 10, so it sits under
                    ' H1132 (10 + 3 = 13), written with four decimals.
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104210")).ToString("0.0000")    'H1132
                    strLine = strLine & "," & dbReader("tb2_H104310")    'H1133
                    strLine = strLine & "," & dbReader("tb2_H104410")    'H1134
                    strLine = strLine & "," & dbReader("tb2_H104810")    'H1138
                    strLine = strLine & "," & dbReader("tb2_H104910")    'H1139
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104610")).ToString("0.0000")    'H1136
                    strLine = strLine & "," & dbReader("tb2_H104710")    'H1137
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104011")) = False, If(dbReader("tb2_H104011") <> "", """" & dbReader("tb2_H104011") & """", ""), "")    'H1140
                    strLine = strLine & "," & dbReader("tb2_H104111")    'H1141
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104211")).ToString("0.0000")    'H1142
                    strLine = strLine & "," & dbReader("tb2_H104311")    'H1143
                    strLine = strLine & "," & dbReader("tb2_H104411")    'H1144
                    strLine = strLine & "," & dbReader("tb2_H104811")    'H1148
                    strLine = strLine & "," & dbReader("tb2_H104911")    'H1149
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104611")).ToString("0.0000")    'H1146
                    strLine = strLine & "," & dbReader("tb2_H104711")    'H1147
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104012")) = False, If(dbReader("tb2_H104012") <> "", """" & dbReader("tb2_H104012") & """", ""), "")    'H1150
                    strLine = strLine & "," & dbReader("tb2_H104112")    'H1151
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104212")).ToString("0.0000")    'H1152
                    strLine = strLine & "," & dbReader("tb2_H104312")    'H1153
                    strLine = strLine & "," & dbReader("tb2_H104412")    'H1154
                    strLine = strLine & "," & dbReader("tb2_H104812")    'H1158
                    strLine = strLine & "," & dbReader("tb2_H104912")    'H1159
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104612")).ToString("0.0000")    'H1156
                    strLine = strLine & "," & dbReader("tb2_H104712")    'H1157
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104013")) = False, If(dbReader("tb2_H104013") <> "", """" & dbReader("tb2_H104013") & """", ""), "")    'H1160
                    strLine = strLine & "," & dbReader("tb2_H104113")    'H1161
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104213")).ToString("0.0000")    'H1162
                    strLine = strLine & "," & dbReader("tb2_H104313")    'H1163
                    strLine = strLine & "," & dbReader("tb2_H104413")    'H1164
                    strLine = strLine & "," & dbReader("tb2_H104813")    'H1168
                    strLine = strLine & "," & dbReader("tb2_H104913")    'H1169
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104613")).ToString("0.0000")    'H1166
                    strLine = strLine & "," & dbReader("tb2_H104713")    'H1167
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104014")) = False, If(dbReader("tb2_H104014") <> "", """" & dbReader("tb2_H104014") & """", ""), "")    'H1170
                    strLine = strLine & "," & dbReader("tb2_H104114")    'H1171
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104214")).ToString("0.0000")    'H1172
                    strLine = strLine & "," & dbReader("tb2_H104314")    'H1173
                    strLine = strLine & "," & dbReader("tb2_H104414")    'H1174
                    strLine = strLine & "," & dbReader("tb2_H104814")    'H1178
                    strLine = strLine & "," & dbReader("tb2_H104914")    'H1179
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104614")).ToString("0.0000")    'H1176
                    strLine = strLine & "," & dbReader("tb2_H104714")    'H1177
                    ' The fifteenth group closes the tb2 block. Its H1180 through H1187 fields end
                    ' the 135 group values before the six H120x fields.
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb2_H104015")) = False, If(dbReader("tb2_H104015") <> "", """" & dbReader("tb2_H104015") & """", ""), "")    'H1180
                    strLine = strLine & "," & dbReader("tb2_H104115")    'H1181
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104215")).ToString("0.0000")    'H1182
                    strLine = strLine & "," & dbReader("tb2_H104315")    'H1183
                    strLine = strLine & "," & dbReader("tb2_H104415")    'H1184
                    strLine = strLine & "," & dbReader("tb2_H104815")    'H1188
                    strLine = strLine & "," & dbReader("tb2_H104915")    'H1189
                    strLine = strLine & "," & decimal.Parse(dbReader("tb2_H104615")).ToString("0.0000")    'H1186
                    strLine = strLine & "," & dbReader("tb2_H104715")    'H1187
                    ' The six H120x values are appended as read, with no quoting or number
                    ' formatting, in the same 01, 03, 04, 08, 09, 07 order that the header uses.
                    strLine = strLine & "," & dbReader("tb2_H1201")    'H1201
                    strLine = strLine & "," & dbReader("tb2_H1203")    'H1203
                    strLine = strLine & "," & dbReader("tb2_H1204")    'H1204
                    strLine = strLine & "," & dbReader("tb2_H1208")    'H1208
                    strLine = strLine & "," & dbReader("tb2_H1209")    'H1209
                    strLine = strLine & "," & dbReader("tb2_H1207")    'H1207


                    '保険者票項目
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204001")) = False, If(dbReader("tb1_H204001") <> "", """" & dbReader("tb1_H204001") & """", ""), "")    'H2040
                    ' The tb1 block repeats the tb2 layout under the H2 names. The first column of
                    ' each group is quoted only when non-empty, the third and eighth are parsed to
                    ' four decimals, and the rest are written as read. Its fields start right
                    ' after the six H120x values.
                    strLine = strLine & "," & dbReader("tb1_H204101")    'H2041
                    ' The same decimal rule applies here: 0.5 is written as 0.5000. A DBNull value
                    ' throws, and the file then keeps the lines already written, as the Finally
                    ' block shows.
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204201")).ToString("0.0000")    'H2042
                    strLine = strLine & "," & dbReader("tb1_H204301")    'H2043
                    strLine = strLine & "," & dbReader("tb1_H204401")    'H2044
                    strLine = strLine & "," & dbReader("tb1_H204801")    'H2048
                    strLine = strLine & "," & dbReader("tb1_H204901")    'H2049
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204601")).ToString("0.0000")    'H2046
                    strLine = strLine & "," & dbReader("tb1_H204701")    'H2047
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204002")) = False, If(dbReader("tb1_H204002") <> "", """" & dbReader("tb1_H204002") & """", ""), "")    'H2050
                    strLine = strLine & "," & dbReader("tb1_H204102")    'H2051
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204202")).ToString("0.0000")    'H2052
                    strLine = strLine & "," & dbReader("tb1_H204302")    'H2053
                    strLine = strLine & "," & dbReader("tb1_H204402")    'H2054
                    strLine = strLine & "," & dbReader("tb1_H204802")    'H2058
                    strLine = strLine & "," & dbReader("tb1_H204902")    'H2059
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204602")).ToString("0.0000")    'H2056
                    strLine = strLine & "," & dbReader("tb1_H204702")    'H2057
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204003")) = False, If(dbReader("tb1_H204003") <> "", """" & dbReader("tb1_H204003") & """", ""), "")    'H2060
                    strLine = strLine & "," & dbReader("tb1_H204103")    'H2061
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204203")).ToString("0.0000")    'H2062
                    strLine = strLine & "," & dbReader("tb1_H204303")    'H2063
                    strLine = strLine & "," & dbReader("tb1_H204403")    'H2064
                    strLine = strLine & "," & dbReader("tb1_H204803")    'H2068
                    strLine = strLine & "," & dbReader("tb1_H204903")    'H2069
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204603")).ToString("0.0000")    'H2066
                    strLine = strLine & "," & dbReader("tb1_H204703")    'H2067
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204004")) = False, If(dbReader("tb1_H204004") <> "", """" & dbReader("tb1_H204004") & """", ""), "")    'H2070
                    strLine = strLine & "," & dbReader("tb1_H204104")    'H2071
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204204")).ToString("0.0000")    'H2072
                    strLine = strLine & "," & dbReader("tb1_H204304")    'H2073
                    strLine = strLine & "," & dbReader("tb1_H204404")    'H2074
                    strLine = strLine & "," & dbReader("tb1_H204804")    'H2078
                    strLine = strLine & "," & dbReader("tb1_H204904")    'H2079
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204604")).ToString("0.0000")    'H2076
                    strLine = strLine & "," & dbReader("tb1_H204704")    'H2077
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204005")) = False, If(dbReader("tb1_H204005") <> "", """" & dbReader("tb1_H204005") & """", ""), "")    'H2080
                    strLine = strLine & "," & dbReader("tb1_H204105")    'H2081
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204205")).ToString("0.0000")    'H2082
                    strLine = strLine & "," & dbReader("tb1_H204305")    'H2083
                    strLine = strLine & "," & dbReader("tb1_H204405")    'H2084
                    strLine = strLine & "," & dbReader("tb1_H204805")    'H2088
                    strLine = strLine & "," & dbReader("tb1_H204905")    'H2089
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204605")).ToString("0.0000")    'H2086
                    strLine = strLine & "," & dbReader("tb1_H204705")    'H2087
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204006")) = False, If(dbReader("tb1_H204006") <> "", """" & dbReader("tb1_H204006") & """", ""), "")    'H2090
                    strLine = strLine & "," & dbReader("tb1_H204106")    'H2091
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204206")).ToString("0.0000")    'H2092
                    strLine = strLine & "," & dbReader("tb1_H204306")    'H2093
                    strLine = strLine & "," & dbReader("tb1_H204406")    'H2094
                    strLine = strLine & "," & dbReader("tb1_H204806")    'H2098
                    strLine = strLine & "," & dbReader("tb1_H204906")    'H2099
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204606")).ToString("0.0000")    'H2096
                    strLine = strLine & "," & dbReader("tb1_H204706")    'H2097
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204007")) = False, If(dbReader("tb1_H204007") <> "", """" & dbReader("tb1_H204007") & """", ""), "")    'H2100
                    strLine = strLine & "," & dbReader("tb1_H204107")    'H2101
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204207")).ToString("0.0000")    'H2102
                    strLine = strLine & "," & dbReader("tb1_H204307")    'H2103
                    strLine = strLine & "," & dbReader("tb1_H204407")    'H2104
                    strLine = strLine & "," & dbReader("tb1_H204807")    'H2108
                    strLine = strLine & "," & dbReader("tb1_H204907")    'H2109
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204607")).ToString("0.0000")    'H2106
                    strLine = strLine & "," & dbReader("tb1_H204707")    'H2107
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204008")) = False, If(dbReader("tb1_H204008") <> "", """" & dbReader("tb1_H204008") & """", ""), "")    'H2110
                    strLine = strLine & "," & dbReader("tb1_H204108")    'H2111
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204208")).ToString("0.0000")    'H2112
                    strLine = strLine & "," & dbReader("tb1_H204308")    'H2113
                    strLine = strLine & "," & dbReader("tb1_H204408")    'H2114
                    strLine = strLine & "," & dbReader("tb1_H204808")    'H2118
                    strLine = strLine & "," & dbReader("tb1_H204908")    'H2119
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204608")).ToString("0.0000")    'H2116
                    strLine = strLine & "," & dbReader("tb1_H204708")    'H2117
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204009")) = False, If(dbReader("tb1_H204009") <> "", """" & dbReader("tb1_H204009") & """", ""), "")    'H2120
                    strLine = strLine & "," & dbReader("tb1_H204109")    'H2121
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204209")).ToString("0.0000")    'H2122
                    strLine = strLine & "," & dbReader("tb1_H204309")    'H2123
                    strLine = strLine & "," & dbReader("tb1_H204409")    'H2124
                    strLine = strLine & "," & dbReader("tb1_H204809")    'H2128
                    strLine = strLine & "," & dbReader("tb1_H204909")    'H2129
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204609")).ToString("0.0000")    'H2126
                    strLine = strLine & "," & dbReader("tb1_H204709")    'H2127
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204010")) = False, If(dbReader("tb1_H204010") <> "", """" & dbReader("tb1_H204010") & """", ""), "")    'H2130
                    strLine = strLine & "," & dbReader("tb1_H204110")    'H2131
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204210")).ToString("0.0000")    'H2132
                    strLine = strLine & "," & dbReader("tb1_H204310")    'H2133
                    ' An example from this block: tb1_H204410 is digit 4 of group 10, so it goes
                    ' under H2134 unchanged.
                    strLine = strLine & "," & dbReader("tb1_H204410")    'H2134
                    strLine = strLine & "," & dbReader("tb1_H204810")    'H2138
                    strLine = strLine & "," & dbReader("tb1_H204910")    'H2139
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204610")).ToString("0.0000")    'H2136
                    strLine = strLine & "," & dbReader("tb1_H204710")    'H2137
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204011")) = False, If(dbReader("tb1_H204011") <> "", """" & dbReader("tb1_H204011") & """", ""), "")    'H2140
                    strLine = strLine & "," & dbReader("tb1_H204111")    'H2141
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204211")).ToString("0.0000")    'H2142
                    strLine = strLine & "," & dbReader("tb1_H204311")    'H2143
                    strLine = strLine & "," & dbReader("tb1_H204411")    'H2144
                    strLine = strLine & "," & dbReader("tb1_H204811")    'H2148
                    strLine = strLine & "," & dbReader("tb1_H204911")    'H2149
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204611")).ToString("0.0000")    'H2146
                    strLine = strLine & "," & dbReader("tb1_H204711")    'H2147
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204012")) = False, If(dbReader("tb1_H204012") <> "", """" & dbReader("tb1_H204012") & """", ""), "")    'H2150
                    strLine = strLine & "," & dbReader("tb1_H204112")    'H2151
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204212")).ToString("0.0000")    'H2152
                    strLine = strLine & "," & dbReader("tb1_H204312")    'H2153
                    strLine = strLine & "," & dbReader("tb1_H204412")    'H2154
                    strLine = strLine & "," & dbReader("tb1_H204812")    'H2158
                    strLine = strLine & "," & dbReader("tb1_H204912")    'H2159
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204612")).ToString("0.0000")    'H2156
                    strLine = strLine & "," & dbReader("tb1_H204712")    'H2157
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204013")) = False, If(dbReader("tb1_H204013") <> "", """" & dbReader("tb1_H204013") & """", ""), "")    'H2160
                    strLine = strLine & "," & dbReader("tb1_H204113")    'H2161
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204213")).ToString("0.0000")    'H2162
                    strLine = strLine & "," & dbReader("tb1_H204313")    'H2163
                    strLine = strLine & "," & dbReader("tb1_H204413")    'H2164
                    strLine = strLine & "," & dbReader("tb1_H204813")    'H2168
                    strLine = strLine & "," & dbReader("tb1_H204913")    'H2169
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204613")).ToString("0.0000")    'H2166
                    strLine = strLine & "," & dbReader("tb1_H204713")    'H2167
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204014")) = False, If(dbReader("tb1_H204014") <> "", """" & dbReader("tb1_H204014") & """", ""), "")    'H2170
                    strLine = strLine & "," & dbReader("tb1_H204114")    'H2171
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204214")).ToString("0.0000")    'H2172
                    strLine = strLine & "," & dbReader("tb1_H204314")    'H2173
                    strLine = strLine & "," & dbReader("tb1_H204414")    'H2174
                    strLine = strLine & "," & dbReader("tb1_H204814")    'H2178
                    strLine = strLine & "," & dbReader("tb1_H204914")    'H2179
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204614")).ToString("0.0000")    'H2176
                    strLine = strLine & "," & dbReader("tb1_H204714")    'H2177
                    ' The fifteenth tb1 group closes the 135 H2 group fields, and the line then
                    ' ends with the six H220x values.
                    strLine = strLine & "," & If(IsDBNull(dbReader("tb1_H204015")) = False, If(dbReader("tb1_H204015") <> "", """" & dbReader("tb1_H204015") & """", ""), "")    'H2180
                    strLine = strLine & "," & dbReader("tb1_H204115")    'H2181
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204215")).ToString("0.0000")    'H2182
                    strLine = strLine & "," & dbReader("tb1_H204315")    'H2183
                    strLine = strLine & "," & dbReader("tb1_H204415")    'H2184
                    strLine = strLine & "," & dbReader("tb1_H204815")    'H2188
                    strLine = strLine & "," & dbReader("tb1_H204915")    'H2189
                    strLine = strLine & "," & decimal.Parse(dbReader("tb1_H204615")).ToString("0.0000")    'H2186
                    strLine = strLine & "," & dbReader("tb1_H204715")    'H2187

                    ' The last six fields are the tb1 H220x values, appended as read in the 01,
                    ' 03, 04, 08, 09, 07 order. After them the line holds 285 fields, matching the
                    ' header count.
                    strLine = strLine & "," & dbReader("tb1_H2201")    'H2201
                    strLine = strLine & "," & dbReader("tb1_H2203")    'H2203
                    strLine = strLine & "," & dbReader("tb1_H2204")    'H2204
                    strLine = strLine & "," & dbReader("tb1_H2208")    'H2208
                    strLine = strLine & "," & dbReader("tb1_H2209")    'H2209
                    strLine = strLine & "," & dbReader("tb1_H2207")    'H2207

                    ' Whatever CNM_CUT returns is written as one line. The counter below rises
                    ' only after a successful write, so an exception here leaves cntRec at the
                    ' number of lines already written.
                    MySw.WriteLine(CNM_CUT(strLine))

                    cntRec = cntRec + 1
                Loop
            End If
            ' On the normal path the writer is closed here, and fileOpen is cleared so the Finally block
            ' does not close it a second time.
            MySw.Close()
            fileOpen = False

        Catch ex As Exception
            ' Any failure inside the Try, whether from the header, the query, a conversion or a
            ' write, is rethrown with the method name prefixed to the message and the original
            ' kept as InnerException. The Finally block still runs before the exception leaves,
            ' and the True assignment is skipped.
            Throw New Exception("HY070AZCV " & ex.Message, ex)
        Finally
            If fileOpen Then MySw.Close()
            'レコードが0件なら
            If (cntRec = 0) And (System.IO.File.Exists(pPATH)) Then
                ' Reached when no data line was written, either because the query found no rows or
                ' because an exception hit before the first write. The header-only file is
                ' removed. File.Exists keeps Delete from being attempted when nothing is at pPATH.
                System.IO.File.Delete(pPATH) 'ファイルを削除
            Else
                ' Otherwise the file stays, even after an exception part way through, and its
                ' data-line count is added to HENCNT. The header is not counted, so a file with
                ' three data rows raises HENCNT by 3.
                HENCNT = HENCNT + cntRec
            End If
            ' The reader is disposed last, after the file decision, and only if ExecuteSql2
            ' returned one.
            If dbReader IsNot Nothing Then dbReader.Dispose()
        End Try
        ' Reached only when the Try finished without throwing, so True is the only result a caller
        ' can receive.
        HY070AZCV = True
    End Function
End Class
