' Exports one year's rows from HENK032 for one prefecture to a CSV file, encoded with code page
' 932, with one heading line followed by one line per matching row. The SQL text decides which
' rows are exported, and its column list has to stay in step with the heading and row builders
' below. The file is written, the reader is read, and then cleanup in Finally either deletes a
' file that has no data rows or adds the row count to the class-level HENCNT. Errors come back out
' wrapped with the method name.
Imports System.Data.Odbc
Imports System.IO
Imports System.Text

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' g選択 picks the insurer filter: 0 keeps only the insurer given by pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 keeps every
    ''' insurer whose SEL in 保険者マスタ is 1, and any other value matches no rows; returns True whenever
    ''' it finishes without throwing.
    ''' </summary>
    Function HK0305CV(g選択 As Integer, pPATH As String, pﾈﾝﾄﾞ As String, pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Dim RD As OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim sw As StreamWriter = Nothing
        Dim buf As String = ""
        Dim openf As Boolean = False
        ' Counts data lines written; Finally uses it to decide whether the file is kept.
        Dim HENCNT1 As Integer = 0

        'SQL文の編集
        SQL = "SELECT "
        ' Keep this column order the same as the heading at the top of the Try and the row
        ' builder, because the CSV columns are matched by position only.
        SQL &= " tb1.TCD As tb1_TCD"
        SQL &= ",tb1.NENDO As tb1_NENDO"
        SQL &= ",tb1.HCD As tb1_HCD"
        SQL &= ",tb1.H0011 As tb1_H0011"
        SQL &= ",tb1.H0012 As tb1_H0012"
        SQL &= ",tb1.H0013 As tb1_H0013"
        SQL &= ",tb1.H0014 As tb1_H0014"
        SQL &= ",tb1.H0021 As tb1_H0021"
        SQL &= ",tb1.H0022 As tb1_H0022"
        SQL &= ",tb1.H0023 As tb1_H0023"
        SQL &= ",tb1.H0024 As tb1_H0024"
        SQL &= ",tb1.H0031 As tb1_H0031"
        SQL &= ",tb1.H0032 As tb1_H0032"
        SQL &= ",tb1.H0033 As tb1_H0033"
        SQL &= ",tb1.H0034 As tb1_H0034"
        SQL &= ",tb1.H0041 As tb1_H0041"
        SQL &= ",tb1.H0042 As tb1_H0042"
        SQL &= ",tb1.H0043 As tb1_H0043"
        SQL &= ",tb1.H0044 As tb1_H0044"
        SQL &= ",tb1.H0111 As tb1_H0111"
        SQL &= ",tb1.H0112 As tb1_H0112"
        SQL &= ",tb1.H0113 As tb1_H0113"
        SQL &= ",tb1.H0114 As tb1_H0114"
        SQL &= ",tb1.H0121 As tb1_H0121"
        SQL &= ",tb1.H0122 As tb1_H0122"
        SQL &= ",tb1.H0123 As tb1_H0123"
        SQL &= ",tb1.H0124 As tb1_H0124"
        SQL &= ",tb1.H0131 As tb1_H0131"
        SQL &= ",tb1.H0132 As tb1_H0132"
        SQL &= ",tb1.H0133 As tb1_H0133"
        SQL &= ",tb1.H0134 As tb1_H0134"
        SQL &= ",tb1.H0081 As tb1_H0081"
        SQL &= ",tb1.H0082 As tb1_H0082"
        SQL &= ",tb1.H0083 As tb1_H0083"
        SQL &= ",tb1.H0084 As tb1_H0084"
        SQL &= ",tb1.H0091 As tb1_H0091"
        SQL &= ",tb1.H0092 As tb1_H0092"
        SQL &= ",tb1.H0093 As tb1_H0093"
        SQL &= ",tb1.H0094 As tb1_H0094"
        SQL &= ",tb1.H0101 As tb1_H0101"
        SQL &= ",tb1.H0102 As tb1_H0102"
        SQL &= ",tb1.H0103 As tb1_H0103"
        SQL &= ",tb1.H0104 As tb1_H0104"
        SQL &= ",tb1.H0161 As tb1_H0161"
        SQL &= ",tb1.H0162 As tb1_H0162"
        SQL &= ",tb1.H0163 As tb1_H0163"
        SQL &= ",tb1.H0164 As tb1_H0164"
        SQL &= ",tb1.H0171 As tb1_H0171"
        SQL &= ",tb1.H0172 As tb1_H0172"
        SQL &= ",tb1.H0173 As tb1_H0173"
        SQL &= ",tb1.H0174 As tb1_H0174"
        SQL &= ",tb1.H0181 As tb1_H0181"
        SQL &= ",tb1.H0182 As tb1_H0182"
        SQL &= ",tb1.H0183 As tb1_H0183"
        SQL &= ",tb1.H0184 As tb1_H0184"
        SQL &= ",tb1.H0002 As tb1_H0002"
        SQL &= ",tb1.H0003 As tb1_H0003"
        SQL &= ",tb1.H0004 As tb1_H0004"
        SQL &= ",tb1.H0151 As tb1_H0151"
        SQL &= ",tb1.H0152 As tb1_H0152"
        SQL &= ",tb1.H0153 As tb1_H0153"
        SQL &= ",tb1.H0154 As tb1_H0154"
        SQL &= " from HENK032 As tb1 "

        ' Example: pﾈﾝﾄﾞ "2020", prefecture "13", insurer "305", g選択 0 gives NENDO='2020', TCD=13
        ' and HCD=305; Val turns non-numeric text into 0, and any insurer outside 300..887 returns
        ' nothing.
        SQL &= " where " _
             & "tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "'" _
             & " " & " and " _
             & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) _
             & " " & " and " _
             & " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & " " _
             & " and " & g選択 & "=0) " _
             & "or " _
             & " " & "(" _
                   & "(select SEL " _
                   & "from 保険者マスタ " _
                   & "where TCD=tb1.TCD " _
                       & "and HCD=tb1.HCD" _
                   & ")=1 " _
                   & " and " & g選択 & "=1" _
               & ")) " _
             & "and tb1.HCD " _
             & "between 300 and 887 "

        ' Rows come out grouped by year, then by insurer number ascending.
        SQL &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        'SELECTの実施
        HK0305CV = False
        ' False overwrites any existing file at pPATH; a failure opening it is raised here, before
        ' the Try, so it is not prefixed with the method name.
        Dim enc As Encoding = System.Text.Encoding.GetEncoding(932)
        sw = New StreamWriter(pPATH, False, enc)
        openf = True
        Try

            ' The heading is written before the query runs, so the file always gets a heading; if
            ' no data lines follow, Finally removes the file.
            buf = ""
            buf &= """年度"""
            buf &= ",""保険者番号"""
            buf &= ",""保険者名"""
            buf &= ",""H0011"""
            buf &= ",""H0012"""
            buf &= ",""H0013"""
            buf &= ",""H0014"""
            buf &= ",""H0021"""
            buf &= ",""H0022"""
            buf &= ",""H0023"""
            buf &= ",""H0024"""
            buf &= ",""H0031"""
            buf &= ",""H0032"""
            buf &= ",""H0033"""
            buf &= ",""H0034"""
            buf &= ",""H0041"""
            buf &= ",""H0042"""
            buf &= ",""H0043"""
            buf &= ",""H0044"""
            buf &= ",""H0111"""
            buf &= ",""H0112"""
            buf &= ",""H0113"""
            buf &= ",""H0114"""
            buf &= ",""H0121"""
            buf &= ",""H0122"""
            buf &= ",""H0123"""
            buf &= ",""H0124"""
            buf &= ",""H0131"""
            buf &= ",""H0132"""
            buf &= ",""H0133"""
            buf &= ",""H0134"""
            buf &= ",""H0081"""
            buf &= ",""H0082"""
            buf &= ",""H0083"""
            buf &= ",""H0084"""
            buf &= ",""H0091"""
            buf &= ",""H0092"""
            buf &= ",""H0093"""
            buf &= ",""H0094"""
            buf &= ",""H0101"""
            buf &= ",""H0102"""
            buf &= ",""H0103"""
            buf &= ",""H0104"""
            buf &= ",""H0161"""
            buf &= ",""H0162"""
            buf &= ",""H0163"""
            buf &= ",""H0164"""
            buf &= ",""H0171"""
            buf &= ",""H0172"""
            buf &= ",""H0173"""
            buf &= ",""H0174"""
            buf &= ",""H0181"""
            buf &= ",""H0182"""
            buf &= ",""H0183"""
            buf &= ",""H0184"""
            buf &= ",""H0002"""
            buf &= ",""H0003"""
            buf &= ",""H0004"""
            buf &= ",""H0151"""
            buf &= ",""H0152"""
            buf &= ",""H0153"""
            buf &= ",""H0154"""
            sw.WriteLine(buf)

            RD = DBJ.ExecuteSql2(SQL, -1)
            If RD.HasRows Then
                While RD.Read = True
                    buf = ""
                    ' The year is converted to a Japanese-era label by GetWareki2 and quoted.
                    buf &= """" & GetWareki2(RD("tb1_NENDO"), "ggJJ年度") & """"
                    ' The insurer number is zero-padded to three digits, e.g. 305 stays "305" and
                    ' 45 would become "045".
                    buf &= "," & Val(RD.Item("tb1_HCD")).ToString("000")
                    ' The insurer name comes from 保険者マスタ by TCD and HCD, with Refer called up to
                    ' three times for the same key; DBNull or empty gives an empty field,
                    ' otherwise the name is quoted.
                    buf &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & RD("tb1_TCD") & " AND " & "HCD" & "=" & RD("tb1_HCD"))), "",
                                    If(Refer("保険者マスタ", "HNM", "TCD=" & RD("tb1_TCD") & " AND " & "HCD" & "=" & RD("tb1_HCD")) <> "",
                                      """" & Refer("保険者マスタ", "HNM", "TCD=" & RD("tb1_TCD") & " AND " & "HCD" & "=" & RD("tb1_HCD")) & """", ""))
                    ' These values are appended unquoted, exactly as the reader returns them.
                    buf &= "," & RD("tb1_H0011")
                    buf &= "," & RD("tb1_H0012")
                    buf &= "," & RD("tb1_H0013")
                    buf &= "," & RD("tb1_H0014")
                    buf &= "," & RD("tb1_H0021")
                    buf &= "," & RD("tb1_H0022")
                    buf &= "," & RD("tb1_H0023")
                    buf &= "," & RD("tb1_H0024")
                    buf &= "," & RD("tb1_H0031")
                    buf &= "," & RD("tb1_H0032")
                    buf &= "," & RD("tb1_H0033")
                    buf &= "," & RD("tb1_H0034")
                    buf &= "," & RD("tb1_H0041")
                    buf &= "," & RD("tb1_H0042")
                    buf &= "," & RD("tb1_H0043")
                    buf &= "," & RD("tb1_H0044")
                    buf &= "," & RD("tb1_H0111")
                    buf &= "," & RD("tb1_H0112")
                    buf &= "," & RD("tb1_H0113")
                    buf &= "," & RD("tb1_H0114")
                    buf &= "," & RD("tb1_H0121")
                    buf &= "," & RD("tb1_H0122")
                    buf &= "," & RD("tb1_H0123")
                    buf &= "," & RD("tb1_H0124")
                    buf &= "," & RD("tb1_H0131")
                    buf &= "," & RD("tb1_H0132")
                    buf &= "," & RD("tb1_H0133")
                    buf &= "," & RD("tb1_H0134")
                    buf &= "," & RD("tb1_H0081")
                    buf &= "," & RD("tb1_H0082")
                    buf &= "," & RD("tb1_H0083")
                    buf &= "," & RD("tb1_H0084")
                    buf &= "," & RD("tb1_H0091")
                    buf &= "," & RD("tb1_H0092")
                    buf &= "," & RD("tb1_H0093")
                    buf &= "," & RD("tb1_H0094")
                    buf &= "," & RD("tb1_H0101")
                    buf &= "," & RD("tb1_H0102")
                    buf &= "," & RD("tb1_H0103")
                    buf &= "," & RD("tb1_H0104")
                    buf &= "," & RD("tb1_H0161")
                    buf &= "," & RD("tb1_H0162")
                    buf &= "," & RD("tb1_H0163")
                    buf &= "," & RD("tb1_H0164")
                    buf &= "," & RD("tb1_H0171")
                    buf &= "," & RD("tb1_H0172")
                    buf &= "," & RD("tb1_H0173")
                    buf &= "," & RD("tb1_H0174")
                    buf &= "," & RD("tb1_H0181")
                    buf &= "," & RD("tb1_H0182")
                    buf &= "," & RD("tb1_H0183")
                    buf &= "," & RD("tb1_H0184")
                    ' Text columns are quoted only when they are non-null and non-empty; otherwise
                    ' the field between the commas is left empty.
                    buf &= "," & If(IsDBNull(RD("tb1_H0002")) = False AndAlso RD("tb1_H0002").Length > 0, """" & RD("tb1_H0002") & """", "")
                    buf &= "," & If(IsDBNull(RD("tb1_H0003")) = False AndAlso RD("tb1_H0003").Length > 0, """" & RD("tb1_H0003") & """", "")


                    ' A present date is rendered as an era date via GetWareki2, while a null date
                    ' is written as the fixed blank layout below so the column still keeps its
                    ' shape.
                    If IsDBNull(RD("tb1_H0004")) = False Then
                        buf &= ",""" & GetWareki2(RD("tb1_H0004"), "ggJJ年ZM月ZD日") & """"
                    Else
                        buf &= ",""　　  年  月  日"""
                    End If


                    buf &= "," & If(IsDBNull(RD("tb1_H0151")) = False AndAlso RD("tb1_H0151").Length > 0, """" & RD("tb1_H0151") & """", "")
                    buf &= "," & If(IsDBNull(RD("tb1_H0152")) = False AndAlso RD("tb1_H0152").Length > 0, """" & RD("tb1_H0152") & """", "")
                    buf &= "," & If(IsDBNull(RD("tb1_H0153")) = False AndAlso RD("tb1_H0153").Length > 0, """" & RD("tb1_H0153") & """", "")
                    buf &= "," & If(IsDBNull(RD("tb1_H0154")) = False AndAlso RD("tb1_H0154").Length > 0, """" & RD("tb1_H0154") & """", "")

                    ' Only data lines pass through CNM_CUT; the heading is written as built. Each
                    ' line written is counted.
                    sw.WriteLine(CNM_CUT(buf))
                    HENCNT1 += 1
                End While
            End If

            ' Closing here and clearing openf keeps Finally from closing the writer a second time.
            sw.Close()
            openf = False
        Catch ex As Exception
            ' The message gains the method name so the caller can tell which export failed, and
            ' the original exception is kept as the inner one.
            Throw New Exception("HK0305CV " & ex.Message, ex)
        Finally
            ' On the error path the writer is still open, so it is closed before the file is
            ' checked.
            If openf = True Then sw.Close()
            ' A heading-only file is deleted; otherwise this call's lines are added to HENCNT,
            ' including after an error that came partway through, which leaves the partial file in
            ' place.
            If HENCNT1 = 0 And File.Exists(pPATH) Then
                File.Delete(pPATH)
            Else
                HENCNT = HENCNT + HENCNT1
            End If
            ' The reader is released on both the normal path and the error path.
            If RD IsNot Nothing Then RD.Dispose()
        End Try

        ' Reached only when nothing was thrown, so a caller never sees False from a normal return.
        HK0305CV = True
    End Function

End Class
