' Builds totals for the gﾈﾝﾄﾞ year and the gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ TCD through two work tables. HB34集1
' copies the nonzero entries of nine numbered column sets in HENY08002 into HENY08WK. HB33集6 sums
' HENY08WK by NENDO, TCD, HCD, DIV and CHKKEY into HENY08WK2. HB33集7 adds each HENY08WK2 sum into
' the matching HB03032 row, so each stage reads what the previous one wrote and they need to run
' in that order. HB34集0 and HB34集0G delete the gﾈﾝﾄﾞ rows of HB03041 and HB03042. Every method
' either returns True or throws an exception whose message starts with its own name.
Imports System.Linq
Imports System.Web
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports Microsoft.VisualBasic

Partial Public Class ClsSum

    ''' <summary>
    ''' Replaces HENY08WK2 with one row per distinct NENDO, TCD, HCD, DIV and CHKKEY in HENY08WK,
    ''' carrying the summed H0044 and H0048. If HENY08WK is empty, HENY08WK2 is left empty and True
    ''' is still returned.
    ''' </summary>
    Public Function HB33集6() As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim strDelSQL As String
        Dim strSQL As String
        Dim strSQL2 As String
        Dim htotaka As Decimal
        Dim hgensiryo As Decimal

        ' ストレージのクリア
        strDelSQL = "delete from HENY08WK2"

        ' 集計
        strSQL = "select "
        ' The grouping key matches the rows HB34集1 writes: its nine passes give one HCD the same
        ' DIV and CHKKEY, so those rows collapse here into one total. For example, H4043 values of
        ' 100 and 50 from two passes become H0044 = 150.
        strSQL = strSQL & " NENDO as tb1_NENDO "
        strSQL = strSQL & ",TCD   as tb1_TCD "
        strSQL = strSQL & ",HCD   as tb1_HCD "
        strSQL = strSQL & ",DIV   as tb1_DIV "
        strSQL = strSQL & ",CHKKEY   as tb1_CHKKEY "
        strSQL = strSQL & ",sum(H0044) as tb1_H0044"
        strSQL = strSQL & ",sum(H0048) as tb1_H0048"
        strSQL = strSQL & " from HENY08WK"
        strSQL = strSQL & " group by nendo, tcd, hcd, div, chkkey;"

        Try
            ' The delete runs before the select so a rerun does not add rows on top of an earlier
            ' result. Because it sits inside the Try, a failed delete is reported like any other
            ' error.
            db.ExecuteSql(strDelSQL)
            dr = db.ExecuteSql2(strSQL)
            If dr.HasRows = True Then
                Do While dr.Read

                    htotaka = dr.Item("tb1_H0044")
                    hgensiryo = dr.Item("tb1_H0048")

                    strSQL2 = "insert into HENY08WK2("
                    strSQL2 = strSQL2 & "  NENDO"
                    strSQL2 = strSQL2 & " ,TUKI"
                    strSQL2 = strSQL2 & " ,TCD"
                    strSQL2 = strSQL2 & " ,HCD"
                    strSQL2 = strSQL2 & " ,DIV"
                    strSQL2 = strSQL2 & " ,CHKKEY"
                    strSQL2 = strSQL2 & " ,H0001"
                    strSQL2 = strSQL2 & " ,H0002"
                    strSQL2 = strSQL2 & " ,H0003"
                    strSQL2 = strSQL2 & " ,H0004"
                    strSQL2 = strSQL2 & " ,H0040"
                    strSQL2 = strSQL2 & " ,H0041"
                    strSQL2 = strSQL2 & " ,H0042"
                    strSQL2 = strSQL2 & " ,H0043"
                    strSQL2 = strSQL2 & " ,H0044"
                    strSQL2 = strSQL2 & " ,H0045"
                    strSQL2 = strSQL2 & " ,H0047"
                    strSQL2 = strSQL2 & " ,H0048"
                    strSQL2 = strSQL2 & ")"

                    strSQL2 = strSQL2 & " values("
                    ' NENDO is quoted while TCD, HCD and DIV go in unquoted as numbers. TUKI is
                    ' null, the five text columns are empty strings, and every numeric column
                    ' except the two sums is 0.
                    strSQL2 = strSQL2 & " '" & dr.Item("tb1_NENDO") & "'"
                    strSQL2 = strSQL2 & ",null"
                    strSQL2 = strSQL2 & "," & dr.Item("tb1_TCD")
                    strSQL2 = strSQL2 & "," & dr.Item("tb1_HCD")
                    strSQL2 = strSQL2 & "," & dr.Item("tb1_DIV")
                    strSQL2 = strSQL2 & ",'" & SqlText(dr.Item("tb1_CHKKEY")) & "'"
                    strSQL2 = strSQL2 & ",''"
                    strSQL2 = strSQL2 & ",''"
                    strSQL2 = strSQL2 & ",''"
                    strSQL2 = strSQL2 & ",''"
                    strSQL2 = strSQL2 & ",''"
                    strSQL2 = strSQL2 & "," & 0
                    strSQL2 = strSQL2 & "," & 0
                    strSQL2 = strSQL2 & "," & 0
                    strSQL2 = strSQL2 & "," & dr.Item("tb1_H0044")
                    strSQL2 = strSQL2 & "," & 0
                    strSQL2 = strSQL2 & "," & 0
                    strSQL2 = strSQL2 & "," & dr.Item("tb1_H0048")
                    strSQL2 = strSQL2 & ");"

                    db.ExecuteSql(strSQL2)
                Loop
            End If

            ret = True
        Catch ex As Exception
            ' Keeps the original error as InnerException and prefixes the method name. Because of
            ' this rethrow the method never returns False.
            Throw New Exception("HB33集6 " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then dr.Dispose()
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Adds the HENY08WK2 sums into HB03032 for the current gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. Only HB03032
    ''' rows whose DIV01 is 0 are touched, and only HCD 1 to 299 counts.
    ''' </summary>
    Public Function HB33集7() As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim dr2 As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim strSQL As String
        Dim gk0101 As Decimal
        Dim gk0201 As Decimal
        Dim gk0301 As Decimal
        Dim gk0401 As Decimal

        strSQL = "select "
        strSQL = strSQL & " tb1.PKSEQ as tb1_PKSEQ"
        strSQL = strSQL & ",tb2.HCD as tb2_HCD"
        strSQL = strSQL & ",tb2.H0044 as tb2_H0044"
        strSQL = strSQL & ",tb2.H0048 as tb2_H0048"
        strSQL = strSQL & " from HB03032 as tb1"
        strSQL = strSQL & " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD"
        ' The join uses only NENDO and TCD, so one HB03032 row is returned once for every matching
        ' HENY08WK2 group, one per HCD, DIV and CHKKEY.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.NENDO = tb2.NENDO  and  tb1.TCD = tb2.TCD  and  tb2.HCD between 001 and 299  and  tb1.DIV01 = 0"

        Try
            dr = db.ExecuteSql2(strSQL)
            If dr.HasRows = True Then
                Do While dr.Read
                    strSQL = "select "
                    strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
                    strSQL = strSQL & ",tb1.TCD as tb1_TCD"
                    strSQL = strSQL & ",tb1.HB011101 as tb1_HB011101"
                    strSQL = strSQL & ",tb1.HB011102 as tb1_HB011102"
                    strSQL = strSQL & ",tb1.HB011103 as tb1_HB011103"
                    strSQL = strSQL & ",tb1.HB011201 as tb1_HB011201"
                    strSQL = strSQL & ",tb1.HB011202 as tb1_HB011202"
                    strSQL = strSQL & ",tb1.HB011203 as tb1_HB011203"
                    strSQL = strSQL & ",tb1.HB011301 as tb1_HB011301"
                    strSQL = strSQL & ",tb1.HB011302 as tb1_HB011302"
                    strSQL = strSQL & ",tb1.HB011303 as tb1_HB011303"
                    strSQL = strSQL & ",tb1.HB011401 as tb1_HB011401"
                    strSQL = strSQL & ",tb1.HB011402 as tb1_HB011402"
                    strSQL = strSQL & ",tb1.HB011403 as tb1_HB011403"

                    strSQL = strSQL & " from HB03032 as tb1"
                    ' The row is reread by PKSEQ on each pass instead of taking values from the
                    ' join. This picks up what earlier passes wrote, so several groups for one
                    ' HB03032 row accumulate. For example, HB011101 of 0 with three matching
                    ' groups ends at 3.
                    strSQL = strSQL & " where PKSEQ = " & dr.Item("tb1_PKSEQ") & ";"
                    dr2 = db.ExecuteSql2(strSQL)
                    dr2.Read()

                    ' The query already limits HCD to 1..299, so the adding branch is taken for
                    ' every row. gk0101 counts groups, gk0201 adds H0044, gk0301 adds H0048, and
                    ' gk0401 adds H0044 minus H0048. For example, H0044 500 and H0048 300 add 200
                    ' to HB011401.
                    gk0101 = If(dr.Item("tb2_HCD") >= 1 And dr.Item("tb2_HCD") <= 299, dr2.Item("tb1_HB011101") + 1, dr2.Item("tb1_HB011101"))
                    gk0201 = If(dr.Item("tb2_HCD") >= 1 And dr.Item("tb2_HCD") <= 299, dr2.Item("tb1_HB011201") + dr.Item("tb2_H0044"), dr2.Item("tb1_HB011201"))
                    gk0301 = If(dr.Item("tb2_HCD") >= 1 And dr.Item("tb2_HCD") <= 299, dr2.Item("tb1_HB011301") + dr.Item("tb2_H0048"), dr2.Item("tb1_HB011301"))
                    gk0401 = If(dr.Item("tb2_HCD") >= 1 And dr.Item("tb2_HCD") <= 299, dr2.Item("tb1_HB011401") + (dr.Item("tb2_H0044") - dr.Item("tb2_H0048")), dr2.Item("tb1_HB011401"))

                    ' In each of the four column sets, the 01 and 03 columns get the same new
                    ' total and the 02 column is reset to 0.
                    strSQL = "UPDATE HB03032 SET "
                    strSQL = strSQL & " HB011101 =  " & gk0101
                    strSQL = strSQL & ",HB011102 =  0"
                    strSQL = strSQL & ",HB011103 =  " & gk0101
                    strSQL = strSQL & ",HB011201 =  " & gk0201
                    strSQL = strSQL & ",HB011202 =  0"
                    strSQL = strSQL & ",HB011203 =  " & gk0201
                    strSQL = strSQL & ",HB011301 =  " & gk0301
                    strSQL = strSQL & ",HB011302 =  0"
                    strSQL = strSQL & ",HB011303 =  " & gk0301
                    strSQL = strSQL & ",HB011401 =  " & gk0401
                    strSQL = strSQL & ",HB011402 =  0"
                    strSQL = strSQL & ",HB011403 =  " & gk0401
                    strSQL = strSQL & " where PKSEQ = " & dr.Item("tb1_PKSEQ") & ";"

                    db.ExecuteSql(strSQL)
                    ' Closing dr2 on each pass keeps one inner reader open at a time. The Finally
                    ' closes it if a pass throws before this line.
                    dr2.Dispose()
                Loop
            End If

            ret = True
        Catch ex As Exception
            Throw New Exception("HB33集7 " & ex.Message, ex)
        Finally
            If dr2 IsNot Nothing Then dr2.Dispose()
            If dr IsNot Nothing Then dr.Dispose()
        End Try

        Return ret
    End Function

    ' データのクリア
    Public Function HB34集0() As Boolean
        Dim ret As Boolean = False
        Dim strSQL As String

        ' Removes every HB03041 row of the gﾈﾝﾄﾞ year, whatever its TCD. A year with no rows still
        ' returns True.
        strSQL = "  Delete From HB03041 as tb1 "
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        Try
            db.ExecuteSql(strSQL)
            ret = True
        Catch ex As Exception
            Throw New Exception("HB34集0 " & ex.Message, ex)
        End Try

        Return ret
    End Function

    ' データのクリア
    Public Function HB34集0G() As Boolean
        Dim ret As Boolean = False
        Dim strSQL As String

        ' Same as HB34集0 but for HB03042: every row of the gﾈﾝﾄﾞ year is removed, and an empty
        ' year still returns True.
        strSQL = "  Delete From HB03042 as tb1 "
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        Try
            db.ExecuteSql(strSQL)
            ret = True
        Catch ex As Exception
            Throw New Exception("HB34集0G " & ex.Message, ex)
        End Try

        Return ret
    End Function


    ''' <summary>
    ''' Refills HENY08WK from HENY08002 for the gﾈﾝﾄﾞ year and the gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ TCD. It makes one
    ''' pass per column suffix, 01 to 09, and each kept source row becomes one work row.
    ''' </summary>
    Public Function HB34集1() As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim strSQL As String
        Dim strSQL2 As String
        Dim itmp As Integer
        Dim strSeq As String
        Dim kyear As String
        Dim khcd As String
        ' This fixed value is the DIV written into every row, and the same 71 ends strSeq.
        Dim w_h4043 As String = "71"

        ' ストレージのクリア
        strSQL = "delete from HENY08WK"
        Try
            db.ExecuteSql(strSQL)
            For itmp = 1 To 9
                strSQL = "select "
                strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
                strSQL = strSQL & ",tb1.TUKI as tb1_TUKI"
                strSQL = strSQL & ",tb1.TCD as tb1_TCD"
                strSQL = strSQL & ",tb1.HCD as tb1_HCD"
                strSQL = strSQL & ",tb1.CHKKEY as tb1_CHKKEY"
                ' ToString("d2") gives the suffix, so pass 3 reads H400103, H400203 and so on
                ' through H404703. All are aliased to fixed names so the insert code is the same
                ' for every pass.
                strSQL = strSQL & ",tb1.H4001" & itmp.ToString("d2") & " as tb1_H4001"
                strSQL = strSQL & ",tb1.H4002" & itmp.ToString("d2") & " as tb1_H4002"
                strSQL = strSQL & ",tb1.H4003" & itmp.ToString("d2") & " as tb1_H4003"
                strSQL = strSQL & ",tb1.H4004" & itmp.ToString("d2") & " as tb1_H4004"
                strSQL = strSQL & ",tb1.H4040" & itmp.ToString("d2") & " as tb1_H4040"
                strSQL = strSQL & ",tb1.H4043" & itmp.ToString("d2") & " as tb1_H4043"
                strSQL = strSQL & ",tb1.H4047" & itmp.ToString("d2") & " as tb1_H4047"

                strSQL = strSQL & " from HENY08002 as tb1"
                ' A row is kept only when that pass's H4043 column is nonzero, HCD is 1..299 and
                ' 報告マスタ has H_ADD = 1 for the same TCD and HCD.
                strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  " & " tb1.H4043" & itmp.ToString("d2") & "<>0" & "  and  tb1.HCD between 001 and 299  and   (select H_ADD from 報告マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1"
                dr = db.ExecuteSql2(strSQL)
                If dr.HasRows = True Then
                    Do While dr.Read
                        kyear = gﾈﾝﾄﾞ.ToString("yyyy")
                        ' khcd is the TCD padded to two digits followed by the HCD padded to
                        ' three. For example, TCD 5 and HCD 12 give 05012.
                        khcd = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & String.Format("{0:000}", dr.Item("tb1_HCD"))

                        ' strSeq is 17 characters: the four-digit year, six zeros, khcd and 71. It
                        ' does not depend on the pass, so all passes for one HCD share the CHKKEY
                        ' that HB33集6 groups on.
                        strSeq = kyear & "000000" & khcd & "71"

                        strSQL2 = "insert into HENY08WK("
                        strSQL2 = strSQL2 & "  NENDO"
                        strSQL2 = strSQL2 & " ,TUKI"
                        strSQL2 = strSQL2 & " ,TCD"
                        strSQL2 = strSQL2 & " ,HCD"
                        strSQL2 = strSQL2 & " ,DIV"
                        strSQL2 = strSQL2 & " ,CHKKEY"
                        strSQL2 = strSQL2 & " ,H0001"
                        strSQL2 = strSQL2 & " ,H0002"
                        strSQL2 = strSQL2 & " ,H0003"
                        strSQL2 = strSQL2 & " ,H0004"
                        strSQL2 = strSQL2 & " ,H0040"
                        strSQL2 = strSQL2 & " ,H0042"
                        strSQL2 = strSQL2 & " ,H0043"
                        strSQL2 = strSQL2 & " ,H0044"
                        strSQL2 = strSQL2 & " ,H0047"
                        strSQL2 = strSQL2 & " ,H0048"
                        strSQL2 = strSQL2 & ")"

                        strSQL2 = strSQL2 & " values("
                        strSQL2 = strSQL2 & " '" & dr.Item("tb1_NENDO") & "'"
                        strSQL2 = strSQL2 & ",null"
                        strSQL2 = strSQL2 & "," & dr.Item("tb1_TCD")
                        strSQL2 = strSQL2 & "," & dr.Item("tb1_HCD")
                        strSQL2 = strSQL2 & "," & w_h4043
                        strSQL2 = strSQL2 & ",'" & strSeq & "'"
                        ' The five text columns H0001–H0004 and H0040 take this pass's H4001–H4004
                        ' and H4040 values through SqlText.
                        strSQL2 = strSQL2 & ",'" & SqlText(dr.Item("tb1_H4001")) & "'"
                        strSQL2 = strSQL2 & ",'" & SqlText(dr.Item("tb1_H4002")) & "'"
                        strSQL2 = strSQL2 & ",'" & SqlText(dr.Item("tb1_H4003")) & "'"
                        strSQL2 = strSQL2 & ",'" & SqlText(dr.Item("tb1_H4004")) & "'"
                        strSQL2 = strSQL2 & ",'" & SqlText(dr.Item("tb1_H4040")) & "'"
                        strSQL2 = strSQL2 & "," & 0
                        strSQL2 = strSQL2 & "," & 0
                        ' H0044 gets the nonzero H4043 value and H0048 gets the H4047 value. These
                        ' are the only two amounts HB33集6 sums.
                        strSQL2 = strSQL2 & "," & dr.Item("tb1_H4043")
                        strSQL2 = strSQL2 & "," & 0
                        strSQL2 = strSQL2 & "," & dr.Item("tb1_H4047")
                        strSQL2 = strSQL2 & ");"

                        db.ExecuteSql(strSQL2)
                    Loop
                End If
                ' Each pass closes its reader before dr is reassigned on the next pass. The
                ' Finally closes the last reader, or one left open by an error.
                dr.Dispose()
            Next
            ret = True
        Catch ex As Exception
            Throw New Exception("HB34集1 " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then dr.Dispose()
        End Try

        Return ret
    End Function

End Class
