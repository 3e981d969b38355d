' Exports one CSV file built from the HENY08021 and HENY08022 tables, inner-joined on NENDO, TCD
' and HCD and narrowed by year, by TCD, and either by one HCD or by the SEL flag in 保険者マスタ.
' HY0702CV1 first assembles the whole SELECT text, then opens the output file, writes a fixed
' header line, runs the query through DBJ.ExecuteSql2 and writes one comma-separated line per
' returned row in NENDO, HCD order. Each data line passes through CNM_CUT before it is written,
' while the header is written as built. When no data line was written the file is deleted;
' otherwise the row count is added to HENCNT, which lives outside this method, so repeated calls
' build up a running total there.
Partial Public Class FPDCLASShcsvH30
    ''' <summary>
    ''' Writes the CSV to pPATH, replacing any existing file there, and returns True once the file
    ''' is finished or deleted; every failure inside the Try leaves as an exception whose message
    ''' starts with the method name. g選択 picks the filter: 0 keeps only the HCD given in
    ''' pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 keeps every HCD whose 保険者マスタ row has SEL=1, and any other value matches no
    ''' row at all. pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must be integer text, because both are parsed to
    ''' Long while the SQL is built.
    ''' </summary>
    Public Function HY0702CV1(g選択 As Integer, pPATH As String, pﾈﾝﾄﾞ As String, pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Reader for the joined query. It stays Nothing until DBJ.ExecuteSql2 returns, which is
        ' why Finally checks it before disposing of it.
        Dim RS As System.Data.Odbc.OdbcDataReader = Nothing
        ' The SELECT text is finished before the output file is opened. If either numeric
        ' parameter fails Long.Parse, the exception therefore comes before pPATH is created or
        ' truncated, and it is not wrapped by the Catch below. Example: pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ "0305" is
        ' parsed with the invariant culture and written back as 305, and a year text a'b is quoted
        ' as 'a''b'.
        Dim WW_SQL As String = ""
        ' Reused buffer for one CSV line: first the header, then each data row. It is reset to an
        ' empty string before each line is built.
        Dim WW_SQLDATA As String = ""
        ' True while WW_FILE still needs closing. The normal path clears it right after its own
        ' Close, so Finally closes the writer only when an exception skipped that Close.
        Dim WW_OPEN As Boolean = False
        ' Number of data lines written, with the header excluded. Finally uses it both to decide
        ' whether the file is deleted and as the amount added to HENCNT.
        Dim WW_COUNT As Integer = 0


        ' Every column is aliased as its table alias, an underscore and its own name, so tb1.H1021
        ' becomes tb1_H1021. The loop below reads values only through these aliases. A column
        ' added here therefore needs the same alias in the loop and a matching label in the
        ' header, at the same position in all three places.
        WW_SQL = "SELECT "
        ' TCD, NENDO and HCD are the join keys. The loop reads NENDO for the year field and HCD
        ' for the code field, and it uses TCD together with HCD to look up the name.
        WW_SQL = WW_SQL & " tb1.TCD As tb1_TCD"
        WW_SQL = WW_SQL & ",tb1.NENDO As tb1_NENDO"
        WW_SQL = WW_SQL & ",tb1.HCD As tb1_HCD"
        ' The tb1 part holds two blocks of the same shape, H1 and H2. Each starts with six fields
        ' 021 to 033, continues with nine groups of six, and ends with six fields 171 to 187,
        ' which makes 66 columns per block.
        WW_SQL = WW_SQL & ",tb1.H1021 As tb1_H1021"
        WW_SQL = WW_SQL & ",tb1.H1022 As tb1_H1022"
        WW_SQL = WW_SQL & ",tb1.H1023 As tb1_H1023"
        WW_SQL = WW_SQL & ",tb1.H1031 As tb1_H1031"
        WW_SQL = WW_SQL & ",tb1.H1032 As tb1_H1032"
        WW_SQL = WW_SQL & ",tb1.H1033 As tb1_H1033"
        ' Inside a group the fourth digit from the end steps through 0, 1, 2, 3, 6 and 7, and the
        ' last two digits give the group number. So H104001 to H104701 form group 01, and H104009
        ' to H104709 form group 09.
        WW_SQL = WW_SQL & ",tb1.H104001 As tb1_H104001"
        WW_SQL = WW_SQL & ",tb1.H104101 As tb1_H104101"
        WW_SQL = WW_SQL & ",tb1.H104201 As tb1_H104201"
        WW_SQL = WW_SQL & ",tb1.H104301 As tb1_H104301"
        WW_SQL = WW_SQL & ",tb1.H104601 As tb1_H104601"
        WW_SQL = WW_SQL & ",tb1.H104701 As tb1_H104701"
        WW_SQL = WW_SQL & ",tb1.H104002 As tb1_H104002"
        WW_SQL = WW_SQL & ",tb1.H104102 As tb1_H104102"
        WW_SQL = WW_SQL & ",tb1.H104202 As tb1_H104202"
        WW_SQL = WW_SQL & ",tb1.H104302 As tb1_H104302"
        WW_SQL = WW_SQL & ",tb1.H104602 As tb1_H104602"
        WW_SQL = WW_SQL & ",tb1.H104702 As tb1_H104702"
        WW_SQL = WW_SQL & ",tb1.H104003 As tb1_H104003"
        WW_SQL = WW_SQL & ",tb1.H104103 As tb1_H104103"
        WW_SQL = WW_SQL & ",tb1.H104203 As tb1_H104203"
        WW_SQL = WW_SQL & ",tb1.H104303 As tb1_H104303"
        WW_SQL = WW_SQL & ",tb1.H104603 As tb1_H104603"
        WW_SQL = WW_SQL & ",tb1.H104703 As tb1_H104703"
        WW_SQL = WW_SQL & ",tb1.H104004 As tb1_H104004"
        WW_SQL = WW_SQL & ",tb1.H104104 As tb1_H104104"
        WW_SQL = WW_SQL & ",tb1.H104204 As tb1_H104204"
        WW_SQL = WW_SQL & ",tb1.H104304 As tb1_H104304"
        WW_SQL = WW_SQL & ",tb1.H104604 As tb1_H104604"
        WW_SQL = WW_SQL & ",tb1.H104704 As tb1_H104704"
        WW_SQL = WW_SQL & ",tb1.H104005 As tb1_H104005"
        WW_SQL = WW_SQL & ",tb1.H104105 As tb1_H104105"
        WW_SQL = WW_SQL & ",tb1.H104205 As tb1_H104205"
        WW_SQL = WW_SQL & ",tb1.H104305 As tb1_H104305"
        WW_SQL = WW_SQL & ",tb1.H104605 As tb1_H104605"
        WW_SQL = WW_SQL & ",tb1.H104705 As tb1_H104705"
        WW_SQL = WW_SQL & ",tb1.H104006 As tb1_H104006"
        WW_SQL = WW_SQL & ",tb1.H104106 As tb1_H104106"
        WW_SQL = WW_SQL & ",tb1.H104206 As tb1_H104206"
        WW_SQL = WW_SQL & ",tb1.H104306 As tb1_H104306"
        WW_SQL = WW_SQL & ",tb1.H104606 As tb1_H104606"
        WW_SQL = WW_SQL & ",tb1.H104706 As tb1_H104706"
        WW_SQL = WW_SQL & ",tb1.H104007 As tb1_H104007"
        WW_SQL = WW_SQL & ",tb1.H104107 As tb1_H104107"
        WW_SQL = WW_SQL & ",tb1.H104207 As tb1_H104207"
        WW_SQL = WW_SQL & ",tb1.H104307 As tb1_H104307"
        WW_SQL = WW_SQL & ",tb1.H104607 As tb1_H104607"
        WW_SQL = WW_SQL & ",tb1.H104707 As tb1_H104707"
        WW_SQL = WW_SQL & ",tb1.H104008 As tb1_H104008"
        WW_SQL = WW_SQL & ",tb1.H104108 As tb1_H104108"
        WW_SQL = WW_SQL & ",tb1.H104208 As tb1_H104208"
        WW_SQL = WW_SQL & ",tb1.H104308 As tb1_H104308"
        WW_SQL = WW_SQL & ",tb1.H104608 As tb1_H104608"
        WW_SQL = WW_SQL & ",tb1.H104708 As tb1_H104708"
        WW_SQL = WW_SQL & ",tb1.H104009 As tb1_H104009"
        WW_SQL = WW_SQL & ",tb1.H104109 As tb1_H104109"
        WW_SQL = WW_SQL & ",tb1.H104209 As tb1_H104209"
        WW_SQL = WW_SQL & ",tb1.H104309 As tb1_H104309"
        WW_SQL = WW_SQL & ",tb1.H104609 As tb1_H104609"
        WW_SQL = WW_SQL & ",tb1.H104709 As tb1_H104709"
        ' The six closing fields of the H1 block. They are later copied to the CSV raw, with no
        ' decimal formatting.
        WW_SQL = WW_SQL & ",tb1.H1171 As tb1_H1171"
        WW_SQL = WW_SQL & ",tb1.H1173 As tb1_H1173"
        WW_SQL = WW_SQL & ",tb1.H1177 As tb1_H1177"
        WW_SQL = WW_SQL & ",tb1.H1181 As tb1_H1181"
        WW_SQL = WW_SQL & ",tb1.H1183 As tb1_H1183"
        WW_SQL = WW_SQL & ",tb1.H1187 As tb1_H1187"
        ' The H2 block mirrors H1 field for field and is still taken from tb1. Its values fill the
        ' 66 CSV fields right after the H1 ones.
        WW_SQL = WW_SQL & ",tb1.H2021 As tb1_H2021"
        WW_SQL = WW_SQL & ",tb1.H2022 As tb1_H2022"
        WW_SQL = WW_SQL & ",tb1.H2023 As tb1_H2023"
        WW_SQL = WW_SQL & ",tb1.H2031 As tb1_H2031"
        WW_SQL = WW_SQL & ",tb1.H2032 As tb1_H2032"
        WW_SQL = WW_SQL & ",tb1.H2033 As tb1_H2033"
        WW_SQL = WW_SQL & ",tb1.H204001 As tb1_H204001"
        WW_SQL = WW_SQL & ",tb1.H204101 As tb1_H204101"
        WW_SQL = WW_SQL & ",tb1.H204201 As tb1_H204201"
        WW_SQL = WW_SQL & ",tb1.H204301 As tb1_H204301"
        WW_SQL = WW_SQL & ",tb1.H204601 As tb1_H204601"
        WW_SQL = WW_SQL & ",tb1.H204701 As tb1_H204701"
        WW_SQL = WW_SQL & ",tb1.H204002 As tb1_H204002"
        WW_SQL = WW_SQL & ",tb1.H204102 As tb1_H204102"
        WW_SQL = WW_SQL & ",tb1.H204202 As tb1_H204202"
        WW_SQL = WW_SQL & ",tb1.H204302 As tb1_H204302"
        WW_SQL = WW_SQL & ",tb1.H204602 As tb1_H204602"
        WW_SQL = WW_SQL & ",tb1.H204702 As tb1_H204702"
        WW_SQL = WW_SQL & ",tb1.H204003 As tb1_H204003"
        WW_SQL = WW_SQL & ",tb1.H204103 As tb1_H204103"
        WW_SQL = WW_SQL & ",tb1.H204203 As tb1_H204203"
        WW_SQL = WW_SQL & ",tb1.H204303 As tb1_H204303"
        WW_SQL = WW_SQL & ",tb1.H204603 As tb1_H204603"
        WW_SQL = WW_SQL & ",tb1.H204703 As tb1_H204703"
        WW_SQL = WW_SQL & ",tb1.H204004 As tb1_H204004"
        WW_SQL = WW_SQL & ",tb1.H204104 As tb1_H204104"
        WW_SQL = WW_SQL & ",tb1.H204204 As tb1_H204204"
        WW_SQL = WW_SQL & ",tb1.H204304 As tb1_H204304"
        WW_SQL = WW_SQL & ",tb1.H204604 As tb1_H204604"
        WW_SQL = WW_SQL & ",tb1.H204704 As tb1_H204704"
        WW_SQL = WW_SQL & ",tb1.H204005 As tb1_H204005"
        WW_SQL = WW_SQL & ",tb1.H204105 As tb1_H204105"
        WW_SQL = WW_SQL & ",tb1.H204205 As tb1_H204205"
        WW_SQL = WW_SQL & ",tb1.H204305 As tb1_H204305"
        WW_SQL = WW_SQL & ",tb1.H204605 As tb1_H204605"
        WW_SQL = WW_SQL & ",tb1.H204705 As tb1_H204705"
        WW_SQL = WW_SQL & ",tb1.H204006 As tb1_H204006"
        WW_SQL = WW_SQL & ",tb1.H204106 As tb1_H204106"
        WW_SQL = WW_SQL & ",tb1.H204206 As tb1_H204206"
        WW_SQL = WW_SQL & ",tb1.H204306 As tb1_H204306"
        WW_SQL = WW_SQL & ",tb1.H204606 As tb1_H204606"
        WW_SQL = WW_SQL & ",tb1.H204706 As tb1_H204706"
        WW_SQL = WW_SQL & ",tb1.H204007 As tb1_H204007"
        WW_SQL = WW_SQL & ",tb1.H204107 As tb1_H204107"
        WW_SQL = WW_SQL & ",tb1.H204207 As tb1_H204207"
        WW_SQL = WW_SQL & ",tb1.H204307 As tb1_H204307"
        WW_SQL = WW_SQL & ",tb1.H204607 As tb1_H204607"
        WW_SQL = WW_SQL & ",tb1.H204707 As tb1_H204707"
        WW_SQL = WW_SQL & ",tb1.H204008 As tb1_H204008"
        WW_SQL = WW_SQL & ",tb1.H204108 As tb1_H204108"
        WW_SQL = WW_SQL & ",tb1.H204208 As tb1_H204208"
        WW_SQL = WW_SQL & ",tb1.H204308 As tb1_H204308"
        WW_SQL = WW_SQL & ",tb1.H204608 As tb1_H204608"
        WW_SQL = WW_SQL & ",tb1.H204708 As tb1_H204708"
        WW_SQL = WW_SQL & ",tb1.H204009 As tb1_H204009"
        WW_SQL = WW_SQL & ",tb1.H204109 As tb1_H204109"
        WW_SQL = WW_SQL & ",tb1.H204209 As tb1_H204209"
        WW_SQL = WW_SQL & ",tb1.H204309 As tb1_H204309"
        WW_SQL = WW_SQL & ",tb1.H204609 As tb1_H204609"
        WW_SQL = WW_SQL & ",tb1.H204709 As tb1_H204709"
        ' Closing six of the H2 block. Like H1171 to H1187, they are later copied without
        ' formatting.
        WW_SQL = WW_SQL & ",tb1.H2171 As tb1_H2171"
        WW_SQL = WW_SQL & ",tb1.H2173 As tb1_H2173"
        WW_SQL = WW_SQL & ",tb1.H2177 As tb1_H2177"
        WW_SQL = WW_SQL & ",tb1.H2181 As tb1_H2181"
        WW_SQL = WW_SQL & ",tb1.H2183 As tb1_H2183"
        WW_SQL = WW_SQL & ",tb1.H2187 As tb1_H2187"

        ' From here on, columns come from tb2. The H3 block has the same six leading and six
        ' closing fields as H1.
        WW_SQL = WW_SQL & ",tb2.H3021 As tb2_H3021"
        WW_SQL = WW_SQL & ",tb2.H3022 As tb2_H3022"
        WW_SQL = WW_SQL & ",tb2.H3023 As tb2_H3023"
        WW_SQL = WW_SQL & ",tb2.H3031 As tb2_H3031"
        WW_SQL = WW_SQL & ",tb2.H3032 As tb2_H3032"
        WW_SQL = WW_SQL & ",tb2.H3033 As tb2_H3033"
        ' The H3 groups run only from 01 to 07, which gives 42 grouped columns instead of the 54
        ' in H1 and H2, so the whole block is 54 columns.
        WW_SQL = WW_SQL & ",tb2.H304001 As tb2_H304001"
        WW_SQL = WW_SQL & ",tb2.H304101 As tb2_H304101"
        WW_SQL = WW_SQL & ",tb2.H304201 As tb2_H304201"
        WW_SQL = WW_SQL & ",tb2.H304301 As tb2_H304301"
        WW_SQL = WW_SQL & ",tb2.H304601 As tb2_H304601"
        WW_SQL = WW_SQL & ",tb2.H304701 As tb2_H304701"
        WW_SQL = WW_SQL & ",tb2.H304002 As tb2_H304002"
        WW_SQL = WW_SQL & ",tb2.H304102 As tb2_H304102"
        WW_SQL = WW_SQL & ",tb2.H304202 As tb2_H304202"
        WW_SQL = WW_SQL & ",tb2.H304302 As tb2_H304302"
        WW_SQL = WW_SQL & ",tb2.H304602 As tb2_H304602"
        WW_SQL = WW_SQL & ",tb2.H304702 As tb2_H304702"
        WW_SQL = WW_SQL & ",tb2.H304003 As tb2_H304003"
        WW_SQL = WW_SQL & ",tb2.H304103 As tb2_H304103"
        WW_SQL = WW_SQL & ",tb2.H304203 As tb2_H304203"
        WW_SQL = WW_SQL & ",tb2.H304303 As tb2_H304303"
        WW_SQL = WW_SQL & ",tb2.H304603 As tb2_H304603"
        WW_SQL = WW_SQL & ",tb2.H304703 As tb2_H304703"
        WW_SQL = WW_SQL & ",tb2.H304004 As tb2_H304004"
        WW_SQL = WW_SQL & ",tb2.H304104 As tb2_H304104"
        WW_SQL = WW_SQL & ",tb2.H304204 As tb2_H304204"
        WW_SQL = WW_SQL & ",tb2.H304304 As tb2_H304304"
        WW_SQL = WW_SQL & ",tb2.H304604 As tb2_H304604"
        WW_SQL = WW_SQL & ",tb2.H304704 As tb2_H304704"
        WW_SQL = WW_SQL & ",tb2.H304005 As tb2_H304005"
        WW_SQL = WW_SQL & ",tb2.H304105 As tb2_H304105"
        WW_SQL = WW_SQL & ",tb2.H304205 As tb2_H304205"
        WW_SQL = WW_SQL & ",tb2.H304305 As tb2_H304305"
        WW_SQL = WW_SQL & ",tb2.H304605 As tb2_H304605"
        WW_SQL = WW_SQL & ",tb2.H304705 As tb2_H304705"
        WW_SQL = WW_SQL & ",tb2.H304006 As tb2_H304006"
        WW_SQL = WW_SQL & ",tb2.H304106 As tb2_H304106"
        WW_SQL = WW_SQL & ",tb2.H304206 As tb2_H304206"
        WW_SQL = WW_SQL & ",tb2.H304306 As tb2_H304306"
        WW_SQL = WW_SQL & ",tb2.H304606 As tb2_H304606"
        WW_SQL = WW_SQL & ",tb2.H304706 As tb2_H304706"
        WW_SQL = WW_SQL & ",tb2.H304007 As tb2_H304007"
        WW_SQL = WW_SQL & ",tb2.H304107 As tb2_H304107"
        WW_SQL = WW_SQL & ",tb2.H304207 As tb2_H304207"
        WW_SQL = WW_SQL & ",tb2.H304307 As tb2_H304307"
        WW_SQL = WW_SQL & ",tb2.H304607 As tb2_H304607"
        WW_SQL = WW_SQL & ",tb2.H304707 As tb2_H304707"
        WW_SQL = WW_SQL & ",tb2.H3171 As tb2_H3171"
        WW_SQL = WW_SQL & ",tb2.H3173 As tb2_H3173"
        WW_SQL = WW_SQL & ",tb2.H3177 As tb2_H3177"
        WW_SQL = WW_SQL & ",tb2.H3181 As tb2_H3181"
        WW_SQL = WW_SQL & ",tb2.H3183 As tb2_H3183"
        WW_SQL = WW_SQL & ",tb2.H3187 As tb2_H3187"

        ' The H4 block repeats the H3 shape with 54 columns. Three extra H420x fields that only H4
        ' has come after it.
        WW_SQL = WW_SQL & ",tb2.H4021 As tb2_H4021"
        WW_SQL = WW_SQL & ",tb2.H4022 As tb2_H4022"
        WW_SQL = WW_SQL & ",tb2.H4023 As tb2_H4023"
        WW_SQL = WW_SQL & ",tb2.H4031 As tb2_H4031"
        WW_SQL = WW_SQL & ",tb2.H4032 As tb2_H4032"
        WW_SQL = WW_SQL & ",tb2.H4033 As tb2_H4033"
        WW_SQL = WW_SQL & ",tb2.H404001 As tb2_H404001"
        WW_SQL = WW_SQL & ",tb2.H404101 As tb2_H404101"
        WW_SQL = WW_SQL & ",tb2.H404201 As tb2_H404201"
        WW_SQL = WW_SQL & ",tb2.H404301 As tb2_H404301"
        WW_SQL = WW_SQL & ",tb2.H404601 As tb2_H404601"
        WW_SQL = WW_SQL & ",tb2.H404701 As tb2_H404701"
        WW_SQL = WW_SQL & ",tb2.H404002 As tb2_H404002"
        WW_SQL = WW_SQL & ",tb2.H404102 As tb2_H404102"
        WW_SQL = WW_SQL & ",tb2.H404202 As tb2_H404202"
        WW_SQL = WW_SQL & ",tb2.H404302 As tb2_H404302"
        WW_SQL = WW_SQL & ",tb2.H404602 As tb2_H404602"
        WW_SQL = WW_SQL & ",tb2.H404702 As tb2_H404702"
        WW_SQL = WW_SQL & ",tb2.H404003 As tb2_H404003"
        WW_SQL = WW_SQL & ",tb2.H404103 As tb2_H404103"
        WW_SQL = WW_SQL & ",tb2.H404203 As tb2_H404203"
        WW_SQL = WW_SQL & ",tb2.H404303 As tb2_H404303"
        WW_SQL = WW_SQL & ",tb2.H404603 As tb2_H404603"
        WW_SQL = WW_SQL & ",tb2.H404703 As tb2_H404703"
        WW_SQL = WW_SQL & ",tb2.H404004 As tb2_H404004"
        WW_SQL = WW_SQL & ",tb2.H404104 As tb2_H404104"
        WW_SQL = WW_SQL & ",tb2.H404204 As tb2_H404204"
        WW_SQL = WW_SQL & ",tb2.H404304 As tb2_H404304"
        WW_SQL = WW_SQL & ",tb2.H404604 As tb2_H404604"
        WW_SQL = WW_SQL & ",tb2.H404704 As tb2_H404704"
        WW_SQL = WW_SQL & ",tb2.H404005 As tb2_H404005"
        WW_SQL = WW_SQL & ",tb2.H404105 As tb2_H404105"
        WW_SQL = WW_SQL & ",tb2.H404205 As tb2_H404205"
        WW_SQL = WW_SQL & ",tb2.H404305 As tb2_H404305"
        WW_SQL = WW_SQL & ",tb2.H404605 As tb2_H404605"
        WW_SQL = WW_SQL & ",tb2.H404705 As tb2_H404705"
        WW_SQL = WW_SQL & ",tb2.H404006 As tb2_H404006"
        WW_SQL = WW_SQL & ",tb2.H404106 As tb2_H404106"
        WW_SQL = WW_SQL & ",tb2.H404206 As tb2_H404206"
        WW_SQL = WW_SQL & ",tb2.H404306 As tb2_H404306"
        WW_SQL = WW_SQL & ",tb2.H404606 As tb2_H404606"
        WW_SQL = WW_SQL & ",tb2.H404706 As tb2_H404706"
        WW_SQL = WW_SQL & ",tb2.H404007 As tb2_H404007"
        WW_SQL = WW_SQL & ",tb2.H404107 As tb2_H404107"
        WW_SQL = WW_SQL & ",tb2.H404207 As tb2_H404207"
        WW_SQL = WW_SQL & ",tb2.H404307 As tb2_H404307"
        WW_SQL = WW_SQL & ",tb2.H404607 As tb2_H404607"
        WW_SQL = WW_SQL & ",tb2.H404707 As tb2_H404707"
        WW_SQL = WW_SQL & ",tb2.H4171 As tb2_H4171"
        WW_SQL = WW_SQL & ",tb2.H4173 As tb2_H4173"
        WW_SQL = WW_SQL & ",tb2.H4177 As tb2_H4177"
        WW_SQL = WW_SQL & ",tb2.H4181 As tb2_H4181"
        WW_SQL = WW_SQL & ",tb2.H4183 As tb2_H4183"
        WW_SQL = WW_SQL & ",tb2.H4187 As tb2_H4187"

        ' The three extra H4 columns are later written raw, after the H4 closing six.
        WW_SQL = WW_SQL & ",tb2.H4201 As tb2_H4201"
        WW_SQL = WW_SQL & ",tb2.H4203 As tb2_H4203"
        WW_SQL = WW_SQL & ",tb2.H4207 As tb2_H4207"

        ' Five H?191 fields, one for each block number from 1 to 5. All of them come from tb2,
        ' even for blocks 1 and 2, and they sit last in both the header and every row.
        WW_SQL = WW_SQL & ",tb2.H1191 As tb2_H1191"
        WW_SQL = WW_SQL & ",tb2.H2191 As tb2_H2191"
        WW_SQL = WW_SQL & ",tb2.H3191 As tb2_H3191"
        WW_SQL = WW_SQL & ",tb2.H4191 As tb2_H4191"
        WW_SQL = WW_SQL & ",tb2.H5191 As tb2_H5191"

        ' HENY08021 supplies the H1 and H2 blocks and HENY08022 supplies the rest. The inner join
        ' drops any key that exists in only one of the two tables, so such keys never reach the
        ' file.
        WW_SQL = WW_SQL & " from HENY08021 As tb1 "
        ' All three keys must match. A tb1 row is paired with every tb2 row that shares its NENDO,
        ' TCD and HCD.
        WW_SQL = WW_SQL & " inner join HENY08022 As tb2 On tb1.NENDO =  tb2.NENDO And tb1.TCD =  tb2.TCD And tb1.HCD =  tb2.HCD"
        ' g選択 is spliced in as a literal. With 0 the test reads (HCD=305 and 0=0) or (… and 0=1),
        ' so only the requested code passes. With 1 the first branch is false, and a row passes
        ' when its 保険者マスタ row for the same TCD and HCD has SEL=1; if no master row exists, the
        ' subquery yields NULL and the row is excluded. The final condition limits HCD to 300–887
        ' in both modes, so a requested HCD outside that range returns nothing.
        WW_SQL = WW_SQL & " where" & _
                 " tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " & _
                 " and " & _
                 " tb1.TCD=" & Long.Parse(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & _
                 " and " & _
                 " ((tb1.HCD=" & Long.Parse(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & " and " & g選択 & "=0)" & _
                 " or " & _
                 " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1))" & _
                 " and tb1.HCD between 300 and 887 "

        ' Rows arrive sorted by NENDO and then HCD, and lines are written in exactly that order;
        ' nothing is re-sorted afterwards.
        WW_SQL = WW_SQL & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' This result is set before the Try. An exception thrown from the Catch leaves without any
        ' return value, so callers see either True or an exception.
        HY0702CV1 = False

        ' Code page 932 is used for both the header and the data lines, so the Japanese header
        ' labels and the looked-up names are encoded with it.
        Dim WW_ENCODE As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' Append is False, so an existing file at pPATH is truncated. The writer is created
        ' outside the Try: if it cannot be opened, the exception leaves unwrapped, and neither the
        ' Catch nor the Finally cleanup runs.
        Dim WW_FILE As New System.IO.StreamWriter(pPATH, False, WW_ENCODE)

        ' From here until the normal Close, Finally is responsible for closing WW_FILE if anything
        ' fails.
        WW_OPEN = True

        ' Everything from the header to the normal Close runs inside this Try. Any failure while
        ' writing, querying or formatting passes through the Catch wrapper and then the Finally
        ' cleanup.
        Try

            'ﾍｯﾀﾞｰ出力
            WW_SQLDATA = ""
            ' The header is one line of double-quoted labels: three Japanese labels for year, code
            ' and name, then one label for each value column, in the same order the rows use. It
            ' is written even when the query later returns nothing, but Finally deletes such a
            ' header-only file.
            WW_SQLDATA = WW_SQLDATA & """年度"""          '1   ･年度
            WW_SQLDATA = WW_SQLDATA & ",""保険者番号"""   '2   ･保険者番号
            WW_SQLDATA = WW_SQLDATA & ",""保険者名"""   '3   ･保険者名
            ' Value labels drop the table prefix, so they are not the SELECT aliases. The six
            ' leading fields of each block keep their column names unchanged, as H1021 to H1033 do
            ' here.
            WW_SQLDATA = WW_SQLDATA & ",""H1021"""
            WW_SQLDATA = WW_SQLDATA & ",""H1022"""
            WW_SQLDATA = WW_SQLDATA & ",""H1023"""
            WW_SQLDATA = WW_SQLDATA & ",""H1031"""
            WW_SQLDATA = WW_SQLDATA & ",""H1032"""
            WW_SQLDATA = WW_SQLDATA & ",""H1033"""
            ' For grouped fields the label is the block digit, then 03 plus the group number as
            ' two digits, then the fourth digit from the end. So H104001 is labelled H1040,
            ' H104002 is H1050, and H104203 becomes H1062.
            WW_SQLDATA = WW_SQLDATA & ",""H1040"""
            WW_SQLDATA = WW_SQLDATA & ",""H1041"""
            WW_SQLDATA = WW_SQLDATA & ",""H1042"""
            WW_SQLDATA = WW_SQLDATA & ",""H1043"""
            WW_SQLDATA = WW_SQLDATA & ",""H1046"""
            WW_SQLDATA = WW_SQLDATA & ",""H1047"""
            WW_SQLDATA = WW_SQLDATA & ",""H1050"""
            WW_SQLDATA = WW_SQLDATA & ",""H1051"""
            WW_SQLDATA = WW_SQLDATA & ",""H1052"""
            WW_SQLDATA = WW_SQLDATA & ",""H1053"""
            WW_SQLDATA = WW_SQLDATA & ",""H1056"""
            WW_SQLDATA = WW_SQLDATA & ",""H1057"""
            WW_SQLDATA = WW_SQLDATA & ",""H1060"""
            WW_SQLDATA = WW_SQLDATA & ",""H1061"""
            WW_SQLDATA = WW_SQLDATA & ",""H1062"""
            WW_SQLDATA = WW_SQLDATA & ",""H1063"""
            WW_SQLDATA = WW_SQLDATA & ",""H1066"""
            WW_SQLDATA = WW_SQLDATA & ",""H1067"""
            WW_SQLDATA = WW_SQLDATA & ",""H1070"""
            WW_SQLDATA = WW_SQLDATA & ",""H1071"""
            WW_SQLDATA = WW_SQLDATA & ",""H1072"""
            WW_SQLDATA = WW_SQLDATA & ",""H1073"""
            WW_SQLDATA = WW_SQLDATA & ",""H1076"""
            WW_SQLDATA = WW_SQLDATA & ",""H1077"""
            WW_SQLDATA = WW_SQLDATA & ",""H1080"""
            WW_SQLDATA = WW_SQLDATA & ",""H1081"""
            WW_SQLDATA = WW_SQLDATA & ",""H1082"""
            WW_SQLDATA = WW_SQLDATA & ",""H1083"""
            WW_SQLDATA = WW_SQLDATA & ",""H1086"""
            WW_SQLDATA = WW_SQLDATA & ",""H1087"""
            WW_SQLDATA = WW_SQLDATA & ",""H1090"""
            WW_SQLDATA = WW_SQLDATA & ",""H1091"""
            WW_SQLDATA = WW_SQLDATA & ",""H1092"""
            WW_SQLDATA = WW_SQLDATA & ",""H1093"""
            WW_SQLDATA = WW_SQLDATA & ",""H1096"""
            WW_SQLDATA = WW_SQLDATA & ",""H1097"""
            WW_SQLDATA = WW_SQLDATA & ",""H1100"""
            WW_SQLDATA = WW_SQLDATA & ",""H1101"""
            WW_SQLDATA = WW_SQLDATA & ",""H1102"""
            WW_SQLDATA = WW_SQLDATA & ",""H1103"""
            WW_SQLDATA = WW_SQLDATA & ",""H1106"""
            WW_SQLDATA = WW_SQLDATA & ",""H1107"""
            WW_SQLDATA = WW_SQLDATA & ",""H1110"""
            WW_SQLDATA = WW_SQLDATA & ",""H1111"""
            WW_SQLDATA = WW_SQLDATA & ",""H1112"""
            WW_SQLDATA = WW_SQLDATA & ",""H1113"""
            WW_SQLDATA = WW_SQLDATA & ",""H1116"""
            WW_SQLDATA = WW_SQLDATA & ",""H1117"""
            WW_SQLDATA = WW_SQLDATA & ",""H1120"""
            WW_SQLDATA = WW_SQLDATA & ",""H1121"""
            WW_SQLDATA = WW_SQLDATA & ",""H1122"""
            WW_SQLDATA = WW_SQLDATA & ",""H1123"""
            WW_SQLDATA = WW_SQLDATA & ",""H1126"""
            WW_SQLDATA = WW_SQLDATA & ",""H1127"""
            ' After the nine groups, labelled H1040 through H1127, come the six closing labels.
            ' That gives 66 labels for the H1 block, matching its 66 row fields.
            WW_SQLDATA = WW_SQLDATA & ",""H1171"""
            WW_SQLDATA = WW_SQLDATA & ",""H1173"""
            WW_SQLDATA = WW_SQLDATA & ",""H1177"""
            WW_SQLDATA = WW_SQLDATA & ",""H1181"""
            WW_SQLDATA = WW_SQLDATA & ",""H1183"""
            WW_SQLDATA = WW_SQLDATA & ",""H1187"""

            ' The H2 labels follow the same scheme with block digit 2. For example, H2040 here
            ' pairs with tb1_H204001 in the rows.
            WW_SQLDATA = WW_SQLDATA & ",""H2021"""
            WW_SQLDATA = WW_SQLDATA & ",""H2022"""
            WW_SQLDATA = WW_SQLDATA & ",""H2023"""
            WW_SQLDATA = WW_SQLDATA & ",""H2031"""
            WW_SQLDATA = WW_SQLDATA & ",""H2032"""
            WW_SQLDATA = WW_SQLDATA & ",""H2033"""
            WW_SQLDATA = WW_SQLDATA & ",""H2040"""
            WW_SQLDATA = WW_SQLDATA & ",""H2041"""
            WW_SQLDATA = WW_SQLDATA & ",""H2042"""
            WW_SQLDATA = WW_SQLDATA & ",""H2043"""
            WW_SQLDATA = WW_SQLDATA & ",""H2046"""
            WW_SQLDATA = WW_SQLDATA & ",""H2047"""
            WW_SQLDATA = WW_SQLDATA & ",""H2050"""
            WW_SQLDATA = WW_SQLDATA & ",""H2051"""
            WW_SQLDATA = WW_SQLDATA & ",""H2052"""
            WW_SQLDATA = WW_SQLDATA & ",""H2053"""
            WW_SQLDATA = WW_SQLDATA & ",""H2056"""
            WW_SQLDATA = WW_SQLDATA & ",""H2057"""
            WW_SQLDATA = WW_SQLDATA & ",""H2060"""
            WW_SQLDATA = WW_SQLDATA & ",""H2061"""
            WW_SQLDATA = WW_SQLDATA & ",""H2062"""
            WW_SQLDATA = WW_SQLDATA & ",""H2063"""
            WW_SQLDATA = WW_SQLDATA & ",""H2066"""
            WW_SQLDATA = WW_SQLDATA & ",""H2067"""
            WW_SQLDATA = WW_SQLDATA & ",""H2070"""
            WW_SQLDATA = WW_SQLDATA & ",""H2071"""
            WW_SQLDATA = WW_SQLDATA & ",""H2072"""
            WW_SQLDATA = WW_SQLDATA & ",""H2073"""
            WW_SQLDATA = WW_SQLDATA & ",""H2076"""
            WW_SQLDATA = WW_SQLDATA & ",""H2077"""
            WW_SQLDATA = WW_SQLDATA & ",""H2080"""
            WW_SQLDATA = WW_SQLDATA & ",""H2081"""
            WW_SQLDATA = WW_SQLDATA & ",""H2082"""
            WW_SQLDATA = WW_SQLDATA & ",""H2083"""
            WW_SQLDATA = WW_SQLDATA & ",""H2086"""
            WW_SQLDATA = WW_SQLDATA & ",""H2087"""
            WW_SQLDATA = WW_SQLDATA & ",""H2090"""
            WW_SQLDATA = WW_SQLDATA & ",""H2091"""
            WW_SQLDATA = WW_SQLDATA & ",""H2092"""
            WW_SQLDATA = WW_SQLDATA & ",""H2093"""
            WW_SQLDATA = WW_SQLDATA & ",""H2096"""
            WW_SQLDATA = WW_SQLDATA & ",""H2097"""
            WW_SQLDATA = WW_SQLDATA & ",""H2100"""
            WW_SQLDATA = WW_SQLDATA & ",""H2101"""
            WW_SQLDATA = WW_SQLDATA & ",""H2102"""
            WW_SQLDATA = WW_SQLDATA & ",""H2103"""
            WW_SQLDATA = WW_SQLDATA & ",""H2106"""
            WW_SQLDATA = WW_SQLDATA & ",""H2107"""
            WW_SQLDATA = WW_SQLDATA & ",""H2110"""
            WW_SQLDATA = WW_SQLDATA & ",""H2111"""
            WW_SQLDATA = WW_SQLDATA & ",""H2112"""
            WW_SQLDATA = WW_SQLDATA & ",""H2113"""
            WW_SQLDATA = WW_SQLDATA & ",""H2116"""
            WW_SQLDATA = WW_SQLDATA & ",""H2117"""
            WW_SQLDATA = WW_SQLDATA & ",""H2120"""
            WW_SQLDATA = WW_SQLDATA & ",""H2121"""
            WW_SQLDATA = WW_SQLDATA & ",""H2122"""
            WW_SQLDATA = WW_SQLDATA & ",""H2123"""
            WW_SQLDATA = WW_SQLDATA & ",""H2126"""
            WW_SQLDATA = WW_SQLDATA & ",""H2127"""
            WW_SQLDATA = WW_SQLDATA & ",""H2171"""
            WW_SQLDATA = WW_SQLDATA & ",""H2173"""
            WW_SQLDATA = WW_SQLDATA & ",""H2177"""
            WW_SQLDATA = WW_SQLDATA & ",""H2181"""
            WW_SQLDATA = WW_SQLDATA & ",""H2183"""
            WW_SQLDATA = WW_SQLDATA & ",""H2187"""

            ' The H3 block has only seven groups, so its grouped labels stop at H3107 before the
            ' closing six, for 54 labels in total.
            WW_SQLDATA = WW_SQLDATA & ",""H3021"""
            WW_SQLDATA = WW_SQLDATA & ",""H3022"""
            WW_SQLDATA = WW_SQLDATA & ",""H3023"""
            WW_SQLDATA = WW_SQLDATA & ",""H3031"""
            WW_SQLDATA = WW_SQLDATA & ",""H3032"""
            WW_SQLDATA = WW_SQLDATA & ",""H3033"""
            WW_SQLDATA = WW_SQLDATA & ",""H3040"""
            WW_SQLDATA = WW_SQLDATA & ",""H3041"""
            WW_SQLDATA = WW_SQLDATA & ",""H3042"""
            WW_SQLDATA = WW_SQLDATA & ",""H3043"""
            WW_SQLDATA = WW_SQLDATA & ",""H3046"""
            WW_SQLDATA = WW_SQLDATA & ",""H3047"""
            WW_SQLDATA = WW_SQLDATA & ",""H3050"""
            WW_SQLDATA = WW_SQLDATA & ",""H3051"""
            WW_SQLDATA = WW_SQLDATA & ",""H3052"""
            WW_SQLDATA = WW_SQLDATA & ",""H3053"""
            WW_SQLDATA = WW_SQLDATA & ",""H3056"""
            WW_SQLDATA = WW_SQLDATA & ",""H3057"""
            WW_SQLDATA = WW_SQLDATA & ",""H3060"""
            WW_SQLDATA = WW_SQLDATA & ",""H3061"""
            WW_SQLDATA = WW_SQLDATA & ",""H3062"""
            WW_SQLDATA = WW_SQLDATA & ",""H3063"""
            WW_SQLDATA = WW_SQLDATA & ",""H3066"""
            WW_SQLDATA = WW_SQLDATA & ",""H3067"""
            WW_SQLDATA = WW_SQLDATA & ",""H3070"""
            WW_SQLDATA = WW_SQLDATA & ",""H3071"""
            WW_SQLDATA = WW_SQLDATA & ",""H3072"""
            WW_SQLDATA = WW_SQLDATA & ",""H3073"""
            WW_SQLDATA = WW_SQLDATA & ",""H3076"""
            WW_SQLDATA = WW_SQLDATA & ",""H3077"""
            WW_SQLDATA = WW_SQLDATA & ",""H3080"""
            WW_SQLDATA = WW_SQLDATA & ",""H3081"""
            WW_SQLDATA = WW_SQLDATA & ",""H3082"""
            WW_SQLDATA = WW_SQLDATA & ",""H3083"""
            WW_SQLDATA = WW_SQLDATA & ",""H3086"""
            WW_SQLDATA = WW_SQLDATA & ",""H3087"""
            WW_SQLDATA = WW_SQLDATA & ",""H3090"""
            WW_SQLDATA = WW_SQLDATA & ",""H3091"""
            WW_SQLDATA = WW_SQLDATA & ",""H3092"""
            WW_SQLDATA = WW_SQLDATA & ",""H3093"""
            WW_SQLDATA = WW_SQLDATA & ",""H3096"""
            WW_SQLDATA = WW_SQLDATA & ",""H3097"""
            WW_SQLDATA = WW_SQLDATA & ",""H3100"""
            WW_SQLDATA = WW_SQLDATA & ",""H3101"""
            WW_SQLDATA = WW_SQLDATA & ",""H3102"""
            WW_SQLDATA = WW_SQLDATA & ",""H3103"""
            WW_SQLDATA = WW_SQLDATA & ",""H3106"""
            WW_SQLDATA = WW_SQLDATA & ",""H3107"""
            WW_SQLDATA = WW_SQLDATA & ",""H3171"""
            WW_SQLDATA = WW_SQLDATA & ",""H3173"""
            WW_SQLDATA = WW_SQLDATA & ",""H3177"""
            WW_SQLDATA = WW_SQLDATA & ",""H3181"""
            WW_SQLDATA = WW_SQLDATA & ",""H3183"""
            WW_SQLDATA = WW_SQLDATA & ",""H3187"""

            ' H4 labels follow the H3 scheme: 54 labels, ending at H4187.
            WW_SQLDATA = WW_SQLDATA & ",""H4021"""
            WW_SQLDATA = WW_SQLDATA & ",""H4022"""
            WW_SQLDATA = WW_SQLDATA & ",""H4023"""
            WW_SQLDATA = WW_SQLDATA & ",""H4031"""
            WW_SQLDATA = WW_SQLDATA & ",""H4032"""
            WW_SQLDATA = WW_SQLDATA & ",""H4033"""
            WW_SQLDATA = WW_SQLDATA & ",""H4040"""
            WW_SQLDATA = WW_SQLDATA & ",""H4041"""
            WW_SQLDATA = WW_SQLDATA & ",""H4042"""
            WW_SQLDATA = WW_SQLDATA & ",""H4043"""
            WW_SQLDATA = WW_SQLDATA & ",""H4046"""
            WW_SQLDATA = WW_SQLDATA & ",""H4047"""
            WW_SQLDATA = WW_SQLDATA & ",""H4050"""
            WW_SQLDATA = WW_SQLDATA & ",""H4051"""
            WW_SQLDATA = WW_SQLDATA & ",""H4052"""
            WW_SQLDATA = WW_SQLDATA & ",""H4053"""
            WW_SQLDATA = WW_SQLDATA & ",""H4056"""
            WW_SQLDATA = WW_SQLDATA & ",""H4057"""
            WW_SQLDATA = WW_SQLDATA & ",""H4060"""
            WW_SQLDATA = WW_SQLDATA & ",""H4061"""
            WW_SQLDATA = WW_SQLDATA & ",""H4062"""
            WW_SQLDATA = WW_SQLDATA & ",""H4063"""
            WW_SQLDATA = WW_SQLDATA & ",""H4066"""
            WW_SQLDATA = WW_SQLDATA & ",""H4067"""
            WW_SQLDATA = WW_SQLDATA & ",""H4070"""
            WW_SQLDATA = WW_SQLDATA & ",""H4071"""
            WW_SQLDATA = WW_SQLDATA & ",""H4072"""
            WW_SQLDATA = WW_SQLDATA & ",""H4073"""
            WW_SQLDATA = WW_SQLDATA & ",""H4076"""
            WW_SQLDATA = WW_SQLDATA & ",""H4077"""
            WW_SQLDATA = WW_SQLDATA & ",""H4080"""
            WW_SQLDATA = WW_SQLDATA & ",""H4081"""
            WW_SQLDATA = WW_SQLDATA & ",""H4082"""
            WW_SQLDATA = WW_SQLDATA & ",""H4083"""
            WW_SQLDATA = WW_SQLDATA & ",""H4086"""
            WW_SQLDATA = WW_SQLDATA & ",""H4087"""
            WW_SQLDATA = WW_SQLDATA & ",""H4090"""
            WW_SQLDATA = WW_SQLDATA & ",""H4091"""
            WW_SQLDATA = WW_SQLDATA & ",""H4092"""
            WW_SQLDATA = WW_SQLDATA & ",""H4093"""
            WW_SQLDATA = WW_SQLDATA & ",""H4096"""
            WW_SQLDATA = WW_SQLDATA & ",""H4097"""
            WW_SQLDATA = WW_SQLDATA & ",""H4100"""
            WW_SQLDATA = WW_SQLDATA & ",""H4101"""
            WW_SQLDATA = WW_SQLDATA & ",""H4102"""
            WW_SQLDATA = WW_SQLDATA & ",""H4103"""
            WW_SQLDATA = WW_SQLDATA & ",""H4106"""
            WW_SQLDATA = WW_SQLDATA & ",""H4107"""
            WW_SQLDATA = WW_SQLDATA & ",""H4171"""
            WW_SQLDATA = WW_SQLDATA & ",""H4173"""
            WW_SQLDATA = WW_SQLDATA & ",""H4177"""
            WW_SQLDATA = WW_SQLDATA & ",""H4181"""
            WW_SQLDATA = WW_SQLDATA & ",""H4183"""
            WW_SQLDATA = WW_SQLDATA & ",""H4187"""

            ' The three extra H4 labels come next, then the five H?191 labels. The header totals
            ' 251 fields, the same count as each data row.
            WW_SQLDATA = WW_SQLDATA & ",""H4201"""
            WW_SQLDATA = WW_SQLDATA & ",""H4203"""
            WW_SQLDATA = WW_SQLDATA & ",""H4207"""

            WW_SQLDATA = WW_SQLDATA & ",""H1191"""
            WW_SQLDATA = WW_SQLDATA & ",""H2191"""
            WW_SQLDATA = WW_SQLDATA & ",""H3191"""
            WW_SQLDATA = WW_SQLDATA & ",""H4191"""
            WW_SQLDATA = WW_SQLDATA & ",""H5191"""
            ' The header line is written directly, without the CNM_CUT call that every data line
            ' goes through.
            WW_FILE.WriteLine(WW_SQLDATA)

            ' The query runs only after the header is on disk. DBJ.ExecuteSql2 receives the
            ' finished SQL text and -1, and its result is kept in RS so Finally can dispose of it.
            RS = DBJ.ExecuteSql2(WW_SQL, -1)

            ' With no rows the loop is skipped, WW_COUNT stays 0, and Finally removes the
            ' header-only file.
            If RS.HasRows Then

                ' Read moves to the next row and returns False after the last one, which ends the
                ' loop. Each pass produces exactly one output line.
                Do Until RS.Read = False

                    ' Each line starts with three key fields. The first is the quoted year text.
                    ' The second is HCD converted by Val and formatted with at least three digits,
                    ' so 305 stays 305 and 42 would become 042. The third is HNM, looked up by
                    ' Refer in 保険者マスタ with a condition such as TCD=13 AND HCD=305. Refer is called
                    ' up to three times with that same condition, and the name is quoted only when
                    ' the result is neither DBNull nor empty; otherwise the field is left empty.
                    WW_SQLDATA = ""

                    '年度
                    If RS("tb1_NENDO") = "2019/01/01" Then
                        ' When NENDO equals the literal tested above, DateAdd moves it five months
                        ' later before GetWareki2 formats it with the ggJJ年度 pattern. The result
                        ' is wrapped in double quotes.
                        WW_SQLDATA = WW_SQLDATA & """" & GetWareki2(DateAdd("M", 5, RS("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' Every other NENDO value goes to GetWareki2 unchanged, with the same
                        ' pattern and the same quoting.
                        WW_SQLDATA = WW_SQLDATA & """" & GetWareki2(RS("tb1_NENDO"), "ggJJ年度") & """"

                    End If

                    '保険者コード
                    WW_SQLDATA = WW_SQLDATA & "," & Val(RS("tb1_HCD")).ToString("000")
                    '保険者名
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD"))), _
                    If(Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & RS("tb1_TCD") & " AND " & "HCD" & "=" & RS("tb1_HCD")) & """", ""), _
                    "")

                    ' The value fields follow the header order exactly. In each block's leading
                    ' six, 021, 023, 031 and 033 are appended raw as the reader returns them,
                    ' while 022 and 032 get the four-decimal format.
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H1021")
                    ' Fields passed through Decimal.Parse are printed with exactly four decimals,
                    ' so 2.5 becomes 2.5000 and 0.123456 becomes 0.1235. Both the parse and the
                    ' format use the current culture. The column must hold text that parses as a
                    ' number, or the export stops with an exception.
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H1022")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H1023")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H1031")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H1032")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H1033")
                    ' The first field of each group is treated as text: a value ABC is written as
                    ' "ABC", while DBNull or an empty string leaves the field empty. A comma is
                    ' still appended either way, so later fields never change position.
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H104001")), If(RS("tb1_H104001") <> "", """" & RS("tb1_H104001") & """", ""), "")
                    ' In each group of six, positions 2, 4 and 6 are appended raw and positions 3
                    ' and 5 get the four-decimal format. This pattern repeats in every group of
                    ' every block.
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104101")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104201")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104301")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104601")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104701")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H104002")), If(RS("tb1_H104002") <> "", """" & RS("tb1_H104002") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104102")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104202")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104302")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104602")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104702")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H104003")), If(RS("tb1_H104003") <> "", """" & RS("tb1_H104003") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104103")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104203")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104303")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104603")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104703")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H104004")), If(RS("tb1_H104004") <> "", """" & RS("tb1_H104004") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104104")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104204")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104304")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104604")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104704")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H104005")), If(RS("tb1_H104005") <> "", """" & RS("tb1_H104005") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104105")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104205")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104305")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104605")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104705")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H104006")), If(RS("tb1_H104006") <> "", """" & RS("tb1_H104006") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104106")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104206")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104306")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104606")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104706")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H104007")), If(RS("tb1_H104007") <> "", """" & RS("tb1_H104007") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104107")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104207")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104307")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104607")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104707")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H104008")), If(RS("tb1_H104008") <> "", """" & RS("tb1_H104008") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104108")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104208")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104308")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104608")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104708")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H104009")), If(RS("tb1_H104009") <> "", """" & RS("tb1_H104009") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104109")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104209")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104309")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H104609")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H104709")
                    ' The six closing fields of the block, 171 to 187, are copied raw.
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H1171")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H1173")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H1177")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H1181")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H1183")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H1187")

                    ' The H2 block gets the same treatment, field by field, as H1, and it still
                    ' reads the tb1 aliases.
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H2021")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H2022")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H2023")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H2031")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H2032")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H2033")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H204001")), If(RS("tb1_H204001") <> "", """" & RS("tb1_H204001") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204101")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204201")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204301")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204601")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204701")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H204002")), If(RS("tb1_H204002") <> "", """" & RS("tb1_H204002") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204102")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204202")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204302")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204602")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204702")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H204003")), If(RS("tb1_H204003") <> "", """" & RS("tb1_H204003") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204103")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204203")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204303")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204603")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204703")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H204004")), If(RS("tb1_H204004") <> "", """" & RS("tb1_H204004") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204104")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204204")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204304")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204604")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204704")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H204005")), If(RS("tb1_H204005") <> "", """" & RS("tb1_H204005") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204105")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204205")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204305")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204605")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204705")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H204006")), If(RS("tb1_H204006") <> "", """" & RS("tb1_H204006") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204106")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204206")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204306")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204606")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204706")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H204007")), If(RS("tb1_H204007") <> "", """" & RS("tb1_H204007") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204107")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204207")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204307")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204607")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204707")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H204008")), If(RS("tb1_H204008") <> "", """" & RS("tb1_H204008") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204108")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204208")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204308")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204608")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204708")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb1_H204009")), If(RS("tb1_H204009") <> "", """" & RS("tb1_H204009") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204109")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204209")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204309")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb1_H204609")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H204709")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H2171")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H2173")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H2177")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H2181")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H2183")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb1_H2187")

                    ' From here, fields are read from the tb2 aliases. The H3 block has seven
                    ' groups, ending with group 07 before its closing six.
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H3021")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H3022")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H3023")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H3031")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H3032")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H3033")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H304001")), If(RS("tb2_H304001") <> "", """" & RS("tb2_H304001") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304101")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304201")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304301")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304601")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304701")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H304002")), If(RS("tb2_H304002") <> "", """" & RS("tb2_H304002") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304102")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304202")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304302")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304602")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304702")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H304003")), If(RS("tb2_H304003") <> "", """" & RS("tb2_H304003") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304103")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304203")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304303")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304603")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304703")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H304004")), If(RS("tb2_H304004") <> "", """" & RS("tb2_H304004") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304104")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304204")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304304")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304604")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304704")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H304005")), If(RS("tb2_H304005") <> "", """" & RS("tb2_H304005") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304105")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304205")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304305")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304605")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304705")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H304006")), If(RS("tb2_H304006") <> "", """" & RS("tb2_H304006") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304106")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304206")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304306")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304606")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304706")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H304007")), If(RS("tb2_H304007") <> "", """" & RS("tb2_H304007") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304107")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304207")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304307")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H304607")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H304707")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H3171")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H3173")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H3177")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H3181")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H3183")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H3187")

                    ' The H4 block repeats the H3 layout, and its three extra fields come after
                    ' it.
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4021")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H4022")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4023")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4031")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H4032")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4033")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H404001")), If(RS("tb2_H404001") <> "", """" & RS("tb2_H404001") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404101")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404201")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404301")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404601")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404701")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H404002")), If(RS("tb2_H404002") <> "", """" & RS("tb2_H404002") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404102")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404202")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404302")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404602")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404702")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H404003")), If(RS("tb2_H404003") <> "", """" & RS("tb2_H404003") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404103")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404203")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404303")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404603")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404703")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H404004")), If(RS("tb2_H404004") <> "", """" & RS("tb2_H404004") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404104")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404204")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404304")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404604")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404704")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H404005")), If(RS("tb2_H404005") <> "", """" & RS("tb2_H404005") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404105")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404205")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404305")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404605")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404705")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H404006")), If(RS("tb2_H404006") <> "", """" & RS("tb2_H404006") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404106")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404206")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404306")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404606")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404706")
                    WW_SQLDATA = WW_SQLDATA & "," & If(Not IsDBNull(RS("tb2_H404007")), If(RS("tb2_H404007") <> "", """" & RS("tb2_H404007") & """", ""), "")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404107")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404207")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404307")
                    WW_SQLDATA = WW_SQLDATA & "," & Decimal.Parse(RS("tb2_H404607")).ToString("0.0000")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H404707")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4171")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4173")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4177")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4181")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4183")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4187")

                    ' The three extra H4 fields follow the closing six. They are raw and match the
                    ' H4201, H4203 and H4207 labels.
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4201")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4203")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4207")

                    ' The five H?191 fields close the line raw, in the same order as the last five
                    ' header labels.
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H1191")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H2191")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H3191")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H4191")
                    WW_SQLDATA = WW_SQLDATA & "," & RS("tb2_H5191")

                    ' Only data lines go through CNM_CUT before being written.
                    WW_FILE.WriteLine(CNM_CUT(WW_SQLDATA))
                    ' The count is raised only after the line is written, so a row that fails
                    ' while being built or written is not counted.
                    WW_COUNT = WW_COUNT + 1

                Loop

            End If

            ' This is the normal close. Clearing WW_OPEN right after it stops Finally from
            ' closing the writer a second time.
            WW_FILE.Close()
            WW_OPEN = False


        Catch ex As Exception
            ' The caught exception is kept as InnerException, and its message gets the method name
            ' as a prefix. This new exception leaves the method only after Finally has run.
            Throw New Exception("HY0702CV1 " & ex.Message, ex)
        Finally
            ' WW_OPEN is still True here only when an exception skipped the normal Close. This
            ' releases the file on every path that got past the writer's creation.
            If WW_OPEN = True Then
                WW_FILE.Close()
            End If

            ' The non-short-circuit And means File.Exists is evaluated even when rows were
            ' written. A file with no data lines, whether the query was empty or failed before the
            ' first row, is deleted rather than left with only a header.
            If WW_COUNT = 0 And System.IO.File.Exists(pPATH) = True Then
                System.IO.File.Delete(pPATH)
            Else
                ' This runs whenever the file is not deleted, including after an exception partway
                ' through an export. In that case the partly written file stays, and its counted
                ' rows are added to HENCNT before the exception leaves.
                HENCNT = HENCNT + WW_COUNT
            End If

            ' RS is Nothing when the failure came before or inside ExecuteSql2, so the check is
            ' needed before Dispose.
            If RS IsNot Nothing Then
                RS.Dispose()
            End If

        End Try

        ' Reached only when the Try finished without an exception, so True also covers the case
        ' where nothing matched and the file was deleted.
        HY0702CV1 = True

    End Function

End Class
