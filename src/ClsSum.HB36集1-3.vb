' Copies selected figures from HENY08031 and HENY08031A into the work table HENY08WK, totals them
' into HENY08WK2, and adds one HCD 888 row per distinct H0002 to HB03061. All of this runs as SQL
' text through the shared db object. HB36集1 empties HENY08WK and HB36集12 only appends to it, so 集1
' must run before 集12 or the appended rows are lost. HB36集2 and HB36集3 read HENY08WK, so they run
' after both. Each method either returns True or throws an exception whose message starts with its
' own name. Option Strict Off lets the reader's Object values be joined into SQL text and assigned
' to Decimal without explicit casts.
Option Strict Off
Imports System.Data.OleDb
Imports System.Data.Odbc

Partial Public Class ClsSum

    ''' <summary>
    ''' Rebuilds HENY08WK from HENY08031 by making nine passes, one for each numbered column set
    ''' (suffixes 01 to 09), so one source row can yield up to nine work rows.
    ''' </summary>
    Public Function HB36集1() As Boolean

        Dim myReader As OdbcDataReader = Nothing
        Dim bln As Boolean = False
        Dim strSQL As String
        Dim strSQL2 As String
        Dim strSQL3 As String
        Dim HCD As String
        Dim DIV As String = "71"

        ' Clearing the table first lets the method be rerun without duplicating rows, and HB36集12
        ' relies on this because it never clears.
        strSQL3 = "delete from HENY08WK"

        Try

            db.ExecuteSql(strSQL3)

            ' i picks the column set. i.ToString("d2") turns 1 into "01", so pass 1 reads H200101,
            ' H200201 … H204701 under fixed aliases, and the insert below uses the same names on
            ' every pass.
            For i As Integer = 1 To 9

                strSQL = "select "
                strSQL += " tb1.NENDO as tb1_NENDO"
                strSQL += ",tb1.TUKI as tb1_TUKI"
                strSQL += ",tb1.TCD as tb1_TCD"
                strSQL += ",tb1.HCD as tb1_HCD"
                strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
                strSQL += ",tb1.H2001" + i.ToString("d2") + " as tb1_H2001"
                strSQL += ",tb1.H2002" + i.ToString("d2") + " as tb1_H2002"
                strSQL += ",tb1.H2003" + i.ToString("d2") + " as tb1_H2003"
                strSQL += ",tb1.H2004" + i.ToString("d2") + " as tb1_H2004"
                strSQL += ",tb1.H2040" + i.ToString("d2") + " as tb1_H2040"
                strSQL += ",tb1.H2043" + i.ToString("d2") + " as tb1_H2043"
                strSQL += ",tb1.H2047" + i.ToString("d2") + " as tb1_H2047"
                strSQL += " from HENY08031 as tb1"
                ' Keeps only rows for the current year and TCD where this set's H2043 is nonzero,
                ' HCD is between 300 and 887 inclusive, and 報告マスタ has H_ADD = 1. A TCD/HCD pair
                ' with no 報告マスタ row compares NULL with 1 and is left out.
                strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                    "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and   tb1.H2043" + i.ToString("d2") + "<>0  and  tb1.HCD between 300 and 887  and  " & _
                    " (select H_ADD from 報告マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " & _
                    " = 1"
                myReader = db.ExecuteSql2(strSQL)

                If myReader.HasRows Then

                    While myReader.Read

                        ' Builds the CHKKEY from the year text, six zeros, TCD as two digits, HCD
                        ' as three digits and "71". With TCD 5 and HCD 312 this gives YYYY +
                        ' "000000" + "05" + "312" + "71".
                        HCD = gﾈﾝﾄﾞ.ToString("yyyy") + "000000" + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + String.Format("{0:000}", myReader("tb1_HCD")) + "71"

                        strSQL2 = "insert into HENY08WK("
                        strSQL2 += "  NENDO"
                        strSQL2 += " ,TUKI"
                        strSQL2 += " ,TCD"
                        strSQL2 += " ,HCD"
                        strSQL2 += " ,DIV"
                        strSQL2 += " ,CHKKEY"
                        strSQL2 += " ,H0001"
                        strSQL2 += " ,H0002"
                        strSQL2 += " ,H0003"
                        strSQL2 += " ,H0004"
                        strSQL2 += " ,H0040"
                        strSQL2 += " ,H0042"
                        strSQL2 += " ,H0043"
                        strSQL2 += " ,H0044"
                        strSQL2 += " ,H0047"
                        strSQL2 += " ,H0048"
                        strSQL2 += ")"
                        strSQL2 += " values("
                        ' Text columns go through SqlText inside quotes, while TCD, HCD and both
                        ' amounts are appended unquoted in their string form. TUKI is always null.
                        ' H2043 lands in H0044 and H2047 in H0048, and the other amount columns
                        ' are fixed at 0.
                        strSQL2 += " '" & SqlText(myReader("tb1_NENDO")) & "'"
                        strSQL2 += ",null"
                        strSQL2 += "," & myReader("tb1_TCD")
                        strSQL2 += "," & myReader("tb1_HCD")
                        strSQL2 += "," & DIV
                        strSQL2 += ",'" & SqlText(HCD) & "'"
                        strSQL2 += ",'" & SqlText(myReader("tb1_H2001")) & "'"
                        strSQL2 += ",'" & SqlText(myReader("tb1_H2002")) & "'"
                        strSQL2 += ",'" & SqlText(myReader("tb1_H2003")) & "'"
                        strSQL2 += ",'" & SqlText(myReader("tb1_H2004")) & "'"
                        strSQL2 += ",'" & SqlText(myReader("tb1_H2040")) & "'"
                        strSQL2 += "," & 0        'H0042
                        strSQL2 += "," & 0        'H0043
                        strSQL2 += "," & myReader("tb1_H2043")    'H0044
                        strSQL2 += "," & 0        'H0047
                        strSQL2 += "," & myReader("tb1_H2047")
                        strSQL2 += ");"

                        db.ExecuteSql(strSQL2)

                    End While

                End If

                ' Each pass disposes its reader before the next query replaces myReader. The
                ' Finally block handles a reader still open when an exception leaves the loop.
                myReader.Dispose()


            Next

            ' bln becomes True only here, and the Catch always rethrows, so a caller never
            ' receives False. Exit Try passes through Finally before the Return.
            bln = True
            Exit Try

        Catch ex As Exception
            ' Prefixes the method name to the message and keeps the original exception as
            ' InnerException.
            Throw New Exception("HB36集1 " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()

        End Try

        Return bln


    End Function

    ''' <summary>
    ''' Runs the same extraction as HB36集1, but reads HENY08031A and does not clear HENY08WK first.
    ''' Its rows are added to those HB36集1 wrote, and a second call adds them again.
    ''' </summary>
    Public Function HB36集12() As Boolean

        Dim myReader As OdbcDataReader = Nothing
        Dim bln As Boolean = False
        Dim strSQL As String
        Dim strSQL2 As String
        Dim HCD As String
        Dim DIV As String = "71"


        Try

            For i As Integer = 1 To 9

                strSQL = "select "
                strSQL += " tb1.NENDO as tb1_NENDO"
                strSQL += ",tb1.TUKI as tb1_TUKI"
                strSQL += ",tb1.TCD as tb1_TCD"
                strSQL += ",tb1.HCD as tb1_HCD"
                strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
                strSQL += ",tb1.H2001" + i.ToString("d2") + " as tb1_H2001"
                strSQL += ",tb1.H2002" + i.ToString("d2") + " as tb1_H2002"
                strSQL += ",tb1.H2003" + i.ToString("d2") + " as tb1_H2003"
                strSQL += ",tb1.H2004" + i.ToString("d2") + " as tb1_H2004"
                strSQL += ",tb1.H2040" + i.ToString("d2") + " as tb1_H2040"
                strSQL += ",tb1.H2043" + i.ToString("d2") + " as tb1_H2043"
                strSQL += ",tb1.H2047" + i.ToString("d2") + " as tb1_H2047"
                strSQL += " from HENY08031A as tb1"
                strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                    "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and   tb1.H2043" + i.ToString("d2") + "<>0  and  tb1.HCD between 300 and 887  and  " & _
                    " (select H_ADD from 報告マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " & _
                    " = 1"
                myReader = db.ExecuteSql2(strSQL)

                If myReader.HasRows Then

                    While myReader.Read

                        ' Builds the key the same way as HB36集1, so rows from both source tables
                        ' with the same TCD and HCD share a CHKKEY and are merged in HB36集2.
                        HCD = gﾈﾝﾄﾞ.ToString("yyyy") + "000000" + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + String.Format("{0:000}", myReader("tb1_HCD")) + "71"

                        strSQL2 = "insert into HENY08WK("
                        strSQL2 += "  NENDO"
                        strSQL2 += " ,TUKI"
                        strSQL2 += " ,TCD"
                        strSQL2 += " ,HCD"
                        strSQL2 += " ,DIV"
                        strSQL2 += " ,CHKKEY"
                        strSQL2 += " ,H0001"
                        strSQL2 += " ,H0002"
                        strSQL2 += " ,H0003"
                        strSQL2 += " ,H0004"
                        strSQL2 += " ,H0040"
                        strSQL2 += " ,H0042"
                        strSQL2 += " ,H0043"
                        strSQL2 += " ,H0044"
                        strSQL2 += " ,H0047"
                        strSQL2 += " ,H0048"
                        strSQL2 += ")"
                        strSQL2 += " values("
                        strSQL2 += " '" & SqlText(myReader("tb1_NENDO")) & "'"
                        strSQL2 += ",null"
                        strSQL2 += "," & myReader("tb1_TCD")
                        strSQL2 += "," & myReader("tb1_HCD")
                        strSQL2 += "," & DIV
                        strSQL2 += ",'" & SqlText(HCD) & "'"
                        strSQL2 += ",'" & SqlText(myReader("tb1_H2001")) & "'"
                        strSQL2 += ",'" & SqlText(myReader("tb1_H2002")) & "'"
                        strSQL2 += ",'" & SqlText(myReader("tb1_H2003")) & "'"
                        strSQL2 += ",'" & SqlText(myReader("tb1_H2004")) & "'"
                        strSQL2 += ",'" & SqlText(myReader("tb1_H2040")) & "'"
                        strSQL2 += "," & 0        'H0042
                        strSQL2 += "," & 0        'H0043
                        strSQL2 += "," & myReader("tb1_H2043")    'H0044
                        strSQL2 += "," & 0        'H0047
                        strSQL2 += "," & myReader("tb1_H2047")
                        strSQL2 += ");"

                        db.ExecuteSql(strSQL2)

                    End While

                End If

                ' Releases this pass's reader so the next iteration can open a new one.
                myReader.Dispose()


            Next

            bln = True
            Exit Try

        Catch ex As Exception
            Throw New Exception("HB36集12 " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()

        End Try

        Return bln


    End Function

    ''' <summary>
    ''' Rebuilds HENY08WK2 with one row per distinct NENDO, TCD, HCD, DIV, CHKKEY and H0002 in
    ''' HENY08WK, totalling H0044 and H0048 across all column sets and both source tables.
    ''' </summary>
    Public Function HB36集2() As Boolean

        Dim myReader As OdbcDataReader = Nothing
        Dim bln As Boolean = False
        Dim strSQL As String
        Dim strSQL2 As String
        Dim strSQL3 As String

        strSQL3 = "delete from HENY08WK2"

        strSQL = "select "
        strSQL += " NENDO as tb1_NENDO "
        strSQL += ",TCD   as tb1_TCD "
        strSQL += ",HCD   as tb1_HCD "
        strSQL += ",DIV   as tb1_DIV "
        strSQL += ",CHKKEY   as tb1_CHKKEY "
        strSQL += ",H0002 as tb1_H0002"
        strSQL += ",sum(H0044) as tb1_H0044"
        strSQL += ",sum(H0048) as tb1_H0048"
        strSQL += " from HENY08WK"
        ' Groups on H0002 as well as the key. If sets 01 and 03 of one HCD both carry the same
        ' H0002 with H0044 values 10 and 5, they become one row with 15, while different H0002
        ' values stay as separate rows.
        strSQL += " group by nendo, tcd, hcd, div, chkkey, H0002;"

        Dim H0044 As Decimal = 0
        Dim H0048 As Decimal = 0

        Try

            ' Clearing before reading keeps reruns from stacking duplicate totals.
            db.ExecuteSql(strSQL3)

            myReader = db.ExecuteSql2(strSQL)

            If myReader.HasRows Then

                While myReader.Read

                    H0044 = myReader("tb1_H0044")
                    H0048 = myReader("tb1_H0048")

                    strSQL2 = "insert into HENY08WK2("
                    strSQL2 += "  NENDO"
                    strSQL2 += " ,TUKI"
                    strSQL2 += " ,TCD"
                    strSQL2 += " ,HCD"
                    strSQL2 += " ,DIV"
                    strSQL2 += " ,CHKKEY"
                    strSQL2 += " ,H0001"
                    strSQL2 += " ,H0002"
                    strSQL2 += " ,H0003"
                    strSQL2 += " ,H0004"
                    strSQL2 += " ,H0040"
                    strSQL2 += " ,H0041"
                    strSQL2 += " ,H0042"
                    strSQL2 += " ,H0043"
                    strSQL2 += " ,H0044"
                    strSQL2 += " ,H0045"
                    strSQL2 += " ,H0047"
                    strSQL2 += " ,H0048"
                    strSQL2 += ")"
                    strSQL2 += " values("
                    ' Only the key columns, H0002 and the two sums carry over. TUKI is null, the
                    ' other text columns are blank and the remaining numeric columns are 0.
                    strSQL2 += " '" & SqlText(myReader("tb1_NENDO")) & "'"
                    strSQL2 += ",null"
                    strSQL2 += "," & myReader("tb1_TCD")
                    strSQL2 += "," & myReader("tb1_HCD")
                    strSQL2 += "," & myReader("tb1_DIV")
                    strSQL2 += ",'" & SqlText(myReader("tb1_CHKKEY")) & "'"
                    strSQL2 += ",''"        'H0001
                    strSQL2 += ",'" & SqlText(myReader("tb1_H0002")) & "'"
                    strSQL2 += ",''"
                    strSQL2 += ",''"
                    strSQL2 += ",''"        'H0040
                    strSQL2 += "," & 0        'H0041
                    strSQL2 += "," & 0        'H0042
                    strSQL2 += "," & 0        'H0043
                    strSQL2 += "," & myReader("tb1_H0044")    'H0044
                    strSQL2 += "," & 0        'H0045
                    strSQL2 += "," & 0        'H0047
                    strSQL2 += "," & myReader("tb1_H0048")   'H0048
                    strSQL2 += ");"

                    db.ExecuteSql(strSQL2)

                End While

            End If

            ' As in HB36集1, reaching here means every group was inserted, and failures surface
            ' only as exceptions.
            bln = True

            Exit Try

        Catch ex As Exception
            Throw New Exception("HB36集2 " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()

        End Try

        Return bln

    End Function

    ''' <summary>
    ''' Adds one summary row with HCD 888 and DIV 0 to HB03061 for each distinct NENDO, TCD and
    ''' H0002 in HENY08WK. It reads HENY08WK, not HENY08WK2, and does not clear HB03061, so a second
    ''' run inserts the same rows again.
    ''' </summary>
    Public Function HB36集3() As Boolean

        Dim myReader As OdbcDataReader = Nothing
        Dim bln As Boolean = False
        Dim strSQL As String
        Dim strSQL2 As String
        Dim HCD As Decimal

        strSQL = "select "
        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.H0002 as tb1_H0002"
        strSQL += ",tb1.NENDO  as tb1_NENDO "

        strSQL += " from HENY08WK as tb1"
        ' A GROUP BY with no aggregates acts as DISTINCT over year, TCD and H0002.
        strSQL += " group by tb1.NENDO , tb1.TCD , tb1.H0002;"


        Try

            myReader = db.ExecuteSql2(strSQL)

            If myReader.HasRows Then

                While myReader.Read
                    ' The fixed HCD is numeric, so the {0:000} format in the key renders it as
                    ' "888".
                    HCD = 888

                    strSQL2 = "insert into HB03061("
                    strSQL2 += "  NENDO"
                    strSQL2 += " ,TCD"
                    strSQL2 += " ,HCD"
                    strSQL2 += " ,DIV"
                    strSQL2 += " ,CHKKEY"
                    strSQL2 += " ,HB0001"
                    strSQL2 += " ,HB0002"
                    strSQL2 += " ,HB0010"
                    strSQL2 += " ,HB0011"
                    strSQL2 += " ,HB0012"
                    strSQL2 += " ,HB0013"
                    strSQL2 += " ,HB0014"
                    strSQL2 += ")"
                    strSQL2 += " values("
                    strSQL2 += " '" & SqlText(myReader("tb1_NENDO")) & "'"
                    strSQL2 += "," & myReader("tb1_TCD")
                    strSQL2 += "," & 888
                    strSQL2 += "," & 0
                    ' The key is the first four characters of the NENDO text, "000000", TCD as two
                    ' digits, "888", then H0002 formatted with {0:00}. That format pads a numeric
                    ' 7 to "07" but leaves a string value as it is. NENDO text shorter than four
                    ' characters makes Substring throw, and the Catch wraps that exception.
                    strSQL2 += ",'" & SqlText(myReader("tb1_NENDO").ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", myReader("tb1_TCD")) & String.Format("{0:000}", HCD) & String.Format("{0:00}", myReader("tb1_H0002"))) & "'"
                    strSQL2 += ",''"
                    strSQL2 += ",'" & SqlText(myReader("tb1_H0002")) & "'"
                    ' HB0010 is the result of Refer on 附表大区分, column 大名称, filtered on this NENDO,
                    ' 区分 = 1 and 大CD = H0002, with "" as the last argument. The value is passed
                    ' through SqlText again because it is placed inside quotes.
                    strSQL2 += ",'" & SqlText(Refer("附表大区分", "大名称", "NENDO = '" & SqlText(myReader("tb1_NENDO")) & "'" & " And " & "区分" & " = " & 1 & " And " & "大CD" & " = " & "'" & SqlText(myReader("tb1_H0002")) & "'", "")) & "'"

                    ' HB0011 to HB0014 start at 0.
                    strSQL2 += "," & 0
                    strSQL2 += "," & 0
                    strSQL2 += "," & 0
                    strSQL2 += "," & 0
                    strSQL2 += ");"

                    db.ExecuteSql(strSQL2)

                End While

            End If

            bln = True

            Exit Try

        Catch ex As Exception
            Throw New Exception("HB36集3 " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()

        End Try

        Return bln


    End Function

    ''' <summary>
    ''' Prepares a value for use inside a single-quoted SQL literal. Nothing and DBNull become "",
    ''' and anything else goes through CStr with each ' doubled, so it's becomes it''s. CStr formats
    ''' numbers and dates with the current culture.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then
            Return ""
        End If
        Return CStr(value).Replace("'", "''")
    End Function

End Class
