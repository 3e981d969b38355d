' Exports rows of table HENY0912 for one NENDO and one TCD to a CSV file. It covers either a
' single HCD or every HCD whose 保険者マスタ row has SEL=1, limited to HCD 1 through 887. The method
' builds a SELECT and writes a quoted header line. It then reads the result one row at a time,
' writing a year label, a three-digit HCD, the HNM name looked up from 保険者マスタ and the H columns.
' Column order is kept in three places (the SELECT list, the header and the row builder), and all
' three must change together. The data-row count is added to the shared HENCNT, a file with no
' data rows is deleted, and errors are rethrown with the method name prefixed.
Imports System.Data.Odbc
Imports System.IO

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' g選択 picks the filter mode (0 = single HCD, 1 = SEL-flagged HCDs), pPATH is the output file,
    ''' and pﾈﾝﾄﾞ is matched as text against NENDO. The last two strings go through Val, so a
    ''' non-numeric value becomes 0 in the WHERE clause, e.g. Val("12") gives 12 and Val("") gives
    ''' 0. A normal return is always True; any failure inside the Try reaches the caller as an
    ''' exception instead of False.
    ''' </summary>
    Public Function HY0802CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Dim rs As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim strOUT As String = ""
        Dim sw As StreamWriter = Nothing
        Dim bolFILE As Boolean = False
        ' Counts data rows only, not the header. It stays 0 if the query returns nothing or fails
        ' before the first row is written.
        Dim cnt As Integer = 0

        ' Each column gets a tb1_ alias because the row loop reads values by those alias names, so
        ' a column added here also needs a matching rs("tb1_...") line and a header entry.
        strSQL = "SELECT "
        strSQL = strSQL & " tb1.TCD As tb1_TCD"
        strSQL = strSQL & ",tb1.NENDO As tb1_NENDO"
        strSQL = strSQL & ",tb1.HCD As tb1_HCD"
        strSQL = strSQL & ",tb1.H0001 As tb1_H0001"
        strSQL = strSQL & ",tb1.H0011 As tb1_H0011"
        strSQL = strSQL & ",tb1.H0012 As tb1_H0012"
        strSQL = strSQL & ",tb1.H0013 As tb1_H0013"
        strSQL = strSQL & ",tb1.H0014 As tb1_H0014"
        strSQL = strSQL & ",tb1.H0015 As tb1_H0015"
        strSQL = strSQL & ",tb1.H0016 As tb1_H0016"
        strSQL = strSQL & ",tb1.H0017 As tb1_H0017"
        strSQL = strSQL & ",tb1.H0018 As tb1_H0018"
        strSQL = strSQL & ",tb1.H0021 As tb1_H0021"
        strSQL = strSQL & ",tb1.H0022 As tb1_H0022"
        strSQL = strSQL & ",tb1.H0023 As tb1_H0023"
        strSQL = strSQL & ",tb1.H0024 As tb1_H0024"
        strSQL = strSQL & ",tb1.H0025 As tb1_H0025"
        strSQL = strSQL & ",tb1.H0026 As tb1_H0026"
        strSQL = strSQL & ",tb1.H0027 As tb1_H0027"
        strSQL = strSQL & ",tb1.H0028 As tb1_H0028"
        strSQL = strSQL & ",tb1.H0031 As tb1_H0031"
        strSQL = strSQL & ",tb1.H0032 As tb1_H0032"
        strSQL = strSQL & ",tb1.H0033 As tb1_H0033"
        strSQL = strSQL & ",tb1.H0034 As tb1_H0034"
        strSQL = strSQL & ",tb1.H0035 As tb1_H0035"
        strSQL = strSQL & ",tb1.H0036 As tb1_H0036"
        strSQL = strSQL & ",tb1.H0037 As tb1_H0037"
        strSQL = strSQL & ",tb1.H0038 As tb1_H0038"
        strSQL = strSQL & ",tb1.H0041 As tb1_H0041"
        strSQL = strSQL & ",tb1.H0042 As tb1_H0042"
        strSQL = strSQL & ",tb1.H0043 As tb1_H0043"
        strSQL = strSQL & ",tb1.H0044 As tb1_H0044"
        strSQL = strSQL & ",tb1.H0045 As tb1_H0045"
        strSQL = strSQL & ",tb1.H0046 As tb1_H0046"
        strSQL = strSQL & ",tb1.H0047 As tb1_H0047"
        strSQL = strSQL & ",tb1.H0048 As tb1_H0048"
        strSQL = strSQL & ",tb1.H0051 As tb1_H0051"
        strSQL = strSQL & ",tb1.H0052 As tb1_H0052"
        strSQL = strSQL & ",tb1.H0053 As tb1_H0053"
        strSQL = strSQL & ",tb1.H0054 As tb1_H0054"
        strSQL = strSQL & ",tb1.H0055 As tb1_H0055"
        strSQL = strSQL & ",tb1.H0056 As tb1_H0056"
        strSQL = strSQL & ",tb1.H0057 As tb1_H0057"
        strSQL = strSQL & ",tb1.H0058 As tb1_H0058"
        strSQL = strSQL & ",tb1.H0061 As tb1_H0061"
        strSQL = strSQL & ",tb1.H0062 As tb1_H0062"
        strSQL = strSQL & ",tb1.H0063 As tb1_H0063"
        strSQL = strSQL & ",tb1.H0071 As tb1_H0071"
        strSQL = strSQL & ",tb1.H0072 As tb1_H0072"
        strSQL = strSQL & ",tb1.H0073 As tb1_H0073"
        strSQL = strSQL & ",tb1.H0074 As tb1_H0074"
        strSQL = strSQL & ",tb1.H0075 As tb1_H0075"
        strSQL = strSQL & ",tb1.H0077 As tb1_H0077"
        strSQL = strSQL & ",tb1.H0078 As tb1_H0078"
        strSQL = strSQL & ",tb1.H0081 As tb1_H0081"
        strSQL = strSQL & ",tb1.H0082 As tb1_H0082"
        strSQL = strSQL & ",tb1.H0083 As tb1_H0083"
        strSQL = strSQL & ",tb1.H0084 As tb1_H0084"
        strSQL = strSQL & ",tb1.H0085 As tb1_H0085"
        strSQL = strSQL & ",tb1.H0087 As tb1_H0087"
        strSQL = strSQL & ",tb1.H0088 As tb1_H0088"
        strSQL = strSQL & ",tb1.H0091 As tb1_H0091"
        strSQL = strSQL & ",tb1.H0092 As tb1_H0092"
        strSQL = strSQL & ",tb1.H0093 As tb1_H0093"
        strSQL = strSQL & ",tb1.H0094 As tb1_H0094"
        strSQL = strSQL & ",tb1.H0095 As tb1_H0095"
        strSQL = strSQL & ",tb1.H0097 As tb1_H0097"
        strSQL = strSQL & ",tb1.H0098 As tb1_H0098"
        strSQL = strSQL & ",tb1.H0101 As tb1_H0101"
        strSQL = strSQL & ",tb1.H0102 As tb1_H0102"
        strSQL = strSQL & ",tb1.H0103 As tb1_H0103"
        strSQL = strSQL & ",tb1.H0104 As tb1_H0104"
        strSQL = strSQL & ",tb1.H0105 As tb1_H0105"
        strSQL = strSQL & ",tb1.H0107 As tb1_H0107"
        strSQL = strSQL & ",tb1.H0108 As tb1_H0108"
        strSQL = strSQL & ",tb1.H0111 As tb1_H0111"
        strSQL = strSQL & ",tb1.H0112 As tb1_H0112"
        strSQL = strSQL & ",tb1.H0113 As tb1_H0113"
        strSQL = strSQL & ",tb1.H0114 As tb1_H0114"
        strSQL = strSQL & ",tb1.H0115 As tb1_H0115"
        strSQL = strSQL & ",tb1.H0117 As tb1_H0117"
        strSQL = strSQL & ",tb1.H0118 As tb1_H0118"
        strSQL = strSQL & ",tb1.H0121 As tb1_H0121"
        strSQL = strSQL & ",tb1.H0122 As tb1_H0122"
        strSQL = strSQL & ",tb1.H0123 As tb1_H0123"
        strSQL = strSQL & ",tb1.H0131 As tb1_H0131"
        strSQL = strSQL & ",tb1.H0132 As tb1_H0132"
        strSQL = strSQL & ",tb1.H0133 As tb1_H0133"
        strSQL = strSQL & ",tb1.H0134 As tb1_H0134"
        strSQL = strSQL & ",tb1.H0135 As tb1_H0135"
        strSQL = strSQL & ",tb1.H0136 As tb1_H0136"
        strSQL = strSQL & ",tb1.H0137 As tb1_H0137"
        strSQL = strSQL & ",tb1.H0138 As tb1_H0138"
        strSQL = strSQL & ",tb1.H0141 As tb1_H0141"
        strSQL = strSQL & ",tb1.H0142 As tb1_H0142"
        strSQL = strSQL & ",tb1.H0143 As tb1_H0143"
        strSQL = strSQL & ",tb1.H0144 As tb1_H0144"
        strSQL = strSQL & ",tb1.H0145 As tb1_H0145"
        strSQL = strSQL & ",tb1.H0146 As tb1_H0146"
        strSQL = strSQL & ",tb1.H0147 As tb1_H0147"
        strSQL = strSQL & ",tb1.H0148 As tb1_H0148"
        strSQL = strSQL & ",tb1.H0151 As tb1_H0151"
        strSQL = strSQL & ",tb1.H0152 As tb1_H0152"
        strSQL = strSQL & ",tb1.H0161 As tb1_H0161"
        strSQL = strSQL & ",tb1.H0162 As tb1_H0162"
        strSQL = strSQL & ",tb1.H0163 As tb1_H0163"
        strSQL = strSQL & ",tb1.H0164 As tb1_H0164"
        strSQL = strSQL & ",tb1.H0165 As tb1_H0165"
        strSQL = strSQL & ",tb1.H0166 As tb1_H0166"
        strSQL = strSQL & ",tb1.H0167 As tb1_H0167"
        strSQL = strSQL & ",tb1.H0168 As tb1_H0168"
        strSQL = strSQL & ",tb1.H0171 As tb1_H0171"
        strSQL = strSQL & ",tb1.H0172 As tb1_H0172"
        strSQL = strSQL & ",tb1.H0173 As tb1_H0173"
        strSQL = strSQL & ",tb1.H0174 As tb1_H0174"
        strSQL = strSQL & ",tb1.H0175 As tb1_H0175"
        strSQL = strSQL & ",tb1.H0176 As tb1_H0176"
        strSQL = strSQL & ",tb1.H0177 As tb1_H0177"
        strSQL = strSQL & ",tb1.H0178 As tb1_H0178"
        strSQL = strSQL & ",tb1.H0181 As tb1_H0181"
        strSQL = strSQL & ",tb1.H0182 As tb1_H0182"
        strSQL = strSQL & ",tb1.H0191 As tb1_H0191"
        strSQL = strSQL & ",tb1.H0192 As tb1_H0192"
        strSQL = strSQL & ",tb1.H0193 As tb1_H0193"
        ' Only columns from HENY0912 are selected; the insurer name is fetched per row by a
        ' separate Refer call instead of a join.
        strSQL = strSQL & " from HENY0912 As tb1 "
        ' NENDO is compared as a quoted string with single quotes doubled, while TCD and HCD are
        ' spliced in as numbers. g選択 is embedded as a literal, so exactly one OR branch can be
        ' true. With 0, only rows with the given HCD match; with 1, only rows whose 保険者マスタ SEL is
        ' 1 match. Any other value matches nothing, which produces a header-only file that is then
        ' deleted. The range 001 to 887 is numeric, so 001 equals 1.
        strSQL = strSQL & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " & " and " & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " & " and " & " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or " & " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1)) and tb1.HCD between 001 and 887 "
        ' Rows come out sorted by NENDO and then HCD, which is the order lines appear in the CSV.
        strSQL = strSQL & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' This False is never seen by a caller, because every exception in the Try is rethrown; it
        ' only matters if the assignment to True at the end is removed.
        HY0802CV = False
        ' Code page 932 sets the byte encoding of the whole file, including the Japanese header
        ' names and the HNM values.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' Append is False, so an existing file at pPATH is overwritten. The writer is opened
        ' before the Try, so a failure here propagates unwrapped and the Finally block does not
        ' run.
        sw = New StreamWriter(pPATH, False, enc)
        ' bolFILE records that the writer is open and still needs closing; the Finally block
        ' relies on it.
        bolFILE = True

        Try
            ' The header starts with three Japanese labels for year, HCD and name, followed by the
            ' H codes as quoted names. The order must match the field order in the row loop
            ' exactly. The header is written even when no rows follow, which is why the Finally
            ' block may delete the file.
            strOUT = ""
            strOUT = strOUT & """年度"""
            strOUT = strOUT & ",""保険者番号"""
            strOUT = strOUT & ",""保険者名"""
            strOUT = strOUT & ",""H0001"""
            strOUT = strOUT & ",""H0011"""
            strOUT = strOUT & ",""H0012"""
            strOUT = strOUT & ",""H0013"""
            strOUT = strOUT & ",""H0014"""
            strOUT = strOUT & ",""H0015"""
            strOUT = strOUT & ",""H0016"""
            strOUT = strOUT & ",""H0017"""
            strOUT = strOUT & ",""H0018"""
            strOUT = strOUT & ",""H0021"""
            strOUT = strOUT & ",""H0022"""
            strOUT = strOUT & ",""H0023"""
            strOUT = strOUT & ",""H0024"""
            strOUT = strOUT & ",""H0025"""
            strOUT = strOUT & ",""H0026"""
            strOUT = strOUT & ",""H0027"""
            strOUT = strOUT & ",""H0028"""
            strOUT = strOUT & ",""H0031"""
            strOUT = strOUT & ",""H0032"""
            strOUT = strOUT & ",""H0033"""
            strOUT = strOUT & ",""H0034"""
            strOUT = strOUT & ",""H0035"""
            strOUT = strOUT & ",""H0036"""
            strOUT = strOUT & ",""H0037"""
            strOUT = strOUT & ",""H0038"""
            strOUT = strOUT & ",""H0041"""
            strOUT = strOUT & ",""H0042"""
            strOUT = strOUT & ",""H0043"""
            strOUT = strOUT & ",""H0044"""
            strOUT = strOUT & ",""H0045"""
            strOUT = strOUT & ",""H0046"""
            strOUT = strOUT & ",""H0047"""
            strOUT = strOUT & ",""H0048"""
            strOUT = strOUT & ",""H0051"""
            strOUT = strOUT & ",""H0052"""
            strOUT = strOUT & ",""H0053"""
            strOUT = strOUT & ",""H0054"""
            strOUT = strOUT & ",""H0055"""
            strOUT = strOUT & ",""H0056"""
            strOUT = strOUT & ",""H0057"""
            strOUT = strOUT & ",""H0058"""
            strOUT = strOUT & ",""H0061"""
            strOUT = strOUT & ",""H0062"""
            strOUT = strOUT & ",""H0063"""
            strOUT = strOUT & ",""H0071"""
            strOUT = strOUT & ",""H0072"""
            strOUT = strOUT & ",""H0073"""
            strOUT = strOUT & ",""H0074"""
            strOUT = strOUT & ",""H0075"""
            strOUT = strOUT & ",""H0077"""
            strOUT = strOUT & ",""H0078"""
            strOUT = strOUT & ",""H0081"""
            strOUT = strOUT & ",""H0082"""
            strOUT = strOUT & ",""H0083"""
            strOUT = strOUT & ",""H0084"""
            strOUT = strOUT & ",""H0085"""
            strOUT = strOUT & ",""H0087"""
            strOUT = strOUT & ",""H0088"""
            strOUT = strOUT & ",""H0091"""
            strOUT = strOUT & ",""H0092"""
            strOUT = strOUT & ",""H0093"""
            strOUT = strOUT & ",""H0094"""
            strOUT = strOUT & ",""H0095"""
            strOUT = strOUT & ",""H0097"""
            strOUT = strOUT & ",""H0098"""
            strOUT = strOUT & ",""H0101"""
            strOUT = strOUT & ",""H0102"""
            strOUT = strOUT & ",""H0103"""
            strOUT = strOUT & ",""H0104"""
            strOUT = strOUT & ",""H0105"""
            strOUT = strOUT & ",""H0107"""
            strOUT = strOUT & ",""H0108"""
            strOUT = strOUT & ",""H0111"""
            strOUT = strOUT & ",""H0112"""
            strOUT = strOUT & ",""H0113"""
            strOUT = strOUT & ",""H0114"""
            strOUT = strOUT & ",""H0115"""
            strOUT = strOUT & ",""H0117"""
            strOUT = strOUT & ",""H0118"""
            strOUT = strOUT & ",""H0121"""
            strOUT = strOUT & ",""H0122"""
            strOUT = strOUT & ",""H0123"""
            strOUT = strOUT & ",""H0131"""
            strOUT = strOUT & ",""H0132"""
            strOUT = strOUT & ",""H0133"""
            strOUT = strOUT & ",""H0134"""
            strOUT = strOUT & ",""H0135"""
            strOUT = strOUT & ",""H0136"""
            strOUT = strOUT & ",""H0137"""
            strOUT = strOUT & ",""H0138"""
            strOUT = strOUT & ",""H0141"""
            strOUT = strOUT & ",""H0142"""
            strOUT = strOUT & ",""H0143"""
            strOUT = strOUT & ",""H0144"""
            strOUT = strOUT & ",""H0145"""
            strOUT = strOUT & ",""H0146"""
            strOUT = strOUT & ",""H0147"""
            strOUT = strOUT & ",""H0148"""
            strOUT = strOUT & ",""H0151"""
            strOUT = strOUT & ",""H0152"""
            strOUT = strOUT & ",""H0161"""
            strOUT = strOUT & ",""H0162"""
            strOUT = strOUT & ",""H0163"""
            strOUT = strOUT & ",""H0164"""
            strOUT = strOUT & ",""H0165"""
            strOUT = strOUT & ",""H0166"""
            strOUT = strOUT & ",""H0167"""
            strOUT = strOUT & ",""H0168"""
            strOUT = strOUT & ",""H0171"""
            strOUT = strOUT & ",""H0172"""
            strOUT = strOUT & ",""H0173"""
            strOUT = strOUT & ",""H0174"""
            strOUT = strOUT & ",""H0175"""
            strOUT = strOUT & ",""H0176"""
            strOUT = strOUT & ",""H0177"""
            strOUT = strOUT & ",""H0178"""
            strOUT = strOUT & ",""H0181"""
            strOUT = strOUT & ",""H0182"""
            strOUT = strOUT & ",""H0191"""
            strOUT = strOUT & ",""H0192"""
            strOUT = strOUT & ",""H0193"""
            ' The header is written as is, without passing through CNM_CUT like the data lines.
            sw.WriteLine(strOUT)
            ' The reader is assigned to rs before any row is read, so the Finally block can
            ' dispose it even if formatting a row throws.
            rs = DBJ.ExecuteSql2(strSQL, -1)
            ' With no rows, the loop is skipped, cnt stays 0, and the file ends up deleted in the
            ' Finally block.
            If rs.HasRows Then
                Do Until rs.Read = False
                    strOUT = ""
                    ' Only a NENDO equal to exactly 2019/01/01 is shifted by five months before
                    ' formatting. For example, 2019/01/01 becomes 2019/06/01, and that date is
                    ' passed to GetWareki2 with the ggJJ年度 pattern. Every other NENDO is passed
                    ' unchanged.
                    If rs("tb1_NENDO") = "2019/01/01" Then
                        strOUT = strOUT & """" & GetWareki2(DateAdd("M", 5, rs("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        strOUT = strOUT & """" & GetWareki2(rs("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    ' HCD is written unquoted and zero-padded to three digits, e.g. 7 becomes 007
                    ' and 123 stays 123.
                    strOUT = strOUT & "," & Val(rs("tb1_HCD")).ToString("000")
                    ' Looks up HNM in 保険者マスタ by this row's TCD and HCD, running the same Refer
                    ' call up to three times. A DBNull result gives an empty field, a non-empty
                    ' name is wrapped in double quotes, and an empty string gives an empty field.
                    strOUT = strOUT & "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & rs("tb1_TCD") & " AND " & "HCD" & "=" & rs("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & rs("tb1_TCD") & " AND " & "HCD" & "=" & rs("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & rs("tb1_TCD") & " AND " & "HCD" & "=" & rs("tb1_HCD")) & """", ""))
                    ' H0001 goes through CStr and Decimal.Parse and is written with four decimals,
                    ' e.g. 1.5 becomes 1.5000. A value that cannot be parsed throws, which ends
                    ' the export through the Catch block.
                    strOUT = strOUT & "," & Decimal.Parse(CStr(rs("tb1_H0001"))).ToString("0.0000")
                    ' The remaining H columns are appended exactly as the reader returns them,
                    ' unquoted and unformatted, in the same order as the SELECT list and the
                    ' header.
                    strOUT = strOUT & "," & rs("tb1_H0011")
                    strOUT = strOUT & "," & rs("tb1_H0012")
                    strOUT = strOUT & "," & rs("tb1_H0013")
                    strOUT = strOUT & "," & rs("tb1_H0014")
                    strOUT = strOUT & "," & rs("tb1_H0015")
                    strOUT = strOUT & "," & rs("tb1_H0016")
                    strOUT = strOUT & "," & rs("tb1_H0017")
                    strOUT = strOUT & "," & rs("tb1_H0018")
                    strOUT = strOUT & "," & rs("tb1_H0021")
                    strOUT = strOUT & "," & rs("tb1_H0022")
                    strOUT = strOUT & "," & rs("tb1_H0023")
                    strOUT = strOUT & "," & rs("tb1_H0024")
                    strOUT = strOUT & "," & rs("tb1_H0025")
                    strOUT = strOUT & "," & rs("tb1_H0026")
                    strOUT = strOUT & "," & rs("tb1_H0027")
                    strOUT = strOUT & "," & rs("tb1_H0028")
                    strOUT = strOUT & "," & rs("tb1_H0031")
                    strOUT = strOUT & "," & rs("tb1_H0032")
                    strOUT = strOUT & "," & rs("tb1_H0033")
                    strOUT = strOUT & "," & rs("tb1_H0034")
                    strOUT = strOUT & "," & rs("tb1_H0035")
                    strOUT = strOUT & "," & rs("tb1_H0036")
                    strOUT = strOUT & "," & rs("tb1_H0037")
                    strOUT = strOUT & "," & rs("tb1_H0038")
                    strOUT = strOUT & "," & rs("tb1_H0041")
                    strOUT = strOUT & "," & rs("tb1_H0042")
                    strOUT = strOUT & "," & rs("tb1_H0043")
                    strOUT = strOUT & "," & rs("tb1_H0044")
                    strOUT = strOUT & "," & rs("tb1_H0045")
                    strOUT = strOUT & "," & rs("tb1_H0046")
                    strOUT = strOUT & "," & rs("tb1_H0047")
                    strOUT = strOUT & "," & rs("tb1_H0048")
                    strOUT = strOUT & "," & rs("tb1_H0051")
                    strOUT = strOUT & "," & rs("tb1_H0052")
                    strOUT = strOUT & "," & rs("tb1_H0053")
                    strOUT = strOUT & "," & rs("tb1_H0054")
                    strOUT = strOUT & "," & rs("tb1_H0055")
                    strOUT = strOUT & "," & rs("tb1_H0056")
                    strOUT = strOUT & "," & rs("tb1_H0057")
                    strOUT = strOUT & "," & rs("tb1_H0058")
                    strOUT = strOUT & "," & rs("tb1_H0061")
                    strOUT = strOUT & "," & rs("tb1_H0062")
                    strOUT = strOUT & "," & rs("tb1_H0063")
                    strOUT = strOUT & "," & rs("tb1_H0071")
                    strOUT = strOUT & "," & rs("tb1_H0072")
                    strOUT = strOUT & "," & rs("tb1_H0073")
                    strOUT = strOUT & "," & rs("tb1_H0074")
                    strOUT = strOUT & "," & rs("tb1_H0075")
                    strOUT = strOUT & "," & rs("tb1_H0077")
                    strOUT = strOUT & "," & rs("tb1_H0078")
                    strOUT = strOUT & "," & rs("tb1_H0081")
                    strOUT = strOUT & "," & rs("tb1_H0082")
                    strOUT = strOUT & "," & rs("tb1_H0083")
                    strOUT = strOUT & "," & rs("tb1_H0084")
                    strOUT = strOUT & "," & rs("tb1_H0085")
                    strOUT = strOUT & "," & rs("tb1_H0087")
                    strOUT = strOUT & "," & rs("tb1_H0088")
                    strOUT = strOUT & "," & rs("tb1_H0091")
                    strOUT = strOUT & "," & rs("tb1_H0092")
                    strOUT = strOUT & "," & rs("tb1_H0093")
                    strOUT = strOUT & "," & rs("tb1_H0094")
                    strOUT = strOUT & "," & rs("tb1_H0095")
                    strOUT = strOUT & "," & rs("tb1_H0097")
                    strOUT = strOUT & "," & rs("tb1_H0098")
                    strOUT = strOUT & "," & rs("tb1_H0101")
                    strOUT = strOUT & "," & rs("tb1_H0102")
                    strOUT = strOUT & "," & rs("tb1_H0103")
                    strOUT = strOUT & "," & rs("tb1_H0104")
                    strOUT = strOUT & "," & rs("tb1_H0105")
                    strOUT = strOUT & "," & rs("tb1_H0107")
                    strOUT = strOUT & "," & rs("tb1_H0108")
                    strOUT = strOUT & "," & rs("tb1_H0111")
                    strOUT = strOUT & "," & rs("tb1_H0112")
                    strOUT = strOUT & "," & rs("tb1_H0113")
                    strOUT = strOUT & "," & rs("tb1_H0114")
                    strOUT = strOUT & "," & rs("tb1_H0115")
                    strOUT = strOUT & "," & rs("tb1_H0117")
                    strOUT = strOUT & "," & rs("tb1_H0118")
                    strOUT = strOUT & "," & rs("tb1_H0121")
                    strOUT = strOUT & "," & rs("tb1_H0122")
                    strOUT = strOUT & "," & rs("tb1_H0123")
                    strOUT = strOUT & "," & rs("tb1_H0131")
                    strOUT = strOUT & "," & rs("tb1_H0132")
                    strOUT = strOUT & "," & rs("tb1_H0133")
                    strOUT = strOUT & "," & rs("tb1_H0134")
                    strOUT = strOUT & "," & rs("tb1_H0135")
                    strOUT = strOUT & "," & rs("tb1_H0136")
                    strOUT = strOUT & "," & rs("tb1_H0137")
                    strOUT = strOUT & "," & rs("tb1_H0138")
                    strOUT = strOUT & "," & rs("tb1_H0141")
                    strOUT = strOUT & "," & rs("tb1_H0142")
                    strOUT = strOUT & "," & rs("tb1_H0143")
                    strOUT = strOUT & "," & rs("tb1_H0144")
                    strOUT = strOUT & "," & rs("tb1_H0145")
                    strOUT = strOUT & "," & rs("tb1_H0146")
                    strOUT = strOUT & "," & rs("tb1_H0147")
                    strOUT = strOUT & "," & rs("tb1_H0148")
                    strOUT = strOUT & "," & rs("tb1_H0151")
                    strOUT = strOUT & "," & rs("tb1_H0152")
                    strOUT = strOUT & "," & rs("tb1_H0161")
                    strOUT = strOUT & "," & rs("tb1_H0162")
                    strOUT = strOUT & "," & rs("tb1_H0163")
                    strOUT = strOUT & "," & rs("tb1_H0164")
                    strOUT = strOUT & "," & rs("tb1_H0165")
                    strOUT = strOUT & "," & rs("tb1_H0166")
                    strOUT = strOUT & "," & rs("tb1_H0167")
                    strOUT = strOUT & "," & rs("tb1_H0168")
                    strOUT = strOUT & "," & rs("tb1_H0171")
                    strOUT = strOUT & "," & rs("tb1_H0172")
                    strOUT = strOUT & "," & rs("tb1_H0173")
                    strOUT = strOUT & "," & rs("tb1_H0174")
                    strOUT = strOUT & "," & rs("tb1_H0175")
                    strOUT = strOUT & "," & rs("tb1_H0176")
                    strOUT = strOUT & "," & rs("tb1_H0177")
                    strOUT = strOUT & "," & rs("tb1_H0178")
                    strOUT = strOUT & "," & rs("tb1_H0181")
                    strOUT = strOUT & "," & rs("tb1_H0182")
                    strOUT = strOUT & "," & rs("tb1_H0191")
                    strOUT = strOUT & "," & rs("tb1_H0192")
                    ' H0193 is the only column besides H0001 given the fixed four-decimal format,
                    ' and it throws the same way if the value cannot be parsed.
                    strOUT = strOUT & "," & Decimal.Parse(CStr(rs("tb1_H0193"))).ToString("0.0000")
                    ' cnt counts only data rows. It decides both whether the file is deleted and
                    ' what is added to HENCNT.
                    sw.WriteLine(CNM_CUT(strOUT))
                    cnt += 1
                Loop
            End If

            ' Closing here on success flushes the file, and clearing bolFILE stops the Finally
            ' block from closing it a second time.
            sw.Close()
            bolFILE = False

        Catch ex As Exception
            ' The message gets the method name as a prefix, and the original exception is kept as
            ' the inner exception. Because this rethrows, the Finally block still runs first.
            Throw New Exception("HY0802CV " & ex.Message, ex)

        Finally
            ' After an exception the writer is still open, so it is closed here to release the
            ' file before any delete attempt below.
            If bolFILE = True Then
                sw.Close()
            End If
            ' A file with no data rows is removed, whether the query was empty or failed before
            ' the first row. If some rows were written before a failure, the partial file is kept
            ' and its count is still added to HENCNT.
            If cnt = 0 And System.IO.File.Exists(pPATH) Then
                System.IO.File.Delete(pPATH)
            Else
                ' This branch also runs when cnt is 0 and the file does not exist, in which case 0
                ' is added to HENCNT.
                HENCNT += cnt
            End If
            ' rs is still Nothing if the query call threw, so the reader is disposed only when one
            ' was returned.
            If rs IsNot Nothing Then
                rs.Dispose()
            End If
        End Try

        ' This line runs only when no exception occurred, making True the only value a caller can
        ' receive.
        HY0802CV = True
    End Function
End Class
