' Rebuilds the work table HENY08WK from HENY09F41, then copies its rows into slot-numbered columns
' of HENY08012. H0701更41 empties HENY08WK and inserts one row for each matching HENY09F41 row.
' Each inserted row combines values from its source row and from the companion row at DIV+18.
' H0701更42 then joins HENY08012 to HENY08WK and issues one UPDATE per joined pair, so it only sees
' rows after H0701更41 has run. Both use the same gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ filters
' and the same gikbn1 switch, and build their SQL by string concatenation.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' Returns True when all statements ran. Any failure is rethrown wrapped, so this method never
    ''' hands False back to its caller.
    ''' </summary>
    Public Function H0701更41(gikbn1 As Integer) As Boolean

        Dim dr As OdbcDataReader = Nothing

        Dim r As Boolean = False
        Dim sql As String

        ' Clearing first makes each call a full rebuild. Without it, work rows from an earlier run
        ' would stay and be joined again by H0701更42 alongside the new ones.
        db.ExecuteSql("Delete From HENY08WK")

        sql = "select "
        sql = sql & " tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql & ",tb1.H0001 as tb1_H0001"
        sql = sql & ",tb1.H0002 as tb1_H0002"
        sql = sql & ",tb1.H0003 as tb1_H0003"
        sql = sql & ",tb1.H0004 as tb1_H0004"
        sql = sql & ",tb1.H0010 as tb1_H0010"
        sql = sql & ",tb1.H0011 as tb1_H0011"
        sql = sql & ",tb1.H0014 as tb1_H0014"
        sql = sql & ",tb1.H0017 as tb1_H0017"


        sql = sql & " from HENY09F41 as tb1"
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql = sql & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' gikbn1 selects the HCD filter. A value of 0 keeps only HCD = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps
        ' every HCD whose 保険者マスタ row has SEL = 1. Any other value satisfies neither branch and
        ' selects nothing.
        sql = sql & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and   " & gikbn1.ToString & " = 0) "
        sql = sql & "or ( "
        sql = sql & "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 "
        sql = sql & " and   " & gikbn1.ToString & "= 1)) "
        sql = sql & " and  tb1.H0010<>'' "
        sql = sql & " and  tb1.HCD between 300 and 887 "
        ' Only DIV 1 to 18 are read as base rows; DIV 19 to 36 are reached only as the DIV+18
        ' companions below.
        sql = sql & " and  tb1.DIV between 01 and 18 "
        ' A row passes if its own H0011 is nonzero or its companion row at DIV+18 has a nonzero
        ' H0011. If no companion exists, the subquery yields NULL, the comparison is not true, and
        ' the row's own H0011 alone decides.
        sql = sql & " and  (tb1.H0011<>0 or ( "
        sql = sql & "(select H0011 from HENY09F41 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+18) <>0)) "


        Try
            ' If the select fails, the error is wrapped below; by then HENY08WK has already been
            ' emptied.
            dr = db.ExecuteSql2(sql)
            Dim ins_sql As String
            If dr.HasRows Then
                While dr.Read
                    ins_sql = "insert into HENY08WK("

                    ins_sql = ins_sql & "  NENDO"
                    ins_sql = ins_sql & " ,TUKI"
                    ins_sql = ins_sql & " ,TCD"
                    ins_sql = ins_sql & " ,HCD"
                    ins_sql = ins_sql & " ,DIV"
                    ins_sql = ins_sql & " ,GYO"
                    ins_sql = ins_sql & " ,CHKKEY"
                    ins_sql = ins_sql & " ,H0001"
                    ins_sql = ins_sql & " ,H0002"
                    ins_sql = ins_sql & " ,H0003"
                    ins_sql = ins_sql & " ,H0004"
                    ins_sql = ins_sql & " ,H0040"
                    ins_sql = ins_sql & " ,H0042"
                    ins_sql = ins_sql & " ,H0043"
                    ins_sql = ins_sql & " ,H0044"
                    ins_sql = ins_sql & " ,H0045"
                    ins_sql = ins_sql & " ,H0047"
                    ins_sql = ins_sql & " ,H0048"
                    ins_sql = ins_sql & ")"

                    ins_sql = ins_sql & " values("

                    ins_sql = ins_sql & " '" & SqlText(dr.Item("tb1_NENDO")) & "'"
                    ' TUKI is left NULL in the work rows; the tb1_TUKI value read above is not
                    ' carried over.
                    ins_sql = ins_sql & ",null"

                    ins_sql = ins_sql & "," & dr.Item("tb1_TCD").ToString & ""
                    ins_sql = ins_sql & "," & dr.Item("tb1_HCD").ToString & ""
                    ' DIV is stored as quoted text; H0701更42 turns it back into an Integer to
                    ' build its column suffix.
                    ins_sql = ins_sql & ",'" & SqlText(dr.Item("tb1_DIV")) & "'"
                    ' GYO equals DIV for 1 to 9 and DIV+6 from 10 upward. For example, DIV 9 gives
                    ' 9, DIV 10 gives 16 and DIV 18 gives 24, so GYO values 10 to 15 are never
                    ' produced.
                    ins_sql = ins_sql & "," & If(dr.Item("tb1_DIV") >= 10, dr.Item("tb1_DIV") + 6, dr.Item("tb1_DIV"))

                    ins_sql = ins_sql & ",'" & SqlText(dr.Item("tb1_CHKKEY")) & "'"
                    ins_sql = ins_sql & ",'" & SqlText(dr.Item("tb1_H0001")) & "'"
                    ins_sql = ins_sql & ",'" & SqlText(dr.Item("tb1_H0002")) & "'"
                    ins_sql = ins_sql & ",'" & SqlText(dr.Item("tb1_H0003")) & "'"
                    ins_sql = ins_sql & ",'" & SqlText(dr.Item("tb1_H0004")) & "'"
                    ' The source H0010, required to be non-empty by the filter, lands in the H0040
                    ' column.
                    ins_sql = ins_sql & ",'" & SqlText(dr.Item("tb1_H0010")) & "'"

                    ' H0042 is this row's H0011 minus H0014, plus what Refer2 returns for
                    ' H0011-H0014 on the DIV+18 row. For example, H0011 500 and H0014 100 on DIV
                    ' 3, with Refer2 returning 250 for DIV 21, gives 650.
                    ins_sql = ins_sql & "," & ((dr.Item("tb1_H0011") - dr.Item("tb1_H0014")) + Refer2("HENY09F41", "H0011-H0014", "NENDO = '" & SqlText(dr.Item("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & dr.Item("tb1_TCD") & " And " & "HCD" & " = " & dr.Item("tb1_HCD") & " And " & "DIV" & " = " & dr.Item("tb1_DIV") + 18, "") + 0)
                    ' This zero and the next two fill H0043, H0044 and H0045; the last zero fills
                    ' H0048.
                    ins_sql = ins_sql & ",0"

                    ins_sql = ins_sql & ",0"
                    ins_sql = ins_sql & ",0"
                    ' Since + binds tighter than &, 0 is added to H0017 before the result is
                    ' wrapped in quotes for H0047.
                    ins_sql = ins_sql & ",'" & dr.Item("tb1_H0017") + 0 & "'"
                    ins_sql = ins_sql & ",0"

                    ins_sql = ins_sql & ");"

                    ' One insert runs per source row, each issued while the reader is still open.
                    db.ExecuteSql(ins_sql)
                End While

            End If

            ' Reached only when the select and every insert succeeded.
            r = True
        Catch ex As Exception
            ' The method name is prefixed to the message and the original exception is kept as the
            ' inner exception.
            Throw New Exception("H0701更41 " & ex.Message, ex)
        Finally
            ' The reader is disposed on both the success and the failure path.
            If dr IsNot Nothing Then dr.Dispose()
        End Try
        Return r

    End Function
    ''' <summary>
    ''' Returns True when all updates ran; failures are rethrown wrapped, as in H0701更41, so False
    ''' is never returned.
    ''' </summary>
    Public Function H0701更42(gikbn1 As Integer) As Boolean

        Dim dr As OdbcDataReader = Nothing

        Dim r As Boolean = False
        Dim sql As String

        sql = "select "
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & ",tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql & ",tb1.H4021 as tb1_H4021"
        sql = sql & ",tb1.H4022 as tb1_H4022"
        sql = sql & ",tb1.H4023 as tb1_H4023"
        sql = sql & ",tb1.H4031 as tb1_H4031"
        sql = sql & ",tb1.H4032 as tb1_H4032"
        sql = sql & ",tb1.H4033 as tb1_H4033"
        sql = sql & ",tb1.H400101 as tb1_H400101"
        sql = sql & ",tb1.H400102 as tb1_H400102"
        sql = sql & ",tb1.H400103 as tb1_H400103"
        sql = sql & ",tb1.H400104 as tb1_H400104"
        sql = sql & ",tb1.H400105 as tb1_H400105"
        sql = sql & ",tb1.H400106 as tb1_H400106"
        sql = sql & ",tb1.H400107 as tb1_H400107"
        sql = sql & ",tb1.H400201 as tb1_H400201"
        sql = sql & ",tb1.H400202 as tb1_H400202"
        sql = sql & ",tb1.H400203 as tb1_H400203"
        sql = sql & ",tb1.H400204 as tb1_H400204"
        sql = sql & ",tb1.H400205 as tb1_H400205"
        sql = sql & ",tb1.H400206 as tb1_H400206"
        sql = sql & ",tb1.H400207 as tb1_H400207"
        sql = sql & ",tb1.H400301 as tb1_H400301"
        sql = sql & ",tb1.H400302 as tb1_H400302"
        sql = sql & ",tb1.H400303 as tb1_H400303"
        sql = sql & ",tb1.H400304 as tb1_H400304"
        sql = sql & ",tb1.H400305 as tb1_H400305"
        sql = sql & ",tb1.H400306 as tb1_H400306"
        sql = sql & ",tb1.H400307 as tb1_H400307"
        sql = sql & ",tb1.H400401 as tb1_H400401"
        sql = sql & ",tb1.H400402 as tb1_H400402"
        sql = sql & ",tb1.H400403 as tb1_H400403"
        sql = sql & ",tb1.H400404 as tb1_H400404"
        sql = sql & ",tb1.H400405 as tb1_H400405"
        sql = sql & ",tb1.H400406 as tb1_H400406"
        sql = sql & ",tb1.H400407 as tb1_H400407"
        sql = sql & ",tb1.H404001 as tb1_H404001"
        sql = sql & ",tb1.H404002 as tb1_H404002"
        sql = sql & ",tb1.H404003 as tb1_H404003"
        sql = sql & ",tb1.H404004 as tb1_H404004"
        sql = sql & ",tb1.H404005 as tb1_H404005"
        sql = sql & ",tb1.H404006 as tb1_H404006"
        sql = sql & ",tb1.H404007 as tb1_H404007"
        sql = sql & ",tb1.HGYO401 as tb1_HGYO401"
        sql = sql & ",tb1.HGYO402 as tb1_HGYO402"
        sql = sql & ",tb1.HGYO403 as tb1_HGYO403"
        sql = sql & ",tb1.HGYO404 as tb1_HGYO404"
        sql = sql & ",tb1.HGYO405 as tb1_HGYO405"
        sql = sql & ",tb1.HGYO406 as tb1_HGYO406"
        sql = sql & ",tb1.HGYO407 as tb1_HGYO407"
        sql = sql & ",tb1.H404101 as tb1_H404101"
        sql = sql & ",tb1.H404102 as tb1_H404102"
        sql = sql & ",tb1.H404103 as tb1_H404103"
        sql = sql & ",tb1.H404104 as tb1_H404104"
        sql = sql & ",tb1.H404105 as tb1_H404105"
        sql = sql & ",tb1.H404106 as tb1_H404106"
        sql = sql & ",tb1.H404107 as tb1_H404107"
        sql = sql & ",tb1.H404201 as tb1_H404201"
        sql = sql & ",tb1.H404202 as tb1_H404202"
        sql = sql & ",tb1.H404203 as tb1_H404203"
        sql = sql & ",tb1.H404204 as tb1_H404204"
        sql = sql & ",tb1.H404205 as tb1_H404205"
        sql = sql & ",tb1.H404206 as tb1_H404206"
        sql = sql & ",tb1.H404207 as tb1_H404207"
        sql = sql & ",tb1.H404301 as tb1_H404301"
        sql = sql & ",tb1.H404302 as tb1_H404302"
        sql = sql & ",tb1.H404303 as tb1_H404303"
        sql = sql & ",tb1.H404304 as tb1_H404304"
        sql = sql & ",tb1.H404305 as tb1_H404305"
        sql = sql & ",tb1.H404306 as tb1_H404306"
        sql = sql & ",tb1.H404307 as tb1_H404307"
        sql = sql & ",tb1.H404601 as tb1_H404601"
        sql = sql & ",tb1.H404602 as tb1_H404602"
        sql = sql & ",tb1.H404603 as tb1_H404603"
        sql = sql & ",tb1.H404604 as tb1_H404604"
        sql = sql & ",tb1.H404605 as tb1_H404605"
        sql = sql & ",tb1.H404606 as tb1_H404606"
        sql = sql & ",tb1.H404607 as tb1_H404607"
        sql = sql & ",tb1.H404701 as tb1_H404701"
        sql = sql & ",tb1.H404702 as tb1_H404702"
        sql = sql & ",tb1.H404703 as tb1_H404703"
        sql = sql & ",tb1.H404704 as tb1_H404704"
        sql = sql & ",tb1.H404705 as tb1_H404705"
        sql = sql & ",tb1.H404706 as tb1_H404706"
        sql = sql & ",tb1.H404707 as tb1_H404707"
        sql = sql & ",tb1.H4171 as tb1_H4171"
        sql = sql & ",tb1.H4173 as tb1_H4173"
        sql = sql & ",tb1.H4177 as tb1_H4177"
        sql = sql & ",tb1.H4181 as tb1_H4181"
        sql = sql & ",tb1.H4183 as tb1_H4183"
        sql = sql & ",tb1.H4187 as tb1_H4187"

        sql = sql & ",tb2.DIV as tb2_DIV"

        sql = sql & ",tb2.H0001 as tb2_H0001"
        sql = sql & ",tb2.H0002 as tb2_H0002"
        sql = sql & ",tb2.H0003 as tb2_H0003"
        sql = sql & ",tb2.H0004 as tb2_H0004"
        sql = sql & ",tb2.H0040 as tb2_H0040"
        sql = sql & ",tb2.GYO as tb2_GYO"
        sql = sql & ",tb2.H0042 as tb2_H0042"
        sql = sql & ",tb2.H0047 as tb2_H0047"

        sql = sql & " from HENY08012 as tb1"
        ' Every HENY08WK row with the same NENDO, TCD and HCD pairs with the HENY08012 row. One
        ' HENY08012 row can therefore be updated several times, once per work row, each time
        ' filling a different suffix.
        sql = sql & " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"


        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql = sql & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' This is the same gikbn1 switch as in H0701更41. Calling both with the same value makes
        ' the HCD set here match the one the work rows were built from.
        sql = sql & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and   " & gikbn1.ToString & " = 0) "
        sql = sql & "or ( "
        sql = sql & "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 "
        sql = sql & " and   " & gikbn1.ToString & "= 1))"

        sql = sql & " and  tb1.NENDO = tb2.NENDO "

        sql = sql & " and  tb1.TCD = tb2.TCD "
        sql = sql & " and  tb1.HCD = tb2.HCD"

        ' Only work rows with DIV 1 to 7 are copied, matching the suffixes 01 to 07 of the target
        ' columns.
        sql = sql & " and tb2.DIV <= 7"


        Try
            ' The select runs once, and each result row then drives its own UPDATE while the
            ' reader stays open.
            dr = db.ExecuteSql2(sql)
            Dim ins_sql As String
            If dr.HasRows Then
                While dr.Read
                    ins_sql = "UPDATE HENY08012 SET "

                    ' These tb1 columns are set to the values just read from the same row. The
                    ' suffixed columns from tb2 are the ones whose content comes from HENY08WK.
                    ins_sql = ins_sql & " NENDO =  '" & SqlText(dr.Item("tb1_NENDO")) & "'"
                    ins_sql = ins_sql & ",TCD =  " & dr.Item("tb1_TCD") & ""
                    ins_sql = ins_sql & ",HCD =  " & dr.Item("tb1_HCD") & ""
                    ins_sql = ins_sql & ",DIV =  " & dr.Item("tb1_DIV") & ""
                    ins_sql = ins_sql & ",CHKKEY =  '" & SqlText(dr.Item("tb1_CHKKEY")) & "'"
                    ins_sql = ins_sql & ",H4021 =  " & dr.Item("tb1_H4021") & ""
                    ins_sql = ins_sql & ",H4022 =  " & dr.Item("tb1_H4022") & ""
                    ins_sql = ins_sql & ",H4023 =  " & dr.Item("tb1_H4023") & ""
                    ins_sql = ins_sql & ",H4031 =  " & dr.Item("tb1_H4031") & ""
                    ins_sql = ins_sql & ",H4032 =  " & dr.Item("tb1_H4032") & ""
                    ins_sql = ins_sql & ",H4033 =  " & dr.Item("tb1_H4033") & ""
                    Dim i As Integer
                    ' tb2_DIV is converted to Integer so it can be padded with d2. For example,
                    ' DIV 3 becomes 03 and targets H400103, H400203, HGYO403 and so on.
                    i = dr.Item("tb2_DIV")
                    ins_sql = ins_sql & ",H4001" & i.ToString("d2") & "='" & SqlText(dr.Item("tb2_H0001")) & "'"
                    ins_sql = ins_sql & ",H4002" & i.ToString("d2") & "='" & SqlText(dr.Item("tb2_H0002")) & "'"
                    ins_sql = ins_sql & ",H4003" & i.ToString("d2") & "='" & SqlText(dr.Item("tb2_H0003")) & "'"
                    ins_sql = ins_sql & ",H4004" & i.ToString("d2") & "='" & SqlText(dr.Item("tb2_H0004")) & "'"
                    ' This value is the source H0010 text that H0701更41 copied into H0040.
                    ins_sql = ins_sql & ",H4040" & i.ToString("d2") & "='" & SqlText(dr.Item("tb2_H0040")) & "'"
                    ' HGYO gets the work row's GYO, which for DIV 1 to 7 equals DIV.
                    ins_sql = ins_sql & ",HGYO4" & i.ToString("d2") & "=" & dr.Item("tb2_GYO") & ""

                    ' The numbers shift here: H0042 fills the H4041 columns and H0047 fills the
                    ' H4046 columns.
                    ins_sql = ins_sql & ",H4041" & i.ToString("d2") & "=" & dr.Item("tb2_H0042") & ""
                    ins_sql = ins_sql & ",H4046" & i.ToString("d2") & "=" & dr.Item("tb2_H0047") & ""

                    ' These trailing columns, like the leading ones, are rewritten with the values
                    ' read from the same HENY08012 row.
                    ins_sql = ins_sql & ",H4171 =  " & dr.Item("tb1_H4171") & ""
                    ins_sql = ins_sql & ",H4173 =  " & dr.Item("tb1_H4173") & ""
                    ins_sql = ins_sql & ",H4177 =  " & dr.Item("tb1_H4177") & ""
                    ins_sql = ins_sql & ",H4181 =  " & dr.Item("tb1_H4181") & ""
                    ins_sql = ins_sql & ",H4183 =  " & dr.Item("tb1_H4183") & ""
                    ins_sql = ins_sql & ",H4187 =  " & dr.Item("tb1_H4187") & ""

                    ' PKSEQ pins each update to the exact HENY08012 row that was read, even when
                    ' several rows share NENDO, TCD and HCD.
                    ins_sql = ins_sql & " where PKSEQ = " & dr.Item("tb1_PKSEQ") & ";"

                    db.ExecuteSql(ins_sql)
                End While

            End If

            ' Reached only when the select and every update succeeded.
            r = True
        Catch ex As Exception
            ' The message carries this method's name so a failure can be told apart from one
            ' raised in H0701更41.
            Throw New Exception("H0701更42 " & ex.Message, ex)
        Finally
            If dr IsNot Nothing Then dr.Dispose()
        End Try
        Return r

    End Function
End Class
