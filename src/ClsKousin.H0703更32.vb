' Copies per-division totals from the HENY08WK work table into the slot columns of matching
' HENY08032 rows for the current year and prefecture. The rows are read through a join query, and
' one UPDATE per joined pair is then issued by PKSEQ. The target columns are chosen by suffixing
' each base name with HENY08WK.DIV, so one HENY08032 row can receive up to seven slot groups, one
' per division. gikbn1 selects the scope: 0 limits the run to the current insurer, and 1 covers
' every insurer whose SEL is 1 in 保険者マスタ. The method returns True or throws, and the reader is
' always released.
Option Explicit On

Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' 保険者IDマスタ
    ''' </summary>
    Public Function H0703更32(gikbn1 As Integer) As Boolean


        ' Declared outside the Try so the Finally block can dispose it even when the query itself
        ' fails.
        Dim dataReader As OdbcDataReader = Nothing

        ' Stays False only if an exception occurs, and in that case the Catch rethrows, so a
        ' caller never actually receives False.
        Dim returnVal As Boolean = False

        ' The tb1 columns are aliased with a table prefix because tb1 and tb2 both have a DIV
        ' column, and the loop reads them by alias.
        Dim strSQL As String = "select "
        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL += ",tb1.H3021 as tb1_H3021"
        strSQL += ",tb1.H3023 as tb1_H3023"
        strSQL += ",tb1.H3031 as tb1_H3031"
        strSQL += ",tb1.H3033 as tb1_H3033"
        strSQL += ",tb1.H300101 as tb1_H300101"
        strSQL += ",tb1.H300102 as tb1_H300102"
        strSQL += ",tb1.H300103 as tb1_H300103"
        strSQL += ",tb1.H300104 as tb1_H300104"
        strSQL += ",tb1.H300105 as tb1_H300105"
        strSQL += ",tb1.H300106 as tb1_H300106"
        strSQL += ",tb1.H300107 as tb1_H300107"
        strSQL += ",tb1.H300201 as tb1_H300201"
        strSQL += ",tb1.H300202 as tb1_H300202"
        strSQL += ",tb1.H300203 as tb1_H300203"
        strSQL += ",tb1.H300204 as tb1_H300204"
        strSQL += ",tb1.H300205 as tb1_H300205"
        strSQL += ",tb1.H300206 as tb1_H300206"
        strSQL += ",tb1.H300207 as tb1_H300207"
        strSQL += ",tb1.H300301 as tb1_H300301"
        strSQL += ",tb1.H300302 as tb1_H300302"
        strSQL += ",tb1.H300303 as tb1_H300303"
        strSQL += ",tb1.H300304 as tb1_H300304"
        strSQL += ",tb1.H300305 as tb1_H300305"
        strSQL += ",tb1.H300306 as tb1_H300306"
        strSQL += ",tb1.H300307 as tb1_H300307"
        strSQL += ",tb1.H300401 as tb1_H300401"
        strSQL += ",tb1.H300402 as tb1_H300402"
        strSQL += ",tb1.H300403 as tb1_H300403"
        strSQL += ",tb1.H300404 as tb1_H300404"
        strSQL += ",tb1.H300405 as tb1_H300405"
        strSQL += ",tb1.H300406 as tb1_H300406"
        strSQL += ",tb1.H300407 as tb1_H300407"
        strSQL += ",tb1.H304001 as tb1_H304001"
        strSQL += ",tb1.H304002 as tb1_H304002"
        strSQL += ",tb1.H304003 as tb1_H304003"
        strSQL += ",tb1.H304004 as tb1_H304004"
        strSQL += ",tb1.H304005 as tb1_H304005"
        strSQL += ",tb1.H304006 as tb1_H304006"
        strSQL += ",tb1.H304007 as tb1_H304007"
        strSQL += ",tb1.H304101 as tb1_H304101"
        strSQL += ",tb1.H304102 as tb1_H304102"
        strSQL += ",tb1.H304103 as tb1_H304103"
        strSQL += ",tb1.H304104 as tb1_H304104"
        strSQL += ",tb1.H304105 as tb1_H304105"
        strSQL += ",tb1.H304106 as tb1_H304106"
        strSQL += ",tb1.H304107 as tb1_H304107"
        strSQL += ",tb1.H304301 as tb1_H304301"
        strSQL += ",tb1.H304302 as tb1_H304302"
        strSQL += ",tb1.H304303 as tb1_H304303"
        strSQL += ",tb1.H304304 as tb1_H304304"
        strSQL += ",tb1.H304305 as tb1_H304305"
        strSQL += ",tb1.H304306 as tb1_H304306"
        strSQL += ",tb1.H304307 as tb1_H304307"
        strSQL += ",tb1.H304401 as tb1_H304401"
        strSQL += ",tb1.H304402 as tb1_H304402"
        strSQL += ",tb1.H304403 as tb1_H304403"
        strSQL += ",tb1.H304404 as tb1_H304404"
        strSQL += ",tb1.H304405 as tb1_H304405"
        strSQL += ",tb1.H304406 as tb1_H304406"
        strSQL += ",tb1.H304407 as tb1_H304407"
        strSQL += ",tb1.H304601 as tb1_H304601"
        strSQL += ",tb1.H304602 as tb1_H304602"
        strSQL += ",tb1.H304603 as tb1_H304603"
        strSQL += ",tb1.H304604 as tb1_H304604"
        strSQL += ",tb1.H304605 as tb1_H304605"
        strSQL += ",tb1.H304606 as tb1_H304606"
        strSQL += ",tb1.H304607 as tb1_H304607"
        strSQL += ",tb1.H304701 as tb1_H304701"
        strSQL += ",tb1.H304702 as tb1_H304702"
        strSQL += ",tb1.H304703 as tb1_H304703"
        strSQL += ",tb1.H304704 as tb1_H304704"
        strSQL += ",tb1.H304705 as tb1_H304705"
        strSQL += ",tb1.H304706 as tb1_H304706"
        strSQL += ",tb1.H304707 as tb1_H304707"
        strSQL += ",tb1.H304801 as tb1_H304801"
        strSQL += ",tb1.H304802 as tb1_H304802"
        strSQL += ",tb1.H304803 as tb1_H304803"
        strSQL += ",tb1.H304804 as tb1_H304804"
        strSQL += ",tb1.H304805 as tb1_H304805"
        strSQL += ",tb1.H304806 as tb1_H304806"
        strSQL += ",tb1.H304807 as tb1_H304807"
        strSQL += ",tb1.H304901 as tb1_H304901"
        strSQL += ",tb1.H304902 as tb1_H304902"
        strSQL += ",tb1.H304903 as tb1_H304903"
        strSQL += ",tb1.H304904 as tb1_H304904"
        strSQL += ",tb1.H304905 as tb1_H304905"
        strSQL += ",tb1.H304906 as tb1_H304906"
        strSQL += ",tb1.H304907 as tb1_H304907"
        strSQL += ",tb1.H3171 as tb1_H3171"
        strSQL += ",tb1.H3173 as tb1_H3173"
        strSQL += ",tb1.H3174 as tb1_H3174"
        strSQL += ",tb1.H3177 as tb1_H3177"
        strSQL += ",tb1.H3178 as tb1_H3178"
        strSQL += ",tb1.H3179 as tb1_H3179"
        strSQL += ",tb1.H3181 as tb1_H3181"
        strSQL += ",tb1.H3183 as tb1_H3183"
        strSQL += ",tb1.H3184 as tb1_H3184"
        strSQL += ",tb1.H3187 as tb1_H3187"
        strSQL += ",tb1.H3188 as tb1_H3188"
        strSQL += ",tb1.H3189 as tb1_H3189"
        strSQL += ",tb2.DIV as tb2_DIV"
        strSQL += ",tb2.H0001 as tb2_H0001"
        strSQL += ",tb2.H0002 as tb2_H0002"
        strSQL += ",tb2.H0003 as tb2_H0003"
        strSQL += ",tb2.H0004 as tb2_H0004"
        strSQL += ",tb2.H0040 as tb2_H0040"
        strSQL += ",tb2.H0042 as tb2_H0042"
        strSQL += ",tb2.H0044 as tb2_H0044"
        strSQL += ",tb2.H0047 as tb2_H0047"
        strSQL += ",tb2.H0048 as tb2_H0048"
        strSQL += " from HENY08032 as tb1"
        strSQL += " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The year is inserted as a quoted string, while the prefecture and insurer numbers
        ' further down are inserted unquoted as numbers.
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " '年度
        strSQL += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "  '都道府県番号
        strSQL += " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " "  '保険者番号
        ' Comparing the literal gikbn1 value with 0 or 1 inside SQL switches between the two
        ' branches. With 0, only rows of gホケンシャバンゴウ match. With 1, the insurer-master branch
        ' applies instead. Any other value matches neither branch, so nothing is selected and the
        ' method returns True without updating.
        strSQL += " and   " & gikbn1.ToString() & " = 0" '保険者単位のデータは保険者統合の対象外。
        ' The correlated subquery looks up SEL for each row's own TCD and HCD, so only insurers
        ' flagged with SEL = 1 take part in the all-insurer merge.
        strSQL += ") or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " ' 全保険者集計の場合
        strSQL += " and  HCD = tb1.HCD)  = 1 " '保険者統合対象かつ統合対象の保険者でかつ
        '最終項目がtb2.DIV <= 7のみのレコードをマージする場合
        strSQL += " and   " & gikbn1.ToString() & "= 1)) " '全て
        ' These three conditions repeat the inner join keys. They do not narrow the result
        ' further.
        strSQL += " and  tb1.NENDO = tb2.NENDO " ' 年度が一致してかつ
        strSQL += " and  tb1.TCD = tb2.TCD " ' 都道府県番号が一致してかつ
        strSQL += " and  tb1.HCD = tb2.HCD" '保険者番号が一致している
        ' Limits the division to at most 7, which keeps the two-digit suffix built below within
        ' the 01 to 07 slot columns listed in the select.
        strSQL += " and tb2.DIV <= 7"

        Try

            ' The reader is open for the whole loop while each UPDATE is sent through the same db
            ' object.
            dataReader = db.ExecuteSql2(strSQL) 'クエリー実行

            ' If there are no joined rows, nothing is updated and the method still reports
            ' success.
            If dataReader.HasRows Then
                Dim SQLu As String

                Do Until Not dataReader.Read

                    ' Each UPDATE writes the tb1 key and summary columns back with the values just
                    ' read, so those columns keep their values. Only the slot columns for this
                    ' row's division actually change.
                    SQLu = "UPDATE HENY08032 SET "
                    SQLu += " NENDO =  '" & SqlText(dataReader("tb1_NENDO")) & "'"
                    SQLu += ",TCD =  " & dataReader("tb1_TCD")
                    SQLu += ",HCD =  " & dataReader("tb1_HCD")
                    SQLu += ",DIV =  " & dataReader("tb1_DIV")
                    SQLu += ",CHKKEY =  '" & SqlText(dataReader("tb1_CHKKEY")) & "'"
                    SQLu += ",H3021 =  " & dataReader("tb1_H3021")
                    SQLu += ",H3023 =  " & dataReader("tb1_H3023")
                    SQLu += ",H3031 =  " & dataReader("tb1_H3031")
                    SQLu += ",H3033 =  " & dataReader("tb1_H3033")
                    ' Formatting with "d2" pads the division to two digits. For example, DIV 3
                    ' makes the first assignment target column H300103, and DIV 7 makes it
                    ' H300107.
                    Dim gokeiindex As Integer = dataReader("tb2_DIV")
                    ' The first five slot values are passed through SqlText and quoted as text.
                    ' The next four are inserted without quotes as numeric values.
                    SQLu += ",H3001" & gokeiindex.ToString("d2") & "='" & SqlText(dataReader("tb2_H0001")) & "'"
                    SQLu += ",H3002" & gokeiindex.ToString("d2") & "='" & SqlText(dataReader("tb2_H0002")) & "'"
                    SQLu += ",H3003" & gokeiindex.ToString("d2") & "='" & SqlText(dataReader("tb2_H0003")) & "'"
                    SQLu += ",H3004" & gokeiindex.ToString("d2") & "='" & SqlText(dataReader("tb2_H0004")) & "'"
                    SQLu += ",H3040" & gokeiindex.ToString("d2") & "='" & SqlText(dataReader("tb2_H0040")) & "'"
                    ' The source and target numbers differ here. H0042 goes to H3041nn, H0044 to
                    ' H3043nn, H0047 to H3046nn, and H0048 to H3047nn.
                    SQLu += ",H3041" & gokeiindex.ToString("d2") & "=" & dataReader("tb2_H0042")
                    SQLu += ",H3043" & gokeiindex.ToString("d2") & "=" & dataReader("tb2_H0044")
                    SQLu += ",H3046" & gokeiindex.ToString("d2") & "=" & dataReader("tb2_H0047")
                    SQLu += ",H3047" & gokeiindex.ToString("d2") & "=" & dataReader("tb2_H0048")
                    ' More than one HENY08WK row can join the same HENY08032 row, one per
                    ' division. Each produces its own UPDATE on the same PKSEQ, and each fills a
                    ' different slot, so the updates do not overwrite one another's slots.
                    SQLu += ",H3171 =  " & dataReader("tb1_H3171")
                    SQLu += ",H3173 =  " & dataReader("tb1_H3173")
                    SQLu += ",H3174 =  " & dataReader("tb1_H3174")
                    SQLu += ",H3177 =  " & dataReader("tb1_H3177")
                    SQLu += ",H3178 =  " & dataReader("tb1_H3178")
                    SQLu += ",H3179 =  " & dataReader("tb1_H3179")
                    SQLu += ",H3181 =  " & dataReader("tb1_H3181")
                    SQLu += ",H3183 =  " & dataReader("tb1_H3183")
                    SQLu += ",H3184 =  " & dataReader("tb1_H3184")
                    SQLu += ",H3187 =  " & dataReader("tb1_H3187")
                    SQLu += ",H3188 =  " & dataReader("tb1_H3188")
                    SQLu += ",H3189 =  " & dataReader("tb1_H3189")

                    ' PKSEQ alone identifies the row being rewritten, even though NENDO, TCD and
                    ' HCD are also set in the SET list.
                    SQLu += " where PKSEQ = " & dataReader("tb1_PKSEQ") & ";"
                    db.ExecuteSql(SQLu)

                Loop

            End If

            ' Reached only after every joined row has been updated without an exception.
            returnVal = True

        Catch OdbcEx As Exception
            '業務上の例外のスロー
            Throw New Exception("H0703更32 " & OdbcEx.Message, OdbcEx)
        Finally
            ' Runs on success and on failure, so the reader is closed before the wrapped exception
            ' leaves the method.
            If dataReader IsNot Nothing Then
                dataReader.Dispose()
            End If

        End Try


        ' Always True here, because every failure path leaves through the rethrow in the Catch
        ' block.
        Return returnVal

    End Function

End Class
