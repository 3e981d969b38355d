' Recomputes share and amount columns on HENY08011 rows and writes each row back as soon as it is
' processed. H0701更23 selects the rows matching gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and the gikbn1 rule. For
' each row it pulls further figures from HENY0912, HENY071 and HENY08011A through Refer2, using
' that row's NENDO, TCD and HCD. Nine parallel slots go through three stages: a share of a
' combined denominator, an amount of the HENY071 total, and that amount times a per-slot factor
' from the row itself. When both HENY0912 figures are zero, slot 1 takes the remainder that keeps
' the shares summing to 1 and the amounts summing to the total. The results are concatenated into
' an UPDATE keyed by PKSEQ and passed to db.ExecuteSql before the next row is read.
Imports System.Data.Odbc

Partial Public Class ClsKousin
    ''' <summary>
    ''' gikbn1 picks the row set. With 0 the update covers only the HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and with 1
    ''' it covers every HCD whose 保険者マスタ row has SEL = 1. Any other value matches no row, so the
    ''' loop is skipped and True is still returned. The result is True once every selected row has
    ''' been handed to db.ExecuteSql; a failure is rethrown rather than reported as False.
    ''' </summary>
    Public Function H0701更23(gikbn1 As Integer) As Boolean
        ' Declared outside the Try so the Finally block can dispose it even when db.ExecuteSql2
        ' throws before it is assigned.
        Dim reader As OdbcDataReader = Nothing
        ' Stays False until the loop completes; because the Catch always rethrows, this initial
        ' False is never returned.
        Dim kekka As Boolean = False
        ' Holds the SELECT first and is then overwritten with a fresh UPDATE for each row, so the
        ' SELECT text is gone once the loop starts.
        Dim sql As String = ""

        sql = "select "

        ' Every column gets a tb1_ alias and the loop reads values only through these aliases, so
        ' renaming an alias means changing the matching reader(...) lookup. PKSEQ keys the UPDATE,
        ' NENDO, TCD and HCD build every Refer2 condition, and DIV and CHKKEY are only copied
        ' back.
        sql &= " tb1.PKSEQ as tb1_PKSEQ"
        sql &= ",tb1.NENDO as tb1_NENDO"
        sql &= ",tb1.TUKI as tb1_TUKI"
        sql &= ",tb1.TCD as tb1_TCD"
        sql &= ",tb1.HCD as tb1_HCD"
        sql &= ",tb1.DIV as tb1_DIV"
        sql &= ",tb1.CHKKEY as tb1_CHKKEY"
        ' H2021 to H2033 are output columns: the UPDATE recomputes all six from the HENY0912,
        ' HENY071 and HENY08011A figures.
        sql &= ",tb1.H2021 as tb1_H2021"
        sql &= ",tb1.H2022 as tb1_H2022"
        sql &= ",tb1.H2023 as tb1_H2023"
        sql &= ",tb1.H2031 as tb1_H2031"
        sql &= ",tb1.H2032 as tb1_H2032"
        sql &= ",tb1.H2033 as tb1_H2033"
        ' H204101 to H204109 are the nine raw slot amounts; they are the numerators of the shares
        ' and are written back unchanged.
        sql &= ",tb1.H204101 as tb1_H204101"
        sql &= ",tb1.H204102 as tb1_H204102"
        sql &= ",tb1.H204103 as tb1_H204103"
        sql &= ",tb1.H204104 as tb1_H204104"
        sql &= ",tb1.H204105 as tb1_H204105"
        sql &= ",tb1.H204106 as tb1_H204106"
        sql &= ",tb1.H204107 as tb1_H204107"
        sql &= ",tb1.H204108 as tb1_H204108"
        sql &= ",tb1.H204109 as tb1_H204109"
        ' For H2042xx and H2043xx the loop reads the same-named columns of HENY08011A through
        ' Refer2, then writes its computed shares and amounts over these ones.
        sql &= ",tb1.H204201 as tb1_H204201"
        sql &= ",tb1.H204202 as tb1_H204202"
        sql &= ",tb1.H204203 as tb1_H204203"
        sql &= ",tb1.H204204 as tb1_H204204"
        sql &= ",tb1.H204205 as tb1_H204205"
        sql &= ",tb1.H204206 as tb1_H204206"
        sql &= ",tb1.H204207 as tb1_H204207"
        sql &= ",tb1.H204208 as tb1_H204208"
        sql &= ",tb1.H204209 as tb1_H204209"
        sql &= ",tb1.H204301 as tb1_H204301"
        sql &= ",tb1.H204302 as tb1_H204302"
        sql &= ",tb1.H204303 as tb1_H204303"
        sql &= ",tb1.H204304 as tb1_H204304"
        sql &= ",tb1.H204305 as tb1_H204305"
        sql &= ",tb1.H204306 as tb1_H204306"
        sql &= ",tb1.H204307 as tb1_H204307"
        sql &= ",tb1.H204308 as tb1_H204308"
        sql &= ",tb1.H204309 as tb1_H204309"
        ' H204601 to H204609 are per-slot multipliers applied to the allocated amounts; they are
        ' written back unchanged.
        sql &= ",tb1.H204601 as tb1_H204601"
        sql &= ",tb1.H204602 as tb1_H204602"
        sql &= ",tb1.H204603 as tb1_H204603"
        sql &= ",tb1.H204604 as tb1_H204604"
        sql &= ",tb1.H204605 as tb1_H204605"
        sql &= ",tb1.H204606 as tb1_H204606"
        sql &= ",tb1.H204607 as tb1_H204607"
        sql &= ",tb1.H204608 as tb1_H204608"
        sql &= ",tb1.H204609 as tb1_H204609"
        ' H204701 to H204709 and the H21xx totals below are output columns, replaced by the
        ' products and sums built in the loop.
        sql &= ",tb1.H204701 as tb1_H204701"
        sql &= ",tb1.H204702 as tb1_H204702"
        sql &= ",tb1.H204703 as tb1_H204703"
        sql &= ",tb1.H204704 as tb1_H204704"
        sql &= ",tb1.H204705 as tb1_H204705"
        sql &= ",tb1.H204706 as tb1_H204706"
        sql &= ",tb1.H204707 as tb1_H204707"
        sql &= ",tb1.H204708 as tb1_H204708"
        sql &= ",tb1.H204709 as tb1_H204709"
        sql &= ",tb1.H2171 as tb1_H2171"
        sql &= ",tb1.H2173 as tb1_H2173"
        sql &= ",tb1.H2177 as tb1_H2177"
        sql &= ",tb1.H2181 as tb1_H2181"
        sql &= ",tb1.H2183 as tb1_H2183"
        sql &= ",tb1.H2187 as tb1_H2187"
        ' Only HENY08011 is read here; every other table is reached per row through Refer2.
        sql &= " from HENY08011 as tb1"

        ' gﾈﾝﾄﾞ is quoted as text while the other values go in as bare numbers. The OR tests
        ' gikbn1 inside SQL, so at most one branch can hold. In the second branch a row with no
        ' 保険者マスタ match yields a null SEL, which does not equal 1, so that row is excluded. The HCD
        ' range 300 to 887 applies to both branches.
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" &
               "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
               "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) " &
                      "or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))" &
               "  and  tb1.HCD between 300 and 887 "

        ' Everything from the query through the last UPDATE sits in one Try, so any failure ends
        ' the whole run. No transaction is begun here, so rows already passed to db.ExecuteSql
        ' before a failure are not undone by this method.
        Try
            reader = db.ExecuteSql2(sql)

            Dim tco2_1_1 As Decimal                                            '//  tco2_1_1  [H0011-H0014+H0071-H0074+H0171-H0174]                 'H0701更23
            Dim tco2_1_2 As Decimal                                            '//  tco2_1_2  [H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164]
            Dim tqm0121_2_1 As Decimal                                         '//  tqm0121_2_1  [H204101]
            Dim tqm0121_2_2 As Decimal                                         '//  tqm0121_2_2  [H204102]
            Dim tqm0121_2_3 As Decimal                                         '//  tqm0121_2_3  [H204103]
            Dim tqm0121_2_4 As Decimal                                         '//  tqm0121_2_4  [H204104]
            Dim tqm0121_2_5 As Decimal                                         '//  tqm0121_2_5  [H204105]
            Dim tqm0121_2_6 As Decimal                                         '//  tqm0121_2_6  [H204106]
            Dim tqm0121_2_7 As Decimal                                         '//  tqm0121_2_7  [H204107]
            Dim tqm0121_2_8 As Decimal                                         '//  tqm0121_2_8  [H204108]
            Dim tqm0121_2_9 As Decimal                                         '//  tqm0121_2_9  [H204109]
            Dim tqm0121_6_1 As Decimal                                         '//  tqm0121_6_1  [H204601]
            Dim tqm0121_6_2 As Decimal                                         '//  tqm0121_6_2  [H204602]
            Dim tqm0121_6_3 As Decimal                                         '//  tqm0121_6_3  [H204603]
            Dim tqm0121_6_4 As Decimal                                         '//  tqm0121_6_4  [H204604]
            Dim tqm0121_6_5 As Decimal                                         '//  tqm0121_6_5  [H204605]
            Dim tqm0121_6_6 As Decimal                                         '//  tqm0121_6_6  [H204606]
            Dim tqm0121_6_7 As Decimal                                         '//  tqm0121_6_7  [H204607]
            Dim tqm0121_6_8 As Decimal                                         '//  tqm0121_6_8  [H204608]
            Dim tqm0121_6_9 As Decimal                                         '//  tqm0121_6_9  [H204609]
            Dim tqm0121_2_x As Decimal                                         '//  tqm0121_2_x  [H204101+H204102+H204103+H204104+H204105+H204106+H204107+H204108+H204109]
            Dim tqm0121_12 As Decimal                                          '//  tqm0121_12  [H0184]
            Dim tqm0121_2_1_x2 As Decimal                                      '//  tqm0121_2_1_x2  [H204201]
            Dim tqm0121_2_2_x2 As Decimal                                      '//  tqm0121_2_2_x2  [H204202]
            Dim tqm0121_2_3_x2 As Decimal                                      '//  tqm0121_2_3_x2  [H204203]
            Dim tqm0121_2_4_x2 As Decimal                                      '//  tqm0121_2_4_x2  [H204204]
            Dim tqm0121_2_5_x2 As Decimal                                      '//  tqm0121_2_5_x2  [H204205]
            Dim tqm0121_2_6_x2 As Decimal                                      '//  tqm0121_2_6_x2  [H204206]
            Dim tqm0121_2_7_x2 As Decimal                                      '//  tqm0121_2_7_x2  [H204207]
            Dim tqm0121_2_8_x2 As Decimal                                      '//  tqm0121_2_8_x2  [H204208]
            Dim tqm0121_2_9_x2 As Decimal                                      '//  tqm0121_2_9_x2  [H204209]
            Dim tqm0121_2_1_x1 As Decimal                                      '//  tqm0121_2_1_x1  [H204301]
            Dim tqm0121_2_2_x1 As Decimal                                      '//  tqm0121_2_2_x1  [H204302]
            Dim tqm0121_2_3_x1 As Decimal                                      '//  tqm0121_2_3_x1  [H204303]
            Dim tqm0121_2_4_x1 As Decimal                                      '//  tqm0121_2_4_x1  [H204304]
            Dim tqm0121_2_5_x1 As Decimal                                      '//  tqm0121_2_5_x1  [H204305]
            Dim tqm0121_2_6_x1 As Decimal                                      '//  tqm0121_2_6_x1  [H204306]
            Dim tqm0121_2_7_x1 As Decimal                                      '//  tqm0121_2_7_x1  [H204307]
            Dim tqm0121_2_8_x1 As Decimal                                      '//  tqm0121_2_8_x1  [H204308]
            Dim tqm0121_2_9_x1 As Decimal                                      '//  tqm0121_2_9_x1  [H204309]
            Dim tco2_2 As Decimal                                              '//  tco2_2  [H2171]
            Dim tco2_1_1_x As Decimal                                          '//  tco2_1_1_x  [tco2_1_1+tco2_1_2+tqm0121_2_x+tco2_2]
            ' For each slot, _to0_1 is the plain share, _to0_2 is the same set of shares with slot
            ' 1 replaced by a remainder, and _to0 is the variant kept for output (or 0).
            Dim tqm0121_2_1_x2_to0_1 As Decimal
            Dim tqm0121_2_2_x2_to0_1 As Decimal
            Dim tqm0121_2_3_x2_to0_1 As Decimal
            Dim tqm0121_2_4_x2_to0_1 As Decimal
            Dim tqm0121_2_5_x2_to0_1 As Decimal
            Dim tqm0121_2_6_x2_to0_1 As Decimal
            Dim tqm0121_2_7_x2_to0_1 As Decimal
            Dim tqm0121_2_8_x2_to0_1 As Decimal
            Dim tqm0121_2_9_x2_to0_1 As Decimal
            Dim tqm0121_2_1_x2_to0_2 As Decimal
            Dim tqm0121_2_2_x2_to0_2 As Decimal
            Dim tqm0121_2_3_x2_to0_2 As Decimal
            Dim tqm0121_2_4_x2_to0_2 As Decimal
            Dim tqm0121_2_5_x2_to0_2 As Decimal
            Dim tqm0121_2_6_x2_to0_2 As Decimal
            Dim tqm0121_2_7_x2_to0_2 As Decimal
            Dim tqm0121_2_8_x2_to0_2 As Decimal
            Dim tqm0121_2_9_x2_to0_2 As Decimal
            Dim tqm0121_2_1_x2_to0 As Decimal
            Dim tqm0121_2_2_x2_to0 As Decimal
            Dim tqm0121_2_3_x2_to0 As Decimal
            Dim tqm0121_2_4_x2_to0 As Decimal
            Dim tqm0121_2_5_x2_to0 As Decimal
            Dim tqm0121_2_6_x2_to0 As Decimal
            Dim tqm0121_2_7_x2_to0 As Decimal
            Dim tqm0121_2_8_x2_to0 As Decimal
            Dim tqm0121_2_9_x2_to0 As Decimal
            ' The x1 stages mirror the x2 stages for amounts: _to1 is share times the HENY071
            ' total, _to2 makes slot 1 the remainder, and _to0 is the chosen variant.
            Dim tqm0121_2_1_x1_to1 As Decimal
            Dim tqm0121_2_2_x1_to1 As Decimal
            Dim tqm0121_2_3_x1_to1 As Decimal
            Dim tqm0121_2_4_x1_to1 As Decimal
            Dim tqm0121_2_5_x1_to1 As Decimal
            Dim tqm0121_2_6_x1_to1 As Decimal
            Dim tqm0121_2_7_x1_to1 As Decimal
            Dim tqm0121_2_8_x1_to1 As Decimal
            Dim tqm0121_2_9_x1_to1 As Decimal
            Dim tqm0121_2_1_x1_to2 As Decimal
            Dim tqm0121_2_2_x1_to2 As Decimal
            Dim tqm0121_2_3_x1_to2 As Decimal
            Dim tqm0121_2_4_x1_to2 As Decimal
            Dim tqm0121_2_5_x1_to2 As Decimal
            Dim tqm0121_2_6_x1_to2 As Decimal
            Dim tqm0121_2_7_x1_to2 As Decimal
            Dim tqm0121_2_8_x1_to2 As Decimal
            Dim tqm0121_2_9_x1_to2 As Decimal
            Dim tqm0121_2_1_x1_to0 As Decimal
            Dim tqm0121_2_2_x1_to0 As Decimal
            Dim tqm0121_2_3_x1_to0 As Decimal
            Dim tqm0121_2_4_x1_to0 As Decimal
            Dim tqm0121_2_5_x1_to0 As Decimal
            Dim tqm0121_2_6_x1_to0 As Decimal
            Dim tqm0121_2_7_x1_to0 As Decimal
            Dim tqm0121_2_8_x1_to0 As Decimal
            Dim tqm0121_2_9_x1_to0 As Decimal
            Dim tqm0121_6_1_x1_to0 As Decimal                                  '//  tqm0121_6_1_x1_to0  [tqm0121_2_1_x1_to0*H204601]
            Dim tqm0121_6_2_x1_to0 As Decimal                                  '//  tqm0121_6_2_x1_to0  [tqm0121_2_2_x1_to0*H204602]
            Dim tqm0121_6_3_x1_to0 As Decimal                                  '//  tqm0121_6_3_x1_to0  [tqm0121_2_3_x1_to0*H204603]
            Dim tqm0121_6_4_x1_to0 As Decimal                                  '//  tqm0121_6_4_x1_to0  [tqm0121_2_4_x1_to0*H204604]
            Dim tqm0121_6_5_x1_to0 As Decimal                                  '//  tqm0121_6_5_x1_to0  [tqm0121_2_5_x1_to0*H204605]
            Dim tqm0121_6_6_x1_to0 As Decimal                                  '//  tqm0121_6_6_x1_to0  [tqm0121_2_6_x1_to0*H204606]
            Dim tqm0121_6_7_x1_to0 As Decimal                                  '//  tqm0121_6_7_x1_to0  [tqm0121_2_7_x1_to0*H204607]
            Dim tqm0121_6_8_x1_to0 As Decimal                                  '//  tqm0121_6_8_x1_to0  [tqm0121_2_8_x1_to0*H204608]
            Dim tqm0121_6_9_x1_to0 As Decimal                                  '//  tqm0121_6_9_x1_to0  [tqm0121_2_9_x1_to0*H204609]
            Dim tqm0121_2_x1_to0 As Decimal                                    '//  tqm0121_2_x1_to0  [tqm0121_2_1_x1_to0+...+tqm0121_2_9_x1_to0]
            Dim tqm0121_6_x As Decimal                                         '//  tqm0121_6_x  [H2173]
            Dim tco2_1 As Decimal                                              '//  tco2_1  [H2177]
            Dim tqm0121_6_x1_to0 As Decimal                                    '//  tqm0121_6_x1_to0  [tqm0121_6_1_x1_to0+...+tqm0121_6_9_x1_to0]
            ' These hold the share and amount for the tco2_1_2 part and the remainder amount for
            ' the tco2_1_1 part; all three are computed after the nine slots.
            Dim tco2_1_2_x2 As Decimal
            Dim tco2_1_2_x1 As Decimal
            Dim tco2_1_1_x1 As Decimal

            ' An empty result skips the loop and still leads to kekka = True.
            If reader.HasRows Then
                ' Each iteration issues its UPDATE before the next Read, so every row is written
                ' independently. Every working variable is reassigned before use, so no value
                ' carries over from the previous row.
                Do Until reader.Read = False

                    ' Refer2 receives a table, a column expression to evaluate and a condition
                    ' built from this row's NENDO (quoted), TCD and HCD; the same key shape recurs
                    ' in every Refer2 call below. The result is stored as Decimal.
                    tco2_1_1 = Refer2("HENY0912", "H0011-H0014+H0071-H0074+H0171-H0174", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                                       " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                                       " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    ' tco2_1_1 and tco2_1_2 decide every later branch: if either is nonzero the
                    ' plain shares are kept, and if both are zero slot 1 becomes the remainder.
                    tco2_1_2 = Refer2("HENY0912", "H0031-H0034+H0051-H0054+H0091-H0094+H0111-H0114+H0161-H0164", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                                       " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                                       " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    ' Reader values are converted implicitly to Decimal; these raw amounts are the
                    ' numerators of the nine shares.
                    tqm0121_2_1 = reader("tb1_H204101")
                    tqm0121_2_2 = reader("tb1_H204102")
                    tqm0121_2_3 = reader("tb1_H204103")
                    tqm0121_2_4 = reader("tb1_H204104")
                    tqm0121_2_5 = reader("tb1_H204105")
                    tqm0121_2_6 = reader("tb1_H204106")
                    tqm0121_2_7 = reader("tb1_H204107")
                    tqm0121_2_8 = reader("tb1_H204108")
                    tqm0121_2_9 = reader("tb1_H204109")
                    ' The factors are used only in the products further down and are written back
                    ' as read.
                    tqm0121_6_1 = reader("tb1_H204601")
                    tqm0121_6_2 = reader("tb1_H204602")
                    tqm0121_6_3 = reader("tb1_H204603")
                    tqm0121_6_4 = reader("tb1_H204604")
                    tqm0121_6_5 = reader("tb1_H204605")
                    tqm0121_6_6 = reader("tb1_H204606")
                    tqm0121_6_7 = reader("tb1_H204607")
                    tqm0121_6_8 = reader("tb1_H204608")
                    tqm0121_6_9 = reader("tb1_H204609")
                    ' Sum of the nine raw amounts; it enters the denominator and is stored as
                    ' H2171.
                    tqm0121_2_x = tqm0121_2_1 + tqm0121_2_2 + tqm0121_2_3 + tqm0121_2_4 + tqm0121_2_5 + tqm0121_2_6 + tqm0121_2_7 + tqm0121_2_8 + tqm0121_2_9

                    ' tqm0121_12 is the total that the slot amounts, the tco2_1_2 amount and the
                    ' tco2_1_1 remainder share between them. It comes from HENY071 for the same
                    ' key and is stored as H2183.
                    tqm0121_12 = Refer2("HENY071", "H0184", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    ' The nine x2 values from HENY08011A get no allocation of their own. They are
                    ' only summed and subtracted from 1 when remainders are formed, so a larger
                    ' sum leaves less for slot 1 and for the H2022 share.
                    tqm0121_2_1_x2 = Refer2("HENY08011A", "H204201", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_2_x2 = Refer2("HENY08011A", "H204202", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_3_x2 = Refer2("HENY08011A", "H204203", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_4_x2 = Refer2("HENY08011A", "H204204", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_5_x2 = Refer2("HENY08011A", "H204205", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_6_x2 = Refer2("HENY08011A", "H204206", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_7_x2 = Refer2("HENY08011A", "H204207", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_8_x2 = Refer2("HENY08011A", "H204208", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_9_x2 = Refer2("HENY08011A", "H204209", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    ' Likewise the nine x1 values are only summed and subtracted from tqm0121_12
                    ' when slot 1's remainder amount is formed.
                    tqm0121_2_1_x1 = Refer2("HENY08011A", "H204301", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_2_x1 = Refer2("HENY08011A", "H204302", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_3_x1 = Refer2("HENY08011A", "H204303", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_4_x1 = Refer2("HENY08011A", "H204304", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_5_x1 = Refer2("HENY08011A", "H204305", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_6_x1 = Refer2("HENY08011A", "H204306", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_7_x1 = Refer2("HENY08011A", "H204307", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_8_x1 = Refer2("HENY08011A", "H204308", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    tqm0121_2_9_x1 = Refer2("HENY08011A", "H204309", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    ' tco2_2 adds to the denominator but owns no slot, so when both HENY0912
                    ' figures are zero its weight ends up in slot 1's remainder.
                    tco2_2 = Refer2("HENY08011A", "H2171", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")

                    ' Denominator for every share. Example: tco2_1_1 = 0, tco2_1_2 = 0, slot
                    ' amounts 300 and 200 in slots 1 and 2, and tco2_2 = 500 give tco2_1_1_x = 0 +
                    ' 0 + 500 + 500 = 1000.
                    tco2_1_1_x = tco2_1_1 + tco2_1_2 + tqm0121_2_x + tco2_2

                    ' Each share is the slot amount over the denominator, passed to cm.Round with
                    ' 4 and AwayFromZero. A zero denominator gives 0 instead of a division by
                    ' zero. In the example, slot 1 is 300/1000 = 0.3 and slot 2 is 200/1000 = 0.2
                    ' before cm.Round.
                    tqm0121_2_1_x2_to0_1 = cm.Round(If(tco2_1_1_x = 0, 0, tqm0121_2_1 / tco2_1_1_x), 4, MidpointRounding.AwayFromZero)
                    tqm0121_2_2_x2_to0_1 = cm.Round(If(tco2_1_1_x = 0, 0, tqm0121_2_2 / tco2_1_1_x), 4, MidpointRounding.AwayFromZero)
                    tqm0121_2_3_x2_to0_1 = cm.Round(If(tco2_1_1_x = 0, 0, tqm0121_2_3 / tco2_1_1_x), 4, MidpointRounding.AwayFromZero)
                    tqm0121_2_4_x2_to0_1 = cm.Round(If(tco2_1_1_x = 0, 0, tqm0121_2_4 / tco2_1_1_x), 4, MidpointRounding.AwayFromZero)
                    tqm0121_2_5_x2_to0_1 = cm.Round(If(tco2_1_1_x = 0, 0, tqm0121_2_5 / tco2_1_1_x), 4, MidpointRounding.AwayFromZero)
                    tqm0121_2_6_x2_to0_1 = cm.Round(If(tco2_1_1_x = 0, 0, tqm0121_2_6 / tco2_1_1_x), 4, MidpointRounding.AwayFromZero)
                    tqm0121_2_7_x2_to0_1 = cm.Round(If(tco2_1_1_x = 0, 0, tqm0121_2_7 / tco2_1_1_x), 4, MidpointRounding.AwayFromZero)
                    tqm0121_2_8_x2_to0_1 = cm.Round(If(tco2_1_1_x = 0, 0, tqm0121_2_8 / tco2_1_1_x), 4, MidpointRounding.AwayFromZero)
                    tqm0121_2_9_x2_to0_1 = cm.Round(If(tco2_1_1_x = 0, 0, tqm0121_2_9 / tco2_1_1_x), 4, MidpointRounding.AwayFromZero)

                    ' Slot 1's alternative share is what is left after slots 2 to 9 and the nine
                    ' x2 values, so the nine _to0_2 values plus the x2 sum total 1. In the
                    ' example, with all x2 values 0, slot 1 gets 1 − 0.2 = 0.8 instead of 0.3,
                    ' absorbing the 500 of tco2_2. The value goes negative if the other shares and
                    ' the x2 sum exceed 1.
                    tqm0121_2_1_x2_to0_2 = 1 - (tqm0121_2_2_x2_to0_1 + tqm0121_2_3_x2_to0_1 + tqm0121_2_4_x2_to0_1 + tqm0121_2_5_x2_to0_1 + tqm0121_2_6_x2_to0_1 + tqm0121_2_7_x2_to0_1 + tqm0121_2_8_x2_to0_1 + tqm0121_2_9_x2_to0_1 +
                                                tqm0121_2_1_x2 + tqm0121_2_2_x2 + tqm0121_2_3_x2 + tqm0121_2_4_x2 + tqm0121_2_5_x2 + tqm0121_2_6_x2 + tqm0121_2_7_x2 + tqm0121_2_8_x2 + tqm0121_2_9_x2)
                    ' Slots 2 to 9 keep their plain shares in both variants; only slot 1 differs.
                    tqm0121_2_2_x2_to0_2 = tqm0121_2_2_x2_to0_1
                    tqm0121_2_3_x2_to0_2 = tqm0121_2_3_x2_to0_1
                    tqm0121_2_4_x2_to0_2 = tqm0121_2_4_x2_to0_1
                    tqm0121_2_5_x2_to0_2 = tqm0121_2_5_x2_to0_1
                    tqm0121_2_6_x2_to0_2 = tqm0121_2_6_x2_to0_1
                    tqm0121_2_7_x2_to0_2 = tqm0121_2_7_x2_to0_1
                    tqm0121_2_8_x2_to0_2 = tqm0121_2_8_x2_to0_1
                    tqm0121_2_9_x2_to0_2 = tqm0121_2_9_x2_to0_1

                    ' A zero denominator forces every share to 0. Otherwise the plain share is
                    ' kept when either HENY0912 figure is nonzero, and the remainder variant is
                    ' used only when both are zero. In the example both are zero, so slot 1 ends
                    ' at 0.8 and slot 2 at its 0.2 share. These are the values stored in H204201
                    ' to H204209.
                    tqm0121_2_1_x2_to0 = If(tco2_1_1_x = 0, 0, If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_1_x2_to0_1, tqm0121_2_1_x2_to0_2))
                    tqm0121_2_2_x2_to0 = If(tco2_1_1_x = 0, 0, If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_2_x2_to0_1, tqm0121_2_2_x2_to0_2))
                    tqm0121_2_3_x2_to0 = If(tco2_1_1_x = 0, 0, If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_3_x2_to0_1, tqm0121_2_3_x2_to0_2))
                    tqm0121_2_4_x2_to0 = If(tco2_1_1_x = 0, 0, If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_4_x2_to0_1, tqm0121_2_4_x2_to0_2))
                    tqm0121_2_5_x2_to0 = If(tco2_1_1_x = 0, 0, If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_5_x2_to0_1, tqm0121_2_5_x2_to0_2))
                    tqm0121_2_6_x2_to0 = If(tco2_1_1_x = 0, 0, If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_6_x2_to0_1, tqm0121_2_6_x2_to0_2))
                    tqm0121_2_7_x2_to0 = If(tco2_1_1_x = 0, 0, If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_7_x2_to0_1, tqm0121_2_7_x2_to0_2))
                    tqm0121_2_8_x2_to0 = If(tco2_1_1_x = 0, 0, If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_8_x2_to0_1, tqm0121_2_8_x2_to0_2))
                    tqm0121_2_9_x2_to0 = If(tco2_1_1_x = 0, 0, If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_9_x2_to0_1, tqm0121_2_9_x2_to0_2))

                    ' A nonzero share becomes share times tqm0121_12, passed to cm.Round with 0. A
                    ' share of exactly 0 falls back to the raw slot amount instead. Example with
                    ' tqm0121_12 = 5000: slot 2 gives 5000 × 0.2 = 1000 before cm.Round, while an
                    ' empty slot 3 with raw amount 0 stays 0. When the denominator is zero every
                    ' share is 0, so all nine slots keep their raw amounts.
                    tqm0121_2_1_x1_to1 = cm.Round(If(tqm0121_2_1_x2_to0 = 0, tqm0121_2_1, tqm0121_12 * tqm0121_2_1_x2_to0), 0, MidpointRounding.AwayFromZero)
                    tqm0121_2_2_x1_to1 = cm.Round(If(tqm0121_2_2_x2_to0 = 0, tqm0121_2_2, tqm0121_12 * tqm0121_2_2_x2_to0), 0, MidpointRounding.AwayFromZero)
                    tqm0121_2_3_x1_to1 = cm.Round(If(tqm0121_2_3_x2_to0 = 0, tqm0121_2_3, tqm0121_12 * tqm0121_2_3_x2_to0), 0, MidpointRounding.AwayFromZero)
                    tqm0121_2_4_x1_to1 = cm.Round(If(tqm0121_2_4_x2_to0 = 0, tqm0121_2_4, tqm0121_12 * tqm0121_2_4_x2_to0), 0, MidpointRounding.AwayFromZero)
                    tqm0121_2_5_x1_to1 = cm.Round(If(tqm0121_2_5_x2_to0 = 0, tqm0121_2_5, tqm0121_12 * tqm0121_2_5_x2_to0), 0, MidpointRounding.AwayFromZero)
                    tqm0121_2_6_x1_to1 = cm.Round(If(tqm0121_2_6_x2_to0 = 0, tqm0121_2_6, tqm0121_12 * tqm0121_2_6_x2_to0), 0, MidpointRounding.AwayFromZero)
                    tqm0121_2_7_x1_to1 = cm.Round(If(tqm0121_2_7_x2_to0 = 0, tqm0121_2_7, tqm0121_12 * tqm0121_2_7_x2_to0), 0, MidpointRounding.AwayFromZero)
                    tqm0121_2_8_x1_to1 = cm.Round(If(tqm0121_2_8_x2_to0 = 0, tqm0121_2_8, tqm0121_12 * tqm0121_2_8_x2_to0), 0, MidpointRounding.AwayFromZero)
                    tqm0121_2_9_x1_to1 = cm.Round(If(tqm0121_2_9_x2_to0 = 0, tqm0121_2_9, tqm0121_12 * tqm0121_2_9_x2_to0), 0, MidpointRounding.AwayFromZero)

                    ' Slot 1's alternative amount is tqm0121_12 minus slots 2 to 9 and the nine x1
                    ' values, so the nine _to2 amounts plus the x1 sum equal tqm0121_12. In the
                    ' example, with x1 values 0, slot 1 gets 5000 − 1000 = 4000. The slots then
                    ' total 5000 whatever cm.Round did to slot 2.
                    tqm0121_2_1_x1_to2 = tqm0121_12 - (tqm0121_2_2_x1_to1 + tqm0121_2_3_x1_to1 + tqm0121_2_4_x1_to1 + tqm0121_2_5_x1_to1 + tqm0121_2_6_x1_to1 + tqm0121_2_7_x1_to1 + tqm0121_2_8_x1_to1 + tqm0121_2_9_x1_to1 +
                                                        tqm0121_2_1_x1 + tqm0121_2_2_x1 + tqm0121_2_3_x1 + tqm0121_2_4_x1 + tqm0121_2_5_x1 + tqm0121_2_6_x1 + tqm0121_2_7_x1 + tqm0121_2_8_x1 + tqm0121_2_9_x1)
                    ' Only slot 1 differs between the _to1 and _to2 variants.
                    tqm0121_2_2_x1_to2 = tqm0121_2_2_x1_to1
                    tqm0121_2_3_x1_to2 = tqm0121_2_3_x1_to1
                    tqm0121_2_4_x1_to2 = tqm0121_2_4_x1_to1
                    tqm0121_2_5_x1_to2 = tqm0121_2_5_x1_to1
                    tqm0121_2_6_x1_to2 = tqm0121_2_6_x1_to1
                    tqm0121_2_7_x1_to2 = tqm0121_2_7_x1_to1
                    tqm0121_2_8_x1_to2 = tqm0121_2_8_x1_to1
                    tqm0121_2_9_x1_to2 = tqm0121_2_9_x1_to1

                    ' Chosen on the same HENY0912 test as the shares, but with no separate
                    ' zero-denominator case, so the remainder amounts are used whenever both
                    ' figures are zero. These become H204301 to H204309.
                    tqm0121_2_1_x1_to0 = If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_1_x1_to1, tqm0121_2_1_x1_to2)
                    tqm0121_2_2_x1_to0 = If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_2_x1_to1, tqm0121_2_2_x1_to2)
                    tqm0121_2_3_x1_to0 = If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_3_x1_to1, tqm0121_2_3_x1_to2)
                    tqm0121_2_4_x1_to0 = If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_4_x1_to1, tqm0121_2_4_x1_to2)
                    tqm0121_2_5_x1_to0 = If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_5_x1_to1, tqm0121_2_5_x1_to2)
                    tqm0121_2_6_x1_to0 = If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_6_x1_to1, tqm0121_2_6_x1_to2)
                    tqm0121_2_7_x1_to0 = If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_7_x1_to1, tqm0121_2_7_x1_to2)
                    tqm0121_2_8_x1_to0 = If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_8_x1_to1, tqm0121_2_8_x1_to2)
                    tqm0121_2_9_x1_to0 = If(tco2_1_1 <> 0 Or tco2_1_2 <> 0, tqm0121_2_9_x1_to1, tqm0121_2_9_x1_to2)

                    ' Each slot's chosen amount is multiplied by its H2046xx factor and passed to
                    ' cm.Round with 0. For example, an amount of 4000 with factor 0.25 gives 1000
                    ' before cm.Round. The products go to H204701 to H204709.
                    tqm0121_6_1_x1_to0 = cm.Round(tqm0121_2_1_x1_to0 * tqm0121_6_1, 0, MidpointRounding.AwayFromZero)
                    tqm0121_6_2_x1_to0 = cm.Round(tqm0121_2_2_x1_to0 * tqm0121_6_2, 0, MidpointRounding.AwayFromZero)
                    tqm0121_6_3_x1_to0 = cm.Round(tqm0121_2_3_x1_to0 * tqm0121_6_3, 0, MidpointRounding.AwayFromZero)
                    tqm0121_6_4_x1_to0 = cm.Round(tqm0121_2_4_x1_to0 * tqm0121_6_4, 0, MidpointRounding.AwayFromZero)
                    tqm0121_6_5_x1_to0 = cm.Round(tqm0121_2_5_x1_to0 * tqm0121_6_5, 0, MidpointRounding.AwayFromZero)
                    tqm0121_6_6_x1_to0 = cm.Round(tqm0121_2_6_x1_to0 * tqm0121_6_6, 0, MidpointRounding.AwayFromZero)
                    tqm0121_6_7_x1_to0 = cm.Round(tqm0121_2_7_x1_to0 * tqm0121_6_7, 0, MidpointRounding.AwayFromZero)
                    tqm0121_6_8_x1_to0 = cm.Round(tqm0121_2_8_x1_to0 * tqm0121_6_8, 0, MidpointRounding.AwayFromZero)
                    tqm0121_6_9_x1_to0 = cm.Round(tqm0121_2_9_x1_to0 * tqm0121_6_9, 0, MidpointRounding.AwayFromZero)

                    ' Total of the chosen slot amounts; it is subtracted from tqm0121_12 in the
                    ' remainders below and stored as H2173.
                    tqm0121_2_x1_to0 = tqm0121_2_1_x1_to0 + tqm0121_2_2_x1_to0 + tqm0121_2_3_x1_to0 + tqm0121_2_4_x1_to0 + tqm0121_2_5_x1_to0 + tqm0121_2_6_x1_to0 + tqm0121_2_7_x1_to0 + tqm0121_2_8_x1_to0 + tqm0121_2_9_x1_to0

                    ' tqm0121_6_x is the H2173 value already stored in HENY08011A, not the sum
                    ' just computed; it is subtracted in both remainders below.
                    tqm0121_6_x = Refer2("HENY08011A", "H2173", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")
                    ' tco2_1 is read only to be added into H2187.
                    tco2_1 = Refer2("HENY08011A", "H2177", "NENDO = '" & reader("tb1_NENDO") & "'" &
                                                         " And " & "TCD" & " = " & reader("tb1_TCD") &
                                                         " And " & "HCD" & " = " & reader("tb1_HCD"), "")

                    ' Total of the nine products, stored as H2177 and added into H2187.
                    tqm0121_6_x1_to0 = tqm0121_6_1_x1_to0 + tqm0121_6_2_x1_to0 + tqm0121_6_3_x1_to0 + tqm0121_6_4_x1_to0 + tqm0121_6_5_x1_to0 + tqm0121_6_6_x1_to0 + tqm0121_6_7_x1_to0 + tqm0121_6_8_x1_to0 + tqm0121_6_9_x1_to0

                    ' Share for the tco2_1_2 part. When tco2_1_1 is nonzero it is tco2_1_2 over
                    ' the denominator, or 0 if the denominator is zero. When tco2_1_1 is zero it
                    ' is 0 if tco2_1_2 is also zero; otherwise it is 1 minus the nine chosen
                    ' shares and the x2 sum. Example: tco2_1_1 = 0, tco2_1_2 = 100, chosen shares
                    ' 0.3 and 0.2 and x2 sum 0 give 1 − 0.5 = 0.5. The result is passed to
                    ' cm.Round with 4 and stored as H2032.
                    tco2_1_2_x2 = cm.Round(If(tco2_1_1 <> 0,
                                              If(tco2_1_1_x <> 0, tco2_1_2 / tco2_1_1_x, 0),
                                              If(tco2_1_2 = 0, 0, 1 - (tqm0121_2_1_x2_to0 + tqm0121_2_2_x2_to0 + tqm0121_2_3_x2_to0 + tqm0121_2_4_x2_to0 + tqm0121_2_5_x2_to0 + tqm0121_2_6_x2_to0 + tqm0121_2_7_x2_to0 + tqm0121_2_8_x2_to0 + tqm0121_2_9_x2_to0) -
                                                                      (tqm0121_2_1_x2 + tqm0121_2_2_x2 + tqm0121_2_3_x2 + tqm0121_2_4_x2 + tqm0121_2_5_x2 + tqm0121_2_6_x2 + tqm0121_2_7_x2 + tqm0121_2_8_x2 + tqm0121_2_9_x2))), 4, MidpointRounding.AwayFromZero)
                    ' Amount for the tco2_1_2 part. When tco2_1_1 is nonzero it is tqm0121_12
                    ' times the share, or the raw tco2_1_2 when the share is 0. When tco2_1_1 is
                    ' zero it is 0 if tco2_1_2 is zero; otherwise it is tqm0121_12 minus the slot
                    ' amounts and tqm0121_6_x, taking everything left. Passed to cm.Round with 0
                    ' and stored as H2033.
                    tco2_1_2_x1 = cm.Round(If(tco2_1_1 <> 0,
                                              If(tco2_1_2_x2 = 0, tco2_1_2, tqm0121_12 * tco2_1_2_x2),
                                              If(tco2_1_2 = 0, 0, tqm0121_12 - tqm0121_2_x1_to0 - tqm0121_6_x)), 0, MidpointRounding.AwayFromZero)
                    ' Remainder for the tco2_1_1 part: 0 when tco2_1_1 is zero, otherwise
                    ' tqm0121_12 less the tco2_1_2 amount, the slot amounts and tqm0121_6_x, with
                    ' no rounding step. Example: 5000 − 1000 − 3000 − 0 = 1000. Stored as H2023
                    ' and added into H2187.
                    tco2_1_1_x1 = If(tco2_1_1 = 0, 0, tqm0121_12 - tco2_1_2_x1 - tqm0121_2_x1_to0 - tqm0121_6_x)

                    '入力返し
                    sql = "UPDATE HENY08011 SET "
                    ' NENDO, TCD, HCD, DIV and CHKKEY are set to the values just read, so those
                    ' columns keep their contents and only the computed columns change.
                    sql &= " " & "NENDO" & " =  " & "'" & reader("tb1_NENDO") & "'"
                    sql &= "," & "TCD" & " =  " & reader("tb1_TCD") & ""
                    sql &= "," & "HCD" & " =  " & reader("tb1_HCD") & ""
                    sql &= "," & "DIV" & " =  " & reader("tb1_DIV") & ""
                    ' The text columns NENDO and CHKKEY are wrapped in single quotes; numeric
                    ' values are concatenated bare in their Decimal string form.
                    sql &= "," & "CHKKEY" & " =  " & "'" & reader("tb1_CHKKEY") & "'"

                    ' H2021 receives the raw HENY0912 figure, not a derived value.
                    sql &= ",H2021 =  " & tco2_1_1
                    ' H2022 is the tco2_1_1 share, formed inline as 1 minus the tco2_1_2 share,
                    ' the nine slot shares and the x2 sum. The stored shares plus the x2 sum
                    ' therefore add to 1. It is 0 when tco2_1_1 is zero and, unlike the other
                    ' shares, it is not passed through cm.Round.
                    sql &= ",H2022 =  " & If(tco2_1_1 = 0, 0, 1 - tco2_1_2_x2 - (tqm0121_2_1_x2_to0 + tqm0121_2_2_x2_to0 + tqm0121_2_3_x2_to0 + tqm0121_2_4_x2_to0 + tqm0121_2_5_x2_to0 + tqm0121_2_6_x2_to0 + tqm0121_2_7_x2_to0 + tqm0121_2_8_x2_to0 + tqm0121_2_9_x2_to0) -
                                                                      (tqm0121_2_1_x2 + tqm0121_2_2_x2 + tqm0121_2_3_x2 + tqm0121_2_4_x2 + tqm0121_2_5_x2 + tqm0121_2_6_x2 + tqm0121_2_7_x2 + tqm0121_2_8_x2 + tqm0121_2_9_x2))
                    ' H2023 holds the tco2_1_1 remainder; H2031 to H2033 hold the tco2_1_2 figure,
                    ' share and amount.
                    sql &= ",H2023 =  " & tco2_1_1_x1
                    sql &= ",H2031 =  " & tco2_1_2
                    sql &= ",H2032 =  " & tco2_1_2_x2
                    sql &= ",H2033 =  " & tco2_1_2_x1
                    ' The raw slot amounts here, and the factors further down, are written back as
                    ' they were read.
                    sql &= ",H204101 =  " & tqm0121_2_1
                    sql &= ",H204102 =  " & tqm0121_2_2
                    sql &= ",H204103 =  " & tqm0121_2_3
                    sql &= ",H204104 =  " & tqm0121_2_4
                    sql &= ",H204105 =  " & tqm0121_2_5
                    sql &= ",H204106 =  " & tqm0121_2_6
                    sql &= ",H204107 =  " & tqm0121_2_7
                    sql &= ",H204108 =  " & tqm0121_2_8
                    sql &= ",H204109 =  " & tqm0121_2_9
                    ' The chosen shares from the _to0 stage.
                    sql &= ",H204201 =  " & tqm0121_2_1_x2_to0
                    sql &= ",H204202 =  " & tqm0121_2_2_x2_to0
                    sql &= ",H204203 =  " & tqm0121_2_3_x2_to0
                    sql &= ",H204204 =  " & tqm0121_2_4_x2_to0
                    sql &= ",H204205 =  " & tqm0121_2_5_x2_to0
                    sql &= ",H204206 =  " & tqm0121_2_6_x2_to0
                    sql &= ",H204207 =  " & tqm0121_2_7_x2_to0
                    sql &= ",H204208 =  " & tqm0121_2_8_x2_to0
                    sql &= ",H204209 =  " & tqm0121_2_9_x2_to0
                    ' The chosen slot amounts.
                    sql &= ",H204301 =  " & tqm0121_2_1_x1_to0
                    sql &= ",H204302 =  " & tqm0121_2_2_x1_to0
                    sql &= ",H204303 =  " & tqm0121_2_3_x1_to0
                    sql &= ",H204304 =  " & tqm0121_2_4_x1_to0
                    sql &= ",H204305 =  " & tqm0121_2_5_x1_to0
                    sql &= ",H204306 =  " & tqm0121_2_6_x1_to0
                    sql &= ",H204307 =  " & tqm0121_2_7_x1_to0
                    sql &= ",H204308 =  " & tqm0121_2_8_x1_to0
                    sql &= ",H204309 =  " & tqm0121_2_9_x1_to0
                    sql &= ",H204601 =  " & tqm0121_6_1
                    sql &= ",H204602 =  " & tqm0121_6_2
                    sql &= ",H204603 =  " & tqm0121_6_3
                    sql &= ",H204604 =  " & tqm0121_6_4
                    sql &= ",H204605 =  " & tqm0121_6_5
                    sql &= ",H204606 =  " & tqm0121_6_6
                    sql &= ",H204607 =  " & tqm0121_6_7
                    sql &= ",H204608 =  " & tqm0121_6_8
                    sql &= ",H204609 =  " & tqm0121_6_9
                    ' The per-slot factor products.
                    sql &= ",H204701 =  " & tqm0121_6_1_x1_to0
                    sql &= ",H204702 =  " & tqm0121_6_2_x1_to0
                    sql &= ",H204703 =  " & tqm0121_6_3_x1_to0
                    sql &= ",H204704 =  " & tqm0121_6_4_x1_to0
                    sql &= ",H204705 =  " & tqm0121_6_5_x1_to0
                    sql &= ",H204706 =  " & tqm0121_6_6_x1_to0
                    sql &= ",H204707 =  " & tqm0121_6_7_x1_to0
                    sql &= ",H204708 =  " & tqm0121_6_8_x1_to0
                    sql &= ",H204709 =  " & tqm0121_6_9_x1_to0
                    ' H2171 stores the raw slot total, H2173 the allocated slot total and H2177
                    ' the product total.
                    sql &= ",H2171 =  " & tqm0121_2_x
                    sql &= ",H2173 =  " & tqm0121_2_x1_to0
                    sql &= ",H2177 =  " & tqm0121_6_x1_to0
                    ' H2181 keeps the denominator and H2183 the HENY071 total used for the
                    ' amounts.
                    sql &= ",H2181 =  " & tco2_1_1_x
                    sql &= ",H2183 =  " & tqm0121_12
                    ' H2187 adds the tco2_1_1 remainder, the tco2_1_2 amount, the product total
                    ' and tco2_1 read from HENY08011A.
                    sql &= ",H2187 =  " & (tco2_1_1_x1 + tco2_1_2_x1 + tqm0121_6_x1_to0 + tco2_1)
                    ' The update targets the PKSEQ just read; the trailing semicolon ends the
                    ' statement.
                    sql &= " where " & "PKSEQ" & " = " & reader("tb1_PKSEQ") & ";"


                    ' The UPDATE goes to db.ExecuteSql while the reader is still open on the
                    ' SELECT.
                    db.ExecuteSql(sql)


                Loop
            End If

            ' Reached only after every row has been processed.
            kekka = True

        Catch ex As Exception
            ' Any exception is rewrapped with the method name prefixed to its message and the
            ' original kept as InnerException, so callers see which update step failed.
            Throw New Exception("H0701更23 " & ex.Message, ex)
        Finally
            ' Runs on success and on failure; the Nothing check covers the case where
            ' db.ExecuteSql2 never assigned the reader.
            If reader IsNot Nothing Then
                reader.Dispose()
            End If
        End Try

        ' Returns True; every failure leaves through the Throw above.
        Return kekka

    End Function

End Class
