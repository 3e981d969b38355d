' Writes two CSV exports, HK0304CV from table HENK03 and HK0305BCV from table HENK032B, and both
' follow the same sequence. Each builds a SELECT filtered by pﾈﾝﾄﾞ, pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and either one
' HCD or every HCD flagged SEL=1 in 保険者マスタ. It then opens the target file in code page 932, writes
' a header row, and writes one line per row read through DBJ.ExecuteSql2. A file that ends with no
' data rows is deleted; otherwise its row count is added to the class-level HENCNT, so that
' counter accumulates across successive exports. Option Strict Off is what permits the late-bound
' .Length calls on reader values in HK0304CV.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text
Imports System.Data.Odbc

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' Returns True whenever it finishes, including when no rows matched; failures reach the caller
    ''' as exceptions rather than through the result.
    ''' </summary>
    Function HK0304CV(g選択 As Integer, pPATH As String, pﾈﾝﾄﾞ As String, pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Dim myReader As OdbcDataReader = Nothing
        Dim SQLSTR As String = ""
        Dim strCSV As String = ""
        ' Tracks whether sw still needs closing, so Finally closes it only when the normal path
        ' did not.
        Dim swSTART = False
        ' Number of data lines written; Finally uses it to decide whether the file is deleted or
        ' counted into HENCNT.
        Dim bcnt As Integer = 0

        SQLSTR = "SELECT "
        SQLSTR = SQLSTR & " tb1.TCD As tb1_TCD"
        SQLSTR = SQLSTR & ",tb1.NENDO As tb1_NENDO"
        SQLSTR = SQLSTR & ",tb1.HCD As tb1_HCD"
        SQLSTR = SQLSTR & ",tb1.H0011 As tb1_H0011"
        SQLSTR = SQLSTR & ",tb1.H0012 As tb1_H0012"
        SQLSTR = SQLSTR & ",tb1.H0013 As tb1_H0013"
        SQLSTR = SQLSTR & ",tb1.H0014 As tb1_H0014"
        SQLSTR = SQLSTR & ",tb1.H0051 As tb1_H0051"
        SQLSTR = SQLSTR & ",tb1.H0052 As tb1_H0052"
        SQLSTR = SQLSTR & ",tb1.H0053 As tb1_H0053"
        SQLSTR = SQLSTR & ",tb1.H0054 As tb1_H0054"
        SQLSTR = SQLSTR & ",tb1.H0061 As tb1_H0061"
        SQLSTR = SQLSTR & ",tb1.H0062 As tb1_H0062"
        SQLSTR = SQLSTR & ",tb1.H0063 As tb1_H0063"
        SQLSTR = SQLSTR & ",tb1.H0064 As tb1_H0064"
        SQLSTR = SQLSTR & ",tb1.H0111 As tb1_H0111"
        SQLSTR = SQLSTR & ",tb1.H0112 As tb1_H0112"
        SQLSTR = SQLSTR & ",tb1.H0113 As tb1_H0113"
        SQLSTR = SQLSTR & ",tb1.H0114 As tb1_H0114"
        SQLSTR = SQLSTR & ",tb1.H0131 As tb1_H0131"
        SQLSTR = SQLSTR & ",tb1.H0132 As tb1_H0132"
        SQLSTR = SQLSTR & ",tb1.H0133 As tb1_H0133"
        SQLSTR = SQLSTR & ",tb1.H0134 As tb1_H0134"
        SQLSTR = SQLSTR & ",tb1.H0041 As tb1_H0041"
        SQLSTR = SQLSTR & ",tb1.H0042 As tb1_H0042"
        SQLSTR = SQLSTR & ",tb1.H0043 As tb1_H0043"
        SQLSTR = SQLSTR & ",tb1.H0044 As tb1_H0044"
        SQLSTR = SQLSTR & ",tb1.H0002 As tb1_H0002"
        SQLSTR = SQLSTR & ",tb1.H0003 As tb1_H0003"
        SQLSTR = SQLSTR & ",tb1.H0004 As tb1_H0004"
        SQLSTR = SQLSTR & ",tb1.H0151 As tb1_H0151"
        SQLSTR = SQLSTR & ",tb1.H0152 As tb1_H0152"
        SQLSTR = SQLSTR & ",tb1.H0153 As tb1_H0153"
        SQLSTR = SQLSTR & ",tb1.H0154 As tb1_H0154"
        SQLSTR = SQLSTR & " from HENK03 As tb1 "
        ' The year is embedded as a quoted literal, with single quotes doubled so that a quote in
        ' pﾈﾝﾄﾞ stays inside the string.
        SQLSTR = SQLSTR & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' "
        SQLSTR = SQLSTR & " and "
        ' Val turns the number text into a number; text that does not start with digits yields 0.
        SQLSTR = SQLSTR & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " "
        SQLSTR = SQLSTR & " and "
        SQLSTR = SQLSTR & " ("
        ' g選択 is inlined as a constant, so at most one branch can hold. With g選択=0 and
        ' pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ "301", the text reads (tb1.HCD=301 and 0=0) or (... and 0=1), which selects
        ' only HCD 301. With 1, the HCD parameter is ignored and every HCD whose master row has
        ' SEL=1 qualifies. Any other value makes both branches false, so no rows return and the
        ' file is deleted.
        SQLSTR = SQLSTR & "(tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0)"
        SQLSTR = SQLSTR & " or "
        SQLSTR = SQLSTR & " ("
        SQLSTR = SQLSTR & "(select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 "
        SQLSTR = SQLSTR & " and " & g選択 & "=1" & ")"
        SQLSTR = SQLSTR & ")"
        ' Applies on top of either branch, so a requested HCD outside 300–887, including the 0
        ' that Val gives for non-numeric text, produces an empty export.
        SQLSTR = SQLSTR & " and tb1.HCD between 300 and 887 "
        ' Rows come out grouped by year and then in ascending HCD, which becomes the line order of
        ' the CSV.
        SQLSTR = SQLSTR & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "
        HK0304CV = False

        ' Opened before the Try with append False, so an existing file at pPATH is overwritten;
        ' code page 932 is Shift-JIS, which carries the Japanese header text and names.
        Dim sw As New StreamWriter(pPATH, False, Encoding.GetEncoding(932))
        swSTART = True

        Try


            ' The header lists 34 fields: 年度, 保険者番号 and 保険者名, followed by the 31 H columns in the
            ' same order the data lines append them. Adding or moving a column means changing the
            ' SELECT, this header and the data loop together.
            Dim strWK As String = ""
            strWK = ""
            strWK &= """年度"""
            strWK &= ",""保険者番号"""
            strWK &= ",""保険者名"""
            strWK &= ",""H0011"""
            strWK &= ",""H0012"""
            strWK &= ",""H0013"""
            strWK &= ",""H0014"""
            strWK &= ",""H0051"""
            strWK &= ",""H0052"""
            strWK &= ",""H0053"""
            strWK &= ",""H0054"""
            strWK &= ",""H0061"""
            strWK &= ",""H0062"""
            strWK &= ",""H0063"""
            strWK &= ",""H0064"""
            strWK &= ",""H0111"""
            strWK &= ",""H0112"""
            strWK &= ",""H0113"""
            strWK &= ",""H0114"""
            strWK &= ",""H0131"""
            strWK &= ",""H0132"""
            strWK &= ",""H0133"""
            strWK &= ",""H0134"""
            strWK &= ",""H0041"""
            strWK &= ",""H0042"""
            strWK &= ",""H0043"""
            strWK &= ",""H0044"""
            strWK &= ",""H0002"""
            strWK &= ",""H0003"""
            strWK &= ",""H0004"""
            strWK &= ",""H0151"""
            strWK &= ",""H0152"""
            strWK &= ",""H0153"""
            strWK &= ",""H0154"""
            sw.WriteLine(strWK)

            ' The query runs only after the header is written, so an empty result still leaves a
            ' header-only file until Finally removes it.
            myReader = DBJ.ExecuteSql2(SQLSTR, -1)
            If myReader.HasRows Then
                While (myReader.Read())
                    strCSV = ""
                    ' TCD is selected but not written; it is used only for the name lookup below.
                    ' The year is written quoted, after conversion by GetWareki2 with a year
                    ' format.
                    strCSV &= """" & GetWareki2(CStr(myReader("tb1_NENDO")), "ggJJ年度") & """"
                    ' The HCD is formatted with "000", which pads to at least three digits; for
                    ' example, 301 stays "301".
                    strCSV &= "," & Val(myReader("tb1_HCD")).ToString("000")
                    ' Refer is called up to three times with the same TCD/HCD key: once to test
                    ' for DBNull, once to test for an empty string, and once to fetch the value,
                    ' which is then wrapped in double quotes. A null or empty name leaves the
                    ' field empty between the commas.
                    strCSV &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & myReader("tb1_TCD") & " AND " & "HCD" & "=" & myReader("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & myReader("tb1_TCD") & " AND " & "HCD" & "=" & myReader("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & myReader("tb1_TCD") & " AND " & "HCD" & "=" & myReader("tb1_HCD")) & """", ""))
                    ' The numeric H columns are appended unquoted, exactly as the reader returns
                    ' them.
                    strCSV &= "," & myReader("tb1_H0011")
                    strCSV &= "," & myReader("tb1_H0012")
                    strCSV &= "," & myReader("tb1_H0013")
                    strCSV &= "," & myReader("tb1_H0014")
                    strCSV &= "," & myReader("tb1_H0051")
                    strCSV &= "," & myReader("tb1_H0052")
                    strCSV &= "," & myReader("tb1_H0053")
                    strCSV &= "," & myReader("tb1_H0054")
                    strCSV &= "," & myReader("tb1_H0061")
                    strCSV &= "," & myReader("tb1_H0062")
                    strCSV &= "," & myReader("tb1_H0063")
                    strCSV &= "," & myReader("tb1_H0064")
                    strCSV &= "," & myReader("tb1_H0111")
                    strCSV &= "," & myReader("tb1_H0112")
                    strCSV &= "," & myReader("tb1_H0113")
                    strCSV &= "," & myReader("tb1_H0114")
                    strCSV &= "," & myReader("tb1_H0131")
                    strCSV &= "," & myReader("tb1_H0132")
                    strCSV &= "," & myReader("tb1_H0133")
                    strCSV &= "," & myReader("tb1_H0134")
                    strCSV &= "," & myReader("tb1_H0041")
                    strCSV &= "," & myReader("tb1_H0042")
                    strCSV &= "," & myReader("tb1_H0043")
                    strCSV &= "," & myReader("tb1_H0044")
                    ' Text columns are quoted only when present and non-empty; AndAlso keeps
                    ' .Length from being evaluated on a DBNull value.
                    strCSV &= "," & If(Not IsDBNull(myReader("tb1_H0002")) AndAlso myReader("tb1_H0002").Length > 0, """" & myReader("tb1_H0002") & """", "")
                    strCSV &= "," & If(Not IsDBNull(myReader("tb1_H0003")) AndAlso myReader("tb1_H0003").Length > 0, """" & myReader("tb1_H0003") & """", "")
                    ' A non-null H0004 is converted by GetWareki2 with a year-month-day format; a
                    ' null one gets a fixed blank template of the same layout, so this column is
                    ' never empty.
                    If Not IsDBNull(myReader("tb1_H0004")) Then
                        strCSV &= "," & """" & GetWareki2(CStr(myReader("tb1_H0004")), "ggJJ年ZM月ZD日") & """"
                    Else
                        strCSV &= "," & """　　  年  月  日"""
                    End If
                    strCSV &= "," & If(Not IsDBNull(myReader("tb1_H0151")) AndAlso myReader("tb1_H0151").Length > 0, """" & myReader("tb1_H0151") & """", "")
                    strCSV &= "," & If(Not IsDBNull(myReader("tb1_H0152")) AndAlso myReader("tb1_H0152").Length > 0, """" & myReader("tb1_H0152") & """", "")
                    strCSV &= "," & If(Not IsDBNull(myReader("tb1_H0153")) AndAlso myReader("tb1_H0153").Length > 0, """" & myReader("tb1_H0153") & """", "")
                    strCSV &= "," & If(Not IsDBNull(myReader("tb1_H0154")) AndAlso myReader("tb1_H0154").Length > 0, """" & myReader("tb1_H0154") & """", "")
                    ' CNM_CUT is applied to each data line before writing, but not to the header.
                    sw.WriteLine(CNM_CUT(strCSV))
                    bcnt += 1
                End While
            End If
            ' Closing here and clearing swSTART stops Finally from closing the writer a second
            ' time.
            sw.Close()
            swSTART = False

        Catch ex As Exception
            ' Prefixes the function name and keeps the original as InnerException, so the caller
            ' can tell which export failed.
            Throw New Exception("HK0304CV " + ex.Message, ex)
        Finally
            ' Reached with swSTART True only when an exception interrupted the normal close; the
            ' writer is closed before the File.Delete below, because the open stream holds the
            ' file.
            If swSTART = True Then
                sw.Close()
            End If
            ' With no data lines, the header-only file is removed and HENCNT is left unchanged;
            ' otherwise the lines written are added to it.
            If bcnt = 0 And File.Exists(pPATH) Then
                File.Delete(pPATH)
            Else
                HENCNT += bcnt
            End If
            ' myReader stays Nothing if the query call threw, hence the check before Dispose.
            If myReader IsNot Nothing Then
                myReader.Dispose()
            End If
        End Try
        ' Reached only when the Try completed, since the Catch always rethrows.
        HK0304CV = True
    End Function
    ''' <summary>
    ''' Same sequence as HK0304CV, run against HENK032B, with 19 output fields; every H column is
    ''' appended unquoted, and no text or date formatting is applied.
    ''' </summary>
    Function HK0305BCV(g選択 As Integer, pPATH As String, pﾈﾝﾄﾞ As String, pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Dim myReader As OdbcDataReader = Nothing
        Dim SQLSTR As String = ""
        Dim strCSV As String = ""
        Dim swSTART = False
        Dim bcnt As Integer = 0

        SQLSTR = "SELECT "
        SQLSTR = SQLSTR & " tb1.TCD As tb1_TCD"
        SQLSTR = SQLSTR & ",tb1.NENDO As tb1_NENDO"
        SQLSTR = SQLSTR & ",tb1.HCD As tb1_HCD"
        SQLSTR = SQLSTR & ",tb1.H0011 As tb1_H0011"
        SQLSTR = SQLSTR & ",tb1.H0012 As tb1_H0012"
        SQLSTR = SQLSTR & ",tb1.H0071 As tb1_H0071"
        SQLSTR = SQLSTR & ",tb1.H0072 As tb1_H0072"
        SQLSTR = SQLSTR & ",tb1.H0051 As tb1_H0051"
        SQLSTR = SQLSTR & ",tb1.H0052 As tb1_H0052"
        SQLSTR = SQLSTR & ",tb1.H0101 As tb1_H0101"
        SQLSTR = SQLSTR & ",tb1.H0102 As tb1_H0102"
        SQLSTR = SQLSTR & ",tb1.H0031 As tb1_H0031"
        SQLSTR = SQLSTR & ",tb1.H0032 As tb1_H0032"
        SQLSTR = SQLSTR & ",tb1.H0091 As tb1_H0091"
        SQLSTR = SQLSTR & ",tb1.H0092 As tb1_H0092"
        SQLSTR = SQLSTR & ",tb1.H0061 As tb1_H0061"
        SQLSTR = SQLSTR & ",tb1.H0062 As tb1_H0062"
        SQLSTR = SQLSTR & ",tb1.H0111 As tb1_H0111"
        SQLSTR = SQLSTR & ",tb1.H0112 As tb1_H0112"
        SQLSTR = SQLSTR & " from HENK032B As tb1 "
        SQLSTR = SQLSTR & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' "
        SQLSTR = SQLSTR & " and "
        SQLSTR = SQLSTR & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " "
        SQLSTR = SQLSTR & " and "
        SQLSTR = SQLSTR & " ("
        ' Same selection rules as above: g選択 0 selects the single HCD, 1 selects every HCD with
        ' SEL=1, and both are limited to 300–887 below.
        SQLSTR = SQLSTR & "(tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0)"
        SQLSTR = SQLSTR & " or "
        SQLSTR = SQLSTR & " ("
        SQLSTR = SQLSTR & "(select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 "
        SQLSTR = SQLSTR & " and " & g選択 & "=1" & ")"
        SQLSTR = SQLSTR & ")"
        SQLSTR = SQLSTR & " and tb1.HCD between 300 and 887 "
        SQLSTR = SQLSTR & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "
        HK0305BCV = False

        ' Overwrites pPATH in code page 932 before the Try, so a failing query leaves a
        ' header-only file that Finally then removes.
        Dim sw As New StreamWriter(pPATH, False, Encoding.GetEncoding(932))
        swSTART = True

        Try


            ' Header field order must match the order in which the data loop appends columns.
            Dim strWK As String = ""
            strWK = ""
            strWK &= """年度"""
            strWK &= ",""保険者番号"""
            strWK &= ",""保険者名"""
            strWK &= ",""H0011"""
            strWK &= ",""H0012"""
            strWK &= ",""H0071"""
            strWK &= ",""H0072"""
            strWK &= ",""H0051"""
            strWK &= ",""H0052"""
            strWK &= ",""H0101"""
            strWK &= ",""H0102"""
            strWK &= ",""H0031"""
            strWK &= ",""H0032"""
            strWK &= ",""H0091"""
            strWK &= ",""H0092"""
            strWK &= ",""H0061"""
            strWK &= ",""H0062"""
            strWK &= ",""H0111"""
            strWK &= ",""H0112"""
            sw.WriteLine(strWK)

            myReader = DBJ.ExecuteSql2(SQLSTR, -1)
            If myReader.HasRows Then
                While (myReader.Read())
                    strCSV = ""
                    strCSV &= """" & GetWareki2(CStr(myReader("tb1_NENDO")), "ggJJ年度") & """"
                    strCSV &= "," & Val(myReader("tb1_HCD")).ToString("000")
                    ' Same triple Refer lookup of the name as in HK0304CV, quoted only when
                    ' non-null and non-empty.
                    strCSV &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & myReader("tb1_TCD") & " AND " & "HCD" & "=" & myReader("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & myReader("tb1_TCD") & " AND " & "HCD" & "=" & myReader("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & myReader("tb1_TCD") & " AND " & "HCD" & "=" & myReader("tb1_HCD")) & """", ""))
                    ' Each H column is appended as returned, without quoting.
                    strCSV &= "," & myReader("tb1_H0011")
                    strCSV &= "," & myReader("tb1_H0012")
                    strCSV &= "," & myReader("tb1_H0071")
                    strCSV &= "," & myReader("tb1_H0072")
                    strCSV &= "," & myReader("tb1_H0051")
                    strCSV &= "," & myReader("tb1_H0052")
                    strCSV &= "," & myReader("tb1_H0101")
                    strCSV &= "," & myReader("tb1_H0102")
                    strCSV &= "," & myReader("tb1_H0031")
                    strCSV &= "," & myReader("tb1_H0032")
                    strCSV &= "," & myReader("tb1_H0091")
                    strCSV &= "," & myReader("tb1_H0092")
                    strCSV &= "," & myReader("tb1_H0061")
                    strCSV &= "," & myReader("tb1_H0062")
                    strCSV &= "," & myReader("tb1_H0111")
                    strCSV &= "," & myReader("tb1_H0112")
                    ' Each data line passes through CNM_CUT and is then counted in bcnt.
                    sw.WriteLine(CNM_CUT(strCSV))
                    bcnt += 1
                End While
            End If
            sw.Close()
            swSTART = False

        Catch ex As Exception
            Throw New Exception("HK0305BCV " + ex.Message, ex)
        Finally
            If swSTART = True Then
                sw.Close()
            End If
            ' Deletes the file when no data lines were written; otherwise adds the count to the
            ' shared HENCNT.
            If bcnt = 0 And File.Exists(pPATH) Then
                File.Delete(pPATH)
            Else
                HENCNT += bcnt
            End If
            If myReader IsNot Nothing Then
                myReader.Dispose()
            End If
        End Try
        ' Returns True only after a completed export, including one that matched no rows.
        HK0305BCV = True
    End Function
End Class
