' Builds summary rows in table HB03082 for the year gﾈﾝﾄﾞ and the number gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, sending
' every query through the shared db helper. HB38集5 inserts a zeroed row keyed by HCD01 999 and
' HCD02 888 with DIV01 0. HB38集6 rebuilds HENY08WK2 as per-key sums of HENY08WK. HB38集7 joins the
' two results and adds those sums into the HB011x02 and HB011x03 columns, so it only finds work
' after the rows written by the other two exist. Each method returns True on success and rethrows
' any failure prefixed with its own name.
Imports System
Imports System.ComponentModel.DataAnnotations
Imports System.Data.Entity
Imports System.Data.Entity.ModelConfiguration
Imports System.Data.Entity.ModelConfiguration.Conventions
Imports System.Data.Odbc
Imports System.Security.Cryptography.X509Certificates
Imports System.Web

Partial Public Class ClsSum

    ''' <summary>
    ''' Inserts one row into HB03082 for each 都道府県ﾏｽﾀ row whose TCD equals gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ; when none
    ''' matches, nothing is inserted and the result is still True.
    ''' </summary>
    Public Function HB38集5() As Boolean
        Dim OdRd As OdbcDataReader = Nothing
        HB38集5 = False
        Dim sSQL As String = "select "
        sSQL += " tb1.TCD as tb1_TCD"
        sSQL += " from 都道府県ﾏｽﾀ as tb1"
        sSQL += "  where tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        Try
            OdRd = db.ExecuteSql2(sSQL)
            If OdRd.HasRows Then
                While OdRd.Read
                    Dim sInsertsSQL As String
                    sInsertsSQL = "insert into HB03082("
                    sInsertsSQL += "  NENDO"
                    sInsertsSQL += " ,TCD"
                    sInsertsSQL += " ,HCD01"
                    sInsertsSQL += " ,HCD02"
                    sInsertsSQL += " ,HCD03"
                    sInsertsSQL += " ,DIV01"
                    sInsertsSQL += " ,DIV02"
                    sInsertsSQL += " ,DIV03"
                    sInsertsSQL += " ,CHKKEY01"
                    sInsertsSQL += " ,CHKKEY02"
                    sInsertsSQL += " ,CHKKEY03"
                    sInsertsSQL += " ,HB011101"
                    sInsertsSQL += " ,HB011102"
                    sInsertsSQL += " ,HB011103"
                    sInsertsSQL += " ,HB011201"
                    sInsertsSQL += " ,HB011202"
                    sInsertsSQL += " ,HB011203"
                    sInsertsSQL += " ,HB011301"
                    sInsertsSQL += " ,HB011302"
                    sInsertsSQL += " ,HB011303"
                    sInsertsSQL += " ,HB011401"
                    sInsertsSQL += " ,HB011402"
                    sInsertsSQL += " ,HB011403"
                    sInsertsSQL += ")"
                    sInsertsSQL += " values("
                    ' The values must line up one for one with the column list above: NENDO, TCD,
                    ' the three HCD codes, three DIV flags, three CHKKEY strings, then the twelve
                    ' HB011xxx totals.
                    sInsertsSQL += " '" & gﾈﾝﾄﾞ & "'"
                    sInsertsSQL += "," & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    sInsertsSQL += "," & 999
                    sInsertsSQL += "," & 888
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    ' Each CHKKEY is the first four characters of gﾈﾝﾄﾞ, six zeros, TCD padded to
                    ' two digits, then a five-character suffix; for TCD 5 and a gﾈﾝﾄﾞ starting
                    ' ABCD this gives ABCD0000000588800. A gﾈﾝﾄﾞ shorter than four characters
                    ' makes Substring throw, which the Catch below rethrows.
                    sInsertsSQL += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", OdRd("tb1_TCD")) & "88800'"
                    sInsertsSQL += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", OdRd("tb1_TCD")) & "99900'"
                    sInsertsSQL += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", OdRd("tb1_TCD")) & "00000'"
                    ' All twelve totals start at zero so that HB38集7 can add into the 02 and 03
                    ' columns.
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += ");"

                    db.ExecuteSql(sInsertsSQL)
                End While
            End If

            HB38集5 = True
        Catch ex As Exception

            ' Wrapping names the failing step for the caller while keeping the original exception
            ' as InnerException.
            Throw New Exception("HB38集5 " & ex.Message, ex)
        Finally
            ' The reader is closed on both the success and the failure path.
            If OdRd IsNot Nothing Then OdRd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Empties HENY08WK2 and refills it with one row per distinct NENDO, TCD, HCD, DIV and CHKKEY
    ''' found in HENY08WK, carrying the summed H0044 and H0048.
    ''' </summary>
    Public Function HB38集6() As Boolean
        Dim OdRd As OdbcDataReader = Nothing
        HB38集6 = False
        Dim sSQL As String = ""
        Dim sDeleteSQL As String = "delete from HENY08WK2"

        sSQL = "select "
        sSQL += " NENDO as tb1_NENDO "
        sSQL += ",TCD   as tb1_TCD "
        sSQL += ",HCD   as tb1_HCD "
        sSQL += ",DIV   as tb1_DIV "
        sSQL += ",CHKKEY   as tb1_CHKKEY "
        sSQL += ",sum(H0044) as tb1_H0044"
        sSQL += ",sum(H0048) as tb1_H0048"
        sSQL += " from HENY08WK"
        sSQL += " group by nendo, tcd, hcd, div, chkkey;"

        Try
            ' The delete runs before the select, so a repeated run replaces the grouped rows
            ' rather than duplicating them.
            db.ExecuteSql(sDeleteSQL)
            OdRd = db.ExecuteSql2(sSQL)
            If OdRd.HasRows Then
                While OdRd.Read

                    Dim H0044 As Decimal = OdRd("tb1_H0044")
                    Dim H0048 As Decimal = OdRd("tb1_H0048")

                    Dim sInsertsSQL As String

                    sInsertsSQL = "insert into HENY08WK2("
                    sInsertsSQL += "  NENDO"
                    sInsertsSQL += " ,TUKI"
                    sInsertsSQL += " ,TCD"
                    sInsertsSQL += " ,HCD"
                    sInsertsSQL += " ,DIV"
                    sInsertsSQL += " ,CHKKEY"
                    sInsertsSQL += " ,H0001"
                    sInsertsSQL += " ,H0002"
                    sInsertsSQL += " ,H0003"
                    sInsertsSQL += " ,H0004"
                    sInsertsSQL += " ,H0040"
                    sInsertsSQL += " ,H0041"
                    sInsertsSQL += " ,H0042"
                    sInsertsSQL += " ,H0043"
                    sInsertsSQL += " ,H0044"
                    sInsertsSQL += " ,H0045"
                    sInsertsSQL += " ,H0047"
                    sInsertsSQL += " ,H0048"
                    sInsertsSQL += ")"
                    sInsertsSQL += " values("
                    sInsertsSQL += " '" & OdRd("tb1_NENDO") & "'"
                    ' TUKI is not part of the grouping, so it is written as null; the text columns
                    ' get empty strings and the other amounts zero, leaving H0044 and H0048 as the
                    ' only carried values.
                    sInsertsSQL += ",null"
                    sInsertsSQL += "," & OdRd("tb1_TCD")
                    sInsertsSQL += "," & OdRd("tb1_HCD")
                    sInsertsSQL += "," & OdRd("tb1_DIV")
                    sInsertsSQL += ",'" & OdRd("tb1_CHKKEY") & "'"
                    sInsertsSQL += ",''"
                    sInsertsSQL += ",''"
                    sInsertsSQL += ",''"
                    sInsertsSQL += ",''"
                    sInsertsSQL += ",''"
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & OdRd("tb1_H0044")
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & 0
                    sInsertsSQL += "," & OdRd("tb1_H0048")
                    sInsertsSQL += ");"

                    db.ExecuteSql(sInsertsSQL)
                End While
            End If

            HB38集6 = True
        Catch ex As Exception

            Throw New Exception("HB38集6 " & ex.Message, ex)
        Finally
            If OdRd IsNot Nothing Then OdRd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' For each pairing of an HB03082 row (this gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, DIV01 0) with a HENY08WK2
    ''' row whose HCD lies in 300..887, adds the HENY08WK2 sums into that HB03082 row.
    ''' </summary>
    Public Function HB38集7() As Boolean
        Dim OdRdA As OdbcDataReader = Nothing
        Dim OdRdB As OdbcDataReader = Nothing
        HB38集7 = False
        Dim sSQL As String = "select "
        sSQL += " tb1.PKSEQ as tb1_PKSEQ"
        sSQL += ",tb2.HCD as tb2_HCD"
        sSQL += ",tb2.H0044 as tb2_H0044"
        sSQL += ",tb2.H0048 as tb2_H0048"
        sSQL += " from HB03082 as tb1"
        ' The join matches only NENDO and TCD, so every qualifying HB03082 row is paired with
        ' every in-range HENY08WK2 row of that year and TCD. The row seeded by HB38集5 has DIV01 0
        ' and so qualifies.
        sSQL += " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD"
        sSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
                "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() &
                " and  tb1.NENDO = tb2.NENDO " &
                " and  tb1.TCD = tb2.TCD " &
                " and  tb2.HCD between 300 and 887 " &
                " and  tb1.DIV01 = 0"

        Try
            OdRdA = db.ExecuteSql2(sSQL)
            If OdRdA.HasRows Then
                While OdRdA.Read
                    ' The current totals are re-read by PKSEQ on each pass rather than taken from
                    ' the outer query. When several HENY08WK2 rows pair with one HB03082 row, each
                    ' pass therefore sees the update written by the pass before.
                    sSQL = "select "
                    sSQL += " tb1.NENDO as tb1_NENDO"
                    sSQL += ",tb1.TCD as tb1_TCD"
                    sSQL += ",tb1.HB011101 as tb1_HB011101"
                    sSQL += ",tb1.HB011102 as tb1_HB011102"
                    sSQL += ",tb1.HB011103 as tb1_HB011103"
                    sSQL += ",tb1.HB011201 as tb1_HB011201"
                    sSQL += ",tb1.HB011202 as tb1_HB011202"
                    sSQL += ",tb1.HB011203 as tb1_HB011203"
                    sSQL += ",tb1.HB011301 as tb1_HB011301"
                    sSQL += ",tb1.HB011302 as tb1_HB011302"
                    sSQL += ",tb1.HB011303 as tb1_HB011303"
                    sSQL += ",tb1.HB011401 as tb1_HB011401"
                    sSQL += ",tb1.HB011402 as tb1_HB011402"
                    sSQL += ",tb1.HB011403 as tb1_HB011403"
                    sSQL += " from HB03082 as tb1"
                    sSQL += " where PKSEQ = " & OdRdA("tb1_PKSEQ") & ";"

                    OdRdB = db.ExecuteSql2(sSQL)
                    OdRdB.Read()


                    ' The WHERE clause already limits HCD to 300..887, so rows of this query take
                    ' the adding branch; the other branch would keep the value unchanged. Example:
                    ' two paired rows with H0044/H0048 of 10/4 and then 6/1 move HB011102 0→1→2,
                    ' HB011202 0→10→16, HB011302 0→4→5 and HB011402 0→6→11.
                    Dim H01 As Decimal = If((OdRdA("tb2_HCD") >= 300 And OdRdA("tb2_HCD") <= 887), OdRdB("tb1_HB011102") + 1, OdRdB("tb1_HB011102"))
                    Dim H02 As Decimal = If((OdRdA("tb2_HCD") >= 300 And OdRdA("tb2_HCD") <= 887), OdRdB("tb1_HB011202") + OdRdA("tb2_H0044"), OdRdB("tb1_HB011202"))
                    Dim H03 As Decimal = If((OdRdA("tb2_HCD") >= 300 And OdRdA("tb2_HCD") <= 887), OdRdB("tb1_HB011302") + OdRdA("tb2_H0048"), OdRdB("tb1_HB011302"))
                    Dim H04 As Decimal = If((OdRdA("tb2_HCD") >= 300 And OdRdA("tb2_HCD") <= 887), OdRdB("tb1_HB011402") + (OdRdA("tb2_H0044") - OdRdA("tb2_H0048")), OdRdB("tb1_HB011402"))

                    Dim sUpdateSQL As String

                    ' Columns ending 01 are reset to 0 and those ending 03 receive the same value
                    ' as the 02 column, so after each pass the 02 and 03 columns hold identical
                    ' running totals.
                    sUpdateSQL = "UPDATE HB03082 SET "
                    sUpdateSQL += " HB011101 =  0"
                    sUpdateSQL += ",HB011102 =  " & H01
                    sUpdateSQL += ",HB011103 =  " & H01
                    sUpdateSQL += ",HB011201 =  0"
                    sUpdateSQL += ",HB011202 =  " & H02
                    sUpdateSQL += ",HB011203 =  " & H02
                    sUpdateSQL += ",HB011301 =  0"
                    sUpdateSQL += ",HB011302 =  " & H03
                    sUpdateSQL += ",HB011303 =  " & H03
                    sUpdateSQL += ",HB011401 =  0"
                    sUpdateSQL += ",HB011402 =  " & H04
                    sUpdateSQL += ",HB011403 =  " & H04
                    sUpdateSQL += " where PKSEQ = " & OdRdA("tb1_PKSEQ") & ";"

                    db.ExecuteSql(sUpdateSQL)

                    ' Each inner reader is closed before the next pass opens another; the Finally
                    ' block covers the one left open if an exception interrupts the loop.
                    OdRdB.Dispose()

                End While
            End If
            HB38集7 = True

        Catch ex As Exception

            Throw New Exception("HB38集7 " & ex.Message, ex)
        Finally
            If OdRdB IsNot Nothing Then OdRdB.Dispose()
            If OdRdA IsNot Nothing Then OdRdA.Dispose()
        End Try
    End Function


End Class
