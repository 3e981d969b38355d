' Exports one year of HENY0914 rows for one TCD to a Shift_JIS CSV file at pPATH, returning True
' once the file is written. The year and codes are put into a SELECT, and a header line is written
' before the query runs. Each result row becomes one CSV line: a converted year label, the
' zero-padded HCD, a name looked up in 保険者マスタ, then every H column in the same order as the
' header. A run that writes no data rows deletes the file; otherwise its row count is added to the
' shared HENCNT counter.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class FPDCLASShcsvH30
    ''' <summary>
    ''' g選択 picks the filter: 0 exports only the HCD in pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 exports every HCD whose
    ''' 保険者マスタ SEL is 1, and any other value matches no rows. Failures reach the caller as an
    ''' exception rather than as False.
    ''' </summary>
    Function HY0804CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Reader over the export query; it stays Nothing until the query runs, which lets Finally
        ' tell whether there is anything to dispose.
        Dim RS0803 As System.Data.Odbc.OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim strCSV As String = ""
        ' Tracks whether cfile still needs closing, so Finally closes it only when the normal
        ' Close at the end of the Try was not reached.
        Dim fileOpen As Boolean = False
        ' Number of data rows written, excluding the header; Finally uses it to decide between
        ' deleting the file and adding to HENCNT.
        Dim cnt As Integer = 0

        ' The SELECT list, the header in midashi_s and the per-row field list all hold the H
        ' columns in one order, so a column added or removed here must change in all three places
        ' at the same position.
        strSQL = "SELECT "
        ' TCD is selected only for the 保険者マスタ name lookup and is not written as a CSV field.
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
        ' Every column is aliased with a tb1_ prefix, and the row loop reads fields by those alias
        ' names.
        strSQL = strSQL & " from HENY0914 As tb1 "

        ' NENDO is compared as a quoted string with any apostrophe doubled, while TCD and HCD go
        ' through Val, so non-numeric text becomes 0 and a value like "12ab" becomes 12. When g選択
        ' is 1 the subquery must return a single SEL per TCD and HCD. The final range keeps HCD
        ' between 1 and 887 inclusive (001 is read as the number 1) in both modes.
        strSQL = strSQL & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "'  and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & "  and  ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or  ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1)) and tb1.HCD between 001 and 887 "
        ' Since NENDO is fixed by the filter, rows come out in ascending HCD order.
        strSQL = strSQL & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' Starts as False, but it is only returned as True at the end; an error leaves by the
        ' rethrown exception instead.
        HY0804CV = False
        ' Code page 932 is Shift_JIS, so the header's Japanese labels and the looked-up names are
        ' written in that encoding.
        Dim sjis As Text.Encoding = Text.Encoding.GetEncoding(932)
        ' The writer is created before the Try, so a bad path or a locked file throws straight to
        ' the caller without the wrapping message, the delete step or the HENCNT update.
        Dim cfile As StreamWriter = New StreamWriter(pPATH, False, sjis)   '第二引数　True=追記、False=上書き
        fileOpen = True
        Try
            Dim midashi_s As String = ""
            ' Header fields are each wrapped in double quotes; the first three label the year, HCD
            ' and name fields, and the rest repeat the H column names.
            midashi_s = midashi_s & """年度"""
            midashi_s = midashi_s & ",""保険者番号"""
            midashi_s = midashi_s & ",""保険者名"""
            midashi_s = midashi_s & ",""H0001"""
            midashi_s = midashi_s & ",""H0011"""
            midashi_s = midashi_s & ",""H0012"""
            midashi_s = midashi_s & ",""H0013"""
            midashi_s = midashi_s & ",""H0014"""
            midashi_s = midashi_s & ",""H0015"""
            midashi_s = midashi_s & ",""H0016"""
            midashi_s = midashi_s & ",""H0017"""
            midashi_s = midashi_s & ",""H0018"""
            midashi_s = midashi_s & ",""H0021"""
            midashi_s = midashi_s & ",""H0022"""
            midashi_s = midashi_s & ",""H0023"""
            midashi_s = midashi_s & ",""H0024"""
            midashi_s = midashi_s & ",""H0025"""
            midashi_s = midashi_s & ",""H0026"""
            midashi_s = midashi_s & ",""H0027"""
            midashi_s = midashi_s & ",""H0028"""
            midashi_s = midashi_s & ",""H0031"""
            midashi_s = midashi_s & ",""H0032"""
            midashi_s = midashi_s & ",""H0033"""
            midashi_s = midashi_s & ",""H0034"""
            midashi_s = midashi_s & ",""H0035"""
            midashi_s = midashi_s & ",""H0036"""
            midashi_s = midashi_s & ",""H0037"""
            midashi_s = midashi_s & ",""H0038"""
            midashi_s = midashi_s & ",""H0041"""
            midashi_s = midashi_s & ",""H0042"""
            midashi_s = midashi_s & ",""H0043"""
            midashi_s = midashi_s & ",""H0044"""
            midashi_s = midashi_s & ",""H0045"""
            midashi_s = midashi_s & ",""H0046"""
            midashi_s = midashi_s & ",""H0047"""
            midashi_s = midashi_s & ",""H0048"""
            midashi_s = midashi_s & ",""H0051"""
            midashi_s = midashi_s & ",""H0052"""
            midashi_s = midashi_s & ",""H0053"""
            midashi_s = midashi_s & ",""H0054"""
            midashi_s = midashi_s & ",""H0055"""
            midashi_s = midashi_s & ",""H0056"""
            midashi_s = midashi_s & ",""H0057"""
            midashi_s = midashi_s & ",""H0058"""
            midashi_s = midashi_s & ",""H0061"""
            midashi_s = midashi_s & ",""H0062"""
            midashi_s = midashi_s & ",""H0063"""
            midashi_s = midashi_s & ",""H0071"""
            midashi_s = midashi_s & ",""H0072"""
            midashi_s = midashi_s & ",""H0073"""
            midashi_s = midashi_s & ",""H0074"""
            midashi_s = midashi_s & ",""H0075"""
            midashi_s = midashi_s & ",""H0077"""
            midashi_s = midashi_s & ",""H0078"""
            midashi_s = midashi_s & ",""H0081"""
            midashi_s = midashi_s & ",""H0082"""
            midashi_s = midashi_s & ",""H0083"""
            midashi_s = midashi_s & ",""H0084"""
            midashi_s = midashi_s & ",""H0085"""
            midashi_s = midashi_s & ",""H0087"""
            midashi_s = midashi_s & ",""H0088"""
            midashi_s = midashi_s & ",""H0091"""
            midashi_s = midashi_s & ",""H0092"""
            midashi_s = midashi_s & ",""H0093"""
            midashi_s = midashi_s & ",""H0094"""
            midashi_s = midashi_s & ",""H0095"""
            midashi_s = midashi_s & ",""H0097"""
            midashi_s = midashi_s & ",""H0098"""
            midashi_s = midashi_s & ",""H0101"""
            midashi_s = midashi_s & ",""H0102"""
            midashi_s = midashi_s & ",""H0103"""
            midashi_s = midashi_s & ",""H0104"""
            midashi_s = midashi_s & ",""H0105"""
            midashi_s = midashi_s & ",""H0107"""
            midashi_s = midashi_s & ",""H0108"""
            midashi_s = midashi_s & ",""H0111"""
            midashi_s = midashi_s & ",""H0112"""
            midashi_s = midashi_s & ",""H0113"""
            midashi_s = midashi_s & ",""H0114"""
            midashi_s = midashi_s & ",""H0115"""
            midashi_s = midashi_s & ",""H0117"""
            midashi_s = midashi_s & ",""H0118"""
            midashi_s = midashi_s & ",""H0121"""
            midashi_s = midashi_s & ",""H0122"""
            midashi_s = midashi_s & ",""H0123"""
            midashi_s = midashi_s & ",""H0131"""
            midashi_s = midashi_s & ",""H0132"""
            midashi_s = midashi_s & ",""H0133"""
            midashi_s = midashi_s & ",""H0134"""
            midashi_s = midashi_s & ",""H0135"""
            midashi_s = midashi_s & ",""H0136"""
            midashi_s = midashi_s & ",""H0137"""
            midashi_s = midashi_s & ",""H0138"""
            midashi_s = midashi_s & ",""H0141"""
            midashi_s = midashi_s & ",""H0142"""
            midashi_s = midashi_s & ",""H0143"""
            midashi_s = midashi_s & ",""H0144"""
            midashi_s = midashi_s & ",""H0145"""
            midashi_s = midashi_s & ",""H0146"""
            midashi_s = midashi_s & ",""H0147"""
            midashi_s = midashi_s & ",""H0148"""
            midashi_s = midashi_s & ",""H0151"""
            midashi_s = midashi_s & ",""H0152"""
            midashi_s = midashi_s & ",""H0161"""
            midashi_s = midashi_s & ",""H0162"""
            midashi_s = midashi_s & ",""H0163"""
            midashi_s = midashi_s & ",""H0164"""
            midashi_s = midashi_s & ",""H0165"""
            midashi_s = midashi_s & ",""H0166"""
            midashi_s = midashi_s & ",""H0167"""
            midashi_s = midashi_s & ",""H0168"""
            midashi_s = midashi_s & ",""H0171"""
            midashi_s = midashi_s & ",""H0172"""
            midashi_s = midashi_s & ",""H0173"""
            midashi_s = midashi_s & ",""H0174"""
            midashi_s = midashi_s & ",""H0175"""
            midashi_s = midashi_s & ",""H0176"""
            midashi_s = midashi_s & ",""H0177"""
            midashi_s = midashi_s & ",""H0178"""
            midashi_s = midashi_s & ",""H0181"""
            midashi_s = midashi_s & ",""H0182"""
            midashi_s = midashi_s & ",""H0191"""
            midashi_s = midashi_s & ",""H0192"""
            midashi_s = midashi_s & ",""H0193"""
            ' The header is written before the query runs, so an empty result still leaves a
            ' header-only file until Finally removes it.
            cfile.WriteLine(midashi_s)

            ' Runs the built SELECT through DBJ; the reader is read forward once, row by row.
            RS0803 = DBJ.ExecuteSql2(strSQL, -1)
            ' With no rows the loop is skipped, cnt stays 0 and Finally deletes the file.
            If RS0803.HasRows() = True Then
                Do Until RS0803.Read = False
                    ' Each row's line is built from scratch, so nothing from the previous row
                    ' carries over.
                    strCSV = ""
                    ' Only a NENDO equal to exactly "2019/01/01" takes this branch; every other
                    ' value goes to GetWareki2 unchanged.
                    If RS0803("tb1_NENDO") = "2019/01/01" Then
                        ' DateAdd adds five months before conversion, so 2019/01/01 is passed in
                        ' as 2019/06/01 and labelled with the "ggJJ年度" format. The label is quoted
                        ' like the header fields.
                        strCSV = strCSV & """" & GetWareki2(DateAdd("M", 5, RS0803("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        strCSV = strCSV & """" & GetWareki2(RS0803("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    ' Val turns HCD into a number before formatting, so 7 is written as 007 and
                    ' 123 as 123. Unlike the label and the name, this field is not quoted.
                    strCSV = strCSV & "," & Val(RS0803("tb1_HCD")).ToString("000")
                    ' Runs the same 保険者マスタ lookup for the matching TCD and HCD up to three times.
                    ' A DBNull or empty name becomes an empty field, and a non-empty name is
                    ' wrapped in double quotes.
                    strCSV = strCSV & "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & RS0803("tb1_TCD") & " AND " & "HCD" & "=" & RS0803("tb1_HCD"))) = False,
                        If(Refer("保険者マスタ", "HNM", "TCD=" & RS0803("tb1_TCD") & " AND " & "HCD" & "=" & RS0803("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & RS0803("tb1_TCD") & " AND " & "HCD" & "=" & RS0803("tb1_HCD")) & """", ""), "")
                    ' H0001 goes through Decimal.Parse and is written with four decimals, so 1.5
                    ' becomes 1.5000. A value that cannot be parsed raises the exception wrapped
                    ' below.
                    strCSV = strCSV & "," & Decimal.Parse(RS0803("tb1_H0001")).ToString("0.0000")
                    ' The remaining H columns up to H0192 are appended as returned, unquoted and
                    ' unformatted, in the same order as the header.
                    strCSV = strCSV & "," & RS0803("tb1_H0011")
                    strCSV = strCSV & "," & RS0803("tb1_H0012")
                    strCSV = strCSV & "," & RS0803("tb1_H0013")
                    strCSV = strCSV & "," & RS0803("tb1_H0014")
                    strCSV = strCSV & "," & RS0803("tb1_H0015")
                    strCSV = strCSV & "," & RS0803("tb1_H0016")
                    strCSV = strCSV & "," & RS0803("tb1_H0017")
                    strCSV = strCSV & "," & RS0803("tb1_H0018")
                    strCSV = strCSV & "," & RS0803("tb1_H0021")
                    strCSV = strCSV & "," & RS0803("tb1_H0022")
                    strCSV = strCSV & "," & RS0803("tb1_H0023")
                    strCSV = strCSV & "," & RS0803("tb1_H0024")
                    strCSV = strCSV & "," & RS0803("tb1_H0025")
                    strCSV = strCSV & "," & RS0803("tb1_H0026")
                    strCSV = strCSV & "," & RS0803("tb1_H0027")
                    strCSV = strCSV & "," & RS0803("tb1_H0028")
                    strCSV = strCSV & "," & RS0803("tb1_H0031")
                    strCSV = strCSV & "," & RS0803("tb1_H0032")
                    strCSV = strCSV & "," & RS0803("tb1_H0033")
                    strCSV = strCSV & "," & RS0803("tb1_H0034")
                    strCSV = strCSV & "," & RS0803("tb1_H0035")
                    strCSV = strCSV & "," & RS0803("tb1_H0036")
                    strCSV = strCSV & "," & RS0803("tb1_H0037")
                    strCSV = strCSV & "," & RS0803("tb1_H0038")
                    strCSV = strCSV & "," & RS0803("tb1_H0041")
                    strCSV = strCSV & "," & RS0803("tb1_H0042")
                    strCSV = strCSV & "," & RS0803("tb1_H0043")
                    strCSV = strCSV & "," & RS0803("tb1_H0044")
                    strCSV = strCSV & "," & RS0803("tb1_H0045")
                    strCSV = strCSV & "," & RS0803("tb1_H0046")
                    strCSV = strCSV & "," & RS0803("tb1_H0047")
                    strCSV = strCSV & "," & RS0803("tb1_H0048")
                    strCSV = strCSV & "," & RS0803("tb1_H0051")
                    strCSV = strCSV & "," & RS0803("tb1_H0052")
                    strCSV = strCSV & "," & RS0803("tb1_H0053")
                    strCSV = strCSV & "," & RS0803("tb1_H0054")
                    strCSV = strCSV & "," & RS0803("tb1_H0055")
                    strCSV = strCSV & "," & RS0803("tb1_H0056")
                    strCSV = strCSV & "," & RS0803("tb1_H0057")
                    strCSV = strCSV & "," & RS0803("tb1_H0058")
                    strCSV = strCSV & "," & RS0803("tb1_H0061")
                    strCSV = strCSV & "," & RS0803("tb1_H0062")
                    strCSV = strCSV & "," & RS0803("tb1_H0063")
                    strCSV = strCSV & "," & RS0803("tb1_H0071")
                    strCSV = strCSV & "," & RS0803("tb1_H0072")
                    strCSV = strCSV & "," & RS0803("tb1_H0073")
                    strCSV = strCSV & "," & RS0803("tb1_H0074")
                    strCSV = strCSV & "," & RS0803("tb1_H0075")
                    strCSV = strCSV & "," & RS0803("tb1_H0077")
                    strCSV = strCSV & "," & RS0803("tb1_H0078")
                    strCSV = strCSV & "," & RS0803("tb1_H0081")
                    strCSV = strCSV & "," & RS0803("tb1_H0082")
                    strCSV = strCSV & "," & RS0803("tb1_H0083")
                    strCSV = strCSV & "," & RS0803("tb1_H0084")
                    strCSV = strCSV & "," & RS0803("tb1_H0085")
                    strCSV = strCSV & "," & RS0803("tb1_H0087")
                    strCSV = strCSV & "," & RS0803("tb1_H0088")
                    strCSV = strCSV & "," & RS0803("tb1_H0091")
                    strCSV = strCSV & "," & RS0803("tb1_H0092")
                    strCSV = strCSV & "," & RS0803("tb1_H0093")
                    strCSV = strCSV & "," & RS0803("tb1_H0094")
                    strCSV = strCSV & "," & RS0803("tb1_H0095")
                    strCSV = strCSV & "," & RS0803("tb1_H0097")
                    strCSV = strCSV & "," & RS0803("tb1_H0098")
                    strCSV = strCSV & "," & RS0803("tb1_H0101")
                    strCSV = strCSV & "," & RS0803("tb1_H0102")
                    strCSV = strCSV & "," & RS0803("tb1_H0103")
                    strCSV = strCSV & "," & RS0803("tb1_H0104")
                    strCSV = strCSV & "," & RS0803("tb1_H0105")
                    strCSV = strCSV & "," & RS0803("tb1_H0107")
                    strCSV = strCSV & "," & RS0803("tb1_H0108")
                    strCSV = strCSV & "," & RS0803("tb1_H0111")
                    strCSV = strCSV & "," & RS0803("tb1_H0112")
                    strCSV = strCSV & "," & RS0803("tb1_H0113")
                    strCSV = strCSV & "," & RS0803("tb1_H0114")
                    strCSV = strCSV & "," & RS0803("tb1_H0115")
                    strCSV = strCSV & "," & RS0803("tb1_H0117")
                    strCSV = strCSV & "," & RS0803("tb1_H0118")
                    strCSV = strCSV & "," & RS0803("tb1_H0121")
                    strCSV = strCSV & "," & RS0803("tb1_H0122")
                    strCSV = strCSV & "," & RS0803("tb1_H0123")
                    strCSV = strCSV & "," & RS0803("tb1_H0131")
                    strCSV = strCSV & "," & RS0803("tb1_H0132")
                    strCSV = strCSV & "," & RS0803("tb1_H0133")
                    strCSV = strCSV & "," & RS0803("tb1_H0134")
                    strCSV = strCSV & "," & RS0803("tb1_H0135")
                    strCSV = strCSV & "," & RS0803("tb1_H0136")
                    strCSV = strCSV & "," & RS0803("tb1_H0137")
                    strCSV = strCSV & "," & RS0803("tb1_H0138")
                    strCSV = strCSV & "," & RS0803("tb1_H0141")
                    strCSV = strCSV & "," & RS0803("tb1_H0142")
                    strCSV = strCSV & "," & RS0803("tb1_H0143")
                    strCSV = strCSV & "," & RS0803("tb1_H0144")
                    strCSV = strCSV & "," & RS0803("tb1_H0145")
                    strCSV = strCSV & "," & RS0803("tb1_H0146")
                    strCSV = strCSV & "," & RS0803("tb1_H0147")
                    strCSV = strCSV & "," & RS0803("tb1_H0148")
                    strCSV = strCSV & "," & RS0803("tb1_H0151")
                    strCSV = strCSV & "," & RS0803("tb1_H0152")
                    strCSV = strCSV & "," & RS0803("tb1_H0161")
                    strCSV = strCSV & "," & RS0803("tb1_H0162")
                    strCSV = strCSV & "," & RS0803("tb1_H0163")
                    strCSV = strCSV & "," & RS0803("tb1_H0164")
                    strCSV = strCSV & "," & RS0803("tb1_H0165")
                    strCSV = strCSV & "," & RS0803("tb1_H0166")
                    strCSV = strCSV & "," & RS0803("tb1_H0167")
                    strCSV = strCSV & "," & RS0803("tb1_H0168")
                    strCSV = strCSV & "," & RS0803("tb1_H0171")
                    strCSV = strCSV & "," & RS0803("tb1_H0172")
                    strCSV = strCSV & "," & RS0803("tb1_H0173")
                    strCSV = strCSV & "," & RS0803("tb1_H0174")
                    strCSV = strCSV & "," & RS0803("tb1_H0175")
                    strCSV = strCSV & "," & RS0803("tb1_H0176")
                    strCSV = strCSV & "," & RS0803("tb1_H0177")
                    strCSV = strCSV & "," & RS0803("tb1_H0178")
                    strCSV = strCSV & "," & RS0803("tb1_H0181")
                    strCSV = strCSV & "," & RS0803("tb1_H0182")
                    strCSV = strCSV & "," & RS0803("tb1_H0191")
                    strCSV = strCSV & "," & RS0803("tb1_H0192")
                    ' H0193 is written with four decimals, the same way as H0001, so 12 becomes
                    ' 12.0000.
                    strCSV = strCSV & "," & Decimal.Parse(RS0803("tb1_H0193")).ToString("0.0000")
                    ' The whole line passes through CNM_CUT before it is written, so the file
                    ' holds CNM_CUT's output, not strCSV itself.
                    cfile.WriteLine(CNM_CUT(strCSV))
                    ' Counted only after the line is written; if a later row fails, the rows
                    ' already counted keep the file and still add to HENCNT.
                    cnt += 1
                Loop
            End If
            ' Closing here flushes the buffered Shift_JIS output to disk before Finally looks at
            ' the file.
            cfile.Close()
            ' Clearing the flag stops Finally from closing the writer a second time.
            fileOpen = False
        Catch ex As Exception
            ' Adds the method name to the message and keeps the original exception as
            ' InnerException; Finally still runs before the exception leaves.
            Throw New Exception("HY0804CV " + ex.Message, ex)
        Finally
            ' Reached only when the Try failed before the normal Close, so the file is released
            ' before any delete is tried.
            If fileOpen = True Then
                cfile.Close()
            End If
            ' Both conditions are always evaluated because And does not short-circuit. With cnt at
            ' 0 the header-only file is removed, including after a failure on the first row.
            If cnt = 0 And IO.File.Exists(pPATH) = True Then
                IO.File.Delete(pPATH)
            Else
                ' With cnt above 0 the file is kept and the rows are added to the shared HENCNT
                ' total. If Exists were false with cnt at 0, this branch would also run and add
                ' nothing.
                HENCNT += cnt
            End If
            ' Disposed last, after the file is dealt with, and only if the query actually ran.
            If RS0803 IsNot Nothing Then
                RS0803.Dispose()
            End If
        End Try

        ' Reached only when no exception escaped, so True means the query ran and the file was
        ' either written or deleted because it had no rows.
        HY0804CV = True
    End Function

End Class
