' Recomputes derived amounts for the HENY10113 rows that match the year in gﾈﾝﾄﾞ, the TCD in
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, an HCD filter chosen by gikbn1, and an HCD between 300 and 887, then writes each
' row back. One select builds an OdbcDataReader over those rows. For each row, the method reads
' stored columns, fetches extra values from HENY101F32 through Refer2 for the same NENDO/TCD/HCD,
' and derives differences, flag-gated amounts, group sums, grand totals and a ratio. It then sends
' one UPDATE keyed by PKSEQ through db.ExecuteSql while the reader from db.ExecuteSql2 is still
' open. Any exception is rethrown with a method-name prefix, and the reader is disposed in
' Finally.
Imports System.Data.Odbc
Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 picks the HCD filter. With 0, only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is taken.
    ''' With 1, every HCD whose 保険者マスタ row for the same TCD/HCD has SEL = 1 is taken. Any other
    ''' value makes both branches of the OR false, so nothing is selected and nothing is updated.
    ''' The function returns True whenever it returns at all, because every failure leaves through
    ''' the rethrow in Catch.
    ''' </summary>
    Public Function H0903更(ByVal gikbn1 As Integer) As Boolean
        ' Starts as Nothing so the Finally block can tell whether ExecuteSql2 ever handed back a
        ' reader before it tries to dispose it.
        Dim dr As OdbcDataReader = Nothing
        ' Only set to True after the whole read/update loop completes, so there is no path that
        ' returns False.
        Dim Ret As Boolean = False

        ' Every column gets a tb1_ alias, and the loop reads values only by these alias names. A
        ' column added here must be read as dr("tb1_<name>"), and renaming an alias breaks the
        ' matching read at runtime, not at compile time.
        Dim SQLSTR As String = "select "
        SQLSTR &= " tb1.PKSEQ as tb1_PKSEQ"

        SQLSTR &= ",tb1.NENDO as tb1_NENDO"
        SQLSTR &= ",tb1.TUKI as tb1_TUKI"
        SQLSTR &= ",tb1.TCD as tb1_TCD"
        SQLSTR &= ",tb1.HCD as tb1_HCD"
        SQLSTR &= ",tb1.DIV as tb1_DIV"
        SQLSTR &= ",tb1.CHKKEY as tb1_CHKKEY"
        SQLSTR &= ",tb1.H0001 as tb1_H0001"
        SQLSTR &= ",tb1.H0011 as tb1_H0011"
        SQLSTR &= ",tb1.H0012 as tb1_H0012"
        SQLSTR &= ",tb1.H0013 as tb1_H0013"
        SQLSTR &= ",tb1.H0014 as tb1_H0014"
        SQLSTR &= ",tb1.H0015 as tb1_H0015"
        SQLSTR &= ",tb1.H0016 as tb1_H0016"
        SQLSTR &= ",tb1.H0017 as tb1_H0017"
        SQLSTR &= ",tb1.H0018 as tb1_H0018"
        SQLSTR &= ",tb1.H0021 as tb1_H0021"
        SQLSTR &= ",tb1.H0022 as tb1_H0022"
        SQLSTR &= ",tb1.H0023 as tb1_H0023"
        SQLSTR &= ",tb1.H0024 as tb1_H0024"
        SQLSTR &= ",tb1.H0025 as tb1_H0025"
        SQLSTR &= ",tb1.H0026 as tb1_H0026"
        SQLSTR &= ",tb1.H0027 as tb1_H0027"
        SQLSTR &= ",tb1.H0028 as tb1_H0028"
        SQLSTR &= ",tb1.H0031 as tb1_H0031"
        SQLSTR &= ",tb1.H0032 as tb1_H0032"
        SQLSTR &= ",tb1.H0033 as tb1_H0033"
        SQLSTR &= ",tb1.H0034 as tb1_H0034"
        SQLSTR &= ",tb1.H0035 as tb1_H0035"
        SQLSTR &= ",tb1.H0036 as tb1_H0036"
        SQLSTR &= ",tb1.H0037 as tb1_H0037"
        SQLSTR &= ",tb1.H0038 as tb1_H0038"
        SQLSTR &= ",tb1.H0041 as tb1_H0041"
        SQLSTR &= ",tb1.H0042 as tb1_H0042"
        SQLSTR &= ",tb1.H0043 as tb1_H0043"
        SQLSTR &= ",tb1.H0044 as tb1_H0044"
        SQLSTR &= ",tb1.H0045 as tb1_H0045"
        SQLSTR &= ",tb1.H0046 as tb1_H0046"
        SQLSTR &= ",tb1.H0047 as tb1_H0047"
        SQLSTR &= ",tb1.H0048 as tb1_H0048"
        SQLSTR &= ",tb1.H0051 as tb1_H0051"
        SQLSTR &= ",tb1.H0052 as tb1_H0052"
        SQLSTR &= ",tb1.H0053 as tb1_H0053"
        SQLSTR &= ",tb1.H0054 as tb1_H0054"
        SQLSTR &= ",tb1.H0055 as tb1_H0055"
        SQLSTR &= ",tb1.H0056 as tb1_H0056"
        SQLSTR &= ",tb1.H0057 as tb1_H0057"
        SQLSTR &= ",tb1.H0058 as tb1_H0058"
        SQLSTR &= ",tb1.H0061 as tb1_H0061"
        SQLSTR &= ",tb1.H0062 as tb1_H0062"
        SQLSTR &= ",tb1.H0071 as tb1_H0071"
        SQLSTR &= ",tb1.H0072 as tb1_H0072"
        SQLSTR &= ",tb1.H0073 as tb1_H0073"
        SQLSTR &= ",tb1.H0074 as tb1_H0074"
        SQLSTR &= ",tb1.H0075 as tb1_H0075"
        SQLSTR &= ",tb1.H0077 as tb1_H0077"
        SQLSTR &= ",tb1.H0078 as tb1_H0078"
        SQLSTR &= ",tb1.H0081 as tb1_H0081"
        SQLSTR &= ",tb1.H0082 as tb1_H0082"
        SQLSTR &= ",tb1.H0083 as tb1_H0083"
        SQLSTR &= ",tb1.H0084 as tb1_H0084"
        SQLSTR &= ",tb1.H0085 as tb1_H0085"
        SQLSTR &= ",tb1.H0087 as tb1_H0087"
        SQLSTR &= ",tb1.H0088 as tb1_H0088"
        SQLSTR &= ",tb1.H0091 as tb1_H0091"
        SQLSTR &= ",tb1.H0092 as tb1_H0092"
        SQLSTR &= ",tb1.H0093 as tb1_H0093"
        SQLSTR &= ",tb1.H0094 as tb1_H0094"
        SQLSTR &= ",tb1.H0095 as tb1_H0095"
        SQLSTR &= ",tb1.H0097 as tb1_H0097"
        SQLSTR &= ",tb1.H0098 as tb1_H0098"
        SQLSTR &= ",tb1.H0101 as tb1_H0101"
        SQLSTR &= ",tb1.H0102 as tb1_H0102"
        SQLSTR &= ",tb1.H0103 as tb1_H0103"
        SQLSTR &= ",tb1.H0104 as tb1_H0104"
        SQLSTR &= ",tb1.H0105 as tb1_H0105"
        SQLSTR &= ",tb1.H0107 as tb1_H0107"
        SQLSTR &= ",tb1.H0108 as tb1_H0108"
        SQLSTR &= ",tb1.H0111 as tb1_H0111"
        SQLSTR &= ",tb1.H0112 as tb1_H0112"
        SQLSTR &= ",tb1.H0113 as tb1_H0113"
        SQLSTR &= ",tb1.H0114 as tb1_H0114"
        SQLSTR &= ",tb1.H0115 as tb1_H0115"
        SQLSTR &= ",tb1.H0117 as tb1_H0117"
        SQLSTR &= ",tb1.H0118 as tb1_H0118"
        SQLSTR &= ",tb1.H0121 as tb1_H0121"
        SQLSTR &= ",tb1.H0122 as tb1_H0122"
        SQLSTR &= ",tb1.H0131 as tb1_H0131"
        SQLSTR &= ",tb1.H0132 as tb1_H0132"
        SQLSTR &= ",tb1.H0133 as tb1_H0133"
        SQLSTR &= ",tb1.H0134 as tb1_H0134"
        SQLSTR &= ",tb1.H0135 as tb1_H0135"
        SQLSTR &= ",tb1.H0136 as tb1_H0136"
        SQLSTR &= ",tb1.H0137 as tb1_H0137"
        SQLSTR &= ",tb1.H0138 as tb1_H0138"
        SQLSTR &= ",tb1.H0141 as tb1_H0141"
        SQLSTR &= ",tb1.H0142 as tb1_H0142"
        SQLSTR &= ",tb1.H0143 as tb1_H0143"
        SQLSTR &= ",tb1.H0144 as tb1_H0144"
        SQLSTR &= ",tb1.H0145 as tb1_H0145"
        SQLSTR &= ",tb1.H0146 as tb1_H0146"
        SQLSTR &= ",tb1.H0147 as tb1_H0147"
        SQLSTR &= ",tb1.H0148 as tb1_H0148"
        SQLSTR &= ",tb1.H0151 as tb1_H0151"
        SQLSTR &= ",tb1.H0152 as tb1_H0152"
        SQLSTR &= ",tb1.H0161 as tb1_H0161"
        SQLSTR &= ",tb1.H0162 as tb1_H0162"
        SQLSTR &= ",tb1.H0163 as tb1_H0163"
        SQLSTR &= ",tb1.H0164 as tb1_H0164"
        SQLSTR &= ",tb1.H0165 as tb1_H0165"
        SQLSTR &= ",tb1.H0166 as tb1_H0166"
        SQLSTR &= ",tb1.H0167 as tb1_H0167"
        SQLSTR &= ",tb1.H0168 as tb1_H0168"
        SQLSTR &= ",tb1.H0171 as tb1_H0171"
        SQLSTR &= ",tb1.H0172 as tb1_H0172"
        SQLSTR &= ",tb1.H0173 as tb1_H0173"
        SQLSTR &= ",tb1.H0174 as tb1_H0174"
        SQLSTR &= ",tb1.H0175 as tb1_H0175"
        SQLSTR &= ",tb1.H0176 as tb1_H0176"
        SQLSTR &= ",tb1.H0177 as tb1_H0177"
        SQLSTR &= ",tb1.H0178 as tb1_H0178"
        SQLSTR &= ",tb1.H0181 as tb1_H0181"
        SQLSTR &= ",tb1.H0182 as tb1_H0182"
        SQLSTR &= ",tb1.H0191 as tb1_H0191"
        SQLSTR &= ",tb1.H0192 as tb1_H0192"
        SQLSTR &= ",tb1.H0193 as tb1_H0193"
        ' The ten 入力フラグ columns each gate one pair of derived columns below. A value of 0 means
        ' the pair is recomputed from other columns, and any other value keeps the stored values
        ' unchanged.
        SQLSTR &= ",tb1.入力フラグ01 as tb1_入力フラグ01"
        SQLSTR &= ",tb1.入力フラグ02 as tb1_入力フラグ02"
        SQLSTR &= ",tb1.入力フラグ03 as tb1_入力フラグ03"
        SQLSTR &= ",tb1.入力フラグ04 as tb1_入力フラグ04"
        SQLSTR &= ",tb1.入力フラグ05 as tb1_入力フラグ05"
        SQLSTR &= ",tb1.入力フラグ06 as tb1_入力フラグ06"
        SQLSTR &= ",tb1.入力フラグ07 as tb1_入力フラグ07"
        SQLSTR &= ",tb1.入力フラグ08 as tb1_入力フラグ08"
        SQLSTR &= ",tb1.入力フラグ09 as tb1_入力フラグ09"
        SQLSTR &= ",tb1.入力フラグ10 as tb1_入力フラグ10"
        ' All reads and the later UPDATE target the same table, HENY10113, so a row's PKSEQ from
        ' this select identifies exactly the row that is rewritten.
        SQLSTR &= " from HENY10113 as tb1"
        ' NENDO is compared as a quoted string literal, unlike TCD and HCD, which are compared as
        ' unquoted numbers.
        SQLSTR &= "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ goes in unquoted through ToString, so this is a numeric comparison
        ' against TCD.
        SQLSTR &= " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 is embedded as a literal number, so each branch reduces to a constant test such
        ' as "0 = 0". The scalar subquery correlates on the outer row's TCD and HCD. If 保険者マスタ has
        ' no matching row, the comparison with 1 is NULL under SQL rules, and that row is excluded
        ' in mode 1.
        SQLSTR &= "  and " & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select" _
            & " SEL from 保険者マスタ where " _
            & " TCD = tb1.TCD " _
            & " and " _
            & " HCD = tb1.HCD)  = 1 " _
            & " and   " & gikbn1.ToString & "= 1))"
        ' BETWEEN is inclusive, so HCD 300 and 887 both qualify. This range applies in both modes,
        ' so in mode 0 a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ outside 300–887 selects nothing.
        SQLSTR &= "  and  tb1.HCD between 300 and 887 "
        Try
            ' The returned reader stays open for the whole loop, and the per-row UPDATEs are
            ' issued through the same db object while it is open.
            dr = db.ExecuteSql2(SQLSTR)
            ' With no matching rows the loop is skipped entirely, and the method still reaches Ret
            ' = True.
            If dr.HasRows Then
                ' Each row is computed and written independently. No value carries over from one
                ' row to the next, apart from the reused SQLSTR variable.
                Do While dr.Read

                    ' These assignments convert the column values to Decimal implicitly. A NULL in
                    ' any of them makes the conversion throw, which the Catch block wraps.
                    Dim 前期H0011 As Decimal = dr("tb1_H0011")
                    Dim 前期H0012 As Decimal = dr("tb1_H0012")
                    Dim 前期H0014 As Decimal = dr("tb1_H0014")
                    Dim 前期H0015 As Decimal = dr("tb1_H0015")
                    Dim 前期H0016 As Decimal = dr("tb1_H0016")
                    ' 前期H0021 is not taken from tb1_H0021. It comes from column H1148 of
                    ' HENY101F32, looked up with a where text built from this row's NENDO
                    ' (quoted), TCD and HCD. It later feeds H0027 and H0061, while the H0021
                    ' column itself is overwritten from H1141 in the UPDATE.
                    Dim 前期H0021 As Decimal = Refer2("HENY101F32", "H1148", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' The same lookup pattern reads H1149. The result feeds H0028 and H0062, while
                    ' the stored H0024 is set from H1144 later.
                    Dim 前期H0024 As Decimal = Refer2("HENY101F32", "H1149", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 前期H0031 As Decimal = dr("tb1_H0031")
                    Dim 前期H0032 As Decimal = dr("tb1_H0032")
                    Dim 前期H0034 As Decimal = dr("tb1_H0034")
                    Dim 前期H0035 As Decimal = dr("tb1_H0035")
                    Dim 前期H0036 As Decimal = dr("tb1_H0036")
                    ' H2148 and H2149 play the same role for the second lookup group. They feed
                    ' H0047/H0048 and the H0061/H0062 sums, while the columns H0041/H0042 are
                    ' written from H2141/H2142.
                    Dim 前期H0041 As Decimal = Refer2("HENY101F32", "H2148", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 前期H0042 As Decimal = Refer2("HENY101F32", "H2149", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 前期H0051 As Decimal = dr("tb1_H0051")
                    Dim 前期H0052 As Decimal = dr("tb1_H0052")
                    Dim 前期H0054 As Decimal = dr("tb1_H0054")
                    Dim 前期H0055 As Decimal = dr("tb1_H0055")
                    Dim 前期H0056 As Decimal = dr("tb1_H0056")
                    Dim 前期H0071 As Decimal = dr("tb1_H0071")
                    Dim 前期H0072 As Decimal = dr("tb1_H0072")
                    Dim 前期H0074 As Decimal = dr("tb1_H0074")
                    Dim 前期H0075 As Decimal = dr("tb1_H0075")
                    ' The third group uses H3148 and H3149. They feed H0087/H0088 and the
                    ' H0121/H0122 sums rather than the H0061 pair.
                    Dim 前期H0081 As Decimal = Refer2("HENY101F32", "H3148", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 前期H0082 As Decimal = Refer2("HENY101F32", "H3149", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 前期H0091 As Decimal = dr("tb1_H0091")
                    Dim 前期H0092 As Decimal = dr("tb1_H0092")
                    Dim 前期H0094 As Decimal = dr("tb1_H0094")
                    Dim 前期H0095 As Decimal = dr("tb1_H0095")
                    ' The fourth group uses H4148 and H4149. They reach H0107/H0108 and the
                    ' H0121/H0122 sums.
                    Dim 前期H0101 As Decimal = Refer2("HENY101F32", "H4148", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 前期H0102 As Decimal = Refer2("HENY101F32", "H4149", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim 前期H0111 As Decimal = dr("tb1_H0111")
                    Dim 前期H0112 As Decimal = dr("tb1_H0112")
                    Dim 前期H0114 As Decimal = dr("tb1_H0114")
                    Dim 前期H0115 As Decimal = dr("tb1_H0115")
                    Dim 前期H0131 As Decimal = dr("tb1_H0131")
                    Dim 前期H0132 As Decimal = dr("tb1_H0132")
                    Dim 前期H0134 As Decimal = dr("tb1_H0134")
                    Dim 前期H0135 As Decimal = dr("tb1_H0135")
                    Dim 前期H0136 As Decimal = dr("tb1_H0136")
                    Dim 前期H0141 As Decimal = dr("tb1_H0141")
                    Dim 前期H0142 As Decimal = dr("tb1_H0142")
                    Dim 前期H0144 As Decimal = dr("tb1_H0144")
                    Dim 前期H0145 As Decimal = dr("tb1_H0145")
                    Dim 前期H0146 As Decimal = dr("tb1_H0146")
                    Dim 前期H0161 As Decimal = dr("tb1_H0161")
                    Dim 前期H0162 As Decimal = dr("tb1_H0162")
                    Dim 前期H0164 As Decimal = dr("tb1_H0164")
                    Dim 前期H0165 As Decimal = dr("tb1_H0165")
                    Dim 前期H0166 As Decimal = dr("tb1_H0166")
                    Dim 前期H0171 As Decimal = dr("tb1_H0171")
                    Dim 前期H0172 As Decimal = dr("tb1_H0172")
                    Dim 前期H0174 As Decimal = dr("tb1_H0174")
                    Dim 前期H0175 As Decimal = dr("tb1_H0175")
                    Dim 前期H0176 As Decimal = dr("tb1_H0176")


                    '率　基礎率
                    Dim 前期H0001 As Decimal = cm.Round(Refer2("基礎率",
                                        "率",
                                        "年度 = " & "'" & gﾈﾝﾄﾞ & "'" & " And " & "区分コード = 05",
                                        ""), 4, MidpointRounding.ToEven)

                    '自己負担額計上者負担額対象者数
                    Dim 前期H0017 As Decimal
                    ' With flag 01 at 0, H0017 is H0011 minus H0014. For example, 500 − 20 gives
                    ' 480. Otherwise the stored H0017 is kept.
                    If dr("tb1_入力フラグ01") = 0 Then
                        前期H0017 = 前期H0011 - 前期H0014
                    Else
                        前期H0017 = dr("tb1_H0017")
                    End If
                    'H0018=H0012+H0016
                    Dim 前期H0018 As Decimal
                    ' Flag 01 is read again here, so H0017 and H0018 are always both recomputed or
                    ' both kept together.
                    If dr("tb1_入力フラグ01") = 0 Then
                        前期H0018 = 前期H0012 + 前期H0016
                    Else
                        前期H0018 = dr("tb1_H0018")
                    End If

                    ' These two copies take the HENY101F32 values with no flag check, so
                    ' H0027/H0028 are refreshed on every run.
                    Dim 前期H0027 As Decimal = 前期H0021
                    Dim 前期H0028 As Decimal = 前期H0024
                    '局所療養給付費
                    Dim 前期H0037 As Decimal
                    ' Flag 02 gates H0037 and H0038 together. H0037 is computed first because
                    ' H0038 is derived from it.
                    If dr("tb1_入力フラグ02") = 0 Then
                        前期H0037 = 前期H0031 - 前期H0034
                    Else
                        前期H0037 = dr("tb1_H0037")
                    End If

                    ' With flag 0 the amount is 7/10 of H0037, rounded with cm.Round(…, 0, AwayFromZero),
                    ' plus H0036. For example, H0037 = 12,340 gives 8,638 + H0036. H0058 below
                    ' follows the same rule using H0057 and H0056.
                    Dim 前期H0038 As Decimal
                    ' H0036 is added after the 7/10 term goes through cm.Round, so H0036 itself is
                    ' never scaled or rounded.
                    If dr("tb1_入力フラグ02") = 0 Then
                        前期H0038 = cm.Round(前期H0037 * 7 / 10, 0, MidpointRounding.AwayFromZero) + 前期H0036
                    Else
                        前期H0038 = dr("tb1_H0038")
                    End If
                    '訪問看護療養費
                    Dim 前期H0057 As Decimal
                    ' Flag 03 gates H0057 and H0058 in the same way flag 02 gates H0037/H0038.
                    If dr("tb1_入力フラグ03") = 0 Then
                        前期H0057 = 前期H0051 - 前期H0054
                    Else
                        前期H0057 = dr("tb1_H0057")
                    End If

                    Dim 前期H0058 As Decimal
                    If dr("tb1_入力フラグ03") = 0 Then
                        前期H0058 = cm.Round(前期H0057 * 7 / 10, 0, MidpointRounding.AwayFromZero) + 前期H0056
                    Else
                        前期H0058 = dr("tb1_H0058")
                    End If

                    ' This sum must come after all five of its inputs are settled. For example,
                    ' H0017 480, H0021 100, H0037 200, H0041 50 and H0057 30 give 860.
                    Dim 前期H0061 As Decimal = 前期H0017 + 前期H0021 + 前期H0037 + 前期H0041 + 前期H0057
                    ' This is the parallel sum of the second value of each pair. H0024 and H0042
                    ' come from the HENY101F32 lookups, and the other three come from the
                    ' flag-gated branches above.
                    Dim 前期H0062 As Decimal = 前期H0018 + 前期H0024 + 前期H0038 + 前期H0042 + 前期H0058
                    '医科入院
                    Dim 前期H0077 As Decimal
                    ' Flag 04 gates H0077 and H0078. H0077 is H0071 − H0074. For example, 900 −
                    ' 100 gives 800.
                    If dr("tb1_入力フラグ04") = 0 Then
                        前期H0077 = 前期H0071 - 前期H0074
                    Else
                        前期H0077 = dr("tb1_H0077")
                    End If

                    Dim 前期H0078 As Decimal
                    ' Unlike H0038 and H0058, there is no 7/10 factor here: H0078 is a straight
                    ' copy of H0072 when the flag is 0.
                    If dr("tb1_入力フラグ04") = 0 Then
                        前期H0078 = 前期H0072
                    Else
                        前期H0078 = dr("tb1_H0078")
                    End If
                    '歯科入院
                    Dim 前期H0097 As Decimal
                    ' Flag 05 applies the same difference rule to H0091 and H0094. For example, 60
                    ' − 10 gives H0097 = 50.
                    If dr("tb1_入力フラグ05") = 0 Then
                        前期H0097 = 前期H0091 - 前期H0094
                    Else
                        前期H0097 = dr("tb1_H0097")
                    End If
                    'H0098=H0092
                    Dim 前期H0098 As Decimal
                    If dr("tb1_入力フラグ05") = 0 Then
                        前期H0098 = 前期H0092
                    Else
                        前期H0098 = dr("tb1_H0098")
                    End If
                    '入院時食事療養
                    Dim 前期H0117 As Decimal
                    ' Flag 06 gates H0117/H0118 with the same difference-and-copy pattern used for
                    ' flags 04 and 05.
                    If dr("tb1_入力フラグ06") = 0 Then
                        前期H0117 = 前期H0111 - 前期H0114
                    Else
                        前期H0117 = dr("tb1_H0117")
                    End If
                    'H0118=H0112
                    Dim 前期H0118 As Decimal
                    If dr("tb1_入力フラグ06") = 0 Then
                        前期H0118 = 前期H0112
                    Else
                        前期H0118 = dr("tb1_H0118")
                    End If
                    ' H0121 adds the flag-gated H0077, H0097 and H0117 to the lookup values H0081
                    ' and H0101. All five must be final before this line.
                    Dim 前期H0121 As Decimal = 前期H0077 + 前期H0081 + 前期H0097 + 前期H0101 + 前期H0117
                    ' This is the parallel sum for the second values. H0082 and H0102 come from
                    ' HENY101F32, and the rest are copies or stored values.
                    Dim 前期H0122 As Decimal = 前期H0078 + 前期H0082 + 前期H0098 + 前期H0102 + 前期H0118
                    '　調剤給付費
                    Dim 前期H0137 As Decimal
                    ' Flag 07 gates H0137 and H0138. H0138 depends on H0137 and on the 基礎率 value
                    ' in 前期H0001.
                    If dr("tb1_入力フラグ07") = 0 Then
                        前期H0137 = 前期H0131 - 前期H0134
                    Else
                        前期H0137 = dr("tb1_H0137")
                    End If

                    Dim 前期H0138 As Decimal
                    ' The two products pass through cm.Round separately and are then added. For
                    ' example, H0137 = 1,000 and H0001 = 0.1 give 700 + 100 = 800. This differs
                    ' from H0168, which applies one combined factor before a single cm.Round.
                    If dr("tb1_入力フラグ07") = 0 Then
                        前期H0138 = cm.Round(前期H0137 * 7 / 10, 0, MidpointRounding.AwayFromZero) + cm.Round(前期H0137 * 前期H0001, 0, MidpointRounding.AwayFromZero)
                    Else
                        前期H0138 = dr("tb1_H0138")
                    End If
                    '訪問看護療養費
                    Dim 前期H0147 As Decimal '高額考慮
                    ' Flag 08 gates H0147 and H0148. H0147 is H0141 − H0144.
                    If dr("tb1_入力フラグ08") = 0 Then
                        前期H0147 = 前期H0141 - 前期H0144
                    Else
                        前期H0147 = dr("tb1_H0147")
                    End If

                    Dim 前期H0148 As Decimal '高額考慮
                    ' H0148 is an unscaled sum of H0142 and H0146. No 7/10 factor or 基礎率 term is
                    ' applied here.
                    If dr("tb1_入力フラグ08") = 0 Then
                        前期H0148 = 前期H0142 + 前期H0146
                    Else
                        前期H0148 = dr("tb1_H0148")
                    End If
                    'H0151=H0137+H0147
                    Dim 前期H0151 As Decimal = 前期H0137 + 前期H0147
                    'H0152=H0138+H0148
                    Dim 前期H0152 As Decimal = 前期H0138 + 前期H0148
                    '　柔道整復
                    Dim 前期H0167 As Decimal
                    ' Flag 09 gates H0167 and H0168. H0167 is H0161 − H0164.
                    If dr("tb1_入力フラグ09") = 0 Then
                        前期H0167 = 前期H0161 - 前期H0164
                    Else
                        前期H0167 = dr("tb1_H0167")
                    End If

                    Dim 前期H0168 As Decimal
                    ' 0.7 is a Double literal, so the combined factor and the product are computed
                    ' as Double, not Decimal, before cm.Round. For example, H0167 = 1,000 and
                    ' H0001 = 0.1 give a product of 800.
                    If dr("tb1_入力フラグ09") = 0 Then
                        前期H0168 = cm.Round(前期H0167 * (0.7 + 前期H0001), 0, MidpointRounding.AwayFromZero)
                    Else
                        前期H0168 = dr("tb1_H0168")
                    End If
                    '　鍼灸他
                    Dim 前期H0177 As Decimal
                    ' Flag 10 gates H0177/H0178 with the same difference-and-sum pattern as flag
                    ' 08.
                    If dr("tb1_入力フラグ10") = 0 Then
                        前期H0177 = 前期H0171 - 前期H0174
                    Else
                        前期H0177 = dr("tb1_H0177")
                    End If

                    Dim 前期H0178 As Decimal
                    ' H0178 adds H0172 and H0176 directly, with no scaling, like H0148.
                    If dr("tb1_入力フラグ10") = 0 Then
                        前期H0178 = 前期H0172 + 前期H0176
                    Else
                        前期H0178 = dr("tb1_H0178")
                    End If
                    'H0181=H0167+H0177
                    Dim 前期H0181 As Decimal = 前期H0167 + 前期H0177
                    'H0182=H0168+H0178
                    Dim 前期H0182 As Decimal = 前期H0168 + 前期H0178
                    '　合計
                    'H0191=H0061+H0121+H0151+H0181
                    Dim 前期H0191 As Decimal = 前期H0061 + 前期H0121 + 前期H0151 + 前期H0181
                    'H0192=H0062+H0122+H0152+H0182
                    Dim 前期H0192 As Decimal = 前期H0062 + 前期H0122 + 前期H0152 + 前期H0182
                    ' The zero check avoids a Decimal division by zero. A group total of 0 stores
                    ' 0. For example, H0191 = 2,000 and H0192 = 1,400 give 0.7.
                    Dim 前期H0193 As Decimal = If(前期H0191 <> 0, (前期H0192 / 前期H0191), 0)


                    ' SQLSTR is reused for the UPDATE text. This is possible because the select
                    ' has already run and its reader owns the results. Numbers are turned into
                    ' text by concatenation, which uses the current culture's number format.
                    SQLSTR = "UPDATE HENY10113 " +
                             "SET "
                    ' 前期H0001 was already passed through cm.Round with the same 4 digits and
                    ' ToEven, so this second call receives the same arguments again.
                    SQLSTR &= " H0001 =  " & cm.Round(前期H0001, 4, MidpointRounding.ToEven)
                    ' & binds more loosely than −, so the subtraction is done first and the result
                    ' is concatenated. For example, 500 − 300 − 20 − 10 writes 170. The same
                    ' four-term pattern follows for each group.
                    SQLSTR &= ",H0013 =  " & 前期H0011 - 前期H0012 - 前期H0014 - 前期H0015
                    SQLSTR &= ",H0017 =  " & 前期H0017
                    SQLSTR &= ",H0018 =  " & 前期H0018
                    ' H0021 through H0026 are filled straight from H1141 through H1146, with one
                    ' Refer2 call per column. Whatever Refer2 returns is concatenated as is,
                    ' without going through a Decimal variable.
                    SQLSTR &= ",H0021 =  " & Refer2("HENY101F32", "H1141", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0022 =  " & Refer2("HENY101F32", "H1142", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0023 =  " & Refer2("HENY101F32", "H1143", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0024 =  " & Refer2("HENY101F32", "H1144", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0025 =  " & Refer2("HENY101F32", "H1145", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0026 =  " & Refer2("HENY101F32", "H1146", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' These write the H1148/H1149 values read earlier, the same values that fed
                    ' the H0061/H0062 sums.
                    SQLSTR &= ",H0027 =  " & 前期H0027
                    SQLSTR &= ",H0028 =  " & 前期H0028
                    SQLSTR &= ",H0033 =  " & 前期H0031 - 前期H0032 - 前期H0034 - 前期H0035
                    SQLSTR &= ",H0037 =  " & 前期H0037
                    SQLSTR &= ",H0038 =  " & 前期H0038
                    ' The second lookup group writes H0041–H0046 from H2141–H2146. This replaces
                    ' stored H0041/H0042 with values other than the H2148/H2149 used in the
                    ' totals.
                    SQLSTR &= ",H0041 =  " & Refer2("HENY101F32", "H2141", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0042 =  " & Refer2("HENY101F32", "H2142", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0043 =  " & Refer2("HENY101F32", "H2143", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0044 =  " & Refer2("HENY101F32", "H2144", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0045 =  " & Refer2("HENY101F32", "H2145", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0046 =  " & Refer2("HENY101F32", "H2146", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' H0047/H0048 store the H2148/H2149 values that the totals used.
                    SQLSTR &= ",H0047 =  " & 前期H0041
                    SQLSTR &= ",H0048 =  " & 前期H0042
                    SQLSTR &= ",H0053 =  " & 前期H0051 - 前期H0052 - 前期H0054 - 前期H0055
                    SQLSTR &= ",H0057 =  " & 前期H0057
                    SQLSTR &= ",H0058 =  " & 前期H0058
                    SQLSTR &= ",H0061 =  " & 前期H0061
                    SQLSTR &= ",H0062 =  " & 前期H0062
                    SQLSTR &= ",H0073 =  " & 前期H0071 - 前期H0072 - 前期H0074 - 前期H0075
                    SQLSTR &= ",H0077 =  " & 前期H0077
                    SQLSTR &= ",H0078 =  " & 前期H0078
                    ' The third group writes H0081–H0085 from H3141–H3145, each through its own
                    ' Refer2 lookup for this row.
                    SQLSTR &= ",H0081 =  " & Refer2("HENY101F32", "H3141", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0082 =  " & Refer2("HENY101F32", "H3142", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0083 =  " & Refer2("HENY101F32", "H3143", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0084 =  " & Refer2("HENY101F32", "H3144", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0085 =  " & Refer2("HENY101F32", "H3145", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' H0087/H0088 receive the H3148/H3149 values that fed H0121/H0122.
                    SQLSTR &= ",H0087 =  " & 前期H0081
                    SQLSTR &= ",H0088 =  " & 前期H0082
                    SQLSTR &= ",H0093 =  " & 前期H0091 - 前期H0092 - 前期H0094 - 前期H0095
                    SQLSTR &= ",H0097 =  " & 前期H0097
                    SQLSTR &= ",H0098 =  " & 前期H0098
                    ' The fourth group writes H0101–H0105 from H4141–H4145.
                    SQLSTR &= ",H0101 =  " & Refer2("HENY101F32", "H4141", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0102 =  " & Refer2("HENY101F32", "H4142", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0103 =  " & Refer2("HENY101F32", "H4143", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0104 =  " & Refer2("HENY101F32", "H4144", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLSTR &= ",H0105 =  " & Refer2("HENY101F32", "H4145", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' H0107/H0108 receive the H4148/H4149 values used in the H0121/H0122 sums.
                    SQLSTR &= ",H0107 =  " & 前期H0101
                    SQLSTR &= ",H0108 =  " & 前期H0102
                    SQLSTR &= ",H0113 =  " & 前期H0111 - 前期H0112 - 前期H0114 - 前期H0115
                    SQLSTR &= ",H0117 =  " & 前期H0117
                    SQLSTR &= ",H0118 =  " & 前期H0118
                    SQLSTR &= ",H0121 =  " & 前期H0121
                    SQLSTR &= ",H0122 =  " & 前期H0122
                    SQLSTR &= ",H0133 =  " & 前期H0131 - 前期H0132 - 前期H0134 - 前期H0135
                    SQLSTR &= ",H0137 =  " & 前期H0137
                    SQLSTR &= ",H0138 =  " & 前期H0138
                    ' H0143 follows the same four-term difference rule as H0013, using H0141,
                    ' H0142, H0144 and H0145.
                    SQLSTR &= ",H0143 =  " & 前期H0141 - 前期H0142 - 前期H0144 - 前期H0145
                    SQLSTR &= ",H0147 =  " & 前期H0147
                    SQLSTR &= ",H0148 =  " & 前期H0148
                    SQLSTR &= ",H0151 =  " & 前期H0151
                    SQLSTR &= ",H0152 =  " & 前期H0152
                    SQLSTR &= ",H0163 =  " & 前期H0161 - 前期H0162 - 前期H0164 - 前期H0165
                    SQLSTR &= ",H0167 =  " & 前期H0167
                    ' 前期H0168 is passed through cm.Round with the same 0 digits and AwayFromZero
                    ' used when it was computed under flag 09, or for the first time when it was
                    ' kept from storage.
                    SQLSTR &= ",H0168 =  " & cm.Round(前期H0168, 0, MidpointRounding.AwayFromZero)
                    SQLSTR &= ",H0173 =  " & 前期H0171 - 前期H0172 - 前期H0174 - 前期H0175
                    SQLSTR &= ",H0177 =  " & 前期H0177
                    SQLSTR &= ",H0178 =  " & 前期H0178
                    SQLSTR &= ",H0181 =  " & 前期H0181
                    SQLSTR &= ",H0182 =  " & 前期H0182
                    SQLSTR &= ",H0191 =  " & 前期H0191
                    SQLSTR &= ",H0192 =  " & 前期H0192
                    ' The ratio is stored after cm.Round with 4 digits and AwayFromZero, while
                    ' H0001 uses ToEven with the same digit count.
                    SQLSTR &= ",H0193 =  " & cm.Round(前期H0193, 4, MidpointRounding.AwayFromZero)
                    ' PKSEQ comes from the row being read, so each UPDATE touches only the row it
                    ' was computed from. += on strings concatenates just like &.
                    SQLSTR += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    ' The UPDATE runs once per row, inside the loop, while dr is still positioned
                    ' on that row.
                    db.ExecuteSql(SQLSTR)

                Loop
            End If
            ' This is reached after the last row is written, or at once when no rows matched.
            Ret = True
        Catch ex As Exception
            ' The message is prefixed with the method name, and the original exception is kept as
            ' InnerException for the caller.
            Throw New Exception("H0903更 " & ex.Message, ex)
        Finally
            ' dr is still Nothing if ExecuteSql2 threw, so the check prevents a second exception
            ' from masking the first.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        Return Ret
    End Function

End Class
