' Recomputes the derived figures of HENY08003A rows for the current year and prefecture, and
' writes them back. For each selected row it reads five groups of 15 slots, works out per-slot
' ratios, scaled amounts and row totals, and writes them back with one UPDATE keyed on PKSEQ. The
' selection depends on the class values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. The totals that
' drive the ratios come from Refer2 lookups against HENY08003 for the same NENDO, TCD and HCD.
' Those class values and rows must be in place before this runs. H0013 and H0020 are copied in
' from the matching HENY08001 and HENY08002 rows, and SqlLiteral doubles the quotes of every text
' value spliced into the SQL.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Partial Public Class ClsKousin
    ''' <summary>
    ''' gikbn1 chooses the row set: 0 keeps only the insurer number in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps
    ''' every insurer whose 保険者マスタ SEL is 1. Any other value matches no row, so nothing is updated
    ''' and True is still returned. The function returns True or throws; it has no path that returns
    ''' False.
    ''' </summary>
    Public Function H07Z更23(gikbn1 As Integer) As Boolean
        ' Starts as Nothing so the Finally block can tell whether ExecuteSql2 got far enough to
        ' hand back a reader that needs disposing.
        Dim db_reader As OdbcDataReader = Nothing
        Dim blnRet As Boolean = False

        ' Every column gets an alias with a table prefix (tb1_, tb2_, tb3_) because H0013 and
        ' H0020 exist in more than one of the joined tables. The loop below reads only by these
        ' aliases, so renaming an alias here means renaming it at its read too.
        Dim strSQL As String = "select "
        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL += ",tb1.H0013 as tb1_H0013"
        strSQL += ",tb1.H0020 as tb1_H0020"
        ' H2041xx holds the 15 base slots. They are read as TKDH_01..15, feed the ratios and the
        ' scaled values, and are written back unchanged.
        strSQL += ",tb1.H204101 as tb1_H204101"
        strSQL += ",tb1.H204102 as tb1_H204102"
        strSQL += ",tb1.H204103 as tb1_H204103"
        strSQL += ",tb1.H204104 as tb1_H204104"
        strSQL += ",tb1.H204105 as tb1_H204105"
        strSQL += ",tb1.H204106 as tb1_H204106"
        strSQL += ",tb1.H204107 as tb1_H204107"
        strSQL += ",tb1.H204108 as tb1_H204108"
        strSQL += ",tb1.H204109 as tb1_H204109"
        strSQL += ",tb1.H204110 as tb1_H204110"
        strSQL += ",tb1.H204111 as tb1_H204111"
        strSQL += ",tb1.H204112 as tb1_H204112"
        strSQL += ",tb1.H204113 as tb1_H204113"
        strSQL += ",tb1.H204114 as tb1_H204114"
        strSQL += ",tb1.H204115 as tb1_H204115"
        ' H2042xx and H2043xx are selected but never read. The loop recomputes them as the ratios
        ' and scaled values and overwrites whatever they held.
        strSQL += ",tb1.H204201 as tb1_H204201"
        strSQL += ",tb1.H204202 as tb1_H204202"
        strSQL += ",tb1.H204203 as tb1_H204203"
        strSQL += ",tb1.H204204 as tb1_H204204"
        strSQL += ",tb1.H204205 as tb1_H204205"
        strSQL += ",tb1.H204206 as tb1_H204206"
        strSQL += ",tb1.H204207 as tb1_H204207"
        strSQL += ",tb1.H204208 as tb1_H204208"
        strSQL += ",tb1.H204209 as tb1_H204209"
        strSQL += ",tb1.H204210 as tb1_H204210"
        strSQL += ",tb1.H204211 as tb1_H204211"
        strSQL += ",tb1.H204212 as tb1_H204212"
        strSQL += ",tb1.H204213 as tb1_H204213"
        strSQL += ",tb1.H204214 as tb1_H204214"
        strSQL += ",tb1.H204215 as tb1_H204215"
        strSQL += ",tb1.H204301 as tb1_H204301"
        strSQL += ",tb1.H204302 as tb1_H204302"
        strSQL += ",tb1.H204303 as tb1_H204303"
        strSQL += ",tb1.H204304 as tb1_H204304"
        strSQL += ",tb1.H204305 as tb1_H204305"
        strSQL += ",tb1.H204306 as tb1_H204306"
        strSQL += ",tb1.H204307 as tb1_H204307"
        strSQL += ",tb1.H204308 as tb1_H204308"
        strSQL += ",tb1.H204309 as tb1_H204309"
        strSQL += ",tb1.H204310 as tb1_H204310"
        strSQL += ",tb1.H204311 as tb1_H204311"
        strSQL += ",tb1.H204312 as tb1_H204312"
        strSQL += ",tb1.H204313 as tb1_H204313"
        strSQL += ",tb1.H204314 as tb1_H204314"
        strSQL += ",tb1.H204315 as tb1_H204315"
        ' H2044xx slots are read as TSDW and only pass through; their sum becomes H2204.
        strSQL += ",tb1.H204401 as tb1_H204401"
        strSQL += ",tb1.H204402 as tb1_H204402"
        strSQL += ",tb1.H204403 as tb1_H204403"
        strSQL += ",tb1.H204404 as tb1_H204404"
        strSQL += ",tb1.H204405 as tb1_H204405"
        strSQL += ",tb1.H204406 as tb1_H204406"
        strSQL += ",tb1.H204407 as tb1_H204407"
        strSQL += ",tb1.H204408 as tb1_H204408"
        strSQL += ",tb1.H204409 as tb1_H204409"
        strSQL += ",tb1.H204410 as tb1_H204410"
        strSQL += ",tb1.H204411 as tb1_H204411"
        strSQL += ",tb1.H204412 as tb1_H204412"
        strSQL += ",tb1.H204413 as tb1_H204413"
        strSQL += ",tb1.H204414 as tb1_H204414"
        strSQL += ",tb1.H204415 as tb1_H204415"
        ' H2046xx slots are read as TIHO and used as per-slot multipliers on the scaled TKDH
        ' values.
        strSQL += ",tb1.H204601 as tb1_H204601"
        strSQL += ",tb1.H204602 as tb1_H204602"
        strSQL += ",tb1.H204603 as tb1_H204603"
        strSQL += ",tb1.H204604 as tb1_H204604"
        strSQL += ",tb1.H204605 as tb1_H204605"
        strSQL += ",tb1.H204606 as tb1_H204606"
        strSQL += ",tb1.H204607 as tb1_H204607"
        strSQL += ",tb1.H204608 as tb1_H204608"
        strSQL += ",tb1.H204609 as tb1_H204609"
        strSQL += ",tb1.H204610 as tb1_H204610"
        strSQL += ",tb1.H204611 as tb1_H204611"
        strSQL += ",tb1.H204612 as tb1_H204612"
        strSQL += ",tb1.H204613 as tb1_H204613"
        strSQL += ",tb1.H204614 as tb1_H204614"
        strSQL += ",tb1.H204615 as tb1_H204615"
        ' H2047xx is selected but not read, because it is overwritten with the products of the
        ' scaled TKDH values and TIHO.
        strSQL += ",tb1.H204701 as tb1_H204701"
        strSQL += ",tb1.H204702 as tb1_H204702"
        strSQL += ",tb1.H204703 as tb1_H204703"
        strSQL += ",tb1.H204704 as tb1_H204704"
        strSQL += ",tb1.H204705 as tb1_H204705"
        strSQL += ",tb1.H204706 as tb1_H204706"
        strSQL += ",tb1.H204707 as tb1_H204707"
        strSQL += ",tb1.H204708 as tb1_H204708"
        strSQL += ",tb1.H204709 as tb1_H204709"
        strSQL += ",tb1.H204710 as tb1_H204710"
        strSQL += ",tb1.H204711 as tb1_H204711"
        strSQL += ",tb1.H204712 as tb1_H204712"
        strSQL += ",tb1.H204713 as tb1_H204713"
        strSQL += ",tb1.H204714 as tb1_H204714"
        strSQL += ",tb1.H204715 as tb1_H204715"
        strSQL += ",tb1.H204801 as tb1_H204801"
        strSQL += ",tb1.H204802 as tb1_H204802"
        strSQL += ",tb1.H204803 as tb1_H204803"
        strSQL += ",tb1.H204804 as tb1_H204804"
        strSQL += ",tb1.H204805 as tb1_H204805"
        strSQL += ",tb1.H204806 as tb1_H204806"
        strSQL += ",tb1.H204807 as tb1_H204807"
        strSQL += ",tb1.H204808 as tb1_H204808"
        strSQL += ",tb1.H204809 as tb1_H204809"
        strSQL += ",tb1.H204810 as tb1_H204810"
        strSQL += ",tb1.H204811 as tb1_H204811"
        strSQL += ",tb1.H204812 as tb1_H204812"
        strSQL += ",tb1.H204813 as tb1_H204813"
        strSQL += ",tb1.H204814 as tb1_H204814"
        strSQL += ",tb1.H204815 as tb1_H204815"
        strSQL += ",tb1.H204901 as tb1_H204901"
        strSQL += ",tb1.H204902 as tb1_H204902"
        strSQL += ",tb1.H204903 as tb1_H204903"
        strSQL += ",tb1.H204904 as tb1_H204904"
        strSQL += ",tb1.H204905 as tb1_H204905"
        strSQL += ",tb1.H204906 as tb1_H204906"
        strSQL += ",tb1.H204907 as tb1_H204907"
        strSQL += ",tb1.H204908 as tb1_H204908"
        strSQL += ",tb1.H204909 as tb1_H204909"
        strSQL += ",tb1.H204910 as tb1_H204910"
        strSQL += ",tb1.H204911 as tb1_H204911"
        strSQL += ",tb1.H204912 as tb1_H204912"
        strSQL += ",tb1.H204913 as tb1_H204913"
        strSQL += ",tb1.H204914 as tb1_H204914"
        strSQL += ",tb1.H204915 as tb1_H204915"
        ' The H22xx totals selected here are likewise never read; every one of them is recomputed
        ' from the slot values and overwritten.
        strSQL += ",tb1.H2201 as tb1_H2201"
        strSQL += ",tb1.H2203 as tb1_H2203"
        strSQL += ",tb1.H2204 as tb1_H2204"
        strSQL += ",tb1.H2207 as tb1_H2207"
        strSQL += ",tb1.H2208 as tb1_H2208"
        strSQL += ",tb1.H2209 as tb1_H2209"
        ' Through the left joins these two come back as DBNull when no HENY08001 or HENY08002 row
        ' matches. The UPDATE then writes SQL Null for them.
        strSQL += ",tb2.H0013 as tb2_H0013"
        strSQL += ",tb3.H0020 as tb3_H0020"
        strSQL += " from HENY08003A as tb1"
        ' Left joins keep tb1 rows that have no partner. If several partner rows match on NENDO,
        ' TCD and HCD, the tb1 row comes back once per match and is updated once per match under
        ' the same PKSEQ.
        strSQL += " left join HENY08001 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        strSQL += " left join HENY08002 as tb3 on tb1.NENDO =  tb3.NENDO and tb1.TCD =  tb3.TCD and tb1.HCD =  tb3.HCD"
        ' NENDO is compared as quoted text, while TCD and HCD are compared as unquoted numbers.
        strSQL += "  where tb1.NENDO =  '" & SqlLiteral(gﾈﾝﾄﾞ) & "'"
        strSQL += "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 is spliced in as a literal, so the database itself evaluates "0 = 0" or "1 = 0"
        ' to switch between the two branches. For example, gikbn1 = 1 makes the first branch "HCD
        ' = n and 1 = 0", which is false, leaving only the SEL test.
        strSQL += "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)"
        ' Correlated lookup in 保険者マスタ for each row's TCD and HCD. If there is no master row, the
        ' subquery yields NULL, the comparison is not true, and the row is left out.
        strSQL += " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))"
        ' The 1 to 299 range applies to both branches. With gikbn1 = 0, an insurer number outside
        ' it finds no rows.
        strSQL += "  and  tb1.HCD between 001 and 299 "

        Try

            ' The reader stays open for the whole loop. Each row's UPDATE is sent through
            ' db.ExecuteSql while the reader is still positioned on that row.
            db_reader = db.ExecuteSql2(strSQL)
            ' With no rows the loop is skipped, nothing is written, and the function still returns
            ' True.
            If db_reader.HasRows = True Then

                While db_reader.Read

                    '都道府県計
                    Dim TKDH_01 As Decimal = db_reader("tb1_H204101")
                    Dim TKDH_02 As Decimal = db_reader("tb1_H204102")
                    Dim TKDH_03 As Decimal = db_reader("tb1_H204103")
                    Dim TKDH_04 As Decimal = db_reader("tb1_H204104")
                    Dim TKDH_05 As Decimal = db_reader("tb1_H204105")
                    Dim TKDH_06 As Decimal = db_reader("tb1_H204106")
                    Dim TKDH_07 As Decimal = db_reader("tb1_H204107")
                    Dim TKDH_08 As Decimal = db_reader("tb1_H204108")
                    Dim TKDH_09 As Decimal = db_reader("tb1_H204109")
                    Dim TKDH_10 As Decimal = db_reader("tb1_H204110")
                    Dim TKDH_11 As Decimal = db_reader("tb1_H204111")
                    Dim TKDH_12 As Decimal = db_reader("tb1_H204112")
                    Dim TKDH_13 As Decimal = db_reader("tb1_H204113")
                    Dim TKDH_14 As Decimal = db_reader("tb1_H204114")
                    Dim TKDH_15 As Decimal = db_reader("tb1_H204115")

                    '主として歯科診療所
                    Dim TSDW_01 As Decimal = db_reader("tb1_H204401")
                    Dim TSDW_02 As Decimal = db_reader("tb1_H204402")
                    Dim TSDW_03 As Decimal = db_reader("tb1_H204403")
                    Dim TSDW_04 As Decimal = db_reader("tb1_H204404")
                    Dim TSDW_05 As Decimal = db_reader("tb1_H204405")
                    Dim TSDW_06 As Decimal = db_reader("tb1_H204406")
                    Dim TSDW_07 As Decimal = db_reader("tb1_H204407")
                    Dim TSDW_08 As Decimal = db_reader("tb1_H204408")
                    Dim TSDW_09 As Decimal = db_reader("tb1_H204409")
                    Dim TSDW_10 As Decimal = db_reader("tb1_H204410")
                    Dim TSDW_11 As Decimal = db_reader("tb1_H204411")
                    Dim TSDW_12 As Decimal = db_reader("tb1_H204412")
                    Dim TSDW_13 As Decimal = db_reader("tb1_H204413")
                    Dim TSDW_14 As Decimal = db_reader("tb1_H204414")
                    Dim TSDW_15 As Decimal = db_reader("tb1_H204415")

                    '地方単位
                    Dim TIHO_01 As Decimal = db_reader("tb1_H204601")
                    Dim TIHO_02 As Decimal = db_reader("tb1_H204602")
                    Dim TIHO_03 As Decimal = db_reader("tb1_H204603")
                    Dim TIHO_04 As Decimal = db_reader("tb1_H204604")
                    Dim TIHO_05 As Decimal = db_reader("tb1_H204605")
                    Dim TIHO_06 As Decimal = db_reader("tb1_H204606")
                    Dim TIHO_07 As Decimal = db_reader("tb1_H204607")
                    Dim TIHO_08 As Decimal = db_reader("tb1_H204608")
                    Dim TIHO_09 As Decimal = db_reader("tb1_H204609")
                    Dim TIHO_10 As Decimal = db_reader("tb1_H204610")
                    Dim TIHO_11 As Decimal = db_reader("tb1_H204611")
                    Dim TIHO_12 As Decimal = db_reader("tb1_H204612")
                    Dim TIHO_13 As Decimal = db_reader("tb1_H204613")
                    Dim TIHO_14 As Decimal = db_reader("tb1_H204614")
                    Dim TIHO_15 As Decimal = db_reader("tb1_H204615")

                    'コスト合計
                    Dim COST_01 As Decimal = db_reader("tb1_H204801")
                    Dim COST_02 As Decimal = db_reader("tb1_H204802")
                    Dim COST_03 As Decimal = db_reader("tb1_H204803")
                    Dim COST_04 As Decimal = db_reader("tb1_H204804")
                    Dim COST_05 As Decimal = db_reader("tb1_H204805")
                    Dim COST_06 As Decimal = db_reader("tb1_H204806")
                    Dim COST_07 As Decimal = db_reader("tb1_H204807")
                    Dim COST_08 As Decimal = db_reader("tb1_H204808")
                    Dim COST_09 As Decimal = db_reader("tb1_H204809")
                    Dim COST_10 As Decimal = db_reader("tb1_H204810")
                    Dim COST_11 As Decimal = db_reader("tb1_H204811")
                    Dim COST_12 As Decimal = db_reader("tb1_H204812")
                    Dim COST_13 As Decimal = db_reader("tb1_H204813")
                    Dim COST_14 As Decimal = db_reader("tb1_H204814")
                    Dim COST_15 As Decimal = db_reader("tb1_H204815")

                    ' Also pass-through, summed into H2209. They play no part in TCOSTH_AL_KEI,
                    ' which despite its name is built from the TKDH slots.
                    Dim TCOSTH_01 As Decimal = db_reader("tb1_H204901")
                    Dim TCOSTH_02 As Decimal = db_reader("tb1_H204902")
                    Dim TCOSTH_03 As Decimal = db_reader("tb1_H204903")
                    Dim TCOSTH_04 As Decimal = db_reader("tb1_H204904")
                    Dim TCOSTH_05 As Decimal = db_reader("tb1_H204905")
                    Dim TCOSTH_06 As Decimal = db_reader("tb1_H204906")
                    Dim TCOSTH_07 As Decimal = db_reader("tb1_H204907")
                    Dim TCOSTH_08 As Decimal = db_reader("tb1_H204908")
                    Dim TCOSTH_09 As Decimal = db_reader("tb1_H204909")
                    Dim TCOSTH_10 As Decimal = db_reader("tb1_H204910")
                    Dim TCOSTH_11 As Decimal = db_reader("tb1_H204911")
                    Dim TCOSTH_12 As Decimal = db_reader("tb1_H204912")
                    Dim TCOSTH_13 As Decimal = db_reader("tb1_H204913")
                    Dim TCOSTH_14 As Decimal = db_reader("tb1_H204914")
                    Dim TCOSTH_15 As Decimal = db_reader("tb1_H204915")

                    '都道府県計の合計
                    Dim TCOSTH_AL_KEI As Decimal
                    ' Sum of the 15 TKDH slots. It is written to H2201 and is also added into
                    ' SOUKENSU. For example, slots of 10 and 20 with the rest at 0 give 30.
                    TCOSTH_AL_KEI = TKDH_01 + TKDH_02 + TKDH_03 + TKDH_04 + TKDH_05 +
                                        TKDH_06 + TKDH_07 + TKDH_08 + TKDH_09 + TKDH_10 +
                                        TKDH_11 + TKDH_12 + TKDH_13 + TKDH_14 + TKDH_15

                    '総件数
                    Dim SOUKENSU As Decimal = Refer2("HENY08003", "H2021+H2031+H2201", "NENDO = '" & SqlLiteral(db_reader("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & db_reader("tb1_TCD") & " And " & "HCD" & " = " & db_reader("tb1_HCD"), "") + TCOSTH_AL_KEI

                    '都道府県計
                    Dim TKDH_01_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_01 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_02_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_02 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_03_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_03 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_04_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_04 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_05_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_05 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_06_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_06 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_07_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_07 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_08_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_08 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_09_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_09 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_10_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_10 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_11_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_11 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_12_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_12 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_13_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_13 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_14_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_14 / SOUKENSU), 4, MidpointRounding.AwayFromZero)
                    Dim TKDH_15_RITU As Decimal = Math.Round(If(SOUKENSU = 0, 0, TKDH_15 / SOUKENSU), 4, MidpointRounding.AwayFromZero)

                    ' Total to be spread over the slots by their ratios, taken from H2213 of the
                    ' same HENY08003 row through Refer2.
                    Dim TKDH_AL_KEI As Decimal = Refer2("HENY08003", "H2213", "NENDO = '" & SqlLiteral(db_reader("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & db_reader("tb1_TCD") & " And " & "HCD" & " = " & db_reader("tb1_HCD"), "")

                    ' Scaled slot value: the total times the ratio, rounded to a whole number with
                    ' halves away from zero. For example, 1000 × 0.25 = 250. A ratio of 0 falls
                    ' back to the raw slot value. That happens when SOUKENSU is 0, when the slot
                    ' is 0, or when the share rounds away: 1 / 30000 = 0.0000333 rounds to 0, so
                    ' the slot keeps 1.
                    Dim TKDH_01_SHIN As Decimal = Math.Round(If(TKDH_01_RITU = 0, TKDH_01, TKDH_AL_KEI * TKDH_01_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_02_SHIN As Decimal = Math.Round(If(TKDH_02_RITU = 0, TKDH_02, TKDH_AL_KEI * TKDH_02_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_03_SHIN As Decimal = Math.Round(If(TKDH_03_RITU = 0, TKDH_03, TKDH_AL_KEI * TKDH_03_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_04_SHIN As Decimal = Math.Round(If(TKDH_04_RITU = 0, TKDH_04, TKDH_AL_KEI * TKDH_04_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_05_SHIN As Decimal = Math.Round(If(TKDH_05_RITU = 0, TKDH_05, TKDH_AL_KEI * TKDH_05_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_06_SHIN As Decimal = Math.Round(If(TKDH_06_RITU = 0, TKDH_06, TKDH_AL_KEI * TKDH_06_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_07_SHIN As Decimal = Math.Round(If(TKDH_07_RITU = 0, TKDH_07, TKDH_AL_KEI * TKDH_07_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_08_SHIN As Decimal = Math.Round(If(TKDH_08_RITU = 0, TKDH_08, TKDH_AL_KEI * TKDH_08_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_09_SHIN As Decimal = Math.Round(If(TKDH_09_RITU = 0, TKDH_09, TKDH_AL_KEI * TKDH_09_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_10_SHIN As Decimal = Math.Round(If(TKDH_10_RITU = 0, TKDH_10, TKDH_AL_KEI * TKDH_10_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_11_SHIN As Decimal = Math.Round(If(TKDH_11_RITU = 0, TKDH_11, TKDH_AL_KEI * TKDH_11_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_12_SHIN As Decimal = Math.Round(If(TKDH_12_RITU = 0, TKDH_12, TKDH_AL_KEI * TKDH_12_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_13_SHIN As Decimal = Math.Round(If(TKDH_13_RITU = 0, TKDH_13, TKDH_AL_KEI * TKDH_13_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_14_SHIN As Decimal = Math.Round(If(TKDH_14_RITU = 0, TKDH_14, TKDH_AL_KEI * TKDH_14_RITU), 0, MidpointRounding.AwayFromZero)
                    Dim TKDH_15_SHIN As Decimal = Math.Round(If(TKDH_15_RITU = 0, TKDH_15, TKDH_AL_KEI * TKDH_15_RITU), 0, MidpointRounding.AwayFromZero)

                    '地方単位
                    Dim TIHO_01_SHIN As Decimal = Math.Round(TKDH_01_SHIN * TIHO_01, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_02_SHIN As Decimal = Math.Round(TKDH_02_SHIN * TIHO_02, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_03_SHIN As Decimal = Math.Round(TKDH_03_SHIN * TIHO_03, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_04_SHIN As Decimal = Math.Round(TKDH_04_SHIN * TIHO_04, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_05_SHIN As Decimal = Math.Round(TKDH_05_SHIN * TIHO_05, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_06_SHIN As Decimal = Math.Round(TKDH_06_SHIN * TIHO_06, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_07_SHIN As Decimal = Math.Round(TKDH_07_SHIN * TIHO_07, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_08_SHIN As Decimal = Math.Round(TKDH_08_SHIN * TIHO_08, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_09_SHIN As Decimal = Math.Round(TKDH_09_SHIN * TIHO_09, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_10_SHIN As Decimal = Math.Round(TKDH_10_SHIN * TIHO_10, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_11_SHIN As Decimal = Math.Round(TKDH_11_SHIN * TIHO_11, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_12_SHIN As Decimal = Math.Round(TKDH_12_SHIN * TIHO_12, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_13_SHIN As Decimal = Math.Round(TKDH_13_SHIN * TIHO_13, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_14_SHIN As Decimal = Math.Round(TKDH_14_SHIN * TIHO_14, 0, MidpointRounding.AwayFromZero)
                    Dim TIHO_15_SHIN As Decimal = Math.Round(TKDH_15_SHIN * TIHO_15, 0, MidpointRounding.AwayFromZero)

                    'SQL作成
                    strSQL = "UPDATE HENY08003A SET "

                    ' The key and control columns are set to the values just read from this row,
                    ' so they stay as they were. Only NENDO and CHKKEY are quoted; TCD, HCD and
                    ' DIV go in as bare numbers.
                    strSQL += " NENDO =  '" & SqlLiteral(db_reader("tb1_NENDO")) & "'"
                    strSQL += ",TCD =  " & db_reader("tb1_TCD")
                    strSQL += ",HCD =  " & db_reader("tb1_HCD")
                    strSQL += ",DIV =  " & db_reader("tb1_DIV")
                    strSQL += ",CHKKEY =  '" & SqlLiteral(db_reader("tb1_CHKKEY")) & "'"
                    ' This check is needed because SqlLiteral would turn DBNull into quoted empty
                    ' text rather than SQL Null.
                    If IsDBNull(db_reader("tb2_H0013")) = True Then
                        strSQL += ",H0013 = Null"
                    Else
                        strSQL += ",H0013 = '" & SqlLiteral(db_reader("tb2_H0013")) & "'"
                    End If
                    If IsDBNull(db_reader("tb3_H0020")) = True Then
                        strSQL += ",H0020 = Null"
                    Else
                        strSQL += ",H0020 = '" & SqlLiteral(db_reader("tb3_H0020")) & "'"
                    End If
                    '・・都道府県計
                    strSQL += ",H204101 =  " & TKDH_01
                    strSQL += ",H204102 =  " & TKDH_02
                    strSQL += ",H204103 =  " & TKDH_03
                    strSQL += ",H204104 =  " & TKDH_04
                    strSQL += ",H204105 =  " & TKDH_05
                    strSQL += ",H204106 =  " & TKDH_06
                    strSQL += ",H204107 =  " & TKDH_07
                    strSQL += ",H204108 =  " & TKDH_08
                    strSQL += ",H204109 =  " & TKDH_09
                    strSQL += ",H204110 =  " & TKDH_10
                    strSQL += ",H204111 =  " & TKDH_11
                    strSQL += ",H204112 =  " & TKDH_12
                    strSQL += ",H204113 =  " & TKDH_13
                    strSQL += ",H204114 =  " & TKDH_14
                    strSQL += ",H204115 =  " & TKDH_15
                    ' H2042xx receives the 4-decimal ratios computed above.
                    strSQL += ",H204201 =  " & TKDH_01_RITU
                    strSQL += ",H204202 =  " & TKDH_02_RITU
                    strSQL += ",H204203 =  " & TKDH_03_RITU
                    strSQL += ",H204204 =  " & TKDH_04_RITU
                    strSQL += ",H204205 =  " & TKDH_05_RITU
                    strSQL += ",H204206 =  " & TKDH_06_RITU
                    strSQL += ",H204207 =  " & TKDH_07_RITU
                    strSQL += ",H204208 =  " & TKDH_08_RITU
                    strSQL += ",H204209 =  " & TKDH_09_RITU
                    strSQL += ",H204210 =  " & TKDH_10_RITU
                    strSQL += ",H204211 =  " & TKDH_11_RITU
                    strSQL += ",H204212 =  " & TKDH_12_RITU
                    strSQL += ",H204213 =  " & TKDH_13_RITU
                    strSQL += ",H204214 =  " & TKDH_14_RITU
                    strSQL += ",H204215 =  " & TKDH_15_RITU
                    ' H2043xx receives the scaled whole-number values.
                    strSQL += ",H204301 =  " & TKDH_01_SHIN
                    strSQL += ",H204302 =  " & TKDH_02_SHIN
                    strSQL += ",H204303 =  " & TKDH_03_SHIN
                    strSQL += ",H204304 =  " & TKDH_04_SHIN
                    strSQL += ",H204305 =  " & TKDH_05_SHIN
                    strSQL += ",H204306 =  " & TKDH_06_SHIN
                    strSQL += ",H204307 =  " & TKDH_07_SHIN
                    strSQL += ",H204308 =  " & TKDH_08_SHIN
                    strSQL += ",H204309 =  " & TKDH_09_SHIN
                    strSQL += ",H204310 =  " & TKDH_10_SHIN
                    strSQL += ",H204311 =  " & TKDH_11_SHIN
                    strSQL += ",H204312 =  " & TKDH_12_SHIN
                    strSQL += ",H204313 =  " & TKDH_13_SHIN
                    strSQL += ",H204314 =  " & TKDH_14_SHIN
                    strSQL += ",H204315 =  " & TKDH_15_SHIN

                    '主として歯科診療所
                    strSQL += ",H204401 =  " & TSDW_01
                    strSQL += ",H204402 =  " & TSDW_02
                    strSQL += ",H204403 =  " & TSDW_03
                    strSQL += ",H204404 =  " & TSDW_04
                    strSQL += ",H204405 =  " & TSDW_05
                    strSQL += ",H204406 =  " & TSDW_06
                    strSQL += ",H204407 =  " & TSDW_07
                    strSQL += ",H204408 =  " & TSDW_08
                    strSQL += ",H204409 =  " & TSDW_09
                    strSQL += ",H204410 =  " & TSDW_10
                    strSQL += ",H204411 =  " & TSDW_11
                    strSQL += ",H204412 =  " & TSDW_12
                    strSQL += ",H204413 =  " & TSDW_13
                    strSQL += ",H204414 =  " & TSDW_14
                    strSQL += ",H204415 =  " & TSDW_15

                    '地方単位
                    strSQL += ",H204601 =  " & TIHO_01
                    strSQL += ",H204602 =  " & TIHO_02
                    strSQL += ",H204603 =  " & TIHO_03
                    strSQL += ",H204604 =  " & TIHO_04
                    strSQL += ",H204605 =  " & TIHO_05
                    strSQL += ",H204606 =  " & TIHO_06
                    strSQL += ",H204607 =  " & TIHO_07
                    strSQL += ",H204608 =  " & TIHO_08
                    strSQL += ",H204609 =  " & TIHO_09
                    strSQL += ",H204610 =  " & TIHO_10
                    strSQL += ",H204611 =  " & TIHO_11
                    strSQL += ",H204612 =  " & TIHO_12
                    strSQL += ",H204613 =  " & TIHO_13
                    strSQL += ",H204614 =  " & TIHO_14
                    strSQL += ",H204615 =  " & TIHO_15
                    '医科医療費 
                    strSQL += ",H204701 =  " & TIHO_01_SHIN
                    strSQL += ",H204702 =  " & TIHO_02_SHIN
                    strSQL += ",H204703 =  " & TIHO_03_SHIN
                    strSQL += ",H204704 =  " & TIHO_04_SHIN
                    strSQL += ",H204705 =  " & TIHO_05_SHIN
                    strSQL += ",H204706 =  " & TIHO_06_SHIN
                    strSQL += ",H204707 =  " & TIHO_07_SHIN
                    strSQL += ",H204708 =  " & TIHO_08_SHIN
                    strSQL += ",H204709 =  " & TIHO_09_SHIN
                    strSQL += ",H204710 =  " & TIHO_10_SHIN
                    strSQL += ",H204711 =  " & TIHO_11_SHIN
                    strSQL += ",H204712 =  " & TIHO_12_SHIN
                    strSQL += ",H204713 =  " & TIHO_13_SHIN
                    strSQL += ",H204714 =  " & TIHO_14_SHIN
                    strSQL += ",H204715 =  " & TIHO_15_SHIN

                    ' H2048xx and H2049xx below are rewritten unchanged.
                    strSQL += ",H204801 =  " & COST_01
                    strSQL += ",H204802 =  " & COST_02
                    strSQL += ",H204803 =  " & COST_03
                    strSQL += ",H204804 =  " & COST_04
                    strSQL += ",H204805 =  " & COST_05
                    strSQL += ",H204806 =  " & COST_06
                    strSQL += ",H204807 =  " & COST_07
                    strSQL += ",H204808 =  " & COST_08
                    strSQL += ",H204809 =  " & COST_09
                    strSQL += ",H204810 =  " & COST_10
                    strSQL += ",H204811 =  " & COST_11
                    strSQL += ",H204812 =  " & COST_12
                    strSQL += ",H204813 =  " & COST_13
                    strSQL += ",H204814 =  " & COST_14
                    strSQL += ",H204815 =  " & COST_15

                    strSQL += ",H204901 =  " & TCOSTH_01
                    strSQL += ",H204902 =  " & TCOSTH_02
                    strSQL += ",H204903 =  " & TCOSTH_03
                    strSQL += ",H204904 =  " & TCOSTH_04
                    strSQL += ",H204905 =  " & TCOSTH_05
                    strSQL += ",H204906 =  " & TCOSTH_06
                    strSQL += ",H204907 =  " & TCOSTH_07
                    strSQL += ",H204908 =  " & TCOSTH_08
                    strSQL += ",H204909 =  " & TCOSTH_09
                    strSQL += ",H204910 =  " & TCOSTH_10
                    strSQL += ",H204911 =  " & TCOSTH_11
                    strSQL += ",H204912 =  " & TCOSTH_12
                    strSQL += ",H204913 =  " & TCOSTH_13
                    strSQL += ",H204914 =  " & TCOSTH_14
                    strSQL += ",H204915 =  " & TCOSTH_15


                    ' H2201 of this table gets the TKDH sum. The SOUKENSU lookup above read H2201
                    ' from HENY08003, not from this column.
                    strSQL += ",H2201 =  " & TCOSTH_AL_KEI
                    ' In VB, + binds tighter than &, so the 15 values are summed before the text
                    ' is appended. For example, 250 and 750 give ",H2203 =  1000". Because each
                    ' slot is rounded on its own, this sum can differ from TKDH_AL_KEI: a total of
                    ' 100 with three ratios of 0.3333 gives 33 + 33 + 33 = 99.
                    strSQL += ",H2203 =  " & TKDH_01_SHIN + TKDH_02_SHIN + TKDH_03_SHIN + TKDH_04_SHIN + TKDH_05_SHIN + TKDH_06_SHIN + TKDH_07_SHIN + TKDH_08_SHIN + TKDH_09_SHIN + TKDH_10_SHIN + TKDH_11_SHIN + TKDH_12_SHIN + TKDH_13_SHIN + TKDH_14_SHIN + TKDH_15_SHIN
                    strSQL += ",H2204 =  " & TSDW_01 + TSDW_02 + TSDW_03 + TSDW_04 + TSDW_05 + TSDW_06 + TSDW_07 + TSDW_08 + TSDW_09 + TSDW_10 + TSDW_11 + TSDW_12 + TSDW_13 + TSDW_14 + TSDW_15
                    ' Sum of the per-slot products written to H2204..H2207 above. It is rounded
                    ' slot by slot, so it can differ from rounding one overall product.
                    strSQL += ",H2207 =  " & TIHO_01_SHIN + TIHO_02_SHIN + TIHO_03_SHIN + TIHO_04_SHIN + TIHO_05_SHIN + TIHO_06_SHIN + TIHO_07_SHIN + TIHO_08_SHIN + TIHO_09_SHIN + TIHO_10_SHIN + TIHO_11_SHIN + TIHO_12_SHIN + TIHO_13_SHIN + TIHO_14_SHIN + TIHO_15_SHIN
                    strSQL += ",H2208 =  " & COST_01 + COST_02 + COST_03 + COST_04 + COST_05 + COST_06 + COST_07 + COST_08 + COST_09 + COST_10 + COST_11 + COST_12 + COST_13 + COST_14 + COST_15
                    ' The statement ends with a semicolon, and the trailing where limits it to
                    ' this row's PKSEQ.
                    strSQL += ",H2209 =  " & TCOSTH_01 + TCOSTH_02 + TCOSTH_03 + TCOSTH_04 + TCOSTH_05 + TCOSTH_06 + TCOSTH_07 + TCOSTH_08 + TCOSTH_09 + TCOSTH_10 + TCOSTH_11 + TCOSTH_12 + TCOSTH_13 + TCOSTH_14 + TCOSTH_15
                    ' PKSEQ picks out the single row to change. When the joins duplicate a row,
                    ' the same PKSEQ is updated again on each duplicate.
                    strSQL += " where PKSEQ = " & db_reader("tb1_PKSEQ") & ";"

                    ' Each UPDATE is executed immediately, row by row. No transaction is opened
                    ' here, so rows already updated before a failure are not undone by this
                    ' method.
                    db.ExecuteSql(strSQL)
                End While

            End If
            ' Reached only after every row has been read and updated, or when there were no rows.
            blnRet = True
        Catch ex As Exception
            ' Rethrows with the function name prefixed to the message and the original exception
            ' kept as the inner exception, so callers can tell which step failed.
            Throw New Exception("H07Z更23 " + ex.Message, ex)
        Finally
            ' Disposes the reader on every path, including a throw, once ExecuteSql2 has returned
            ' one.
            If db_reader IsNot Nothing Then
                db_reader.Dispose()
            End If
        End Try
        Return blnRet
    End Function

    ''' <summary>
    ''' Turns a value into text for a single-quoted SQL literal. Callers add the surrounding quotes
    ''' themselves.
    ''' </summary>
    Private Shared Function SqlLiteral(value As Object) As String
        ' Convert.ToString turns DBNull and Nothing into empty text. Each single quote is doubled
        ' so the value stays inside the literal: ab'c becomes ab''c.
        Return Convert.ToString(value).Replace("'", "''")
    End Function

End Class
