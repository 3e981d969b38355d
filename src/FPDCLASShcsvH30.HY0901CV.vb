' Exports rows of HENY1011 for one year and one prefecture number to a CSV file in code page 932
' (Shift_JIS). The rows are either for a single insurer number or for every insurer flagged in
' 保険者マスタ, and only insurer numbers 300 through 887 are included. HY0901CV builds the SELECT,
' writes a header line, then reads rows in year and insurer order and writes one CSV line per row.
' Each line carries the year formatted by GetWareki2, a three-digit insurer number, the insurer
' name fetched through Refer, and the H columns. If no data row is written the file is deleted;
' otherwise the row count is added to HENCNT. Errors are rethrown with the method name prefixed,
' so any normal return yields True.
Option Strict Off
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Text

Partial Public Class FPDCLASShcsvH30

    '************************************************************************************************
    '* メソッド名     HY0901CV                                                                      *
    '* 処理概要       HENY1011のCSV出力                                                             *
    '************************************************************************************************
    Public Function HY0901CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String,
                             ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean

        ' Opened by DBJ.ExecuteSql2 only after the header is written, so it can still be Nothing
        ' when the Finally block runs; that is why the dispose there checks for Nothing.
        Dim objROReader As System.Data.Odbc.OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim strLine As String = ""
        ' Counts data rows only, not the header. The Finally block uses it to choose between
        ' deleting the output file (zero) and adding to HENCNT (non-zero).
        Dim lngOutCNT As Integer = 0
        ' Tracks whether the writer still needs closing, so the Finally block closes it only when
        ' the normal path inside Try did not already do so.
        Dim sw_open As Boolean = False

        '========================================================================================
        'SELECT
        '========================================================================================
        strSQL = "SELECT "
        '---------------------------------------reader1
        strSQL += " tb1.TCD As tb1_TCD"
        ' TCD is selected but never written as a column; each row uses it only to build the
        ' condition for the insurer-name lookup.
        strSQL += ",tb1.NENDO As tb1_NENDO"
        ' HCD appears twice in each row: once as the zero-padded number and once, with TCD, in the
        ' lookup of the insurer name.
        strSQL += ",tb1.HCD As tb1_HCD"

        ' From here the H columns must keep the same order in three places: this SELECT list, the
        ' header labels and the row builder. Within each group the code ending in 9 sits between
        ' those ending in 3 and 4 (H0013, H0019, H0014). A column added or moved in only one place
        ' shifts every later CSV field under the wrong heading.
        strSQL += ",tb1.H0001 As tb1_H0001"
        strSQL += ",tb1.H0011 As tb1_H0011"
        strSQL += ",tb1.H0012 As tb1_H0012"
        strSQL += ",tb1.H0013 As tb1_H0013"
        strSQL += ",tb1.H0019 As tb1_H0019"
        strSQL += ",tb1.H0014 As tb1_H0014"
        strSQL += ",tb1.H0015 As tb1_H0015"
        strSQL += ",tb1.H0016 As tb1_H0016"
        strSQL += ",tb1.H0017 As tb1_H0017"
        strSQL += ",tb1.H0018 As tb1_H0018"
        strSQL += ",tb1.H0021 As tb1_H0021"
        strSQL += ",tb1.H0022 As tb1_H0022"
        strSQL += ",tb1.H0023 As tb1_H0023"
        strSQL += ",tb1.H0029 As tb1_H0029"
        strSQL += ",tb1.H0024 As tb1_H0024"
        strSQL += ",tb1.H0025 As tb1_H0025"
        strSQL += ",tb1.H0026 As tb1_H0026"
        strSQL += ",tb1.H0027 As tb1_H0027"
        strSQL += ",tb1.H0028 As tb1_H0028"
        strSQL += ",tb1.H0031 As tb1_H0031"
        strSQL += ",tb1.H0032 As tb1_H0032"
        strSQL += ",tb1.H0033 As tb1_H0033"
        strSQL += ",tb1.H0039 As tb1_H0039"
        strSQL += ",tb1.H0034 As tb1_H0034"
        strSQL += ",tb1.H0035 As tb1_H0035"
        strSQL += ",tb1.H0036 As tb1_H0036"
        strSQL += ",tb1.H0037 As tb1_H0037"
        strSQL += ",tb1.H0038 As tb1_H0038"
        strSQL += ",tb1.H0041 As tb1_H0041"
        strSQL += ",tb1.H0042 As tb1_H0042"
        strSQL += ",tb1.H0043 As tb1_H0043"
        strSQL += ",tb1.H0049 As tb1_H0049"
        strSQL += ",tb1.H0044 As tb1_H0044"
        strSQL += ",tb1.H0045 As tb1_H0045"
        strSQL += ",tb1.H0046 As tb1_H0046"
        strSQL += ",tb1.H0047 As tb1_H0047"
        strSQL += ",tb1.H0048 As tb1_H0048"
        strSQL += ",tb1.H0051 As tb1_H0051"
        strSQL += ",tb1.H0052 As tb1_H0052"
        strSQL += ",tb1.H0053 As tb1_H0053"
        strSQL += ",tb1.H0059 As tb1_H0059"
        strSQL += ",tb1.H0054 As tb1_H0054"
        strSQL += ",tb1.H0055 As tb1_H0055"
        strSQL += ",tb1.H0056 As tb1_H0056"
        strSQL += ",tb1.H0057 As tb1_H0057"
        strSQL += ",tb1.H0058 As tb1_H0058"
        strSQL += ",tb1.H0061 As tb1_H0061"
        strSQL += ",tb1.H0062 As tb1_H0062"
        strSQL += ",tb1.H0071 As tb1_H0071"
        strSQL += ",tb1.H0072 As tb1_H0072"
        strSQL += ",tb1.H0073 As tb1_H0073"
        strSQL += ",tb1.H0074 As tb1_H0074"
        strSQL += ",tb1.H0075 As tb1_H0075"
        strSQL += ",tb1.H0077 As tb1_H0077"
        strSQL += ",tb1.H0078 As tb1_H0078"
        strSQL += ",tb1.H0081 As tb1_H0081"
        strSQL += ",tb1.H0082 As tb1_H0082"
        strSQL += ",tb1.H0083 As tb1_H0083"
        strSQL += ",tb1.H0084 As tb1_H0084"
        strSQL += ",tb1.H0085 As tb1_H0085"
        strSQL += ",tb1.H0087 As tb1_H0087"
        strSQL += ",tb1.H0088 As tb1_H0088"
        strSQL += ",tb1.H0091 As tb1_H0091"
        strSQL += ",tb1.H0092 As tb1_H0092"
        strSQL += ",tb1.H0093 As tb1_H0093"
        strSQL += ",tb1.H0094 As tb1_H0094"
        strSQL += ",tb1.H0095 As tb1_H0095"
        strSQL += ",tb1.H0097 As tb1_H0097"
        strSQL += ",tb1.H0098 As tb1_H0098"
        strSQL += ",tb1.H0101 As tb1_H0101"
        strSQL += ",tb1.H0102 As tb1_H0102"
        strSQL += ",tb1.H0103 As tb1_H0103"
        strSQL += ",tb1.H0104 As tb1_H0104"
        strSQL += ",tb1.H0105 As tb1_H0105"
        strSQL += ",tb1.H0107 As tb1_H0107"
        strSQL += ",tb1.H0108 As tb1_H0108"
        strSQL += ",tb1.H0111 As tb1_H0111"
        strSQL += ",tb1.H0112 As tb1_H0112"
        strSQL += ",tb1.H0113 As tb1_H0113"
        strSQL += ",tb1.H0114 As tb1_H0114"
        strSQL += ",tb1.H0115 As tb1_H0115"
        strSQL += ",tb1.H0117 As tb1_H0117"
        strSQL += ",tb1.H0118 As tb1_H0118"
        strSQL += ",tb1.H0121 As tb1_H0121"
        strSQL += ",tb1.H0122 As tb1_H0122"
        strSQL += ",tb1.H0131 As tb1_H0131"
        strSQL += ",tb1.H0132 As tb1_H0132"
        strSQL += ",tb1.H0133 As tb1_H0133"
        strSQL += ",tb1.H0139 As tb1_H0139"
        strSQL += ",tb1.H0134 As tb1_H0134"
        strSQL += ",tb1.H0135 As tb1_H0135"
        strSQL += ",tb1.H0136 As tb1_H0136"
        strSQL += ",tb1.H0137 As tb1_H0137"
        strSQL += ",tb1.H0138 As tb1_H0138"
        strSQL += ",tb1.H0141 As tb1_H0141"
        strSQL += ",tb1.H0142 As tb1_H0142"
        strSQL += ",tb1.H0143 As tb1_H0143"
        strSQL += ",tb1.H0149 As tb1_H0149"
        strSQL += ",tb1.H0144 As tb1_H0144"
        strSQL += ",tb1.H0145 As tb1_H0145"
        strSQL += ",tb1.H0146 As tb1_H0146"
        strSQL += ",tb1.H0147 As tb1_H0147"
        strSQL += ",tb1.H0148 As tb1_H0148"
        strSQL += ",tb1.H0151 As tb1_H0151"
        strSQL += ",tb1.H0152 As tb1_H0152"
        strSQL += ",tb1.H0161 As tb1_H0161"
        strSQL += ",tb1.H0162 As tb1_H0162"
        strSQL += ",tb1.H0163 As tb1_H0163"
        strSQL += ",tb1.H0164 As tb1_H0164"
        strSQL += ",tb1.H0165 As tb1_H0165"
        strSQL += ",tb1.H0166 As tb1_H0166"
        strSQL += ",tb1.H0167 As tb1_H0167"
        strSQL += ",tb1.H0168 As tb1_H0168"
        strSQL += ",tb1.H0171 As tb1_H0171"
        strSQL += ",tb1.H0172 As tb1_H0172"
        strSQL += ",tb1.H0173 As tb1_H0173"
        strSQL += ",tb1.H0174 As tb1_H0174"
        strSQL += ",tb1.H0175 As tb1_H0175"
        strSQL += ",tb1.H0176 As tb1_H0176"
        strSQL += ",tb1.H0177 As tb1_H0177"
        strSQL += ",tb1.H0178 As tb1_H0178"
        strSQL += ",tb1.H0181 As tb1_H0181"
        strSQL += ",tb1.H0182 As tb1_H0182"
        strSQL += ",tb1.H0191 As tb1_H0191"
        strSQL += ",tb1.H0192 As tb1_H0192"
        strSQL += ",tb1.H0193 As tb1_H0193"

        ' Only HENY1011 is read here; the insurer name comes from a separate Refer call per row
        ' rather than from a join.
        strSQL += " from HENY1011 As tb1 "
        ' pﾈﾝﾄﾞ is quoted with single quotes doubled, while the two number parameters pass through
        ' Val, which turns non-numeric text into 0. With g選択 = 0 only the row whose HCD equals
        ' Val(pﾎｹﾝｼｬﾊﾞﾝｼｺﾞｳ) qualifies. With g選択 = 1 every HCD whose 保険者マスタ entry for the same TCD
        ' has SEL = 1 qualifies. Any other g選択 value satisfies neither branch and selects nothing.
        ' The 300–887 range applies in both modes, so g選択 = 0 with insurer number 250 returns no
        ' rows.
        strSQL += " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " &
                  " and " &
                  " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " &
                  " and " &
                  " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or " &
                  " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1)) and tb1.HCD between 300 and 887 "

        ' Sorting by year and then insurer number sets the line order of the CSV; no sorting
        ' happens in the method itself.
        strSQL += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' Every failure after this point is rethrown, so the caller never receives this False; a
        ' normal return always reaches the True at the end.
        HY0901CV = False
        ' Code page 932 is used for both the Japanese header labels and the insurer names, so
        ' readers of the file must decode with the same encoding.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' The writer is created before the Try block with append set to False, so an existing file
        ' at pPATH is overwritten. If the path cannot be opened, the exception leaves the method
        ' unwrapped, without the method-name prefix, and the Finally cleanup does not run.
        Dim sw As New System.IO.StreamWriter(pPATH, False, enc)
        sw_open = True
        Try

            ' Every header label is written in double quotes, whereas most data fields below are
            ' written without quotes.
            strLine = ""
            ' The first three labels head the computed year, insurer number and insurer name
            ' fields; the rest repeat the H column names in SELECT order.
            strLine &= """年度"""
            strLine &= ",""保険者番号"""
            strLine &= ",""保険者名"""
            strLine &= ",""H0001"""
            strLine &= ",""H0011"""
            strLine &= ",""H0012"""
            strLine &= ",""H0013"""
            strLine &= ",""H0019"""
            strLine &= ",""H0014"""
            strLine &= ",""H0015"""
            strLine &= ",""H0016"""
            strLine &= ",""H0017"""
            strLine &= ",""H0018"""
            strLine &= ",""H0021"""
            strLine &= ",""H0022"""
            strLine &= ",""H0023"""
            strLine &= ",""H0029"""
            strLine &= ",""H0024"""
            strLine &= ",""H0025"""
            strLine &= ",""H0026"""
            strLine &= ",""H0027"""
            strLine &= ",""H0028"""
            strLine &= ",""H0031"""
            strLine &= ",""H0032"""
            strLine &= ",""H0033"""
            strLine &= ",""H0039"""
            strLine &= ",""H0034"""
            strLine &= ",""H0035"""
            strLine &= ",""H0036"""
            strLine &= ",""H0037"""
            strLine &= ",""H0038"""
            strLine &= ",""H0041"""
            strLine &= ",""H0042"""
            strLine &= ",""H0043"""
            strLine &= ",""H0049"""
            strLine &= ",""H0044"""
            strLine &= ",""H0045"""
            strLine &= ",""H0046"""
            strLine &= ",""H0047"""
            strLine &= ",""H0048"""
            strLine &= ",""H0051"""
            strLine &= ",""H0052"""
            strLine &= ",""H0053"""
            strLine &= ",""H0059"""
            strLine &= ",""H0054"""
            strLine &= ",""H0055"""
            strLine &= ",""H0056"""
            strLine &= ",""H0057"""
            strLine &= ",""H0058"""
            strLine &= ",""H0061"""
            strLine &= ",""H0062"""
            strLine &= ",""H0071"""
            strLine &= ",""H0072"""
            strLine &= ",""H0073"""
            strLine &= ",""H0074"""
            strLine &= ",""H0075"""
            strLine &= ",""H0077"""
            strLine &= ",""H0078"""
            strLine &= ",""H0081"""
            strLine &= ",""H0082"""
            strLine &= ",""H0083"""
            strLine &= ",""H0084"""
            strLine &= ",""H0085"""
            strLine &= ",""H0087"""
            strLine &= ",""H0088"""
            strLine &= ",""H0091"""
            strLine &= ",""H0092"""
            strLine &= ",""H0093"""
            strLine &= ",""H0094"""
            strLine &= ",""H0095"""
            strLine &= ",""H0097"""
            strLine &= ",""H0098"""
            strLine &= ",""H0101"""
            strLine &= ",""H0102"""
            strLine &= ",""H0103"""
            strLine &= ",""H0104"""
            strLine &= ",""H0105"""
            strLine &= ",""H0107"""
            strLine &= ",""H0108"""
            strLine &= ",""H0111"""
            strLine &= ",""H0112"""
            strLine &= ",""H0113"""
            strLine &= ",""H0114"""
            strLine &= ",""H0115"""
            strLine &= ",""H0117"""
            strLine &= ",""H0118"""
            strLine &= ",""H0121"""
            strLine &= ",""H0122"""
            strLine &= ",""H0131"""
            strLine &= ",""H0132"""
            strLine &= ",""H0133"""
            strLine &= ",""H0139"""
            strLine &= ",""H0134"""
            strLine &= ",""H0135"""
            strLine &= ",""H0136"""
            strLine &= ",""H0137"""
            strLine &= ",""H0138"""
            strLine &= ",""H0141"""
            strLine &= ",""H0142"""
            strLine &= ",""H0143"""
            strLine &= ",""H0149"""
            strLine &= ",""H0144"""
            strLine &= ",""H0145"""
            strLine &= ",""H0146"""
            strLine &= ",""H0147"""
            strLine &= ",""H0148"""
            strLine &= ",""H0151"""
            strLine &= ",""H0152"""
            strLine &= ",""H0161"""
            strLine &= ",""H0162"""
            strLine &= ",""H0163"""
            strLine &= ",""H0164"""
            strLine &= ",""H0165"""
            strLine &= ",""H0166"""
            strLine &= ",""H0167"""
            strLine &= ",""H0168"""
            strLine &= ",""H0171"""
            strLine &= ",""H0172"""
            strLine &= ",""H0173"""
            strLine &= ",""H0174"""
            strLine &= ",""H0175"""
            strLine &= ",""H0176"""
            strLine &= ",""H0177"""
            strLine &= ",""H0178"""
            strLine &= ",""H0181"""
            strLine &= ",""H0182"""
            strLine &= ",""H0191"""
            strLine &= ",""H0192"""
            strLine &= ",""H0193"""

            ' The header goes out as is, unlike the data lines, which pass through CNM_CUT. A file
            ' holding only this line counts as empty and is deleted in the Finally block.
            sw.WriteLine(strLine)

            ' The query runs only after the header is written. If it fails, the Catch wraps the
            ' error, and because lngOutCNT is still 0 the header-only file is deleted.
            objROReader = DBJ.ExecuteSql2(strSQL, -1)
            '===sql==================================================================================
            If objROReader.HasRows = True Then
                ' Rows arrive ordered by NENDO and HCD, and each one produces exactly one output
                ' line.
                Do While objROReader.Read

                    ' strLine is reused for every row, so it must be cleared here or the previous
                    ' row's text would lead the new line.
                    strLine = ""
                    '年度
                    If objROReader("tb1_NENDO") = "2019/01/01" Then
                        ' Only the exact NENDO value 2019/01/01 is shifted: DateAdd adds five
                        ' months, so 2019/01/01 becomes 2019/06/01 before GetWareki2 formats it
                        ' with the "ggJJ年度" pattern. Option Strict Off allows the reader value to
                        ' be compared with a string and passed on without explicit casts.
                        strLine &= """" & GetWareki2(DateAdd("M", 5, objROReader("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' Every other NENDO value is formatted unchanged with the same pattern and
                        ' wrapped in double quotes.
                        strLine &= """" & GetWareki2(objROReader("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    ' Val followed by the "000" format pads the insurer number to three digits;
                    ' for example, 5 would become "005". The 300–887 filter already keeps every
                    ' value here at three digits, so the padding is only a guarantee.
                    strLine &= "," & Val(objROReader("tb1_HCD")).ToString("000")
                    ' Refer is called up to three times with the same condition (TCD and HCD from
                    ' the current row): first to test for DBNull, then to test for an empty
                    ' string, and finally to fetch the name. A name that is neither DBNull nor
                    ' empty is written in double quotes; otherwise the field is left empty but the
                    ' comma is kept, so later columns do not shift.
                    strLine &= "," & If(Not IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & objROReader("tb1_TCD") & " AND " & "HCD" & "=" & objROReader("tb1_HCD"))), If(Refer("保険者マスタ", "HNM", "TCD=" & objROReader("tb1_TCD") & " AND " & "HCD" & "=" & objROReader("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & objROReader("tb1_TCD") & " AND " & "HCD" & "=" & objROReader("tb1_HCD")) & """", ""), "")
                    ' H0001 is forced to four decimal places; for example, 1.5 becomes "1.5000". A
                    ' value that Decimal.Parse cannot read throws, and the Catch reports it with
                    ' the method name prefixed.
                    strLine &= "," & Decimal.Parse(objROReader("tb1_H0001")).ToString("0.0000")

                    ' The H columns from here to H0192 are appended unquoted and unformatted, so
                    ' their text depends on how the reader value converts to a string.
                    strLine &= "," & objROReader("tb1_H0011")
                    strLine &= "," & objROReader("tb1_H0012")
                    strLine &= "," & objROReader("tb1_H0013")
                    strLine &= "," & objROReader("tb1_H0019")
                    strLine &= "," & objROReader("tb1_H0014")
                    strLine &= "," & objROReader("tb1_H0015")
                    strLine &= "," & objROReader("tb1_H0016")
                    strLine &= "," & objROReader("tb1_H0017")
                    strLine &= "," & objROReader("tb1_H0018")
                    strLine &= "," & objROReader("tb1_H0021")
                    strLine &= "," & objROReader("tb1_H0022")
                    strLine &= "," & objROReader("tb1_H0023")
                    strLine &= "," & objROReader("tb1_H0029")
                    strLine &= "," & objROReader("tb1_H0024")
                    strLine &= "," & objROReader("tb1_H0025")
                    strLine &= "," & objROReader("tb1_H0026")
                    strLine &= "," & objROReader("tb1_H0027")
                    strLine &= "," & objROReader("tb1_H0028")
                    strLine &= "," & objROReader("tb1_H0031")
                    strLine &= "," & objROReader("tb1_H0032")
                    strLine &= "," & objROReader("tb1_H0033")
                    strLine &= "," & objROReader("tb1_H0039")
                    strLine &= "," & objROReader("tb1_H0034")
                    strLine &= "," & objROReader("tb1_H0035")
                    strLine &= "," & objROReader("tb1_H0036")
                    strLine &= "," & objROReader("tb1_H0037")
                    strLine &= "," & objROReader("tb1_H0038")
                    strLine &= "," & objROReader("tb1_H0041")
                    strLine &= "," & objROReader("tb1_H0042")
                    strLine &= "," & objROReader("tb1_H0043")
                    strLine &= "," & objROReader("tb1_H0049")
                    strLine &= "," & objROReader("tb1_H0044")
                    strLine &= "," & objROReader("tb1_H0045")
                    strLine &= "," & objROReader("tb1_H0046")
                    strLine &= "," & objROReader("tb1_H0047")
                    strLine &= "," & objROReader("tb1_H0048")
                    strLine &= "," & objROReader("tb1_H0051")
                    strLine &= "," & objROReader("tb1_H0052")
                    strLine &= "," & objROReader("tb1_H0053")
                    strLine &= "," & objROReader("tb1_H0059")
                    strLine &= "," & objROReader("tb1_H0054")
                    strLine &= "," & objROReader("tb1_H0055")
                    strLine &= "," & objROReader("tb1_H0056")
                    strLine &= "," & objROReader("tb1_H0057")
                    strLine &= "," & objROReader("tb1_H0058")
                    strLine &= "," & objROReader("tb1_H0061")
                    strLine &= "," & objROReader("tb1_H0062")
                    strLine &= "," & objROReader("tb1_H0071")
                    strLine &= "," & objROReader("tb1_H0072")
                    strLine &= "," & objROReader("tb1_H0073")
                    strLine &= "," & objROReader("tb1_H0074")
                    strLine &= "," & objROReader("tb1_H0075")
                    strLine &= "," & objROReader("tb1_H0077")
                    strLine &= "," & objROReader("tb1_H0078")
                    strLine &= "," & objROReader("tb1_H0081")
                    strLine &= "," & objROReader("tb1_H0082")
                    strLine &= "," & objROReader("tb1_H0083")
                    strLine &= "," & objROReader("tb1_H0084")
                    strLine &= "," & objROReader("tb1_H0085")
                    strLine &= "," & objROReader("tb1_H0087")
                    strLine &= "," & objROReader("tb1_H0088")
                    strLine &= "," & objROReader("tb1_H0091")
                    strLine &= "," & objROReader("tb1_H0092")
                    strLine &= "," & objROReader("tb1_H0093")
                    strLine &= "," & objROReader("tb1_H0094")
                    strLine &= "," & objROReader("tb1_H0095")
                    strLine &= "," & objROReader("tb1_H0097")
                    strLine &= "," & objROReader("tb1_H0098")
                    strLine &= "," & objROReader("tb1_H0101")
                    strLine &= "," & objROReader("tb1_H0102")
                    strLine &= "," & objROReader("tb1_H0103")
                    strLine &= "," & objROReader("tb1_H0104")
                    strLine &= "," & objROReader("tb1_H0105")
                    strLine &= "," & objROReader("tb1_H0107")
                    strLine &= "," & objROReader("tb1_H0108")
                    strLine &= "," & objROReader("tb1_H0111")
                    strLine &= "," & objROReader("tb1_H0112")
                    strLine &= "," & objROReader("tb1_H0113")
                    strLine &= "," & objROReader("tb1_H0114")
                    strLine &= "," & objROReader("tb1_H0115")
                    strLine &= "," & objROReader("tb1_H0117")
                    strLine &= "," & objROReader("tb1_H0118")
                    strLine &= "," & objROReader("tb1_H0121")
                    strLine &= "," & objROReader("tb1_H0122")
                    strLine &= "," & objROReader("tb1_H0131")
                    strLine &= "," & objROReader("tb1_H0132")
                    strLine &= "," & objROReader("tb1_H0133")
                    strLine &= "," & objROReader("tb1_H0139")
                    strLine &= "," & objROReader("tb1_H0134")
                    strLine &= "," & objROReader("tb1_H0135")
                    strLine &= "," & objROReader("tb1_H0136")
                    strLine &= "," & objROReader("tb1_H0137")
                    strLine &= "," & objROReader("tb1_H0138")
                    strLine &= "," & objROReader("tb1_H0141")
                    strLine &= "," & objROReader("tb1_H0142")
                    strLine &= "," & objROReader("tb1_H0143")
                    strLine &= "," & objROReader("tb1_H0149")
                    strLine &= "," & objROReader("tb1_H0144")
                    strLine &= "," & objROReader("tb1_H0145")
                    strLine &= "," & objROReader("tb1_H0146")
                    strLine &= "," & objROReader("tb1_H0147")
                    strLine &= "," & objROReader("tb1_H0148")
                    strLine &= "," & objROReader("tb1_H0151")
                    strLine &= "," & objROReader("tb1_H0152")
                    strLine &= "," & objROReader("tb1_H0161")
                    strLine &= "," & objROReader("tb1_H0162")
                    strLine &= "," & objROReader("tb1_H0163")
                    strLine &= "," & objROReader("tb1_H0164")
                    strLine &= "," & objROReader("tb1_H0165")
                    strLine &= "," & objROReader("tb1_H0166")
                    strLine &= "," & objROReader("tb1_H0167")
                    strLine &= "," & objROReader("tb1_H0168")
                    strLine &= "," & objROReader("tb1_H0171")
                    strLine &= "," & objROReader("tb1_H0172")
                    strLine &= "," & objROReader("tb1_H0173")
                    strLine &= "," & objROReader("tb1_H0174")
                    strLine &= "," & objROReader("tb1_H0175")
                    strLine &= "," & objROReader("tb1_H0176")
                    strLine &= "," & objROReader("tb1_H0177")
                    strLine &= "," & objROReader("tb1_H0178")
                    strLine &= "," & objROReader("tb1_H0181")
                    strLine &= "," & objROReader("tb1_H0182")
                    strLine &= "," & objROReader("tb1_H0191")
                    strLine &= "," & objROReader("tb1_H0192")
                    ' H0193 is the only other column given the fixed four-decimal format, matching
                    ' H0001 at the start of the line.
                    strLine &= "," & Decimal.Parse(objROReader("tb1_H0193")).ToString("0.0000")

                    ' Each data line passes through CNM_CUT before writing, so the final text of a
                    ' row depends on that helper as well as on the fields built above.
                    sw.WriteLine(CNM_CUT(strLine))
                    ' Incremented only after a successful write, so it equals the number of data
                    ' lines in the file.
                    lngOutCNT += 1
                Loop
            End If
            ' The file is closed inside Try so it is fully written before the Finally block, which
            ' may delete it when no rows were written.
            sw.Close()
            ' Clearing the flag stops the Finally block from closing the writer a second time.
            sw_open = False
            '===sql==================================================================================

        Catch ex As Exception
            ' The original exception becomes the inner exception, and its message is prefixed with
            ' the method name. The Finally block still runs before the exception reaches the
            ' caller.
            Throw New Exception("HY0901CV " & ex.Message, ex)
        Finally
            ' On the error path the writer is still open here; it has to be closed before the file
            ' can be deleted or released.
            If sw_open Then sw.Close()
            ' Zero data rows covers an empty result, a failed query, and an error on the first
            ' row. In each case any file left at pPATH is removed, so no header-only or partial
            ' file remains.
            If lngOutCNT = 0 And System.IO.File.Exists(pPATH) = True Then
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT sits outside this method and accumulates across calls. Rows written
                ' before an error are still added here, even though the error is rethrown.
                HENCNT = HENCNT + lngOutCNT
            End If
            ' The reader is disposed last, on both the success and error paths, after the file has
            ' been closed.
            If objROReader IsNot Nothing Then objROReader.Dispose()
        End Try

        ' Reached only when no exception was rethrown, including when the query returned no rows
        ' and the file was deleted.
        HY0901CV = True

    End Function


End Class
