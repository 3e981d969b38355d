' Recalculates the derived ratio and amount columns of selected HENY08021 rows and writes each row
' back. A single SELECT picks rows for gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, limited to HCD 300 to 887: either
' the single HCD gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ or every HCD whose 保険者マスタ SEL is 1. For each row, two totals come
' from HENY1011 and one from HENY072 through Refer2. The HENY072 total H1183 is split across nine
' slots in proportion to H104101–H104109, and each slot is multiplied by its H10460x factor. The
' H102x and H103x remainders are then derived, and the row is rewritten by PKSEQ with its own
' UPDATE while the reader is still open.
Option Explicit On

Imports System.Data.Odbc
Imports SELNETIX.ClsComFnc
Imports SELNETIX.ClsComFnc.FSDBDataTable

Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 chooses the row set: 0 keeps only the HCD equal to gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps every
    ''' HCD flagged with SEL = 1. Both branches compare the literal gikbn1 inside the SQL, so any
    ''' other value matches no row and the function returns True without updating anything.
    ''' </summary>
    Public Function H0702更13(ByVal gikbn1 As Integer) As Boolean
        Dim rs As OdbcDataReader = Nothing
        ' The False assigned here is never what the caller receives: a normal exit returns True
        ' and every failure is rethrown from the Catch block.
        H0702更13 = False
        ' The loop reads fields by these tb1_ aliases, so renaming an alias here also means
        ' changing the matching rs("tb1_...") lookup below.
        Dim SQL = "select "
        SQL = SQL + " tb1.PKSEQ as tb1_PKSEQ"
        SQL = SQL + ",tb1.NENDO as tb1_NENDO"
        SQL = SQL + ",tb1.TUKI as tb1_TUKI"
        SQL = SQL + ",tb1.TCD as tb1_TCD"
        SQL = SQL + ",tb1.HCD as tb1_HCD"
        SQL = SQL + ",tb1.DIV as tb1_DIV"
        SQL = SQL + ",tb1.CHKKEY as tb1_CHKKEY"
        SQL = SQL + ",tb1.H1021 as tb1_H1021"
        SQL = SQL + ",tb1.H1022 as tb1_H1022"
        SQL = SQL + ",tb1.H1023 as tb1_H1023"
        SQL = SQL + ",tb1.H1031 as tb1_H1031"
        SQL = SQL + ",tb1.H1032 as tb1_H1032"
        SQL = SQL + ",tb1.H1033 as tb1_H1033"
        SQL = SQL + ",tb1.H104101 as tb1_H104101"
        SQL = SQL + ",tb1.H104102 as tb1_H104102"
        SQL = SQL + ",tb1.H104103 as tb1_H104103"
        SQL = SQL + ",tb1.H104104 as tb1_H104104"
        SQL = SQL + ",tb1.H104105 as tb1_H104105"
        SQL = SQL + ",tb1.H104106 as tb1_H104106"
        SQL = SQL + ",tb1.H104107 as tb1_H104107"
        SQL = SQL + ",tb1.H104108 as tb1_H104108"
        SQL = SQL + ",tb1.H104109 as tb1_H104109"
        SQL = SQL + ",tb1.H104201 as tb1_H104201"
        SQL = SQL + ",tb1.H104202 as tb1_H104202"
        SQL = SQL + ",tb1.H104203 as tb1_H104203"
        SQL = SQL + ",tb1.H104204 as tb1_H104204"
        SQL = SQL + ",tb1.H104205 as tb1_H104205"
        SQL = SQL + ",tb1.H104206 as tb1_H104206"
        SQL = SQL + ",tb1.H104207 as tb1_H104207"
        SQL = SQL + ",tb1.H104208 as tb1_H104208"
        SQL = SQL + ",tb1.H104209 as tb1_H104209"
        SQL = SQL + ",tb1.H104301 as tb1_H104301"
        SQL = SQL + ",tb1.H104302 as tb1_H104302"
        SQL = SQL + ",tb1.H104303 as tb1_H104303"
        SQL = SQL + ",tb1.H104304 as tb1_H104304"
        SQL = SQL + ",tb1.H104305 as tb1_H104305"
        SQL = SQL + ",tb1.H104306 as tb1_H104306"
        SQL = SQL + ",tb1.H104307 as tb1_H104307"
        SQL = SQL + ",tb1.H104308 as tb1_H104308"
        SQL = SQL + ",tb1.H104309 as tb1_H104309"
        SQL = SQL + ",tb1.H104601 as tb1_H104601"
        SQL = SQL + ",tb1.H104602 as tb1_H104602"
        SQL = SQL + ",tb1.H104603 as tb1_H104603"
        SQL = SQL + ",tb1.H104604 as tb1_H104604"
        SQL = SQL + ",tb1.H104605 as tb1_H104605"
        SQL = SQL + ",tb1.H104606 as tb1_H104606"
        SQL = SQL + ",tb1.H104607 as tb1_H104607"
        SQL = SQL + ",tb1.H104608 as tb1_H104608"
        SQL = SQL + ",tb1.H104609 as tb1_H104609"
        SQL = SQL + ",tb1.H104701 as tb1_H104701"
        SQL = SQL + ",tb1.H104702 as tb1_H104702"
        SQL = SQL + ",tb1.H104703 as tb1_H104703"
        SQL = SQL + ",tb1.H104704 as tb1_H104704"
        SQL = SQL + ",tb1.H104705 as tb1_H104705"
        SQL = SQL + ",tb1.H104706 as tb1_H104706"
        SQL = SQL + ",tb1.H104707 as tb1_H104707"
        SQL = SQL + ",tb1.H104708 as tb1_H104708"
        SQL = SQL + ",tb1.H104709 as tb1_H104709"
        SQL = SQL + ",tb1.H1171 as tb1_H1171"
        SQL = SQL + ",tb1.H1173 as tb1_H1173"
        SQL = SQL + ",tb1.H1177 as tb1_H1177"
        SQL = SQL + ",tb1.H1181 as tb1_H1181"
        SQL = SQL + ",tb1.H1183 as tb1_H1183"
        SQL = SQL + ",tb1.H1187 as tb1_H1187"
        SQL = SQL + " from HENY08021 as tb1"
        ' NENDO is compared as quoted text and TCD and HCD as bare numbers. In mode 1 a row with
        ' no matching 保険者マスタ entry gives a NULL subquery, the comparison with 1 is not true, and
        ' the row is skipped.
        SQL = SQL + "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887 "
        Try
            Dim sqlU As String
            ' The rows arrive as an OdbcDataReader held in rs, which the Finally block disposes on
            ' every path.
            rs = db.ExecuteSql2(SQL)
            If rs.HasRows = True Then
                While rs.Read()
                    ' In VB a local declared without an initializer inside a loop body keeps its
                    ' value from the previous pass. Each variable below is assigned before it is
                    ' read, so nothing carries over from one row to the next.
                    Dim wH0011_0014_h1021 As Decimal
                    Dim wH0311_0314_h1031 As Decimal
                    Dim wh104101 As Decimal
                    Dim wh104102 As Decimal
                    Dim wh104103 As Decimal
                    Dim wh104104 As Decimal
                    Dim wh104105 As Decimal
                    Dim wh104106 As Decimal
                    Dim wh104107 As Decimal
                    Dim wh104108 As Decimal
                    Dim wh104109 As Decimal
                    Dim wh104601 As Decimal
                    Dim wh104602 As Decimal
                    Dim wh104603 As Decimal
                    Dim wh104604 As Decimal
                    Dim wh104605 As Decimal
                    Dim wh104606 As Decimal
                    Dim wh104607 As Decimal
                    Dim wh104608 As Decimal
                    Dim wh104609 As Decimal

                    Dim wH1171 As Decimal
                    Dim wH1181 As Decimal
                    Dim wH1183 As Decimal
                    Dim wh104201A As Decimal
                    Dim wh104202A As Decimal
                    Dim wh104203A As Decimal
                    Dim wh104204A As Decimal
                    Dim wh104205A As Decimal
                    Dim wh104206A As Decimal
                    Dim wh104207A As Decimal
                    Dim wh104208A As Decimal
                    Dim wh104209A As Decimal
                    Dim wh104201B As Decimal
                    Dim wh104202B As Decimal
                    Dim wh104203B As Decimal
                    Dim wh104204B As Decimal
                    Dim wh104205B As Decimal
                    Dim wh104206B As Decimal
                    Dim wh104207B As Decimal
                    Dim wh104208B As Decimal
                    Dim wh104209B As Decimal

                    Dim wh10132A As Decimal
                    Dim wh10132B As Decimal
                    Dim wh104201 As Decimal
                    Dim wh104202 As Decimal
                    Dim wh104203 As Decimal
                    Dim wh104204 As Decimal
                    Dim wh104205 As Decimal
                    Dim wh104206 As Decimal
                    Dim wh104207 As Decimal
                    Dim wh104208 As Decimal
                    Dim wh104209 As Decimal

                    Dim wh104301A As Decimal
                    Dim wh104302A As Decimal
                    Dim wh104303A As Decimal
                    Dim wh104304A As Decimal
                    Dim wh104305A As Decimal
                    Dim wh104306A As Decimal
                    Dim wh104307A As Decimal
                    Dim wh104308A As Decimal
                    Dim wh104309A As Decimal
                    Dim wh104301B As Decimal
                    Dim wh104302B As Decimal
                    Dim wh104303B As Decimal
                    Dim wh104304B As Decimal
                    Dim wh104305B As Decimal
                    Dim wh104306B As Decimal
                    Dim wh104307B As Decimal
                    Dim wh104308B As Decimal
                    Dim wh104309B As Decimal
                    Dim wh104301 As Decimal
                    Dim wh104302 As Decimal
                    Dim wh104303 As Decimal
                    Dim wh104304 As Decimal
                    Dim wh104305 As Decimal
                    Dim wh104306 As Decimal
                    Dim wh104307 As Decimal
                    Dim wh104308 As Decimal
                    Dim wh104309 As Decimal

                    Dim wh104701 As Decimal
                    Dim wh104702 As Decimal
                    Dim wh104703 As Decimal
                    Dim wh104704 As Decimal
                    Dim wh104705 As Decimal
                    Dim wh104706 As Decimal
                    Dim wh104707 As Decimal
                    Dim wh104708 As Decimal
                    Dim wh104709 As Decimal

                    Dim wH1173 As Decimal
                    Dim wH1177 As Decimal
                    Dim wH1187B As Decimal
                    ' This is the H1021 total: the combined HENY1011 expression
                    ' H0011-H0014+H0071-H0074+H0171-H0174 for the same NENDO, TCD and HCD as the
                    ' current row. NENDO is quoted in the filter and the other keys are not.
                    wH0011_0014_h1021 = Refer2("HENY1011", "H0011-H0014+H0071-H0074+H0171-H0174", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD"), "")
                    ' This is the H1031 total, built from the same kind of HENY1011 lookup with a
                    ' five-pair difference. Whether this total and the H1021 total are zero
                    ' decides which branch every formula below takes.
                    wH0311_0314_h1031 = Refer2("HENY1011", "H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD"), "")
                    ' Each Object from the reader is converted implicitly to Decimal. A DBNull
                    ' column throws an InvalidCastException here, and the Catch block rewraps it.
                    wh104101 = rs("tb1_H104101")
                    wh104102 = rs("tb1_H104102")
                    wh104103 = rs("tb1_H104103")
                    wh104104 = rs("tb1_H104104")
                    wh104105 = rs("tb1_H104105")
                    wh104106 = rs("tb1_H104106")
                    wh104107 = rs("tb1_H104107")
                    wh104108 = rs("tb1_H104108")
                    wh104109 = rs("tb1_H104109")
                    ' The H10460x values are per-slot factors that are later multiplied against
                    ' the allocated H10430x amounts.
                    wh104601 = rs("tb1_H104601")
                    wh104602 = rs("tb1_H104602")
                    wh104603 = rs("tb1_H104603")
                    wh104604 = rs("tb1_H104604")
                    wh104605 = rs("tb1_H104605")
                    wh104606 = rs("tb1_H104606")
                    wh104607 = rs("tb1_H104607")
                    wh104608 = rs("tb1_H104608")
                    wh104609 = rs("tb1_H104609")

                    ' H1171 is the plain sum of the nine raw slot amounts. H1181 adds both Refer2
                    ' totals to it and becomes the denominator of every slot ratio.
                    wH1171 = wh104101 + wh104102 + wh104103 + wh104104 + wh104105 + wh104106 + wh104107 + wh104108 + wh104109
                    wH1181 = wH0011_0014_h1021 + wH0311_0314_h1031 + wH1171
                    ' H1183 is the amount that is distributed across the nine slots and the
                    ' H103x/H102x remainders.
                    wH1183 = Refer2("HENY072", "H0074", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD"), "")
                    ' The A ratio for each slot is its share of H1181, sent to cm.Round with 4 and
                    ' AwayFromZero. The zero test comes before the division so a zero H1181 never
                    ' divides and never throws a DivideByZeroException.
                    wh104201A = cm.Round(If(wH1181 = 0, 0, wh104101 / wH1181), 4, MidpointRounding.AwayFromZero)
                    wh104202A = cm.Round(If(wH1181 = 0, 0, wh104102 / wH1181), 4, MidpointRounding.AwayFromZero)
                    wh104203A = cm.Round(If(wH1181 = 0, 0, wh104103 / wH1181), 4, MidpointRounding.AwayFromZero)
                    wh104204A = cm.Round(If(wH1181 = 0, 0, wh104104 / wH1181), 4, MidpointRounding.AwayFromZero)
                    wh104205A = cm.Round(If(wH1181 = 0, 0, wh104105 / wH1181), 4, MidpointRounding.AwayFromZero)
                    wh104206A = cm.Round(If(wH1181 = 0, 0, wh104106 / wH1181), 4, MidpointRounding.AwayFromZero)
                    wh104207A = cm.Round(If(wH1181 = 0, 0, wh104107 / wH1181), 4, MidpointRounding.AwayFromZero)
                    wh104208A = cm.Round(If(wH1181 = 0, 0, wh104108 / wH1181), 4, MidpointRounding.AwayFromZero)
                    wh104209A = cm.Round(If(wH1181 = 0, 0, wh104109 / wH1181), 4, MidpointRounding.AwayFromZero)
                    ' In the B set, the first slot takes 1 minus the other eight rounded ratios,
                    ' so the B ratios add up to exactly 1. For example, if the other eight sum to
                    ' 0.6666, the first slot gets 0.3334.
                    wh104201B = 1 - (wh104202A + wh104203A + wh104204A + wh104205A + wh104206A + wh104207A + wh104208A + wh104209A)
                    wh104202B = wh104202A
                    wh104203B = wh104203A
                    wh104204B = wh104204A
                    wh104205B = wh104205A
                    wh104206B = wh104206A
                    wh104207B = wh104207A
                    wh104208B = wh104208A
                    wh104209B = wh104209A
                    ' The ratio is zero when H1181 is zero. Otherwise the A set is used when
                    ' either Refer2 total is nonzero, because the slots are then only part of
                    ' H1181. The B set is used only when the slots make up all of H1181 and must
                    ' total 1.
                    wh104201 = If(wH1181 = 0, 0, If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104201A, wh104201B))
                    wh104202 = If(wH1181 = 0, 0, If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104202A, wh104202B))
                    wh104203 = If(wH1181 = 0, 0, If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104203A, wh104203B))
                    wh104204 = If(wH1181 = 0, 0, If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104204A, wh104204B))
                    wh104205 = If(wH1181 = 0, 0, If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104205A, wh104205B))
                    wh104206 = If(wH1181 = 0, 0, If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104206A, wh104206B))
                    wh104207 = If(wH1181 = 0, 0, If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104207A, wh104207B))
                    wh104208 = If(wH1181 = 0, 0, If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104208A, wh104208B))
                    wh104209 = If(wH1181 = 0, 0, If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104209A, wh104209B))

                    ' The A amount is H1183 times the chosen ratio, rounded with 0 places. When
                    ' the ratio is zero, the raw H10410x amount is kept instead of 0; this also
                    ' happens for every slot when H1181 is zero.
                    wh104301A = cm.Round(If(wh104201 = 0, wh104101, wH1183 * wh104201), 0, MidpointRounding.AwayFromZero)
                    wh104302A = cm.Round(If(wh104202 = 0, wh104102, wH1183 * wh104202), 0, MidpointRounding.AwayFromZero)
                    wh104303A = cm.Round(If(wh104203 = 0, wh104103, wH1183 * wh104203), 0, MidpointRounding.AwayFromZero)
                    wh104304A = cm.Round(If(wh104204 = 0, wh104104, wH1183 * wh104204), 0, MidpointRounding.AwayFromZero)
                    wh104305A = cm.Round(If(wh104205 = 0, wh104105, wH1183 * wh104205), 0, MidpointRounding.AwayFromZero)
                    wh104306A = cm.Round(If(wh104206 = 0, wh104106, wH1183 * wh104206), 0, MidpointRounding.AwayFromZero)
                    wh104307A = cm.Round(If(wh104207 = 0, wh104107, wH1183 * wh104207), 0, MidpointRounding.AwayFromZero)
                    wh104308A = cm.Round(If(wh104208 = 0, wh104108, wH1183 * wh104208), 0, MidpointRounding.AwayFromZero)
                    wh104309A = cm.Round(If(wh104209 = 0, wh104109, wH1183 * wh104209), 0, MidpointRounding.AwayFromZero)
                    ' In the B set, the first slot absorbs H1183 minus the other eight rounded
                    ' amounts, so the slots total exactly H1183. For example, with H1183 = 1000
                    ' and the others summing to 666, the first slot gets 334.
                    wh104301B = wH1183 - (wh104302A + wh104303A + wh104304A + wh104305A + wh104306A + wh104307A + wh104308A + wh104309A)
                    wh104302B = wh104302A
                    wh104303B = wh104303A
                    wh104304B = wh104304A
                    wh104305B = wh104305A
                    wh104306B = wh104306A
                    wh104307B = wh104307A
                    wh104308B = wh104308A
                    wh104309B = wh104309A
                    ' This is the same A/B choice as for the ratios, but it has no H1181 = 0
                    ' guard. When all inputs are zero the B path still runs, and the first slot
                    ' becomes H1183 minus the other eight raw amounts.
                    wh104301 = If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104301A, wh104301B)
                    wh104302 = If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104302A, wh104302B)
                    wh104303 = If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104303A, wh104303B)
                    wh104304 = If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104304A, wh104304B)
                    wh104305 = If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104305A, wh104305B)
                    wh104306 = If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104306A, wh104306B)
                    wh104307 = If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104307A, wh104307B)
                    wh104308 = If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104308A, wh104308B)
                    wh104309 = If(wH0011_0014_h1021 <> 0 Or wH0311_0314_h1031 <> 0, wh104309A, wh104309B)

                    ' Each slot's final amount is its allocated H10430x value times its H10460x
                    ' factor, passed to cm.Round with 0 places.
                    wh104701 = cm.Round(wh104301 * wh104601, 0, MidpointRounding.AwayFromZero)
                    wh104702 = cm.Round(wh104302 * wh104602, 0, MidpointRounding.AwayFromZero)
                    wh104703 = cm.Round(wh104303 * wh104603, 0, MidpointRounding.AwayFromZero)
                    wh104704 = cm.Round(wh104304 * wh104604, 0, MidpointRounding.AwayFromZero)
                    wh104705 = cm.Round(wh104305 * wh104605, 0, MidpointRounding.AwayFromZero)
                    wh104706 = cm.Round(wh104306 * wh104606, 0, MidpointRounding.AwayFromZero)
                    wh104707 = cm.Round(wh104307 * wh104607, 0, MidpointRounding.AwayFromZero)
                    wh104708 = cm.Round(wh104308 * wh104608, 0, MidpointRounding.AwayFromZero)
                    wh104709 = cm.Round(wh104309 * wh104609, 0, MidpointRounding.AwayFromZero)

                    ' This is the H1032 ratio. When the H1021 total is nonzero, it is the H1031
                    ' total's share of H1181, or 0 if H1181 is zero. Otherwise it is 0 when the
                    ' H1031 total is zero, or else 1 minus the slot ratios. For example, if the
                    ' slot ratios sum to 0.8, the value is 0.2.
                    wh10132A = cm.Round(If((wH0011_0014_h1021 <> 0), If((wH1181 <> 0), (wH0311_0314_h1031 / wH1181), 0), If((wH0311_0314_h1031 = 0), 0, 1 - (wh104201 + wh104202 + wh104203 + wh104204 + wh104205 + wh104206 + wh104207 + wh104208 + wh104209))), 4, MidpointRounding.AwayFromZero)
                    ' H1173 must be summed before H1033 and H1023 are derived, because both of
                    ' those subtract it.
                    wH1177 = wh104701 + wh104702 + wh104703 + wh104704 + wh104705 + wh104706 + wh104707 + wh104708 + wh104709
                    wH1173 = wh104301 + wh104302 + wh104303 + wh104304 + wh104305 + wh104306 + wh104307 + wh104308 + wh104309

                    ' This is the H1033 amount. When the H1021 total is nonzero, it is H1183 times
                    ' the H1032 ratio, or the raw H1031 total when that ratio is zero. Otherwise
                    ' it is the remainder H1183 − H1173 when the H1031 total is nonzero, or else
                    ' 0. For example, 1000 − 800 = 200.
                    wh10132B = cm.Round(If((wH0011_0014_h1021 <> 0), If((wh10132A = 0), wH0311_0314_h1031, wH1183 * wh10132A), If((wH0311_0314_h1031 = 0), 0, wH1183 - wH1173)), 0, MidpointRounding.AwayFromZero)
                    ' H1023 takes what is left of H1183 after H1033 and the slot amounts, so the
                    ' three parts add up to H1183. For example, 1000 − 150 − 800 = 50. It is 0
                    ' when the H1021 total is zero.
                    wH1187B = If(wH0011_0014_h1021 = 0, 0, wH1183 - wh10132B - wH1173)

                    ' Every value is concatenated into the statement text, so each Decimal goes
                    ' into the SQL in its string form.
                    sqlU = "UPDATE HENY08021 SET "
                    ' The key columns are written back with the same values that were read, so the
                    ' row's identity does not change. NENDO and CHKKEY are quoted as text.
                    sqlU += " NENDO =  '" & rs("tb1_NENDO") & "'"
                    sqlU += ",TCD =  " & rs("tb1_TCD")
                    sqlU += ",HCD =  " & rs("tb1_HCD")
                    sqlU += ",DIV =  " & rs("tb1_DIV")
                    sqlU += ",CHKKEY =  '" & rs("tb1_CHKKEY") & "'"
                    sqlU += ",H1021 =  " & wH0011_0014_h1021
                    ' H1022 is computed inline as the ratio remainder, so H1022 + H1032 + the nine
                    ' slot ratios equal 1 whenever the H1021 total is nonzero, and H1022 is 0
                    ' otherwise.
                    sqlU += ",H1022 =  " & If(wH0011_0014_h1021 = 0, 0, 1 - wh10132A - (wh104201 + wh104202 + wh104203 + wh104204 + wh104205 + wh104206 + wh104207 + wh104208 + wh104209))
                    sqlU += ",H1023 =  " & wH1187B
                    sqlU += ",H1031 =  " & wH0311_0314_h1031
                    sqlU += ",H1032 =  " & wh10132A
                    sqlU += ",H1033 =  " & wh10132B

                    ' The raw H10410x inputs and, further down, the H10460x factors are written
                    ' back unchanged; only the derived columns receive new values.
                    sqlU += ",H104101 =  " & wh104101
                    sqlU += ",H104102 =  " & wh104102
                    sqlU += ",H104103 =  " & wh104103
                    sqlU += ",H104104 =  " & wh104104
                    sqlU += ",H104105 =  " & wh104105
                    sqlU += ",H104106 =  " & wh104106
                    sqlU += ",H104107 =  " & wh104107
                    sqlU += ",H104108 =  " & wh104108
                    sqlU += ",H104109 =  " & wh104109

                    sqlU += ",H104201 =  " & wh104201
                    sqlU += ",H104202 =  " & wh104202
                    sqlU += ",H104203 =  " & wh104203
                    sqlU += ",H104204 =  " & wh104204
                    sqlU += ",H104205 =  " & wh104205
                    sqlU += ",H104206 =  " & wh104206
                    sqlU += ",H104207 =  " & wh104207
                    sqlU += ",H104208 =  " & wh104208
                    sqlU += ",H104209 =  " & wh104209

                    sqlU += ",H104301 =  " & wh104301
                    sqlU += ",H104302 =  " & wh104302
                    sqlU += ",H104303 =  " & wh104303
                    sqlU += ",H104304 =  " & wh104304
                    sqlU += ",H104305 =  " & wh104305
                    sqlU += ",H104306 =  " & wh104306
                    sqlU += ",H104307 =  " & wh104307
                    sqlU += ",H104308 =  " & wh104308
                    sqlU += ",H104309 =  " & wh104309


                    sqlU += ",H104601 =  " & wh104601
                    sqlU += ",H104602 =  " & wh104602
                    sqlU += ",H104603 =  " & wh104603
                    sqlU += ",H104604 =  " & wh104604
                    sqlU += ",H104605 =  " & wh104605
                    sqlU += ",H104606 =  " & wh104606
                    sqlU += ",H104607 =  " & wh104607
                    sqlU += ",H104608 =  " & wh104608
                    sqlU += ",H104609 =  " & wh104609

                    sqlU += ",H104701 =  " & wh104701
                    sqlU += ",H104702 =  " & wh104702
                    sqlU += ",H104703 =  " & wh104703
                    sqlU += ",H104704 =  " & wh104704
                    sqlU += ",H104705 =  " & wh104705
                    sqlU += ",H104706 =  " & wh104706
                    sqlU += ",H104707 =  " & wh104707
                    sqlU += ",H104708 =  " & wh104708
                    sqlU += ",H104709 =  " & wh104709


                    ' H1181 and H1183 are stored as well, so the stored ratios and amounts can be
                    ' checked against their denominators.
                    sqlU += ",H1171 =  " & wH1171
                    sqlU += ",H1173 =  " & wH1173
                    sqlU += ",H1177 =  " & wH1177
                    sqlU += ",H1181 =  " & wH1181
                    sqlU += ",H1183 =  " & wH1183
                    ' In VB, + binds tighter than &, so the three amounts are added numerically
                    ' before being appended. H1187 uses the multiplied H1177 total, not the
                    ' allocated H1173.
                    sqlU += ",H1187 =  " & wH1187B + wh10132B + wH1177

                    ' The update is matched on PKSEQ, so it targets exactly the row just read.
                    sqlU += " where PKSEQ = " & rs("tb1_PKSEQ") & ";"
                    ' Each update runs as soon as its row is computed. If one fails, the loop
                    ' stops, and the updates for earlier rows have already been passed to
                    ' db.ExecuteSql.
                    db.ExecuteSql(sqlU)

                End While
            End If

            ' True is also returned when the query matched no rows.
            Return True

        Catch ex As Exception
            ' The message is prefixed with the function name, and the original exception is kept
            ' as InnerException for the caller.
            Throw New Exception("H0702更13 " & ex.Message, ex)
        Finally
            ' The Nothing check covers failures that happen before rs is assigned, and the reader
            ' is disposed whether the loop succeeds or throws.
            If rs IsNot Nothing Then rs.Dispose()
        End Try
    End Function
End Class
