' Recalculates derived totals in HENY08031 for one NENDO and TCD by selecting the matching rows
' and then issuing one UPDATE per row, keyed by PKSEQ. Four base figures per row come from Refer2
' lookups on HENY08011 and HENY08021. Nine-column groups read from the row are summed into H2171,
' H2173, H2174, H2177, H2178 and H2179. H2181, H2183 and H2187 then combine those totals with the
' base figures and a Refer2 lookup on HENY08031A. The row filter depends on gikbn1 and on the
' members gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, so those must hold the wanted values before the
' call.
Imports System.Data.Odbc
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 picks the row set: 0 limits the update to the single HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 takes
    ''' every HCD whose SEL in 保険者マスタ is 1. Any other value matches no row, so nothing is updated
    ''' and True is still returned.
    ''' </summary>
    Public Function H0703更23(gikbn1 As Integer) As Boolean
        ' The reader is declared outside the Try so that the Finally block can dispose it whether
        ' the loop finishes or throws.
        Dim myReader As OdbcDataReader = Nothing
        Dim RtnCode As Boolean = False
        Dim SQL As String
        ' Every column gets a tb1_ alias, and the loop reads values back by those aliases.
        ' Renaming an alias here without changing the matching myReader("...") lookup makes that
        ' lookup fail at run time.
        SQL = "select "
        SQL += " tb1.PKSEQ as tb1_PKSEQ"
        SQL += ",tb1.NENDO as tb1_NENDO"
        SQL += ",tb1.TUKI as tb1_TUKI"
        SQL += ",tb1.TCD as tb1_TCD"
        SQL += ",tb1.HCD as tb1_HCD"
        SQL += ",tb1.DIV as tb1_DIV"
        SQL += ",tb1.CHKKEY as tb1_CHKKEY"
        SQL += ",tb1.H2021 as tb1_H2021"
        SQL += ",tb1.H2023 as tb1_H2023"
        SQL += ",tb1.H2031 as tb1_H2031"
        SQL += ",tb1.H2033 as tb1_H2033"
        SQL += ",tb1.H204101 as tb1_H204101"
        SQL += ",tb1.H204102 as tb1_H204102"
        SQL += ",tb1.H204103 as tb1_H204103"
        SQL += ",tb1.H204104 as tb1_H204104"
        SQL += ",tb1.H204105 as tb1_H204105"
        SQL += ",tb1.H204106 as tb1_H204106"
        SQL += ",tb1.H204107 as tb1_H204107"
        SQL += ",tb1.H204108 as tb1_H204108"
        SQL += ",tb1.H204109 as tb1_H204109"
        SQL += ",tb1.H204301 as tb1_H204301"
        SQL += ",tb1.H204302 as tb1_H204302"
        SQL += ",tb1.H204303 as tb1_H204303"
        SQL += ",tb1.H204304 as tb1_H204304"
        SQL += ",tb1.H204305 as tb1_H204305"
        SQL += ",tb1.H204306 as tb1_H204306"
        SQL += ",tb1.H204307 as tb1_H204307"
        SQL += ",tb1.H204308 as tb1_H204308"
        SQL += ",tb1.H204309 as tb1_H204309"
        SQL += ",tb1.H204401 as tb1_H204401"
        SQL += ",tb1.H204402 as tb1_H204402"
        SQL += ",tb1.H204403 as tb1_H204403"
        SQL += ",tb1.H204404 as tb1_H204404"
        SQL += ",tb1.H204405 as tb1_H204405"
        SQL += ",tb1.H204406 as tb1_H204406"
        SQL += ",tb1.H204407 as tb1_H204407"
        SQL += ",tb1.H204408 as tb1_H204408"
        SQL += ",tb1.H204409 as tb1_H204409"
        SQL += ",tb1.H204601 as tb1_H204601"
        SQL += ",tb1.H204602 as tb1_H204602"
        SQL += ",tb1.H204603 as tb1_H204603"
        SQL += ",tb1.H204604 as tb1_H204604"
        SQL += ",tb1.H204605 as tb1_H204605"
        SQL += ",tb1.H204606 as tb1_H204606"
        SQL += ",tb1.H204607 as tb1_H204607"
        SQL += ",tb1.H204608 as tb1_H204608"
        SQL += ",tb1.H204609 as tb1_H204609"
        SQL += ",tb1.H204701 as tb1_H204701"
        SQL += ",tb1.H204702 as tb1_H204702"
        SQL += ",tb1.H204703 as tb1_H204703"
        SQL += ",tb1.H204704 as tb1_H204704"
        SQL += ",tb1.H204705 as tb1_H204705"
        SQL += ",tb1.H204706 as tb1_H204706"
        SQL += ",tb1.H204707 as tb1_H204707"
        SQL += ",tb1.H204708 as tb1_H204708"
        SQL += ",tb1.H204709 as tb1_H204709"
        SQL += ",tb1.H204801 as tb1_H204801"
        SQL += ",tb1.H204802 as tb1_H204802"
        SQL += ",tb1.H204803 as tb1_H204803"
        SQL += ",tb1.H204804 as tb1_H204804"
        SQL += ",tb1.H204805 as tb1_H204805"
        SQL += ",tb1.H204806 as tb1_H204806"
        SQL += ",tb1.H204807 as tb1_H204807"
        SQL += ",tb1.H204808 as tb1_H204808"
        SQL += ",tb1.H204809 as tb1_H204809"
        SQL += ",tb1.H204901 as tb1_H204901"
        SQL += ",tb1.H204902 as tb1_H204902"
        SQL += ",tb1.H204903 as tb1_H204903"
        SQL += ",tb1.H204904 as tb1_H204904"
        SQL += ",tb1.H204905 as tb1_H204905"
        SQL += ",tb1.H204906 as tb1_H204906"
        SQL += ",tb1.H204907 as tb1_H204907"
        SQL += ",tb1.H204908 as tb1_H204908"
        SQL += ",tb1.H204909 as tb1_H204909"

        ' Of this block and the next, only H2184, H2188 and H2189 are written back as read. The
        ' other totals are recomputed in the loop.
        SQL += ",tb1.H2171 as tb1_H2171"
        SQL += ",tb1.H2173 as tb1_H2173"
        SQL += ",tb1.H2174 as tb1_H2174"
        SQL += ",tb1.H2177 as tb1_H2177"
        SQL += ",tb1.H2178 as tb1_H2178"
        SQL += ",tb1.H2179 as tb1_H2179"

        SQL += ",tb1.H2181 as tb1_H2181"
        SQL += ",tb1.H2183 as tb1_H2183"
        SQL += ",tb1.H2184 as tb1_H2184"
        SQL += ",tb1.H2187 as tb1_H2187"
        SQL += ",tb1.H2188 as tb1_H2188"
        SQL += ",tb1.H2189 as tb1_H2189"

        SQL += " from HENY08031 as tb1"
        ' NENDO is compared as a quoted string, while TCD and HCD are compared as bare numbers.
        ' The OR chooses between the single-HCD case (gikbn1 = 0) and the SEL = 1 case (gikbn1 =
        ' 1). The BETWEEN applies to both cases, so with gikbn1 = 0 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 150 no row
        ' qualifies.
        SQL += " " & " where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " ((tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where " & " TCD = " & "tb1.TCD" & " " & " and " & " HCD = " & "tb1.HCD" & ")" & " " & " = 1 " & " and " & "  " & gikbn1.ToString & "= 1))" & " " & " and " & " tb1.HCD between 300 and 887 "
        Try
            ' When the select matches nothing, HasRows is False and the method goes straight to
            ' setting RtnCode.
            myReader = db.ExecuteSql2(SQL)
            If myReader.HasRows = True Then
                ' Each row's UPDATE is built and run inside the loop, before the next Read, so
                ' rows are written one at a time while the reader is still open.
                While myReader.Read
                    ' H2021 is the Decimal result of the Refer2 lookup in HENY08011 and the one in
                    ' HENY08021, joined by +. Both lookups use the NENDO, TCD and HCD of the
                    ' current row. H2023, H2031 and H2033 below follow the same pattern for their
                    ' own columns.
                    Dim H2021 As Decimal = Refer2("HENY08011", "H2021", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "") + Refer2("HENY08021", "H2021", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")

                    Dim H2023 As Decimal = Refer2("HENY08011", "H2023", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "") + Refer2("HENY08021", "H2023", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")

                    Dim H2031 As Decimal = Refer2("HENY08011", "H2031", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "") + Refer2("HENY08021", "H2031", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")

                    Dim H2033 As Decimal = Refer2("HENY08011", "H2033", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "") + Refer2("HENY08021", "H2033", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")

                    ' These assignments convert reader values to Decimal. A NULL in any of these
                    ' columns fails that conversion, and the Catch block rethrows the failure.
                    Dim H204101 As Decimal = myReader("tb1_H204101")
                    Dim H204102 As Decimal = myReader("tb1_H204102")
                    Dim H204103 As Decimal = myReader("tb1_H204103")
                    Dim H204104 As Decimal = myReader("tb1_H204104")
                    Dim H204105 As Decimal = myReader("tb1_H204105")
                    Dim H204106 As Decimal = myReader("tb1_H204106")
                    Dim H204107 As Decimal = myReader("tb1_H204107")
                    Dim H204108 As Decimal = myReader("tb1_H204108")
                    Dim H204109 As Decimal = myReader("tb1_H204109")

                    Dim H204301 As Decimal = myReader("tb1_H204301")
                    Dim H204302 As Decimal = myReader("tb1_H204302")
                    Dim H204303 As Decimal = myReader("tb1_H204303")
                    Dim H204304 As Decimal = myReader("tb1_H204304")
                    Dim H204305 As Decimal = myReader("tb1_H204305")
                    Dim H204306 As Decimal = myReader("tb1_H204306")
                    Dim H204307 As Decimal = myReader("tb1_H204307")
                    Dim H204308 As Decimal = myReader("tb1_H204308")
                    Dim H204309 As Decimal = myReader("tb1_H204309")

                    Dim H204401 As Decimal = myReader("tb1_H204401")
                    Dim H204402 As Decimal = myReader("tb1_H204402")
                    Dim H204403 As Decimal = myReader("tb1_H204403")
                    Dim H204404 As Decimal = myReader("tb1_H204404")
                    Dim H204405 As Decimal = myReader("tb1_H204405")
                    Dim H204406 As Decimal = myReader("tb1_H204406")
                    Dim H204407 As Decimal = myReader("tb1_H204407")
                    Dim H204408 As Decimal = myReader("tb1_H204408")
                    Dim H204409 As Decimal = myReader("tb1_H204409")

                    Dim H204701 As Decimal = myReader("tb1_H204701")
                    Dim H204702 As Decimal = myReader("tb1_H204702")
                    Dim H204703 As Decimal = myReader("tb1_H204703")
                    Dim H204704 As Decimal = myReader("tb1_H204704")
                    Dim H204705 As Decimal = myReader("tb1_H204705")
                    Dim H204706 As Decimal = myReader("tb1_H204706")
                    Dim H204707 As Decimal = myReader("tb1_H204707")
                    Dim H204708 As Decimal = myReader("tb1_H204708")
                    Dim H204709 As Decimal = myReader("tb1_H204709")

                    Dim H204801 As Decimal = myReader("tb1_H204801")
                    Dim H204802 As Decimal = myReader("tb1_H204802")
                    Dim H204803 As Decimal = myReader("tb1_H204803")
                    Dim H204804 As Decimal = myReader("tb1_H204804")
                    Dim H204805 As Decimal = myReader("tb1_H204805")
                    Dim H204806 As Decimal = myReader("tb1_H204806")
                    Dim H204807 As Decimal = myReader("tb1_H204807")
                    Dim H204808 As Decimal = myReader("tb1_H204808")
                    Dim H204809 As Decimal = myReader("tb1_H204809")

                    Dim H204901 As Decimal = myReader("tb1_H204901")
                    Dim H204902 As Decimal = myReader("tb1_H204902")
                    Dim H204903 As Decimal = myReader("tb1_H204903")
                    Dim H204904 As Decimal = myReader("tb1_H204904")
                    Dim H204905 As Decimal = myReader("tb1_H204905")
                    Dim H204906 As Decimal = myReader("tb1_H204906")
                    Dim H204907 As Decimal = myReader("tb1_H204907")
                    Dim H204908 As Decimal = myReader("tb1_H204908")
                    Dim H204909 As Decimal = myReader("tb1_H204909")

                    ' Each K total is the sum of one nine-column group. For example, H204101 to
                    ' H204109 holding 1 to 9 gives H2171K = 45. These three totals are kept in
                    ' variables because each is used twice: once for its own column and again in
                    ' H2181, H2183 or H2187.
                    Dim H2171K As Decimal = H204101 + H204102 + H204103 + H204104 + H204105 + H204106 + H204107 + H204108 + H204109
                    Dim H2173K As Decimal = H204301 + H204302 + H204303 + H204304 + H204305 + H204306 + H204307 + H204308 + H204309
                    Dim H2177K As Decimal = H204701 + H204702 + H204703 + H204704 + H204705 + H204706 + H204707 + H204708 + H204709

                    ' NENDO, TCD, HCD, DIV and CHKKEY are set to the values just read, so these
                    ' columns keep their values.
                    SQL = "UPDATE HENY08031 SET "
                    SQL += " NENDO = " & " '" & myReader("tb1_NENDO") & "'"
                    SQL += ",TCD = " & " " & myReader("tb1_TCD")
                    SQL += ",HCD = " & " " & myReader("tb1_HCD")
                    SQL += ",DIV = " & " " & myReader("tb1_DIV")
                    ' NENDO and CHKKEY are written inside single quotes, and every other value is
                    ' written as a bare number.
                    SQL += ",CHKKEY = " & " '" & myReader("tb1_CHKKEY") & "'"
                    SQL += ",H2021 = " & " " & H2021
                    SQL += ",H2023 = " & " " & H2023
                    SQL += ",H2031 = " & " " & H2031
                    SQL += ",H2033 = " & " " & H2033

                    SQL += ",H204101 = " & " " & H204101
                    SQL += ",H204102 = " & " " & H204102
                    SQL += ",H204103 = " & " " & H204103
                    SQL += ",H204104 = " & " " & H204104
                    SQL += ",H204105 = " & " " & H204105
                    SQL += ",H204106 = " & " " & H204106
                    SQL += ",H204107 = " & " " & H204107
                    SQL += ",H204108 = " & " " & H204108
                    SQL += ",H204109 = " & " " & H204109

                    SQL += ",H204301 = " & " " & H204301
                    SQL += ",H204302 = " & " " & H204302
                    SQL += ",H204303 = " & " " & H204303
                    SQL += ",H204304 = " & " " & H204304
                    SQL += ",H204305 = " & " " & H204305
                    SQL += ",H204306 = " & " " & H204306
                    SQL += ",H204307 = " & " " & H204307
                    SQL += ",H204308 = " & " " & H204308
                    SQL += ",H204309 = " & " " & H204309

                    SQL += ",H204401 = " & " " & H204401
                    SQL += ",H204402 = " & " " & H204402
                    SQL += ",H204403 = " & " " & H204403
                    SQL += ",H204404 = " & " " & H204404
                    SQL += ",H204405 = " & " " & H204405
                    SQL += ",H204406 = " & " " & H204406
                    SQL += ",H204407 = " & " " & H204407
                    SQL += ",H204408 = " & " " & H204408
                    SQL += ",H204409 = " & " " & H204409

                    ' The H2046xx group is never loaded into variables. It is copied straight from
                    ' the reader and takes no part in any total.
                    SQL += ",H204601 = " & " " & myReader("tb1_H204601")
                    SQL += ",H204602 = " & " " & myReader("tb1_H204602")
                    SQL += ",H204603 = " & " " & myReader("tb1_H204603")
                    SQL += ",H204604 = " & " " & myReader("tb1_H204604")
                    SQL += ",H204605 = " & " " & myReader("tb1_H204605")
                    SQL += ",H204606 = " & " " & myReader("tb1_H204606")
                    SQL += ",H204607 = " & " " & myReader("tb1_H204607")
                    SQL += ",H204608 = " & " " & myReader("tb1_H204608")
                    SQL += ",H204609 = " & " " & myReader("tb1_H204609")

                    SQL += ",H204701 = " & " " & H204701
                    SQL += ",H204702 = " & " " & H204702
                    SQL += ",H204703 = " & " " & H204703
                    SQL += ",H204704 = " & " " & H204704
                    SQL += ",H204705 = " & " " & H204705
                    SQL += ",H204706 = " & " " & H204706
                    SQL += ",H204707 = " & " " & H204707
                    SQL += ",H204708 = " & " " & H204708
                    SQL += ",H204709 = " & " " & H204709

                    SQL += ",H204801 = " & " " & H204801
                    SQL += ",H204802 = " & " " & H204802
                    SQL += ",H204803 = " & " " & H204803
                    SQL += ",H204804 = " & " " & H204804
                    SQL += ",H204805 = " & " " & H204805
                    SQL += ",H204806 = " & " " & H204806
                    SQL += ",H204807 = " & " " & H204807
                    SQL += ",H204808 = " & " " & H204808
                    SQL += ",H204809 = " & " " & H204809

                    SQL += ",H204901 = " & " " & H204901
                    SQL += ",H204902 = " & " " & H204902
                    SQL += ",H204903 = " & " " & H204903
                    SQL += ",H204904 = " & " " & H204904
                    SQL += ",H204905 = " & " " & H204905
                    SQL += ",H204906 = " & " " & H204906
                    SQL += ",H204907 = " & " " & H204907
                    SQL += ",H204908 = " & " " & H204908
                    SQL += ",H204909 = " & " " & H204909

                    SQL += ",H2171 = " & " " & H2171K
                    SQL += ",H2173 = " & " " & H2173K
                    ' In VB, + binds tighter than &, so the nine values are added as Decimals
                    ' first and the sum is then appended to the text. H2178 and H2179 below are
                    ' built the same way.
                    SQL += ",H2174 = " & " " & H204401 + H204402 + H204403 + H204404 + H204405 + H204406 + H204407 + H204408 + H204409
                    SQL += ",H2177 = " & " " & H2177K
                    SQL += ",H2178 = " & " " & H204801 + H204802 + H204803 + H204804 + H204805 + H204806 + H204807 + H204808 + H204809
                    SQL += ",H2179 = " & " " & H204901 + H204902 + H204903 + H204904 + H204905 + H204906 + H204907 + H204908 + H204909
                    ' H2181 is H2021 + H2031 + H2171K plus the H2171 value that Refer2 returns
                    ' from HENY08031A for the same NENDO, TCD and HCD. For example, 100 + 20 + 45
                    ' + 5 gives 170.
                    SQL += ",H2181 = " & " " & H2021 + H2031 + H2171K + Refer2("HENY08031A", "H2171", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    ' H2183 follows the same shape, using H2023, H2033, H2173K and the H2173 value
                    ' from HENY08031A.
                    SQL += ",H2183 = " & " " & H2023 + H2033 + H2173K + Refer2("HENY08031A", "H2173", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    ' H2184, H2188 and H2189 are written back exactly as read.
                    SQL += ",H2184 = " & " " & myReader("tb1_H2184")
                    ' H2187 reuses H2023 and H2033, the same base figures as H2183, and adds
                    ' H2177K plus the H2177 value from HENY08031A.
                    SQL += ",H2187 = " & " " & H2023 + H2033 + H2177K + Refer2("HENY08031A", "H2177", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    SQL += ",H2188 = " & " " & myReader("tb1_H2188")
                    SQL += ",H2189 = " & " " & myReader("tb1_H2189")

                    ' PKSEQ restricts each UPDATE to the single row the reader is on.
                    SQL += " where PKSEQ = " & myReader("tb1_PKSEQ") & ";"
                    db.ExecuteSql(SQL)

                End While
            End If
            ' This line is reached only after every selected row has been updated, or when no row
            ' matched.
            RtnCode = True
        Catch e As Exception
            ' The new message starts with the method name, and the original exception is kept as
            ' the inner exception. Rows updated before the failure have already been sent through
            ' their own ExecuteSql calls.
            Throw New Exception("H0703更23 " + e.Message, e)
        Finally
            ' The reader is disposed on both the success path and the failure path.
            If myReader IsNot Nothing Then
                myReader.Dispose()
            End If
        End Try
        ' Failures always leave the method through the Catch block's Throw, so this line returns
        ' only True.
        Return RtnCode
    End Function

End Class
