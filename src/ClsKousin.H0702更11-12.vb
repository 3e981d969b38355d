Option Explicit On

Imports System.Data.Odbc
Imports System.Runtime.InteropServices


Partial Public Class ClsKousin

    ''' --------------------------------------------------------------------
    ''' <summary>
    ''' 健診対応対象者一覧　ワークファイルを更新する
    ''' </summary>
    ''' --------------------------------------------------------------------
    Public Function H0702更11(gikbn1 As Int32) As Boolean
        ' The work table HENY08WK is emptied just before this, outside the Try block, so every
        ' call rebuilds it from scratch and a failure in that delete reaches the caller without
        ' the "H0702更11 " prefix added below.
        Dim w_Reader As OdbcDataReader = Nothing
        Dim w_result As Boolean = False
        Dim w_sql As String

        ' Work
        db.ExecuteSql("Delete From HENY08WK")
        ' 健診データ
        '　対象者のﾚｺｰﾄﾞ
        w_sql = "select "
        ' Each source column is aliased with a tb1_ prefix, and the loop reads the row by those
        ' aliases, so an added column needs a matching alias here.
        w_sql &= " tb1.NENDO as tb1_NENDO"
        w_sql &= ",tb1.TUKI as tb1_TUKI"
        w_sql &= ",tb1.TCD as tb1_TCD"
        w_sql &= ",tb1.HCD as tb1_HCD"
        w_sql &= ",tb1.DIV as tb1_DIV"
        w_sql &= ",tb1.CHKKEY as tb1_CHKKEY"
        w_sql &= ",tb1.H0001 as tb1_H0001"
        w_sql &= ",tb1.H0002 as tb1_H0002"
        w_sql &= ",tb1.H0003 as tb1_H0003"
        w_sql &= ",tb1.H0004 as tb1_H0004"
        w_sql &= ",tb1.H0010 as tb1_H0010"
        w_sql &= ",tb1.H0011 as tb1_H0011"
        w_sql &= ",tb1.H0014 as tb1_H0014"
        w_sql &= ",tb1.H0017 as tb1_H0017"
        w_sql &= " from HENY101F11 as tb1"
        ' The filter keeps rows for the current gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. With gikbn1 = 0 it keeps
        ' only HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and with gikbn1 = 1 it keeps every HCD whose 保険者マスタ row has SEL
        ' = 1. Any other gikbn1 matches nothing, so the work table stays empty and the method
        ' still returns True. A row also needs a non-empty H0010, an HCD from 300 to 887 and a DIV
        ' from 1 to 30. Its H0011 must be non-zero, or else the H0011 of its partner row at DIV+30
        ' must be.
        w_sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
               & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
               & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0) or " _
               & "( (select SEL from 保険者マスタ where  TCD = tb1.TCD " _
               & " and  HCD = tb1.HCD)  = 1" _
               & "  and   " & gikbn1.ToString() & "= 1))" _
               & "  and  tb1.H0010<>''" _
               & "  and  tb1.HCD between 300 and 887" _
               & "  and  tb1.DIV between 01 and 30" _
               & "  and  (tb1.H0011<>0 or" _
               & " ( (select H0011 from HENY101F11 where  NENDO = tb1.NENDO " _
               & " and  TCD = tb1.TCD" _
               & "  and  HCD = tb1.HCD" _
               & "  and  DIV = tb1.DIV+30) <>0)) "
        Dim w_sql2 As String
        Try
            ' The reader stays open while the loop runs one insert per row through db.ExecuteSql.
            w_Reader = db.ExecuteSql2(w_sql)
            If w_Reader.HasRows Then
                Do Until w_Reader.Read = False
                    ' Eighteen columns are named here, and the values below must stay in the same
                    ' order and count.
                    w_sql2 = "insert into HENY08WK("
                    w_sql2 &= "  NENDO"
                    w_sql2 &= " ,TUKI"
                    w_sql2 &= " ,TCD"
                    w_sql2 &= " ,HCD"
                    w_sql2 &= " ,DIV"
                    w_sql2 &= " ,GYO"
                    w_sql2 &= " ,CHKKEY"
                    w_sql2 &= " ,H0001"
                    w_sql2 &= " ,H0002"
                    w_sql2 &= " ,H0003"
                    w_sql2 &= " ,H0004"
                    w_sql2 &= " ,H0040"
                    w_sql2 &= " ,H0042"
                    w_sql2 &= " ,H0043"
                    w_sql2 &= " ,H0044"
                    w_sql2 &= " ,H0045"
                    w_sql2 &= " ,H0047"
                    w_sql2 &= " ,H0048"
                    w_sql2 &= ")"
                    w_sql2 &= " values("
                    ' TUKI is written as null, not copied from tb1_TUKI, even though the select
                    ' reads that column.
                    w_sql2 += " '" & w_Reader!tb1_NENDO & "'"
                    w_sql2 &= ",null"
                    w_sql2 &= "," & w_Reader!tb1_TCD.ToString()
                    w_sql2 &= "," & w_Reader!tb1_HCD.ToString()
                    ' DIV is stored twice, once as DIV and once as GYO, so both hold the same
                    ' value. H0702更12 later uses them as the slot number and the HGYO value.
                    w_sql2 += ",'" & w_Reader!tb1_DIV & "'"
                    w_sql2 += ",'" & w_Reader!tb1_DIV & "'"
                    w_sql2 += ",'" & w_Reader!tb1_CHKKEY & "'"
                    w_sql2 += ",'" & w_Reader!tb1_H0001 & "'"
                    w_sql2 += ",'" & w_Reader!tb1_H0002 & "'"
                    w_sql2 += ",'" & w_Reader!tb1_H0003 & "'"
                    w_sql2 += ",'" & w_Reader!tb1_H0004 & "'"
                    ' H0010 from the source goes into the H0040 column of the work table.
                    w_sql2 += ",'" & w_Reader!tb1_H0010 & "'"
                    ' Because + binds tighter than &, the sum is worked out first and only then
                    ' appended. It is this row's H0011-H0014, plus Refer2's result for the same
                    ' expression on the row at DIV+30, plus 0. Inside the condition string, DIV +
                    ' 30 is also added before concatenation, so DIV 5 gives "DIV = 35". If H0011 =
                    ' 10, H0014 = 4 and Refer2 yields 3, H0042 becomes 9.
                    w_sql2 += "," & (w_Reader!tb1_H0011 - w_Reader!tb1_H0014) _
                       + Refer2("HENY101F11", "H0011-H0014",
                                "NENDO = '" & w_Reader!tb1_NENDO & "'" _
                              & " And " & "TCD" & " = " & w_Reader!tb1_TCD _
                              & " And " & "HCD" & " = " & w_Reader!tb1_HCD _
                              & " And " & "DIV" & " = " & w_Reader!tb1_DIV + 30, "") _
                       + 0
                    ' H0043, H0044 and H0045 always start at 0.
                    w_sql2 &= ",0"
                    w_sql2 &= ",0"
                    w_sql2 &= ",0"
                    ' H0017 + 0 is evaluated before the & operators and is then written quoted
                    ' into H0047. The last ",0" below fills H0048.
                    w_sql2 += ",'" & w_Reader!tb1_H0017 + 0 & "'"
                    w_sql2 &= ",0"

                    w_sql2 &= ");"
                    ' Each row is inserted as soon as it is read, so an exception partway through
                    ' leaves the rows inserted so far in HENY08WK.
                    db.ExecuteSql(w_sql2)
                Loop
            End If
            ' This is reached only when every insert succeeded. Any failure is rethrown instead,
            ' so the method returns True whenever it returns at all.
            w_result = True

        Catch ex As Exception
            ' The wrapper keeps the original exception as InnerException and prefixes the message
            ' with the method name.
            Throw New Exception("H0702更11 " & ex.Message, ex)

        Finally
            ' The reader is disposed on both the success path and the exception path.
            If w_Reader IsNot Nothing Then w_Reader.Dispose()
        End Try
        Return w_result
    End Function

    ''' <summary>
    ''' This copies the work rows built by H0702更11 into numbered slot columns of HENY08021. Each
    ''' HENY08021 row is matched on NENDO, TCD and HCD, and the work row's DIV chooses the slot. It
    ''' reads HENY08WK as H0702更11 leaves it, so it must run after that method.
    ''' </summary>
    Public Function H0702更12(gikbn1 As Int32) As Boolean
        Dim w_Reader As OdbcDataReader = Nothing
        Dim w_result As Boolean = False
        Dim w_line As Integer = 0
        Dim w_sql As String

        ' 24-10-23 中間者の場合　出力コードが８，９も含める Start
        w_sql = "select "
        ' PKSEQ is read so that each UPDATE targets exactly the HENY08021 row it came from.
        w_sql &= " tb1.PKSEQ as tb1_PKSEQ"
        w_sql &= ",tb1.NENDO as tb1_NENDO"
        w_sql &= ",tb1.TUKI as tb1_TUKI"
        w_sql &= ",tb1.TCD as tb1_TCD"
        w_sql &= ",tb1.HCD as tb1_HCD"
        w_sql &= ",tb1.DIV as tb1_DIV"
        w_sql &= ",tb1.CHKKEY as tb1_CHKKEY"
        w_sql &= ",tb1.H1021 as tb1_H1021"
        w_sql &= ",tb1.H1022 as tb1_H1022"
        w_sql &= ",tb1.H1023 as tb1_H1023"
        w_sql &= ",tb1.H1031 as tb1_H1031"
        w_sql &= ",tb1.H1032 as tb1_H1032"
        w_sql &= ",tb1.H1033 as tb1_H1033"

        ' Slot columns 01 to 09 of each group are selected, but the UPDATE writes only the slot
        ' named by tb2_DIV. It also never writes the H1042xx, H1043xx or H1047xx groups.
        w_sql &= ",tb1.H100101 as tb1_H100101"
        w_sql &= ",tb1.H100102 as tb1_H100102"
        w_sql &= ",tb1.H100103 as tb1_H100103"
        w_sql &= ",tb1.H100104 as tb1_H100104"
        w_sql &= ",tb1.H100105 as tb1_H100105"
        w_sql &= ",tb1.H100106 as tb1_H100106"
        w_sql &= ",tb1.H100107 as tb1_H100107"
        w_sql &= ",tb1.H100108 as tb1_H100108"
        w_sql &= ",tb1.H100109 as tb1_H100109"

        w_sql &= ",tb1.H100201 as tb1_H100201"
        w_sql &= ",tb1.H100202 as tb1_H100202"
        w_sql &= ",tb1.H100203 as tb1_H100203"
        w_sql &= ",tb1.H100204 as tb1_H100204"
        w_sql &= ",tb1.H100205 as tb1_H100205"
        w_sql &= ",tb1.H100206 as tb1_H100206"
        w_sql &= ",tb1.H100207 as tb1_H100207"
        w_sql &= ",tb1.H100208 as tb1_H100208"
        w_sql &= ",tb1.H100209 as tb1_H100209"

        w_sql &= ",tb1.H100301 as tb1_H100301"
        w_sql &= ",tb1.H100302 as tb1_H100302"
        w_sql &= ",tb1.H100303 as tb1_H100303"
        w_sql &= ",tb1.H100304 as tb1_H100304"
        w_sql &= ",tb1.H100305 as tb1_H100305"
        w_sql &= ",tb1.H100306 as tb1_H100306"
        w_sql &= ",tb1.H100307 as tb1_H100307"
        w_sql &= ",tb1.H100308 as tb1_H100308"
        w_sql &= ",tb1.H100309 as tb1_H100309"

        w_sql &= ",tb1.H100401 as tb1_H100401"
        w_sql &= ",tb1.H100402 as tb1_H100402"
        w_sql &= ",tb1.H100403 as tb1_H100403"
        w_sql &= ",tb1.H100404 as tb1_H100404"
        w_sql &= ",tb1.H100405 as tb1_H100405"
        w_sql &= ",tb1.H100406 as tb1_H100406"
        w_sql &= ",tb1.H100407 as tb1_H100407"
        w_sql &= ",tb1.H100408 as tb1_H100408"
        w_sql &= ",tb1.H100409 as tb1_H100409"

        w_sql &= ",tb1.H104001 as tb1_H104001"
        w_sql &= ",tb1.H104002 as tb1_H104002"
        w_sql &= ",tb1.H104003 as tb1_H104003"
        w_sql &= ",tb1.H104004 as tb1_H104004"
        w_sql &= ",tb1.H104005 as tb1_H104005"
        w_sql &= ",tb1.H104006 as tb1_H104006"
        w_sql &= ",tb1.H104007 as tb1_H104007"
        w_sql &= ",tb1.H104008 as tb1_H104008"
        w_sql &= ",tb1.H104009 as tb1_H104009"

        w_sql &= ",tb1.HGYO101 as tb1_HGYO101"
        w_sql &= ",tb1.HGYO102 as tb1_HGYO102"
        w_sql &= ",tb1.HGYO103 as tb1_HGYO103"
        w_sql &= ",tb1.HGYO104 as tb1_HGYO104"
        w_sql &= ",tb1.HGYO105 as tb1_HGYO105"
        w_sql &= ",tb1.HGYO106 as tb1_HGYO106"
        w_sql &= ",tb1.HGYO107 as tb1_HGYO107"
        w_sql &= ",tb1.HGYO108 as tb1_HGYO108"
        w_sql &= ",tb1.HGYO109 as tb1_HGYO109"
        w_sql &= ",tb1.H104101 as tb1_H104101"
        w_sql &= ",tb1.H104102 as tb1_H104102"
        w_sql &= ",tb1.H104103 as tb1_H104103"
        w_sql &= ",tb1.H104104 as tb1_H104104"
        w_sql &= ",tb1.H104105 as tb1_H104105"
        w_sql &= ",tb1.H104106 as tb1_H104106"
        w_sql &= ",tb1.H104107 as tb1_H104107"
        w_sql &= ",tb1.H104108 as tb1_H104108"
        w_sql &= ",tb1.H104109 as tb1_H104109"

        w_sql &= ",tb1.H104201 as tb1_H104201"
        w_sql &= ",tb1.H104202 as tb1_H104202"
        w_sql &= ",tb1.H104203 as tb1_H104203"
        w_sql &= ",tb1.H104204 as tb1_H104204"
        w_sql &= ",tb1.H104205 as tb1_H104205"
        w_sql &= ",tb1.H104206 as tb1_H104206"
        w_sql &= ",tb1.H104207 as tb1_H104207"
        w_sql &= ",tb1.H104208 as tb1_H104208"
        w_sql &= ",tb1.H104209 as tb1_H104209"

        w_sql &= ",tb1.H104301 as tb1_H104301"
        w_sql &= ",tb1.H104302 as tb1_H104302"
        w_sql &= ",tb1.H104303 as tb1_H104303"
        w_sql &= ",tb1.H104304 as tb1_H104304"
        w_sql &= ",tb1.H104305 as tb1_H104305"
        w_sql &= ",tb1.H104306 as tb1_H104306"
        w_sql &= ",tb1.H104307 as tb1_H104307"
        w_sql &= ",tb1.H104308 as tb1_H104308"
        w_sql &= ",tb1.H104309 as tb1_H104309"

        w_sql &= ",tb1.H104601 as tb1_H104601"
        w_sql &= ",tb1.H104602 as tb1_H104602"
        w_sql &= ",tb1.H104603 as tb1_H104603"
        w_sql &= ",tb1.H104604 as tb1_H104604"
        w_sql &= ",tb1.H104605 as tb1_H104605"
        w_sql &= ",tb1.H104606 as tb1_H104606"
        w_sql &= ",tb1.H104607 as tb1_H104607"
        w_sql &= ",tb1.H104608 as tb1_H104608"
        w_sql &= ",tb1.H104609 as tb1_H104609"

        w_sql &= ",tb1.H104701 as tb1_H104701"
        w_sql &= ",tb1.H104702 as tb1_H104702"
        w_sql &= ",tb1.H104703 as tb1_H104703"
        w_sql &= ",tb1.H104704 as tb1_H104704"
        w_sql &= ",tb1.H104705 as tb1_H104705"
        w_sql &= ",tb1.H104706 as tb1_H104706"
        w_sql &= ",tb1.H104707 as tb1_H104707"
        w_sql &= ",tb1.H104708 as tb1_H104708"
        w_sql &= ",tb1.H104709 as tb1_H104709"

        w_sql &= ",tb1.H1171 as tb1_H1171"
        w_sql &= ",tb1.H1173 as tb1_H1173"
        w_sql &= ",tb1.H1177 as tb1_H1177"
        w_sql &= ",tb1.H1181 as tb1_H1181"
        w_sql &= ",tb1.H1183 as tb1_H1183"
        w_sql &= ",tb1.H1187 as tb1_H1187"

        ' The tb2_ columns come from the HENY08WK row joined in. Their DIV picks the slot, and
        ' their values fill it.
        w_sql &= ",tb2.DIV as tb2_DIV"
        w_sql &= ",tb2.H0001 as tb2_H0001"
        w_sql &= ",tb2.H0002 as tb2_H0002"
        w_sql &= ",tb2.H0003 as tb2_H0003"
        w_sql &= ",tb2.H0004 as tb2_H0004"
        w_sql &= ",tb2.H0040 as tb2_H0040"
        w_sql &= ",tb2.GYO as tb2_GYO"
        w_sql &= ",tb2.H0042 as tb2_H0042"
        w_sql &= ",tb2.H0047 as tb2_H0047"

        w_sql &= " from HENY08021 as tb1"
        ' One HENY08021 row can join several work rows with different DIV values. Each pair
        ' produces its own UPDATE, and each fills a different slot of that row.
        w_sql &= " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' This filter is the same one H0702更11 uses, so both methods must receive the same gikbn1.
        ' Requiring tb2.DIV <= 9 keeps the slot suffix within 01 to 09. Work rows with DIV 10 to
        ' 30 are therefore never copied.
        w_sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
               & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
               & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0) or " _
               & "( (select SEL from 保険者マスタ where  TCD = tb1.TCD " _
               & " and  HCD = tb1.HCD)  = 1" _
               & "  and   " & gikbn1.ToString() & "= 1))" _
               & " and  tb1.NENDO = tb2.NENDO" _
               & "  and  tb1.TCD = tb2.TCD" _
               & "  and  tb1.HCD = tb2.HCD" _
               & " and tb2.DIV <= 9"
        ' 24-10-23 中間者の場合　出力コードが８，９も含める End

        Try
            ' Updates go to HENY08021 while this reader is still reading from it.
            w_Reader = db.ExecuteSql2(w_sql)
            If w_Reader.HasRows Then
                Do Until w_Reader.Read = False

                    Dim w_sql2 = "UPDATE HENY08021 SET "
                    ' The key fields and the H102x and H103x fields are written back with the
                    ' values just read, so they stay unchanged. Only the slot columns and the
                    ' H117x and H118x fields are set in the statement.
                    w_sql2 += " NENDO =  " & "'" & w_Reader!tb1_NENDO & "'"
                    w_sql2 += ",TCD =  " & w_Reader!tb1_TCD
                    w_sql2 += ",HCD =  " & w_Reader!tb1_HCD
                    w_sql2 += ",DIV =  " & w_Reader!tb1_DIV
                    w_sql2 += ",CHKKEY =  " & "'" & w_Reader!tb1_CHKKEY & "'"

                    w_sql2 += ",H1021 =  " & w_Reader!tb1_H1021
                    w_sql2 += ",H1022 =  " & w_Reader!tb1_H1022
                    w_sql2 += ",H1023 =  " & w_Reader!tb1_H1023
                    w_sql2 += ",H1031 =  " & w_Reader!tb1_H1031
                    w_sql2 += ",H1032 =  " & w_Reader!tb1_H1032
                    w_sql2 += ",H1033 =  " & w_Reader!tb1_H1033

                    With w_Reader
                        ' w_line is an Integer, so ToString("d2") pads it to two digits. DIV 3
                        ' gives the suffix "03", for example H100103 and HGYO103.
                        w_line = w_Reader!tb2_DIV
                        ' The mapping is H0001→H1001nn, H0002→H1002nn, H0003→H1003nn,
                        ' H0004→H1004nn and H0040→H1040nn. These values are written quoted.
                        w_sql2 += ",H1001" & w_line.ToString("d2") & "=" & "'" & w_Reader!tb2_H0001 & "'"
                        w_sql2 += ",H1002" & w_line.ToString("d2") & "=" & "'" & w_Reader!tb2_H0002 & "'"
                        w_sql2 += ",H1003" & w_line.ToString("d2") & "=" & "'" & w_Reader!tb2_H0003 & "'"
                        w_sql2 += ",H1004" & w_line.ToString("d2") & "=" & "'" & w_Reader!tb2_H0004 & "'"
                        w_sql2 += ",H1040" & w_line.ToString("d2") & "=" & "'" & w_Reader!tb2_H0040 & "'"
                        ' GYO, H0042 and H0047 are written unquoted into HGYO1nn, H1041nn and
                        ' H1046nn. Note that H0042 goes into H1041, not H1042.
                        w_sql2 += ",HGYO1" & w_line.ToString("d2") & "=" & w_Reader!tb2_GYO
                        w_sql2 += ",H1041" & w_line.ToString("d2") & "=" & w_Reader!tb2_H0042
                        w_sql2 += ",H1046" & w_line.ToString("d2") & "=" & w_Reader!tb2_H0047
                    End With

                    ' The H117x and H118x values are also rewritten from the same source row, so
                    ' they keep the values read.
                    w_sql2 += ",H1171 =  " & w_Reader!tb1_H1171
                    w_sql2 += ",H1173 =  " & w_Reader!tb1_H1173
                    w_sql2 += ",H1177 =  " & w_Reader!tb1_H1177
                    w_sql2 += ",H1181 =  " & w_Reader!tb1_H1181
                    w_sql2 += ",H1183 =  " & w_Reader!tb1_H1183
                    w_sql2 += ",H1187 =  " & w_Reader!tb1_H1187
                    ' The WHERE clause uses PKSEQ alone, so every other field in the SET list,
                    ' including the keys, is rewritten on that single row.
                    w_sql2 += " where PKSEQ = " & w_Reader!tb1_PKSEQ & ";"
                    db.ExecuteSql(w_sql2)
                Loop
            End If
            ' As in H0702更11, a normal return always carries True, and errors come back as wrapped
            ' exceptions.
            w_result = True
        Catch ex As Exception
            Throw New Exception("H0702更12 " & ex.Message, ex)

        Finally
            ' The reader is released whether or not an update failed. The updates already executed
            ' are not undone here.
            If w_Reader IsNot Nothing Then w_Reader.Dispose()
        End Try
        Return w_result
    End Function

End Class
