' Exports one year's rows for one prefecture code from HENY08031A to a CSV file, with one line per
' insurer code. The method first builds the SELECT text. It then opens the output file and writes
' a header line. Next it reads the rows through DBJ.ExecuteSql2 and writes one formatted line per
' row. The Finally block always closes the writer and the reader, deletes the file when no data
' line was written, and otherwise adds the row count to the shared HENCNT total.
Option Explicit On
Imports System.Data.Odbc

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' g選択 picks the filter: 0 exports only the insurer in pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 exports every
    ''' insurer whose master row has SEL=1, ignoring pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. Any other value matches neither
    ''' branch, so no rows come back and the file is deleted. The result is True or an exception,
    ''' never False.
    ''' </summary>
    Public Function HY0703ZCV(g選択 As Integer, pPATH As String, pﾈﾝﾄﾞ As String, pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean

        Dim dr As OdbcDataReader = Nothing '①
        Dim SQLstr As String = ""
        Dim bufH As String = ""

        ' The writer is created outside the Try, so a failure to open pPATH is thrown directly,
        ' without the wrapped message and without the Finally cleanup.
        Dim sw As System.IO.StreamWriter '③
        Dim fileOpen As Boolean = False
        ' Counts data lines only, not the header. A zero count makes the Finally block delete the
        ' file instead of adding to HENCNT.
        Dim saveCnt As Integer = 0 'save件数


        '------------------------------------------------
        '編集
        '------------------------------------------------

        SQLstr = "SELECT "


        ' Within each of the nine suffix groups (01 to 09) the columns come in the order
        ' 0,1,3,4,8,9,6,7 after H204. The header labels and the row-writing code follow exactly
        ' this order, so all three must change together.
        SQLstr = SQLstr & " tb1.TCD As tb1_TCD"
        SQLstr = SQLstr & ",tb1.NENDO As tb1_NENDO"
        SQLstr = SQLstr & ",tb1.HCD As tb1_HCD"
        SQLstr = SQLstr & ",tb1.H204001 As tb1_H204001"
        SQLstr = SQLstr & ",tb1.H204101 As tb1_H204101"
        SQLstr = SQLstr & ",tb1.H204301 As tb1_H204301"
        SQLstr = SQLstr & ",tb1.H204401 As tb1_H204401"
        SQLstr = SQLstr & ",tb1.H204801 As tb1_H204801"
        SQLstr = SQLstr & ",tb1.H204901 As tb1_H204901"
        SQLstr = SQLstr & ",tb1.H204601 As tb1_H204601"
        SQLstr = SQLstr & ",tb1.H204701 As tb1_H204701"
        SQLstr = SQLstr & ",tb1.H204002 As tb1_H204002"
        SQLstr = SQLstr & ",tb1.H204102 As tb1_H204102"
        SQLstr = SQLstr & ",tb1.H204302 As tb1_H204302"
        SQLstr = SQLstr & ",tb1.H204402 As tb1_H204402"
        SQLstr = SQLstr & ",tb1.H204802 As tb1_H204802"
        SQLstr = SQLstr & ",tb1.H204902 As tb1_H204902"
        SQLstr = SQLstr & ",tb1.H204602 As tb1_H204602"
        SQLstr = SQLstr & ",tb1.H204702 As tb1_H204702"
        SQLstr = SQLstr & ",tb1.H204003 As tb1_H204003"
        SQLstr = SQLstr & ",tb1.H204103 As tb1_H204103"
        SQLstr = SQLstr & ",tb1.H204303 As tb1_H204303"
        SQLstr = SQLstr & ",tb1.H204403 As tb1_H204403"
        SQLstr = SQLstr & ",tb1.H204803 As tb1_H204803"
        SQLstr = SQLstr & ",tb1.H204903 As tb1_H204903"
        SQLstr = SQLstr & ",tb1.H204603 As tb1_H204603"
        SQLstr = SQLstr & ",tb1.H204703 As tb1_H204703"
        SQLstr = SQLstr & ",tb1.H204004 As tb1_H204004"
        SQLstr = SQLstr & ",tb1.H204104 As tb1_H204104"
        SQLstr = SQLstr & ",tb1.H204304 As tb1_H204304"
        SQLstr = SQLstr & ",tb1.H204404 As tb1_H204404"
        SQLstr = SQLstr & ",tb1.H204804 As tb1_H204804"
        SQLstr = SQLstr & ",tb1.H204904 As tb1_H204904"
        SQLstr = SQLstr & ",tb1.H204604 As tb1_H204604"
        SQLstr = SQLstr & ",tb1.H204704 As tb1_H204704"
        SQLstr = SQLstr & ",tb1.H204005 As tb1_H204005"
        SQLstr = SQLstr & ",tb1.H204105 As tb1_H204105"
        SQLstr = SQLstr & ",tb1.H204305 As tb1_H204305"
        SQLstr = SQLstr & ",tb1.H204405 As tb1_H204405"
        SQLstr = SQLstr & ",tb1.H204805 As tb1_H204805"
        SQLstr = SQLstr & ",tb1.H204905 As tb1_H204905"
        SQLstr = SQLstr & ",tb1.H204605 As tb1_H204605"
        SQLstr = SQLstr & ",tb1.H204705 As tb1_H204705"
        SQLstr = SQLstr & ",tb1.H204006 As tb1_H204006"
        SQLstr = SQLstr & ",tb1.H204106 As tb1_H204106"
        SQLstr = SQLstr & ",tb1.H204306 As tb1_H204306"
        SQLstr = SQLstr & ",tb1.H204406 As tb1_H204406"
        SQLstr = SQLstr & ",tb1.H204806 As tb1_H204806"
        SQLstr = SQLstr & ",tb1.H204906 As tb1_H204906"
        SQLstr = SQLstr & ",tb1.H204606 As tb1_H204606"
        SQLstr = SQLstr & ",tb1.H204706 As tb1_H204706"
        SQLstr = SQLstr & ",tb1.H204007 As tb1_H204007"
        SQLstr = SQLstr & ",tb1.H204107 As tb1_H204107"
        SQLstr = SQLstr & ",tb1.H204307 As tb1_H204307"
        SQLstr = SQLstr & ",tb1.H204407 As tb1_H204407"
        SQLstr = SQLstr & ",tb1.H204807 As tb1_H204807"
        SQLstr = SQLstr & ",tb1.H204907 As tb1_H204907"
        SQLstr = SQLstr & ",tb1.H204607 As tb1_H204607"
        SQLstr = SQLstr & ",tb1.H204707 As tb1_H204707"
        SQLstr = SQLstr & ",tb1.H204008 As tb1_H204008"
        SQLstr = SQLstr & ",tb1.H204108 As tb1_H204108"
        SQLstr = SQLstr & ",tb1.H204308 As tb1_H204308"
        SQLstr = SQLstr & ",tb1.H204408 As tb1_H204408"
        SQLstr = SQLstr & ",tb1.H204808 As tb1_H204808"
        SQLstr = SQLstr & ",tb1.H204908 As tb1_H204908"
        SQLstr = SQLstr & ",tb1.H204608 As tb1_H204608"
        SQLstr = SQLstr & ",tb1.H204708 As tb1_H204708"
        SQLstr = SQLstr & ",tb1.H204009 As tb1_H204009"
        SQLstr = SQLstr & ",tb1.H204109 As tb1_H204109"
        SQLstr = SQLstr & ",tb1.H204309 As tb1_H204309"
        SQLstr = SQLstr & ",tb1.H204409 As tb1_H204409"
        SQLstr = SQLstr & ",tb1.H204809 As tb1_H204809"
        SQLstr = SQLstr & ",tb1.H204909 As tb1_H204909"
        SQLstr = SQLstr & ",tb1.H204609 As tb1_H204609"
        SQLstr = SQLstr & ",tb1.H204709 As tb1_H204709"
        ' The six H217x columns come after the nine groups, in the order 1,3,4,8,9,7. They are
        ' written through unchanged at the end of each line.
        SQLstr = SQLstr & ",tb1.H2171 As tb1_H2171"
        SQLstr = SQLstr & ",tb1.H2173 As tb1_H2173"
        SQLstr = SQLstr & ",tb1.H2174 As tb1_H2174"
        SQLstr = SQLstr & ",tb1.H2178 As tb1_H2178"
        SQLstr = SQLstr & ",tb1.H2179 As tb1_H2179"
        SQLstr = SQLstr & ",tb1.H2177 As tb1_H2177"

        SQLstr = SQLstr & " from HENY08031A As tb1 "
        ' The year is the only text parameter in the query; doubling single quotes keeps a value
        ' such as O'X inside the literal.
        SQLstr = SQLstr & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' "
        ' Val turns the prefecture number into a plain number: "13" gives 13, "13a" gives 13, and
        ' an empty or non-numeric string gives 0, which then matches only TCD=0.
        SQLstr = SQLstr & " and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " "
        ' g選択 is placed into the SQL as a literal, so for 0 the text reads "... HCD=<n> and 0=0"
        ' and the second branch becomes "0=1", which is false.
        SQLstr = SQLstr & " and  ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0)"
        ' For g選択=1 the correlated subquery reads SEL from the insurer master for the same TCD and
        ' HCD. A row with no master entry yields NULL and is left out.
        SQLstr = SQLstr & " or  ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1))"

        ' Restricting HCD to 300 through 887 also means every exported code already has three
        ' digits, so the "000" format below never adds padding.
        SQLstr = SQLstr & " and tb1.HCD between 300 and 887 "

        ' The output is sorted by year and then by insurer code. With a single year, the lines
        ' come out in insurer-code order.
        SQLstr = SQLstr & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        Dim editTextW As String = ""

        ' This False is only the default. Every exit path below either reaches the True assignment
        ' or throws.
        HY0703ZCV = False

        ' Code page 932 is the Windows Japanese encoding. The header labels and insurer names are
        ' written in it, so a reader of the file must decode with the same code page.
        Dim ENC As System.Text.Encoding = System.Text.Encoding.GetEncoding(932) '③
        ' Passing False for append truncates any existing file at pPATH, so each call starts a
        ' fresh file.
        sw = New System.IO.StreamWriter(pPATH, False, ENC) '③
        fileOpen = True


        ' Everything from the header to the normal close is inside the Try. That way, the Finally
        ' block still closes the writer and disposes the reader when a row fails partway through.
        Try

            '見出し
            editTextW = ""

            ' Every header label is wrapped in double quotes. The data lines quote only the text
            ' fields: the year, the insurer name and the H20400n values.
            editTextW = editTextW & """" & "年度" & """"
            editTextW = editTextW & "," & """" & "保険者番号" & """"
            editTextW = editTextW & "," & """" & "保険者名" & """"
            ' The labels rename the selected columns by rule: column H204xyz is labelled "H2" plus
            ' (z+3) plus x. For example, H204103 has x=1 and z=3, so it becomes "H2061", and
            ' H204609 becomes "H2126".
            editTextW = editTextW & "," & """" & "H2040" & """"
            editTextW = editTextW & "," & """" & "H2041" & """"
            editTextW = editTextW & "," & """" & "H2043" & """"
            editTextW = editTextW & "," & """" & "H2044" & """"
            editTextW = editTextW & "," & """" & "H2048" & """"
            editTextW = editTextW & "," & """" & "H2049" & """"
            editTextW = editTextW & "," & """" & "H2046" & """"
            editTextW = editTextW & "," & """" & "H2047" & """"
            editTextW = editTextW & "," & """" & "H2050" & """"
            editTextW = editTextW & "," & """" & "H2051" & """"
            editTextW = editTextW & "," & """" & "H2053" & """"
            editTextW = editTextW & "," & """" & "H2054" & """"
            editTextW = editTextW & "," & """" & "H2058" & """"
            editTextW = editTextW & "," & """" & "H2059" & """"
            editTextW = editTextW & "," & """" & "H2056" & """"
            editTextW = editTextW & "," & """" & "H2057" & """"
            editTextW = editTextW & "," & """" & "H2060" & """"
            editTextW = editTextW & "," & """" & "H2061" & """"
            editTextW = editTextW & "," & """" & "H2063" & """"
            editTextW = editTextW & "," & """" & "H2064" & """"
            editTextW = editTextW & "," & """" & "H2068" & """"
            editTextW = editTextW & "," & """" & "H2069" & """"
            editTextW = editTextW & "," & """" & "H2066" & """"
            editTextW = editTextW & "," & """" & "H2067" & """"
            editTextW = editTextW & "," & """" & "H2070" & """"
            editTextW = editTextW & "," & """" & "H2071" & """"
            editTextW = editTextW & "," & """" & "H2073" & """"
            editTextW = editTextW & "," & """" & "H2074" & """"
            editTextW = editTextW & "," & """" & "H2078" & """"
            editTextW = editTextW & "," & """" & "H2079" & """"
            editTextW = editTextW & "," & """" & "H2076" & """"
            editTextW = editTextW & "," & """" & "H2077" & """"
            editTextW = editTextW & "," & """" & "H2080" & """"
            editTextW = editTextW & "," & """" & "H2081" & """"
            editTextW = editTextW & "," & """" & "H2083" & """"
            editTextW = editTextW & "," & """" & "H2084" & """"
            editTextW = editTextW & "," & """" & "H2088" & """"
            editTextW = editTextW & "," & """" & "H2089" & """"
            editTextW = editTextW & "," & """" & "H2086" & """"
            editTextW = editTextW & "," & """" & "H2087" & """"
            editTextW = editTextW & "," & """" & "H2090" & """"
            editTextW = editTextW & "," & """" & "H2091" & """"
            editTextW = editTextW & "," & """" & "H2093" & """"
            editTextW = editTextW & "," & """" & "H2094" & """"
            editTextW = editTextW & "," & """" & "H2098" & """"
            editTextW = editTextW & "," & """" & "H2099" & """"
            editTextW = editTextW & "," & """" & "H2096" & """"
            editTextW = editTextW & "," & """" & "H2097" & """"
            editTextW = editTextW & "," & """" & "H2100" & """"
            editTextW = editTextW & "," & """" & "H2101" & """"
            editTextW = editTextW & "," & """" & "H2103" & """"
            editTextW = editTextW & "," & """" & "H2104" & """"
            editTextW = editTextW & "," & """" & "H2108" & """"
            editTextW = editTextW & "," & """" & "H2109" & """"
            editTextW = editTextW & "," & """" & "H2106" & """"
            editTextW = editTextW & "," & """" & "H2107" & """"
            editTextW = editTextW & "," & """" & "H2110" & """"
            editTextW = editTextW & "," & """" & "H2111" & """"
            editTextW = editTextW & "," & """" & "H2113" & """"
            editTextW = editTextW & "," & """" & "H2114" & """"
            editTextW = editTextW & "," & """" & "H2118" & """"
            editTextW = editTextW & "," & """" & "H2119" & """"
            editTextW = editTextW & "," & """" & "H2116" & """"
            editTextW = editTextW & "," & """" & "H2117" & """"
            editTextW = editTextW & "," & """" & "H2120" & """"
            editTextW = editTextW & "," & """" & "H2121" & """"
            editTextW = editTextW & "," & """" & "H2123" & """"
            editTextW = editTextW & "," & """" & "H2124" & """"
            editTextW = editTextW & "," & """" & "H2128" & """"
            editTextW = editTextW & "," & """" & "H2129" & """"
            editTextW = editTextW & "," & """" & "H2126" & """"
            editTextW = editTextW & "," & """" & "H2127" & """"

            ' The H217x labels match their column names exactly and follow the same 1,3,4,8,9,7
            ' order as the SELECT.
            editTextW = editTextW & "," & """" & "H2171" & """"
            editTextW = editTextW & "," & """" & "H2173" & """"
            editTextW = editTextW & "," & """" & "H2174" & """"
            editTextW = editTextW & "," & """" & "H2178" & """"
            editTextW = editTextW & "," & """" & "H2179" & """"
            editTextW = editTextW & "," & """" & "H2177" & """"


            ' The header goes out unmodified, while each data line passes through CNM_CUT first.
            sw.WriteLine(editTextW)

            ' The reader stays open until the Finally block disposes it. Each value is read by its
            ' tb1_ alias, so renaming an alias in the SELECT breaks the matching dr(...) lookup.
            dr = DBJ.ExecuteSql2(SQLstr, -1)
            If dr.HasRows Then
                While dr.Read

                    editTextW = ""

                    ' A year value equal to 2019/01/01 is moved forward five months, to
                    ' 2019/06/01, before the Japanese-era conversion. Any other year is converted
                    ' as stored.
                    If dr("tb1_NENDO") = "2019/01/01" Then
                        editTextW = editTextW & """" & GetWareki2(DateAdd("M", 5, dr("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        editTextW = editTextW & """" & GetWareki2(dr("tb1_NENDO"), "ggJJ年度") & """"
                    End If

                    ' HCD goes through Val and the "000" format, so a stored 305 or 305.0 is
                    ' written as 305, with no quotes.
                    editTextW = editTextW & "," & Val(dr("tb1_HCD")).ToString("000")

                    ' The insurer name is looked up in the master by TCD and HCD, with up to three
                    ' identical Refer calls per row. A DBNull or empty name writes an empty field;
                    ' otherwise the name is written inside double quotes.
                    editTextW = editTextW & "," & If(Not IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))), If(Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD")) & """", ""), "")

                    ' The H20400n field of each group is text: DBNull or an empty string gives an
                    ' empty field, and anything else is written in double quotes. The same pattern
                    ' repeats for suffixes 02 to 09.
                    editTextW = editTextW & "," & If(IsDBNull(dr("tb1_H204001")), "", If(dr("tb1_H204001") <> "", """" & dr("tb1_H204001") & """", ""))
                    ' The 1,3,4,8,9 and 7 fields of each group are concatenated exactly as the
                    ' reader returns them, with no quoting or number formatting.
                    editTextW = editTextW & "," & dr("tb1_H204101")
                    editTextW = editTextW & "," & dr("tb1_H204301")
                    editTextW = editTextW & "," & dr("tb1_H204401")
                    editTextW = editTextW & "," & dr("tb1_H204801")
                    editTextW = editTextW & "," & dr("tb1_H204901")
                    ' The H20460n field of each group is parsed as a Decimal and written with
                    ' exactly four decimals, so 1.5 becomes 1.5000 and 2 becomes 2.0000. A value
                    ' that can't be parsed raises an exception, which the Catch rewraps.
                    editTextW = editTextW & "," & Decimal.Parse(dr("tb1_H204601")).ToString("0.0000")
                    editTextW = editTextW & "," & dr("tb1_H204701")
                    editTextW = editTextW & "," & If(IsDBNull(dr("tb1_H204002")), "", If(dr("tb1_H204002") <> "", """" & dr("tb1_H204002") & """", ""))
                    editTextW = editTextW & "," & dr("tb1_H204102")
                    editTextW = editTextW & "," & dr("tb1_H204302")
                    editTextW = editTextW & "," & dr("tb1_H204402")
                    editTextW = editTextW & "," & dr("tb1_H204802")
                    editTextW = editTextW & "," & dr("tb1_H204902")
                    editTextW = editTextW & "," & Decimal.Parse(dr("tb1_H204602")).ToString("0.0000")
                    editTextW = editTextW & "," & dr("tb1_H204702")
                    editTextW = editTextW & "," & If(IsDBNull(dr("tb1_H204003")), "", If(dr("tb1_H204003") <> "", """" & dr("tb1_H204003") & """", ""))
                    editTextW = editTextW & "," & dr("tb1_H204103")
                    editTextW = editTextW & "," & dr("tb1_H204303")
                    editTextW = editTextW & "," & dr("tb1_H204403")
                    editTextW = editTextW & "," & dr("tb1_H204803")
                    editTextW = editTextW & "," & dr("tb1_H204903")
                    editTextW = editTextW & "," & Decimal.Parse(dr("tb1_H204603")).ToString("0.0000")
                    editTextW = editTextW & "," & dr("tb1_H204703")
                    editTextW = editTextW & "," & If(IsDBNull(dr("tb1_H204004")), "", If(dr("tb1_H204004") <> "", """" & dr("tb1_H204004") & """", ""))
                    editTextW = editTextW & "," & dr("tb1_H204104")
                    editTextW = editTextW & "," & dr("tb1_H204304")
                    editTextW = editTextW & "," & dr("tb1_H204404")
                    editTextW = editTextW & "," & dr("tb1_H204804")
                    editTextW = editTextW & "," & dr("tb1_H204904")
                    editTextW = editTextW & "," & Decimal.Parse(dr("tb1_H204604")).ToString("0.0000")
                    editTextW = editTextW & "," & dr("tb1_H204704")
                    editTextW = editTextW & "," & If(IsDBNull(dr("tb1_H204005")), "", If(dr("tb1_H204005") <> "", """" & dr("tb1_H204005") & """", ""))
                    editTextW = editTextW & "," & dr("tb1_H204105")
                    editTextW = editTextW & "," & dr("tb1_H204305")
                    editTextW = editTextW & "," & dr("tb1_H204405")
                    editTextW = editTextW & "," & dr("tb1_H204805")
                    editTextW = editTextW & "," & dr("tb1_H204905")
                    editTextW = editTextW & "," & Decimal.Parse(dr("tb1_H204605")).ToString("0.0000")
                    editTextW = editTextW & "," & dr("tb1_H204705")
                    editTextW = editTextW & "," & If(IsDBNull(dr("tb1_H204006")), "", If(dr("tb1_H204006") <> "", """" & dr("tb1_H204006") & """", ""))
                    editTextW = editTextW & "," & dr("tb1_H204106")
                    editTextW = editTextW & "," & dr("tb1_H204306")
                    editTextW = editTextW & "," & dr("tb1_H204406")
                    editTextW = editTextW & "," & dr("tb1_H204806")
                    editTextW = editTextW & "," & dr("tb1_H204906")
                    editTextW = editTextW & "," & Decimal.Parse(dr("tb1_H204606")).ToString("0.0000")
                    editTextW = editTextW & "," & dr("tb1_H204706")
                    editTextW = editTextW & "," & If(IsDBNull(dr("tb1_H204007")), "", If(dr("tb1_H204007") <> "", """" & dr("tb1_H204007") & """", ""))
                    editTextW = editTextW & "," & dr("tb1_H204107")
                    editTextW = editTextW & "," & dr("tb1_H204307")
                    editTextW = editTextW & "," & dr("tb1_H204407")
                    editTextW = editTextW & "," & dr("tb1_H204807")
                    editTextW = editTextW & "," & dr("tb1_H204907")
                    editTextW = editTextW & "," & Decimal.Parse(dr("tb1_H204607")).ToString("0.0000")
                    editTextW = editTextW & "," & dr("tb1_H204707")
                    editTextW = editTextW & "," & If(IsDBNull(dr("tb1_H204008")), "", If(dr("tb1_H204008") <> "", """" & dr("tb1_H204008") & """", ""))
                    editTextW = editTextW & "," & dr("tb1_H204108")
                    editTextW = editTextW & "," & dr("tb1_H204308")
                    editTextW = editTextW & "," & dr("tb1_H204408")
                    editTextW = editTextW & "," & dr("tb1_H204808")
                    editTextW = editTextW & "," & dr("tb1_H204908")
                    editTextW = editTextW & "," & Decimal.Parse(dr("tb1_H204608")).ToString("0.0000")
                    editTextW = editTextW & "," & dr("tb1_H204708")
                    editTextW = editTextW & "," & If(IsDBNull(dr("tb1_H204009")), "", If(dr("tb1_H204009") <> "", """" & dr("tb1_H204009") & """", ""))
                    editTextW = editTextW & "," & dr("tb1_H204109")
                    editTextW = editTextW & "," & dr("tb1_H204309")
                    editTextW = editTextW & "," & dr("tb1_H204409")
                    editTextW = editTextW & "," & dr("tb1_H204809")
                    editTextW = editTextW & "," & dr("tb1_H204909")
                    editTextW = editTextW & "," & Decimal.Parse(dr("tb1_H204609")).ToString("0.0000")
                    editTextW = editTextW & "," & dr("tb1_H204709")


                    ' These six values close the line, so each data line has 81 fields: year,
                    ' code, name, 72 group fields and these 6, the same count as the header.
                    editTextW = editTextW & "," & dr("tb1_H2171")
                    editTextW = editTextW & "," & dr("tb1_H2173")
                    editTextW = editTextW & "," & dr("tb1_H2174")
                    editTextW = editTextW & "," & dr("tb1_H2178")
                    editTextW = editTextW & "," & dr("tb1_H2179")
                    editTextW = editTextW & "," & dr("tb1_H2177")

                    ' The count goes up only after the line has been written, so a row that throws
                    ' during formatting is not counted.
                    sw.WriteLine(CNM_CUT(editTextW))
                    saveCnt = saveCnt + 1
                End While
            End If

            ' Clearing fileOpen right after the normal close keeps the Finally block from closing
            ' the writer a second time.
            sw.Close()
            fileOpen = False

        Catch ex As Exception
            ' The method name is prefixed to the message and the original exception is kept as the
            ' inner exception. The Finally block still runs before the exception leaves the
            ' method.
            Throw New Exception("HY0703ZCV " & ex.Message, ex)
        Finally

            ' This close only happens on the exception path. It flushes whatever lines were
            ' already written, so a failed run can leave a partial file.
            If fileOpen = True Then
                sw.Close()
            End If

            ' A run with no data lines removes the header-only file, so callers see no file at
            ' all. When a run fails after some lines, the count is above zero, so the partial file
            ' stays and is counted.
            If saveCnt = 0 And System.IO.File.Exists(pPATH) = True Then
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT is a total shared across calls. Each successful or partly written export
                ' adds its line count here.
                HENCNT = HENCNT + saveCnt
            End If

            ' The reader is disposed last, after the file handling, whether the loop finished or
            ' threw.
            If dr IsNot Nothing Then dr.Dispose()

        End Try


        ' Reached only when no exception escaped the Try block, including the case where the query
        ' returned no rows and the file was deleted.
        HY0703ZCV = True

    End Function


End Class
