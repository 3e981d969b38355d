' Recalculates derived figures in HENY08021A for the current year (gﾈﾝﾄﾞ) and prefecture
' (gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ), flags some of those rows, and deletes the flagged ones. H0702Z更23 and
' H0702Z更24 select rows with the same filter, built from gikbn1 and the insurer range 300 to 887.
' They then walk the reader row by row, look up related values with Refer2, and issue one UPDATE
' per row keyed by PKSEQ. H0702Z更24 writes SEL, and H0702Z更25 deletes every row of that year and
' prefecture whose SEL is 1, so a SEL value set by H0702Z更24 decides what H0702Z更25 removes. All
' three share the globals gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, plus db; the first two also use gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
' and Refer2, and the first also uses cm.
Option Strict Off
Imports Microsoft.VisualBasic
Imports System.Data.Odbc
Imports System
Imports System.Web.HttpContext

Partial Public Class ClsKousin

    'H0702Z更23
    Public Function H0702Z更23(gikbn1 As Integer) As Boolean
        ' The method either returns True or throws, because the Catch block always rethrows, so
        ' callers never actually see False.
        Dim rtn As Boolean = False
        Dim dr As OdbcDataReader = Nothing

        Dim strsql As String
        strsql = "select "
        strsql += " tb1.PKSEQ as tb1_PKSEQ"
        strsql += ",tb1.NENDO as tb1_NENDO"
        strsql += ",tb1.TUKI as tb1_TUKI"
        strsql += ",tb1.TCD as tb1_TCD"
        strsql += ",tb1.HCD as tb1_HCD"
        strsql += ",tb1.DIV as tb1_DIV"
        strsql += ",tb1.CHKKEY as tb1_CHKKEY"
        strsql += ",tb1.H204101 as tb1_H204101"
        strsql += ",tb1.H204102 as tb1_H204102"
        strsql += ",tb1.H204103 as tb1_H204103"
        strsql += ",tb1.H204104 as tb1_H204104"
        strsql += ",tb1.H204105 as tb1_H204105"
        strsql += ",tb1.H204106 as tb1_H204106"
        strsql += ",tb1.H204107 as tb1_H204107"
        strsql += ",tb1.H204108 as tb1_H204108"
        strsql += ",tb1.H204109 as tb1_H204109"
        strsql += ",tb1.H204201 as tb1_H204201"
        strsql += ",tb1.H204202 as tb1_H204202"
        strsql += ",tb1.H204203 as tb1_H204203"
        strsql += ",tb1.H204204 as tb1_H204204"
        strsql += ",tb1.H204205 as tb1_H204205"
        strsql += ",tb1.H204206 as tb1_H204206"
        strsql += ",tb1.H204207 as tb1_H204207"
        strsql += ",tb1.H204208 as tb1_H204208"
        strsql += ",tb1.H204209 as tb1_H204209"
        strsql += ",tb1.H204301 as tb1_H204301"
        strsql += ",tb1.H204302 as tb1_H204302"
        strsql += ",tb1.H204303 as tb1_H204303"
        strsql += ",tb1.H204304 as tb1_H204304"
        strsql += ",tb1.H204305 as tb1_H204305"
        strsql += ",tb1.H204306 as tb1_H204306"
        strsql += ",tb1.H204307 as tb1_H204307"
        strsql += ",tb1.H204308 as tb1_H204308"
        strsql += ",tb1.H204309 as tb1_H204309"
        strsql += ",tb1.H204601 as tb1_H204601"
        strsql += ",tb1.H204602 as tb1_H204602"
        strsql += ",tb1.H204603 as tb1_H204603"
        strsql += ",tb1.H204604 as tb1_H204604"
        strsql += ",tb1.H204605 as tb1_H204605"
        strsql += ",tb1.H204606 as tb1_H204606"
        strsql += ",tb1.H204607 as tb1_H204607"
        strsql += ",tb1.H204608 as tb1_H204608"
        strsql += ",tb1.H204609 as tb1_H204609"
        strsql += ",tb1.H204701 as tb1_H204701"
        strsql += ",tb1.H204702 as tb1_H204702"
        strsql += ",tb1.H204703 as tb1_H204703"
        strsql += ",tb1.H204704 as tb1_H204704"
        strsql += ",tb1.H204705 as tb1_H204705"
        strsql += ",tb1.H204706 as tb1_H204706"
        strsql += ",tb1.H204707 as tb1_H204707"
        strsql += ",tb1.H204708 as tb1_H204708"
        strsql += ",tb1.H204709 as tb1_H204709"
        strsql += ",tb1.H2171 as tb1_H2171"
        strsql += ",tb1.H2173 as tb1_H2173"
        strsql += ",tb1.H2177 as tb1_H2177"
        strsql += " from HENY08021A as tb1"

        strsql += "  where "
        ' NENDO is compared as a quoted string, while TCD and HCD are concatenated as bare
        ' numbers.
        strsql += "tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
        strsql += " and "
        strsql += " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        strsql += " and "
        ' gikbn1 is written into the SQL as a literal, so the database picks the branch. With 0,
        ' only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ qualifies; with 1, only rows whose insurer
        ' master SEL is 1 qualify; any other value matches neither branch and selects nothing.
        strsql += " ((tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " + " and "
        strsql += "  " & gikbn1.ToString & " = 0)"

        strsql += " or "

        strsql += "( "

        ' This is a scalar subquery on the master keyed by the row's own TCD and HCD. If there is
        ' no master row, it yields NULL, the "= 1" test is not true, and the row is excluded.
        strsql += "(select SEL from 保険者マスタ where "
        strsql += " TCD = tb1.TCD "
        strsql += " and "
        strsql += " HCD = tb1.HCD) "
        strsql += " = 1 "
        strsql += " and "
        strsql += "  " & gikbn1.ToString & "= 1"
        strsql += ")"
        strsql += ")"
        strsql += " and "
        ' The HCD range sits outside the OR parentheses, so it limits both branches, including the
        ' single-insurer case.
        strsql += " tb1.HCD between 300 and 887 "

        Try

            dr = db.ExecuteSql2(strsql)

            If dr.HasRows Then
                While dr.Read

                    ' With Option Strict Off, each reader value converts implicitly to Decimal. A
                    ' NULL column value fails that conversion, and the failure is caught and
                    ' rethrown below.
                    Dim H204101 As Decimal = dr("tb1_H204101")
                    Dim H204102 As Decimal = dr("tb1_H204102")
                    Dim H204103 As Decimal = dr("tb1_H204103")
                    Dim H204104 As Decimal = dr("tb1_H204104")
                    Dim H204105 As Decimal = dr("tb1_H204105")
                    Dim H204106 As Decimal = dr("tb1_H204106")
                    Dim H204107 As Decimal = dr("tb1_H204107")
                    Dim H204108 As Decimal = dr("tb1_H204108")
                    Dim H204109 As Decimal = dr("tb1_H204109")
                    Dim H204601 As Decimal = dr("tb1_H204601")
                    Dim H204602 As Decimal = dr("tb1_H204602")
                    Dim H204603 As Decimal = dr("tb1_H204603")
                    Dim H204604 As Decimal = dr("tb1_H204604")
                    Dim H204605 As Decimal = dr("tb1_H204605")
                    Dim H204606 As Decimal = dr("tb1_H204606")
                    Dim H204607 As Decimal = dr("tb1_H204607")
                    Dim H204608 As Decimal = dr("tb1_H204608")
                    Dim H204609 As Decimal = dr("tb1_H204609")

                    ' param1 is the sum of the nine H2041xx columns. It is later stored as H2171
                    ' and also feeds the denominator param4.
                    Dim H0702Z更23_param1 As Decimal = H204101 + H204102 + H204103 + H204104 + H204105 + H204106 + H204107 + H204108 + H204109
                    ' The denominator is the H2021+H2031+H2171 expression read from HENY08021 (not
                    ' the A table) for the same year, prefecture and insurer, plus this row's
                    ' param1.
                    Dim H0702Z更23_param4 As Decimal = Refer2("HENY08021", "H2021+H2031+H2171", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "") + H0702Z更23_param1
                    ' param5 is the H2183 figure for the same key, used below to scale each ratio
                    ' into a count.
                    Dim H0702Z更23_param5 As Decimal = Refer2("HENY08021", "H2183", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    ' Each ratio is a column's share of param4, rounded half away from zero to 4
                    ' places; if param4 is 0, the ratio is 0 to avoid dividing by zero. For
                    ' example, 30/120 gives 0.25, and 40/120 gives 0.3333.
                    Dim H204201 As Decimal = cm.Round(If(H0702Z更23_param4 = 0, 0, H204101 / H0702Z更23_param4), 4, MidpointRounding.AwayFromZero)
                    Dim H204202 As Decimal = cm.Round(If(H0702Z更23_param4 = 0, 0, H204102 / H0702Z更23_param4), 4, MidpointRounding.AwayFromZero)
                    Dim H204203 As Decimal = cm.Round(If(H0702Z更23_param4 = 0, 0, H204103 / H0702Z更23_param4), 4, MidpointRounding.AwayFromZero)
                    Dim H204204 As Decimal = cm.Round(If(H0702Z更23_param4 = 0, 0, H204104 / H0702Z更23_param4), 4, MidpointRounding.AwayFromZero)
                    Dim H204205 As Decimal = cm.Round(If(H0702Z更23_param4 = 0, 0, H204105 / H0702Z更23_param4), 4, MidpointRounding.AwayFromZero)
                    Dim H204206 As Decimal = cm.Round(If(H0702Z更23_param4 = 0, 0, H204106 / H0702Z更23_param4), 4, MidpointRounding.AwayFromZero)
                    Dim H204207 As Decimal = cm.Round(If(H0702Z更23_param4 = 0, 0, H204107 / H0702Z更23_param4), 4, MidpointRounding.AwayFromZero)
                    Dim H204208 As Decimal = cm.Round(If(H0702Z更23_param4 = 0, 0, H204108 / H0702Z更23_param4), 4, MidpointRounding.AwayFromZero)
                    Dim H204209 As Decimal = cm.Round(If(H0702Z更23_param4 = 0, 0, H204109 / H0702Z更23_param4), 4, MidpointRounding.AwayFromZero)

                    ' Each count is param5 times the ratio, rounded to a whole number. For
                    ' example, 200 × 0.3333 = 66.66 gives 67. When the ratio is 0 (param4 was 0,
                    ' or the share rounded away below 0.00005), the raw H20410x value is kept
                    ' instead.
                    Dim H204301 As Decimal = cm.Round(If(H204201 = 0, H204101, H0702Z更23_param5 * H204201), 0, MidpointRounding.AwayFromZero)
                    Dim H204302 As Decimal = cm.Round(If(H204202 = 0, H204102, H0702Z更23_param5 * H204202), 0, MidpointRounding.AwayFromZero)
                    Dim H204303 As Decimal = cm.Round(If(H204203 = 0, H204103, H0702Z更23_param5 * H204203), 0, MidpointRounding.AwayFromZero)
                    Dim H204304 As Decimal = cm.Round(If(H204204 = 0, H204104, H0702Z更23_param5 * H204204), 0, MidpointRounding.AwayFromZero)
                    Dim H204305 As Decimal = cm.Round(If(H204205 = 0, H204105, H0702Z更23_param5 * H204205), 0, MidpointRounding.AwayFromZero)
                    Dim H204306 As Decimal = cm.Round(If(H204206 = 0, H204106, H0702Z更23_param5 * H204206), 0, MidpointRounding.AwayFromZero)
                    Dim H204307 As Decimal = cm.Round(If(H204207 = 0, H204107, H0702Z更23_param5 * H204207), 0, MidpointRounding.AwayFromZero)
                    Dim H204308 As Decimal = cm.Round(If(H204208 = 0, H204108, H0702Z更23_param5 * H204208), 0, MidpointRounding.AwayFromZero)
                    Dim H204309 As Decimal = cm.Round(If(H204209 = 0, H204109, H0702Z更23_param5 * H204209), 0, MidpointRounding.AwayFromZero)

                    ' Each H20470x is the matching H20430x count times the H20460x value read from
                    ' the row, rounded to a whole number. For example, 67 × 0.4 = 26.8 gives 27.
                    Dim H204701 As Decimal = cm.Round(H204301 * H204601, 0, MidpointRounding.AwayFromZero)
                    Dim H204702 As Decimal = cm.Round(H204302 * H204602, 0, MidpointRounding.AwayFromZero)
                    Dim H204703 As Decimal = cm.Round(H204303 * H204603, 0, MidpointRounding.AwayFromZero)
                    Dim H204704 As Decimal = cm.Round(H204304 * H204604, 0, MidpointRounding.AwayFromZero)
                    Dim H204705 As Decimal = cm.Round(H204305 * H204605, 0, MidpointRounding.AwayFromZero)
                    Dim H204706 As Decimal = cm.Round(H204306 * H204606, 0, MidpointRounding.AwayFromZero)
                    Dim H204707 As Decimal = cm.Round(H204307 * H204607, 0, MidpointRounding.AwayFromZero)
                    Dim H204708 As Decimal = cm.Round(H204308 * H204608, 0, MidpointRounding.AwayFromZero)
                    Dim H204709 As Decimal = cm.Round(H204309 * H204609, 0, MidpointRounding.AwayFromZero)

                    ' The UPDATE rewrites the key columns and the H20410x and H20460x inputs with
                    ' the values just read, so only the ratios, counts and totals actually change
                    ' for the row matched by PKSEQ.
                    strsql = "UPDATE HENY08021A SET "
                    strsql += " NENDO =  " & "'" & dr("tb1_NENDO") & "'"
                    strsql += ",TCD =  " & dr("tb1_TCD")
                    strsql += ",HCD =  " & dr("tb1_HCD")
                    strsql += ",DIV =  " & dr("tb1_DIV")
                    ' Apostrophes in CHKKEY are doubled so they cannot end the SQL string literal
                    ' early.
                    strsql += ",CHKKEY =  " & "'" & Replace(dr("tb1_CHKKEY").ToString, "'", "''") & "'"
                    strsql += ",H204101 =  " & H204101
                    strsql += ",H204102 =  " & H204102
                    strsql += ",H204103 =  " & H204103
                    strsql += ",H204104 =  " & H204104
                    strsql += ",H204105 =  " & H204105
                    strsql += ",H204106 =  " & H204106
                    strsql += ",H204107 =  " & H204107
                    strsql += ",H204108 =  " & H204108
                    strsql += ",H204109 =  " & H204109
                    strsql += ",H204201 =  " & H204201
                    strsql += ",H204202 =  " & H204202
                    strsql += ",H204203 =  " & H204203
                    strsql += ",H204204 =  " & H204204
                    strsql += ",H204205 =  " & H204205
                    strsql += ",H204206 =  " & H204206
                    strsql += ",H204207 =  " & H204207
                    strsql += ",H204208 =  " & H204208
                    strsql += ",H204209 =  " & H204209
                    strsql += ",H204301 =  " & H204301
                    strsql += ",H204302 =  " & H204302
                    strsql += ",H204303 =  " & H204303
                    strsql += ",H204304 =  " & H204304
                    strsql += ",H204305 =  " & H204305
                    strsql += ",H204306 =  " & H204306
                    strsql += ",H204307 =  " & H204307
                    strsql += ",H204308 =  " & H204308
                    strsql += ",H204309 =  " & H204309
                    strsql += ",H204601 =  " & H204601
                    strsql += ",H204602 =  " & H204602
                    strsql += ",H204603 =  " & H204603
                    strsql += ",H204604 =  " & H204604
                    strsql += ",H204605 =  " & H204605
                    strsql += ",H204606 =  " & H204606
                    strsql += ",H204607 =  " & H204607
                    strsql += ",H204608 =  " & H204608
                    strsql += ",H204609 =  " & H204609
                    strsql += ",H204701 =  " & H204701  '生活習慣病予防のための健診・保健指導対象見込者（人数）－情報提供値
                    strsql += ",H204702 =  " & H204702  '生活習慣病予防のための健診・保健指導対象見込者（人数）－動機付け支援値
                    strsql += ",H204703 =  " & H204703 '生活習慣病予防のための健診・保健指導対象見込者（人数）－積極的支援値
                    strsql += ",H204704 =  " & H204704
                    strsql += ",H204705 =  " & H204705
                    strsql += ",H204706 =  " & H204706
                    strsql += ",H204707 =  " & H204707
                    strsql += ",H204708 =  " & H204708
                    strsql += ",H204709 =  " & H204709
                    strsql += ",H2171 =  " & H0702Z更23_param1
                    ' In VB, + binds tighter than &, so the nine counts are summed first and the
                    ' total is then appended to the text. The same holds for H2177 on the next
                    ' line.
                    strsql += ",H2173 =  " & H204301 + H204302 + H204303 + H204304 + H204305 + H204306 + H204307 + H204308 + H204309
                    strsql += ",H2177 =  " & H204701 + H204702 + H204703 + H204704 + H204705 + H204706 + H204707 + H204708 + H204709
                    strsql += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    ' strSql and strsql are the same variable, since VB names are
                    ' case-insensitive. The select text is no longer needed once the reader is
                    ' open, so the variable is reused for each row's UPDATE.
                    db.ExecuteSql(strSql)

                End While
            End If

            ' This line is reached only after every selected row has been updated; an exception
            ' partway through leaves the earlier rows already updated.
            rtn = True

        Catch ex As Exception
            ' The method name is prefixed to the message, and the original exception is kept as
            ' InnerException.
            Throw New Exception("H0702Z更23 " & ex.Message, ex)
        Finally
            ' The reader is disposed on both success and failure.
            If dr IsNot Nothing Then dr.Dispose()
        End Try

        Return rtn
    End Function
    'H0702Z更24
    Public Function H0702Z更24(gikbn1 As Integer) As Boolean
        Dim rtn As Boolean = False
        Dim dr As OdbcDataReader = Nothing

        Dim strsql As String
        strsql = "select "
        strsql += " tb1.PKSEQ as tb1_PKSEQ"
        strsql += ",tb1.NENDO as tb1_NENDO"
        strsql += ",tb1.TCD as tb1_TCD"
        strsql += ",tb1.HCD as tb1_HCD"
        strsql += ",tb1.SEL as tb1_SEL"
        strsql += " from HENY08021A as tb1"
        strsql += "  where "
        ' The row selection is identical to H0702Z更23, including the gikbn1 branch and the 300 to
        ' 887 HCD range.
        strsql += "tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
        strsql += " and "
        strsql += " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        strsql += " and "
        strsql += " ((tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " + " and "
        strsql += "  " & gikbn1.ToString & " = 0)"

        strsql += " or "

        strsql += "( "

        strsql += "(select SEL from 保険者マスタ where "
        strsql += " TCD = tb1.TCD "
        strsql += " and "
        strsql += " HCD = tb1.HCD) "
        strsql += " = 1 "
        strsql += " and "
        strsql += "  " & gikbn1.ToString & "= 1"
        strsql += ")"
        strsql += ")"

        strsql += " and "
        strsql += " tb1.HCD between 300 and 887 "

        Try

            dr = db.ExecuteSql2(strsql)

            If dr.HasRows Then
                While dr.Read

                    ' This counts HENY08WK rows with the same year, prefecture and insurer; the
                    ' aggregate is requested through Refer2's column argument.
                    Dim cnt As Decimal = Refer2("HENY08WK", "count(NENDO) as cnt", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")

                    strSql = "UPDATE HENY08021A SET "
                    ' SEL becomes 1 when fewer than 10 work rows exist, otherwise 0. For example,
                    ' 9 gives 1 and 10 gives 0. Every selected row is overwritten, so an earlier
                    ' SEL value does not survive.
                    strSql += " SEL =  " & If(cnt < 10, 1, 0)
                    strSql += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    db.ExecuteSql(strSql)

                End While
            End If

            ' As in H0702Z更23, the result is True or an exception.
            rtn = True

        Catch ex As Exception
            Throw New Exception("H0702Z更24 " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then dr.Dispose()
        End Try

        Return rtn
    End Function

    'H0702Z更25
    Public Function H0702Z更25() As Boolean
        Dim rtn As Boolean = False
        Dim strsql As String


        ' The delete applies no gikbn1 test and no HCD range. Every row of this year and
        ' prefecture with SEL = 1 is removed, including rows that H0702Z更24 did not select.
        strsql = "  Delete From HENY08021A as tb1 "
        ' The year is quoted and the prefecture number is concatenated unquoted, matching how the
        ' select filters build these two conditions.
        strsql += " where tb1.NENDO ='" & gﾈﾝﾄﾞ &
                "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " and tb1.SEL = 1"

        Try

            ' There is no reader here, so no Finally block is needed; the result is True once the
            ' delete succeeds, and a failure is rethrown with the method name.
            db.ExecuteSql(strSql)
            rtn = True
        Catch ex As Exception
            Throw New Exception("H0702Z更25 " & ex.Message, ex)
        End Try

        Return rtn
    End Function
End Class
