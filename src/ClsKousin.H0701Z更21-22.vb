' Copies and reshapes per-insurer report figures between tables, for the year gﾈﾝﾄﾞ, the code
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and the insurer number gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. H0701Z更21 reads qualifying HENY092F21 rows
' and inserts one derived row per match into HENY08WK, with DIV shifted up by 30. H0701Z更22 joins
' HENY08011A to HENY08WK and writes each HENY08WK row with DIV 10 to 18 into one of nine numbered
' column groups of the HENY08011A row, chosen by that DIV. Both methods build SQL text by
' concatenation, stream the query result through an ODBC reader from db.ExecuteSql2, and run one
' db.ExecuteSql statement per row read. In both, gikbn1 selects either one insurer (0) or every
' selected insurer (1).
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Data.Odbc

Partial Public Class ClsKousin

    '実績報告書保険者用
    Public Function H0701Z更21(ByVal gikbn1 As Integer) As Boolean
        ' The reader is disposed in the Finally block, so it is released even when the query or an
        ' insert throws.
        Dim dt As Odbc.OdbcDataReader = Nothing
        ' The result starts as False, but the Catch rethrows every failure, so callers get either
        ' True or an exception.
        H0701Z更21 = False

        Dim strSQL As String = "select "
        strSQL &= " tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TUKI as tb1_TUKI"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.DIV as tb1_DIV"
        strSQL &= ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL &= ",tb1.H0001 as tb1_H0001"
        strSQL &= ",tb1.H0002 as tb1_H0002"
        strSQL &= ",tb1.H0003 as tb1_H0003"
        strSQL &= ",tb1.H0004 as tb1_H0004"
        strSQL &= ",tb1.H0010 as tb1_H0010"
        strSQL &= ",tb1.H0011 as tb1_H0011"
        strSQL &= ",tb1.H0014 as tb1_H0014"
        strSQL &= ",tb1.H0017 as tb1_H0017"

        strSQL &= " from HENY092F21 as tb1"

        ' With gikbn1 = 0 only the HCD equal to gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ matches; with 1, every HCD whose
        ' 保険者マスタ SEL is 1 matches. Any other value makes both branches false, so nothing is
        ' inserted and the method still returns True. Rows also need a non-empty H0010, an HCD
        ' from 300 to 887 and a DIV from 1 to 30. H0011 must be non-zero either on the row itself
        ' or on its companion row at DIV+30. For example, DIV 5 with H0011 = 0 still qualifies if
        ' the DIV 35 row has H0011 = 5.
        strSQL &= "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "'" _
                    & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                    & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                    & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1" _
                    & "  and   " & gikbn1.ToString & "= 1))" _
                    & "  and  tb1.H0010<>''" _
                    & "  and  tb1.HCD between 300 and 887" _
                    & "  and  tb1.DIV between 01 and 30" _
                    & "  and  (tb1.H0011<>0 or ( (select H0011 from HENY092F21 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+30) <>0)) "

        Try
            'SQL文の実行
            dt = db.ExecuteSql2(strSQL)

            ' When no row matches, the loop is skipped and the method returns True without
            ' inserting anything.
            If dt.HasRows Then

                Do Until dt.Read = False

                    ' Each source row produces exactly one HENY08WK row; the statement is rebuilt
                    ' from scratch on every pass.
                    strSQL = "insert into HENY08WK("
                    strSQL &= "  NENDO"
                    strSQL &= " ,TUKI"
                    strSQL &= " ,TCD"
                    strSQL &= " ,HCD"
                    strSQL &= " ,DIV"
                    strSQL &= " ,GYO"
                    strSQL &= " ,CHKKEY"
                    strSQL &= " ,H0001"
                    strSQL &= " ,H0002"
                    strSQL &= " ,H0003"
                    strSQL &= " ,H0004"
                    strSQL &= " ,H0040"
                    strSQL &= " ,H0042"
                    strSQL &= " ,H0043"
                    strSQL &= " ,H0044"
                    strSQL &= " ,H0045"
                    strSQL &= " ,H0047"
                    strSQL &= " ,H0048"
                    strSQL &= ")"
                    strSQL &= " values("
                    strSQL &= " '" & SqlText(dt("tb1_NENDO")) & "'"                        'NENDO
                    ' TUKI is always inserted as null, and H0043, H0044, H0045 and H0048 below are
                    ' always zero.
                    strSQL &= ",null"                                                      'TUKI
                    strSQL &= "," & dt("tb1_TCD").ToString                                 'TCD
                    strSQL &= "," & dt("tb1_HCD").ToString                                 'HCD
                    ' DIV and GYO both receive the source DIV plus 30, added numerically before
                    ' quoting; for example, DIV 5 becomes '35' in both columns.
                    strSQL &= ",'" & dt("tb1_DIV") + 30 & "'"                              'DIV
                    strSQL &= ",'" & (dt("tb1_DIV") + 30) & "'"                            'GYO
                    ' The new CHKKEY keeps the first 15 characters of the source key and appends
                    ' the shifted DIV, e.g. those 15 characters followed by 35. A source key
                    ' shorter than 15 characters makes Substring throw, which ends the loop
                    ' through the Catch.
                    strSQL &= ",'" & SqlText(dt("tb1_CHKKEY").ToString.Substring(0, 15)) & dt("tb1_DIV") + 30 & "'" 'CHKKEY
                    strSQL &= ",'" & SqlText(dt("tb1_H0001")) & "'"                        'H0001
                    strSQL &= ",'" & SqlText(dt("tb1_H0002")) & "'"                        'H0002
                    strSQL &= ",'" & SqlText(dt("tb1_H0003")) & "'"                        'H0003
                    strSQL &= ",'" & SqlText(dt("tb1_H0004")) & "'"                        'H0004
                    ' The source H0010 lands in H0040, so the inserted row uses a different column
                    ' numbering from HENY092F21.
                    strSQL &= ",'" & SqlText(dt("tb1_H0010")) & "'"                        'H0040
                    ' H0042 is this row's H0011 minus H0014, plus the same difference read by
                    ' Refer2 from the HENY092F21 row with the same NENDO, TCD and HCD and DIV+30.
                    ' The trailing + 0 keeps the sum numeric. For example, 100 − 20 on DIV 5 plus
                    ' 30 − 10 on DIV 35 gives 100.
                    strSQL &= "," & (dt("tb1_H0011") - dt("tb1_H0014") + Refer2("HENY092F21", "H0011-H0014", "NENDO = '" & SqlText(dt("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & dt("tb1_TCD") & " And " & "HCD" & " = " & dt("tb1_HCD") & " And " & "DIV" & " = " & dt("tb1_DIV") + 30, "") + 0) 'H0042
                    strSQL &= ",0"                                                         'H0043
                    strSQL &= ",0"                                                         'H0044
                    strSQL &= ",0"                                                         'H0045
                    ' H0047 copies H0017; the + 0 coerces it to a number before it is quoted.
                    strSQL &= ",'" & dt("tb1_H0017") + 0 & "'"                             'H0047
                    strSQL &= ",0"                                                         'H0048
                    strSQL &= ");"

                    db.ExecuteSql(strSQL)

                Loop

            End If

            H0701Z更21 = True

        Catch ex As Exception
            ' The message is prefixed with the method name and the original exception is kept as
            ' the inner exception.
            Throw New Exception("H0701Z更21 " + ex.Message, ex)
        Finally
            If dt IsNot Nothing Then dt.Dispose()
        End Try

    End Function

    '実績報告書国連帳票用
    Public Function H0701Z更22(ByVal gikbn1 As Integer) As Boolean
        ' The reader is disposed in Finally whatever happens in the loop.
        Dim dt As Odbc.OdbcDataReader = Nothing
        ' As in H0701Z更21, the method either returns True or throws; False is never returned to a
        ' caller.
        H0701Z更22 = False

        Dim strSQL As String = "select "
        strSQL &= " tb1.PKSEQ as tb1_PKSEQ"
        strSQL &= ",tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TUKI as tb1_TUKI"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.DIV as tb1_DIV"
        strSQL &= ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL &= ",tb1.H2021 as tb1_H2021"
        strSQL &= ",tb1.H2022 as tb1_H2022"
        strSQL &= ",tb1.H2023 as tb1_H2023"
        strSQL &= ",tb1.H2031 as tb1_H2031"
        strSQL &= ",tb1.H2032 as tb1_H2032"
        strSQL &= ",tb1.H2033 as tb1_H2033"
        strSQL &= ",tb1.H200101 as tb1_H200101"
        strSQL &= ",tb1.H200102 as tb1_H200102"
        strSQL &= ",tb1.H200103 as tb1_H200103"
        strSQL &= ",tb1.H200104 as tb1_H200104"
        strSQL &= ",tb1.H200105 as tb1_H200105"
        strSQL &= ",tb1.H200106 as tb1_H200106"
        strSQL &= ",tb1.H200107 as tb1_H200107"
        strSQL &= ",tb1.H200108 as tb1_H200108"
        strSQL &= ",tb1.H200109 as tb1_H200109"
        strSQL &= ",tb1.H200201 as tb1_H200201"
        strSQL &= ",tb1.H200202 as tb1_H200202"
        strSQL &= ",tb1.H200203 as tb1_H200203"
        strSQL &= ",tb1.H200204 as tb1_H200204"
        strSQL &= ",tb1.H200205 as tb1_H200205"
        strSQL &= ",tb1.H200206 as tb1_H200206"
        strSQL &= ",tb1.H200207 as tb1_H200207"
        strSQL &= ",tb1.H200208 as tb1_H200208"
        strSQL &= ",tb1.H200209 as tb1_H200209"
        strSQL &= ",tb1.H200301 as tb1_H200301"
        strSQL &= ",tb1.H200302 as tb1_H200302"
        strSQL &= ",tb1.H200303 as tb1_H200303"
        strSQL &= ",tb1.H200304 as tb1_H200304"
        strSQL &= ",tb1.H200305 as tb1_H200305"
        strSQL &= ",tb1.H200306 as tb1_H200306"
        strSQL &= ",tb1.H200307 as tb1_H200307"
        strSQL &= ",tb1.H200308 as tb1_H200308"
        strSQL &= ",tb1.H200309 as tb1_H200309"
        strSQL &= ",tb1.H200401 as tb1_H200401"
        strSQL &= ",tb1.H200402 as tb1_H200402"
        strSQL &= ",tb1.H200403 as tb1_H200403"
        strSQL &= ",tb1.H200404 as tb1_H200404"
        strSQL &= ",tb1.H200405 as tb1_H200405"
        strSQL &= ",tb1.H200406 as tb1_H200406"
        strSQL &= ",tb1.H200407 as tb1_H200407"
        strSQL &= ",tb1.H200408 as tb1_H200408"
        strSQL &= ",tb1.H200409 as tb1_H200409"
        strSQL &= ",tb1.H204001 as tb1_H204001"
        strSQL &= ",tb1.H204002 as tb1_H204002"
        strSQL &= ",tb1.H204003 as tb1_H204003"
        strSQL &= ",tb1.H204004 as tb1_H204004"
        strSQL &= ",tb1.H204005 as tb1_H204005"
        strSQL &= ",tb1.H204006 as tb1_H204006"
        strSQL &= ",tb1.H204007 as tb1_H204007"
        strSQL &= ",tb1.H204008 as tb1_H204008"
        strSQL &= ",tb1.H204009 as tb1_H204009"
        strSQL &= ",tb1.HGYO201 as tb1_HGYO201"
        strSQL &= ",tb1.HGYO202 as tb1_HGYO202"
        strSQL &= ",tb1.HGYO203 as tb1_HGYO203"
        strSQL &= ",tb1.HGYO204 as tb1_HGYO204"
        strSQL &= ",tb1.HGYO205 as tb1_HGYO205"
        strSQL &= ",tb1.HGYO206 as tb1_HGYO206"
        strSQL &= ",tb1.HGYO207 as tb1_HGYO207"
        strSQL &= ",tb1.HGYO208 as tb1_HGYO208"
        strSQL &= ",tb1.HGYO209 as tb1_HGYO209"
        strSQL &= ",tb1.H204101 as tb1_H204101"
        strSQL &= ",tb1.H204102 as tb1_H204102"
        strSQL &= ",tb1.H204103 as tb1_H204103"
        strSQL &= ",tb1.H204104 as tb1_H204104"
        strSQL &= ",tb1.H204105 as tb1_H204105"
        strSQL &= ",tb1.H204106 as tb1_H204106"
        strSQL &= ",tb1.H204107 as tb1_H204107"
        strSQL &= ",tb1.H204108 as tb1_H204108"
        strSQL &= ",tb1.H204109 as tb1_H204109"
        strSQL &= ",tb1.H204201 as tb1_H204201"
        strSQL &= ",tb1.H204202 as tb1_H204202"
        strSQL &= ",tb1.H204203 as tb1_H204203"
        strSQL &= ",tb1.H204204 as tb1_H204204"
        strSQL &= ",tb1.H204205 as tb1_H204205"
        strSQL &= ",tb1.H204206 as tb1_H204206"
        strSQL &= ",tb1.H204207 as tb1_H204207"
        strSQL &= ",tb1.H204208 as tb1_H204208"
        strSQL &= ",tb1.H204209 as tb1_H204209"
        strSQL &= ",tb1.H204301 as tb1_H204301"
        strSQL &= ",tb1.H204302 as tb1_H204302"
        strSQL &= ",tb1.H204303 as tb1_H204303"
        strSQL &= ",tb1.H204304 as tb1_H204304"
        strSQL &= ",tb1.H204305 as tb1_H204305"
        strSQL &= ",tb1.H204306 as tb1_H204306"
        strSQL &= ",tb1.H204307 as tb1_H204307"
        strSQL &= ",tb1.H204308 as tb1_H204308"
        strSQL &= ",tb1.H204309 as tb1_H204309"
        strSQL &= ",tb1.H204601 as tb1_H204601"
        strSQL &= ",tb1.H204602 as tb1_H204602"
        strSQL &= ",tb1.H204603 as tb1_H204603"
        strSQL &= ",tb1.H204604 as tb1_H204604"
        strSQL &= ",tb1.H204605 as tb1_H204605"
        strSQL &= ",tb1.H204606 as tb1_H204606"
        strSQL &= ",tb1.H204607 as tb1_H204607"
        strSQL &= ",tb1.H204608 as tb1_H204608"
        strSQL &= ",tb1.H204609 as tb1_H204609"
        strSQL &= ",tb1.H204701 as tb1_H204701"
        strSQL &= ",tb1.H204702 as tb1_H204702"
        strSQL &= ",tb1.H204703 as tb1_H204703"
        strSQL &= ",tb1.H204704 as tb1_H204704"
        strSQL &= ",tb1.H204705 as tb1_H204705"
        strSQL &= ",tb1.H204706 as tb1_H204706"
        strSQL &= ",tb1.H204707 as tb1_H204707"
        strSQL &= ",tb1.H204708 as tb1_H204708"
        strSQL &= ",tb1.H204709 as tb1_H204709"
        strSQL &= ",tb1.H2171 as tb1_H2171"
        strSQL &= ",tb1.H2173 as tb1_H2173"
        strSQL &= ",tb1.H2177 as tb1_H2177"
        strSQL &= ",tb1.H2181 as tb1_H2181"
        strSQL &= ",tb1.H2183 as tb1_H2183"
        strSQL &= ",tb1.H2187 as tb1_H2187"

        ' These HENY08WK columns are the values copied into one numbered slot of the HENY08011A
        ' row.
        strSQL &= ",tb2.DIV as tb2_DIV"
        strSQL &= ",tb2.H0001 as tb2_H0001"
        strSQL &= ",tb2.H0002 as tb2_H0002"
        strSQL &= ",tb2.H0003 as tb2_H0003"
        strSQL &= ",tb2.H0004 as tb2_H0004"
        strSQL &= ",tb2.H0040 as tb2_H0040"
        strSQL &= ",tb2.GYO as tb2_GYO"
        strSQL &= ",tb2.H0042 as tb2_H0042"
        strSQL &= ",tb2.H0047 as tb2_H0047"
        strSQL &= " from HENY08011A as tb1"
        ' The join is on NENDO, TCD and HCD only, so one HENY08011A row pairs with every HENY08WK
        ' row of the same insurer. The DIV 10 to 18 band below limits this to at most nine
        ' distinct slots per row.
        strSQL &= " inner join HENY08WK as tb2 on tb1.NENDO = " & " tb2.NENDO and tb1.TCD = " & " tb2.TCD and tb1.HCD = " & " tb2.HCD"
        ' The year, code, insurer and gikbn1 filter is the same as in H0701Z更21, including the
        ' empty result when gikbn1 is neither 0 nor 1.
        strSQL &= "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "'" _
                    & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                    & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                    & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1" _
                    & "  and   " & gikbn1.ToString & "= 1))" _
                    & " and  tb1.NENDO = tb2.NENDO" _
                    & "  and  tb1.TCD = tb2.TCD" _
                    & "  and  tb1.HCD = tb2.HCD" _
                    & "  and  tb2.DIV >= 10" _
                    & "  and  tb2.DIV <= 18"

        Try
            'SQL文の実行
            dt = db.ExecuteSql2(strSQL)

            ' With no joined rows, nothing is updated and True is still returned.
            If dt.HasRows Then

                Do Until dt.Read = False

                    ' Each row is updated by its PKSEQ. NENDO, TCD, HCD, DIV and CHKKEY are
                    ' written back with the values just read for that same row.
                    strSQL = "UPDATE HENY08011A SET "
                    strSQL &= " NENDO =  " & "'" & SqlText(dt("tb1_NENDO")) & "'"          'NENDO
                    strSQL &= ",TCD =  " & dt("tb1_TCD")                                   'TCD
                    strSQL &= ",HCD =  " & dt("tb1_HCD")                                   'HCD
                    strSQL &= ",DIV =  " & dt("tb1_DIV")                                   'DIV
                    strSQL &= ",CHKKEY =  " & "'" & SqlText(dt("tb1_CHKKEY")) & "'"        'CHKKEY
                    ' The slot number is the HENY08WK DIV minus 9, so DIV 10 to 18 maps to 1 to 9,
                    ' and "d2" pads it to 01–09. For example, DIV 12 gives suffix 3, which writes
                    ' H200103, H200203, H200303, H200403, H204003, HGYO203, H204103 and H204603.
                    Dim suffix As Integer = dt("tb2_DIV") - 9
                    strSQL &= ",H2001" & suffix.ToString("d2") & "='" & SqlText(dt("tb2_H0001")) & "'" 'H2001
                    strSQL &= ",H2002" & suffix.ToString("d2") & "='" & SqlText(dt("tb2_H0002")) & "'" 'H2002
                    strSQL &= ",H2003" & suffix.ToString("d2") & "='" & SqlText(dt("tb2_H0003")) & "'" 'H2003
                    strSQL &= ",H2004" & suffix.ToString("d2") & "='" & SqlText(dt("tb2_H0004")) & "'" 'H2004
                    strSQL &= ",H2040" & suffix.ToString("d2") & "='" & SqlText(dt("tb2_H0040")) & "'"  'H2040
                    ' GYO, H0042 and H0047 are appended unquoted, unlike the quoted text columns
                    ' above. H0042 maps to H2041xx and H0047 to H2046xx.
                    strSQL &= ",HGYO2" & suffix.ToString("d2") & "=" & dt("tb2_GYO")           'HGYO2
                    strSQL &= ",H2041" & suffix.ToString("d2") & "=" & dt("tb2_H0042")        'H2041
                    strSQL &= ",H2046" & suffix.ToString("d2") & "=" & dt("tb2_H0047")        'H2046
                    ' H2171 through H2187 are reset to the values read when the query ran, so
                    ' repeated updates of one PKSEQ leave them unchanged between passes.
                    strSQL &= ",H2171 =  " & dt("tb1_H2171")
                    strSQL &= ",H2173 =  " & dt("tb1_H2173")
                    strSQL &= ",H2177 =  " & dt("tb1_H2177")
                    strSQL &= ",H2181 =  " & dt("tb1_H2181")
                    strSQL &= ",H2183 =  " & dt("tb1_H2183")
                    strSQL &= ",H2187 =  " & dt("tb1_H2187")
                    ' One HENY08011A row can be updated several times in a single call, once per
                    ' joined HENY08WK row. If two HENY08WK rows share a DIV, the one read later
                    ' overwrites the slot, and the query has no ORDER BY.
                    strSQL &= " where PKSEQ = " & dt("tb1_PKSEQ") & ";"

                    db.ExecuteSql(strSQL)

                Loop

            End If

            ' True is reached only after every joined row has been updated.
            H0701Z更22 = True

        Catch ex As Exception
            ' The method name is prepended to the message, and the original exception is kept as
            ' the inner exception.
            Throw New Exception("H0701Z更22 " + ex.Message, ex)
        Finally
            If dt IsNot Nothing Then dt.Dispose()
        End Try

    End Function

End Class
