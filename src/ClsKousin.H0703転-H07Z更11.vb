' Recomputes stored totals and fills a work table for the year gﾈﾝﾄﾞ, limited to the current TCD
' and, through gikbn1, to either one HCD or every HCD whose 保険者マスタ SEL is 1. H0703転 rewrites six
' columns of HENY08032 rows with HCD 300 to 887, using sums from GETUA0 and HENKT01 over a
' March-to-February window. When the 運用環境 setting is 2, it keeps three of those columns as stored.
' H07Z更11 copies HENY092F11 rows with HCD 1 to 299 and DIV 1 to 30 into HENY08WK under DIV+30,
' combining each row's H0011-H0014 with that of its DIV+30 partner. Both methods build SQL as
' text, walk one reader, send one statement per row through db, and return True or throw an
' exception prefixed with the method name.
Option Explicit On
Imports System.Data.Odbc
Imports System.Web
Partial Public Class ClsKousin
#Region "H0703転"
    ''' <summary>
    ''' gikbn1 = 0 matches only HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 matches every SEL = 1 insurer. Any other
    ''' value satisfies neither branch, so no rows are updated and the method still returns True.
    ''' </summary>
    Function H0703転(ByVal gikbn1 As Integer) As Boolean
        ' Starts as Nothing so the Finally block can tell whether a reader was ever opened.
        Dim r As OdbcDataReader = Nothing
        H0703転 = False

        Dim stDate As Date
        Dim edDate As Date

        ' With gﾈﾝﾄﾞ in year Y, stDate is March 1 of Y-2 and edDate is February 1 of Y-1. Every
        ' sum below compares TUKI against both ends inclusively.
        stDate = CDate(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyy") & "/03/01")
        edDate = CDate(DateAdd("yyyy", -1, gﾈﾝﾄﾞ).ToString("yyyy") & "/02/01")

        Dim stSQL As String = ""
        Dim upSQL As String = ""

        stSQL = "select "
        stSQL += " tb1.PKSEQ as tb1_PKSEQ"
        stSQL += ",tb1.H5281 as tb1_H5281"
        stSQL += ",tb1.TCD as tb1_TCD"
        stSQL += ",tb1.HCD as tb1_HCD"
        stSQL += ",tb1.H5282 as tb1_H5282"
        stSQL += ",tb1.H5321 as tb1_H5321"
        stSQL += ",tb1.H5322 as tb1_H5322"
        stSQL += ",tb1.H5431 as tb1_H5431"
        stSQL += ",tb1.H5432 as tb1_H5432"
        stSQL += " from HENY08032 as tb1"
        ' gikbn1 is spliced in as a number, so the database evaluates "0 = 0" or "1 = 1" and only
        ' one branch of the OR can hold for a given call.
        stSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                 " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
                 " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & _
                 " and   " & gikbn1.ToString & " = 0) or ( " & _
                 "(select SEL from 保険者マスタ where  TCD = tb1.TCD " & _
                 " and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))" & _
                 " and  tb1.HCD between 300 and 887 "

        Try
            r = db.ExecuteSql2(stSQL)

            If r.HasRows = True Then
                Do Until r.Read <> True

                    ' Re-read for every row. A value of 2 writes the row's own H5282, H5322 and
                    ' H5432 back unchanged, and any other value recomputes them from HENKT01.
                    Dim updH5282 As Decimal = Refer2("運用環境", "SYSTEM", "", "")

                    upSQL = "UPDATE HENY08032 SET "
                    ' Each Refer2 result is concatenated straight into the SET clause, so the text
                    ' it returns becomes the new column value.
                    upSQL += " H5281 =  " & Refer2("GETUA0", "sum(G0A113)", _
                                        "TCD = " & r("tb1_TCD") & " And " & _
                                        "HCD" & " = " & r("tb1_HCD") & " And " & _
                                        "TUKI" & " >= '" & stDate & "' And " & _
                                        "TUKI" & " <= '" & edDate & "'", "")
                    ' The ternary If evaluates only the chosen branch, so HENKT01 is not queried
                    ' at all when the setting is 2.
                    upSQL += ",H5282 =  " & If(updH5282 = 2, r("tb1_H5282"), Refer2("HENKT01", "sum(H0294)", _
                                        "TCD = " & r("tb1_TCD") & " And " & _
                                        "HCD" & " = " & r("tb1_HCD") & " And " & _
                                        "TUKI" & " >= '" & stDate & "' And " & _
                                        "TUKI" & " <= '" & edDate & "'", ""))
                    upSQL += ",H5321 =  " & Refer2("GETUA0", "sum(G0A036)", _
                                        "TCD = " & r("tb1_TCD") & " And " & _
                                        "HCD" & " = " & r("tb1_HCD") & " And " & _
                                        "TUKI" & " >= '" & stDate & "' And " & _
                                        "TUKI" & " <= '" & edDate & "'", "")
                    upSQL += ",H5322 =  " & If(updH5282 = 2, r("tb1_H5322"), Refer2("HENKT01", "sum(H0014)", _
                                        "TCD = " & r("tb1_TCD") & " And " & _
                                        "HCD" & " = " & r("tb1_HCD") & " And " & _
                                        "TUKI" & " >= '" & stDate & "' And " & _
                                        "TUKI" & " <= '" & edDate & "'", ""))
                    upSQL += ",H5431 =  " & Refer2("GETUA0", "sum(G0A151)", _
                                        "TCD = " & r("tb1_TCD") & " And " & _
                                        "HCD" & " = " & r("tb1_HCD") & " And " & _
                                        "TUKI" & " >= '" & stDate & "' And " & _
                                        "TUKI" & " <= '" & edDate & "'", "")
                    upSQL += ",H5432 =  " & If(updH5282 = 2, r("tb1_H5432"), Refer2("HENKT01", "sum(H0105)", _
                                        "TCD = " & r("tb1_TCD") & " And " & _
                                        "HCD" & " = " & r("tb1_HCD") & " And " & _
                                        "TUKI" & " >= '" & stDate & "' And " & _
                                        "TUKI" & " <= '" & edDate & "'", ""))
                    ' PKSEQ ties the update to the exact row just read, even when several rows
                    ' share a TCD and HCD.
                    upSQL += " where PKSEQ = " & r("tb1_PKSEQ") & ";"

                    db.ExecuteSql(upSQL)
                Loop
            End If

            ' Reached only after every row is updated, and failures are rethrown, so the method
            ' never returns False.
            H0703転 = True

        Catch ex As System.Exception
            ' Keeps the original exception as InnerException and names the failing step in the
            ' message.
            Throw New Exception("H0703転 " & ex.Message, ex)
        Finally
            ' Runs on success and on failure, and is skipped when ExecuteSql2 threw before a
            ' reader existed.
            If r IsNot Nothing Then r.Dispose()
        End Try
    End Function
#End Region
#Region "H07Z更11"
    Function H07Z更11(ByVal gikbn1 As Integer) As Boolean
        Dim r As OdbcDataReader = Nothing
        H07Z更11 = False

        Dim stSQL As String = ""
        Dim inSQL As String = ""
        stSQL = "select "
        stSQL += " tb1.NENDO as tb1_NENDO"
        stSQL += ",tb1.TUKI as tb1_TUKI"
        stSQL += ",tb1.TCD as tb1_TCD"
        stSQL += ",tb1.HCD as tb1_HCD"
        stSQL += ",tb1.DIV as tb1_DIV"
        stSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        stSQL += ",tb1.H0001 as tb1_H0001"
        stSQL += ",tb1.H0002 as tb1_H0002"
        stSQL += ",tb1.H0003 as tb1_H0003"
        stSQL += ",tb1.H0004 as tb1_H0004"
        stSQL += ",tb1.H0010 as tb1_H0010"
        stSQL += ",tb1.H0011 as tb1_H0011"
        stSQL += ",tb1.H0014 as tb1_H0014"
        stSQL += ",tb1.H0017 as tb1_H0017"
        stSQL += " from HENY092F11 as tb1"
        ' The last condition also keeps a row whose own H0011 is 0 when its DIV+30 partner's H0011
        ' is nonzero. For example, DIV 5 with H0011 0 is kept if DIV 35 has H0011 200.
        stSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
                " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & _
                " and   " & gikbn1.ToString & " = 0) or ( " & _
                "(select SEL from 保険者マスタ where  TCD = tb1.TCD " & _
                " and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))" & _
                "  and  tb1.H0010<>'' " & _
                " and  tb1.HCD between 001 and 299 " & _
                " and  tb1.DIV between 01 and 30 " & _
                " and  (tb1.H0011<>0 or ( " & _
                "(select H0011 from HENY092F11 where  NENDO = tb1.NENDO " & _
                " and  TCD = tb1.TCD " & _
                " and  HCD = tb1.HCD " & _
                " and  DIV = tb1.DIV+30)" & _
                " <>0)) "

        Try
            r = db.ExecuteSql2(stSQL)

            If r.HasRows = True Then
                Do Until r.Read <> True

                    inSQL = "insert into HENY08WK("
                    inSQL += "  NENDO"
                    inSQL += " ,TUKI"
                    inSQL += " ,TCD"
                    inSQL += " ,HCD"
                    inSQL += " ,DIV"
                    inSQL += " ,CHKKEY"
                    inSQL += " ,H0001"
                    inSQL += " ,H0002"
                    inSQL += " ,H0003"
                    inSQL += " ,H0004"
                    inSQL += " ,H0040"
                    inSQL += " ,H0042"
                    inSQL += " ,H0043"
                    inSQL += " ,H0044"
                    inSQL += " ,H0045"
                    inSQL += " ,H0047"
                    inSQL += " ,H0048"
                    inSQL += ")"
                    inSQL += " values("
                    inSQL += " '" & SqlLiteral(r("tb1_NENDO")) & "'"
                    ' The work row gets no month; TUKI is always null.
                    inSQL += ",null"
                    inSQL += "," & r("tb1_TCD").ToString
                    inSQL += "," & r("tb1_HCD").ToString
                    ' The source DIV is shifted by 30, so DIV 5 is written as '35'.
                    inSQL += ",'" & (r("tb1_DIV") + 30) & "'"
                    ' CHKKEY is the first 15 characters of the source key followed by the new DIV.
                    ' Substring throws for keys shorter than 15, which ends the loop, and rows
                    ' inserted before that were already sent.
                    inSQL += ",'" & SqlLiteral(r("tb1_CHKKEY").ToString.Substring(0, 15)) & (r("tb1_DIV") + 30) & "'"
                    inSQL += ",'" & SqlLiteral(r("tb1_H0001")) & "'"
                    inSQL += ",'" & SqlLiteral(r("tb1_H0002")) & "'"
                    inSQL += ",'" & SqlLiteral(r("tb1_H0003")) & "'"
                    inSQL += ",'" & SqlLiteral(r("tb1_H0004")) & "'"
                    inSQL += ",'" & SqlLiteral(r("tb1_H0010")) & "'"
                    ' H0040 takes the name H0010. H0042 adds this row's H0011-H0014 to the partner
                    ' row's. For example, (100-30) + (50-10) gives 110.
                    inSQL += "," & (r("tb1_H0011") - r("tb1_H0014") + Refer2("HENY092F11", "H0011-H0014",
                                   "NENDO = '" & SqlLiteral(r("tb1_NENDO")) & "'" & " And " & _
                                   "TCD" & " = " & r("tb1_TCD") & " And " & _
                                   "HCD" & " = " & r("tb1_HCD") & " And " & _
                                   "DIV" & " = " & r("tb1_DIV") + 30, "") + 0)
                    ' H0043 through H0045 and H0048 start at 0 in the work table; H0047 takes H0017.
                    inSQL += ",0"
                    inSQL += ",0"
                    inSQL += ",0"
                    ' The + binds tighter than &, so H0017 + 0 is added numerically first and the
                    ' result is then quoted.
                    inSQL += ",'" & r("tb1_H0017") + 0 & "'"
                    inSQL += ",0"
                    inSQL += ");"
                    ' One insert per matching source row, executed immediately inside the loop.
                    db.ExecuteSql(inSQL)
                Loop
            End If
            ' As in H0703転, True is set only after every row has been inserted.
            H07Z更11 = True
        Catch ex As System.Exception
            Throw New Exception("H07Z更11 " & ex.Message, ex)
        Finally
            If r IsNot Nothing Then r.Dispose()
        End Try

    End Function
#End Region

End Class
