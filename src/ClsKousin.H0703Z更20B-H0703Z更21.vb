Imports System.Data.Odbc
Imports System.Data.SqlClient

Partial Public Class ClsKousin

    ''' <summary>
    ''' 更DIV20 04項目補正
    ''' </summary>
    Public Function H0703Z更20B(gikbn1 As Integer, gIDX As Integer) As Boolean
        ' The reader is declared before the Try so the Finally block can dispose it whether the
        ' loop ends normally or throws.
        Dim gr1 As OdbcDataReader = Nothing

        ' The result stays False until every row has been inserted. Any failure is rethrown, so a
        ' caller gets True or an exception and never False.
        H0703Z更20B = False

        Dim WSQL As String
        WSQL = "select "
        WSQL += " tb1.NENDO as tb1_NENDO"
        WSQL += ",tb1.TUKI as tb1_TUKI"
        WSQL += ",tb1.TCD as tb1_TCD"
        WSQL += ",tb1.HCD as tb1_HCD"

        ' gIDX chooses one numbered column group. "d2" pads it to two digits, so gIDX 3 reads
        ' HGYO203, H200103, H200203 and so on. Each is aliased to a fixed name, so the insert loop
        ' does not depend on the index.
        WSQL += ",tb1.HGYO2" & gIDX.ToString("d2") & " as tb1_HGYO2"
        WSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        WSQL += ",tb1.H2001" & gIDX.ToString("d2") & " as tb1_H2001"
        WSQL += ",tb1.H2002" & gIDX.ToString("d2") & " as tb1_H2002"
        WSQL += ",tb1.H2003" & gIDX.ToString("d2") & " as tb1_H2003"
        WSQL += ",tb1.H2004" & gIDX.ToString("d2") & " as tb1_H2004"
        WSQL += ",tb1.H2040" & gIDX.ToString("d2") & " as tb1_H2040"
        WSQL += ",tb1.H2041" & gIDX.ToString("d2") & " as tb1_H2041"
        WSQL += ",tb1.H2043" & gIDX.ToString("d2") & " as tb1_H2043"
        WSQL += ",tb1.H2047" & gIDX.ToString("d2") & " as tb1_H2047"

        ' The filter keeps the given year and prefecture. When gikbn1 is 0 it keeps only insurer
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ; when it is 1 it keeps every insurer with SEL = 1 in 保険者マスタ; any other
        ' value matches nothing. Rows also need a non-empty H2001 value in the chosen group and an
        ' HCD from 300 to 887.
        WSQL += " from HENY08021A as tb1"
        'i200912 changed
        WSQL += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and " &
                                " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( " &
                                    "(select SEL from 保険者マスタ where " &
                                        " TCD = tb1.TCD " &
                                        " and  HCD = tb1.HCD) " &
                                    " = 1 " &
                                    " and   " & gikbn1.ToString & " = 1)) " &
                                " and  tb1.H2001" & gIDX.ToString("00") & " <> '' " &
                                "And tb1.HCD between 300 And 887 "

        Try

            gr1 = db.ExecuteSql2(WSQL)
            If gr1.HasRows = True Then
                While gr1.Read

                    ' Each selected row becomes one HENY08WK2 row. H0001 to H0004 and H0040 keep
                    ' their numbers, but H2041 goes into H0042, H2043 into H0044 and H2047 into
                    ' H0048.
                    WSQL = "insert into HENY08WK2("
                    WSQL += "  NENDO"
                    WSQL += " ,TUKI"
                    WSQL += " ,TCD"
                    WSQL += " ,HCD"
                    WSQL += " ,DIV"
                    WSQL += " ,GYO"
                    WSQL += " ,CHKKEY"
                    WSQL += " ,H0001"
                    WSQL += " ,H0002"
                    WSQL += " ,H0003"
                    WSQL += " ,H0004"
                    WSQL += " ,H0040"
                    WSQL += " ,H0042"
                    WSQL += " ,H0044"
                    WSQL += " ,H0048"
                    WSQL += ")"
                    WSQL += " values("
                    WSQL += " '" & gr1("tb1_NENDO") & "'"
                    WSQL += ",null"
                    WSQL += "," & gr1("tb1_TCD").ToString()
                    WSQL += "," & gr1("tb1_HCD").ToString()
                    ' DIV is the literal 02 for every row this method writes.
                    WSQL += ",02"
                    ' GYO takes the HGYO2 value of the chosen group. H0703Z更21 later sums
                    ' HENY08WK2 rows by GYO, so this value is what links the two methods.
                    WSQL += ",'" & gr1("tb1_HGYO2") & "'"
                    WSQL += ",'" & gr1("tb1_CHKKEY") & "'"
                    ' Single quotes are doubled so that the text stays inside its SQL literal.
                    WSQL += ",'" & gr1("tb1_H2001").ToString().Replace("'", "''") & "'"
                    WSQL += ",'" & gr1("tb1_H2002").ToString().Replace("'", "''") & "'"
                    WSQL += ",'" & gr1("tb1_H2003").ToString().Replace("'", "''") & "'"
                    WSQL += ",'" & gr1("tb1_H2004").ToString().Replace("'", "''") & "'"
                    WSQL += ",'" & gr1("tb1_H2040").ToString().Replace("'", "''") & "'"
                    WSQL += ",'" & gr1("tb1_H2041") & "'"
                    WSQL += ",'" & gr1("tb1_H2043") & "'"
                    WSQL += ",'" & gr1("tb1_H2047") & "'"
                    WSQL += ");"

                    db.ExecuteSql(WSQL)

                End While
            End If

            ' This point is reached only after every read row has been inserted, including when
            ' the select returned no rows.
            H0703Z更20B = True

        Catch ex As Exception
            ' The method name is prefixed so the caller can tell which step failed, and the
            ' original exception is kept as the inner exception.
            Throw New Exception("H0703Z更20B " & ex.Message, ex)
        Finally
            If gr1 IsNot Nothing Then gr1.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' 更DIV21 中間
    ''' </summary>
    Public Function H0703Z更21(gikbn1 As Integer) As Boolean
        Dim gr1 As OdbcDataReader = Nothing

        ' As in H0703Z更20B, the result is True or an exception, never False.
        H0703Z更21 = False

        Dim WSQL As String
        WSQL = "select "
        WSQL += " tb1.NENDO as tb1_NENDO"
        WSQL += ",tb1.TUKI as tb1_TUKI"
        WSQL += ",tb1.TCD as tb1_TCD"
        WSQL += ",tb1.HCD as tb1_HCD"

        ' DIV is read because the DIV, GYO and CHKKEY values written below are all derived from
        ' it.
        WSQL += ",tb1.DIV as tb1_DIV"
        WSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        WSQL += ",tb1.H0001 as tb1_H0001"
        WSQL += ",tb1.H0002 as tb1_H0002"
        WSQL += ",tb1.H0003 as tb1_H0003"
        WSQL += ",tb1.H0004 as tb1_H0004"

        WSQL += ",tb1.H0010 as tb1_H0010"
        WSQL += ",tb1.H0017 as tb1_H0017"

        ' Rows need a DIV from 1 to 3 or from 16 to 18, and a non-empty H0010. They also need at
        ' least one non-zero H0011 among four places: this row, the DIV+30 row of the same table,
        ' and the HENY102F21 rows whose DIV8 equals DIV or DIV+30. A missing subquery row yields
        ' null, and null fails its test.
        WSQL += " from HENY092F21 as tb1"
        'i200912 changed
        WSQL += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and " &
                                " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( " &
                                    "(select SEL from 保険者マスタ where " &
                                        " TCD = tb1.TCD " &
                                        " and  HCD = tb1.HCD) " &
                                    " = 1 " &
                                    " and   " & gikbn1.ToString & "= 1)) " &
                                " and  tb1.H0010<>'' " &
                                " and  tb1.HCD between 300 and 887 " &
                                " and  (tb1.DIV between 01 and 03 " &
                                    " or  tb1.DIV between 16 and 18) " &
                                " and  (tb1.H0011+0<>0" &
                                        " or ( " &
                                        "(select H0011 from HENY092F21 where " &
                                            " NENDO = tb1.NENDO " &
                                            " and  TCD = tb1.TCD " &
                                            " and  HCD = tb1.HCD " &
                                            " and  DIV = tb1.DIV+30) +0<>0)" &
                                        " or " &
                                            " ( " &
                                            "(select H0011 from HENY102F21 where " &
                                                " NENDO = tb1.NENDO " &
                                                " and  TCD = tb1.TCD " &
                                                " and  HCD = tb1.HCD " &
                                                " and  DIV8 = tb1.DIV) +0<>0)" &
                                        " or " &
                                            " ( " &
                                            "(select H0011 from HENY102F21 where " &
                                                " NENDO = tb1.NENDO " &
                                                " and  TCD = tb1.TCD " &
                                                " and  HCD = tb1.HCD " &
                                                " and  DIV8 = tb1.DIV+30) +0<>0)" &
                                    ") "

        Try

            gr1 = db.ExecuteSql2(WSQL)
            If gr1.HasRows = True Then
                While gr1.Read

                    ' These rows go to HENY08WK, not HENY08WK2, and are keyed by DIV+30.
                    WSQL = "insert into HENY08WK("
                    WSQL += "  NENDO"
                    WSQL += " ,TUKI"
                    WSQL += " ,TCD"
                    WSQL += " ,HCD"
                    WSQL += " ,DIV"
                    WSQL += " ,GYO"
                    WSQL += " ,CHKKEY"
                    WSQL += " ,H0001"
                    WSQL += " ,H0002"
                    WSQL += " ,H0003"
                    WSQL += " ,H0004"
                    WSQL += " ,H0040"
                    WSQL += " ,H0042"
                    WSQL += " ,H0043"
                    WSQL += " ,H0044"
                    WSQL += " ,H0045"
                    WSQL += " ,H0047"
                    WSQL += " ,H0048"
                    WSQL += ")"
                    WSQL += " values("
                    WSQL += " '" & gr1("tb1_NENDO") & "'"
                    WSQL += ",null"
                    WSQL += "," & gr1("tb1_TCD").ToString()
                    WSQL += "," & gr1("tb1_HCD").ToString()
                    ' + binds tighter than &, so DIV+30 is computed before it is joined into the
                    ' text. For example, DIV 17 becomes '47' and DIV 2 becomes '32'. The same
                    ' value is then written to GYO.
                    WSQL += ",'" & gr1("tb1_DIV") + 30 & "'"
                    WSQL += ",'" & gr1("tb1_DIV") + 30 & "'"
                    ' CHKKEY keeps its first 15 characters and adds DIV+30. For a source DIV of
                    ' 17, that is those 15 characters followed by "47". A CHKKEY shorter than 15
                    ' characters makes Substring throw, and the Catch block wraps that exception.
                    WSQL += ",'" & gr1("tb1_CHKKEY").ToString().Substring(0, 15) & gr1("tb1_DIV") + 30 & "'"

                    WSQL += ",'" & gr1("tb1_H0001").ToString().Replace("'", "''") & "'"
                    WSQL += ",'" & gr1("tb1_H0002").ToString().Replace("'", "''") & "'"
                    WSQL += ",'" & gr1("tb1_H0003").ToString().Replace("'", "''") & "'"
                    WSQL += ",'" & gr1("tb1_H0004").ToString().Replace("'", "''") & "'"
                    ' H0010 of the source row is stored in H0040.
                    WSQL += ",'" & gr1("tb1_H0010").ToString().Replace("'", "''") & "'"

                    ' H0042 is the sum over HENY08WK2 rows with the same year, prefecture, insurer
                    ' and H0001, and with GYO equal to DIV+30. These are rows that H0703Z更20B
                    ' wrote from a matching HGYO2 value, so they count only if that method has
                    ' already run.
                    WSQL += "," & Refer2("HENY08WK2", "sum(H0042)", "" &
                                            "NENDO" & " = " & "'" & gr1("tb1_NENDO") & "'" & " And " &
                                            "TCD" & " = " & gr1("tb1_TCD") & " And " &
                                            "HCD" & " = " & gr1("tb1_HCD") & " And " &
                                            "H0001" & " = " & "'" & gr1("tb1_H0001").ToString().Replace("'", "''") & "'" & " And " &
                                            "GYO" & " = " & gr1("tb1_DIV") + 30, ""
                                            ) + 0
                    ' H0043, and H0045 below, are always written as 0.
                    WSQL += ",0"
                    WSQL += "," & Refer2("HENY08WK2", "sum(H0044)", "" &
                                            "NENDO" & " = " & "'" & gr1("tb1_NENDO") & "'" & " And " &
                                            "TCD" & " = " & gr1("tb1_TCD") & " And " &
                                            "HCD" & " = " & gr1("tb1_HCD") & " And " &
                                            "H0001" & " = " & "'" & gr1("tb1_H0001").ToString().Replace("'", "''") & "'" & " And " &
                                            "GYO" & " = " & gr1("tb1_DIV") + 30, ""
                                            ) + 0
                    WSQL += ",0"
                    ' H0047 is taken from H0017 plus 0 and written as quoted text.
                    WSQL += ",'" & gr1("tb1_H0017") + 0 & "'"
                    ' H0048 uses the same matching rule as the H0042 and H0044 sums.
                    WSQL += "," & Refer2("HENY08WK2", "sum(H0048)", "" &
                                            "NENDO" & " = " & "'" & gr1("tb1_NENDO") & "'" & " And " &
                                            "TCD" & " = " & gr1("tb1_TCD") & " And " &
                                            "HCD" & " = " & gr1("tb1_HCD") & " And " &
                                            "H0001" & " = " & "'" & gr1("tb1_H0001").ToString().Replace("'", "''") & "'" & " And " &
                                            "GYO" & " = " & gr1("tb1_DIV") + 30, ""
                                            ) + 0
                    WSQL += ");"

                    db.ExecuteSql(WSQL)

                End While
            End If

            ' This point is reached only after every read row has been inserted.
            H0703Z更21 = True

        Catch ex As Exception
            Throw New Exception("H0703Z更21 " & ex.Message, ex)
        Finally
            ' The reader is disposed on both success and failure.
            If gr1 IsNot Nothing Then gr1.Dispose()
        End Try
    End Function

End Class
