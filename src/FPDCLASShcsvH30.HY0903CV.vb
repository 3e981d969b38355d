' Exports one year's rows from HENY10113 to a CSV file in code page 932. A SELECT is built from
' the year, the prefecture number and a selection mode. A header line is written first, then one
' line per row with the year turned into an era label, a three-digit insurer number, the insurer
' name looked up in 保険者マスタ and the numeric H columns. If no row is written, the file is deleted;
' otherwise the count is added to HENCNT. Option Strict Off is needed because reader values are
' compared, concatenated and passed to Decimal.Parse as Object without casts.
Option Strict Off
Imports System.Data.Odbc
Imports System.Math

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' Returns True when it finishes normally; any failure is rethrown. When g選択 is 0, only the
    ''' insurer in pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is exported. When it is 1, every insurer whose SEL in 保険者マスタ is 1 is
    ''' exported, and pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is ignored. With any other value no row matches, so the file ends
    ''' up deleted. pPATH is overwritten.
    ''' </summary>
    Public Function HY0903CV(ByVal g選択 As Integer, ByVal pPATH As String, pﾈﾝﾄﾞ As String, pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Disposed in the Finally block, whether the loop ends normally or by an exception.
        Dim RS1 As OdbcDataReader = Nothing

        Dim strSQL As String = ""
        Dim strOUT As String = ""
        ' True only while objFile is open and not yet closed by the normal path, so the Finally
        ' block closes the file once and only after a failure.
        Dim 処理中 As Boolean = False
        ' Counts the data lines written, not the header. Zero causes the file to be deleted; any
        ' other value is added to HENCNT.
        Dim 出力件数 As Integer = 0
        ' Prefix placed in front of the header line; it is set to empty, so the header starts
        ' directly with the year label.
        Dim 作成日 As String

        ' Each column gets a tb1_ alias, and the reader reads values by those aliases. The H
        ' columns appear in the same order here, in the header and in the data line, so adding or
        ' removing one means changing all three places.
        strSQL = "SELECT "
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
        strSQL &= " from HENY10113 As tb1 "

        ' NENDO is compared as a quoted text literal. Single quotes in the argument are doubled so
        ' they stay inside the literal; for example a'b becomes 'a''b'.
        strSQL &= " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' "
        ' Val takes the leading numeric part and is inserted unquoted. For example "13" gives 13,
        ' "13x" gives 13, and "abc" gives 0.
        strSQL &= " and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " "

        ' g選択 is written into the SQL as a constant, so the database picks the branch. With 0 the
        ' text reads "HCD=n and 0=0" or "... and 0=1", leaving only the first test. With 1 the
        ' subquery must find SEL=1 for the same TCD and HCD. The inclusive range 300 to 887
        ' applies in both modes, so insurer 299 or 888 is never exported.
        strSQL &= " and  (" &
                    "(tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or  " &
                    "((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1)" &
                    ") " &
                    "and tb1.HCD between 300 and 887 "

        ' Rows come out by year and then by insurer number, and the lines are written in that
        ' order.
        strSQL &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' Stays False only if an exception escapes; the normal path sets it to True at FIN.
        HY0903CV = False
        ' Code page 932, so Japanese header labels and insurer names are written as double-byte
        ' text rather than UTF-8.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)

        ' False means an existing file is replaced, not appended to. This is opened before the
        ' Try, so a failure here is not wrapped with the method-name prefix and the Finally block
        ' does not run.
        Dim objFile As New System.IO.StreamWriter(pPATH, False, enc)
        処理中 = True
        Try


            作成日 = ""
            ' The header has three quoted Japanese labels for year, insurer number and insurer
            ' name, then the H column codes in the same order as the data line.
            strOUT = 作成日
            strOUT &= """年度"""
            strOUT &= ",""保険者番号"""
            strOUT &= ",""保険者名"""
            strOUT &= ",""H0001"""
            strOUT &= ",""H0011"""
            strOUT &= ",""H0012"""
            strOUT &= ",""H0013"""
            strOUT &= ",""H0014"""
            strOUT &= ",""H0015"""
            strOUT &= ",""H0016"""
            strOUT &= ",""H0017"""
            strOUT &= ",""H0018"""
            strOUT &= ",""H0021"""
            strOUT &= ",""H0022"""
            strOUT &= ",""H0023"""
            strOUT &= ",""H0024"""
            strOUT &= ",""H0025"""
            strOUT &= ",""H0026"""
            strOUT &= ",""H0027"""
            strOUT &= ",""H0028"""
            strOUT &= ",""H0031"""
            strOUT &= ",""H0032"""
            strOUT &= ",""H0033"""
            strOUT &= ",""H0034"""
            strOUT &= ",""H0035"""
            strOUT &= ",""H0036"""
            strOUT &= ",""H0037"""
            strOUT &= ",""H0038"""
            strOUT &= ",""H0041"""
            strOUT &= ",""H0042"""
            strOUT &= ",""H0043"""
            strOUT &= ",""H0044"""
            strOUT &= ",""H0045"""
            strOUT &= ",""H0046"""
            strOUT &= ",""H0047"""
            strOUT &= ",""H0048"""
            strOUT &= ",""H0051"""
            strOUT &= ",""H0052"""
            strOUT &= ",""H0053"""
            strOUT &= ",""H0054"""
            strOUT &= ",""H0055"""
            strOUT &= ",""H0056"""
            strOUT &= ",""H0057"""
            strOUT &= ",""H0058"""
            strOUT &= ",""H0061"""
            strOUT &= ",""H0062"""
            strOUT &= ",""H0071"""
            strOUT &= ",""H0072"""
            strOUT &= ",""H0073"""
            strOUT &= ",""H0074"""
            strOUT &= ",""H0075"""
            strOUT &= ",""H0077"""
            strOUT &= ",""H0078"""
            strOUT &= ",""H0081"""
            strOUT &= ",""H0082"""
            strOUT &= ",""H0083"""
            strOUT &= ",""H0084"""
            strOUT &= ",""H0085"""
            strOUT &= ",""H0087"""
            strOUT &= ",""H0088"""
            strOUT &= ",""H0091"""
            strOUT &= ",""H0092"""
            strOUT &= ",""H0093"""
            strOUT &= ",""H0094"""
            strOUT &= ",""H0095"""
            strOUT &= ",""H0097"""
            strOUT &= ",""H0098"""
            strOUT &= ",""H0101"""
            strOUT &= ",""H0102"""
            strOUT &= ",""H0103"""
            strOUT &= ",""H0104"""
            strOUT &= ",""H0105"""
            strOUT &= ",""H0107"""
            strOUT &= ",""H0108"""
            strOUT &= ",""H0111"""
            strOUT &= ",""H0112"""
            strOUT &= ",""H0113"""
            strOUT &= ",""H0114"""
            strOUT &= ",""H0115"""
            strOUT &= ",""H0117"""
            strOUT &= ",""H0118"""
            strOUT &= ",""H0121"""
            strOUT &= ",""H0122"""
            strOUT &= ",""H0131"""
            strOUT &= ",""H0132"""
            strOUT &= ",""H0133"""
            strOUT &= ",""H0134"""
            strOUT &= ",""H0135"""
            strOUT &= ",""H0136"""
            strOUT &= ",""H0137"""
            strOUT &= ",""H0138"""
            strOUT &= ",""H0141"""
            strOUT &= ",""H0142"""
            strOUT &= ",""H0143"""
            strOUT &= ",""H0144"""
            strOUT &= ",""H0145"""
            strOUT &= ",""H0146"""
            strOUT &= ",""H0147"""
            strOUT &= ",""H0148"""
            strOUT &= ",""H0151"""
            strOUT &= ",""H0152"""
            strOUT &= ",""H0161"""
            strOUT &= ",""H0162"""
            strOUT &= ",""H0163"""
            strOUT &= ",""H0164"""
            strOUT &= ",""H0165"""
            strOUT &= ",""H0166"""
            strOUT &= ",""H0167"""
            strOUT &= ",""H0168"""
            strOUT &= ",""H0171"""
            strOUT &= ",""H0172"""
            strOUT &= ",""H0173"""
            strOUT &= ",""H0174"""
            strOUT &= ",""H0175"""
            strOUT &= ",""H0176"""
            strOUT &= ",""H0177"""
            strOUT &= ",""H0178"""
            strOUT &= ",""H0181"""
            strOUT &= ",""H0182"""
            strOUT &= ",""H0191"""
            strOUT &= ",""H0192"""
            strOUT &= ",""H0193"""
            ' The header is written before the query runs, so a file exists even when no row
            ' follows; the Finally block then deletes it because the count is zero.
            objFile.WriteLine(strOUT)
            ' The reader returned here is the only data source for the loop; every field is read
            ' from it by alias.
            RS1 = DBJ.ExecuteSql2(strSQL, -1)
            ' An empty result skips the loop, leaving only the header line, and the file is
            ' deleted later.
            If RS1.HasRows Then
                While RS1.Read()
                    strOUT = ""
                    ' NENDO is compared with the text "2019/01/01". For that value only, five
                    ' months are added before GetWareki2 formats it with "ggJJ年度", so 2019/01/01
                    ' is formatted as 2019/06/01. Every other year value is formatted as read.
                    If RS1("tb1_NENDO") = "2019/01/01" Then
                        strOUT &= """" & GetWareki2(DateAdd("M", 5, RS1("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' The result is wrapped in double quotes, like the header labels.
                        strOUT &= """" & GetWareki2(RS1("tb1_NENDO"), "ggJJ年度") & """"
                    End If

                    ' Val then "000" gives a zero-padded, unquoted number; 301 stays "301". The
                    ' SQL range 300 to 887 means every exported value already has three digits.
                    strOUT &= "," & Val(RS1("tb1_HCD")).ToString("000")
                    ' The same 保険者マスタ lookup is run up to three times. If the first result is
                    ' DBNull, the field is empty. If the second result is an empty string, the
                    ' field is also empty. Otherwise the third result is written inside double
                    ' quotes.
                    strOUT &= "," & If(Not IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & RS1("tb1_TCD") & " AND " & "HCD" & "=" & RS1("tb1_HCD"))), If(Refer("保険者マスタ", "HNM", "TCD=" & RS1("tb1_TCD") & " AND " & "HCD" & "=" & RS1("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & RS1("tb1_TCD") & " AND " & "HCD" & "=" & RS1("tb1_HCD")) & """", ""), "")
                    ' H0001 is parsed as Decimal and always shown with four decimals; for example
                    ' 1.5 becomes "1.5000" and 2 becomes "2.0000".
                    strOUT &= "," & Decimal.Parse(RS1("tb1_H0001")).ToString("0.0000")
                    ' These columns are appended exactly as the reader returns them, with no
                    ' quotes and no number format.
                    strOUT &= "," & RS1("tb1_H0011")
                    strOUT &= "," & RS1("tb1_H0012")
                    strOUT &= "," & RS1("tb1_H0013")
                    strOUT &= "," & RS1("tb1_H0014")
                    strOUT &= "," & RS1("tb1_H0015")
                    strOUT &= "," & RS1("tb1_H0016")
                    strOUT &= "," & RS1("tb1_H0017")
                    strOUT &= "," & RS1("tb1_H0018")
                    strOUT &= "," & RS1("tb1_H0021")
                    strOUT &= "," & RS1("tb1_H0022")
                    strOUT &= "," & RS1("tb1_H0023")
                    strOUT &= "," & RS1("tb1_H0024")
                    strOUT &= "," & RS1("tb1_H0025")
                    strOUT &= "," & RS1("tb1_H0026")
                    strOUT &= "," & RS1("tb1_H0027")
                    strOUT &= "," & RS1("tb1_H0028")
                    strOUT &= "," & RS1("tb1_H0031")
                    strOUT &= "," & RS1("tb1_H0032")
                    strOUT &= "," & RS1("tb1_H0033")
                    strOUT &= "," & RS1("tb1_H0034")
                    strOUT &= "," & RS1("tb1_H0035")
                    strOUT &= "," & RS1("tb1_H0036")
                    strOUT &= "," & RS1("tb1_H0037")
                    strOUT &= "," & RS1("tb1_H0038")
                    strOUT &= "," & RS1("tb1_H0041")
                    strOUT &= "," & RS1("tb1_H0042")
                    strOUT &= "," & RS1("tb1_H0043")
                    strOUT &= "," & RS1("tb1_H0044")
                    strOUT &= "," & RS1("tb1_H0045")
                    strOUT &= "," & RS1("tb1_H0046")
                    strOUT &= "," & RS1("tb1_H0047")
                    strOUT &= "," & RS1("tb1_H0048")
                    strOUT &= "," & RS1("tb1_H0051")
                    strOUT &= "," & RS1("tb1_H0052")
                    strOUT &= "," & RS1("tb1_H0053")
                    strOUT &= "," & RS1("tb1_H0054")
                    strOUT &= "," & RS1("tb1_H0055")
                    strOUT &= "," & RS1("tb1_H0056")
                    strOUT &= "," & RS1("tb1_H0057")
                    strOUT &= "," & RS1("tb1_H0058")
                    strOUT &= "," & RS1("tb1_H0061")
                    strOUT &= "," & RS1("tb1_H0062")
                    strOUT &= "," & RS1("tb1_H0071")
                    strOUT &= "," & RS1("tb1_H0072")
                    strOUT &= "," & RS1("tb1_H0073")
                    strOUT &= "," & RS1("tb1_H0074")
                    strOUT &= "," & RS1("tb1_H0075")
                    strOUT &= "," & RS1("tb1_H0077")
                    strOUT &= "," & RS1("tb1_H0078")
                    strOUT &= "," & RS1("tb1_H0081")
                    strOUT &= "," & RS1("tb1_H0082")
                    strOUT &= "," & RS1("tb1_H0083")
                    strOUT &= "," & RS1("tb1_H0084")
                    strOUT &= "," & RS1("tb1_H0085")
                    strOUT &= "," & RS1("tb1_H0087")
                    strOUT &= "," & RS1("tb1_H0088")
                    strOUT &= "," & RS1("tb1_H0091")
                    strOUT &= "," & RS1("tb1_H0092")
                    strOUT &= "," & RS1("tb1_H0093")
                    strOUT &= "," & RS1("tb1_H0094")
                    strOUT &= "," & RS1("tb1_H0095")
                    strOUT &= "," & RS1("tb1_H0097")
                    strOUT &= "," & RS1("tb1_H0098")
                    strOUT &= "," & RS1("tb1_H0101")
                    strOUT &= "," & RS1("tb1_H0102")
                    strOUT &= "," & RS1("tb1_H0103")
                    strOUT &= "," & RS1("tb1_H0104")
                    strOUT &= "," & RS1("tb1_H0105")
                    strOUT &= "," & RS1("tb1_H0107")
                    strOUT &= "," & RS1("tb1_H0108")
                    strOUT &= "," & RS1("tb1_H0111")
                    strOUT &= "," & RS1("tb1_H0112")
                    strOUT &= "," & RS1("tb1_H0113")
                    strOUT &= "," & RS1("tb1_H0114")
                    strOUT &= "," & RS1("tb1_H0115")
                    strOUT &= "," & RS1("tb1_H0117")
                    strOUT &= "," & RS1("tb1_H0118")
                    strOUT &= "," & RS1("tb1_H0121")
                    strOUT &= "," & RS1("tb1_H0122")
                    strOUT &= "," & RS1("tb1_H0131")
                    strOUT &= "," & RS1("tb1_H0132")
                    strOUT &= "," & RS1("tb1_H0133")
                    strOUT &= "," & RS1("tb1_H0134")
                    strOUT &= "," & RS1("tb1_H0135")
                    strOUT &= "," & RS1("tb1_H0136")
                    strOUT &= "," & RS1("tb1_H0137")
                    strOUT &= "," & RS1("tb1_H0138")
                    strOUT &= "," & RS1("tb1_H0141")
                    strOUT &= "," & RS1("tb1_H0142")
                    strOUT &= "," & RS1("tb1_H0143")
                    strOUT &= "," & RS1("tb1_H0144")
                    strOUT &= "," & RS1("tb1_H0145")
                    strOUT &= "," & RS1("tb1_H0146")
                    strOUT &= "," & RS1("tb1_H0147")
                    strOUT &= "," & RS1("tb1_H0148")
                    strOUT &= "," & RS1("tb1_H0151")
                    strOUT &= "," & RS1("tb1_H0152")
                    strOUT &= "," & RS1("tb1_H0161")
                    strOUT &= "," & RS1("tb1_H0162")
                    strOUT &= "," & RS1("tb1_H0163")
                    strOUT &= "," & RS1("tb1_H0164")
                    strOUT &= "," & RS1("tb1_H0165")
                    strOUT &= "," & RS1("tb1_H0166")
                    strOUT &= "," & RS1("tb1_H0167")
                    strOUT &= "," & RS1("tb1_H0168")
                    strOUT &= "," & RS1("tb1_H0171")
                    strOUT &= "," & RS1("tb1_H0172")
                    strOUT &= "," & RS1("tb1_H0173")
                    strOUT &= "," & RS1("tb1_H0174")
                    strOUT &= "," & RS1("tb1_H0175")
                    strOUT &= "," & RS1("tb1_H0176")
                    strOUT &= "," & RS1("tb1_H0177")
                    strOUT &= "," & RS1("tb1_H0178")
                    strOUT &= "," & RS1("tb1_H0181")
                    strOUT &= "," & RS1("tb1_H0182")
                    strOUT &= "," & RS1("tb1_H0191")
                    strOUT &= "," & RS1("tb1_H0192")
                    ' H0193 is the only column after H0001 given the fixed four-decimal format;
                    ' for example 0.25 becomes "0.2500".
                    strOUT &= "," & Decimal.Parse(RS1("tb1_H0193")).ToString("0.0000")

                    ' The finished line passes through CNM_CUT before it is written, and the count
                    ' goes up by one for each line written.
                    objFile.WriteLine(CNM_CUT(strOUT))
                    出力件数 = 出力件数 + 1
                End While
            End If

            ' The file is closed here on success, and the flag is cleared so the Finally block
            ' does not close it again.
            objFile.Close()
            処理中 = False

            ' Leaving the Try still runs the Finally block before control reaches FIN.
            GoTo FIN
        Catch ex As Exception
            ' The message gets the method name in front and the original exception is kept as the
            ' inner one. The Finally block still runs, so if some lines were already written, the
            ' partial file is kept and its count is added.
            Throw New Exception("HY0903CV " & ex.Message, ex)
        Finally
            ' True here only when an exception stopped the work before the normal close.
            If 処理中 = True Then
                objFile.Close()
            End If
            ' With zero lines written (no match, or an error before the first line) the file is
            ' removed. Otherwise the number of lines is added to the running total HENCNT.
            If 出力件数 = 0 And System.IO.File.Exists(pPATH) Then
                System.IO.File.Delete(pPATH)
            Else
                HENCNT += 出力件数
            End If
            ' The reader stays Nothing if the query itself failed, so this check avoids calling
            ' Dispose on Nothing.
            If RS1 IsNot Nothing Then RS1.Dispose()
        End Try
FIN:
        ' Reached only by the GoTo after a successful run; an exception leaves the method before
        ' this point.
        HY0903CV = True
    End Function

End Class
