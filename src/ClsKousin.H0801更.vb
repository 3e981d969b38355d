Option Explicit On
Option Strict Off

Imports System.Data.Odbc
Imports System.Math

Partial Public Class ClsKousin

    ''' <summary>
    ''' Recalculates the year's HENY091 rows for the current prefecture. gikbn1 = 0 processes only
    ''' the current insurer; gikbn1 = 1 processes every insurer whose 保険者マスタ row has SEL = 1. Any
    ''' other value matches no rows, so nothing is updated and the method still returns True.
    ''' </summary>
    Public Function H0801更(ByVal gikbn1 As Integer) As Boolean
        Dim myReader As OdbcDataReader = Nothing
        ' BtnResult starts False, but every failure is rethrown from the Catch block, so Return is
        ' reached only after it has been set to True. A normal exit therefore always reports True.
        Dim BtnResult As Boolean = False
        Dim StrSql As String = ""
        ' UPSQL is rebuilt from "UPDATE HENY091 SET " at the start of each loop pass, so no SET
        ' clause from an earlier row carries into the next row's statement.
        Dim UPSQL As String = ""
        ' Every column is given a tb1_ alias, and the loop reads values only through those alias
        ' names. A column read below with myReader.Item must appear in this list under its alias,
        ' because the reader throws when asked for a name it does not have.
        StrSql = "select "
        StrSql = StrSql & " tb1.PKSEQ as tb1_PKSEQ"
        StrSql = StrSql & ",tb1.NENDO as tb1_NENDO"
        StrSql = StrSql & ",tb1.TUKI as tb1_TUKI"
        StrSql = StrSql & ",tb1.TCD as tb1_TCD"
        StrSql = StrSql & ",tb1.HCD as tb1_HCD"
        StrSql = StrSql & ",tb1.DIV as tb1_DIV"
        StrSql = StrSql & ",tb1.CHKKEY as tb1_CHKKEY"
        StrSql = StrSql & ",tb1.H0001 as tb1_H0001"
        StrSql = StrSql & ",tb1.H0011 as tb1_H0011"
        StrSql = StrSql & ",tb1.H0012 as tb1_H0012"
        StrSql = StrSql & ",tb1.H0013 as tb1_H0013"
        StrSql = StrSql & ",tb1.H0014 as tb1_H0014"
        StrSql = StrSql & ",tb1.H0015 as tb1_H0015"
        StrSql = StrSql & ",tb1.H0016 as tb1_H0016"
        StrSql = StrSql & ",tb1.H0017 as tb1_H0017"
        StrSql = StrSql & ",tb1.H0018 as tb1_H0018"
        StrSql = StrSql & ",tb1.H0019 as tb1_H0019"
        StrSql = StrSql & ",tb1.H0021 as tb1_H0021"
        StrSql = StrSql & ",tb1.H0022 as tb1_H0022"
        StrSql = StrSql & ",tb1.H0023 as tb1_H0023"
        StrSql = StrSql & ",tb1.H0024 as tb1_H0024"
        StrSql = StrSql & ",tb1.H0025 as tb1_H0025"
        StrSql = StrSql & ",tb1.H0026 as tb1_H0026"
        StrSql = StrSql & ",tb1.H0027 as tb1_H0027"
        StrSql = StrSql & ",tb1.H0028 as tb1_H0028"
        StrSql = StrSql & ",tb1.H0029 as tb1_H0029"
        StrSql = StrSql & ",tb1.H0031 as tb1_H0031"
        StrSql = StrSql & ",tb1.H0032 as tb1_H0032"
        StrSql = StrSql & ",tb1.H0033 as tb1_H0033"
        StrSql = StrSql & ",tb1.H0034 as tb1_H0034"
        StrSql = StrSql & ",tb1.H0035 as tb1_H0035"
        StrSql = StrSql & ",tb1.H0036 as tb1_H0036"
        StrSql = StrSql & ",tb1.H0037 as tb1_H0037"
        StrSql = StrSql & ",tb1.H0038 as tb1_H0038"
        StrSql = StrSql & ",tb1.H0039 as tb1_H0039"
        StrSql = StrSql & ",tb1.H0041 as tb1_H0041"
        StrSql = StrSql & ",tb1.H0042 as tb1_H0042"
        StrSql = StrSql & ",tb1.H0043 as tb1_H0043"
        StrSql = StrSql & ",tb1.H0044 as tb1_H0044"
        StrSql = StrSql & ",tb1.H0045 as tb1_H0045"
        StrSql = StrSql & ",tb1.H0046 as tb1_H0046"
        StrSql = StrSql & ",tb1.H0047 as tb1_H0047"
        StrSql = StrSql & ",tb1.H0048 as tb1_H0048"
        StrSql = StrSql & ",tb1.H0049 as tb1_H0049"
        StrSql = StrSql & ",tb1.H0051 as tb1_H0051"
        StrSql = StrSql & ",tb1.H0052 as tb1_H0052"
        StrSql = StrSql & ",tb1.H0053 as tb1_H0053"
        StrSql = StrSql & ",tb1.H0054 as tb1_H0054"
        StrSql = StrSql & ",tb1.H0055 as tb1_H0055"
        StrSql = StrSql & ",tb1.H0056 as tb1_H0056"
        StrSql = StrSql & ",tb1.H0057 as tb1_H0057"
        StrSql = StrSql & ",tb1.H0058 as tb1_H0058"
        StrSql = StrSql & ",tb1.H0059 as tb1_H0059"
        StrSql = StrSql & ",tb1.H0061 as tb1_H0061"
        StrSql = StrSql & ",tb1.H0062 as tb1_H0062"
        StrSql = StrSql & ",tb1.H0063 as tb1_H0063"
        StrSql = StrSql & ",tb1.H0071 as tb1_H0071"
        StrSql = StrSql & ",tb1.H0072 as tb1_H0072"
        StrSql = StrSql & ",tb1.H0073 as tb1_H0073"
        StrSql = StrSql & ",tb1.H0074 as tb1_H0074"
        StrSql = StrSql & ",tb1.H0075 as tb1_H0075"
        StrSql = StrSql & ",tb1.H0077 as tb1_H0077"
        StrSql = StrSql & ",tb1.H0078 as tb1_H0078"
        StrSql = StrSql & ",tb1.H0081 as tb1_H0081"
        StrSql = StrSql & ",tb1.H0082 as tb1_H0082"
        StrSql = StrSql & ",tb1.H0083 as tb1_H0083"
        StrSql = StrSql & ",tb1.H0084 as tb1_H0084"
        StrSql = StrSql & ",tb1.H0085 as tb1_H0085"
        StrSql = StrSql & ",tb1.H0087 as tb1_H0087"
        StrSql = StrSql & ",tb1.H0088 as tb1_H0088"
        StrSql = StrSql & ",tb1.H0091 as tb1_H0091"
        StrSql = StrSql & ",tb1.H0092 as tb1_H0092"
        StrSql = StrSql & ",tb1.H0093 as tb1_H0093"
        StrSql = StrSql & ",tb1.H0094 as tb1_H0094"
        StrSql = StrSql & ",tb1.H0095 as tb1_H0095"
        StrSql = StrSql & ",tb1.H0097 as tb1_H0097"
        StrSql = StrSql & ",tb1.H0098 as tb1_H0098"
        StrSql = StrSql & ",tb1.H0101 as tb1_H0101"
        StrSql = StrSql & ",tb1.H0102 as tb1_H0102"
        StrSql = StrSql & ",tb1.H0103 as tb1_H0103"
        StrSql = StrSql & ",tb1.H0104 as tb1_H0104"
        StrSql = StrSql & ",tb1.H0105 as tb1_H0105"
        StrSql = StrSql & ",tb1.H0107 as tb1_H0107"
        StrSql = StrSql & ",tb1.H0108 as tb1_H0108"
        StrSql = StrSql & ",tb1.H0111 as tb1_H0111"
        StrSql = StrSql & ",tb1.H0112 as tb1_H0112"
        StrSql = StrSql & ",tb1.H0113 as tb1_H0113"
        StrSql = StrSql & ",tb1.H0114 as tb1_H0114"
        StrSql = StrSql & ",tb1.H0115 as tb1_H0115"
        StrSql = StrSql & ",tb1.H0117 as tb1_H0117"
        StrSql = StrSql & ",tb1.H0118 as tb1_H0118"
        StrSql = StrSql & ",tb1.H0121 as tb1_H0121"
        StrSql = StrSql & ",tb1.H0122 as tb1_H0122"
        StrSql = StrSql & ",tb1.H0123 as tb1_H0123"
        StrSql = StrSql & ",tb1.H0131 as tb1_H0131"
        StrSql = StrSql & ",tb1.H0132 as tb1_H0132"
        StrSql = StrSql & ",tb1.H0133 as tb1_H0133"
        StrSql = StrSql & ",tb1.H0134 as tb1_H0134"
        StrSql = StrSql & ",tb1.H0135 as tb1_H0135"
        StrSql = StrSql & ",tb1.H0136 as tb1_H0136"
        StrSql = StrSql & ",tb1.H0137 as tb1_H0137"
        StrSql = StrSql & ",tb1.H0138 as tb1_H0138"
        StrSql = StrSql & ",tb1.H0139 as tb1_H0139"
        StrSql = StrSql & ",tb1.H0141 as tb1_H0141"
        StrSql = StrSql & ",tb1.H0142 as tb1_H0142"
        StrSql = StrSql & ",tb1.H0143 as tb1_H0143"
        StrSql = StrSql & ",tb1.H0144 as tb1_H0144"
        StrSql = StrSql & ",tb1.H0145 as tb1_H0145"
        StrSql = StrSql & ",tb1.H0146 as tb1_H0146"
        StrSql = StrSql & ",tb1.H0147 as tb1_H0147"
        StrSql = StrSql & ",tb1.H0148 as tb1_H0148"
        StrSql = StrSql & ",tb1.H0149 as tb1_H0149"
        StrSql = StrSql & ",tb1.H0151 as tb1_H0151"
        StrSql = StrSql & ",tb1.H0152 as tb1_H0152"
        StrSql = StrSql & ",tb1.H0161 as tb1_H0161"
        StrSql = StrSql & ",tb1.H0162 as tb1_H0162"
        StrSql = StrSql & ",tb1.H0163 as tb1_H0163"
        StrSql = StrSql & ",tb1.H0164 as tb1_H0164"
        StrSql = StrSql & ",tb1.H0165 as tb1_H0165"
        StrSql = StrSql & ",tb1.H0166 as tb1_H0166"
        StrSql = StrSql & ",tb1.H0167 as tb1_H0167"
        StrSql = StrSql & ",tb1.H0168 as tb1_H0168"
        StrSql = StrSql & ",tb1.H0171 as tb1_H0171"
        StrSql = StrSql & ",tb1.H0172 as tb1_H0172"
        StrSql = StrSql & ",tb1.H0173 as tb1_H0173"
        StrSql = StrSql & ",tb1.H0174 as tb1_H0174"
        StrSql = StrSql & ",tb1.H0175 as tb1_H0175"
        StrSql = StrSql & ",tb1.H0176 as tb1_H0176"
        StrSql = StrSql & ",tb1.H0177 as tb1_H0177"
        StrSql = StrSql & ",tb1.H0178 as tb1_H0178"
        StrSql = StrSql & ",tb1.H0181 as tb1_H0181"
        StrSql = StrSql & ",tb1.H0182 as tb1_H0182"
        StrSql = StrSql & ",tb1.H0191 as tb1_H0191"
        StrSql = StrSql & ",tb1.H0192 as tb1_H0192"
        StrSql = StrSql & ",tb1.H0193 as tb1_H0193"
        ' The ten input flags are selected with the amounts so that each row carries its own
        ' choice between recalculated and hand-entered values. The loop reads each flag once per
        ' pair of derived columns.
        StrSql = StrSql & ",tb1.入力フラグ01 as tb1_入力フラグ01"
        StrSql = StrSql & ",tb1.入力フラグ02 as tb1_入力フラグ02"
        StrSql = StrSql & ",tb1.入力フラグ03 as tb1_入力フラグ03"
        StrSql = StrSql & ",tb1.入力フラグ04 as tb1_入力フラグ04"
        StrSql = StrSql & ",tb1.入力フラグ05 as tb1_入力フラグ05"
        StrSql = StrSql & ",tb1.入力フラグ06 as tb1_入力フラグ06"
        StrSql = StrSql & ",tb1.入力フラグ07 as tb1_入力フラグ07"
        StrSql = StrSql & ",tb1.入力フラグ08 as tb1_入力フラグ08"
        StrSql = StrSql & ",tb1.入力フラグ09 as tb1_入力フラグ09"
        StrSql = StrSql & ",tb1.入力フラグ10 as tb1_入力フラグ10"
        ' HENY091 is both the source of this query and the target of every UPDATE below, so each
        ' row is read, recalculated and written back in a single pass.
        StrSql = StrSql & " from HENY091 as tb1"
        ' gikbn1 is compared as a literal inside the SQL, so each OR branch is switched on or off
        ' as a whole. HCD is limited to 001–887, which is also the span the base-rate and per-code
        ' rules below are written for.
        StrSql = StrSql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "  and  " & _
            "((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0) or " & _
            "( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))  and " & _
            " tb1.HCD between 001 and 887 "

        ' One Try covers the query, every Refer2 lookup, every Decimal conversion and every
        ' UPDATE. A failure at any of these steps ends the run through the same Catch.
        Try

            ' The reader returned here stays open for the whole loop and is released only in the
            ' Finally block, so the UPDATE for each row is issued while that row is current.
            myReader = db.ExecuteSql2(StrSql)


            ' With no matching rows the loop is skipped and the method reports success without
            ' writing anything.
            If myReader.HasRows = True Then
                ' Each pass handles one HENY091 row. For any row in the 001–887 range the pass
                ' makes 65 Refer2 calls: one for the base rate, 28 for the summed lookup locals
                ' and 36 for the summed columns written straight into the UPDATE.
                While myReader.Read
                    ' The base rate depends on the insurer code range. Codes 001–299 read 基礎率
                    ' class 01 and codes 300–887 read class 05, both for the current year. Any
                    ' other code gets 0. H0001 feeds the derived amounts in H0138 and H0168.
                    Dim H0001 As Decimal = cm.Round(If(myReader.Item("tb1_HCD") >= "001" And myReader.Item("tb1_HCD") <= "299", Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 01", ""), If(myReader.Item("tb1_HCD") >= "300" And myReader.Item("tb1_HCD") <= "887", Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 0)), 4, MidpointRounding.ToEven)

                    ' Detail amounts are read as stored. A NULL column cannot be converted to
                    ' Decimal, so it raises an exception that ends the whole run.
                    Dim H0011 As Decimal = myReader.Item("tb1_H0011")
                    ' H0012 is used twice, as a subtrahend in H0013 and as the first term of the
                    ' sum H0018.
                    Dim H0012 As Decimal = myReader.Item("tb1_H0012")
                    ' H0014 is subtracted both in H0013 and in H0017, so a change to it moves both
                    ' columns by the same amount when flag 01 is 0.
                    Dim H0014 As Decimal = myReader.Item("tb1_H0014")
                    ' H0015 takes part only in the always-recalculated H0013. It has no effect on
                    ' the flag-controlled pair.
                    Dim H0015 As Decimal = myReader.Item("tb1_H0015")
                    ' H0016 is added to H0012 to form H0018, but only when flag 01 is 0.
                    Dim H0016 As Decimal = myReader.Item("tb1_H0016")
                    Dim H0019 As Decimal = myReader.Item("tb1_H0019")

                    ' Each of these amounts is the sum of the same column in HENY09F12 and
                    ' HENY092F12 for this row's year, prefecture and insurer. For example, 300 in
                    ' the first table and 200 in the second gives 500. They are computed before
                    ' the derived pairs because the subtotals below use them.
                    Dim H0022 As Decimal = Refer2("HENY09F12", "H1502", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H1502", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    ' H0024 and H0027 appear again in H0063, which adds H0022 and H0024 and
                    ' subtracts H0027 for insurer codes 001–299.
                    Dim H0024 As Decimal = Refer2("HENY09F12", "H1506", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H1506", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    ' H0026 and H0027 are the lookup terms of the always-recalculated subtotals
                    ' H0061 and H0062. They are added beside the flag-controlled pairs H0017/H0018
                    ' and H0037/H0038.
                    Dim H0026 As Decimal = Refer2("HENY09F12", "H1508", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H1508", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    Dim H0027 As Decimal = Refer2("HENY09F12", "H1509", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H1509", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")

                    ' These are the second group's detail amounts. H0031 and H0034 form H0037,
                    ' while H0036 is added and H0039 subtracted in the recalculated H0038.
                    Dim H0031 As Decimal = myReader.Item("tb1_H0031")
                    Dim H0032 As Decimal = myReader.Item("tb1_H0032")
                    Dim H0034 As Decimal = myReader.Item("tb1_H0034")
                    Dim H0035 As Decimal = myReader.Item("tb1_H0035")
                    Dim H0036 As Decimal = myReader.Item("tb1_H0036")
                    Dim H0039 As Decimal = myReader.Item("tb1_H0039")

                    ' The second group's lookups follow the same two-table pattern, using the
                    ' H25xx columns. H0042, H0044 and H0047 feed H0063, and H0046 and H0047 feed
                    ' the subtotals.
                    Dim H0042 As Decimal = Refer2("HENY09F12", "H2502", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H2502", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    Dim H0044 As Decimal = Refer2("HENY09F12", "H2506", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H2506", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    Dim H0046 As Decimal = Refer2("HENY09F12", "H2508", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H2508", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    Dim H0047 As Decimal = Refer2("HENY09F12", "H2509", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H2509", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")

                    ' The third group's detail amounts play the same roles as the second group's.
                    ' H0056 is added and H0059 subtracted in H0058.
                    Dim H0051 As Decimal = myReader.Item("tb1_H0051")
                    Dim H0052 As Decimal = myReader.Item("tb1_H0052")
                    Dim H0054 As Decimal = myReader.Item("tb1_H0054")
                    Dim H0055 As Decimal = myReader.Item("tb1_H0055")
                    Dim H0056 As Decimal = myReader.Item("tb1_H0056")
                    Dim H0059 As Decimal = myReader.Item("tb1_H0059")

                    ' From this group onward, the second column of each flag-controlled pair is
                    ' copied from a detail amount. H0075 is used only in the always-recalculated
                    ' H0073.
                    Dim H0071 As Decimal = myReader.Item("tb1_H0071")
                    Dim H0072 As Decimal = myReader.Item("tb1_H0072")
                    Dim H0074 As Decimal = myReader.Item("tb1_H0074")
                    Dim H0075 As Decimal = myReader.Item("tb1_H0075")

                    ' H0082 is used only in H0123. H0084 and H0085 are the lookup terms of the
                    ' subtotals H0121 and H0122.
                    Dim H0082 As Decimal = Refer2("HENY09F12", "H3502", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H3502", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    Dim H0084 As Decimal = Refer2("HENY09F12", "H3508", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H3508", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    Dim H0085 As Decimal = Refer2("HENY09F12", "H3509", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H3509", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")

                    ' The fifth group's detail amounts follow the same pattern as the fourth:
                    ' H0091 and H0094 form H0097, and H0092 is copied into H0098.
                    Dim H0091 As Decimal = myReader.Item("tb1_H0091")
                    Dim H0092 As Decimal = myReader.Item("tb1_H0092")
                    Dim H0094 As Decimal = myReader.Item("tb1_H0094")
                    Dim H0095 As Decimal = myReader.Item("tb1_H0095")

                    ' H0102 and H0105 feed H0123 for codes 001–299. H0104 and H0105 are added into
                    ' H0121 and H0122.
                    Dim H0102 As Decimal = Refer2("HENY09F12", "H4502", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H4502", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    Dim H0104 As Decimal = Refer2("HENY09F12", "H4508", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H4508", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    Dim H0105 As Decimal = Refer2("HENY09F12", "H4509", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H4509", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")

                    ' The sixth group's amounts feed H0113, H0117 and H0118. H0112 is copied into
                    ' H0118 when flag 06 is 0.
                    Dim H0111 As Decimal = myReader.Item("tb1_H0111")
                    Dim H0112 As Decimal = myReader.Item("tb1_H0112")
                    Dim H0114 As Decimal = myReader.Item("tb1_H0114")
                    Dim H0115 As Decimal = myReader.Item("tb1_H0115")

                    ' The group read here is the one whose derived H0138 includes the base-rate
                    ' share from H0001. H0136 is read but takes part in none of the formulas that
                    ' follow.
                    Dim H0131 As Decimal = myReader.Item("tb1_H0131")
                    Dim H0132 As Decimal = myReader.Item("tb1_H0132")
                    Dim H0134 As Decimal = myReader.Item("tb1_H0134")
                    Dim H0135 As Decimal = myReader.Item("tb1_H0135")
                    Dim H0136 As Decimal = myReader.Item("tb1_H0136")
                    Dim H0139 As Decimal = myReader.Item("tb1_H0139")
                    ' The eighth group's amounts combine like the first group's: a difference for
                    ' H0147 and a sum of H0142 and H0146 for H0148.
                    Dim H0141 As Decimal = myReader.Item("tb1_H0141")
                    Dim H0142 As Decimal = myReader.Item("tb1_H0142")
                    Dim H0144 As Decimal = myReader.Item("tb1_H0144")
                    Dim H0145 As Decimal = myReader.Item("tb1_H0145")
                    Dim H0146 As Decimal = myReader.Item("tb1_H0146")
                    Dim H0149 As Decimal = myReader.Item("tb1_H0149")

                    ' The ninth group's amounts feed H0167, and through it H0168, whose factor
                    ' depends on the base rate H0001.
                    Dim H0161 As Decimal = myReader.Item("tb1_H0161")
                    Dim H0162 As Decimal = myReader.Item("tb1_H0162")
                    Dim H0164 As Decimal = myReader.Item("tb1_H0164")
                    Dim H0165 As Decimal = myReader.Item("tb1_H0165")

                    ' The tenth group's amounts combine like the eighth group's: H0171 minus H0174
                    ' for H0177, and H0172 plus H0176 for H0178.
                    Dim H0171 As Decimal = myReader.Item("tb1_H0171")
                    Dim H0172 As Decimal = myReader.Item("tb1_H0172")
                    Dim H0174 As Decimal = myReader.Item("tb1_H0174")
                    Dim H0175 As Decimal = myReader.Item("tb1_H0175")
                    Dim H0176 As Decimal = myReader.Item("tb1_H0176")

                    ' 入力フラグ01–10 each guard one pair of derived columns. 0 means the pair is
                    ' recalculated from the detail amounts. Any other value keeps the stored,
                    ' hand-entered values. For example, H0011 = 1000 and H0014 = 200 give H0017 =
                    ' 800 when the flag is 0.
                    Dim H0017 As Decimal = If(myReader.Item("tb1_入力フラグ01") = 0, (H0011 - H0014), myReader.Item("tb1_H0017"))
                    ' H0018 shares flag 01 with H0017, so the pair is either both recalculated or
                    ' both kept. When recalculated it is a sum, for example H0012 = 300 and H0016
                    ' = 40 give 340.
                    Dim H0018 As Decimal = If(myReader.Item("tb1_入力フラグ01") = 0, (H0012 + H0016), myReader.Item("tb1_H0018"))
                    ' Flag 02 governs H0037 and H0038 together, just as flag 01 governs H0017 and
                    ' H0018.
                    Dim H0037 As Decimal = If(myReader.Item("tb1_入力フラグ02") = 0, (H0031 - H0034), myReader.Item("tb1_H0037"))
                    ' H0038 takes 7/10 of H0037 after the rounding step, subtracts H0039 and adds
                    ' H0036. For example, H0037 = 1000, H0039 = 50 and H0036 = 20 give 700 - 50 +
                    ' 20 = 670. It uses the H0037 value chosen on the line above, so a
                    ' hand-entered H0037 also drives a recalculated H0038.
                    Dim H0038 As Decimal = If(myReader.Item("tb1_入力フラグ02") = 0, (cm.Round(H0037 * 7 / 10, 0, MidpointRounding.AwayFromZero) - H0039 + H0036), myReader.Item("tb1_H0038"))
                    ' Flag 03 mirrors flag 02 for the third group. H0057 is the difference of
                    ' H0051 and H0054, and H0058 applies the same 7/10 share as H0038.
                    Dim H0057 As Decimal = If(myReader.Item("tb1_入力フラグ03") = 0, (H0051 - H0054), myReader.Item("tb1_H0057"))
                    ' The 7/10 share is rounded half away from zero. For example, H0057 = 1005
                    ' gives 703.5, which rounds to 704. With H0059 = 4 and H0056 = 0 the result is
                    ' 700.
                    Dim H0058 As Decimal = If(myReader.Item("tb1_入力フラグ03") = 0, (cm.Round(H0057 * 7 / 10, 0, MidpointRounding.AwayFromZero) - H0059 + H0056), myReader.Item("tb1_H0058"))

                    ' These subtotals are always recalculated, regardless of the input flags. They
                    ' mix the flag-controlled amounts with the lookup amounts, so every derived
                    ' amount they use must already be settled by this point.
                    Dim H0061 As Decimal = H0017 + H0026 + H0037 + H0046 + H0057
                    ' H0062 adds the second column of each pair in the same order as H0061. For
                    ' example, H0018 = 340, H0027 = 10, H0038 = 670, H0047 = 5 and H0058 = 700
                    ' give 1725.
                    Dim H0062 As Decimal = H0018 + H0027 + H0038 + H0047 + H0058

                    ' For this group the second column of the pair is copied from the detail
                    ' amount, not calculated from it.
                    Dim H0077 As Decimal = If(myReader.Item("tb1_入力フラグ04") = 0, (H0071 - H0074), myReader.Item("tb1_H0077"))
                    Dim H0078 As Decimal = If(myReader.Item("tb1_入力フラグ04") = 0, (H0072), myReader.Item("tb1_H0078"))
                    ' Flag 05 has the same shape as flag 04. For example, H0091 = 800 and H0094 =
                    ' 100 give H0097 = 700, and H0098 is simply H0092.
                    Dim H0097 As Decimal = If(myReader.Item("tb1_入力フラグ05") = 0, (H0091 - H0094), myReader.Item("tb1_H0097"))
                    Dim H0098 As Decimal = If(myReader.Item("tb1_入力フラグ05") = 0, (H0092), myReader.Item("tb1_H0098"))
                    Dim H0117 As Decimal = If(myReader.Item("tb1_入力フラグ06") = 0, (H0111 - H0114), myReader.Item("tb1_H0117"))
                    Dim H0118 As Decimal = If(myReader.Item("tb1_入力フラグ06") = 0, (H0112), myReader.Item("tb1_H0118"))

                    ' The subtotal always uses the local lookup values H0084/H0085 and
                    ' H0104/H0105.
                    Dim H0121 As Decimal = H0077 + H0084 + H0097 + H0104 + H0117
                    ' When flags 04–06 are all 0, H0078, H0098 and H0118 are plain copies of
                    ' H0072, H0092 and H0112. H0122 is then just those three detail amounts plus
                    ' the lookups H0085 and H0105.
                    Dim H0122 As Decimal = H0078 + H0085 + H0098 + H0105 + H0118

                    ' Flag 07 governs H0137 and H0138. A hand-entered H0137 still feeds H0151 and
                    ' the grand total H0191.
                    Dim H0137 As Decimal = If(myReader.Item("tb1_入力フラグ07") = 0, (H0131 - H0134), myReader.Item("tb1_H0137"))
                    ' H0138 adds a base-rate share to the 7/10 share. For example, H0137 = 1000,
                    ' H0139 = 100 and H0001 = 0.05 give 700 - 100 + 50 = 650, before any effect of
                    ' rounding.
                    Dim H0138 As Decimal = If(myReader.Item("tb1_入力フラグ07") = 0, (cm.Round(H0137 * 7 / 10, 0, MidpointRounding.AwayFromZero) - H0139 + cm.Round(H0137 * H0001, 0, MidpointRounding.AwayFromZero)), myReader.Item("tb1_H0138"))
                    ' Flag 08 follows the first group's pattern. For example, H0141 = 900 and
                    ' H0144 = 100 give H0147 = 800, and H0142 = 500 with H0146 = 30 give H0148 =
                    ' 530.
                    Dim H0147 As Decimal = If(myReader.Item("tb1_入力フラグ08") = 0, (H0141 - H0144), myReader.Item("tb1_H0147"))
                    Dim H0148 As Decimal = If(myReader.Item("tb1_入力フラグ08") = 0, (H0142 + H0146), myReader.Item("tb1_H0148"))
                    ' H0151 and H0152 are always recalculated from whichever values the two flags
                    ' chose. For example, H0137 = 1000 and H0147 = 800 give 1800.
                    Dim H0151 As Decimal = H0137 + H0147
                    Dim H0152 As Decimal = H0138 + H0148

                    ' Flag 09 governs H0167 and H0168. The difference H0167 is the base of the
                    ' rate-dependent amount on the next line.
                    Dim H0167 As Decimal = If(myReader.Item("tb1_入力フラグ09") = 0, (H0161 - H0164), myReader.Item("tb1_H0167"))
                    ' The factor is 0.7 plus the base rate. For example, H0001 = 0.05 gives a
                    ' factor of 0.75, so H0167 = 1000 yields 750.
                    Dim H0168 As Decimal = If(myReader.Item("tb1_入力フラグ09") = 0, (cm.Round(H0167 * (0.7 + H0001), 0, MidpointRounding.AwayFromZero)), myReader.Item("tb1_H0168"))
                    ' Flag 10 follows the same pattern as flag 08, and feeds H0181 and H0182
                    ' together with the ninth group.
                    Dim H0177 As Decimal = If(myReader.Item("tb1_入力フラグ10") = 0, (H0171 - H0174), myReader.Item("tb1_H0177"))
                    Dim H0178 As Decimal = If(myReader.Item("tb1_入力フラグ10") = 0, (H0172 + H0176), myReader.Item("tb1_H0178"))
                    ' H0181 and H0182 are the last of the four subtotal pairs combined into the
                    ' grand totals. For example, H0167 = 1000 and H0177 = 400 give 1400.
                    Dim H0181 As Decimal = H0167 + H0177
                    Dim H0182 As Decimal = H0168 + H0178

                    ' The grand totals combine the four subtotals. Their ratio is written as
                    ' H0193.
                    Dim H0191 As Decimal = H0061 + H0121 + H0151 + H0181
                    ' H0192 adds the second-column subtotals. For example, H0062 = 400, H0122 =
                    ' 300, H0152 = 500 and H0182 = 300 give 1500, which with H0191 = 2000 yields
                    ' the 0.75 ratio written to H0193.
                    Dim H0192 As Decimal = H0062 + H0122 + H0152 + H0182

                    UPSQL = "UPDATE HENY091 SET "
                    ' H0001 was already rounded to 4 places with ToEven when it was computed, so
                    ' this second call with the same settings leaves the value unchanged. For
                    ' example, 0.12345 became 0.1234.
                    UPSQL = UPSQL & " H0001 =  " & cm.Round(H0001, 4, MidpointRounding.ToEven)
                    ' The ...3 columns (H0013, H0033, and so on) are always recalculated, even
                    ' when the input flag for that group is set. Each is the first detail amount
                    ' minus the second, fourth and fifth. For example, 1000 - 100 - 200 - 50 =
                    ' 650.
                    UPSQL = UPSQL & ",H0013 =  " & (H0011 - H0012 - H0014 - H0015)
                    ' The flag-controlled values are written back even when the flag kept them, so
                    ' a hand-entered value is rewritten unchanged.
                    UPSQL = UPSQL & ",H0017 =  " & H0017
                    UPSQL = UPSQL & ",H0018 =  " & H0018
                    ' Like the locals above, each of these columns is the sum of the same lookup
                    ' column from HENY09F12 and HENY092F12.
                    UPSQL = UPSQL & ",H0021 =  " & Refer2("HENY09F12", "H1501", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H1501", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    ' H0022 reuses the local summed earlier, so its lookups are not run a second
                    ' time.
                    UPSQL = UPSQL & ",H0022 =  " & H0022
                    UPSQL = UPSQL & ",H0023 =  " & Refer2("HENY09F12", "H1503", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H1503", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0024 =  " & Refer2("HENY09F12", "H1504", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H1504", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0025 =  " & Refer2("HENY09F12", "H1505", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H1505", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0026 =  " & H0024
                    UPSQL = UPSQL & ",H0027 =  " & H0026
                    UPSQL = UPSQL & ",H0028 =  " & H0027
                    UPSQL = UPSQL & ",H0029 =  " & Refer2("HENY09F12", "H1311", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H1311", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    ' The second group's H0033 uses the same four-term difference. For example,
                    ' 2000 - 300 - 400 - 100 = 1200.
                    UPSQL = UPSQL & ",H0033 =  " & (H0031 - H0032 - H0034 - H0035)
                    UPSQL = UPSQL & ",H0037 =  " & H0037
                    UPSQL = UPSQL & ",H0038 =  " & H0038
                    UPSQL = UPSQL & ",H0041 =  " & Refer2("HENY09F12", "H2501", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H2501", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0042 =  " & H0042
                    UPSQL = UPSQL & ",H0043 =  " & Refer2("HENY09F12", "H2503", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H2503", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0044 =  " & Refer2("HENY09F12", "H2504", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H2504", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0045 =  " & Refer2("HENY09F12", "H2505", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H2505", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0046 =  " & H0044
                    UPSQL = UPSQL & ",H0047 =  " & H0046
                    UPSQL = UPSQL & ",H0048 =  " & H0047
                    UPSQL = UPSQL & ",H0049 =  " & Refer2("HENY09F12", "H2311", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H2311", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    ' The same four-term difference is written for the third group, regardless of
                    ' flag 03.
                    UPSQL = UPSQL & ",H0053 =  " & (H0051 - H0052 - H0054 - H0055)
                    UPSQL = UPSQL & ",H0057 =  " & H0057
                    UPSQL = UPSQL & ",H0058 =  " & H0058
                    ' The subtotals are written from locals that were always recalculated, so they
                    ' change whenever any of their terms changes, including a hand-entered pair.
                    UPSQL = UPSQL & ",H0061 =  " & H0061
                    UPSQL = UPSQL & ",H0062 =  " & H0062
                    ' H0063 is filled only for insurer codes 001–299. Codes 300–887 get 0. It uses
                    ' the summed lookup locals, not the values written to the columns of the same
                    ' names.
                    UPSQL = UPSQL & ",H0063 =  " & If(myReader.Item("tb1_HCD") >= "001" And myReader.Item("tb1_HCD") <= "299", (H0022 + H0024 - H0027) + (H0042 + H0044 - H0047), 0)

                    ' Groups four to six also write a four-term difference regardless of their
                    ' flags. For example, H0071 = 900, H0072 = 100, H0074 = 50 and H0075 = 25 give
                    ' 725.
                    UPSQL = UPSQL & ",H0073 =  " & (H0071 - H0072 - H0074 - H0075)
                    UPSQL = UPSQL & ",H0077 =  " & H0077
                    UPSQL = UPSQL & ",H0078 =  " & H0078
                    UPSQL = UPSQL & ",H0081 =  " & Refer2("HENY09F12", "H3501", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H3501", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0082 =  " & H0082
                    UPSQL = UPSQL & ",H0083 =  " & Refer2("HENY09F12", "H3503", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H3503", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0084 =  " & Refer2("HENY09F12", "H3504", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H3504", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0085 =  " & Refer2("HENY09F12", "H3505", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H3505", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0087 =  " & H0084
                    UPSQL = UPSQL & ",H0088 =  " & H0085

                    ' The fifth group's difference uses the same four-term pattern as the fourth.
                    UPSQL = UPSQL & ",H0093 =  " & (H0091 - H0092 - H0094 - H0095)
                    UPSQL = UPSQL & ",H0097 =  " & H0097
                    UPSQL = UPSQL & ",H0098 =  " & H0098
                    UPSQL = UPSQL & ",H0101 =  " & Refer2("HENY09F12", "H4501", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H4501", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0102 =  " & H0102
                    UPSQL = UPSQL & ",H0103 =  " & Refer2("HENY09F12", "H4503", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H4503", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0104 =  " & Refer2("HENY09F12", "H4504", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H4504", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0105 =  " & Refer2("HENY09F12", "H4505", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "") + Refer2("HENY092F12", "H4505", "NENDO = '" & myReader.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader.Item("tb1_TCD") & " And " & "HCD" & " = " & myReader.Item("tb1_HCD") & "", "")
                    UPSQL = UPSQL & ",H0107 =  " & H0104
                    UPSQL = UPSQL & ",H0108 =  " & H0105

                    ' The sixth group's four-term difference completes the set that feeds no
                    ' subtotal.
                    UPSQL = UPSQL & ",H0113 =  " & (H0111 - H0112 - H0114 - H0115)
                    UPSQL = UPSQL & ",H0117 =  " & H0117
                    UPSQL = UPSQL & ",H0118 =  " & H0118
                    ' H0121 and H0122 are written from the locals, so they match the pair values
                    ' chosen by flags 04–06.
                    UPSQL = UPSQL & ",H0121 =  " & H0121
                    UPSQL = UPSQL & ",H0122 =  " & H0122
                    ' Like H0063, H0123 is filled only for codes 001–299 and is 0 for all other
                    ' codes.
                    UPSQL = UPSQL & ",H0123 =  " & If(myReader.Item("tb1_HCD") >= "001" And myReader.Item("tb1_HCD") <= "299", (H0082 - H0085) + (H0102 - H0105), 0)

                    ' H0133 is recalculated even when flag 07 keeps H0137 and H0138.
                    UPSQL = UPSQL & ",H0133 =  " & (H0131 - H0132 - H0134 - H0135)
                    UPSQL = UPSQL & ",H0137 =  " & H0137
                    UPSQL = UPSQL & ",H0138 =  " & H0138
                    ' The eighth group's four-term difference is always recalculated, like the
                    ' others.
                    UPSQL = UPSQL & ",H0143 =  " & (H0141 - H0142 - H0144 - H0145)
                    UPSQL = UPSQL & ",H0147 =  " & H0147
                    UPSQL = UPSQL & ",H0148 =  " & H0148
                    ' H0151 and H0152 are written from the locals, not read back from the row.
                    UPSQL = UPSQL & ",H0151 =  " & H0151
                    UPSQL = UPSQL & ",H0152 =  " & H0152

                    ' H0163 uses the four-term pattern for the ninth group, independent of flag
                    ' 09.
                    UPSQL = UPSQL & ",H0163 =  " & (H0161 - H0162 - H0164 - H0165)
                    UPSQL = UPSQL & ",H0167 =  " & H0167
                    ' H0168 passes through the same rounding call again when it is written. This
                    ' also applies to a hand-entered value.
                    UPSQL = UPSQL & ",H0168 =  " & cm.Round(H0168, 0, MidpointRounding.AwayFromZero)
                    ' H0173 finishes the per-group differences. For example, H0171 = 600, H0172 =
                    ' 200, H0174 = 100 and H0175 = 50 give 250.
                    UPSQL = UPSQL & ",H0173 =  " & (H0171 - H0172 - H0174 - H0175)
                    UPSQL = UPSQL & ",H0177 =  " & H0177
                    UPSQL = UPSQL & ",H0178 =  " & H0178
                    ' H0181 and H0182 are written from the locals summed above, whatever flags 09
                    ' and 10 chose.
                    UPSQL = UPSQL & ",H0181 =  " & H0181
                    UPSQL = UPSQL & ",H0182 =  " & H0182

                    ' H0191 is written as computed and is also the divisor of the ratio written
                    ' next.
                    UPSQL = UPSQL & ",H0191 =  " & H0191
                    UPSQL = UPSQL & ",H0192 =  " & H0192
                    ' The zero check keeps a row with no first grand total from dividing by zero,
                    ' and 0 is written in that case. For example, H0191 = 2000 and H0192 = 1500
                    ' give 0.75.
                    UPSQL = UPSQL & ",H0193 =  " & cm.Round(If(H0191 <> 0, H0192 / H0191, 0), 4, MidpointRounding.AwayFromZero)

                    ' Each row gets its own UPDATE keyed by PKSEQ, issued while the reader is
                    ' still positioned on that row.
                    UPSQL += " where PKSEQ = " & myReader.Item("tb1_PKSEQ") & ";"
                    ' This method runs no transaction or rollback. If a later row fails, the
                    ' updates already run for earlier rows are left as executed.
                    db.ExecuteSql(UPSQL)

                End While
            End If
            ' Success is set only after every row has been read and updated.
            BtnResult = True

        Catch ex As Exception
            ' The method name is prefixed to the message so the failing step can be found. The
            ' original exception is kept as the inner exception.
            Throw New Exception("H0801更 " & ex.Message, ex)
        Finally
            ' The reader is released on both success and failure. It stays Nothing only if the
            ' query call itself threw.
            If myReader Is Nothing Then
            Else
                ' Dispose runs in Finally, so the reader is released both after the last row and
                ' after a rethrown failure.
                myReader.Dispose()
            End If
        End Try

        ' Because failures leave by the rethrow in Catch, this Return is reached only on success
        ' and always returns True.
        Return BtnResult
    End Function

End Class
