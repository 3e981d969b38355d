' Recomputes the summary columns of every HENY08022 row that matches the current year and
' prefecture code and falls in the 300–887 insurer range. For each row it reads six values from
' HENY08021 and four from HENY072 with Refer2, keyed on the row's NENDO, TCD and HCD. It combines
' them with the row's own H3/H4 columns and writes the results back by PKSEQ. Each row is updated
' while the reader is still open. The method returns True only after every row has been processed.
Imports System.Data.Odbc

Partial Public Class ClsKousin


#Region "H07 負担金変更ＣＳＶ"

#Region "H07 情報取込み"
    ''' <summary>
    ''' gikbn1 chooses the scope: 0 limits the update to the single insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1
    ''' takes every insurer whose 保険者マスタ SEL is 1. Any other value matches no rows, so the method
    ''' returns True without updating anything.
    ''' </summary>
    Public Function H0702更5(gikbn1 As Integer) As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim SQLupd As String
        Dim SQL As String = ""
        H0702更5 = False
        SQL = "select "
        SQL = SQL & " tb1.PKSEQ as tb1_PKSEQ"
        SQL = SQL & ",tb1.NENDO as tb1_NENDO"
        SQL = SQL & ",tb1.TUKI as tb1_TUKI"
        SQL = SQL & ",tb1.TCD as tb1_TCD"
        SQL = SQL & ",tb1.HCD as tb1_HCD"
        SQL = SQL & ",tb1.DIV as tb1_DIV"
        SQL = SQL & ",tb1.CHKKEY as tb1_CHKKEY"
        SQL = SQL & ",tb1.H3181 as tb1_H3181"
        SQL = SQL & ",tb1.H3183 as tb1_H3183"
        SQL = SQL & ",tb1.H3187 as tb1_H3187"
        SQL = SQL & ",tb1.H4181 as tb1_H4181"
        SQL = SQL & ",tb1.H4183 as tb1_H4183"
        SQL = SQL & ",tb1.H4187 as tb1_H4187"
        SQL = SQL & ",tb1.H4201 as tb1_H4201"
        SQL = SQL & ",tb1.H4203 as tb1_H4203"
        SQL = SQL & ",tb1.H4207 as tb1_H4207"
        SQL = SQL & ",tb1.H1191 as tb1_H1191"
        SQL = SQL & ",tb1.H2191 as tb1_H2191"
        SQL = SQL & ",tb1.H3191 as tb1_H3191"
        SQL = SQL & ",tb1.H4191 as tb1_H4191"
        SQL = SQL & ",tb1.H5191 as tb1_H5191"
        SQL = SQL & " from HENY08022 as tb1"
        ' gikbn1 is compared inside the SQL itself, so each OR branch switches on or off as a
        ' whole. For example, with gikbn1 = 1, "1 = 0" is false and only the SEL = 1 branch can
        ' match.
        SQL = SQL & "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " ((tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " " & "= 0)" & " or " & " ( " & "(select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD" & ") " & " = 1" & " " & " and " & "  " & gikbn1.ToString & "= 1)) " & " and " & " tb1.HCD between 300 and 887 "
        '(HCDが300～887の場合) and ((@kbn1:0)又は(SEL=1 and @kbn1:1)
        Try
            dr = db.ExecuteSql2(SQL)
            ' When no rows match, nothing is written, but the method still reports success.
            If dr.HasRows Then
                While dr.Read
                    ' These six lookups all use the same NENDO/TCD/HCD key, so they read the same
                    ' HENY08021 row one column at a time.
                    Dim H1181 As Decimal = Refer2("HENY08021", "H1181", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim H1183 As Decimal = Refer2("HENY08021", "H1183", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim H1187 As Decimal = Refer2("HENY08021", "H1187", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim H2181 As Decimal = Refer2("HENY08021", "H2181", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim H2183 As Decimal = Refer2("HENY08021", "H2183", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim H2187 As Decimal = Refer2("HENY08021", "H2187", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    ' CDec on a DBNull column throws, which ends the loop through the Catch block.
                    ' Rows already updated before that point keep their new values.
                    Dim H3181 As Decimal = CDec(dr("tb1_H3181"))
                    Dim H3183 As Decimal = CDec(dr("tb1_H3183"))
                    Dim H3187 As Decimal = CDec(dr("tb1_H3187"))
                    Dim H4181 As Decimal = CDec(dr("tb1_H4181"))
                    Dim H4183 As Decimal = CDec(dr("tb1_H4183"))
                    Dim H4187 As Decimal = CDec(dr("tb1_H4187"))
                    Dim H0351 As Decimal = Refer2("HENY072", "H0351", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim H0352 As Decimal = Refer2("HENY072", "H0352", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim H0353 As Decimal = Refer2("HENY072", "H0353", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    Dim H0354 As Decimal = Refer2("HENY072", "H0354", "NENDO = " & "'" & dr("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD"), "")
                    SQLupd = "UPDATE HENY08022 SET " '変更前
                    ' Each of the three H420x totals adds four quarters of the same column family.
                    ' For example, H1181 = 10, H2181 = 20, H3181 = 30 and H4181 = 40 give H4201 =
                    ' 100.
                    SQLupd = SQLupd & " H4201 = " & " " & (H1181 + H2181 + H3181 + H4181)
                    SQLupd = SQLupd & ",H4203 = " & " " & (H1183 + H2183 + H3183 + H4183)
                    SQLupd = SQLupd & ",H4207 = " & " " & (H1187 + H2187 + H3187 + H4187)
                    SQLupd = SQLupd & ",H1191 = " & " " & H0351
                    SQLupd = SQLupd & ",H2191 = " & " " & H0352
                    SQLupd = SQLupd & ",H3191 = " & " " & H0353
                    SQLupd = SQLupd & ",H4191 = " & " " & H0354
                    ' H5191 is the sum of the four values copied just above, so it always agrees
                    ' with H1191 through H4191.
                    SQLupd = SQLupd & ",H5191 = " & " " & (H0351 + H0352 + H0353 + H0354)
                    SQLupd += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    db.ExecuteSql(SQLupd)
                End While
            End If
            H0702更5 = True
        Catch ex As Exception
            ' The method name is prefixed to the message, and the original exception is kept as
            ' InnerException.
            Throw New Exception("H0702更5 " & ex.Message, ex)
        Finally
            ' dr is still Nothing here if ExecuteSql2 failed before returning a reader.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try
    End Function
#End Region

#End Region

End Class
