' For the year, TCD and HCD held in gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, this code reads the
' matching HENY09F21 rows and rewrites each one in place. For each row it uses Refer to look up a
' code in 地単コード, in a column chosen from DIV. It stores that code whole in H0001 and split into
' H0002 to H0004. The code is also the key for a Refer2 lookup in 附表事業名, and the 調整率 found there
' goes into H0017. Each row gets its own UPDATE, keyed by PKSEQ and sent through db.ExecuteSql
' while the reader from db.ExecuteSql2 is still open. Option Strict Off lets the reader's Object
' values be compared with strings and subtracted as numbers without casts.
Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' The function returns True once every matching row has been processed, and also when no rows
    ''' match. Any failure is rethrown, so it never returns False.
    ''' </summary>
    Public Function H082F更T() As Boolean
        Dim OdbcReader As OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        Dim sql As String
        sql = "select "
        sql += " tb1.PKSEQ as tb1_PKSEQ"
        sql += ",tb1.H0001 as tb1_H0001"
        sql += ",tb1.DIV as tb1_DIV"
        sql += ",tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.H0002 as tb1_H0002"
        sql += ",tb1.H0003 as tb1_H0003"
        sql += ",tb1.H0004 as tb1_H0004"
        sql += ",tb1.H0017 as tb1_H0017"
        sql += " from HENY09F21 as tb1"
        ' NENDO is compared as quoted text, but TCD and HCD are inserted unquoted, so those two
        ' must hold numeric values for the SQL to parse.
        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
               "  and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        Try
            OdbcReader = db.ExecuteSql2(sql)

            If OdbcReader.HasRows() = True Then
                Do While OdbcReader.Read()
                    ' DIV must be two-digit text such as "01". The ranges 01-15, 16-30, 31-45 and
                    ' 46-60 alternate between CD1 and CD2 with offsets 00, 15, 30 and 45, so DIV
                    ' "17" reads column CD202. Any DIV outside 01-60 gives an empty code.
                    Dim bango As String = If((OdbcReader("tb1_DIV") >= "01") And (OdbcReader("tb1_DIV") <= "15") = True, Refer("地単コード", "CD1" & Format(OdbcReader("tb1_DIV") - 0, "00"), "NENDO = '" & OdbcReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & OdbcReader("tb1_TCD") & " And " & "HCD" & " = " & OdbcReader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "2", ""),
                                             If((OdbcReader("tb1_DIV") >= "16") And (OdbcReader("tb1_DIV") <= "30") = True, Refer("地単コード", "CD2" & Format(OdbcReader("tb1_DIV") - 15, "00"), "NENDO = '" & OdbcReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & OdbcReader("tb1_TCD") & " And " & "HCD" & " = " & OdbcReader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "2", ""),
                                             If((OdbcReader("tb1_DIV") >= "31") And (OdbcReader("tb1_DIV") <= "45") = True, Refer("地単コード", "CD1" & Format(OdbcReader("tb1_DIV") - 30, "00"), "NENDO = '" & OdbcReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & OdbcReader("tb1_TCD") & " And " & "HCD" & " = " & OdbcReader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "2", ""),
                                             If((OdbcReader("tb1_DIV") >= "46") And (OdbcReader("tb1_DIV") <= "60") = True, Refer("地単コード", "CD2" & Format(OdbcReader("tb1_DIV") - 45, "00"), "NENDO = '" & OdbcReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & OdbcReader("tb1_TCD") & " And " & "HCD" & " = " & OdbcReader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "2", ""), ""))))

                    Dim sqlU As String

                    sqlU = "UPDATE HENY09F21 SET "

                    ' H0001 repeats the same range selection and Refer call that produced bango,
                    ' so it gets the same code. Any change to the lookup must be made in both
                    ' places to keep them equal.
                    sqlU += " H0001 =  '" & If((OdbcReader("tb1_DIV") >= "01") And (OdbcReader("tb1_DIV") <= "15") = True, Refer("地単コード", "CD1" & Format(OdbcReader("tb1_DIV") - 0, "00"), "NENDO = '" & OdbcReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & OdbcReader("tb1_TCD") & " And " & "HCD" & " = " & OdbcReader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "2", ""),
                                           If((OdbcReader("tb1_DIV") >= "16") And (OdbcReader("tb1_DIV") <= "30") = True, Refer("地単コード", "CD2" & Format(OdbcReader("tb1_DIV") - 15, "00"), "NENDO = '" & OdbcReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & OdbcReader("tb1_TCD") & " And " & "HCD" & " = " & OdbcReader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "2", ""),
                                           If((OdbcReader("tb1_DIV") >= "31") And (OdbcReader("tb1_DIV") <= "45") = True, Refer("地単コード", "CD1" & Format(OdbcReader("tb1_DIV") - 30, "00"), "NENDO = '" & OdbcReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & OdbcReader("tb1_TCD") & " And " & "HCD" & " = " & OdbcReader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "2", ""),
                                           If((OdbcReader("tb1_DIV") >= "46") And (OdbcReader("tb1_DIV") <= "60") = True, Refer("地単コード", "CD2" & Format(OdbcReader("tb1_DIV") - 45, "00"), "NENDO = '" & OdbcReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & OdbcReader("tb1_TCD") & " And " & "HCD" & " = " & OdbcReader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "2", ""), "")))) & "'"
                    ' The three parts are cut from the first character. With "ABCDEF", H0002 = "AB",
                    ' H0003 = "CD" and H0004 = "EF". A shorter or empty code gives shorter or empty
                    ' parts.
                    sqlU += ",H0002 =  '" & Mid(bango, 1, 2) & "'"
                    sqlU += ",H0003 =  '" & Mid(bango, 3, 2) & "'"
                    sqlU += ",H0004 =  '" & Mid(bango, 5, 2) & "'"
                    ' The 附表事業名 lookup filters on 区分 = 1 and on CD equal to the whole code in
                    ' quotes. Its result is passed to cm.Round with 4 and MidpointRounding.ToEven
                    ' and written unquoted, so H0017 receives it as a number.
                    sqlU += ",H0017 =  " & cm.Round(Refer2("附表事業名", "調整率", "NENDO = '" & OdbcReader("tb1_NENDO") & "'" & " And " & "区分" & " = " & "1" & " And " & "CD" & " = " & "'" & bango & "'", ""), 4, MidpointRounding.ToEven)
                    ' Each UPDATE targets only the row whose PKSEQ came from the same record that
                    ' supplied DIV, NENDO, TCD and HCD.
                    sqlU += " where PKSEQ = " & OdbcReader("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sqlU)
                Loop
            End If

            rtn = True

            Return rtn
        Catch ex As Exception
            ' The new message starts with the method name, and the original exception is kept as
            ' InnerException.
            Throw New Exception("H082F更T " & ex.Message, ex)
        Finally
            ' This runs on success and on failure. The Nothing check covers the case where
            ' ExecuteSql2 threw before a reader was assigned.
            If OdbcReader IsNot Nothing Then
                OdbcReader.Dispose()
            End If
        End Try
    End Function

End Class
