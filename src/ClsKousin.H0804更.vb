' Recomputes the derived count columns of a per-year table (HENY0914 by default) and writes them
' back, one row at a time. H0804更 selects rows for gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, either for a single
' HCD or for every HCD whose 保険者マスタ SEL is 1. For each row it combines three sources: the row's
' own counts, a rate from 基礎率, and further counts that Refer2 fetches from a companion table
' (HENY09F42 by default). Within each group, a 入力フラグ column decides whether the two derived values
' are recalculated or the stored ones are kept. The group results feed subtotals, grand totals and
' a ratio, and all of them go into one UPDATE per row, keyed by PKSEQ.
Imports System.Data.Odbc
Imports System.Web.Script.Serialization
Imports System.Web.Services
Imports System.Data.SqlClient

Partial Public Class ClsKousin

#Region "ファームウェア(健保)"

    ''' <summary>
    ''' H0804検診費用情報
    ''' </summary>
    Public Function H0804更(gikbn1 As Integer, Optional pTbl As String = "HENY0914", Optional pTblF As String = "HENY09F42") As Boolean

        ' dr1 is declared outside the Try so the Finally block can dispose it whether the query
        ' succeeds or throws.
        Dim dr1 As OdbcDataReader = Nothing
        ' strSQL1 holds the SELECT first and is then overwritten with each row's UPDATE text;
        ' reassigning it does not affect dr1, which was created from the earlier string.
        Dim strSQL1 As String = ""
        ' r stays False until the loop finishes, and the Catch always rethrows, so the function
        ' either returns True or throws; it never returns False.
        Dim r As Boolean = False

        ' Every column is aliased with a tb1_ prefix and the loop reads values back by those alias
        ' names, so a column added here must be read as tb1_ plus its name, and dropping one
        ' breaks the matching dr1(...) lookup at run time.
        strSQL1 = "select "
        strSQL1 &= " tb1.PKSEQ as tb1_PKSEQ"
        strSQL1 &= ",tb1.NENDO as tb1_NENDO"
        strSQL1 &= ",tb1.TUKI as tb1_TUKI"
        strSQL1 &= ",tb1.TCD as tb1_TCD"
        strSQL1 &= ",tb1.HCD as tb1_HCD"
        strSQL1 &= ",tb1.DIV as tb1_DIV"
        strSQL1 &= ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL1 &= ",tb1.H0001 as tb1_H0001"
        strSQL1 &= ",tb1.H0011 as tb1_H0011"
        strSQL1 &= ",tb1.H0012 as tb1_H0012"
        strSQL1 &= ",tb1.H0013 as tb1_H0013"
        strSQL1 &= ",tb1.H0014 as tb1_H0014"
        strSQL1 &= ",tb1.H0015 as tb1_H0015"
        strSQL1 &= ",tb1.H0016 as tb1_H0016"
        strSQL1 &= ",tb1.H0017 as tb1_H0017"
        strSQL1 &= ",tb1.H0018 as tb1_H0018"
        strSQL1 &= ",tb1.H0021 as tb1_H0021"
        strSQL1 &= ",tb1.H0022 as tb1_H0022"
        strSQL1 &= ",tb1.H0023 as tb1_H0023"
        strSQL1 &= ",tb1.H0024 as tb1_H0024"
        strSQL1 &= ",tb1.H0025 as tb1_H0025"
        strSQL1 &= ",tb1.H0026 as tb1_H0026"
        strSQL1 &= ",tb1.H0027 as tb1_H0027"
        strSQL1 &= ",tb1.H0028 as tb1_H0028"
        strSQL1 &= ",tb1.H0031 as tb1_H0031"
        strSQL1 &= ",tb1.H0032 as tb1_H0032"
        strSQL1 &= ",tb1.H0033 as tb1_H0033"
        strSQL1 &= ",tb1.H0034 as tb1_H0034"
        strSQL1 &= ",tb1.H0035 as tb1_H0035"
        strSQL1 &= ",tb1.H0036 as tb1_H0036"
        strSQL1 &= ",tb1.H0037 as tb1_H0037"
        strSQL1 &= ",tb1.H0038 as tb1_H0038"
        strSQL1 &= ",tb1.H0041 as tb1_H0041"
        strSQL1 &= ",tb1.H0042 as tb1_H0042"
        strSQL1 &= ",tb1.H0043 as tb1_H0043"
        strSQL1 &= ",tb1.H0044 as tb1_H0044"
        strSQL1 &= ",tb1.H0045 as tb1_H0045"
        strSQL1 &= ",tb1.H0046 as tb1_H0046"
        strSQL1 &= ",tb1.H0047 as tb1_H0047"
        strSQL1 &= ",tb1.H0048 as tb1_H0048"
        strSQL1 &= ",tb1.H0051 as tb1_H0051"
        strSQL1 &= ",tb1.H0052 as tb1_H0052"
        strSQL1 &= ",tb1.H0053 as tb1_H0053"
        strSQL1 &= ",tb1.H0054 as tb1_H0054"
        strSQL1 &= ",tb1.H0055 as tb1_H0055"
        strSQL1 &= ",tb1.H0056 as tb1_H0056"
        strSQL1 &= ",tb1.H0057 as tb1_H0057"
        strSQL1 &= ",tb1.H0058 as tb1_H0058"
        strSQL1 &= ",tb1.H0061 as tb1_H0061"
        strSQL1 &= ",tb1.H0062 as tb1_H0062"
        strSQL1 &= ",tb1.H0063 as tb1_H0063"
        strSQL1 &= ",tb1.H0071 as tb1_H0071"
        strSQL1 &= ",tb1.H0072 as tb1_H0072"
        strSQL1 &= ",tb1.H0073 as tb1_H0073"
        strSQL1 &= ",tb1.H0074 as tb1_H0074"
        strSQL1 &= ",tb1.H0075 as tb1_H0075"
        strSQL1 &= ",tb1.H0077 as tb1_H0077"
        strSQL1 &= ",tb1.H0078 as tb1_H0078"
        strSQL1 &= ",tb1.H0081 as tb1_H0081"
        strSQL1 &= ",tb1.H0082 as tb1_H0082"
        strSQL1 &= ",tb1.H0083 as tb1_H0083"
        strSQL1 &= ",tb1.H0084 as tb1_H0084"
        strSQL1 &= ",tb1.H0085 as tb1_H0085"
        strSQL1 &= ",tb1.H0087 as tb1_H0087"
        strSQL1 &= ",tb1.H0088 as tb1_H0088"
        strSQL1 &= ",tb1.H0091 as tb1_H0091"
        strSQL1 &= ",tb1.H0092 as tb1_H0092"
        strSQL1 &= ",tb1.H0093 as tb1_H0093"
        strSQL1 &= ",tb1.H0094 as tb1_H0094"
        strSQL1 &= ",tb1.H0095 as tb1_H0095"
        strSQL1 &= ",tb1.H0097 as tb1_H0097"
        strSQL1 &= ",tb1.H0098 as tb1_H0098"
        strSQL1 &= ",tb1.H0101 as tb1_H0101"
        strSQL1 &= ",tb1.H0102 as tb1_H0102"
        strSQL1 &= ",tb1.H0103 as tb1_H0103"
        strSQL1 &= ",tb1.H0104 as tb1_H0104"
        strSQL1 &= ",tb1.H0105 as tb1_H0105"
        strSQL1 &= ",tb1.H0107 as tb1_H0107"
        strSQL1 &= ",tb1.H0108 as tb1_H0108"
        strSQL1 &= ",tb1.H0111 as tb1_H0111"
        strSQL1 &= ",tb1.H0112 as tb1_H0112"
        strSQL1 &= ",tb1.H0113 as tb1_H0113"
        strSQL1 &= ",tb1.H0114 as tb1_H0114"
        strSQL1 &= ",tb1.H0115 as tb1_H0115"
        strSQL1 &= ",tb1.H0117 as tb1_H0117"
        strSQL1 &= ",tb1.H0118 as tb1_H0118"
        strSQL1 &= ",tb1.H0121 as tb1_H0121"
        strSQL1 &= ",tb1.H0122 as tb1_H0122"
        strSQL1 &= ",tb1.H0123 as tb1_H0123"
        strSQL1 &= ",tb1.H0131 as tb1_H0131"
        strSQL1 &= ",tb1.H0132 as tb1_H0132"
        strSQL1 &= ",tb1.H0133 as tb1_H0133"
        strSQL1 &= ",tb1.H0134 as tb1_H0134"
        strSQL1 &= ",tb1.H0135 as tb1_H0135"
        strSQL1 &= ",tb1.H0136 as tb1_H0136"
        strSQL1 &= ",tb1.H0137 as tb1_H0137"
        strSQL1 &= ",tb1.H0138 as tb1_H0138"
        strSQL1 &= ",tb1.H0141 as tb1_H0141"
        strSQL1 &= ",tb1.H0142 as tb1_H0142"
        strSQL1 &= ",tb1.H0143 as tb1_H0143"
        strSQL1 &= ",tb1.H0144 as tb1_H0144"
        strSQL1 &= ",tb1.H0145 as tb1_H0145"
        strSQL1 &= ",tb1.H0146 as tb1_H0146"
        strSQL1 &= ",tb1.H0147 as tb1_H0147"
        strSQL1 &= ",tb1.H0148 as tb1_H0148"
        strSQL1 &= ",tb1.H0151 as tb1_H0151"
        strSQL1 &= ",tb1.H0152 as tb1_H0152"
        strSQL1 &= ",tb1.H0161 as tb1_H0161"
        strSQL1 &= ",tb1.H0162 as tb1_H0162"
        strSQL1 &= ",tb1.H0163 as tb1_H0163"
        strSQL1 &= ",tb1.H0164 as tb1_H0164"
        strSQL1 &= ",tb1.H0165 as tb1_H0165"
        strSQL1 &= ",tb1.H0166 as tb1_H0166"
        strSQL1 &= ",tb1.H0167 as tb1_H0167"
        strSQL1 &= ",tb1.H0168 as tb1_H0168"
        strSQL1 &= ",tb1.H0171 as tb1_H0171"
        strSQL1 &= ",tb1.H0172 as tb1_H0172"
        strSQL1 &= ",tb1.H0173 as tb1_H0173"
        strSQL1 &= ",tb1.H0174 as tb1_H0174"
        strSQL1 &= ",tb1.H0175 as tb1_H0175"
        strSQL1 &= ",tb1.H0176 as tb1_H0176"
        strSQL1 &= ",tb1.H0177 as tb1_H0177"
        strSQL1 &= ",tb1.H0178 as tb1_H0178"
        strSQL1 &= ",tb1.H0181 as tb1_H0181"
        strSQL1 &= ",tb1.H0182 as tb1_H0182"
        strSQL1 &= ",tb1.H0191 as tb1_H0191"
        strSQL1 &= ",tb1.H0192 as tb1_H0192"
        strSQL1 &= ",tb1.H0193 as tb1_H0193"
        ' Each of the ten 入力フラグ columns governs one group of derived values below: 0 means
        ' recompute from the counts, and any other value means the stored pair is read and written
        ' back as it was.
        strSQL1 &= ",tb1.入力フラグ01 as tb1_入力フラグ01"
        strSQL1 &= ",tb1.入力フラグ02 as tb1_入力フラグ02"
        strSQL1 &= ",tb1.入力フラグ03 as tb1_入力フラグ03"
        strSQL1 &= ",tb1.入力フラグ04 as tb1_入力フラグ04"
        strSQL1 &= ",tb1.入力フラグ05 as tb1_入力フラグ05"
        strSQL1 &= ",tb1.入力フラグ06 as tb1_入力フラグ06"
        strSQL1 &= ",tb1.入力フラグ07 as tb1_入力フラグ07"
        strSQL1 &= ",tb1.入力フラグ08 as tb1_入力フラグ08"
        strSQL1 &= ",tb1.入力フラグ09 as tb1_入力フラグ09"
        strSQL1 &= ",tb1.入力フラグ10 as tb1_入力フラグ10"

        ' pTbl is both the source here and the target of every UPDATE below, so rows are always
        ' rewritten in the same table they were read from.
        strSQL1 &= " from " & pTbl & " as tb1"
        ' gﾈﾝﾄﾞ goes in as a quoted string and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ as a bare value. gikbn1 chooses the
        ' HCD filter: with 0 only HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ qualifies, and with 1 every HCD whose 保険者マスタ
        ' row (same TCD and HCD) has SEL = 1 qualifies. Any other value matches nothing, so no row
        ' is updated and the method still returns True. The 001 to 887 HCD range applies on top of
        ' either case.
        strSQL1 &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
            & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
            & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1)) " _
            & " and  tb1.HCD between 001 and 887 "

        Try

            ' The reader is walked row by row, and each row's UPDATE is executed inside the loop
            ' before the next Read.
            dr1 = db.ExecuteSql2(strSQL1)

            ' When no row matches, the loop is skipped and the method returns True without writing
            ' anything.
            If dr1.HasRows = True Then

                ' Each row is handled on its own. WH0001 (computed just above the raw counts)
                ' depends on HCD. Compared with the strings "001"–"299", it takes 率 from 基礎率 for
                ' gﾈﾝﾄﾞ with 区分コード 01, and with "300"–"887" it takes 区分コード 05. Any other HCD gives
                ' 0. Cm.Round is passed 4 and ToEven.
                Do While dr1.Read

                    '保険者率A
                    Dim WH0001 As Decimal = Cm.Round(If(dr1("tb1_HCD") >= "001" And dr1("tb1_HCD") <= "299", Me.Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 01", ""), If(dr1("tb1_HCD") >= "300" And dr1("tb1_HCD") <= "887", Me.Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 0)), 4, MidpointRounding.ToEven)
                    ' These are the first group's raw counts. H0013 is never read; it is rewritten
                    ' from H0011, H0012, H0014 and H0015 in the UPDATE.
                    Dim WH0011 As Decimal = CDec(dr1("tb1_H0011"))
                    Dim WH0012 As Decimal = CDec(dr1("tb1_H0012"))
                    Dim WH0014 As Decimal = CDec(dr1("tb1_H0014"))
                    Dim WH0015 As Decimal = CDec(dr1("tb1_H0015"))
                    Dim WH0016 As Decimal = CDec(dr1("tb1_H0016"))
                    ' The H1 set comes from pTblF, matched on the current row's NENDO (quoted),
                    ' TCD and HCD (bare). Each column is a separate Refer2 call, and H1141 and
                    ' H1143–H1145 are looked up again inline while the UPDATE is built.
                    Dim WH1142 As Decimal = Me.Refer2(pTblF, "H1142", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    Dim WH1146 As Decimal = Me.Refer2(pTblF, "H1146", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    Dim WH1148 As Decimal = Me.Refer2(pTblF, "H1148", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    Dim WH1149 As Decimal = Me.Refer2(pTblF, "H1149", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '保険者率B
                    Dim WH0031 As Decimal = CDec(dr1("tb1_H0031"))
                    ' H0031, H0032, H0034 and H0035 give H0033, while H0031, H0034 and H0036 feed
                    ' the 入力フラグ02 pair.
                    Dim WH0032 As Decimal = CDec(dr1("tb1_H0032"))
                    Dim WH0034 As Decimal = CDec(dr1("tb1_H0034"))
                    Dim WH0035 As Decimal = CDec(dr1("tb1_H0035"))
                    Dim WH0036 As Decimal = CDec(dr1("tb1_H0036"))
                    ' The H2 set uses the same lookup pattern. WH2148 and WH2149 feed the 合計１
                    ' totals as well as the written H0047 and H0048.
                    Dim WH2142 As Decimal = Me.Refer2(pTblF, "H2142", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    Dim WH2146 As Decimal = Me.Refer2(pTblF, "H2146", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    Dim WH2148 As Decimal = Me.Refer2(pTblF, "H2148", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    Dim WH2149 As Decimal = Me.Refer2(pTblF, "H2149", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '共済組合員数A
                    Dim WH0051 As Decimal = CDec(dr1("tb1_H0051"))
                    ' These counts give H0053 and the 入力フラグ03 pair.
                    Dim WH0052 As Decimal = CDec(dr1("tb1_H0052"))
                    Dim WH0054 As Decimal = CDec(dr1("tb1_H0054"))
                    Dim WH0055 As Decimal = CDec(dr1("tb1_H0055"))
                    Dim WH0056 As Decimal = CDec(dr1("tb1_H0056"))
                    '共済被扶養者数A
                    Dim WH0071 As Decimal = CDec(dr1("tb1_H0071"))
                    ' These counts give H0073 and the 入力フラグ04 pair.
                    Dim WH0072 As Decimal = CDec(dr1("tb1_H0072"))
                    Dim WH0074 As Decimal = CDec(dr1("tb1_H0074"))
                    Dim WH0075 As Decimal = CDec(dr1("tb1_H0075"))
                    ' Only H3142, H3148 and H3149 are held in variables; H3141 and H3143–H3145 are
                    ' fetched inline in the UPDATE.
                    Dim WH3142 As Decimal = Me.Refer2(pTblF, "H3142", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    Dim WH3148 As Decimal = Me.Refer2(pTblF, "H3148", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    Dim WH3149 As Decimal = Me.Refer2(pTblF, "H3149", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '共済組合員数B
                    Dim WH0091 As Decimal = CDec(dr1("tb1_H0091"))
                    ' These counts give H0093 and the 入力フラグ05 pair.
                    Dim WH0092 As Decimal = CDec(dr1("tb1_H0092"))
                    Dim WH0094 As Decimal = CDec(dr1("tb1_H0094"))
                    Dim WH0095 As Decimal = CDec(dr1("tb1_H0095"))
                    ' The H4 set follows the H3 pattern: three columns are cached here, and H4141
                    ' and H4143–H4145 are fetched inline later.
                    Dim WH4142 As Decimal = Me.Refer2(pTblF, "H4142", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    Dim WH4148 As Decimal = Me.Refer2(pTblF, "H4148", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    Dim WH4149 As Decimal = Me.Refer2(pTblF, "H4149", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '共済被扶養者数B
                    Dim WH0111 As Decimal = CDec(dr1("tb1_H0111"))
                    ' These counts give H0113 and the 入力フラグ06 pair.
                    Dim WH0112 As Decimal = CDec(dr1("tb1_H0112"))
                    Dim WH0114 As Decimal = CDec(dr1("tb1_H0114"))
                    Dim WH0115 As Decimal = CDec(dr1("tb1_H0115"))
                    '対象者数
                    Dim WH0131 As Decimal = CDec(dr1("tb1_H0131"))
                    ' These are the raw counts for the groups written as H0133 to H0178. H0136 and
                    ' H0166 are only copied back unchanged; the others feed differences and
                    ' flag-controlled values.
                    Dim WH0132 As Decimal = CDec(dr1("tb1_H0132"))
                    Dim WH0134 As Decimal = CDec(dr1("tb1_H0134"))
                    Dim WH0135 As Decimal = CDec(dr1("tb1_H0135"))
                    Dim WH0136 As Decimal = CDec(dr1("tb1_H0136"))
                    Dim WH0141 As Decimal = CDec(dr1("tb1_H0141"))
                    Dim WH0142 As Decimal = CDec(dr1("tb1_H0142"))
                    Dim WH0144 As Decimal = CDec(dr1("tb1_H0144"))
                    Dim WH0145 As Decimal = CDec(dr1("tb1_H0145"))
                    Dim WH0146 As Decimal = CDec(dr1("tb1_H0146"))
                    Dim WH0161 As Decimal = CDec(dr1("tb1_H0161"))
                    Dim WH0162 As Decimal = CDec(dr1("tb1_H0162"))
                    Dim WH0164 As Decimal = CDec(dr1("tb1_H0164"))
                    Dim WH0165 As Decimal = CDec(dr1("tb1_H0165"))
                    Dim WH0166 As Decimal = CDec(dr1("tb1_H0166"))
                    Dim WH0171 As Decimal = CDec(dr1("tb1_H0171"))
                    Dim WH0172 As Decimal = CDec(dr1("tb1_H0172"))
                    Dim WH0174 As Decimal = CDec(dr1("tb1_H0174"))
                    Dim WH0175 As Decimal = CDec(dr1("tb1_H0175"))
                    Dim WH0176 As Decimal = CDec(dr1("tb1_H0176"))
                    '被保険者・検診数B
                    Dim WH0017 As Decimal = If(dr1("tb1_入力フラグ01") = 0, WH0011 - WH0014, dr1("tb1_H0017"))
                    ' With 入力フラグ01 = 0 both values above and here are derived. For example, H0011
                    ' = 120, H0014 = 20, H0012 = 30 and H0016 = 5 give WH0017 = 100 and WH0018 =
                    ' 35. With any other flag value, the stored H0017 and H0018 are kept and
                    ' written back unchanged.
                    Dim WH0018 As Decimal = If(dr1("tb1_入力フラグ01") = 0, WH0012 + WH0016, dr1("tb1_H0018"))
                    '共済組合員・検診数B
                    Dim WH0037 As Decimal = If(dr1("tb1_入力フラグ02") = 0, WH0031 - WH0034, dr1("tb1_H0037"))
                    ' WH0038 is 80 % of WH0037, rounded with 0 digits and
                    ' MidpointRounding.AwayFromZero, plus WH0036. For example, WH0037 = 7 gives
                    ' 5.6 before rounding. For whole-number WH0037 the product never ends in .5,
                    ' so the midpoint mode only matters for fractional input.
                    Dim WH0038 As Decimal = If(dr1("tb1_入力フラグ02") = 0, Cm.Round(WH0037 * 8 / 10, 0, MidpointRounding.AwayFromZero) + WH0036, dr1("tb1_H0038"))
                    '共済組合員被扶養者・検診数B
                    Dim WH0057 As Decimal = If(dr1("tb1_入力フラグ03") = 0, WH0051 - WH0054, dr1("tb1_H0057"))
                    ' The 入力フラグ03 pair follows the same rule as the 入力フラグ02 pair, with WH0051,
                    ' WH0054 and WH0056 in place of WH0031, WH0034 and WH0036.
                    Dim WH0058 As Decimal = If(dr1("tb1_入力フラグ03") = 0, Cm.Round(WH0057 * 8 / 10, 0, MidpointRounding.AwayFromZero) + WH0056, dr1("tb1_H0058"))
                    '合計１
                    Dim WH0061 As Decimal = WH0017 + WH1148 + WH0037 + WH2148 + WH0057
                    ' 合計１ adds the three flag-controlled groups and the H1148/H2148 or H1149/H2149
                    ' lookups. It must therefore come after those pairs, and it feeds H0061/H0062
                    ' and the grand totals.
                    Dim WH0062 As Decimal = WH0018 + WH1149 + WH0038 + WH2149 + WH0058
                    '共済組合員・検診数C
                    Dim WH0077 As Decimal = If(dr1("tb1_入力フラグ04") = 0, WH0071 - WH0074, dr1("tb1_H0077"))
                    ' For the 入力フラグ04 and 05 groups the second value is simply the group's second
                    ' raw count, with no 80 % factor and no addition.
                    Dim WH0078 As Decimal = If(dr1("tb1_入力フラグ04") = 0, WH0072, dr1("tb1_H0078"))
                    '共済組合員被扶養者・検診数C
                    Dim WH0097 As Decimal = If(dr1("tb1_入力フラグ05") = 0, WH0091 - WH0094, dr1("tb1_H0097"))
                    Dim WH0098 As Decimal = If(dr1("tb1_入力フラグ05") = 0, WH0092, dr1("tb1_H0098"))
                    '任継被保険者・検診数B
                    Dim WH0117 As Decimal = If(dr1("tb1_入力フラグ06") = 0, WH0111 - WH0114, dr1("tb1_H0117"))
                    ' The 入力フラグ06 pair follows the same pattern: the first value is H0111 − H0114,
                    ' and the second is H0112 as read.
                    Dim WH0118 As Decimal = If(dr1("tb1_入力フラグ06") = 0, WH0112, dr1("tb1_H0118"))
                    '合計２
                    Dim WH0121 As Decimal = WH0077 + WH3148 + WH0097 + WH4148 + WH0117
                    ' 合計２ adds the three groups above and the H3/H4 lookups in the same way 合計１
                    ' does.
                    Dim WH0122 As Decimal = WH0078 + WH3149 + WH0098 + WH4149 + WH0118
                    '任継被保険者・検診数Ｆ
                    Dim WH0137 As Decimal = If(dr1("tb1_入力フラグ07") = 0, WH0131 - WH0134, dr1("tb1_H0137"))
                    ' WH0138 adds two separately rounded parts: 80 % of WH0137, and WH0137 ×
                    ' WH0001. With WH0137 = 50 and WH0001 = 0.1234, the parts are 40 and 6.17
                    ' before rounding. Because each part is rounded on its own, the result can
                    ' differ from rounding 50 × 0.9234 once.
                    Dim WH0138 As Decimal = If(dr1("tb1_入力フラグ07") = 0, Cm.Round(WH0137 * 8 / 10, 0, MidpointRounding.AwayFromZero) + Cm.Round(WH0137 * WH0001, 0, MidpointRounding.AwayFromZero), dr1("tb1_H0138"))
                    '任継被扶養者検診数Ｆ
                    Dim WH0147 As Decimal = If(dr1("tb1_入力フラグ08") = 0, WH0141 - WH0144, dr1("tb1_H0147"))
                    ' The 入力フラグ08 pair has the same shape as the first group: a difference, and a
                    ' sum of the second and sixth counts.
                    Dim WH0148 As Decimal = If(dr1("tb1_入力フラグ08") = 0, WH0142 + WH0146, dr1("tb1_H0148"))
                    '任継合計
                    Dim WH0151 As Decimal = WH0137 + WH0147
                    ' 任継合計 uses only the two flag-controlled groups above; no Refer2 values enter
                    ' it.
                    Dim WH0152 As Decimal = WH0138 + WH0148
                    '市町村分該当者数Ｋ
                    Dim WH0167 As Decimal = If(dr1("tb1_入力フラグ09") = 0, WH0161 - WH0164, dr1("tb1_H0167"))
                    ' Unlike WH0138, WH0168 rounds a single product, WH0167 × (0.8 + WH0001). For
                    ' example, WH0167 = 100 and WH0001 = 0.1234 give 92.34 before rounding.
                    Dim WH0168 As Decimal = If(dr1("tb1_入力フラグ09") = 0, Cm.Round(WH0167 * (0.8 + WH0001), 0, MidpointRounding.AwayFromZero), dr1("tb1_H0168"))
                    '国保組合分該当者数Ｋ
                    Dim WH0177 As Decimal = If(dr1("tb1_入力フラグ10") = 0, WH0171 - WH0174, dr1("tb1_H0177"))
                    ' The 入力フラグ10 pair adds the second and sixth counts, like the 入力フラグ08 pair.
                    Dim WH0178 As Decimal = If(dr1("tb1_入力フラグ10") = 0, WH0172 + WH0176, dr1("tb1_H0178"))
                    '該当者数合計
                    Dim WH0181 As Decimal = WH0167 + WH0177
                    ' Both grand totals below add the four subtotals. WH0191 later becomes the
                    ' divisor of H0193, so the two must stay built from parallel terms.
                    Dim WH0182 As Decimal = WH0168 + WH0178
                    '総合計A
                    Dim WH0191 As Decimal = WH0061 + WH0121 + WH0151 + WH0181
                    '総合計B
                    Dim WH0192 As Decimal = WH0062 + WH0122 + WH0152 + WH0182

                    '-----------------------------------
                    '検診費用情報テーブル・更新
                    '-----------------------------------
                    '制度
                    strSQL1 = "UPDATE " & pTbl & " SET "
                    ' The UPDATE starts just above. H0001 stores WH0001 passed through Cm.Round
                    ' again with the same 4 and ToEven arguments it was given when read.
                    strSQL1 &= " H0001 =  " & Cm.Round(WH0001, 4, MidpointRounding.ToEven)
                    '対象者数Ａ
                    strSQL1 &= ",H0013 =  " & (WH0011 - WH0012 - WH0014 - WH0015)
                    '被保険者・検診数Ａ
                    strSQL1 &= ",H0017 =  " & WH0017
                    strSQL1 &= ",H0018 =  " & WH0018
                    '健保組合
                    '対象者数Ｂ
                    strSQL1 &= ",H0021 =  " & Refer2(pTblF, "H1141", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '該当者のうち
                    '一般該当者数
                    strSQL1 &= ",H0022 =  " & WH1142
                    '特定内臓脂肪蓄積者
                    strSQL1 &= ",H0023 =  " & Refer2(pTblF, "H1143", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '要経過観察者
                    strSQL1 &= ",H0024 =  " & Refer2(pTblF, "H1144", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '受診勧奨対象者
                    strSQL1 &= ",H0025 =  " & Refer2(pTblF, "H1145", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '結果が不明な者のうち
                    '程度以上
                    strSQL1 &= ",H0026 =  " & WH1146
                    '過程度未満
                    strSQL1 &= ",H0027 =  " & WH1148
                    '不明
                    strSQL1 &= ",H0028 =  " & WH1149
                    '共済組合員
                    '対象者数Ｂ
                    strSQL1 &= ",H0033 =  " & (WH0031 - WH0032 - WH0034 - WH0035)
                    '組合員・検診数Ｂ
                    strSQL1 &= ",H0037 =  " & WH0037
                    ' H0033 above, like H0013, is the group's first count minus its second, fourth
                    ' and fifth counts, and is recomputed whatever the flag.
                    strSQL1 &= ",H0038 =  " & WH0038
                    '該当者のうち
                    '一般該当者数
                    strSQL1 &= ",H0041 =  " & Refer2(pTblF, "H2141", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    ' H0041–H0045 mix a cached value (H2142) with inline Refer2 lookups (H2141,
                    ' H2143–H2145), all using the same row condition.
                    strSQL1 &= ",H0042 =  " & WH2142
                    '特定内臓脂肪蓄積者
                    strSQL1 &= ",H0043 =  " & Refer2(pTblF, "H2143", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '要経過観察者
                    strSQL1 &= ",H0044 =  " & Refer2(pTblF, "H2144", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '受診勧奨対象者
                    strSQL1 &= ",H0045 =  " & Refer2(pTblF, "H2145", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '結果が不明な者のうち
                    '程度以上
                    strSQL1 &= ",H0046 =  " & WH2146
                    '過程度未満
                    strSQL1 &= ",H0047 =  " & WH2148
                    '不明
                    strSQL1 &= ",H0048 =  " & WH2149
                    '共済組合員被扶養者
                    '対象者数Ｂ
                    strSQL1 &= ",H0053 =  " & (WH0051 - WH0052 - WH0054 - WH0055)
                    '組合員被扶養者・検診数Ｂ
                    strSQL1 &= ",H0057 =  " & WH0057
                    strSQL1 &= ",H0058 =  " & WH0058
                    '該当者のうち
                    '一般該当者数
                    strSQL1 &= ",H0061 =  " & WH0061
                    ' H0061/H0062 take the 合計１ totals. H0063 below is filled only for HCD
                    ' "001"–"299" and is 0 otherwise: WH1142 + WH1146 − WH1149 plus the same terms
                    ' from the H2 set. For example, 10 + 4 − 1 + (6 + 2 − 1) = 20.
                    strSQL1 &= ",H0062 =  " & WH0062
                    '健診結果が不明な者のうち
                    '程度以上
                    strSQL1 &= ",H0063 =  " & If(dr1("tb1_HCD") >= "001" And dr1("tb1_HCD") <= "299", WH1142 + WH1146 - WH1149 + (WH2142 + WH2146 - WH2149), 0)
                    '被扶保険者
                    '対象者数Ｄ
                    strSQL1 &= ",H0073 =  " & (WH0071 - WH0072 - WH0074 - WH0075)
                    '対象者・検診数Ｃ
                    strSQL1 &= ",H0077 =  " & WH0077
                    strSQL1 &= ",H0078 =  " & WH0078
                    '該当者のうち
                    '一般該当者数
                    strSQL1 &= ",H0081 =  " & Refer2(pTblF, "H3141", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    ' H0081–H0085 repeat the lookup pattern for the H3 set. This group has no
                    ' H3146 counterpart, so no H0086 is written.
                    strSQL1 &= ",H0082 =  " & WH3142
                    '特定内臓脂肪蓄積者
                    strSQL1 &= ",H0083 =  " & Refer2(pTblF, "H3143", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '要経過観察者
                    strSQL1 &= ",H0084 =  " & Refer2(pTblF, "H3144", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '受診勧奨対象者
                    strSQL1 &= ",H0085 =  " & Refer2(pTblF, "H3145", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '健診結果が不明な者のうち
                    '過程度未満
                    strSQL1 &= ",H0087 =  " & WH3148
                    '不明
                    strSQL1 &= ",H0088 =  " & WH3149
                    ' H0093 follows the same rule as H0013, H0033, H0053, H0073, H0113, H0133,
                    ' H0143, H0163 and H0173: first count minus second, fourth and fifth. For
                    ' example, 100 − 10 − 5 − 3 = 82. These are recomputed regardless of any
                    ' 入力フラグ.
                    strSQL1 &= ",H0093 =  " & (WH0091 - WH0092 - WH0094 - WH0095)
                    '保険者・検診数Ｃ
                    strSQL1 &= ",H0097 =  " & WH0097
                    strSQL1 &= ",H0098 =  " & WH0098
                    '該当者のうち
                    '一般該当者数
                    strSQL1 &= ",H0101 =  " & Refer2(pTblF, "H4141", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    ' The H4 set mirrors the H3 set, and likewise writes no H0106.
                    strSQL1 &= ",H0102 =  " & WH4142
                    '特定内臓脂肪蓄積者
                    strSQL1 &= ",H0103 =  " & Refer2(pTblF, "H4143", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '要経過観察者
                    strSQL1 &= ",H0104 =  " & Refer2(pTblF, "H4144", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '受診勧奨対象者
                    strSQL1 &= ",H0105 =  " & Refer2(pTblF, "H4145", "NENDO = '" & dr1("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr1("tb1_TCD") & " And " & "HCD" & " = " & dr1("tb1_HCD"), "")
                    '健診結果が不明な者のうち
                    '過程度未満
                    strSQL1 &= ",H0107 =  " & WH4148
                    '不明
                    strSQL1 &= ",H0108 =  " & WH4149
                    strSQL1 &= ",H0113 =  " & (WH0111 - WH0112 - WH0114 - WH0115)
                    '任継被保険者・検診数Ｉ
                    strSQL1 &= ",H0117 =  " & WH0117
                    strSQL1 &= ",H0118 =  " & WH0118
                    '該当者のうち
                    '一般該当者数
                    strSQL1 &= ",H0121 =  " & WH0121
                    ' H0121/H0122 take 合計２. H0123 below is, like H0063, filled only for HCD
                    ' "001"–"299": WH3142 − WH3149 + (WH4142 − WH4149), and 0 otherwise.
                    strSQL1 &= ",H0122 =  " & WH0122
                    '任継被扶養者
                    strSQL1 &= ",H0123 =  " & If(dr1("tb1_HCD") >= "001" And dr1("tb1_HCD") <= "299", WH3142 - WH3149 + (WH4142 - WH4149), 0)
                    strSQL1 &= ",H0133 =  " & (WH0131 - WH0132 - WH0134 - WH0135)
                    ' H0136 is written back exactly as read, as is H0166 further down.
                    strSQL1 &= ",H0136 =  " & WH0136
                    '任継被保険者・検診数Ｆ
                    strSQL1 &= ",H0137 =  " & WH0137
                    ' H0137/H0138 receive the 入力フラグ07 pair, either recomputed or as stored.
                    strSQL1 &= ",H0138 =  " & WH0138
                    strSQL1 &= ",H0143 =  " & (WH0141 - WH0142 - WH0144 - WH0145)
                    '任継被扶養者検診数Ｆ
                    strSQL1 &= ",H0147 =  " & WH0147
                    strSQL1 &= ",H0148 =  " & WH0148
                    '任意継続被保険者の合計
                    strSQL1 &= ",H0151 =  " & WH0151
                    strSQL1 &= ",H0152 =  " & WH0152
                    '国保組合被用者
                    strSQL1 &= ",H0163 =  " & (WH0161 - WH0162 - WH0164 - WH0165)
                    strSQL1 &= ",H0166 =  " & WH0166
                    strSQL1 &= ",H0167 =  " & WH0167
                    ' WH0168 is passed through Cm.Round again. With 入力フラグ09 = 0 it already went
                    ' through the same call, while with any other flag the stored H0168 goes
                    ' through it here before being written back.
                    strSQL1 &= ",H0168 =  " & Cm.Round(WH0168, 0, MidpointRounding.AwayFromZero)
                    '国保組合国保組合被扶養者
                    strSQL1 &= ",H0173 =  " & (WH0171 - WH0172 - WH0174 - WH0175)
                    strSQL1 &= ",H0177 =  " & WH0177
                    ' H0177/H0178 receive the 入力フラグ10 pair.
                    strSQL1 &= ",H0178 =  " & WH0178
                    '国保組合国保合計
                    strSQL1 &= ",H0181 =  " & WH0181
                    strSQL1 &= ",H0182 =  " & WH0182
                    '総合計
                    strSQL1 &= ",H0191 =  " & WH0191
                    ' H0191/H0192 store the grand totals that the ratio below is derived from.
                    strSQL1 &= ",H0192 =  " & WH0192
                    '検診率
                    strSQL1 &= ",H0193 =  " & Cm.Round(If(WH0191 <> 0, WH0192 / WH0191, 0), 4, MidpointRounding.AwayFromZero)
                    ' H0193 is WH0192 / WH0191 passed to Cm.Round with 4 and AwayFromZero, or 0
                    ' when WH0191 is 0 so the division is never attempted; for example, 150 / 200
                    ' gives 0.75. The WHERE on PKSEQ limits the UPDATE to the current row.
                    strSQL1 += " where PKSEQ = " & dr1("tb1_PKSEQ") & ";"

                    ' Each row's UPDATE is issued on its own inside the loop; this method opens no
                    ' transaction around them.
                    Call db.ExecuteSql(strSQL1)

                Loop

            End If

            ' This line is reached only after the last row has been read and updated without an
            ' exception.
            r = True

        Catch ex As Exception
            ' Any failure is rethrown with the method name prefixed and the original kept as the
            ' inner exception, whether it comes from a conversion, a Refer2 lookup or an UPDATE.
            Throw New Exception("H0804更 " & ex.Message, ex)
        Finally
            ' The reader is disposed on both the success path and the exception path.
            If dr1 IsNot Nothing Then dr1.Dispose()
        End Try

        Return r

    End Function

#End Region

End Class
