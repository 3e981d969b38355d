' Recomputes the yearly total and monthly-average columns of HENY02 rows for one year, prefecture
' and insurer group, then writes them back row by row. One query picks the rows from the global
' year, prefecture code and insurer code plus the gikbn1 switch. Each row's twelve paired values
' are summed in code and sent back in an UPDATE keyed on PKSEQ. The select reader stays open while
' the updates run and is disposed once the loop ends or fails.
Partial Public Class ClsKousin


#Disable Warning BC42105 ' 関数はすべてのコード パスで値を返しません
#Disable Warning BC42353 ' 関数 'H02更' では、すべてのコード パスで値が返されるとは限りません。値を返さないパスがある場合は、警告が発生します。
    ''' <summary>
    ''' gikbn1 chooses the insurer filter: 0 keeps only the insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps
    ''' every insurer whose 保険者マスタ row has SEL = 1. Any other value matches neither branch, so
    ''' nothing is updated and True is still returned.
    ''' </summary>
    Public Function H02更(ByVal gikbn1 As Integer) As Boolean
        '**************************
        '*     H02高額療養費     *
        '**************************

        Dim rtn As Boolean = False
        ' Starts as Nothing so the Finally block can tell whether ExecuteSql2 ever returned a
        ' reader before it disposes it.
        Dim dr As Odbc.OdbcDataReader = Nothing

        '----------
        'SQL文の設定
        '----------
        Dim sql As String = "select "
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & ",tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql & ",tb1.H0011 as tb1_H0011"
        sql = sql & ",tb1.H0012 as tb1_H0012"
        sql = sql & ",tb1.H0021 as tb1_H0021"
        sql = sql & ",tb1.H0022 as tb1_H0022"
        sql = sql & ",tb1.H0031 as tb1_H0031"
        sql = sql & ",tb1.H0032 as tb1_H0032"
        sql = sql & ",tb1.H0041 as tb1_H0041"
        sql = sql & ",tb1.H0042 as tb1_H0042"
        sql = sql & ",tb1.H0051 as tb1_H0051"
        sql = sql & ",tb1.H0052 as tb1_H0052"
        sql = sql & ",tb1.H0061 as tb1_H0061"
        sql = sql & ",tb1.H0062 as tb1_H0062"
        sql = sql & ",tb1.H0071 as tb1_H0071"
        sql = sql & ",tb1.H0072 as tb1_H0072"
        sql = sql & ",tb1.H0081 as tb1_H0081"
        sql = sql & ",tb1.H0082 as tb1_H0082"
        sql = sql & ",tb1.H0091 as tb1_H0091"
        sql = sql & ",tb1.H0092 as tb1_H0092"
        sql = sql & ",tb1.H0101 as tb1_H0101"
        sql = sql & ",tb1.H0102 as tb1_H0102"
        sql = sql & ",tb1.H0111 as tb1_H0111"
        sql = sql & ",tb1.H0112 as tb1_H0112"
        sql = sql & ",tb1.H0121 as tb1_H0121"
        sql = sql & ",tb1.H0122 as tb1_H0122"
        sql = sql & ",tb1.H0131 as tb1_H0131"
        sql = sql & ",tb1.H0132 as tb1_H0132"
        sql = sql & ",tb1.H0141 as tb1_H0141"
        sql = sql & ",tb1.H0142 as tb1_H0142"
        sql = sql & " from HENY02 as tb1"
        ' gikbn1 is written into the SQL as a literal, so each OR branch is either always true or
        ' always false in the database. For example, with gikbn1 = 0 the text reads "0 = 0" in the
        ' first branch and "0= 1" in the second, so only the HCD equality decides. The HCD range
        ' of 300 to 887 applies in both cases.
        sql = sql & "  where " _
                            & "tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " _
                                & " and " _
                            & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
                                & " and " _
                          & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " _
                          & " and   " _
                          & gikbn1.ToString & " = 0" _
                          & ") or ( " _
                          & "(select SEL from 保険者マスタ where " _
                          & " TCD = tb1.TCD " _
                          & " and " _
                          & " HCD = tb1.HCD" _
                          & ")" _
                          & "  = 1 " _
                          & " and   " _
                          & gikbn1.ToString & "= 1" _
                          & ")) " _
                                & " and " _
                            & " tb1.HCD between 300 and 887 "
        Try
            '----------
            'SELECT
            '----------
            dr = db.ExecuteSql2(sql)
            ' With no matching rows the loop is skipped and the method still succeeds.
            If dr.HasRows Then
                Do While dr.Read
                    '----------
                    'UPDATEデータの取得(HENY02)
                    '----------
                    Dim H0011 As Decimal = CDec(dr("tb1_H0011"))
                    Dim H0012 As Decimal = CDec(dr("tb1_H0012"))
                    Dim H0021 As Decimal = CDec(dr("tb1_H0021"))
                    Dim H0022 As Decimal = CDec(dr("tb1_H0022"))
                    Dim H0031 As Decimal = CDec(dr("tb1_H0031"))
                    Dim H0032 As Decimal = CDec(dr("tb1_H0032"))
                    Dim H0041 As Decimal = CDec(dr("tb1_H0041"))
                    Dim H0042 As Decimal = CDec(dr("tb1_H0042"))
                    Dim H0051 As Decimal = CDec(dr("tb1_H0051"))
                    Dim H0052 As Decimal = CDec(dr("tb1_H0052"))
                    Dim H0061 As Decimal = CDec(dr("tb1_H0061"))
                    Dim H0062 As Decimal = CDec(dr("tb1_H0062"))
                    Dim H0071 As Decimal = CDec(dr("tb1_H0071"))
                    Dim H0072 As Decimal = CDec(dr("tb1_H0072"))
                    Dim H0081 As Decimal = CDec(dr("tb1_H0081"))
                    Dim H0082 As Decimal = CDec(dr("tb1_H0082"))
                    Dim H0091 As Decimal = CDec(dr("tb1_H0091"))
                    Dim H0092 As Decimal = CDec(dr("tb1_H0092"))
                    Dim H0101 As Decimal = CDec(dr("tb1_H0101"))
                    Dim H0102 As Decimal = CDec(dr("tb1_H0102"))
                    Dim H0111 As Decimal = CDec(dr("tb1_H0111"))
                    Dim H0112 As Decimal = CDec(dr("tb1_H0112"))
                    Dim H0121 As Decimal = CDec(dr("tb1_H0121"))
                    Dim H0122 As Decimal = CDec(dr("tb1_H0122"))

                    ' The first column of each pair is summed, 01 through 12. For example, twelve
                    ' values of 10 give H0131 = 120, which is stored as-is below.
                    Dim H0131 As Decimal = H0011 + H0021 + H0031 + H0041 + H0051 + H0061 + H0071 + H0081 + H0091 + H0101 + H0111 + H0121
                    ' The same sum over the second column of each pair feeds H0132 and then H0142.
                    Dim H0132 As Decimal = H0012 + H0022 + H0032 + H0042 + H0052 + H0062 + H0072 + H0082 + H0092 + H0102 + H0112 + H0122


                    '----------
                    'UPDATE(HENY02)
                    '----------
                    sql = "UPDATE HENY02 SET "
                    sql = sql & " H0131 =  " & H0131
                    sql = sql & ",H0132 =  " & H0132
                    ' The monthly average is the annual total / 12, rounded to 0 decimals by
                    ' cm.Round AwayFromZero. For example, a total of 120 gives 10.
                    sql = sql & ",H0141 =  " & cm.Round(H0131 / 12, 0, MidpointRounding.AwayFromZero)
                    sql = sql & ",H0142 =  " & cm.Round(H0132 / 12, 0, MidpointRounding.AwayFromZero)
                    ' PKSEQ from the row just read sends each UPDATE to that single row.
                    sql += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sql)

                Loop
            End If
            ' Reached after every row is processed. No path returns False, because failures leave
            ' through the exception instead.
            rtn = True
            Return rtn
        Catch ex As Exception
            ' The method name is put in front of the message and the original exception is kept as
            ' InnerException, so callers can still see the database error.
            Throw New Exception("H02更 " & ex.Message, ex)
        Finally
            ' Runs on success and on failure alike, releasing the reader that fed the update loop.
            If dr IsNot Nothing Then dr.Dispose()
        End Try
    End Function
#Enable Warning BC42105 ' 関数はすべてのコード パスで値を返しません
#Enable Warning BC42353 ' 関数 'H02更' では、すべてのコード パスで値が返されるとは限りません。値を返さないパスがある場合は、警告が発生します。

End Class
