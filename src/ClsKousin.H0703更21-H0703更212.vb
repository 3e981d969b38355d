Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' Clears all of HENY08WK before copying. H0703更212 does not clear it, so it must run after
    ''' this method, or its rows are deleted here.
    ''' </summary>
    Function H0703更21(ByVal gikbn1 As Integer) As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        ' The delete runs before the Try, so an error here is not prefixed with the method name.
        ' It also empties the table whatever gikbn1, year or prefecture is passed.
        db.ExecuteSql("Delete From HENY08WK")
        Dim tsql As String
        tsql = "select "
        tsql = tsql & " tb1.NENDO as tb1_NENDO"
        tsql = tsql & ",tb1.TUKI as tb1_TUKI"
        tsql = tsql & ",tb1.TCD as tb1_TCD"
        tsql = tsql & ",tb1.HCD as tb1_HCD"
        tsql = tsql & ",tb1.DIV as tb1_DIV"
        tsql = tsql & ",tb1.CHKKEY as tb1_CHKKEY"
        tsql = tsql & ",tb1.H0001 as tb1_H0001"
        tsql = tsql & ",tb1.H0002 as tb1_H0002"
        tsql = tsql & ",tb1.H0003 as tb1_H0003"
        tsql = tsql & ",tb1.H0004 as tb1_H0004"
        tsql = tsql & ",tb1.H0010 as tb1_H0010"
        tsql = tsql & ",tb1.H0017 as tb1_H0017"
        tsql = tsql & " from HENY09F21 as tb1"
        ' gikbn1 selects one insurer (0) or every insurer with SEL = 1 (1), as in the other copy
        ' methods. A row is kept only if H0010 is non-empty, HCD is 300 to 887, DIV is 01–09 or
        ' 16–24, and at least one of four H0011 values is non-zero. For DIV 5 those are its own
        ' H0011, the HENY09F21 row with DIV 35, and the HENY101F21 rows with DIV 5 and 35. A
        ' subquery that finds no row yields NULL, so that branch is not true. Each subquery must
        ' find at most one row.
        tsql = tsql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))  and  tb1.H0010<>''  and  tb1.HCD between 300 and 887  and  (tb1.DIV between 01 and 09  or  tb1.DIV between 16 and 24)  and  (tb1.H0011+0<>0 or ( (select H0011 from HENY09F21 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+30) +0<>0) or  ( (select H0011 from HENY101F21 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV) +0<>0) or  ( (select H0011 from HENY101F21 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+30) +0<>0)) "
        Try

            ' The reader stays open while each insert and each Refer2 sum runs on the same db
            ' object.
            dr = db.ExecuteSql2(tsql)
            If dr.HasRows Then
                Dim tsql1 As String
                While dr.Read
                    tsql1 = "insert into HENY08WK("
                    tsql1 = tsql1 & "  NENDO"
                    tsql1 = tsql1 & " ,TUKI"
                    tsql1 = tsql1 & " ,TCD"
                    tsql1 = tsql1 & " ,HCD"
                    tsql1 = tsql1 & " ,DIV"
                    tsql1 = tsql1 & " ,GYO"
                    tsql1 = tsql1 & " ,CHKKEY"
                    tsql1 = tsql1 & " ,H0001"
                    tsql1 = tsql1 & " ,H0002"
                    tsql1 = tsql1 & " ,H0003"
                    tsql1 = tsql1 & " ,H0004"
                    tsql1 = tsql1 & " ,H0040"
                    tsql1 = tsql1 & " ,H0042"
                    tsql1 = tsql1 & " ,H0043"
                    tsql1 = tsql1 & " ,H0044"
                    tsql1 = tsql1 & " ,H0045"
                    tsql1 = tsql1 & " ,H0047"
                    tsql1 = tsql1 & " ,H0048"
                    tsql1 = tsql1 & ")"
                    tsql1 = tsql1 & " values("
                    ' TUKI is always null. DIV is written to both DIV and GYO, and H0010 is
                    ' written to H0040.
                    tsql1 = tsql1 & " " & "'" & SqlStr(dr("tb1_NENDO")) & "'"
                    tsql1 = tsql1 & "," & "null"
                    tsql1 = tsql1 & "," & dr("tb1_TCD").ToString
                    tsql1 = tsql1 & "," & dr("tb1_HCD").ToString
                    ' SqlStr turns the DIV value into text with CStr, so DIV 5 is written as '5'
                    ' into both DIV and GYO.
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_DIV")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_DIV")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_CHKKEY")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_H0001")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_H0002")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_H0003")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_H0004")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_H0010")) & "'"
                    ' Sums HENY08WK2 rows with the same NENDO, TCD, HCD and H0001 whose GYO
                    ' equals this row's DIV. H0044 and H0048 below use the same filter.
                    tsql1 = tsql1 & "," & (Refer2("HENY08WK2", "sum(H0042)", "NENDO = '" & SqlStr(dr("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "H0001" & " = " & "'" & SqlStr(dr("tb1_H0001")) & "'" & " And " & "GYO" & " = " & dr("tb1_DIV"), "") + 0)
                    ' H0043 and H0045 are always 0.
                    tsql1 = tsql1 & "," & 0
                    ' These sums read the rows that H0703更20A and H0703更20B insert into HENY08WK2.
                    ' If those methods have not run for the same year and prefecture, nothing
                    ' matches the filter.
                    tsql1 = tsql1 & "," & (Refer2("HENY08WK2", "sum(H0044)", "NENDO = '" & SqlStr(dr("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "H0001" & " = " & "'" & SqlStr(dr("tb1_H0001")) & "'" & " And " & "GYO" & " = " & dr("tb1_DIV"), "") + 0)
                    tsql1 = tsql1 & "," & 0
                    ' The + 0 makes H0017 a number before it is quoted, and the result is stored
                    ' in H0047.
                    tsql1 = tsql1 & "," & "'" & (dr("tb1_H0017") + 0) & "'"
                    tsql1 = tsql1 & "," & (Refer2("HENY08WK2", "sum(H0048)", "NENDO = '" & SqlStr(dr("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "H0001" & " = " & "'" & SqlStr(dr("tb1_H0001")) & "'" & " And " & "GYO" & " = " & dr("tb1_DIV"), "") + 0)
                    tsql1 = tsql1 & ");"
                    ' Each row becomes one insert statement. Its values follow the column list
                    ' above by position, so both lists must stay in the same order.
                    db.ExecuteSql(tsql1)
                End While
            End If

            ' The method returns True or throws. False is never returned.
            rtn = True

        Catch e As Exception
            ' The method name is put in front of the message, and the original error is kept
            ' as the inner exception.
            Throw New Exception("H0703更21 " & e.Message, e)
        Finally
            ' The reader is disposed even when an insert fails partway through. Rows inserted
            ' before the failure stay in HENY08WK.
            If dr IsNot Nothing Then
                Call dr.Dispose()
            End If
        End Try
        Return rtn
    End Function

    ''' <summary>
    ''' Works like H0703更21, but takes HENY09F21 rows with DIV 10–15 or 25–30. It appends to
    ''' HENY08WK without deleting anything, so the rows from H0703更21 stay, and a second call
    ''' inserts the same rows again. It returns True or throws.
    ''' </summary>
    Function H0703更212(ByVal gikbn1 As Integer) As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        Dim tsql As String
        tsql = "select "
        tsql = tsql & " tb1.NENDO as tb1_NENDO"
        tsql = tsql & ",tb1.TUKI as tb1_TUKI"
        tsql = tsql & ",tb1.TCD as tb1_TCD"
        tsql = tsql & ",tb1.HCD as tb1_HCD"
        tsql = tsql & ",tb1.DIV as tb1_DIV"
        tsql = tsql & ",tb1.CHKKEY as tb1_CHKKEY"
        tsql = tsql & ",tb1.H0001 as tb1_H0001"
        tsql = tsql & ",tb1.H0002 as tb1_H0002"
        tsql = tsql & ",tb1.H0003 as tb1_H0003"
        tsql = tsql & ",tb1.H0004 as tb1_H0004"
        tsql = tsql & ",tb1.H0010 as tb1_H0010"
        tsql = tsql & ",tb1.H0017 as tb1_H0017"
        tsql = tsql & " from HENY09F21 as tb1"
        ' The first three conditions and the HCD range match H0703更21. The H0011 check reads
        ' HENY102F21, which is matched on DIV8 rather than DIV. For DIV 12 it checks its own
        ' H0011, HENY09F21 DIV 42, and HENY102F21 DIV8 12 and 42. A missing match yields NULL and
        ' does not satisfy that branch.
        tsql = tsql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))  and  tb1.H0010<>''  and  tb1.HCD between 300 and 887  and  (tb1.DIV between 10 and 15  or  tb1.DIV between 25 and 30)  and  (tb1.H0011+0<>0 or ( (select H0011 from HENY09F21 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+30) +0<>0) or  ( (select H0011 from HENY102F21 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV8 = tb1.DIV) +0<>0) or  ( (select H0011 from HENY102F21 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV8 = tb1.DIV+30) +0<>0)) "
        Try

            ' Every insert and Refer2 lookup below runs while this reader is still open.
            dr = db.ExecuteSql2(tsql)
            If dr.HasRows Then
                Dim tsql1 As String
                While dr.Read
                    tsql1 = "insert into HENY08WK("
                    tsql1 = tsql1 & "  NENDO"
                    tsql1 = tsql1 & " ,TUKI"
                    tsql1 = tsql1 & " ,TCD"
                    tsql1 = tsql1 & " ,HCD"
                    tsql1 = tsql1 & " ,DIV"
                    tsql1 = tsql1 & " ,GYO"
                    tsql1 = tsql1 & " ,CHKKEY"
                    tsql1 = tsql1 & " ,H0001"
                    tsql1 = tsql1 & " ,H0002"
                    tsql1 = tsql1 & " ,H0003"
                    tsql1 = tsql1 & " ,H0004"
                    tsql1 = tsql1 & " ,H0040"
                    tsql1 = tsql1 & " ,H0042"
                    tsql1 = tsql1 & " ,H0043"
                    tsql1 = tsql1 & " ,H0044"
                    tsql1 = tsql1 & " ,H0045"
                    tsql1 = tsql1 & " ,H0047"
                    tsql1 = tsql1 & " ,H0048"
                    tsql1 = tsql1 & ")"
                    tsql1 = tsql1 & " values("
                    tsql1 = tsql1 & " " & "'" & SqlStr(dr("tb1_NENDO")) & "'"
                    tsql1 = tsql1 & "," & "null"
                    tsql1 = tsql1 & "," & dr("tb1_TCD").ToString
                    tsql1 = tsql1 & "," & dr("tb1_HCD").ToString
                    ' As in H0703更21, DIV fills both DIV and GYO. GYO is the key the HENY08WK2
                    ' sums below match on.
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_DIV")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_DIV")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_CHKKEY")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_H0001")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_H0002")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_H0003")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_H0004")) & "'"
                    tsql1 = tsql1 & "," & "'" & SqlStr(dr("tb1_H0010")) & "'"
                    ' Sums H0042 over HENY08WK2 rows with the same NENDO, TCD, HCD and H0001 whose
                    ' GYO equals this row's DIV. For DIV 12 only rows with GYO 12 count. H0044 and
                    ' H0048 use the same filter, and H0043 and H0045 are written as 0.
                    tsql1 = tsql1 & "," & (Refer2("HENY08WK2", "sum(H0042)", "NENDO = '" & SqlStr(dr("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "H0001" & " = " & "'" & SqlStr(dr("tb1_H0001")) & "'" & " And " & "GYO" & " = " & dr("tb1_DIV"), "") + 0)
                    tsql1 = tsql1 & "," & 0
                    tsql1 = tsql1 & "," & (Refer2("HENY08WK2", "sum(H0044)", "NENDO = '" & SqlStr(dr("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "H0001" & " = " & "'" & SqlStr(dr("tb1_H0001")) & "'" & " And " & "GYO" & " = " & dr("tb1_DIV"), "") + 0)
                    tsql1 = tsql1 & "," & 0
                    ' H0017 plus 0 goes into H0047 as a quoted literal, the same as in H0703更21.
                    tsql1 = tsql1 & "," & "'" & (dr("tb1_H0017") + 0) & "'"
                    tsql1 = tsql1 & "," & (Refer2("HENY08WK2", "sum(H0048)", "NENDO = '" & SqlStr(dr("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & dr("tb1_TCD") & " And " & "HCD" & " = " & dr("tb1_HCD") & " And " & "H0001" & " = " & "'" & SqlStr(dr("tb1_H0001")) & "'" & " And " & "GYO" & " = " & dr("tb1_DIV"), "") + 0)
                    tsql1 = tsql1 & ");"
                    ' Rows inserted before a failing insert stay in HENY08WK, because nothing here
                    ' rolls them back.
                    db.ExecuteSql(tsql1)
                End While
            End If

            rtn = True

        Catch e As Exception
            ' The method name is put in front of the message, and the original error is kept as
            ' the inner exception.
            Throw New Exception("H0703更212 " & e.Message, e)
        Finally
            ' The reader is released on both the success path and the exception path.
            If dr IsNot Nothing Then
                Call dr.Dispose()
            End If
        End Try
        Return rtn
    End Function

    ''' <summary>
    ''' Nothing and DBNull become an empty string. Each single quote is doubled so the value
    ''' stays inside its quoted literal. For example, a'b becomes a''b.
    ''' </summary>
    Private Shared Function SqlStr(ByVal value As Object) As String
        ' The check must come first, because CStr throws on DBNull.
        If value Is Nothing OrElse IsDBNull(value) Then
            Return ""
        End If
        Return CStr(value).Replace("'", "''")
    End Function
End Class
