' Exports rows of HENY06 for one NENDO and one TCD to a CSV file written in code page 932, with
' one data line for each returned row whose HCD lies between 300 and 887. HY05CV builds a single
' SELECT whose filter picks either one given HCD or every HCD flagged in 保険者マスタ. It then writes a
' fixed header line and streams the reader's rows into the file, formatting each field. Each row
' is assembled in sBuff, passed through CNM_CUT and written, while cnt counts data lines. The
' Finally block decides the result on disk: if no data lines were written the file is deleted,
' otherwise the count is added to HENCNT.
Imports SELNETIX.CommonConst

Imports System.Data.OleDb

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' ＨＹ０５ＣＶ連携ファイル作成処理
    ''' </summary>
    Public Function HY05CV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' DR is assigned only after the header has been written; the Finally block disposes it if
        ' it was ever assigned, including when the query or a read throws.
        Dim DR As System.Data.Odbc.OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim SQLw As String = ""
        Dim sw As IO.StreamWriter = Nothing
        Dim sBuff As String
        ' fileOpen tracks whether sw still needs closing. It is set right after the writer is
        ' created and cleared after the normal Close, so the Finally block closes the writer only
        ' on the exception path and never twice.
        Dim fileOpen As Boolean = False

        ' Counts data lines only, not the header. In the Finally block, zero means the file is
        ' deleted and any other value is added to HENCNT.
        Dim cnt As Integer = 0

        ' The select list fetches TCD, NENDO and HCD, then 136 columns named H001 + k + jj, with k
        ' running 1 to 8 inside each jj from 01 to 17, then H0188. Every column is aliased with a
        ' tb1_ prefix because the row-writing code reads fields by those aliases.
        SQL = "SELECT "
        SQL += " tb1.TCD As tb1_TCD"
        SQL += ",tb1.NENDO As tb1_NENDO"
        SQL += ",tb1.HCD As tb1_HCD"
        SQL += ",tb1.H001101 As tb1_H001101"
        SQL += ",tb1.H001201 As tb1_H001201"
        SQL += ",tb1.H001301 As tb1_H001301"
        SQL += ",tb1.H001401 As tb1_H001401"
        SQL += ",tb1.H001501 As tb1_H001501"
        SQL += ",tb1.H001601 As tb1_H001601"
        SQL += ",tb1.H001701 As tb1_H001701"
        SQL += ",tb1.H001801 As tb1_H001801"
        SQL += ",tb1.H001102 As tb1_H001102"
        SQL += ",tb1.H001202 As tb1_H001202"
        SQL += ",tb1.H001302 As tb1_H001302"
        SQL += ",tb1.H001402 As tb1_H001402"
        SQL += ",tb1.H001502 As tb1_H001502"
        SQL += ",tb1.H001602 As tb1_H001602"
        SQL += ",tb1.H001702 As tb1_H001702"
        SQL += ",tb1.H001802 As tb1_H001802"
        SQL += ",tb1.H001103 As tb1_H001103"
        SQL += ",tb1.H001203 As tb1_H001203"
        SQL += ",tb1.H001303 As tb1_H001303"
        SQL += ",tb1.H001403 As tb1_H001403"
        SQL += ",tb1.H001503 As tb1_H001503"
        SQL += ",tb1.H001603 As tb1_H001603"
        SQL += ",tb1.H001703 As tb1_H001703"
        SQL += ",tb1.H001803 As tb1_H001803"
        SQL += ",tb1.H001104 As tb1_H001104"
        SQL += ",tb1.H001204 As tb1_H001204"
        SQL += ",tb1.H001304 As tb1_H001304"
        SQL += ",tb1.H001404 As tb1_H001404"
        SQL += ",tb1.H001504 As tb1_H001504"
        SQL += ",tb1.H001604 As tb1_H001604"
        SQL += ",tb1.H001704 As tb1_H001704"
        SQL += ",tb1.H001804 As tb1_H001804"
        SQL += ",tb1.H001105 As tb1_H001105"
        SQL += ",tb1.H001205 As tb1_H001205"
        SQL += ",tb1.H001305 As tb1_H001305"
        SQL += ",tb1.H001405 As tb1_H001405"
        SQL += ",tb1.H001505 As tb1_H001505"
        SQL += ",tb1.H001605 As tb1_H001605"
        SQL += ",tb1.H001705 As tb1_H001705"
        SQL += ",tb1.H001805 As tb1_H001805"
        SQL += ",tb1.H001106 As tb1_H001106"
        SQL += ",tb1.H001206 As tb1_H001206"
        SQL += ",tb1.H001306 As tb1_H001306"
        SQL += ",tb1.H001406 As tb1_H001406"
        SQL += ",tb1.H001506 As tb1_H001506"
        SQL += ",tb1.H001606 As tb1_H001606"
        SQL += ",tb1.H001706 As tb1_H001706"
        SQL += ",tb1.H001806 As tb1_H001806"
        SQL += ",tb1.H001107 As tb1_H001107"
        SQL += ",tb1.H001207 As tb1_H001207"
        SQL += ",tb1.H001307 As tb1_H001307"
        SQL += ",tb1.H001407 As tb1_H001407"
        SQL += ",tb1.H001507 As tb1_H001507"
        SQL += ",tb1.H001607 As tb1_H001607"
        SQL += ",tb1.H001707 As tb1_H001707"
        SQL += ",tb1.H001807 As tb1_H001807"
        SQL += ",tb1.H001108 As tb1_H001108"
        SQL += ",tb1.H001208 As tb1_H001208"
        SQL += ",tb1.H001308 As tb1_H001308"
        SQL += ",tb1.H001408 As tb1_H001408"
        SQL += ",tb1.H001508 As tb1_H001508"
        SQL += ",tb1.H001608 As tb1_H001608"
        SQL += ",tb1.H001708 As tb1_H001708"
        SQL += ",tb1.H001808 As tb1_H001808"
        SQL += ",tb1.H001109 As tb1_H001109"
        SQL += ",tb1.H001209 As tb1_H001209"
        SQL += ",tb1.H001309 As tb1_H001309"
        SQL += ",tb1.H001409 As tb1_H001409"
        SQL += ",tb1.H001509 As tb1_H001509"
        SQL += ",tb1.H001609 As tb1_H001609"
        SQL += ",tb1.H001709 As tb1_H001709"
        SQL += ",tb1.H001809 As tb1_H001809"
        SQL += ",tb1.H001110 As tb1_H001110"
        SQL += ",tb1.H001210 As tb1_H001210"
        SQL += ",tb1.H001310 As tb1_H001310"
        SQL += ",tb1.H001410 As tb1_H001410"
        SQL += ",tb1.H001510 As tb1_H001510"
        SQL += ",tb1.H001610 As tb1_H001610"
        SQL += ",tb1.H001710 As tb1_H001710"
        SQL += ",tb1.H001810 As tb1_H001810"
        SQL += ",tb1.H001111 As tb1_H001111"
        SQL += ",tb1.H001211 As tb1_H001211"
        SQL += ",tb1.H001311 As tb1_H001311"
        SQL += ",tb1.H001411 As tb1_H001411"
        SQL += ",tb1.H001511 As tb1_H001511"
        SQL += ",tb1.H001611 As tb1_H001611"
        SQL += ",tb1.H001711 As tb1_H001711"
        SQL += ",tb1.H001811 As tb1_H001811"
        SQL += ",tb1.H001112 As tb1_H001112"
        SQL += ",tb1.H001212 As tb1_H001212"
        SQL += ",tb1.H001312 As tb1_H001312"
        SQL += ",tb1.H001412 As tb1_H001412"
        SQL += ",tb1.H001512 As tb1_H001512"
        SQL += ",tb1.H001612 As tb1_H001612"
        SQL += ",tb1.H001712 As tb1_H001712"
        SQL += ",tb1.H001812 As tb1_H001812"
        SQL += ",tb1.H001113 As tb1_H001113"
        SQL += ",tb1.H001213 As tb1_H001213"
        SQL += ",tb1.H001313 As tb1_H001313"
        SQL += ",tb1.H001413 As tb1_H001413"
        SQL += ",tb1.H001513 As tb1_H001513"
        SQL += ",tb1.H001613 As tb1_H001613"
        SQL += ",tb1.H001713 As tb1_H001713"
        SQL += ",tb1.H001813 As tb1_H001813"
        SQL += ",tb1.H001114 As tb1_H001114"
        SQL += ",tb1.H001214 As tb1_H001214"
        SQL += ",tb1.H001314 As tb1_H001314"
        SQL += ",tb1.H001414 As tb1_H001414"
        SQL += ",tb1.H001514 As tb1_H001514"
        SQL += ",tb1.H001614 As tb1_H001614"
        SQL += ",tb1.H001714 As tb1_H001714"
        SQL += ",tb1.H001814 As tb1_H001814"
        SQL += ",tb1.H001115 As tb1_H001115"
        SQL += ",tb1.H001215 As tb1_H001215"
        SQL += ",tb1.H001315 As tb1_H001315"
        SQL += ",tb1.H001415 As tb1_H001415"
        SQL += ",tb1.H001515 As tb1_H001515"
        SQL += ",tb1.H001615 As tb1_H001615"
        SQL += ",tb1.H001715 As tb1_H001715"
        SQL += ",tb1.H001815 As tb1_H001815"
        SQL += ",tb1.H001116 As tb1_H001116"
        SQL += ",tb1.H001216 As tb1_H001216"
        SQL += ",tb1.H001316 As tb1_H001316"
        SQL += ",tb1.H001416 As tb1_H001416"
        SQL += ",tb1.H001516 As tb1_H001516"
        SQL += ",tb1.H001616 As tb1_H001616"
        SQL += ",tb1.H001716 As tb1_H001716"
        SQL += ",tb1.H001816 As tb1_H001816"
        SQL += ",tb1.H001117 As tb1_H001117"
        SQL += ",tb1.H001217 As tb1_H001217"
        SQL += ",tb1.H001317 As tb1_H001317"
        SQL += ",tb1.H001417 As tb1_H001417"
        SQL += ",tb1.H001517 As tb1_H001517"
        SQL += ",tb1.H001617 As tb1_H001617"
        SQL += ",tb1.H001717 As tb1_H001717"
        SQL += ",tb1.H001817 As tb1_H001817"
        SQL += ",tb1.H0188 As tb1_H0188"
        SQL += " from HENY06 As tb1 "
        ' NENDO is compared as quoted text with single quotes doubled. TCD and HCD parameters pass
        ' through Val, so "13" or "13abc" gives 13 and a non-numeric string gives 0. g選択 is pasted
        ' in as a literal: 0 makes only the single-HCD branch true ("0=0"), 1 makes only the
        ' branch true that takes every HCD whose 保険者マスタ SEL is 1 for the same TCD, and any other
        ' value makes both false so no rows return. The BETWEEN bound applies to both branches.
        SQL += " where tb1.NENDO='" & pﾈﾝﾄﾞ.Replace("'", "''") & "' " _
             & " and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " _
             & " and  ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or  ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " _
             & " and " & g選択 & "=1)) " _
             & "and tb1.HCD between 300 and 887 "

        ' Sorting by NENDO then HCD fixes the line order; for a single NENDO, lines come out by
        ' ascending HCD, for example 301 before 350.
        SQL += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' The result stays False until the last statement. Since every failure inside Try is
        ' rethrown, a caller receives either True or an exception.
        HY05CV = False

        ' Code page 932 is the Japanese Shift_JIS code page, so both the header and the data are
        ' written in that encoding.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' The False argument overwrites any existing file at pPATH. Because the writer is created
        ' before Try, a failure to open the path propagates without the HY05CV prefix and without
        ' the Finally cleanup.
        sw = New System.IO.StreamWriter(pPATH, False, enc)
        fileOpen = True
        Try
            ' sBuff is reused as the line buffer, first for the header and then for each data
            ' line, and is reset to empty before each one.
            sBuff = ""
            ' The header begins with 年度, 保険者番号 and 保険者名, each in double quotes. Its column order
            ' must match the data line built below, field for field.
            sBuff += """年度"""
            sBuff += ",""保険者番号"""
            sBuff += ",""保険者名"""

            ' Header names follow "H0" + jj + k while the selected columns follow H001 + k + jj:
            ' H0011 to H0018 label H001101 to H001801, H0021 labels H001102, and so on up to H0178
            ' for H001817, 136 names in all.
            sBuff += ",""H0011"""
            sBuff += ",""H0012"""
            sBuff += ",""H0013"""
            sBuff += ",""H0014"""
            sBuff += ",""H0015"""
            sBuff += ",""H0016"""
            sBuff += ",""H0017"""
            sBuff += ",""H0018"""

            sBuff += ",""H0021"""
            sBuff += ",""H0022"""
            sBuff += ",""H0023"""
            sBuff += ",""H0024"""
            sBuff += ",""H0025"""
            sBuff += ",""H0026"""
            sBuff += ",""H0027"""
            sBuff += ",""H0028"""

            sBuff += ",""H0031"""
            sBuff += ",""H0032"""
            sBuff += ",""H0033"""
            sBuff += ",""H0034"""
            sBuff += ",""H0035"""
            sBuff += ",""H0036"""
            sBuff += ",""H0037"""
            sBuff += ",""H0038"""

            sBuff += ",""H0041"""
            sBuff += ",""H0042"""
            sBuff += ",""H0043"""
            sBuff += ",""H0044"""
            sBuff += ",""H0045"""
            sBuff += ",""H0046"""
            sBuff += ",""H0047"""
            sBuff += ",""H0048"""

            sBuff += ",""H0051"""
            sBuff += ",""H0052"""
            sBuff += ",""H0053"""
            sBuff += ",""H0054"""
            sBuff += ",""H0055"""
            sBuff += ",""H0056"""
            sBuff += ",""H0057"""
            sBuff += ",""H0058"""

            sBuff += ",""H0061"""
            sBuff += ",""H0062"""
            sBuff += ",""H0063"""
            sBuff += ",""H0064"""
            sBuff += ",""H0065"""
            sBuff += ",""H0066"""
            sBuff += ",""H0067"""
            sBuff += ",""H0068"""

            sBuff += ",""H0071"""
            sBuff += ",""H0072"""
            sBuff += ",""H0073"""
            sBuff += ",""H0074"""
            sBuff += ",""H0075"""
            sBuff += ",""H0076"""
            sBuff += ",""H0077"""
            sBuff += ",""H0078"""

            sBuff += ",""H0081"""
            sBuff += ",""H0082"""
            sBuff += ",""H0083"""
            sBuff += ",""H0084"""
            sBuff += ",""H0085"""
            sBuff += ",""H0086"""
            sBuff += ",""H0087"""
            sBuff += ",""H0088"""

            sBuff += ",""H0091"""
            sBuff += ",""H0092"""
            sBuff += ",""H0093"""
            sBuff += ",""H0094"""
            sBuff += ",""H0095"""
            sBuff += ",""H0096"""
            sBuff += ",""H0097"""
            sBuff += ",""H0098"""

            sBuff += ",""H0101"""
            sBuff += ",""H0102"""
            sBuff += ",""H0103"""
            sBuff += ",""H0104"""
            sBuff += ",""H0105"""
            sBuff += ",""H0106"""
            sBuff += ",""H0107"""
            sBuff += ",""H0108"""

            sBuff += ",""H0111"""
            sBuff += ",""H0112"""
            sBuff += ",""H0113"""
            sBuff += ",""H0114"""
            sBuff += ",""H0115"""
            sBuff += ",""H0116"""
            sBuff += ",""H0117"""
            sBuff += ",""H0118"""

            sBuff += ",""H0121"""
            sBuff += ",""H0122"""
            sBuff += ",""H0123"""
            sBuff += ",""H0124"""
            sBuff += ",""H0125"""
            sBuff += ",""H0126"""
            sBuff += ",""H0127"""
            sBuff += ",""H0128"""

            sBuff += ",""H0131"""
            sBuff += ",""H0132"""
            sBuff += ",""H0133"""
            sBuff += ",""H0134"""
            sBuff += ",""H0135"""
            sBuff += ",""H0136"""
            sBuff += ",""H0137"""
            sBuff += ",""H0138"""

            sBuff += ",""H0141"""
            sBuff += ",""H0142"""
            sBuff += ",""H0143"""
            sBuff += ",""H0144"""
            sBuff += ",""H0145"""
            sBuff += ",""H0146"""
            sBuff += ",""H0147"""
            sBuff += ",""H0148"""

            sBuff += ",""H0151"""
            sBuff += ",""H0152"""
            sBuff += ",""H0153"""
            sBuff += ",""H0154"""
            sBuff += ",""H0155"""
            sBuff += ",""H0156"""
            sBuff += ",""H0157"""
            sBuff += ",""H0158"""

            sBuff += ",""H0161"""
            sBuff += ",""H0162"""
            sBuff += ",""H0163"""
            sBuff += ",""H0164"""
            sBuff += ",""H0165"""
            sBuff += ",""H0166"""
            sBuff += ",""H0167"""
            sBuff += ",""H0168"""

            sBuff += ",""H0171"""
            sBuff += ",""H0172"""
            sBuff += ",""H0173"""
            sBuff += ",""H0174"""
            sBuff += ",""H0175"""
            sBuff += ",""H0176"""
            sBuff += ",""H0177"""
            sBuff += ",""H0178"""

            ' The header ends with H0188, giving 140 columns: 3 leading names, 136 grouped names
            ' and this one.
            sBuff += ",""H0188"""

            ' The header is written before the query runs, so even an empty result leaves a
            ' header-only file until the Finally block deletes it.
            sw.WriteLine(sBuff)

            ' Because the query runs inside Try after the header is written, a query failure still
            ' passes through Catch and Finally, where the zero count removes the file.
            DR = DBJ.ExecuteSql2(SQL, -1)
            ' When HasRows is False the loop is skipped, cnt stays 0 and the file holds only the
            ' header, which the Finally block then deletes.
            If DR.HasRows = True Then
                Do While DR.Read
                    ' Each data line starts from an empty buffer so no text carries over from the
                    ' previous row.
                    sBuff = ""

                    ' NENDO is compared with the text "2019/01/01". For that value only, DateAdd
                    ' with "M" and 5 moves it to 2019/06/01 before GetWareki2 converts it with
                    ' format "ggJJ年度"; every other NENDO is converted as read. Either result is
                    ' written wrapped in double quotes.
                    If DR("tb1_NENDO") = "2019/01/01" Then
                        sBuff += """" & GetWareki2(DateAdd("M", 5, DR("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        sBuff += """" & GetWareki2(DR("tb1_NENDO"), "ggJJ年度") & """"
                    End If

                    ' HCD is written unquoted after Val and the "000" format. Because the filter
                    ' keeps HCD in 300 to 887, it already has three digits, for example 305 stays
                    ' "305"; padding would show only for values below 100, such as 7 becoming
                    ' "007".
                    sBuff += "," & Val(DR("tb1_HCD")).ToString("000")
                    ' 保険者名 comes from Refer on 保険者マスタ column HNM, with a condition built from this
                    ' row's TCD and HCD, and Refer is called up to three times with the same
                    ' arguments. A DBNull result or empty text gives an empty field, and any other
                    ' text is written in double quotes.
                    sBuff += "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & DR("tb1_TCD") & " AND HCD" & "=" & DR("tb1_HCD"))) = False, If(Refer("保険者マスタ", "HNM", "TCD=" & DR("tb1_TCD") & " AND HCD" & "=" & DR("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & DR("tb1_TCD") & " AND HCD" & "=" & DR("tb1_HCD")) & """", ""), "")

                    ' Each jj group writes eight fields in header order. k = 1, 5, 7 and 8 are
                    ' appended exactly as read and unquoted. k = 2, 3, 4 and 6 follow the same
                    ' rule as the name: DBNull or empty text gives an empty field, and text such
                    ' as abc is written as ,"abc".
                    sBuff += "," & DR("tb1_H001101")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001201")) = False, If(DR("tb1_H001201") <> "", """" & DR("tb1_H001201") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001301")) = False, If(DR("tb1_H001301") <> "", """" & DR("tb1_H001301") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001401")) = False, If(DR("tb1_H001401") <> "", """" & DR("tb1_H001401") & """", ""), "")
                    sBuff += "," & DR("tb1_H001501")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001601")) = False, If(DR("tb1_H001601") <> "", """" & DR("tb1_H001601") & """", ""), "")
                    sBuff += "," & DR("tb1_H001701")
                    sBuff += "," & DR("tb1_H001801")
                    ' The second group, jj = 02, matches header names H0021 to H0028. Each group
                    ' adds eight fields, so after all 17 groups the line holds 3 + 136 fields.
                    sBuff += "," & DR("tb1_H001102")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001202")) = False, If(DR("tb1_H001202") <> "", """" & DR("tb1_H001202") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001302")) = False, If(DR("tb1_H001302") <> "", """" & DR("tb1_H001302") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001402")) = False, If(DR("tb1_H001402") <> "", """" & DR("tb1_H001402") & """", ""), "")
                    sBuff += "," & DR("tb1_H001502")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001602")) = False, If(DR("tb1_H001602") <> "", """" & DR("tb1_H001602") & """", ""), "")
                    sBuff += "," & DR("tb1_H001702")
                    sBuff += "," & DR("tb1_H001802")
                    sBuff += "," & DR("tb1_H001103")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001203")) = False, If(DR("tb1_H001203") <> "", """" & DR("tb1_H001203") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001303")) = False, If(DR("tb1_H001303") <> "", """" & DR("tb1_H001303") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001403")) = False, If(DR("tb1_H001403") <> "", """" & DR("tb1_H001403") & """", ""), "")
                    sBuff += "," & DR("tb1_H001503")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001603")) = False, If(DR("tb1_H001603") <> "", """" & DR("tb1_H001603") & """", ""), "")
                    sBuff += "," & DR("tb1_H001703")
                    sBuff += "," & DR("tb1_H001803")
                    sBuff += "," & DR("tb1_H001104")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001204")) = False, If(DR("tb1_H001204") <> "", """" & DR("tb1_H001204") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001304")) = False, If(DR("tb1_H001304") <> "", """" & DR("tb1_H001304") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001404")) = False, If(DR("tb1_H001404") <> "", """" & DR("tb1_H001404") & """", ""), "")
                    sBuff += "," & DR("tb1_H001504")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001604")) = False, If(DR("tb1_H001604") <> "", """" & DR("tb1_H001604") & """", ""), "")
                    sBuff += "," & DR("tb1_H001704")
                    sBuff += "," & DR("tb1_H001804")
                    sBuff += "," & DR("tb1_H001105")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001205")) = False, If(DR("tb1_H001205") <> "", """" & DR("tb1_H001205") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001305")) = False, If(DR("tb1_H001305") <> "", """" & DR("tb1_H001305") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001405")) = False, If(DR("tb1_H001405") <> "", """" & DR("tb1_H001405") & """", ""), "")
                    sBuff += "," & DR("tb1_H001505")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001605")) = False, If(DR("tb1_H001605") <> "", """" & DR("tb1_H001605") & """", ""), "")
                    sBuff += "," & DR("tb1_H001705")
                    sBuff += "," & DR("tb1_H001805")
                    sBuff += "," & DR("tb1_H001106")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001206")) = False, If(DR("tb1_H001206") <> "", """" & DR("tb1_H001206") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001306")) = False, If(DR("tb1_H001306") <> "", """" & DR("tb1_H001306") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001406")) = False, If(DR("tb1_H001406") <> "", """" & DR("tb1_H001406") & """", ""), "")
                    sBuff += "," & DR("tb1_H001506")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001606")) = False, If(DR("tb1_H001606") <> "", """" & DR("tb1_H001606") & """", ""), "")
                    sBuff += "," & DR("tb1_H001706")
                    sBuff += "," & DR("tb1_H001806")
                    sBuff += "," & DR("tb1_H001107")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001207")) = False, If(DR("tb1_H001207") <> "", """" & DR("tb1_H001207") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001307")) = False, If(DR("tb1_H001307") <> "", """" & DR("tb1_H001307") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001407")) = False, If(DR("tb1_H001407") <> "", """" & DR("tb1_H001407") & """", ""), "")
                    sBuff += "," & DR("tb1_H001507")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001607")) = False, If(DR("tb1_H001607") <> "", """" & DR("tb1_H001607") & """", ""), "")
                    sBuff += "," & DR("tb1_H001707")
                    sBuff += "," & DR("tb1_H001807")
                    sBuff += "," & DR("tb1_H001108")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001208")) = False, If(DR("tb1_H001208") <> "", """" & DR("tb1_H001208") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001308")) = False, If(DR("tb1_H001308") <> "", """" & DR("tb1_H001308") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001408")) = False, If(DR("tb1_H001408") <> "", """" & DR("tb1_H001408") & """", ""), "")
                    sBuff += "," & DR("tb1_H001508")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001608")) = False, If(DR("tb1_H001608") <> "", """" & DR("tb1_H001608") & """", ""), "")
                    sBuff += "," & DR("tb1_H001708")
                    sBuff += "," & DR("tb1_H001808")
                    sBuff += "," & DR("tb1_H001109")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001209")) = False, If(DR("tb1_H001209") <> "", """" & DR("tb1_H001209") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001309")) = False, If(DR("tb1_H001309") <> "", """" & DR("tb1_H001309") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001409")) = False, If(DR("tb1_H001409") <> "", """" & DR("tb1_H001409") & """", ""), "")
                    sBuff += "," & DR("tb1_H001509")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001609")) = False, If(DR("tb1_H001609") <> "", """" & DR("tb1_H001609") & """", ""), "")
                    sBuff += "," & DR("tb1_H001709")
                    sBuff += "," & DR("tb1_H001809")
                    sBuff += "," & DR("tb1_H001110")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001210")) = False, If(DR("tb1_H001210") <> "", """" & DR("tb1_H001210") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001310")) = False, If(DR("tb1_H001310") <> "", """" & DR("tb1_H001310") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001410")) = False, If(DR("tb1_H001410") <> "", """" & DR("tb1_H001410") & """", ""), "")
                    sBuff += "," & DR("tb1_H001510")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001610")) = False, If(DR("tb1_H001610") <> "", """" & DR("tb1_H001610") & """", ""), "")
                    sBuff += "," & DR("tb1_H001710")
                    sBuff += "," & DR("tb1_H001810")
                    sBuff += "," & DR("tb1_H001111")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001211")) = False, If(DR("tb1_H001211") <> "", """" & DR("tb1_H001211") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001311")) = False, If(DR("tb1_H001311") <> "", """" & DR("tb1_H001311") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001411")) = False, If(DR("tb1_H001411") <> "", """" & DR("tb1_H001411") & """", ""), "")
                    sBuff += "," & DR("tb1_H001511")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001611")) = False, If(DR("tb1_H001611") <> "", """" & DR("tb1_H001611") & """", ""), "")
                    sBuff += "," & DR("tb1_H001711")
                    sBuff += "," & DR("tb1_H001811")
                    sBuff += "," & DR("tb1_H001112")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001212")) = False, If(DR("tb1_H001212") <> "", """" & DR("tb1_H001212") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001312")) = False, If(DR("tb1_H001312") <> "", """" & DR("tb1_H001312") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001412")) = False, If(DR("tb1_H001412") <> "", """" & DR("tb1_H001412") & """", ""), "")
                    sBuff += "," & DR("tb1_H001512")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001612")) = False, If(DR("tb1_H001612") <> "", """" & DR("tb1_H001612") & """", ""), "")
                    sBuff += "," & DR("tb1_H001712")
                    sBuff += "," & DR("tb1_H001812")
                    sBuff += "," & DR("tb1_H001113")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001213")) = False, If(DR("tb1_H001213") <> "", """" & DR("tb1_H001213") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001313")) = False, If(DR("tb1_H001313") <> "", """" & DR("tb1_H001313") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001413")) = False, If(DR("tb1_H001413") <> "", """" & DR("tb1_H001413") & """", ""), "")
                    sBuff += "," & DR("tb1_H001513")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001613")) = False, If(DR("tb1_H001613") <> "", """" & DR("tb1_H001613") & """", ""), "")
                    sBuff += "," & DR("tb1_H001713")
                    sBuff += "," & DR("tb1_H001813")
                    sBuff += "," & DR("tb1_H001114")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001214")) = False, If(DR("tb1_H001214") <> "", """" & DR("tb1_H001214") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001314")) = False, If(DR("tb1_H001314") <> "", """" & DR("tb1_H001314") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001414")) = False, If(DR("tb1_H001414") <> "", """" & DR("tb1_H001414") & """", ""), "")
                    sBuff += "," & DR("tb1_H001514")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001614")) = False, If(DR("tb1_H001614") <> "", """" & DR("tb1_H001614") & """", ""), "")
                    sBuff += "," & DR("tb1_H001714")
                    sBuff += "," & DR("tb1_H001814")
                    sBuff += "," & DR("tb1_H001115")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001215")) = False, If(DR("tb1_H001215") <> "", """" & DR("tb1_H001215") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001315")) = False, If(DR("tb1_H001315") <> "", """" & DR("tb1_H001315") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001415")) = False, If(DR("tb1_H001415") <> "", """" & DR("tb1_H001415") & """", ""), "")
                    sBuff += "," & DR("tb1_H001515")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001615")) = False, If(DR("tb1_H001615") <> "", """" & DR("tb1_H001615") & """", ""), "")
                    sBuff += "," & DR("tb1_H001715")
                    sBuff += "," & DR("tb1_H001815")
                    sBuff += "," & DR("tb1_H001116")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001216")) = False, If(DR("tb1_H001216") <> "", """" & DR("tb1_H001216") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001316")) = False, If(DR("tb1_H001316") <> "", """" & DR("tb1_H001316") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001416")) = False, If(DR("tb1_H001416") <> "", """" & DR("tb1_H001416") & """", ""), "")
                    sBuff += "," & DR("tb1_H001516")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001616")) = False, If(DR("tb1_H001616") <> "", """" & DR("tb1_H001616") & """", ""), "")
                    sBuff += "," & DR("tb1_H001716")
                    sBuff += "," & DR("tb1_H001816")
                    ' The last group, jj = 17, matches header names H0171 to H0178.
                    sBuff += "," & DR("tb1_H001117")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001217")) = False, If(DR("tb1_H001217") <> "", """" & DR("tb1_H001217") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001317")) = False, If(DR("tb1_H001317") <> "", """" & DR("tb1_H001317") & """", ""), "")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001417")) = False, If(DR("tb1_H001417") <> "", """" & DR("tb1_H001417") & """", ""), "")
                    sBuff += "," & DR("tb1_H001517")
                    sBuff += "," & If(IsDBNull(DR("tb1_H001617")) = False, If(DR("tb1_H001617") <> "", """" & DR("tb1_H001617") & """", ""), "")
                    sBuff += "," & DR("tb1_H001717")
                    sBuff += "," & DR("tb1_H001817")

                    ' H0188 is appended unquoted as the 140th field, matching the last header
                    ' column.
                    sBuff += "," & DR("tb1_H0188")

                    ' Unlike the header, each data line passes through CNM_CUT before it is
                    ' written. cnt rises only after the write returns, so a line whose write
                    ' throws is not counted.
                    sw.WriteLine(CNM_CUT(sBuff))
                    cnt += 1
                Loop
            End If
            ' The normal close flushes the buffered writer; clearing fileOpen afterwards stops the
            ' Finally block from closing it again.
            sw.Close()
            fileOpen = False
        Catch ex As Exception
            ' Any failure inside Try is rethrown with "HY05CV " prefixed to the message and the
            ' original exception as the inner one. This covers the query, a field read,
            ' GetWareki2, Refer, CNM_CUT and the writes. The Finally block still runs before the
            ' new exception reaches the caller.
            Throw New Exception("HY05CV " & ex.Message, ex)
        Finally
            ' fileOpen is still True here only on the exception path. Closing first releases the
            ' file so the Delete below can remove it.
            If fileOpen = True Then sw.Close()
            ' Zero data lines removes the file, whether the query returned nothing or failed
            ' before the first write. A file is therefore left behind only when at least one data
            ' line was written.
            If cnt = 0 And System.IO.File.Exists(pPATH) = True Then
                System.IO.File.Delete(pPATH)
            Else
                ' Otherwise the number of lines written is added to HENCNT. This also happens when
                ' an exception came after some lines were written, so HENCNT grows even though the
                ' call then throws.
                HENCNT += cnt
            End If
            ' The reader is disposed last, after the writer is closed and the count recorded. DR
            ' is still Nothing if ExecuteSql2 was never reached or threw.
            If DR IsNot Nothing Then DR.Dispose()
        End Try
        ' Reached only when nothing was thrown, so True is the only value a caller ever receives.
        HY05CV = True
    End Function

End Class
