' Exports one year's rows of HENY0913 for one prefecture to a Shift JIS CSV file at pPATH: a
' quoted header row first, then one line per row with the formatted year, a three-digit insurer
' code, the insurer name looked up in 保険者マスタ, and the H columns in a fixed order. g選択 chooses
' whether a single insurer code is exported (0) or every insurer whose master row has SEL=1 (1).
' Each data line passes through CNM_CUT before it is written. When at least one row is written,
' the count is added to the shared HENCNT; when none is written, the file is deleted. Exceptions
' from the export are rethrown with the method name prefixed. Option Strict Off lets the reader's
' Object values be compared with strings and handed to Decimal.Parse and Val without explicit
' casts.
Option Strict Off
Imports System.IO

Partial Public Class FPDCLASShcsvH30

    '--------------------------------------------------------------------------------
    'HY0803CV　データ編集（H0803　保険者データ[変換用 34年度から]）
    '--------------------------------------------------------------------------------
    Public Function HY0803CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean


        ' Holds the reader returned by DBJ.ExecuteSql2; it starts as Nothing so the Finally block
        ' can tell whether a query was ever run before it disposes the reader.
        Dim odb As System.Data.Odbc.OdbcDataReader = Nothing
        ' The SELECT is built by concatenation, and every column gets a tb1_ alias; the loop below
        ' reads the values back by those alias names, so renaming a column here means changing its
        ' lookup too.
        Dim SQL As String = ""
        ' Reused for the header row and then for each data row; it is reset to "" before each one.
        Dim 出力文字列 As String = ""
        ' True only while the writer is open and has not yet been closed by the normal path, so
        ' the Finally block closes it exactly once.
        Dim file_open As Boolean = False
        ' Counts written data rows (not the header); it decides both the file deletion and the
        ' increment of HENCNT in the Finally block.
        Dim REC_CNT As Integer = 0

        ' The selected H columns must stay in the same order as the header titles and the row
        ' fields written below, because the CSV columns are matched by position only.
        SQL = "SELECT "
        SQL += " tb1.TCD As tb1_TCD"
        SQL += ",tb1.NENDO As tb1_NENDO"
        SQL += ",tb1.HCD As tb1_HCD"
        SQL += ",tb1.H0001 As tb1_H0001"
        SQL += ",tb1.H0011 As tb1_H0011"
        SQL += ",tb1.H0012 As tb1_H0012"
        SQL += ",tb1.H0013 As tb1_H0013"
        SQL += ",tb1.H0014 As tb1_H0014"
        SQL += ",tb1.H0015 As tb1_H0015"
        SQL += ",tb1.H0016 As tb1_H0016"
        SQL += ",tb1.H0017 As tb1_H0017"
        SQL += ",tb1.H0018 As tb1_H0018"
        SQL += ",tb1.H0021 As tb1_H0021"
        SQL += ",tb1.H0022 As tb1_H0022"
        SQL += ",tb1.H0023 As tb1_H0023"
        SQL += ",tb1.H0024 As tb1_H0024"
        SQL += ",tb1.H0025 As tb1_H0025"
        SQL += ",tb1.H0026 As tb1_H0026"
        SQL += ",tb1.H0027 As tb1_H0027"
        SQL += ",tb1.H0028 As tb1_H0028"
        SQL += ",tb1.H0031 As tb1_H0031"
        SQL += ",tb1.H0032 As tb1_H0032"
        SQL += ",tb1.H0033 As tb1_H0033"
        SQL += ",tb1.H0034 As tb1_H0034"
        SQL += ",tb1.H0035 As tb1_H0035"
        SQL += ",tb1.H0036 As tb1_H0036"
        SQL += ",tb1.H0037 As tb1_H0037"
        SQL += ",tb1.H0038 As tb1_H0038"
        SQL += ",tb1.H0041 As tb1_H0041"
        SQL += ",tb1.H0042 As tb1_H0042"
        SQL += ",tb1.H0043 As tb1_H0043"
        SQL += ",tb1.H0044 As tb1_H0044"
        SQL += ",tb1.H0045 As tb1_H0045"
        SQL += ",tb1.H0046 As tb1_H0046"
        SQL += ",tb1.H0047 As tb1_H0047"
        SQL += ",tb1.H0048 As tb1_H0048"
        SQL += ",tb1.H0051 As tb1_H0051"
        SQL += ",tb1.H0052 As tb1_H0052"
        SQL += ",tb1.H0053 As tb1_H0053"
        SQL += ",tb1.H0054 As tb1_H0054"
        SQL += ",tb1.H0055 As tb1_H0055"
        SQL += ",tb1.H0056 As tb1_H0056"
        SQL += ",tb1.H0057 As tb1_H0057"
        SQL += ",tb1.H0058 As tb1_H0058"
        SQL += ",tb1.H0061 As tb1_H0061"
        SQL += ",tb1.H0062 As tb1_H0062"
        SQL += ",tb1.H0063 As tb1_H0063"
        SQL += ",tb1.H0071 As tb1_H0071"
        SQL += ",tb1.H0072 As tb1_H0072"
        SQL += ",tb1.H0073 As tb1_H0073"
        SQL += ",tb1.H0074 As tb1_H0074"
        SQL += ",tb1.H0075 As tb1_H0075"
        SQL += ",tb1.H0077 As tb1_H0077"
        SQL += ",tb1.H0078 As tb1_H0078"
        SQL += ",tb1.H0081 As tb1_H0081"
        SQL += ",tb1.H0082 As tb1_H0082"
        SQL += ",tb1.H0083 As tb1_H0083"
        SQL += ",tb1.H0084 As tb1_H0084"
        SQL += ",tb1.H0085 As tb1_H0085"
        SQL += ",tb1.H0087 As tb1_H0087"
        SQL += ",tb1.H0088 As tb1_H0088"
        SQL += ",tb1.H0091 As tb1_H0091"
        SQL += ",tb1.H0092 As tb1_H0092"
        SQL += ",tb1.H0093 As tb1_H0093"
        SQL += ",tb1.H0094 As tb1_H0094"
        SQL += ",tb1.H0095 As tb1_H0095"
        SQL += ",tb1.H0097 As tb1_H0097"
        SQL += ",tb1.H0098 As tb1_H0098"
        SQL += ",tb1.H0101 As tb1_H0101"
        SQL += ",tb1.H0102 As tb1_H0102"
        SQL += ",tb1.H0103 As tb1_H0103"
        SQL += ",tb1.H0104 As tb1_H0104"
        SQL += ",tb1.H0105 As tb1_H0105"
        SQL += ",tb1.H0107 As tb1_H0107"
        SQL += ",tb1.H0108 As tb1_H0108"
        SQL += ",tb1.H0111 As tb1_H0111"
        SQL += ",tb1.H0112 As tb1_H0112"
        SQL += ",tb1.H0113 As tb1_H0113"
        SQL += ",tb1.H0114 As tb1_H0114"
        SQL += ",tb1.H0115 As tb1_H0115"
        SQL += ",tb1.H0117 As tb1_H0117"
        SQL += ",tb1.H0118 As tb1_H0118"
        SQL += ",tb1.H0121 As tb1_H0121"
        SQL += ",tb1.H0122 As tb1_H0122"
        SQL += ",tb1.H0123 As tb1_H0123"
        SQL += ",tb1.H0131 As tb1_H0131"
        SQL += ",tb1.H0132 As tb1_H0132"
        SQL += ",tb1.H0133 As tb1_H0133"
        SQL += ",tb1.H0134 As tb1_H0134"
        SQL += ",tb1.H0135 As tb1_H0135"
        SQL += ",tb1.H0136 As tb1_H0136"
        SQL += ",tb1.H0137 As tb1_H0137"
        SQL += ",tb1.H0138 As tb1_H0138"
        SQL += ",tb1.H0141 As tb1_H0141"
        SQL += ",tb1.H0142 As tb1_H0142"
        SQL += ",tb1.H0143 As tb1_H0143"
        SQL += ",tb1.H0144 As tb1_H0144"
        SQL += ",tb1.H0145 As tb1_H0145"
        SQL += ",tb1.H0146 As tb1_H0146"
        SQL += ",tb1.H0147 As tb1_H0147"
        SQL += ",tb1.H0148 As tb1_H0148"
        SQL += ",tb1.H0151 As tb1_H0151"
        SQL += ",tb1.H0152 As tb1_H0152"
        SQL += ",tb1.H0161 As tb1_H0161"
        SQL += ",tb1.H0162 As tb1_H0162"
        SQL += ",tb1.H0163 As tb1_H0163"
        SQL += ",tb1.H0164 As tb1_H0164"
        SQL += ",tb1.H0165 As tb1_H0165"
        SQL += ",tb1.H0166 As tb1_H0166"
        SQL += ",tb1.H0167 As tb1_H0167"
        SQL += ",tb1.H0168 As tb1_H0168"
        SQL += ",tb1.H0171 As tb1_H0171"
        SQL += ",tb1.H0172 As tb1_H0172"
        SQL += ",tb1.H0173 As tb1_H0173"
        SQL += ",tb1.H0174 As tb1_H0174"
        SQL += ",tb1.H0175 As tb1_H0175"
        SQL += ",tb1.H0176 As tb1_H0176"
        SQL += ",tb1.H0177 As tb1_H0177"
        SQL += ",tb1.H0178 As tb1_H0178"
        SQL += ",tb1.H0181 As tb1_H0181"
        SQL += ",tb1.H0182 As tb1_H0182"
        SQL += ",tb1.H0191 As tb1_H0191"
        SQL += ",tb1.H0192 As tb1_H0192"
        SQL += ",tb1.H0193 As tb1_H0193"
        ' TCD and HCD are selected but never printed directly; they are used to format the insurer
        ' code and to key the name lookup in 保険者マスタ.
        SQL += " from HENY0913 As tb1 "
        ' NENDO is compared as a quoted literal with single quotes doubled, while TCD and HCD go
        ' through Val, so non-numeric text becomes 0 (Val("13") gives 13, Val("x") gives 0). With
        ' g選択=0 only the HCD equal to pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ matches. With 1, the correlated subquery keeps
        ' rows whose master SEL is 1. Any other g選択 value matches nothing, so the file ends up
        ' deleted. HCD is always limited to 1 through 887.
        SQL += " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " _
                     & " and " _
                     & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " _
                     & " and " _
                     & " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) " _
                     & "or " _
                     & " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1))" _
                     & " and tb1.HCD between 001 and 887 "
        ' Rows come out by year and then by ascending insurer code; because NENDO is fixed by the
        ' filter, this is effectively insurer-code order.
        SQL += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' The function keeps False until the last line. Every exception inside the Try is
        ' rethrown, so a caller that gets a normal return always receives True.
        HY0803CV = False

        ' Both the header titles and the insurer names are Japanese text, so the file is written
        ' in code page 932 rather than the StreamWriter default.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932) 'Shift JIS
        ' Append is False, so an existing file at pPATH is overwritten. The writer is created
        ' before the Try, so a failure to open the path reaches the caller without the HY0803CV
        ' prefix and without the Finally cleanup.
        Dim sw As New StreamWriter(pPATH, False, enc)
        ' Set immediately after a successful open so that an exception anywhere in the Try still
        ' closes the writer in Finally.
        file_open = True

        ' The header is written before the query runs, so a file exists even when no rows are
        ' found; the Finally block removes it in that case.
        Try
            出力文字列 = ""
            出力文字列 += """" & "年度" & """"
            出力文字列 += "," & """" & "保険者番号" & """"
            出力文字列 += "," & """" & "保険者名" & """"
            出力文字列 += "," & """" & "H0001" & """"
            出力文字列 += "," & """" & "H0011" & """"
            出力文字列 += "," & """" & "H0012" & """"
            出力文字列 += "," & """" & "H0013" & """"
            出力文字列 += "," & """" & "H0014" & """"
            出力文字列 += "," & """" & "H0015" & """"
            出力文字列 += "," & """" & "H0016" & """"
            出力文字列 += "," & """" & "H0017" & """"
            出力文字列 += "," & """" & "H0018" & """"
            出力文字列 += "," & """" & "H0021" & """"
            出力文字列 += "," & """" & "H0022" & """"
            出力文字列 += "," & """" & "H0023" & """"
            出力文字列 += "," & """" & "H0024" & """"
            出力文字列 += "," & """" & "H0025" & """"
            出力文字列 += "," & """" & "H0026" & """"
            出力文字列 += "," & """" & "H0027" & """"
            出力文字列 += "," & """" & "H0028" & """"
            出力文字列 += "," & """" & "H0031" & """"
            出力文字列 += "," & """" & "H0032" & """"
            出力文字列 += "," & """" & "H0033" & """"
            出力文字列 += "," & """" & "H0034" & """"
            出力文字列 += "," & """" & "H0035" & """"
            出力文字列 += "," & """" & "H0036" & """"
            出力文字列 += "," & """" & "H0037" & """"
            出力文字列 += "," & """" & "H0038" & """"
            出力文字列 += "," & """" & "H0041" & """"
            出力文字列 += "," & """" & "H0042" & """"
            出力文字列 += "," & """" & "H0043" & """"
            出力文字列 += "," & """" & "H0044" & """"
            出力文字列 += "," & """" & "H0045" & """"
            出力文字列 += "," & """" & "H0046" & """"
            出力文字列 += "," & """" & "H0047" & """"
            出力文字列 += "," & """" & "H0048" & """"
            出力文字列 += "," & """" & "H0051" & """"
            出力文字列 += "," & """" & "H0052" & """"
            出力文字列 += "," & """" & "H0053" & """"
            出力文字列 += "," & """" & "H0054" & """"
            出力文字列 += "," & """" & "H0055" & """"
            出力文字列 += "," & """" & "H0056" & """"
            出力文字列 += "," & """" & "H0057" & """"
            出力文字列 += "," & """" & "H0058" & """"
            出力文字列 += "," & """" & "H0061" & """"
            出力文字列 += "," & """" & "H0062" & """"
            出力文字列 += "," & """" & "H0063" & """"
            出力文字列 += "," & """" & "H0071" & """"
            出力文字列 += "," & """" & "H0072" & """"
            出力文字列 += "," & """" & "H0073" & """"
            出力文字列 += "," & """" & "H0074" & """"
            出力文字列 += "," & """" & "H0075" & """"
            出力文字列 += "," & """" & "H0077" & """"
            出力文字列 += "," & """" & "H0078" & """"
            出力文字列 += "," & """" & "H0081" & """"
            出力文字列 += "," & """" & "H0082" & """"
            出力文字列 += "," & """" & "H0083" & """"
            出力文字列 += "," & """" & "H0084" & """"
            出力文字列 += "," & """" & "H0085" & """"
            出力文字列 += "," & """" & "H0087" & """"
            出力文字列 += "," & """" & "H0088" & """"
            出力文字列 += "," & """" & "H0091" & """"
            出力文字列 += "," & """" & "H0092" & """"
            出力文字列 += "," & """" & "H0093" & """"
            出力文字列 += "," & """" & "H0094" & """"
            出力文字列 += "," & """" & "H0095" & """"
            出力文字列 += "," & """" & "H0097" & """"
            出力文字列 += "," & """" & "H0098" & """"
            出力文字列 += "," & """" & "H0101" & """"
            出力文字列 += "," & """" & "H0102" & """"
            出力文字列 += "," & """" & "H0103" & """"
            出力文字列 += "," & """" & "H0104" & """"
            出力文字列 += "," & """" & "H0105" & """"
            出力文字列 += "," & """" & "H0107" & """"
            出力文字列 += "," & """" & "H0108" & """"
            出力文字列 += "," & """" & "H0111" & """"
            出力文字列 += "," & """" & "H0112" & """"
            出力文字列 += "," & """" & "H0113" & """"
            出力文字列 += "," & """" & "H0114" & """"
            出力文字列 += "," & """" & "H0115" & """"
            出力文字列 += "," & """" & "H0117" & """"
            出力文字列 += "," & """" & "H0118" & """"
            出力文字列 += "," & """" & "H0121" & """"
            出力文字列 += "," & """" & "H0122" & """"
            出力文字列 += "," & """" & "H0123" & """"
            出力文字列 += "," & """" & "H0131" & """"
            出力文字列 += "," & """" & "H0132" & """"
            出力文字列 += "," & """" & "H0133" & """"
            出力文字列 += "," & """" & "H0134" & """"
            出力文字列 += "," & """" & "H0135" & """"
            出力文字列 += "," & """" & "H0136" & """"
            出力文字列 += "," & """" & "H0137" & """"
            出力文字列 += "," & """" & "H0138" & """"
            出力文字列 += "," & """" & "H0141" & """"
            出力文字列 += "," & """" & "H0142" & """"
            出力文字列 += "," & """" & "H0143" & """"
            出力文字列 += "," & """" & "H0144" & """"
            出力文字列 += "," & """" & "H0145" & """"
            出力文字列 += "," & """" & "H0146" & """"
            出力文字列 += "," & """" & "H0147" & """"
            出力文字列 += "," & """" & "H0148" & """"
            出力文字列 += "," & """" & "H0151" & """"
            出力文字列 += "," & """" & "H0152" & """"
            出力文字列 += "," & """" & "H0161" & """"
            出力文字列 += "," & """" & "H0162" & """"
            出力文字列 += "," & """" & "H0163" & """"
            出力文字列 += "," & """" & "H0164" & """"
            出力文字列 += "," & """" & "H0165" & """"
            出力文字列 += "," & """" & "H0166" & """"
            出力文字列 += "," & """" & "H0167" & """"
            出力文字列 += "," & """" & "H0168" & """"
            出力文字列 += "," & """" & "H0171" & """"
            出力文字列 += "," & """" & "H0172" & """"
            出力文字列 += "," & """" & "H0173" & """"
            出力文字列 += "," & """" & "H0174" & """"
            出力文字列 += "," & """" & "H0175" & """"
            出力文字列 += "," & """" & "H0176" & """"
            出力文字列 += "," & """" & "H0177" & """"
            出力文字列 += "," & """" & "H0178" & """"
            出力文字列 += "," & """" & "H0181" & """"
            出力文字列 += "," & """" & "H0182" & """"
            出力文字列 += "," & """" & "H0191" & """"
            出力文字列 += "," & """" & "H0192" & """"
            出力文字列 += "," & """" & "H0193" & """"

            'タイトル行出力
            sw.WriteLine(出力文字列)

            ' The query runs only after the header has been written. The reader it returns is the
            ' one disposed in Finally.
            odb = DBJ.ExecuteSql2(SQL, -1)

            ' With no matching rows the loop is skipped and REC_CNT stays 0, which triggers the
            ' deletion of the header-only file.
            If odb.HasRows Then
                ' Each row produces exactly one CSV line, built from scratch in 出力文字列.
                Do While odb.Read

                    出力文字列 = ""
                    ' A NENDO read as "2019/01/01" is moved forward five months to 2019/06/01
                    ' before it is converted with the "ggJJ年度" pattern; every other value is
                    ' converted as read. The year is the only field that is both computed and
                    ' quoted.
                    If odb("tb1_NENDO") = "2019/01/01" Then
                        出力文字列 += """" & GetWareki2(DateAdd("M", 5, odb("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        出力文字列 += """" & GetWareki2(odb("tb1_NENDO"), "ggJJ年度") & """"
                    End If

                    出力文字列 += "," & Val(odb("tb1_HCD")).ToString("000")            '保険者番号
                    出力文字列 += "," & If(Not IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & odb("tb1_TCD") & " AND " & "HCD" & "=" & odb("tb1_HCD"))), If(Refer("保険者マスタ", "HNM", "TCD=" & odb("tb1_TCD") & " AND " & "HCD" & "=" & odb("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & odb("tb1_TCD") & " AND " & "HCD" & "=" & odb("tb1_HCD")) & """", ""), "")                                                '保険者名
                    出力文字列 += "," & Decimal.Parse(odb("tb1_H0001")).ToString("0.0000")                      '被保険者数（①R3.1.31）（合計格納）
                    出力文字列 += "," & odb("tb1_H0011")                                                        '男（40～64歳）
                    出力文字列 += "," & odb("tb1_H0012")                                                        '男（65～74歳）
                    出力文字列 += "," & odb("tb1_H0013")                                                        '男（75～84歳）
                    出力文字列 += "," & odb("tb1_H0014")                                                        '男（85～89歳）
                    出力文字列 += "," & odb("tb1_H0015")                                                        '男（90～94歳）
                    出力文字列 += "," & odb("tb1_H0016")                                                        '男（95～99歳）
                    出力文字列 += "," & odb("tb1_H0017")                                                        '男（100歳以上）
                    出力文字列 += "," & odb("tb1_H0018")                                                        '男（不詳）
                    出力文字列 += "," & odb("tb1_H0021")                                                        '女（40～64歳）
                    出力文字列 += "," & odb("tb1_H0022")                                                        '女（65～74歳）
                    出力文字列 += "," & odb("tb1_H0023")                                                        '女（75～84歳）
                    出力文字列 += "," & odb("tb1_H0024")                                                        '女（85～89歳）
                    出力文字列 += "," & odb("tb1_H0025")                                                        '女（90～94歳）
                    出力文字列 += "," & odb("tb1_H0026")                                                        '女（95～99歳）
                    出力文字列 += "," & odb("tb1_H0027")                                                        '女（100歳以上）
                    出力文字列 += "," & odb("tb1_H0028")                                                        '女（不詳）
                    出力文字列 += "," & odb("tb1_H0031")
                    出力文字列 += "," & odb("tb1_H0032")
                    出力文字列 += "," & odb("tb1_H0033")
                    出力文字列 += "," & odb("tb1_H0034")
                    出力文字列 += "," & odb("tb1_H0035")
                    出力文字列 += "," & odb("tb1_H0036")
                    出力文字列 += "," & odb("tb1_H0037")
                    出力文字列 += "," & odb("tb1_H0038")
                    出力文字列 += "," & odb("tb1_H0041")
                    出力文字列 += "," & odb("tb1_H0042")
                    出力文字列 += "," & odb("tb1_H0043")
                    出力文字列 += "," & odb("tb1_H0044")
                    出力文字列 += "," & odb("tb1_H0045")
                    出力文字列 += "," & odb("tb1_H0046")
                    出力文字列 += "," & odb("tb1_H0047")
                    出力文字列 += "," & odb("tb1_H0048")
                    出力文字列 += "," & odb("tb1_H0051")
                    出力文字列 += "," & odb("tb1_H0052")
                    出力文字列 += "," & odb("tb1_H0053")
                    出力文字列 += "," & odb("tb1_H0054")
                    出力文字列 += "," & odb("tb1_H0055")
                    出力文字列 += "," & odb("tb1_H0056")
                    出力文字列 += "," & odb("tb1_H0057")
                    出力文字列 += "," & odb("tb1_H0058")
                    出力文字列 += "," & odb("tb1_H0061")
                    出力文字列 += "," & odb("tb1_H0062")
                    出力文字列 += "," & odb("tb1_H0063")
                    出力文字列 += "," & odb("tb1_H0071")
                    出力文字列 += "," & odb("tb1_H0072")
                    出力文字列 += "," & odb("tb1_H0073")
                    出力文字列 += "," & odb("tb1_H0074")
                    出力文字列 += "," & odb("tb1_H0075")
                    出力文字列 += "," & odb("tb1_H0077")
                    出力文字列 += "," & odb("tb1_H0078")
                    出力文字列 += "," & odb("tb1_H0081")
                    出力文字列 += "," & odb("tb1_H0082")
                    出力文字列 += "," & odb("tb1_H0083")
                    出力文字列 += "," & odb("tb1_H0084")
                    出力文字列 += "," & odb("tb1_H0085")
                    出力文字列 += "," & odb("tb1_H0087")
                    出力文字列 += "," & odb("tb1_H0088")
                    出力文字列 += "," & odb("tb1_H0091")
                    出力文字列 += "," & odb("tb1_H0092")
                    出力文字列 += "," & odb("tb1_H0093")
                    出力文字列 += "," & odb("tb1_H0094")
                    出力文字列 += "," & odb("tb1_H0095")
                    出力文字列 += "," & odb("tb1_H0097")
                    出力文字列 += "," & odb("tb1_H0098")
                    出力文字列 += "," & odb("tb1_H0101")
                    出力文字列 += "," & odb("tb1_H0102")
                    出力文字列 += "," & odb("tb1_H0103")
                    出力文字列 += "," & odb("tb1_H0104")
                    出力文字列 += "," & odb("tb1_H0105")
                    出力文字列 += "," & odb("tb1_H0107")
                    出力文字列 += "," & odb("tb1_H0108")
                    出力文字列 += "," & odb("tb1_H0111")
                    出力文字列 += "," & odb("tb1_H0112")
                    出力文字列 += "," & odb("tb1_H0113")
                    出力文字列 += "," & odb("tb1_H0114")
                    出力文字列 += "," & odb("tb1_H0115")
                    出力文字列 += "," & odb("tb1_H0117")
                    出力文字列 += "," & odb("tb1_H0118")
                    出力文字列 += "," & odb("tb1_H0121")
                    出力文字列 += "," & odb("tb1_H0122")
                    出力文字列 += "," & odb("tb1_H0123")
                    出力文字列 += "," & odb("tb1_H0131")
                    出力文字列 += "," & odb("tb1_H0132")
                    出力文字列 += "," & odb("tb1_H0133")
                    出力文字列 += "," & odb("tb1_H0134")
                    出力文字列 += "," & odb("tb1_H0135")
                    出力文字列 += "," & odb("tb1_H0136")
                    出力文字列 += "," & odb("tb1_H0137")
                    出力文字列 += "," & odb("tb1_H0138")
                    出力文字列 += "," & odb("tb1_H0141")
                    出力文字列 += "," & odb("tb1_H0142")
                    出力文字列 += "," & odb("tb1_H0143")
                    出力文字列 += "," & odb("tb1_H0144")
                    出力文字列 += "," & odb("tb1_H0145")
                    出力文字列 += "," & odb("tb1_H0146")
                    出力文字列 += "," & odb("tb1_H0147")
                    出力文字列 += "," & odb("tb1_H0148")
                    出力文字列 += "," & odb("tb1_H0151")
                    出力文字列 += "," & odb("tb1_H0152")
                    出力文字列 += "," & odb("tb1_H0161")
                    出力文字列 += "," & odb("tb1_H0162")
                    出力文字列 += "," & odb("tb1_H0163")
                    出力文字列 += "," & odb("tb1_H0164")
                    出力文字列 += "," & odb("tb1_H0165")
                    出力文字列 += "," & odb("tb1_H0166")
                    出力文字列 += "," & odb("tb1_H0167")
                    出力文字列 += "," & odb("tb1_H0168")
                    出力文字列 += "," & odb("tb1_H0171")
                    出力文字列 += "," & odb("tb1_H0172")
                    出力文字列 += "," & odb("tb1_H0173")
                    出力文字列 += "," & odb("tb1_H0174")
                    出力文字列 += "," & odb("tb1_H0175")
                    出力文字列 += "," & odb("tb1_H0176")
                    出力文字列 += "," & odb("tb1_H0177")
                    出力文字列 += "," & odb("tb1_H0178")
                    出力文字列 += "," & odb("tb1_H0181")
                    出力文字列 += "," & odb("tb1_H0182")
                    出力文字列 += "," & odb("tb1_H0191")
                    出力文字列 += "," & odb("tb1_H0192")
                    出力文字列 += "," & Decimal.Parse(odb("tb1_H0193")).ToString("0.0000")

                    ' The whole assembled line goes through CNM_CUT before it is written. Fields
                    ' are joined with plain commas, and only the year and the insurer name are
                    ' wrapped in quotes; the insurer code and the H values are not.
                    sw.WriteLine(CNM_CUT(出力文字列))

                    ' Counted only after a successful WriteLine, so a row whose formatting throws
                    ' is not counted.
                    REC_CNT += 1

                Loop
            End If

            ' Closing here flushes the buffered text into the file on the normal path.
            sw.Close()
            ' Cleared so the Finally block does not close the writer a second time.
            file_open = False


        Catch ex As Exception
            ' Wraps the original exception as the inner exception and prefixes the method name to
            ' its message; after that, Finally still runs its cleanup before the exception leaves
            ' the method.
            Throw New Exception("HY0803CV " + ex.Message, ex)
        Finally
            ' Reached only when an exception happened after the file was opened and before the
            ' normal close.
            If file_open = True Then
                ' Closing flushes whatever lines were already buffered into the file.
                sw.Close()
            End If
            ' The check uses REC_CNT, not whether an exception occurred. A run that wrote nothing
            ' leaves no file, while a run that failed after writing some rows keeps the partial
            ' file.
            If REC_CNT = 0 And System.IO.File.Exists(pPATH) Then
                ' This removes the header-only file, so a caller can use the presence of the file
                ' to mean that there was data.
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT is shared outside this method and accumulates across calls. For example,
                ' exports of 12 rows and then 5 rows leave it 17 higher than before.
                HENCNT += REC_CNT
            End If
            ' Runs even when the query itself threw, because odb is still Nothing in that case and
            ' is skipped.
            If odb IsNot Nothing Then odb.Dispose()
        End Try

        ' Reached only when the Try finished without an exception, including a run that found no
        ' rows and deleted the file.
        HY0803CV = True

    End Function
End Class
