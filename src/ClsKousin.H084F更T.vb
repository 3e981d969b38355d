' Updates each HENY09F41 row whose NENDO, TCD and HCD match the globals gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, using a code looked up through Refer in 地単コード. The row's DIV picks which CD1 or
' CD2 column is read; the result fills H0001 whole and H0002 to H0004 in two-character slices.
' H0017 is set from a Refer2 lookup in 附表事業名 keyed by that code, passed through cm.Round. One
' UPDATE is sent per row through db.ExecuteSql while the reader from db.ExecuteSql2 stays open,
' and the reader is disposed whether or not an error occurs.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc

Partial Public Class ClsKousin

    Public Function H084F更T() As Boolean

        ' Starts as Nothing so the Finally block can tell whether ExecuteSql2 returned a reader
        ' before disposing it.
        Dim rs_h084f As OdbcDataReader = Nothing

        ' Set True only after the loop finishes; because the Catch block rethrows, the function
        ' either returns True or throws.
        Dim ret As Boolean = False

        Dim sql As String = "select "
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
        sql += " from HENY09F41 as tb1"

        ' NENDO is quoted as text while TCD and HCD are inserted unquoted, so those two values
        ' must be numeric for the query to parse.
        sql += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString

        Try

            rs_h084f = db.ExecuteSql2(sql)

            ' With no matching rows nothing is updated, and the function still returns True.
            If rs_h084f.HasRows Then

                While rs_h084f.Read()

                    ' DIV is compared as text, so it must be two-digit zero-padded. Each nine-wide
                    ' range from 01 to 36 alternates between CD1 and CD2, with offsets 0, 9, 18
                    ' and 27. Any other value gives an empty code.
                    Dim wk地単コード As String = If(rs_h084f("tb1_DIV") >= "01" And rs_h084f("tb1_DIV") <= "09" = True, Refer("地単コード", "CD1" & Format(rs_h084f("tb1_DIV") - 0, "00"), "NENDO = '" & rs_h084f("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs_h084f("tb1_TCD") & " And " & "HCD" & " = " & rs_h084f("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "4"),
                                    If(rs_h084f("tb1_DIV") >= "10" And rs_h084f("tb1_DIV") <= "18" = True, Refer("地単コード", "CD2" & Format(rs_h084f("tb1_DIV") - 9, "00"), "NENDO = '" & rs_h084f("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs_h084f("tb1_TCD") & " And " & "HCD" & " = " & rs_h084f("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "4"),
                                    If(rs_h084f("tb1_DIV") >= "19" And rs_h084f("tb1_DIV") <= "27" = True, Refer("地単コード", "CD1" & Format(rs_h084f("tb1_DIV") - 18, "00"), "NENDO = '" & rs_h084f("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs_h084f("tb1_TCD") & " And " & "HCD" & " = " & rs_h084f("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "4"),
                                    If(rs_h084f("tb1_DIV") >= "28" And rs_h084f("tb1_DIV") <= "36" = True, Refer("地単コード", "CD2" & Format(rs_h084f("tb1_DIV") - 27, "00"), "NENDO = '" & rs_h084f("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs_h084f("tb1_TCD") & " And " & "HCD" & " = " & rs_h084f("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "4"), ""))))

                    sql = "UPDATE HENY09F41 SET "

                    ' Uses the same nested DIV choice and Refer arguments as wk地単コード. For DIV
                    ' "12", the second branch reads column "CD2" & Format(12 - 9, "00") = "CD203";
                    ' for "20", the third branch reads "CD102".
                    sql += " H0001 = " & " '" & If(rs_h084f("tb1_DIV") >= "01" And rs_h084f("tb1_DIV") <= "09" = True, Refer("地単コード", "CD1" & Format(rs_h084f("tb1_DIV") - 0, "00"), "NENDO = '" & rs_h084f("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs_h084f("tb1_TCD") & " And " & "HCD" & " = " & rs_h084f("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "4"),
                                    If(rs_h084f("tb1_DIV") >= "10" And rs_h084f("tb1_DIV") <= "18" = True, Refer("地単コード", "CD2" & Format(rs_h084f("tb1_DIV") - 9, "00"), "NENDO = '" & rs_h084f("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs_h084f("tb1_TCD") & " And " & "HCD" & " = " & rs_h084f("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "4"),
                                    If(rs_h084f("tb1_DIV") >= "19" And rs_h084f("tb1_DIV") <= "27" = True, Refer("地単コード", "CD1" & Format(rs_h084f("tb1_DIV") - 18, "00"), "NENDO = '" & rs_h084f("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs_h084f("tb1_TCD") & " And " & "HCD" & " = " & rs_h084f("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "4"),
                                    If(rs_h084f("tb1_DIV") >= "28" And rs_h084f("tb1_DIV") <= "36" = True, Refer("地単コード", "CD2" & Format(rs_h084f("tb1_DIV") - 27, "00"), "NENDO = '" & rs_h084f("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs_h084f("tb1_TCD") & " And " & "HCD" & " = " & rs_h084f("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "4"), "")))) & "'"

                    ' Characters 1-6 give three two-digit parts. For example, "112233" gives 11,
                    ' 22 and 33. A shorter or empty code gives shorter or empty parts.
                    sql += ",H0002 = " & " '" & Mid(wk地単コード, 1, 2) & "'"

                    sql += ",H0003 = " & " '" & Mid(wk地単コード, 3, 2) & "'"

                    sql += ",H0004 = " & " '" & Mid(wk地単コード, 5, 2) & "'"

                    ' Looks up 調整率 in 附表事業名 where 区分 is 1 and CD equals the derived code, then
                    ' passes four decimal places and MidpointRounding.ToEven to cm.Round; the
                    ' result is inserted unquoted.
                    sql += ",H0017 = " & " " & cm.Round(Refer2("附表事業名", "調整率", "NENDO = '" & rs_h084f("tb1_NENDO") & "'" & " And " & "区分" & " = " & "1" & " And " & "CD" & " = " & "'" & wk地単コード & "'", ""), 4, MidpointRounding.ToEven)

                    ' PKSEQ comes from the row just read, so each UPDATE targets that row alone.
                    sql += " where PKSEQ = " & rs_h084f("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sql)

                End While

            End If

            ret = True

        Catch ex As Exception
            ' Prefixes the method name to the message and keeps the original exception as the
            ' inner exception.
            Throw New Exception("H084F更T " & ex.Message, ex)
        Finally
            If rs_h084f IsNot Nothing Then
                rs_h084f.Dispose()
            End If
        End Try

        Return ret

    End Function

End Class
