' Recomputes derived amounts in HENY1011 for one year and one prefecture, and writes them back row
' by row. H0901更 selects the rows in one of two ways: the single insurer code held in
' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, or every insurer flagged SEL = 1 in 保険者マスタ. For each row it pulls further figures
' from HENY101F12 through Refer2 and a rate from 基礎率. Ten input flags decide, group by group,
' whether a pair of amounts is recalculated from the row's raw columns or kept as already stored.
' These pairs feed subtotals, two grand totals and their ratio, which one UPDATE per PKSEQ stores
' before the next row is read.
Imports SELNETIX.ModuleProc
Imports System.Data.SqlClient
Imports System.Web.HttpContext
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports Microsoft.Reporting.WebForms

Partial Public Class ClsKousin

    ''' <summary>
    ''' Returns True once every selected row has been updated, including when no row matches at all.
    ''' Any failure is rethrown as a new exception whose message starts with the method name. gikbn1
    ''' picks the selection mode: 0 limits rows to the insurer code in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 limits
    ''' them to insurers with SEL = 1 in 保険者マスタ. Any other value matches no row, and the method
    ''' still returns True.
    ''' </summary>
    Public Function H0901更(ByVal gikbn1 As Integer) As Boolean
        ' The reader stays open for the whole loop and is disposed in the Finally block, whether
        ' the loop ends normally or by an exception.
        Dim ds As Odbc.OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim sql As String

        ' Every column read later gets a tb1_ alias, and the reader is indexed by those aliases.
        ' Renaming an alias here means changing each matching ds(...) lookup below.
        sql = "select "
        sql &= " tb1.PKSEQ as tb1_PKSEQ"
        sql &= ",tb1.NENDO as tb1_NENDO"
        sql &= ",tb1.TUKI as tb1_TUKI"
        sql &= ",tb1.TCD as tb1_TCD"
        sql &= ",tb1.HCD as tb1_HCD"
        sql &= ",tb1.DIV as tb1_DIV"
        sql &= ",tb1.CHKKEY as tb1_CHKKEY"
        sql &= ",tb1.H0001 as tb1_H0001"	'	率
        sql &= ",tb1.H0011 as tb1_H0011"	'	法定給付費
        sql &= ",tb1.H0012 as tb1_H0012"	'	再審査査定による決定額（法定）
        sql &= ",tb1.H0013 as tb1_H0013"	'　　　　歳出）法定給付費対象額
        sql &= ",tb1.H0014 as tb1_H0014"	'	　　　　歳入）定率負担一般被保険者減額相当額
        sql &= ",tb1.H0015 as tb1_H0015"	'	　　　　歳入）定率負担退職被保険者減額相当額
        sql &= ",tb1.H0016 as tb1_H0016"	'	　　　　歳出）定率負担退職被保険者減額調整前額　（102のところの２割相当額）
        sql &= ",tb1.H0017 as tb1_H0017"	'	　　　　歳出）定率負担一般被保険者減額調整前額
        sql &= ",tb1.H0018 as tb1_H0018"	'	　　　　歳出）定率負担退職被保険者減額調整前額
        sql &= ",tb1.H0019 as tb1_H0019"	'	　　　　歳出）定率負担一般被保険者　減額調整額
        sql &= ",tb1.H0021 as tb1_H0021"	'	国庫負担金
        sql &= ",tb1.H0022 as tb1_H0022"	'	再審査査定による決定額
        sql &= ",tb1.H0023 as tb1_H0023"	'	再審査による特別調整交付金決定額
        sql &= ",tb1.H0024 as tb1_H0024"	'　　　　歳出）国庫負担相当額
        sql &= ",tb1.H0025 as tb1_H0025"	'　　　　歳出）特別調整交付金
        sql &= ",tb1.H0026 as tb1_H0026"	'　　　　歳出）　再審査査定による特別調整交付金決定額
        sql &= ",tb1.H0027 as tb1_H0027"	'　　　　歳出）共同事業拠出金
        sql &= ",tb1.H0028 as tb1_H0028"	'　　　　歳出）　再審査査定による共同事業拠出金
        sql &= ",tb1.H0029 as tb1_H0029"	'　　　　歳出）前年度精算金
        sql &= ",tb1.H0031 as tb1_H0031"	'退職給付費
        sql &= ",tb1.H0032 as tb1_H0032"	'再審査査定による決定額（退職）
        sql &= ",tb1.H0033 as tb1_H0033"	'　　　　歳出）法定給付費対象額
        sql &= ",tb1.H0034 as tb1_H0034"	'　　　　歳入）定率負担一般被保険者減額相当額
        sql &= ",tb1.H0035 as tb1_H0035"	'　　　　歳入）定率負担退職被保険者減額相当額
        sql &= ",tb1.H0036 as tb1_H0036"	'　　　　歳出）定率負担退職被保険者減額調整前額　（102のところの２割相当額）
        sql &= ",tb1.H0037 as tb1_H0037"	'　　　　歳出）定率負担一般被保険者減額調整前額
        sql &= ",tb1.H0038 as tb1_H0038"	'　　　　歳出）定率負担退職被保険者減額調整前額
        sql &= ",tb1.H0039 as tb1_H0039"	'　　　　歳出）定率負担一般被保険者　減額調整額
        sql &= ",tb1.H0041 as tb1_H0041"	'退職被保険者等国庫負担金
        sql &= ",tb1.H0042 as tb1_H0042"	'再審査査定による決定額
        sql &= ",tb1.H0043 as tb1_H0043"	'再審査による特別調整交付金決定額
        sql &= ",tb1.H0044 as tb1_H0044"	'　　　　歳出）退職被保険者等国庫負担相当額
        sql &= ",tb1.H0045 as tb1_H0045"	'　　　　歳出）特別調整交付金
        sql &= ",tb1.H0046 as tb1_H0046"	'　　　　歳出）　再審査査定による特別調整交付金決定額
        sql &= ",tb1.H0047 as tb1_H0047"	'　　　　歳出）共同事業拠出金
        sql &= ",tb1.H0048 as tb1_H0048"	'　　　　歳出）　再審査査定による共同事業拠出金
        sql &= ",tb1.H0049 as tb1_H0049"	'　　　　歳出）前年度精算金
        sql &= ",tb1.H0051 as tb1_H0051"	'出産育児一時金
        sql &= ",tb1.H0052 as tb1_H0052"	'再審査査定による決定額
        sql &= ",tb1.H0053 as tb1_H0053"	'　　　　歳出）法定給付費対象額
        sql &= ",tb1.H0054 as tb1_H0054"	'　　　　歳入）定率負担一般被保険者減額相当額
        sql &= ",tb1.H0055 as tb1_H0055"	'　　　　歳入）定率負担退職被保険者減額相当額
        sql &= ",tb1.H0056 as tb1_H0056"	'　　　　歳出）定率負担退職被保険者減額調整前額　　（105のところの２割相当額）
        sql &= ",tb1.H0057 as tb1_H0057"	'　　　　歳出）定率負担一般被保険者減額調整前額
        sql &= ",tb1.H0058 as tb1_H0058"	'　　　　歳出）定率負担退職被保険者減額調整前額
        sql &= ",tb1.H0059 as tb1_H0059"	'　　　　歳出）定率負担一般被保険者　減額調整額
        sql &= ",tb1.H0061 as tb1_H0061"	'　　　歳出）一般被保険者国保財政調整交付金
        sql &= ",tb1.H0062 as tb1_H0062"	'　　　歳出）退職被保険者国保財政調整交付金
        sql &= ",tb1.H0071 as tb1_H0071"	'一般被保険者療養給付費
        sql &= ",tb1.H0072 as tb1_H0072"	'一般被保険者再審査等決定額
        sql &= ",tb1.H0073 as tb1_H0073"	'　　　　一般被保険者の歳出）法定給付対象額
        sql &= ",tb1.H0074 as tb1_H0074"	'　　　　一般被保険者の歳入）定率負担額
        sql &= ",tb1.H0075 as tb1_H0075"	'　　　　一般被保険者の歳出）定率負担額減額調整額
        sql &= ",tb1.H0077 as tb1_H0077"	'　　　　ａ	　　　　　　　　　　　　　歳出）保険者負担給付費対象額
        sql &= ",tb1.H0078 as tb1_H0078"	'　　　　ｂ	　　　　　　　　　　　　　　　　　　　　　歳出）保険者負担給付費対象ＣＤ１ｂ
        sql &= ",tb1.H0081 as tb1_H0081"	'一般被保険者の療養給付費
        sql &= ",tb1.H0082 as tb1_H0082"	'一般被保険者の再審査等決定額
        sql &= ",tb1.H0083 as tb1_H0083"	'　　　　一般被保険者の歳出）法定給付対象額
        sql &= ",tb1.H0084 as tb1_H0084"	'　　　　一般被保険者の歳入）定率負担額
        sql &= ",tb1.H0085 as tb1_H0085"	'　　　　一般被保険者の歳出）定率負担額減額調整額
        sql &= ",tb1.H0087 as tb1_H0087"	'　　　　歳出）国庫負担相当額
        sql &= ",tb1.H0088 as tb1_H0088"	'　　　　歳出）特別調整交付金
        sql &= ",tb1.H0091 as tb1_H0091"	'退職被保険者等療養給付費
        sql &= ",tb1.H0092 as tb1_H0092"	'退職被保険者等再審査等決定額
        sql &= ",tb1.H0093 as tb1_H0093"	'　　　　　 特例退職被保険者の歳出）法定給付費
        sql &= ",tb1.H0094 as tb1_H0094"	'　　　　　 特例退職被保険者の歳入）定率負担額
        sql &= ",tb1.H0095 as tb1_H0095"	'　　　　　 特例退職被保険者の歳出）定率負担額減額調整額
        sql &= ",tb1.H0097 as tb1_H0097"	'　　　　　 歳出）保険者負担給付費
        sql &= ",tb1.H0098 as tb1_H0098"	'　　　　　 歳出）保険者負担給付費ＣＤ１ｂ
        sql &= ",tb1.H0101 as tb1_H0101"	'退職被保険者等の療養給付費
        sql &= ",tb1.H0102 as tb1_H0102"	'退職被保険者等再審査等決定額
        sql &= ",tb1.H0103 as tb1_H0103"	'　　　　退職被保険者の歳出）法定給付費対象額
        sql &= ",tb1.H0104 as tb1_H0104"	'　　　　退職被保険者の歳入）　定率負担額
        sql &= ",tb1.H0105 as tb1_H0105"	'　　　　退職被保険者の歳出）定率負担額減額調整額
        sql &= ",tb1.H0107 as tb1_H0107"	'　　　　　歳出）　国庫負担相当額（療養給付費等＋前期高齢者医療費＋審査支払手数料）
        sql &= ",tb1.H0108 as tb1_H0108"	'　　　　　歳出）　特別調整交付金（療養給付費等＋前期高齢者医療費＋審査支払手数料）
        sql &= ",tb1.H0111 as tb1_H0111"	'退職被保険者等の療養給付費
        sql &= ",tb1.H0112 as tb1_H0112"	'退職被保険者等再審査等決定額
        sql &= ",tb1.H0113 as tb1_H0113"	'　　　　退職被保険者の歳出）法定給付費対象額
        sql &= ",tb1.H0114 as tb1_H0114"	'　　　　退職被保険者の歳入）　定率負担額
        sql &= ",tb1.H0115 as tb1_H0115"	'　　　　退職被保険者の歳出）定率負担額減額調整額
        sql &= ",tb1.H0117 as tb1_H0117"	'　　　　　歳出）　保険者負担給付費
        sql &= ",tb1.H0118 as tb1_H0118"	'　　　　　歳出）保険者負担給付費ＣＤ１ｂ
        sql &= ",tb1.H0121 as tb1_H0121"	'　　　　　歳出）　保険者負担給付費　小計
        sql &= ",tb1.H0122 as tb1_H0122"	'　　　　　歳出）保険者負担給付費ＣＤ１ｂ　小計
        sql &= ",tb1.H0131 as tb1_H0131"	'療養給付費等
        sql &= ",tb1.H0132 as tb1_H0132"	'再審査等決定額
        sql &= ",tb1.H0133 as tb1_H0133"	'　　　　退職被保険者の歳出）法定給付費対象額
        sql &= ",tb1.H0134 as tb1_H0134"	'　　　　退職被保険者の歳入）　定率負担額
        sql &= ",tb1.H0135 as tb1_H0135"	'　　　　退職被保険者の歳出）定率負担額減額調整額
        sql &= ",tb1.H0136 as tb1_H0136"	'　　　　　歳出）国庫負担相当額
        sql &= ",tb1.H0137 as tb1_H0137"	'　　　　　歳出）　保険者負担給付費
        sql &= ",tb1.H0138 as tb1_H0138"	'　　　　　歳出）保険者負担給付費ＣＤ１ｂ
        sql &= ",tb1.H0139 as tb1_H0139"	'　　　　　歳出）　特別調整交付金
        sql &= ",tb1.H0141 as tb1_H0141"	'前期高齢者医療費
        sql &= ",tb1.H0142 as tb1_H0142"	'退職再審査決定額
        sql &= ",tb1.H0143 as tb1_H0143"	'　　　　退職被保険者（該当者）歳出）支援対象額
        sql &= ",tb1.H0144 as tb1_H0144"	'　　　　　歳出）　保険者負担給付費
        sql &= ",tb1.H0145 as tb1_H0145"	'　　　　　歳出）　保険者負担給付費ＣＤ１ｂ
        sql &= ",tb1.H0146 as tb1_H0146"	'　　　　　歳出）　特別調整交付金
        sql &= ",tb1.H0147 as tb1_H0147"	'　　　　　歳出）　国庫負担相当額
        sql &= ",tb1.H0148 as tb1_H0148"	'　　　　　歳出）相当　保険者負担給付費ＣＤ１ｂ
        sql &= ",tb1.H0149 as tb1_H0149"	'　　　　　歳出）　特別調整交付金
        sql &= ",tb1.H0151 as tb1_H0151"	'　　　　　歳出）　保険者負担給付費　小計
        sql &= ",tb1.H0152 as tb1_H0152"	'　　　　　歳出）保険者負担給付費ＣＤ１ｂ　小計
        sql &= ",tb1.H0161 as tb1_H0161"	'若人　審査支払手数料
        sql &= ",tb1.H0162 as tb1_H0162"	'　　　　　　再審査等決定額
        sql &= ",tb1.H0163 as tb1_H0163"	'　　　　　歳出）法定給付費
        sql &= ",tb1.H0164 as tb1_H0164"	'　　　　　歳出）　　　支援対象額
        sql &= ",tb1.H0165 as tb1_H0165"	'　　　　　歳出）　特別調整交付金
        sql &= ",tb1.H0166 as tb1_H0166"	'　　　　　歳出）　　国庫負担相当額
        sql &= ",tb1.H0167 as tb1_H0167"	'　　　　　歳出）　保険者負担給付費
        sql &= ",tb1.H0168 as tb1_H0168"	'　　　　　歳出）相当　保険者負担給付費ＣＤ１ｂ
        sql &= ",tb1.H0171 as tb1_H0171"	'若人　退職者給付金
        sql &= ",tb1.H0172 as tb1_H0172"	'　　　　　　再審査等決定額
        sql &= ",tb1.H0173 as tb1_H0173"	'　　　　　歳出）法定給付費
        sql &= ",tb1.H0174 as tb1_H0174"	'　　　　　歳出）　　　支援対象額
        sql &= ",tb1.H0175 as tb1_H0175"	'　　　　　歳出）　特別調整交付金
        sql &= ",tb1.H0176 as tb1_H0176"	'　　　　　歳出）　　国庫負担相当額
        sql &= ",tb1.H0177 as tb1_H0177"	'　　　　　歳出）　保険者負担給付費
        sql &= ",tb1.H0178 as tb1_H0178"	'　　　　　歳出）相当　保険者負担給付費ＣＤ１ｂ
        sql &= ",tb1.H0181 as tb1_H0181"	'　　　　　歳出）保険者負担給付費ＣＤ１ａ　小計
        sql &= ",tb1.H0182 as tb1_H0182"	'　　　　　歳出）保険者負担給付費ＣＤ１ｂ　小計
        sql &= ",tb1.H0191 as tb1_H0191"	'保険給付費　合計
        sql &= ",tb1.H0192 as tb1_H0192"	'保険者負担給付費　合計
        sql &= ",tb1.H0193 as tb1_H0193"	'α値
        ' Each of the ten input flags governs one group of amounts in the loop: 0 means recompute
        ' from raw columns, and any other value means keep the stored pair.
        sql &= ",tb1.入力フラグ01 as tb1_入力フラグ01"
        sql &= ",tb1.入力フラグ02 as tb1_入力フラグ02"
        sql &= ",tb1.入力フラグ03 as tb1_入力フラグ03"
        sql &= ",tb1.入力フラグ04 as tb1_入力フラグ04"
        sql &= ",tb1.入力フラグ05 as tb1_入力フラグ05"
        sql &= ",tb1.入力フラグ06 as tb1_入力フラグ06"
        sql &= ",tb1.入力フラグ07 as tb1_入力フラグ07"
        sql &= ",tb1.入力フラグ08 as tb1_入力フラグ08"
        sql &= ",tb1.入力フラグ09 as tb1_入力フラグ09"
        sql &= ",tb1.入力フラグ10 as tb1_入力フラグ10"
        sql &= " from HENY1011 as tb1"
        ' NENDO is compared as a quoted string, while TCD and HCD are compared as numbers built
        ' from the module-level values.
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        sql &= "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        sql &= "  and  ("
        ' gikbn1 is embedded as a literal in both branches, so the database evaluates 0 = 0 or 1 =
        ' 1 and at most one branch can hold for a given call.
        sql &= "(tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or "
        sql &= "( "
        ' The correlated subquery looks up the row's own TCD and HCD in 保険者マスタ. A row with no
        ' master entry yields NULL, which fails the = 1 test and is left out.
        sql &= "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) "
        sql &= " = 1  and   " & gikbn1.ToString & "= 1)"
        sql &= ")"
        ' Whatever the mode, only insurer codes from 300 to 887 inclusive are processed.
        sql &= "  and  tb1.HCD between 300 and 887 "

        Try
            ' The rows are read forward once, and each row's UPDATE is issued while this reader is
            ' still positioned on that row.
            ds = db.ExecuteSql2(sql)

            ' These working amounts are declared once and overwritten on every pass. Each is
            ' assigned before use within the same pass, so nothing carries over from the previous
            ' row.
            Dim 率 As Decimal
            Dim 支出法定給付額 As Decimal
            Dim 再査定法定額 As Decimal
            Dim 歳入法定１ As Decimal
            Dim 歳入法定２ As Decimal
            Dim 低所得者負担２割調整額 As Decimal
            Dim 法定給付費対象額 As Decimal
            Dim 法定給付小計 As Decimal
            Dim 法定給付小計ｂ As Decimal
            Dim 療養給付費一般 As Decimal
            Dim 療養給付費一般再決定 As Decimal
            Dim 歳出法定給付費対象額一般 As Decimal
            Dim 歳入定率負担額一般 As Decimal
            Dim 療養給付費等 As Decimal
            Dim 療養給付費等再決定 As Decimal
            Dim 歳出法定給付費対象額等 As Decimal
            Dim 歳入定率負担額等 As Decimal
            Dim 国庫負担等 As Decimal
            Dim 保険者負担等 As Decimal
            Dim 療養給付費一般１小計 As Decimal
            Dim 療養給付費一般１小計ｂ As Decimal
            Dim 療養給付費一般２保険者納付金 As Decimal
            Dim 療養給付費一般２保険者納付金ｂ As Decimal
            Dim 前年度精算金 As Decimal
            Dim 前年度精算金ｂ As Decimal
            Dim 療養給付費 As Decimal
            Dim 療養給付費ｂ As Decimal
            Dim 療養給付費退職被計保険者納付金 As Decimal
            Dim 療養給付費退職被計保険者納付金ｂ As Decimal
            Dim 歳出合計 As Decimal
            Dim 歳出合計ｂ As Decimal

            ' With no matching rows the loop is skipped and the method still reports success.
            If ds.HasRows Then

                While ds.Read

                    ' Each raw column is converted from the reader's Object to Decimal. A NULL
                    ' cannot be converted, and the resulting exception ends the whole run through
                    ' the Catch below.
                    Dim H0011 As Decimal = ds("tb1_H0011")	'	法定給付費
                    Dim H0012 As Decimal = ds("tb1_H0012")	'	再審査査定による決定額（法定）
                    Dim H0014 As Decimal = ds("tb1_H0014")	'	　　　　歳入）定率負担一般被保険者減額相当額
                    Dim H0015 As Decimal = ds("tb1_H0015")	'	　　　　歳入）定率負担退職被保険者減額相当額
                    Dim H0016 As Decimal = ds("tb1_H0016")	'	　　　　歳出）定率負担退職被保険者減額調整前額　（102のところの２割相当額）
                    Dim H0019 As Decimal = ds("tb1_H0019")	'	　　　　歳出）定率負担一般被保険者　減額調整額
                    ' The pairs H0024n/H0024t, H0044t/H0044j, H0084f/H0084f1 and H0101t/H0101j
                    ' come from HENY101F12 columns H1148/H1149, H2148/H2149, H3148/H3149 and
                    ' H4148/H4149 for the same NENDO, TCD and HCD. The first of each pair feeds
                    ' the plain totals and the second feeds the b totals. They are stored in
                    ' H0027/H0028, H0047/H0048, H0087/H0088 and H0107/H0108, rather than in H0024,
                    ' H0044, H0084 or H0101.
                    Dim H0024n As Decimal = Refer2("HENY101F12", "H1148", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), "")	'　　　　歳出）国庫負担相当額
                    Dim H0024t As Decimal = Refer2("HENY101F12", "H1149", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), "")	'　　　　歳出）国庫負担相当額
                    Dim H0031 As Decimal = ds("tb1_H0031")	'退職給付費
                    Dim H0032 As Decimal = ds("tb1_H0032")	'再審査査定による決定額（退職）
                    Dim H0034 As Decimal = ds("tb1_H0034")	'　　　　歳入）定率負担一般被保険者減額相当額
                    Dim H0035 As Decimal = ds("tb1_H0035")	'　　　　歳入）定率負担退職被保険者減額相当額
                    Dim H0036 As Decimal = ds("tb1_H0036")	'　　　　歳出）定率負担退職被保険者減額調整前額　（102のところの２割相当額）
                    Dim H0039 As Decimal = ds("tb1_H0039")	'　　　　歳出）定率負担一般被保険者　減額調整額
                    Dim H0044t As Decimal = Refer2("HENY101F12", "H2148", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), "")	'　　　　歳出）退職被保険者等国庫負担相当額
                    Dim H0044j As Decimal = Refer2("HENY101F12", "H2149", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), "")	'　　　　歳出）退職被保険者等国庫負担相当額
                    Dim H0051 As Decimal = ds("tb1_H0051")	'出産育児一時金
                    Dim H0052 As Decimal = ds("tb1_H0052")	'再審査査定による決定額
                    Dim H0054 As Decimal = ds("tb1_H0054")	'　　　　歳入）定率負担一般被保険者減額相当額
                    Dim H0055 As Decimal = ds("tb1_H0055")	'　　　　歳入）定率負担退職被保険者減額相当額
                    Dim H0056 As Decimal = ds("tb1_H0056")	'　　　　歳出）定率負担退職被保険者減額調整前額　　（105のところの２割相当額）
                    Dim H0059 As Decimal = ds("tb1_H0059")	'　　　　歳出）定率負担一般被保険者　減額調整額
                    Dim H0071 As Decimal = ds("tb1_H0071")	'一般被保険者療養給付費
                    Dim H0072 As Decimal = ds("tb1_H0072")	'一般被保険者再審査等決定額
                    Dim H0074 As Decimal = ds("tb1_H0074")	'　　　　一般被保険者の歳入）定率負担額
                    Dim H0075 As Decimal = ds("tb1_H0075")	'　　　　一般被保険者の歳出）定率負担額減額調整額
                    Dim H0084f As Decimal = Refer2("HENY101F12", "H3148", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), "")	'　　　　一般被保険者の歳入）定率負担額
                    Dim H0084f1 As Decimal = Refer2("HENY101F12", "H3149", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), "")	'　　　　一般被保険者の歳入）定率負担額
                    Dim H0091 As Decimal = ds("tb1_H0091")	'退職被保険者等療養給付費
                    Dim H0092 As Decimal = ds("tb1_H0092")	'退職被保険者等再審査等決定額
                    Dim H0094 As Decimal = ds("tb1_H0094")	'　　　　　 特例退職被保険者の歳入）定率負担額
                    Dim H0095 As Decimal = ds("tb1_H0095")	'　　　　　 特例退職被保険者の歳出）定率負担額減額調整額
                    Dim H0101t As Decimal = Refer2("HENY101F12", "H4148", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), "")	'　　　　　 歳出）保険者負担給付費
                    Dim H0101j As Decimal = Refer2("HENY101F12", "H4149", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), "")	'　　　　　 歳出）保険者負担給付費
                    Dim H0111 As Decimal = ds("tb1_H0111")	'退職被保険者等の療養給付費
                    Dim H0112 As Decimal = ds("tb1_H0112")	'退職被保険者等再審査等決定額
                    Dim H0114 As Decimal = ds("tb1_H0114")	'　　　　退職被保険者の歳入）　定率負担額
                    Dim H0115 As Decimal = ds("tb1_H0115")	'　　　　退職被保険者の歳出）定率負担額減額調整額
                    Dim H0131 As Decimal = ds("tb1_H0131")	'療養給付費等
                    Dim H0132 As Decimal = ds("tb1_H0132")	'再審査等決定額
                    Dim H0134 As Decimal = ds("tb1_H0134")	'　　　　退職被保険者の歳入）　定率負担額
                    Dim H0135 As Decimal = ds("tb1_H0135")	'　　　　退職被保険者の歳出）定率負担額減額調整額
                    Dim H0136 As Decimal = ds("tb1_H0136")	'　　　　　歳出）国庫負担相当額
                    Dim H0139 As Decimal = ds("tb1_H0139")	'　　　　　歳出）　特別調整交付金
                    Dim H0141 As Decimal = ds("tb1_H0141")	'前期高齢者医療費
                    Dim H0142 As Decimal = ds("tb1_H0142")	'退職再審査決定額
                    Dim H0144 As Decimal = ds("tb1_H0144")	'　　　　　歳出）　保険者負担給付費
                    Dim H0145 As Decimal = ds("tb1_H0145")	'　　　　　歳出）　保険者負担給付費ＣＤ１ｂ
                    Dim H0146 As Decimal = ds("tb1_H0146")	'　　　　　歳出）　特別調整交付金
                    Dim H0149 As Decimal = ds("tb1_H0149")	'　　　　　歳出）　特別調整交付金
                    Dim H0161 As Decimal = ds("tb1_H0161")	'若人　審査支払手数料
                    Dim H0162 As Decimal = ds("tb1_H0162")	'　　　　　　再審査等決定額
                    Dim H0164 As Decimal = ds("tb1_H0164")	'　　　　　歳出）　　　支援対象額
                    Dim H0165 As Decimal = ds("tb1_H0165")	'　　　　　歳出）　特別調整交付金
                    Dim H0166 As Decimal = ds("tb1_H0166")	'　　　　　歳出）　　国庫負担相当額
                    Dim H0171 As Decimal = ds("tb1_H0171")	'若人　退職者給付金
                    Dim H0172 As Decimal = ds("tb1_H0172")	'　　　　　　再審査等決定額
                    Dim H0174 As Decimal = ds("tb1_H0174")	'　　　　　歳出）　　　支援対象額
                    Dim H0175 As Decimal = ds("tb1_H0175")	'　　　　　歳出）　特別調整交付金
                    Dim H0176 As Decimal = ds("tb1_H0176")	'　　　　　歳出）　　国庫負担相当額

                    率 = cm.Round(Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 4, MidpointRounding.ToEven)

                    支出法定給付額 = If(ds("tb1_入力フラグ01") = 0, H0011 - H0014, ds("tb1_H0017"))
                    再査定法定額 = If(ds("tb1_入力フラグ01") = 0, H0012 + H0016, ds("tb1_H0018"))

                    歳入法定１ = If(ds("tb1_入力フラグ02") = 0, H0031 - H0034, ds("tb1_H0037"))
                    歳入法定２ = If(ds("tb1_入力フラグ02") = 0, ((cm.Round((歳入法定１ * 7 / 10), 0, MidpointRounding.AwayFromZero)) - H0039 + H0036), ds("tb1_H0038"))

                    低所得者負担２割調整額 = If(ds("tb1_入力フラグ03") = 0, H0051 - H0054, ds("tb1_H0057"))
                    法定給付費対象額 = If(ds("tb1_入力フラグ03") = 0, ((cm.Round((低所得者負担２割調整額 * 7 / 10), 0, MidpointRounding.AwayFromZero)) - H0059 + H0056), ds("tb1_H0058"))

                    法定給付小計 = 支出法定給付額 + H0024n + 歳入法定１ + H0044t + 低所得者負担２割調整額
                    法定給付小計ｂ = 再査定法定額 + H0024t + 歳入法定２ + H0044j + 法定給付費対象額

                    療養給付費一般 = If(ds("tb1_入力フラグ04") = 0, H0071 - H0074, ds("tb1_H0077"))
                    療養給付費一般再決定 = If(ds("tb1_入力フラグ04") = 0, H0072, ds("tb1_H0078"))

                    歳出法定給付費対象額一般 = If(ds("tb1_入力フラグ05") = 0, H0091 - H0094, ds("tb1_H0097"))
                    歳入定率負担額一般 = If(ds("tb1_入力フラグ05") = 0, H0092, ds("tb1_H0098"))

                    療養給付費等 = If(ds("tb1_入力フラグ06") = 0, H0111 - H0114, ds("tb1_H0117"))
                    療養給付費等再決定 = If(ds("tb1_入力フラグ06") = 0, H0112, ds("tb1_H0118"))

                    歳出法定給付費対象額等 = 療養給付費一般 + H0084f + 歳出法定給付費対象額一般 + H0101t + 療養給付費等
                    歳入定率負担額等 = 療養給付費一般再決定 + H0084f1 + 歳入定率負担額一般 + H0101j + 療養給付費等再決定

                    国庫負担等 = If(ds("tb1_入力フラグ07") = 0, H0131 - H0134, ds("tb1_H0137"))
                    保険者負担等 = If(ds("tb1_入力フラグ07") = 0, cm.Round(国庫負担等 * 7 / 10, 0, MidpointRounding.AwayFromZero) - H0139 + cm.Round(国庫負担等 * 率, 0, MidpointRounding.AwayFromZero), ds("tb1_H0138"))
                    療養給付費一般１小計 = If(ds("tb1_入力フラグ08") = 0, H0141 - H0144, ds("tb1_H0147"))
                    療養給付費一般１小計ｂ = If(ds("tb1_入力フラグ08") = 0, H0142 + H0146, ds("tb1_H0148"))
                    療養給付費一般２保険者納付金 = 国庫負担等 + 療養給付費一般１小計
                    療養給付費一般２保険者納付金ｂ = 保険者負担等 + 療養給付費一般１小計ｂ

                    前年度精算金 = If(ds("tb1_入力フラグ09") = 0, H0161 - H0164, ds("tb1_H0167"))
                    前年度精算金ｂ = If(ds("tb1_入力フラグ09") = 0, cm.Round(前年度精算金 * (0.7 + 率), 0, MidpointRounding.AwayFromZero), ds("tb1_H0168"))
                    療養給付費 = If(ds("tb1_入力フラグ10") = 0, H0171 - H0174, ds("tb1_H0177"))
                    療養給付費ｂ = If(ds("tb1_入力フラグ10") = 0, H0172 + H0176, ds("tb1_H0178"))

                    療養給付費退職被計保険者納付金 = 前年度精算金 + 療養給付費
                    療養給付費退職被計保険者納付金ｂ = 前年度精算金ｂ + 療養給付費ｂ

                    歳出合計 = 法定給付小計 + 歳出法定給付費対象額等 + 療養給付費一般２保険者納付金 + 療養給付費退職被計保険者納付金
                    歳出合計ｂ = 法定給付小計ｂ + 歳入定率負担額等 + 療養給付費一般２保険者納付金ｂ + 療養給付費退職被計保険者納付金ｂ

                    ' By this point the row's amounts have been computed in dependency order:
                    ' group pairs first, then the subtotals built from them, then the two grand
                    ' totals. Because each group writes back into the columns it reads when its
                    ' flag is set, a later run with that flag set rereads exactly what this run
                    ' stored.
                    sql = "UPDATE HENY1011 SET "

                    ' 率 is looked up in 基礎率 by the global year gﾈﾝﾄﾞ and 区分コード 05 and rounded to
                    ' four places with MidpointRounding.ToEven. It is fetched anew on every pass,
                    ' though its key does not depend on the row, and rounding it again here leaves
                    ' it unchanged.
                    sql &= " H0001 =  " & cm.Round(率, 4, MidpointRounding.ToEven)

                    ' The H00x3 columns are plain four-way differences of raw columns, recomputed
                    ' every time regardless of the flags, and none of them feeds the totals.
                    ' Example: H0011 = 1000, H0012 = 100, H0014 = 50, H0015 = 20 gives H0013 =
                    ' 830.
                    sql &= ",H0013 =  " & (H0011 - H0012 - H0014 - H0015)
                    ' With 入力フラグ01 = 0 the pair is H0011 - H0014 and H0012 + H0016. Otherwise the
                    ' stored H0017 and H0018 are read and written back unchanged, and every flag
                    ' group below follows the same pattern.
                    sql &= ",H0017 =  " & 支出法定給付額
                    sql &= ",H0018 =  " & 再査定法定額
                    sql &= ",H0019 =  " & (H0019)

                    ' HENY101F12 columns H1141 to H1146 are copied straight into H0021 to H0026
                    ' and take no part in the calculations.
                    sql &= ",H0021 =  " & (Refer2("HENY101F12", "H1141", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0022 =  " & (Refer2("HENY101F12", "H1142", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0023 =  " & (Refer2("HENY101F12", "H1143", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0024 =  " & (Refer2("HENY101F12", "H1144", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0025 =  " & (Refer2("HENY101F12", "H1145", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0026 =  " & (Refer2("HENY101F12", "H1146", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))

                    sql &= ",H0027 =  " & H0024n
                    sql &= ",H0028 =  " & H0024t
                    ' H0029 here and H0049 below come from the H1291 and H2291 columns of
                    ' HENY101F12 and are only stored.
                    sql &= ",H0029 =  " & (Refer2("HENY101F12", "H1291", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))

                    sql &= ",H0033 =  " & (H0031 - H0032 - H0034 - H0035)
                    sql &= ",H0037 =  " & 歳入法定１
                    ' With 入力フラグ02 = 0, 歳入法定１ is H0031 - H0034. 歳入法定２ is that amount times 7/10,
                    ' rounded half away from zero to a whole number, minus H0039, plus H0036.
                    ' Example: 1005 times 7/10 is 703.5, which rounds to 704; with H0039 = 10 and
                    ' H0036 = 6 the result is 700.
                    sql &= ",H0038 =  " & 歳入法定２

                    ' HENY101F12 columns H2141 to H2146 are copied into H0041 to H0046 without
                    ' further use.
                    sql &= ",H0041 =  " & (Refer2("HENY101F12", "H2141", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0042 =  " & (Refer2("HENY101F12", "H2142", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0043 =  " & (Refer2("HENY101F12", "H2143", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0044 =  " & (Refer2("HENY101F12", "H2144", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0045 =  " & (Refer2("HENY101F12", "H2145", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0046 =  " & (Refer2("HENY101F12", "H2146", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))

                    sql &= ",H0047 =  " & H0044t
                    sql &= ",H0048 =  " & H0044j
                    sql &= ",H0049 =  " & (Refer2("HENY101F12", "H2291", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))

                    sql &= ",H0053 =  " & (H0051 - H0052 - H0054 - H0055)

                    sql &= ",H0057 =  " & 低所得者負担２割調整額
                    ' Group 03 applies the same rounded 7/10 rule to H0051 - H0054, subtracting
                    ' H0059 and adding H0056.
                    sql &= ",H0058 =  " & 法定給付費対象額
                    ' The plain subtotal adds the first amounts of groups 01 to 03 plus H0024n and
                    ' H0044t. The b subtotal adds the matching second amounts plus H0024t and
                    ' H0044j.
                    sql &= ",H0061 =  " & 法定給付小計
                    sql &= ",H0062 =  " & 法定給付小計ｂ

                    sql &= ",H0073 =  " & (H0071 - H0072 - H0074 - H0075)

                    ' Groups 04, 05 and 06 involve no rounding. With their flag at 0, the first
                    ' amount is a difference (H0071 - H0074, H0091 - H0094, H0111 - H0114), and
                    ' the second is the raw H0072, H0092 or H0112 as is.
                    sql &= ",H0077 =  " & (療養給付費一般)
                    sql &= ",H0078 =  " & (療養給付費一般再決定)

                    ' HENY101F12 columns H3141 to H3145 are copied into H0081 to H0085 only.
                    sql &= ",H0081 =  " & (Refer2("HENY101F12", "H3141", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0082 =  " & (Refer2("HENY101F12", "H3142", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0083 =  " & (Refer2("HENY101F12", "H3143", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0084 =  " & (Refer2("HENY101F12", "H3144", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0085 =  " & (Refer2("HENY101F12", "H3145", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))

                    sql &= ",H0087 =  " & H0084f
                    sql &= ",H0088 =  " & H0084f1

                    sql &= ",H0093 =  " & (H0091 - H0092 - H0094 - H0095)

                    sql &= ",H0097 =  " & (歳出法定給付費対象額一般)
                    sql &= ",H0098 =  " & (歳入定率負担額一般)

                    ' HENY101F12 columns H4141 to H4145 overwrite H0101 to H0105; the raw values
                    ' of those columns are never read in this method.
                    sql &= ",H0101 =  " & (Refer2("HENY101F12", "H4141", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0102 =  " & (Refer2("HENY101F12", "H4142", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0103 =  " & (Refer2("HENY101F12", "H4143", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0104 =  " & (Refer2("HENY101F12", "H4144", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))
                    sql &= ",H0105 =  " & (Refer2("HENY101F12", "H4145", "NENDO = '" & ds("tb1_NENDO") & "'" & " And " & "TCD" & " = " & ds("tb1_TCD") & " And " & "HCD" & " = " & ds("tb1_HCD"), ""))

                    sql &= ",H0107 =  " & H0101t
                    sql &= ",H0108 =  " & H0101j

                    sql &= ",H0113 =  " & (H0111 - H0112 - H0114 - H0115)

                    sql &= ",H0117 =  " & 療養給付費等
                    sql &= ",H0118 =  " & 療養給付費等再決定

                    ' H0121 totals the first amounts of groups 04 to 06 with H0084f and H0101t.
                    ' H0122 totals their second amounts with H0084f1 and H0101j.
                    sql &= ",H0121 =  " & 歳出法定給付費対象額等
                    sql &= ",H0122 =  " & 歳入定率負担額等

                    sql &= ",H0133 =  " & (H0131 - H0132 - H0134 - H0135)

                    sql &= ",H0136 =  " & (H0136)
                    sql &= ",H0137 =  " & (国庫負担等)
                    ' With 入力フラグ07 = 0, 国庫負担等 is H0131 - H0134. 保険者負担等 is 7/10 of it plus 率 times
                    ' it, each rounded half away from zero to a whole number, less H0139. Example:
                    ' 国庫負担等 = 1000, 率 = 0.0912 and H0139 = 50 give 700 + 91 - 50 = 741.
                    sql &= ",H0138 =  " & (保険者負担等)

                    sql &= ",H0143 =  " & (H0141 - H0142 - H0144 - H0145)

                    sql &= ",H0147 =  " & (療養給付費一般１小計)
                    ' Group 08 with its flag at 0 gives H0141 - H0144 and H0142 + H0146.
                    sql &= ",H0148 =  " & (療養給付費一般１小計ｂ)
                    sql &= ",H0149 =  " & (H0149)    '　　　　　歳出）　特別調整交付金
                    ' H0151 adds the first amounts of groups 07 and 08, and H0152 adds their
                    ' second amounts.
                    sql &= ",H0151 =  " & (療養給付費一般２保険者納付金)
                    sql &= ",H0152 =  " & (療養給付費一般２保険者納付金ｂ)

                    sql &= ",H0163 =  " & (H0161 - H0162 - H0164 - H0165)
                    sql &= ",H0166 =  " & (H0166)
                    sql &= ",H0167 =  " & (前年度精算金)
                    ' With 入力フラグ09 = 0, 前年度精算金 is H0161 - H0164, and its b value is that amount
                    ' times 0.7 plus 率, rounded to a whole number. The extra rounding here leaves
                    ' that result as it is but also applies to a stored H0168 kept under a set
                    ' flag. Example: 2000 with 率 = 0.0912 gives 1582.4, stored as 1582.
                    sql &= ",H0168 =  " & cm.Round(前年度精算金ｂ, 0, MidpointRounding.AwayFromZero)

                    sql &= ",H0173 =  " & (H0171 - H0172 - H0174 - H0175)

                    sql &= ",H0177 =  " & (療養給付費)
                    ' Group 10 with its flag at 0 gives H0171 - H0174 and H0172 + H0176.
                    sql &= ",H0178 =  " & (療養給付費ｂ)

                    ' H0181 and H0182 add groups 09 and 10, plain and b respectively.
                    sql &= ",H0181 =  " & (療養給付費退職被計保険者納付金)
                    sql &= ",H0182 =  " & (療養給付費退職被計保険者納付金ｂ)
                    ' Each grand total adds four subtotals: groups 01 to 03 with their lookups,
                    ' groups 04 to 06 with theirs, groups 07 and 08, and groups 09 and 10.
                    sql &= ",H0191 =  " & (歳出合計)
                    sql &= ",H0192 =  " & (歳出合計ｂ)

                    ' H0193 is the b total divided by the plain total, rounded to four places half
                    ' away from zero. When the plain total is zero it is 0, so the division is
                    ' never attempted. Example: 741 / 1000 stores 0.741.
                    sql &= ",H0193 =  " & cm.Round(If(歳出合計 <> 0, 歳出合計ｂ / 歳出合計, 0), 4, MidpointRounding.AwayFromZero)

                    ' The statement targets the row just read by its PKSEQ value.
                    sql += " where PKSEQ = " & ds("tb1_PKSEQ") & ";"

                    ' This runs before ds.Read moves on, so each row is written before the next
                    ' one is computed.
                    db.ExecuteSql(sql)

                End While
            End If

            ' Reached only when every selected row has been processed without an exception.
            ret = True

            Return ret

        Catch ex As Exception
            ' The original exception is kept as the inner exception, so its details and stack stay
            ' available to the caller.
            Throw New Exception("H0901更 " & ex.Message, ex)
        Finally
            ' ds is still Nothing if ExecuteSql2 itself threw, hence the check before disposing.
            If ds IsNot Nothing Then
                ds.Dispose()
            End If
        End Try

    End Function

End Class
