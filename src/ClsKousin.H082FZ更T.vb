' Recomputes the code fields and rate of each HENY092F21 row for the current NENDO and the two
' global numbers. Rows are read with a reader, and while it stays open each row is updated by its
' PKSEQ. For each row a code is picked from 地単コード by DIV, split into three two-character parts,
' and used as the key of a 附表事業名 lookup for H0017. The function returns True once all rows are
' processed, and any failure is rethrown with the function name in front.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc
Partial Public Class ClsKousin

    ''' <summary>
    ''' H082FZ更に基づき更新処理を行う
    ''' </summary>
    ''' <returns>成否</returns>
    ''' <remarks></remarks>
    Public Function H082FZ更T() As Boolean
        Dim or_reader As OdbcDataReader = Nothing
        Dim WW_SQL As String = ""

        H082FZ更T = False

        WW_SQL = "select "
        WW_SQL += " tb1.PKSEQ as tb1_PKSEQ"
        WW_SQL += ",tb1.H0001 as tb1_H0001"
        WW_SQL += ",tb1.DIV as tb1_DIV"
        WW_SQL += ",tb1.NENDO as tb1_NENDO"
        WW_SQL += ",tb1.TCD as tb1_TCD"
        WW_SQL += ",tb1.HCD as tb1_HCD"
        WW_SQL += ",tb1.H0002 as tb1_H0002"
        WW_SQL += ",tb1.H0003 as tb1_H0003"
        WW_SQL += ",tb1.H0004 as tb1_H0004"
        WW_SQL += ",tb1.H0017 as tb1_H0017"
        WW_SQL += " from HENY092F21 as tb1"
        ' NENDO is quoted as text, but TCD and HCD are placed unquoted, so those globals must hold
        ' values that read as numbers in SQL.
        WW_SQL += "  where tb1.NENDO = " & " " & "'" & gﾈﾝﾄﾞ & "'" _
                & " " & " and  tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ _
                & " " & " and  tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        Try
            or_reader = db.ExecuteSql2(WW_SQL)
            ' With no matching rows nothing is updated and the function still returns True.
            If or_reader.HasRows Then
                Do Until or_reader.Read = False

                    ' DIV 01-15 gives column CD1 with number DIV, 16-30 gives CD2 with DIV-15,
                    ' 31-45 gives CD1 with DIV-30, and 46-60 gives CD2 with DIV-45, padded to two
                    ' digits. So DIV 17 gives CD202 and DIV 33 gives CD103, while other values
                    ' give an empty code. Every lookup filters by the row's NENDO, TCD and HCD
                    ' with HJKBN 1 and DIV 5.
                    Dim 値郡名称 As String
                    値郡名称 = If((or_reader("tb1_DIV")) >= "01" And (or_reader("tb1_DIV") <= "15"), Refer("地単コード", "CD1" & Format(or_reader("tb1_DIV") - 0, "00"), "NENDO = '" & or_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & or_reader("tb1_TCD") & " And " & "HCD" & " = " & or_reader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "5"), If((or_reader("tb1_DIV")) >= "16" And (or_reader("tb1_DIV") <= "30"), Refer("地単コード", "CD2" & Format(or_reader("tb1_DIV") - 15, "00"), "NENDO = '" & or_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & or_reader("tb1_TCD") & " And " & "HCD" & " = " & or_reader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "5"), If((or_reader("tb1_DIV")) >= "31" And (or_reader("tb1_DIV") <= "45"), Refer("地単コード", "CD1" & Format(or_reader("tb1_DIV") - 30, "00"), "NENDO = '" & or_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & or_reader("tb1_TCD") & " And " & "HCD" & " = " & or_reader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "5"), If((or_reader("tb1_DIV")) >= "46" And (or_reader("tb1_DIV") <= "60"), Refer("地単コード", "CD2" & Format(or_reader("tb1_DIV") - 45, "00"), "NENDO = '" & or_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & or_reader("tb1_TCD") & " And " & "HCD" & " = " & or_reader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "5"), ""))))

                    WW_SQL = "UPDATE HENY092F21 SET "
                    ' Repeats the selection above in full rather than reusing 値郡名称, so a change to
                    ' any range must be made in both places.
                    WW_SQL += " H0001 = " + " " & "'" & If((or_reader("tb1_DIV")) >= "01" And (or_reader("tb1_DIV") <= "15"), Refer("地単コード", "CD1" & Format(or_reader("tb1_DIV") - 0, "00"), "NENDO = '" & or_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & or_reader("tb1_TCD") & " And " & "HCD" & " = " & or_reader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "5"), If((or_reader("tb1_DIV")) >= "16" And (or_reader("tb1_DIV") <= "30"), Refer("地単コード", "CD2" & Format(or_reader("tb1_DIV") - 15, "00"), "NENDO = '" & or_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & or_reader("tb1_TCD") & " And " & "HCD" & " = " & or_reader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "5"), If((or_reader("tb1_DIV")) >= "31" And (or_reader("tb1_DIV") <= "45"), Refer("地単コード", "CD1" & Format(or_reader("tb1_DIV") - 30, "00"), "NENDO = '" & or_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & or_reader("tb1_TCD") & " And " & "HCD" & " = " & or_reader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "5"), If((or_reader("tb1_DIV")) >= "46" And (or_reader("tb1_DIV") <= "60"), Refer("地単コード", "CD2" & Format(or_reader("tb1_DIV") - 45, "00"), "NENDO = '" & or_reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & or_reader("tb1_TCD") & " And " & "HCD" & " = " & or_reader("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "5"), "")))) & "'"
                    ' The code's characters 1-6 give its three parts, so "010203" gives 01, 02 and
                    ' 03. A shorter or empty code gives shorter or empty parts.
                    WW_SQL += ",H0002 = " + " " & "'" & Mid(値郡名称, 1, 2) & "'"
                    WW_SQL += ",H0003 = " + " " & "'" & Mid(値郡名称, 3, 2) & "'"
                    WW_SQL += ",H0004 = " + " " & "'" & Mid(値郡名称, 5, 2) & "'"
                    ' The code is the CD key, with 区分 1 and the row's NENDO, for 調整率 in 附表事業名. The
                    ' result is passed to cm.Round with 4 and MidpointRounding.ToEven and written
                    ' unquoted.
                    WW_SQL += ",H0017 = " + " " & "" & cm.Round(Refer2("附表事業名", "調整率", "NENDO = '" & or_reader("tb1_NENDO") & "'" & " And " & "区分" & " = " & "1" & " And " & "CD" & " = " & "'" & 値郡名称 & "'", ""), 4, MidpointRounding.ToEven) & ""
                    WW_SQL += " where PKSEQ = " & or_reader("tb1_PKSEQ") & ";"
                    db.ExecuteSql(WW_SQL)
                Loop
            End If

            H082FZ更T = True
            Exit Function
        Catch ex As Exception
            ' The caught exception is kept as the inner exception, so callers see both the
            ' function name and the cause.
            Throw New Exception("H082FZ更T " & ex.Message, ex)
        Finally
            'Readerクローズ
            If or_reader IsNot Nothing Then
                ' Runs after Exit Function and after the rethrow, so the reader is released on
                ' success and failure alike.
                or_reader.Dispose()
            End If
        End Try

    End Function

End Class
