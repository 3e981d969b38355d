' Writes a Shift JIS CSV file at the given path from three report tables joined on year,
' prefecture code and insurer code, one line for each joined row of the chosen year and
' prefecture. The caller picks either one insurer by number or every insurer whose master row has
' the flag value 1, and only insurer codes 1 through 299 qualify in both cases. A fixed header
' line comes first, and then each row is built field by field in the same order, so the SELECT
' list, the header and the row builder must be kept aligned by hand. If the file ends up with no
' data rows it is deleted; otherwise the row count is added to the running total HENCNT. A failure
' reaches the caller as an exception whose message starts with the function name.
Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.Odbc
Partial Public Class FPDCLASShcsvH30

    '****************************************************************************************************************************************
    '*　機能　：　法定報告用データ 0066_この事業の受診状況のH30年度以降のCVSデータファイルを作成する
    '*　引数　：　g選択     ：0=指定の保険者（引数の１と２で指定）
    '*　　　　：　　　　　：1=「介護予防・日常生活支援総合事業保険者マスタ」で「個別指導報告のcsvデータ作成」がON（1）の保険者
    '*　　　　：　P保険者     ：保険者マスタ．保番
    '*　戻値　：　True=正常終了、False=エラー終了
    '****************************************************************************************************************************************
    Public Function HY070ACV1(ByVal g選択 As Integer, ByVal pPATH As String, pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Reader over the joined rows. It stays Nothing until the query runs, so the Finally block
        ' disposes it only when the query was reached; an exception thrown while the header is
        ' being built leaves nothing to dispose.
        Dim RS As OdbcDataReader = Nothing
        ' Holds the whole query text. It is assembled in full before the output file is opened, so
        ' the column list, the join and the filter all exist as one string by the time the query
        ' runs.
        Dim SQL As String = ""
        ' Buffer for one CSV line. It is set back to empty before the header and before each data
        ' row, so no field from the previous row can leak into the next line.
        Dim WW_LINE As String = ""
        ' Counts only the data rows written, not the header. After the loop a value of 0 means the
        ' file is removed, and any other value is added to HENCNT, even when an exception stopped
        ' the loop partway.
        Dim reccnt As Integer = 0
        ' Declared without a value and assigned just before the Try block. If the constructor
        ' throws, the function leaves before the Try is entered, so none of the Close or Delete
        ' logic in Finally runs for that failure.
        Dim sw As System.IO.StreamWriter
        Dim enc As System.Text.Encoding
        ' WW_OPEN is True only while the writer is open and has not yet been closed normally.
        Dim WW_OPEN As Boolean = False

        ' Every selected column gets a table prefix in its alias (tb1_, tb2_, tb3_). Columns with
        ' the same name in different tables stay apart that way, and the row builder reads fields
        ' only by these aliases, so renaming a column here means renaming the matching RS lookup
        ' below as well.
        SQL = "SELECT "
        ' The three key columns serve as join keys, in the filter, in the insurer-name lookup
        ' condition and in the ORDER BY. The row builder prints NENDO and HCD directly and uses
        ' TCD only inside the lookup condition.
        SQL &= " tb1.TCD As tb1_TCD"
        SQL &= ",tb1.NENDO As tb1_NENDO"
        SQL &= ",tb1.HCD As tb1_HCD"
        ' H0012, H0013 and H0016 come from tb1, while the two fields after them (H0020 and H0023)
        ' come from tb3. Because all three tables are inner-joined on the same keys, each output
        ' row combines values from all three tables for one year and insurer.
        SQL &= ",tb1.H0012 As tb1_H0012"
        SQL &= ",tb1.H0013 As tb1_H0013"
        SQL &= ",tb1.H0016 As tb1_H0016"
        SQL &= ",tb3.H0020 As tb3_H0020"
        SQL &= ",tb3.H0023 As tb3_H0023"
        ' Six fields in three-field groups of type, count and units. In each group the middle
        ' field (H1022, H1032) is later run through Decimal.Parse and printed with four decimals,
        ' and the other two are appended as they are.
        SQL &= ",tb1.H1021 As tb1_H1021"
        SQL &= ",tb1.H1022 As tb1_H1022"
        SQL &= ",tb1.H1023 As tb1_H1023"
        SQL &= ",tb1.H1031 As tb1_H1031"
        SQL &= ",tb1.H1032 As tb1_H1032"
        SQL &= ",tb1.H1033 As tb1_H1033"
        ' Start of a 15 by 9 grid. The column name H104 + d + NN maps to header code H1040 + 10 ×
        ' (NN − 1) + d, and d runs in the order 0,1,2,3,4,8,9,6,7. For example H104305 is block 05
        ' with digit 3, which gives 1040 + 40 + 3 = H1083 in the header and in the row builder.
        SQL &= ",tb1.H104001 As tb1_H104001"
        SQL &= ",tb1.H104101 As tb1_H104101"
        SQL &= ",tb1.H104201 As tb1_H104201"
        SQL &= ",tb1.H104301 As tb1_H104301"
        SQL &= ",tb1.H104401 As tb1_H104401"
        SQL &= ",tb1.H104801 As tb1_H104801"
        SQL &= ",tb1.H104901 As tb1_H104901"
        SQL &= ",tb1.H104601 As tb1_H104601"
        SQL &= ",tb1.H104701 As tb1_H104701"
        SQL &= ",tb1.H104002 As tb1_H104002"
        SQL &= ",tb1.H104102 As tb1_H104102"
        SQL &= ",tb1.H104202 As tb1_H104202"
        SQL &= ",tb1.H104302 As tb1_H104302"
        SQL &= ",tb1.H104402 As tb1_H104402"
        SQL &= ",tb1.H104802 As tb1_H104802"
        SQL &= ",tb1.H104902 As tb1_H104902"
        SQL &= ",tb1.H104602 As tb1_H104602"
        SQL &= ",tb1.H104702 As tb1_H104702"
        ' Block 03 onward repeats the same nine-digit order. Block 15, the last one, maps to
        ' header codes H1180 through H1189 without H1185, because digit 5 never occurs. That keeps
        ' the nine fields of each block in the same positions across all fifteen blocks.
        SQL &= ",tb1.H104003 As tb1_H104003"
        SQL &= ",tb1.H104103 As tb1_H104103"
        SQL &= ",tb1.H104203 As tb1_H104203"
        SQL &= ",tb1.H104303 As tb1_H104303"
        SQL &= ",tb1.H104403 As tb1_H104403"
        SQL &= ",tb1.H104803 As tb1_H104803"
        SQL &= ",tb1.H104903 As tb1_H104903"
        SQL &= ",tb1.H104603 As tb1_H104603"
        SQL &= ",tb1.H104703 As tb1_H104703"
        SQL &= ",tb1.H104004 As tb1_H104004"
        SQL &= ",tb1.H104104 As tb1_H104104"
        SQL &= ",tb1.H104204 As tb1_H104204"
        SQL &= ",tb1.H104304 As tb1_H104304"
        SQL &= ",tb1.H104404 As tb1_H104404"
        SQL &= ",tb1.H104804 As tb1_H104804"
        SQL &= ",tb1.H104904 As tb1_H104904"
        SQL &= ",tb1.H104604 As tb1_H104604"
        SQL &= ",tb1.H104704 As tb1_H104704"
        SQL &= ",tb1.H104005 As tb1_H104005"
        SQL &= ",tb1.H104105 As tb1_H104105"
        SQL &= ",tb1.H104205 As tb1_H104205"
        SQL &= ",tb1.H104305 As tb1_H104305"
        SQL &= ",tb1.H104405 As tb1_H104405"
        SQL &= ",tb1.H104805 As tb1_H104805"
        SQL &= ",tb1.H104905 As tb1_H104905"
        SQL &= ",tb1.H104605 As tb1_H104605"
        SQL &= ",tb1.H104705 As tb1_H104705"
        SQL &= ",tb1.H104006 As tb1_H104006"
        SQL &= ",tb1.H104106 As tb1_H104106"
        SQL &= ",tb1.H104206 As tb1_H104206"
        SQL &= ",tb1.H104306 As tb1_H104306"
        SQL &= ",tb1.H104406 As tb1_H104406"
        SQL &= ",tb1.H104806 As tb1_H104806"
        SQL &= ",tb1.H104906 As tb1_H104906"
        SQL &= ",tb1.H104606 As tb1_H104606"
        SQL &= ",tb1.H104706 As tb1_H104706"
        SQL &= ",tb1.H104007 As tb1_H104007"
        SQL &= ",tb1.H104107 As tb1_H104107"
        SQL &= ",tb1.H104207 As tb1_H104207"
        SQL &= ",tb1.H104307 As tb1_H104307"
        SQL &= ",tb1.H104407 As tb1_H104407"
        SQL &= ",tb1.H104807 As tb1_H104807"
        SQL &= ",tb1.H104907 As tb1_H104907"
        SQL &= ",tb1.H104607 As tb1_H104607"
        SQL &= ",tb1.H104707 As tb1_H104707"
        SQL &= ",tb1.H104008 As tb1_H104008"
        SQL &= ",tb1.H104108 As tb1_H104108"
        SQL &= ",tb1.H104208 As tb1_H104208"
        SQL &= ",tb1.H104308 As tb1_H104308"
        SQL &= ",tb1.H104408 As tb1_H104408"
        SQL &= ",tb1.H104808 As tb1_H104808"
        SQL &= ",tb1.H104908 As tb1_H104908"
        SQL &= ",tb1.H104608 As tb1_H104608"
        SQL &= ",tb1.H104708 As tb1_H104708"
        SQL &= ",tb1.H104009 As tb1_H104009"
        SQL &= ",tb1.H104109 As tb1_H104109"
        SQL &= ",tb1.H104209 As tb1_H104209"
        SQL &= ",tb1.H104309 As tb1_H104309"
        SQL &= ",tb1.H104409 As tb1_H104409"
        SQL &= ",tb1.H104809 As tb1_H104809"
        SQL &= ",tb1.H104909 As tb1_H104909"
        SQL &= ",tb1.H104609 As tb1_H104609"
        SQL &= ",tb1.H104709 As tb1_H104709"
        SQL &= ",tb1.H104010 As tb1_H104010"
        SQL &= ",tb1.H104110 As tb1_H104110"
        SQL &= ",tb1.H104210 As tb1_H104210"
        SQL &= ",tb1.H104310 As tb1_H104310"
        SQL &= ",tb1.H104410 As tb1_H104410"
        SQL &= ",tb1.H104810 As tb1_H104810"
        SQL &= ",tb1.H104910 As tb1_H104910"
        SQL &= ",tb1.H104610 As tb1_H104610"
        SQL &= ",tb1.H104710 As tb1_H104710"
        SQL &= ",tb1.H104011 As tb1_H104011"
        SQL &= ",tb1.H104111 As tb1_H104111"
        SQL &= ",tb1.H104211 As tb1_H104211"
        SQL &= ",tb1.H104311 As tb1_H104311"
        SQL &= ",tb1.H104411 As tb1_H104411"
        SQL &= ",tb1.H104811 As tb1_H104811"
        SQL &= ",tb1.H104911 As tb1_H104911"
        SQL &= ",tb1.H104611 As tb1_H104611"
        SQL &= ",tb1.H104711 As tb1_H104711"
        SQL &= ",tb1.H104012 As tb1_H104012"
        SQL &= ",tb1.H104112 As tb1_H104112"
        SQL &= ",tb1.H104212 As tb1_H104212"
        SQL &= ",tb1.H104312 As tb1_H104312"
        SQL &= ",tb1.H104412 As tb1_H104412"
        SQL &= ",tb1.H104812 As tb1_H104812"
        SQL &= ",tb1.H104912 As tb1_H104912"
        SQL &= ",tb1.H104612 As tb1_H104612"
        SQL &= ",tb1.H104712 As tb1_H104712"
        SQL &= ",tb1.H104013 As tb1_H104013"
        SQL &= ",tb1.H104113 As tb1_H104113"
        SQL &= ",tb1.H104213 As tb1_H104213"
        SQL &= ",tb1.H104313 As tb1_H104313"
        SQL &= ",tb1.H104413 As tb1_H104413"
        SQL &= ",tb1.H104813 As tb1_H104813"
        SQL &= ",tb1.H104913 As tb1_H104913"
        SQL &= ",tb1.H104613 As tb1_H104613"
        SQL &= ",tb1.H104713 As tb1_H104713"
        SQL &= ",tb1.H104014 As tb1_H104014"
        SQL &= ",tb1.H104114 As tb1_H104114"
        SQL &= ",tb1.H104214 As tb1_H104214"
        SQL &= ",tb1.H104314 As tb1_H104314"
        SQL &= ",tb1.H104414 As tb1_H104414"
        SQL &= ",tb1.H104814 As tb1_H104814"
        SQL &= ",tb1.H104914 As tb1_H104914"
        SQL &= ",tb1.H104614 As tb1_H104614"
        SQL &= ",tb1.H104714 As tb1_H104714"
        SQL &= ",tb1.H104015 As tb1_H104015"
        SQL &= ",tb1.H104115 As tb1_H104115"
        SQL &= ",tb1.H104215 As tb1_H104215"
        SQL &= ",tb1.H104315 As tb1_H104315"
        SQL &= ",tb1.H104415 As tb1_H104415"
        SQL &= ",tb1.H104815 As tb1_H104815"
        SQL &= ",tb1.H104915 As tb1_H104915"
        SQL &= ",tb1.H104615 As tb1_H104615"
        SQL &= ",tb1.H104715 As tb1_H104715"
        ' Twelve tb1 fields in the order 1201, 1203, 1204, 1208, 1209, 1207, 1211, 1213, 1214,
        ' 1218, 1219, 1217. The header and the row builder use this same order, so the sequence
        ' has to be copied as it stands and not sorted.
        SQL &= ",tb1.H1201 As tb1_H1201"
        SQL &= ",tb1.H1203 As tb1_H1203"
        SQL &= ",tb1.H1204 As tb1_H1204"
        SQL &= ",tb1.H1208 As tb1_H1208"
        SQL &= ",tb1.H1209 As tb1_H1209"
        SQL &= ",tb1.H1207 As tb1_H1207"
        SQL &= ",tb1.H1211 As tb1_H1211"
        SQL &= ",tb1.H1213 As tb1_H1213"
        SQL &= ",tb1.H1214 As tb1_H1214"
        SQL &= ",tb1.H1218 As tb1_H1218"
        SQL &= ",tb1.H1219 As tb1_H1219"
        SQL &= ",tb1.H1217 As tb1_H1217"
        ' H1221 is read from tb2, although its header position belongs with the tb1 H12xx fields
        ' just before it. The row builder reads it under the alias tb2_H1221, which puts it right
        ' after tb1_H1217 in the output.
        SQL &= ",tb2.H1221 As tb2_H1221"
        ' The tb2 section repeats the tb1 layout: a six-field type/count/units pair, a 15-block
        ' grid, the twelve H22xx fields and one trailing field. The middle field of each triple
        ' (H2022, H2032) is again parsed as a decimal.
        SQL &= ",tb2.H2021 As tb2_H2021"
        SQL &= ",tb2.H2022 As tb2_H2022"
        SQL &= ",tb2.H2023 As tb2_H2023"
        SQL &= ",tb2.H2031 As tb2_H2031"
        SQL &= ",tb2.H2032 As tb2_H2032"
        SQL &= ",tb2.H2033 As tb2_H2033"
        ' The tb2 grid follows the same naming rule with a base of 2040. For example H204110 is
        ' block 10 with digit 1, giving 2040 + 90 + 1 = H2131. Block 15 ends the grid at codes
        ' H2180 through H2189.
        SQL &= ",tb2.H204001 As tb2_H204001"
        SQL &= ",tb2.H204101 As tb2_H204101"
        SQL &= ",tb2.H204201 As tb2_H204201"
        SQL &= ",tb2.H204301 As tb2_H204301"
        SQL &= ",tb2.H204401 As tb2_H204401"
        SQL &= ",tb2.H204801 As tb2_H204801"
        SQL &= ",tb2.H204901 As tb2_H204901"
        SQL &= ",tb2.H204601 As tb2_H204601"
        SQL &= ",tb2.H204701 As tb2_H204701"
        SQL &= ",tb2.H204002 As tb2_H204002"
        SQL &= ",tb2.H204102 As tb2_H204102"
        SQL &= ",tb2.H204202 As tb2_H204202"
        SQL &= ",tb2.H204302 As tb2_H204302"
        SQL &= ",tb2.H204402 As tb2_H204402"
        SQL &= ",tb2.H204802 As tb2_H204802"
        SQL &= ",tb2.H204902 As tb2_H204902"
        SQL &= ",tb2.H204602 As tb2_H204602"
        SQL &= ",tb2.H204702 As tb2_H204702"
        SQL &= ",tb2.H204003 As tb2_H204003"
        SQL &= ",tb2.H204103 As tb2_H204103"
        SQL &= ",tb2.H204203 As tb2_H204203"
        SQL &= ",tb2.H204303 As tb2_H204303"
        SQL &= ",tb2.H204403 As tb2_H204403"
        SQL &= ",tb2.H204803 As tb2_H204803"
        SQL &= ",tb2.H204903 As tb2_H204903"
        SQL &= ",tb2.H204603 As tb2_H204603"
        SQL &= ",tb2.H204703 As tb2_H204703"
        SQL &= ",tb2.H204004 As tb2_H204004"
        SQL &= ",tb2.H204104 As tb2_H204104"
        SQL &= ",tb2.H204204 As tb2_H204204"
        SQL &= ",tb2.H204304 As tb2_H204304"
        SQL &= ",tb2.H204404 As tb2_H204404"
        SQL &= ",tb2.H204804 As tb2_H204804"
        SQL &= ",tb2.H204904 As tb2_H204904"
        SQL &= ",tb2.H204604 As tb2_H204604"
        SQL &= ",tb2.H204704 As tb2_H204704"
        SQL &= ",tb2.H204005 As tb2_H204005"
        SQL &= ",tb2.H204105 As tb2_H204105"
        SQL &= ",tb2.H204205 As tb2_H204205"
        SQL &= ",tb2.H204305 As tb2_H204305"
        SQL &= ",tb2.H204405 As tb2_H204405"
        SQL &= ",tb2.H204805 As tb2_H204805"
        SQL &= ",tb2.H204905 As tb2_H204905"
        SQL &= ",tb2.H204605 As tb2_H204605"
        SQL &= ",tb2.H204705 As tb2_H204705"
        SQL &= ",tb2.H204006 As tb2_H204006"
        SQL &= ",tb2.H204106 As tb2_H204106"
        SQL &= ",tb2.H204206 As tb2_H204206"
        SQL &= ",tb2.H204306 As tb2_H204306"
        SQL &= ",tb2.H204406 As tb2_H204406"
        SQL &= ",tb2.H204806 As tb2_H204806"
        SQL &= ",tb2.H204906 As tb2_H204906"
        SQL &= ",tb2.H204606 As tb2_H204606"
        SQL &= ",tb2.H204706 As tb2_H204706"
        SQL &= ",tb2.H204007 As tb2_H204007"
        SQL &= ",tb2.H204107 As tb2_H204107"
        SQL &= ",tb2.H204207 As tb2_H204207"
        SQL &= ",tb2.H204307 As tb2_H204307"
        SQL &= ",tb2.H204407 As tb2_H204407"
        SQL &= ",tb2.H204807 As tb2_H204807"
        SQL &= ",tb2.H204907 As tb2_H204907"
        SQL &= ",tb2.H204607 As tb2_H204607"
        SQL &= ",tb2.H204707 As tb2_H204707"
        SQL &= ",tb2.H204008 As tb2_H204008"
        SQL &= ",tb2.H204108 As tb2_H204108"
        SQL &= ",tb2.H204208 As tb2_H204208"
        SQL &= ",tb2.H204308 As tb2_H204308"
        SQL &= ",tb2.H204408 As tb2_H204408"
        SQL &= ",tb2.H204808 As tb2_H204808"
        SQL &= ",tb2.H204908 As tb2_H204908"
        SQL &= ",tb2.H204608 As tb2_H204608"
        SQL &= ",tb2.H204708 As tb2_H204708"
        SQL &= ",tb2.H204009 As tb2_H204009"
        SQL &= ",tb2.H204109 As tb2_H204109"
        SQL &= ",tb2.H204209 As tb2_H204209"
        SQL &= ",tb2.H204309 As tb2_H204309"
        SQL &= ",tb2.H204409 As tb2_H204409"
        SQL &= ",tb2.H204809 As tb2_H204809"
        SQL &= ",tb2.H204909 As tb2_H204909"
        SQL &= ",tb2.H204609 As tb2_H204609"
        SQL &= ",tb2.H204709 As tb2_H204709"
        SQL &= ",tb2.H204010 As tb2_H204010"
        SQL &= ",tb2.H204110 As tb2_H204110"
        SQL &= ",tb2.H204210 As tb2_H204210"
        SQL &= ",tb2.H204310 As tb2_H204310"
        SQL &= ",tb2.H204410 As tb2_H204410"
        SQL &= ",tb2.H204810 As tb2_H204810"
        SQL &= ",tb2.H204910 As tb2_H204910"
        SQL &= ",tb2.H204610 As tb2_H204610"
        SQL &= ",tb2.H204710 As tb2_H204710"
        SQL &= ",tb2.H204011 As tb2_H204011"
        SQL &= ",tb2.H204111 As tb2_H204111"
        SQL &= ",tb2.H204211 As tb2_H204211"
        SQL &= ",tb2.H204311 As tb2_H204311"
        SQL &= ",tb2.H204411 As tb2_H204411"
        SQL &= ",tb2.H204811 As tb2_H204811"
        SQL &= ",tb2.H204911 As tb2_H204911"
        SQL &= ",tb2.H204611 As tb2_H204611"
        SQL &= ",tb2.H204711 As tb2_H204711"
        SQL &= ",tb2.H204012 As tb2_H204012"
        SQL &= ",tb2.H204112 As tb2_H204112"
        SQL &= ",tb2.H204212 As tb2_H204212"
        SQL &= ",tb2.H204312 As tb2_H204312"
        SQL &= ",tb2.H204412 As tb2_H204412"
        SQL &= ",tb2.H204812 As tb2_H204812"
        SQL &= ",tb2.H204912 As tb2_H204912"
        SQL &= ",tb2.H204612 As tb2_H204612"
        SQL &= ",tb2.H204712 As tb2_H204712"
        SQL &= ",tb2.H204013 As tb2_H204013"
        SQL &= ",tb2.H204113 As tb2_H204113"
        SQL &= ",tb2.H204213 As tb2_H204213"
        SQL &= ",tb2.H204313 As tb2_H204313"
        SQL &= ",tb2.H204413 As tb2_H204413"
        SQL &= ",tb2.H204813 As tb2_H204813"
        SQL &= ",tb2.H204913 As tb2_H204913"
        SQL &= ",tb2.H204613 As tb2_H204613"
        SQL &= ",tb2.H204713 As tb2_H204713"
        SQL &= ",tb2.H204014 As tb2_H204014"
        SQL &= ",tb2.H204114 As tb2_H204114"
        SQL &= ",tb2.H204214 As tb2_H204214"
        SQL &= ",tb2.H204314 As tb2_H204314"
        SQL &= ",tb2.H204414 As tb2_H204414"
        SQL &= ",tb2.H204814 As tb2_H204814"
        SQL &= ",tb2.H204914 As tb2_H204914"
        SQL &= ",tb2.H204614 As tb2_H204614"
        SQL &= ",tb2.H204714 As tb2_H204714"
        SQL &= ",tb2.H204015 As tb2_H204015"
        SQL &= ",tb2.H204115 As tb2_H204115"
        SQL &= ",tb2.H204215 As tb2_H204215"
        SQL &= ",tb2.H204315 As tb2_H204315"
        SQL &= ",tb2.H204415 As tb2_H204415"
        SQL &= ",tb2.H204815 As tb2_H204815"
        SQL &= ",tb2.H204915 As tb2_H204915"
        SQL &= ",tb2.H204615 As tb2_H204615"
        SQL &= ",tb2.H204715 As tb2_H204715"
        ' Twelve tb2 fields that keep the irregular 01, 03, 04, 08, 09, 07, 11, 13, 14, 18, 19, 17
        ' order used by the H12xx group, followed by H2221 from tb2.
        SQL &= ",tb2.H2201 As tb2_H2201"
        SQL &= ",tb2.H2203 As tb2_H2203"
        SQL &= ",tb2.H2204 As tb2_H2204"
        SQL &= ",tb2.H2208 As tb2_H2208"
        SQL &= ",tb2.H2209 As tb2_H2209"
        SQL &= ",tb2.H2207 As tb2_H2207"
        SQL &= ",tb2.H2211 As tb2_H2211"
        SQL &= ",tb2.H2213 As tb2_H2213"
        SQL &= ",tb2.H2214 As tb2_H2214"
        SQL &= ",tb2.H2218 As tb2_H2218"
        SQL &= ",tb2.H2219 As tb2_H2219"
        SQL &= ",tb2.H2217 As tb2_H2217"
        SQL &= ",tb2.H2221 As tb2_H2221"
        ' tb3.H0020 is selected again under the same alias it got earlier. The row builder reads
        ' tb3_H0020 only once, for the quoted date column near the start of each line.
        SQL &= ",tb3.H0020 As tb3_H0020"
        ' tb3 H30xx type/count/units fields. As in the other sections, H3022 and H3032 are the
        ' ones parsed and printed with four decimals.
        SQL &= ",tb3.H3021 As tb3_H3021"
        SQL &= ",tb3.H3022 As tb3_H3022"
        SQL &= ",tb3.H3023 As tb3_H3023"
        SQL &= ",tb3.H3031 As tb3_H3031"
        SQL &= ",tb3.H3032 As tb3_H3032"
        SQL &= ",tb3.H3033 As tb3_H3033"
        ' The tb3 H304 grid has only nine blocks (01 to 09), not fifteen. With a base of 3040,
        ' block 09 maps to H3120 through H3129, which is where the header for this grid stops.
        SQL &= ",tb3.H304001 As tb3_H304001"
        SQL &= ",tb3.H304101 As tb3_H304101"
        SQL &= ",tb3.H304201 As tb3_H304201"
        SQL &= ",tb3.H304301 As tb3_H304301"
        SQL &= ",tb3.H304401 As tb3_H304401"
        SQL &= ",tb3.H304801 As tb3_H304801"
        SQL &= ",tb3.H304901 As tb3_H304901"
        SQL &= ",tb3.H304601 As tb3_H304601"
        SQL &= ",tb3.H304701 As tb3_H304701"
        SQL &= ",tb3.H304002 As tb3_H304002"
        SQL &= ",tb3.H304102 As tb3_H304102"
        SQL &= ",tb3.H304202 As tb3_H304202"
        SQL &= ",tb3.H304302 As tb3_H304302"
        SQL &= ",tb3.H304402 As tb3_H304402"
        SQL &= ",tb3.H304802 As tb3_H304802"
        SQL &= ",tb3.H304902 As tb3_H304902"
        SQL &= ",tb3.H304602 As tb3_H304602"
        SQL &= ",tb3.H304702 As tb3_H304702"
        SQL &= ",tb3.H304003 As tb3_H304003"
        SQL &= ",tb3.H304103 As tb3_H304103"
        SQL &= ",tb3.H304203 As tb3_H304203"
        SQL &= ",tb3.H304303 As tb3_H304303"
        SQL &= ",tb3.H304403 As tb3_H304403"
        SQL &= ",tb3.H304803 As tb3_H304803"
        SQL &= ",tb3.H304903 As tb3_H304903"
        SQL &= ",tb3.H304603 As tb3_H304603"
        SQL &= ",tb3.H304703 As tb3_H304703"
        SQL &= ",tb3.H304004 As tb3_H304004"
        SQL &= ",tb3.H304104 As tb3_H304104"
        SQL &= ",tb3.H304204 As tb3_H304204"
        SQL &= ",tb3.H304304 As tb3_H304304"
        SQL &= ",tb3.H304404 As tb3_H304404"
        SQL &= ",tb3.H304804 As tb3_H304804"
        SQL &= ",tb3.H304904 As tb3_H304904"
        SQL &= ",tb3.H304604 As tb3_H304604"
        SQL &= ",tb3.H304704 As tb3_H304704"
        SQL &= ",tb3.H304005 As tb3_H304005"
        SQL &= ",tb3.H304105 As tb3_H304105"
        SQL &= ",tb3.H304205 As tb3_H304205"
        SQL &= ",tb3.H304305 As tb3_H304305"
        SQL &= ",tb3.H304405 As tb3_H304405"
        SQL &= ",tb3.H304805 As tb3_H304805"
        SQL &= ",tb3.H304905 As tb3_H304905"
        SQL &= ",tb3.H304605 As tb3_H304605"
        SQL &= ",tb3.H304705 As tb3_H304705"
        SQL &= ",tb3.H304006 As tb3_H304006"
        SQL &= ",tb3.H304106 As tb3_H304106"
        SQL &= ",tb3.H304206 As tb3_H304206"
        SQL &= ",tb3.H304306 As tb3_H304306"
        SQL &= ",tb3.H304406 As tb3_H304406"
        SQL &= ",tb3.H304806 As tb3_H304806"
        SQL &= ",tb3.H304906 As tb3_H304906"
        SQL &= ",tb3.H304606 As tb3_H304606"
        SQL &= ",tb3.H304706 As tb3_H304706"
        SQL &= ",tb3.H304007 As tb3_H304007"
        SQL &= ",tb3.H304107 As tb3_H304107"
        SQL &= ",tb3.H304207 As tb3_H304207"
        SQL &= ",tb3.H304307 As tb3_H304307"
        SQL &= ",tb3.H304407 As tb3_H304407"
        SQL &= ",tb3.H304807 As tb3_H304807"
        SQL &= ",tb3.H304907 As tb3_H304907"
        SQL &= ",tb3.H304607 As tb3_H304607"
        SQL &= ",tb3.H304707 As tb3_H304707"
        SQL &= ",tb3.H304008 As tb3_H304008"
        SQL &= ",tb3.H304108 As tb3_H304108"
        SQL &= ",tb3.H304208 As tb3_H304208"
        SQL &= ",tb3.H304308 As tb3_H304308"
        SQL &= ",tb3.H304408 As tb3_H304408"
        SQL &= ",tb3.H304808 As tb3_H304808"
        SQL &= ",tb3.H304908 As tb3_H304908"
        SQL &= ",tb3.H304608 As tb3_H304608"
        SQL &= ",tb3.H304708 As tb3_H304708"
        SQL &= ",tb3.H304009 As tb3_H304009"
        SQL &= ",tb3.H304109 As tb3_H304109"
        SQL &= ",tb3.H304209 As tb3_H304209"
        SQL &= ",tb3.H304309 As tb3_H304309"
        SQL &= ",tb3.H304409 As tb3_H304409"
        SQL &= ",tb3.H304809 As tb3_H304809"
        SQL &= ",tb3.H304909 As tb3_H304909"
        SQL &= ",tb3.H304609 As tb3_H304609"
        SQL &= ",tb3.H304709 As tb3_H304709"
        ' Twelve tb3 H32xx fields in the same irregular order as the H12xx and H22xx groups. They
        ' are appended unformatted in the row builder.
        SQL &= ",tb3.H3201 As tb3_H3201"
        SQL &= ",tb3.H3203 As tb3_H3203"
        SQL &= ",tb3.H3204 As tb3_H3204"
        SQL &= ",tb3.H3208 As tb3_H3208"
        SQL &= ",tb3.H3209 As tb3_H3209"
        SQL &= ",tb3.H3207 As tb3_H3207"
        SQL &= ",tb3.H3211 As tb3_H3211"
        SQL &= ",tb3.H3213 As tb3_H3213"
        SQL &= ",tb3.H3214 As tb3_H3214"
        SQL &= ",tb3.H3218 As tb3_H3218"
        SQL &= ",tb3.H3219 As tb3_H3219"
        SQL &= ",tb3.H3217 As tb3_H3217"
        ' H3221 is taken from tb2 while the fields around it come from tb3. The alias tb2_H3221 is
        ' what the row builder uses to place it after tb3_H3217.
        SQL &= ",tb2.H3221 As tb2_H3221"
        ' tb3 H40xx type/count/units fields. H4022 and H4032 are the decimal-formatted ones.
        SQL &= ",tb3.H4021 As tb3_H4021"
        SQL &= ",tb3.H4022 As tb3_H4022"
        SQL &= ",tb3.H4023 As tb3_H4023"
        SQL &= ",tb3.H4031 As tb3_H4031"
        SQL &= ",tb3.H4032 As tb3_H4032"
        SQL &= ",tb3.H4033 As tb3_H4033"
        ' The tb3 H404 grid also has nine blocks. For example H404609 is block 09 with digit 6,
        ' which gives 4040 + 80 + 6 = H4126.
        SQL &= ",tb3.H404001 As tb3_H404001"
        SQL &= ",tb3.H404101 As tb3_H404101"
        SQL &= ",tb3.H404201 As tb3_H404201"
        SQL &= ",tb3.H404301 As tb3_H404301"
        SQL &= ",tb3.H404401 As tb3_H404401"
        SQL &= ",tb3.H404801 As tb3_H404801"
        SQL &= ",tb3.H404901 As tb3_H404901"
        SQL &= ",tb3.H404601 As tb3_H404601"
        SQL &= ",tb3.H404701 As tb3_H404701"
        SQL &= ",tb3.H404002 As tb3_H404002"
        SQL &= ",tb3.H404102 As tb3_H404102"
        SQL &= ",tb3.H404202 As tb3_H404202"
        SQL &= ",tb3.H404302 As tb3_H404302"
        SQL &= ",tb3.H404402 As tb3_H404402"
        SQL &= ",tb3.H404802 As tb3_H404802"
        SQL &= ",tb3.H404902 As tb3_H404902"
        SQL &= ",tb3.H404602 As tb3_H404602"
        SQL &= ",tb3.H404702 As tb3_H404702"
        SQL &= ",tb3.H404003 As tb3_H404003"
        SQL &= ",tb3.H404103 As tb3_H404103"
        SQL &= ",tb3.H404203 As tb3_H404203"
        SQL &= ",tb3.H404303 As tb3_H404303"
        SQL &= ",tb3.H404403 As tb3_H404403"
        SQL &= ",tb3.H404803 As tb3_H404803"
        SQL &= ",tb3.H404903 As tb3_H404903"
        SQL &= ",tb3.H404603 As tb3_H404603"
        SQL &= ",tb3.H404703 As tb3_H404703"
        SQL &= ",tb3.H404004 As tb3_H404004"
        SQL &= ",tb3.H404104 As tb3_H404104"
        SQL &= ",tb3.H404204 As tb3_H404204"
        SQL &= ",tb3.H404304 As tb3_H404304"
        SQL &= ",tb3.H404404 As tb3_H404404"
        SQL &= ",tb3.H404804 As tb3_H404804"
        SQL &= ",tb3.H404904 As tb3_H404904"
        SQL &= ",tb3.H404604 As tb3_H404604"
        SQL &= ",tb3.H404704 As tb3_H404704"
        SQL &= ",tb3.H404005 As tb3_H404005"
        SQL &= ",tb3.H404105 As tb3_H404105"
        SQL &= ",tb3.H404205 As tb3_H404205"
        SQL &= ",tb3.H404305 As tb3_H404305"
        SQL &= ",tb3.H404405 As tb3_H404405"
        SQL &= ",tb3.H404805 As tb3_H404805"
        SQL &= ",tb3.H404905 As tb3_H404905"
        SQL &= ",tb3.H404605 As tb3_H404605"
        SQL &= ",tb3.H404705 As tb3_H404705"
        SQL &= ",tb3.H404006 As tb3_H404006"
        SQL &= ",tb3.H404106 As tb3_H404106"
        SQL &= ",tb3.H404206 As tb3_H404206"
        SQL &= ",tb3.H404306 As tb3_H404306"
        SQL &= ",tb3.H404406 As tb3_H404406"
        SQL &= ",tb3.H404806 As tb3_H404806"
        SQL &= ",tb3.H404906 As tb3_H404906"
        SQL &= ",tb3.H404606 As tb3_H404606"
        SQL &= ",tb3.H404706 As tb3_H404706"
        SQL &= ",tb3.H404007 As tb3_H404007"
        SQL &= ",tb3.H404107 As tb3_H404107"
        SQL &= ",tb3.H404207 As tb3_H404207"
        SQL &= ",tb3.H404307 As tb3_H404307"
        SQL &= ",tb3.H404407 As tb3_H404407"
        SQL &= ",tb3.H404807 As tb3_H404807"
        SQL &= ",tb3.H404907 As tb3_H404907"
        SQL &= ",tb3.H404607 As tb3_H404607"
        SQL &= ",tb3.H404707 As tb3_H404707"
        SQL &= ",tb3.H404008 As tb3_H404008"
        SQL &= ",tb3.H404108 As tb3_H404108"
        SQL &= ",tb3.H404208 As tb3_H404208"
        SQL &= ",tb3.H404308 As tb3_H404308"
        SQL &= ",tb3.H404408 As tb3_H404408"
        SQL &= ",tb3.H404808 As tb3_H404808"
        SQL &= ",tb3.H404908 As tb3_H404908"
        SQL &= ",tb3.H404608 As tb3_H404608"
        SQL &= ",tb3.H404708 As tb3_H404708"
        SQL &= ",tb3.H404009 As tb3_H404009"
        SQL &= ",tb3.H404109 As tb3_H404109"
        SQL &= ",tb3.H404209 As tb3_H404209"
        SQL &= ",tb3.H404309 As tb3_H404309"
        SQL &= ",tb3.H404409 As tb3_H404409"
        SQL &= ",tb3.H404809 As tb3_H404809"
        SQL &= ",tb3.H404909 As tb3_H404909"
        SQL &= ",tb3.H404609 As tb3_H404609"
        SQL &= ",tb3.H404709 As tb3_H404709"
        ' Twelve tb3 H42xx fields in the same irregular order. In the row builder only H4209 is
        ' treated differently: it goes through Fix.
        SQL &= ",tb3.H4201 As tb3_H4201"
        SQL &= ",tb3.H4203 As tb3_H4203"
        SQL &= ",tb3.H4204 As tb3_H4204"
        SQL &= ",tb3.H4208 As tb3_H4208"
        SQL &= ",tb3.H4209 As tb3_H4209"
        SQL &= ",tb3.H4207 As tb3_H4207"
        SQL &= ",tb3.H4211 As tb3_H4211"
        SQL &= ",tb3.H4213 As tb3_H4213"
        SQL &= ",tb3.H4214 As tb3_H4214"
        SQL &= ",tb3.H4218 As tb3_H4218"
        SQL &= ",tb3.H4219 As tb3_H4219"
        SQL &= ",tb3.H4217 As tb3_H4217"
        ' H4221 comes from tb2, like H1221, H3221 and the other trailing fields of each section.
        SQL &= ",tb2.H4221 As tb2_H4221"
        ' Nine tb3 H43xx fields. H4305, H4309 and H4311 are later printed with three decimals,
        ' unlike the four-decimal fields elsewhere. Their positions here match the header order
        ' 4301, 4303, 4304, 4308, 4310, 4307, 4305, 4309, 4311.
        SQL &= ",tb3.H4301 As tb3_H4301"
        SQL &= ",tb3.H4303 As tb3_H4303"
        SQL &= ",tb3.H4304 As tb3_H4304"
        SQL &= ",tb3.H4308 As tb3_H4308"
        SQL &= ",tb3.H4310 As tb3_H4310"
        SQL &= ",tb3.H4307 As tb3_H4307"
        SQL &= ",tb3.H4305 As tb3_H4305"
        SQL &= ",tb3.H4309 As tb3_H4309"
        SQL &= ",tb3.H4311 As tb3_H4311"
        ' Seventeen final tb3 fields, appended raw at the end of each line in this exact order.
        SQL &= ",tb3.H1191 As tb3_H1191"
        SQL &= ",tb3.H2191 As tb3_H2191"
        SQL &= ",tb3.H3191 As tb3_H3191"
        SQL &= ",tb3.H4191 As tb3_H4191"
        SQL &= ",tb3.H5191 As tb3_H5191"
        SQL &= ",tb3.H5241 As tb3_H5241"
        SQL &= ",tb3.H5252 As tb3_H5252"
        SQL &= ",tb3.H5244 As tb3_H5244"
        SQL &= ",tb3.H5211 As tb3_H5211"
        SQL &= ",tb3.H5272 As tb3_H5272"
        SQL &= ",tb3.H5214 As tb3_H5214"
        SQL &= ",tb3.H5301 As tb3_H5301"
        SQL &= ",tb3.H5302 As tb3_H5302"
        SQL &= ",tb3.H5303 As tb3_H5303"
        SQL &= ",tb3.H5311 As tb3_H5311"
        SQL &= ",tb3.H5312 As tb3_H5312"
        SQL &= ",tb3.H5313 As tb3_H5313"
        ' tb1 drives the query: the filter and the ordering are written against tb1's key columns.
        SQL &= " from HENY08001 As tb1 "
        ' An inner join, so a year/prefecture/insurer combination with no tb2 row produces no
        ' output line at all, even if tb1 has data for it.
        SQL &= " inner join HENY08003 As tb2 On tb1.NENDO =  tb2.NENDO And tb1.TCD =  tb2.TCD And tb1.HCD =  tb2.HCD"
        ' The same inner-join rule applies to tb3. A line is written only when all three tables
        ' have a row with equal NENDO, TCD and HCD.
        SQL &= " inner join HENY08002 As tb3 On tb1.NENDO =  tb3.NENDO And tb1.TCD =  tb3.TCD And tb1.HCD =  tb3.HCD"
        ' The year is put in as a quoted SQL string, and any single quote in it is doubled so the
        ' value stays one literal. For example AB'C becomes 'AB''C'.
        SQL &= " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' "
        ' Val reads the leading number of the text, so "013" becomes 13 and text with no leading
        ' digits becomes 0. The result goes into the SQL as a bare number.
        SQL &= " and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " "
        ' g選択 is written into the SQL as a literal. With 0, the text reads "HCD=n and 0=0" or "...
        ' and 0=1", so only the given insurer matches. With 1, only the flag subquery branch can
        ' match. Any other value makes both branches false, so no rows come back and the file is
        ' deleted.
        SQL &= " and  ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or  "
        ' The subquery reads the flag column from the insurer master for the row's own prefecture
        ' and insurer. If there is no master row, the comparison is not true, so that insurer is
        ' left out. The insurer-number argument still appears in the text but has no effect when
        ' g選択 is 1.
        SQL &= "((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1)"
        ' This range test sits outside the OR group, so it limits both branches. The literals 001
        ' and 299 are read as the numbers 1 and 299. A given insurer number of 300 therefore
        ' returns nothing and the file is removed.
        SQL &= ") and tb1.HCD between 001 and 299 "
        ' Output lines come out by year and then by insurer code, ascending. With one year per
        ' call, that amounts to insurer order.
        SQL &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        '1000（編集）
        HY070ACV1 = False
        ' Code page 932 is the Windows Japanese Shift JIS encoding. Every byte of the header and
        ' of the data lines is written in it.
        enc = System.Text.Encoding.GetEncoding(932)
        ' The False argument makes the writer replace any existing file at pPATH instead of
        ' appending to it. Because this line is outside the Try, a failure to open the file
        ' reaches the caller unwrapped, and HENCNT is not touched.
        sw = New System.IO.StreamWriter(pPATH, False, enc)
        ' Set only after the writer was created, so the Finally block never tries to close a
        ' writer that was never opened.
        WW_OPEN = True
        'タイトル行の追加
        Try
            ' The header line is built from literal text, so its field order is the only thing
            ' tying it to the row builder. Both have 542 fields, and inserting a column means
            ' adding it in the SELECT list, here and in the loop at the same position.
            WW_LINE = ""
            '*0066_この事業の受診状況
            WW_LINE &= """年度"""                           'H001	年度
            WW_LINE &= ",""保険者番号"""                    'H002	保険者
            WW_LINE &= ",""保険者名"""                      '保険者名
            ' After the named columns, each header field is the bare code of its source column
            ' without the table prefix. The trailing comments give the meaning of each code.
            WW_LINE &= ",""H0012"""                         'H0012	個別指導の種類
            WW_LINE &= ",""H0013"""                         'H0013	通知発出日（指導）
            WW_LINE &= ",""H0016"""                         'H0016	指導日数
            ' H0020 and H0023 sit here in the header even though they are read from tb3. Output
            ' order follows the header, not the table the value comes from.
            WW_LINE &= ",""H0020"""                         'H0020	結果通知発出日（措置）
            WW_LINE &= ",""H0023"""                         'H0023	実施体制の状況・割合
            ' The tb1 type/count/units group. The middle field of each triple is the one the row
            ' builder formats as a decimal.
            WW_LINE &= ",""H1021"""                         'H1021	通所介護_算定項目_基本報酬_種類
            WW_LINE &= ",""H1022"""                         'H1022	通所介護_算定項目_基本報酬_回数[回]
            WW_LINE &= ",""H1023"""                         'H1023	通所介護_算定項目_基本報酬_単位数[単位]
            WW_LINE &= ",""H1031"""                         'H1031	通所介護_算定項目_加算_種類
            WW_LINE &= ",""H1032"""                         'H1032	通所介護_算定項目_加算_回数[回]
            WW_LINE &= ",""H1033"""                         'H1033	通所介護_算定項目_加算_単位数[単位]
            ' Grid header codes for tb1. Each block of nine lists codes ending 0,1,2,3,4,8,9,6,7,
            ' the same digit order used for the H104 columns in the SELECT list, so each grid
            ' value lands under its own code.
            WW_LINE &= ",""H1040"""                         'H1040	サービス項目１
            WW_LINE &= ",""H1041"""                         'H1041	サービス項目２
            WW_LINE &= ",""H1042"""                         'H1042	サービス項目３
            WW_LINE &= ",""H1043"""                         'H1043	1月当たり（人）
            WW_LINE &= ",""H1044"""                         'H1044	状態（１５項目）
            WW_LINE &= ",""H1048"""                         'H1048	1月当たり（回）
            WW_LINE &= ",""H1049"""                         'H1049	状態（１５項目）
            WW_LINE &= ",""H1046"""                         'H1046	定員
            WW_LINE &= ",""H1047"""                         'H1047	1月平均利用延人員
            WW_LINE &= ",""H1050"""                         'H1050	通所介護_減算特例_種類
            WW_LINE &= ",""H1051"""                         'H1051	通所介護_減算特例_回数[回]
            WW_LINE &= ",""H1052"""                         'H1052	通所介護_減算特例_単位数[単位]
            WW_LINE &= ",""H1053"""                         'H1053	_減算特例_項目３
            WW_LINE &= ",""H1054"""                         'H1054	1月当たり（人）
            WW_LINE &= ",""H1058"""                         'H1058	1月当たり（回）
            WW_LINE &= ",""H1059"""                         'H1059
            WW_LINE &= ",""H1056"""                         'H1056	定員
            WW_LINE &= ",""H1057"""                         'H1057	1月平均利用延人員
            WW_LINE &= ",""H1060"""                         'H1060	通所介護_加算_種類
            WW_LINE &= ",""H1061"""                         'H1061	通所介護_加算_回数[回]
            WW_LINE &= ",""H1062"""                         'H1062	通所介護_加算_単位数[単位]
            WW_LINE &= ",""H1063"""                         'H1063	_加算_項目３
            WW_LINE &= ",""H1064"""                         'H1064	1月当たり（人）
            WW_LINE &= ",""H1068"""                         'H1068	1月当たり（回）
            WW_LINE &= ",""H1069"""                         'H1069
            WW_LINE &= ",""H1066"""                         'H1066	定員
            WW_LINE &= ",""H1067"""                         'H1067	1月平均利用延人員
            WW_LINE &= ",""H1070"""                         'H1070	通所介護_加算特例_種類
            WW_LINE &= ",""H1071"""                         'H1071	通所介護_加算特例_回数[回]
            WW_LINE &= ",""H1072"""                         'H1072	通所介護_加算特例_単位数[単位]
            WW_LINE &= ",""H1073"""                         'H1073	_加算特例_項目３
            WW_LINE &= ",""H1074"""                         'H1074	1月当たり（人）
            WW_LINE &= ",""H1078"""                         'H1078	1月当たり（回）
            WW_LINE &= ",""H1079"""                         'H1079
            WW_LINE &= ",""H1076"""                         'H1076	定員
            WW_LINE &= ",""H1077"""                         'H1077	1月平均利用延人員
            WW_LINE &= ",""H1080"""                         'H1080	通所介護_主な日常生活上の活動事例_種類
            WW_LINE &= ",""H1081"""                         'H1081	通所介護_主な日常生活上の活動事例_回数[回]
            WW_LINE &= ",""H1082"""                         'H1082	通所介護_主な日常生活上の活動事例_単位数[単位]
            WW_LINE &= ",""H1083"""                         'H1083	活動状況（１１項目）
            WW_LINE &= ",""H1084"""                         'H1084	1月当たり（人）
            WW_LINE &= ",""H1088"""                         'H1088	1月当たり（回）
            WW_LINE &= ",""H1089"""                         'H1089
            WW_LINE &= ",""H1086"""                         'H1086	定員
            WW_LINE &= ",""H1087"""                         'H1087	1月平均利用延人員
            WW_LINE &= ",""H1090"""                         'H1090	通所介護サービス項目２_種類
            WW_LINE &= ",""H1091"""                         'H1091	通所介護サービス項目２_回数[回]
            WW_LINE &= ",""H1092"""                         'H1092	通所介護サービス項目２_単位数[単位]
            WW_LINE &= ",""H1093"""                         'H1093	活動状況（１１項目）
            WW_LINE &= ",""H1094"""                         'H1094	1月当たり（人）
            WW_LINE &= ",""H1098"""                         'H1098	1月当たり（回）
            WW_LINE &= ",""H1099"""                         'H1099
            WW_LINE &= ",""H1096"""                         'H1096	定員
            WW_LINE &= ",""H1097"""                         'H1097	1月平均利用延人員
            WW_LINE &= ",""H1100"""                         'H1100	夜間緊急体制確保のための配置_種類
            WW_LINE &= ",""H1101"""                         'H1101	夜間緊急体制確保のための配置_回数[回]
            WW_LINE &= ",""H1102"""                         'H1102	夜間緊急体制確保のための配置_単位数[単位]
            WW_LINE &= ",""H1103"""                         'H1103	通所サービス計画（アセスメント・モニタリング）の適切性
            WW_LINE &= ",""H1104"""                         'H1104	1月当たり（人）
            WW_LINE &= ",""H1108"""                         'H1108	1月当たり（回）
            WW_LINE &= ",""H1109"""                         'H1109
            WW_LINE &= ",""H1106"""                         'H1106	定員
            WW_LINE &= ",""H1107"""                         'H1107	1月平均利用延人員
            WW_LINE &= ",""H1110"""                         'H1110	栄養改善_種類
            WW_LINE &= ",""H1111"""                         'H1111	栄養改善_回数[回]
            WW_LINE &= ",""H1112"""                         'H1112	栄養改善_単位数[単位]
            WW_LINE &= ",""H1113"""                         'H1113	認知症改善加算・短期集中リハビリテーション加算の概況　種類
            WW_LINE &= ",""H1114"""                         'H1114	1月当たり（人）
            WW_LINE &= ",""H1118"""                         'H1118	1月当たり（回）
            WW_LINE &= ",""H1119"""                         'H1119
            WW_LINE &= ",""H1116"""                         'H1116	定員
            WW_LINE &= ",""H1117"""                         'H1117	1月平均利用延人員
            WW_LINE &= ",""H1120"""                         'H1120	口腔機能向上_種類
            WW_LINE &= ",""H1121"""                         'H1121	口腔機能向上_回数[回]
            WW_LINE &= ",""H1122"""                         'H1122	口腔機能向上_単位数[単位]
            WW_LINE &= ",""H1123"""                         'H1123	認知症の状況（８項目）
            WW_LINE &= ",""H1124"""                         'H1124	1月当たり（人）
            WW_LINE &= ",""H1128"""                         'H1128	1月当たり（回）
            WW_LINE &= ",""H1129"""                         'H1129
            WW_LINE &= ",""H1126"""                         'H1126	定員
            WW_LINE &= ",""H1127"""                         'H1127	1月平均利用延人員
            WW_LINE &= ",""H1130"""                         'H1130	生活機能向上連携_種類
            WW_LINE &= ",""H1131"""                         'H1131	生活機能向上連携_回数[回]
            WW_LINE &= ",""H1132"""                         'H1132	生活機能向上連携_単位数[単位]
            WW_LINE &= ",""H1133"""                         'H1133	身体拘束廃止　未実施減算　未実施減算
            WW_LINE &= ",""H1134"""                         'H1134	1月当たり（回）
            WW_LINE &= ",""H1138"""                         'H1138	1月当たり（人）
            WW_LINE &= ",""H1139"""                         'H1139
            WW_LINE &= ",""H1136"""                         'H1136	単位数[単位]
            WW_LINE &= ",""H1137"""                         'H1137	栄養アセスメント・栄養改善加算
            WW_LINE &= ",""H1140"""                         'H1140	栄養スクリーニング加算の算定状況
            WW_LINE &= ",""H1141"""                         'H1141	栄養スクリーニング加算の算定状況
            WW_LINE &= ",""H1142"""                         'H1142	基本チェックリストの記録
            WW_LINE &= ",""H1143"""                         'H1143	サービス担当者会議
            WW_LINE &= ",""H1144"""                         'H1144	栄養アセスメントとの連携
            WW_LINE &= ",""H1148"""                         'H1148	栄養アセスメント結果の情報共有
            WW_LINE &= ",""H1149"""                         'H1149	実施結果における評価
            WW_LINE &= ",""H1146"""                         'H1146	栄養改善サービスを行わない者に対する取扱い
            WW_LINE &= ",""H1147"""                         'H1147	栄養改善サービスを行わない者に対する取扱い
            WW_LINE &= ",""H1150"""                         'H1150	サービス提供体制強化加算の状況
            WW_LINE &= ",""H1151"""                         'H1151	常勤の心理指導員の勤務
            WW_LINE &= ",""H1152"""                         'H1152	勤続年数
            WW_LINE &= ",""H1153"""                         'H1153	理学療法士等によるリハビリテーション計画書の作成
            WW_LINE &= ",""H1154"""                         'H1154	リハビリテーション加算の特定
            WW_LINE &= ",""H1158"""                         'H1158	リハビリテーション加算の特定
            WW_LINE &= ",""H1159"""                         'H1159	リハビリテーション計画
            WW_LINE &= ",""H1156"""                         'H1156	1 か月間の延利用者数
            WW_LINE &= ",""H1157"""                         'H1157	1 か月間の理学療法士等の数
            WW_LINE &= ",""H1160"""                         'H1160	１か月間の延利用者数／１か月間の理学療法士等の数
            WW_LINE &= ",""H1161"""                         'H1161	加算対象者1の状態
            WW_LINE &= ",""H1162"""                         'H1162	加算対象者2の状態
            WW_LINE &= ",""H1163"""                         'H1163	加算対象者3の状態
            WW_LINE &= ",""H1164"""                         'H1164	加算対象者4の状態
            WW_LINE &= ",""H1168"""                         'H1168	加算対象者5の状態
            WW_LINE &= ",""H1169"""                         'H1169	加算対象者6の状態
            WW_LINE &= ",""H1166"""                         'H1166	加算対象者7の状態
            WW_LINE &= ",""H1167"""                         'H1167	加算対象者1の状態
            WW_LINE &= ",""H1170"""                         'H1170	個別機能訓練加算
            WW_LINE &= ",""H1171"""                         'H1171	個別機能訓練計画書の内容
            WW_LINE &= ",""H1172"""                         'H1172	必要な人員の配置
            WW_LINE &= ",""H1173"""                         'H1173	実施時間
            WW_LINE &= ",""H1174"""                         'H1174	個別機能訓練加算（Ⅰ）イ
            WW_LINE &= ",""H1178"""                         'H1178	・適切なアセスメント
            WW_LINE &= ",""H1179"""                         'H1179	・多職種による計画的な実施
            WW_LINE &= ",""H1176"""                         'H1176	計画外の活動
            WW_LINE &= ",""H1177"""                         'H1177	変更点
            WW_LINE &= ",""H1180"""                         'H1180	延利用者数
            WW_LINE &= ",""H1181"""                         'H1181	個別機能訓練指導員等及び配置時間数
            WW_LINE &= ",""H1182"""                         'H1182	個別機能訓練加算（Ⅰ）ロ
            WW_LINE &= ",""H1183"""                         'H1183	・個別機能訓練加算（Ⅰ）イを実施
            WW_LINE &= ",""H1184"""                         'H1184	緊急結果等通知
            WW_LINE &= ",""H1188"""                         'H1188	個別機能訓練加算（Ⅱ）
            WW_LINE &= ",""H1189"""                         'H1189	個別機能訓練加算（Ⅲ）
            WW_LINE &= ",""H1186"""                         'H1186	創意工夫した取組
            WW_LINE &= ",""H1187"""                         'H1187	経過的取扱い（身体拘束廃止措置未実施減算）
            ' H12xx header codes in the same irregular order as the SELECT list and the row
            ' builder: 1201, 1203, 1204, 1208, 1209, 1207, 1211, 1213, 1214, 1218, 1219, 1217.
            WW_LINE &= ",""H1201"""                         'H1201	個別リハビリテーション計画書について
            WW_LINE &= ",""H1203"""                         'H1203	医師による指示
            WW_LINE &= ",""H1204"""                         'H1204	現在における作成後経過月
            WW_LINE &= ",""H1208"""                         'H1208	計画書の情報の本人等への説明・同意
            WW_LINE &= ",""H1209"""                         'H1209	計画に関する説明を行った日
            WW_LINE &= ",""H1207"""                         'H1207	計画書の交付
            WW_LINE &= ",""H1211"""                         'H1211	計画書の内容について
            WW_LINE &= ",""H1213"""                         'H1213	計画書の期間
            WW_LINE &= ",""H1214"""                         'H1214	リハビリテーションの目標について
            WW_LINE &= ",""H1218"""                         'H1218	身体機能
            WW_LINE &= ",""H1219"""                         'H1219	活動
            WW_LINE &= ",""H1217"""                         'H1217	参加
            ' H1221 closes the first section of the header. Its value comes from tb2 in each row.
            WW_LINE &= ",""H1221"""                         'H1221	計画に基づくリハビリテーションについて　計画に基づくリハビリテーション
            ' The tb2 section of the header starts here and has the same shape as the tb1 section:
            ' six fields, a 15-block grid, twelve H22xx codes and H2221.
            WW_LINE &= ",""H2021"""                         'H2021	通所リハビリテーション_算定項目_基本報酬_種類
            WW_LINE &= ",""H2022"""                         'H2022	通所リハビリテーション_算定項目_基本報酬_回数[回]
            WW_LINE &= ",""H2023"""                         'H2023	通所リハビリテーション_算定項目_基本報酬_単位数[単位]
            WW_LINE &= ",""H2031"""                         'H2031	通所リハビリテーション_算定項目_加算_種類
            WW_LINE &= ",""H2032"""                         'H2032	通所リハビリテーション_算定項目_加算_回数[回]
            WW_LINE &= ",""H2033"""                         'H2033	通所リハビリテーション_算定項目_加算_単位数[単位]
            ' Grid header for tb2, running from H2040 to H2189 in blocks of nine. Block k starts
            ' at 2040 + 10 × (k − 1), so block 15 starts at 2180.
            WW_LINE &= ",""H2040"""                         'H2040	基本報酬・加算（医療機関以外の場合）及び減算項目の状況
            WW_LINE &= ",""H2041"""                         'H2041	サービス項目２
            WW_LINE &= ",""H2042"""                         'H2042	サービス項目３
            WW_LINE &= ",""H2043"""                         'H2043	１月当たり（人）
            WW_LINE &= ",""H2044"""                         'H2044	状態（１６項目）
            WW_LINE &= ",""H2048"""                         'H2048	１月当たり（回）
            WW_LINE &= ",""H2049"""                         'H2049	状態（１６項目）
            WW_LINE &= ",""H2046"""                         'H2046	  定員
            WW_LINE &= ",""H2047"""                         'H2047	  1月平均利用延人員
            WW_LINE &= ",""H2050"""                         'H2050	通所リハ_減算特例_種類
            WW_LINE &= ",""H2051"""                         'H2051	通所リハ_減算特例_回数[回]
            WW_LINE &= ",""H2052"""                         'H2052	通所リハ_減算特例_単位数[単位]
            WW_LINE &= ",""H2053"""                         'H2053	_減算特例_項目３
            WW_LINE &= ",""H2054"""                         'H2054	１月当たり（人）
            WW_LINE &= ",""H2058"""                         'H2058	１月当たり（回）
            WW_LINE &= ",""H2059"""                         'H2059
            WW_LINE &= ",""H2056"""                         'H2056	  定員
            WW_LINE &= ",""H2057"""                         'H2057	  1月平均利用延人員
            WW_LINE &= ",""H2060"""                         'H2060	通所リハ_栄養改善_種類
            WW_LINE &= ",""H2061"""                         'H2061	通所リハ_栄養改善__回数[回]
            WW_LINE &= ",""H2062"""                         'H2062	通所リハ_栄養改善__単位数[単位]
            WW_LINE &= ",""H2063"""                         'H2063	栄養改善_項目３
            WW_LINE &= ",""H2064"""                         'H2064	１月当たり（人）
            WW_LINE &= ",""H2068"""                         'H2068	１月当たり（回）
            WW_LINE &= ",""H2069"""                         'H2069
            WW_LINE &= ",""H2066"""                         'H2066	  定員
            WW_LINE &= ",""H2067"""                         'H2067	  1月平均利用延人員
            WW_LINE &= ",""H2070"""                         'H2070	通所リハ_口腔機能向上_種類
            WW_LINE &= ",""H2071"""                         'H2071	通所リハ_口腔機能向上__回数[回]
            WW_LINE &= ",""H2072"""                         'H2072	通所リハ_口腔機能向上__単位数[単位]
            WW_LINE &= ",""H2073"""                         'H2073	口腔機能向上_項目３
            WW_LINE &= ",""H2074"""                         'H2074	１月当たり（人）
            WW_LINE &= ",""H2078"""                         'H2078	１月当たり（回）
            WW_LINE &= ",""H2079"""                         'H2079
            WW_LINE &= ",""H2076"""                         'H2076	  定員
            WW_LINE &= ",""H2077"""                         'H2077	  1月平均利用延人員
            WW_LINE &= ",""H2080"""                         'H2080	通所リハ_加算_種類
            WW_LINE &= ",""H2081"""                         'H2081	通所リハ_加算__回数[回]
            WW_LINE &= ",""H2082"""                         'H2082	通所リハ_加算__単位数[単位]
            WW_LINE &= ",""H2083"""                         'H2083	_加算_項目３
            WW_LINE &= ",""H2084"""                         'H2084	１月当たり（人）
            WW_LINE &= ",""H2088"""                         'H2088	１月当たり（回）
            WW_LINE &= ",""H2089"""                         'H2089
            WW_LINE &= ",""H2086"""                         'H2086	  定員
            WW_LINE &= ",""H2087"""                         'H2087	  1月平均利用延人員
            WW_LINE &= ",""H2090"""                         'H2090	通所リハ_加算_種類
            WW_LINE &= ",""H2091"""                         'H2091	通所リハ_加算__回数[回]
            WW_LINE &= ",""H2092"""                         'H2092	通所リハ_加算__単位数[単位]
            WW_LINE &= ",""H2093"""                         'H2093	通所リハ__項目３
            WW_LINE &= ",""H2094"""                         'H2094	１月当たり（人）
            WW_LINE &= ",""H2098"""                         'H2098	１月当たり（回）
            WW_LINE &= ",""H2099"""                         'H2099
            WW_LINE &= ",""H2096"""                         'H2096	  定員
            WW_LINE &= ",""H2097"""                         'H2097	  1月平均利用延人員
            WW_LINE &= ",""H2100"""                         'H2100	通所リハ_加算_種類
            WW_LINE &= ",""H2101"""                         'H2101	通所リハ_加算__回数[回]
            WW_LINE &= ",""H2102"""                         'H2102	通所リハ_加算__単位数[単位]
            WW_LINE &= ",""H2103"""                         'H2103	通所リハ_加算__項目３
            WW_LINE &= ",""H2104"""                         'H2104	１月当たり（人）
            WW_LINE &= ",""H2108"""                         'H2108	１月当たり（回）
            WW_LINE &= ",""H2109"""                         'H2109
            WW_LINE &= ",""H2106"""                         'H2106	  定員
            WW_LINE &= ",""H2107"""                         'H2107	  1月平均利用延人員
            WW_LINE &= ",""H2110"""                         'H2110	通所リハ_加算_種類
            WW_LINE &= ",""H2111"""                         'H2111	通所リハ_加算__回数[回]
            WW_LINE &= ",""H2112"""                         'H2112	通所リハ_加算__単位数[単位]
            WW_LINE &= ",""H2113"""                         'H2113	通所リハ_算定項目__有無
            WW_LINE &= ",""H2114"""                         'H2114	状態（１４項目）
            WW_LINE &= ",""H2118"""                         'H2118	１月当たり（回）
            WW_LINE &= ",""H2119"""                         'H2119	1月当たり（人）
            WW_LINE &= ",""H2116"""                         'H2116	  定員
            WW_LINE &= ",""H2117"""                         'H2117	  1月平均利用延人員
            WW_LINE &= ",""H2120"""                         'H2120	通所リハ_有無
            WW_LINE &= ",""H2121"""                         'H2121	通所リハ__回数[回]
            WW_LINE &= ",""H2122"""                         'H2122	通所リハ__単位数[単位]
            WW_LINE &= ",""H2123"""                         'H2123	_指導管理_有無
            WW_LINE &= ",""H2124"""                         'H2124	状態（６項目）
            WW_LINE &= ",""H2128"""                         'H2128	１月当たり（回）
            WW_LINE &= ",""H2129"""                         'H2129	1月当たり（人）
            WW_LINE &= ",""H2126"""                         'H2126	  定員
            WW_LINE &= ",""H2127"""                         'H2127	  1月平均利用延人員
            WW_LINE &= ",""H2130"""                         'H2130	通所リハ_短期集中リハ実施加算_種類
            WW_LINE &= ",""H2131"""                         'H2131	通所リハ_短期集中リハ実施加算_回数[回]
            WW_LINE &= ",""H2132"""                         'H2132	通所リハ_短期集中リハ実施加算_単位数[単位]
            WW_LINE &= ",""H2133"""                         'H2133	通所リハ算定項目_有無
            WW_LINE &= ",""H2134"""                         'H2134	状態（９項目）
            WW_LINE &= ",""H2138"""                         'H2138	１月当たり（回）
            WW_LINE &= ",""H2139"""                         'H2139	1月当たり（人）
            WW_LINE &= ",""H2136"""                         'H2136	  定員
            WW_LINE &= ",""H2137"""                         'H2137	  1月平均利用延人員
            WW_LINE &= ",""H2140"""                         'H2140	通所リハ_清拭_種類
            WW_LINE &= ",""H2141"""                         'H2141	通所リハ_清拭_回数[回]
            WW_LINE &= ",""H2142"""                         'H2142	通所リハ_清拭_単位数[単位]
            WW_LINE &= ",""H2143"""                         'H2143	_項目３
            WW_LINE &= ",""H2144"""                         'H2144	状態（１０項目）
            WW_LINE &= ",""H2148"""                         'H2148	１月当たり（回）
            WW_LINE &= ",""H2149"""                         'H2149	1月当たり（人）
            WW_LINE &= ",""H2146"""                         'H2146	  定員
            WW_LINE &= ",""H2147"""                         'H2147	  1月平均利用延人員
            WW_LINE &= ",""H2150"""                         'H2150	通所リハ_清拭_種類
            WW_LINE &= ",""H2151"""                         'H2151	通所リハ_清拭_回数[回]
            WW_LINE &= ",""H2152"""                         'H2152	通所リハ_清拭_単位数[単位]
            WW_LINE &= ",""H2153"""                         'H2153	_項目３
            WW_LINE &= ",""H2154"""                         'H2154	状態（９項目）
            WW_LINE &= ",""H2158"""                         'H2158	１月当たり（回）
            WW_LINE &= ",""H2159"""                         'H2159	1月当たり（人）
            WW_LINE &= ",""H2156"""                         'H2156	  定員
            WW_LINE &= ",""H2157"""                         'H2157	  1月平均利用延人員
            WW_LINE &= ",""H2160"""                         'H2160	通所リハ　移行支援加算_種類
            WW_LINE &= ",""H2161"""                         'H2161	通所リハ　移行支援加算_回数[回]
            WW_LINE &= ",""H2162"""                         'H2162	通所リハ　移行支援加算_単位数[単位]
            WW_LINE &= ",""H2163"""                         'H2163	１月の指導回数
            WW_LINE &= ",""H2164"""                         'H2164	  状態（２項目）
            WW_LINE &= ",""H2168"""                         'H2168	１月当たり（回）
            WW_LINE &= ",""H2169"""                         'H2169	1月当たり（人）
            WW_LINE &= ",""H2166"""                         'H2166	  定員
            WW_LINE &= ",""H2167"""                         'H2167	  1月平均利用延人員
            WW_LINE &= ",""H2170"""                         'H2170	身体拘束廃止未実施
            WW_LINE &= ",""H2171"""                         'H2171	通所リハ　感染症_回数[回]
            WW_LINE &= ",""H2172"""                         'H2172	通所リハ　感染症_単位数[単位]
            WW_LINE &= ",""H2173"""                         'H2173	　項目３
            WW_LINE &= ",""H2174"""                         'H2174	１月当たり（人）
            WW_LINE &= ",""H2178"""                         'H2178	１月当たり（回）
            WW_LINE &= ",""H2179"""                         'H2179
            WW_LINE &= ",""H2176"""                         'H2176	  定員
            WW_LINE &= ",""H2177"""                         'H2177	  1月平均利用延人員
            WW_LINE &= ",""H2180"""                         'H2180	通所リハ　業務継続計画_種類
            WW_LINE &= ",""H2181"""                         'H2181	通所リハ　業務継続計画_回数[回]
            WW_LINE &= ",""H2182"""                         'H2182	通所リハ　業務継続計画_単位数[単位]
            WW_LINE &= ",""H2183"""                         'H2183	　項目３
            WW_LINE &= ",""H2184"""                         'H2184	１月当たり（人）
            WW_LINE &= ",""H2188"""                         'H2188	１月当たり（回）
            WW_LINE &= ",""H2189"""                         'H2189
            WW_LINE &= ",""H2186"""                         'H2186	  定員
            WW_LINE &= ",""H2187"""                         'H2187	  1月平均利用延人員
            ' H22xx header codes, ordered like the H12xx group, followed by H2221.
            WW_LINE &= ",""H2201"""                         'H2201	個別リハビリテーション計画書について
            WW_LINE &= ",""H2203"""                         'H2203	医師による指示
            WW_LINE &= ",""H2204"""                         'H2204	現在における作成後経過月
            WW_LINE &= ",""H2208"""                         'H2208	計画書の情報の本人等への説明・同意
            WW_LINE &= ",""H2209"""                         'H2209	計画に関する説明を行った日
            WW_LINE &= ",""H2207"""                         'H2207	計画書の交付
            WW_LINE &= ",""H2211"""                         'H2211	計画書の内容について
            WW_LINE &= ",""H2213"""                         'H2213	計画書の期間
            WW_LINE &= ",""H2214"""                         'H2214	リハビリテーションの目標について
            WW_LINE &= ",""H2218"""                         'H2218	身体機能
            WW_LINE &= ",""H2219"""                         'H2219	活動
            WW_LINE &= ",""H2217"""                         'H2217	参加
            WW_LINE &= ",""H2221"""                         'H2221	計画に基づくリハビリテーションについて　計画に基づくリハビリテーション
            ' The tb3 H30xx section of the header starts here. Unlike the first two sections, its
            ' grid stops after nine blocks.
            WW_LINE &= ",""H3021"""                         'H3021	短期入所生活介護_算定項目_基本報酬_種類
            WW_LINE &= ",""H3022"""                         'H3022	短期入所生活介護_算定項目_基本報酬_回数[回]
            WW_LINE &= ",""H3023"""                         'H3023	短期入所生活介護_算定項目_基本報酬_単位数[単位]
            WW_LINE &= ",""H3031"""                         'H3031	短期入所生活介護_算定項目_加算（ロングショートを除く）_種類
            WW_LINE &= ",""H3032"""                         'H3032	短期入所生活介護_算定項目_加算（ロングショートを除く）_回数[回]
            WW_LINE &= ",""H3033"""                         'H3033	短期入所生活介護_算定項目_加算（ロングショートを除く）_単位数[単位]
            ' Nine grid blocks from H3040 to H3129. Block k starts at 3040 + 10 × (k − 1), so
            ' block 9 starts at 3120.
            WW_LINE &= ",""H3040"""                         'H3040	基本報酬・加算（ロングショートを除く）及び減算項目の状況
            WW_LINE &= ",""H3041"""                         'H3041	サービス項目２
            WW_LINE &= ",""H3042"""                         'H3042	サービス項目３
            WW_LINE &= ",""H3043"""                         'H3043	1月当たり（人）
            WW_LINE &= ",""H3044"""                         'H3044	状態（１２項目）
            WW_LINE &= ",""H3048"""                         'H3048	1月当たり（回）
            WW_LINE &= ",""H3049"""                         'H3049	状態（１２項目）
            WW_LINE &= ",""H3046"""                         'H3046	 定員
            WW_LINE &= ",""H3047"""                         'H3047	 1月平均利用延人員
            WW_LINE &= ",""H3050"""                         'H3050	短期入所生活介護_減算特例_種類
            WW_LINE &= ",""H3051"""                         'H3051	短期入所生活介護_減算特例_回数[回]
            WW_LINE &= ",""H3052"""                         'H3052	短期入所生活介護_減算特例_単位数[単位]
            WW_LINE &= ",""H3053"""                         'H3053	短期入所生活介護_減算特例_項目３
            WW_LINE &= ",""H3054"""                         'H3054	1月当たり（人）
            WW_LINE &= ",""H3058"""                         'H3058	1月当たり（回）
            WW_LINE &= ",""H3059"""                         'H3059
            WW_LINE &= ",""H3056"""                         'H3056	定員
            WW_LINE &= ",""H3057"""                         'H3057	1月平均利用延人員
            WW_LINE &= ",""H3060"""                         'H3060	短期入所生活介護_加算_種類
            WW_LINE &= ",""H3061"""                         'H3061	短期入所生活介護_加算_回数[回]
            WW_LINE &= ",""H3062"""                         'H3062	短期入所生活介護_加算_単位数[単位]
            WW_LINE &= ",""H3063"""                         'H3063	加算_項目３
            WW_LINE &= ",""H3064"""                         'H3064	1月当たり（人）
            WW_LINE &= ",""H3068"""                         'H3068	1月当たり（回）
            WW_LINE &= ",""H3069"""                         'H3069
            WW_LINE &= ",""H3066"""                         'H3066	定員
            WW_LINE &= ",""H3067"""                         'H3067	1月平均利用延人員
            WW_LINE &= ",""H3070"""                         'H3070	短期入所生活介護_主な日常生活上の活動事例_回数[回]
            WW_LINE &= ",""H3071"""                         'H3071	短期入所生活介護_主な日常生活上の活動事例_単位数[単位]
            WW_LINE &= ",""H3072"""                         'H3072	活動状況（１２項目）
            WW_LINE &= ",""H3073"""                         'H3073	1月当たり（回）
            WW_LINE &= ",""H3074"""                         'H3074	状態（１２項目）
            WW_LINE &= ",""H3078"""                         'H3078	1月当たり（回）
            WW_LINE &= ",""H3079"""                         'H3079	1月当たり（回）
            WW_LINE &= ",""H3076"""                         'H3076	定員
            WW_LINE &= ",""H3077"""                         'H3077	1月平均利用延人員
            WW_LINE &= ",""H3080"""                         'H3080	短期入所生活介護_館内での生活環境確認を行う_種類
            WW_LINE &= ",""H3081"""                         'H3081	短期入所生活介護_館内での生活環境確認を行う_回数[回]
            WW_LINE &= ",""H3082"""                         'H3082	短期入所生活介護_館内での生活環境確認を行う_単位数[単位]
            WW_LINE &= ",""H3083"""                         'H3083	館内での生活環境確認を行う_項目３
            WW_LINE &= ",""H3084"""                         'H3084	1月当たり（人）
            WW_LINE &= ",""H3088"""                         'H3088	1月当たり（回）
            WW_LINE &= ",""H3089"""                         'H3089
            WW_LINE &= ",""H3086"""                         'H3086	定員
            WW_LINE &= ",""H3087"""                         'H3087	1月平均利用延人員
            WW_LINE &= ",""H3090"""                         'H3090	短期入所生活介護_ロングショート_種類
            WW_LINE &= ",""H3091"""                         'H3091	短期入所生活介護_ロングショート_回数[回]
            WW_LINE &= ",""H3092"""                         'H3092	短期入所生活介護_ロングショート_単位数[単位]
            WW_LINE &= ",""H3093"""                         'H3093	ロングショート_項目３
            WW_LINE &= ",""H3094"""                         'H3094	1月当たり（人）
            WW_LINE &= ",""H3098"""                         'H3098	1月当たり（回）
            WW_LINE &= ",""H3099"""                         'H3099
            WW_LINE &= ",""H3096"""                         'H3096	定員
            WW_LINE &= ",""H3097"""                         'H3097	1月平均利用延人員
            WW_LINE &= ",""H3100"""                         'H3100	短期入所生活介護_理学療法士等によるリハビリテーションの実施
            WW_LINE &= ",""H3101"""                         'H3101	短期入所生活介護_回数[回]
            WW_LINE &= ",""H3102"""                         'H3102	短期入所生活介護_単位数[単位]
            WW_LINE &= ",""H3103"""                         'H3103	　項目３
            WW_LINE &= ",""H3104"""                         'H3104	1月当たり（人）
            WW_LINE &= ",""H3108"""                         'H3108	1月当たり（回）
            WW_LINE &= ",""H3109"""                         'H3109
            WW_LINE &= ",""H3106"""                         'H3106	定員
            WW_LINE &= ",""H3107"""                         'H3107	1月平均利用延人員
            WW_LINE &= ",""H3110"""                         'H3110	短期入所生活介護_介護負担軽減に資する先進的介護サービス事例の実施
            WW_LINE &= ",""H3111"""                         'H3111	短期入所生活介護_回数[回]
            WW_LINE &= ",""H3112"""                         'H3112	短期入所生活介護_単位数[単位]
            WW_LINE &= ",""H3113"""                         'H3113	　項目３
            WW_LINE &= ",""H3114"""                         'H3114	1月当たり（人）
            WW_LINE &= ",""H3118"""                         'H3118	1月当たり（回）
            WW_LINE &= ",""H3119"""                         'H3119
            WW_LINE &= ",""H3116"""                         'H3116	定員
            WW_LINE &= ",""H3117"""                         'H3117	1月平均利用延人員
            WW_LINE &= ",""H3120"""                         'H3120	短期入所生活介護_減算_種類
            WW_LINE &= ",""H3121"""                         'H3121	短期入所生活介護_減算_回数[回]
            WW_LINE &= ",""H3122"""                         'H3122	短期入所生活介護_減算_減算単位数[単位]
            WW_LINE &= ",""H3123"""                         'H3123	身体拘束廃止未実施
            WW_LINE &= ",""H3124"""                         'H3124	1月当たり（人）
            WW_LINE &= ",""H3128"""                         'H3128	1月当たり（回）
            WW_LINE &= ",""H3129"""                         'H3129
            WW_LINE &= ",""H3126"""                         'H3126	定員
            WW_LINE &= ",""H3127"""                         'H3127	1月平均利用延人員
            ' H32xx header codes in the shared irregular order. H3221 follows them, and its row
            ' value comes from tb2.
            WW_LINE &= ",""H3201"""                         'H3201	サービス提供体制加算
            WW_LINE &= ",""H3203"""                         'H3203	常勤の生活相談員の勤務
            WW_LINE &= ",""H3204"""                         'H3204	勤続年数
            WW_LINE &= ",""H3208"""                         'H3208	常勤の介護職員の勤務
            WW_LINE &= ",""H3209"""                         'H3209	勤続年数
            WW_LINE &= ",""H3207"""                         'H3207	利用者割合（前年度平均）
            WW_LINE &= ",""H3211"""                         'H3211	常勤の栄養士
            WW_LINE &= ",""H3213"""                         'H3213	療養食加算
            WW_LINE &= ",""H3214"""                         'H3214	療養食の献立表
            WW_LINE &= ",""H3218"""                         'H3218	食数
            WW_LINE &= ",""H3219"""                         'H3219	提供回数
            WW_LINE &= ",""H3217"""                         'H3217	割合
            WW_LINE &= ",""H3221"""                         'H3221	特例中重度者ケア加算
            ' The H40xx section of the header starts here. Its values are all read from tb3 except
            ' the trailing H4221, which comes from tb2.
            WW_LINE &= ",""H4021"""                         'H4021	特定施設入居者生活介護_算定項目_基本報酬_種類
            WW_LINE &= ",""H4022"""                         'H4022	特定施設入居者生活介護_算定項目_基本報酬_回数[回]
            WW_LINE &= ",""H4023"""                         'H4023	特定施設入居者生活介護_算定項目_基本報酬_単位数[単位]
            WW_LINE &= ",""H4031"""                         'H4031	特定施設入居者生活介護_算定項目_加算（ロングショートを除く）_種類
            WW_LINE &= ",""H4032"""                         'H4032	特定施設入居者生活介護_算定項目_加算（ロングショートを除く）_回数[回]
            WW_LINE &= ",""H4033"""                         'H4033	特定施設入居者生活介護_算定項目_加算（ロングショートを除く）_単位数[単位]
            ' Nine grid blocks from H4040 to H4129, built on the same rule with base 4040.
            WW_LINE &= ",""H4040"""                         'H4040	基本報酬・加算（ロングショートを除く）及び減算項目の状況
            WW_LINE &= ",""H4041"""                         'H4041	サービス項目２
            WW_LINE &= ",""H4042"""                         'H4042	サービス項目３
            WW_LINE &= ",""H4043"""                         'H4043	1月当たり（人）
            WW_LINE &= ",""H4044"""                         'H4044	状態（１２項目）
            WW_LINE &= ",""H4048"""                         'H4048	1月当たり（回）
            WW_LINE &= ",""H4049"""                         'H4049	状態（１２項目）
            WW_LINE &= ",""H4046"""                         'H4046	定員
            WW_LINE &= ",""H4047"""                         'H4047	1月平均利用延人員
            WW_LINE &= ",""H4050"""                         'H4050	特定施設入居者生活介護_減算特例_種類
            WW_LINE &= ",""H4051"""                         'H4051	特定施設入居者生活介護_減算特例_回数[回]
            WW_LINE &= ",""H4052"""                         'H4052	特定施設入居者生活介護_減算特例_単位数[単位]
            WW_LINE &= ",""H4053"""                         'H4053	短期入所生活介護_減算特例_項目３
            WW_LINE &= ",""H4054"""                         'H4054	1月当たり（人）
            WW_LINE &= ",""H4058"""                         'H4058	1月当たり（回）
            WW_LINE &= ",""H4059"""                         'H4059
            WW_LINE &= ",""H4056"""                         'H4056	定員
            WW_LINE &= ",""H4057"""                         'H4057	1月平均利用延人員
            WW_LINE &= ",""H4060"""                         'H4060	特定施設入居者生活介護_加算_種類
            WW_LINE &= ",""H4061"""                         'H4061	特定施設入居者生活介護_加算_回数[回]
            WW_LINE &= ",""H4062"""                         'H4062	特定施設入居者生活介護_加算_単位数[単位]
            WW_LINE &= ",""H4063"""                         'H4063	加算_項目３
            WW_LINE &= ",""H4064"""                         'H4064	1月当たり（人）
            WW_LINE &= ",""H4068"""                         'H4068	1月当たり（回）
            WW_LINE &= ",""H4069"""                         'H4069
            WW_LINE &= ",""H4066"""                         'H4066	定員
            WW_LINE &= ",""H4067"""                         'H4067	1月平均利用延人員
            WW_LINE &= ",""H4070"""                         'H4070	特定施設入居者生活介護_加算_種類
            WW_LINE &= ",""H4071"""                         'H4071	特定施設入居者生活介護_加算_回数[回]
            WW_LINE &= ",""H4072"""                         'H4072	特定施設入居者生活介護_加算_単位数[単位]
            WW_LINE &= ",""H4073"""                         'H4073	　項目３
            WW_LINE &= ",""H4074"""                         'H4074	1月当たり（人）
            WW_LINE &= ",""H4078"""                         'H4078	1月当たり（回）
            WW_LINE &= ",""H4079"""                         'H4079
            WW_LINE &= ",""H4076"""                         'H4076	定員
            WW_LINE &= ",""H4077"""                         'H4077	1月平均利用延人員
            WW_LINE &= ",""H4080"""                         'H4080	特定施設入居者生活介護_　移行支援加算_種類
            WW_LINE &= ",""H4081"""                         'H4081	特定施設入居者生活介護_　移行支援加算_回数[回]
            WW_LINE &= ",""H4082"""                         'H4082	特定施設入居者生活介護_　移行支援加算_単位数[単位]
            WW_LINE &= ",""H4083"""                         'H4083	　項目３
            WW_LINE &= ",""H4084"""                         'H4084	1月当たり（人）
            WW_LINE &= ",""H4088"""                         'H4088	1月当たり（回）
            WW_LINE &= ",""H4089"""                         'H4089
            WW_LINE &= ",""H4086"""                         'H4086	定員
            WW_LINE &= ",""H4087"""                         'H4087	1月平均利用延人員
            WW_LINE &= ",""H4090"""                         'H4090	特定施設入居者生活介護_業務継続計画_種類
            WW_LINE &= ",""H4091"""                         'H4091	特定施設入居者生活介護_業務継続計画_回数[回]
            WW_LINE &= ",""H4092"""                         'H4092	特定施設入居者生活介護_業務継続計画_単位数[単位]
            WW_LINE &= ",""H4093"""                         'H4093	　項目３
            WW_LINE &= ",""H4094"""                         'H4094	1月当たり（人）
            WW_LINE &= ",""H4098"""                         'H4098	1月当たり（回）
            WW_LINE &= ",""H4099"""                         'H4099
            WW_LINE &= ",""H4096"""                         'H4096	定員
            WW_LINE &= ",""H4097"""                         'H4097	1月平均利用延人員
            WW_LINE &= ",""H4100"""                         'H4100	特定施設入居者生活介護_地域との連携等_種類
            WW_LINE &= ",""H4101"""                         'H4101	特定施設入居者生活介護_地域との連携等_回数[回]
            WW_LINE &= ",""H4102"""                         'H4102	特定施設入居者生活介護_地域との連携等_単位数[単位]
            WW_LINE &= ",""H4103"""                         'H4103	　項目３
            WW_LINE &= ",""H4104"""                         'H4104	1月当たり（人）
            WW_LINE &= ",""H4108"""                         'H4108	1月当たり（回）
            WW_LINE &= ",""H4109"""                         'H4109
            WW_LINE &= ",""H4106"""                         'H4106	定員
            WW_LINE &= ",""H4107"""                         'H4107	1月平均利用延人員
            WW_LINE &= ",""H4110"""                         'H4110	特定施設入居者生活介護_短期入所の利用
            WW_LINE &= ",""H4111"""                         'H4111	特定施設入居者生活介護_回数[日]
            WW_LINE &= ",""H4112"""                         'H4112	特定施設入居者生活介護_単位数[単位]
            WW_LINE &= ",""H4113"""                         'H4113	　項目３
            WW_LINE &= ",""H4114"""                         'H4114	1月当たり（人）
            WW_LINE &= ",""H4118"""                         'H4118	1月当たり（回）
            WW_LINE &= ",""H4119"""                         'H4119
            WW_LINE &= ",""H4116"""                         'H4116	定員
            WW_LINE &= ",""H4117"""                         'H4117	1月平均利用延人員
            WW_LINE &= ",""H4120"""                         'H4120	特定施設入居者生活介護_利用_種類
            WW_LINE &= ",""H4121"""                         'H4121	特定施設入居者生活介護_利用_回数[回]
            WW_LINE &= ",""H4122"""                         'H4122	特定施設入居者生活介護_利用_単位数[単位]
            WW_LINE &= ",""H4123"""                         'H4123	減算の適用　身体拘束廃止未実施
            WW_LINE &= ",""H4124"""                         'H4124	1月当たり（人）
            WW_LINE &= ",""H4128"""                         'H4128	1月当たり（回）
            WW_LINE &= ",""H4129"""                         'H4129
            WW_LINE &= ",""H4126"""                         'H4126	定員
            WW_LINE &= ",""H4127"""                         'H4127	1月平均利用延人員
            ' H42xx header codes in the shared irregular order, ending with H4221.
            WW_LINE &= ",""H4201"""                         'H4201	サービス提供体制加算
            WW_LINE &= ",""H4203"""                         'H4203	常勤の生活相談員の勤務
            WW_LINE &= ",""H4204"""                         'H4204	勤続年数
            WW_LINE &= ",""H4208"""                         'H4208	常勤の介護職員の勤務
            WW_LINE &= ",""H4209"""                         'H4209	勤続年数
            WW_LINE &= ",""H4207"""                         'H4207	利用者割合（前年度平均）
            WW_LINE &= ",""H4211"""                         'H4211	常勤の栄養士
            WW_LINE &= ",""H4213"""                         'H4213	療養食加算
            WW_LINE &= ",""H4214"""                         'H4214	療養食の献立表
            WW_LINE &= ",""H4218"""                         'H4218	食数
            WW_LINE &= ",""H4219"""                         'H4219	提供回数
            WW_LINE &= ",""H4217"""                         'H4217	割合
            WW_LINE &= ",""H4221"""                         'H4221	特例中重度者ケア加算
            ' Nine H43xx header codes in the order 4301, 4303, 4304, 4308, 4310, 4307, 4305, 4309,
            ' 4311. The last three are the three-decimal fields in the row builder.
            WW_LINE &= ",""H4301"""                         'H4301	す以上の算定状況
            WW_LINE &= ",""H4303"""                         'H4303	看護硬さ」付加の要件等に関する事項
            WW_LINE &= ",""H4304"""                         'H4304	現在における作成後経過月数
            WW_LINE &= ",""H4308"""                         'H4308	身体機能に関連する項目（上記選択肢から２を超えて丸を付した場合は最大評価の状態が赤く表示される
            WW_LINE &= ",""H4310"""                         'H4310	活動・参加に関連する項目（上記選択肢から２を超えて丸を付した場合は最大評価の状態が赤く表示さ
            WW_LINE &= ",""H4307"""                         'H4307	上記選択肢から２を超えて丸を付した項目
            WW_LINE &= ",""H4305"""                         'H4305	計画書の内容について
            WW_LINE &= ",""H4309"""                         'H4309	上記選択肢から２を超えて丸を付した項目
            WW_LINE &= ",""H4311"""                         'H4311	リハビリテーションマネジメントの実施に関する事項
            ' Seventeen trailing header codes. Each header text equals its code, and they appear
            ' in the same order as the final SELECT columns.
            WW_LINE &= ",""H1191"""                         'H1191	H1191
            WW_LINE &= ",""H2191"""                         'H2191	H2191
            WW_LINE &= ",""H3191"""                         'H3191	H3191
            WW_LINE &= ",""H4191"""                         'H4191	H4191
            WW_LINE &= ",""H5191"""                         'H5191	H5191
            WW_LINE &= ",""H5241"""                         'H5241	H5241
            WW_LINE &= ",""H5252"""                         'H5252	H5252
            WW_LINE &= ",""H5244"""                         'H5244	H5244
            WW_LINE &= ",""H5211"""                         'H5211	H5211
            WW_LINE &= ",""H5272"""                         'H5272	H5272
            WW_LINE &= ",""H5214"""                         'H5214	H5214
            WW_LINE &= ",""H5301"""                         'H5301	H5301
            WW_LINE &= ",""H5302"""                         'H5302	H5302
            WW_LINE &= ",""H5303"""                         'H5303	H5303
            WW_LINE &= ",""H5311"""                         'H5311	H5311
            WW_LINE &= ",""H5312"""                         'H5312	H5312
            WW_LINE &= ",""H5313"""                         'H5313	H5313

            ' The header is written as it was built. Unlike the data lines, it does not go through
            ' CNM_CUT.
            sw.WriteLine(WW_LINE)

            ' The query runs only after the header is already on disk. If the query throws, the
            ' file holds just the header, and the Finally block deletes it because no data row was
            ' counted.
            RS = DBJ.ExecuteSql2(SQL, -1)

            ' When the query returns no rows, nothing more is written. reccnt stays 0, so the
            ' Finally block removes the file that contains only the header.
            If RS.HasRows = True Then

                ' Each Read moves to the next joined row in year and insurer order. One output
                ' line is built and written for each row.
                Do While RS.Read

                    ' Cleared here so each data line starts from nothing. Every field after the
                    ' first is appended with its own leading comma.
                    WW_LINE = ""
                    '0066_この事業の受診状況
                    WW_LINE = WW_LINE & """" & GetWareki2(RS("tb1_NENDO"), "ggJJ年度") & """"   'H001	年度
                    ' Val turns the insurer code into a number, and the 000 format pads it to
                    ' three digits. For example 7 becomes 007 and 123 stays 123. The query allows
                    ' only 1 to 299, so the value never needs more than three digits.
                    WW_LINE = WW_LINE & "," & Val(RS("tb1_HCD")).ToString("000")  'H002	保険者
                    ' The insurer name is looked up in the master by prefecture and insurer code.
                    ' For example, a TCD of 13 and an HCD of 7 give the condition TCD=13 AND
                    ' HCD=7. A DBNull or empty result leaves the field empty; otherwise the name
                    ' is wrapped in double quotes. The lookup runs up to three times with the same
                    ' arguments.
                    WW_LINE = WW_LINE & "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) & """", ""))
                    ' Most fields are appended as raw values without quotes, so this field keeps
                    ' whatever text form the reader gives it.
                    WW_LINE = WW_LINE & "," & RS("tb1_H0012")                                             'H0012	個別指導の種類
                    ' A date that is present is formatted through GetWareki2 with a year/month/day
                    ' pattern and quoted. A null date gets a quoted blank template of spaces and
                    ' the year/month/day characters, so the column is never empty.
                    If IsDBNull(RS("tb1_H0013")) = False Then
                        WW_LINE = WW_LINE & ",""" & GetWareki2(RS("tb1_H0013"), "ggJJ年ZM月ZD日") & """"
                    Else
                        WW_LINE = WW_LINE & ",""　　  年  月  日"""
                    End If                                                     'H0013	通知発出日（指導）
                    ' The day-count field is printed raw between the two date fields.
                    WW_LINE = WW_LINE & "," & RS("tb1_H0016")                                             'H0016	指導日数
                    ' The second date column reads from tb3 but follows the same rule as the
                    ' first: formatted and quoted when present, otherwise the fixed blank
                    ' template.
                    If IsDBNull(RS("tb3_H0020")) = False Then
                        WW_LINE = WW_LINE & ",""" & GetWareki2(RS("tb3_H0020"), "ggJJ年ZM月ZD日") & """"
                    Else
                        WW_LINE = WW_LINE & ",""　　  年  月  日"""
                    End If                        'H0020	結果通知発出日（措置）
                    ' H0023 also comes from tb3. It is the last field before the tb1 data starts.
                    WW_LINE = WW_LINE & "," & RS("tb3_H0023")                                             'H0023
                    ' Raw type field of the first tb1 triple.
                    WW_LINE = WW_LINE & "," & RS("tb1_H1021")                     'H1021
                    ' The value is converted to text and parsed as a Decimal, then printed with
                    ' exactly four decimals. For example 2.5 becomes 2.5000 and 3 becomes 3.0000.
                    ' A DBNull here fails the conversion, and the Catch block turns that into an
                    ' HY070ACV1 exception.
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H1022")).ToString("0.0000")           'H1022
                    WW_LINE = WW_LINE & "," & RS("tb1_H1023")                     'H1023
                    WW_LINE = WW_LINE & "," & RS("tb1_H1031")                     'H1031
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H1032")).ToString("0.0000")           'H1032
                    WW_LINE = WW_LINE & "," & RS("tb1_H1033")                     'H1033
                    ' The first field of each grid block is quoted only when it is neither DBNull
                    ' nor empty. For example, a value A becomes "A", while a null or empty value
                    ' leaves nothing between the two commas.
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104001")) = False, If(RS("tb1_H104001") <> "", """" & RS("tb1_H104001") & """", ""), "")                 'H1040
                    ' The second field of each block is appended raw.
                    WW_LINE = WW_LINE & "," & RS("tb1_H104101")                     'H1041
                    ' The third field of each block is parsed as a Decimal and printed with four
                    ' decimals. The eighth field (digit 6) is treated the same way further down
                    ' the block.
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104201")).ToString("0.0000")         'H1042
                    ' The fourth through seventh fields of the block (digits 3, 4, 8 and 9) are
                    ' appended raw in that order, matching the header codes H1043, H1044, H1048
                    ' and H1049.
                    WW_LINE = WW_LINE & "," & RS("tb1_H104301")                     'H1043
                    WW_LINE = WW_LINE & "," & RS("tb1_H104401")                     'H1044
                    WW_LINE = WW_LINE & "," & RS("tb1_H104801")                     'H1048
                    WW_LINE = WW_LINE & "," & RS("tb1_H104901")                     'H1049
                    ' Digit 6 is the second four-decimal field of the block, and digit 7 after it
                    ' is printed raw.
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104601")).ToString("0.0000")         'H1046
                    WW_LINE = WW_LINE & "," & RS("tb1_H104701")                     'H1047
                    ' Block 02 starts here and repeats the nine-field rule: quoted-if-present,
                    ' raw, decimal, four raw, decimal, raw.
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104002")) = False, If(RS("tb1_H104002") <> "", """" & RS("tb1_H104002") & """", ""), "")                 'H1050
                    WW_LINE = WW_LINE & "," & RS("tb1_H104102")                     'H1051
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104202")).ToString("0.0000")         'H1052
                    WW_LINE = WW_LINE & "," & RS("tb1_H104302")                     'H1053
                    WW_LINE = WW_LINE & "," & RS("tb1_H104402")                     'H1054
                    WW_LINE = WW_LINE & "," & RS("tb1_H104802")                     'H1058
                    WW_LINE = WW_LINE & "," & RS("tb1_H104902")                     'H1059
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104602")).ToString("0.0000")         'H1056
                    WW_LINE = WW_LINE & "," & RS("tb1_H104702")                     'H1057
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104003")) = False, If(RS("tb1_H104003") <> "", """" & RS("tb1_H104003") & """", ""), "")                 'H1060
                    WW_LINE = WW_LINE & "," & RS("tb1_H104103")                     'H1061
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104203")).ToString("0.0000")         'H1062
                    WW_LINE = WW_LINE & "," & RS("tb1_H104303")                     'H1063
                    WW_LINE = WW_LINE & "," & RS("tb1_H104403")                     'H1064
                    WW_LINE = WW_LINE & "," & RS("tb1_H104803")                     'H1068
                    WW_LINE = WW_LINE & "," & RS("tb1_H104903")                     'H1069
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104603")).ToString("0.0000")         'H1066
                    WW_LINE = WW_LINE & "," & RS("tb1_H104703")                     'H1067
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104004")) = False, If(RS("tb1_H104004") <> "", """" & RS("tb1_H104004") & """", ""), "")                 'H1070
                    WW_LINE = WW_LINE & "," & RS("tb1_H104104")                     'H1071
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104204")).ToString("0.0000")         'H1072
                    WW_LINE = WW_LINE & "," & RS("tb1_H104304")                     'H1073
                    WW_LINE = WW_LINE & "," & RS("tb1_H104404")                     'H1074
                    WW_LINE = WW_LINE & "," & RS("tb1_H104804")                     'H1078
                    WW_LINE = WW_LINE & "," & RS("tb1_H104904")                     'H1079
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104604")).ToString("0.0000")         'H1076
                    WW_LINE = WW_LINE & "," & RS("tb1_H104704")                     'H1077
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104005")) = False, If(RS("tb1_H104005") <> "", """" & RS("tb1_H104005") & """", ""), "")                 'H1080
                    WW_LINE = WW_LINE & "," & RS("tb1_H104105")                     'H1081
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104205")).ToString("0.0000")         'H1082
                    WW_LINE = WW_LINE & "," & RS("tb1_H104305")                     'H1083
                    WW_LINE = WW_LINE & "," & RS("tb1_H104405")                     'H1084
                    WW_LINE = WW_LINE & "," & RS("tb1_H104805")                     'H1088
                    WW_LINE = WW_LINE & "," & RS("tb1_H104905")                     'H1089
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104605")).ToString("0.0000")         'H1086
                    WW_LINE = WW_LINE & "," & RS("tb1_H104705")                     'H1087
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104006")) = False, If(RS("tb1_H104006") <> "", """" & RS("tb1_H104006") & """", ""), "")                 'H1090
                    WW_LINE = WW_LINE & "," & RS("tb1_H104106")                     'H1091
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104206")).ToString("0.0000")         'H1092
                    WW_LINE = WW_LINE & "," & RS("tb1_H104306")                     'H1093
                    WW_LINE = WW_LINE & "," & RS("tb1_H104406")                     'H1094
                    WW_LINE = WW_LINE & "," & RS("tb1_H104806")                     'H1098
                    WW_LINE = WW_LINE & "," & RS("tb1_H104906")                     'H1099
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104606")).ToString("0.0000")         'H1096
                    WW_LINE = WW_LINE & "," & RS("tb1_H104706")                     'H1097
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104007")) = False, If(RS("tb1_H104007") <> "", """" & RS("tb1_H104007") & """", ""), "")                 'H1100
                    WW_LINE = WW_LINE & "," & RS("tb1_H104107")                     'H1101
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104207")).ToString("0.0000")         'H1102
                    WW_LINE = WW_LINE & "," & RS("tb1_H104307")                     'H1103
                    WW_LINE = WW_LINE & "," & RS("tb1_H104407")                     'H1104
                    WW_LINE = WW_LINE & "," & RS("tb1_H104807")                     'H1108
                    WW_LINE = WW_LINE & "," & RS("tb1_H104907")                     'H1109
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104607")).ToString("0.0000")         'H1106
                    WW_LINE = WW_LINE & "," & RS("tb1_H104707")                     'H1107
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104008")) = False, If(RS("tb1_H104008") <> "", """" & RS("tb1_H104008") & """", ""), "")                 'H1110
                    WW_LINE = WW_LINE & "," & RS("tb1_H104108")                     'H1111
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104208")).ToString("0.0000")         'H1112
                    WW_LINE = WW_LINE & "," & RS("tb1_H104308")                     'H1113
                    WW_LINE = WW_LINE & "," & RS("tb1_H104408")                     'H1114
                    WW_LINE = WW_LINE & "," & RS("tb1_H104808")                     'H1118
                    WW_LINE = WW_LINE & "," & RS("tb1_H104908")                     'H1119
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104608")).ToString("0.0000")         'H1116
                    WW_LINE = WW_LINE & "," & RS("tb1_H104708")                     'H1117
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104009")) = False, If(RS("tb1_H104009") <> "", """" & RS("tb1_H104009") & """", ""), "")                 'H1120
                    WW_LINE = WW_LINE & "," & RS("tb1_H104109")                     'H1121
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104209")).ToString("0.0000")         'H1122
                    WW_LINE = WW_LINE & "," & RS("tb1_H104309")                     'H1123
                    WW_LINE = WW_LINE & "," & RS("tb1_H104409")                     'H1124
                    WW_LINE = WW_LINE & "," & RS("tb1_H104809")                     'H1128
                    WW_LINE = WW_LINE & "," & RS("tb1_H104909")                     'H1129
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104609")).ToString("0.0000")         'H1126
                    WW_LINE = WW_LINE & "," & RS("tb1_H104709")                     'H1127
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104010")) = False, If(RS("tb1_H104010") <> "", """" & RS("tb1_H104010") & """", ""), "")                 'H1130
                    WW_LINE = WW_LINE & "," & RS("tb1_H104110")                     'H1131
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104210")).ToString("0.0000")         'H1132
                    WW_LINE = WW_LINE & "," & RS("tb1_H104310")                     'H1133
                    WW_LINE = WW_LINE & "," & RS("tb1_H104410")                     'H1134
                    WW_LINE = WW_LINE & "," & RS("tb1_H104810")                     'H1138
                    WW_LINE = WW_LINE & "," & RS("tb1_H104910")                     'H1139
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104610")).ToString("0.0000")         'H1136
                    WW_LINE = WW_LINE & "," & RS("tb1_H104710")                     'H1137
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104011")) = False, If(RS("tb1_H104011") <> "", """" & RS("tb1_H104011") & """", ""), "")                 'H1140
                    WW_LINE = WW_LINE & "," & RS("tb1_H104111")                     'H1141
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104211")).ToString("0.0000")         'H1142
                    WW_LINE = WW_LINE & "," & RS("tb1_H104311")                     'H1143
                    WW_LINE = WW_LINE & "," & RS("tb1_H104411")                     'H1144
                    WW_LINE = WW_LINE & "," & RS("tb1_H104811")                     'H1148
                    WW_LINE = WW_LINE & "," & RS("tb1_H104911")                     'H1149
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104611")).ToString("0.0000")         'H1146
                    WW_LINE = WW_LINE & "," & RS("tb1_H104711")                     'H1147
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104012")) = False, If(RS("tb1_H104012") <> "", """" & RS("tb1_H104012") & """", ""), "")                 'H1150
                    WW_LINE = WW_LINE & "," & RS("tb1_H104112")                     'H1151
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104212")).ToString("0.0000")         'H1152
                    WW_LINE = WW_LINE & "," & RS("tb1_H104312")                     'H1153
                    WW_LINE = WW_LINE & "," & RS("tb1_H104412")                     'H1154
                    WW_LINE = WW_LINE & "," & RS("tb1_H104812")                     'H1158
                    WW_LINE = WW_LINE & "," & RS("tb1_H104912")                     'H1159
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104612")).ToString("0.0000")         'H1156
                    WW_LINE = WW_LINE & "," & RS("tb1_H104712")                     'H1157
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104013")) = False, If(RS("tb1_H104013") <> "", """" & RS("tb1_H104013") & """", ""), "")                 'H1160
                    WW_LINE = WW_LINE & "," & RS("tb1_H104113")                     'H1161
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104213")).ToString("0.0000")         'H1162
                    WW_LINE = WW_LINE & "," & RS("tb1_H104313")                     'H1163
                    WW_LINE = WW_LINE & "," & RS("tb1_H104413")                     'H1164
                    WW_LINE = WW_LINE & "," & RS("tb1_H104813")                     'H1168
                    WW_LINE = WW_LINE & "," & RS("tb1_H104913")                     'H1169
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104613")).ToString("0.0000")         'H1166
                    WW_LINE = WW_LINE & "," & RS("tb1_H104713")                     'H1167
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104014")) = False, If(RS("tb1_H104014") <> "", """" & RS("tb1_H104014") & """", ""), "")                 'H1170
                    WW_LINE = WW_LINE & "," & RS("tb1_H104114")                     'H1171
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104214")).ToString("0.0000")         'H1172
                    WW_LINE = WW_LINE & "," & RS("tb1_H104314")                     'H1173
                    WW_LINE = WW_LINE & "," & RS("tb1_H104414")                     'H1174
                    WW_LINE = WW_LINE & "," & RS("tb1_H104814")                     'H1178
                    WW_LINE = WW_LINE & "," & RS("tb1_H104914")                     'H1179
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104614")).ToString("0.0000")         'H1176
                    WW_LINE = WW_LINE & "," & RS("tb1_H104714")                     'H1177
                    ' Block 15, the last tb1 block, maps to header codes H1180 through H1189.
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb1_H104015")) = False, If(RS("tb1_H104015") <> "", """" & RS("tb1_H104015") & """", ""), "")                 'H1180
                    WW_LINE = WW_LINE & "," & RS("tb1_H104115")                     'H1181
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104215")).ToString("0.0000")         'H1182
                    WW_LINE = WW_LINE & "," & RS("tb1_H104315")                     'H1183
                    WW_LINE = WW_LINE & "," & RS("tb1_H104415")                     'H1184
                    WW_LINE = WW_LINE & "," & RS("tb1_H104815")                     'H1188
                    WW_LINE = WW_LINE & "," & RS("tb1_H104915")                     'H1189
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb1_H104615")).ToString("0.0000")         'H1186
                    WW_LINE = WW_LINE & "," & RS("tb1_H104715")                     'H1187
                    ' The twelve H12xx fields are appended raw in the irregular order the header
                    ' uses.
                    WW_LINE = WW_LINE & "," & RS("tb1_H1201")                     'H1201
                    WW_LINE = WW_LINE & "," & RS("tb1_H1203")                     'H1203
                    WW_LINE = WW_LINE & "," & RS("tb1_H1204")                     'H1204
                    WW_LINE = WW_LINE & "," & RS("tb1_H1208")                     'H1208
                    WW_LINE = WW_LINE & "," & RS("tb1_H1209")                     'H1209
                    WW_LINE = WW_LINE & "," & RS("tb1_H1207")                     'H1207
                    WW_LINE = WW_LINE & "," & RS("tb1_H1211")                     'H1211
                    WW_LINE = WW_LINE & "," & RS("tb1_H1213")                     'H1213
                    WW_LINE = WW_LINE & "," & RS("tb1_H1214")                     'H1214
                    WW_LINE = WW_LINE & "," & RS("tb1_H1218")                     'H1218
                    WW_LINE = WW_LINE & "," & RS("tb1_H1219")                     'H1219
                    WW_LINE = WW_LINE & "," & RS("tb1_H1217")                     'H1217
                    ' H1221 is read through its tb2 alias but belongs to the tb1 section of the
                    ' line.
                    WW_LINE = WW_LINE & "," & RS("tb2_H1221")                     'H1221
                    ' The tb2 section starts here with the same type/count/units triples. H2022
                    ' and H2032 get four decimals.
                    WW_LINE = WW_LINE & "," & RS("tb2_H2021")                     'H2021
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H2022")).ToString("0.0000")           'H2022
                    WW_LINE = WW_LINE & "," & RS("tb2_H2023")                     'H2023
                    WW_LINE = WW_LINE & "," & RS("tb2_H2031")                     'H2031
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H2032")).ToString("0.0000")           'H2032
                    WW_LINE = WW_LINE & "," & RS("tb2_H2033")                     'H2033
                    ' The tb2 grid follows the same nine-field rule in each of its fifteen blocks,
                    ' mapping to header codes H2040 through H2189.
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204001")) = False, If(RS("tb2_H204001") <> "", """" & RS("tb2_H204001") & """", ""), "")                 'H2040
                    WW_LINE = WW_LINE & "," & RS("tb2_H204101")                     'H2041
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204201")).ToString("0.0000")         'H2042
                    WW_LINE = WW_LINE & "," & RS("tb2_H204301")                     'H2043
                    WW_LINE = WW_LINE & "," & RS("tb2_H204401")                     'H2044
                    WW_LINE = WW_LINE & "," & RS("tb2_H204801")                     'H2048
                    WW_LINE = WW_LINE & "," & RS("tb2_H204901")                     'H2049
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204601")).ToString("0.0000")         'H2046
                    WW_LINE = WW_LINE & "," & RS("tb2_H204701")                     'H2047
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204002")) = False, If(RS("tb2_H204002") <> "", """" & RS("tb2_H204002") & """", ""), "")                 'H2050
                    WW_LINE = WW_LINE & "," & RS("tb2_H204102")                     'H2051
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204202")).ToString("0.0000")         'H2052
                    WW_LINE = WW_LINE & "," & RS("tb2_H204302")                     'H2053
                    WW_LINE = WW_LINE & "," & RS("tb2_H204402")                     'H2054
                    WW_LINE = WW_LINE & "," & RS("tb2_H204802")                     'H2058
                    WW_LINE = WW_LINE & "," & RS("tb2_H204902")                     'H2059
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204602")).ToString("0.0000")         'H2056
                    WW_LINE = WW_LINE & "," & RS("tb2_H204702")                     'H2057
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204003")) = False, If(RS("tb2_H204003") <> "", """" & RS("tb2_H204003") & """", ""), "")                 'H2060
                    WW_LINE = WW_LINE & "," & RS("tb2_H204103")                     'H2061
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204203")).ToString("0.0000")         'H2062
                    WW_LINE = WW_LINE & "," & RS("tb2_H204303")                     'H2063
                    WW_LINE = WW_LINE & "," & RS("tb2_H204403")                     'H2064
                    WW_LINE = WW_LINE & "," & RS("tb2_H204803")                     'H2068
                    WW_LINE = WW_LINE & "," & RS("tb2_H204903")                     'H2069
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204603")).ToString("0.0000")         'H2066
                    WW_LINE = WW_LINE & "," & RS("tb2_H204703")                     'H2067
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204004")) = False, If(RS("tb2_H204004") <> "", """" & RS("tb2_H204004") & """", ""), "")                 'H2070
                    WW_LINE = WW_LINE & "," & RS("tb2_H204104")                     'H2071
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204204")).ToString("0.0000")         'H2072
                    WW_LINE = WW_LINE & "," & RS("tb2_H204304")                     'H2073
                    WW_LINE = WW_LINE & "," & RS("tb2_H204404")                     'H2074
                    WW_LINE = WW_LINE & "," & RS("tb2_H204804")                     'H2078
                    WW_LINE = WW_LINE & "," & RS("tb2_H204904")                     'H2079
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204604")).ToString("0.0000")         'H2076
                    WW_LINE = WW_LINE & "," & RS("tb2_H204704")                     'H2077
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204005")) = False, If(RS("tb2_H204005") <> "", """" & RS("tb2_H204005") & """", ""), "")                 'H2080
                    WW_LINE = WW_LINE & "," & RS("tb2_H204105")                     'H2081
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204205")).ToString("0.0000")         'H2082
                    WW_LINE = WW_LINE & "," & RS("tb2_H204305")                     'H2083
                    WW_LINE = WW_LINE & "," & RS("tb2_H204405")                     'H2084
                    WW_LINE = WW_LINE & "," & RS("tb2_H204805")                     'H2088
                    WW_LINE = WW_LINE & "," & RS("tb2_H204905")                     'H2089
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204605")).ToString("0.0000")         'H2086
                    WW_LINE = WW_LINE & "," & RS("tb2_H204705")                     'H2087
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204006")) = False, If(RS("tb2_H204006") <> "", """" & RS("tb2_H204006") & """", ""), "")                 'H2090
                    WW_LINE = WW_LINE & "," & RS("tb2_H204106")                     'H2091
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204206")).ToString("0.0000")         'H2092
                    WW_LINE = WW_LINE & "," & RS("tb2_H204306")                     'H2093
                    WW_LINE = WW_LINE & "," & RS("tb2_H204406")                     'H2094
                    WW_LINE = WW_LINE & "," & RS("tb2_H204806")                     'H2098
                    WW_LINE = WW_LINE & "," & RS("tb2_H204906")                     'H2099
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204606")).ToString("0.0000")         'H2096
                    WW_LINE = WW_LINE & "," & RS("tb2_H204706")                     'H2097
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204007")) = False, If(RS("tb2_H204007") <> "", """" & RS("tb2_H204007") & """", ""), "")                 'H2100
                    WW_LINE = WW_LINE & "," & RS("tb2_H204107")                     'H2101
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204207")).ToString("0.0000")         'H2102
                    WW_LINE = WW_LINE & "," & RS("tb2_H204307")                     'H2103
                    WW_LINE = WW_LINE & "," & RS("tb2_H204407")                     'H2104
                    WW_LINE = WW_LINE & "," & RS("tb2_H204807")                     'H2108
                    WW_LINE = WW_LINE & "," & RS("tb2_H204907")                     'H2109
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204607")).ToString("0.0000")         'H2106
                    WW_LINE = WW_LINE & "," & RS("tb2_H204707")                     'H2107
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204008")) = False, If(RS("tb2_H204008") <> "", """" & RS("tb2_H204008") & """", ""), "")                 'H2110
                    WW_LINE = WW_LINE & "," & RS("tb2_H204108")                     'H2111
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204208")).ToString("0.0000")         'H2112
                    WW_LINE = WW_LINE & "," & RS("tb2_H204308")                     'H2113
                    WW_LINE = WW_LINE & "," & RS("tb2_H204408")                     'H2114
                    WW_LINE = WW_LINE & "," & RS("tb2_H204808")                     'H2118
                    WW_LINE = WW_LINE & "," & RS("tb2_H204908")                     'H2119
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204608")).ToString("0.0000")         'H2116
                    WW_LINE = WW_LINE & "," & RS("tb2_H204708")                     'H2117
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204009")) = False, If(RS("tb2_H204009") <> "", """" & RS("tb2_H204009") & """", ""), "")                 'H2120
                    WW_LINE = WW_LINE & "," & RS("tb2_H204109")                     'H2121
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204209")).ToString("0.0000")         'H2122
                    WW_LINE = WW_LINE & "," & RS("tb2_H204309")                     'H2123
                    WW_LINE = WW_LINE & "," & RS("tb2_H204409")                     'H2124
                    WW_LINE = WW_LINE & "," & RS("tb2_H204809")                     'H2128
                    WW_LINE = WW_LINE & "," & RS("tb2_H204909")                     'H2129
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204609")).ToString("0.0000")         'H2126
                    WW_LINE = WW_LINE & "," & RS("tb2_H204709")                     'H2127
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204010")) = False, If(RS("tb2_H204010") <> "", """" & RS("tb2_H204010") & """", ""), "")                 'H2130
                    WW_LINE = WW_LINE & "," & RS("tb2_H204110")                     'H2131
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204210")).ToString("0.0000")         'H2132
                    WW_LINE = WW_LINE & "," & RS("tb2_H204310")                     'H2133
                    WW_LINE = WW_LINE & "," & RS("tb2_H204410")                     'H2134
                    WW_LINE = WW_LINE & "," & RS("tb2_H204810")                     'H2138
                    WW_LINE = WW_LINE & "," & RS("tb2_H204910")                     'H2139
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204610")).ToString("0.0000")         'H2136
                    WW_LINE = WW_LINE & "," & RS("tb2_H204710")                     'H2137
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204011")) = False, If(RS("tb2_H204011") <> "", """" & RS("tb2_H204011") & """", ""), "")                 'H2140
                    WW_LINE = WW_LINE & "," & RS("tb2_H204111")                     'H2141
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204211")).ToString("0.0000")         'H2142
                    WW_LINE = WW_LINE & "," & RS("tb2_H204311")                     'H2143
                    WW_LINE = WW_LINE & "," & RS("tb2_H204411")                     'H2144
                    WW_LINE = WW_LINE & "," & RS("tb2_H204811")                     'H2148
                    WW_LINE = WW_LINE & "," & RS("tb2_H204911")                     'H2149
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204611")).ToString("0.0000")         'H2146
                    WW_LINE = WW_LINE & "," & RS("tb2_H204711")                     'H2147
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204012")) = False, If(RS("tb2_H204012") <> "", """" & RS("tb2_H204012") & """", ""), "")                 'H2150
                    WW_LINE = WW_LINE & "," & RS("tb2_H204112")                     'H2151
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204212")).ToString("0.0000")         'H2152
                    WW_LINE = WW_LINE & "," & RS("tb2_H204312")                     'H2153
                    WW_LINE = WW_LINE & "," & RS("tb2_H204412")                     'H2154
                    WW_LINE = WW_LINE & "," & RS("tb2_H204812")                     'H2158
                    WW_LINE = WW_LINE & "," & RS("tb2_H204912")                     'H2159
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204612")).ToString("0.0000")         'H2156
                    WW_LINE = WW_LINE & "," & RS("tb2_H204712")                     'H2157
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204013")) = False, If(RS("tb2_H204013") <> "", """" & RS("tb2_H204013") & """", ""), "")                 'H2160
                    WW_LINE = WW_LINE & "," & RS("tb2_H204113")                     'H2161
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204213")).ToString("0.0000")         'H2162
                    WW_LINE = WW_LINE & "," & RS("tb2_H204313")                     'H2163
                    WW_LINE = WW_LINE & "," & RS("tb2_H204413")                     'H2164
                    WW_LINE = WW_LINE & "," & RS("tb2_H204813")                     'H2168
                    WW_LINE = WW_LINE & "," & RS("tb2_H204913")                     'H2169
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204613")).ToString("0.0000")         'H2166
                    WW_LINE = WW_LINE & "," & RS("tb2_H204713")                     'H2167
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204014")) = False, If(RS("tb2_H204014") <> "", """" & RS("tb2_H204014") & """", ""), "")                 'H2170
                    WW_LINE = WW_LINE & "," & RS("tb2_H204114")                     'H2171
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204214")).ToString("0.0000")         'H2172
                    WW_LINE = WW_LINE & "," & RS("tb2_H204314")                     'H2173
                    WW_LINE = WW_LINE & "," & RS("tb2_H204414")                     'H2174
                    WW_LINE = WW_LINE & "," & RS("tb2_H204814")                     'H2178
                    WW_LINE = WW_LINE & "," & RS("tb2_H204914")                     'H2179
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204614")).ToString("0.0000")         'H2176
                    WW_LINE = WW_LINE & "," & RS("tb2_H204714")                     'H2177
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb2_H204015")) = False, If(RS("tb2_H204015") <> "", """" & RS("tb2_H204015") & """", ""), "")                 'H2180
                    WW_LINE = WW_LINE & "," & RS("tb2_H204115")                     'H2181
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204215")).ToString("0.0000")         'H2182
                    WW_LINE = WW_LINE & "," & RS("tb2_H204315")                     'H2183
                    WW_LINE = WW_LINE & "," & RS("tb2_H204415")                     'H2184
                    WW_LINE = WW_LINE & "," & RS("tb2_H204815")                     'H2188
                    WW_LINE = WW_LINE & "," & RS("tb2_H204915")                     'H2189
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb2_H204615")).ToString("0.0000")         'H2186
                    WW_LINE = WW_LINE & "," & RS("tb2_H204715")                     'H2187
                    ' The twelve H22xx fields are appended raw, and H2221 closes the tb2 section.
                    WW_LINE = WW_LINE & "," & RS("tb2_H2201")                     'H2201
                    WW_LINE = WW_LINE & "," & RS("tb2_H2203")                     'H2203
                    WW_LINE = WW_LINE & "," & RS("tb2_H2204")                     'H2204
                    WW_LINE = WW_LINE & "," & RS("tb2_H2208")                     'H2208
                    WW_LINE = WW_LINE & "," & RS("tb2_H2209")                     'H2209
                    WW_LINE = WW_LINE & "," & RS("tb2_H2207")                     'H2207
                    WW_LINE = WW_LINE & "," & RS("tb2_H2211")                     'H2211
                    WW_LINE = WW_LINE & "," & RS("tb2_H2213")                     'H2213
                    WW_LINE = WW_LINE & "," & RS("tb2_H2214")                     'H2214
                    WW_LINE = WW_LINE & "," & RS("tb2_H2218")                     'H2218
                    WW_LINE = WW_LINE & "," & RS("tb2_H2219")                     'H2219
                    WW_LINE = WW_LINE & "," & RS("tb2_H2217")                     'H2217
                    WW_LINE = WW_LINE & "," & RS("tb2_H2221")                     'H2221
                    ' The tb3 H30xx section starts here. H3022 and H3032 are the four-decimal
                    ' fields.
                    WW_LINE = WW_LINE & "," & RS("tb3_H3021")                     'H3021
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H3022")).ToString("0.0000")           'H3022
                    WW_LINE = WW_LINE & "," & RS("tb3_H3023")                     'H3023
                    WW_LINE = WW_LINE & "," & RS("tb3_H3031")                     'H3031
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H3032")).ToString("0.0000")           'H3032
                    WW_LINE = WW_LINE & "," & RS("tb3_H3033")                     'H3033
                    ' The tb3 H304 grid covers nine blocks with the same nine-field rule, ending
                    ' at header codes H3120 through H3129.
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H304001")) = False, If(RS("tb3_H304001") <> "", """" & RS("tb3_H304001") & """", ""), "")                 'H3040
                    WW_LINE = WW_LINE & "," & RS("tb3_H304101")                     'H3041
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304201")).ToString("0.0000")         'H3042
                    WW_LINE = WW_LINE & "," & RS("tb3_H304301")                     'H3043
                    WW_LINE = WW_LINE & "," & RS("tb3_H304401")                     'H3044
                    WW_LINE = WW_LINE & "," & RS("tb3_H304801")                     'H3048
                    WW_LINE = WW_LINE & "," & RS("tb3_H304901")                     'H3049
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304601")).ToString("0.0000")         'H3046
                    WW_LINE = WW_LINE & "," & RS("tb3_H304701")                     'H3047
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H304002")) = False, If(RS("tb3_H304002") <> "", """" & RS("tb3_H304002") & """", ""), "")                 'H3050
                    WW_LINE = WW_LINE & "," & RS("tb3_H304102")                     'H3051
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304202")).ToString("0.0000")         'H3052
                    WW_LINE = WW_LINE & "," & RS("tb3_H304302")                     'H3053
                    WW_LINE = WW_LINE & "," & RS("tb3_H304402")                     'H3054
                    WW_LINE = WW_LINE & "," & RS("tb3_H304802")                     'H3058
                    WW_LINE = WW_LINE & "," & RS("tb3_H304902")                     'H3059
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304602")).ToString("0.0000")         'H3056
                    WW_LINE = WW_LINE & "," & RS("tb3_H304702")                     'H3057
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H304003")) = False, If(RS("tb3_H304003") <> "", """" & RS("tb3_H304003") & """", ""), "")                 'H3060
                    WW_LINE = WW_LINE & "," & RS("tb3_H304103")                     'H3061
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304203")).ToString("0.0000")         'H3062
                    WW_LINE = WW_LINE & "," & RS("tb3_H304303")                     'H3063
                    WW_LINE = WW_LINE & "," & RS("tb3_H304403")                     'H3064
                    WW_LINE = WW_LINE & "," & RS("tb3_H304803")                     'H3068
                    WW_LINE = WW_LINE & "," & RS("tb3_H304903")                     'H3069
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304603")).ToString("0.0000")         'H3066
                    WW_LINE = WW_LINE & "," & RS("tb3_H304703")                     'H3067
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H304004")) = False, If(RS("tb3_H304004") <> "", """" & RS("tb3_H304004") & """", ""), "")                 'H3070
                    WW_LINE = WW_LINE & "," & RS("tb3_H304104")                     'H3071
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304204")).ToString("0.0000")         'H3072
                    WW_LINE = WW_LINE & "," & RS("tb3_H304304")                     'H3073
                    WW_LINE = WW_LINE & "," & RS("tb3_H304404")                     'H3074
                    WW_LINE = WW_LINE & "," & RS("tb3_H304804")                     'H3078
                    WW_LINE = WW_LINE & "," & RS("tb3_H304904")                     'H3079
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304604")).ToString("0.0000")         'H3076
                    WW_LINE = WW_LINE & "," & RS("tb3_H304704")                     'H3077
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H304005")) = False, If(RS("tb3_H304005") <> "", """" & RS("tb3_H304005") & """", ""), "")                 'H3080
                    WW_LINE = WW_LINE & "," & RS("tb3_H304105")                     'H3081
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304205")).ToString("0.0000")         'H3082
                    WW_LINE = WW_LINE & "," & RS("tb3_H304305")                     'H3083
                    WW_LINE = WW_LINE & "," & RS("tb3_H304405")                     'H3084
                    WW_LINE = WW_LINE & "," & RS("tb3_H304805")                     'H3088
                    WW_LINE = WW_LINE & "," & RS("tb3_H304905")                     'H3089
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304605")).ToString("0.0000")         'H3086
                    WW_LINE = WW_LINE & "," & RS("tb3_H304705")                     'H3087
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H304006")) = False, If(RS("tb3_H304006") <> "", """" & RS("tb3_H304006") & """", ""), "")                 'H3090
                    WW_LINE = WW_LINE & "," & RS("tb3_H304106")                     'H3091
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304206")).ToString("0.0000")         'H3092
                    WW_LINE = WW_LINE & "," & RS("tb3_H304306")                     'H3093
                    WW_LINE = WW_LINE & "," & RS("tb3_H304406")                     'H3094
                    WW_LINE = WW_LINE & "," & RS("tb3_H304806")                     'H3098
                    WW_LINE = WW_LINE & "," & RS("tb3_H304906")                     'H3099
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304606")).ToString("0.0000")         'H3096
                    WW_LINE = WW_LINE & "," & RS("tb3_H304706")                     'H3097
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H304007")) = False, If(RS("tb3_H304007") <> "", """" & RS("tb3_H304007") & """", ""), "")                 'H3100
                    WW_LINE = WW_LINE & "," & RS("tb3_H304107")                     'H3101
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304207")).ToString("0.0000")         'H3102
                    WW_LINE = WW_LINE & "," & RS("tb3_H304307")                     'H3103
                    WW_LINE = WW_LINE & "," & RS("tb3_H304407")                     'H3104
                    WW_LINE = WW_LINE & "," & RS("tb3_H304807")                     'H3108
                    WW_LINE = WW_LINE & "," & RS("tb3_H304907")                     'H3109
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304607")).ToString("0.0000")         'H3106
                    WW_LINE = WW_LINE & "," & RS("tb3_H304707")                     'H3107
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H304008")) = False, If(RS("tb3_H304008") <> "", """" & RS("tb3_H304008") & """", ""), "")                 'H3110
                    WW_LINE = WW_LINE & "," & RS("tb3_H304108")                     'H3111
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304208")).ToString("0.0000")         'H3112
                    WW_LINE = WW_LINE & "," & RS("tb3_H304308")                     'H3113
                    WW_LINE = WW_LINE & "," & RS("tb3_H304408")                     'H3114
                    WW_LINE = WW_LINE & "," & RS("tb3_H304808")                     'H3118
                    WW_LINE = WW_LINE & "," & RS("tb3_H304908")                     'H3119
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304608")).ToString("0.0000")         'H3116
                    WW_LINE = WW_LINE & "," & RS("tb3_H304708")                     'H3117
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H304009")) = False, If(RS("tb3_H304009") <> "", """" & RS("tb3_H304009") & """", ""), "")                 'H3120
                    WW_LINE = WW_LINE & "," & RS("tb3_H304109")                     'H3121
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304209")).ToString("0.0000")         'H3122
                    WW_LINE = WW_LINE & "," & RS("tb3_H304309")                     'H3123
                    WW_LINE = WW_LINE & "," & RS("tb3_H304409")                     'H3124
                    WW_LINE = WW_LINE & "," & RS("tb3_H304809")                     'H3128
                    WW_LINE = WW_LINE & "," & RS("tb3_H304909")                     'H3129
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H304609")).ToString("0.0000")         'H3126
                    WW_LINE = WW_LINE & "," & RS("tb3_H304709")                     'H3127
                    ' The twelve H32xx fields are appended raw.
                    WW_LINE = WW_LINE & "," & RS("tb3_H3201")                     'H3201
                    WW_LINE = WW_LINE & "," & RS("tb3_H3203")                     'H3203
                    WW_LINE = WW_LINE & "," & RS("tb3_H3204")                     'H3204
                    WW_LINE = WW_LINE & "," & RS("tb3_H3208")                     'H3208
                    WW_LINE = WW_LINE & "," & RS("tb3_H3209")          'H3209
                    WW_LINE = WW_LINE & "," & RS("tb3_H3207")                     'H3207
                    WW_LINE = WW_LINE & "," & RS("tb3_H3211")                     'H3211
                    WW_LINE = WW_LINE & "," & RS("tb3_H3213")                     'H3213
                    WW_LINE = WW_LINE & "," & RS("tb3_H3214")                     'H3214
                    WW_LINE = WW_LINE & "," & RS("tb3_H3218")                     'H3218
                    WW_LINE = WW_LINE & "," & RS("tb3_H3219")                     'H3219
                    WW_LINE = WW_LINE & "," & RS("tb3_H3217")                     'H3217
                    ' H3221 comes through its tb2 alias and closes this section.
                    WW_LINE = WW_LINE & "," & RS("tb2_H3221")                     'H3221
                    ' The H40xx section starts here. H4022 and H4032 get four decimals.
                    WW_LINE = WW_LINE & "," & RS("tb3_H4021")                     'H4021
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H4022")).ToString("0.0000")           'H4022
                    WW_LINE = WW_LINE & "," & RS("tb3_H4023")                     'H4023
                    WW_LINE = WW_LINE & "," & RS("tb3_H4031")                     'H4031
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H4032")).ToString("0.0000")           'H4032
                    WW_LINE = WW_LINE & "," & RS("tb3_H4033")                     'H4033
                    ' The H404 grid covers nine blocks with the same nine-field rule, ending at
                    ' header codes H4120 through H4129.
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H404001")) = False, If(RS("tb3_H404001") <> "", """" & RS("tb3_H404001") & """", ""), "")                 'H4040
                    WW_LINE = WW_LINE & "," & RS("tb3_H404101")                     'H4041
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404201")).ToString("0.0000")         'H4042
                    WW_LINE = WW_LINE & "," & RS("tb3_H404301")                     'H4043
                    WW_LINE = WW_LINE & "," & RS("tb3_H404401")                     'H4044
                    WW_LINE = WW_LINE & "," & RS("tb3_H404801")                     'H4048
                    WW_LINE = WW_LINE & "," & RS("tb3_H404901")                     'H4049
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404601")).ToString("0.0000")         'H4046
                    WW_LINE = WW_LINE & "," & RS("tb3_H404701")                     'H4047
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H404002")) = False, If(RS("tb3_H404002") <> "", """" & RS("tb3_H404002") & """", ""), "")                 'H4050
                    WW_LINE = WW_LINE & "," & RS("tb3_H404102")                     'H4051
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404202")).ToString("0.0000")         'H4052
                    WW_LINE = WW_LINE & "," & RS("tb3_H404302")                     'H4053
                    WW_LINE = WW_LINE & "," & RS("tb3_H404402")                     'H4054
                    WW_LINE = WW_LINE & "," & RS("tb3_H404802")                     'H4058
                    WW_LINE = WW_LINE & "," & RS("tb3_H404902")                     'H4059
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404602")).ToString("0.0000")         'H4056
                    WW_LINE = WW_LINE & "," & RS("tb3_H404702")                     'H4057
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H404003")) = False, If(RS("tb3_H404003") <> "", """" & RS("tb3_H404003") & """", ""), "")                 'H4060
                    WW_LINE = WW_LINE & "," & RS("tb3_H404103")                     'H4061
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404203")).ToString("0.0000")         'H4062
                    WW_LINE = WW_LINE & "," & RS("tb3_H404303")                     'H4063
                    WW_LINE = WW_LINE & "," & RS("tb3_H404403")                     'H4064
                    WW_LINE = WW_LINE & "," & RS("tb3_H404803")                     'H4068
                    WW_LINE = WW_LINE & "," & RS("tb3_H404903")                     'H4069
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404603")).ToString("0.0000")         'H4066
                    WW_LINE = WW_LINE & "," & RS("tb3_H404703")                     'H4067
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H404004")) = False, If(RS("tb3_H404004") <> "", """" & RS("tb3_H404004") & """", ""), "")                 'H4070
                    WW_LINE = WW_LINE & "," & RS("tb3_H404104")                     'H4071
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404204")).ToString("0.0000")         'H4072
                    WW_LINE = WW_LINE & "," & RS("tb3_H404304")                     'H4073
                    WW_LINE = WW_LINE & "," & RS("tb3_H404404")                     'H4074
                    WW_LINE = WW_LINE & "," & RS("tb3_H404804")                     'H4078
                    WW_LINE = WW_LINE & "," & RS("tb3_H404904")                     'H4079
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404604")).ToString("0.0000")         'H4076
                    WW_LINE = WW_LINE & "," & RS("tb3_H404704")                     'H4077
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H404005")) = False, If(RS("tb3_H404005") <> "", """" & RS("tb3_H404005") & """", ""), "")                 'H4080
                    WW_LINE = WW_LINE & "," & RS("tb3_H404105")                     'H4081
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404205")).ToString("0.0000")         'H4082
                    WW_LINE = WW_LINE & "," & RS("tb3_H404305")                     'H4083
                    WW_LINE = WW_LINE & "," & RS("tb3_H404405")                     'H4084
                    WW_LINE = WW_LINE & "," & RS("tb3_H404805")                     'H4088
                    WW_LINE = WW_LINE & "," & RS("tb3_H404905")                     'H4089
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404605")).ToString("0.0000")         'H4086
                    WW_LINE = WW_LINE & "," & RS("tb3_H404705")                     'H4087
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H404006")) = False, If(RS("tb3_H404006") <> "", """" & RS("tb3_H404006") & """", ""), "")                 'H4090
                    WW_LINE = WW_LINE & "," & RS("tb3_H404106")                     'H4091
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404206")).ToString("0.0000")         'H4092
                    WW_LINE = WW_LINE & "," & RS("tb3_H404306")                     'H4093
                    WW_LINE = WW_LINE & "," & RS("tb3_H404406")                     'H4094
                    WW_LINE = WW_LINE & "," & RS("tb3_H404806")                     'H4098
                    WW_LINE = WW_LINE & "," & RS("tb3_H404906")                     'H4099
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404606")).ToString("0.0000")         'H4096
                    WW_LINE = WW_LINE & "," & RS("tb3_H404706")                     'H4097
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H404007")) = False, If(RS("tb3_H404007") <> "", """" & RS("tb3_H404007") & """", ""), "")                 'H4100
                    WW_LINE = WW_LINE & "," & RS("tb3_H404107")                     'H4101
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404207")).ToString("0.0000")         'H4102
                    WW_LINE = WW_LINE & "," & RS("tb3_H404307")                     'H4103
                    WW_LINE = WW_LINE & "," & RS("tb3_H404407")                     'H4104
                    WW_LINE = WW_LINE & "," & RS("tb3_H404807")                     'H4108
                    WW_LINE = WW_LINE & "," & RS("tb3_H404907")                     'H4109
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404607")).ToString("0.0000")         'H4106
                    WW_LINE = WW_LINE & "," & RS("tb3_H404707")                     'H4107
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H404008")) = False, If(RS("tb3_H404008") <> "", """" & RS("tb3_H404008") & """", ""), "")                 'H4110
                    WW_LINE = WW_LINE & "," & RS("tb3_H404108")                     'H4111
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404208")).ToString("0.0000")         'H4112
                    WW_LINE = WW_LINE & "," & RS("tb3_H404308")                     'H4113
                    WW_LINE = WW_LINE & "," & RS("tb3_H404408")                     'H4114
                    WW_LINE = WW_LINE & "," & RS("tb3_H404808")                     'H4118
                    WW_LINE = WW_LINE & "," & RS("tb3_H404908")                     'H4119
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404608")).ToString("0.0000")         'H4116
                    WW_LINE = WW_LINE & "," & RS("tb3_H404708")                     'H4117
                    WW_LINE = WW_LINE & "," & If(IsDBNull(RS("tb3_H404009")) = False, If(RS("tb3_H404009") <> "", """" & RS("tb3_H404009") & """", ""), "")                 'H4120
                    WW_LINE = WW_LINE & "," & RS("tb3_H404109")                     'H4121
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404209")).ToString("0.0000")         'H4122
                    WW_LINE = WW_LINE & "," & RS("tb3_H404309")                     'H4123
                    WW_LINE = WW_LINE & "," & RS("tb3_H404409")                     'H4124
                    WW_LINE = WW_LINE & "," & RS("tb3_H404809")                     'H4128
                    WW_LINE = WW_LINE & "," & RS("tb3_H404909")                     'H4129
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H404609")).ToString("0.0000")         'H4126
                    WW_LINE = WW_LINE & "," & RS("tb3_H404709")                     'H4127
                    ' The H42xx fields are appended raw, except H4209.
                    WW_LINE = WW_LINE & "," & RS("tb3_H4201")                     'H4201
                    WW_LINE = WW_LINE & "," & RS("tb3_H4203")                     'H4203
                    WW_LINE = WW_LINE & "," & RS("tb3_H4204")                     'H4204
                    WW_LINE = WW_LINE & "," & RS("tb3_H4208")                     'H4208
                    ' Fix drops the fractional part and rounds toward zero, so 3.7 prints as 3 and
                    ' −3.7 as −3. This is the only field in the line that gets this treatment.
                    WW_LINE = WW_LINE & "," & Fix(RS("tb3_H4209"))                     'H4209
                    WW_LINE = WW_LINE & "," & RS("tb3_H4207")                     'H4207
                    WW_LINE = WW_LINE & "," & RS("tb3_H4211")                     'H4211
                    WW_LINE = WW_LINE & "," & RS("tb3_H4213")                     'H4213
                    WW_LINE = WW_LINE & "," & RS("tb3_H4214")                     'H4214
                    WW_LINE = WW_LINE & "," & RS("tb3_H4218")                     'H4218
                    WW_LINE = WW_LINE & "," & RS("tb3_H4219")                     'H4219
                    WW_LINE = WW_LINE & "," & RS("tb3_H4217")                     'H4217
                    ' H4221 is read through its tb2 alias, like the other closing fields.
                    WW_LINE = WW_LINE & "," & RS("tb2_H4221")                     'H4221
                    ' The first six H43xx fields are appended raw.
                    WW_LINE = WW_LINE & "," & RS("tb3_H4301")                     'H4301
                    WW_LINE = WW_LINE & "," & RS("tb3_H4303")                     'H4303
                    WW_LINE = WW_LINE & "," & RS("tb3_H4304")                     'H4304
                    WW_LINE = WW_LINE & "," & RS("tb3_H4308")                     'H4308
                    WW_LINE = WW_LINE & "," & RS("tb3_H4310")                     'H4310
                    WW_LINE = WW_LINE & "," & RS("tb3_H4307")                     'H4307
                    ' These three fields are printed with three decimals instead of four. For
                    ' example 1.5 becomes 1.500. A DBNull fails the conversion in the same way as
                    ' the four-decimal fields.
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H4305")).ToString("0.000")         'H4305
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H4309")).ToString("0.000")         'H4309
                    WW_LINE = WW_LINE & "," & Decimal.Parse(RS("tb3_H4311")).ToString("0.000")         'H4311
                    ' The seventeen trailing fields are appended raw, in the same order as the end
                    ' of the header.
                    WW_LINE = WW_LINE & "," & RS("tb3_H1191")                     'H1191
                    WW_LINE = WW_LINE & "," & RS("tb3_H2191")                     'H2191
                    WW_LINE = WW_LINE & "," & RS("tb3_H3191")                     'H3191
                    WW_LINE = WW_LINE & "," & RS("tb3_H4191")                     'H4191
                    WW_LINE = WW_LINE & "," & RS("tb3_H5191")                     'H5191
                    WW_LINE = WW_LINE & "," & RS("tb3_H5241")                     'H5241
                    WW_LINE = WW_LINE & "," & RS("tb3_H5252")                     'H5252
                    WW_LINE = WW_LINE & "," & RS("tb3_H5244")                     'H5244
                    WW_LINE = WW_LINE & "," & RS("tb3_H5211")                     'H5211
                    WW_LINE = WW_LINE & "," & RS("tb3_H5272")                     'H5272
                    WW_LINE = WW_LINE & "," & RS("tb3_H5214")                     'H5214
                    WW_LINE = WW_LINE & "," & RS("tb3_H5301")                     'H5301
                    WW_LINE = WW_LINE & "," & RS("tb3_H5302")                     'H5302
                    WW_LINE = WW_LINE & "," & RS("tb3_H5303")                     'H5303
                    WW_LINE = WW_LINE & "," & RS("tb3_H5311")                     'H5311
                    WW_LINE = WW_LINE & "," & RS("tb3_H5312")                     'H5312
                    WW_LINE = WW_LINE & "," & RS("tb3_H5313")                     'H5313

                    ' Each data line goes through CNM_CUT before it is written, while the header
                    ' line was written directly.
                    sw.WriteLine(CNM_CUT(WW_LINE))

                    ' The count goes up only after the line was written. Rows that fail while
                    ' being built are not counted.
                    reccnt = reccnt + 1

                Loop

            Else
                '無し
            End If

            ' Closing the writer flushes the buffered text to disk. The flag is cleared right
            ' after, so the Finally block does not close the writer a second time.
            sw.Close()
            WW_OPEN = False

        Catch ex As Exception
            ' The original exception is kept as the inner exception, and its message is prefixed
            ' with the function name. The Finally block still runs before this exception reaches
            ' the caller.
            Throw New Exception("HY070ACV1 " & ex.Message, ex)
        Finally
            ' WW_OPEN is True only between opening the writer and the normal Close. So this Close
            ' runs only when an exception left the writer open. It also closes the file before the
            ' delete below tries to remove it.
            If WW_OPEN = True Then
                sw.Close()
            End If
            ' VB's And evaluates both sides here. A run with 0 data rows deletes the file, whether
            ' the query was empty or failed; a run that wrote at least one row keeps the file,
            ' even when an exception stopped it partway.
            If reccnt = 0 And System.IO.File.Exists(pPATH) Then
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT is not declared in this function, so the total grows across calls. For
                ' example, two calls that write 5 and 3 rows add 8. This also runs after an
                ' exception once rows were written.
                HENCNT = HENCNT + reccnt
            End If
            ' The reader is released last, after the file work, whether the function ends normally
            ' or with an exception.
            If RS IsNot Nothing Then RS.Dispose()
        End Try

        '読込結果
        HY070ACV1 = True
    End Function

End Class
