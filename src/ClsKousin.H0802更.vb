' Recalculates the derived columns of HENY0912 for one year and TCD, covering either a single HCD
' or every HCD whose 保険者マスタ entry has SEL = 1, and writes them back one row at a time. For each
' selected row the method picks a rate from 基礎率 by HCD band and adds together matching columns
' from HENY09F22 and HENY092F22. It then computes per-group differences, four combined totals,
' grand totals and a ratio. Ten input flags decide, group by group, whether a column pair is
' recomputed or its stored value is kept. The year, TCD and HCD come from gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
' and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, which must be set before the call.
Partial Public Class ClsKousin

    ''' <summary>
    ''' 変換コード0802を更新する
    ''' </summary>
    ''' <param name="gikbn1">抽出区分（0:指定保険者、1:保険者マスタで選択された保険者）</param>
    ''' <returns>True:正常終了</returns>
    Public Function H0802更(ByVal gikbn1 As Integer) As Boolean

        ' The reader is declared outside the Try so the Finally block can dispose it whether the
        ' query succeeded, failed or was never run.
        Dim dr As Odbc.OdbcDataReader = Nothing
        ' Assigning the function name sets the return value. It becomes True only at the end of
        ' the normal path, and every failure is rethrown from the Catch block, so callers see True
        ' or an exception rather than False.
        H0802更 = False
        Dim strSQL As String = ""

        ' Every selected column is aliased with a tb1_ prefix, and the loop reads fields only by
        ' these aliases, so renaming one here means changing each dr(...) lookup that uses it.
        strSQL = "select "
        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL += ",tb1.H0001 as tb1_H0001"
        strSQL += ",tb1.H0011 as tb1_H0011"
        strSQL += ",tb1.H0012 as tb1_H0012"
        strSQL += ",tb1.H0013 as tb1_H0013"
        strSQL += ",tb1.H0014 as tb1_H0014"
        strSQL += ",tb1.H0015 as tb1_H0015"
        strSQL += ",tb1.H0016 as tb1_H0016"
        strSQL += ",tb1.H0017 as tb1_H0017"
        strSQL += ",tb1.H0018 as tb1_H0018"
        strSQL += ",tb1.H0021 as tb1_H0021"
        strSQL += ",tb1.H0022 as tb1_H0022"
        strSQL += ",tb1.H0023 as tb1_H0023"
        strSQL += ",tb1.H0024 as tb1_H0024"
        strSQL += ",tb1.H0025 as tb1_H0025"
        strSQL += ",tb1.H0026 as tb1_H0026"
        strSQL += ",tb1.H0027 as tb1_H0027"
        strSQL += ",tb1.H0028 as tb1_H0028"
        strSQL += ",tb1.H0031 as tb1_H0031"
        strSQL += ",tb1.H0032 as tb1_H0032"
        strSQL += ",tb1.H0033 as tb1_H0033"
        strSQL += ",tb1.H0034 as tb1_H0034"
        strSQL += ",tb1.H0035 as tb1_H0035"
        strSQL += ",tb1.H0036 as tb1_H0036"
        strSQL += ",tb1.H0037 as tb1_H0037"
        strSQL += ",tb1.H0038 as tb1_H0038"
        strSQL += ",tb1.H0041 as tb1_H0041"
        strSQL += ",tb1.H0042 as tb1_H0042"
        strSQL += ",tb1.H0043 as tb1_H0043"
        strSQL += ",tb1.H0044 as tb1_H0044"
        strSQL += ",tb1.H0045 as tb1_H0045"
        strSQL += ",tb1.H0046 as tb1_H0046"
        strSQL += ",tb1.H0047 as tb1_H0047"
        strSQL += ",tb1.H0048 as tb1_H0048"
        strSQL += ",tb1.H0051 as tb1_H0051"
        strSQL += ",tb1.H0052 as tb1_H0052"
        strSQL += ",tb1.H0053 as tb1_H0053"
        strSQL += ",tb1.H0054 as tb1_H0054"
        strSQL += ",tb1.H0055 as tb1_H0055"
        strSQL += ",tb1.H0056 as tb1_H0056"
        strSQL += ",tb1.H0057 as tb1_H0057"
        strSQL += ",tb1.H0058 as tb1_H0058"
        strSQL += ",tb1.H0061 as tb1_H0061"
        strSQL += ",tb1.H0062 as tb1_H0062"
        strSQL += ",tb1.H0063 as tb1_H0063"
        strSQL += ",tb1.H0071 as tb1_H0071"
        strSQL += ",tb1.H0072 as tb1_H0072"
        strSQL += ",tb1.H0073 as tb1_H0073"
        strSQL += ",tb1.H0074 as tb1_H0074"
        strSQL += ",tb1.H0075 as tb1_H0075"
        strSQL += ",tb1.H0077 as tb1_H0077"
        strSQL += ",tb1.H0078 as tb1_H0078"
        strSQL += ",tb1.H0081 as tb1_H0081"
        strSQL += ",tb1.H0082 as tb1_H0082"
        strSQL += ",tb1.H0083 as tb1_H0083"
        strSQL += ",tb1.H0084 as tb1_H0084"
        strSQL += ",tb1.H0085 as tb1_H0085"
        strSQL += ",tb1.H0087 as tb1_H0087"
        strSQL += ",tb1.H0088 as tb1_H0088"
        strSQL += ",tb1.H0091 as tb1_H0091"
        strSQL += ",tb1.H0092 as tb1_H0092"
        strSQL += ",tb1.H0093 as tb1_H0093"
        strSQL += ",tb1.H0094 as tb1_H0094"
        strSQL += ",tb1.H0095 as tb1_H0095"
        strSQL += ",tb1.H0097 as tb1_H0097"
        strSQL += ",tb1.H0098 as tb1_H0098"
        strSQL += ",tb1.H0101 as tb1_H0101"
        strSQL += ",tb1.H0102 as tb1_H0102"
        strSQL += ",tb1.H0103 as tb1_H0103"
        strSQL += ",tb1.H0104 as tb1_H0104"
        strSQL += ",tb1.H0105 as tb1_H0105"
        strSQL += ",tb1.H0107 as tb1_H0107"
        strSQL += ",tb1.H0108 as tb1_H0108"
        strSQL += ",tb1.H0111 as tb1_H0111"
        strSQL += ",tb1.H0112 as tb1_H0112"
        strSQL += ",tb1.H0113 as tb1_H0113"
        strSQL += ",tb1.H0114 as tb1_H0114"
        strSQL += ",tb1.H0115 as tb1_H0115"
        strSQL += ",tb1.H0117 as tb1_H0117"
        strSQL += ",tb1.H0118 as tb1_H0118"
        strSQL += ",tb1.H0121 as tb1_H0121"
        strSQL += ",tb1.H0122 as tb1_H0122"
        strSQL += ",tb1.H0123 as tb1_H0123"
        strSQL += ",tb1.H0131 as tb1_H0131"
        strSQL += ",tb1.H0132 as tb1_H0132"
        strSQL += ",tb1.H0133 as tb1_H0133"
        strSQL += ",tb1.H0134 as tb1_H0134"
        strSQL += ",tb1.H0135 as tb1_H0135"
        strSQL += ",tb1.H0136 as tb1_H0136"
        strSQL += ",tb1.H0137 as tb1_H0137"
        strSQL += ",tb1.H0138 as tb1_H0138"
        strSQL += ",tb1.H0141 as tb1_H0141"
        strSQL += ",tb1.H0142 as tb1_H0142"
        strSQL += ",tb1.H0143 as tb1_H0143"
        strSQL += ",tb1.H0144 as tb1_H0144"
        strSQL += ",tb1.H0145 as tb1_H0145"
        strSQL += ",tb1.H0146 as tb1_H0146"
        strSQL += ",tb1.H0147 as tb1_H0147"
        strSQL += ",tb1.H0148 as tb1_H0148"
        strSQL += ",tb1.H0151 as tb1_H0151"
        strSQL += ",tb1.H0152 as tb1_H0152"
        strSQL += ",tb1.H0161 as tb1_H0161"
        strSQL += ",tb1.H0162 as tb1_H0162"
        strSQL += ",tb1.H0163 as tb1_H0163"
        strSQL += ",tb1.H0164 as tb1_H0164"
        strSQL += ",tb1.H0165 as tb1_H0165"
        strSQL += ",tb1.H0166 as tb1_H0166"
        strSQL += ",tb1.H0167 as tb1_H0167"
        strSQL += ",tb1.H0168 as tb1_H0168"
        strSQL += ",tb1.H0171 as tb1_H0171"
        strSQL += ",tb1.H0172 as tb1_H0172"
        strSQL += ",tb1.H0173 as tb1_H0173"
        strSQL += ",tb1.H0174 as tb1_H0174"
        strSQL += ",tb1.H0175 as tb1_H0175"
        strSQL += ",tb1.H0176 as tb1_H0176"
        strSQL += ",tb1.H0177 as tb1_H0177"
        strSQL += ",tb1.H0178 as tb1_H0178"
        strSQL += ",tb1.H0181 as tb1_H0181"
        strSQL += ",tb1.H0182 as tb1_H0182"
        strSQL += ",tb1.H0191 as tb1_H0191"
        strSQL += ",tb1.H0192 as tb1_H0192"
        strSQL += ",tb1.H0193 as tb1_H0193"
        ' Each of the ten input flags governs one pair of computed columns below: a flag of 0
        ' means the pair is recalculated, and any other value keeps what is already stored.
        strSQL += ",tb1.入力フラグ01 as tb1_入力フラグ01"
        strSQL += ",tb1.入力フラグ02 as tb1_入力フラグ02"
        strSQL += ",tb1.入力フラグ03 as tb1_入力フラグ03"
        strSQL += ",tb1.入力フラグ04 as tb1_入力フラグ04"
        strSQL += ",tb1.入力フラグ05 as tb1_入力フラグ05"
        strSQL += ",tb1.入力フラグ06 as tb1_入力フラグ06"
        strSQL += ",tb1.入力フラグ07 as tb1_入力フラグ07"
        strSQL += ",tb1.入力フラグ08 as tb1_入力フラグ08"
        strSQL += ",tb1.入力フラグ09 as tb1_入力フラグ09"
        strSQL += ",tb1.入力フラグ10 as tb1_入力フラグ10"

        strSQL += " from HENY0912 as tb1"
        ' The year is embedded as a quoted literal, while TCD and HCD are embedded unquoted and so
        ' reach the SQL as numeric literals.
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        strSQL += " and" & " "
        strSQL += " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        strSQL += " and " & " "
        ' The two bracketed branches are switched by gikbn1 itself. With 0, only the row whose HCD
        ' equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ qualifies; with 1, only rows whose 保険者マスタ entry for the same TCD and
        ' HCD has SEL = 1. Any other value makes both branches false, so nothing is selected and
        ' the method returns True without updating anything.
        strSQL += "((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        strSQL += " and " & " "
        strSQL += " " & gikbn1.ToString & " = 0) "
        strSQL += "or "
        ' The correlated subquery is evaluated per row; if 保険者マスタ has no row for that TCD and HCD,
        ' it yields NULL, the comparison is not true, and the row is excluded.
        strSQL += "( " & "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)" & " "
        strSQL += " = "
        strSQL += "1 " & " and " & " "
        strSQL += " " & gikbn1.ToString & "= 1" & "))"
        strSQL += "  " & "and " & " "
        ' The bounds are written unquoted, so 001 reaches the database as the number 1. This limit
        ' keeps HCD inside the two bands that the rate lookup below distinguishes.
        strSQL += "tb1.HCD between " & "001" & " " & "and" & " " & "887" & " "


        Try
            ' The returned reader stays open for the whole loop, and the UPDATE statements inside
            ' it run through db.ExecuteSql while this reader is still being read.
            dr = db.ExecuteSql2(strSQL)

            ' With no matching rows the loop is skipped, and the method still reports success.
            If dr.HasRows = True Then

                While dr.Read = True

                    ' This rate is used by H0138, H0168 and H0001. HCD 001–299 takes the 基礎率 row
                    ' with 区分コード 01 for the year, 300–887 takes 区分コード 05, and anything outside
                    ' both bands gets 0. The chosen value is passed to cm.Round with four places
                    ' and MidpointRounding.ToEven.
                    Dim 基礎率1501 As Decimal = cm.Round(If((dr("tb1_HCD") >= "001" And dr("tb1_HCD") <= "299"), Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 01", ""), If((dr("tb1_HCD") >= "300" And dr("tb1_HCD") <= "887"), Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 0)), 4, MidpointRounding.ToEven)

                    ' Group-one inputs are read straight from the row. Converting a NULL field to
                    ' Decimal throws, and the Catch block then turns that into the wrapped
                    ' exception.
                    Dim H0011 As Decimal = dr("tb1_H0011")
                    Dim H0012 As Decimal = dr("tb1_H0012")
                    Dim H0014 As Decimal = dr("tb1_H0014")
                    Dim H0015 As Decimal = dr("tb1_H0015")
                    Dim H0016 As Decimal = dr("tb1_H0016")

                    Dim H1502 As Decimal

                    ' Each H15xx, H25xx, H35xx and H45xx value is the sum of the same column from
                    ' HENY09F22 and HENY092F22. Both Refer2 calls in a pair use an identical
                    ' condition built from this row's NENDO, TCD and HCD.
                    H1502 = Refer2("HENY09F22", "H1502", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H1502 += Refer2("HENY092F22", "H1502", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim H1506 As Decimal

                    H1506 = Refer2("HENY09F22", "H1506", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H1506 += Refer2("HENY092F22", "H1506", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim H1508 As Decimal

                    ' H1508 and H1509 are written to H0027/H0028 and also feed the H0767/H0768
                    ' totals. That is why they are held in variables rather than looked up inline
                    ' like H1501 or H1503.
                    H1508 = Refer2("HENY09F22", "H1508", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H1508 += Refer2("HENY092F22", "H1508", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim H1509 As Decimal

                    H1509 = Refer2("HENY09F22", "H1509", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H1509 += Refer2("HENY092F22", "H1509", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' These are the group-two inputs, from which H0033, H0037 and H0038 are
                    ' derived.
                    Dim H0031 As Decimal = dr("tb1_H0031")
                    Dim H0032 As Decimal = dr("tb1_H0032")
                    Dim H0034 As Decimal = dr("tb1_H0034")
                    Dim H0035 As Decimal = dr("tb1_H0035")
                    Dim H0036 As Decimal = dr("tb1_H0036")

                    Dim H2502 As Decimal

                    ' H2502, H2506 and H2509 join their group-one counterparts in the H0063 figure
                    ' written later.
                    H2502 = Refer2("HENY09F22", "H2502", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H2502 += Refer2("HENY092F22", "H2502", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim H2506 As Decimal

                    H2506 = Refer2("HENY09F22", "H2506", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H2506 += Refer2("HENY092F22", "H2506", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim H2508 As Decimal

                    H2508 = Refer2("HENY09F22", "H2508", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H2508 += Refer2("HENY092F22", "H2508", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim H2509 As Decimal

                    H2509 = Refer2("HENY09F22", "H2509", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H2509 += Refer2("HENY092F22", "H2509", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' Group-three (H005x) and group-four (H007x) inputs are read together. Group
                    ' three feeds the first combined total H0767/H0768, and group four feeds the
                    ' second, H1069/H1070.
                    Dim H0051 As Decimal = dr("tb1_H0051")
                    Dim H0052 As Decimal = dr("tb1_H0052")
                    Dim H0054 As Decimal = dr("tb1_H0054")
                    Dim H0055 As Decimal = dr("tb1_H0055")
                    Dim H0056 As Decimal = dr("tb1_H0056")
                    Dim H0071 As Decimal = dr("tb1_H0071")
                    Dim H0072 As Decimal = dr("tb1_H0072")
                    Dim H0074 As Decimal = dr("tb1_H0074")
                    Dim H0075 As Decimal = dr("tb1_H0075")

                    Dim H3502 As Decimal

                    ' No H3506 or H4506 is read: the later lookup groups contribute only their 02,
                    ' 08 and 09 columns to the derived values.
                    H3502 = Refer2("HENY09F22", "H3502", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H3502 += Refer2("HENY092F22", "H3502", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim H3508 As Decimal

                    H3508 = Refer2("HENY09F22", "H3508", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H3508 += Refer2("HENY092F22", "H3508", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim H3509 As Decimal

                    H3509 = Refer2("HENY09F22", "H3509", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H3509 += Refer2("HENY092F22", "H3509", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim H0091 As Decimal = dr("tb1_H0091")
                    Dim H0092 As Decimal = dr("tb1_H0092")
                    Dim H0094 As Decimal = dr("tb1_H0094")
                    Dim H0095 As Decimal = dr("tb1_H0095")

                    Dim H4502 As Decimal

                    H4502 = Refer2("HENY09F22", "H4502", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H4502 += Refer2("HENY092F22", "H4502", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim H4508 As Decimal

                    H4508 = Refer2("HENY09F22", "H4508", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H4508 += Refer2("HENY092F22", "H4508", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    Dim H4509 As Decimal

                    H4509 = Refer2("HENY09F22", "H4509", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    H4509 += Refer2("HENY092F22", "H4509", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' These are the inputs for groups six through ten. H0136 and H0166 are read
                    ' only to be written back unchanged, while H0146 and H0176 feed H0148 and
                    ' H0178.
                    Dim H0111 As Decimal = dr("tb1_H0111")
                    Dim H0112 As Decimal = dr("tb1_H0112")
                    Dim H0114 As Decimal = dr("tb1_H0114")
                    Dim H0115 As Decimal = dr("tb1_H0115")
                    Dim H0131 As Decimal = dr("tb1_H0131")
                    Dim H0132 As Decimal = dr("tb1_H0132")
                    Dim H0134 As Decimal = dr("tb1_H0134")
                    Dim H0135 As Decimal = dr("tb1_H0135")
                    Dim H0136 As Decimal = dr("tb1_H0136")
                    Dim H0141 As Decimal = dr("tb1_H0141")
                    Dim H0142 As Decimal = dr("tb1_H0142")
                    Dim H0144 As Decimal = dr("tb1_H0144")
                    Dim H0145 As Decimal = dr("tb1_H0145")
                    Dim H0146 As Decimal = dr("tb1_H0146")
                    Dim H0161 As Decimal = dr("tb1_H0161")
                    Dim H0162 As Decimal = dr("tb1_H0162")
                    Dim H0164 As Decimal = dr("tb1_H0164")
                    Dim H0165 As Decimal = dr("tb1_H0165")
                    Dim H0166 As Decimal = dr("tb1_H0166")
                    Dim H0171 As Decimal = dr("tb1_H0171")
                    Dim H0172 As Decimal = dr("tb1_H0172")
                    Dim H0174 As Decimal = dr("tb1_H0174")
                    Dim H0175 As Decimal = dr("tb1_H0175")
                    Dim H0176 As Decimal = dr("tb1_H0176")

                    ' When 入力フラグ01 is 0, H0017 = H0011 − H0014 and H0018 = H0012 + H0016;
                    ' otherwise the stored values are reused. For example, H0011 = 500 and H0014 =
                    ' 120 give H0017 = 380.
                    Dim H0017 As Decimal = If(dr("tb1_入力フラグ01") = 0, H0011 - H0014, dr("tb1_H0017"))
                    Dim H0018 As Decimal = If(dr("tb1_入力フラグ01") = 0, H0012 + H0016, dr("tb1_H0018"))
                    Dim H0037 As Decimal = If(dr("tb1_入力フラグ02") = 0, H0031 - H0034, dr("tb1_H0037"))
                    ' H0038 takes 8/10 of H0037 plus H0036. With H0037 = 1233, the product 986.4
                    ' is passed to cm.Round for zero places before H0036 is added. H0058 follows
                    ' the same shape.
                    Dim H0038 As Decimal = If(dr("tb1_入力フラグ02") = 0, cm.Round(H0037 * 8 / 10, 0, MidpointRounding.AwayFromZero) + H0036, dr("tb1_H0038"))
                    Dim H0057 As Decimal = If(dr("tb1_入力フラグ03") = 0, H0051 - H0054, dr("tb1_H0057"))
                    Dim H0058 As Decimal = If(dr("tb1_入力フラグ03") = 0, cm.Round(H0057 * 8 / 10, 0, MidpointRounding.AwayFromZero) + H0056, dr("tb1_H0058"))
                    ' This is the first combined total: the 7-columns of groups one to three plus
                    ' the looked-up H1508 and H2508. H0768 mirrors it with the 8-columns and
                    ' H1509/H2509. Because the totals use the values chosen by the flags, a
                    ' manually kept H0017 still flows into them.
                    Dim H0767 As Decimal = H0017 + H1508 + H0037 + H2508 + H0057
                    Dim H0768 As Decimal = H0018 + H1509 + H0038 + H2509 + H0058
                    ' For groups four to six, the recomputed 8-column is simply a copy of the
                    ' 2-column (H0072, H0092, H0112), with no rate or added term.
                    Dim H0077 As Decimal = If(dr("tb1_入力フラグ04") = 0, H0071 - H0074, dr("tb1_H0077"))
                    Dim H0078 As Decimal = If(dr("tb1_入力フラグ04") = 0, H0072, dr("tb1_H0078"))
                    Dim H0097 As Decimal = If(dr("tb1_入力フラグ05") = 0, H0091 - H0094, dr("tb1_H0097"))
                    Dim H0098 As Decimal = If(dr("tb1_入力フラグ05") = 0, H0092, dr("tb1_H0098"))
                    Dim H0117 As Decimal = If(dr("tb1_入力フラグ06") = 0, H0111 - H0114, dr("tb1_H0117"))
                    Dim H0118 As Decimal = If(dr("tb1_入力フラグ06") = 0, H0112, dr("tb1_H0118"))
                    ' This is the second combined total, built like H0767/H0768 from groups four
                    ' to six and the H35xx/H45xx lookups.
                    Dim H1069 As Decimal = H0077 + H3508 + H0097 + H4508 + H0117
                    Dim H1070 As Decimal = H0078 + H3509 + H0098 + H4509 + H0118
                    Dim H0137 As Decimal = If(dr("tb1_入力フラグ07") = 0, H0131 - H0134, dr("tb1_H0137"))
                    ' H0138 rounds 8/10 of H0137 and H0137 times the rate separately, then adds
                    ' them. With H0137 = 3 and a rate of 0.1, the two values passed to cm.Round
                    ' are 2.4 and 0.3, whereas the single-product form used for H0168 would pass
                    ' 2.7. The two formulas are therefore not interchangeable.
                    Dim H0138 As Decimal = If(dr("tb1_入力フラグ07") = 0, cm.Round(H0137 * 8 / 10, 0, MidpointRounding.AwayFromZero) + cm.Round(H0137 * 基礎率1501, 0, MidpointRounding.AwayFromZero), dr("tb1_H0138"))
                    Dim H0147 As Decimal = If(dr("tb1_入力フラグ08") = 0, H0141 - H0144, dr("tb1_H0147"))
                    Dim H0148 As Decimal = If(dr("tb1_入力フラグ08") = 0, H0142 + H0146, dr("tb1_H0148"))
                    ' The third combined total comes from groups seven and eight and is written to
                    ' H0151/H0152.
                    Dim H0169 As Decimal = H0137 + H0147
                    Dim H0170 As Decimal = H0138 + H0148
                    Dim H0167 As Decimal = If(dr("tb1_入力フラグ09") = 0, H0161 - H0164, dr("tb1_H0167"))
                    ' 0.8 is a Double literal, so by Visual Basic's widening rules the sum with
                    ' the Decimal rate, and its product with H0167, are evaluated as Double before
                    ' being passed to cm.Round.
                    Dim H0168 As Decimal = If(dr("tb1_入力フラグ09") = 0, cm.Round(H0167 * (0.8 + 基礎率1501), 0, MidpointRounding.AwayFromZero), dr("tb1_H0168"))
                    Dim H0177 As Decimal = If(dr("tb1_入力フラグ10") = 0, H0171 - H0174, dr("tb1_H0177"))
                    Dim H0178 As Decimal = If(dr("tb1_入力フラグ10") = 0, H0172 + H0176, dr("tb1_H0178"))
                    ' The fourth combined total comes from groups nine and ten and is written to
                    ' H0181/H0182.
                    Dim H0181 As Decimal = H0167 + H0177
                    Dim H0182 As Decimal = H0168 + H0178
                    ' The grand totals span all four combined totals and drive the ratio written
                    ' to H0193.
                    Dim H0191 As Decimal = H0767 + H1069 + H0169 + H0181
                    Dim H0192 As Decimal = H0768 + H1070 + H0170 + H0182


                    ' One UPDATE is issued per source row, keyed by PKSEQ. Numbers are
                    ' concatenated into the SQL text, so each value's string form is what the
                    ' database receives.
                    strSQL = "UPDATE HENY0912 SET "

                    ' H0001 stores the already rounded rate, passed through cm.Round again with
                    ' the same places and mode.
                    strSQL += " H0001 =  " & cm.Round(基礎率1501, 4, MidpointRounding.ToEven)
                    ' Each group's 3-column is always recomputed as 1 − 2 − 4 − 5, with no input
                    ' flag guarding it. For example, 1000 − 300 − 200 − 50 gives H0013 = 450.
                    strSQL += ",H0013 =  " & H0011 - H0012 - H0014 - H0015
                    strSQL += ",H0017 =  " & H0017
                    strSQL += ",H0018 =  " & H0018
                    ' H0021 to H0025 receive the summed H1501 to H1505 lookups, and H0026 to H0028
                    ' take H1506, H1508 and H1509, so no H1507 column is written.
                    strSQL += ",H0021 =  " & Refer2("HENY09F22", "H1501", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H1501", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0022 =  " & H1502
                    strSQL += ",H0023 =  " & Refer2("HENY09F22", "H1503", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H1503", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0024 =  " & Refer2("HENY09F22", "H1504", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H1504", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0025 =  " & Refer2("HENY09F22", "H1505", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H1505", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0026 =  " & H1506
                    strSQL += ",H0027 =  " & H1508
                    strSQL += ",H0028 =  " & H1509
                    strSQL += ",H0033 =  " & H0031 - H0032 - H0034 - H0035
                    strSQL += ",H0037 =  " & H0037
                    strSQL += ",H0038 =  " & H0038
                    ' The group-two lookups H2501 to H2509 fill H0041 to H0048 in the same
                    ' pattern.
                    strSQL += ",H0041 =  " & Refer2("HENY09F22", "H2501", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H2501", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0042 =  " & H2502
                    strSQL += ",H0043 =  " & Refer2("HENY09F22", "H2503", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H2503", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0044 =  " & Refer2("HENY09F22", "H2504", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H2504", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0045 =  " & Refer2("HENY09F22", "H2505", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H2505", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0046 =  " & H2506
                    strSQL += ",H0047 =  " & H2508
                    strSQL += ",H0048 =  " & H2509
                    strSQL += ",H0053 =  " & H0051 - H0052 - H0054 - H0055
                    strSQL += ",H0057 =  " & H0057
                    strSQL += ",H0058 =  " & H0058
                    ' H0061/H0062 hold the first combined totals.
                    strSQL += ",H0061 =  " & H0767
                    strSQL += ",H0062 =  " & H0768
                    ' H0063 is filled only for HCD 001–299, as (H1502 + H1506 − H1509) + (H2502 +
                    ' H2506 − H2509). For example, (100 + 20 − 30) + (50 + 10 − 5) = 145; rows in
                    ' 300–887 get 0.
                    strSQL += ",H0063 =  " & If((dr("tb1_HCD") >= "001" And dr("tb1_HCD") <= "299"), H1502 + H1506 - H1509 + (H2502 + H2506 - H2509), 0)
                    strSQL += ",H0073 =  " & H0071 - H0072 - H0074 - H0075
                    strSQL += ",H0077 =  " & H0077
                    strSQL += ",H0078 =  " & H0078
                    ' The H35xx and H45xx lookups fill H0081–H0088 and H0101–H0108 the same way,
                    ' skipping the 6 position.
                    strSQL += ",H0081 =  " & Refer2("HENY09F22", "H3501", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H3501", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0082 =  " & H3502
                    strSQL += ",H0083 =  " & Refer2("HENY09F22", "H3503", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H3503", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0084 =  " & Refer2("HENY09F22", "H3504", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H3504", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0085 =  " & Refer2("HENY09F22", "H3505", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H3505", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0087 =  " & H3508
                    strSQL += ",H0088 =  " & H3509
                    strSQL += ",H0093 =  " & H0091 - H0092 - H0094 - H0095
                    strSQL += ",H0097 =  " & H0097
                    strSQL += ",H0098 =  " & H0098
                    strSQL += ",H0101 =  " & Refer2("HENY09F22", "H4501", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H4501", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0102 =  " & H4502
                    strSQL += ",H0103 =  " & Refer2("HENY09F22", "H4503", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H4503", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0104 =  " & Refer2("HENY09F22", "H4504", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H4504", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0105 =  " & Refer2("HENY09F22", "H4505", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + Refer2("HENY092F22", "H4505", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    strSQL += ",H0107 =  " & H4508
                    strSQL += ",H0108 =  " & H4509
                    strSQL += ",H0113 =  " & H0111 - H0112 - H0114 - H0115
                    strSQL += ",H0117 =  " & H0117
                    strSQL += ",H0118 =  " & H0118
                    strSQL += ",H0121 =  " & H1069
                    strSQL += ",H0122 =  " & H1070
                    ' H0123 follows the H0063 rule without the 06 columns: H3502 − H3509 + H4502 −
                    ' H4509 for HCD 001–299, and 0 otherwise.
                    strSQL += ",H0123 =  " & If((dr("tb1_HCD") >= "001" And dr("tb1_HCD") <= "299"), H3502 - H3509 + (H4502 - H4509), 0)
                    strSQL += ",H0133 =  " & H0131 - H0132 - H0134 - H0135
                    ' H0136, and later H0166, are rewritten with the values just read, leaving
                    ' them as they were.
                    strSQL += ",H0136 =  " & H0136
                    strSQL += ",H0137 =  " & H0137
                    strSQL += ",H0138 =  " & H0138
                    strSQL += ",H0143 =  " & H0141 - H0142 - H0144 - H0145
                    strSQL += ",H0147 =  " & H0147
                    strSQL += ",H0148 =  " & H0148
                    ' H0151/H0152 receive the third combined total.
                    strSQL += ",H0151 =  " & H0169
                    strSQL += ",H0152 =  " & H0170
                    strSQL += ",H0163 =  " & H0161 - H0162 - H0164 - H0165
                    strSQL += ",H0166 =  " & H0166
                    strSQL += ",H0167 =  " & H0167
                    ' H0168 passes through cm.Round a second time here. This also covers the case
                    ' where 入力フラグ09 is nonzero and the stored H0168 was reused as read.
                    strSQL += ",H0168 =  " & cm.Round(H0168, 0, MidpointRounding.AwayFromZero)
                    strSQL += ",H0173 =  " & H0171 - H0172 - H0174 - H0175
                    strSQL += ",H0177 =  " & H0177
                    strSQL += ",H0178 =  " & H0178
                    ' H0181/H0182 receive the fourth combined total, and H0191/H0192 the grand
                    ' totals.
                    strSQL += ",H0181 =  " & H0181
                    strSQL += ",H0182 =  " & H0182
                    strSQL += ",H0191 =  " & H0191
                    strSQL += ",H0192 =  " & H0192
                    ' This is the ratio of the grand totals to four places. If() evaluates only
                    ' one branch, so H0191 = 0 yields 0 without dividing; for example, H0192 =
                    ' 8000 over H0191 = 10000 passes 0.8 to cm.Round.
                    strSQL += ",H0193 =  " & cm.Round(If(H0191 <> 0D, H0192 / H0191, 0D), 4, MidpointRounding.AwayFromZero)
                    ' Columns not named in SET, such as the inputs and the ten flags, keep their
                    ' stored values.
                    strSQL += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"

                    ' Each row is written as soon as it is computed. The first failure stops the
                    ' loop, and rows updated before it are not revisited here.
                    db.ExecuteSql(strSQL)

                End While

            End If

            ' This is reached after every selected row has been updated, or when no row matched.
            H0802更 = True

            Exit Function

        Catch ex As Exception
            ' The method name is prefixed to the message, and the original exception is kept as
            ' the inner exception, so callers can see which conversion step failed.
            Throw New Exception("H0802更 " + ex.Message, ex)
        Finally
            ' This runs on both the Exit Function path and the exception path, so the reader is
            ' disposed either way.
            If dr IsNot Nothing Then dr.Dispose()
        End Try

    End Function

End Class
