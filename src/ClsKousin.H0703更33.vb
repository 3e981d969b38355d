' Recomputes the total columns of the HENY08032 rows chosen by NENDO = gﾈﾝﾄﾞ, TCD = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
' and an HCD rule set by gikbn1, then writes each row back by PKSEQ. For each row, four base
' columns become the sum of the matching values from HENY08012 and HENY08022, fetched through
' Refer2. Six subtotal columns become sums of their seven H304xx detail columns, and three
' combined totals add the base sums to subtotals. Every selected column except PKSEQ and TUKI is
' written back, either recomputed or copied unchanged. Errors are rethrown with the method name,
' and the reader is disposed on every path.
Option Strict Off
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.Odbc
Imports System.Math

Partial Public Class ClsKousin
    ''' <summary>
    ''' gikbn1 = 0 limits the rows to HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and gikbn1 = 1 takes every HCD whose
    ''' 保険者マスタ SEL is 1. Any other value matches no rows. The function returns True when it
    ''' completes and throws otherwise, so it never returns False.
    ''' </summary>
    Public Function H0703更33(ByVal gikbn1 As Integer) As Boolean
        ' Declared outside the Try so the Finally block can test it even when ExecuteSql2 throws
        ' before anything is assigned.
        Dim cn As OdbcDataReader = Nothing
        Dim sSQL As String                   'SQL文格納変数
        ' Only ever set to True just before the return; the failure path throws instead, so this
        ' initial False is never what callers receive.
        Dim ret As Boolean = False                  '関数の戻り値用

        ' Each column gets a tb1_ alias, and the reader lookups below use these aliases, so
        ' renaming an alias needs the matching cn("...") calls changed too.
        sSQL = "select "
        sSQL = sSQL & " tb1.PKSEQ as tb1_PKSEQ"
        sSQL = sSQL & ",tb1.NENDO as tb1_NENDO"
        sSQL = sSQL & ",tb1.TUKI as tb1_TUKI"
        sSQL = sSQL & ",tb1.TCD as tb1_TCD"
        sSQL = sSQL & ",tb1.HCD as tb1_HCD"
        sSQL = sSQL & ",tb1.DIV as tb1_DIV"
        sSQL = sSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        sSQL = sSQL & ",tb1.H3021 as tb1_H3021"
        sSQL = sSQL & ",tb1.H3023 as tb1_H3023"
        sSQL = sSQL & ",tb1.H3031 as tb1_H3031"
        sSQL = sSQL & ",tb1.H3033 as tb1_H3033"
        sSQL = sSQL & ",tb1.H304101 as tb1_H304101"
        sSQL = sSQL & ",tb1.H304102 as tb1_H304102"
        sSQL = sSQL & ",tb1.H304103 as tb1_H304103"
        sSQL = sSQL & ",tb1.H304104 as tb1_H304104"
        sSQL = sSQL & ",tb1.H304105 as tb1_H304105"
        sSQL = sSQL & ",tb1.H304106 as tb1_H304106"
        sSQL = sSQL & ",tb1.H304107 as tb1_H304107"
        sSQL = sSQL & ",tb1.H304301 as tb1_H304301"
        sSQL = sSQL & ",tb1.H304302 as tb1_H304302"
        sSQL = sSQL & ",tb1.H304303 as tb1_H304303"
        sSQL = sSQL & ",tb1.H304304 as tb1_H304304"
        sSQL = sSQL & ",tb1.H304305 as tb1_H304305"
        sSQL = sSQL & ",tb1.H304306 as tb1_H304306"
        sSQL = sSQL & ",tb1.H304307 as tb1_H304307"
        sSQL = sSQL & ",tb1.H304401 as tb1_H304401"
        sSQL = sSQL & ",tb1.H304402 as tb1_H304402"
        sSQL = sSQL & ",tb1.H304403 as tb1_H304403"
        sSQL = sSQL & ",tb1.H304404 as tb1_H304404"
        sSQL = sSQL & ",tb1.H304405 as tb1_H304405"
        sSQL = sSQL & ",tb1.H304406 as tb1_H304406"
        sSQL = sSQL & ",tb1.H304407 as tb1_H304407"
        sSQL = sSQL & ",tb1.H304601 as tb1_H304601"
        sSQL = sSQL & ",tb1.H304602 as tb1_H304602"
        sSQL = sSQL & ",tb1.H304603 as tb1_H304603"
        sSQL = sSQL & ",tb1.H304604 as tb1_H304604"
        sSQL = sSQL & ",tb1.H304605 as tb1_H304605"
        sSQL = sSQL & ",tb1.H304606 as tb1_H304606"
        sSQL = sSQL & ",tb1.H304607 as tb1_H304607"
        sSQL = sSQL & ",tb1.H304701 as tb1_H304701"
        sSQL = sSQL & ",tb1.H304702 as tb1_H304702"
        sSQL = sSQL & ",tb1.H304703 as tb1_H304703"
        sSQL = sSQL & ",tb1.H304704 as tb1_H304704"
        sSQL = sSQL & ",tb1.H304705 as tb1_H304705"
        sSQL = sSQL & ",tb1.H304706 as tb1_H304706"
        sSQL = sSQL & ",tb1.H304707 as tb1_H304707"
        sSQL = sSQL & ",tb1.H304801 as tb1_H304801"
        sSQL = sSQL & ",tb1.H304802 as tb1_H304802"
        sSQL = sSQL & ",tb1.H304803 as tb1_H304803"
        sSQL = sSQL & ",tb1.H304804 as tb1_H304804"
        sSQL = sSQL & ",tb1.H304805 as tb1_H304805"
        sSQL = sSQL & ",tb1.H304806 as tb1_H304806"
        sSQL = sSQL & ",tb1.H304807 as tb1_H304807"
        sSQL = sSQL & ",tb1.H304901 as tb1_H304901"
        sSQL = sSQL & ",tb1.H304902 as tb1_H304902"
        sSQL = sSQL & ",tb1.H304903 as tb1_H304903"
        sSQL = sSQL & ",tb1.H304904 as tb1_H304904"
        sSQL = sSQL & ",tb1.H304905 as tb1_H304905"
        sSQL = sSQL & ",tb1.H304906 as tb1_H304906"
        sSQL = sSQL & ",tb1.H304907 as tb1_H304907"

        ' Of these totals, only the selected H3184, H3188 and H3189 values are used; the others
        ' are recomputed and overwritten below.
        sSQL = sSQL & ",tb1.H3171 as tb1_H3171"
        sSQL = sSQL & ",tb1.H3173 as tb1_H3173"
        sSQL = sSQL & ",tb1.H3174 as tb1_H3174"
        sSQL = sSQL & ",tb1.H3177 as tb1_H3177"
        sSQL = sSQL & ",tb1.H3178 as tb1_H3178"
        sSQL = sSQL & ",tb1.H3179 as tb1_H3179"
        sSQL = sSQL & ",tb1.H3181 as tb1_H3181"
        sSQL = sSQL & ",tb1.H3183 as tb1_H3183"
        sSQL = sSQL & ",tb1.H3184 as tb1_H3184"
        sSQL = sSQL & ",tb1.H3187 as tb1_H3187"
        sSQL = sSQL & ",tb1.H3188 as tb1_H3188"
        sSQL = sSQL & ",tb1.H3189 as tb1_H3189"

        sSQL = sSQL & " from HENY08032 as tb1"
        ' NENDO is compared as quoted text, while TCD and HCD are appended unquoted as numbers.
        sSQL = sSQL & "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
        sSQL = sSQL & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        ' gikbn1 is spliced in as a literal, so the SQL itself picks a branch. With 0, "0 = 0"
        ' keeps the HCD equality and "0= 1" disables the master branch. With 1, the reverse
        ' happens. With 2, both are false and nothing matches. If 保険者マスタ has no row for the
        ' TCD/HCD pair, the subquery yields NULL, the comparison is not true and the row is
        ' excluded.
        sSQL = sSQL & " and " & " (" & "(tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & " and  " & " " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and  " & " " & gikbn1.ToString() & "= 1))"

        ' This range applies to both branches, so a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ outside 300–887 selects nothing
        ' even when gikbn1 is 0.
        sSQL = sSQL & " " & " and " & " tb1.HCD between 300 and 887 "

        Try
            cn = db.ExecuteSql2(sSQL)

            ' When no rows match, the loop is skipped and the function still returns True without
            ' updating anything.
            If cn.HasRows Then

                While cn.Read
                    ' The base sum ignores this row's own H3021 and takes HENY08012 plus HENY08022
                    ' for the same NENDO, TCD and HCD, built from the current row. For example,
                    ' 100 and 50 give 150 whatever HENY08032 held before. The sum is stored as
                    ' Decimal through Option Strict Off conversion.
                    Dim gH3021の計 As Decimal = Refer2("HENY08012", "H3021", "NENDO" & " = " & "'" & cn("tb1_NENDO") & "'" & " And " & "TCD" & " = " & cn("tb1_TCD") & " And " & "HCD" & " = " & cn("tb1_HCD"), "") + _
                                                         Refer2("HENY08022", "H3021", "NENDO" & " = " & "'" & cn("tb1_NENDO") & "'" & " And " & "TCD" & " = " & cn("tb1_TCD") & " And " & "HCD" & " = " & cn("tb1_HCD"), "")
                    Dim gH3023の計 As Decimal = Refer2("HENY08012", "H3023", "NENDO" & " = " & "'" & cn("tb1_NENDO") & "'" & " And " & "TCD" & " = " & cn("tb1_TCD") & " And " & "HCD" & " = " & cn("tb1_HCD"), "") + _
                                                         Refer2("HENY08022", "H3023", "NENDO" & " = " & "'" & cn("tb1_NENDO") & "'" & " And " & "TCD" & " = " & cn("tb1_TCD") & " And " & "HCD" & " = " & cn("tb1_HCD"), "")
                    Dim gH3031の計 As Decimal = Refer2("HENY08012", "H3031", "NENDO" & " = " & "'" & cn("tb1_NENDO") & "'" & " And " & "TCD" & " = " & cn("tb1_TCD") & " And " & "HCD" & " = " & cn("tb1_HCD"), "") + _
                                                         Refer2("HENY08022", "H3031", "NENDO" & " = " & "'" & cn("tb1_NENDO") & "'" & " And " & "TCD" & " = " & cn("tb1_TCD") & " And " & "HCD" & " = " & cn("tb1_HCD"), "")
                    Dim gH3033の計 As Decimal = Refer2("HENY08012", "H3033", "NENDO" & " = " & "'" & cn("tb1_NENDO") & "'" & " And " & "TCD" & " = " & cn("tb1_TCD") & " And " & "HCD" & " = " & cn("tb1_HCD"), "") + _
                                                         Refer2("HENY08022", "H3033", "NENDO" & " = " & "'" & cn("tb1_NENDO") & "'" & " And " & "TCD" & " = " & cn("tb1_TCD") & " And " & "HCD" & " = " & cn("tb1_HCD"), "")

                    ' Each value is converted implicitly to Decimal under Option Strict Off. A
                    ' NULL in any of these columns fails that conversion and aborts the whole call
                    ' through the Catch below.
                    Dim gH304101の計 As Decimal = cn("tb1_H304101")
                    Dim gH304102の計 As Decimal = cn("tb1_H304102")
                    Dim gH304103の計 As Decimal = cn("tb1_H304103")
                    Dim gH304104の計 As Decimal = cn("tb1_H304104")
                    Dim gH304105の計 As Decimal = cn("tb1_H304105")
                    Dim gH304106の計 As Decimal = cn("tb1_H304106")
                    Dim gH304107の計 As Decimal = cn("tb1_H304107")
                    Dim gH304301の計 As Decimal = cn("tb1_H304301")
                    Dim gH304302の計 As Decimal = cn("tb1_H304302")
                    Dim gH304303の計 As Decimal = cn("tb1_H304303")
                    Dim gH304304の計 As Decimal = cn("tb1_H304304")
                    Dim gH304305の計 As Decimal = cn("tb1_H304305")
                    Dim gH304306の計 As Decimal = cn("tb1_H304306")
                    Dim gH304307の計 As Decimal = cn("tb1_H304307")
                    Dim gH304401の計 As Decimal = cn("tb1_H304401")
                    Dim gH304402の計 As Decimal = cn("tb1_H304402")
                    Dim gH304403の計 As Decimal = cn("tb1_H304403")
                    Dim gH304404の計 As Decimal = cn("tb1_H304404")
                    Dim gH304405の計 As Decimal = cn("tb1_H304405")
                    Dim gH304406の計 As Decimal = cn("tb1_H304406")
                    Dim gH304407の計 As Decimal = cn("tb1_H304407")
                    ' The H304601–H304607 columns are not read into locals; they are copied
                    ' straight from the reader into the UPDATE.
                    Dim gH304701の計 As Decimal = cn("tb1_H304701")
                    Dim gH304702の計 As Decimal = cn("tb1_H304702")
                    Dim gH304703の計 As Decimal = cn("tb1_H304703")
                    Dim gH304704の計 As Decimal = cn("tb1_H304704")
                    Dim gH304705の計 As Decimal = cn("tb1_H304705")
                    Dim gH304706の計 As Decimal = cn("tb1_H304706")
                    Dim gH304707の計 As Decimal = cn("tb1_H304707")
                    Dim gH304801の計 As Decimal = cn("tb1_H304801")
                    Dim gH304802の計 As Decimal = cn("tb1_H304802")
                    Dim gH304803の計 As Decimal = cn("tb1_H304803")
                    Dim gH304804の計 As Decimal = cn("tb1_H304804")
                    Dim gH304805の計 As Decimal = cn("tb1_H304805")
                    Dim gH304806の計 As Decimal = cn("tb1_H304806")
                    Dim gH304807の計 As Decimal = cn("tb1_H304807")
                    Dim gH304901の計 As Decimal = cn("tb1_H304901")
                    Dim gH304902の計 As Decimal = cn("tb1_H304902")
                    Dim gH304903の計 As Decimal = cn("tb1_H304903")
                    Dim gH304904の計 As Decimal = cn("tb1_H304904")
                    Dim gH304905の計 As Decimal = cn("tb1_H304905")
                    Dim gH304906の計 As Decimal = cn("tb1_H304906")
                    Dim gH304907の計 As Decimal = cn("tb1_H304907")
                    ' Subtotal of the seven H30410x details: for example, 10, 20, 0, 0, 0, 0 and 5
                    ' give 35.
                    Dim gH3171の計 As Decimal = gH304101の計 + gH304102の計 + gH304103の計 + gH304104の計 + gH304105の計 + gH304106の計 + gH304107の計
                    Dim gH3173の計 As Decimal = gH304301の計 + gH304302の計 + gH304303の計 + gH304304の計 + gH304305の計 + gH304306の計 + gH304307の計
                    Dim gH3177の計 As Decimal = gH304701の計 + gH304702の計 + gH304703の計 + gH304704の計 + gH304705の計 + gH304706の計 + gH304707の計

                    ' sSQL is reused for the UPDATE because the SELECT has already run and its
                    ' reader stays open in cn.
                    sSQL = "UPDATE HENY08032 " & "SET "

                    ' The key columns are set to the values just read, so they keep their values;
                    ' TUKI and PKSEQ are left out of the SET list.
                    sSQL = sSQL & " NENDO =  " & "'" & cn("tb1_NENDO") & "'"
                    sSQL = sSQL & ",TCD =  " & cn("tb1_TCD")
                    sSQL = sSQL & ",HCD =  " & cn("tb1_HCD")
                    sSQL = sSQL & ",DIV =  " & cn("tb1_DIV")
                    sSQL = sSQL & ",CHKKEY =  " & "'" & cn("tb1_CHKKEY") & "'"
                    ' The four base columns receive the HENY08012 + HENY08022 sums computed above.
                    sSQL = sSQL & ",H3021 =  " & gH3021の計
                    sSQL = sSQL & ",H3023 =  " & gH3023の計
                    sSQL = sSQL & ",H3031 =  " & gH3031の計
                    sSQL = sSQL & ",H3033 =  " & gH3033の計
                    sSQL = sSQL & ",H304101 =  " & gH304101の計
                    sSQL = sSQL & ",H304102 =  " & gH304102の計
                    sSQL = sSQL & ",H304103 =  " & gH304103の計
                    sSQL = sSQL & ",H304104 =  " & gH304104の計
                    sSQL = sSQL & ",H304105 =  " & gH304105の計
                    sSQL = sSQL & ",H304106 =  " & gH304106の計
                    sSQL = sSQL & ",H304107 =  " & gH304107の計
                    sSQL = sSQL & ",H304301 =  " & gH304301の計
                    sSQL = sSQL & ",H304302 =  " & gH304302の計
                    sSQL = sSQL & ",H304303 =  " & gH304303の計
                    sSQL = sSQL & ",H304304 =  " & gH304304の計
                    sSQL = sSQL & ",H304305 =  " & gH304305の計
                    sSQL = sSQL & ",H304306 =  " & gH304306の計
                    sSQL = sSQL & ",H304307 =  " & gH304307の計
                    sSQL = sSQL & ",H304401 =  " & gH304401の計
                    sSQL = sSQL & ",H304402 =  " & gH304402の計
                    sSQL = sSQL & ",H304403 =  " & gH304403の計
                    sSQL = sSQL & ",H304404 =  " & gH304404の計
                    sSQL = sSQL & ",H304405 =  " & gH304405の計
                    sSQL = sSQL & ",H304406 =  " & gH304406の計
                    sSQL = sSQL & ",H304407 =  " & gH304407の計
                    ' These seven columns pass through unchanged.
                    sSQL = sSQL & ",H304601 =  " & cn("tb1_H304601")
                    sSQL = sSQL & ",H304602 =  " & cn("tb1_H304602")
                    sSQL = sSQL & ",H304603 =  " & cn("tb1_H304603")
                    sSQL = sSQL & ",H304604 =  " & cn("tb1_H304604")
                    sSQL = sSQL & ",H304605 =  " & cn("tb1_H304605")
                    sSQL = sSQL & ",H304606 =  " & cn("tb1_H304606")
                    sSQL = sSQL & ",H304607 =  " & cn("tb1_H304607")
                    sSQL = sSQL & ",H304701 =  " & gH304701の計
                    sSQL = sSQL & ",H304702 =  " & gH304702の計
                    sSQL = sSQL & ",H304703 =  " & gH304703の計
                    sSQL = sSQL & ",H304704 =  " & gH304704の計
                    sSQL = sSQL & ",H304705 =  " & gH304705の計
                    sSQL = sSQL & ",H304706 =  " & gH304706の計
                    sSQL = sSQL & ",H304707 =  " & gH304707の計
                    sSQL = sSQL & ",H304801 =  " & gH304801の計
                    sSQL = sSQL & ",H304802 =  " & gH304802の計
                    sSQL = sSQL & ",H304803 =  " & gH304803の計
                    sSQL = sSQL & ",H304804 =  " & gH304804の計
                    sSQL = sSQL & ",H304805 =  " & gH304805の計
                    sSQL = sSQL & ",H304806 =  " & gH304806の計
                    sSQL = sSQL & ",H304807 =  " & gH304807の計
                    sSQL = sSQL & ",H304901 =  " & gH304901の計
                    sSQL = sSQL & ",H304902 =  " & gH304902の計
                    sSQL = sSQL & ",H304903 =  " & gH304903の計
                    sSQL = sSQL & ",H304904 =  " & gH304904の計
                    sSQL = sSQL & ",H304905 =  " & gH304905の計
                    sSQL = sSQL & ",H304906 =  " & gH304906の計
                    sSQL = sSQL & ",H304907 =  " & gH304907の計
                    ' Subtotals H3171, H3173 and H3177 come from the locals computed before the
                    ' UPDATE was built.
                    sSQL = sSQL & ",H3171 =  " & gH3171の計
                    sSQL = sSQL & ",H3173 =  " & gH3173の計
                    ' Because + binds tighter than &, the seven values are summed before being
                    ' appended. Values 1, 2, 3, 0, 0, 0, 0 append "6"; writing & instead of +
                    ' would splice the digits together.
                    sSQL = sSQL & ",H3174 =  " & gH304401の計 + gH304402の計 + gH304403の計 + gH304404の計 + gH304405の計 + gH304406の計 + gH304407の計
                    sSQL = sSQL & ",H3177 =  " & gH3177の計
                    sSQL = sSQL & ",H3178 =  " & gH304801の計 + gH304802の計 + gH304803の計 + gH304804の計 + gH304805の計 + gH304806の計 + gH304807の計
                    sSQL = sSQL & ",H3179 =  " & gH304901の計 + gH304902の計 + gH304903の計 + gH304904の計 + gH304905の計 + gH304906の計 + gH304907の計
                    ' Combined total of base sums and subtotal: for example, H3021 150, H3031 40
                    ' and H3171 35 give 225.
                    sSQL = sSQL & ",H3181 =  " & gH3021の計 + gH3031の計 + gH3171の計
                    ' H3183 and H3187 share the gH3023 + gH3033 part and differ only in adding
                    ' H3173 versus H3177.
                    sSQL = sSQL & ",H3183 =  " & gH3023の計 + gH3033の計 + gH3173の計
                    ' H3184, H3188 and H3189 are copied back unchanged, so the subtotals
                    ' recomputed above are not folded into them here.
                    sSQL = sSQL & ",H3184 =  " & cn("tb1_H3184")
                    sSQL = sSQL & ",H3187 =  " & gH3023の計 + gH3033の計 + gH3177の計
                    sSQL = sSQL & ",H3188 =  " & cn("tb1_H3188")
                    sSQL = sSQL & ",H3189 =  " & cn("tb1_H3189")
                    ' PKSEQ targets exactly the row currently being read, giving one UPDATE per
                    ' selected row.
                    sSQL = sSQL & " where PKSEQ = " & cn("tb1_PKSEQ") & ";"
                    ' Each statement runs inside the read loop; this method begins no transaction
                    ' of its own.
                    db.ExecuteSql(sSQL)

                End While

            End If

            ' Reached only after every selected row has been updated.
            ret = True
            Return ret

        Catch ex As Exception
            ' The message is prefixed with the method name and the original exception is kept as
            ' the inner exception. This method does not undo the updates already run for earlier
            ' rows.
            Throw New Exception("H0703更33 " + ex.Message, ex)
        Finally
            ' Runs on both success and failure; the Nothing check covers the case where
            ' ExecuteSql2 threw before returning a reader.
            If cn IsNot Nothing Then
                cn.Dispose()
            End If
        End Try

    End Function
End Class
