' Two steps that copy provided data, run in order. H0702更31 empties HENY08WK and refills it from
' HENY101F31 rows that match gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and the insurer filter, working out a GYO value
' and a corrected quantity for each row. H0702更32 then joins HENY08022 to that work table on
' NENDO, TCD and HCD, and writes each work row with DIV up to 7 into HENY08022's columns suffixed
' by that DIV. H0702更32 reads what H0702更31 left in HENY08WK, so it must run after it. In both
' methods, gikbn1 = 0 limits rows to the insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and gikbn1 = 1 takes every
' insurer whose 保険者マスタ.SEL is 1.
Option Explicit On 

Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.OleDb

Partial Public Class ClsKousin

#Region "更新：提供データのコピー"
    ''' <summary>
    ''' Fills HENY08WK with one row per qualifying HENY101F31 row and returns True, or throws with
    ''' the method name prefixed to the message.
    ''' </summary>
    Public Function H0702更31(ByVal gikbn1 As Integer) As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim ret As Boolean = False

        ' The work table is cleared before the select runs. Rows from any earlier run are gone
        ' even if the select or an insert below fails.
        db.ExecuteSql("Delete From HENY08WK")

        'INSERT　SELECT用のSQL文作成
        Dim T_Sql As String = "select "
        T_Sql += " tb1.NENDO as tb1_NENDO"
        T_Sql += ",tb1.TUKI as tb1_TUKI"
        T_Sql += ",tb1.TCD as tb1_TCD"
        T_Sql += ",tb1.HCD as tb1_HCD"
        T_Sql += ",tb1.DIV as tb1_DIV"
        T_Sql += ",tb1.CHKKEY as tb1_CHKKEY"
        T_Sql += ",tb1.H0001 as tb1_H0001"
        T_Sql += ",tb1.H0002 as tb1_H0002"
        T_Sql += ",tb1.H0003 as tb1_H0003"
        T_Sql += ",tb1.H0004 as tb1_H0004"
        T_Sql += ",tb1.H0010 as tb1_H0010"
        T_Sql += ",tb1.H0011 as tb1_H0011"
        T_Sql += ",tb1.H0014 as tb1_H0014"
        T_Sql += ",tb1.H0017 as tb1_H0017"
        T_Sql += " from HENY101F31 as tb1"
        ' A row qualifies when H0010 is not empty, HCD is 300 to 887 and DIV is 1 to 18, and when
        ' either its own H0011 or the H0011 of its companion row (same keys, DIV + 18) is nonzero.
        ' For example, a DIV 5 row with H0011 = 0 is kept only if the DIV 23 row's H0011 is
        ' nonzero. The gikbn1 test is written into the SQL as a literal, so only one of the two
        ' insurer branches can be true.
        T_Sql += " " _
            & " where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
            & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
            & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " _
            & " and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1)) " _
            & " and  tb1.H0010<>'' " _
            & " and  tb1.HCD between 300 and 887 " _
            & " and  tb1.DIV between 01 and 18 " _
            & " and  (tb1.H0011<>0 or ( (select H0011 from HENY101F31 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+18) <>0)) "

        Try
            'SELECT実行
            dr = db.ExecuteSql2(T_Sql)

            'データがある限り繰り返す
            If dr.HasRows = True Then
                ' Each source row becomes its own INSERT, executed immediately. Rows inserted
                ' before a failure stay in HENY08WK.
                Do While dr.Read
                    Dim sql As String = "insert into HENY08WK("
                    sql += "  NENDO"
                    sql += " ,TUKI"
                    sql += " ,TCD"
                    sql += " ,HCD"
                    sql += " ,DIV"
                    sql += " ,GYO"
                    sql += " ,CHKKEY"
                    sql += " ,H0001"
                    sql += " ,H0002"
                    sql += " ,H0003"
                    sql += " ,H0004"
                    sql += " ,H0040"
                    sql += " ,H0042"
                    sql += " ,H0043"
                    sql += " ,H0044"
                    sql += " ,H0045"
                    sql += " ,H0047"
                    sql += " ,H0048"
                    sql += ")"
                    sql += " values("
                    sql += " '" & SqlText(dr("tb1_NENDO")) & "'"
                    ' TUKI is written as null rather than copied from the source row.
                    sql += ",null"
                    sql += "," & dr("tb1_TCD").ToString
                    sql += "," & dr("tb1_HCD").ToString
                    sql += ",'" & SqlText(dr("tb1_DIV")) & "'"
                    ' GYO equals DIV for 1 to 9 and DIV + 6 from 10 upward. So DIV 9 gives 9, DIV
                    ' 10 gives 16 and DIV 18 gives 24, and GYO values 10 to 15 never occur.
                    sql += "," & If(dr("tb1_DIV") >= 10, dr("tb1_DIV") + 6, dr("tb1_DIV"))
                    sql += ",'" & SqlText(dr("tb1_CHKKEY")) & "'"
                    sql += ",'" & SqlText(dr("tb1_H0001")) & "'"
                    sql += ",'" & SqlText(dr("tb1_H0002")) & "'"
                    sql += ",'" & SqlText(dr("tb1_H0003")) & "'"
                    sql += ",'" & SqlText(dr("tb1_H0004")) & "'"
                    ' The value list is positional: source H0010 lands in H0040, the computed
                    ' quantity in H0042, and zeros fill H0043, H0044, H0045 and H0048.
                    sql += ",'" & SqlText(dr("tb1_H0010")) & "'"
                    ' Quantity = this row's H0011 − H0014 plus the same difference that Refer2
                    ' reads from the companion row at DIV + 18. The + 0 makes the Refer2 result
                    ' take part numerically. Example: H0011 10 and H0014 2 here, with a companion
                    ' difference of 4, gives 12.
                    sql += "," & (dr("tb1_H0011") - dr("tb1_H0014") + Refer2("HENY101F31", "H0011-H0014", "NENDO = '" & SqlText(dr("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "DIV" & " = " & dr("tb1_DIV") + 18, "") + 0) '件数 = 補正後数量
                    sql += ",0"
                    sql += ",0"
                    sql += ",0"
                    ' H0017 is made numeric by adding 0, then written as a quoted literal into
                    ' H0047.
                    sql += ",'" & dr("tb1_H0017") + 0 & "'"
                    sql += ",0"
                    sql += ");"
                    db.ExecuteSql(sql)
                Loop
            End If

            ' Set only once every row is inserted. Because the Catch always rethrows, the method
            ' either returns True or throws.
            ret = True
        Catch ex As Exception
            ' Wraps the error with the method name and keeps the original as the inner exception.
            Throw New Exception("H0702更31 " & ex.Message, ex)
        Finally
            ' Disposes the reader whether the loop finished or failed.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        Return ret
    End Function

    '旧看護                H0702更32
    Public Function H0702更32(ByVal gikbn1 As Integer) As Boolean
        ' Writes HENY08WK rows back into the matching HENY08022 rows and returns True, or throws.
        ' HENY08WK must already be filled by H0702更31 for the same filter values.
        Dim dr As OdbcDataReader = Nothing
        Dim ret As Boolean = False
        Dim i As Integer

        'INSERT　SELECT用のSQL文作成
        Dim T_Sql As String = "select "
        T_Sql += " tb1.PKSEQ as tb1_PKSEQ"
        T_Sql += ",tb1.NENDO as tb1_NENDO"
        T_Sql += ",tb1.TUKI as tb1_TUKI"
        T_Sql += ",tb1.TCD as tb1_TCD"
        T_Sql += ",tb1.HCD as tb1_HCD"
        T_Sql += ",tb1.DIV as tb1_DIV"
        T_Sql += ",tb1.CHKKEY as tb1_CHKKEY"
        T_Sql += ",tb1.H3021 as tb1_H3021"
        T_Sql += ",tb1.H3022 as tb1_H3022"
        T_Sql += ",tb1.H3023 as tb1_H3023"
        T_Sql += ",tb1.H3031 as tb1_H3031"
        T_Sql += ",tb1.H3032 as tb1_H3032"
        T_Sql += ",tb1.H3033 as tb1_H3033"
        T_Sql += ",tb1.H300101 as tb1_H300101"
        T_Sql += ",tb1.H300102 as tb1_H300102"
        T_Sql += ",tb1.H300103 as tb1_H300103"
        T_Sql += ",tb1.H300104 as tb1_H300104"
        T_Sql += ",tb1.H300105 as tb1_H300105"
        T_Sql += ",tb1.H300106 as tb1_H300106"
        T_Sql += ",tb1.H300107 as tb1_H300107"
        T_Sql += ",tb1.H300201 as tb1_H300201"
        T_Sql += ",tb1.H300202 as tb1_H300202"
        T_Sql += ",tb1.H300203 as tb1_H300203"
        T_Sql += ",tb1.H300204 as tb1_H300204"
        T_Sql += ",tb1.H300205 as tb1_H300205"
        T_Sql += ",tb1.H300206 as tb1_H300206"
        T_Sql += ",tb1.H300207 as tb1_H300207"
        T_Sql += ",tb1.H300301 as tb1_H300301"
        T_Sql += ",tb1.H300302 as tb1_H300302"
        T_Sql += ",tb1.H300303 as tb1_H300303"
        T_Sql += ",tb1.H300304 as tb1_H300304"
        T_Sql += ",tb1.H300305 as tb1_H300305"
        T_Sql += ",tb1.H300306 as tb1_H300306"
        T_Sql += ",tb1.H300307 as tb1_H300307"
        T_Sql += ",tb1.H300401 as tb1_H300401"
        T_Sql += ",tb1.H300402 as tb1_H300402"
        T_Sql += ",tb1.H300403 as tb1_H300403"
        T_Sql += ",tb1.H300404 as tb1_H300404"
        T_Sql += ",tb1.H300405 as tb1_H300405"
        T_Sql += ",tb1.H300406 as tb1_H300406"
        T_Sql += ",tb1.H300407 as tb1_H300407"
        T_Sql += ",tb1.H304001 as tb1_H304001"
        T_Sql += ",tb1.H304002 as tb1_H304002"
        T_Sql += ",tb1.H304003 as tb1_H304003"
        T_Sql += ",tb1.H304004 as tb1_H304004"
        T_Sql += ",tb1.H304005 as tb1_H304005"
        T_Sql += ",tb1.H304006 as tb1_H304006"
        T_Sql += ",tb1.H304007 as tb1_H304007"
        T_Sql += ",tb1.H304101 as tb1_H304101"
        T_Sql += ",tb1.H304102 as tb1_H304102"
        T_Sql += ",tb1.H304103 as tb1_H304103"
        T_Sql += ",tb1.H304104 as tb1_H304104"
        T_Sql += ",tb1.H304105 as tb1_H304105"
        T_Sql += ",tb1.H304106 as tb1_H304106"
        T_Sql += ",tb1.H304107 as tb1_H304107"
        T_Sql += ",tb1.HGYO301 as tb1_HGYO301"
        T_Sql += ",tb1.HGYO302 as tb1_HGYO302"
        T_Sql += ",tb1.HGYO303 as tb1_HGYO303"
        T_Sql += ",tb1.HGYO304 as tb1_HGYO304"
        T_Sql += ",tb1.HGYO305 as tb1_HGYO305"
        T_Sql += ",tb1.HGYO306 as tb1_HGYO306"
        T_Sql += ",tb1.HGYO307 as tb1_HGYO307"
        T_Sql += ",tb1.H304201 as tb1_H304201"
        T_Sql += ",tb1.H304202 as tb1_H304202"
        T_Sql += ",tb1.H304203 as tb1_H304203"
        T_Sql += ",tb1.H304204 as tb1_H304204"
        T_Sql += ",tb1.H304205 as tb1_H304205"
        T_Sql += ",tb1.H304206 as tb1_H304206"
        T_Sql += ",tb1.H304207 as tb1_H304207"
        T_Sql += ",tb1.H304301 as tb1_H304301"
        T_Sql += ",tb1.H304302 as tb1_H304302"
        T_Sql += ",tb1.H304303 as tb1_H304303"
        T_Sql += ",tb1.H304304 as tb1_H304304"
        T_Sql += ",tb1.H304305 as tb1_H304305"
        T_Sql += ",tb1.H304306 as tb1_H304306"
        T_Sql += ",tb1.H304307 as tb1_H304307"
        T_Sql += ",tb1.H304601 as tb1_H304601"
        T_Sql += ",tb1.H304602 as tb1_H304602"
        T_Sql += ",tb1.H304603 as tb1_H304603"
        T_Sql += ",tb1.H304604 as tb1_H304604"
        T_Sql += ",tb1.H304605 as tb1_H304605"
        T_Sql += ",tb1.H304606 as tb1_H304606"
        T_Sql += ",tb1.H304607 as tb1_H304607"
        T_Sql += ",tb1.H304701 as tb1_H304701"
        T_Sql += ",tb1.H304702 as tb1_H304702"
        T_Sql += ",tb1.H304703 as tb1_H304703"
        T_Sql += ",tb1.H304704 as tb1_H304704"
        T_Sql += ",tb1.H304705 as tb1_H304705"
        T_Sql += ",tb1.H304706 as tb1_H304706"
        T_Sql += ",tb1.H304707 as tb1_H304707"
        T_Sql += ",tb1.H3171 as tb1_H3171"
        T_Sql += ",tb1.H3173 as tb1_H3173"
        T_Sql += ",tb1.H3177 as tb1_H3177"
        T_Sql += ",tb1.H3181 as tb1_H3181"
        T_Sql += ",tb1.H3183 as tb1_H3183"
        T_Sql += ",tb1.H3187 as tb1_H3187"
        T_Sql += ",tb2.DIV as tb2_DIV"
        T_Sql += ",tb2.H0001 as tb2_H0001"
        T_Sql += ",tb2.H0002 as tb2_H0002"
        T_Sql += ",tb2.H0003 as tb2_H0003"
        T_Sql += ",tb2.H0004 as tb2_H0004"
        T_Sql += ",tb2.H0040 as tb2_H0040"
        T_Sql += ",tb2.H0042 as tb2_H0042"
        T_Sql += ",tb2.GYO as tb2_GYO"
        T_Sql += ",tb2.H0047 as tb2_H0047"
        T_Sql += " from HENY08022 as tb1"
        ' The join uses only NENDO, TCD and HCD. Each HENY08022 row therefore pairs with every
        ' work row for the same keys, giving one result row per work DIV from 1 to 7.
        T_Sql += " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' Uses the same NENDO, TCD and gikbn1 insurer filter as H0702更31. The DIV <= 7 limit
        ' applies to the work table, so work rows for higher DIV values are not written.
        T_Sql += " " _
          & " where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
          & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
          & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " _
          & " and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))" _
            & " and  tb1.NENDO = tb2.NENDO  and  tb1.TCD = tb2.TCD  and  tb1.HCD = tb2.HCD" _
            & " and tb2.DIV <= 7"

        Try
            'SELECT実行
            dr = db.ExecuteSql2(T_Sql)

            'データがある限り繰り返す
            If dr.HasRows = True Then
                ' Issues one UPDATE per joined pair. Several updates can hit the same PKSEQ, each
                ' filling a different DIV-suffixed column set.
                Do While dr.Read
                    Dim sql As String

                    sql = "UPDATE HENY08022 SET "
                    ' The tb1 columns are written back with the values read by the select. Only
                    ' the DIV-suffixed columns carry data from the work table.
                    sql += " NENDO =  '" & SqlText(dr("tb1_NENDO")) & "'"
                    sql += ",TCD =  " & dr("tb1_TCD")
                    sql += ",HCD =  " & dr("tb1_HCD")
                    sql += ",DIV =  " & dr("tb1_DIV")
                    sql += ",CHKKEY =  '" & SqlText(dr("tb1_CHKKEY")) & "'"
                    sql += ",H3021 =  " & dr("tb1_H3021")
                    sql += ",H3022 =  " & dr("tb1_H3022")
                    sql += ",H3023 =  " & dr("tb1_H3023")
                    sql += ",H3031 =  " & dr("tb1_H3031")
                    sql += ",H3032 =  " & dr("tb1_H3032")
                    sql += ",H3033 =  " & dr("tb1_H3033")
                    ' The work row's DIV, formatted as two digits, picks the target columns. DIV 3
                    ' fills H300103, H300203, H300303, H300403, H304003, HGYO303, H304103 and
                    ' H304603. Work H0042 goes to H3041xx and H0047 to H3046xx.
                    i = dr("tb2_DIV")
                    sql += ",H3001" & i.ToString("d2") & "='" & SqlText(dr("tb2_H0001")) & "'"
                    sql += ",H3002" & i.ToString("d2") & "='" & SqlText(dr("tb2_H0002")) & "'"
                    sql += ",H3003" & i.ToString("d2") & "='" & SqlText(dr("tb2_H0003")) & "'"
                    sql += ",H3004" & i.ToString("d2") & "='" & SqlText(dr("tb2_H0004")) & "'"
                    sql += ",H3040" & i.ToString("d2") & "='" & SqlText(dr("tb2_H0040")) & "'"
                    sql += ",HGYO3" & i.ToString("d2") & "=" & dr("tb2_GYO")
                    sql += ",H3041" & i.ToString("d2") & "=" & dr("tb2_H0042")
                    sql += ",H3046" & i.ToString("d2") & "=" & dr("tb2_H0047")
                    sql += ",H3171 =  " & dr("tb1_H3171")
                    sql += ",H3173 =  " & dr("tb1_H3173")
                    sql += ",H3177 =  " & dr("tb1_H3177")
                    sql += ",H3181 =  " & dr("tb1_H3181")
                    sql += ",H3183 =  " & dr("tb1_H3183")
                    sql += ",H3187 =  " & dr("tb1_H3187")
                    ' PKSEQ from the selected row identifies the single HENY08022 row to change.
                    sql += " where PKSEQ = " & dr("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sql)

                Loop
            End If

            ' Set only after every joined row is applied. Rows updated before an error remain
            ' changed.
            ret = True
        Catch ex As Exception
            ' Wraps the error with the method name and keeps the original as the inner exception.
            Throw New Exception("H0702更32 " & ex.Message, ex)
        Finally
            ' Disposes the reader whether the updates finished or failed.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try

        Return ret
    End Function
#End Region

End Class
