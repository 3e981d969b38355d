' Recomputes total columns on HENY08012 rows for the current NENDO and TCD, row by row. The select
' picks the rows, and for each row Refer2 fetches matching values from HENY08011 and HENY071 by
' the same NENDO, TCD and HCD. These are added to the row's own H3 and H4 columns, and an UPDATE
' keyed on PKSEQ writes the sums back. Option Strict Off lets the Object fields from the reader be
' joined with & into the SQL strings.
Option Strict Off
Imports SELNETIX.ClsSub
Imports System.Data.Odbc

Partial Public Class ClsKousin

#Region "HENY071"

    'モード:調定積上表（前期高齢者医療給付費等）
    Function H0701更5(ByVal gikbn1 As Integer) As Boolean

        Dim myReader As OdbcDataReader = Nothing
        ' The H1 and H2 values come from HENY08011; the H3 and H4 values come from the current
        ' HENY08012 row.
        Dim H1181, H2181, H3181, H4181 As Decimal
        Dim H1183, H2183, H3183, H4183 As Decimal
        Dim H1187, H2187, H3187, H4187 As Decimal
        Dim sq As String
        ' The function only returns when it succeeds, because every failure is rethrown, so False
        ' is never seen by callers.
        H0701更5 = False

        sq = "select "
        '主キー
        sq += " tb1.PKSEQ as tb1_PKSEQ"
        sq += ",tb1.NENDO as tb1_NENDO"
        sq += ",tb1.TUKI as tb1_TUKI"
        sq += ",tb1.TCD as tb1_TCD"
        sq += ",tb1.HCD as tb1_HCD"
        sq += ",tb1.DIV as tb1_DIV"
        sq += ",tb1.CHKKEY as tb1_CHKKEY"

        sq += ",tb1.H3181 as tb1_H3181"
        sq += ",tb1.H3183 as tb1_H3183"
        sq += ",tb1.H3187 as tb1_H3187"
        sq += ",tb1.H4181 as tb1_H4181"
        sq += ",tb1.H4183 as tb1_H4183"
        sq += ",tb1.H4187 as tb1_H4187"

        sq += ",tb1.H4201 as tb1_H4201"
        sq += ",tb1.H4203 as tb1_H4203"
        sq += ",tb1.H4207 as tb1_H4207"

        sq += ",tb1.H1191 as tb1_H1191"
        sq += ",tb1.H2191 as tb1_H2191"
        sq += ",tb1.H3191 as tb1_H3191"
        sq += ",tb1.H4191 as tb1_H4191"
        sq += ",tb1.H5191 as tb1_H5191"

        ' The HCD filter depends on gikbn1. With 0, only the HCD equal to gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ matches.
        ' With 1, every HCD whose 保険者マスタ SEL is 1 matches. Any other value matches no rows. Both
        ' branches are also limited to HCD 300 to 887.
        sq += " from HENY08012 as tb1"

        ' Where

        sq += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " &
              " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
              " " & " and " & " ((tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)" &
              " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))" &
              " " & " and " & " tb1.HCD between 300 and 887 "

        Try

            myReader = db.ExecuteSql2(sq)
            If myReader.HasRows Then
                While myReader.Read
                    ' Each lookup uses the current row's NENDO, TCD and HCD, so HENY08011 figures
                    ' line up with the row being updated.
                    H1181 = Refer2("HENY08011", "H1181", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    H1183 = Refer2("HENY08011", "H1183", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    H1187 = Refer2("HENY08011", "H1187", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    H2181 = Refer2("HENY08011", "H2181", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    H2183 = Refer2("HENY08011", "H2183", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    H2187 = Refer2("HENY08011", "H2187", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")

                    ' A DBNull in any of these columns makes CDec throw, which stops the whole run
                    ' through the Catch.
                    H3181 = CDec(myReader("tb1_H3181"))
                    H3183 = CDec(myReader("tb1_H3183"))
                    H3187 = CDec(myReader("tb1_H3187"))
                    H4181 = CDec(myReader("tb1_H4181"))
                    H4183 = CDec(myReader("tb1_H4183"))
                    H4187 = CDec(myReader("tb1_H4187"))


                    Dim H0351, H0352, H0353, H0354 As Decimal
                    ' The four HENY071 values are copied as they are and also summed for H5191.
                    H0351 = Refer2("HENY071", "H0351", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    H0352 = Refer2("HENY071", "H0352", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    H0353 = Refer2("HENY071", "H0353", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")
                    H0354 = Refer2("HENY071", "H0354", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD"), "")


                    sq = "UPDATE HENY08012 SET "
                    ' Each total adds four parts, for example 10 + 20 + 30 + 40 gives 100 for
                    ' H4201.
                    sq += " H4201 =  " & (H1181 + H2181 + H3181 + H4181)
                    sq += ",H4203 =  " & (H1183 + H2183 + H3183 + H4183)
                    sq += ",H4207 =  " & ((H1187 + H2187 + H3187 + H4187))

                    sq += ",H1191 =  " & (H0351)
                    sq += ",H2191 =  " & (H0352)
                    sq += ",H3191 =  " & (H0353)
                    sq += ",H4191 =  " & (H0354)
                    sq += ",H5191 =  " & (H0351 + H0352 + H0353 + H0354)

                    ' Keying on PKSEQ makes the update change only the row that was just read.
                    sq += " where PKSEQ =" & " " & myReader("tb1_PKSEQ") & ";"

                    db.ExecuteSql(sq)

                End While
            End If

            ' This is also reached when no rows matched, so an empty selection still counts as
            ' success.
            H0701更5 = True

        Catch ex As Exception
            ' The function name is prefixed to the message, and the original exception is kept as
            ' the inner exception.
            Throw New Exception("H0701更5 " & ex.Message, ex)
        Finally
            ' The reader is disposed whether the loop finished or threw.
            If myReader IsNot Nothing Then
                myReader.Dispose()
            End If
        End Try

    End Function

#End Region


End Class
