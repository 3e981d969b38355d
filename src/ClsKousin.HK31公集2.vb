' Rebuilds the HENK03公 header row for the current year and prefecture, the one with HCD 999, from
' the matching row of HENY01公. An outer reader walks the joined rows. For each row a second reader
' fetches the same HENK03公 row by PKSEQ to take its TCD, the totals are worked out in memory, and
' an UPDATE built as text is run through db.ExecuteSql. The address columns come from 保険者マスタ
' through Refer. The globals gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ must be set before the call, because both
' are pasted into the SQL text.
Partial Public Class ClsKousin
    '********************************************************************************
    '　機能：公営速報　ヘッダー部分　更新
    '********************************************************************************
    ''' <summary>
    ''' Rewrites the header row from the summary table. Returns True when the loop ends, including
    ''' when no row matches. Any failure is thrown again, so False never comes back to the caller.
    ''' </summary>
    Public Function HK31公集2() As Boolean
        ' dr holds the joined rows and dr2 is opened anew for each of them; both are declared
        ' outside Try so that Finally can reach them.
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim dr2 As Odbc.OdbcDataReader = Nothing
        ' Stays False unless the loop completes; a failure leaves through the rethrow instead of
        ' returning.
        Dim ret As Boolean = False
        Dim WW_Sqlnyuryoku As String
        Dim WW_MainSql As String
        WW_MainSql = "select "
        WW_MainSql += " tb1.PKSEQ as tb1_PKSEQ"
        ' From HENY01公 only four groups of three columns are read: H008x, H014x, H012x and H017x.
        WW_MainSql += ",tb2.H0081 as tb2_H0081"
        WW_MainSql += ",tb2.H0082 as tb2_H0082"
        WW_MainSql += ",tb2.H0083 as tb2_H0083"
        WW_MainSql += ",tb2.H0141 as tb2_H0141"
        WW_MainSql += ",tb2.H0142 as tb2_H0142"
        WW_MainSql += ",tb2.H0143 as tb2_H0143"
        WW_MainSql += ",tb2.H0121 as tb2_H0121"
        WW_MainSql += ",tb2.H0122 as tb2_H0122"
        WW_MainSql += ",tb2.H0123 as tb2_H0123"
        WW_MainSql += ",tb2.H0171 as tb2_H0171"
        WW_MainSql += ",tb2.H0172 as tb2_H0172"
        WW_MainSql += ",tb2.H0173 as tb2_H0173"
        WW_MainSql += " from HENK03公 as tb1"
        WW_MainSql += " inner join HENY01公 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' gﾈﾝﾄﾞ is pasted in quoted and the prefecture number unquoted; the join conditions
        ' repeated here give the same rows as the ON clause alone for an inner join.
        WW_MainSql = WW_MainSql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "  and  tb1.HCD = 999 and  tb1.NENDO = tb2.NENDO " & " and  tb1.TCD = tb2.TCD " & " and  tb1.HCD = tb2.HCD"

        Try
            dr = db.ExecuteSql2(WW_MainSql)
            If dr.HasRows Then
                ' Each joined row yields one UPDATE, so with several matching rows each is
                ' rewritten in turn.
                Do Until dr.Read = False
                    WW_MainSql = "select "
                    WW_MainSql += " tb1.NENDO as tb1_NENDO"
                    WW_MainSql += ",tb1.TUKI as tb1_TUKI"
                    WW_MainSql += ",tb1.TCD as tb1_TCD"
                    WW_MainSql += ",tb1.HCD as tb1_HCD"
                    WW_MainSql += ",tb1.DIV as tb1_DIV"
                    WW_MainSql += ",tb1.CHKKEY as tb1_CHKKEY"
                    WW_MainSql += ",tb1.H0002 as tb1_H0002"
                    WW_MainSql += ",tb1.H0003 as tb1_H0003"
                    WW_MainSql += ",tb1.H0004 as tb1_H0004"
                    WW_MainSql += ",tb1.H0011 as tb1_H0011"
                    WW_MainSql += ",tb1.H0012 as tb1_H0012"
                    WW_MainSql += ",tb1.H0013 as tb1_H0013"
                    WW_MainSql += ",tb1.H0014 as tb1_H0014"
                    WW_MainSql += ",tb1.H0021 as tb1_H0021"
                    WW_MainSql += ",tb1.H0022 as tb1_H0022"
                    WW_MainSql += ",tb1.H0023 as tb1_H0023"
                    WW_MainSql += ",tb1.H0024 as tb1_H0024"
                    WW_MainSql += ",tb1.H0031 as tb1_H0031"
                    WW_MainSql += ",tb1.H0032 as tb1_H0032"
                    WW_MainSql += ",tb1.H0033 as tb1_H0033"
                    WW_MainSql += ",tb1.H0034 as tb1_H0034"
                    WW_MainSql += ",tb1.H0101 as tb1_H0101"
                    WW_MainSql += ",tb1.H0102 as tb1_H0102"
                    WW_MainSql += ",tb1.H0103 as tb1_H0103"
                    WW_MainSql += ",tb1.H0104 as tb1_H0104"
                    WW_MainSql += ",tb1.H0121 as tb1_H0121"
                    WW_MainSql += ",tb1.H0122 as tb1_H0122"
                    WW_MainSql += ",tb1.H0123 as tb1_H0123"
                    WW_MainSql += ",tb1.H0124 as tb1_H0124"
                    WW_MainSql += ",tb1.H0151 as tb1_H0151"
                    WW_MainSql += ",tb1.H0152 as tb1_H0152"
                    WW_MainSql += ",tb1.H0153 as tb1_H0153"
                    WW_MainSql += ",tb1.H0154 as tb1_H0154"
                    WW_MainSql += ",tb1.SEL as tb1_SEL"
                    WW_MainSql += ",tb1.CDATE as tb1_CDATE"
                    WW_MainSql += " from HENK03公 as tb1"
                    ' PKSEQ is taken straight from the outer reader, so this query returns exactly
                    ' the header row being processed.
                    WW_MainSql += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"


                    ' The result of Read is not checked; the row is expected to exist because its
                    ' PKSEQ came from the outer reader.
                    dr2 = db.ExecuteSql2(WW_MainSql)
                    '読込データ有
                    dr2.Read()

                    '都道府県校番号
                    Dim vTCD As Decimal = dr2("tb1_TCD")
                    '保険者枝番号
                    Dim vHCD As Decimal = 999

                    ' Each group holds three values copied from HENY01公 and a fourth derived one.
                    Dim H0021 As Decimal '後期高齢者療養給付費給付集計
                    Dim H0022 As Decimal
                    Dim H0023 As Decimal
                    Dim H0024 As Decimal
                    Dim H0031 As Decimal '保険者納付集計
                    Dim H0032 As Decimal
                    Dim H0033 As Decimal
                    Dim H0034 As Decimal
                    Dim H0101 As Decimal '国庫負担金（調整交付金を除く）当月保険者総額
                    Dim H0102 As Decimal
                    Dim H0103 As Decimal
                    Dim H0104 As Decimal
                    Dim H0121 As Decimal '国庫負担金（調整交付金を除く）返還金額
                    Dim H0122 As Decimal
                    Dim H0123 As Decimal
                    Dim H0124 As Decimal


                    ' Assigning reader fields to Decimal converts them implicitly, so a NULL in
                    ' any of these columns raises an exception here.
                    H0021 = dr("tb2_H0081")
                    H0022 = dr("tb2_H0082")
                    H0023 = dr("tb2_H0083")
                    ' The fourth value is the first minus the second, and the third takes no part:
                    ' H0081 = 500 and H0082 = 200 give H0024 = 300.
                    H0024 = H0021 - H0022
                    H0031 = dr("tb2_H0141")
                    H0032 = dr("tb2_H0142")
                    H0033 = dr("tb2_H0143")
                    H0034 = H0031 - H0032
                    H0101 = dr("tb2_H0121")
                    H0102 = dr("tb2_H0122")
                    H0103 = dr("tb2_H0123")
                    H0104 = H0101 - H0102
                    H0121 = dr("tb2_H0171")
                    H0122 = dr("tb2_H0172")
                    H0123 = dr("tb2_H0173")
                    H0124 = H0121 - H0122

                    WW_Sqlnyuryoku = "UPDATE HENK03公 SET "

                    ' The key columns are overwritten with fixed values: the year, TUKI cleared to
                    ' null, HCD 999 and DIV 0.
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & " NENDO =  '" & gﾈﾝﾄﾞ & "'"
                    WW_Sqlnyuryoku &= ",TUKI =  null"
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",HCD =  " & 999
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",DIV =  " & 0
                    ' CHKKEY is four year digits, six zeros, TCD padded to two digits, 999 and 00;
                    ' for TCD 5 the part after the year reads 0000000599900.
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",CHKKEY =  '" & gﾈﾝﾄﾞ.ToString("yyyy") & "000000" & vTCD.ToString("00") & vHCD.ToString("000") & "00'"
                    ' The & operator binds more loosely than +, so the four group values are added
                    ' as Decimals before the text is appended; H0021 300, H0031 50, H0101 20 and
                    ' H0121 10 give H0011 = 380.
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0011 =  " & H0021 + H0031 + H0101 + H0121
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0012 =  " & H0022 + H0032 + H0102 + H0122
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0013 =  " & H0023 + H0033 + H0103 + H0123
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0014 =  " & H0024 + H0034 + H0104 + H0124
                    ' The copied columns are written from the reader fields rather than the
                    ' Decimal locals, so their text comes from the reader values' own conversion.
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0021 =  " & dr("tb2_H0081")
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0022 =  " & dr("tb2_H0082")
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0023 =  " & dr("tb2_H0083")
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0024 =  " & H0024
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0031 =  " & dr("tb2_H0141")
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0032 =  " & dr("tb2_H0142")
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0033 =  " & dr("tb2_H0143")
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0034 =  " & H0034
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0101 =  " & dr("tb2_H0121")
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0102 =  " & dr("tb2_H0122")
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0103 =  " & dr("tb2_H0123")
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0104 =  " & H0104
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0121 =  " & dr("tb2_H0171")
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0122 =  " & dr("tb2_H0172")
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0123 =  " & dr("tb2_H0173")
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0124 =  " & H0124
                    ' The address lines come from the 保険者マスタ row with the same TCD and HCD 000;
                    ' doubling each single quote keeps the value inside the SQL string literal.
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0151 =  '" & Replace(Refer("保険者マスタ", "ADD1", "TCD = " & vTCD & " And HCD = 000", ""), "'", "''") & "'"
                    WW_Sqlnyuryoku = WW_Sqlnyuryoku & ",H0152 =  '" & Replace(Refer("保険者マスタ", "ADD2", "TCD = " & vTCD & " And HCD = 000", ""), "'", "''") & "'"

                ' The UPDATE touches only the row whose PKSEQ the outer reader is currently on.
                WW_Sqlnyuryoku = WW_Sqlnyuryoku & " where PKSEQ = " & dr("tb1_PKSEQ") & ";"

                db.ExecuteSql(WW_Sqlnyuryoku)
                    ' Released on every pass because the next iteration replaces dr2, and Finally
                    ' can only reach the last reader assigned.
                    dr2.Dispose()

                Loop
            End If
            ret = True
        Catch ex As Exception

            ' The function name is prefixed to the message and the original exception is kept as
            ' InnerException, so the caller can tell which step failed.
            Throw New Exception("HK31公集2 " & ex.Message, ex)


        Finally
            ' Both readers are disposed here. Each inner reader is also disposed inside the
            ' loop.
            If dr2 IsNot Nothing Then
                dr2.Dispose()
            End If
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        Return ret
    End Function
End Class
