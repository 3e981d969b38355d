Partial Public Class ClsKousin

    ''' <summary>
    ''' The gikbn1 parameter hides the field of the same name, so the filter uses the argument, not
    ''' the field. The year and prefecture still come from the fields.
    ''' </summary>
    Function H07更41(ByVal gikbn1 As Integer) As Boolean
        ' The reader starts as Nothing so that the Finally block can tell whether ExecuteSql2
        ' returned before it disposes the reader.
        Dim reader As Odbc.OdbcDataReader = Nothing
        Dim strSQL As String
        Dim strSUBSQL As String
        Dim blnExec As Boolean = False

        ' The work table is emptied on every run, so it holds only this call's rows for H07更42 to
        ' read.
        db.ExecuteSql("Delete From HENY08WK")
        'HENY09F41-->HENY08WK
        '全体（前処理）
        strSQL = "select "
        ' Each column is aliased with a tb1_ prefix, and the loop reads it back by that alias, so
        ' renaming an alias also means changing the matching reader(...) key below.
        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        ' H0001 to H0004 are copied as quoted text. H0010 goes into work column H0040, H0011 and
        ' H0014 feed the computed count, and H0017 feeds H0047.
        strSQL += ",tb1.H0001 as tb1_H0001"
        strSQL += ",tb1.H0002 as tb1_H0002"
        strSQL += ",tb1.H0003 as tb1_H0003"
        strSQL += ",tb1.H0004 as tb1_H0004"
        strSQL += ",tb1.H0010 as tb1_H0010"
        strSQL += ",tb1.H0011 as tb1_H0011"
        strSQL += ",tb1.H0014 as tb1_H0014"
        strSQL += ",tb1.H0017 as tb1_H0017"
        ' The query reads only HENY09F41. The DIV+18 partner row is fetched separately for each
        ' row inside the loop through Refer2.
        strSQL += " from HENY09F41 as tb1"
        ' Same insurer filter as the update step. Rows also need a non-empty H0010, HCD 1 to 299
        ' and DIV 1 to 18. A division whose own H0011 is zero is still kept when its DIV+18 row
        ' has a non-zero H0011, so late-month-only cases reach the work table.
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
               & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
               & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " _
               & " and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where " _
               & " TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1)) " _
               & " and  tb1.H0010<>'' " _
               & " and  tb1.HCD between 001 and 299 " _
               & " and  tb1.DIV between 01 and 18 " _
               & " and  (tb1.H0011<>0 or ( (select H0011 from HENY09F41 where " _
               & " NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+18) <>0)) "
        Try
            reader = db.ExecuteSql2(strSQL)
            ' With no matching rows the loop is skipped and the work table stays empty, so a later
            ' H07更42 call finds nothing to join and updates no summary rows.
            If reader.HasRows Then
                Do While reader.Read()
                    strSUBSQL = "insert into HENY08WK("
                    strSUBSQL += "  NENDO"
                    strSUBSQL += " ,TUKI"
                    strSUBSQL += " ,TCD"
                    strSUBSQL += " ,HCD"
                    strSUBSQL += " ,DIV"
                    strSUBSQL += " ,CHKKEY"
                    strSUBSQL += " ,H0001"
                    strSUBSQL += " ,H0002"
                    strSUBSQL += " ,H0003"
                    strSUBSQL += " ,H0004"
                    strSUBSQL += " ,H0040"
                    strSUBSQL += " ,H0042"
                    strSUBSQL += " ,H0043"
                    strSUBSQL += " ,H0044"
                    strSUBSQL += " ,H0045"
                    strSUBSQL += " ,H0047"
                    strSUBSQL += " ,H0048"
                    strSUBSQL += ")"
                    strSUBSQL += " values("
                    ' Text values go through SqlText and are wrapped in single quotes. Numeric
                    ' keys such as TCD and HCD are appended bare.
                    strSUBSQL += " " & "'" & SqlText(reader("tb1_NENDO")) & "'"
                    ' TUKI stays null in work rows. H0042 to H0045 and H0048 are zero, and H0047
                    ' takes H0017.
                    strSUBSQL += ",null"
                    strSUBSQL += "," & reader("tb1_TCD").ToString()
                    strSUBSQL += "," & reader("tb1_HCD").ToString()
                    ' DIV is stored as quoted text, and H07更42 later reads it back into an Integer
                    ' to build its column suffix.
                    strSUBSQL += "," & "'" & SqlText(reader("tb1_DIV")) & "'"
                    strSUBSQL += "," & "'" & SqlText(reader("tb1_CHKKEY")) & "'"
                    strSUBSQL += "," & "'" & SqlText(reader("tb1_H0001")) & "'"
                    strSUBSQL += "," & "'" & SqlText(reader("tb1_H0002")) & "'"
                    strSUBSQL += "," & "'" & SqlText(reader("tb1_H0003")) & "'"
                    strSUBSQL += "," & "'" & SqlText(reader("tb1_H0004")) & "'"
                    strSUBSQL += "," & "'" & SqlText(reader("tb1_H0010")) & "'"
                    '件数-再審査件数+各DIVの内容、今回、減、月遅れ
                    strSUBSQL += "," & reader("tb1_H0011") - reader("tb1_H0014") + Refer2("HENY09F41", "H0011-H0014", "NENDO = " & "'" & SqlText(reader("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & reader("tb1_TCD") & " And " & "HCD" & " = " & reader("tb1_HCD") & " And " & "DIV" & " = " & reader("tb1_DIV") + 18, "") + 0
                    ' These three zeros fill H0043, H0044 and H0045.
                    strSUBSQL += "," & "0"
                    strSUBSQL += "," & "0"
                    strSUBSQL += "," & "0"
                    ' Adding 0 makes the value numeric before it is quoted into H0047. H07更42
                    ' copies this value unquoted into the H4046xx column.
                    strSUBSQL += "," & "'" & reader("tb1_H0017") + 0 & "'"
                    ' The final zero fills H0048, which H07更42 never selects.
                    strSUBSQL += "," & "0"
                    strSUBSQL += ");"
                    ' Each source row is inserted as soon as it is read, so a failure partway
                    ' through leaves the earlier rows in HENY08WK until the next run clears the
                    ' table.
                    db.ExecuteSql(strSUBSQL)
                Loop

            End If

            ' This line is reached only after every row has been inserted.
            blnExec = True

        Catch ex As Exception
            ' The Catch rethrows with the method name in front, so a caller sees either True or an
            ' exception, never False.
            Throw New Exception("H07更41 " & ex.Message, ex)
        Finally
            ' Disposal runs both after a normal finish and after the Catch rethrows.
            If reader IsNot Nothing Then reader.Dispose()
        End Try

        Return blnExec

    End Function

    ''' <summary>
    ''' Must run after H07更41, because it reads HENY08WK as filled there. Each matched work row
    ''' yields one UPDATE of its summary row by PKSEQ. A summary row joined to several divisions
    ''' gets several updates, each changing only that division's columns.
    ''' </summary>
    Function H07更42(ByVal gikbn1 As Integer) As Boolean
        ' This follows the same reader, flag and Finally pattern as H07更41.
        Dim reader As Odbc.OdbcDataReader = Nothing
        Dim strSQL As String
        Dim strSUBSQL As String
        Dim blnExec As Boolean = False

        'HENY08WK-->HENY08002
        '全体（後処理）

        strSQL = "select "
        ' PKSEQ is the only column the UPDATE's WHERE clause uses to find the row.
        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"

        ' The H402x and H403x values are read only so that the UPDATE can write them back
        ' unchanged.
        strSQL += ",tb1.H4021 as tb1_H4021"
        strSQL += ",tb1.H4022 as tb1_H4022"
        strSQL += ",tb1.H4023 as tb1_H4023"
        strSQL += ",tb1.H4031 as tb1_H4031"
        strSQL += ",tb1.H4032 as tb1_H4032"
        strSQL += ",tb1.H4033 as tb1_H4033"
        ' Of the per-division H4001xx to H4049xx columns selected here, the loop overwrites only
        ' those whose suffix matches the work row's DIV. It takes the new values from tb2, not
        ' from these tb1 aliases.
        strSQL += ",tb1.H400101 as tb1_H400101"
        strSQL += ",tb1.H400102 as tb1_H400102"
        strSQL += ",tb1.H400103 as tb1_H400103"
        strSQL += ",tb1.H400104 as tb1_H400104"
        strSQL += ",tb1.H400105 as tb1_H400105"
        strSQL += ",tb1.H400106 as tb1_H400106"
        strSQL += ",tb1.H400107 as tb1_H400107"
        strSQL += ",tb1.H400108 as tb1_H400108"
        strSQL += ",tb1.H400109 as tb1_H400109"
        strSQL += ",tb1.H400201 as tb1_H400201"
        strSQL += ",tb1.H400202 as tb1_H400202"
        strSQL += ",tb1.H400203 as tb1_H400203"
        strSQL += ",tb1.H400204 as tb1_H400204"
        strSQL += ",tb1.H400205 as tb1_H400205"
        strSQL += ",tb1.H400206 as tb1_H400206"
        strSQL += ",tb1.H400207 as tb1_H400207"
        strSQL += ",tb1.H400208 as tb1_H400208"
        strSQL += ",tb1.H400209 as tb1_H400209"
        strSQL += ",tb1.H400301 as tb1_H400301"
        strSQL += ",tb1.H400302 as tb1_H400302"
        strSQL += ",tb1.H400303 as tb1_H400303"
        strSQL += ",tb1.H400304 as tb1_H400304"
        strSQL += ",tb1.H400305 as tb1_H400305"
        strSQL += ",tb1.H400306 as tb1_H400306"
        strSQL += ",tb1.H400307 as tb1_H400307"
        strSQL += ",tb1.H400308 as tb1_H400308"
        strSQL += ",tb1.H400309 as tb1_H400309"
        strSQL += ",tb1.H400401 as tb1_H400401"
        strSQL += ",tb1.H400402 as tb1_H400402"
        strSQL += ",tb1.H400403 as tb1_H400403"
        strSQL += ",tb1.H400404 as tb1_H400404"
        strSQL += ",tb1.H400405 as tb1_H400405"
        strSQL += ",tb1.H400406 as tb1_H400406"
        strSQL += ",tb1.H400407 as tb1_H400407"
        strSQL += ",tb1.H400408 as tb1_H400408"
        strSQL += ",tb1.H400409 as tb1_H400409"
        strSQL += ",tb1.H404001 as tb1_H404001"
        strSQL += ",tb1.H404002 as tb1_H404002"
        strSQL += ",tb1.H404003 as tb1_H404003"
        strSQL += ",tb1.H404004 as tb1_H404004"
        strSQL += ",tb1.H404005 as tb1_H404005"
        strSQL += ",tb1.H404006 as tb1_H404006"
        strSQL += ",tb1.H404007 as tb1_H404007"
        strSQL += ",tb1.H404008 as tb1_H404008"
        strSQL += ",tb1.H404009 as tb1_H404009"
        strSQL += ",tb1.H404101 as tb1_H404101"
        strSQL += ",tb1.H404102 as tb1_H404102"
        strSQL += ",tb1.H404103 as tb1_H404103"
        strSQL += ",tb1.H404104 as tb1_H404104"
        strSQL += ",tb1.H404105 as tb1_H404105"
        strSQL += ",tb1.H404106 as tb1_H404106"
        strSQL += ",tb1.H404107 as tb1_H404107"
        strSQL += ",tb1.H404108 as tb1_H404108"
        strSQL += ",tb1.H404109 as tb1_H404109"
        strSQL += ",tb1.H404201 as tb1_H404201"
        strSQL += ",tb1.H404202 as tb1_H404202"
        strSQL += ",tb1.H404203 as tb1_H404203"
        strSQL += ",tb1.H404204 as tb1_H404204"
        strSQL += ",tb1.H404205 as tb1_H404205"
        strSQL += ",tb1.H404206 as tb1_H404206"
        strSQL += ",tb1.H404207 as tb1_H404207"
        strSQL += ",tb1.H404208 as tb1_H404208"
        strSQL += ",tb1.H404209 as tb1_H404209"
        strSQL += ",tb1.H404301 as tb1_H404301"
        strSQL += ",tb1.H404302 as tb1_H404302"
        strSQL += ",tb1.H404303 as tb1_H404303"
        strSQL += ",tb1.H404304 as tb1_H404304"
        strSQL += ",tb1.H404305 as tb1_H404305"
        strSQL += ",tb1.H404306 as tb1_H404306"
        strSQL += ",tb1.H404307 as tb1_H404307"
        strSQL += ",tb1.H404308 as tb1_H404308"
        strSQL += ",tb1.H404309 as tb1_H404309"
        strSQL += ",tb1.H404401 as tb1_H404401"
        strSQL += ",tb1.H404402 as tb1_H404402"
        strSQL += ",tb1.H404403 as tb1_H404403"
        strSQL += ",tb1.H404404 as tb1_H404404"
        strSQL += ",tb1.H404405 as tb1_H404405"
        strSQL += ",tb1.H404406 as tb1_H404406"
        strSQL += ",tb1.H404407 as tb1_H404407"
        strSQL += ",tb1.H404408 as tb1_H404408"
        strSQL += ",tb1.H404409 as tb1_H404409"
        strSQL += ",tb1.H404601 as tb1_H404601"
        strSQL += ",tb1.H404602 as tb1_H404602"
        strSQL += ",tb1.H404603 as tb1_H404603"
        strSQL += ",tb1.H404604 as tb1_H404604"
        strSQL += ",tb1.H404605 as tb1_H404605"
        strSQL += ",tb1.H404606 as tb1_H404606"
        strSQL += ",tb1.H404607 as tb1_H404607"
        strSQL += ",tb1.H404608 as tb1_H404608"
        strSQL += ",tb1.H404609 as tb1_H404609"
        strSQL += ",tb1.H404701 as tb1_H404701"
        strSQL += ",tb1.H404702 as tb1_H404702"
        strSQL += ",tb1.H404703 as tb1_H404703"
        strSQL += ",tb1.H404704 as tb1_H404704"
        strSQL += ",tb1.H404705 as tb1_H404705"
        strSQL += ",tb1.H404706 as tb1_H404706"
        strSQL += ",tb1.H404707 as tb1_H404707"
        strSQL += ",tb1.H404708 as tb1_H404708"
        strSQL += ",tb1.H404709 as tb1_H404709"
        strSQL += ",tb1.H404801 as tb1_H404801"
        strSQL += ",tb1.H404802 as tb1_H404802"
        strSQL += ",tb1.H404803 as tb1_H404803"
        strSQL += ",tb1.H404804 as tb1_H404804"
        strSQL += ",tb1.H404805 as tb1_H404805"
        strSQL += ",tb1.H404806 as tb1_H404806"
        strSQL += ",tb1.H404807 as tb1_H404807"
        strSQL += ",tb1.H404808 as tb1_H404808"
        strSQL += ",tb1.H404809 as tb1_H404809"
        strSQL += ",tb1.H404901 as tb1_H404901"
        strSQL += ",tb1.H404902 as tb1_H404902"
        strSQL += ",tb1.H404903 as tb1_H404903"
        strSQL += ",tb1.H404904 as tb1_H404904"
        strSQL += ",tb1.H404905 as tb1_H404905"
        strSQL += ",tb1.H404906 as tb1_H404906"
        strSQL += ",tb1.H404907 as tb1_H404907"
        strSQL += ",tb1.H404908 as tb1_H404908"
        strSQL += ",tb1.H404909 as tb1_H404909"
        strSQL += ",tb1.H4201 as tb1_H4201"
        strSQL += ",tb1.H4203 as tb1_H4203"
        strSQL += ",tb1.H4204 as tb1_H4204"
        strSQL += ",tb1.H4207 as tb1_H4207"
        strSQL += ",tb1.H4208 as tb1_H4208"
        strSQL += ",tb1.H4209 as tb1_H4209"
        strSQL += ",tb1.H4211 as tb1_H4211"
        strSQL += ",tb1.H4213 as tb1_H4213"
        strSQL += ",tb1.H4214 as tb1_H4214"
        strSQL += ",tb1.H4217 as tb1_H4217"
        strSQL += ",tb1.H4218 as tb1_H4218"
        strSQL += ",tb1.H4219 as tb1_H4219"

        ' Only these work columns are read from tb2. The zero columns H0043 to H0045 and H0048 are
        ' not carried over.
        strSQL += ",tb2.DIV as tb2_DIV"
        strSQL += ",tb2.H0001 as tb2_H0001"
        strSQL += ",tb2.H0002 as tb2_H0002"
        strSQL += ",tb2.H0003 as tb2_H0003"
        strSQL += ",tb2.H0004 as tb2_H0004"
        strSQL += ",tb2.H0040 as tb2_H0040"
        strSQL += ",tb2.H0042 as tb2_H0042"
        strSQL += ",tb2.H0047 as tb2_H0047"

        strSQL += " from HENY08002 as tb1"
        ' The join has no DIV condition, so one summary row pairs with every work row of the same
        ' year, prefecture and insurer, one pair per division.
        strSQL += " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' gikbn1 = 0 limits the update to the single insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and gikbn1 = 1 takes
        ' every insurer with SEL = 1 in 保険者マスタ. DIV <= 9 keeps the suffix between 01 and 09, the
        ' only per-division columns selected above.
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
               & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
               & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " _
               & " and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where " _
               & " TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))" _
               & " and  tb1.NENDO = tb2.NENDO " _
               & " and  tb1.TCD = tb2.TCD " _
               & " and  tb1.HCD = tb2.HCD" _
               & " and tb2.DIV <= 9"
        Try
            reader = db.ExecuteSql2(strSQL)
            ' No matching pair leaves HENY08002 unchanged, and the method still returns True.
            If reader.HasRows Then
                Do While reader.Read()
                    strSUBSQL = "UPDATE HENY08002 SET "
                    ' The key, CHKKEY, H402x, H403x and H42xx columns are written back with the
                    ' values just read from the same row, so they stay as they were. Only the
                    ' DIV-suffixed columns change.
                    strSUBSQL += " NENDO =  " & "'" & SqlText(reader("tb1_NENDO")) & "'"
                    ' TCD, HCD and DIV are appended unquoted, so they are emitted as numbers.
                    strSUBSQL += ",TCD =  " & reader("tb1_TCD")
                    strSUBSQL += ",HCD =  " & reader("tb1_HCD")
                    strSUBSQL += ",DIV =  " & reader("tb1_DIV")
                    strSUBSQL += ",CHKKEY =  " & "'" & SqlText(reader("tb1_CHKKEY")) & "'"
                    strSUBSQL += ",H4021 =  " & reader("tb1_H4021")
                    strSUBSQL += ",H4022 =  " & reader("tb1_H4022")
                    strSUBSQL += ",H4023 =  " & reader("tb1_H4023")
                    strSUBSQL += ",H4031 =  " & reader("tb1_H4031")
                    strSUBSQL += ",H4032 =  " & reader("tb1_H4032")
                    strSUBSQL += ",H4033 =  " & reader("tb1_H4033")
                    ' The work DIV is stored as text such as '03'. Assigning it to an Integer
                    ' converts it at run time, and text that is not numeric throws into the Catch.
                    Dim int_div As Integer = reader("tb2_DIV")
                    ' The two-digit DIV suffix picks the target columns. DIV 3 writes H400103,
                    ' H400203, H400303, H400403, H404003, H404103 and H404603. Work H0042 lands in
                    ' H4041xx and H0047 lands in H4046xx.
                    strSUBSQL += ",H4001" & int_div.ToString("d2") & "=" & "'" & SqlText(reader("tb2_H0001")) & "'"
                    strSUBSQL += ",H4002" & int_div.ToString("d2") & "=" & "'" & SqlText(reader("tb2_H0002")) & "'"
                    strSUBSQL += ",H4003" & int_div.ToString("d2") & "=" & "'" & SqlText(reader("tb2_H0003")) & "'"
                    strSUBSQL += ",H4004" & int_div.ToString("d2") & "=" & "'" & SqlText(reader("tb2_H0004")) & "'"
                    strSUBSQL += ",H4040" & int_div.ToString("d2") & "=" & "'" & SqlText(reader("tb2_H0040")) & "'"
                    ' The computed count from H07更41, for example 11, lands here.
                    strSUBSQL += ",H4041" & int_div.ToString("d2") & "=" & reader("tb2_H0042")
                    strSUBSQL += ",H4046" & int_div.ToString("d2") & "=" & reader("tb2_H0047")
                    ' The H42xx totals are copied from the same row's read values, so this step
                    ' leaves them untouched.
                    strSUBSQL += ",H4201 =  " & reader("tb1_H4201")
                    strSUBSQL += ",H4203 =  " & reader("tb1_H4203")
                    strSUBSQL += ",H4204 =  " & reader("tb1_H4204")
                    strSUBSQL += ",H4207 =  " & reader("tb1_H4207")
                    strSUBSQL += ",H4208 =  " & reader("tb1_H4208")
                    strSUBSQL += ",H4209 =  " & reader("tb1_H4209")
                    strSUBSQL += ",H4211 =  " & reader("tb1_H4211")
                    strSUBSQL += ",H4213 =  " & reader("tb1_H4213")
                    strSUBSQL += ",H4214 =  " & reader("tb1_H4214")
                    strSUBSQL += ",H4217 =  " & reader("tb1_H4217")
                    strSUBSQL += ",H4218 =  " & reader("tb1_H4218")
                    strSUBSQL += ",H4219 =  " & reader("tb1_H4219")
                    ' Since each pair triggers its own UPDATE on the same PKSEQ, later divisions
                    ' never overwrite earlier ones. Every statement rewrites only its own suffix,
                    ' plus identical copies of the shared columns.
                    strSUBSQL += " where PKSEQ = " & reader("tb1_PKSEQ") & ";"
                    ' Each update runs immediately while the reader is still open over the joined
                    ' result.
                    db.ExecuteSql(strSUBSQL)
                Loop
            End If

            ' The flag is set only after every pair has been processed.
            blnExec = True

        Catch ex As Exception
            ' Same rethrow as in H07更41: the method returns True or throws.
            Throw New Exception("H07更42 " & ex.Message, ex)
        Finally
            ' The reader is disposed whether the loop finished or an exception was rethrown.
            If reader IsNot Nothing Then reader.Dispose()
        End Try

        ' Because the Catch always throws, the value returned here is always True.
        Return blnExec

    End Function


End Class
