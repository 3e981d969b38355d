' Exports the rows of table HENY091 for one year (NENDO) and one TCD to a Shift-JIS CSV file at
' pPATH, one line per row, under a fixed header line. The method builds the SELECT, writes the
' header, then reads the rows in HCD order. For each row it converts NENDO through GetWareki2,
' pads HCD to three digits, looks up a name from 保険者マスタ via Refer, formats H0001 and H0193 to four
' decimals and appends every other column as read. If no data line is written, the file is
' deleted; otherwise the line count is added to the class field HENCNT. Errors come back as an
' exception whose message is prefixed with "HY0801CV".
Option Strict Off
Option Explicit On

Imports System
Imports System.Web
Imports System.Math
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Text


Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' g選択 picks the row selection: 0 takes the single HCD given in pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 takes every
    ''' HCD whose 保険者マスタ row has SEL=1, ignoring pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ go
    ''' through Val, so text that is not numeric becomes 0. pﾈﾝﾄﾞ is compared to NENDO as a quoted
    ''' string. The only normal return is True at the end, and any failure leaves as an exception.
    ''' </summary>
    Public Function HY0801CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String,
                            ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' The reader is created inside the Try and disposed in Finally only if the query got as
        ' far as returning one.
        Dim RS As System.Data.Odbc.OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim strW As String = ""
        ' True while sw still needs closing, so Finally can close it exactly once on either the
        ' success or the exception path.
        Dim fileOpen As Boolean
        ' Number of data lines written. It decides in Finally whether the file is deleted or its
        ' count is added to HENCNT.
        Dim cnt As Integer = 0

        ' The order of the H columns here (H0011, H0012, H0013, H0019, H0014, …) is not numeric.
        ' It matches the header and the per-row appends, and output columns are matched only by
        ' position, so all three lists must change together.
        SQL = "SELECT "
        SQL = SQL + " tb1.TCD As tb1_TCD"
        SQL = SQL + ",tb1.NENDO As tb1_NENDO"
        SQL = SQL + ",tb1.HCD As tb1_HCD"
        SQL = SQL + ",tb1.H0001 As tb1_H0001"
        SQL = SQL + ",tb1.H0011 As tb1_H0011"
        SQL = SQL + ",tb1.H0012 As tb1_H0012"
        SQL = SQL + ",tb1.H0013 As tb1_H0013"
        SQL = SQL + ",tb1.H0019 As tb1_H0019"
        SQL = SQL + ",tb1.H0014 As tb1_H0014"
        SQL = SQL + ",tb1.H0015 As tb1_H0015"
        SQL = SQL + ",tb1.H0016 As tb1_H0016"
        SQL = SQL + ",tb1.H0017 As tb1_H0017"
        SQL = SQL + ",tb1.H0018 As tb1_H0018"
        SQL = SQL + ",tb1.H0021 As tb1_H0021"
        SQL = SQL + ",tb1.H0022 As tb1_H0022"
        SQL = SQL + ",tb1.H0023 As tb1_H0023"
        SQL = SQL + ",tb1.H0029 As tb1_H0029"
        SQL = SQL + ",tb1.H0024 As tb1_H0024"
        SQL = SQL + ",tb1.H0025 As tb1_H0025"
        SQL = SQL + ",tb1.H0026 As tb1_H0026"
        SQL = SQL + ",tb1.H0027 As tb1_H0027"
        SQL = SQL + ",tb1.H0028 As tb1_H0028"
        SQL = SQL + ",tb1.H0031 As tb1_H0031"
        SQL = SQL + ",tb1.H0032 As tb1_H0032"
        SQL = SQL + ",tb1.H0033 As tb1_H0033"
        SQL = SQL + ",tb1.H0039 As tb1_H0039"
        SQL = SQL + ",tb1.H0034 As tb1_H0034"
        SQL = SQL + ",tb1.H0035 As tb1_H0035"
        SQL = SQL + ",tb1.H0036 As tb1_H0036"
        SQL = SQL + ",tb1.H0037 As tb1_H0037"
        SQL = SQL + ",tb1.H0038 As tb1_H0038"
        SQL = SQL + ",tb1.H0041 As tb1_H0041"
        SQL = SQL + ",tb1.H0042 As tb1_H0042"
        SQL = SQL + ",tb1.H0043 As tb1_H0043"
        SQL = SQL + ",tb1.H0049 As tb1_H0049"
        SQL = SQL + ",tb1.H0044 As tb1_H0044"
        SQL = SQL + ",tb1.H0045 As tb1_H0045"
        SQL = SQL + ",tb1.H0046 As tb1_H0046"
        SQL = SQL + ",tb1.H0047 As tb1_H0047"
        SQL = SQL + ",tb1.H0048 As tb1_H0048"
        SQL = SQL + ",tb1.H0051 As tb1_H0051"
        SQL = SQL + ",tb1.H0052 As tb1_H0052"
        SQL = SQL + ",tb1.H0053 As tb1_H0053"
        SQL = SQL + ",tb1.H0059 As tb1_H0059"
        SQL = SQL + ",tb1.H0054 As tb1_H0054"
        SQL = SQL + ",tb1.H0055 As tb1_H0055"
        SQL = SQL + ",tb1.H0056 As tb1_H0056"
        SQL = SQL + ",tb1.H0057 As tb1_H0057"
        SQL = SQL + ",tb1.H0058 As tb1_H0058"
        SQL = SQL + ",tb1.H0061 As tb1_H0061"
        SQL = SQL + ",tb1.H0062 As tb1_H0062"
        SQL = SQL + ",tb1.H0063 As tb1_H0063"
        SQL = SQL + ",tb1.H0071 As tb1_H0071"
        SQL = SQL + ",tb1.H0072 As tb1_H0072"
        SQL = SQL + ",tb1.H0073 As tb1_H0073"
        SQL = SQL + ",tb1.H0074 As tb1_H0074"
        SQL = SQL + ",tb1.H0075 As tb1_H0075"
        SQL = SQL + ",tb1.H0077 As tb1_H0077"
        SQL = SQL + ",tb1.H0078 As tb1_H0078"
        SQL = SQL + ",tb1.H0081 As tb1_H0081"
        SQL = SQL + ",tb1.H0082 As tb1_H0082"
        SQL = SQL + ",tb1.H0083 As tb1_H0083"
        SQL = SQL + ",tb1.H0084 As tb1_H0084"
        SQL = SQL + ",tb1.H0085 As tb1_H0085"
        SQL = SQL + ",tb1.H0087 As tb1_H0087"
        SQL = SQL + ",tb1.H0088 As tb1_H0088"
        SQL = SQL + ",tb1.H0091 As tb1_H0091"
        SQL = SQL + ",tb1.H0092 As tb1_H0092"
        SQL = SQL + ",tb1.H0093 As tb1_H0093"
        SQL = SQL + ",tb1.H0094 As tb1_H0094"
        SQL = SQL + ",tb1.H0095 As tb1_H0095"
        SQL = SQL + ",tb1.H0097 As tb1_H0097"
        SQL = SQL + ",tb1.H0098 As tb1_H0098"
        SQL = SQL + ",tb1.H0101 As tb1_H0101"
        SQL = SQL + ",tb1.H0102 As tb1_H0102"
        SQL = SQL + ",tb1.H0103 As tb1_H0103"
        SQL = SQL + ",tb1.H0104 As tb1_H0104"
        SQL = SQL + ",tb1.H0105 As tb1_H0105"
        SQL = SQL + ",tb1.H0107 As tb1_H0107"
        SQL = SQL + ",tb1.H0108 As tb1_H0108"
        SQL = SQL + ",tb1.H0111 As tb1_H0111"
        SQL = SQL + ",tb1.H0112 As tb1_H0112"
        SQL = SQL + ",tb1.H0113 As tb1_H0113"
        SQL = SQL + ",tb1.H0114 As tb1_H0114"
        SQL = SQL + ",tb1.H0115 As tb1_H0115"
        SQL = SQL + ",tb1.H0117 As tb1_H0117"
        SQL = SQL + ",tb1.H0118 As tb1_H0118"
        SQL = SQL + ",tb1.H0121 As tb1_H0121"
        SQL = SQL + ",tb1.H0122 As tb1_H0122"
        SQL = SQL + ",tb1.H0123 As tb1_H0123"
        SQL = SQL + ",tb1.H0131 As tb1_H0131"
        SQL = SQL + ",tb1.H0132 As tb1_H0132"
        SQL = SQL + ",tb1.H0133 As tb1_H0133"
        SQL = SQL + ",tb1.H0139 As tb1_H0139"
        SQL = SQL + ",tb1.H0134 As tb1_H0134"
        SQL = SQL + ",tb1.H0135 As tb1_H0135"
        SQL = SQL + ",tb1.H0136 As tb1_H0136"
        SQL = SQL + ",tb1.H0137 As tb1_H0137"
        SQL = SQL + ",tb1.H0138 As tb1_H0138"
        SQL = SQL + ",tb1.H0141 As tb1_H0141"
        SQL = SQL + ",tb1.H0142 As tb1_H0142"
        SQL = SQL + ",tb1.H0143 As tb1_H0143"
        SQL = SQL + ",tb1.H0149 As tb1_H0149"
        SQL = SQL + ",tb1.H0144 As tb1_H0144"
        SQL = SQL + ",tb1.H0145 As tb1_H0145"
        SQL = SQL + ",tb1.H0146 As tb1_H0146"
        SQL = SQL + ",tb1.H0147 As tb1_H0147"
        SQL = SQL + ",tb1.H0148 As tb1_H0148"
        SQL = SQL + ",tb1.H0151 As tb1_H0151"
        SQL = SQL + ",tb1.H0152 As tb1_H0152"
        SQL = SQL + ",tb1.H0161 As tb1_H0161"
        SQL = SQL + ",tb1.H0162 As tb1_H0162"
        SQL = SQL + ",tb1.H0163 As tb1_H0163"
        SQL = SQL + ",tb1.H0164 As tb1_H0164"
        SQL = SQL + ",tb1.H0165 As tb1_H0165"
        SQL = SQL + ",tb1.H0166 As tb1_H0166"
        SQL = SQL + ",tb1.H0167 As tb1_H0167"
        SQL = SQL + ",tb1.H0168 As tb1_H0168"
        SQL = SQL + ",tb1.H0171 As tb1_H0171"
        SQL = SQL + ",tb1.H0172 As tb1_H0172"
        SQL = SQL + ",tb1.H0173 As tb1_H0173"
        SQL = SQL + ",tb1.H0174 As tb1_H0174"
        SQL = SQL + ",tb1.H0175 As tb1_H0175"
        SQL = SQL + ",tb1.H0176 As tb1_H0176"
        SQL = SQL + ",tb1.H0177 As tb1_H0177"
        SQL = SQL + ",tb1.H0178 As tb1_H0178"
        SQL = SQL + ",tb1.H0181 As tb1_H0181"
        SQL = SQL + ",tb1.H0182 As tb1_H0182"
        SQL = SQL + ",tb1.H0191 As tb1_H0191"
        SQL = SQL + ",tb1.H0192 As tb1_H0192"
        SQL = SQL + ",tb1.H0193 As tb1_H0193"
        ' Each selected column is aliased with a tb1_ prefix, and the reader is indexed by those
        ' aliases below.
        SQL = SQL & " from HENY091 As tb1 "
        ' g選択 is pasted into the SQL as a literal, so with 0 the first branch reads "HCD=n and
        ' 0=0" and the second "1=0…" is false. With 1 only the SEL subquery branch can hold. Any
        ' other value makes both branches false, so there are no rows and the header-only file is
        ' deleted. A row with no matching master entry makes the subquery NULL, and that row is
        ' excluded. In both modes HCD is also limited to 1 through 887, since 001 is read as the
        ' number 1.
        SQL = SQL & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " & "  and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & "  and  " & "((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or " _
                   & " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " _
                   & " and " & g選択 & "=1))" _
                   & " and tb1.HCD between 001 and 887 "
        ' NENDO is fixed by the WHERE, so the output is in effect ordered by HCD alone.
        SQL = SQL + " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "


        ' Stays False only until the end. An exception skips the True assignment, so the caller
        ' sees the exception, not a False result.
        HY0801CV = False
        ' Code page 932 is Shift-JIS, the encoding the Japanese header text and names are written
        ' in.
        Dim sjis As Encoding = Encoding.GetEncoding(932)
        ' Opened with append False, so an existing file at pPATH is overwritten. The writer is
        ' created before the Try, so a failure here escapes without the prefix and without the
        ' Finally cleanup.
        Dim sw As New StreamWriter(pPATH, False, sjis)
        fileOpen = True

        ' Everything from here on runs under the Finally, which closes the file, deletes it when
        ' empty, updates HENCNT and disposes the reader.
        Try

            'タイトル見出し行
            Dim ﾍﾀﾞｰ As String = ""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & """年度"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""保険者番号"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""保険者名"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0001"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0011"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0012"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0013"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0019"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0014"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0015"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0016"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0017"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0018"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0021"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0022"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0023"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0029"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0024"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0025"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0026"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0027"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0028"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0031"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0032"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0033"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0039"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0034"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0035"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0036"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0037"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0038"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0041"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0042"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0043"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0049"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0044"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0045"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0046"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0047"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0048"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0051"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0052"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0053"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0059"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0054"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0055"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0056"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0057"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0058"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0061"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0062"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0063"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0071"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0072"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0073"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0074"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0075"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0077"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0078"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0081"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0082"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0083"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0084"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0085"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0087"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0088"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0091"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0092"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0093"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0094"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0095"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0097"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0098"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0101"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0102"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0103"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0104"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0105"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0107"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0108"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0111"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0112"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0113"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0114"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0115"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0117"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0118"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0121"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0122"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0123"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0131"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0132"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0133"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0139"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0134"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0135"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0136"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0137"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0138"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0141"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0142"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0143"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0149"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0144"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0145"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0146"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0147"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0148"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0151"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0152"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0161"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0162"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0163"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0164"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0165"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0166"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0167"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0168"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0171"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0172"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0173"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0174"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0175"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0176"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0177"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0178"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0181"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0182"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0191"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0192"""
            ﾍﾀﾞｰ = ﾍﾀﾞｰ & ",""H0193"""

            ' The header is written before the query runs, so every file starts with it. If no
            ' data line follows, Finally removes the file anyway.
            sw.WriteLine(ﾍﾀﾞｰ)

            ' The SQL string built above is run through DBJ.ExecuteSql2 with -1 as its second
            ' argument. A failure here goes to the Catch with only the header written, so cnt
            ' stays 0 and the file is deleted.
            RS = DBJ.ExecuteSql2(SQL, -1)
            ' With no rows the loop is skipped and cnt stays 0.
            If RS.HasRows Then

                While RS.Read()

                    ' The line buffer is reset for each row, so nothing carries over from the
                    ' previous record.
                    strW = ""

                    ' Under Option Strict Off the field is compared with the string "2019/01/01".
                    ' Only that exact value is moved forward five months before conversion:
                    ' 2019/01/01 becomes 2019/06/01, which is then passed to GetWareki2. Every
                    ' other NENDO is passed unchanged. Both paths wrap the result in double
                    ' quotes.
                    If RS("tb1_NENDO") = "2019/01/01" Then
                        strW = strW & """" & GetWareki2(DateAdd("M", 5, RS("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        strW = strW & """" & GetWareki2(RS("tb1_NENDO"), "ggJJ年度") & """"
                    End If



                    ' Unquoted three-digit field: an HCD of 7 becomes "007", and 123 stays "123".
                    ' Val also turns a non-numeric value into 000.
                    strW = strW & "," & Val(RS("tb1_HCD")).ToString("000")
                    ' Refer is called up to three times with the same condition built from the
                    ' row's TCD and HCD. The first call tests for DBNull, the second for an empty
                    ' string, and the third supplies the value, wrapped in double quotes. A null
                    ' or empty name gives an empty field, and the comma is still written so the
                    ' column count does not change.
                    strW = strW & "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))) = False, If(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) & """", ""), "")
                    ' Decimal.Parse uses the current culture, and the result is always printed
                    ' with four decimal places, for example 1.5 becomes 1.5000 and 2 becomes
                    ' 2.0000.
                    strW = strW & "," & Decimal.Parse(RS("tb1_H0001")).ToString("0.0000")
                    ' These columns are appended as the implicit string form of the reader value,
                    ' unquoted and unformatted, so their text depends on the database column type.
                    strW = strW & "," & (RS("tb1_H0011"))
                    strW = strW & "," & (RS("tb1_H0012"))
                    strW = strW & "," & (RS("tb1_H0013"))
                    strW = strW & "," & (RS("tb1_H0019"))
                    strW = strW & "," & (RS("tb1_H0014"))
                    strW = strW & "," & (RS("tb1_H0015"))
                    strW = strW & "," & (RS("tb1_H0016"))
                    strW = strW & "," & (RS("tb1_H0017"))
                    strW = strW & "," & (RS("tb1_H0018"))
                    strW = strW & "," & (RS("tb1_H0021"))
                    strW = strW & "," & (RS("tb1_H0022"))
                    strW = strW & "," & (RS("tb1_H0023"))
                    strW = strW & "," & (RS("tb1_H0029"))
                    strW = strW & "," & (RS("tb1_H0024"))
                    strW = strW & "," & (RS("tb1_H0025"))
                    strW = strW & "," & (RS("tb1_H0026"))
                    strW = strW & "," & (RS("tb1_H0027"))
                    strW = strW & "," & (RS("tb1_H0028"))
                    strW = strW & "," & (RS("tb1_H0031"))
                    strW = strW & "," & (RS("tb1_H0032"))
                    strW = strW & "," & (RS("tb1_H0033"))
                    strW = strW & "," & (RS("tb1_H0039"))
                    strW = strW & "," & (RS("tb1_H0034"))
                    strW = strW & "," & (RS("tb1_H0035"))
                    strW = strW & "," & (RS("tb1_H0036"))
                    strW = strW & "," & (RS("tb1_H0037"))
                    strW = strW & "," & (RS("tb1_H0038"))
                    strW = strW & "," & (RS("tb1_H0041"))
                    strW = strW & "," & (RS("tb1_H0042"))
                    strW = strW & "," & (RS("tb1_H0043"))
                    strW = strW & "," & (RS("tb1_H0049"))
                    strW = strW & "," & (RS("tb1_H0044"))
                    strW = strW & "," & (RS("tb1_H0045"))
                    strW = strW & "," & (RS("tb1_H0046"))
                    strW = strW & "," & (RS("tb1_H0047"))
                    strW = strW & "," & (RS("tb1_H0048"))
                    strW = strW & "," & (RS("tb1_H0051"))
                    strW = strW & "," & (RS("tb1_H0052"))
                    strW = strW & "," & (RS("tb1_H0053"))
                    strW = strW & "," & (RS("tb1_H0059"))
                    strW = strW & "," & (RS("tb1_H0054"))
                    strW = strW & "," & (RS("tb1_H0055"))
                    strW = strW & "," & (RS("tb1_H0056"))
                    strW = strW & "," & (RS("tb1_H0057"))
                    strW = strW & "," & (RS("tb1_H0058"))
                    strW = strW & "," & (RS("tb1_H0061"))
                    strW = strW & "," & (RS("tb1_H0062"))
                    strW = strW & "," & (RS("tb1_H0063"))
                    strW = strW & "," & (RS("tb1_H0071"))
                    strW = strW & "," & (RS("tb1_H0072"))
                    strW = strW & "," & (RS("tb1_H0073"))
                    strW = strW & "," & (RS("tb1_H0074"))
                    strW = strW & "," & (RS("tb1_H0075"))
                    strW = strW & "," & (RS("tb1_H0077"))
                    strW = strW & "," & (RS("tb1_H0078"))
                    strW = strW & "," & (RS("tb1_H0081"))
                    strW = strW & "," & (RS("tb1_H0082"))
                    strW = strW & "," & (RS("tb1_H0083"))
                    strW = strW & "," & (RS("tb1_H0084"))
                    strW = strW & "," & (RS("tb1_H0085"))
                    strW = strW & "," & (RS("tb1_H0087"))
                    strW = strW & "," & (RS("tb1_H0088"))
                    strW = strW & "," & (RS("tb1_H0091"))
                    strW = strW & "," & (RS("tb1_H0092"))
                    strW = strW & "," & (RS("tb1_H0093"))
                    strW = strW & "," & (RS("tb1_H0094"))
                    strW = strW & "," & (RS("tb1_H0095"))
                    strW = strW & "," & (RS("tb1_H0097"))
                    strW = strW & "," & (RS("tb1_H0098"))
                    strW = strW & "," & (RS("tb1_H0101"))
                    strW = strW & "," & (RS("tb1_H0102"))
                    strW = strW & "," & (RS("tb1_H0103"))
                    strW = strW & "," & (RS("tb1_H0104"))
                    strW = strW & "," & (RS("tb1_H0105"))
                    strW = strW & "," & (RS("tb1_H0107"))
                    strW = strW & "," & (RS("tb1_H0108"))
                    strW = strW & "," & (RS("tb1_H0111"))
                    strW = strW & "," & (RS("tb1_H0112"))
                    strW = strW & "," & (RS("tb1_H0113"))
                    strW = strW & "," & (RS("tb1_H0114"))
                    strW = strW & "," & (RS("tb1_H0115"))
                    strW = strW & "," & (RS("tb1_H0117"))
                    strW = strW & "," & (RS("tb1_H0118"))
                    strW = strW & "," & (RS("tb1_H0121"))
                    strW = strW & "," & (RS("tb1_H0122"))
                    strW = strW & "," & (RS("tb1_H0123"))
                    strW = strW & "," & (RS("tb1_H0131"))
                    strW = strW & "," & (RS("tb1_H0132"))
                    strW = strW & "," & (RS("tb1_H0133"))
                    strW = strW & "," & (RS("tb1_H0139"))
                    strW = strW & "," & (RS("tb1_H0134"))
                    strW = strW & "," & (RS("tb1_H0135"))
                    strW = strW & "," & (RS("tb1_H0136"))
                    strW = strW & "," & (RS("tb1_H0137"))
                    strW = strW & "," & (RS("tb1_H0138"))
                    strW = strW & "," & (RS("tb1_H0141"))
                    strW = strW & "," & (RS("tb1_H0142"))
                    strW = strW & "," & (RS("tb1_H0143"))
                    strW = strW & "," & (RS("tb1_H0149"))
                    strW = strW & "," & (RS("tb1_H0144"))
                    strW = strW & "," & (RS("tb1_H0145"))
                    strW = strW & "," & (RS("tb1_H0146"))
                    strW = strW & "," & (RS("tb1_H0147"))
                    strW = strW & "," & (RS("tb1_H0148"))
                    strW = strW & "," & (RS("tb1_H0151"))
                    strW = strW & "," & (RS("tb1_H0152"))
                    strW = strW & "," & (RS("tb1_H0161"))
                    strW = strW & "," & (RS("tb1_H0162"))
                    strW = strW & "," & (RS("tb1_H0163"))
                    strW = strW & "," & (RS("tb1_H0164"))
                    strW = strW & "," & (RS("tb1_H0165"))
                    strW = strW & "," & (RS("tb1_H0166"))
                    strW = strW & "," & (RS("tb1_H0167"))
                    strW = strW & "," & (RS("tb1_H0168"))
                    strW = strW & "," & (RS("tb1_H0171"))
                    strW = strW & "," & (RS("tb1_H0172"))
                    strW = strW & "," & (RS("tb1_H0173"))
                    strW = strW & "," & (RS("tb1_H0174"))
                    strW = strW & "," & (RS("tb1_H0175"))
                    strW = strW & "," & (RS("tb1_H0176"))
                    strW = strW & "," & (RS("tb1_H0177"))
                    strW = strW & "," & (RS("tb1_H0178"))
                    strW = strW & "," & (RS("tb1_H0181"))
                    strW = strW & "," & (RS("tb1_H0182"))
                    strW = strW & "," & (RS("tb1_H0191"))
                    strW = strW & "," & (RS("tb1_H0192"))

                    ' The last column is formatted like H0001 to four decimals, and it has no
                    ' trailing comma.
                    strW = strW & "," & Decimal.Parse(RS("tb1_H0193")).ToString("0.0000")

                    ' Each finished line is passed through CNM_CUT before it is written.
                    sw.WriteLine(CNM_CUT(strW))
                    ' cnt counts only rows handed to the writer, and it decides in Finally whether
                    ' the file is kept.
                    cnt = cnt + 1

                End While
            End If
            ' fileOpen is cleared only after a successful close, so Finally closes the writer only when
            ' the Try left it open.
            sw.Close()
            fileOpen = False

        Catch ex As Exception
            ' The original exception becomes the inner exception, and the Finally still runs
            ' first. If some lines were already written, cnt is above 0, so the partial file is
            ' kept and those lines are still added to HENCNT.
            Throw New Exception("HY0801CV " + ex.Message, ex)

        Finally
            ' Reached with fileOpen True only when the Try ended early, so the writer is flushed
            ' and closed before the file is checked or deleted.
            If fileOpen Then
                sw.Close()
            End If
            ' A file holding only the header, or the empty state after an early failure, is
            ' removed. The Exists check keeps Delete from running when there is no file.
            If cnt = 0 And System.IO.File.Exists(pPATH) Then
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT is a class field, so it builds up over calls and is only ever increased
                ' here. When cnt is 0 and the file is absent, this branch adds 0.
                HENCNT = HENCNT + cnt
            End If

            ' The reader is disposed last, after the file is settled, and only if the query ever
            ' assigned it.
            If RS IsNot Nothing Then RS.Dispose()
        End Try

        ' Reached only when neither the Try nor the Finally threw.
        HY0801CV = True

    End Function

End Class
