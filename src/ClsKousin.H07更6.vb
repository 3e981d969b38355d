' Recalculates four summary columns of table HENY08003 for the current year and prefecture. It
' selects the matching rows, then issues one UPDATE per row while the reader is still open. Each
' UPDATE fills H1221 to H4221 from four other tables, matched on that row's NENDO, TCD and HCD.
' Callers get True or an exception, never False, because the catch rethrows.
Option Strict Off

Partial Public Class ClsKousin

    Public Function H07更6(gikbn1 As Integer) As Boolean

        Dim dr As Odbc.OdbcDataReader = Nothing
        H07更6 = False

        Dim sql As String = "select "
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & ",tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql & ",tb1.H1221 as tb1_H1221"
        sql = sql & ",tb1.H2221 as tb1_H2221"
        sql = sql & ",tb1.H3221 as tb1_H3221"
        sql = sql & ",tb1.H4221 as tb1_H4221"
        sql = sql & " from HENY08003 as tb1"
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql = sql & " and "
        sql = sql & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        sql = sql & " and "
        ' gikbn1 is pasted in as a literal: 0 reduces the second branch to "0= 1", so only the HCD
        ' in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ matches; 1 selects every HCD whose 保険者マスタ SEL is 1; any other value
        ' matches nothing and still returns True.
        sql = sql & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1)) "
        sql = sql & " and "
        ' This HCD range of 1 to 299 applies in both modes.
        sql = sql & " tb1.HCD between 001 and 299 "

        Try
            dr = db.ExecuteSql2(sql)

            If dr.HasRows Then
                While dr.Read

                    sql = "UPDATE HENY08003 SET "
                    ' Each column takes the value Refer2 gives for H0063+H0123 from its own table,
                    ' keyed by this row's NENDO, TCD and HCD.
                    sql = sql & " H1221 =  " & Refer2("HENY091", "H0063+H0123", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    sql = sql & ",H2221 =  " & Refer2("HENY0912", "H0063+H0123", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")  '外来
                    sql = sql & ",H3221 =  " & Refer2("HENY0913", "H0063+H0123", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")  '支払
                    sql = sql & ",H4221 =  " & Refer2("HENY0914", "H0063+H0123", "NENDO = '" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")  '総数
                    ' PKSEQ limits the update to the row just read.
                    sql += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sql)

                End While
            End If

            H07更6 = True

        Catch ex As Exception
            ' The function name is prefixed to the message, and the original exception is kept as
            ' the inner one.
            Throw New Exception("H07更6 " + ex.Message, ex)
        Finally
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        Exit Function
    End Function

End Class
