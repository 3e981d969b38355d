' Builds summary rows from the work table HENY08WK through the shared ODBC wrapper db, using SQL
' built by string concatenation. HB34集2 clears HENY08WK2 and refills it with per-group sums of
' H0044 and H0048. HB34集3 inserts one zeroed HB03041 row with DIV 0 for each NENDO/TCD/H0002
' group. HB34集4 adds the HENY08WK2 sums into those DIV 0 rows for the current gﾈﾝﾄﾞ and
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so it only changes something after rows like the ones 集2 and 集3 write exist.
' HB34集5 inserts zeroed HB03042 rows for that prefecture code. Each method returns True on success
' and rethrows any failure with its own name prefixed.
Imports System.Text.RegularExpressions
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports SELNETIX.KLUti

Partial Public Class ClsSum

    ''' <summary>
    ''' Collapses HENY08WK into one HENY08WK2 row per NENDO, TCD, HCD, DIV, CHKKEY and H0002
    ''' combination. Only the H0044 and H0048 sums carry over; TUKI is null, the text columns are
    ''' empty and the other amounts are 0. For example, two work rows with the same keys and H0044
    ''' of 10 and 5 give one row with H0044 15.
    ''' </summary>
    Public Function HB34集2() As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        Dim strsql As String
        Dim sum1 As String
        Dim H0044 As Decimal
        Dim H0048 As Decimal

        ' The clear runs before the inserts so that a rerun does not duplicate groups. HB34集4
        ' joins on this table and adds every matching row, so duplicates would be summed twice.
        strsql = "delete from HENY08WK2"

        sum1 = "select "
        sum1 += " NENDO as tb1_NENDO "
        sum1 += ",TCD   as tb1_TCD "
        sum1 += ",HCD   as tb1_HCD "
        sum1 += ",DIV   as tb1_DIV "
        sum1 += ",CHKKEY   as tb1_CHKKEY "
        sum1 += ",H0002 as tb1_H0002"
        sum1 += ",sum(H0044) as tb1_H0044"
        sum1 += ",sum(H0048) as tb1_H0048"
        sum1 += " from HENY08WK"
        sum1 += " group by nendo, tcd, hcd, div, chkkey, H0002;"

        Try
            db.ExecuteSql(strsql)
            dr = db.ExecuteSql2(sum1)
            If dr.HasRows Then
                While dr.Read
                    H0044 = dr.Item("tb1_H0044")
                    H0048 = dr.Item("tb1_H0048")

                    strsql = "insert into HENY08WK2("
                    strsql += "  NENDO"
                    strsql += " ,TUKI"
                    strsql += " ,TCD"
                    strsql += " ,HCD"
                    strsql += " ,DIV"
                    strsql += " ,CHKKEY"
                    strsql += " ,H0001"
                    strsql += " ,H0002"
                    strsql += " ,H0003"
                    strsql += " ,H0004"
                    strsql += " ,H0040"
                    strsql += " ,H0041"
                    strsql += " ,H0042"
                    strsql += " ,H0043"
                    strsql += " ,H0044"
                    strsql += " ,H0045"
                    strsql += " ,H0047"
                    strsql += " ,H0048"
                    strsql += ")"
                    strsql += " values("
                    ' NENDO, CHKKEY and H0002 are written as quoted text, with quotes in H0002
                    ' doubled. TCD, HCD and DIV are written unquoted, so they must be numeric
                    ' values.
                    strsql += " '" & dr.Item("tb1_NENDO") & "'" '年度
                    strsql += ",null"
                    strsql += "," & dr.Item("tb1_TCD")
                    strsql += "," & dr.Item("tb1_HCD")
                    strsql += "," & dr.Item("tb1_DIV")
                    strsql += ",'" & dr.Item("tb1_CHKKEY") & "'"
                    strsql += ",''"
                    strsql += ",'" & dr.Item("tb1_H0002").ToString.Replace("'", "''") & "'"
                    strsql += ",''"
                    strsql += ",''"
                    strsql += ",''"
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & dr.Item("tb1_H0044")
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & dr.Item("tb1_H0048")
                    strsql += ");"

                    db.ExecuteSql(strsql)

                End While
            End If
            ' This is reached even when HENY08WK is empty. In that case HENY08WK2 is left empty
            ' and the method still returns True.
            HB34集2 = True
        Catch ex As Exception
            Throw New Exception("HB34集2 " & ex.Message, ex)
        Finally
            ' The Finally block closes the reader whether the loop finished or threw.
            If dr IsNot Nothing Then dr.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Writes one HB03041 seed row per distinct NENDO, TCD and H0002 in HENY08WK. HCD is fixed at
    ''' 999 and DIV at 0, which is the DIV value HB34集4 filters on. HB0011 to HB0014 start at 0 so
    ''' they can be accumulated later.
    ''' </summary>
    Public Function HB34集3() As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        Dim strsql As String
        Dim sum1 As String

        sum1 = "select "
        sum1 += " tb1.NENDO as tb1_NENDO"
        sum1 += ",tb1.TCD as tb1_TCD"
        sum1 += ",tb1.H0002 as tb1_H0002"
        sum1 += ",tb1.NENDO  as tb1_NENDO "
        sum1 += " from HENY08WK as tb1"
        sum1 += " group by tb1.NENDO , tb1.TCD , tb1.H0002;"

        Try
            dr = db.ExecuteSql2(sum1)
            If dr.HasRows Then
                While dr.Read
                    ' btai supplies the fixed three-digit 999 segment of the CHKKEY built below.
                    Dim btai As Decimal = New Decimal(999)

                    strsql = "insert into HB03041("
                    strsql += "  NENDO"
                    strsql += " ,TCD"
                    strsql += " ,HCD"
                    strsql += " ,DIV"
                    strsql += " ,CHKKEY"
                    strsql += " ,HB0001"
                    strsql += " ,HB0002"
                    strsql += " ,HB0010"
                    strsql += " ,HB0011"
                    strsql += " ,HB0012"
                    strsql += " ,HB0013"
                    strsql += " ,HB0014"
                    strsql += ")"
                    strsql += " values("
                    strsql += " '" & dr.Item("tb1_NENDO") & "'" '年度
                    strsql += "," & dr.Item("tb1_TCD")
                    strsql += "," & 999
                    strsql += "," & 0
                    ' The CHKKEY value is built from the first four characters of NENDO, then
                    ' "000000", then TCD padded to two digits, then "999", then H0002 formatted
                    ' with "{0:00}". For example, TCD 5 contributes "05". Substring throws if
                    ' NENDO has fewer than four characters, and the Catch below wraps that error.
                    strsql += ",'" & dr.Item("tb1_NENDO").ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", dr.Item("tb1_TCD")) & String.Format("{0:000}", btai) & String.Format("{0:00}", dr.Item("tb1_H0002")).Replace("'", "''") & "'"
                    strsql += ",''"
                    strsql += ",'" & dr.Item("tb1_H0002").ToString.Replace("'", "''") & "'"
                    ' HB0010 gets the 大名称 that Refer returns from 附表大区分 for this NENDO, 区分 1 and
                    ' 大CD equal to H0002.
                    strsql += ",'" & Refer("附表大区分", "大名称", "NENDO = '" & dr.Item("tb1_NENDO") & "'" & " And " & "区分" & " = " & "1" & " And " & "大CD" & " = " & "'" & dr.Item("tb1_H0002").ToString.Replace("'", "''") & "'", "") & "'"
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += ");"

                    db.ExecuteSql(strsql)

                End While
            End If
            HB34集3 = True
        Catch ex As Exception
            Throw New Exception("HB34集3 " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then dr.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' For each DIV 0 HB03041 row of the current year and prefecture, every joined HENY08WK2 group
    ''' updates the row once. Each update adds 1 to HB0011, adds H0044 to HB0012 and H0048 to
    ''' HB0013, and sets HB0014 to the new HB0012 minus the new HB0013. For example, starting from
    ''' 0, 0, 0 with sums 15 and 4, the row becomes HB0011 1, HB0012 15, HB0013 4 and HB0014 11.
    ''' </summary>
    Public Function HB34集4() As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim dr2 As Odbc.OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        Dim strsql As String
        Dim sum1 As String
        Dim rec As Integer

        sum1 = "select "
        sum1 += " tb1.PKSEQ as tb1_PKSEQ"
        sum1 += ",tb2.H0044 as tb2_H0044"
        sum1 += ",tb2.H0048 as tb2_H0048"
        sum1 += " from HB03041 as tb1"
        sum1 += " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HB0002 =  tb2.H0002"
        ' gﾈﾝﾄﾞ is compared as quoted text and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ as a bare number. The join
        ' conditions are repeated in the WHERE clause.
        sum1 += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
              & "   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.NENDO = tb2.NENDO " _
              & " and  tb1.TCD = tb2.TCD " _
              & " and  tb1.HB0002 = tb2.H0002 " _
              & " and  tb1.DIV = 0"


        Try
            dr = db.ExecuteSql2(sum1)
            If dr.HasRows Then
                While dr.Read
                    sum1 = "select "
                    sum1 += " tb1.NENDO as tb1_NENDO"
                    sum1 += ",tb1.TCD as tb1_TCD"
                    sum1 += ",tb1.HCD as tb1_HCD"
                    sum1 += ",tb1.DIV as tb1_DIV"
                    sum1 += ",tb1.CHKKEY as tb1_CHKKEY"
                    sum1 += ",tb1.HB0001 as tb1_HB0001"
                    sum1 += ",tb1.HB0002 as tb1_HB0002"
                    sum1 += ",tb1.HB0010 as tb1_HB0010"
                    sum1 += ",tb1.HB0011 as tb1_HB0011"
                    sum1 += ",tb1.HB0012 as tb1_HB0012"
                    sum1 += ",tb1.HB0013 as tb1_HB0013"
                    sum1 += ",tb1.HB0014 as tb1_HB0014"
                    sum1 += " from HB03041 as tb1"
                    sum1 += " where PKSEQ = " & dr.Item("tb1_PKSEQ") & ";"

                    ' The row is re-read by PKSEQ instead of using the joined values. When several
                    ' HENY08WK2 groups match one HB03041 row, each pass therefore starts from the
                    ' totals that the previous pass already wrote.
                    dr2 = db.ExecuteSql2(sum1)
                    dr2.Read()

                    Dim wk_H0044 As Decimal = dr2.Item("tb1_HB0012") + dr.Item("tb2_H0044")
                    Dim wk_H0048 As Decimal = dr2.Item("tb1_HB0013") + dr.Item("tb2_H0048")
                    strsql = "UPDATE HB03041 SET "
                    strsql += " HB0011 =  " & dr2.Item("tb1_HB0011") + 1
                    strsql += ",HB0012 =  " & dr2.Item("tb1_HB0012") + dr.Item("tb2_H0044")
                    strsql += ",HB0013 =  " & dr2.Item("tb1_HB0013") + dr.Item("tb2_H0048")
                    ' wk_H0044 and wk_H0048 equal the new HB0012 and HB0013, so HB0014 stays
                    ' consistent with the values written in the same statement.
                    strsql += ",HB0014 =  " & wk_H0044 - wk_H0048
                    strsql += " where PKSEQ = " & dr.Item("tb1_PKSEQ") & ";"

                    db.ExecuteSql(strsql)

                    ' Each inner reader is closed before the next outer row opens a new one. The
                    ' Finally block covers the case where an exception is thrown mid-loop.
                    dr2.Dispose()


                End While
            End If
            HB34集4 = True
        Catch ex As Exception
            Throw New Exception("HB34集4 " & ex.Message, ex)
        Finally
            If dr2 IsNot Nothing Then dr2.Dispose()
            If dr IsNot Nothing Then dr.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Inserts one HB03042 row for each 都道府県ﾏｽﾀ row whose TCD matches gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. The HCD slots
    ''' get 999, 888 and 0, all DIV slots get 0, and all twelve HB counters get 0. If no master row
    ''' matches, nothing is inserted and the method still returns True.
    ''' </summary>
    Public Function HB34集5() As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        Dim strsql As String
        Dim sum1 As String
        Dim rec As Integer

        sum1 = "select "
        sum1 += " tb1.TCD as tb1_TCD"
        sum1 += " from 都道府県ﾏｽﾀ as tb1"
        sum1 += "  where tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "

        Try
            dr = db.ExecuteSql2(sum1)
            If dr.HasRows Then
                While dr.Read
                    strsql = "insert into HB03042("
                    strsql += "  NENDO"
                    strsql += " ,TCD"
                    strsql += " ,HCD01"
                    strsql += " ,HCD02"
                    strsql += " ,HCD03"
                    strsql += " ,DIV01"
                    strsql += " ,DIV02"
                    strsql += " ,DIV03"
                    strsql += " ,CHKKEY01"
                    strsql += " ,CHKKEY02"
                    strsql += " ,CHKKEY03"
                    strsql += " ,HB011101"
                    strsql += " ,HB011102"
                    strsql += " ,HB011103"
                    strsql += " ,HB011201"
                    strsql += " ,HB011202"
                    strsql += " ,HB011203"
                    strsql += " ,HB011301"
                    strsql += " ,HB011302"
                    strsql += " ,HB011303"
                    strsql += " ,HB011401"
                    strsql += " ,HB011402"
                    strsql += " ,HB011403"
                    strsql += ")"
                    strsql += " values("
                    strsql += " '" & gﾈﾝﾄﾞ & "'" '年度
                    strsql += "," & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    strsql += "," & 999
                    strsql += "," & 888
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    ' The three CHKKEY values share a prefix: the first four characters of gﾈﾝﾄﾞ,
                    ' then "000000", then the two-digit TCD. They end in "88800", "99900" and
                    ' "00000" respectively, so TCD 7 gives a prefix followed by "0000000788800"
                    ' for the first one.
                    strsql += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", dr.Item("tb1_TCD")) & "88800'"
                    strsql += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", dr.Item("tb1_TCD")) & "99900'"
                    strsql += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", dr.Item("tb1_TCD")) & "00000'"
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += "," & 0
                    strsql += ");"

                    db.ExecuteSql(strsql)

                End While
            End If
            HB34集5 = True
        Catch ex As Exception
            Throw New Exception("HB34集5 " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then dr.Dispose()
        End Try

    End Function


End Class
