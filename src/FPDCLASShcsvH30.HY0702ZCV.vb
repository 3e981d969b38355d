' Exports rows of HENY08021A for one NENDO value and one prefecture code to a Shift-JIS CSV file
' at pPATH, covering either a single insurer number or every insurer flagged in 保険者マスタ. HY0702ZCV
' builds a SELECT, writes a fixed header line, then reads the result row by row. For each row it
' turns the year into a Japanese-era label, formats the text and numeric columns, and passes the
' line through CNM_CUT before writing it. Written rows are counted: an export with no data rows
' leaves no file behind, and a non-empty one adds its count to the shared HENCNT total. Any
' failure is rethrown with the method name prefixed, so callers see either True or an exception.
Option Strict Off
Imports System.Web
Imports System.Data.Odbc
Imports System.IO.Compression


Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' g選択 chooses the insurer filter (0 for the one number in pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 for every flagged
    ''' insurer). pPATH is overwritten, or deleted when no data row is written.
    ''' </summary>
    Public Function HY0702ZCV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Dim dRd As OdbcDataReader = Nothing
        Dim sSql As String = ""
        Dim wSTR As String = ""
        Dim wOpen As Boolean = False
        Dim wCNT As Integer = 0

        '********************************************************************************************************************
        '　 ＳＱＬ生成(SELECT項)
        sSql = "SELECT "
        ' The key columns come first, then 54 columns in 9 groups of six (H2040nn, H2041nn,
        ' H2042nn, H2043nn, H2046nn, H2047nn for nn 01 to 09), then three H217 columns. Each
        ' column is aliased with a tb1_ prefix, which is the name the reader loop looks it up by.
        sSql &= " tb1.TCD As tb1_TCD"
        sSql &= ",tb1.NENDO As tb1_NENDO"
        sSql &= ",tb1.HCD As tb1_HCD"
        sSql &= ",tb1.H204001 As tb1_H204001"
        sSql &= ",tb1.H204101 As tb1_H204101"
        sSql &= ",tb1.H204201 As tb1_H204201"
        sSql &= ",tb1.H204301 As tb1_H204301"
        sSql &= ",tb1.H204601 As tb1_H204601"
        sSql &= ",tb1.H204701 As tb1_H204701"
        sSql &= ",tb1.H204002 As tb1_H204002"
        sSql &= ",tb1.H204102 As tb1_H204102"
        sSql &= ",tb1.H204202 As tb1_H204202"
        sSql &= ",tb1.H204302 As tb1_H204302"
        sSql &= ",tb1.H204602 As tb1_H204602"
        sSql &= ",tb1.H204702 As tb1_H204702"
        sSql &= ",tb1.H204003 As tb1_H204003"
        sSql &= ",tb1.H204103 As tb1_H204103"
        sSql &= ",tb1.H204203 As tb1_H204203"
        sSql &= ",tb1.H204303 As tb1_H204303"
        sSql &= ",tb1.H204603 As tb1_H204603"
        sSql &= ",tb1.H204703 As tb1_H204703"
        sSql &= ",tb1.H204004 As tb1_H204004"
        sSql &= ",tb1.H204104 As tb1_H204104"
        sSql &= ",tb1.H204204 As tb1_H204204"
        sSql &= ",tb1.H204304 As tb1_H204304"
        sSql &= ",tb1.H204604 As tb1_H204604"
        sSql &= ",tb1.H204704 As tb1_H204704"
        sSql &= ",tb1.H204005 As tb1_H204005"
        sSql &= ",tb1.H204105 As tb1_H204105"
        sSql &= ",tb1.H204205 As tb1_H204205"
        sSql &= ",tb1.H204305 As tb1_H204305"
        sSql &= ",tb1.H204605 As tb1_H204605"
        sSql &= ",tb1.H204705 As tb1_H204705"
        sSql &= ",tb1.H204006 As tb1_H204006"
        sSql &= ",tb1.H204106 As tb1_H204106"
        sSql &= ",tb1.H204206 As tb1_H204206"
        sSql &= ",tb1.H204306 As tb1_H204306"
        sSql &= ",tb1.H204606 As tb1_H204606"
        sSql &= ",tb1.H204706 As tb1_H204706"
        sSql &= ",tb1.H204007 As tb1_H204007"
        sSql &= ",tb1.H204107 As tb1_H204107"
        sSql &= ",tb1.H204207 As tb1_H204207"
        sSql &= ",tb1.H204307 As tb1_H204307"
        sSql &= ",tb1.H204607 As tb1_H204607"
        sSql &= ",tb1.H204707 As tb1_H204707"
        sSql &= ",tb1.H204008 As tb1_H204008"
        sSql &= ",tb1.H204108 As tb1_H204108"
        sSql &= ",tb1.H204208 As tb1_H204208"
        sSql &= ",tb1.H204308 As tb1_H204308"
        sSql &= ",tb1.H204608 As tb1_H204608"
        sSql &= ",tb1.H204708 As tb1_H204708"
        sSql &= ",tb1.H204009 As tb1_H204009"
        sSql &= ",tb1.H204109 As tb1_H204109"
        sSql &= ",tb1.H204209 As tb1_H204209"
        sSql &= ",tb1.H204309 As tb1_H204309"
        sSql &= ",tb1.H204609 As tb1_H204609"
        sSql &= ",tb1.H204709 As tb1_H204709"
        sSql &= ",tb1.H2171 As tb1_H2171"
        sSql &= ",tb1.H2173 As tb1_H2173"
        sSql &= ",tb1.H2177 As tb1_H2177"
        sSql &= " from HENY08021A As tb1 "
        ' pﾈﾝﾄﾞ is compared as text with its single quotes doubled. The prefecture and insurer
        ' numbers go through Val, so "13" becomes 13 and a non-numeric string becomes 0. With
        ' g選択=0 only the given HCD matches. With g選択=1 each HCD matches whose 保険者マスタ row for the
        ' same TCD and HCD has SEL=1. Any other g選択 value matches no row. In both modes an HCD
        ' outside 300 to 887 is excluded.
        sSql = sSql & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " & " and " & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " & " and " & " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or " & " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " & " and " & g選択 & "=1)) and tb1.HCD between 300 and 887 "

        ' Rows come out in ascending NENDO order, and in ascending insurer number within each
        ' NENDO.
        sSql &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "
        ' This False is never returned, because the Catch always rethrows; reaching the end sets
        ' True.
        HY0702ZCV = False
        ' Code page 932 is the Windows Shift-JIS encoding, used here for the Japanese header
        ' labels and insurer names.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' Append is False, so an existing file at pPATH is replaced. The constructor sits outside
        ' the Try, so a bad path throws unwrapped and skips the cleanup below.
        Dim sw As System.IO.StreamWriter = New System.IO.StreamWriter(pPATH, False, enc)
        ' Marks the writer as open. Finally closes it only if the normal path did not reach
        ' sw.Close().
        wOpen = True
        Try
            'タイトル
            Dim wTITLE As String = ""

            ' The header has 60 quoted labels in the same order as the data columns: three fixed
            ' ones, 54 group labels, then H2171, H2173 and H2177. Group nn is relabelled H2
            ' followed by the two digits of 3+nn and the sub-column digit. For example H204603 is
            ' written under H2066, and H204709 under H2127.
            wTITLE &= """年度"""
            wTITLE &= ",""保険者番号"""
            wTITLE &= ",""保険者名"""
            wTITLE &= ",""H2040"""
            wTITLE &= ",""H2041"""
            wTITLE &= ",""H2042"""
            wTITLE &= ",""H2043"""
            wTITLE &= ",""H2046"""
            wTITLE &= ",""H2047"""
            wTITLE &= ",""H2050"""
            wTITLE &= ",""H2051"""
            wTITLE &= ",""H2052"""
            wTITLE &= ",""H2053"""
            wTITLE &= ",""H2056"""
            wTITLE &= ",""H2057"""
            wTITLE &= ",""H2060"""
            wTITLE &= ",""H2061"""
            wTITLE &= ",""H2062"""
            wTITLE &= ",""H2063"""
            wTITLE &= ",""H2066"""
            wTITLE &= ",""H2067"""
            wTITLE &= ",""H2070"""
            wTITLE &= ",""H2071"""
            wTITLE &= ",""H2072"""
            wTITLE &= ",""H2073"""
            wTITLE &= ",""H2076"""
            wTITLE &= ",""H2077"""
            wTITLE &= ",""H2080"""
            wTITLE &= ",""H2081"""
            wTITLE &= ",""H2082"""
            wTITLE &= ",""H2083"""
            wTITLE &= ",""H2086"""
            wTITLE &= ",""H2087"""
            wTITLE &= ",""H2090"""
            wTITLE &= ",""H2091"""
            wTITLE &= ",""H2092"""
            wTITLE &= ",""H2093"""
            wTITLE &= ",""H2096"""
            wTITLE &= ",""H2097"""
            wTITLE &= ",""H2100"""
            wTITLE &= ",""H2101"""
            wTITLE &= ",""H2102"""
            wTITLE &= ",""H2103"""
            wTITLE &= ",""H2106"""
            wTITLE &= ",""H2107"""
            wTITLE &= ",""H2110"""
            wTITLE &= ",""H2111"""
            wTITLE &= ",""H2112"""
            wTITLE &= ",""H2113"""
            wTITLE &= ",""H2116"""
            wTITLE &= ",""H2117"""
            wTITLE &= ",""H2120"""
            wTITLE &= ",""H2121"""
            wTITLE &= ",""H2122"""
            wTITLE &= ",""H2123"""
            wTITLE &= ",""H2126"""
            wTITLE &= ",""H2127"""
            wTITLE &= ",""H2171"""
            wTITLE &= ",""H2173"""
            wTITLE &= ",""H2177"""
            ' The header is written before the query runs. If the query fails, the header-only
            ' file is deleted in Finally, because wCNT is still 0.
            sw.WriteLine(wTITLE)

            dRd = DBJ.ExecuteSql2(sSql, -1)

            ' With no rows the loop is skipped, wCNT stays 0, and Finally deletes the file.
            If dRd.HasRows Then
                While dRd.Read()
                    wSTR = ""

                    ' A NENDO equal to "2019/01/01" is moved five months, to 2019/06/01, before
                    ' era conversion; any other value is converted as read.
                    If dRd("tb1_NENDO") = "2019/01/01" Then
                        wSTR &= """" & GetWareki2(DateAdd("M", 5, dRd("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        wSTR &= """" & GetWareki2(dRd("tb1_NENDO"), "ggJJ年度") & """"
                    End If

                    ' Val makes the insurer number numeric before it is padded to three digits.
                    ' For example 301 is written as "301".
                    wSTR &= "," & Val(dRd("tb1_HCD")).ToString("000")
                    ' The name is looked up in 保険者マスタ by TCD and HCD. A null or empty name gives
                    ' an empty field, and any other name is quoted. Refer runs up to three times
                    ' per row for the same lookup.
                    wSTR &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & dRd("tb1_TCD") & " AND " & "HCD" & "=" & dRd("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & dRd("tb1_TCD") & " AND " & "HCD" & "=" & dRd("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & dRd("tb1_TCD") & " AND " & "HCD" & "=" & dRd("tb1_HCD")) & """", ""))

                    ' Each group of six follows one pattern. The first column is quoted only when
                    ' it is non-null and non-empty. The second, fourth and sixth are written as
                    ' read. The third and fifth go through Decimal.Parse and get four decimals, so
                    ' 1.5 is written as "1.5000". A null or non-numeric value in those makes
                    ' Decimal.Parse throw and ends the export through the Catch. Rows already
                    ' written stay in the file and are counted.
                    wSTR &= "," & If(Not IsDBNull(dRd("tb1_H204001")), If(dRd("tb1_H204001") <> "", """" & dRd("tb1_H204001") & """", ""), "")
                    wSTR &= "," & dRd("tb1_H204101")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204201")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204301")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204601")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204701")
                    wSTR &= "," & If(Not IsDBNull(dRd("tb1_H204002")), If(dRd("tb1_H204002") <> "", """" & dRd("tb1_H204002") & """", ""), "")
                    wSTR &= "," & dRd("tb1_H204102")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204202")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204302")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204602")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204702")
                    wSTR &= "," & If(Not IsDBNull(dRd("tb1_H204003")), If(dRd("tb1_H204003") <> "", """" & dRd("tb1_H204003") & """", ""), "")
                    wSTR &= "," & dRd("tb1_H204103")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204203")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204303")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204603")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204703")
                    wSTR &= "," & If(Not IsDBNull(dRd("tb1_H204004")), If(dRd("tb1_H204004") <> "", """" & dRd("tb1_H204004") & """", ""), "")
                    wSTR &= "," & dRd("tb1_H204104")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204204")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204304")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204604")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204704")
                    wSTR &= "," & If(Not IsDBNull(dRd("tb1_H204005")), If(dRd("tb1_H204005") <> "", """" & dRd("tb1_H204005") & """", ""), "")
                    wSTR &= "," & dRd("tb1_H204105")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204205")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204305")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204605")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204705")
                    wSTR &= "," & If(Not IsDBNull(dRd("tb1_H204006")), If(dRd("tb1_H204006") <> "", """" & dRd("tb1_H204006") & """", ""), "")
                    wSTR &= "," & dRd("tb1_H204106")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204206")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204306")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204606")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204706")
                    wSTR &= "," & If(Not IsDBNull(dRd("tb1_H204007")), If(dRd("tb1_H204007") <> "", """" & dRd("tb1_H204007") & """", ""), "")
                    wSTR &= "," & dRd("tb1_H204107")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204207")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204307")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204607")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204707")
                    wSTR &= "," & If(Not IsDBNull(dRd("tb1_H204008")), If(dRd("tb1_H204008") <> "", """" & dRd("tb1_H204008") & """", ""), "")
                    wSTR &= "," & dRd("tb1_H204108")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204208")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204308")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204608")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204708")
                    wSTR &= "," & If(Not IsDBNull(dRd("tb1_H204009")), If(dRd("tb1_H204009") <> "", """" & dRd("tb1_H204009") & """", ""), "")
                    wSTR &= "," & dRd("tb1_H204109")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204209")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204309")
                    wSTR &= "," & Decimal.Parse(dRd("tb1_H204609")).ToString("0.0000")
                    wSTR &= "," & dRd("tb1_H204709")
                    ' The last three columns are written as read, unquoted.
                    wSTR &= "," & dRd("tb1_H2171")
                    wSTR &= "," & dRd("tb1_H2173")
                    wSTR &= "," & dRd("tb1_H2177")
                    ' wCNT counts only data lines actually written, never the header.
                    sw.WriteLine(CNM_CUT(wSTR))
                    wCNT = wCNT + 1
                End While
            End If

            ' Closing flushes the file. Clearing wOpen keeps Finally from closing the writer a
            ' second time.
            sw.Close()
            wOpen = False
        Catch ex As Exception
            ' The original exception is kept as the inner exception, and its message gets the
            ' method name in front.
            Throw New Exception("HY0702ZCV " & ex.Message, ex)
        Finally
            '例外発生時はここで処理をおさめる
            If wOpen = True Then
                sw.Close()
            End If

            ' This runs on success and on failure alike. With zero data rows, the header-only file
            ' is removed. Otherwise the rows are added to HENCNT, which accumulates across calls.
            ' VB's And evaluates both conditions.
            If wCNT = 0 And System.IO.File.Exists(pPATH) Then
                System.IO.File.Delete(pPATH)
            Else
                HENCNT = HENCNT + wCNT
            End If

            'クリア
            If dRd IsNot Nothing Then
                ' The reader is disposed last, after the file has been closed and either kept or
                ' deleted.
                dRd.Dispose()
            End If
        End Try
        ' This is reached only when nothing threw, so a normal return is always True.
        HY0702ZCV = True
        Exit Function
    End Function
End Class
