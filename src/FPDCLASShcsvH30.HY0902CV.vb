' Exports one table's rows to a Shift-JIS CSV file at pPATH and adds the number of data rows
' written to HENCNT. A SELECT is built from the year, prefecture and insurer parameters, and a
' fixed header line is written. Each row from DBJ.ExecuteSql2 then becomes one line: a formatted
' year label, the zero-padded insurer number, the insurer name looked up with Refer, and the H
' columns in order, passed through CNM_CUT. The Finally block closes the writer, deletes a file
' that got no data rows, otherwise adds the count to HENCNT, and disposes the reader. Any failure
' inside Try is rethrown with the method name prefixed.
Imports System.Data.Odbc

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' ＣＳＶ出力
    ''' </summary>
    Public Function HY0902CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Set to True only after the Try block finishes, so whenever the function returns normally
        ' it returns True; every failure reaches the caller as an exception instead.
        Dim RtnSts As Boolean
        Dim objReader As OdbcDataReader = Nothing
        Dim strSQL As String = ""            'SQL文
        Dim strWRK As String = ""            'ワーク文字列
        ' Tracks whether the writer still needs closing, so Finally does not close it a second
        ' time after the normal close.
        Dim fileOpen As Boolean = False
        ' Counts data lines, not the header. Finally uses it both to delete an empty export and to
        ' update HENCNT.
        Dim myRecCount As Integer = 0

        'SQL
        strSQL = "SELECT "
        ' TCD is selected only to build the insurer-name lookup key and is never written. The H
        ' columns listed after H0001 must stay in the same order as the header line and the row
        ' builder, because columns are matched by position only.
        strSQL &= " tb1.TCD As tb1_TCD"
        strSQL &= ",tb1.NENDO As tb1_NENDO"
        strSQL &= ",tb1.HCD As tb1_HCD"
        strSQL &= ",tb1.H0001 As tb1_H0001"
        strSQL &= ",tb1.H0011 As tb1_H0011"
        strSQL &= ",tb1.H0012 As tb1_H0012"
        strSQL &= ",tb1.H0013 As tb1_H0013"
        strSQL &= ",tb1.H0014 As tb1_H0014"
        strSQL &= ",tb1.H0015 As tb1_H0015"
        strSQL &= ",tb1.H0016 As tb1_H0016"
        strSQL &= ",tb1.H0017 As tb1_H0017"
        strSQL &= ",tb1.H0018 As tb1_H0018"
        strSQL &= ",tb1.H0021 As tb1_H0021"
        strSQL &= ",tb1.H0022 As tb1_H0022"
        strSQL &= ",tb1.H0023 As tb1_H0023"
        strSQL &= ",tb1.H0024 As tb1_H0024"
        strSQL &= ",tb1.H0025 As tb1_H0025"
        strSQL &= ",tb1.H0026 As tb1_H0026"
        strSQL &= ",tb1.H0027 As tb1_H0027"
        strSQL &= ",tb1.H0028 As tb1_H0028"
        strSQL &= ",tb1.H0031 As tb1_H0031"
        strSQL &= ",tb1.H0032 As tb1_H0032"
        strSQL &= ",tb1.H0033 As tb1_H0033"
        strSQL &= ",tb1.H0034 As tb1_H0034"
        strSQL &= ",tb1.H0035 As tb1_H0035"
        strSQL &= ",tb1.H0036 As tb1_H0036"
        strSQL &= ",tb1.H0037 As tb1_H0037"
        strSQL &= ",tb1.H0038 As tb1_H0038"
        strSQL &= ",tb1.H0041 As tb1_H0041"
        strSQL &= ",tb1.H0042 As tb1_H0042"
        strSQL &= ",tb1.H0043 As tb1_H0043"
        strSQL &= ",tb1.H0044 As tb1_H0044"
        strSQL &= ",tb1.H0045 As tb1_H0045"
        strSQL &= ",tb1.H0046 As tb1_H0046"
        strSQL &= ",tb1.H0047 As tb1_H0047"
        strSQL &= ",tb1.H0048 As tb1_H0048"
        strSQL &= ",tb1.H0051 As tb1_H0051"
        strSQL &= ",tb1.H0052 As tb1_H0052"
        strSQL &= ",tb1.H0053 As tb1_H0053"
        strSQL &= ",tb1.H0054 As tb1_H0054"
        strSQL &= ",tb1.H0055 As tb1_H0055"
        strSQL &= ",tb1.H0056 As tb1_H0056"
        strSQL &= ",tb1.H0057 As tb1_H0057"
        strSQL &= ",tb1.H0058 As tb1_H0058"
        strSQL &= ",tb1.H0061 As tb1_H0061"
        strSQL &= ",tb1.H0062 As tb1_H0062"
        strSQL &= ",tb1.H0071 As tb1_H0071"
        strSQL &= ",tb1.H0072 As tb1_H0072"
        strSQL &= ",tb1.H0073 As tb1_H0073"
        strSQL &= ",tb1.H0074 As tb1_H0074"
        strSQL &= ",tb1.H0075 As tb1_H0075"
        strSQL &= ",tb1.H0077 As tb1_H0077"
        strSQL &= ",tb1.H0078 As tb1_H0078"
        strSQL &= ",tb1.H0081 As tb1_H0081"
        strSQL &= ",tb1.H0082 As tb1_H0082"
        strSQL &= ",tb1.H0083 As tb1_H0083"
        strSQL &= ",tb1.H0084 As tb1_H0084"
        strSQL &= ",tb1.H0085 As tb1_H0085"
        strSQL &= ",tb1.H0087 As tb1_H0087"
        strSQL &= ",tb1.H0088 As tb1_H0088"
        strSQL &= ",tb1.H0091 As tb1_H0091"
        strSQL &= ",tb1.H0092 As tb1_H0092"
        strSQL &= ",tb1.H0093 As tb1_H0093"
        strSQL &= ",tb1.H0094 As tb1_H0094"
        strSQL &= ",tb1.H0095 As tb1_H0095"
        strSQL &= ",tb1.H0097 As tb1_H0097"
        strSQL &= ",tb1.H0098 As tb1_H0098"
        strSQL &= ",tb1.H0101 As tb1_H0101"
        strSQL &= ",tb1.H0102 As tb1_H0102"
        strSQL &= ",tb1.H0103 As tb1_H0103"
        strSQL &= ",tb1.H0104 As tb1_H0104"
        strSQL &= ",tb1.H0105 As tb1_H0105"
        strSQL &= ",tb1.H0107 As tb1_H0107"
        strSQL &= ",tb1.H0108 As tb1_H0108"
        strSQL &= ",tb1.H0111 As tb1_H0111"
        strSQL &= ",tb1.H0112 As tb1_H0112"
        strSQL &= ",tb1.H0113 As tb1_H0113"
        strSQL &= ",tb1.H0114 As tb1_H0114"
        strSQL &= ",tb1.H0115 As tb1_H0115"
        strSQL &= ",tb1.H0117 As tb1_H0117"
        strSQL &= ",tb1.H0118 As tb1_H0118"
        strSQL &= ",tb1.H0121 As tb1_H0121"
        strSQL &= ",tb1.H0122 As tb1_H0122"
        strSQL &= ",tb1.H0131 As tb1_H0131"
        strSQL &= ",tb1.H0132 As tb1_H0132"
        strSQL &= ",tb1.H0133 As tb1_H0133"
        strSQL &= ",tb1.H0134 As tb1_H0134"
        strSQL &= ",tb1.H0135 As tb1_H0135"
        strSQL &= ",tb1.H0136 As tb1_H0136"
        strSQL &= ",tb1.H0137 As tb1_H0137"
        strSQL &= ",tb1.H0138 As tb1_H0138"
        strSQL &= ",tb1.H0141 As tb1_H0141"
        strSQL &= ",tb1.H0142 As tb1_H0142"
        strSQL &= ",tb1.H0143 As tb1_H0143"
        strSQL &= ",tb1.H0144 As tb1_H0144"
        strSQL &= ",tb1.H0145 As tb1_H0145"
        strSQL &= ",tb1.H0146 As tb1_H0146"
        strSQL &= ",tb1.H0147 As tb1_H0147"
        strSQL &= ",tb1.H0148 As tb1_H0148"
        strSQL &= ",tb1.H0151 As tb1_H0151"
        strSQL &= ",tb1.H0152 As tb1_H0152"
        strSQL &= ",tb1.H0161 As tb1_H0161"
        strSQL &= ",tb1.H0162 As tb1_H0162"
        strSQL &= ",tb1.H0163 As tb1_H0163"
        strSQL &= ",tb1.H0164 As tb1_H0164"
        strSQL &= ",tb1.H0165 As tb1_H0165"
        strSQL &= ",tb1.H0166 As tb1_H0166"
        strSQL &= ",tb1.H0167 As tb1_H0167"
        strSQL &= ",tb1.H0168 As tb1_H0168"
        strSQL &= ",tb1.H0171 As tb1_H0171"
        strSQL &= ",tb1.H0172 As tb1_H0172"
        strSQL &= ",tb1.H0173 As tb1_H0173"
        strSQL &= ",tb1.H0174 As tb1_H0174"
        strSQL &= ",tb1.H0175 As tb1_H0175"
        strSQL &= ",tb1.H0176 As tb1_H0176"
        strSQL &= ",tb1.H0177 As tb1_H0177"
        strSQL &= ",tb1.H0178 As tb1_H0178"
        strSQL &= ",tb1.H0181 As tb1_H0181"
        strSQL &= ",tb1.H0182 As tb1_H0182"
        strSQL &= ",tb1.H0191 As tb1_H0191"
        strSQL &= ",tb1.H0192 As tb1_H0192"
        strSQL &= ",tb1.H0193 As tb1_H0193"

        ' Lists H columns like H0001 in the same order as the header line and the row builder
        ' below; adding or removing a column means changing all three.
        strSQL &= " from HENY10112 As tb1 "
        ' The year is quoted with embedded single quotes doubled. The prefecture and insurer
        ' numbers go through Val, so non-numeric text becomes 0. g選択 is written as a literal, so
        ' exactly one branch can be true. With g選択=0 and insurer "301", the filter is
        ' "(tb1.HCD=301 and 0=0) or (... and 0=1)", which picks that single insurer. With g選択=1,
        ' it picks every insurer whose 保険者マスタ row has SEL=1; an insurer with no master row gets a
        ' null subquery result and is excluded. Any other g選択 value matches no rows. Every path
        ' also keeps HCD within 300 to 887 inclusive.
        strSQL &= " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " & " and " & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " & " and " & " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & " " & " and " & g選択 & "=0) or " & " " & "((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " & " and " & g選択 & "=1)) and tb1.HCD between 300 and 887 "
        ' Sorting by year and then insurer number fixes the line order in the file.
        strSQL &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        RtnSts = False

        'SJISで書き込む
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)

        'ファイルへ書き込む
        Dim hFILE As New System.IO.StreamWriter(pPATH, False, enc)

        ' fileOpen stays True until the normal close, so Finally closes the writer only when an
        ' exception skipped that close.
        fileOpen = True

        ' The writer is created before this Try, with append off, so an existing file at pPATH is
        ' truncated. If opening it throws, Finally does not run: nothing is deleted, HENCNT is
        ' unchanged, and the exception is not wrapped.
        Try
            'ﾍｯﾀﾞｰ行の書き込み
            Dim wCOLM As String = ""

            ' Every header name is wrapped in double quotes. The three leading names correspond to
            ' the year label, insurer number and insurer name that the row builder writes first.
            wCOLM &= """年度"""
            wCOLM &= ",""保険者番号"""
            wCOLM &= ",""保険者名"""
            wCOLM &= ",""H0001"""
            wCOLM &= ",""H0011"""
            wCOLM &= ",""H0012"""
            wCOLM &= ",""H0013"""
            wCOLM &= ",""H0014"""
            wCOLM &= ",""H0015"""
            wCOLM &= ",""H0016"""
            wCOLM &= ",""H0017"""
            wCOLM &= ",""H0018"""
            wCOLM &= ",""H0021"""
            wCOLM &= ",""H0022"""
            wCOLM &= ",""H0023"""
            wCOLM &= ",""H0024"""
            wCOLM &= ",""H0025"""
            wCOLM &= ",""H0026"""
            wCOLM &= ",""H0027"""
            wCOLM &= ",""H0028"""
            wCOLM &= ",""H0031"""
            wCOLM &= ",""H0032"""
            wCOLM &= ",""H0033"""
            wCOLM &= ",""H0034"""
            wCOLM &= ",""H0035"""
            wCOLM &= ",""H0036"""
            wCOLM &= ",""H0037"""
            wCOLM &= ",""H0038"""
            wCOLM &= ",""H0041"""
            wCOLM &= ",""H0042"""
            wCOLM &= ",""H0043"""
            wCOLM &= ",""H0044"""
            wCOLM &= ",""H0045"""
            wCOLM &= ",""H0046"""
            wCOLM &= ",""H0047"""
            wCOLM &= ",""H0048"""
            wCOLM &= ",""H0051"""
            wCOLM &= ",""H0052"""
            wCOLM &= ",""H0053"""
            wCOLM &= ",""H0054"""
            wCOLM &= ",""H0055"""
            wCOLM &= ",""H0056"""
            wCOLM &= ",""H0057"""
            wCOLM &= ",""H0058"""
            wCOLM &= ",""H0061"""
            wCOLM &= ",""H0062"""
            wCOLM &= ",""H0071"""
            wCOLM &= ",""H0072"""
            wCOLM &= ",""H0073"""
            wCOLM &= ",""H0074"""
            wCOLM &= ",""H0075"""
            wCOLM &= ",""H0077"""
            wCOLM &= ",""H0078"""
            wCOLM &= ",""H0081"""
            wCOLM &= ",""H0082"""
            wCOLM &= ",""H0083"""
            wCOLM &= ",""H0084"""
            wCOLM &= ",""H0085"""
            wCOLM &= ",""H0087"""
            wCOLM &= ",""H0088"""
            wCOLM &= ",""H0091"""
            wCOLM &= ",""H0092"""
            wCOLM &= ",""H0093"""
            wCOLM &= ",""H0094"""
            wCOLM &= ",""H0095"""
            wCOLM &= ",""H0097"""
            wCOLM &= ",""H0098"""
            wCOLM &= ",""H0101"""
            wCOLM &= ",""H0102"""
            wCOLM &= ",""H0103"""
            wCOLM &= ",""H0104"""
            wCOLM &= ",""H0105"""
            wCOLM &= ",""H0107"""
            wCOLM &= ",""H0108"""
            wCOLM &= ",""H0111"""
            wCOLM &= ",""H0112"""
            wCOLM &= ",""H0113"""
            wCOLM &= ",""H0114"""
            wCOLM &= ",""H0115"""
            wCOLM &= ",""H0117"""
            wCOLM &= ",""H0118"""
            wCOLM &= ",""H0121"""
            wCOLM &= ",""H0122"""
            wCOLM &= ",""H0131"""
            wCOLM &= ",""H0132"""
            wCOLM &= ",""H0133"""
            wCOLM &= ",""H0134"""
            wCOLM &= ",""H0135"""
            wCOLM &= ",""H0136"""
            wCOLM &= ",""H0137"""
            wCOLM &= ",""H0138"""
            wCOLM &= ",""H0141"""
            wCOLM &= ",""H0142"""
            wCOLM &= ",""H0143"""
            wCOLM &= ",""H0144"""
            wCOLM &= ",""H0145"""
            wCOLM &= ",""H0146"""
            wCOLM &= ",""H0147"""
            wCOLM &= ",""H0148"""
            wCOLM &= ",""H0151"""
            wCOLM &= ",""H0152"""
            wCOLM &= ",""H0161"""
            wCOLM &= ",""H0162"""
            wCOLM &= ",""H0163"""
            wCOLM &= ",""H0164"""
            wCOLM &= ",""H0165"""
            wCOLM &= ",""H0166"""
            wCOLM &= ",""H0167"""
            wCOLM &= ",""H0168"""
            wCOLM &= ",""H0171"""
            wCOLM &= ",""H0172"""
            wCOLM &= ",""H0173"""
            wCOLM &= ",""H0174"""
            wCOLM &= ",""H0175"""
            wCOLM &= ",""H0176"""
            wCOLM &= ",""H0177"""
            wCOLM &= ",""H0178"""
            wCOLM &= ",""H0181"""
            wCOLM &= ",""H0182"""
            wCOLM &= ",""H0191"""
            wCOLM &= ",""H0192"""
            wCOLM &= ",""H0193"""

            ' The header is written before the query runs, so a query with no rows leaves a
            ' header-only file until Finally deletes it.
            hFILE.WriteLine(wCOLM)

            '読み込んだデータをコピー
            objReader = DBJ.ExecuteSql2(strSQL, -1)

            ' When there are no rows the loop is skipped, myRecCount stays 0, and Finally removes
            ' the file.
            If objReader.HasRows Then
                While objReader.Read()
                    ' Each record starts with an empty buffer, so one line never carries text over
                    ' from the previous row.
                    strWRK = ""
                    ' Only rows whose year value equals this literal are shifted five months
                    ' forward before GetWareki2 formats them. The formatter therefore sees a later
                    ' date in the same year, while all other rows are formatted as stored.
                    If objReader("tb1_NENDO") = "2019/01/01" Then
                        ' The label is wrapped in literal double quotes, so the year field is
                        ' quoted in the CSV.
                        strWRK &= """" & GetWareki2(DateAdd("M", 5, objReader("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' Passes the stored year value unchanged to GetWareki2 with the same
                        ' "ggJJ年度" pattern and quoting as the shifted case.
                        strWRK &= """" & GetWareki2(objReader("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    ' Pads the insurer number to three digits, for example 45 becomes "045", and
                    ' leaves it unquoted. The WHERE range of 300 to 887 already keeps values at
                    ' three digits.
                    strWRK &= "," & Val(objReader("tb1_HCD")).ToString("000")
                    ' Refer is called up to three times with the same TCD/HCD criteria. A DBNull
                    ' result or an empty string writes an empty field; any other name is wrapped
                    ' in double quotes.
                    strWRK &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & objReader("tb1_TCD") & " AND " & "HCD" & "=" & objReader("tb1_HCD"))),
                    "", If(Refer("保険者マスタ", "HNM", "TCD=" & objReader("tb1_TCD") & " AND " & "HCD" & "=" & objReader("tb1_HCD")) = "",
                    "", """" & Refer("保険者マスタ", "HNM", "TCD=" & objReader("tb1_TCD") & " AND " & "HCD" & "=" & objReader("tb1_HCD")) & """"))
                    ' The first and last H columns are parsed as Decimal and given exactly four
                    ' decimals, so "1.5" is written as 1.5000. The column must convert through
                    ' CStr, and a value that fails to convert or parse throws and ends the export
                    ' through the Catch.
                    strWRK &= "," & Decimal.Parse(CStr(objReader("tb1_H0001"))).ToString("0.0000")
                    ' The remaining H columns are appended as the reader returns them, with no
                    ' quoting or number formatting.
                    strWRK &= "," & objReader("tb1_H0011")
                    strWRK &= "," & objReader("tb1_H0012")
                    strWRK &= "," & objReader("tb1_H0013")
                    strWRK &= "," & objReader("tb1_H0014")
                    strWRK &= "," & objReader("tb1_H0015")
                    strWRK &= "," & objReader("tb1_H0016")
                    strWRK &= "," & objReader("tb1_H0017")
                    strWRK &= "," & objReader("tb1_H0018")
                    strWRK &= "," & objReader("tb1_H0021")
                    strWRK &= "," & objReader("tb1_H0022")
                    strWRK &= "," & objReader("tb1_H0023")
                    strWRK &= "," & objReader("tb1_H0024")
                    strWRK &= "," & objReader("tb1_H0025")
                    strWRK &= "," & objReader("tb1_H0026")
                    strWRK &= "," & objReader("tb1_H0027")
                    strWRK &= "," & objReader("tb1_H0028")
                    strWRK &= "," & objReader("tb1_H0031")
                    strWRK &= "," & objReader("tb1_H0032")
                    strWRK &= "," & objReader("tb1_H0033")
                    strWRK &= "," & objReader("tb1_H0034")
                    strWRK &= "," & objReader("tb1_H0035")
                    strWRK &= "," & objReader("tb1_H0036")
                    strWRK &= "," & objReader("tb1_H0037")
                    strWRK &= "," & objReader("tb1_H0038")
                    strWRK &= "," & objReader("tb1_H0041")
                    strWRK &= "," & objReader("tb1_H0042")
                    strWRK &= "," & objReader("tb1_H0043")
                    strWRK &= "," & objReader("tb1_H0044")
                    strWRK &= "," & objReader("tb1_H0045")
                    strWRK &= "," & objReader("tb1_H0046")
                    strWRK &= "," & objReader("tb1_H0047")
                    strWRK &= "," & objReader("tb1_H0048")
                    strWRK &= "," & objReader("tb1_H0051")
                    strWRK &= "," & objReader("tb1_H0052")
                    strWRK &= "," & objReader("tb1_H0053")
                    strWRK &= "," & objReader("tb1_H0054")
                    strWRK &= "," & objReader("tb1_H0055")
                    strWRK &= "," & objReader("tb1_H0056")
                    strWRK &= "," & objReader("tb1_H0057")
                    strWRK &= "," & objReader("tb1_H0058")
                    strWRK &= "," & objReader("tb1_H0061")
                    strWRK &= "," & objReader("tb1_H0062")
                    strWRK &= "," & objReader("tb1_H0071")
                    strWRK &= "," & objReader("tb1_H0072")
                    strWRK &= "," & objReader("tb1_H0073")
                    strWRK &= "," & objReader("tb1_H0074")
                    strWRK &= "," & objReader("tb1_H0075")
                    strWRK &= "," & objReader("tb1_H0077")
                    strWRK &= "," & objReader("tb1_H0078")
                    strWRK &= "," & objReader("tb1_H0081")
                    strWRK &= "," & objReader("tb1_H0082")
                    strWRK &= "," & objReader("tb1_H0083")
                    strWRK &= "," & objReader("tb1_H0084")
                    strWRK &= "," & objReader("tb1_H0085")
                    strWRK &= "," & objReader("tb1_H0087")
                    strWRK &= "," & objReader("tb1_H0088")
                    strWRK &= "," & objReader("tb1_H0091")
                    strWRK &= "," & objReader("tb1_H0092")
                    strWRK &= "," & objReader("tb1_H0093")
                    strWRK &= "," & objReader("tb1_H0094")
                    strWRK &= "," & objReader("tb1_H0095")
                    strWRK &= "," & objReader("tb1_H0097")
                    strWRK &= "," & objReader("tb1_H0098")
                    strWRK &= "," & objReader("tb1_H0101")
                    strWRK &= "," & objReader("tb1_H0102")
                    strWRK &= "," & objReader("tb1_H0103")
                    strWRK &= "," & objReader("tb1_H0104")
                    strWRK &= "," & objReader("tb1_H0105")
                    strWRK &= "," & objReader("tb1_H0107")
                    strWRK &= "," & objReader("tb1_H0108")
                    strWRK &= "," & objReader("tb1_H0111")
                    strWRK &= "," & objReader("tb1_H0112")
                    strWRK &= "," & objReader("tb1_H0113")
                    strWRK &= "," & objReader("tb1_H0114")
                    strWRK &= "," & objReader("tb1_H0115")
                    strWRK &= "," & objReader("tb1_H0117")
                    strWRK &= "," & objReader("tb1_H0118")
                    strWRK &= "," & objReader("tb1_H0121")
                    strWRK &= "," & objReader("tb1_H0122")
                    strWRK &= "," & objReader("tb1_H0131")
                    strWRK &= "," & objReader("tb1_H0132")
                    strWRK &= "," & objReader("tb1_H0133")
                    strWRK &= "," & objReader("tb1_H0134")
                    strWRK &= "," & objReader("tb1_H0135")
                    strWRK &= "," & objReader("tb1_H0136")
                    strWRK &= "," & objReader("tb1_H0137")
                    strWRK &= "," & objReader("tb1_H0138")
                    strWRK &= "," & objReader("tb1_H0141")
                    strWRK &= "," & objReader("tb1_H0142")
                    strWRK &= "," & objReader("tb1_H0143")
                    strWRK &= "," & objReader("tb1_H0144")
                    strWRK &= "," & objReader("tb1_H0145")
                    strWRK &= "," & objReader("tb1_H0146")
                    strWRK &= "," & objReader("tb1_H0147")
                    strWRK &= "," & objReader("tb1_H0148")
                    strWRK &= "," & objReader("tb1_H0151")
                    strWRK &= "," & objReader("tb1_H0152")
                    strWRK &= "," & objReader("tb1_H0161")
                    strWRK &= "," & objReader("tb1_H0162")
                    strWRK &= "," & objReader("tb1_H0163")
                    strWRK &= "," & objReader("tb1_H0164")
                    strWRK &= "," & objReader("tb1_H0165")
                    strWRK &= "," & objReader("tb1_H0166")
                    strWRK &= "," & objReader("tb1_H0167")
                    strWRK &= "," & objReader("tb1_H0168")
                    strWRK &= "," & objReader("tb1_H0171")
                    strWRK &= "," & objReader("tb1_H0172")
                    strWRK &= "," & objReader("tb1_H0173")
                    strWRK &= "," & objReader("tb1_H0174")
                    strWRK &= "," & objReader("tb1_H0175")
                    strWRK &= "," & objReader("tb1_H0176")
                    strWRK &= "," & objReader("tb1_H0177")
                    strWRK &= "," & objReader("tb1_H0178")
                    strWRK &= "," & objReader("tb1_H0181")
                    strWRK &= "," & objReader("tb1_H0182")
                    strWRK &= "," & objReader("tb1_H0191")
                    strWRK &= "," & objReader("tb1_H0192")
                    ' Uses the same four-decimal formatting as H0001, so both ends of the H range
                    ' share a fixed precision.
                    strWRK &= "," & Decimal.Parse(CStr(objReader("tb1_H0193"))).ToString("0.0000")

                    ' The whole line is passed through CNM_CUT before being written, so what
                    ' reaches the file is whatever that method returns.
                    hFILE.WriteLine(CNM_CUT(strWRK))

                    ' Incremented only after a successful WriteLine, so rows written before an
                    ' exception are still counted in Finally.
                    myRecCount += 1

                End While
            End If

            ' The file is closed before the flag is cleared, so if Close itself throws, Finally
            ' still sees fileOpen True and calls Close again.
            hFILE.Close()
            fileOpen = False

        Catch ex As Exception
            ' Prefixes the message with the method name and keeps the original exception as
            ' InnerException. Finally still runs before the new exception leaves the method.
            Throw New Exception("HY0902CV " & ex.Message, ex)
        Finally
            If fileOpen = True Then
                hFILE.Close()
            End If
            ' A file with zero data rows is deleted even on the normal path, so callers find no
            ' file rather than a header-only one. If an exception occurs after some rows were
            ' written, the partial file is kept and those rows are still added to HENCNT.
            If myRecCount = 0 And System.IO.File.Exists(pPATH) = True Then
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT accumulates across calls, because the count is added and never reset
                ' here.
                HENCNT += myRecCount          'システムログ件数
            End If
            ' objReader stays Nothing if the query call never returned, so the check avoids
            ' disposing a reader that was never created.
            If objReader IsNot Nothing Then
                objReader.Dispose()
            End If
        End Try

        ' Reached only when the Try block completed without an exception.
        RtnSts = True
        Return (RtnSts)

    End Function

End Class
