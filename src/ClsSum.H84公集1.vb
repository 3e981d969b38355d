Imports System.Data.SqlClient
Imports SELNETIX.ClsCommon
Imports SELNETIX.ClsExnendException
Imports SELNETIX.Constants
Imports System.Data.Odbc
Imports System.Math

Partial Public Class ClsSum


    ''' <summary>
    ''' Sums the flagged member reports of the current year and prefecture and inserts one summary
    ''' row into HENY0914公. Returns True when the query ran, whether or not a row was inserted. Any
    ''' failure is rethrown with the method name in front.
    ''' </summary>
    Public Function H84公集1() As Boolean
        ' Starts as Nothing so the Finally block can tell whether a reader was opened.
        Dim dr As OdbcDataReader = Nothing
        Dim Ret As Boolean = False
        Dim txt As String = "select "
        txt &= " NENDO as tb1_NENDO "           '年度 
        txt &= ",TCD   as tb1_TCD "             '登別支庁番号 
        ' Every sum is aliased tb1_ plus its column name, and the reader lookups below use these
        ' aliases. Renaming an alias means renaming its lookup as well.
        txt &= ",sum(H0011) as tb1_H0011"       '01.療養給付（医療給付分）（01）療養給付費の計（01.61+01.62）
        txt &= ",sum(H0012) as tb1_H0012"		'（02）一部負担金・利用者負担額
        txt &= ",sum(H0014) as tb1_H0014"		'01.62/訪問看護療養費（再掲）/療養給付費・利用者負担額（再掲）（一般被保険者）
        txt &= ",sum(H0015) as tb1_H0015"		'療養給付費・利用者負担額（再掲）（退職被保険者等）
        txt &= ",sum(H0016) as tb1_H0016"		'01.83/訪問看護療養費（再掲）/直接経費（訪問看護療養費）（再掲）
        txt &= ",sum(H0017) as tb1_H0017"		'02.療養給付（医療給付分（03））療養費
        txt &= ",sum(H0018) as tb1_H0018"		'03．療養給付（食事療養給付分）（05）食事療養給付費・入院時食事療養費
        txt &= ",sum(H0021) as tb1_H0021"		'04.療养給付（訪問看護療養給付分）（07）訪問看護療養給付費・訪問看護療養費
        txt &= ",sum(H0022) as tb1_H0022"		'一訪問看護療養給付費（11.61+11-62）
        txt &= ",sum(H0023) as tb1_H0023"		'一利用者負担額（12.61+12.62）
        txt &= ",sum(H0024) as tb1_H0024"		'一訪問看護療養費（13.61+13.62）
        txt &= ",sum(H0025) as tb1_H0025"		'一訪問看護療養費（再掲）/一般被保険者（14）
        txt &= ",sum(H0026) as tb1_H0026"		'一訪問看護療養費（再掲）/退職被保険者他（15）
        txt &= ",sum(H0027) as tb1_H0027"		'訪問看護ステーション（16）
        txt &= ",sum(H0028) as tb1_H0028"		'一利用者負担額（17.61+17.62）
        txt &= ",sum(H0031) as tb1_H0031"		'（08）居宅学校養護(一療養費)
        txt &= ",sum(H0032) as tb1_H0032"		'一学校療養費
        txt &= ",sum(H0034) as tb1_H0034"		'一学校療養費（再掲）/一般被保険者
        txt &= ",sum(H0035) as tb1_H0035"		'一学校療養費（再掲）/退職被保険者等
        txt &= ",sum(H0036) as tb1_H0036"		'（21）制度改正に伴う差額（19）
        txt &= ",sum(H0037) as tb1_H0037"
        txt &= ",sum(H0038) as tb1_H0038"
        txt &= ",sum(H0041) as tb1_H0041"		'06.出産育児一時金及び出産費（10）
        txt &= ",sum(H0042) as tb1_H0042"		'一出産育児一時金（22）
        txt &= ",sum(H0043) as tb1_H0043"		'出産費_給付統計（再掲）_「③現金給付」欄の決定「13．出産費」（「11．借受金」）
        txt &= ",sum(H0044) as tb1_H0044"		'出産費_給付統計（再掲）_上の「13．出産費」に含まれる「(1)一般」
        txt &= ",sum(H0045) as tb1_H0045"		'一出産費（再掲）／うち代理制度によるもの（貸付を含む）（24）
        txt &= ",sum(H0046) as tb1_H0046"		'（09）葬祭費
        txt &= ",sum(H0047) as tb1_H0047"		'07．高額療養費（12）
        txt &= ",sum(H0048) as tb1_H0048"		'07．一高額療養費（13）
        txt &= ",sum(H0051) as tb1_H0051"		'08．高額介護合算療養費（14）
        txt &= ",sum(H0052) as tb1_H0052"		'08．一高額介護合算療養費（15.61+15.62）
        txt &= ",sum(H0054) as tb1_H0054"		'08．一高額介護合算療養費（再掲）／給付分（16.61+16.62）
        txt &= ",sum(H0055) as tb1_H0055"		'08．一高額介護合算療養費（再掲）／現物給付化対象分（17.61+17.62）
        txt &= ",sum(H0056) as tb1_H0056"		'08．一高額介護合算療養費（再掲）／うち入院時の食費標準負担額（18）
        txt &= ",sum(H0057) as tb1_H0057"
        txt &= ",sum(H0058) as tb1_H0058"
        txt &= ",sum(H0071) as tb1_H0071"		'09．移送費
        txt &= ",sum(H0072) as tb1_H0072"		'一移送費
        txt &= ",sum(H0074) as tb1_H0074"		'一移送費（再掲／一般被保険者）
        txt &= ",sum(H0075) as tb1_H0075"		'一移送費（再掲／退職被保険者等）
        txt &= ",sum(H0077) as tb1_H0077"
        txt &= ",sum(H0078) as tb1_H0078"
        txt &= ",sum(H0081) as tb1_H0081"		'（裁定）療養給付費等
        txt &= ",sum(H0082) as tb1_H0082"		'（裁定）療養給付費等　一般被保険者
        txt &= ",sum(H0083) as tb1_H0083"		'（裁定）療養給付費等　退職被保険者等
        txt &= ",sum(H0084) as tb1_H0084"		'（裁定）療養給付費等　退職被保険者等の被扶養者
        txt &= ",sum(H0085) as tb1_H0085"		'（裁定）高額（介護合算）療養費
        txt &= ",sum(H0087) as tb1_H0087"		'（裁定）高額介護合算療養費（一般被保険者分）
        txt &= ",sum(H0088) as tb1_H0088"		'（裁定）高額介護合算療養費（退職被保険者等分）
        txt &= ",sum(H0091) as tb1_H0091"		'（拡張高療査定）療養給付費等
        txt &= ",sum(H0092) as tb1_H0092"		'（拡張高療査定）療養給付費等（一般被保険者）＃
        txt &= ",sum(H0094) as tb1_H0094"		'（拡張高療査定）療養給付費等（退職被保険者等）＃
        txt &= ",sum(H0095) as tb1_H0095"		'（拡張高療査定）療養給付費等（退職被保険者等の被扶養者）
        txt &= ",sum(H0097) as tb1_H0097"		'（拡張高療査定）高額（介護合算）療養費
        txt &= ",sum(H0098) as tb1_H0098"		'（拡張高療査定）一高額療養費（再掲）
        txt &= ",sum(H0101) as tb1_H0101"		'（障害者総合支援法関連）療養給付費等（01.61+01.62）
        txt &= ",sum(H0102) as tb1_H0102"		'一療養費
        txt &= ",sum(H0103) as tb1_H0103"		'（障害者総合支援法関連）訪問看護療養給付費等（11.61+11-62）
        txt &= ",sum(H0104) as tb1_H0104"		'一療養費
        txt &= ",sum(H0105) as tb1_H0105"		'（障害者総合支援法関連）診療件数（21.61+21.62）
        txt &= ",sum(H0107) as tb1_H0107"		'（財政安定化基金による給付等 ）療養給付費等（01.61+01.62）
        txt &= ",sum(H0108) as tb1_H0108"		'一療養費
        txt &= ",sum(H0111) as tb1_H0111"		'（財政安定化基金による給付等） 訪問看護療養給付費等（11.61+11-62）＃
        txt &= ",sum(H0112) as tb1_H0112"		'一療養費
        txt &= ",sum(H0114) as tb1_H0114"		'（財政安定化基金による給付等）診療件数（21.61+21.62）＃
        txt &= ",sum(H0115) as tb1_H0115"		'（財政安定化基金による給付等）高額療養費（04.61+04.62）
        txt &= ",sum(H0117) as tb1_H0117"		'（再掲）一（財政安定化基金による給付等） 高額療養費（再掲）（一般）（05.61+05.62）
        txt &= ",sum(H0118) as tb1_H0118"		'（再掲）一（財政安定化基金による給付等）高額療養費（再掲）（退職）（06.61+06.62）
        txt &= ",sum(H0131) as tb1_H0131"		'（特定給付等の状況)療養給付費等
        txt &= ",sum(H0132) as tb1_H0132"		'療養給付費等　一学校
        txt &= ",sum(H0134) as tb1_H0134"		'療養給付費等（再掲）　一学校／一般被保険者
        txt &= ",sum(H0135) as tb1_H0135"		'療養給付費等（再掲）　一学校／退職被保険者等
        txt &= ",sum(H0136) as tb1_H0136"		'（特定差額分）
        txt &= ",sum(H0137) as tb1_H0137"
        txt &= ",sum(H0138) as tb1_H0138"
        txt &= ",sum(H0141) as tb1_H0141"		'（特定給付等の状況)高額（介護合算）療養費
        txt &= ",sum(H0142) as tb1_H0142"		'一（特定給付等の状況) 高額（介護合算）療養費（再掲）／（一般）
        txt &= ",sum(H0144) as tb1_H0144"		'（特定給付等の状況)高額療養費（再掲）／（一般）
        txt &= ",sum(H0145) as tb1_H0145"		'（一般）高額介護合算療養費
        txt &= ",sum(H0146) as tb1_H0146"		'（特定給付等の状況)一高額（介護合算）療養費
        txt &= ",sum(H0147) as tb1_H0147"
        txt &= ",sum(H0148) as tb1_H0148"
        txt &= ",sum(H0161) as tb1_H0161"		'総併発件数【（受付件数－返戻件数）/分母】
        txt &= ",sum(H0162) as tb1_H0162"		'総併発件数（被保険者数）
        txt &= ",sum(H0164) as tb1_H0164"		'総併発件数（入院）
        txt &= ",sum(H0165) as tb1_H0165"		'総併発件数／総併発件数（入院）（再掲）（被保険者数）
        txt &= ",sum(H0166) as tb1_H0166"		'総併発件数／総併発件数（入院以外）
        txt &= ",sum(H0167) as tb1_H0167"		'合計／件数
        txt &= ",sum(H0168) as tb1_H0168"		'合計／費用額
        txt &= ",sum(H0171) as tb1_H0171"		'療養費関連分（再掲）（07-1)（柔整は07-3-1、その他は07-9-1）（盲人安摩指圧等を除く）
        txt &= ",sum(H0172) as tb1_H0172"		'一被保険者数
        txt &= ",sum(H0174) as tb1_H0174"		'一うち一般
        txt &= ",sum(H0175) as tb1_H0175"		'一うち退職者
        txt &= ",sum(H0176) as tb1_H0176"		'一うち退職者の被扶養者
        txt &= ",sum(H0177) as tb1_H0177"		'盲人安摩指圧等（07-1-1）（再掲）
        txt &= ",sum(H0178) as tb1_H0178"		'一被保険者数
        ' Member reports are read from HENY0914, and the summary row goes to HENY0914公.
        txt &= " from HENY0914 as tb1"
        ' Filters on the fiscal year and the prefecture number. Apostrophes in the year are
        ' doubled so the year stays one string literal, and the prefecture number is inserted as a
        ' bare number. Only report numbers 1 to 299 are summed, and only those whose row in 報告マスタ
        ' has H_ADD = 1. A report with no master row compares NULL and drops out. More than one
        ' master row for the same TCD and HCD makes the scalar subquery fail. Because year and TCD
        ' are both fixed, the grouping yields at most one row.
        txt &= "  where tb1.NENDO =  '" & Replace(CStr(Me.gﾈﾝﾄﾞ), "'", "''") & "'   and  tb1.TCD =  " & Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  tb1.HCD between 001 and 299 " &
                " and   " &
               "(select H_ADD from 報告マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " &
               " group by nendo, tcd" &
               ";"
        Try
            dr = db.ExecuteSql2(txt)    'Odbc用
            ' With no qualifying reports nothing is inserted, yet the function still returns True.
            ' A caller cannot tell an empty year from a written summary.
            If dr.HasRows Then
                ' Only the first row is read. The grouping on a fixed year and TCD leaves no
                ' second row.
                dr.Read()
                ' 各項目に 
                Dim xH0011 As Decimal = dr("tb1_H0011")
                Dim xH0012 As Decimal = dr("tb1_H0012")
                Dim xH0014 As Decimal = dr("tb1_H0014")
                Dim xH0015 As Decimal = dr("tb1_H0015")
                Dim xH0016 As Decimal = dr("tb1_H0016")
                Dim xH0021 As Decimal = dr("tb1_H0021")
                Dim xH0022 As Decimal = dr("tb1_H0022")
                Dim xH0023 As Decimal = dr("tb1_H0023")
                Dim xH0024 As Decimal = dr("tb1_H0024")
                Dim xH0025 As Decimal = dr("tb1_H0025")
                Dim xH0026 As Decimal = dr("tb1_H0026")
                Dim xH0027 As Decimal = dr("tb1_H0027")
                Dim xH0028 As Decimal = dr("tb1_H0028")
                Dim xH0031 As Decimal = dr("tb1_H0031")
                Dim xH0032 As Decimal = dr("tb1_H0032")
                Dim xH0034 As Decimal = dr("tb1_H0034")
                Dim xH0035 As Decimal = dr("tb1_H0035")
                Dim xH0036 As Decimal = dr("tb1_H0036")
                Dim xH0041 As Decimal = dr("tb1_H0041")
                Dim xH0042 As Decimal = dr("tb1_H0042")
                Dim xH0043 As Decimal = dr("tb1_H0043")
                Dim xH0044 As Decimal = dr("tb1_H0044")
                Dim xH0045 As Decimal = dr("tb1_H0045")
                Dim xH0046 As Decimal = dr("tb1_H0046")
                Dim xH0047 As Decimal = dr("tb1_H0047")
                Dim xH0048 As Decimal = dr("tb1_H0048")
                Dim xH0051 As Decimal = dr("tb1_H0051")
                Dim xH0052 As Decimal = dr("tb1_H0052")
                Dim xH0054 As Decimal = dr("tb1_H0054")
                Dim xH0055 As Decimal = dr("tb1_H0055")
                Dim xH0056 As Decimal = dr("tb1_H0056")
                Dim xH0071 As Decimal = dr("tb1_H0071")
                Dim xH0072 As Decimal = dr("tb1_H0072")
                Dim xH0074 As Decimal = dr("tb1_H0074")
                Dim xH0075 As Decimal = dr("tb1_H0075")
                Dim xH0081 As Decimal = dr("tb1_H0081")
                Dim xH0082 As Decimal = dr("tb1_H0082")
                Dim xH0083 As Decimal = dr("tb1_H0083")
                Dim xH0084 As Decimal = dr("tb1_H0084")
                Dim xH0085 As Decimal = dr("tb1_H0085")
                Dim xH0087 As Decimal = dr("tb1_H0087")
                Dim xH0088 As Decimal = dr("tb1_H0088")
                Dim xH0091 As Decimal = dr("tb1_H0091")
                Dim xH0092 As Decimal = dr("tb1_H0092")
                Dim xH0094 As Decimal = dr("tb1_H0094")
                Dim xH0095 As Decimal = dr("tb1_H0095")
                Dim xH0101 As Decimal = dr("tb1_H0101")
                Dim xH0102 As Decimal = dr("tb1_H0102")
                Dim xH0103 As Decimal = dr("tb1_H0103")
                Dim xH0104 As Decimal = dr("tb1_H0104")
                Dim xH0105 As Decimal = dr("tb1_H0105")
                Dim xH0107 As Decimal = dr("tb1_H0107")
                Dim xH0108 As Decimal = dr("tb1_H0108")
                Dim xH0111 As Decimal = dr("tb1_H0111")
                Dim xH0112 As Decimal = dr("tb1_H0112")
                Dim xH0114 As Decimal = dr("tb1_H0114")
                Dim xH0115 As Decimal = dr("tb1_H0115")
                Dim xH0131 As Decimal = dr("tb1_H0131")
                Dim xH0132 As Decimal = dr("tb1_H0132")
                Dim xH0134 As Decimal = dr("tb1_H0134")
                Dim xH0135 As Decimal = dr("tb1_H0135")
                Dim xH0136 As Decimal = dr("tb1_H0136")
                Dim xH0141 As Decimal = dr("tb1_H0141")
                Dim xH0142 As Decimal = dr("tb1_H0142")
                Dim xH0144 As Decimal = dr("tb1_H0144")
                Dim xH0145 As Decimal = dr("tb1_H0145")
                Dim xH0146 As Decimal = dr("tb1_H0146")
                Dim xH0161 As Decimal = dr("tb1_H0161")
                Dim xH0162 As Decimal = dr("tb1_H0162")
                Dim xH0164 As Decimal = dr("tb1_H0164")
                Dim xH0165 As Decimal = dr("tb1_H0165")
                Dim xH0166 As Decimal = dr("tb1_H0166")
                Dim xH0171 As Decimal = dr("tb1_H0171")
                Dim xH0172 As Decimal = dr("tb1_H0172")
                Dim xH0174 As Decimal = dr("tb1_H0174")
                Dim xH0175 As Decimal = dr("tb1_H0175")
                Dim xH0176 As Decimal = dr("tb1_H0176")
                '
                Dim xTCD As Decimal = dr("tb1_TCD")
                ' 999 is written as HCD of the summary row, which keeps it apart from the member
                ' report numbers 1 to 299 summed above.
                Dim xHCD999 As Decimal = 999
                '
                Dim x0001 As Decimal = Math.Round(Refer2("基礎率", "率", "年度 = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' And 区分コード = 01", ""), 4, MidpointRounding.ToEven)

                '轄内（計）
                Dim xH0017 As Decimal = dr("tb1_H0017")
                Dim xH0018 As Decimal = dr("tb1_H0018")
                Dim xH0037 As Decimal = dr("tb1_H0037")
                Dim xH0038 As Decimal = dr("tb1_H0038")
                Dim xH0057 As Decimal = dr("tb1_H0057")
                Dim xH0058 As Decimal = dr("tb1_H0058")
                '
                Dim xH0061 As Decimal = (xH0017 + xH0027 + xH0037 + xH0047 + xH0057)    '(01)療養給付費
                Dim xH0062 As Decimal = (xH0018 + xH0028 + xH0038 + xH0048 + xH0058)    '(02)一部負担金
                '
                '再掲（一般被保険者）
                Dim xH0077 As Decimal = dr("tb1_H0077")
                Dim xH0078 As Decimal = dr("tb1_H0078")
                Dim xH0097 As Decimal = dr("tb1_H0097")
                Dim xH0098 As Decimal = dr("tb1_H0098")
                Dim xH0117 As Decimal = dr("tb1_H0117")
                Dim xH0118 As Decimal = dr("tb1_H0118")
                '
                Dim xH0121 As Decimal = (xH0077 + xH0087 + xH0097 + xH0107 + xH0117)  '(21)療養給付費
                Dim xH0122 As Decimal = (xH0078 + xH0088 + xH0098 + xH0108 + xH0118)  '(3)一部負担額
                '
                '再掲（退職被保険者）
                Dim xH0137 As Decimal = dr("tb1_H0137")
                Dim xH0138 As Decimal = dr("tb1_H0138")
                Dim xH0147 As Decimal = dr("tb1_H0147")
                Dim xH0148 As Decimal = dr("tb1_H0148")
                '
                Dim xH0131_1 As Decimal = (xH0137 + xH0147)  '(43)療養給付費
                Dim xH0132_1 As Decimal = (xH0138 + xH0148)  '(44)一部負担額
                '
                '再掲（退職被保険者）
                Dim xH0167 As Decimal = dr("tb1_H0167")
                Dim xH0168 As Decimal = dr("tb1_H0168")
                Dim xH0177 As Decimal = dr("tb1_H0177")
                Dim xH0178 As Decimal = dr("tb1_H0178")
                '
                Dim xH0171_3 As Decimal = (xH0167 + xH0177) '(52)療養
                Dim xH0172_3 As Decimal = (xH0168 + xH0178)  '(54)一部
                '

                Dim tH0081 As Decimal = xH0061 + xH0121 + xH0131_1 + xH0171_3
                ' The matching total of the four partial-charge subtotals, written as H0192. It is
                ' the numerator of H0193.
                Dim tH0082 As Decimal = xH0062 + xH0122 + xH0132_1 + xH0172_3

                'insert
                txt = "insert into HENY0914公("
                txt &= "  NENDO"           '"NENDO				char(4)	    NOT NULL,		年度, "
                txt &= " ,TUKI"            '"TUKI				char(2)	    NOT NULL,		月, "
                txt &= " ,TCD"             '"TCD				decimal(2,0)	,		登別支庁番号, "
                txt &= " ,HCD"             '"HCD				decimal(3,0)	,		報告番号, "
                txt &= " ,DIV"             '"DIV				decimal(1,0)		,	1:県,2:道,3:国, "
                txt &= " ,CHKKEY"          '"CHKKEY			char(17)	    NOT NULL,		年度(4)+月(2)+登別支庁(2)+報告(3)+確定(1)+連番(5), "
                txt &= " ,H0001"           '"H0001			Char(200)			,		フオーマット, "
                txt &= " ,H0011"           '"H0011			decimal(15,0) ,	NULL	,	01_療養給付（医療給付分）（01）療養給付費の計（01＝61+01.62）, "
                txt &= " ,H0012"            '"H0012			decimal(15,0) ,	NULL	,	（02）一部負担金・利用者負担額, "
                txt &= " ,H0013"            '"H0013			decimal(15,0) ,	NULL	,	（03）1～5を含むレセプト件数, "
                txt &= " ,H0014"            '"H0014			decimal(15,0) ,	NULL	,	01-62/訪問看護療養費（再掲）/療養給付費・利用者負担額（再掲）（一般被保険者）, "
                txt &= " ,H0015"            '"H0015			decimal(15,0) ,	NULL	,	療養給付費・利用者負担額(再掲)(退職被保険者等), "
                txt &= " ,H0016"            '"H0016			decimal(15,0) ,	NULL	,	01-83/訪問看護療養費(再掲)/直接経費(訪問看護療養費)(再掲), "
                txt &= " ,H0017"            '"H0017			decimal(15,0) ,	NULL	,	02_療養給付（医療給付分（03）療養費, "
                txt &= " ,H0018"            '"H0018			decimal(15,0) ,	NULL	,	　2_療養給付（食事療養給付分）（05）食事療養給付費・入院時食事療養費, "
                txt &= " ,H0021"            '"H0021			decimal(15,0) ,	NULL	,	04_療養給付（訪問看護療養給付分）（07）訪問看護療養給付費・訪問看護療養費, "
                txt &= " ,H0022"            '"H0022			decimal(15,0) ,	NULL	,	　1_訪問看護療養給付費（11=61+11.62）, "
                txt &= " ,H0023"            '"H0023			decimal(15,0) ,	NULL	,	　　　1_利用者負担額（12=61+12.62）, "
                txt &= " ,H0024"            '"H0024			decimal(15,0) ,	NULL	,	　　2_訪問看護療養費（13=61+13.62）, "
                txt &= " ,H0025"            '"H0025			decimal(15,0) ,	NULL	,	　　訪問看護療養費(再掲)/一般被保険者(14), "
                txt &= " ,H0026"            '"H0026			decimal(15,0) ,	NULL	,	　　訪問看護療養費(再掲)/退職被保険者等(15), "
                txt &= " ,H0027"            '"H0027			decimal(15,0) ,	NULL	,	　　　訪問看護ステーション(16), "
                txt &= " ,H0028"            '"H0028			decimal(15,0) ,	NULL	,	　　　1_利用者負担額（17=61+17.62）, "
                txt &= " ,H0031"            '"H0031			decimal(15,0) ,	NULL	,	（08）居宅学校養護(71)療養費, "
                txt &= " ,H0032"            '"H0032			decimal(15,0) ,	NULL	,	75_療養費, "
                txt &= " ,H0033"            '"H0033			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0034"            '"H0034			decimal(15,0) ,	NULL	,	75_療養費(再掲)一般被保険者, "
                txt &= " ,H0035"            '"H0035			decimal(15,0) ,	NULL	,	75_療養費(再掲)退職被保険者等, "
                txt &= " ,H0036"            '"H0036			decimal(15,0) ,	NULL	,	（21）制度改正に伴う差額(19), "
                txt &= " ,H0037"            '"H0037			decimal(15,0) ,	NULL	,	05_高額療養費, "
                txt &= " ,H0038"            '"H0038			decimal(15,0) ,	NULL	,	05_一高額療養費, "
                txt &= " ,H0041"            '"H0041			decimal(15,0) ,	NULL	,	06_出産育児一時金及び出産費（10）, "
                txt &= " ,H0042"            '"H0042			decimal(15,0) ,	NULL	,	　1_出産育児一時金（22）, "
                txt &= " ,H0043"            '"H0043			decimal(15,0) ,	NULL	,	【出産費（給付統計（再掲）】「③現金給付」欄の決定「13.出産費」（「11.借受金」）, "
                txt &= " ,H0044"            '"H0044			decimal(15,0) ,	NULL	,	　　【出産費（給付統計（再掲）】上の「13.出産費」に含まれる「(1)一般」, "
                txt &= " ,H0045"            '"H0045			decimal(15,0) ,	NULL	,	　　2_出産費(再掲)／うち代理制度によるもの(貸付を含む)(24), "
                txt &= " ,H0046"            '"H0046			decimal(15,0) ,	NULL	,	（09）葬祭費, "
                txt &= " ,H0047"            '"H0047			decimal(15,0) ,	NULL	,	07_高額療養費（12）, "
                txt &= " ,H0048"            '"H0048			decimal(15,0) ,	NULL	,	07_一高額療養費（13）, "
                txt &= " ,H0051"            '"H0051			decimal(15,0) ,	NULL	,	08_高額介護合算療養費（14）, "
                txt &= " ,H0052"            '"H0052			decimal(15,0) ,	NULL	,	　　1_一高額介護合算療養費（15＝61+15.62）, "
                txt &= " ,H0053"            '"H0053			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0054"            '"H0054			decimal(15,0) ,	NULL	,	　　1_一高額介護合算療養費(再掲)／給付分(16=61+16-62), "
                txt &= " ,H0055"            '"H0055			decimal(15,0) ,	NULL	,	　　　　1_一高額介護合算療養費(再掲)／（17=61+17.62）, "
                txt &= " ,H0056"            '"H0056			decimal(15,0) ,	NULL	,	　　　　　1_一高額介護合算療養費(再掲)／うち入院時の食費標準負担額（18）, "
                txt &= " ,H0057"            '"H0057			decimal(15,0) ,	NULL	,	06_移送費, "
                txt &= " ,H0058"            '"H0058			decimal(15,0) ,	NULL	,	06_一移送費, "
                txt &= " ,H0061"            '"H0061			decimal(15,0) ,	NULL	,	（計）療養給付費等	S, "
                txt &= " ,H0062"            '"H0062			decimal(15,0) ,	NULL	,	（計）一部負担金等	S, "
                txt &= " ,H0063"            '"H0063			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0071"            '"H0071			decimal(15,0) ,	NULL	,	療給付費等(再掲)一般被保険者, "
                txt &= " ,H0072"            '"H0072			decimal(15,0) ,	NULL	,	療養給付費等(再掲)退職被保険者等, "
                txt &= " ,H0073"            '"H0073			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0074"            '"H0074			decimal(15,0) ,	NULL	,	高額療養費(再掲)一般被保険者, "
                txt &= " ,H0075"            '"H0075			decimal(15,0) ,	NULL	,	高額療養費(再掲)退職被保険者等, "
                txt &= " ,H0077"            '"H0077			decimal(15,0) ,	NULL	,	療養給付費等(再掲)一般被保険者, "
                txt &= " ,H0078"            '"H0078			decimal(15,0) ,	NULL	,	一高額療養費(再掲)一般被保険者, "
                txt &= " ,H0081"            '"H0081			decimal(15,0) ,	NULL	,	（裁定）療養給付費等, "
                txt &= " ,H0082"            '"H0082			decimal(15,0) ,	NULL	,	療養給付費等一般被保険者, "
                txt &= " ,H0083"            '"H0083			decimal(15,0) ,	NULL	,	療養給付費等退職被保険者等, "
                txt &= " ,H0084"            '"H0084			decimal(15,0) ,	NULL	,	療養給付費等退職被保険者等の被扶養者, "
                txt &= " ,H0085"            '"H0085			decimal(15,0) ,	NULL	,	高額（介護合算）療養費, "
                txt &= " ,H0087"            '"H0087			decimal(15,0) ,	NULL	,	高額介護合算療養費(一般被保険者分), "
                txt &= " ,H0088"            '"H0088			decimal(15,0) ,	NULL	,	高額介護合算療養費(退職被保険者等分), "
                txt &= " ,H0091"            '"H0091			decimal(15,0) ,	NULL	,	（拡張高療査定）療養給付費等, "
                txt &= " ,H0092"            '"H0092			decimal(15,0) ,	NULL	,	 （拡張高療査定）療養給付費等(一般被保険者)＃, "
                txt &= " ,H0093"            '"H0093			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0094"            '"H0094			decimal(15,0) ,	NULL	,	 （拡張高療査定）療養給付費等（退職被保険者等）＃, "
                txt &= " ,H0095"            '"H0095			decimal(15,0) ,	NULL	,	（拡張高療査定）療養給付費等(退職被保険者等の被扶養者), "
                txt &= " ,H0097"            '"H0097			decimal(15,0) ,	NULL	,	（拡張高療査定）高額（介護合算）療養費, "
                txt &= " ,H0098"            '"H0098			decimal(15,0) ,	NULL	,	（拡張高療査定）一高額療養費(再掲), "
                txt &= " ,H0101"            '"H0101			decimal(15,0) ,	NULL	,	（障害者総合支援法関連）療養給付費等	S, "
                txt &= " ,H0102"            '"H0102			decimal(15,0) ,	NULL	,	　　　　　療養費	S, "
                txt &= " ,H0103"            '"H0103			decimal(15,0) ,	NULL	,	（障害者総合支援法関連）訪問看護療養給付費等	S, "
                txt &= " ,H0104"            '"H0104			decimal(15,0) ,	NULL	,	　　　　　　　　　　　　　　療養費	S, "
                txt &= " ,H0105"            '"H0105			decimal(15,0) ,	NULL	,	（障害者総合支援法関連）診療件数S, "
                txt &= " ,H0107"            '"H0107			decimal(15,0) ,	NULL	,	財政安定化基金による給付等の約誓壇　1_療養給付費等, "
                txt &= " ,H0108"            '"H0108			decimal(15,0) ,	NULL	,	財政安定化基金による給付等の約誓壇　1_療養費, "
                txt &= " ,H0111"            '"H0111			decimal(15,0) ,	NULL	,	財政安定化基金によるお給付等の約誓壇　2_訪問看護療養給付費等, "
                txt &= " ,H0112"            '"H0112			decimal(15,0) ,	NULL	,	財政安定化基金によるお給付等の約誓壇　2_療養費, "
                txt &= " ,H0113"            '"H0113			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0114"            '"H0114			decimal(15,0) ,	NULL	,	財政安定化基金によるお給付等の約誓壇　3_診療件数, "
                txt &= " ,H0115"            '"H0115			decimal(15,0) ,	NULL	,	財政安定化基金による給付等の約誓壇　4_高額療養費, "
                txt &= " ,H0117"            '"H0117			decimal(15,0) ,	NULL	,	（再掲）─（財政安定化基金による給付等）　4-1_高額療養費（再掲）（一般）, "
                txt &= " ,H0118"            '"H0118			decimal(15,0) ,	NULL	,	（再掲）─（財政安定化基金による給付等）　4-2_高額療養費（再掲）（退職）, "
                txt &= " ,H0121"            '"H0121			decimal(15,0) ,	NULL	,	（特定給付等の状況)療養給付費等, "
                txt &= " ,H0122"            '"H0122			decimal(15,0) ,	NULL	,	（特定給付等の状況）療養費, "
                txt &= " ,H0123"            '"H0123			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0131"            '"H0131			decimal(15,0) ,	NULL	,	（特定給付等の状況)療養給付費等, "
                txt &= " ,H0132"            '"H0132			decimal(15,0) ,	NULL	,	療養給付費等一学校, "
                txt &= " ,H0133"            '"H0133			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0134"            '"H0134			decimal(15,0) ,	NULL	,	療養給付費等（再掲）一学校／一般被保険者, "
                txt &= " ,H0135"            '"H0135			decimal(15,0) ,	NULL	,	療養給付費等（再掲）一学校／退職被保険者等, "
                txt &= " ,H0136"            '"H0136			decimal(15,0) ,	NULL	,	（特定差額分）, "
                txt &= " ,H0137"            '"H0137			decimal(15,0) ,	NULL	,	空白	S, "
                txt &= " ,H0138"            '"H0138			decimal(15,0) ,	NULL	,	空白	S, "
                txt &= " ,H0141"            '"H0141			decimal(15,0) ,	NULL	,	（特定給付等の状況）高額（介護合算）療養費, "
                txt &= " ,H0142"            '"H0142			decimal(15,0) ,	NULL	,	　　（一般）高額（介護合算）療養費(再掲), "
                txt &= " ,H0143"            '"H0143			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0144"            '"H0144			decimal(15,0) ,	NULL	,	（特定給付等の状況）高額療養費（再掲）（一般）, "
                txt &= " ,H0145"            '"H0145			decimal(15,0) ,	NULL	,	（一般）高額介護合算療養費, "
                txt &= " ,H0146"            '"H0146			decimal(15,0) ,	NULL	,	（特定給付等の状況）一高額（介護合算）療養費, "
                txt &= " ,H0147"            '"H0147			decimal(15,0) ,	NULL	,	空白	S, "
                txt &= " ,H0148"            '"H0148			decimal(15,0) ,	NULL	,	空白	S, "
                txt &= " ,H0151"            '"H0151			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0152"            '"H0152			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0161"            '"H0161			decimal(15,0) ,	NULL	,	総併発件数, "
                txt &= " ,H0162"            '"H0162			decimal(15,0) ,	NULL	,	　　　　被保険者数, "
                txt &= " ,H0163"            '"H0163			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0164"            '"H0164			decimal(15,0) ,	NULL	,	　　総併発件数（入院）, "
                txt &= " ,H0165"            '"H0165			decimal(15,0) ,	NULL	,	　　うち総併発件数（入院）, "
                txt &= " ,H0166"            '"H0166			decimal(15,0) ,	NULL	,		　　　　　　　と被保険者数, "
                txt &= " ,H0167"            '"H0167			decimal(15,0) ,	NULL	,	　　　総併発件数（入院以外でうなる接骨）, "
                txt &= " ,H0168"            '"H0168			decimal(15,0) ,	NULL	,	　　　総併発件数（入院以外でうなる接骨と被保険者数）, "
                txt &= " ,H0171"            '"H0171			decimal(15,0) ,	NULL	,	647_療養費, "
                txt &= " ,H0172"            '"H0172			decimal(15,0) ,	NULL	,	一被保険者数, "
                txt &= " ,H0173"            '"H0173			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0174"            '"H0174			decimal(15,0) ,	NULL	,	一うち一般, "
                txt &= " ,H0175"            '"H0175			decimal(15,0) ,	NULL	,	一も一般, "
                txt &= " ,H0176"            '"H0176			decimal(15,0) ,	NULL	,	一私の一般, "
                txt &= " ,H0177"            '"H0177			decimal(15,0) ,	NULL	,	盲人安摩指圧時(再掲), "
                txt &= " ,H0178"            '"H0178			decimal(15,0) ,	NULL	,	一被保険者数, "
                txt &= " ,H0181"            '"H0181			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0182"            '"H0182			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0191"            '"H0191			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0192"            '"H0192			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,H0193"            '"H0193			decimal(15,0) ,	NULL	,	空白, "
                txt &= " ,SEL"             '"SEL				tinyint(4)		,		カーソル, "
                txt &= " ,CDATE"           '"CDATE			datetime			,	更新日 "
                txt &= ")"
                txt &= " values("
                txt &= " '" & dr("tb1_NENDO") & "'"         '"NENDO				char(4)	    NOT NULL,		年度, "
                txt &= ",null"                               '"TUKI				char(2)	    NOT NULL,		月, "
                txt &= "," & dr("tb1_TCD")                  '"TCD				decimal(2,0)	,		登別支庁番号, "
                txt &= "," & xHCD999.ToString()                     '"HCD				decimal(3,0)	,		報告番号, "
                ' DIV is written as 0 for the summary row.
                txt &= "," & "0"                   '"DIV				decimal(1,0)	,		公立（1）その他 0）, "
                txt &= ",'" & dr("tb1_NENDO").ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", dr("tb1_TCD")) & "99900'"            '"CHKKEY			char(17)	    NOT NULL,		年度(4)+月(2)+登別支庁(2)+報告(3)+確定(1)+連番(5), "
                txt &= "," & x0001.ToString()               '"H0001			Char(200)		,	フオーマット, "
                txt &= "," & dr("tb1_H0011")                '"H0011			decimal(15,0) ,	NULL	,	01_療養給付（医療給付分）（01）療養給付費の計（01＝61+01.62）, "
                txt &= "," & dr("tb1_H0012")                '"H0012			decimal(15,0) ,	NULL	,	（02）一部負担金・利用者負担額, "
                ' H0013 is what remains of H0011 after H0012, H0014 and H0015, for example 1000 -
                ' 200 - 300 - 400 = 100. It is not clamped, so parts that exceed the total give a
                ' negative value.
                txt &= "," & (xH0011 - xH0012 - xH0014 - xH0015).ToString    '"H0013			decimal(15,0)  ,	NULL	,	02_療養(給付（医療給付分）（03）療養費（03＝61+03.62）, "
                txt &= "," & dr("tb1_H0014")                                 '"H0014			decimal(15,0) ,	NULL	,	　　療養給付費（再掲）／一般被保険者, "
                txt &= "," & dr("tb1_H0015")                                 '"H0015			decimal(15,0) ,	NULL	,	03_療養給付（食事療養給付分）（05）食事療養給付費・入院時食事療養費のうち食費以外相当額, "
                txt &= "," & dr("tb1_H0016")                                 '"H0016			decimal(15,0) ,	NULL	,	04_療養給付（訪問看護療養給付分）（07）訪問看護療養給付費・訪問看護療養費（07＝61+07.62）, "
                txt &= "," & xH0017.ToString()                               '"H0017			decimal(15,0) ,	NULL	,	04_一訪問看護療養給付費, "
                txt &= "," & xH0018.ToString()                               '"H0018			decimal(15,0) ,	NULL	,	05_一訪問看護療養給付費／一般被保険者, "
                txt &= "," & dr("tb1_H0021")                                 '"H0021			decimal(15,0) ,	NULL	,	04_療養給付（訪問看護療養給付分）（07）訪問看護療養給付費・訪問看護療養費（07＝61+07.62）, "
                txt &= "," & dr("tb1_H0022")                                 '"H0022			decimal(15,0) ,	NULL	,	　　一訪問看護療養給付費（11=61+11.62）, "
                txt &= "," & dr("tb1_H0023")                                 '"H0023			decimal(15,0) ,	NULL	,	　　　　一利用者負担額（12=61+12.62）, "
                txt &= "," & dr("tb1_H0024")                                 '"H0024			decimal(15,0) ,	NULL	,	　　二訪問看護療養費（13=61+13.62）, "
                txt &= "," & dr("tb1_H0025")                                '"H0025			decimal(15,0) ,	NULL	,	　　一訪問看護療養費（再掲）／一般被保険者（14）, "
                txt &= "," & dr("tb1_H0026")                                '"H0026			decimal(15,0) ,	NULL	,	　　一訪問看護療養費（再掲）／退職被保険者等（15）, "
                txt &= "," & dr("tb1_H0027")                                '"H0027			decimal(15,0) ,	NULL	,	　　訪問看護ステーション（16）, "
                txt &= "," & dr("tb1_H0028")                                '"H0028			decimal(15,0) ,	NULL	,	　　一利用者負担額（17=61+17.62）, "
                txt &= "," & dr("tb1_H0031")                                '"H0031			decimal(15,0) ,	NULL	,	（08）居宅学校養護(71)療養費, "
                txt &= "," & dr("tb1_H0032")                                '"H0032			decimal(15,0) ,	NULL	,	一学校療養費, "
                ' H0033 is the same kind of remainder: H0031 less H0032, H0034 and H0035, with no
                ' clamping at zero.
                txt &= "," & (xH0031 - xH0032 - xH0034 - xH0035).ToString    '"H0033			decimal(15,0) ,	NULL	,	一学校療養費（再掲）／一般被保険者, "
                txt &= "," & dr("tb1_H0034")                                 '"H0034			decimal(15,0) ,	NULL	,	一学校療養費（再掲）／退職被保険者等, "
                txt &= "," & dr("tb1_H0035")                                 '"H0035			decimal(15,0) ,	NULL	,	（21）制度改正に伴う差額(19), "
                txt &= "," & dr("tb1_H0036")                                 '"H0036			decimal(15,0) ,	NULL	,	05_高額療養費, "
                txt &= "," & xH0037.ToString()                               '"H0037			decimal(15,0) ,	NULL	,	05_一高額療養費, "
                txt &= "," & xH0038.ToString()                               '"H0038			decimal(15,0) ,	NULL	,	06_出産育児一時金及び出産費（10）, "
                txt &= "," & dr("tb1_H0041")                                 '"H0041			decimal(15,0) ,	NULL	,	　1_出産育児一時金（22）, "
                txt &= "," & dr("tb1_H0042")                                '"H0042			decimal(15,0) ,	NULL	,	出産費（給付統計（再掲）「③現金給付」欄の決定「13．出産費」（11．借受金）  （A)-(B)の内の 	（A)、 "
                txt &= "," & dr("tb1_H0043")                                '"H0043			decimal(15,0) ,	NULL	,	　　出産費（給付統計（再掲）上の「13．出産費」に含まれる「(1)一般」, "
                txt &= "," & dr("tb1_H0044")                                '"H0044			decimal(15,0) ,	NULL	,	　　2_出産費(再掲)／うち代理制度によるもの(貸付を含む)(24), "
                txt &= "," & dr("tb1_H0045")                                '"H0045			decimal(15,0) ,	NULL	,	（09）葬祭費, "
                txt &= "," & dr("tb1_H0046")                                '"H0046			decimal(15,0) ,	NULL	,	07_高額療養費（12）, "
                txt &= "," & dr("tb1_H0047")                                '"H0047			decimal(15,0) ,	NULL	,	07_一高額療養費（13）, "
                txt &= "," & dr("tb1_H0048")                                '"H0048			decimal(15,0) ,	NULL	,	08_高額介護合算療養費（14）, "
                txt &= "," & dr("tb1_H0051")                                '"H0051			decimal(15,0) ,	NULL	,	　　1_一高額介護合算療養費（15＝61+15.62）, "
                txt &= "," & dr("tb1_H0052")                                '"H0052			decimal(15,0) ,	NULL	,	　　　　1_一高額介護合算療養費(再掲)／給付分(16=61+16-62), "
                ' H0053 is H0051 less H0052, H0054 and H0055. H0056 is not subtracted.
                txt &= "," & (xH0051 - xH0052 - xH0054 - xH0055).ToString    '"H0053			decimal(15,0) ,	NULL	,	　　　　　1_一高額介護合算療養費(再掲)／（17=61+17.62）, "
                txt &= "," & dr("tb1_H0054")                                 '"H0054			decimal(15,0) ,	NULL	,	　　　　　　1_一高額介護合算療養費(再掲)／うち入院時の食費標準負担額（18）, "
                txt &= "," & dr("tb1_H0055")                                 '"H0055			decimal(15,0) ,	NULL	,	06_移送費, "
                txt &= "," & dr("tb1_H0056")                                 '"H0056			decimal(15,0) ,	NULL	,	06_一移送費, "
                txt &= "," & xH0057.ToString()                               '"H0057			decimal(15,0) ,	NULL	,	（計）療養給付費等	S, "
                txt &= "," & xH0058.ToString()                               '"H0058			decimal(15,0) ,	NULL	,	（計）一部負担金等	S, "
                ' H0061 and H0062 receive the first group totals, not summed source columns.
                txt &= "," & xH0061.ToString()                               '"H0061			decimal(15,0) ,	NULL	,	（内訳(計)　一般被保険者	S, "
                txt &= "," & xH0062.ToString()                               '"H0062			decimal(15,0) ,	NULL	,	（内訳(計)　一般被保険者	S, "
                ' H0063 adds two differences, (H0022 + H0026 - H0028) + (H0042 + H0046 - H0048).
                ' For example, (50 + 10 - 5) + (30 + 0 - 2) = 83.
                txt &= "," & ((xH0022 + xH0026 - xH0028) + (xH0042 + xH0046 - xH0048)).ToString    '"H0063			decimal(15,0) ,	NULL	,	（内訳(計)　一般被保険者	S, "
                txt &= "," & dr("tb1_H0071")                                          '"H0071			decimal(15,0) ,	NULL	,	療養給付費等一般被保険者, "
                txt &= "," & dr("tb1_H0072")                                          '"H0072			decimal(15,0) ,	NULL	,	療養給付費等一退職被保険者等, "
                ' H0073 is H0071 less H0072, H0074 and H0075.
                txt &= "," & (xH0071 - xH0072 - xH0074 - xH0075).ToString              '"H0073			decimal(15,0) ,	NULL	,	一部負担金等一般被保険者, "
                txt &= "," & dr("tb1_H0074")                                           '"H0074			decimal(15,0) ,	NULL	,	高額療養費一般被保険者, "
                txt &= "," & dr("tb1_H0075")                                           '"H0075			decimal(15,0) ,	NULL	,	高額療養費一退職被保険者等, "
                txt &= "," & xH0077.ToString()                               '"H0077			decimal(15,0) ,	NULL	,	療養給付費等一般被保険者, "
                txt &= "," & xH0078.ToString()                               '"H0078			decimal(15,0) ,	NULL	,	一高額療養費一般被保険者, "
                txt &= "," & dr("tb1_H0081")                                 '"H0081			decimal(15,0) ,	NULL	,	（裁定）療養給付費等, "
                txt &= "," & dr("tb1_H0082")                                 '"H0082			decimal(15,0) ,	NULL	,	療養給付費等一般被保険者, "
                txt &= "," & dr("tb1_H0083")                                 '"H0083			decimal(15,0) ,	NULL	,	療養給付費等退職被保険者等, "
                txt &= "," & dr("tb1_H0084")                                 '"H0084			decimal(15,0) ,	NULL	,	療養給付費等退職被保険者等の被扶養者, "
                txt &= "," & dr("tb1_H0085")                                 '"H0085			decimal(15,0) ,	NULL	,	高額（介護合算）療養費, "
                txt &= "," & dr("tb1_H0087")                                 '"H0087			decimal(15,0) ,	NULL	,	高額介護合算療養費(一般被保険者分), "
                txt &= "," & dr("tb1_H0088")                                 '"H0088			decimal(15,0) ,	NULL	,	高額介護合算療養費(退職被保険者等分), "
                txt &= "," & dr("tb1_H0091")                                 '"H0091			decimal(15,0) ,	NULL	,	（拡張高療査定）療養給付費等, "
                txt &= "," & dr("tb1_H0092")                                 '"H0092			decimal(15,0) ,	NULL	,	 （拡張高療査定）療養給付費等(一般被保険者)＃, "
                ' H0093 is H0091 less H0092, H0094 and H0095.
                txt &= "," & (xH0091 - xH0092 - xH0094 - xH0095).ToString()  '"H0093			decimal(15,0) ,	NULL	,	空白, "
                txt &= "," & dr("tb1_H0094")                                 '"H0094			decimal(15,0) ,	NULL	,	 （拡張高療査定）療養給付費等（退職被保険者等）＃, "
                txt &= "," & dr("tb1_H0095")                                 '"H0095			decimal(15,0) ,	NULL	,	（拡張高療査定）療養給付費等(退職被保険者等の被扶養者, "
                txt &= "," & xH0097.ToString()                               '"H0097			decimal(15,0) ,	NULL	,	（拡張高療査定）高額（介護合算）療養費, "
                txt &= "," & xH0098.ToString()                               '"H0098			decimal(15,0) ,	NULL	,	（拡張高療査定）一高額療養費(再掲), "
                txt &= "," & dr("tb1_H0101")                                 '"H0101			decimal(15,0) ,	NULL	,	（障害者総合支援法関連）療養給付費等	S, "
                txt &= "," & dr("tb1_H0102")                                 '"H0102			decimal(15,0) ,	NULL	,	　　　　　療養費	S, "
                txt &= "," & dr("tb1_H0103")                                 '"H0103			decimal(15,0) ,	NULL	,	（障害者総合支援法関連）訪問看護療養給付費等	S, "
                txt &= "," & dr("tb1_H0104")                                 '"H0104			decimal(15,0) ,	NULL	,	　　　　　　　　　　　　　　療養費	S, "
                txt &= "," & dr("tb1_H0105")                                 '"H0105			decimal(15,0) ,	NULL	,	（障害者総合支援法関連）診療件数S, "
                txt &= "," & dr("tb1_H0107")                                 '"H0107			decimal(15,0) ,	NULL	,	財政安定化基金による給付等の約誓壇　1_療養給付費等, "
                txt &= "," & dr("tb1_H0108")                                 '"H0108			decimal(15,0) ,	NULL	,	財政安定化基金による給付等の約誓壇　1_療養費, "
                txt &= "," & dr("tb1_H0111")                                 '"H0111			decimal(15,0) ,	NULL	,	財政安定化基金によるお給付等の約誓壇　2_訪問看護療養給付費等, "
                txt &= "," & dr("tb1_H0112")                                 '"H0112			decimal(15,0) ,	NULL	,	財政安定化基金によるお給付等の約誓壇　2_療養費, "
                ' H0113 is H0111 less H0112, H0114 and H0115.
                txt &= "," & (xH0111 - xH0112 - xH0114 - xH0115).ToString    '"H0113			decimal(15,0) ,	NULL	,	空白, "
                txt &= "," & dr("tb1_H0114")                                 '"H0114			decimal(15,0) ,	NULL	,	財政安定化基金によるお給付等の約誓壇　3_診療件数, "
                txt &= "," & dr("tb1_H0115")                                 '"H0115			decimal(15,0) ,	NULL	,	財政安定化基金による給付等の約誓壇　4_高額療養費, "
                txt &= "," & xH0117.ToString()                               '"H0117			decimal(15,0) ,	NULL	,	（再掲）─（財政安定化基金による給付等）　4-1_高額療養費（再掲）（一般）, "
                txt &= "," & xH0118.ToString()                               '"H0118			decimal(15,0) ,	NULL	,	（再掲）─（財政安定化基金による給付等）　4-2_高額療養費（再掲）（退職）, "
                ' H0121 and H0122 receive the second group totals.
                txt &= "," & xH0121.ToString()                               '"H0121			decimal(15,0) ,	NULL	,	（特定給付等の状況)療養給付費等, "
                txt &= "," & xH0122.ToString()                               '"H0122			decimal(15,0) ,	NULL	,	（特定給付等の状況）療養費, "
                ' H0123 is (H0082 - H0088) + (H0102 - H0108). For example, (400 - 40) + (60 - 6) =
                ' 414.
                txt &= "," & ((xH0082 - xH0088) + (xH0102 - xH0108)).ToString()    '"H0123			decimal(15,0) ,	NULL	,	空白, "
                txt &= "," & dr("tb1_H0131")                                 '"H0131			decimal(15,0) ,	NULL	,	（特定給付等の状況)療養給付費等, "
                txt &= "," & dr("tb1_H0132")                                 '"H0132			decimal(15,0) ,	NULL	,	療養給付費等一学校, "
                ' H0133 is H0131 less H0132, H0134 and H0135. H0131 here is the summed column, not
                ' the group total xH0131_1.
                txt &= "," & (xH0131 - xH0132 - xH0134 - xH0135).ToString()    '"H0133			decimal(15,0) ,	NULL	,	療養給付費等　一学校一退職被保険者等, "
                txt &= "," & dr("tb1_H0134")                                 '"H0134			decimal(15,0) ,	NULL	,	療養給付費等（再掲）一学校／一般被保険者, "
                txt &= "," & dr("tb1_H0135")                                 '"H0135			decimal(15,0) ,	NULL	,	療養給付費等（再掲）一学校／退職被保険者等, "
                txt &= "," & dr("tb1_H0136")                                 '"H0136			decimal(15,0) ,	NULL	,	（特定差額分）, "
                txt &= "," & xH0137.ToString()                               '"H0137			decimal(15,0) ,	NULL	,	空白	S, "
                txt &= "," & xH0138.ToString()                               '"H0138			decimal(15,0) ,	NULL	,	空白	S, "
                txt &= "," & dr("tb1_H0141")                                 '"H0141			decimal(15,0) ,	NULL	,	（特定給付等の状況）高額（介護合算）療養費, "
                txt &= "," & dr("tb1_H0142")                                 '"H0142			decimal(15,0) ,	NULL	,	　　（一般）高額（介護合算）療養費(再掲), "
                ' H0143 is H0141 less H0142, H0144 and H0145. H0146 is not subtracted.
                txt &= "," & (xH0141 - xH0142 - xH0144 - xH0145).ToString    '"H0143			decimal(15,0) ,	NULL	,	　　満額療養費	S, "
                txt &= "," & dr("tb1_H0144")                                 '"H0144			decimal(15,0) ,	NULL	,	（特定給付等の状況）高額療養費（再掲）（一般）, "
                txt &= "," & dr("tb1_H0145")                                 '"H0145			decimal(15,0) ,	NULL	,	（一般）高額介護合算療養費, "
                txt &= "," & dr("tb1_H0146")                                 '"H0146			decimal(15,0) ,	NULL	,	（特定給付等の状況）一高額（介護合算）療養費, "
                txt &= "," & xH0147.ToString()                               '"H0147			decimal(15,0) ,	NULL	,	空白	S, "
                txt &= "," & xH0148.ToString()                               '"H0148			decimal(15,0) ,	NULL	,	空白	S, "
                ' H0151 and H0152 receive the third group totals xH0131_1 and xH0132_1.
                txt &= "," & xH0131_1.ToString()                             '"H0151			decimal(15,0) ,	NULL	,	空白, "
                txt &= "," & xH0132_1.ToString()                             '"H0152			decimal(15,0) ,	NULL	,	空白, "
                txt &= "," & dr("tb1_H0161")                                 '"H0161			decimal(15,0) ,	NULL	,	総併発件数, "
                txt &= "," & dr("tb1_H0162")                                 '"H0162			decimal(15,0) ,	NULL	,	　　　　被保険者数, "
                ' H0163 is H0161 less H0162, H0164 and H0165. H0166 is not subtracted.
                txt &= "," & (xH0161 - xH0162 - xH0164 - xH0165).ToString    '"H0163			decimal(15,0) ,	NULL	,	　　　　　　　　と被保険者数, "
                txt &= "," & dr("tb1_H0164")                                 '"H0164			decimal(15,0) ,	NULL	,	　　総併発件数（入院）, "
                txt &= "," & dr("tb1_H0165")                                 '"H0165			decimal(15,0) ,	NULL	,	　　うち総併発件数（入院）, "
                txt &= "," & dr("tb1_H0166")                                 '"H0166			decimal(15,0) ,	NULL	,		　　　　　　　と被保険者数, "
                txt &= "," & xH0167.ToString()                               '"H0167			decimal(15,0) ,	NULL	,	　　　総併発件数（入院以外でうなる接骨）, "
                txt &= "," & xH0168.ToString()                               '"H0168			decimal(15,0) ,	NULL	,	　　　総併発件数（入院以外でうなる接骨と被保険者数）, "
                txt &= "," & dr("tb1_H0171")                                 '"H0171			decimal(15,0) ,	NULL	,	647_療養費, "
                txt &= "," & dr("tb1_H0172")                                 '"H0172			decimal(15,0) ,	NULL	,	一　被保険者数, "
                ' H0173 is H0171 less H0172, H0174 and H0175. H0176 is not subtracted.
                txt &= "," & (xH0171 - xH0172 - xH0174 - xH0175).ToString    '"H0173			decimal(15,0) ,	NULL	,	一　被保険者数, "
                txt &= "," & dr("tb1_H0174")                                 '"H0174			decimal(15,0) ,	NULL	,	一うち一般, "
                txt &= "," & dr("tb1_H0175")                                 '"H0175			decimal(15,0) ,	NULL	,	一も一般, "
                txt &= "," & dr("tb1_H0176")                                 '"H0176			decimal(15,0) ,	NULL	,	一私の一般, "
                txt &= "," & xH0177.ToString()                               '"H0177			decimal(15,0) ,	NULL	,	盲人安摩指圧時(再掲), "
                txt &= "," & xH0178.ToString()                               '"H0178			decimal(15,0) ,	NULL	,	一被保険者数, "
                ' H0181 and H0182 receive the fourth group totals.
                txt &= "," & xH0171_3.ToString()                             '"H0181			decimal(15,0) ,	NULL	,	空白, "
                txt &= "," & xH0172_3.ToString()                             '"H0182			decimal(15,0) ,	NULL	,	空白, "
                ' H0191 and H0192 receive the grand totals that H0193 is derived from.
                txt &= "," & tH0081.ToString()                               '"H0191			decimal(15,0) ,	NULL	,	空白, "
                txt &= "," & tH0082.ToString()                               '"H0192			decimal(15,0) ,	NULL	,	空白, "
                ' H0193 is the ratio of the partial-charge total to the benefit total, rounded to
                ' 4 places with halves away from zero. For example, 255000 / 1000000 = 0.255 is
                ' written as 0.2550, and 0.12345 becomes 0.1235. A zero benefit total writes 0
                ' instead of dividing by zero. A negative total gives a negative ratio.
                txt &= "," & Math.Round(If(tH0081 = 0, 0D, tH0082 / tH0081), 4, MidpointRounding.AwayFromZero).ToString()    '"H0193			decimal(15,0) ,	NULL	,	空白, "
                txt &= "," & "0"                                      '"SEL				tinyint(4)		,		カーソル, "
                txt &= ",'" & Now() & "'"                   '"CDATE			datetime			,	更新日 "
                txt &= ");"
                '
                db.ExecuteSql(txt)
                '
            End If
            ' Reached both after a successful insert and when there was nothing to sum.
            Ret = True
        Catch ex As Exception
            ' The original exception is kept as the inner exception, and the message is prefixed
            ' with the method name so the failing summary can be identified.
            Throw New Exception("H84公集1 " & ex.Message, ex)
        Finally
            ' The reader is disposed on every path, including after an exception.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try
        Return Ret

    End Function

End Class
