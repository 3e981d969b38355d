' Exports one CSV file of per-insurer rows from HENY08011A for a given fiscal year and prefecture
' code, covering either one insurer or every insurer flagged as selected in 保険者マスタ. HY0701ZCV
' builds the query, writes a fixed header row, then turns each reader row into one CSV line. Each
' line holds a Japanese-era year label, the insurer number and name, nine groups of six values and
' three trailing values. If no data row is written the output file is deleted; otherwise the row
' count is added to the shared HENCNT counter.
Imports SELNETIX.FP_Common.FP_Common
Imports SELNETIX.FP_Common.FP_Common2
Imports SELNETIX.FP_CommonA
Imports System.IO
Partial Public Class FPDCLASShcsvH30

#Region "HY0701 次期厚生年金基金移行・休廃止(脱退事由109)ＣＳＶファイル生成"

    '厚年基金または事業所が５月決算の場合に期間を２重に生成している　2019/03/04
    Public Function HY0701ZCV(g選択 As Integer, _
                                ByVal pPATH As String, _
                                ByVal pﾈﾝﾄﾞ As String, _
                                 ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, _
                                 ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Dim OdbcReader As System.Data.Odbc.OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim strw_CSV As String = ""
        Dim fileOpen As Boolean = False
        ' Counts data rows written, excluding the header; the Finally block uses it to decide
        ' between deleting the file and adding to HENCNT.
        Dim hcnt As Integer = 0
        '*******************************************
        strSQL = "SELECT "
        ' For each group suffix 01 to 09, six columns are selected with the middle digits 0, 1, 2,
        ' 3, 6 and 7 (for example H204001, H204101, H204201, H204301, H204601, H204701). The CSV
        ' writes them in that order, one group after another, then H2171, H2173 and H2177.
        strSQL &= " tb1.TCD As tb1_TCD"
        strSQL &= ",tb1.NENDO As tb1_NENDO"
        strSQL &= ",tb1.HCD As tb1_HCD"
        strSQL &= ",tb1.H204001 As tb1_H204001"
        strSQL &= ",tb1.H204101 As tb1_H204101"
        strSQL &= ",tb1.H204201 As tb1_H204201"
        strSQL &= ",tb1.H204301 As tb1_H204301"
        strSQL &= ",tb1.H204601 As tb1_H204601"
        strSQL &= ",tb1.H204701 As tb1_H204701"
        strSQL &= ",tb1.H204002 As tb1_H204002"
        strSQL &= ",tb1.H204102 As tb1_H204102"
        strSQL &= ",tb1.H204202 As tb1_H204202"
        strSQL &= ",tb1.H204302 As tb1_H204302"
        strSQL &= ",tb1.H204602 As tb1_H204602"
        strSQL &= ",tb1.H204702 As tb1_H204702"
        strSQL &= ",tb1.H204003 As tb1_H204003"
        strSQL &= ",tb1.H204103 As tb1_H204103"
        strSQL &= ",tb1.H204203 As tb1_H204203"
        strSQL &= ",tb1.H204303 As tb1_H204303"
        strSQL &= ",tb1.H204603 As tb1_H204603"
        strSQL &= ",tb1.H204703 As tb1_H204703"
        strSQL &= ",tb1.H204004 As tb1_H204004"
        strSQL &= ",tb1.H204104 As tb1_H204104"
        strSQL &= ",tb1.H204204 As tb1_H204204"
        strSQL &= ",tb1.H204304 As tb1_H204304"
        strSQL &= ",tb1.H204604 As tb1_H204604"
        strSQL &= ",tb1.H204704 As tb1_H204704"
        strSQL &= ",tb1.H204005 As tb1_H204005"
        strSQL &= ",tb1.H204105 As tb1_H204105"
        strSQL &= ",tb1.H204205 As tb1_H204205"
        strSQL &= ",tb1.H204305 As tb1_H204305"
        strSQL &= ",tb1.H204605 As tb1_H204605"
        strSQL &= ",tb1.H204705 As tb1_H204705"
        strSQL &= ",tb1.H204006 As tb1_H204006"
        strSQL &= ",tb1.H204106 As tb1_H204106"
        strSQL &= ",tb1.H204206 As tb1_H204206"
        strSQL &= ",tb1.H204306 As tb1_H204306"
        strSQL &= ",tb1.H204606 As tb1_H204606"
        strSQL &= ",tb1.H204706 As tb1_H204706"
        strSQL &= ",tb1.H204007 As tb1_H204007"
        strSQL &= ",tb1.H204107 As tb1_H204107"
        strSQL &= ",tb1.H204207 As tb1_H204207"
        strSQL &= ",tb1.H204307 As tb1_H204307"
        strSQL &= ",tb1.H204607 As tb1_H204607"
        strSQL &= ",tb1.H204707 As tb1_H204707"
        strSQL &= ",tb1.H204008 As tb1_H204008"
        strSQL &= ",tb1.H204108 As tb1_H204108"
        strSQL &= ",tb1.H204208 As tb1_H204208"
        strSQL &= ",tb1.H204308 As tb1_H204308"
        strSQL &= ",tb1.H204608 As tb1_H204608"
        strSQL &= ",tb1.H204708 As tb1_H204708"
        strSQL &= ",tb1.H204009 As tb1_H204009"
        strSQL &= ",tb1.H204109 As tb1_H204109"
        strSQL &= ",tb1.H204209 As tb1_H204209"
        strSQL &= ",tb1.H204309 As tb1_H204309"
        strSQL &= ",tb1.H204609 As tb1_H204609"
        strSQL &= ",tb1.H204709 As tb1_H204709"
        strSQL &= ",tb1.H2171 As tb1_H2171"
        strSQL &= ",tb1.H2173 As tb1_H2173"
        strSQL &= ",tb1.H2177 As tb1_H2177"
        strSQL &= " from HENY08011A As tb1 "
        ' NENDO is quoted with any single quote doubled, while TCD and HCD go through Val, so
        ' non-numeric text becomes 0. g選択 is inlined as a literal. With 0, only the one HCD passed
        ' in matches; with 1, every HCD whose 保険者マスタ row has SEL=1 matches. Any other value
        ' matches nothing, which yields a deleted file. For example, g選択=0 with pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ "305"
        ' gives only HCD 305. Either way HCD must also lie between 300 and 887.
        strSQL &= " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "'" & _
       " " & " and " & " " & "tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ).ToString() & _
                    " " & " and " & " " & "((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ).ToString() & " " & " and " & g選択 & "=0) or " & _
                                " " & " (" & _
                                           "(select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1" & _
                                    " " & " and " & g選択 & "=1))" & _
                    " and " & "tb1.HCD between 300 and 887 "
        ' Output rows come out grouped by year first, then by ascending insurer number.
        strSQL &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "
        '*******************************************
        HY0701ZCV = False
        ' Code page 932 is Shift_JIS, so the Japanese header labels and names are written in that
        ' encoding.
        Dim _encode As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' Append is False, so an existing file at pPATH is overwritten. The writer is created
        ' before the Try, so a failure to open it is not wrapped by the Catch below.
        Dim objFile As StreamWriter = New StreamWriter(pPATH, False, _encode)
        ' fileOpen marks the writer as still open, so Finally closes it only when the normal close was
        ' not reached.
        fileOpen = True
        ' Errors inside are rethrown rather than turned into a False result, so the function
        ' either returns True or throws.
        Try
            '****************************************************************************************
            strw_CSV = ""
            ' The header has 60 labels, matching the 60 fields written per data row: year, insurer
            ' number, name, 54 group values and 3 trailing values.
            strw_CSV &= """年度"""
            strw_CSV &= ",""保険者番号"""
            strw_CSV &= ",""保険者名"""
            ' Group suffix nn is labelled H20(3+nn)x. For example, suffix 01 gives H2040 to H2047,
            ' and tb1_H204102 is labelled H2051.
            strw_CSV &= ",""H2040"""
            strw_CSV &= ",""H2041"""
            strw_CSV &= ",""H2042"""
            strw_CSV &= ",""H2043"""
            strw_CSV &= ",""H2046"""
            strw_CSV &= ",""H2047"""
            strw_CSV &= ",""H2050"""
            strw_CSV &= ",""H2051"""
            strw_CSV &= ",""H2052"""
            strw_CSV &= ",""H2053"""
            strw_CSV &= ",""H2056"""
            strw_CSV &= ",""H2057"""

            ' Labels for group suffix 03 (tb1_H2040xx03 … tb1_H2047xx03 map to H2060 … H2067).
            strw_CSV &= ",""H2060"""
            strw_CSV &= ",""H2061"""
            strw_CSV &= ",""H2062"""
            strw_CSV &= ",""H2063"""
            strw_CSV &= ",""H2066"""
            strw_CSV &= ",""H2067"""

            strw_CSV &= ",""H2070"""
            strw_CSV &= ",""H2071"""
            strw_CSV &= ",""H2072"""
            strw_CSV &= ",""H2073"""
            strw_CSV &= ",""H2076"""
            strw_CSV &= ",""H2077"""


            strw_CSV &= ",""H2080"""
            strw_CSV &= ",""H2081"""
            strw_CSV &= ",""H2082"""
            strw_CSV &= ",""H2083"""
            strw_CSV &= ",""H2086"""
            strw_CSV &= ",""H2087"""


            ' Labels for suffix 06; the pattern continues through suffix 09, which is labelled
            ' H2120 to H2127.
            strw_CSV &= ",""H2090"""
            strw_CSV &= ",""H2091"""
            strw_CSV &= ",""H2092"""
            strw_CSV &= ",""H2093"""
            strw_CSV &= ",""H2096"""
            strw_CSV &= ",""H2097"""


            strw_CSV &= ",""H2100"""
            strw_CSV &= ",""H2101"""
            strw_CSV &= ",""H2102"""
            strw_CSV &= ",""H2103"""
            strw_CSV &= ",""H2106"""
            strw_CSV &= ",""H2107"""


            strw_CSV &= ",""H2110"""
            strw_CSV &= ",""H2111"""
            strw_CSV &= ",""H2112"""
            strw_CSV &= ",""H2113"""
            strw_CSV &= ",""H2116"""
            strw_CSV &= ",""H2117"""


            strw_CSV &= ",""H2120"""
            strw_CSV &= ",""H2121"""
            strw_CSV &= ",""H2122"""
            strw_CSV &= ",""H2123"""
            strw_CSV &= ",""H2126"""
            strw_CSV &= ",""H2127"""
            ' The three trailing labels keep their column names unchanged.
            strw_CSV &= ",""H2171"""
            strw_CSV &= ",""H2173"""
            strw_CSV &= ",""H2177"""
            objFile.WriteLine(strw_CSV)
            '****************************************************************************************

            '****************************************************************************************
            OdbcReader = DBJ.ExecuteSql2(strSQL, -1)
            ' When the query returns nothing, the loop is skipped, hcnt stays 0 and the Finally
            ' block deletes the header-only file.
            If OdbcReader.HasRows Then
                Do Until OdbcReader.Read = False
                    '*******************************************
                    strw_CSV = ""

                    ' Only the exact NENDO value "2019/01/01" is moved five months forward to
                    ' 2019/06/01 before the era year label is produced. Every other value is
                    ' formatted as read.
                    If OdbcReader("tb1_NENDO") = "2019/01/01" Then
                        strw_CSV &= """" & GetWareki2(DateAdd("M", 5, OdbcReader("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        strw_CSV &= """" & GetWareki2(OdbcReader("tb1_NENDO"), "ggJJ年度") & """"
                    End If

                    ' The insurer number is zero-padded to three digits; given the 300 to 887
                    ' filter, values such as 305 already have three digits.
                    strw_CSV &= "," & Val(OdbcReader("tb1_HCD")).ToString("000")
                    ' Refer looks up HNM from 保険者マスタ for this row's TCD and HCD, up to three
                    ' times. A DBNull or empty name leaves the field empty; otherwise the name is
                    ' written inside double quotes.
                    strw_CSV &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", _
                                            "TCD=" & OdbcReader("tb1_TCD") & _
                                            " AND " & "HCD" & "=" & OdbcReader("tb1_HCD"))) = False, _
                                            If(Refer("保険者マスタ", "HNM", _
                                            "TCD=" & OdbcReader("tb1_TCD") & _
                                            " AND " & "HCD" & "=" & OdbcReader("tb1_HCD")) & "" <> "", """" & _
                                            Refer("保険者マスタ", "HNM", _
                                            "TCD=" & OdbcReader("tb1_TCD") & _
                                            " AND " & "HCD" & "=" & OdbcReader("tb1_HCD")) & """", ""), "")

                    ' The first value of each group is text: it is quoted when present and
                    ' non-empty, and left as an empty field for DBNull or an empty string.
                    strw_CSV &= "," & If(IsDBNull(OdbcReader("tb1_H204001")) = False, If(OdbcReader("tb1_H204001") <> "", """" & OdbcReader("tb1_H204001") & """", ""), "")
                    ' The second, fourth and sixth values of each group are appended as read,
                    ' unquoted, so DBNull becomes an empty field.
                    strw_CSV &= "," & OdbcReader("tb1_H204101")
                    ' The third and fifth values are parsed as Decimal and written with four
                    ' decimals, for example 1.5 becomes 1.5000. A value that cannot be parsed
                    ' throws and ends the export through the Catch.
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204201")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204301")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204601")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204701")

                    ' Same six-field pattern for suffix 02, labelled H2050 to H2057.
                    strw_CSV &= "," & If(IsDBNull(OdbcReader("tb1_H204002")) = False, If(OdbcReader("tb1_H204002") <> "", """" & OdbcReader("tb1_H204002") & """", ""), "")
                    strw_CSV &= "," & OdbcReader("tb1_H204102")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204202")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204302")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204602")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204702")
                    '*******************************************
                    strw_CSV &= "," & If(IsDBNull(OdbcReader("tb1_H204003")) = False, If(OdbcReader("tb1_H204003") <> "", """" & OdbcReader("tb1_H204003") & """", ""), "")
                    strw_CSV &= "," & OdbcReader("tb1_H204103")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204203")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204303")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204603")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204703")
                    '*******************************************
                    strw_CSV &= "," & If(IsDBNull(OdbcReader("tb1_H204004")) = False, If(OdbcReader("tb1_H204004") <> "", """" & OdbcReader("tb1_H204004") & """", ""), "")
                    strw_CSV &= "," & OdbcReader("tb1_H204104")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204204")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204304")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204604")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204704")
                    '*******************************************
                    strw_CSV &= "," & If(IsDBNull(OdbcReader("tb1_H204005")) = False, If(OdbcReader("tb1_H204005") <> "", """" & OdbcReader("tb1_H204005") & """", ""), "")
                    strw_CSV &= "," & OdbcReader("tb1_H204105")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204205")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204305")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204605")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204705")
                    '*******************************************
                    strw_CSV &= "," & If(IsDBNull(OdbcReader("tb1_H204006")) = False, If(OdbcReader("tb1_H204006") <> "", """" & OdbcReader("tb1_H204006") & """", ""), "")
                    strw_CSV &= "," & OdbcReader("tb1_H204106")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204206")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204306")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204606")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204706")
                    '*******************************************
                    strw_CSV &= "," & If(IsDBNull(OdbcReader("tb1_H204007")) = False, If(OdbcReader("tb1_H204007") <> "", """" & OdbcReader("tb1_H204007") & """", ""), "")
                    strw_CSV &= "," & OdbcReader("tb1_H204107")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204207")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204307")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204607")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204707")
                    '*******************************************
                    strw_CSV &= "," & If(IsDBNull(OdbcReader("tb1_H204008")) = False, If(OdbcReader("tb1_H204008") <> "", """" & OdbcReader("tb1_H204008") & """", ""), "")
                    strw_CSV &= "," & OdbcReader("tb1_H204108")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204208")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204308")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204608")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204708")
                    '*******************************************
                    strw_CSV &= "," & If(IsDBNull(OdbcReader("tb1_H204009")) = False, If(OdbcReader("tb1_H204009") <> "", """" & OdbcReader("tb1_H204009") & """", ""), "")
                    strw_CSV &= "," & OdbcReader("tb1_H204109")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204209")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204309")
                    strw_CSV &= "," & Decimal.Parse(OdbcReader("tb1_H204609")).ToString("0.0000")
                    strw_CSV &= "," & OdbcReader("tb1_H204709")

                    ' The trailing three values are appended raw with no quoting or numeric
                    ' formatting.
                    strw_CSV &= "," & OdbcReader("tb1_H2171")
                    strw_CSV &= "," & OdbcReader("tb1_H2173")
                    strw_CSV &= "," & OdbcReader("tb1_H2177")
                    ' hcnt is increased only after the line is written, so a row that throws
                    ' during assembly is not counted.
                    objFile.WriteLine(CNM_CUT(strw_CSV))
                    hcnt += 1
                Loop
            End If
            '****************************************************************************************

            objFile.Close()
            ' Clearing the flag tells the Finally block that the writer is already closed.
            fileOpen = False
        Catch ex As Exception
            ' The message is prefixed with the method name and the original exception is kept as
            ' the inner exception.
            Throw New Exception("HY0701ZCV " & ex.Message(), ex)
        Finally
            ' The writer must be closed before the File.Delete below can remove the file.
            If fileOpen Then objFile.Close()
            ' This runs on failure as well: if rows were written before an exception, the partial
            ' file is kept and its count is still added to HENCNT. With zero rows, the file is
            ' deleted whether or not an error occurred.
            If hcnt = 0 And File.Exists(pPATH) = True Then
                File.Delete(pPATH)
            Else
                HENCNT += hcnt
            End If
            ' The reader is released last, after the file has been dealt with, whichever path led
            ' here.
            If OdbcReader IsNot Nothing Then OdbcReader.Dispose()
        End Try
        '****************************************************************************************
        HY0701ZCV = True

    End Function
#End Region

End Class
