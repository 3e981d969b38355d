' Exports the rows of HENYFINP1 joined with HENYFINP2 to a Shift_JIS CSV file at pPATH: one header
' line of 300 quoted column names, then one line per joined row. The SELECT text and the header
' are built first. Each row read through DBJ.ExecuteSql2 then gets values from the 保険者マスタ table
' via Refer and from HENY101F42 via Refer2, and is written through CNM_CUT. The Finally block
' deletes the file when no data line was written; otherwise it adds the line count to the class
' field HENCNT. The function either returns True or throws.
Imports System.Data.SqlClient

Imports System.Web
Imports System.Web.ModelBinding

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    '''   保険者（被保険者集録）
    ''' </summary>
    ''' <param name="pPATH">CSVファイル（フルパス）</param>
    Function HY0904FCV1(ByVal pPATH As String, _
                        ByVal pﾈﾝﾄﾞ As String, _
                        ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, _
                        ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean

        ' sw is assigned just before the Try rather than inside it. If the file cannot be opened,
        ' the exception therefore leaves the function directly: it gets no HY0904FCV1 prefix, and
        ' the Finally block never runs, so nothing is deleted or counted.
        Dim sw As System.IO.StreamWriter = Nothing
        ' Holds the reader returned by DBJ.ExecuteSql2. It is still Nothing when the Try fails
        ' before the query returns, which is why the Finally block checks it before calling
        ' Dispose. It is disposed only after the file has been closed and possibly deleted.
        Dim dr1 As System.Data.Odbc.OdbcDataReader = Nothing
        ' The query text is assembled by plain concatenation and has no WHERE clause, so every row
        ' the join produces is exported. The order of the SELECT list does not affect the output,
        ' because the loop reads each value back by its alias name, not by position.
        Dim SQLtxt1 As String = ""

        ' Rebuilt from empty for each row. Every field after the first is appended with a leading
        ' comma, so a finished line holds the same number of fields as the header, 300 in all.
        Dim sCSV As String = ""
        ' fileOpen starts False because the writer does not exist yet. The Finally block is only
        ' reached after the constructor below has succeeded and the flag has been set.
        Dim fileOpen As Boolean = False
        ' cnt counts the data lines written, excluding the header. It decides both the
        ' empty-file delete and the HENCNT increment.
        Dim cnt As Integer = 0

        '================================================
        '集録実行

        SQLtxt1 = "SELECT "

        ' Every column is aliased with its table prefix, tb1_ or tb2_, and the row loop reads
        ' values only through these aliases. Renaming an alias here therefore needs the matching
        ' change in the loop, or the lookup by name fails at the first row. TCD comes only from
        ' tb1 and is used only inside the lookup conditions.
        SQLtxt1 = SQLtxt1 & " tb1.TCD As tb1_TCD"   '004 都道府県番号
        ' NENDO serves three purposes: it is the first sort key, the input to GetWareki2, and the
        ' quoted value in every Refer2 condition. Because it is turned into text when the
        ' condition is built, its string form must match what HENY101F42 holds for the lookups to
        ' find their row.
        SQLtxt1 = SQLtxt1 & ",tb1.NENDO As tb1_NENDO"
        ' HCD is the join key and the second sort key. It is also placed unquoted into both the
        ' Refer and the Refer2 conditions, which read TCD=value AND HCD=value with the raw reader
        ' values.
        SQLtxt1 = SQLtxt1 & ",tb1.HCD As tb1_HCD"   '保険者番号
        ' tb1 columns follow the pattern H101 k 0 r. The digit k (0 to 9) picks the field within a
        ' block, and the last digit r (1 to 7) picks the block, giving 10 × 7 = 70 columns for H1.
        ' For example, H101701 is field 7 of block 1, the one the loop prints as a decimal.
        SQLtxt1 = SQLtxt1 & ",tb1.H101001 As tb1_H101001"
        SQLtxt1 = SQLtxt1 & ",tb1.H101101 As tb1_H101101"
        SQLtxt1 = SQLtxt1 & ",tb1.H101201 As tb1_H101201"
        SQLtxt1 = SQLtxt1 & ",tb1.H101301 As tb1_H101301"
        SQLtxt1 = SQLtxt1 & ",tb1.H101401 As tb1_H101401"
        SQLtxt1 = SQLtxt1 & ",tb1.H101501 As tb1_H101501"
        SQLtxt1 = SQLtxt1 & ",tb1.H101601 As tb1_H101601"
        SQLtxt1 = SQLtxt1 & ",tb1.H101701 As tb1_H101701"
        SQLtxt1 = SQLtxt1 & ",tb1.H101801 As tb1_H101801"
        SQLtxt1 = SQLtxt1 & ",tb1.H101901 As tb1_H101901"
        SQLtxt1 = SQLtxt1 & ",tb1.H101002 As tb1_H101002"
        SQLtxt1 = SQLtxt1 & ",tb1.H101102 As tb1_H101102"
        SQLtxt1 = SQLtxt1 & ",tb1.H101202 As tb1_H101202"
        SQLtxt1 = SQLtxt1 & ",tb1.H101302 As tb1_H101302"
        SQLtxt1 = SQLtxt1 & ",tb1.H101402 As tb1_H101402"
        SQLtxt1 = SQLtxt1 & ",tb1.H101502 As tb1_H101502"
        SQLtxt1 = SQLtxt1 & ",tb1.H101602 As tb1_H101602"
        SQLtxt1 = SQLtxt1 & ",tb1.H101702 As tb1_H101702"
        SQLtxt1 = SQLtxt1 & ",tb1.H101802 As tb1_H101802"
        SQLtxt1 = SQLtxt1 & ",tb1.H101902 As tb1_H101902"
        SQLtxt1 = SQLtxt1 & ",tb1.H101003 As tb1_H101003"
        SQLtxt1 = SQLtxt1 & ",tb1.H101103 As tb1_H101103"
        SQLtxt1 = SQLtxt1 & ",tb1.H101203 As tb1_H101203"
        SQLtxt1 = SQLtxt1 & ",tb1.H101303 As tb1_H101303"
        SQLtxt1 = SQLtxt1 & ",tb1.H101403 As tb1_H101403"
        SQLtxt1 = SQLtxt1 & ",tb1.H101503 As tb1_H101503"
        SQLtxt1 = SQLtxt1 & ",tb1.H101603 As tb1_H101603"
        SQLtxt1 = SQLtxt1 & ",tb1.H101703 As tb1_H101703"
        SQLtxt1 = SQLtxt1 & ",tb1.H101803 As tb1_H101803"
        SQLtxt1 = SQLtxt1 & ",tb1.H101903 As tb1_H101903"
        SQLtxt1 = SQLtxt1 & ",tb1.H101004 As tb1_H101004"
        SQLtxt1 = SQLtxt1 & ",tb1.H101104 As tb1_H101104"
        SQLtxt1 = SQLtxt1 & ",tb1.H101204 As tb1_H101204"
        SQLtxt1 = SQLtxt1 & ",tb1.H101304 As tb1_H101304"
        SQLtxt1 = SQLtxt1 & ",tb1.H101404 As tb1_H101404"
        SQLtxt1 = SQLtxt1 & ",tb1.H101504 As tb1_H101504"
        SQLtxt1 = SQLtxt1 & ",tb1.H101604 As tb1_H101604"
        SQLtxt1 = SQLtxt1 & ",tb1.H101704 As tb1_H101704"
        SQLtxt1 = SQLtxt1 & ",tb1.H101804 As tb1_H101804"
        SQLtxt1 = SQLtxt1 & ",tb1.H101904 As tb1_H101904"
        SQLtxt1 = SQLtxt1 & ",tb1.H101005 As tb1_H101005"
        SQLtxt1 = SQLtxt1 & ",tb1.H101105 As tb1_H101105"
        SQLtxt1 = SQLtxt1 & ",tb1.H101205 As tb1_H101205"
        SQLtxt1 = SQLtxt1 & ",tb1.H101305 As tb1_H101305"
        SQLtxt1 = SQLtxt1 & ",tb1.H101405 As tb1_H101405"
        SQLtxt1 = SQLtxt1 & ",tb1.H101505 As tb1_H101505"
        SQLtxt1 = SQLtxt1 & ",tb1.H101605 As tb1_H101605"
        SQLtxt1 = SQLtxt1 & ",tb1.H101705 As tb1_H101705"
        SQLtxt1 = SQLtxt1 & ",tb1.H101805 As tb1_H101805"
        SQLtxt1 = SQLtxt1 & ",tb1.H101905 As tb1_H101905"
        SQLtxt1 = SQLtxt1 & ",tb1.H101006 As tb1_H101006"
        SQLtxt1 = SQLtxt1 & ",tb1.H101106 As tb1_H101106"
        SQLtxt1 = SQLtxt1 & ",tb1.H101206 As tb1_H101206"
        SQLtxt1 = SQLtxt1 & ",tb1.H101306 As tb1_H101306"
        SQLtxt1 = SQLtxt1 & ",tb1.H101406 As tb1_H101406"
        SQLtxt1 = SQLtxt1 & ",tb1.H101506 As tb1_H101506"
        SQLtxt1 = SQLtxt1 & ",tb1.H101606 As tb1_H101606"
        SQLtxt1 = SQLtxt1 & ",tb1.H101706 As tb1_H101706"
        SQLtxt1 = SQLtxt1 & ",tb1.H101806 As tb1_H101806"
        SQLtxt1 = SQLtxt1 & ",tb1.H101906 As tb1_H101906"
        SQLtxt1 = SQLtxt1 & ",tb1.H101007 As tb1_H101007"
        SQLtxt1 = SQLtxt1 & ",tb1.H101107 As tb1_H101107"
        SQLtxt1 = SQLtxt1 & ",tb1.H101207 As tb1_H101207"
        SQLtxt1 = SQLtxt1 & ",tb1.H101307 As tb1_H101307"
        SQLtxt1 = SQLtxt1 & ",tb1.H101407 As tb1_H101407"
        SQLtxt1 = SQLtxt1 & ",tb1.H101507 As tb1_H101507"
        SQLtxt1 = SQLtxt1 & ",tb1.H101607 As tb1_H101607"
        SQLtxt1 = SQLtxt1 & ",tb1.H101707 As tb1_H101707"
        SQLtxt1 = SQLtxt1 & ",tb1.H101807 As tb1_H101807"
        SQLtxt1 = SQLtxt1 & ",tb1.H101907 As tb1_H101907"
        ' The H2 columns use the same k and r layout as H1, again 70 of them. The loop writes them
        ' in the same field order, after the eight H11xx lookups.
        SQLtxt1 = SQLtxt1 & ",tb1.H201001 As tb1_H201001"
        SQLtxt1 = SQLtxt1 & ",tb1.H201101 As tb1_H201101"
        SQLtxt1 = SQLtxt1 & ",tb1.H201201 As tb1_H201201"
        SQLtxt1 = SQLtxt1 & ",tb1.H201301 As tb1_H201301"
        SQLtxt1 = SQLtxt1 & ",tb1.H201401 As tb1_H201401"
        SQLtxt1 = SQLtxt1 & ",tb1.H201501 As tb1_H201501"
        SQLtxt1 = SQLtxt1 & ",tb1.H201601 As tb1_H201601"
        SQLtxt1 = SQLtxt1 & ",tb1.H201701 As tb1_H201701"
        SQLtxt1 = SQLtxt1 & ",tb1.H201801 As tb1_H201801"
        SQLtxt1 = SQLtxt1 & ",tb1.H201901 As tb1_H201901"
        SQLtxt1 = SQLtxt1 & ",tb1.H201002 As tb1_H201002"
        SQLtxt1 = SQLtxt1 & ",tb1.H201102 As tb1_H201102"
        SQLtxt1 = SQLtxt1 & ",tb1.H201202 As tb1_H201202"
        SQLtxt1 = SQLtxt1 & ",tb1.H201302 As tb1_H201302"
        SQLtxt1 = SQLtxt1 & ",tb1.H201402 As tb1_H201402"
        SQLtxt1 = SQLtxt1 & ",tb1.H201502 As tb1_H201502"
        SQLtxt1 = SQLtxt1 & ",tb1.H201602 As tb1_H201602"
        SQLtxt1 = SQLtxt1 & ",tb1.H201702 As tb1_H201702"
        SQLtxt1 = SQLtxt1 & ",tb1.H201802 As tb1_H201802"
        SQLtxt1 = SQLtxt1 & ",tb1.H201902 As tb1_H201902"
        SQLtxt1 = SQLtxt1 & ",tb1.H201003 As tb1_H201003"
        SQLtxt1 = SQLtxt1 & ",tb1.H201103 As tb1_H201103"
        SQLtxt1 = SQLtxt1 & ",tb1.H201203 As tb1_H201203"
        SQLtxt1 = SQLtxt1 & ",tb1.H201303 As tb1_H201303"
        SQLtxt1 = SQLtxt1 & ",tb1.H201403 As tb1_H201403"
        SQLtxt1 = SQLtxt1 & ",tb1.H201503 As tb1_H201503"
        SQLtxt1 = SQLtxt1 & ",tb1.H201603 As tb1_H201603"
        SQLtxt1 = SQLtxt1 & ",tb1.H201703 As tb1_H201703"
        SQLtxt1 = SQLtxt1 & ",tb1.H201803 As tb1_H201803"
        SQLtxt1 = SQLtxt1 & ",tb1.H201903 As tb1_H201903"
        SQLtxt1 = SQLtxt1 & ",tb1.H201004 As tb1_H201004"
        SQLtxt1 = SQLtxt1 & ",tb1.H201104 As tb1_H201104"
        SQLtxt1 = SQLtxt1 & ",tb1.H201204 As tb1_H201204"
        SQLtxt1 = SQLtxt1 & ",tb1.H201304 As tb1_H201304"
        SQLtxt1 = SQLtxt1 & ",tb1.H201404 As tb1_H201404"
        SQLtxt1 = SQLtxt1 & ",tb1.H201504 As tb1_H201504"
        SQLtxt1 = SQLtxt1 & ",tb1.H201604 As tb1_H201604"
        SQLtxt1 = SQLtxt1 & ",tb1.H201704 As tb1_H201704"
        SQLtxt1 = SQLtxt1 & ",tb1.H201804 As tb1_H201804"
        SQLtxt1 = SQLtxt1 & ",tb1.H201904 As tb1_H201904"
        SQLtxt1 = SQLtxt1 & ",tb1.H201005 As tb1_H201005"
        SQLtxt1 = SQLtxt1 & ",tb1.H201105 As tb1_H201105"
        SQLtxt1 = SQLtxt1 & ",tb1.H201205 As tb1_H201205"
        SQLtxt1 = SQLtxt1 & ",tb1.H201305 As tb1_H201305"
        SQLtxt1 = SQLtxt1 & ",tb1.H201405 As tb1_H201405"
        SQLtxt1 = SQLtxt1 & ",tb1.H201505 As tb1_H201505"
        SQLtxt1 = SQLtxt1 & ",tb1.H201605 As tb1_H201605"
        SQLtxt1 = SQLtxt1 & ",tb1.H201705 As tb1_H201705"
        SQLtxt1 = SQLtxt1 & ",tb1.H201805 As tb1_H201805"
        SQLtxt1 = SQLtxt1 & ",tb1.H201905 As tb1_H201905"
        SQLtxt1 = SQLtxt1 & ",tb1.H201006 As tb1_H201006"
        SQLtxt1 = SQLtxt1 & ",tb1.H201106 As tb1_H201106"
        SQLtxt1 = SQLtxt1 & ",tb1.H201206 As tb1_H201206"
        SQLtxt1 = SQLtxt1 & ",tb1.H201306 As tb1_H201306"
        SQLtxt1 = SQLtxt1 & ",tb1.H201406 As tb1_H201406"
        SQLtxt1 = SQLtxt1 & ",tb1.H201506 As tb1_H201506"
        SQLtxt1 = SQLtxt1 & ",tb1.H201606 As tb1_H201606"
        SQLtxt1 = SQLtxt1 & ",tb1.H201706 As tb1_H201706"
        SQLtxt1 = SQLtxt1 & ",tb1.H201806 As tb1_H201806"
        SQLtxt1 = SQLtxt1 & ",tb1.H201906 As tb1_H201906"
        SQLtxt1 = SQLtxt1 & ",tb1.H201007 As tb1_H201007"
        SQLtxt1 = SQLtxt1 & ",tb1.H201107 As tb1_H201107"
        SQLtxt1 = SQLtxt1 & ",tb1.H201207 As tb1_H201207"
        SQLtxt1 = SQLtxt1 & ",tb1.H201307 As tb1_H201307"
        SQLtxt1 = SQLtxt1 & ",tb1.H201407 As tb1_H201407"
        SQLtxt1 = SQLtxt1 & ",tb1.H201507 As tb1_H201507"
        SQLtxt1 = SQLtxt1 & ",tb1.H201607 As tb1_H201607"
        SQLtxt1 = SQLtxt1 & ",tb1.H201707 As tb1_H201707"
        SQLtxt1 = SQLtxt1 & ",tb1.H201807 As tb1_H201807"
        SQLtxt1 = SQLtxt1 & ",tb1.H201907 As tb1_H201907"

        ' tb2 columns use the same layout, but k runs 0 to 5 and 7 to 9, with no k = 6. H3 and H4
        ' therefore contribute 9 × 7 = 63 columns each. The header and the row loop skip the same
        ' position, which keeps both at 300 fields.
        SQLtxt1 = SQLtxt1 & ",tb2.H301001 As tb2_H301001"
        SQLtxt1 = SQLtxt1 & ",tb2.H301101 As tb2_H301101"
        SQLtxt1 = SQLtxt1 & ",tb2.H301201 As tb2_H301201"
        SQLtxt1 = SQLtxt1 & ",tb2.H301301 As tb2_H301301"
        SQLtxt1 = SQLtxt1 & ",tb2.H301401 As tb2_H301401"
        SQLtxt1 = SQLtxt1 & ",tb2.H301501 As tb2_H301501"
        SQLtxt1 = SQLtxt1 & ",tb2.H301701 As tb2_H301701"
        SQLtxt1 = SQLtxt1 & ",tb2.H301801 As tb2_H301801"
        SQLtxt1 = SQLtxt1 & ",tb2.H301901 As tb2_H301901"
        SQLtxt1 = SQLtxt1 & ",tb2.H301002 As tb2_H301002"
        SQLtxt1 = SQLtxt1 & ",tb2.H301102 As tb2_H301102"
        SQLtxt1 = SQLtxt1 & ",tb2.H301202 As tb2_H301202"
        SQLtxt1 = SQLtxt1 & ",tb2.H301302 As tb2_H301302"
        SQLtxt1 = SQLtxt1 & ",tb2.H301402 As tb2_H301402"
        SQLtxt1 = SQLtxt1 & ",tb2.H301502 As tb2_H301502"
        SQLtxt1 = SQLtxt1 & ",tb2.H301702 As tb2_H301702"
        SQLtxt1 = SQLtxt1 & ",tb2.H301802 As tb2_H301802"
        SQLtxt1 = SQLtxt1 & ",tb2.H301902 As tb2_H301902"
        SQLtxt1 = SQLtxt1 & ",tb2.H301003 As tb2_H301003"
        SQLtxt1 = SQLtxt1 & ",tb2.H301103 As tb2_H301103"
        SQLtxt1 = SQLtxt1 & ",tb2.H301203 As tb2_H301203"
        SQLtxt1 = SQLtxt1 & ",tb2.H301303 As tb2_H301303"
        SQLtxt1 = SQLtxt1 & ",tb2.H301403 As tb2_H301403"
        SQLtxt1 = SQLtxt1 & ",tb2.H301503 As tb2_H301503"
        SQLtxt1 = SQLtxt1 & ",tb2.H301703 As tb2_H301703"
        SQLtxt1 = SQLtxt1 & ",tb2.H301803 As tb2_H301803"
        SQLtxt1 = SQLtxt1 & ",tb2.H301903 As tb2_H301903"
        SQLtxt1 = SQLtxt1 & ",tb2.H301004 As tb2_H301004"
        SQLtxt1 = SQLtxt1 & ",tb2.H301104 As tb2_H301104"
        SQLtxt1 = SQLtxt1 & ",tb2.H301204 As tb2_H301204"
        SQLtxt1 = SQLtxt1 & ",tb2.H301304 As tb2_H301304"
        SQLtxt1 = SQLtxt1 & ",tb2.H301404 As tb2_H301404"
        SQLtxt1 = SQLtxt1 & ",tb2.H301504 As tb2_H301504"
        SQLtxt1 = SQLtxt1 & ",tb2.H301704 As tb2_H301704"
        SQLtxt1 = SQLtxt1 & ",tb2.H301804 As tb2_H301804"
        SQLtxt1 = SQLtxt1 & ",tb2.H301904 As tb2_H301904"
        SQLtxt1 = SQLtxt1 & ",tb2.H301005 As tb2_H301005"
        SQLtxt1 = SQLtxt1 & ",tb2.H301105 As tb2_H301105"
        SQLtxt1 = SQLtxt1 & ",tb2.H301205 As tb2_H301205"
        SQLtxt1 = SQLtxt1 & ",tb2.H301305 As tb2_H301305"
        SQLtxt1 = SQLtxt1 & ",tb2.H301405 As tb2_H301405"
        SQLtxt1 = SQLtxt1 & ",tb2.H301505 As tb2_H301505"
        SQLtxt1 = SQLtxt1 & ",tb2.H301705 As tb2_H301705"
        SQLtxt1 = SQLtxt1 & ",tb2.H301805 As tb2_H301805"
        SQLtxt1 = SQLtxt1 & ",tb2.H301905 As tb2_H301905"
        SQLtxt1 = SQLtxt1 & ",tb2.H301006 As tb2_H301006"
        SQLtxt1 = SQLtxt1 & ",tb2.H301106 As tb2_H301106"
        SQLtxt1 = SQLtxt1 & ",tb2.H301206 As tb2_H301206"
        SQLtxt1 = SQLtxt1 & ",tb2.H301306 As tb2_H301306"
        SQLtxt1 = SQLtxt1 & ",tb2.H301406 As tb2_H301406"
        SQLtxt1 = SQLtxt1 & ",tb2.H301506 As tb2_H301506"
        SQLtxt1 = SQLtxt1 & ",tb2.H301706 As tb2_H301706"
        SQLtxt1 = SQLtxt1 & ",tb2.H301806 As tb2_H301806"
        SQLtxt1 = SQLtxt1 & ",tb2.H301906 As tb2_H301906"
        SQLtxt1 = SQLtxt1 & ",tb2.H301007 As tb2_H301007"
        SQLtxt1 = SQLtxt1 & ",tb2.H301107 As tb2_H301107"
        SQLtxt1 = SQLtxt1 & ",tb2.H301207 As tb2_H301207"
        SQLtxt1 = SQLtxt1 & ",tb2.H301307 As tb2_H301307"
        SQLtxt1 = SQLtxt1 & ",tb2.H301407 As tb2_H301407"
        SQLtxt1 = SQLtxt1 & ",tb2.H301507 As tb2_H301507"
        SQLtxt1 = SQLtxt1 & ",tb2.H301707 As tb2_H301707"
        SQLtxt1 = SQLtxt1 & ",tb2.H301807 As tb2_H301807"
        SQLtxt1 = SQLtxt1 & ",tb2.H301907 As tb2_H301907"
        ' H4 mirrors H3: 63 columns in the same order, with k never equal to 6.
        SQLtxt1 = SQLtxt1 & ",tb2.H401001 As tb2_H401001"
        SQLtxt1 = SQLtxt1 & ",tb2.H401101 As tb2_H401101"
        SQLtxt1 = SQLtxt1 & ",tb2.H401201 As tb2_H401201"
        SQLtxt1 = SQLtxt1 & ",tb2.H401301 As tb2_H401301"
        SQLtxt1 = SQLtxt1 & ",tb2.H401401 As tb2_H401401"
        SQLtxt1 = SQLtxt1 & ",tb2.H401501 As tb2_H401501"
        SQLtxt1 = SQLtxt1 & ",tb2.H401701 As tb2_H401701"
        SQLtxt1 = SQLtxt1 & ",tb2.H401801 As tb2_H401801"
        SQLtxt1 = SQLtxt1 & ",tb2.H401901 As tb2_H401901"
        SQLtxt1 = SQLtxt1 & ",tb2.H401002 As tb2_H401002"
        SQLtxt1 = SQLtxt1 & ",tb2.H401102 As tb2_H401102"
        SQLtxt1 = SQLtxt1 & ",tb2.H401202 As tb2_H401202"
        SQLtxt1 = SQLtxt1 & ",tb2.H401302 As tb2_H401302"
        SQLtxt1 = SQLtxt1 & ",tb2.H401402 As tb2_H401402"
        SQLtxt1 = SQLtxt1 & ",tb2.H401502 As tb2_H401502"
        SQLtxt1 = SQLtxt1 & ",tb2.H401702 As tb2_H401702"
        SQLtxt1 = SQLtxt1 & ",tb2.H401802 As tb2_H401802"
        SQLtxt1 = SQLtxt1 & ",tb2.H401902 As tb2_H401902"
        SQLtxt1 = SQLtxt1 & ",tb2.H401003 As tb2_H401003"
        SQLtxt1 = SQLtxt1 & ",tb2.H401103 As tb2_H401103"
        SQLtxt1 = SQLtxt1 & ",tb2.H401203 As tb2_H401203"
        SQLtxt1 = SQLtxt1 & ",tb2.H401303 As tb2_H401303"
        SQLtxt1 = SQLtxt1 & ",tb2.H401403 As tb2_H401403"
        SQLtxt1 = SQLtxt1 & ",tb2.H401503 As tb2_H401503"
        SQLtxt1 = SQLtxt1 & ",tb2.H401703 As tb2_H401703"
        SQLtxt1 = SQLtxt1 & ",tb2.H401803 As tb2_H401803"
        SQLtxt1 = SQLtxt1 & ",tb2.H401903 As tb2_H401903"
        SQLtxt1 = SQLtxt1 & ",tb2.H401004 As tb2_H401004"
        SQLtxt1 = SQLtxt1 & ",tb2.H401104 As tb2_H401104"
        SQLtxt1 = SQLtxt1 & ",tb2.H401204 As tb2_H401204"
        SQLtxt1 = SQLtxt1 & ",tb2.H401304 As tb2_H401304"
        SQLtxt1 = SQLtxt1 & ",tb2.H401404 As tb2_H401404"
        SQLtxt1 = SQLtxt1 & ",tb2.H401504 As tb2_H401504"
        SQLtxt1 = SQLtxt1 & ",tb2.H401704 As tb2_H401704"
        SQLtxt1 = SQLtxt1 & ",tb2.H401804 As tb2_H401804"
        SQLtxt1 = SQLtxt1 & ",tb2.H401904 As tb2_H401904"
        SQLtxt1 = SQLtxt1 & ",tb2.H401005 As tb2_H401005"
        SQLtxt1 = SQLtxt1 & ",tb2.H401105 As tb2_H401105"
        SQLtxt1 = SQLtxt1 & ",tb2.H401205 As tb2_H401205"
        SQLtxt1 = SQLtxt1 & ",tb2.H401305 As tb2_H401305"
        SQLtxt1 = SQLtxt1 & ",tb2.H401405 As tb2_H401405"
        SQLtxt1 = SQLtxt1 & ",tb2.H401505 As tb2_H401505"
        SQLtxt1 = SQLtxt1 & ",tb2.H401705 As tb2_H401705"
        SQLtxt1 = SQLtxt1 & ",tb2.H401805 As tb2_H401805"
        SQLtxt1 = SQLtxt1 & ",tb2.H401905 As tb2_H401905"
        SQLtxt1 = SQLtxt1 & ",tb2.H401006 As tb2_H401006"
        SQLtxt1 = SQLtxt1 & ",tb2.H401106 As tb2_H401106"
        SQLtxt1 = SQLtxt1 & ",tb2.H401206 As tb2_H401206"
        SQLtxt1 = SQLtxt1 & ",tb2.H401306 As tb2_H401306"
        SQLtxt1 = SQLtxt1 & ",tb2.H401406 As tb2_H401406"
        SQLtxt1 = SQLtxt1 & ",tb2.H401506 As tb2_H401506"
        SQLtxt1 = SQLtxt1 & ",tb2.H401706 As tb2_H401706"
        SQLtxt1 = SQLtxt1 & ",tb2.H401806 As tb2_H401806"
        SQLtxt1 = SQLtxt1 & ",tb2.H401906 As tb2_H401906"
        SQLtxt1 = SQLtxt1 & ",tb2.H401007 As tb2_H401007"
        SQLtxt1 = SQLtxt1 & ",tb2.H401107 As tb2_H401107"
        SQLtxt1 = SQLtxt1 & ",tb2.H401207 As tb2_H401207"
        SQLtxt1 = SQLtxt1 & ",tb2.H401307 As tb2_H401307"
        SQLtxt1 = SQLtxt1 & ",tb2.H401407 As tb2_H401407"
        SQLtxt1 = SQLtxt1 & ",tb2.H401507 As tb2_H401507"
        SQLtxt1 = SQLtxt1 & ",tb2.H401707 As tb2_H401707"
        SQLtxt1 = SQLtxt1 & ",tb2.H401807 As tb2_H401807"
        SQLtxt1 = SQLtxt1 & ",tb2.H401907 As tb2_H401907"

        ' HENYFINP1 supplies TCD, NENDO, HCD and the H1 and H2 columns. HENYFINP2 supplies only
        ' the H3 and H4 columns.
        SQLtxt1 = SQLtxt1 & " from HENYFINP1 As tb1 "
        ' The join matches on HCD alone, so each tb1 row is paired with every tb2 row that has the
        ' same HCD, whatever their TCD or NENDO. If two tb2 rows share one HCD, that tb1 row
        ' appears twice in the CSV. Because the join is inner, a tb1 row whose HCD has no tb2 row
        ' produces no line at all.
        SQLtxt1 = SQLtxt1 & " inner join HENYFINP2 As tb2 On tb1.HCD =  tb2.HCD"

        '--ｿｰﾄ順は保険者番号、
        SQLtxt1 = SQLtxt1 & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        '================================================
        'データ出力

        HY0904FCV1 = False

        ' Code page 932 is the Windows Japanese Shift_JIS code page. The Japanese header labels
        ' and any Japanese text read from the database are written in that encoding, so whatever
        ' reads the CSV must decode it the same way.
        Dim encoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' Passing False for append means an existing file at pPATH is overwritten from the start,
        ' never extended. A second export to the same path therefore replaces the first, or
        ' deletes it if the second finds no rows.
        sw = New System.IO.StreamWriter(pPATH, False, encoding)
        ' fileOpen stays True until the normal Close succeeds. The Finally block uses it to
        ' close the writer only when the Try was left early.
        fileOpen = True

        ' Everything from the header to the normal Close runs inside this Try. That includes the
        ' query, the per-row lookups and the numeric parsing. Any exception raised here is
        ' rethrown by the Catch, while the Finally block still closes, deletes or counts according
        ' to fileOpen and cnt.
        Try
            'ヘッダー
            Dim CMDTXT As String = ""
            ' The header is one string of 300 double-quoted names: three Japanese labels, then
            ' H0151, then for each group its block names followed by its lookup names. Its order
            ' must match, field for field, the order in which the loop appends values. Adding or
            ' removing a name here without the matching value change shifts every later column.
            CMDTXT &= """年度"""
            CMDTXT &= ",""保険者番号"""
            CMDTXT &= ",""保険者名"""
            ' H0151 heads the fourth field. The loop fills it from HENY101F42 through Refer2, not
            ' from the joined query.
            CMDTXT &= ",""H0151"""

            ' Header names H1rrk map to query columns H101k0r. For example, H1010 is H101001,
            ' H1011 is H101101 and H1020 is H101002. Each run of ten names here is therefore one
            ' block r with k from 0 to 9, matching the ten values the loop appends per block.
            CMDTXT &= ",""H1010"""
            CMDTXT &= ",""H1011"""
            CMDTXT &= ",""H1012"""
            CMDTXT &= ",""H1013"""
            CMDTXT &= ",""H1014"""
            CMDTXT &= ",""H1015"""
            CMDTXT &= ",""H1016"""
            CMDTXT &= ",""H1017"""
            CMDTXT &= ",""H1018"""
            CMDTXT &= ",""H1019"""

            CMDTXT &= ",""H1020"""
            CMDTXT &= ",""H1021"""
            CMDTXT &= ",""H1022"""
            CMDTXT &= ",""H1023"""
            CMDTXT &= ",""H1024"""
            CMDTXT &= ",""H1025"""
            CMDTXT &= ",""H1026"""
            CMDTXT &= ",""H1027"""
            CMDTXT &= ",""H1028"""
            CMDTXT &= ",""H1029"""

            CMDTXT &= ",""H1030"""
            CMDTXT &= ",""H1031"""
            CMDTXT &= ",""H1032"""
            CMDTXT &= ",""H1033"""
            CMDTXT &= ",""H1034"""
            CMDTXT &= ",""H1035"""
            CMDTXT &= ",""H1036"""
            CMDTXT &= ",""H1037"""
            CMDTXT &= ",""H1038"""
            CMDTXT &= ",""H1039"""

            CMDTXT &= ",""H1040"""
            CMDTXT &= ",""H1041"""
            CMDTXT &= ",""H1042"""
            CMDTXT &= ",""H1043"""
            CMDTXT &= ",""H1044"""
            CMDTXT &= ",""H1045"""
            CMDTXT &= ",""H1046"""
            CMDTXT &= ",""H1047"""
            CMDTXT &= ",""H1048"""
            CMDTXT &= ",""H1049"""

            CMDTXT &= ",""H1050"""
            CMDTXT &= ",""H1051"""
            CMDTXT &= ",""H1052"""
            CMDTXT &= ",""H1053"""
            CMDTXT &= ",""H1054"""
            CMDTXT &= ",""H1055"""
            CMDTXT &= ",""H1056"""
            CMDTXT &= ",""H1057"""
            CMDTXT &= ",""H1058"""
            CMDTXT &= ",""H1059"""

            CMDTXT &= ",""H1060"""
            CMDTXT &= ",""H1061"""
            CMDTXT &= ",""H1062"""
            CMDTXT &= ",""H1063"""
            CMDTXT &= ",""H1064"""
            CMDTXT &= ",""H1065"""
            CMDTXT &= ",""H1066"""
            CMDTXT &= ",""H1067"""
            CMDTXT &= ",""H1068"""
            CMDTXT &= ",""H1069"""

            CMDTXT &= ",""H1070"""
            CMDTXT &= ",""H1071"""
            CMDTXT &= ",""H1072"""
            CMDTXT &= ",""H1073"""
            CMDTXT &= ",""H1074"""
            CMDTXT &= ",""H1075"""
            CMDTXT &= ",""H1076"""
            CMDTXT &= ",""H1077"""
            CMDTXT &= ",""H1078"""
            CMDTXT &= ",""H1079"""

            ' These eight names, 1141 to 1146, 1148 and 1149, head values that come from Refer2
            ' lookups on HENY101F42, not from the query. There is no 1147, here or in the loop.
            CMDTXT &= ",""H1141"""
            CMDTXT &= ",""H1142"""
            CMDTXT &= ",""H1143"""
            CMDTXT &= ",""H1144"""
            CMDTXT &= ",""H1145"""
            CMDTXT &= ",""H1146"""
            CMDTXT &= ",""H1148"""
            CMDTXT &= ",""H1149"""

            ' H2 repeats the H1 header layout, mapping H2rrk to query column H201k0r, then its own
            ' eight lookup names.
            CMDTXT &= ",""H2010"""
            CMDTXT &= ",""H2011"""
            CMDTXT &= ",""H2012"""
            CMDTXT &= ",""H2013"""
            CMDTXT &= ",""H2014"""
            CMDTXT &= ",""H2015"""
            CMDTXT &= ",""H2016"""
            CMDTXT &= ",""H2017"""
            CMDTXT &= ",""H2018"""
            CMDTXT &= ",""H2019"""

            CMDTXT &= ",""H2020"""
            CMDTXT &= ",""H2021"""
            CMDTXT &= ",""H2022"""
            CMDTXT &= ",""H2023"""
            CMDTXT &= ",""H2024"""
            CMDTXT &= ",""H2025"""
            CMDTXT &= ",""H2026"""
            CMDTXT &= ",""H2027"""
            CMDTXT &= ",""H2028"""
            CMDTXT &= ",""H2029"""

            CMDTXT &= ",""H2030"""
            CMDTXT &= ",""H2031"""
            CMDTXT &= ",""H2032"""
            CMDTXT &= ",""H2033"""
            CMDTXT &= ",""H2034"""
            CMDTXT &= ",""H2035"""
            CMDTXT &= ",""H2036"""
            CMDTXT &= ",""H2037"""
            CMDTXT &= ",""H2038"""
            CMDTXT &= ",""H2039"""

            CMDTXT &= ",""H2040"""
            CMDTXT &= ",""H2041"""
            CMDTXT &= ",""H2042"""
            CMDTXT &= ",""H2043"""
            CMDTXT &= ",""H2044"""
            CMDTXT &= ",""H2045"""
            CMDTXT &= ",""H2046"""
            CMDTXT &= ",""H2047"""
            CMDTXT &= ",""H2048"""
            CMDTXT &= ",""H2049"""

            CMDTXT &= ",""H2050"""
            CMDTXT &= ",""H2051"""
            CMDTXT &= ",""H2052"""
            CMDTXT &= ",""H2053"""
            CMDTXT &= ",""H2054"""
            CMDTXT &= ",""H2055"""
            CMDTXT &= ",""H2056"""
            CMDTXT &= ",""H2057"""
            CMDTXT &= ",""H2058"""
            CMDTXT &= ",""H2059"""

            CMDTXT &= ",""H2060"""
            CMDTXT &= ",""H2061"""
            CMDTXT &= ",""H2062"""
            CMDTXT &= ",""H2063"""
            CMDTXT &= ",""H2064"""
            CMDTXT &= ",""H2065"""
            CMDTXT &= ",""H2066"""
            CMDTXT &= ",""H2067"""
            CMDTXT &= ",""H2068"""
            CMDTXT &= ",""H2069"""

            CMDTXT &= ",""H2070"""
            CMDTXT &= ",""H2071"""
            CMDTXT &= ",""H2072"""
            CMDTXT &= ",""H2073"""
            CMDTXT &= ",""H2074"""
            CMDTXT &= ",""H2075"""
            CMDTXT &= ",""H2076"""
            CMDTXT &= ",""H2077"""
            CMDTXT &= ",""H2078"""
            CMDTXT &= ",""H2079"""

            CMDTXT &= ",""H2141"""
            CMDTXT &= ",""H2142"""
            CMDTXT &= ",""H2143"""
            CMDTXT &= ",""H2144"""
            CMDTXT &= ",""H2145"""
            CMDTXT &= ",""H2146"""
            CMDTXT &= ",""H2148"""
            CMDTXT &= ",""H2149"""

            ' H3 blocks have nine names each because k = 6 is skipped, so the paragraphs of ten
            ' here do not line up with the blocks. H3010 to H3019 without H3016 is block 1, and
            ' H3020 starts block 2. H3rrk maps to query column H301k0r.
            CMDTXT &= ",""H3010"""
            CMDTXT &= ",""H3011"""
            CMDTXT &= ",""H3012"""
            CMDTXT &= ",""H3013"""
            CMDTXT &= ",""H3014"""
            CMDTXT &= ",""H3015"""
            CMDTXT &= ",""H3017"""
            CMDTXT &= ",""H3018"""
            CMDTXT &= ",""H3019"""
            CMDTXT &= ",""H3020"""

            CMDTXT &= ",""H3021"""
            CMDTXT &= ",""H3022"""
            CMDTXT &= ",""H3023"""
            CMDTXT &= ",""H3024"""
            CMDTXT &= ",""H3025"""
            CMDTXT &= ",""H3027"""
            CMDTXT &= ",""H3028"""
            CMDTXT &= ",""H3029"""
            CMDTXT &= ",""H3030"""
            CMDTXT &= ",""H3031"""

            CMDTXT &= ",""H3032"""
            CMDTXT &= ",""H3033"""
            CMDTXT &= ",""H3034"""
            CMDTXT &= ",""H3035"""
            CMDTXT &= ",""H3037"""
            CMDTXT &= ",""H3038"""
            CMDTXT &= ",""H3039"""
            CMDTXT &= ",""H3040"""
            CMDTXT &= ",""H3041"""
            CMDTXT &= ",""H3042"""

            CMDTXT &= ",""H3043"""
            CMDTXT &= ",""H3044"""
            CMDTXT &= ",""H3045"""
            CMDTXT &= ",""H3047"""
            CMDTXT &= ",""H3048"""
            CMDTXT &= ",""H3049"""
            CMDTXT &= ",""H3050"""
            CMDTXT &= ",""H3051"""
            CMDTXT &= ",""H3052"""
            CMDTXT &= ",""H3053"""

            CMDTXT &= ",""H3054"""
            CMDTXT &= ",""H3055"""
            CMDTXT &= ",""H3057"""
            CMDTXT &= ",""H3058"""
            CMDTXT &= ",""H3059"""
            CMDTXT &= ",""H3060"""
            CMDTXT &= ",""H3061"""
            CMDTXT &= ",""H3062"""
            CMDTXT &= ",""H3063"""
            CMDTXT &= ",""H3064"""

            CMDTXT &= ",""H3065"""
            CMDTXT &= ",""H3067"""
            CMDTXT &= ",""H3068"""
            CMDTXT &= ",""H3069"""
            CMDTXT &= ",""H3070"""
            CMDTXT &= ",""H3071"""
            CMDTXT &= ",""H3072"""
            CMDTXT &= ",""H3073"""
            CMDTXT &= ",""H3074"""
            CMDTXT &= ",""H3075"""

            CMDTXT &= ",""H3077"""
            CMDTXT &= ",""H3078"""
            CMDTXT &= ",""H3079"""

            ' H3 and H4 have seven lookup names each, without 1146 and 1147, against eight for H1
            ' and H2. The loop issues exactly seven Refer2 calls for each of these two groups.
            CMDTXT &= ",""H3141"""
            CMDTXT &= ",""H3142"""
            CMDTXT &= ",""H3143"""
            CMDTXT &= ",""H3144"""
            CMDTXT &= ",""H3145"""
            CMDTXT &= ",""H3148"""
            CMDTXT &= ",""H3149"""

            ' H4 follows the H3 layout exactly: nine names per block with k = 6 skipped, H4rrk
            ' mapping to H401k0r, then seven lookup names.
            CMDTXT &= ",""H4010"""
            CMDTXT &= ",""H4011"""
            CMDTXT &= ",""H4012"""
            CMDTXT &= ",""H4013"""
            CMDTXT &= ",""H4014"""
            CMDTXT &= ",""H4015"""
            CMDTXT &= ",""H4017"""
            CMDTXT &= ",""H4018"""
            CMDTXT &= ",""H4019"""
            CMDTXT &= ",""H4020"""

            CMDTXT &= ",""H4021"""
            CMDTXT &= ",""H4022"""
            CMDTXT &= ",""H4023"""
            CMDTXT &= ",""H4024"""
            CMDTXT &= ",""H4025"""
            CMDTXT &= ",""H4027"""
            CMDTXT &= ",""H4028"""
            CMDTXT &= ",""H4029"""
            CMDTXT &= ",""H4030"""
            CMDTXT &= ",""H4031"""

            CMDTXT &= ",""H4032"""
            CMDTXT &= ",""H4033"""
            CMDTXT &= ",""H4034"""
            CMDTXT &= ",""H4035"""
            CMDTXT &= ",""H4037"""
            CMDTXT &= ",""H4038"""
            CMDTXT &= ",""H4039"""
            CMDTXT &= ",""H4040"""
            CMDTXT &= ",""H4041"""
            CMDTXT &= ",""H4042"""

            CMDTXT &= ",""H4043"""
            CMDTXT &= ",""H4044"""
            CMDTXT &= ",""H4045"""
            CMDTXT &= ",""H4047"""
            CMDTXT &= ",""H4048"""
            CMDTXT &= ",""H4049"""
            CMDTXT &= ",""H4050"""
            CMDTXT &= ",""H4051"""
            CMDTXT &= ",""H4052"""
            CMDTXT &= ",""H4053"""

            CMDTXT &= ",""H4054"""
            CMDTXT &= ",""H4055"""
            CMDTXT &= ",""H4057"""
            CMDTXT &= ",""H4058"""
            CMDTXT &= ",""H4059"""
            CMDTXT &= ",""H4060"""
            CMDTXT &= ",""H4061"""
            CMDTXT &= ",""H4062"""
            CMDTXT &= ",""H4063"""
            CMDTXT &= ",""H4064"""

            CMDTXT &= ",""H4065"""
            CMDTXT &= ",""H4067"""
            CMDTXT &= ",""H4068"""
            CMDTXT &= ",""H4069"""
            CMDTXT &= ",""H4070"""
            CMDTXT &= ",""H4071"""
            CMDTXT &= ",""H4072"""
            CMDTXT &= ",""H4073"""
            CMDTXT &= ",""H4074"""
            CMDTXT &= ",""H4075"""

            CMDTXT &= ",""H4077"""
            CMDTXT &= ",""H4078"""
            CMDTXT &= ",""H4079"""

            CMDTXT &= ",""H4141"""
            CMDTXT &= ",""H4142"""
            CMDTXT &= ",""H4143"""
            CMDTXT &= ",""H4144"""
            CMDTXT &= ",""H4145"""
            CMDTXT &= ",""H4148"""
            CMDTXT &= ",""H4149"""

            ' The header is written before the query runs, so the file exists with this one line
            ' even when the query returns nothing or fails. The Finally block decides whether to
            ' delete it from cnt, not from the file's size.
            sw.WriteLine(CMDTXT) 'ヘッダー

            '明細(被保険者)
            dr1 = DBJ.ExecuteSql2(SQLtxt1, -1)

            ' With no rows, only the header has been written. cnt stays 0, and the file is
            ' deleted in the Finally block.
            If dr1.HasRows Then

                ' Rows arrive ordered by NENDO and then HCD, and lines are written in that order.
                ' Each iteration reads every column by alias and performs the lookups. A single
                ' failing value or lookup in any row ends the whole export through the Catch.
                While dr1.Read

                    ' The first three fields are special. The year is converted by GetWareki2 and
                    ' quoted. The number is Val of HCD, printed with at least three digits and no
                    ' quotes: "7" becomes 007, "1234" stays 1234, and text Val cannot read becomes
                    ' 000. The name from 保険者マスタ is quoted, or left empty when Refer gives DBNull
                    ' or an empty string; Refer is called up to three times with the same
                    ' condition to produce it.
                    sCSV = ""

                    '2 年度
                    If dr1("tb1_NENDO") = "2019/01/01" Then
                        ' Only a NENDO that compares equal to 2019/01/01 is shifted. DateAdd adds
                        ' five months, so 2019/01/01 becomes 2019/06/01 before GetWareki2 formats
                        ' it with ggJJ年度. Every other NENDO value goes to GetWareki2 unchanged.
                        sCSV = sCSV & """" & GetWareki2(DateAdd("M", 5, dr1("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' GetWareki2 receives the raw NENDO value and the format ggJJ年度. Its
                        ' result is wrapped in double quotes, so the year is always the first
                        ' field of the line and always quoted.
                        sCSV = sCSV & """" & GetWareki2(dr1("tb1_NENDO"), "ggJJ年度") & """"
                    End If

                    '3 保険者番号
                    sCSV = sCSV & "," & CDbl(Val(dr1("tb1_HCD"))).ToString("000")

                    '4 保険者名
                    sCSV = sCSV & "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD"))) = True, _
                                           "", _
                                           If(Refer("保険者マスタ", "HNM", "TCD=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")) <> "", _
                                              """" & Refer("保険者マスタ", "HNM", "TCD=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")) & """", _
                                              "") _
                                        )

                    ' H0151 comes from one Refer2 lookup on HENY101F42, keyed by the row's NENDO
                    ' (quoted in the condition), TCD and HCD. It is printed with exactly four
                    ' decimals: 0.5 becomes 0.5000, and 1.23456 becomes 1.2346. Decimal.Parse
                    ' needs the lookup result to be numeric text; anything else throws and ends
                    ' the export through the Catch.
                    sCSV = sCSV & "," & Decimal.Parse(Refer2("HENY101F42", "H0151", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD"))).ToString("0.0000")

                    ' From here on, every field is appended after a comma, matching the
                    ' comma-separated header names one for one.
                    sCSV &= ","
                    ' Field k = 0 of each block is handled differently from the others: it is
                    ' quoted when present and written as an empty field when DBNull or empty. An
                    ' absent value therefore never turns into a pair of empty quotes. The same
                    ' test opens every block of all four groups.
                    sCSV &= If(IsDBNull(dr1("tb1_H101001")) = False, _
                              If(dr1("tb1_H101001") <> "", """" & dr1("tb1_H101001") & """", ""), _
                              "")
                    ' Fields k = 1 to 6, and later k = 8 and 9, are appended straight from the
                    ' reader, without quotes or number formatting. Their text is whatever the
                    ' default conversion of the column value yields.
                    sCSV &= "," & dr1("tb1_H101101")
                    sCSV &= "," & dr1("tb1_H101201")
                    sCSV &= "," & dr1("tb1_H101301")
                    sCSV &= "," & dr1("tb1_H101401")
                    sCSV &= "," & dr1("tb1_H101501")
                    sCSV &= "," & dr1("tb1_H101601")
                    ' Field k = 7 of each block is the only one reformatted. Decimal.Parse turns
                    ' the value into a Decimal, and ToString("0.00000") prints exactly five
                    ' decimals: 12.3 becomes 12.30000, and 0.123456 becomes 0.12346. A value that
                    ' does not parse, such as an empty string, throws and stops the export.
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H101701")).ToString("0.00000")
                    ' Fields k = 8 and 9 close the block unformatted. The next block then starts
                    ' with its own quoted k = 0 field.
                    sCSV &= "," & dr1("tb1_H101801")
                    sCSV &= "," & dr1("tb1_H101901")

                    ' Block 2 repeats block 1 with r = 2, and blocks 3 to 7 follow the same
                    ' ten-field pattern. A change to one block's formatting usually needs the same
                    ' change in all seven blocks of every group, and in the matching header names.
                    sCSV &= "," & If(IsDBNull(dr1("tb1_H101002")) = False, _
                              If(dr1("tb1_H101002") <> "", """" & dr1("tb1_H101002") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H101102")
                    sCSV &= "," & dr1("tb1_H101202")
                    sCSV &= "," & dr1("tb1_H101302")
                    sCSV &= "," & dr1("tb1_H101402")
                    sCSV &= "," & dr1("tb1_H101502")
                    sCSV &= "," & dr1("tb1_H101602")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H101702")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H101802")
                    sCSV &= "," & dr1("tb1_H101902")

                    sCSV &= "," & If(IsDBNull(dr1("tb1_H101003")) = False, _
                              If(dr1("tb1_H101003") <> "", """" & dr1("tb1_H101003") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H101103")
                    sCSV &= "," & dr1("tb1_H101203")
                    sCSV &= "," & dr1("tb1_H101303")
                    sCSV &= "," & dr1("tb1_H101403")
                    sCSV &= "," & dr1("tb1_H101503")
                    sCSV &= "," & dr1("tb1_H101603")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H101703")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H101803")
                    sCSV &= "," & dr1("tb1_H101903")

                    sCSV &= "," & If(IsDBNull(dr1("tb1_H101004")) = False, _
                              If(dr1("tb1_H101004") <> "", """" & dr1("tb1_H101004") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H101104")
                    sCSV &= "," & dr1("tb1_H101204")
                    sCSV &= "," & dr1("tb1_H101304")
                    sCSV &= "," & dr1("tb1_H101404")
                    sCSV &= "," & dr1("tb1_H101504")
                    sCSV &= "," & dr1("tb1_H101604")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H101704")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H101804")
                    sCSV &= "," & dr1("tb1_H101904")

                    sCSV &= "," & If(IsDBNull(dr1("tb1_H101005")) = False, _
                              If(dr1("tb1_H101005") <> "", """" & dr1("tb1_H101005") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H101105")
                    sCSV &= "," & dr1("tb1_H101205")
                    sCSV &= "," & dr1("tb1_H101305")
                    sCSV &= "," & dr1("tb1_H101405")
                    sCSV &= "," & dr1("tb1_H101505")
                    sCSV &= "," & dr1("tb1_H101605")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H101705")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H101805")
                    sCSV &= "," & dr1("tb1_H101905")

                    sCSV &= "," & If(IsDBNull(dr1("tb1_H101006")) = False, _
                              If(dr1("tb1_H101006") <> "", """" & dr1("tb1_H101006") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H101106")
                    sCSV &= "," & dr1("tb1_H101206")
                    sCSV &= "," & dr1("tb1_H101306")
                    sCSV &= "," & dr1("tb1_H101406")
                    sCSV &= "," & dr1("tb1_H101506")
                    sCSV &= "," & dr1("tb1_H101606")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H101706")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H101806")
                    sCSV &= "," & dr1("tb1_H101906")

                    sCSV &= "," & If(IsDBNull(dr1("tb1_H101007")) = False, _
                              If(dr1("tb1_H101007") <> "", """" & dr1("tb1_H101007") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H101107")
                    sCSV &= "," & dr1("tb1_H101207")
                    sCSV &= "," & dr1("tb1_H101307")
                    sCSV &= "," & dr1("tb1_H101407")
                    sCSV &= "," & dr1("tb1_H101507")
                    sCSV &= "," & dr1("tb1_H101607")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H101707")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H101807")
                    sCSV &= "," & dr1("tb1_H101907")

                    ' These eight values come from separate Refer2 calls on HENY101F42, using the
                    ' same NENDO, TCD and HCD condition as H0151. CStr writes them without quotes
                    ' or number formatting. Each row therefore issues 31 Refer2 calls in total (1
                    ' + 8 + 8 + 7 + 7), plus up to three Refer calls for the name.
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H1141", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H1142", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H1143", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H1144", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H1145", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H1146", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H1148", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H1149", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))

                    ' The H2 group starts here with the same layout and formatting as H1, reading
                    ' the tb1_H201k0r columns in the order of the H2rrk header names.
                    sCSV &= "," & If(IsDBNull(dr1("tb1_H201001")) = False, _
                              If(dr1("tb1_H201001") <> "", """" & dr1("tb1_H201001") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H201101")
                    sCSV &= "," & dr1("tb1_H201201")
                    sCSV &= "," & dr1("tb1_H201301")
                    sCSV &= "," & dr1("tb1_H201401")
                    sCSV &= "," & dr1("tb1_H201501")
                    sCSV &= "," & dr1("tb1_H201601")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H201701")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H201801")
                    sCSV &= "," & dr1("tb1_H201901")

                    sCSV &= "," & If(IsDBNull(dr1("tb1_H201002")) = False, _
                              If(dr1("tb1_H201002") <> "", """" & dr1("tb1_H201002") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H201102")
                    sCSV &= "," & dr1("tb1_H201202")
                    sCSV &= "," & dr1("tb1_H201302")
                    sCSV &= "," & dr1("tb1_H201402")
                    sCSV &= "," & dr1("tb1_H201502")
                    sCSV &= "," & dr1("tb1_H201602")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H201702")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H201802")
                    sCSV &= "," & dr1("tb1_H201902")

                    sCSV &= "," & If(IsDBNull(dr1("tb1_H201003")) = False, _
                              If(dr1("tb1_H201003") <> "", """" & dr1("tb1_H201003") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H201103")
                    sCSV &= "," & dr1("tb1_H201203")
                    sCSV &= "," & dr1("tb1_H201303")
                    sCSV &= "," & dr1("tb1_H201403")
                    sCSV &= "," & dr1("tb1_H201503")
                    sCSV &= "," & dr1("tb1_H201603")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H201703")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H201803")
                    sCSV &= "," & dr1("tb1_H201903")

                    sCSV &= "," & If(IsDBNull(dr1("tb1_H201004")) = False, _
                              If(dr1("tb1_H201004") <> "", """" & dr1("tb1_H201004") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H201104")
                    sCSV &= "," & dr1("tb1_H201204")
                    sCSV &= "," & dr1("tb1_H201304")
                    sCSV &= "," & dr1("tb1_H201404")
                    sCSV &= "," & dr1("tb1_H201504")
                    sCSV &= "," & dr1("tb1_H201604")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H201704")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H201804")
                    sCSV &= "," & dr1("tb1_H201904")

                    sCSV &= "," & If(IsDBNull(dr1("tb1_H201005")) = False, _
                              If(dr1("tb1_H201005") <> "", """" & dr1("tb1_H201005") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H201105")
                    sCSV &= "," & dr1("tb1_H201205")
                    sCSV &= "," & dr1("tb1_H201305")
                    sCSV &= "," & dr1("tb1_H201405")
                    sCSV &= "," & dr1("tb1_H201505")
                    sCSV &= "," & dr1("tb1_H201605")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H201705")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H201805")
                    sCSV &= "," & dr1("tb1_H201905")

                    sCSV &= "," & If(IsDBNull(dr1("tb1_H201006")) = False, _
                              If(dr1("tb1_H201006") <> "", """" & dr1("tb1_H201006") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H201106")
                    sCSV &= "," & dr1("tb1_H201206")
                    sCSV &= "," & dr1("tb1_H201306")
                    sCSV &= "," & dr1("tb1_H201406")
                    sCSV &= "," & dr1("tb1_H201506")
                    sCSV &= "," & dr1("tb1_H201606")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H201706")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H201806")
                    sCSV &= "," & dr1("tb1_H201906")

                    sCSV &= "," & If(IsDBNull(dr1("tb1_H201007")) = False, _
                              If(dr1("tb1_H201007") <> "", """" & dr1("tb1_H201007") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb1_H201107")
                    sCSV &= "," & dr1("tb1_H201207")
                    sCSV &= "," & dr1("tb1_H201307")
                    sCSV &= "," & dr1("tb1_H201407")
                    sCSV &= "," & dr1("tb1_H201507")
                    sCSV &= "," & dr1("tb1_H201607")
                    sCSV &= "," & Decimal.Parse(dr1("tb1_H201707")).ToString("0.00000")
                    sCSV &= "," & dr1("tb1_H201807")
                    sCSV &= "," & dr1("tb1_H201907")

                    ' H2's eight lookups mirror H1's, using column names H2141 to H2146, H2148 and
                    ' H2149 with the same key condition.
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H2141", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H2142", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H2143", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H2144", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H2145", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H2146", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H2148", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H2149", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))

                    ' The H3 group reads from tb2. Each block has nine fields, k = 0 to 5 and then
                    ' 7 to 9. The decimal field k = 7 is therefore the seventh value appended per
                    ' block here, not the eighth as in tb1.
                    sCSV &= "," & If(IsDBNull(dr1("tb2_H301001")) = False, _
                              If(dr1("tb2_H301001") <> "", """" & dr1("tb2_H301001") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H301101")
                    sCSV &= "," & dr1("tb2_H301201")
                    sCSV &= "," & dr1("tb2_H301301")
                    sCSV &= "," & dr1("tb2_H301401")
                    sCSV &= "," & dr1("tb2_H301501")
                    ' Even without k = 6, the decimal field is still the k = 7 column. It is
                    ' parsed and printed with five decimals exactly as in the tb1 groups, and
                    ' fails the same way on text that does not parse.
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H301701")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H301801")
                    sCSV &= "," & dr1("tb2_H301901")

                    sCSV &= "," & If(IsDBNull(dr1("tb2_H301002")) = False, _
                              If(dr1("tb2_H301002") <> "", """" & dr1("tb2_H301002") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H301102")
                    sCSV &= "," & dr1("tb2_H301202")
                    sCSV &= "," & dr1("tb2_H301302")
                    sCSV &= "," & dr1("tb2_H301402")
                    sCSV &= "," & dr1("tb2_H301502")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H301702")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H301802")
                    sCSV &= "," & dr1("tb2_H301902")

                    sCSV &= "," & If(IsDBNull(dr1("tb2_H301003")) = False, _
                              If(dr1("tb2_H301003") <> "", """" & dr1("tb2_H301003") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H301103")
                    sCSV &= "," & dr1("tb2_H301203")
                    sCSV &= "," & dr1("tb2_H301303")
                    sCSV &= "," & dr1("tb2_H301403")
                    sCSV &= "," & dr1("tb2_H301503")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H301703")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H301803")
                    sCSV &= "," & dr1("tb2_H301903")

                    sCSV &= "," & If(IsDBNull(dr1("tb2_H301004")) = False, _
                              If(dr1("tb2_H301004") <> "", """" & dr1("tb2_H301004") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H301104")
                    sCSV &= "," & dr1("tb2_H301204")
                    sCSV &= "," & dr1("tb2_H301304")
                    sCSV &= "," & dr1("tb2_H301404")
                    sCSV &= "," & dr1("tb2_H301504")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H301704")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H301804")
                    sCSV &= "," & dr1("tb2_H301904")

                    sCSV &= "," & If(IsDBNull(dr1("tb2_H301005")) = False, _
                              If(dr1("tb2_H301005") <> "", """" & dr1("tb2_H301005") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H301105")
                    sCSV &= "," & dr1("tb2_H301205")
                    sCSV &= "," & dr1("tb2_H301305")
                    sCSV &= "," & dr1("tb2_H301405")
                    sCSV &= "," & dr1("tb2_H301505")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H301705")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H301805")
                    sCSV &= "," & dr1("tb2_H301905")

                    sCSV &= "," & If(IsDBNull(dr1("tb2_H301006")) = False, _
                              If(dr1("tb2_H301006") <> "", """" & dr1("tb2_H301006") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H301106")
                    sCSV &= "," & dr1("tb2_H301206")
                    sCSV &= "," & dr1("tb2_H301306")
                    sCSV &= "," & dr1("tb2_H301406")
                    sCSV &= "," & dr1("tb2_H301506")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H301706")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H301806")
                    sCSV &= "," & dr1("tb2_H301906")

                    sCSV &= "," & If(IsDBNull(dr1("tb2_H301007")) = False, _
                              If(dr1("tb2_H301007") <> "", """" & dr1("tb2_H301007") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H301107")
                    sCSV &= "," & dr1("tb2_H301207")
                    sCSV &= "," & dr1("tb2_H301307")
                    sCSV &= "," & dr1("tb2_H301407")
                    sCSV &= "," & dr1("tb2_H301507")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H301707")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H301807")
                    sCSV &= "," & dr1("tb2_H301907")

                    ' H3 has seven lookups, without H3146 and H3147, which matches its seven
                    ' header names.
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H3141", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H3142", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H3143", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H3144", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H3145", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H3148", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H3149", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))

                    ' H4 repeats H3's layout, reading the tb2_H401k0r columns: nine fields per
                    ' block, and a five-decimal k = 7.
                    sCSV &= "," & If(IsDBNull(dr1("tb2_H401001")) = False, _
                              If(dr1("tb2_H401001") <> "", """" & dr1("tb2_H401001") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H401101")
                    sCSV &= "," & dr1("tb2_H401201")
                    sCSV &= "," & dr1("tb2_H401301")
                    sCSV &= "," & dr1("tb2_H401401")
                    sCSV &= "," & dr1("tb2_H401501")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H401701")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H401801")
                    sCSV &= "," & dr1("tb2_H401901")

                    sCSV &= "," & If(IsDBNull(dr1("tb2_H401002")) = False, _
                              If(dr1("tb2_H401002") <> "", """" & dr1("tb2_H401002") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H401102")
                    sCSV &= "," & dr1("tb2_H401202")
                    sCSV &= "," & dr1("tb2_H401302")
                    sCSV &= "," & dr1("tb2_H401402")
                    sCSV &= "," & dr1("tb2_H401502")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H401702")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H401802")
                    sCSV &= "," & dr1("tb2_H401902")

                    sCSV &= "," & If(IsDBNull(dr1("tb2_H401003")) = False, _
                              If(dr1("tb2_H401003") <> "", """" & dr1("tb2_H401003") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H401103")
                    sCSV &= "," & dr1("tb2_H401203")
                    sCSV &= "," & dr1("tb2_H401303")
                    sCSV &= "," & dr1("tb2_H401403")
                    sCSV &= "," & dr1("tb2_H401503")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H401703")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H401803")
                    sCSV &= "," & dr1("tb2_H401903")

                    sCSV &= "," & If(IsDBNull(dr1("tb2_H401004")) = False, _
                              If(dr1("tb2_H401004") <> "", """" & dr1("tb2_H401004") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H401104")
                    sCSV &= "," & dr1("tb2_H401204")
                    sCSV &= "," & dr1("tb2_H401304")
                    sCSV &= "," & dr1("tb2_H401404")
                    sCSV &= "," & dr1("tb2_H401504")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H401704")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H401804")
                    sCSV &= "," & dr1("tb2_H401904")

                    sCSV &= "," & If(IsDBNull(dr1("tb2_H401005")) = False, _
                              If(dr1("tb2_H401005") <> "", """" & dr1("tb2_H401005") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H401105")
                    sCSV &= "," & dr1("tb2_H401205")
                    sCSV &= "," & dr1("tb2_H401305")
                    sCSV &= "," & dr1("tb2_H401405")
                    sCSV &= "," & dr1("tb2_H401505")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H401705")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H401805")
                    sCSV &= "," & dr1("tb2_H401905")

                    sCSV &= "," & If(IsDBNull(dr1("tb2_H401006")) = False, _
                              If(dr1("tb2_H401006") <> "", """" & dr1("tb2_H401006") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H401106")
                    sCSV &= "," & dr1("tb2_H401206")
                    sCSV &= "," & dr1("tb2_H401306")
                    sCSV &= "," & dr1("tb2_H401406")
                    sCSV &= "," & dr1("tb2_H401506")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H401706")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H401806")
                    sCSV &= "," & dr1("tb2_H401906")

                    sCSV &= "," & If(IsDBNull(dr1("tb2_H401007")) = False, _
                              If(dr1("tb2_H401007") <> "", """" & dr1("tb2_H401007") & """", ""), _
                              "")
                    sCSV &= "," & dr1("tb2_H401107")
                    sCSV &= "," & dr1("tb2_H401207")
                    sCSV &= "," & dr1("tb2_H401307")
                    sCSV &= "," & dr1("tb2_H401407")
                    sCSV &= "," & dr1("tb2_H401507")
                    sCSV &= "," & Decimal.Parse(dr1("tb2_H401707")).ToString("0.00000")
                    sCSV &= "," & dr1("tb2_H401807")
                    sCSV &= "," & dr1("tb2_H401907")

                    ' These last seven lookups end the line. After them, the field count equals
                    ' the header's 300, which is the check to redo after any change above.
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H4141", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H4142", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H4143", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H4144", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H4145", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H4148", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))
                    sCSV &= "," & CStr(Refer2("HENY101F42", "H4149", "NENDO='" & dr1("tb1_NENDO") & "' AND " & "TCD" & "=" & dr1("tb1_TCD") & " AND " & "HCD" & "=" & dr1("tb1_HCD")))

                    ' The assembled line passes through CNM_CUT before WriteLine. cnt is increased
                    ' only after the write returns, so if a row fails partway through, cnt counts
                    ' only the rows already written.
                    sw.WriteLine(CNM_CUT(sCSV))
                    cnt = cnt + 1

                End While

            End If

            ' The normal close flushes the buffered lines to disk. Clearing fileOpen right after
            ' tells the Finally block not to close the writer a second time.
            sw.Close()
            fileOpen = False

        Catch ex As Exception
            ' The new exception keeps the original as InnerException and prefixes its message with
            ' the function name, so callers can see which export failed. Since this always
            ' rethrows, a failed run never reaches the final assignment of True.
            Throw New Exception("HY0904FCV1 " & ex.Message, ex)
        Finally
            ' True only when the Try was left by an exception before the normal Close. Closing
            ' here flushes any lines already written before the file checks below run.
            If fileOpen = True Then

                sw.Close()

            End If
            'ZERO件ファイル作成の場合、作成されたｻｲｽﾞの小さいファイルを削除する
            If cnt = 0 And System.IO.File.Exists(pPATH) = True Then

                ' The file is deleted when cnt is 0. That covers both an empty result and a
                ' failure before the first data line, so the header-only file is removed in either
                ' case. When cnt is above 0, the file stays and cnt is added to HENCNT in the Else
                ' branch, even if an exception is on its way out, so a partial file is both kept
                ' and counted.
                System.IO.File.Delete(pPATH)

            Else
                '正常終了件数ｾｯﾄ
                HENCNT = HENCNT + cnt
            End If

            ' The reader is disposed last, after the file has been dealt with. It is Nothing when
            ' the Try failed before DBJ.ExecuteSql2 returned, for example while the header was
            ' being written.
            If dr1 IsNot Nothing Then
                dr1.Dispose()
            End If

        End Try

        ' Reached only when no exception escaped, so the function returns True on success and
        ' otherwise throws; the False set before the Try is never returned. A run that found no
        ' rows still returns True, after its header-only file has been deleted.
        HY0904FCV1 = True

        Exit Function

    End Function

End Class
