Imports System.IO
Imports System.Data.Odbc
Imports iTextSharp.text.pdf
Imports System.Text
Imports System.Web.HttpServerUtility
Partial Public Class FPDCLASShcsvH30
    ''' <summary>
    ''' Writes the CSV to pPATH for year pﾈﾝﾄﾞ and prefecture pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. It covers either one
    ''' insurer (g選択 = 0) or all selected insurers (g選択 = 1). Whenever it returns, it returns True.
    ''' Any failure reaches the caller as an exception, and the file is deleted when no data row was
    ''' written.
    ''' </summary>
    Function HY0701CV1(ByVal g選択 As Integer,
                     ByVal pPATH As String,
                     ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean

        Dim SQL As String
        Dim RS As OdbcDataReader = Nothing
        Dim csvLine As String = ""
        ' True from writer creation until the normal Close. The Finally block closes the writer
        ' only while it is still True.
        Dim FileOpen As Boolean = False
        ' Counts data rows written, header excluded. When it is 0, the file is deleted in the
        ' Finally block and nothing is added to HENCNT.
        Dim Cnt As Integer = 0

        '------------------3.出力ファイル--------------------------------------------------
        SQL = "SELECT "
        ' The key columns TCD, NENDO and HCD come first. TCD is not written as a field of its own;
        ' it is used with HCD to look up the insurer name. Every column carries a tb1_ or tb2_
        ' alias, and the row builder reads values only by those aliases.
        SQL += " tb1.TCD As tb1_TCD"
        SQL += ",tb1.NENDO As tb1_NENDO"
        SQL += ",tb1.HCD As tb1_HCD"
        SQL += ",tb1.H1021 As tb1_H1021"
        SQL += ",tb1.H1022 As tb1_H1022"
        SQL += ",tb1.H1023 As tb1_H1023"
        SQL += ",tb1.H1031 As tb1_H1031"
        SQL += ",tb1.H1032 As tb1_H1032"
        SQL += ",tb1.H1033 As tb1_H1033"
        ' In the codes Hs04kdd, dd is the disease group and k the item (0, 1, 2, 3, 6 or 7). Item
        ' 0 is the only quoted text column of each block. Items 2 and 6 are written with four
        ' decimals.
        SQL += ",tb1.H104001 As tb1_H104001"
        SQL += ",tb1.H104101 As tb1_H104101"
        SQL += ",tb1.H104201 As tb1_H104201"
        SQL += ",tb1.H104301 As tb1_H104301"
        SQL += ",tb1.H104601 As tb1_H104601"
        SQL += ",tb1.H104701 As tb1_H104701"
        SQL += ",tb1.H104002 As tb1_H104002"
        SQL += ",tb1.H104102 As tb1_H104102"
        SQL += ",tb1.H104202 As tb1_H104202"
        SQL += ",tb1.H104302 As tb1_H104302"
        SQL += ",tb1.H104602 As tb1_H104602"
        SQL += ",tb1.H104702 As tb1_H104702"
        SQL += ",tb1.H104003 As tb1_H104003"
        SQL += ",tb1.H104103 As tb1_H104103"
        SQL += ",tb1.H104203 As tb1_H104203"
        SQL += ",tb1.H104303 As tb1_H104303"
        SQL += ",tb1.H104603 As tb1_H104603"
        SQL += ",tb1.H104703 As tb1_H104703"
        SQL += ",tb1.H104004 As tb1_H104004"
        SQL += ",tb1.H104104 As tb1_H104104"
        SQL += ",tb1.H104204 As tb1_H104204"
        SQL += ",tb1.H104304 As tb1_H104304"
        SQL += ",tb1.H104604 As tb1_H104604"
        SQL += ",tb1.H104704 As tb1_H104704"
        SQL += ",tb1.H104005 As tb1_H104005"
        SQL += ",tb1.H104105 As tb1_H104105"
        SQL += ",tb1.H104205 As tb1_H104205"
        SQL += ",tb1.H104305 As tb1_H104305"
        SQL += ",tb1.H104605 As tb1_H104605"
        SQL += ",tb1.H104705 As tb1_H104705"
        SQL += ",tb1.H104006 As tb1_H104006"
        SQL += ",tb1.H104106 As tb1_H104106"
        SQL += ",tb1.H104206 As tb1_H104206"
        SQL += ",tb1.H104306 As tb1_H104306"
        SQL += ",tb1.H104606 As tb1_H104606"
        SQL += ",tb1.H104706 As tb1_H104706"
        SQL += ",tb1.H104007 As tb1_H104007"
        SQL += ",tb1.H104107 As tb1_H104107"
        SQL += ",tb1.H104207 As tb1_H104207"
        SQL += ",tb1.H104307 As tb1_H104307"
        SQL += ",tb1.H104607 As tb1_H104607"
        SQL += ",tb1.H104707 As tb1_H104707"
        SQL += ",tb1.H104008 As tb1_H104008"
        SQL += ",tb1.H104108 As tb1_H104108"
        SQL += ",tb1.H104208 As tb1_H104208"
        SQL += ",tb1.H104308 As tb1_H104308"
        SQL += ",tb1.H104608 As tb1_H104608"
        SQL += ",tb1.H104708 As tb1_H104708"
        SQL += ",tb1.H104009 As tb1_H104009"
        SQL += ",tb1.H104109 As tb1_H104109"
        SQL += ",tb1.H104209 As tb1_H104209"
        SQL += ",tb1.H104309 As tb1_H104309"
        SQL += ",tb1.H104609 As tb1_H104609"
        SQL += ",tb1.H104709 As tb1_H104709"
        ' Each section ends with two three-column blocks, xx71/73/77 and xx81/83/87. These are
        ' written as read, with no quoting or decimal formatting.
        SQL += ",tb1.H1171 As tb1_H1171"
        SQL += ",tb1.H1173 As tb1_H1173"
        SQL += ",tb1.H1177 As tb1_H1177"
        SQL += ",tb1.H1181 As tb1_H1181"
        SQL += ",tb1.H1183 As tb1_H1183"
        SQL += ",tb1.H1187 As tb1_H1187"
        ' Section 2 repeats the layout of section 1 column for column, including the nine disease
        ' blocks.
        SQL += ",tb1.H2021 As tb1_H2021"
        SQL += ",tb1.H2022 As tb1_H2022"
        SQL += ",tb1.H2023 As tb1_H2023"
        SQL += ",tb1.H2031 As tb1_H2031"
        SQL += ",tb1.H2032 As tb1_H2032"
        SQL += ",tb1.H2033 As tb1_H2033"
        SQL += ",tb1.H204001 As tb1_H204001"
        SQL += ",tb1.H204101 As tb1_H204101"
        SQL += ",tb1.H204201 As tb1_H204201"
        SQL += ",tb1.H204301 As tb1_H204301"
        SQL += ",tb1.H204601 As tb1_H204601"
        SQL += ",tb1.H204701 As tb1_H204701"
        SQL += ",tb1.H204002 As tb1_H204002"
        SQL += ",tb1.H204102 As tb1_H204102"
        SQL += ",tb1.H204202 As tb1_H204202"
        SQL += ",tb1.H204302 As tb1_H204302"
        SQL += ",tb1.H204602 As tb1_H204602"
        SQL += ",tb1.H204702 As tb1_H204702"
        SQL += ",tb1.H204003 As tb1_H204003"
        SQL += ",tb1.H204103 As tb1_H204103"
        SQL += ",tb1.H204203 As tb1_H204203"
        SQL += ",tb1.H204303 As tb1_H204303"
        SQL += ",tb1.H204603 As tb1_H204603"
        SQL += ",tb1.H204703 As tb1_H204703"
        SQL += ",tb1.H204004 As tb1_H204004"
        SQL += ",tb1.H204104 As tb1_H204104"
        SQL += ",tb1.H204204 As tb1_H204204"
        SQL += ",tb1.H204304 As tb1_H204304"
        SQL += ",tb1.H204604 As tb1_H204604"
        SQL += ",tb1.H204704 As tb1_H204704"
        SQL += ",tb1.H204005 As tb1_H204005"
        SQL += ",tb1.H204105 As tb1_H204105"
        SQL += ",tb1.H204205 As tb1_H204205"
        SQL += ",tb1.H204305 As tb1_H204305"
        SQL += ",tb1.H204605 As tb1_H204605"
        SQL += ",tb1.H204705 As tb1_H204705"
        SQL += ",tb1.H204006 As tb1_H204006"
        SQL += ",tb1.H204106 As tb1_H204106"
        SQL += ",tb1.H204206 As tb1_H204206"
        SQL += ",tb1.H204306 As tb1_H204306"
        SQL += ",tb1.H204606 As tb1_H204606"
        SQL += ",tb1.H204706 As tb1_H204706"
        SQL += ",tb1.H204007 As tb1_H204007"
        SQL += ",tb1.H204107 As tb1_H204107"
        SQL += ",tb1.H204207 As tb1_H204207"
        SQL += ",tb1.H204307 As tb1_H204307"
        SQL += ",tb1.H204607 As tb1_H204607"
        SQL += ",tb1.H204707 As tb1_H204707"
        SQL += ",tb1.H204008 As tb1_H204008"
        SQL += ",tb1.H204108 As tb1_H204108"
        SQL += ",tb1.H204208 As tb1_H204208"
        SQL += ",tb1.H204308 As tb1_H204308"
        SQL += ",tb1.H204608 As tb1_H204608"
        SQL += ",tb1.H204708 As tb1_H204708"
        SQL += ",tb1.H204009 As tb1_H204009"
        SQL += ",tb1.H204109 As tb1_H204109"
        SQL += ",tb1.H204209 As tb1_H204209"
        SQL += ",tb1.H204309 As tb1_H204309"
        SQL += ",tb1.H204609 As tb1_H204609"
        SQL += ",tb1.H204709 As tb1_H204709"
        SQL += ",tb1.H2171 As tb1_H2171"
        SQL += ",tb1.H2173 As tb1_H2173"
        SQL += ",tb1.H2177 As tb1_H2177"
        SQL += ",tb1.H2181 As tb1_H2181"
        SQL += ",tb1.H2183 As tb1_H2183"
        SQL += ",tb1.H2187 As tb1_H2187"
        ' From here on, columns come from HENY08012. Sections 3 and 4 follow the layout of
        ' sections 1 and 2: six lead columns, disease blocks, then the two closing blocks.
        SQL += ",tb2.H3021 As tb2_H3021"
        SQL += ",tb2.H3022 As tb2_H3022"
        SQL += ",tb2.H3023 As tb2_H3023"
        SQL += ",tb2.H3031 As tb2_H3031"
        SQL += ",tb2.H3032 As tb2_H3032"
        SQL += ",tb2.H3033 As tb2_H3033"
        ' Sections 3 and 4 carry seven disease groups (01–07), whereas sections 1 and 2 carry
        ' nine. Their blocks therefore stop at H304707 and H404707, and the header must stop at
        ' H3107 and H4107 to stay aligned.
        SQL += ",tb2.H304001 As tb2_H304001"
        SQL += ",tb2.H304101 As tb2_H304101"
        SQL += ",tb2.H304201 As tb2_H304201"
        SQL += ",tb2.H304301 As tb2_H304301"
        SQL += ",tb2.H304601 As tb2_H304601"
        SQL += ",tb2.H304701 As tb2_H304701"
        SQL += ",tb2.H304002 As tb2_H304002"
        SQL += ",tb2.H304102 As tb2_H304102"
        SQL += ",tb2.H304202 As tb2_H304202"
        SQL += ",tb2.H304302 As tb2_H304302"
        SQL += ",tb2.H304602 As tb2_H304602"
        SQL += ",tb2.H304702 As tb2_H304702"
        SQL += ",tb2.H304003 As tb2_H304003"
        SQL += ",tb2.H304103 As tb2_H304103"
        SQL += ",tb2.H304203 As tb2_H304203"
        SQL += ",tb2.H304303 As tb2_H304303"
        SQL += ",tb2.H304603 As tb2_H304603"
        SQL += ",tb2.H304703 As tb2_H304703"
        SQL += ",tb2.H304004 As tb2_H304004"
        SQL += ",tb2.H304104 As tb2_H304104"
        SQL += ",tb2.H304204 As tb2_H304204"
        SQL += ",tb2.H304304 As tb2_H304304"
        SQL += ",tb2.H304604 As tb2_H304604"
        SQL += ",tb2.H304704 As tb2_H304704"
        SQL += ",tb2.H304005 As tb2_H304005"
        SQL += ",tb2.H304105 As tb2_H304105"
        SQL += ",tb2.H304205 As tb2_H304205"
        SQL += ",tb2.H304305 As tb2_H304305"
        SQL += ",tb2.H304605 As tb2_H304605"
        SQL += ",tb2.H304705 As tb2_H304705"
        SQL += ",tb2.H304006 As tb2_H304006"
        SQL += ",tb2.H304106 As tb2_H304106"
        SQL += ",tb2.H304206 As tb2_H304206"
        SQL += ",tb2.H304306 As tb2_H304306"
        SQL += ",tb2.H304606 As tb2_H304606"
        SQL += ",tb2.H304706 As tb2_H304706"
        SQL += ",tb2.H304007 As tb2_H304007"
        SQL += ",tb2.H304107 As tb2_H304107"
        SQL += ",tb2.H304207 As tb2_H304207"
        SQL += ",tb2.H304307 As tb2_H304307"
        SQL += ",tb2.H304607 As tb2_H304607"
        SQL += ",tb2.H304707 As tb2_H304707"
        SQL += ",tb2.H3171 As tb2_H3171"
        SQL += ",tb2.H3173 As tb2_H3173"
        SQL += ",tb2.H3177 As tb2_H3177"
        SQL += ",tb2.H3181 As tb2_H3181"
        SQL += ",tb2.H3183 As tb2_H3183"
        SQL += ",tb2.H3187 As tb2_H3187"
        SQL += ",tb2.H4021 As tb2_H4021"
        SQL += ",tb2.H4022 As tb2_H4022"
        SQL += ",tb2.H4023 As tb2_H4023"
        SQL += ",tb2.H4031 As tb2_H4031"
        SQL += ",tb2.H4032 As tb2_H4032"
        SQL += ",tb2.H4033 As tb2_H4033"
        SQL += ",tb2.H404001 As tb2_H404001"
        SQL += ",tb2.H404101 As tb2_H404101"
        SQL += ",tb2.H404201 As tb2_H404201"
        SQL += ",tb2.H404301 As tb2_H404301"
        SQL += ",tb2.H404601 As tb2_H404601"
        SQL += ",tb2.H404701 As tb2_H404701"
        SQL += ",tb2.H404002 As tb2_H404002"
        SQL += ",tb2.H404102 As tb2_H404102"
        SQL += ",tb2.H404202 As tb2_H404202"
        SQL += ",tb2.H404302 As tb2_H404302"
        SQL += ",tb2.H404602 As tb2_H404602"
        SQL += ",tb2.H404702 As tb2_H404702"
        SQL += ",tb2.H404003 As tb2_H404003"
        SQL += ",tb2.H404103 As tb2_H404103"
        SQL += ",tb2.H404203 As tb2_H404203"
        SQL += ",tb2.H404303 As tb2_H404303"
        SQL += ",tb2.H404603 As tb2_H404603"
        SQL += ",tb2.H404703 As tb2_H404703"
        SQL += ",tb2.H404004 As tb2_H404004"
        SQL += ",tb2.H404104 As tb2_H404104"
        SQL += ",tb2.H404204 As tb2_H404204"
        SQL += ",tb2.H404304 As tb2_H404304"
        SQL += ",tb2.H404604 As tb2_H404604"
        SQL += ",tb2.H404704 As tb2_H404704"
        SQL += ",tb2.H404005 As tb2_H404005"
        SQL += ",tb2.H404105 As tb2_H404105"
        SQL += ",tb2.H404205 As tb2_H404205"
        SQL += ",tb2.H404305 As tb2_H404305"
        SQL += ",tb2.H404605 As tb2_H404605"
        SQL += ",tb2.H404705 As tb2_H404705"
        SQL += ",tb2.H404006 As tb2_H404006"
        SQL += ",tb2.H404106 As tb2_H404106"
        SQL += ",tb2.H404206 As tb2_H404206"
        SQL += ",tb2.H404306 As tb2_H404306"
        SQL += ",tb2.H404606 As tb2_H404606"
        SQL += ",tb2.H404706 As tb2_H404706"
        SQL += ",tb2.H404007 As tb2_H404007"
        SQL += ",tb2.H404107 As tb2_H404107"
        SQL += ",tb2.H404207 As tb2_H404207"
        SQL += ",tb2.H404307 As tb2_H404307"
        SQL += ",tb2.H404607 As tb2_H404607"
        SQL += ",tb2.H404707 As tb2_H404707"
        SQL += ",tb2.H4171 As tb2_H4171"
        SQL += ",tb2.H4173 As tb2_H4173"
        SQL += ",tb2.H4177 As tb2_H4177"
        SQL += ",tb2.H4181 As tb2_H4181"
        SQL += ",tb2.H4183 As tb2_H4183"
        SQL += ",tb2.H4187 As tb2_H4187"
        ' H4201, H4203 and H4207 exist only in section 4; section 3 has no matching block. They
        ' are written as read, without decimal formatting.
        SQL += ",tb2.H4201 As tb2_H4201"
        SQL += ",tb2.H4203 As tb2_H4203"
        SQL += ",tb2.H4207 As tb2_H4207"
        ' These five columns are read from HENY08012 (tb2), even though their names start with H1
        ' to H5. They come last in both the header and each row.
        SQL += ",tb2.H1191 As tb2_H1191"
        SQL += ",tb2.H2191 As tb2_H2191"
        SQL += ",tb2.H3191 As tb2_H3191"
        SQL += ",tb2.H4191 As tb2_H4191"
        SQL += ",tb2.H5191 As tb2_H5191"
        SQL += " from HENY08011 As tb1 "
        ' The inner join on year, prefecture and insurer drops any insurer that has a row in only
        ' one of HENY08011 and HENY08012.
        SQL += " inner join HENY08012 As tb2 On tb1.NENDO =  tb2.NENDO And tb1.TCD =  tb2.TCD And tb1.HCD =  tb2.HCD"

        ' Both export modes are decided inside this one WHERE clause. With g選択 = 0 only the
        ' insurer pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is kept. With g選択 = 1 every insurer of the prefecture whose 保険者マスタ
        ' row has SEL = 1 is kept. Any other g選択 value satisfies neither branch, so no row is read
        ' and the header-only file is deleted. An insurer with no master row gets NULL from the
        ' subquery, and NULL never equals 1, so mode 1 leaves that insurer out. The subquery must
        ' return at most one row per TCD and HCD. The HCD range 300–887 applies in both modes, so
        ' a single insurer outside that range exports nothing. Val never fails on the numeric
        ' parameters: Val("") and Val("abc") give 0, which matches no HCD in range, and Val("13x")
        ' gives 13. The year goes in as a quoted literal with any single quote doubled.
        SQL += " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " _
             & " and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) _
             & "  and  ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or  ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1)) and tb1.HCD between 300 and 887 "
        ' NENDO is fixed by the WHERE clause, so rows come out in ascending insurer number.
        SQL += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        HY0701CV1 = False
        ' Code page 932 is Shift-JIS. The Japanese header names and insurer names are encoded with
        ' it.
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' Append is False, so an existing file at pPATH is overwritten before the query runs. The
        ' writer is created before the Try. If the path cannot be opened, the exception leaves
        ' without the function-name prefix, and nothing is deleted or counted.
        Dim writer As New StreamWriter(pPATH, False, enc)
        ' Set as soon as the writer exists, so the Finally block knows the writer still has to be
        ' closed.
        FileOpen = True
        Try

            '◆見出し行（項目名）
            Dim w As String = ""
            '------------------.出力ファイル--------------------------------------------------
            w = """年度"""
            ' The insurer number is written unquoted as three digits with leading zeros. With the
            ' 300–887 filter every value already has three digits; the padding only shows if that
            ' range is widened, e.g. 45 becomes 045.
            w &= ",""保険者番号"""
            ' The name field is empty when the master row gives NULL or an empty string, and
            ' quoted otherwise. The lookup uses TCD and HCD of the current row.
            w &= ",""保険者名"""
            w &= ",""H1021"""
            w &= ",""H1022"""
            w &= ",""H1023"""
            w &= ",""H1031"""
            w &= ",""H1032"""
            w &= ",""H1033"""
            ' Header names shorten the six-digit column codes. Column Hs04kdd (section s, item k,
            ' disease group dd) is headed "Hs", then dd+3 as two digits, then k. For example,
            ' tb1.H104203 (item 2, group 03) is headed H1062, and tb1.H104709 (item 7, group 09)
            ' is headed H1127. Sections 3 and 4 follow the same rule up to group 07, so they end
            ' at H3107 and H4107.
            w &= ",""H1040"""
            w &= ",""H1041"""
            w &= ",""H1042"""
            w &= ",""H1043"""
            w &= ",""H1046"""
            w &= ",""H1047"""
            w &= ",""H1050"""
            w &= ",""H1051"""
            w &= ",""H1052"""
            w &= ",""H1053"""
            w &= ",""H1056"""
            w &= ",""H1057"""
            w &= ",""H1060"""
            w &= ",""H1061"""
            w &= ",""H1062"""
            w &= ",""H1063"""
            w &= ",""H1066"""
            w &= ",""H1067"""
            w &= ",""H1070"""
            w &= ",""H1071"""
            w &= ",""H1072"""
            w &= ",""H1073"""
            w &= ",""H1076"""
            w &= ",""H1077"""
            w &= ",""H1080"""
            w &= ",""H1081"""
            w &= ",""H1082"""
            w &= ",""H1083"""
            w &= ",""H1086"""
            w &= ",""H1087"""
            w &= ",""H1090"""
            w &= ",""H1091"""
            w &= ",""H1092"""
            w &= ",""H1093"""
            w &= ",""H1096"""
            w &= ",""H1097"""
            w &= ",""H1100"""
            w &= ",""H1101"""
            w &= ",""H1102"""
            w &= ",""H1103"""
            w &= ",""H1106"""
            w &= ",""H1107"""
            w &= ",""H1110"""
            w &= ",""H1111"""
            w &= ",""H1112"""
            w &= ",""H1113"""
            w &= ",""H1116"""
            w &= ",""H1117"""
            w &= ",""H1120"""
            w &= ",""H1121"""
            w &= ",""H1122"""
            w &= ",""H1123"""
            w &= ",""H1126"""
            w &= ",""H1127"""
            w &= ",""H1171"""
            w &= ",""H1173"""
            w &= ",""H1177"""
            w &= ",""H1181"""
            w &= ",""H1183"""
            w &= ",""H1187"""
            w &= ",""H2021"""
            w &= ",""H2022"""
            w &= ",""H2023"""
            w &= ",""H2031"""
            w &= ",""H2032"""
            w &= ",""H2033"""
            w &= ",""H2040"""
            w &= ",""H2041"""
            w &= ",""H2042"""
            w &= ",""H2043"""
            w &= ",""H2046"""
            w &= ",""H2047"""
            w &= ",""H2050"""
            w &= ",""H2051"""
            w &= ",""H2052"""
            w &= ",""H2053"""
            w &= ",""H2056"""
            w &= ",""H2057"""
            w &= ",""H2060"""
            w &= ",""H2061"""
            w &= ",""H2062"""
            w &= ",""H2063"""
            w &= ",""H2066"""
            w &= ",""H2067"""
            w &= ",""H2070"""
            w &= ",""H2071"""
            w &= ",""H2072"""
            w &= ",""H2073"""
            w &= ",""H2076"""
            w &= ",""H2077"""
            w &= ",""H2080"""
            w &= ",""H2081"""
            w &= ",""H2082"""
            w &= ",""H2083"""
            w &= ",""H2086"""
            w &= ",""H2087"""
            w &= ",""H2090"""
            w &= ",""H2091"""
            w &= ",""H2092"""
            w &= ",""H2093"""
            w &= ",""H2096"""
            w &= ",""H2097"""
            w &= ",""H2100"""
            w &= ",""H2101"""
            w &= ",""H2102"""
            w &= ",""H2103"""
            w &= ",""H2106"""
            w &= ",""H2107"""
            w &= ",""H2110"""
            w &= ",""H2111"""
            w &= ",""H2112"""
            w &= ",""H2113"""
            w &= ",""H2116"""
            w &= ",""H2117"""
            w &= ",""H2120"""
            w &= ",""H2121"""
            w &= ",""H2122"""
            w &= ",""H2123"""
            w &= ",""H2126"""
            w &= ",""H2127"""
            w &= ",""H2171"""
            w &= ",""H2173"""
            w &= ",""H2177"""
            w &= ",""H2181"""
            w &= ",""H2183"""
            w &= ",""H2187"""
            w &= ",""H3021"""
            w &= ",""H3022"""
            w &= ",""H3023"""
            w &= ",""H3031"""
            w &= ",""H3032"""
            w &= ",""H3033"""
            w &= ",""H3040"""
            w &= ",""H3041"""
            w &= ",""H3042"""
            w &= ",""H3043"""
            w &= ",""H3046"""
            w &= ",""H3047"""
            w &= ",""H3050"""
            w &= ",""H3051"""
            w &= ",""H3052"""
            w &= ",""H3053"""
            w &= ",""H3056"""
            w &= ",""H3057"""
            w &= ",""H3060"""
            w &= ",""H3061"""
            w &= ",""H3062"""
            w &= ",""H3063"""
            w &= ",""H3066"""
            w &= ",""H3067"""
            w &= ",""H3070"""
            w &= ",""H3071"""
            w &= ",""H3072"""
            w &= ",""H3073"""
            w &= ",""H3076"""
            w &= ",""H3077"""
            w &= ",""H3080"""
            w &= ",""H3081"""
            w &= ",""H3082"""
            w &= ",""H3083"""
            w &= ",""H3086"""
            w &= ",""H3087"""
            w &= ",""H3090"""
            w &= ",""H3091"""
            w &= ",""H3092"""
            w &= ",""H3093"""
            w &= ",""H3096"""
            w &= ",""H3097"""
            w &= ",""H3100"""
            w &= ",""H3101"""
            w &= ",""H3102"""
            w &= ",""H3103"""
            w &= ",""H3106"""
            w &= ",""H3107"""
            w &= ",""H3171"""
            w &= ",""H3173"""
            w &= ",""H3177"""
            w &= ",""H3181"""
            w &= ",""H3183"""
            w &= ",""H3187"""
            w &= ",""H4021"""
            w &= ",""H4022"""
            w &= ",""H4023"""
            w &= ",""H4031"""
            w &= ",""H4032"""
            w &= ",""H4033"""
            w &= ",""H4040"""
            w &= ",""H4041"""
            w &= ",""H4042"""
            w &= ",""H4043"""
            w &= ",""H4046"""
            w &= ",""H4047"""
            w &= ",""H4050"""
            w &= ",""H4051"""
            w &= ",""H4052"""
            w &= ",""H4053"""
            w &= ",""H4056"""
            w &= ",""H4057"""
            w &= ",""H4060"""
            w &= ",""H4061"""
            w &= ",""H4062"""
            w &= ",""H4063"""
            w &= ",""H4066"""
            w &= ",""H4067"""
            w &= ",""H4070"""
            w &= ",""H4071"""
            w &= ",""H4072"""
            w &= ",""H4073"""
            w &= ",""H4076"""
            w &= ",""H4077"""
            w &= ",""H4080"""
            w &= ",""H4081"""
            w &= ",""H4082"""
            w &= ",""H4083"""
            w &= ",""H4086"""
            w &= ",""H4087"""
            w &= ",""H4090"""
            w &= ",""H4091"""
            w &= ",""H4092"""
            w &= ",""H4093"""
            w &= ",""H4096"""
            w &= ",""H4097"""
            w &= ",""H4100"""
            w &= ",""H4101"""
            w &= ",""H4102"""
            w &= ",""H4103"""
            w &= ",""H4106"""
            w &= ",""H4107"""
            w &= ",""H4171"""
            w &= ",""H4173"""
            w &= ",""H4177"""
            w &= ",""H4181"""
            w &= ",""H4183"""
            w &= ",""H4187"""
            w &= ",""H4201"""
            w &= ",""H4203"""
            w &= ",""H4207"""
            w &= ",""H1191"""
            w &= ",""H2191"""
            w &= ",""H3191"""
            w &= ",""H4191"""
            w &= ",""H5191"""
            ' The header is written before the query runs. A query failure or an empty result
            ' therefore leaves a header-only file, which the Finally block deletes because Cnt is
            ' still 0.
            writer.WriteLine(w) '改行する


            RS = DBJ.ExecuteSql2(SQL, -1)

            If RS.HasRows Then
                ' Each Read moves to the next joined row. When there are no rows, the loop is
                ' skipped and Cnt stays 0.
                Do Until Not RS.Read
                    ' Fields are appended in exactly the order of the header: year, insurer
                    ' number, insurer name, then tb1 sections 1 and 2, then tb2 sections 3 and 4,
                    ' 251 fields in all. Moving or adding a column means changing the SELECT list,
                    ' the header and this row together. Columns passed through Decimal.Parse are
                    ' written with four decimals in the current culture, so 45.6 becomes 45.6000.
                    ' Those columns must hold numeric text, because a NULL or non-numeric value
                    ' throws and aborts the export. The first column of each disease block
                    ' (H104001, H204001 and so on) is quoted when present and written as an empty
                    ' field when NULL or empty. All other values are written unquoted, as read.
                    csvLine = ""
                    '------------------.出力ファイル--------------------------------------------------
                    'tb1.NENDO： 年度
                    '２０１７年度以前も２０１８年度と同じ月日が表記されるため、なお置するための処理
                    If RS("tb1_NENDO") = "2019/01/01" Then
                        ' Only a year value equal to exactly 2019/01/01 is moved five months
                        ' forward, to 2019/06/01, before it is formatted. The label is therefore
                        ' built from the shifted date. Every other year value is formatted as
                        ' stored, in the branch below.
                        csvLine &= """" & GetWareki2(DateAdd("M", 5, RS("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        csvLine &= """" & GetWareki2(RS("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    'tb1.HCD： 保険者番号
                    csvLine &= "," & Val(RS("tb1_HCD")).ToString("000")
                    'tb1.TCD： 保険者名
                    csvLine &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) = "", "", """" & Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) & """"))
                    'tb1.H1021： 1.前年度発生被保険者数  1010 被保険者数       人数
                    csvLine &= "," & RS("tb1_H1021")
                    'tb1.H1022： 1.前年度発生被保険者数  1010 被保険者数       平均年齢
                    csvLine &= "," & Decimal.Parse(RS("tb1_H1022")).ToString("0.0000")
                    'tb1.H1023： 1.前年度発生被保険者数  1010 被保険者数       総医療費
                    csvLine &= "," & RS("tb1_H1023")
                    'tb1.H1031： 1.前年度発生被保険者数  1020 うち国保組合移行者 人数
                    csvLine &= "," & RS("tb1_H1031")
                    'tb1.H1032： 1.前年度発生被保険者数  1020 うち国保組合移行者 平均年齢
                    csvLine &= "," & Decimal.Parse(RS("tb1_H1032")).ToString("0.0000")
                    'tb1.H1033： 1.前年度発生被保険者数  1020 うち国保組合移行者 総医療費
                    csvLine &= "," & RS("tb1_H1033")
                    '1030.脳血管疾患
                    'tb1.H104001： 1.前年度発生被保険者数 101 下段 総医療費/1人当たり医療費  1030.脳血管疾患
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H104001")), If(RS("tb1_H104001") <> "", """" & RS("tb1_H104001") & """", ""), "")
                    'tb1.H104101： 1.前年度発生被保険者数 101 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H104101")
                    'tb1.H104201： 1.前年度発生被保険者数 101 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104201")).ToString("0.0000")
                    'tb1.H104301： 1.前年度発生被保険者数 101 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H104301")
                    'tb1.H104601： 1.前年度発生被保険者数 101 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104601")).ToString("0.0000")
                    'tb1.H104701： 1.前年度発生被保険者数 101 下段 死亡率
                    csvLine &= "," & RS("tb1_H104701")
                    '1070.心疾患
                    'tb1.H104002： 1.前年度発生被保険者数 101 下段 総医療費/1人当たり医療費  1070.心疾患
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H104002")), If(RS("tb1_H104002") <> "", """" & RS("tb1_H104002") & """", ""), "")
                    'tb1.H104102： 1.前年度発生被保険者数 101 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H104102")
                    'tb1.H104202： 1.前年度発生被保険者数 101 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104202")).ToString("0.0000")
                    'tb1.H104302： 1.前年度発生被保険者数 101 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H104302")
                    'tb1.H104602： 1.前年度発生被保険者数 101 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104602")).ToString("0.0000")
                    'tb1.H104702： 1.前年度発生被保険者数 101 下段 死亡率
                    csvLine &= "," & RS("tb1_H104702")
                    '1110.腎不全
                    'tb1.H104003： 1.前年度発生被保険者数 101 下段 総医療費/1人当たり医療費  1110.腎不全
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H104003")), If(RS("tb1_H104003") <> "", """" & RS("tb1_H104003") & """", ""), "")
                    'tb1.H104103： 1.前年度発生被保険者数 101 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H104103")
                    'tb1.H104203： 1.前年度発生被保険者数 101 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104203")).ToString("0.0000")
                    'tb1.H104303： 1.前年度発生被保険者数 101 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H104303")
                    'tb1.H104603： 1.前年度発生被保険者数 101 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104603")).ToString("0.0000")
                    'tb1.H104703： 1.前年度発生被保険者数 101 下段 死亡率
                    csvLine &= "," & RS("tb1_H104703")
                    '1150.糖尿病性腎症等
                    'tb1.H104004： 1.前年度発生被保険者数 101 下段 総医療費/1人当たり医療費  1150.糖尿病性腎症等
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H104004")), If(RS("tb1_H104004") <> "", """" & RS("tb1_H104004") & """", ""), "")
                    'tb1.H104104： 1.前年度発生被保険者数 101 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H104104")
                    'tb1.H104204： 1.前年度発生被保険者数 101 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104204")).ToString("0.0000")
                    'tb1.H104304： 1.前年度発生被保険者数 101 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H104304")
                    'tb1.H104604： 1.前年度発生被保険者数 101 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104604")).ToString("0.0000")
                    'tb1.H104704： 1.前年度発生被保険者数 101 下段 死亡率
                    csvLine &= "," & RS("tb1_H104704")
                    '1190.その他の心疾患
                    'tb1.H104005： 1.前年度発生被保険者数 101 下段 総医療費/1人当たり医療費  1190.その他の心疾患
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H104005")), If(RS("tb1_H104005") <> "", """" & RS("tb1_H104005") & """", ""), "")
                    'tb1.H104105： 1.前年度発生被保険者数 101 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H104105")
                    'tb1.H104205： 1.前年度発生被保険者数 101 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104205")).ToString("0.0000")
                    'tb1.H104305： 1.前年度発生被保険者数 101 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H104305")
                    'tb1.H104605： 1.前年度発生被保険者数 101 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104605")).ToString("0.0000")
                    'tb1.H104705： 1.前年度発生被保険者数 101 下段 死亡率
                    csvLine &= "," & RS("tb1_H104705")
                    '1220.糖尿病
                    'tb1.H104006： 1.前年度発生被保険者数 101 下段 総医療費/1人当たり医療費  1220.糖尿病
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H104006")), If(RS("tb1_H104006") <> "", """" & RS("tb1_H104006") & """", ""), "")
                    'tb1.H104106： 1.前年度発生被保険者数 101 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H104106")
                    'tb1.H104206： 1.前年度発生被保険者数 101 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104206")).ToString("0.0000")
                    'tb1.H104306： 1.前年度発生被保険者数 101 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H104306")
                    'tb1.H104606： 1.前年度発生被保険者数 101 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104606")).ToString("0.0000")
                    'tb1.H104706： 1.前年度発生被保険者数 101 下段 死亡率
                    csvLine &= "," & RS("tb1_H104706")
                    '1230.高血圧症
                    'tb1.H104007： 1.前年度発生被保険者数 101 下段 総医療費/1人当たり医療費  1230.高血圧症
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H104007")), If(RS("tb1_H104007") <> "", """" & RS("tb1_H104007") & """", ""), "")
                    'tb1.H104107： 1.前年度発生被保険者数 101 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H104107")
                    'tb1.H104207： 1.前年度発生被保険者数 101 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104207")).ToString("0.0000")
                    'tb1.H104307： 1.前年度発生被保険者数 101 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H104307")
                    'tb1.H104607： 1.前年度発生被保険者数 101 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104607")).ToString("0.0000")
                    'tb1.H104707： 1.前年度発生被保険者数 101 下段 死亡率
                    csvLine &= "," & RS("tb1_H104707")
                    '1270.脂質異常症
                    'tb1.H104008： 1.前年度発生被保険者数 101 下段 総医療費/1人当たり医療費  1270.脂質異常症
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H104008")), If(RS("tb1_H104008") <> "", """" & RS("tb1_H104008") & """", ""), "")
                    'tb1.H104108： 1.前年度発生被保険者数 101 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H104108")
                    'tb1.H104208： 1.前年度発生被保険者数 101 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104208")).ToString("0.0000")
                    'tb1.H104308： 1.前年度発生被保険者数 101 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H104308")
                    'tb1.H104608： 1.前年度発生被保険者数 101 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104608")).ToString("0.0000")
                    'tb1.H104708： 1.前年度発生被保険者数 101 下段 死亡率
                    csvLine &= "," & RS("tb1_H104708")
                    '1250.動脈硬化症
                    'tb1.H104009： 1.前年度発生被保険者数 101 下段 総医療費/1人当たり医療費  1250.動脈硬化症
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H104009")), If(RS("tb1_H104009") <> "", """" & RS("tb1_H104009") & """", ""), "")
                    'tb1.H104109： 1.前年度発生被保険者数 101 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H104109")
                    'tb1.H104209： 1.前年度発生被保険者数 101 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104209")).ToString("0.0000")
                    'tb1.H104309： 1.前年度発生被保険者数 101 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H104309")
                    'tb1.H104609： 1.前年度発生被保険者数 101 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H104609")).ToString("0.0000")
                    'tb1.H104709： 1.前年度発生被保険者数 101 下段 死亡率
                    csvLine &= "," & RS("tb1_H104709")
                    'tb1.H1171： 1.前年度発生被保険者数 1170 その他   人数
                    csvLine &= "," & RS("tb1_H1171")
                    'tb1.H1173： 1.前年度発生被保険者数 1170 その他   総医療費
                    csvLine &= "," & RS("tb1_H1173")
                    'tb1.H1177： 1.前年度発生被保険者数 1170 その他   死亡数
                    csvLine &= "," & RS("tb1_H1177")
                    'tb1.H1181： 1.前年度発生被保険者数 1180 精神の疾患  人数
                    csvLine &= "," & RS("tb1_H1181")
                    'tb1.H1183： 1.前年度発生被保険者数 1180 精神の疾患  総医療費
                    csvLine &= "," & RS("tb1_H1183")
                    'tb1.H1187： 1.前年度発生被保険者数 1180 精神の疾患  死亡数
                    csvLine &= "," & RS("tb1_H1187")
                    'tb1.H2021： 2.発生率 2010 被保険者数 人数
                    csvLine &= "," & RS("tb1_H2021")
                    'tb1.H2022： 2.発生率 2010 被保険者数 平均年齢
                    csvLine &= "," & Decimal.Parse(RS("tb1_H2022")).ToString("0.0000")
                    'tb1.H2023： 2.発生率 2010 被保険者数 総医療費
                    csvLine &= "," & RS("tb1_H2023")
                    'tb1.H2031： 2.発生率 2020 うち国保組合移行者 人数
                    csvLine &= "," & RS("tb1_H2031")
                    'tb1.H2032： 2.発生率 2020 うち国保組合移行者 平均年齢
                    csvLine &= "," & Decimal.Parse(RS("tb1_H2032")).ToString("0.0000")
                    'tb1.H2033： 2.発生率 2020 うち国保組合移行者 総医療費
                    csvLine &= "," & RS("tb1_H2033")
                    '2030.脳血管疾患
                    'tb1.H204001： 2.発生率 201 下段 総医療費/1人当たり医療費  2030.脳血管疾患
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H204001")), If(RS("tb1_H204001") <> "", """" & RS("tb1_H204001") & """", ""), "")
                    'tb1.H204101： 2.発生率 201 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H204101")
                    'tb1.H204201： 2.発生率 201 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204201")).ToString("0.0000")
                    'tb1.H204301： 2.発生率 201 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H204301")
                    'tb1.H204601： 2.発生率 201 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204601")).ToString("0.0000")
                    'tb1.H204701： 2.発生率 201 下段 死亡率
                    csvLine &= "," & RS("tb1_H204701")
                    '2070.心疾患
                    'tb1.H204002： 2.発生率 201 下段 総医療費/1人当たり医療費  2070.心疾患
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H204002")), If(RS("tb1_H204002") <> "", """" & RS("tb1_H204002") & """", ""), "")
                    'tb1.H204102： 2.発生率 201 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H204102")
                    'tb1.H204202： 2.発生率 201 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204202")).ToString("0.0000")
                    'tb1.H204302： 2.発生率 201 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H204302")
                    'tb1.H204602： 2.発生率 201 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204602")).ToString("0.0000")
                    'tb1.H204702： 2.発生率 201 下段 死亡率
                    csvLine &= "," & RS("tb1_H204702")
                    '2110.腎不全
                    'tb1.H204003： 2.発生率 201 下段 総医療費/1人当たり医療費  2110.腎不全
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H204003")), If(RS("tb1_H204003") <> "", """" & RS("tb1_H204003") & """", ""), "")
                    'tb1.H204103： 2.発生率 201 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H204103")
                    'tb1.H204203： 2.発生率 201 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204203")).ToString("0.0000")
                    'tb1.H204303： 2.発生率 201 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H204303")
                    'tb1.H204603： 2.発生率 201 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204603")).ToString("0.0000")
                    'tb1.H204703： 2.発生率 201 下段 死亡率
                    csvLine &= "," & RS("tb1_H204703")
                    '2150.糖尿病性腎症等
                    'tb1.H204004： 2.発生率 201 下段 総医療費/1人当たり医療費  2150.糖尿病性腎症等
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H204004")), If(RS("tb1_H204004") <> "", """" & RS("tb1_H204004") & """", ""), "")
                    'tb1.H204104： 2.発生率 201 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H204104")
                    'tb1.H204204： 2.発生率 201 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204204")).ToString("0.0000")
                    'tb1.H204304： 2.発生率 201 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H204304")
                    'tb1.H204604： 2.発生率 201 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204604")).ToString("0.0000")
                    'tb1.H204704： 2.発生率 201 下段 死亡率
                    csvLine &= "," & RS("tb1_H204704")
                    '2190.その他の心疾患
                    'tb1.H204005： 2.発生率 201 下段 総医療費/1人当たり医療費  2190.その他の心疾患
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H204005")), If(RS("tb1_H204005") <> "", """" & RS("tb1_H204005") & """", ""), "")
                    'tb1.H204105： 2.発生率 201 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H204105")
                    'tb1.H204205： 2.発生率 201 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204205")).ToString("0.0000")
                    'tb1.H204305： 2.発生率 201 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H204305")
                    'tb1.H204605： 2.発生率 201 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204605")).ToString("0.0000")
                    'tb1.H204705： 2.発生率 201 下段 死亡率
                    csvLine &= "," & RS("tb1_H204705")
                    '2220.糖尿病
                    'tb1.H204006： 2.発生率 201 下段 総医療費/1人当たり医療費  2220.糖尿病
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H204006")), If(RS("tb1_H204006") <> "", """" & RS("tb1_H204006") & """", ""), "")
                    'tb1.H204106： 2.発生率 201 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H204106")
                    'tb1.H204206： 2.発生率 201 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204206")).ToString("0.0000")
                    'tb1.H204306： 2.発生率 201 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H204306")
                    'tb1.H204606： 2.発生率 201 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204606")).ToString("0.0000")
                    'tb1.H204706： 2.発生率 201 下段 死亡率
                    csvLine &= "," & RS("tb1_H204706")
                    '2230.高血圧症
                    'tb1.H204007： 2.発生率 201 下段 総医療費/1人当たり医療費  2230.高血圧症
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H204007")), If(RS("tb1_H204007") <> "", """" & RS("tb1_H204007") & """", ""), "")
                    'tb1.H204107： 2.発生率 201 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H204107")
                    'tb1.H204207： 2.発生率 201 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204207")).ToString("0.0000")
                    'tb1.H204307： 2.発生率 201 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H204307")
                    'tb1.H204607： 2.発生率 201 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204607")).ToString("0.0000")
                    'tb1.H204707： 2.発生率 201 下段 死亡率
                    csvLine &= "," & RS("tb1_H204707")
                    '2270.脂質異常症
                    'tb1.H204008： 2.発生率 201 下段 総医療費/1人当たり医療費  2270.脂質異常症
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H204008")), If(RS("tb1_H204008") <> "", """" & RS("tb1_H204008") & """", ""), "")
                    'tb1.H204108： 2.発生率 201 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H204108")
                    'tb1.H204208： 2.発生率 201 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204208")).ToString("0.0000")
                    'tb1.H204308： 2.発生率 201 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H204308")
                    'tb1.H204608： 2.発生率 201 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204608")).ToString("0.0000")
                    'tb1.H204708： 2.発生率 201 下段 死亡率
                    csvLine &= "," & RS("tb1_H204708")
                    '2250.動脈硬化症
                    'tb1.H204009： 2.発生率 201 下段 総医療費/1人当たり医療費  2250.動脈硬化症
                    csvLine &= "," & If(Not IsDBNull(RS("tb1_H204009")), If(RS("tb1_H204009") <> "", """" & RS("tb1_H204009") & """", ""), "")
                    'tb1.H204109： 2.発生率 201 下段 有病率/患者数
                    csvLine &= "," & RS("tb1_H204109")
                    'tb1.H204209： 2.発生率 201 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204209")).ToString("0.0000")
                    'tb1.H204309： 2.発生率 201 下段 再発率/患者数
                    csvLine &= "," & RS("tb1_H204309")
                    'tb1.H204609： 2.発生率 201 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb1_H204609")).ToString("0.0000")
                    'tb1.H204709： 2.発生率 201 下段 死亡率
                    csvLine &= "," & RS("tb1_H204709")
                    'tb1.H2171： 2.発生率 2170 その他   人数
                    csvLine &= "," & RS("tb1_H2171")
                    'tb1.H2173： 2.発生率 2170 その他   総医療費
                    csvLine &= "," & RS("tb1_H2173")
                    'tb1.H2177： 2.発生率 2170 その他   死亡数
                    csvLine &= "," & RS("tb1_H2177")
                    'tb1.H2181： 2.発生率 2180 精神の疾患  人数
                    csvLine &= "," & RS("tb1_H2181")
                    'tb1.H2183： 2.発生率 2180 精神の疾患  総医療費
                    csvLine &= "," & RS("tb1_H2183")
                    'tb1.H2187： 2.発生率 2180 精神の疾患  死亡数
                    csvLine &= "," & RS("tb1_H2187")
                    '-------------------------------保険者単位--------------------------------------------------
                    'tb2.H3021： 1.前年度発生被保険者数  3010 被保険者数       人数
                    csvLine &= "," & RS("tb2_H3021")
                    'tb2.H3022： 1.前年度発生被保険者数  3010 被保険者数       平均年齢
                    csvLine &= "," & Decimal.Parse(RS("tb2_H3022")).ToString("0.0000")
                    'tb2.H3023： 1.前年度発生被保険者数  3010 被保険者数       総医療費
                    csvLine &= "," & RS("tb2_H3023")
                    'tb2.H3031： 1.前年度発生被保険者数  3020 うち国保組合移行者 人数
                    csvLine &= "," & RS("tb2_H3031")
                    'tb2.H3032： 1.前年度発生被保険者数  3020 うち国保組合移行者 平均年齢
                    csvLine &= "," & Decimal.Parse(RS("tb2_H3032")).ToString("0.0000")
                    'tb2.H3033： 1.前年度発生被保険者数  3020 うち国保組合移行者 総医療費
                    csvLine &= "," & RS("tb2_H3033")
                    '3030.脳血管疾患
                    'tb2.H304001： 1.前年度発生被保険者数 301 下段 総医療費/1人当たり医療費  3030.脳血管疾患
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H304001")), If(RS("tb2_H304001") <> "", """" & RS("tb2_H304001") & """", ""), "")
                    'tb2.H304101： 1.前年度発生被保険者数 301 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H304101")
                    'tb2.H304201： 1.前年度発生被保険者数 301 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304201")).ToString("0.0000")
                    'tb2.H304301： 1.前年度発生被保険者数 301 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H304301")
                    'tb2.H304601： 1.前年度発生被保険者数 301 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304601")).ToString("0.0000")
                    'tb2.H304701： 1.前年度発生被保険者数 301 下段 死亡率
                    csvLine &= "," & RS("tb2_H304701")
                    '3070.心疾患
                    'tb2.H304002： 1.前年度発生被保険者数 301 下段 総医療費/1人当たり医療費  3070.心疾患
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H304002")), If(RS("tb2_H304002") <> "", """" & RS("tb2_H304002") & """", ""), "")
                    'tb2.H304102： 1.前年度発生被保険者数 301 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H304102")
                    'tb2.H304202： 1.前年度発生被保険者数 301 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304202")).ToString("0.0000")
                    'tb2.H304302： 1.前年度発生被保険者数 301 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H304302")
                    'tb2.H304602： 1.前年度発生被保険者数 301 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304602")).ToString("0.0000")
                    'tb2.H304702： 1.前年度発生被保険者数 301 下段 死亡率
                    csvLine &= "," & RS("tb2_H304702")
                    '3110.腎不全
                    'tb2.H304003： 1.前年度発生被保険者数 301 下段 総医療費/1人当たり医療費  3110.腎不全
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H304003")), If(RS("tb2_H304003") <> "", """" & RS("tb2_H304003") & """", ""), "")
                    'tb2.H304103： 1.前年度発生被保険者数 301 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H304103")
                    'tb2.H304203： 1.前年度発生被保険者数 301 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304203")).ToString("0.0000")
                    'tb2.H304303： 1.前年度発生被保険者数 301 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H304303")
                    'tb2.H304603： 1.前年度発生被保険者数 301 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304603")).ToString("0.0000")
                    'tb2.H304703： 1.前年度発生被保険者数 301 下段 死亡率
                    csvLine &= "," & RS("tb2_H304703")
                    '3150.糖尿病性腎症等
                    'tb2.H304004： 1.前年度発生被保険者数 301 下段 総医療費/1人当たり医療費  3150.糖尿病性腎症等
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H304004")), If(RS("tb2_H304004") <> "", """" & RS("tb2_H304004") & """", ""), "")
                    'tb2.H304104： 1.前年度発生被保険者数 301 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H304104")
                    'tb2.H304204： 1.前年度発生被保険者数 301 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304204")).ToString("0.0000")
                    'tb2.H304304： 1.前年度発生被保険者数 301 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H304304")
                    'tb2.H304604： 1.前年度発生被保険者数 301 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304604")).ToString("0.0000")
                    'tb2.H304704： 1.前年度発生被保険者数 301 下段 死亡率
                    csvLine &= "," & RS("tb2_H304704")
                    '3190.その他の心疾患
                    'tb2.H304005： 1.前年度発生被保険者数 301 下段 総医療費/1人当たり医療費  3190.その他の心疾患
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H304005")), If(RS("tb2_H304005") <> "", """" & RS("tb2_H304005") & """", ""), "")
                    'tb2.H304105： 1.前年度発生被保険者数 301 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H304105")
                    'tb2.H304205： 1.前年度発生被保険者数 301 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304205")).ToString("0.0000")
                    'tb2.H304305： 1.前年度発生被保険者数 301 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H304305")
                    'tb2.H304605： 1.前年度発生被保険者数 301 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304605")).ToString("0.0000")
                    'tb2.H304705： 1.前年度発生被保険者数 301 下段 死亡率
                    csvLine &= "," & RS("tb2_H304705")
                    '3220.糖尿病
                    'tb2.H304006： 1.前年度発生被保険者数 301 下段 総医療費/1人当たり医療費  3220.糖尿病
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H304006")), If(RS("tb2_H304006") <> "", """" & RS("tb2_H304006") & """", ""), "")
                    'tb2.H304106： 1.前年度発生被保険者数 301 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H304106")
                    'tb2.H304206： 1.前年度発生被保険者数 301 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304206")).ToString("0.0000")
                    'tb2.H304306： 1.前年度発生被保険者数 301 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H304306")
                    'tb2.H304606： 1.前年度発生被保険者数 301 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304606")).ToString("0.0000")
                    'tb2.H304706： 1.前年度発生被保険者数 301 下段 死亡率
                    csvLine &= "," & RS("tb2_H304706")
                    '3230.高血圧症
                    'tb2.H304007： 1.前年度発生被保険者数 301 下段 総医療費/1人当たり医療費  3230.高血圧症
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H304007")), If(RS("tb2_H304007") <> "", """" & RS("tb2_H304007") & """", ""), "")
                    'tb2.H304107： 1.前年度発生被保険者数 301 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H304107")
                    'tb2.H304207： 1.前年度発生被保険者数 301 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304207")).ToString("0.0000")
                    'tb2.H304307： 1.前年度発生被保険者数 301 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H304307")
                    'tb2.H304607： 1.前年度発生被保険者数 301 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H304607")).ToString("0.0000")
                    'tb2.H304707： 1.前年度発生被保険者数 301 下段 死亡率
                    csvLine &= "," & RS("tb2_H304707")
                    'tb2.H3171： 1.前年度発生被保険者数 3170 その他   人数
                    csvLine &= "," & RS("tb2_H3171")
                    'tb2.H3173： 1.前年度発生被保険者数 3170 その他   総医療費
                    csvLine &= "," & RS("tb2_H3173")
                    'tb2.H3177： 1.前年度発生被保険者数 3170 その他   死亡数
                    csvLine &= "," & RS("tb2_H3177")
                    'tb2.H3181： 1.前年度発生被保険者数 3180 精神の疾患  人数
                    csvLine &= "," & RS("tb2_H3181")
                    'tb2.H3183： 1.前年度発生被保険者数 3180 精神の疾患  総医療費
                    csvLine &= "," & RS("tb2_H3183")
                    'tb2.H3187： 1.前年度発生被保険者数 3180 精神の疾患  死亡数
                    csvLine &= "," & RS("tb2_H3187")
                    'tb2.H4021： 2.発生率 4010 被保険者数 人数
                    csvLine &= "," & RS("tb2_H4021")
                    'tb2.H4022： 2.発生率 4010 被保険者数 平均年齢
                    csvLine &= "," & Decimal.Parse(RS("tb2_H4022")).ToString("0.0000")
                    'tb2.H4023： 2.発生率 4010 被保険者数 総医療費
                    csvLine &= "," & RS("tb2_H4023")
                    'tb2.H4031： 2.発生率 4020 うち国保組合移行者 人数
                    csvLine &= "," & RS("tb2_H4031")
                    'tb2.H4032： 2.発生率 4020 うち国保組合移行者 平均年齢
                    csvLine &= "," & Decimal.Parse(RS("tb2_H4032")).ToString("0.0000")
                    'tb2.H4033： 2.発生率 4020 うち国保組合移行者 総医療費
                    csvLine &= "," & RS("tb2_H4033")
                    '4030.脳血管疾患
                    'tb2.H404001： 2.発生率 401 下段 総医療費/1人当たり医療費  4030.脳血管疾患
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H404001")), If(RS("tb2_H404001") <> "", """" & RS("tb2_H404001") & """", ""), "")
                    'tb2.H404101： 2.発生率 401 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H404101")
                    'tb2.H404201： 2.発生率 401 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404201")).ToString("0.0000")
                    'tb2.H404301： 2.発生率 401 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H404301")
                    'tb2.H404601： 2.発生率 401 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404601")).ToString("0.0000")
                    'tb2.H404701： 2.発生率 401 下段 死亡率
                    csvLine &= "," & RS("tb2_H404701")
                    '4070.心疾患
                    'tb2.H404002： 2.発生率 401 下段 総医療費/1人当たり医療費  4070.心疾患
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H404002")), If(RS("tb2_H404002") <> "", """" & RS("tb2_H404002") & """", ""), "")
                    'tb2.H404102： 2.発生率 401 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H404102")
                    'tb2.H404202： 2.発生率 401 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404202")).ToString("0.0000")
                    'tb2.H404302： 2.発生率 401 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H404302")
                    'tb2.H404602： 2.発生率 401 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404602")).ToString("0.0000")
                    'tb2.H404702： 2.発生率 401 下段 死亡率
                    csvLine &= "," & RS("tb2_H404702")
                    '4110.腎不全
                    'tb2.H404003： 2.発生率 401 下段 総医療費/1人当たり医療費  4110.腎不全
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H404003")), If(RS("tb2_H404003") <> "", """" & RS("tb2_H404003") & """", ""), "")
                    'tb2.H404103： 2.発生率 401 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H404103")
                    'tb2.H404203： 2.発生率 401 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404203")).ToString("0.0000")
                    'tb2.H404303： 2.発生率 401 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H404303")
                    'tb2.H404603： 2.発生率 401 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404603")).ToString("0.0000")
                    'tb2.H404703： 2.発生率 401 下段 死亡率
                    csvLine &= "," & RS("tb2_H404703")
                    '4150.糖尿病性腎症等
                    'tb2.H404004： 2.発生率 401 下段 総医療費/1人当たり医療費  4150.糖尿病性腎症等
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H404004")), If(RS("tb2_H404004") <> "", """" & RS("tb2_H404004") & """", ""), "")
                    'tb2.H404104： 2.発生率 401 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H404104")
                    'tb2.H404204： 2.発生率 401 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404204")).ToString("0.0000")
                    'tb2.H404304： 2.発生率 401 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H404304")
                    'tb2.H404604： 2.発生率 401 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404604")).ToString("0.0000")
                    'tb2.H404704： 2.発生率 401 下段 死亡率
                    csvLine &= "," & RS("tb2_H404704")
                    '4190.その他の心疾患
                    'tb2.H404005： 2.発生率 401 下段 総医療費/1人当たり医療費  4190.その他の心疾患
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H404005")), If(RS("tb2_H404005") <> "", """" & RS("tb2_H404005") & """", ""), "")
                    'tb2.H404105： 2.発生率 401 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H404105")
                    'tb2.H404205： 2.発生率 401 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404205")).ToString("0.0000")
                    'tb2.H404305： 2.発生率 401 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H404305")
                    'tb2.H404605： 2.発生率 401 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404605")).ToString("0.0000")
                    'tb2.H404705： 2.発生率 401 下段 死亡率
                    csvLine &= "," & RS("tb2_H404705")
                    '4220.糖尿病
                    'tb2.H404006： 2.発生率 401 下段 総医療費/1人当たり医療費  4220.糖尿病
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H404006")), If(RS("tb2_H404006") <> "", """" & RS("tb2_H404006") & """", ""), "")
                    'tb2.H404106： 2.発生率 401 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H404106")
                    'tb2.H404206： 2.発生率 401 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404206")).ToString("0.0000")
                    'tb2.H404306： 2.発生率 401 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H404306")
                    'tb2.H404606： 2.発生率 401 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404606")).ToString("0.0000")
                    'tb2.H404706： 2.発生率 401 下段 死亡率
                    csvLine &= "," & RS("tb2_H404706")
                    '4230.高血圧症
                    'tb2.H404007： 2.発生率 401 下段 総医療費/1人当たり医療費  4230.高血圧症
                    csvLine &= "," & If(Not IsDBNull(RS("tb2_H404007")), If(RS("tb2_H404007") <> "", """" & RS("tb2_H404007") & """", ""), "")
                    'tb2.H404107： 2.発生率 401 下段 有病率/患者数
                    csvLine &= "," & RS("tb2_H404107")
                    'tb2.H404207： 2.発生率 401 下段 有病率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404207")).ToString("0.0000")
                    'tb2.H404307： 2.発生率 401 下段 再発率/患者数
                    csvLine &= "," & RS("tb2_H404307")
                    'tb2.H404607： 2.発生率 401 下段 再発率/1人当たり医療費
                    csvLine &= "," & Decimal.Parse(RS("tb2_H404607")).ToString("0.0000")
                    'tb2.H404707： 2.発生率 401 下段 死亡率
                    csvLine &= "," & RS("tb2_H404707")
                    'tb2.H4171： 2.発生率 4170 その他   人数
                    csvLine &= "," & RS("tb2_H4171")
                    'tb2.H4173： 2.発生率 4170 その他   総医療費
                    csvLine &= "," & RS("tb2_H4173")
                    'tb2.H4177： 2.発生率 4170 その他   死亡数
                    csvLine &= "," & RS("tb2_H4177")
                    'tb2.H4181： 2.発生率 4180 精神の疾患  人数
                    csvLine &= "," & RS("tb2_H4181")
                    'tb2.H4183： 2.発生率 4180 精神の疾患  総医療費
                    csvLine &= "," & RS("tb2_H4183")
                    'tb2.H4187： 2.発生率 4180 精神の疾患  死亡数
                    csvLine &= "," & RS("tb2_H4187")
                    'tb2.H4201： 2.発生率 4200 その他の脳血管疾患 (再掲) 人数
                    csvLine &= "," & RS("tb2_H4201")
                    'tb2.H4203： 2.発生率 4200 その他の脳血管疾患 (再掲) 総医療費
                    csvLine &= "," & RS("tb2_H4203")
                    'tb2.H4207： 2.発生率 4200 その他の脳血管疾患 (再掲) 死亡数
                    csvLine &= "," & RS("tb2_H4207")
                    'tb2.H1191： 1.前年度発生被保険者数 1190 上段  (再掲)人数
                    csvLine &= "," & RS("tb2_H1191")
                    'tb2.H2191： 1.前年度発生被保険者数 2190 上段  (再掲)人数
                    csvLine &= "," & RS("tb2_H2191")
                    'tb2.H3191： 1.前年度発生被保険者数 3190 上段  (再掲)人数
                    csvLine &= "," & RS("tb2_H3191")
                    'tb2.H4191： 2.発生率 4190 上段  (再掲)人数
                    csvLine &= "," & RS("tb2_H4191")
                    'tb2.H5191： 3.大分類個別疾患の発生状況 5190 上段  (再掲)発病率
                    csvLine &= "," & RS("tb2_H5191")

                    writer.WriteLine(CNM_CUT(csvLine))            '改行する
                    ' Raised only after the line has been handed to the writer, so a row that
                    ' throws while being built is never counted.
                    Cnt = Cnt + 1
                Loop
            End If
            ' On a normal finish, this Close flushes the buffered lines to the file before the
            ' Finally block checks Cnt.
            writer.Close()          'ファイルを閉じる
            FileOpen = False
        Catch ex As Exception
            ' The function name is prefixed to the message, and the original exception is kept as
            ' the inner exception. The Finally block still closes, deletes or counts before the
            ' exception propagates.
            Throw New Exception("HY0701CV1 " & ex.Message, ex)
        Finally
            ' The writer must be closed here, before the delete below, because an open file cannot
            ' be deleted. When an exception was thrown, the Try block never reached its own Close.
            ' FileOpen prevents a second Close after a normal finish.
            If FileOpen = True Then
                writer.Close()
            End If
            ' Cnt = 0 covers two cases: a query that matched nothing, and a failure before the
            ' first data row. In both, the file is removed, header included, and HENCNT is
            ' untouched. If a failure happens after some rows were written, the partial file stays
            ' and those rows are still added to HENCNT before the exception propagates.
            If Cnt = 0 And File.Exists(pPATH) Then
                File.Delete(pPATH)
            Else
                ' HENCNT is a running total held outside this function. Each export that wrote at
                ' least one data row adds its row count, never the header.
                HENCNT = HENCNT + Cnt

            End If
            ' RS stays Nothing when the query itself failed, hence the check.
            If RS IsNot Nothing Then
                RS.Dispose()
            End If
        End Try
        ' Reached only after a normal finish. This includes an empty export whose file has just
        ' been deleted, so True does not mean a file exists.
        HY0701CV1 = True
    End Function
End Class
