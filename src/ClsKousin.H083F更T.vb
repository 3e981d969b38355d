' Rewrites the H0001–H0004 and H0017 columns of every HENY09F31 row that matches the year,
' prefecture number and insurer number held in globals. For each row, DIV picks a column of 地単コード.
' The value found there becomes H0001 and is split into H0002–H0004. Its 調整率 in 附表事業名 becomes
' H0017. Each row is updated by PKSEQ while the reader is still open, and any failure is rethrown
' with the method name in front.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Math
Imports System.Data.Odbc

Partial Public Class ClsKousin

    Public Function H083F更T() As Boolean
        Dim rs As Odbc.OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        Dim sql As String = "select "
        sql = sql + " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql + ",tb1.H0001 as tb1_H0001"
        sql = sql + ",tb1.DIV as tb1_DIV"
        sql = sql + ",tb1.NENDO as tb1_NENDO"
        sql = sql + ",tb1.TCD as tb1_TCD"
        sql = sql + ",tb1.HCD as tb1_HCD"
        sql = sql + ",tb1.H0002 as tb1_H0002"
        sql = sql + ",tb1.H0003 as tb1_H0003"
        sql = sql + ",tb1.H0004 as tb1_H0004"
        sql = sql + ",tb1.H0017 as tb1_H0017"
        sql = sql + " from HENY09F31 as tb1"
        ' NENDO is compared as a quoted string, while TCD and HCD are written in unquoted, as
        ' numbers.
        sql = sql + "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                  & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                  & "  and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        Try
            rs = db.ExecuteSql2(sql)
            If rs.HasRows() = True Then

                ' Every matching row is processed in turn until Read returns False.
                Do Until rs.Read() <> True
                    ' DIV is checked against ranges as a two-character string, then converted to a
                    ' number for the subtraction, which Option Strict Off allows. DIV "12" falls
                    ' in 10–18, and 12 - 9 = 3 gives column CD203. DIV "21" gives 21 - 18 = 3, so
                    ' CD103. A DIV outside 01–36 leaves tb empty. The lookup is limited to the
                    ' same NENDO, TCD and HCD, with HJKBN = 1 and DIV = 3.
                    Dim tb As String = If(rs("tb1_DIV") >= "01" And rs("tb1_DIV") <= "09", Refer("地単コード", "CD1" & Format(rs("tb1_DIV") - 0, "00"), "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "3", ""), If(rs("tb1_DIV") >= "10" And rs("tb1_DIV") <= "18", Refer("地単コード", "CD2" & Format(rs("tb1_DIV") - 9, "00"), "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "3", ""), If(rs("tb1_DIV") >= "19" And rs("tb1_DIV") <= "27", Refer("地単コード", "CD1" & Format(rs("tb1_DIV") - 18, "00"), "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "3", ""), If(rs("tb1_DIV") >= "28" And rs("tb1_DIV") <= "36", Refer("地単コード", "CD2" & Format(rs("tb1_DIV") - 27, "00"), "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "3", ""), ""))))
                    Dim upSql As String

                    upSql = "UPDATE HENY09F31 SET "
                    ' H0001 runs the same lookup that produced tb once more.
                    upSql = upSql + " H0001 =  '" & If(rs("tb1_DIV") >= "01" And rs("tb1_DIV") <= "09", Refer("地単コード", "CD1" & Format(rs("tb1_DIV") - 0, "00"), "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "3", ""), If(rs("tb1_DIV") >= "10" And rs("tb1_DIV") <= "18", Refer("地単コード", "CD2" & Format(rs("tb1_DIV") - 9, "00"), "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "3", ""), If(rs("tb1_DIV") >= "19" And rs("tb1_DIV") <= "27", Refer("地単コード", "CD1" & Format(rs("tb1_DIV") - 18, "00"), "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "3", ""), If(rs("tb1_DIV") >= "28" And rs("tb1_DIV") <= "36", Refer("地単コード", "CD2" & Format(rs("tb1_DIV") - 27, "00"), "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs("tb1_TCD") & " And " & "HCD" & " = " & rs("tb1_HCD") & " And " & "HJKBN" & " = " & "1" & " And " & "DIV" & " = " & "3", ""), "")))) & "'"
                    ' Characters 1–6 of tb become three two-digit segments. A shorter or empty tb
                    ' yields shorter or empty segments.
                    upSql = upSql + ",H0002 =  '" & Mid(tb, 1, 2) & "'"
                    upSql = upSql + ",H0003 =  '" & Mid(tb, 3, 2) & "'"
                    upSql = upSql + ",H0004 =  '" & Mid(tb, 5, 2) & "'"
                    ' The rate is found by this row's NENDO, with 区分 = 1 and CD equal to tb. It is
                    ' rounded to four decimals, and MidpointRounding.ToEven is passed for ties.
                    upSql = upSql + ",H0017 =  " & cm.Round(Refer2("附表事業名", "調整率", "NENDO = '" & rs("tb1_NENDO") & "'" & " And " & "区分" & " = " & "1" & " And " & "CD" & " = " & "'" & tb & "'", ""), 4, MidpointRounding.ToEven)
                    ' PKSEQ limits each update to the row just read.
                    upSql += " where PKSEQ = " & rs("tb1_PKSEQ") & ";"
                    db.ExecuteSql(upSql)
                Loop
            End If

            ' A query that returns no rows also gives True.
            rtn = True

        Catch ex As Exception
            ' The original exception is kept as the inner exception.
            Throw New Exception("H083F更T " & ex.Message, ex)
        Finally
            ' The reader is disposed on success and on failure alike.
            If rs IsNot Nothing Then rs.Dispose()
        End Try

        Return rtn

    End Function

End Class
