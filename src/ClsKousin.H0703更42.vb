' Copies per-division values from the work table HENY08WK into the matching HENY08032 rows for the
' current year and prefecture. Either one insurer or every insurer flagged in 保険者マスタ is covered,
' depending on gikbn1. A single joined select feeds a reader loop. Each joined row issues one
' UPDATE keyed by tb1's PKSEQ, and the column names it writes get a two-digit suffix taken from
' tb2.DIV. SqlText quotes the text values. The method relies on the class's db helper and on the
' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ members being set before it is called.
Imports System.Data.Odbc

Partial Public Class ClsKousin
#Region "H0703更42"

    ''' <summary>
    ''' 更42マスタCSV取込チェック一覧 C#42 保険者総数
    ''' </summary>
    Public Function H0703更42(ByVal gikbn1 As Integer) As Boolean
        Dim drSelect As OdbcDataReader = Nothing
        ' Stays False only until the loop finishes; because every exception is rethrown, the
        ' function either returns True or throws.
        Dim ret As Boolean = False
        Dim sql As String

        ' Columns are aliased with tb1_ or tb2_ prefixes so the reader can tell apart the DIV
        ' column that both tables have.
        sql = "select "
        sql += " tb1.PKSEQ as tb1_PKSEQ"
        sql += ",tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TUKI as tb1_TUKI"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.DIV as tb1_DIV"
        sql += ",tb1.CHKKEY as tb1_CHKKEY"
        sql += ",tb1.H4021 as tb1_H4021"
        sql += ",tb1.H4023 as tb1_H4023"
        sql += ",tb1.H4031 as tb1_H4031"
        sql += ",tb1.H4033 as tb1_H4033"
        sql += ",tb1.H400101 as tb1_H400101"
        sql += ",tb1.H400102 as tb1_H400102"
        sql += ",tb1.H400103 as tb1_H400103"
        sql += ",tb1.H400104 as tb1_H400104"
        sql += ",tb1.H400105 as tb1_H400105"
        sql += ",tb1.H400106 as tb1_H400106"
        sql += ",tb1.H400107 as tb1_H400107"
        sql += ",tb1.H400201 as tb1_H400201"
        sql += ",tb1.H400202 as tb1_H400202"
        sql += ",tb1.H400203 as tb1_H400203"
        sql += ",tb1.H400204 as tb1_H400204"
        sql += ",tb1.H400205 as tb1_H400205"
        sql += ",tb1.H400206 as tb1_H400206"
        sql += ",tb1.H400207 as tb1_H400207"
        sql += ",tb1.H400301 as tb1_H400301"
        sql += ",tb1.H400302 as tb1_H400302"
        sql += ",tb1.H400303 as tb1_H400303"
        sql += ",tb1.H400304 as tb1_H400304"
        sql += ",tb1.H400305 as tb1_H400305"
        sql += ",tb1.H400306 as tb1_H400306"
        sql += ",tb1.H400307 as tb1_H400307"
        sql += ",tb1.H400401 as tb1_H400401"
        sql += ",tb1.H400402 as tb1_H400402"
        sql += ",tb1.H400403 as tb1_H400403"
        sql += ",tb1.H400404 as tb1_H400404"
        sql += ",tb1.H400405 as tb1_H400405"
        sql += ",tb1.H400406 as tb1_H400406"
        sql += ",tb1.H400407 as tb1_H400407"
        sql += ",tb1.H404001 as tb1_H404001"
        sql += ",tb1.H404002 as tb1_H404002"
        sql += ",tb1.H404003 as tb1_H404003"
        sql += ",tb1.H404004 as tb1_H404004"
        sql += ",tb1.H404005 as tb1_H404005"
        sql += ",tb1.H404006 as tb1_H404006"
        sql += ",tb1.H404007 as tb1_H404007"
        sql += ",tb1.H404101 as tb1_H404101"
        sql += ",tb1.H404102 as tb1_H404102"
        sql += ",tb1.H404103 as tb1_H404103"
        sql += ",tb1.H404104 as tb1_H404104"
        sql += ",tb1.H404105 as tb1_H404105"
        sql += ",tb1.H404106 as tb1_H404106"
        sql += ",tb1.H404107 as tb1_H404107"
        sql += ",tb1.H404301 as tb1_H404301"
        sql += ",tb1.H404302 as tb1_H404302"
        sql += ",tb1.H404303 as tb1_H404303"
        sql += ",tb1.H404304 as tb1_H404304"
        sql += ",tb1.H404305 as tb1_H404305"
        sql += ",tb1.H404306 as tb1_H404306"
        sql += ",tb1.H404307 as tb1_H404307"
        sql += ",tb1.H404401 as tb1_H404401"
        sql += ",tb1.H404402 as tb1_H404402"
        sql += ",tb1.H404403 as tb1_H404403"
        sql += ",tb1.H404404 as tb1_H404404"
        sql += ",tb1.H404405 as tb1_H404405"
        sql += ",tb1.H404406 as tb1_H404406"
        sql += ",tb1.H404407 as tb1_H404407"
        sql += ",tb1.H404601 as tb1_H404601"
        sql += ",tb1.H404602 as tb1_H404602"
        sql += ",tb1.H404603 as tb1_H404603"
        sql += ",tb1.H404604 as tb1_H404604"
        sql += ",tb1.H404605 as tb1_H404605"
        sql += ",tb1.H404606 as tb1_H404606"
        sql += ",tb1.H404607 as tb1_H404607"
        sql += ",tb1.H404701 as tb1_H404701"
        sql += ",tb1.H404702 as tb1_H404702"
        sql += ",tb1.H404703 as tb1_H404703"
        sql += ",tb1.H404704 as tb1_H404704"
        sql += ",tb1.H404705 as tb1_H404705"
        sql += ",tb1.H404706 as tb1_H404706"
        sql += ",tb1.H404707 as tb1_H404707"
        sql += ",tb1.H404801 as tb1_H404801"
        sql += ",tb1.H404802 as tb1_H404802"
        sql += ",tb1.H404803 as tb1_H404803"
        sql += ",tb1.H404804 as tb1_H404804"
        sql += ",tb1.H404805 as tb1_H404805"
        sql += ",tb1.H404806 as tb1_H404806"
        sql += ",tb1.H404807 as tb1_H404807"
        sql += ",tb1.H404901 as tb1_H404901"
        sql += ",tb1.H404902 as tb1_H404902"
        sql += ",tb1.H404903 as tb1_H404903"
        sql += ",tb1.H404904 as tb1_H404904"
        sql += ",tb1.H404905 as tb1_H404905"
        sql += ",tb1.H404906 as tb1_H404906"
        sql += ",tb1.H404907 as tb1_H404907"
        sql += ",tb1.H4171 as tb1_H4171"
        sql += ",tb1.H4173 as tb1_H4173"
        sql += ",tb1.H4174 as tb1_H4174"
        sql += ",tb1.H4177 as tb1_H4177"
        sql += ",tb1.H4178 as tb1_H4178"
        sql += ",tb1.H4179 as tb1_H4179"
        sql += ",tb1.H4181 as tb1_H4181"
        sql += ",tb1.H4183 as tb1_H4183"
        sql += ",tb1.H4184 as tb1_H4184"
        sql += ",tb1.H4187 as tb1_H4187"
        sql += ",tb1.H4188 as tb1_H4188"
        sql += ",tb1.H4189 as tb1_H4189"
        sql += ",tb2.DIV as tb2_DIV"
        sql += ",tb2.H0001 as tb2_H0001"
        sql += ",tb2.H0002 as tb2_H0002"
        sql += ",tb2.H0003 as tb2_H0003"
        sql += ",tb2.H0004 as tb2_H0004"
        sql += ",tb2.H0040 as tb2_H0040"
        sql += ",tb2.H0042 as tb2_H0042"
        sql += ",tb2.H0044 as tb2_H0044"
        sql += ",tb2.H0047 as tb2_H0047"
        sql += ",tb2.H0048 as tb2_H0048"

        sql += " from HENY08032 as tb1"
        ' One tb1 row can join several tb2 rows, one per DIV. The same PKSEQ is then updated once
        ' per division, and each pass fills a different suffix group.
        sql += " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' gikbn1 is spliced in as a literal, so each branch tests a constant such as "1 = 0". With
        ' 0, only the insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ matches. With 1, only insurers whose 保険者マスタ SEL is 1
        ' match. With any other value, neither branch holds, no rows come back and the function
        ' still returns True.
        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
             & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
             & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
             & "  and   " & gikbn1.ToString() & " = 0)" _
             & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " _
             & " and   " & gikbn1.ToString() & "= 1))" _
             & " and  tb1.NENDO = tb2.NENDO  and  tb1.TCD = tb2.TCD  and  tb1.HCD = tb2.HCD and tb2.DIV <= 7"

        Try

            ' The reader stays open while the updates inside the loop run through db.ExecuteSql.
            drSelect = db.ExecuteSql2(sql)

            If drSelect.HasRows Then
                Do While drSelect.Read()

                    Dim updateSql = "UPDATE HENY08032 SET "

                    ' NENDO through H4033 are written back from the same tb1 row that PKSEQ
                    ' identifies, so these assignments keep the stored values. Text columns pass
                    ' through SqlText; numeric ones are concatenated as their string form.
                    updateSql += " NENDO =  '" & SqlText(drSelect("tb1_NENDO")) & "'"
                    updateSql += ",TCD =  " & drSelect("tb1_TCD")
                    updateSql += ",HCD =  " & drSelect("tb1_HCD")
                    updateSql += ",DIV =  " & drSelect("tb1_DIV")
                    updateSql += ",CHKKEY =  '" & SqlText(drSelect("tb1_CHKKEY")) & "'"
                    updateSql += ",H4021 =  " & drSelect("tb1_H4021")
                    updateSql += ",H4023 =  " & drSelect("tb1_H4023")
                    updateSql += ",H4031 =  " & drSelect("tb1_H4031")
                    updateSql += ",H4033 =  " & drSelect("tb1_H4033")

                    ' The work-table division picks the column group. For example, DIV 3 formats
                    ' as "03", so H0001 goes to H400103 and H0042 goes to H404103.
                    Dim updateSql_tb2_DIV As Integer = CInt(drSelect("tb2_DIV"))
                    updateSql += ",H4001" & updateSql_tb2_DIV.ToString("d2") & "='" & SqlText(drSelect("tb2_H0001")) & "'"
                    updateSql += ",H4002" & updateSql_tb2_DIV.ToString("d2") & "='" & SqlText(drSelect("tb2_H0002")) & "'"
                    updateSql += ",H4003" & updateSql_tb2_DIV.ToString("d2") & "='" & SqlText(drSelect("tb2_H0003")) & "'"
                    updateSql += ",H4004" & updateSql_tb2_DIV.ToString("d2") & "='" & SqlText(drSelect("tb2_H0004")) & "'"
                    updateSql += ",H4040" & updateSql_tb2_DIV.ToString("d2") & "='" & SqlText(drSelect("tb2_H0040")) & "'"
                    ' The source and target numbers are offset here: H0042 feeds H4041, H0044
                    ' feeds H4043, H0047 feeds H4046 and H0048 feeds H4047. These four are written
                    ' unquoted as numbers.
                    updateSql += ",H4041" & updateSql_tb2_DIV.ToString("d2") & "=" & drSelect("tb2_H0042")
                    updateSql += ",H4043" & updateSql_tb2_DIV.ToString("d2") & "=" & drSelect("tb2_H0044")
                    updateSql += ",H4046" & updateSql_tb2_DIV.ToString("d2") & "=" & drSelect("tb2_H0047")
                    updateSql += ",H4047" & updateSql_tb2_DIV.ToString("d2") & "=" & drSelect("tb2_H0048")

                    ' The H417x and H418x totals, like the key columns, are rewritten with the
                    ' row's own values.
                    updateSql += ",H4171 =  " & drSelect("tb1_H4171")
                    updateSql += ",H4173 =  " & drSelect("tb1_H4173")
                    updateSql += ",H4174 =  " & drSelect("tb1_H4174")
                    updateSql += ",H4177 =  " & drSelect("tb1_H4177")
                    updateSql += ",H4178 =  " & drSelect("tb1_H4178")
                    updateSql += ",H4179 =  " & drSelect("tb1_H4179")
                    updateSql += ",H4181 =  " & drSelect("tb1_H4181")
                    updateSql += ",H4183 =  " & drSelect("tb1_H4183")
                    updateSql += ",H4184 =  " & drSelect("tb1_H4184")
                    updateSql += ",H4187 =  " & drSelect("tb1_H4187")
                    updateSql += ",H4188 =  " & drSelect("tb1_H4188")
                    updateSql += ",H4189 =  " & drSelect("tb1_H4189")

                    ' PKSEQ alone selects the row, so each joined row touches exactly the tb1
                    ' record it came from.
                    updateSql += " where PKSEQ = " & drSelect("tb1_PKSEQ") & ";"

                    db.ExecuteSql(updateSql)

                Loop
            End If

            ret = True
        Catch ex As Exception
            ' The method name is prefixed so the caller can tell which step failed, and the
            ' original exception is kept as InnerException.
            Throw New Exception("H0703更42 " & ex.Message, ex)

        Finally
            ' The reader is disposed whether the loop finished or threw, because the catch
            ' rethrows before execution reaches the Return.
            If drSelect IsNot Nothing Then
                drSelect.Dispose()
            End If

        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Turns a reader value into text that can sit between single quotes in the concatenated SQL.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        ' A missing value and a database NULL both become an empty string, so the column is
        ' written as '' rather than NULL.
        If value Is Nothing OrElse Convert.IsDBNull(value) Then
            Return String.Empty
        End If
        ' Each apostrophe is doubled so it stays inside the literal; for example a'b becomes a''b.
        Return CStr(value).Replace("'", "''")
    End Function
#End Region

End Class
