' Exports one year's rows from five joined tables to a Shift_JIS CSV file with a quoted header
' row. The method first builds a single SELECT that joins HENKT22 to HENKT222, HENKT223, HENKT224
' and HENKT225 on NENDO, TCD and HCD. It then writes the header and streams the reader row by row,
' formatting the year with GetWareki2 and looking up the insurer name in 保険者マスタ through Refer.
' Each line goes through CNM_CUT before it is written. In Finally, an export with no data rows has
' its file deleted, otherwise the row count is added to the class-level HENCNT.
Option Strict Off
Option Explicit On
Imports System.IO

Partial Public Class FPDCLASShcsvH30
    ''' <summary>
    ''' Returns True when it finishes normally; every failure inside the Try is rethrown as an
    ''' exception, so callers never get False back. pﾈﾝﾄﾞ is matched as text against NENDO, while
    ''' pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ are turned into numbers with Val. pPATH is the output file,
    ''' and it is overwritten.
    ''' </summary>
    Public Function HB02023CV(ByVal g選択 As Integer, ByVal pPATH As String,
                        ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String,
                        ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Stays Nothing if ExecuteSql2 throws, so Finally checks it before disposing.
        Dim myReader As Odbc.OdbcDataReader = Nothing
        Dim SQL_Text As String = ""
        Dim Wtext As String = ""
        ' True only while objWriter is open and not yet closed by the normal path, so Finally
        ' closes it exactly once.
        Dim FILE_OPEN As Boolean = False
        ' Number of data rows written; zero decides in Finally whether the file is deleted or
        ' counted into HENCNT.
        Dim WK_CNT As Integer = 0
        '
        SQL_Text = "SELECT "
        ' The three key columns are selected for the name lookup and the year and code fields;
        ' then come five blocks of 24 value columns, one block per table.
        SQL_Text &= " tb1.TCD As tb1_TCD"
        SQL_Text &= ",tb1.NENDO As tb1_NENDO"
        SQL_Text &= ",tb1.HCD As tb1_HCD"
        SQL_Text &= ",tb1.H0181 As tb1_H0181"
        SQL_Text &= ",tb1.H0182 As tb1_H0182"
        SQL_Text &= ",tb1.H0183 As tb1_H0183"
        SQL_Text &= ",tb1.H0191 As tb1_H0191"
        SQL_Text &= ",tb1.H0192 As tb1_H0192"
        SQL_Text &= ",tb1.H0193 As tb1_H0193"
        SQL_Text &= ",tb1.H0201 As tb1_H0201"
        SQL_Text &= ",tb1.H0202 As tb1_H0202"
        SQL_Text &= ",tb1.H0203 As tb1_H0203"
        SQL_Text &= ",tb1.H0211 As tb1_H0211"
        SQL_Text &= ",tb1.H0212 As tb1_H0212"
        SQL_Text &= ",tb1.H0213 As tb1_H0213"
        SQL_Text &= ",tb1.H0221 As tb1_H0221"
        SQL_Text &= ",tb1.H0222 As tb1_H0222"
        SQL_Text &= ",tb1.H0223 As tb1_H0223"
        SQL_Text &= ",tb1.H0231 As tb1_H0231"
        SQL_Text &= ",tb1.H0232 As tb1_H0232"
        SQL_Text &= ",tb1.H0233 As tb1_H0233"
        SQL_Text &= ",tb1.H0241 As tb1_H0241"
        SQL_Text &= ",tb1.H0242 As tb1_H0242"
        SQL_Text &= ",tb1.H0243 As tb1_H0243"
        SQL_Text &= ",tb1.H0251 As tb1_H0251"
        SQL_Text &= ",tb1.H0252 As tb1_H0252"
        SQL_Text &= ",tb1.H0253 As tb1_H0253"
        ' The HENKT225 block is selected second, before HENKT222, so the column order matches the
        ' header and the row layout below.
        SQL_Text &= ",tb5.H1181 As tb5_H1181"
        SQL_Text &= ",tb5.H1182 As tb5_H1182"
        SQL_Text &= ",tb5.H1183 As tb5_H1183"
        SQL_Text &= ",tb5.H1191 As tb5_H1191"
        SQL_Text &= ",tb5.H1192 As tb5_H1192"
        SQL_Text &= ",tb5.H1193 As tb5_H1193"
        SQL_Text &= ",tb5.H1201 As tb5_H1201"
        SQL_Text &= ",tb5.H1202 As tb5_H1202"
        SQL_Text &= ",tb5.H1203 As tb5_H1203"
        SQL_Text &= ",tb5.H1211 As tb5_H1211"
        SQL_Text &= ",tb5.H1212 As tb5_H1212"
        SQL_Text &= ",tb5.H1213 As tb5_H1213"
        SQL_Text &= ",tb5.H1221 As tb5_H1221"
        SQL_Text &= ",tb5.H1222 As tb5_H1222"
        SQL_Text &= ",tb5.H1223 As tb5_H1223"
        SQL_Text &= ",tb5.H1231 As tb5_H1231"
        SQL_Text &= ",tb5.H1232 As tb5_H1232"
        SQL_Text &= ",tb5.H1233 As tb5_H1233"
        SQL_Text &= ",tb5.H1241 As tb5_H1241"
        SQL_Text &= ",tb5.H1242 As tb5_H1242"
        SQL_Text &= ",tb5.H1243 As tb5_H1243"
        SQL_Text &= ",tb5.H1251 As tb5_H1251"
        SQL_Text &= ",tb5.H1252 As tb5_H1252"
        SQL_Text &= ",tb5.H1253 As tb5_H1253"
        ' HENKT222 block: codes H076x through H083x, eight groups of three.
        SQL_Text &= ",tb2.H0761 As tb2_H0761"
        SQL_Text &= ",tb2.H0762 As tb2_H0762"
        SQL_Text &= ",tb2.H0763 As tb2_H0763"
        SQL_Text &= ",tb2.H0771 As tb2_H0771"
        SQL_Text &= ",tb2.H0772 As tb2_H0772"
        SQL_Text &= ",tb2.H0773 As tb2_H0773"
        SQL_Text &= ",tb2.H0781 As tb2_H0781"
        SQL_Text &= ",tb2.H0782 As tb2_H0782"
        SQL_Text &= ",tb2.H0783 As tb2_H0783"
        SQL_Text &= ",tb2.H0791 As tb2_H0791"
        SQL_Text &= ",tb2.H0792 As tb2_H0792"
        SQL_Text &= ",tb2.H0793 As tb2_H0793"
        SQL_Text &= ",tb2.H0801 As tb2_H0801"
        SQL_Text &= ",tb2.H0802 As tb2_H0802"
        SQL_Text &= ",tb2.H0803 As tb2_H0803"
        SQL_Text &= ",tb2.H0811 As tb2_H0811"
        SQL_Text &= ",tb2.H0812 As tb2_H0812"
        SQL_Text &= ",tb2.H0813 As tb2_H0813"
        SQL_Text &= ",tb2.H0821 As tb2_H0821"
        SQL_Text &= ",tb2.H0822 As tb2_H0822"
        SQL_Text &= ",tb2.H0823 As tb2_H0823"
        SQL_Text &= ",tb2.H0831 As tb2_H0831"
        SQL_Text &= ",tb2.H0832 As tb2_H0832"
        SQL_Text &= ",tb2.H0833 As tb2_H0833"
        ' HENKT223 block: codes H084x through H091x, eight groups of three.
        SQL_Text &= ",tb3.H0841 As tb3_H0841"
        SQL_Text &= ",tb3.H0842 As tb3_H0842"
        SQL_Text &= ",tb3.H0843 As tb3_H0843"
        SQL_Text &= ",tb3.H0851 As tb3_H0851"
        SQL_Text &= ",tb3.H0852 As tb3_H0852"
        SQL_Text &= ",tb3.H0853 As tb3_H0853"
        SQL_Text &= ",tb3.H0861 As tb3_H0861"
        SQL_Text &= ",tb3.H0862 As tb3_H0862"
        SQL_Text &= ",tb3.H0863 As tb3_H0863"
        SQL_Text &= ",tb3.H0871 As tb3_H0871"
        SQL_Text &= ",tb3.H0872 As tb3_H0872"
        SQL_Text &= ",tb3.H0873 As tb3_H0873"
        SQL_Text &= ",tb3.H0881 As tb3_H0881"
        SQL_Text &= ",tb3.H0882 As tb3_H0882"
        SQL_Text &= ",tb3.H0883 As tb3_H0883"
        SQL_Text &= ",tb3.H0891 As tb3_H0891"
        SQL_Text &= ",tb3.H0892 As tb3_H0892"
        SQL_Text &= ",tb3.H0893 As tb3_H0893"
        SQL_Text &= ",tb3.H0901 As tb3_H0901"
        SQL_Text &= ",tb3.H0902 As tb3_H0902"
        SQL_Text &= ",tb3.H0903 As tb3_H0903"
        SQL_Text &= ",tb3.H0911 As tb3_H0911"
        SQL_Text &= ",tb3.H0912 As tb3_H0912"
        SQL_Text &= ",tb3.H0913 As tb3_H0913"
        ' HENKT224 block: codes H092x through H099x, eight groups of three.
        SQL_Text &= ",tb4.H0921 As tb4_H0921"
        SQL_Text &= ",tb4.H0922 As tb4_H0922"
        SQL_Text &= ",tb4.H0923 As tb4_H0923"
        SQL_Text &= ",tb4.H0931 As tb4_H0931"
        SQL_Text &= ",tb4.H0932 As tb4_H0932"
        SQL_Text &= ",tb4.H0933 As tb4_H0933"
        SQL_Text &= ",tb4.H0941 As tb4_H0941"
        SQL_Text &= ",tb4.H0942 As tb4_H0942"
        SQL_Text &= ",tb4.H0943 As tb4_H0943"
        SQL_Text &= ",tb4.H0951 As tb4_H0951"
        SQL_Text &= ",tb4.H0952 As tb4_H0952"
        SQL_Text &= ",tb4.H0953 As tb4_H0953"
        SQL_Text &= ",tb4.H0961 As tb4_H0961"
        SQL_Text &= ",tb4.H0962 As tb4_H0962"
        SQL_Text &= ",tb4.H0963 As tb4_H0963"
        SQL_Text &= ",tb4.H0971 As tb4_H0971"
        SQL_Text &= ",tb4.H0972 As tb4_H0972"
        SQL_Text &= ",tb4.H0973 As tb4_H0973"
        SQL_Text &= ",tb4.H0981 As tb4_H0981"
        SQL_Text &= ",tb4.H0982 As tb4_H0982"
        SQL_Text &= ",tb4.H0983 As tb4_H0983"
        SQL_Text &= ",tb4.H0991 As tb4_H0991"
        SQL_Text &= ",tb4.H0992 As tb4_H0992"
        SQL_Text &= ",tb4.H0993 As tb4_H0993"
        ' All four joins are inner joins, so a key appears in the export only if each of the five
        ' tables has a row with the same NENDO, TCD and HCD.
        SQL_Text &= " from HENKT22 As tb1 "
        SQL_Text &= " inner join HENKT222 As tb2 On tb1.NENDO =  tb2.NENDO And tb1.TCD =  tb2.TCD And tb1.HCD =  tb2.HCD"
        SQL_Text &= " inner join HENKT223 As tb3 On tb1.NENDO =  tb3.NENDO And tb1.TCD =  tb3.TCD And tb1.HCD =  tb3.HCD"
        SQL_Text &= " inner join HENKT224 As tb4 On tb1.NENDO =  tb4.NENDO And tb1.TCD =  tb4.TCD And tb1.HCD =  tb4.HCD"
        SQL_Text &= " inner join HENKT225 As tb5 On tb1.NENDO =  tb5.NENDO And tb1.TCD =  tb5.TCD And tb1.HCD =  tb5.HCD"
        ' The year is quoted with its single quotes doubled, and TCD and HCD go through Val, so
        ' non-numeric input becomes 0, e.g. "" gives TCD=0. g選択 is spliced in as a literal. With
        ' 0, only the one insurer whose HCD equals the given number is kept. With 1, every insurer
        ' whose 保険者マスタ SEL is 1 is kept. Any other value makes both branches false and yields no
        ' rows. HCD must also lie between 300 and 887.
        SQL_Text &= " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " &
            " and " & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " &
            " and " &
            " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or " &
            " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " &
            " and " & g選択 & "=1)) and " &
        "tb1.HCD between 300 and 887 " &
            " and " &
            " tb1.NENDO=tb5.NENDO " &
            " and " &
            " tb1.TCD=tb5.TCD " &
            " and " &
        " tb1.HCD=tb5.HCD "

        ' Sorting by NENDO then HCD makes the CSV list insurers in ascending code order.
        SQL_Text &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' The function result is preset to False, but the exception path rethrows, so this value
        ' never reaches a caller.
        HB02023CV = False
        '
        'SJIS
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' Code page 932 writes the file in Shift_JIS. False opens in overwrite mode, so any
        ' earlier file at pPATH is replaced. The writer is created before the Try, so an error
        ' opening the path propagates unwrapped and Finally does not run.
        Dim objWriter As New System.IO.StreamWriter(pPATH, False, enc)
        ' Set right after the writer opens so that an exception anywhere in the Try still leads
        ' Finally to close it.
        FILE_OPEN = True
        Try
            'ヘッダー
            Dim sTitle As String = ""
            ' The header has 123 quoted names: year, insurer code, insurer name, then the 120
            ' value codes in the same block order as the SELECT and the row builder.
            sTitle = "" &
                """" & "年度" & """" &
                "," & """" & "保険者番号" & """" &
                "," & """" & "保険者名" & """" &
                "," & """" & "H0181" & """" &
                "," & """" & "H0182" & """" &
                "," & """" & "H0183" & """" &
                "," & """" & "H0191" & """" &
                "," & """" & "H0192" & """" &
                "," & """" & "H0193" & """" &
                "," & """" & "H0201" & """" &
                "," & """" & "H0202" & """" &
                "," & """" & "H0203" & """" &
                "," & """" & "H0211" & """" &
                "," & """" & "H0212" & """" &
                "," & """" & "H0213" & """" &
                "," & """" & "H0221" & """" &
                "," & """" & "H0222" & """" &
                "," & """" & "H0223" & """" &
                "," & """" & "H0231" & """" &
                "," & """" & "H0232" & """" &
                "," & """" & "H0233" & """" &
                "," & """" & "H0241" & """" &
                "," & """" & "H0242" & """" &
                "," & """" & "H0243" & """" &
                "," & """" & "H0251" & """" &
                "," & """" & "H0252" & """" &
                "," & """" & "H0253" & """" &
                "," & """" & "H1181" & """" &
                "," & """" & "H1182" & """" &
                "," & """" & "H1183" & """" &
                "," & """" & "H1191" & """" &
                "," & """" & "H1192" & """" &
                "," & """" & "H1193" & """" &
                "," & """" & "H1201" & """" &
                "," & """" & "H1202" & """" &
                "," & """" & "H1203" & """" &
                "," & """" & "H1211" & """" &
                "," & """" & "H1212" & """" &
                "," & """" & "H1213" & """" &
                "," & """" & "H1221" & """" &
                "," & """" & "H1222" & """" &
                "," & """" & "H1223" & """" &
                "," & """" & "H1231" & """" &
                "," & """" & "H1232" & """" &
                "," & """" & "H1233" & """" &
                "," & """" & "H1241" & """" &
                "," & """" & "H1242" & """" &
                "," & """" & "H1243" & """" &
                "," & """" & "H1251" & """" &
                "," & """" & "H1252" & """" &
                "," & """" & "H1253" & """" &
                "," & """" & "H0761" & """" &
                "," & """" & "H0762" & """" &
                "," & """" & "H0763" & """" &
                "," & """" & "H0771" & """" &
                "," & """" & "H0772" & """" &
                "," & """" & "H0773" & """" &
                "," & """" & "H0781" & """" &
                "," & """" & "H0782" & """" &
                "," & """" & "H0783" & """" &
                "," & """" & "H0791" & """" &
                "," & """" & "H0792" & """" &
                "," & """" & "H0793" & """" &
                "," & """" & "H0801" & """" &
                "," & """" & "H0802" & """" &
                "," & """" & "H0803" & """" &
                "," & """" & "H0811" & """" &
                "," & """" & "H0812" & """" &
                "," & """" & "H0813" & """" &
                "," & """" & "H0821" & """" &
                "," & """" & "H0822" & """" &
                "," & """" & "H0823" & """" &
                "," & """" & "H0831" & """" &
                "," & """" & "H0832" & """" &
                "," & """" & "H0833" & """" &
                "," & """" & "H0841" & """" &
                "," & """" & "H0842" & """" &
                "," & """" & "H0843" & """" &
                "," & """" & "H0851" & """" &
                "," & """" & "H0852" & """" &
                "," & """" & "H0853" & """" &
                "," & """" & "H0861" & """" &
                "," & """" & "H0862" & """" &
                "," & """" & "H0863" & """" &
                "," & """" & "H0871" & """" &
                "," & """" & "H0872" & """" &
                "," & """" & "H0873" & """" &
                "," & """" & "H0881" & """" &
                "," & """" & "H0882" & """" &
                "," & """" & "H0883" & """" &
                "," & """" & "H0891" & """" &
                "," & """" & "H0892" & """" &
                "," & """" & "H0893" & """" &
                "," & """" & "H0901" & """" &
                "," & """" & "H0902" & """" &
                "," & """" & "H0903" & """" &
                "," & """" & "H0911" & """" &
                "," & """" & "H0912" & """" &
                "," & """" & "H0913" & """" &
                "," & """" & "H0921" & """" &
                "," & """" & "H0922" & """" &
                "," & """" & "H0923" & """" &
                "," & """" & "H0931" & """" &
                "," & """" & "H0932" & """" &
                "," & """" & "H0933" & """" &
                "," & """" & "H0941" & """" &
                "," & """" & "H0942" & """" &
                "," & """" & "H0943" & """" &
                "," & """" & "H0951" & """" &
                "," & """" & "H0952" & """" &
                "," & """" & "H0953" & """" &
                "," & """" & "H0961" & """" &
                "," & """" & "H0962" & """" &
                "," & """" & "H0963" & """" &
                "," & """" & "H0971" & """" &
                "," & """" & "H0972" & """" &
                "," & """" & "H0973" & """" &
                "," & """" & "H0981" & """" &
                "," & """" & "H0982" & """" &
                "," & """" & "H0983" & """" &
                "," & """" & "H0991" & """" &
                "," & """" & "H0992" & """" &
                "," & """" & "H0993" & """"
            ' The header is written before the query runs, so a query failure still leaves a
            ' header-only file, and Finally then deletes it because WK_CNT is 0.
            objWriter.WriteLine(sTitle)
            'メインデータ読込
            myReader = DBJ.ExecuteSql2(SQL_Text, -1)
            '
            If myReader.HasRows Then
                ' Each row read produces exactly one CSV line.
                While myReader.Read
                    ' Each line begins with three fields. The first is the year converted by
                    ' GetWareki2 with the format "ggJJ年度", in quotes. The second is HCD padded to
                    ' three digits, e.g. 305 gives 305, though the WHERE range already keeps codes
                    ' at three digits. The third is the insurer name, which is quoted when the
                    ' lookup returns text and left empty when it is DBNull or an empty string.
                    ' Refer may run up to three times per row for the same name.
                    Wtext = ""
                    'tb1_NENDO
                    Wtext &= """" & GetWareki2(myReader("tb1_NENDO"), "ggJJ年度") & """"
                    'tb1_CODE
                    Wtext &= "," & (Val(myReader("tb1_HCD"))).ToString("000")
                    '保険者名
                    Wtext &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & myReader("tb1_TCD") & " AND " & "HCD" & "=" & myReader("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & myReader("tb1_TCD") & " AND " & "HCD" & "=" & myReader("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & myReader("tb1_TCD") & " AND " & "HCD" & "=" & myReader("tb1_HCD")) & """", ""))
                    'H01
                    Wtext &= "," & myReader("tb1_H0181")
                    ' Data values are appended unquoted and unformatted, as the reader returns
                    ' them, each preceded by a comma.
                    Wtext &= "," & myReader("tb1_H0182")
                    Wtext &= "," & myReader("tb1_H0183")
                    Wtext &= "," & myReader("tb1_H0191")
                    Wtext &= "," & myReader("tb1_H0192")
                    Wtext &= "," & myReader("tb1_H0193")
                    Wtext &= "," & myReader("tb1_H0201")
                    Wtext &= "," & myReader("tb1_H0202")
                    Wtext &= "," & myReader("tb1_H0203")
                    Wtext &= "," & myReader("tb1_H0211")
                    Wtext &= "," & myReader("tb1_H0212")
                    Wtext &= "," & myReader("tb1_H0213")
                    Wtext &= "," & myReader("tb1_H0221")
                    Wtext &= "," & myReader("tb1_H0222")
                    Wtext &= "," & myReader("tb1_H0223")
                    Wtext &= "," & myReader("tb1_H0231")
                    Wtext &= "," & myReader("tb1_H0232")
                    Wtext &= "," & myReader("tb1_H0233")
                    Wtext &= "," & myReader("tb1_H0241")
                    Wtext &= "," & myReader("tb1_H0242")
                    Wtext &= "," & myReader("tb1_H0243")
                    Wtext &= "," & myReader("tb1_H0251")
                    Wtext &= "," & myReader("tb1_H0252")
                    Wtext &= "," & myReader("tb1_H0253")
                    'H1181
                    Wtext &= "," & myReader("tb5_H1181")
                    ' HENKT225 values follow the first block, matching the header's H1181 to H1253
                    ' run.
                    Wtext &= "," & myReader("tb5_H1182")
                    Wtext &= "," & myReader("tb5_H1183")
                    Wtext &= "," & myReader("tb5_H1191")
                    Wtext &= "," & myReader("tb5_H1192")
                    Wtext &= "," & myReader("tb5_H1193")
                    Wtext &= "," & myReader("tb5_H1201")
                    Wtext &= "," & myReader("tb5_H1202")
                    Wtext &= "," & myReader("tb5_H1203")
                    Wtext &= "," & myReader("tb5_H1211")
                    Wtext &= "," & myReader("tb5_H1212")
                    Wtext &= "," & myReader("tb5_H1213")
                    Wtext &= "," & myReader("tb5_H1221")
                    Wtext &= "," & myReader("tb5_H1222")
                    Wtext &= "," & myReader("tb5_H1223")
                    Wtext &= "," & myReader("tb5_H1231")
                    Wtext &= "," & myReader("tb5_H1232")
                    Wtext &= "," & myReader("tb5_H1233")
                    Wtext &= "," & myReader("tb5_H1241")
                    Wtext &= "," & myReader("tb5_H1242")
                    Wtext &= "," & myReader("tb5_H1243")
                    Wtext &= "," & myReader("tb5_H1251")
                    Wtext &= "," & myReader("tb5_H1252")
                    Wtext &= "," & myReader("tb5_H1253")
                    'H07
                    Wtext &= "," & myReader("tb2_H0761")
                    ' HENKT222 values, matching header H0761 to H0833.
                    Wtext &= "," & myReader("tb2_H0762")
                    Wtext &= "," & myReader("tb2_H0763")
                    Wtext &= "," & myReader("tb2_H0771")
                    Wtext &= "," & myReader("tb2_H0772")
                    Wtext &= "," & myReader("tb2_H0773")
                    Wtext &= "," & myReader("tb2_H0781")
                    Wtext &= "," & myReader("tb2_H0782")
                    Wtext &= "," & myReader("tb2_H0783")
                    Wtext &= "," & myReader("tb2_H0791")
                    Wtext &= "," & myReader("tb2_H0792")
                    Wtext &= "," & myReader("tb2_H0793")
                    Wtext &= "," & myReader("tb2_H0801")
                    Wtext &= "," & myReader("tb2_H0802")
                    Wtext &= "," & myReader("tb2_H0803")
                    Wtext &= "," & myReader("tb2_H0811")
                    Wtext &= "," & myReader("tb2_H0812")
                    Wtext &= "," & myReader("tb2_H0813")
                    Wtext &= "," & myReader("tb2_H0821")
                    Wtext &= "," & myReader("tb2_H0822")
                    Wtext &= "," & myReader("tb2_H0823")
                    Wtext &= "," & myReader("tb2_H0831")
                    Wtext &= "," & myReader("tb2_H0832")
                    Wtext &= "," & myReader("tb2_H0833")
                    'H08
                    Wtext &= "," & myReader("tb3_H0841")
                    ' HENKT223 values, matching header H0841 to H0913.
                    Wtext &= "," & myReader("tb3_H0842")
                    Wtext &= "," & myReader("tb3_H0843")
                    Wtext &= "," & myReader("tb3_H0851")
                    Wtext &= "," & myReader("tb3_H0852")
                    Wtext &= "," & myReader("tb3_H0853")
                    Wtext &= "," & myReader("tb3_H0861")
                    Wtext &= "," & myReader("tb3_H0862")
                    Wtext &= "," & myReader("tb3_H0863")
                    Wtext &= "," & myReader("tb3_H0871")
                    Wtext &= "," & myReader("tb3_H0872")
                    Wtext &= "," & myReader("tb3_H0873")
                    Wtext &= "," & myReader("tb3_H0881")
                    Wtext &= "," & myReader("tb3_H0882")
                    Wtext &= "," & myReader("tb3_H0883")
                    Wtext &= "," & myReader("tb3_H0891")
                    Wtext &= "," & myReader("tb3_H0892")
                    Wtext &= "," & myReader("tb3_H0893")
                    Wtext &= "," & myReader("tb3_H0901")
                    Wtext &= "," & myReader("tb3_H0902")
                    Wtext &= "," & myReader("tb3_H0903")
                    Wtext &= "," & myReader("tb3_H0911")
                    Wtext &= "," & myReader("tb3_H0912")
                    Wtext &= "," & myReader("tb3_H0913")
                    'H09
                    Wtext &= "," & myReader("tb4_H0921")
                    ' HENKT224 values, matching header H0921 to H0993; to keep the file aligned,
                    ' any column added here also needs a SELECT alias and a header name in the
                    ' same position.
                    Wtext &= "," & myReader("tb4_H0922")
                    Wtext &= "," & myReader("tb4_H0923")
                    Wtext &= "," & myReader("tb4_H0931")
                    Wtext &= "," & myReader("tb4_H0932")
                    Wtext &= "," & myReader("tb4_H0933")
                    Wtext &= "," & myReader("tb4_H0941")
                    Wtext &= "," & myReader("tb4_H0942")
                    Wtext &= "," & myReader("tb4_H0943")
                    Wtext &= "," & myReader("tb4_H0951")
                    Wtext &= "," & myReader("tb4_H0952")
                    Wtext &= "," & myReader("tb4_H0953")
                    Wtext &= "," & myReader("tb4_H0961")
                    Wtext &= "," & myReader("tb4_H0962")
                    Wtext &= "," & myReader("tb4_H0963")
                    Wtext &= "," & myReader("tb4_H0971")
                    Wtext &= "," & myReader("tb4_H0972")
                    Wtext &= "," & myReader("tb4_H0973")
                    Wtext &= "," & myReader("tb4_H0981")
                    Wtext &= "," & myReader("tb4_H0982")
                    Wtext &= "," & myReader("tb4_H0983")
                    Wtext &= "," & myReader("tb4_H0991")
                    Wtext &= "," & myReader("tb4_H0992")
                    Wtext &= "," & myReader("tb4_H0993")
                    'ボディ部
                    objWriter.WriteLine(CNM_CUT(Wtext)) '内容書込み
                    ' Counted only after the line is written, so a row that fails while being
                    ' built is not included in WK_CNT.
                    WK_CNT = WK_CNT + 1
                End While
            End If
            ' The writer is closed on the normal path before Finally, so the file handle is
            ' released before any delete is attempted.
            objWriter.Close()
            ' Cleared so that Finally does not close the writer a second time.
            FILE_OPEN = False
        Catch ex As Exception
            ' The message is prefixed with the method name and the original exception is kept as
            ' InnerException for tracing.
            Throw New Exception("HB02023CV " & ex.Message, ex)
        Finally
            ' Closing here on the failure path must come before the delete below, since deleting a
            ' file that is still open would fail.
            If FILE_OPEN = True Then
                objWriter.Close()
            End If
            ' A run that produced no data rows leaves no file behind, even though the header was
            ' already written. This check runs on the failure path too, so a run that fails after
            ' writing some rows keeps its partial file.
            If WK_CNT = 0 And System.IO.File.Exists(pPATH) = True Then
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT accumulates across calls on the same instance, and it grows by this run's
                ' row count even when an exception is being rethrown.
                HENCNT = HENCNT + WK_CNT
            End If
            ' The reader is released whether the export succeeded or failed.
            If myReader IsNot Nothing Then
                myReader.Dispose()
            End If
        End Try
        ' Reached only when nothing was thrown, because the Catch always rethrows.
        HB02023CV = True
    End Function
End Class
