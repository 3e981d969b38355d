' Rewrites columns of table HENK032B from figures held in table HENY012 for the same year, TCD and
' HCD. A single SELECT picks the HENK032B rows, and each row gets a UPDATE matched by its PKSEQ,
' built from Refer2 lookups and from values in the row itself. The filter reads the shared fields
' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. Option Strict Off lets the Object values from the reader
' and from Refer2 be assigned straight to Decimal.
Option Strict Off
Imports System.Data.Odbc
Imports System.Web.UI

Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 picks the scope of the update. The function returns True whenever it returns at all,
    ''' because every failure is rethrown.
    ''' </summary>
    Public Function HK35B更(gikbn1 As Integer) As Boolean

        Dim db_reader As OdbcDataReader = Nothing
        Dim bln As Boolean = False
        Dim strSQL As String = ""

        strSQL = "select "
        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL += ",tb1.H0011 as tb1_H0011"
        strSQL += ",tb1.H0012 as tb1_H0012"
        strSQL += ",tb1.H0031 as tb1_H0031"
        strSQL += ",tb1.H0032 as tb1_H0032"
        strSQL += ",tb1.H0051 as tb1_H0051"
        strSQL += ",tb1.H0052 as tb1_H0052"
        strSQL += ",tb1.H0061 as tb1_H0061"
        strSQL += ",tb1.H0062 as tb1_H0062"
        strSQL += ",tb1.H0071 as tb1_H0071"
        strSQL += ",tb1.H0072 as tb1_H0072"
        strSQL += ",tb1.H0091 as tb1_H0091"
        strSQL += ",tb1.H0092 as tb1_H0092"
        strSQL += ",tb1.H0101 as tb1_H0101"
        strSQL += ",tb1.H0102 as tb1_H0102"
        strSQL += ",tb1.H0111 as tb1_H0111"
        strSQL += ",tb1.H0112 as tb1_H0112"
        strSQL += " from HENK032B as tb1"
        ' NENDO is compared as quoted text, while TCD and HCD are spliced in as bare numbers.
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        strSQL += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' With gikbn1 = 0, only the row whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ matches. With gikbn1 = 1,
        ' every HCD whose 保険者マスタ SEL is 1 matches. Any other value matches nothing. Either way,
        ' HCD must fall in 300 through 887, so HCD 250 is skipped even when selected.
        strSQL += " and " & _
                            " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & _
                            " and   " & gikbn1.ToString & " = 0)" & _
                            " or ( " & _
                            "(select SEL from 保険者マスタ where " & _
                            " TCD = tb1.TCD " & _
                            " and  HCD = tb1.HCD" & _
                            ")  = 1 " & _
                            " and   " & gikbn1.ToString & "= 1))" & _
                            "  and  tb1.HCD between 300 and 887 "

        Try

            db_reader = db.ExecuteSql2(strSQL)

            ' With no matching rows, nothing is updated and the function still returns True.
            If db_reader.HasRows Then
                While db_reader.Read

                    ' Every Refer2 call here uses the same NENDO/TCD/HCD condition taken from the
                    ' current row, so each figure comes from the matching HENY012 record. For sum1
                    ' the column argument is the expression H0061+H0065.
                    Dim sum1 As Decimal = Refer2("HENY012", "H0061+H0065", "NENDO = '" & db_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & db_reader("tb1_TCD") & " And " & "HCD" & " = " & db_reader("tb1_HCD"), "")
                    Dim sum2 As Decimal = Refer2("HENY012", "H0064", "NENDO = '" & db_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & db_reader("tb1_TCD") & " And " & "HCD" & " = " & db_reader("tb1_HCD"), "")
                    Dim sum3 As Decimal = Refer2("HENY012", "H0063", "NENDO = '" & db_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & db_reader("tb1_TCD") & " And " & "HCD" & " = " & db_reader("tb1_HCD"), "")
                    ' sum4 to sum6 come from the row being updated, so H0032, H0062 and H0092 are
                    ' written back with the values they already hold.
                    Dim sum4 As Decimal = db_reader("tb1_H0032")
                    Dim sum5 As Decimal = db_reader("tb1_H0062")
                    Dim sum6 As Decimal = db_reader("tb1_H0092")
                    Dim sum7 As Decimal = Refer2("HENY012", "H0066", "NENDO = '" & db_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & db_reader("tb1_TCD") & " And " & "HCD" & " = " & db_reader("tb1_HCD"), "")

                    Dim s0171 As Decimal = Refer2("HENY012", "H0171", "NENDO = '" & db_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & db_reader("tb1_TCD") & " And " & "HCD" & " = " & db_reader("tb1_HCD"), "")

                    ' sum10 copies sum7, so H0101 and H0111 end up equal.
                    Dim sum10 As Decimal = sum7

                    strSQL = "UPDATE HENK032B SET "
                    ' sum1 feeds both H0011 and H0031.
                    strSQL += " H0011 =  " & sum1 & ""
                    strSQL += ",H0012 =  " & Refer2("HENY012", "H0081", "NENDO = '" & db_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & db_reader("tb1_TCD") & " And " & "HCD" & " = " & db_reader("tb1_HCD"), "") & ""
                    strSQL += ",H0031 =  " & sum1 & ""
                    strSQL += ",H0032 =  " & sum4 & ""
                    strSQL += ",H0051 =  " & sum2 & ""
                    strSQL += ",H0052 =  " & Refer2("HENY012", "H0121", "NENDO = '" & db_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & db_reader("tb1_TCD") & " And " & "HCD" & " = " & db_reader("tb1_HCD"), "") & ""
                    strSQL += ",H0062 =  " & sum5 & ""
                    strSQL += ",H0071 =  " & sum3 & ""
                    strSQL += ",H0072 =  " & Refer2("HENY012", "H0141", "NENDO = '" & db_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & db_reader("tb1_TCD") & " And " & "HCD" & " = " & db_reader("tb1_HCD"), "") & ""
                    strSQL += ",H0092 =  " & sum6 & ""
                    strSQL += ",H0101 =  " & sum7 & ""
                    strSQL += ",H0102 =  " & s0171 & ""
                    strSQL += ",H0111 =  " & sum10 & ""
                    ' Each UPDATE is sent while the reader is still open, one statement per row
                    ' read.
                    strSQL += " where PKSEQ = " & db_reader("tb1_PKSEQ") & ";"
                    db.ExecuteSql(strSQL)
                End While
            End If
            bln = True
        Catch ex As Exception
            ' The message is prefixed with the method name, and the original exception is kept as
            ' the inner exception.
            Throw New Exception("HK35B更 " & ex.Message, ex)
        Finally
            ' Runs on success and on failure alike, so the reader is always disposed.
            If db_reader IsNot Nothing Then
                db_reader.Dispose()
            End If
        End Try
        Return bln
    End Function

End Class
