' Recalculates and rewrites, row by row, the HENY13 records for the NENDO in gﾈﾝﾄﾞ and the TCD in
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. H12更 first selects the matching rows. For each row it gathers figures from
' HENY111, HENY112, HENY08032 and 組合調整率 through Refer2, then combines them into base amounts,
' rate-applied amounts and totals. It then sends one UPDATE keyed by PKSEQ. Flag columns in each
' row decide whether stored rates or 組合調整率 rates are used, and the update writes the chosen rates
' back. The pair TCD 13 with HCD 303 follows its own formulas in many of the steps.
Option Explicit On

Imports SELNETIX.ClsCommon
Imports System.Data.Odbc
Imports System.Runtime.CompilerServices
Imports System.Web.UI.WebControls

Imports System.Web
Imports System.Web.UI
Imports System.Web.Security

Partial Public Class ClsKousin

    ''' <summary>
    ''' Returns True once every selected row has been updated. Any exception is rethrown, so a
    ''' caller never receives False from this function. gikbn1 picks the insurer filter: 0 limits
    ''' the run to the HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 takes every HCD whose 保険者マスタ row has SEL = 1, and any
    ''' other value matches no rows at all.
    ''' </summary>
    Function H12更(ByVal gikbn1 As Integer) As Boolean
        Dim res As OdbcDataReader = Nothing
        H12更 = False
        'SQL文の編集
        Dim strsql As String = "select "
        ' Every column is aliased with a tb1_ prefix, and the loop reads fields only through these
        ' aliases, so a column added here must be read as res("tb1_...") below. The list includes
        ' the flag columns H0901 to H0911 and the stored rate columns H0214 to H0228 that the rate
        ' choice depends on.
        strsql &= " tb1.PKSEQ as " & "tb1_PKSEQ"
        strsql &= ",tb1.NENDO as " & "tb1_NENDO"
        strsql &= ",tb1.TUKI as " & "tb1_TUKI"
        strsql &= ",tb1.TCD as " & "tb1_TCD"
        strsql &= ",tb1.HCD as " & "tb1_HCD"
        strsql &= ",tb1.DIV as " & "tb1_DIV"
        strsql &= ",tb1.CHKKEY as " & "tb1_CHKKEY"
        strsql &= ",tb1.H0011 as " & "tb1_H0011"
        strsql &= ",tb1.H0012 as " & "tb1_H0012"
        strsql &= ",tb1.H0013 as " & "tb1_H0013"
        strsql &= ",tb1.H0021 as " & "tb1_H0021"
        strsql &= ",tb1.H0022 as " & "tb1_H0022"
        strsql &= ",tb1.H0023 as " & "tb1_H0023"
        strsql &= ",tb1.H0031 as " & "tb1_H0031"
        strsql &= ",tb1.H0032 as " & "tb1_H0032"
        strsql &= ",tb1.H0033 as " & "tb1_H0033"
        strsql &= ",tb1.H0041 as " & "tb1_H0041"
        strsql &= ",tb1.H0042 as " & "tb1_H0042"
        strsql &= ",tb1.H0051 as " & "tb1_H0051"
        strsql &= ",tb1.H0052 as " & "tb1_H0052"
        strsql &= ",tb1.H0053 as " & "tb1_H0053"
        strsql &= ",tb1.H0054 as " & "tb1_H0054"
        strsql &= ",tb1.H0055 as " & "tb1_H0055"
        strsql &= ",tb1.H0061 as " & "tb1_H0061"
        strsql &= ",tb1.H0062 as " & "tb1_H0062"
        strsql &= ",tb1.H0064 as " & "tb1_H0064"
        strsql &= ",tb1.H0065 as " & "tb1_H0065"
        strsql &= ",tb1.H0081 as " & "tb1_H0081"
        strsql &= ",tb1.H0082 as " & "tb1_H0082"
        strsql &= ",tb1.H0091 as " & "tb1_H0091"
        strsql &= ",tb1.H0092 as " & "tb1_H0092"
        strsql &= ",tb1.H0093 as " & "tb1_H0093"
        strsql &= ",tb1.H0094 as " & "tb1_H0094"
        strsql &= ",tb1.H0095 as " & "tb1_H0095"
        strsql &= ",tb1.H0121 as " & "tb1_H0121"
        strsql &= ",tb1.H0122 as " & "tb1_H0122"
        strsql &= ",tb1.H0131 as " & "tb1_H0131"
        strsql &= ",tb1.H0132 as " & "tb1_H0132"
        strsql &= ",tb1.H0141 as " & "tb1_H0141"
        strsql &= ",tb1.H0142 as " & "tb1_H0142"
        strsql &= ",tb1.H0143 as " & "tb1_H0143"
        strsql &= ",tb1.H0144 as " & "tb1_H0144"
        strsql &= ",tb1.H0145 as " & "tb1_H0145"
        strsql &= ",tb1.H0151 as " & "tb1_H0151"
        strsql &= ",tb1.H0152 as " & "tb1_H0152"
        strsql &= ",tb1.H0171 as " & "tb1_H0171"
        strsql &= ",tb1.H0172 as " & "tb1_H0172"
        strsql &= ",tb1.H0173 as " & "tb1_H0173"
        strsql &= ",tb1.H0174 as " & "tb1_H0174"
        strsql &= ",tb1.H0175 as " & "tb1_H0175"
        strsql &= ",tb1.H0211 as " & "tb1_H0211"
        strsql &= ",tb1.H0212 as " & "tb1_H0212"
        strsql &= ",tb1.H0214 as " & "tb1_H0214"
        strsql &= ",tb1.H0902 as " & "tb1_H0902"
        strsql &= ",tb1.H0216 as " & "tb1_H0216"
        strsql &= ",tb1.H0903 as " & "tb1_H0903"
        strsql &= ",tb1.H0904 as " & "tb1_H0904"
        strsql &= ",tb1.H0218 as " & "tb1_H0218"
        strsql &= ",tb1.H0905 as " & "tb1_H0905"
        strsql &= ",tb1.H0223 as " & "tb1_H0223"
        strsql &= ",tb1.H0901 as " & "tb1_H0901"
        strsql &= ",tb1.H0224 as " & "tb1_H0224"
        strsql &= ",tb1.H0906 as " & "tb1_H0906"
        strsql &= ",tb1.H0225 as " & "tb1_H0225"
        strsql &= ",tb1.H0907 as " & "tb1_H0907"
        strsql &= ",tb1.H0908 as " & "tb1_H0908"
        strsql &= ",tb1.H0227 as " & "tb1_H0227"
        strsql &= ",tb1.H0909 as " & "tb1_H0909"
        strsql &= ",tb1.H0221 as " & "tb1_H0221"
        strsql &= ",tb1.H0222 as " & "tb1_H0222"
        strsql &= ",tb1.H0046 as " & "tb1_H0046"
        strsql &= ",tb1.H0047 as " & "tb1_H0047"
        strsql &= ",tb1.H0086 as " & "tb1_H0086"
        strsql &= ",tb1.H0087 as " & "tb1_H0087"
        strsql &= ",tb1.H0241 as " & "tb1_H0241"
        strsql &= ",tb1.H0242 as " & "tb1_H0242"
        strsql &= ",tb1.H0246 as " & "tb1_H0246"
        strsql &= ",tb1.H0247 as " & "tb1_H0247"
        strsql &= ",tb1.H0251 as " & "tb1_H0251"
        strsql &= ",tb1.H0252 as " & "tb1_H0252"
        strsql &= ",tb1.H0261 as " & "tb1_H0261"
        strsql &= ",tb1.H0262 as " & "tb1_H0262"
        strsql &= ",tb1.H0271 as " & "tb1_H0271"
        strsql &= ",tb1.H0272 as " & "tb1_H0272"
        strsql &= ",tb1.H0275 as " & "tb1_H0275"
        strsql &= ",tb1.H0219 as " & "tb1_H0219"
        strsql &= ",tb1.H0228 as " & "tb1_H0228"
        strsql &= ",tb1.H0910 as " & "tb1_H0910"
        strsql &= ",tb1.H0911 as " & "tb1_H0911"
        'FROM
        strsql &= " from HENY13 as tb1"
        'WHERE
        strsql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
            & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
            & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString & " = 0) " _
            & "or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " _
            & " and  HCD = tb1.HCD)  = 1 " _
            & " and   " & gikbn1.ToString & "= 1)) " _
            & " and  tb1.HCD between 300 and 887 "
        ' The filter above keeps rows for gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. It applies the gikbn1 switch
        ' inside the SQL itself, comparing the literal 0 or 1 in the database. It always restricts
        ' HCD to 300 through 887 inclusive, so insurers outside that band are never recalculated,
        ' even when gikbn1 is 1.
        Try

            'SQL実行
            res = CType(db.ExecuteSql2(strsql), OdbcDataReader)

            Dim fields As String = ""
            Dim vals As String = ""
            ' With no matching rows the loop is skipped, HENY13 is left untouched and the function
            ' still returns True.
            If res.HasRows Then

                ' Each row is recalculated and written before the next is read. Updates are sent
                ' one at a time and no transaction is opened here, so an error midway leaves the
                ' earlier rows already rewritten.
                While res.Read()
                    Dim tb1_NENDO As Date = CType(res("tb1_NENDO"), Date)
                    ' This numeric HCD is used as the HCD in the w87A lookups; every other lookup
                    ' concatenates res("tb1_HCD") directly.
                    Dim tb1_HCD As Decimal = CType(res("tb1_HCD"), Decimal)
                    ' Each 連合会定率 follows one pattern. When the row's flag column equals 1, the
                    ' rate already stored in HENY13 is reused. Otherwise the rate comes through
                    ' Refer2 from the 組合調整率 row with the same NENDO, TCD and HCD and HJKBN = 1.
                    ' The result is rounded to one decimal, half to even: 12.25 becomes 12.2 and
                    ' 12.35 becomes 12.4.
                    Dim 連合会定率1 As Decimal = Round(CType(If(res("tb1_H0902") = 1, res("tb1_H0214"), Refer2("組合調整率", "定率2", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & " And HJKBN = 1", "")), Decimal), 1, MidpointRounding.ToEven)
                    Dim 連合会定率2 As Decimal = Round(CType(If(res("tb1_H0903") = 1, res("tb1_H0216"), Refer2("組合調整率", "定率4", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & " And HJKBN = 1", "")), Decimal), 1, MidpointRounding.ToEven)
                    ' The flag, stored column and 組合調整率 column for each rate are: H0902/H0214/定率2,
                    ' H0903/H0216/定率4, H0905/H0218/定率6, H0910/H0219/定率12, H0906/H0223/定率7,
                    ' H0901/H0224/定率8, H0909/H0227/定率11 and H0911/H0228/定率13.
                    Dim 連合会定率3 As Decimal = Round(CType(If(res("tb1_H0905") = 1, res("tb1_H0218"), Refer2("組合調整率", "定率6", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & " And HJKBN = 1", "")), Decimal), 1, MidpointRounding.ToEven)
                    Dim 連合会定率3A As Decimal = Round(CType(If(res("tb1_H0910") = 1, res("tb1_H0219"), Refer2("組合調整率", "定率12", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & " And HJKBN = 1", "")), Decimal), 1, MidpointRounding.ToEven)
                    Dim 連合会定率3B As Decimal = Round(CType(If(res("tb1_H0906") = 1, res("tb1_H0223"), Refer2("組合調整率", "定率7", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & " And HJKBN = 1", "")), Decimal), 1, MidpointRounding.ToEven)
                    Dim 連合会定率4 As Decimal = Round(CType(If(res("tb1_H0901") = 1, res("tb1_H0224"), Refer2("組合調整率", "定率8", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & " And HJKBN = 1", "")), Decimal), 1, MidpointRounding.ToEven)
                    Dim 連合会定率5 As Decimal = Round(CType(If(res("tb1_H0909") = 1, res("tb1_H0227"), Refer2("組合調整率", "定率11", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & " And HJKBN = 1", "")), Decimal), 1, MidpointRounding.ToEven)
                    Dim 連合会定率5A As Decimal = Round(CType(If(res("tb1_H0911") = 1, res("tb1_H0228"), Refer2("組合調整率", "定率13", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & " And HJKBN = 1", "")), Decimal), 1, MidpointRounding.ToEven)
                    ' The 234567A group takes i from HENY111.H0535 and y from HENY111.H0073. The
                    ' rest come from HENY08032, all filtered on the row's NENDO, TCD and HCD.
                    ' Refer2 is given either a single column or a product expression such as
                    ' "H5361*H5504".
                    Dim i234567A As Decimal = Refer2("HENY111", "H0535", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")
                    Dim j234567A As Decimal = Refer2("HENY08032", "H5361", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")
                    Dim k234567A As Decimal = Refer2("HENY08032", "H5391", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")
                    ' One third of H5471, rounded half away from zero to a whole amount: 1000
                    ' gives 333.33, stored as 333, and 1001 gives 333.67, stored as 334.
                    Dim l234567A As Decimal = Round(Refer2("HENY08032", "H5471", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 1 / 3, 0, MidpointRounding.AwayFromZero)
                    ' The rounding happens before the sign flip, so a product of 2.5 rounds to 3
                    ' and is stored as -3. The value then enters later sums as a deduction.
                    Dim m234567A As Decimal = -Round(Refer2("HENY08032", "H5361*H5504", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim n234567A As Decimal = Round(Refer2("HENY08032", "H5391*H5504", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    ' p is the first base amount. For TCD 13 with HCD 303 it is i - l + m + n,
                    ' using the third of H5471 and the H5504-weighted pair. Otherwise it is i - j
                    ' + k: for example, i=1000, j=200, k=50 gives 850. VB's And evaluates both
                    ' comparisons.
                    Dim p234567A As Decimal = If((res("tb1_TCD") = 13) And (res("tb1_HCD") = 303), i234567A - l234567A + (m234567A + n234567A), i234567A - j234567A + k234567A)
                    Dim q234567A As Decimal = -Refer2("HENY08032", "H5362", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")
                    Dim r234567A As Decimal = Refer2("HENY08032", "H5392", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")
                    Dim s234567A As Decimal = -Round(Refer2("HENY08032", "H5362*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim t234567A As Decimal = Round(Refer2("HENY08032", "H5392*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    ' v is the second base amount. Since q already holds -H5362, the normal case q
                    ' + r equals H5392 - H5362. The 13/303 case also subtracts s + t. x on the
                    ' next line combines p and v and is written to H0041.
                    Dim v234567A As Decimal = If((res("tb1_TCD") = 13) And (res("tb1_HCD") = 303), q234567A + r234567A - (s234567A + t234567A), q234567A + r234567A)
                    Dim x234567A As Decimal = p234567A + v234567A
                    Dim y234567A As Decimal = Refer2("HENY111", "H0073", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")

                    ' The row's own H0053, rounded to one decimal half to even, is used only as
                    ' the percentage applied in A87A.
                    Dim i567A As Decimal = Round(CType(res("tb1_H0053"), Decimal), 1, MidpointRounding.ToEven)
                    Dim j567A As Decimal = Refer2("HENY112", "H0535", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")
                    ' k is a third of H5481. l and m scale H5371 and H5401 by two thirds of H5423
                    ' before the product is rounded: H5371=900 with H5423=0.3 gives 900 × 0.2 =
                    ' 180.
                    Dim k567A As Decimal = Round(Refer2("HENY08032", "H5481", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 1 / 3, 0, MidpointRounding.AwayFromZero)
                    Dim l567A As Decimal = Round(Refer2("HENY08032", "H5371", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * (Refer2("HENY08032", "H5423", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 2 / 3), 0, MidpointRounding.AwayFromZero)
                    Dim m567A As Decimal = Round(Refer2("HENY08032", "H5401", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * (Refer2("HENY08032", "H5423", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 2 / 3), 0, MidpointRounding.AwayFromZero)
                    Dim n567A As Decimal = -Round(Refer2("HENY08032", "H5371*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim o567A As Decimal = Round(Refer2("HENY08032", "H5401*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim p567A As Decimal = -Round(Refer2("HENY08032", "H5371*H5504", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim q567A As Decimal = Round(Refer2("HENY08032", "H5401*H5504", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    ' For 13/303, s567A is j - k + p + q, using the H5504-weighted terms.
                    ' Otherwise it is j - k - l + m + n + o, using the two-thirds H5423 terms and
                    ' the H5424-weighted terms. Each term was rounded on its own, so the sum can
                    ' differ by a unit from rounding the total once.
                    Dim s567A As Decimal = If((res("tb1_TCD") = 13) And (res("tb1_HCD") = 303), j567A - k567A + p567A + q567A, j567A - k567A - l567A + m567A + n567A + o567A)
                    Dim t567A As Decimal = -Round(Refer2("HENY08032", "H5372*H5423", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim u567A As Decimal = Round(Refer2("HENY08032", "H5402*H5423", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim v567A As Decimal = Round(Refer2("HENY08032", "H5372*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim w567A As Decimal = Round(Refer2("HENY08032", "H5402*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    ' y567A is t + u in both cases, with - v + w added except for 13/303. aa567A,
                    ' the sum of s and y, is written to H0081.
                    Dim y567A As Decimal = If((res("tb1_TCD") = 13) And (res("tb1_HCD") = 303), t567A + u567A, t567A + u567A - v567A + w567A)
                    Dim aa567A As Decimal = s567A + y567A

                    ' i, j and k copy HENY08032 H5254, H5264 and H5294 unchanged; they go to
                    ' H0121, H0131 and H0151.
                    Dim i87A As Decimal = Refer2("HENY08032", "H5254", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")
                    Dim j87A As Decimal = Refer2("HENY08032", "H5264", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")
                    Dim k87A As Decimal = Refer2("HENY08032", "H5294", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")
                    ' l87A starts from H5444 and adds four H5424-weighted products, each rounded
                    ' separately. The result equals H5444 + n567A + o567A - v567A + w567A.
                    Dim l87A As Decimal = Refer2("HENY08032", "H5444", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") - Round(Refer2("HENY08032", "H5371*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero) + Round(Refer2("HENY08032", "H5401*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero) - Round(Refer2("HENY08032", "H5372*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero) + Round(Refer2("HENY08032", "H5402*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    ' m87A applies 連合会定率1 to p234567A and 連合会定率3B to v234567A, rounding each share
                    ' to a whole amount; both branches of the If use the same formula. For
                    ' example, p=12345 at 12.5 gives 1543.125, stored as 1543.
                    Dim m87A As Decimal = If((res("tb1_TCD") = 13) And (res("tb1_HCD") = 303), Round(p234567A * 連合会定率1 / 100, 0, MidpointRounding.AwayFromZero) + Round(v234567A * 連合会定率3B / 100, 0, MidpointRounding.AwayFromZero), Round(p234567A * 連合会定率1 / 100, 0, MidpointRounding.AwayFromZero) + Round(v234567A * 連合会定率3B / 100, 0, MidpointRounding.AwayFromZero))
                    ' n87A, and o87A on the next line, are 0 for 13/303. Otherwise they apply
                    ' 連合会定率1 to H5251 or H5291 and 連合会定率3B to H5252 or H5292. The outer Round on
                    ' o87A leaves an already whole sum unchanged.
                    Dim n87A As Decimal = If((res("tb1_TCD") = 13) And (res("tb1_HCD") = 303), 0, Round(Refer2("HENY08032", "H5251", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 連合会定率1 / 100, 0, MidpointRounding.AwayFromZero) + Round(Refer2("HENY08032", "H5252", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 連合会定率3B / 100, 0, MidpointRounding.AwayFromZero))
                    Dim o87A As Decimal = Round(If((res("tb1_TCD") = 13) And (res("tb1_HCD") = 303), 0, Round(Refer2("HENY08032", "H5291", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 連合会定率1 / 100, 0, MidpointRounding.AwayFromZero) + Round(Refer2("HENY08032", "H5292", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 連合会定率3B / 100, 0, MidpointRounding.AwayFromZero)), 0, MidpointRounding.AwayFromZero)
                    Dim p87A As Decimal = Round(Refer2("HENY08032", "H5371*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim q87A As Decimal = Round(Refer2("HENY08032", "H5401*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    ' r87A adjusts H5441 by the rounded H5371 and H5401 × H5424 products, then
                    ' applies 連合会定率2. u87A does the same for H5442, using H5372 and H5402 with
                    ' 連合会定率4. v87A adds the two, except that it is 0 for 13/303.
                    Dim r87A As Decimal = Round((Refer2("HENY08032", "H5441", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") - p87A + q87A) * 連合会定率2 / 100, 0, MidpointRounding.AwayFromZero)
                    Dim s87A As Decimal = Round(Refer2("HENY08032", "H5372*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim t87A As Decimal = Round(Refer2("HENY08032", "H5402*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim u87A As Decimal = Round((Refer2("HENY08032", "H5442", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") - s87A + t87A) * 連合会定率4 / 100, 0, MidpointRounding.AwayFromZero)
                    Dim v87A As Decimal = If((res("tb1_TCD") = 13) And (res("tb1_HCD") = 303), 0, Round(r87A + u87A, 0, MidpointRounding.AwayFromZero))
                    ' w87A is 0 for 13/303. Otherwise it is H5261 at 連合会定率5 plus H5262 at 連合会定率5A,
                    ' each share rounded separately.
                    Dim w87A As Decimal = If((res("tb1_TCD") = 13) And (res("tb1_HCD") = 303), 0, Round(Refer2("HENY08032", "H5261", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & tb1_HCD & "", "") * 連合会定率5 / 100, 0, MidpointRounding.AwayFromZero) + Round(Refer2("HENY08032", "H5262", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & tb1_HCD & "", "") * 連合会定率5A / 100, 0, MidpointRounding.AwayFromZero))
                    ' A87A is 25 percent of y234567A plus y234567A at i567A percent, each rounded.
                    ' For example, y=10002 with i567A=12.5 gives 2500.5 → 2501 and 1250.25 → 1250,
                    ' a total of 3751. B87A copies it, so H0052/H0055 and H0021/H0023 receive the
                    ' same figure.
                    Dim A87A As Decimal = Round(Round(y234567A * 25 / 100, 0, MidpointRounding.AwayFromZero) + Round(y234567A * i567A / 100, 0, MidpointRounding.AwayFromZero), 0, MidpointRounding.AwayFromZero)
                    Dim B87A As Decimal = A87A
                    ' C87A through L87B repeat the lookups of the 567A group. C to J and L equal
                    ' j567A to u567A and w567A, while K87B is -v567A. When one of those formulas
                    ' changes, both places must change together.
                    Dim C87A As Decimal = Refer2("HENY112", "H0535", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")
                    Dim D87A As Decimal = Round(Refer2("HENY08032", "H5481", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 1 / 3, 0, MidpointRounding.AwayFromZero)
                    Dim E87A As Decimal = Round(Refer2("HENY08032", "H5371", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * (Refer2("HENY08032", "H5423", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 2 / 3), 0, MidpointRounding.AwayFromZero)
                    Dim F87A As Decimal = Round(Refer2("HENY08032", "H5401", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * (Refer2("HENY08032", "H5423", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 2 / 3), 0, MidpointRounding.AwayFromZero)
                    Dim G87B As Decimal = -Round(Refer2("HENY08032", "H5371*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim H87B As Decimal = Round(Refer2("HENY08032", "H5401*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim I87B As Decimal = -Round(Refer2("HENY08032", "H5372*H5423", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim J87B As Decimal = Round(Refer2("HENY08032", "H5402*H5423", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim K87B As Decimal = -Round(Refer2("HENY08032", "H5372*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    Dim L87B As Decimal = Round(Refer2("HENY08032", "H5402*H5424", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", ""), 0, MidpointRounding.AwayFromZero)
                    ' M87B and O87B use a fixed 13 percent, while N87B uses 連合会定率3A and P87B uses
                    ' 連合会定率5A. For example, 13 percent of 1234 is 160.42, stored as 160.
                    Dim M87B As Decimal = Round((C87A - D87A - E87A + F87A) * 13 / 100, 0, MidpointRounding.AwayFromZero)
                    Dim N87B As Decimal = Round((G87B + H87B) * 連合会定率3A / 100, 0, MidpointRounding.AwayFromZero)
                    Dim O87B As Decimal = Round((I87B + J87B) * 13 / 100, 0, MidpointRounding.AwayFromZero)
                    Dim P87B As Decimal = Round((K87B + L87B) * 連合会定率5A / 100, 0, MidpointRounding.AwayFromZero)
                    ' For 13/303, Q87B takes 13 percent of s567A and y567A separately. Otherwise
                    ' it sums M, N, O and P, whose four bases together equal s567A + y567A.
                    Dim Q87B As Decimal = If((res("tb1_TCD") = 13) And (res("tb1_HCD") = 303), Round(s567A * 13 / 100, 0, MidpointRounding.AwayFromZero) + Round(y567A * 13 / 100, 0, MidpointRounding.AwayFromZero), M87B + N87B + O87B + P87B)
                    ' R87B is a third of H5481. S and T round a third of the H5423-weighted
                    ' products. U87B is R alone for 13/303, and R - S + T otherwise.
                    Dim R87B As Decimal = Round(Refer2("HENY08032", "H5481", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 1 / 3, 0, MidpointRounding.AwayFromZero)
                    Dim S87B As Decimal = Round(Refer2("HENY08032", "H5371*H5423", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 1 / 3, 0, MidpointRounding.AwayFromZero)
                    Dim T87B As Decimal = Round(Refer2("HENY08032", "H5401*H5423", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "") * 1 / 3, 0, MidpointRounding.AwayFromZero)
                    Dim U87B As Decimal = If((res("tb1_TCD") = 13) And (res("tb1_HCD") = 303), R87B, R87B - S87B + T87B)
                    ' Fixed at 0, so W87B always equals U87B, the second term of X87B is always 0,
                    ' and H0247 is written as 0.
                    Dim V87B As Decimal = 0
                    Dim W87B As Decimal = U87B + V87B
                    Dim X87B As Decimal = If((res("tb1_TCD") = 13) And (res("tb1_HCD") = 303), 0, Round(U87B * 連合会定率3A / 100, 0, MidpointRounding.AwayFromZero) + Round(V87B * 連合会定率5A / 100, 0, MidpointRounding.AwayFromZero))
                    ' Y87B (H5511) is taken at 連合会定率1 and aa87B (H5521) at a fixed 13 percent. cc
                    ' and dd are their base and rate-applied totals, and ee copies dd.
                    Dim Y87B As Decimal = Refer2("HENY08032", "H5511", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")
                    Dim Z87B As Decimal = Round(Y87B * 連合会定率1 / 100, 0, MidpointRounding.AwayFromZero)
                    Dim aa87B As Decimal = Refer2("HENY08032", "H5521", "NENDO = '" & res("tb1_NENDO") & "' And TCD = " & res("tb1_TCD") & " And HCD = " & res("tb1_HCD") & "", "")
                    Dim bb87B As Decimal = Round(aa87B * 13 / 100, 0, MidpointRounding.AwayFromZero)
                    Dim cc87B As Decimal = Y87B + aa87B
                    Dim dd87B As Decimal = Z87B + bb87B
                    Dim ee87B As Decimal = dd87B
                    ' ff87B collects the base amounts of the three groups, and gg87B the matching
                    ' rate-applied amounts. hh, jj and ll copy gg, ii and kk, so each paired
                    ' column receives the same figure.
                    Dim ff87B As Decimal = x234567A + aa567A + W87B
                    Dim gg87B As Decimal = m87A + Q87B + X87B
                    Dim hh87B As Decimal = gg87B
                    Dim ii87B As Decimal = n87A + w87A
                    Dim jj87B As Decimal = ii87B
                    Dim kk87B As Decimal = o87A + v87A
                    Dim ll87B As Decimal = kk87B
                    ' mm87B is the total of the rate-applied amounts, and nn87B, built from the
                    ' copies, has the same value. For example, gg=5000, kk=300, ii=200, dd=100
                    ' gives 5600; with A87A=3751, H0031 then gets 9351.
                    Dim mm87B As Decimal = gg87B + kk87B + ii87B + dd87B
                    Dim nn87B As Decimal = hh87B + ll87B + jj87B + ee87B
                    Dim oo87B As Decimal = A87A
                    Dim pp87B As Decimal = B87A

                    ' These columns are read only to be written back. H0901, H0902, H0903, H0905,
                    ' H0906, H0909, H0910 and H0911 are stored as read, which keeps the
                    ' rate-choice flags for the next run. H0904, H0907 and H0908 are overwritten
                    ' with 0.
                    Dim B12項購入費等 As Decimal = CType(res("tb1_H0901"), Decimal)
                    Dim B12項購入費等算入区分 As Decimal = CType(res("tb1_H0902"), Decimal)
                    Dim B12項設置管理費 As Decimal = CType(res("tb1_H0903"), Decimal)
                    Dim B12項設置管理費算入区分 As Decimal = CType(res("tb1_H0904"), Decimal)
                    Dim B12項修理費 As Decimal = CType(res("tb1_H0905"), Decimal)
                    Dim B12項修理費算入区分 As Decimal = CType(res("tb1_H0906"), Decimal)
                    Dim B12項その他の保険給付費 As Decimal = CType(res("tb1_H0907"), Decimal)
                    Dim B12項その他の保険給付費算入区分 As Decimal = CType(res("tb1_H0908"), Decimal)
                    Dim B12項理学療法士等訪問指導費 As Decimal = CType(res("tb1_H0909"), Decimal)
                    Dim B12項理学療法士等訪問指導費算入区分 As Decimal = CType(res("tb1_H0910"), Decimal)
                    Dim B12項住宅改修費 As Decimal = CType(res("tb1_H0911"), Decimal)

                    'UPDATEの編集 
                    strsql = "UPDATE HENY13 SET "
                    ' H0011 and H0013 both receive the grand total. H0012, H0022, H0032 and the
                    ' other literal "0" columns are cleared on every run.
                    strsql &= " H0011 =  " & CType(mm87B, String)
                    strsql &= ",H0012 =  " & "0"
                    strsql &= ",H0013 =  " & CType(nn87B, String)
                    ' The A87A figure goes to H0021 and H0023 on its own, and is added to the
                    ' grand total in H0031 and H0033.
                    strsql &= ",H0021 =  " & CType(oo87B, String)
                    strsql &= ",H0022 =  " & "0"
                    strsql &= ",H0023 =  " & CType(pp87B, String)
                    strsql &= ",H0031 =  " & CType(mm87B + oo87B, String)
                    strsql &= ",H0032 =  " & "0"
                    strsql &= ",H0033 =  " & CType(nn87B + pp87B, String)
                    ' H0041/H0042 hold the base and rate-applied amounts of the 234567A group, and
                    ' H0046/H0047 its two base parts.
                    strsql &= ",H0041 =  " & CType(x234567A, String)
                    strsql &= ",H0042 =  " & CType(m87A, String)
                    strsql &= ",H0046 =  " & CType(p234567A, String)
                    strsql &= ",H0047 =  " & CType(v234567A, String)
                    strsql &= ",H0051 =  " & CType(y234567A, String)
                    strsql &= ",H0052 =  " & CType(A87A, String)
                    strsql &= ",H0054 =  " & "0"
                    strsql &= ",H0055 =  " & CType(B87A, String)
                    ' H0061 adds y234567A to the base total, while H0062 and H0065 add A87A and
                    ' B87A to the rate-applied total.
                    strsql &= ",H0061 =  " & CType(ff87B + y234567A, String)
                    strsql &= ",H0062 =  " & CType(gg87B + A87A, String)
                    strsql &= ",H0064 =  " & "0"
                    strsql &= ",H0065 =  " & CType(hh87B + B87A, String)
                    strsql &= ",H0081 =  " & CType(aa567A, String)
                    strsql &= ",H0082 =  " & CType(Q87B, String)
                    strsql &= ",H0086 =  " & CType(s567A, String)
                    strsql &= ",H0087 =  " & CType(y567A, String)
                    strsql &= ",H0091 =  " & CType(ff87B, String)
                    strsql &= ",H0092 =  " & CType(gg87B, String)
                    strsql &= ",H0093 =  " & "0"
                    strsql &= ",H0094 =  " & "0"
                    strsql &= ",H0095 =  " & CType(hh87B, String)
                    ' H0121 to H0175 pair each HENY08032 base (i, j, k, l of the 87A group) with
                    ' its rate-applied amount, and the 14x and 17x columns hold their sums.
                    strsql &= ",H0121 =  " & CType(i87A, String)
                    strsql &= ",H0122 =  " & CType(n87A, String)
                    strsql &= ",H0131 =  " & CType(j87A, String)
                    strsql &= ",H0132 =  " & CType(w87A, String)
                    strsql &= ",H0141 =  " & CType(i87A + j87A, String)
                    strsql &= ",H0142 =  " & CType(ii87B, String)
                    strsql &= ",H0143 =  " & "0"
                    strsql &= ",H0144 =  " & "0"
                    strsql &= ",H0145 =  " & CType(jj87B, String)
                    strsql &= ",H0151 =  " & CType(k87A, String)
                    strsql &= ",H0152 =  " & CType(o87A, String)
                    strsql &= ",H0171 =  " & CType(k87A + l87A, String)
                    strsql &= ",H0172 =  " & CType(kk87B, String)
                    strsql &= ",H0173 =  " & "0"
                    strsql &= ",H0174 =  " & "0"
                    strsql &= ",H0175 =  " & CType(ll87B, String)
                    strsql &= ",H0211 =  " & CType(l87A, String)
                    strsql &= ",H0212 =  " & CType(v87A, String)
                    ' The rates actually used are stored back into the stored rate columns, so a
                    ' row whose flag is 1 reuses exactly these rates next time. Rounding again
                    ' changes nothing, because each rate already has one decimal.
                    strsql &= ",H0214 =  " & CType(Round(連合会定率1, 1, MidpointRounding.ToEven), String)
                    strsql &= ",H0216 =  " & CType(Round(連合会定率2, 1, MidpointRounding.ToEven), String)
                    strsql &= ",H0218 =  " & CType(Round(連合会定率3, 1, MidpointRounding.ToEven), String)
                    strsql &= ",H0219 =  " & CType(Round(連合会定率3A, 1, MidpointRounding.ToEven), String)
                    strsql &= ",H0223 =  " & CType(Round(連合会定率3B, 1, MidpointRounding.ToEven), String)
                    strsql &= ",H0224 =  " & CType(Round(連合会定率4, 1, MidpointRounding.ToEven), String)
                    strsql &= ",H0227 =  " & CType(Round(連合会定率5, 1, MidpointRounding.ToEven), String)
                    strsql &= ",H0228 =  " & CType(Round(連合会定率5A, 1, MidpointRounding.ToEven), String)
                    strsql &= ",H0221 =  " & "0"
                    strsql &= ",H0222 =  " & "0"
                    ' H0241 to H0247 hold the U/V/W/X results, and H0251 to H0275 hold the H5511
                    ' and H5521 figures with their rate-applied amounts and totals.
                    strsql &= ",H0241 =  " & CType(W87B, String)
                    strsql &= ",H0242 =  " & CType(X87B, String)
                    strsql &= ",H0246 =  " & CType(U87B, String)
                    strsql &= ",H0247 =  " & CType(V87B, String)
                    strsql &= ",H0251 =  " & CType(Y87B, String)
                    strsql &= ",H0252 =  " & CType(Z87B, String)
                    strsql &= ",H0261 =  " & CType(aa87B, String)
                    strsql &= ",H0262 =  " & CType(bb87B, String)
                    strsql &= ",H0271 =  " & CType(cc87B, String)
                    strsql &= ",H0272 =  " & CType(dd87B, String)
                    strsql &= ",H0275 =  " & CType(ee87B, String)
                    ' Written back exactly as read, except H0904, H0907 and H0908, which are
                    ' forced to 0.
                    strsql &= ",H0901 =  " & CType(B12項購入費等, String)
                    strsql &= ",H0902 =  " & CType(B12項購入費等算入区分, String)
                    strsql &= ",H0903 =  " & CType(B12項設置管理費, String)
                    strsql &= ",H0904 =  " & "0"
                    strsql &= ",H0905 =  " & CType(B12項修理費, String)
                    strsql &= ",H0906 =  " & CType(B12項修理費算入区分, String)
                    strsql &= ",H0908 =  " & "0"
                    strsql &= ",H0907 =  " & "0"
                    strsql &= ",H0909 =  " & CType(B12項理学療法士等訪問指導費, String)
                    strsql &= ",H0910 =  " & CType(B12項理学療法士等訪問指導費算入区分, String)
                    strsql &= ",H0911 =  " & CType(B12項住宅改修費, String)

                    'WHEREの編集
                    strsql &= " where PKSEQ = " & res("tb1_PKSEQ") & ";"
                    'SQL実行
                    db.ExecuteSql(strsql)
                End While
            End If
            ' Reached only after every selected row has had its UPDATE executed.
            H12更 = True
        Catch ex As Exception
            ' Prefixes the method name to the message and keeps the original exception as
            ' InnerException.
            Throw New Exception("H12更 " + ex.Message, ex)
        Finally
            ' Disposes the reader on both success and failure. It is still Nothing if ExecuteSql2
            ' itself failed.
            If res IsNot Nothing Then res.Dispose()
        End Try
    End Function

End Class
