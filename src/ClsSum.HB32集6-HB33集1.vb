' Builds per-year work tables from HENY08002, adds their totals into HB03022, and clears the
' year's rows from HB03031 and HB03032. Data moves in a chain: HB33集1 refills HENY08WK from
' HENY08002, HB32集6 groups HENY08WK into HENY08WK2, and HB32集7 adds HENY08WK2 totals onto matching
' HB03022 rows. They must therefore run in that order for each stage to see the previous one's
' output. Filtering by year and code uses the shared values gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, and all SQL
' goes through db.ExecuteSql for statements and db.ExecuteSql2 for readers. Each function returns
' True on success; any failure is rethrown as an exception whose message starts with the function
' name, so False is never returned.
Imports System.Data.Odbc

Partial Public Class ClsSum


    ''' <summary>
    ''' HB32集6 HENY08WK2
    ''' </summary>
    Public Function HB32集6() As Boolean
        Dim rd As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim strSql0 As String
        Dim strSql As String
        Dim strSql3 As String

        ' HENY08WK2 is emptied completely, not just for the current year, before it is rebuilt.
        ' The delete runs before the select, so if the select or an insert fails the table is left
        ' empty or partly filled.
        strSql0 = "delete from HENY08WK2"

        ' Collapses HENY08WK to one row per NENDO, TCD, HCD, DIV and CHKKEY with H0044 and H0048
        ' summed; for example two rows with the same keys and H0044 of 3 and 5 give one row with
        ' H0044 of 8.
        strSql = "select "
        strSql = strSql & " NENDO as tb1_NENDO "
        strSql = strSql & ",TCD   as tb1_TCD "
        strSql = strSql & ",HCD   as tb1_HCD "
        strSql = strSql & ",DIV   as tb1_DIV "
        strSql = strSql & ",CHKKEY   as tb1_CHKKEY "
        strSql = strSql & ",sum(H0044) as tb1_H0044"
        strSql = strSql & ",sum(H0048) as tb1_H0048"
        strSql = strSql & " from HENY08WK"
        strSql = strSql & " group by nendo, tcd, hcd, div, chkkey;"

        Try

            db.ExecuteSql(strSql0)
            rd = db.ExecuteSql2(strSql)

            If rd.HasRows Then

                ' Each grouped row becomes one insert; with no rows the loop is skipped, HENY08WK2
                ' stays empty and the function still returns True.
                Do Until rd.Read = False

                    Dim pﾐｼﾞｭﾋｮｳ4 As Decimal = rd("tb1_H0044")
                    Dim pｶｯﾃ4 As Decimal = rd("tb1_H0048")

                    'INSERT TABLE
                    strSql3 = "insert into HENY08WK2("
                    strSql3 = strSql3 & "  NENDO"
                    strSql3 = strSql3 & " ,TUKI"
                    strSql3 = strSql3 & " ,TCD"
                    strSql3 = strSql3 & " ,HCD"
                    strSql3 = strSql3 & " ,DIV"
                    strSql3 = strSql3 & " ,CHKKEY"
                    strSql3 = strSql3 & " ,H0001"
                    strSql3 = strSql3 & " ,H0002"
                    strSql3 = strSql3 & " ,H0003"
                    strSql3 = strSql3 & " ,H0004"
                    strSql3 = strSql3 & " ,H0040"
                    strSql3 = strSql3 & " ,H0041"
                    strSql3 = strSql3 & " ,H0042"
                    strSql3 = strSql3 & " ,H0043"
                    strSql3 = strSql3 & " ,H0044"
                    strSql3 = strSql3 & " ,H0045"
                    strSql3 = strSql3 & " ,H0047"
                    strSql3 = strSql3 & " ,H0048"
                    strSql3 = strSql3 & ")"

                    ' Values must line up one-to-one with the eighteen columns above: TUKI is
                    ' null, H0001 to H0004 and H0040 get empty strings, H0041 to H0043, H0045 and
                    ' H0047 get zero, and only H0044 and H0048 carry the sums.
                    strSql3 = strSql3 & " values("
                    ' NENDO and CHKKEY are quoted as text, while TCD, HCD, DIV and the sums are
                    ' written unquoted, so those must hold values that read as numbers in SQL.
                    strSql3 = strSql3 & " '" & rd("tb1_NENDO") & "'"
                    strSql3 = strSql3 & ",null"
                    strSql3 = strSql3 & "," & rd("tb1_TCD")
                    strSql3 = strSql3 & "," & rd("tb1_HCD")
                    strSql3 = strSql3 & "," & rd("tb1_DIV")
                    strSql3 = strSql3 & ",'" & rd("tb1_CHKKEY") & "'"
                    strSql3 = strSql3 & ",''"
                    strSql3 = strSql3 & ",''"
                    strSql3 = strSql3 & ",''"
                    strSql3 = strSql3 & ",''"
                    strSql3 = strSql3 & ",''"
                    strSql3 = strSql3 & "," & 0
                    strSql3 = strSql3 & "," & 0
                    strSql3 = strSql3 & "," & 0
                    strSql3 = strSql3 & "," & rd("tb1_H0044")
                    strSql3 = strSql3 & "," & 0
                    strSql3 = strSql3 & "," & 0
                    strSql3 = strSql3 & "," & rd("tb1_H0048")
                    strSql3 = strSql3 & ");"

                    db.ExecuteSql(strSql3)

                Loop

            End If

            ret = True

        Catch ex As Exception
            ' The original exception is kept as the inner exception, and the prefix tells callers
            ' which step failed.
            Throw New Exception("HB32集6 " & ex.Message, ex)
        Finally
            If rd IsNot Nothing Then rd.Dispose()
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' HB32集7 HB03022
    ''' </summary>
    Public Function HB32集7() As Boolean
        Dim ﾄﾞｳｼﾞ As OdbcDataReader = Nothing
        Dim rd As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim strSql As String
        Dim strSql3 As String

        ' The outer query pairs each HB03022 row with every HENY08WK2 row of the same NENDO and
        ' TCD, limited to the current year and code, HCD 001 to 299 and DIV01 = 0. One HB03022 row
        ' can therefore appear once per matching HENY08WK2 row.
        strSql = "select "
        strSql = strSql & " tb1.PKSEQ as tb1_PKSEQ"
        strSql = strSql & ",tb2.HCD as tb2_HCD"
        strSql = strSql & ",tb2.H0044 as tb2_H0044"
        strSql = strSql & ",tb2.H0048 as tb2_H0048"
        strSql = strSql & " from HB03022 as tb1"
        strSql = strSql & " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD"
        strSql = strSql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.NENDO = tb2.NENDO  and  tb1.TCD = tb2.TCD  and  tb2.HCD between 001 and 299  and  tb1.DIV01 = 0"

        Try

            ﾄﾞｳｼﾞ = db.ExecuteSql2(strSql)

            If ﾄﾞｳｼﾞ.HasRows Then
                ' Each pass issues a second select and an update while this outer reader stays
                ' open.
                Do While ﾄﾞｳｼﾞ.Read

                    strSql = "select "
                    strSql = strSql & " tb1.NENDO as tb1_NENDO"
                    strSql = strSql & ",tb1.TCD as tb1_TCD"
                    strSql = strSql & ",tb1.HB011101 as tb1_HB011101"
                    strSql = strSql & ",tb1.HB011102 as tb1_HB011102"
                    strSql = strSql & ",tb1.HB011103 as tb1_HB011103"
                    strSql = strSql & ",tb1.HB011201 as tb1_HB011201"
                    strSql = strSql & ",tb1.HB011202 as tb1_HB011202"
                    strSql = strSql & ",tb1.HB011203 as tb1_HB011203"
                    strSql = strSql & ",tb1.HB011301 as tb1_HB011301"
                    strSql = strSql & ",tb1.HB011302 as tb1_HB011302"
                    strSql = strSql & ",tb1.HB011303 as tb1_HB011303"
                    strSql = strSql & ",tb1.HB011401 as tb1_HB011401"
                    strSql = strSql & ",tb1.HB011402 as tb1_HB011402"
                    strSql = strSql & ",tb1.HB011403 as tb1_HB011403"

                    strSql = strSql & " from HB03022 as tb1"
                    ' The target row is re-read by PKSEQ on every pass instead of using values
                    ' from the outer query. When one PKSEQ appears several times, each pass adds
                    ' onto the result of the previous update, so two matching HENY08WK2 rows raise
                    ' HB011101 by 2.
                    strSql = strSql & " where PKSEQ = " & ﾄﾞｳｼﾞ("tb1_PKSEQ") & ";"

                    rd = db.ExecuteSql2(strSql)

                    rd.Read()

                    Dim p1ﾀｲｿﾞｳ7KOTEI As Decimal

                    ' The outer query already limits HCD to 1 to 299, so rows from it take the
                    ' adding branch; the else branches keep the stored value unchanged.
                    If (ﾄﾞｳｼﾞ("tb2_HCD") >= 1 And ﾄﾞｳｼﾞ("tb2_HCD") <= 299) Then

                        p1ﾀｲｿﾞｳ7KOTEI = rd("tb1_HB011101") + 1

                    Else

                        p1ﾀｲｿﾞｳ7KOTEI = rd("tb1_HB011101")

                    End If

                    Dim p1ﾐﾗｲｽｳ2KOTEI As Decimal

                    If (ﾄﾞｳｼﾞ("tb2_HCD") >= 1 And ﾄﾞｳｼﾞ("tb2_HCD") <= 299) Then

                        ' Worked example: with stored HB011101 10, HB011201 20, HB011301 6,
                        ' HB011401 14 and a HENY08WK2 row of H0044 8 and H0048 3, the new values
                        ' are 11, 28, 9 and 14 + (8 - 3) = 19.
                        p1ﾐﾗｲｽｳ2KOTEI = rd("tb1_HB011201") + ﾄﾞｳｼﾞ("tb2_H0044")

                    Else

                        p1ﾐﾗｲｽｳ2KOTEI = rd("tb1_HB011201")

                    End If


                    Dim p1ﾐﾗｲﾃｷﾖｳﾘｮｳ4KOTEI As Decimal

                    If (ﾄﾞｳｼﾞ("tb2_HCD") >= 1 And ﾄﾞｳｼﾞ("tb2_HCD") <= 299) Then

                        p1ﾐﾗｲﾃｷﾖｳﾘｮｳ4KOTEI = rd("tb1_HB011301") + ﾄﾞｳｼﾞ("tb2_H0048")

                    Else

                        p1ﾐﾗｲﾃｷﾖｳﾘｮｳ4KOTEI = rd("tb1_HB011301")

                    End If

                    Dim p1ﾐﾗｲｿｳﾙｳｶｿｳ5KOTEI As Decimal

                    If (ﾄﾞｳｼﾞ("tb2_HCD") >= 1 And ﾄﾞｳｼﾞ("tb2_HCD") <= 299) Then

                        p1ﾐﾗｲｿｳﾙｳｶｿｳ5KOTEI = rd("tb1_HB011401") + (ﾄﾞｳｼﾞ("tb2_H0044") - ﾄﾞｳｼﾞ("tb2_H0048"))

                    Else

                        p1ﾐﾗｲｿｳﾙｳｶｿｳ5KOTEI = rd("tb1_HB011401")

                    End If


                    'UPDATE TABLE
                    strSql3 = "UPDATE HB03022 SET "
                    ' In each of the four groups, the 01 and 03 columns both get the new total and
                    ' the 02 column is reset to zero.
                    strSql3 = strSql3 & " HB011101 =  " & p1ﾀｲｿﾞｳ7KOTEI
                    strSql3 = strSql3 & ",HB011102 =  0"
                    strSql3 = strSql3 & ",HB011103 =  " & p1ﾀｲｿﾞｳ7KOTEI.ToString()

                    strSql3 = strSql3 & ",HB011201 =  " & p1ﾐﾗｲｽｳ2KOTEI
                    strSql3 = strSql3 & ",HB011202 =  0"
                    strSql3 = strSql3 & ",HB011203 =  " & p1ﾐﾗｲｽｳ2KOTEI.ToString()

                    strSql3 = strSql3 & ",HB011301 =  " & p1ﾐﾗｲﾃｷﾖｳﾘｮｳ4KOTEI
                    strSql3 = strSql3 & ",HB011302 =  0"
                    strSql3 = strSql3 & ",HB011303 =  " & p1ﾐﾗｲﾃｷﾖｳﾘｮｳ4KOTEI.ToString()

                    strSql3 = strSql3 & ",HB011401 =  " & p1ﾐﾗｲｿｳﾙｳｶｿｳ5KOTEI
                    strSql3 = strSql3 & ",HB011402 =  0"
                    strSql3 = strSql3 & ",HB011403 =  " & p1ﾐﾗｲｿｳﾙｳｶｿｳ5KOTEI.ToString()

                    ' Only the PKSEQ row from the outer query is updated.
                    strSql3 = strSql3 & " where PKSEQ = " & ﾄﾞｳｼﾞ("tb1_PKSEQ") & ";"

                    db.ExecuteSql(strSql3)

                    ' The per-row reader is released before the next pass reassigns rd; Finally
                    ' disposes whatever rd holds when the loop ends or fails.
                    rd.Dispose()

                Loop

            End If

            ret = True

        Catch ex As Exception
            Throw New Exception("HB32集7 " & ex.Message, ex)
        Finally
            If rd IsNot Nothing Then rd.Dispose()
            If ﾄﾞｳｼﾞ IsNot Nothing Then ﾄﾞｳｼﾞ.Dispose()
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' HB33集0 HB03031
    ''' </summary>
    Public Function HB33集0() As Boolean
        Dim ret As Boolean = False
        Dim strSql As String

        ' Removes the HB03031 rows for the current year gﾈﾝﾄﾞ; rows of other years are untouched.
        strSql = "  Delete From HB03031 as tb1 "
        strSql = strSql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "


        Try

            db.ExecuteSql(strSql)

            ret = True

        Catch ex As Exception
            Throw New Exception("HB33集0 " & ex.Message, ex)
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' HB33集0G HB03032
    ''' </summary>
    Public Function HB33集0G() As Boolean
        Dim ret As Boolean = False
        Dim strSql As String

        ' Same as HB33集0, but for HB03032.
        strSql = "  Delete From HB03032 as tb1 "
        strSql = strSql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        Try

            db.ExecuteSql(strSql)

            ret = True

        Catch ex As Exception
            Throw New Exception("HB33集0G " & ex.Message, ex)
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' HB33集1 HENY08WK(HENY08002)
    ''' </summary>
    Public Function HB33集1() As Boolean
        Dim rd As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim strSql As String
        Dim strSql3 As String
        Dim strSql0 As String
        ' DIV1 is written as the DIV of every row inserted below.
        Dim DIV1 As String = "71"
        Dim strCHKKEY As String

        ' HENY08WK is emptied completely before the nine passes below refill it.
        strSql0 = "delete from HENY08WK"

        Try

            db.ExecuteSql(strSql0)

            ' Runs the same select nine times, once per numbered column set. i.ToString("d2") pads
            ' to two digits, so i = 3 reads H300103, H300203 and so on, each aliased to a fixed
            ' name so the insert code is shared.
            For i As Integer = 1 To 9

                strSql = "select "
                strSql = strSql & " tb1.NENDO as tb1_NENDO"
                strSql = strSql & ",tb1.TUKI as tb1_TUKI"
                strSql = strSql & ",tb1.TCD as tb1_TCD"
                strSql = strSql & ",tb1.HCD as tb1_HCD"
                strSql = strSql & ",tb1.CHKKEY as tb1_CHKKEY"
                strSql = strSql & ",tb1.H3001" & i.ToString("d2") & " as tb1_H3001"
                strSql = strSql & ",tb1.H3002" & i.ToString("d2") & " as tb1_H3002"
                strSql = strSql & ",tb1.H3003" & i.ToString("d2") & " as tb1_H3003"
                strSql = strSql & ",tb1.H3004" & i.ToString("d2") & " as tb1_H3004"
                strSql = strSql & ",tb1.H3040" & i.ToString("d2") & " as tb1_H3040"
                strSql = strSql & ",tb1.H3043" & i.ToString("d2") & " as tb1_H3043"
                strSql = strSql & ",tb1.H3047" & i.ToString("d2") & " as tb1_H3047"
                strSql = strSql & " from HENY08002 as tb1"
                ' Rows are kept only for the current year and code, HCD 001 to 299, a non-zero
                ' H3043 value in this pass's column, and an 報告マスタ row for the same TCD and HCD
                ' whose H_ADD is 1. The subquery must yield a single value per row.
                strSql = strSql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and   tb1.H3043" & i.ToString("d2") & "<>0  and  tb1.HCD between 001 and 299  and   (select H_ADD from 報告マスタ where " & " TCD = tb1.TCD" & " " & " and  HCD = tb1.HCD)  = 1"

                rd = db.ExecuteSql2(strSql)

                If rd.HasRows Then

                    Do While rd.Read

                        ' CHKKEY joins the four-digit year, six zeros, the code padded to two
                        ' digits, HCD padded to three, and the suffix 71, which matches DIV1. For
                        ' code 5 and HCD 7, it ends "000000" then "05", "007", "71".
                        strCHKKEY = gﾈﾝﾄﾞ.ToString("yyyy") & "000000" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & _
                                    String.Format("{0:000}", rd("tb1_HCD")) & _
                                    "71"


                        'INSERT TABLE
                        strSql3 = "insert into HENY08WK("
                        strSql3 = strSql3 & "  NENDO"
                        strSql3 = strSql3 & " ,TUKI"
                        strSql3 = strSql3 & " ,TCD"
                        strSql3 = strSql3 & " ,HCD"
                        strSql3 = strSql3 & " ,DIV"
                        strSql3 = strSql3 & " ,CHKKEY"
                        strSql3 = strSql3 & " ,H0001"
                        strSql3 = strSql3 & " ,H0002"
                        strSql3 = strSql3 & " ,H0003"
                        strSql3 = strSql3 & " ,H0004"
                        strSql3 = strSql3 & " ,H0040"
                        strSql3 = strSql3 & " ,H0042"
                        strSql3 = strSql3 & " ,H0043"
                        strSql3 = strSql3 & " ,H0044"
                        strSql3 = strSql3 & " ,H0047"
                        strSql3 = strSql3 & " ,H0048"
                        strSql3 = strSql3 & ")"

                        strSql3 = strSql3 & " values("
                        strSql3 = strSql3 & " '" & rd("tb1_NENDO") & "'"
                        strSql3 = strSql3 & ",null"
                        strSql3 = strSql3 & "," & rd("tb1_TCD")
                        strSql3 = strSql3 & "," & rd("tb1_HCD")
                        strSql3 = strSql3 & "," & DIV1
                        strSql3 = strSql3 & ",'" & strCHKKEY & "'"
                        ' Text values have single quotes doubled so they stay inside their SQL
                        ' string literal.
                        strSql3 = strSql3 & ",'" & rd("tb1_H3001").ToString.Replace("'", "''") & "'"
                        strSql3 = strSql3 & ",'" & rd("tb1_H3002").ToString.Replace("'", "''") & "'"
                        strSql3 = strSql3 & ",'" & rd("tb1_H3003").ToString.Replace("'", "''") & "'"
                        strSql3 = strSql3 & ",'" & rd("tb1_H3004").ToString.Replace("'", "''") & "'"
                        strSql3 = strSql3 & ",'" & rd("tb1_H3040").ToString.Replace("'", "''") & "'"
                        strSql3 = strSql3 & "," & 0
                        strSql3 = strSql3 & "," & 0
                        ' H3043 is stored in H0044 and H3047 in H0048, the two columns HB32集6
                        ' later sums. H0042, H0043 and H0047 get zero, and H0041 and H0045 are
                        ' left out of the column list.
                        strSql3 = strSql3 & "," & rd("tb1_H3043")
                        strSql3 = strSql3 & "," & 0
                        strSql3 = strSql3 & "," & rd("tb1_H3047")
                        strSql3 = strSql3 & ");"

                        db.ExecuteSql(strSql3)

                    Loop

                End If

                ' Each pass's reader is disposed before the next pass replaces it; Finally covers
                ' a pass that fails partway.
                rd.Dispose()

            Next

            ret = True

        Catch ex As Exception
            Throw New Exception("HB33集1 " & ex.Message, ex)
        Finally
            If rd IsNot Nothing Then rd.Dispose()
        End Try

        Return ret

    End Function


End Class
