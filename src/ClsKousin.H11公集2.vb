' Recalculates the summary figures on each HENY12公 row whose NENDO matches gﾈﾝﾄﾞ, whose TCD
' matches gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and whose HCD is 999. For each such row it pulls base amounts through
' Refer2 from HENY11公 and HENY08002公, using that row's NENDO, TCD and HCD. It applies a 32% or 40%
' rate to each amount with cm.Round, adds the results into subtotals and writes them back with an
' UPDATE keyed on PKSEQ. Each update runs inside the read loop, while the reader is still open.
Imports System.Data.Odbc
Partial Public Class ClsKousin


    ''' <summary>
    ''' Returns True after the loop ends, including when no row matches; on any failure it throws,
    ''' so a caller never receives False.
    ''' </summary>
    Public Function H11公集2() As Boolean
        Dim myReader As OdbcDataReader = Nothing

        H11公集2 = False
        Dim strsql As String = "select "
        strsql &= " tb1.PKSEQ as tb1_PKSEQ"
        strsql &= ",tb1.NENDO as tb1_NENDO"
        strsql &= ",tb1.TUKI as tb1_TUKI"
        strsql &= ",tb1.TCD as tb1_TCD"
        strsql &= ",tb1.HCD as tb1_HCD"
        strsql &= ",tb1.DIV as tb1_DIV"
        strsql &= ",tb1.CHKKEY as tb1_CHKKEY"
        strsql &= ",tb1.H0011 as tb1_H0011"
        strsql &= ",tb1.H0021 as tb1_H0021"
        strsql &= ",tb1.H0031 as tb1_H0031"
        strsql &= ",tb1.H0041 as tb1_H0041"
        strsql &= ",tb1.H0042 as tb1_H0042"
        strsql &= ",tb1.H0051 as tb1_H0051"
        strsql &= ",tb1.H0052 as tb1_H0052"
        strsql &= ",tb1.H0061 as tb1_H0061"
        strsql &= ",tb1.H0062 as tb1_H0062"
        strsql &= ",tb1.H0091 as tb1_H0091"
        strsql &= ",tb1.H0092 as tb1_H0092"
        strsql &= ",tb1.H0121 as tb1_H0121"
        strsql &= ",tb1.H0122 as tb1_H0122"
        strsql &= ",tb1.H0131 as tb1_H0131"
        strsql &= ",tb1.H0132 as tb1_H0132"
        strsql &= ",tb1.H0141 as tb1_H0141"
        strsql &= ",tb1.H0142 as tb1_H0142"
        strsql &= ",tb1.H0151 as tb1_H0151"
        strsql &= ",tb1.H0152 as tb1_H0152"
        strsql &= ",tb1.H0171 as tb1_H0171"
        strsql &= ",tb1.H0172 as tb1_H0172"
        strsql &= ",tb1.H0301 as tb1_H0301"
        strsql &= ",tb1.H0302 as tb1_H0302"
        strsql &= ",tb1.SEL as tb1_SEL"
        strsql &= ",tb1.CDATE as tb1_CDATE"
        strsql &= " from HENY12公 as tb1"
        ' NENDO is compared as quoted text, while TCD and HCD are compared as bare numbers; of the
        ' selected columns, only PKSEQ, NENDO, TCD and HCD are read later.
        strsql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.HCD = 999 "
        Try

            myReader = db.ExecuteSql2(strsql)
            If myReader.HasRows Then
                While myReader.Read
                    ' H0041 is HENY11公.H0535 − HENY08002公.H5303 + HENY08002公.H5313 −
                    ' HENY11公.H0082, all looked up with the current row's keys; for example, 1000
                    ' − 200 + 50 − 100 gives 750.
                    Dim H0041 As Decimal = Refer2("HENY11公", "H0535", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "") -
                        Refer2("HENY08002公", "H5303", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "") +
                        Refer2("HENY08002公", "H5313", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "") -
                        Refer2("HENY11公", "H0082", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    ' These six base amounts are each copied straight from a single lookup, with
                    ' no adjustment.
                    Dim H0051 As Decimal = Refer2("HENY11公", "H0073", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    Dim H0091 As Decimal = Refer2("HENY08002公", "H5211", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    Dim H0121 As Decimal = Refer2("HENY08002公", "H5272", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    Dim H0141 As Decimal = Refer2("HENY08002公", "H5241", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    Dim H0171 As Decimal = Refer2("HENY08002公", "H5252", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    Dim H0301 As Decimal = Refer2("HENY11公", "H0561", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    ' Each rate applies to a whole source amount before cm.Round. For example,
                    ' H0041 = 1234 gives 394.88, which is then rounded to 0 places with AwayFromZero.
                    Dim H0042 As Decimal = cm.Round((H0041 * 32) / 100, 0, MidpointRounding.AwayFromZero)
                    ' Only H0051 uses a 40% rate; for example, 1001 gives 400.4, which rounds to
                    ' 400.
                    Dim H0052 As Decimal = cm.Round((H0051 * 40) / 100, 0, MidpointRounding.AwayFromZero)
                    Dim H0092 As Decimal = cm.Round((H0091 * 32) / 100, 0, MidpointRounding.AwayFromZero)
                    Dim H0122 As Decimal = cm.Round((H0121 * 32) / 100, 0, MidpointRounding.AwayFromZero)
                    ' H0132 adds the two parts after each has been rounded, so it can differ from
                    ' rounding the combined base: H0091 = 1 and H0121 = 1 each give 0.32, which
                    ' rounds to 0, so H0132 is 0.
                    Dim H0132 As Decimal = H0092 + H0122
                    Dim H0142 As Decimal = cm.Round((H0141 * 32) / 100, 0, MidpointRounding.AwayFromZero)
                    Dim H0172 As Decimal = cm.Round((H0171 * 32) / 100, 0, MidpointRounding.AwayFromZero)
                    Dim H0152 As Decimal = H0142 + H0172
                    ' H0011 totals the 32% parts, H0021 carries the 40% part, and H0031 is written
                    ' below as their sum.
                    Dim H0011 As Decimal = H0042 + H0152 + H0132
                    Dim H0021 As Decimal = H0052
                    ' The Decimal values are put into the SQL text by default string conversion,
                    ' not as parameters.
                    Dim sSql = "UPDATE HENY12公 SET "
                    sSql &= " H0011 =  " & H0011
                    sSql &= ",H0021 =  " & H0021
                    sSql &= ",H0031 =  " & H0011 + H0021
                    sSql &= ",H0041 =  " & H0041
                    sSql &= ",H0042 =  " & H0042
                    sSql &= ",H0051 =  " & H0051
                    sSql &= ",H0052 =  " & H0052
                    ' H0061, H0131 and H0151 are sums of base amounts computed inline, while H0062
                    ' sums the rounded parts.
                    sSql &= ",H0061 =  " & H0041 + H0051
                    sSql &= ",H0062 =  " & H0042 + H0052
                    sSql &= ",H0091 =  " & H0091
                    sSql &= ",H0092 =  " & H0092
                    sSql &= ",H0121 =  " & H0121
                    sSql &= ",H0122 =  " & H0122
                    sSql &= ",H0131 =  " & H0091 + H0121
                    sSql &= ",H0132 =  " & H0132
                    sSql &= ",H0141 =  " & H0141
                    sSql &= ",H0142 =  " & H0142
                    sSql &= ",H0151 =  " & H0141 + H0171
                    sSql &= ",H0152 =  " & H0152
                    sSql &= ",H0171 =  " & H0171
                    sSql &= ",H0172 =  " & H0172
                    sSql &= ",H0301 =  " & H0301
                    ' H0302 applies the same 32% rounding to H0301, but the result is only written
                    ' to the table and not kept in a variable.
                    sSql &= ",H0302 =  " & cm.Round(H0301 * 32 / 100, 0, MidpointRounding.AwayFromZero)
                    ' The WHERE clause on PKSEQ from the current reader row limits the update to
                    ' the row just read.
                    sSql += " where PKSEQ = " & myReader("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sSql)

                End While
            End If
            ' This point is reached only after every matching row has been updated without error.
            H11公集2 = True
        Catch ex As Exception
            ' The new exception wraps the original and adds the method name to the front of its
            ' message.
            Throw New Exception("H11公集2 " & ex.Message, ex)
        Finally
            ' The reader is disposed here whether the loop finishes or throws.
            If myReader IsNot Nothing Then
                myReader.Dispose()
            End If

        End Try
    End Function

End Class
