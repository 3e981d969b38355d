' Recalculates the derived totals of HENY08032 rows and writes them back one row at a time.
' H0703更43 reads the matching rows through an ODBC reader from db.ExecuteSql2. For each row it
' pulls four amounts from HENY08012 and HENY08022 through Refer2 and converts the stored detail
' columns to Decimal. It then builds the group sums and grand totals and issues an UPDATE keyed on
' PKSEQ through db.ExecuteSql. The row filter depends on the shared values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
' and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, which must be set before the call.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 chooses the row set. With 0, only the single HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is processed. With
    ''' 1, every HCD whose 保険者マスタ entry has SEL = 1 is processed. Any other value matches no row,
    ''' and the method still returns True.
    ''' </summary>
    Public Function H0703更43(gikbn1 As Integer) As Boolean
        ' Declared outside the Try so the Finally block can dispose the reader even when
        ' ExecuteSql2 or a later step throws.
        Dim rs1 As OdbcDataReader = Nothing
        Dim flag As Boolean = False
        ' Every column is aliased with a tb1_ prefix, and the loop below reads values only by
        ' these aliases. Renaming a column here means changing its rs1.Item lookups as well.
        Dim strSQL As String = "select "
        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL += ",tb1.H4021 as tb1_H4021"
        strSQL += ",tb1.H4023 as tb1_H4023"
        strSQL += ",tb1.H4031 as tb1_H4031"
        strSQL += ",tb1.H4033 as tb1_H4033"
        strSQL += ",tb1.H404101 as tb1_H404101"
        strSQL += ",tb1.H404102 as tb1_H404102"
        strSQL += ",tb1.H404103 as tb1_H404103"
        strSQL += ",tb1.H404104 as tb1_H404104"
        strSQL += ",tb1.H404105 as tb1_H404105"
        strSQL += ",tb1.H404106 as tb1_H404106"
        strSQL += ",tb1.H404107 as tb1_H404107"
        strSQL += ",tb1.H404301 as tb1_H404301"
        strSQL += ",tb1.H404302 as tb1_H404302"
        strSQL += ",tb1.H404303 as tb1_H404303"
        strSQL += ",tb1.H404304 as tb1_H404304"
        strSQL += ",tb1.H404305 as tb1_H404305"
        strSQL += ",tb1.H404306 as tb1_H404306"
        strSQL += ",tb1.H404307 as tb1_H404307"
        strSQL += ",tb1.H404401 as tb1_H404401"
        strSQL += ",tb1.H404402 as tb1_H404402"
        strSQL += ",tb1.H404403 as tb1_H404403"
        strSQL += ",tb1.H404404 as tb1_H404404"
        strSQL += ",tb1.H404405 as tb1_H404405"
        strSQL += ",tb1.H404406 as tb1_H404406"
        strSQL += ",tb1.H404407 as tb1_H404407"
        strSQL += ",tb1.H404601 as tb1_H404601"
        strSQL += ",tb1.H404602 as tb1_H404602"
        strSQL += ",tb1.H404603 as tb1_H404603"
        strSQL += ",tb1.H404604 as tb1_H404604"
        strSQL += ",tb1.H404605 as tb1_H404605"
        strSQL += ",tb1.H404606 as tb1_H404606"
        strSQL += ",tb1.H404607 as tb1_H404607"
        strSQL += ",tb1.H404701 as tb1_H404701"
        strSQL += ",tb1.H404702 as tb1_H404702"
        strSQL += ",tb1.H404703 as tb1_H404703"
        strSQL += ",tb1.H404704 as tb1_H404704"
        strSQL += ",tb1.H404705 as tb1_H404705"
        strSQL += ",tb1.H404706 as tb1_H404706"
        strSQL += ",tb1.H404707 as tb1_H404707"
        strSQL += ",tb1.H404801 as tb1_H404801"
        strSQL += ",tb1.H404802 as tb1_H404802"
        strSQL += ",tb1.H404803 as tb1_H404803"
        strSQL += ",tb1.H404804 as tb1_H404804"
        strSQL += ",tb1.H404805 as tb1_H404805"
        strSQL += ",tb1.H404806 as tb1_H404806"
        strSQL += ",tb1.H404807 as tb1_H404807"
        strSQL += ",tb1.H404901 as tb1_H404901"
        strSQL += ",tb1.H404902 as tb1_H404902"
        strSQL += ",tb1.H404903 as tb1_H404903"
        strSQL += ",tb1.H404904 as tb1_H404904"
        strSQL += ",tb1.H404905 as tb1_H404905"
        strSQL += ",tb1.H404906 as tb1_H404906"
        strSQL += ",tb1.H404907 as tb1_H404907"
        strSQL += ",tb1.H4171 as tb1_H4171"
        strSQL += ",tb1.H4173 as tb1_H4173"
        strSQL += ",tb1.H4174 as tb1_H4174"
        strSQL += ",tb1.H4177 as tb1_H4177"
        strSQL += ",tb1.H4178 as tb1_H4178"
        strSQL += ",tb1.H4179 as tb1_H4179"
        strSQL += ",tb1.H4181 as tb1_H4181"
        strSQL += ",tb1.H4183 as tb1_H4183"
        strSQL += ",tb1.H4184 as tb1_H4184"
        strSQL += ",tb1.H4187 as tb1_H4187"
        strSQL += ",tb1.H4188 as tb1_H4188"
        strSQL += ",tb1.H4189 as tb1_H4189"
        strSQL += " from HENY08032 as tb1"
        ' The filter is built by concatenation, so NENDO is compared as a quoted string and TCD,
        ' HCD and gikbn1 as bare numbers. The gikbn1 test sits inside each OR branch, so exactly
        ' one branch can hold. The subquery must return at most one SEL row per TCD/HCD pair for
        ' the comparison to work. HCD is further limited to the range 300 to 887, inclusive, in
        ' both modes.
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887 "
        Try
            Dim strSQL2 As String
            ' If no row matches, the While loop is skipped, nothing is updated, and flag still
            ' becomes True.
            rs1 = db.ExecuteSql2(strSQL)
            If rs1.HasRows = True Then
                While rs1.Read()
                    ' H4021 is not taken from the row itself. It is the sum of the H4021 values
                    ' that Refer2 finds in HENY08012 and HENY08022 for the same NENDO, TCD and
                    ' HCD. For example, 60 in HENY08012 and 40 in HENY08022 give 100. The same
                    ' pattern follows for H4023, H4031 and H4033, so any stored values of these
                    ' four columns are replaced.
                    Dim H4021 As Decimal = Refer2("HENY08012", "H4021", "NENDO = '" & rs1.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs1.Item("tb1_TCD") & " And " & "HCD" & " = " & rs1.Item("tb1_HCD"), "") + Refer2("HENY08022", "H4021", "NENDO = '" & rs1.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs1.Item("tb1_TCD") & " And " & "HCD" & " = " & rs1.Item("tb1_HCD"), "")
                    Dim H4023 As Decimal = Refer2("HENY08012", "H4023", "NENDO = '" & rs1.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs1.Item("tb1_TCD") & " And " & "HCD" & " = " & rs1.Item("tb1_HCD"), "") + Refer2("HENY08022", "H4023", "NENDO = '" & rs1.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs1.Item("tb1_TCD") & " And " & "HCD" & " = " & rs1.Item("tb1_HCD"), "")
                    Dim H4031 As Decimal = Refer2("HENY08012", "H4031", "NENDO = '" & rs1.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs1.Item("tb1_TCD") & " And " & "HCD" & " = " & rs1.Item("tb1_HCD"), "") + Refer2("HENY08022", "H4031", "NENDO = '" & rs1.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs1.Item("tb1_TCD") & " And " & "HCD" & " = " & rs1.Item("tb1_HCD"), "")
                    Dim H4033 As Decimal = Refer2("HENY08012", "H4033", "NENDO = '" & rs1.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs1.Item("tb1_TCD") & " And " & "HCD" & " = " & rs1.Item("tb1_HCD"), "") + Refer2("HENY08022", "H4033", "NENDO = '" & rs1.Item("tb1_NENDO") & "'" & " And " & "TCD" & " = " & rs1.Item("tb1_TCD") & " And " & "HCD" & " = " & rs1.Item("tb1_HCD"), "")
                    ' CType fails on a DBNull column, so any null detail value aborts the whole
                    ' run through the Catch below. The 4041, 4043, 4044, 4047, 4048 and 4049
                    ' groups are converted here because they feed the sums. The 4046 group is not
                    ' converted and is copied through as read.
                    Dim H404101 As Decimal = CType(rs1.Item("tb1_H404101"), Decimal)
                    Dim H404102 As Decimal = CType(rs1.Item("tb1_H404102"), Decimal)
                    Dim H404103 As Decimal = CType(rs1.Item("tb1_H404103"), Decimal)
                    Dim H404104 As Decimal = CType(rs1.Item("tb1_H404104"), Decimal)
                    Dim H404105 As Decimal = CType(rs1.Item("tb1_H404105"), Decimal)
                    Dim H404106 As Decimal = CType(rs1.Item("tb1_H404106"), Decimal)
                    Dim H404107 As Decimal = CType(rs1.Item("tb1_H404107"), Decimal)

                    Dim H404301 As Decimal = CType(rs1.Item("tb1_H404301"), Decimal)
                    Dim H404302 As Decimal = CType(rs1.Item("tb1_H404302"), Decimal)
                    Dim H404303 As Decimal = CType(rs1.Item("tb1_H404303"), Decimal)
                    Dim H404304 As Decimal = CType(rs1.Item("tb1_H404304"), Decimal)
                    Dim H404305 As Decimal = CType(rs1.Item("tb1_H404305"), Decimal)
                    Dim H404306 As Decimal = CType(rs1.Item("tb1_H404306"), Decimal)
                    Dim H404307 As Decimal = CType(rs1.Item("tb1_H404307"), Decimal)

                    Dim H404401 As Decimal = CType(rs1.Item("tb1_H404401"), Decimal)
                    Dim H404402 As Decimal = CType(rs1.Item("tb1_H404402"), Decimal)
                    Dim H404403 As Decimal = CType(rs1.Item("tb1_H404403"), Decimal)
                    Dim H404404 As Decimal = CType(rs1.Item("tb1_H404404"), Decimal)
                    Dim H404405 As Decimal = CType(rs1.Item("tb1_H404405"), Decimal)
                    Dim H404406 As Decimal = CType(rs1.Item("tb1_H404406"), Decimal)
                    Dim H404407 As Decimal = CType(rs1.Item("tb1_H404407"), Decimal)

                    Dim H404701 As Decimal = CType(rs1.Item("tb1_H404701"), Decimal)
                    Dim H404702 As Decimal = CType(rs1.Item("tb1_H404702"), Decimal)
                    Dim H404703 As Decimal = CType(rs1.Item("tb1_H404703"), Decimal)
                    Dim H404704 As Decimal = CType(rs1.Item("tb1_H404704"), Decimal)
                    Dim H404705 As Decimal = CType(rs1.Item("tb1_H404705"), Decimal)
                    Dim H404706 As Decimal = CType(rs1.Item("tb1_H404706"), Decimal)
                    Dim H404707 As Decimal = CType(rs1.Item("tb1_H404707"), Decimal)

                    Dim H404801 As Decimal = CType(rs1.Item("tb1_H404801"), Decimal)
                    Dim H404802 As Decimal = CType(rs1.Item("tb1_H404802"), Decimal)
                    Dim H404803 As Decimal = CType(rs1.Item("tb1_H404803"), Decimal)
                    Dim H404804 As Decimal = CType(rs1.Item("tb1_H404804"), Decimal)
                    Dim H404805 As Decimal = CType(rs1.Item("tb1_H404805"), Decimal)
                    Dim H404806 As Decimal = CType(rs1.Item("tb1_H404806"), Decimal)
                    Dim H404807 As Decimal = CType(rs1.Item("tb1_H404807"), Decimal)

                    Dim H404901 As Decimal = CType(rs1.Item("tb1_H404901"), Decimal)
                    Dim H404902 As Decimal = CType(rs1.Item("tb1_H404902"), Decimal)
                    Dim H404903 As Decimal = CType(rs1.Item("tb1_H404903"), Decimal)
                    Dim H404904 As Decimal = CType(rs1.Item("tb1_H404904"), Decimal)
                    Dim H404905 As Decimal = CType(rs1.Item("tb1_H404905"), Decimal)
                    Dim H404906 As Decimal = CType(rs1.Item("tb1_H404906"), Decimal)
                    Dim H404907 As Decimal = CType(rs1.Item("tb1_H404907"), Decimal)

                    ' Each group total is the plain sum of its seven detail columns. For example,
                    ' seven values of 10 in H404101 to H404107 make H4171 = 70. H4174, H4178 and
                    ' H4179 are summed the same way further down, directly in the UPDATE text.
                    Dim H4171 As Decimal = H404101 + H404102 + H404103 + H404104 + H404105 + H404106 + H404107
                    Dim H4173 As Decimal = H404301 + H404302 + H404303 + H404304 + H404305 + H404306 + H404307
                    Dim H4177 As Decimal = H404701 + H404702 + H404703 + H404704 + H404705 + H404706 + H404707

                    ' The SET list also rewrites NENDO, TCD, HCD, DIV and CHKKEY with the values
                    ' just read. The key columns therefore end up unchanged, and only the
                    ' recalculated amounts differ.
                    strSQL2 = "UPDATE HENY08032 SET "
                    ' NENDO and CHKKEY are wrapped in quotes as text, while the other values are
                    ' inserted as bare literals. A reader value that is DBNull concatenates as an
                    ' empty string and leaves a gap in the SQL.
                    strSQL2 += " NENDO =  '" & rs1.Item("tb1_NENDO") & "'"
                    strSQL2 += ",TCD =  " & rs1.Item("tb1_TCD")
                    strSQL2 += ",HCD =  " & rs1.Item("tb1_HCD")
                    strSQL2 += ",DIV =  " & rs1.Item("tb1_DIV")
                    strSQL2 += ",CHKKEY =  '" & rs1.Item("tb1_CHKKEY") & "'"
                    strSQL2 += ",H4021 =  " & H4021
                    strSQL2 += ",H4023 =  " & H4023
                    strSQL2 += ",H4031 =  " & H4031
                    strSQL2 += ",H4033 =  " & H4033
                    strSQL2 += ",H404101 =  " & H404101.ToString
                    strSQL2 += ",H404102 =  " & H404102.ToString
                    strSQL2 += ",H404103 =  " & H404103.ToString
                    strSQL2 += ",H404104 =  " & H404104.ToString
                    strSQL2 += ",H404105 =  " & H404105.ToString
                    strSQL2 += ",H404106 =  " & H404106.ToString
                    strSQL2 += ",H404107 =  " & H404107.ToString
                    strSQL2 += ",H404301 =  " & H404301.ToString
                    strSQL2 += ",H404302 =  " & H404302.ToString
                    strSQL2 += ",H404303 =  " & H404303.ToString
                    strSQL2 += ",H404304 =  " & H404304.ToString
                    strSQL2 += ",H404305 =  " & H404305.ToString
                    strSQL2 += ",H404306 =  " & H404306.ToString
                    strSQL2 += ",H404307 =  " & H404307.ToString
                    strSQL2 += ",H404401 =  " & H404401.ToString
                    strSQL2 += ",H404402 =  " & H404402.ToString
                    strSQL2 += ",H404403 =  " & H404403.ToString
                    strSQL2 += ",H404404 =  " & H404404.ToString
                    strSQL2 += ",H404405 =  " & H404405.ToString
                    strSQL2 += ",H404406 =  " & H404406.ToString
                    strSQL2 += ",H404407 =  " & H404407.ToString
                    ' The H4046xx columns are written back exactly as read, without conversion, so
                    ' their stored form passes straight into the statement.
                    strSQL2 += ",H404601 =  " & rs1.Item("tb1_H404601")
                    strSQL2 += ",H404602 =  " & rs1.Item("tb1_H404602")
                    strSQL2 += ",H404603 =  " & rs1.Item("tb1_H404603")
                    strSQL2 += ",H404604 =  " & rs1.Item("tb1_H404604")
                    strSQL2 += ",H404605 =  " & rs1.Item("tb1_H404605")
                    strSQL2 += ",H404606 =  " & rs1.Item("tb1_H404606")
                    strSQL2 += ",H404607 =  " & rs1.Item("tb1_H404607")
                    strSQL2 += ",H404701 =  " & H404701.ToString
                    strSQL2 += ",H404702 =  " & H404702.ToString
                    strSQL2 += ",H404703 =  " & H404703.ToString
                    strSQL2 += ",H404704 =  " & H404704.ToString
                    strSQL2 += ",H404705 =  " & H404705.ToString
                    strSQL2 += ",H404706 =  " & H404706.ToString
                    strSQL2 += ",H404707 =  " & H404707.ToString
                    strSQL2 += ",H404801 =  " & H404801.ToString
                    strSQL2 += ",H404802 =  " & H404802.ToString
                    strSQL2 += ",H404803 =  " & H404803.ToString
                    strSQL2 += ",H404804 =  " & H404804.ToString
                    strSQL2 += ",H404805 =  " & H404805.ToString
                    strSQL2 += ",H404806 =  " & H404806.ToString
                    strSQL2 += ",H404807 =  " & H404807.ToString
                    strSQL2 += ",H404901 =  " & H404901.ToString
                    strSQL2 += ",H404902 =  " & H404902.ToString
                    strSQL2 += ",H404903 =  " & H404903.ToString
                    strSQL2 += ",H404904 =  " & H404904.ToString
                    strSQL2 += ",H404905 =  " & H404905.ToString
                    strSQL2 += ",H404906 =  " & H404906.ToString
                    strSQL2 += ",H404907 =  " & H404907.ToString
                    strSQL2 += ",H4171 =  " & H4171.ToString
                    strSQL2 += ",H4173 =  " & H4173.ToString
                    strSQL2 += ",H4174 =  " & (H404401 + H404402 + H404403 + H404404 + H404405 + H404406 + H404407).ToString
                    strSQL2 += ",H4177 =  " & H4177.ToString
                    strSQL2 += ",H4178 =  " & (H404801 + H404802 + H404803 + H404804 + H404805 + H404806 + H404807).ToString
                    strSQL2 += ",H4179 =  " & (H404901 + H404902 + H404903 + H404904 + H404905 + H404906 + H404907).ToString
                    ' H4181 combines the two looked-up amounts with the 4041 group sum. Continuing
                    ' the examples, H4021 = 100, H4031 = 50 and H4171 = 70 give H4181 = 220.
                    strSQL2 += ",H4181 =  " & (H4021 + H4031 + H4171).ToString
                    ' H4183 adds H4023 and H4033 to the 4043 group sum H4173.
                    strSQL2 += ",H4183 =  " & (H4023 + H4033 + H4173).ToString
                    ' H4184, H4188 and H4189 are not recalculated here and keep their stored
                    ' values.
                    strSQL2 += ",H4184 =  " & rs1.Item("tb1_H4184")
                    ' H4187 reuses the same H4023 and H4033 pair as H4183 but adds the 4047 group
                    ' sum H4177 instead of H4173.
                    strSQL2 += ",H4187 =  " & (H4023 + H4033 + H4177).ToString
                    strSQL2 += ",H4188 =  " & rs1.Item("tb1_H4188")
                    strSQL2 += ",H4189 =  " & rs1.Item("tb1_H4189")
                    ' PKSEQ, taken from the current reader row, limits each UPDATE to the one row
                    ' whose values were just computed.
                    strSQL2 += " where PKSEQ = " & rs1.Item("tb1_PKSEQ") & ";"
                    ' The update runs while rs1 is still open and reading, one statement per
                    ' selected row. Earlier rows stay updated by this call if a later row throws.
                    db.ExecuteSql(strSQL2)
                End While
            End If
            ' This point is reached only when every selected row has been updated without an
            ' exception.
            flag = True
        Catch ex As Exception
            ' Any failure is rethrown with the method name prefixed to the message and the
            ' original exception kept as the inner exception. Callers therefore see an exception
            ' rather than a False result.
            Throw New Exception("H0703更43 " & ex.Message, ex)
        Finally
            ' Runs on both success and failure, so the reader opened by ExecuteSql2 is released
            ' either way.
            If rs1 IsNot Nothing Then rs1.Dispose()
        End Try

        ' The method can return only True, because every failure path leaves through the rethrow
        ' above.
        Return flag
    End Function
End Class
