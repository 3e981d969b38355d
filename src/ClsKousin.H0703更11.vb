' Rebuilds the work table HENY08WK from HENY09F11 for the year in gﾈﾝﾄﾞ and the code in
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. The table is emptied first. One select then picks the qualifying source rows.
' Each row read is written back as one insert, with three totals taken from HENY08WK2 through
' Refer2. Errors are rethrown with the method name prefixed, and the reader is disposed on every
' path.
Imports System.Data.Odbc

Partial Public Class ClsKousin
    Public Function H0703更11(ByVal gikbn1 As Integer) As Boolean
        Dim reader As OdbcDataReader = Nothing
        Dim rtn As Boolean = False
        ' The delete runs before the Try, so the table holds only this run's rows, and a failure
        ' here is not wrapped with the method name.
        db.ExecuteSql("Delete From HENY08WK")

        Dim strSQL As String = "select "
        strSQL = String.Concat(strSQL,
            " tb1.NENDO as tb1_NENDO",
            ",tb1.TUKI as tb1_TUKI",
            ",tb1.TCD as tb1_TCD",
            ",tb1.HCD as tb1_HCD",
            ",tb1.DIV as tb1_DIV",
            ",tb1.CHKKEY as tb1_CHKKEY",
            ",tb1.H0001 as tb1_H0001",
            ",tb1.H0002 as tb1_H0002",
            ",tb1.H0003 as tb1_H0003",
            ",tb1.H0004 as tb1_H0004",
            ",tb1.H0010 as tb1_H0010",
            ",tb1.H0017 as tb1_H0017")

        strSQL = String.Concat(strSQL, " from HENY09F11 as tb1")
        ' gikbn1 picks the row set. With 0, the test becomes "(HCD = X and 0 = 0) or (SEL = 1 and
        ' 0 = 1)", so only HCD X matches. With 1, only HCDs whose 保険者マスタ SEL is 1 match. Any other
        ' value matches neither branch.
        strSQL = String.Concat(strSQL, "  where tb1.NENDO =  '", CStr(gﾈﾝﾄﾞ), "' ",
        " and  tb1.TCD =  ", gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString(), " ",
        " and  ((tb1.HCD =  ", gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString(), " ",
        " and   ", gikbn1.ToString(), " = 0)",
        " or ( (select SEL",
        " from 保険者マスタ where  TCD = tb1.TCD ",
        " and  HCD = tb1.HCD) " & " = 1 ",
        " and   ", gikbn1.ToString(), "= 1)) ",
        " and  tb1.H0010<>'' ",
        " and  tb1.HCD between 300 and 887 ",
        " and  tb1.DIV between 01 and 30 ",
        " and  (tb1.H0011+0<>0",
        " or ( (select H0011",
        " from HENY09F11 where  NENDO = tb1.NENDO ",
        " and  TCD = tb1.TCD ",
        " and  HCD = tb1.HCD ",
        " and  DIV = tb1.DIV+30)" & " +0<>0)",
        " or ( (select H0011",
        " from HENY101F11 where  NENDO = tb1.NENDO ",
        " and  TCD = tb1.TCD ",
        " and  HCD = tb1.HCD ",
        " and  DIV = tb1.DIV)" & " +0<>0)",
        " or ( (select H0011",
        " from HENY101F11 where  NENDO = tb1.NENDO ",
        " and  TCD = tb1.TCD ",
        " and  HCD = tb1.HCD ",
        " and  DIV = tb1.DIV+30)" & " +0<>0)) ")

        Try

            reader = db.ExecuteSql2(strSQL)

            ' When the select returns no rows, nothing is inserted, but the method still returns
            ' True.
            If reader.HasRows Then
                While reader.Read
                    strSQL = "insert into HENY08WK("
                    strSQL = String.Concat(strSQL, "  NENDO",
                             " ,TUKI",
                             " ,TCD",
                             " ,HCD",
                             " ,DIV",
                             " ,GYO",
                             " ,CHKKEY",
                             " ,H0001",
                             " ,H0002",
                             " ,H0003",
                             " ,H0004",
                             " ,H0040",
                             " ,H0042",
                             " ,H0043",
                             " ,H0044",
                             " ,H0045",
                             " ,H0047",
                             " ,H0048",
                             ")")
                    strSQL = strSQL & " values("

                    strSQL = String.Concat(strSQL, " '" & reader("tb1_NENDO") & "'") 'NENDO
                    strSQL = strSQL & ",null" 'TUKI
                    strSQL = strSQL & "," & reader("tb1_TCD").ToString()  'TCD
                    strSQL = strSQL & "," & reader("tb1_HCD").ToString() 'HCD
                    strSQL = String.Concat(strSQL, ",'" & reader("tb1_DIV") & "'")  'DIV
                    strSQL = String.Concat(strSQL, ",'" & reader("tb1_DIV") & "'") 'GYO
                    strSQL = String.Concat(strSQL, ",'" & reader("tb1_CHKKEY") & "'") 'CHKKEY
                    ' Doubling single quotes keeps text containing an apostrophe from ending the
                    ' SQL literal early.
                    strSQL = String.Concat(strSQL, ",'" & (reader("tb1_H0001") & "").Replace("'", "''") & "'") 'H0001
                    strSQL = String.Concat(strSQL, ",'" & (reader("tb1_H0002") & "").Replace("'", "''") & "'") 'H0002
                    strSQL = String.Concat(strSQL, ",'" & (reader("tb1_H0003") & "").Replace("'", "''") & "'") 'H0003
                    strSQL = String.Concat(strSQL, ",'" & (reader("tb1_H0004") & "").Replace("'", "''") & "'") 'H0004
                    ' The source H0010 is stored in the H0040 column.
                    strSQL = String.Concat(strSQL, ",'" & (reader("tb1_H0010") & "").Replace("'", "''") & "'") 'H0040
                    ' This sums H0042 over the HENY08WK2 rows with the same NENDO, TCD, HCD and
                    ' H0001, and with GYO equal to this row's DIV. The + 0 makes the result
                    ' numeric before it is appended.
                    strSQL = strSQL & "," & Refer2("HENY08WK2", "sum(H0042)", "NENDO = '" & reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & reader("tb1_TCD") & " And " & "HCD" & " = " & reader("tb1_HCD") & " And " & "H0001" & " = " & "'" & (reader("tb1_H0001") & "").Replace("'", "''") & "'" & " And " & "GYO" & " = " & reader("tb1_DIV"), "") + 0 'H0042
                    ' H0043 and H0045 are always written as zero.
                    strSQL = strSQL & ",0" 'H0043
                    strSQL = strSQL & "," & Refer2("HENY08WK2", "sum(H0044)", "NENDO = '" & reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & reader("tb1_TCD") & " And " & "HCD" & " = " & reader("tb1_HCD") & " And " & "H0001" & " = " & "'" & (reader("tb1_H0001") & "").Replace("'", "''") & "'" & " And " & "GYO" & " = " & reader("tb1_DIV"), "") + 0 'H0044
                    strSQL = strSQL & "," & "0" 'H0045
                    ' H0017 + 0 converts the value to a number before it is quoted.
                    strSQL = String.Concat(strSQL, ",'" & reader("tb1_H0017") + 0 & "'") 'H0047
                    ' H0048 uses the same HENY08WK2 filter as H0042 and H0044.
                    strSQL = strSQL & "," & Refer2("HENY08WK2", "sum(H0048)", "NENDO = '" & reader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & reader("tb1_TCD") & " And " & "HCD" & " = " & reader("tb1_HCD") & " And " & "H0001" & " = " & "'" & (reader("tb1_H0001") & "").Replace("'", "''") & "'" & " And " & "GYO" & " = " & reader("tb1_DIV"), "") + 0 'H0048
                    strSQL &= ");"
                    ' Each row is inserted with its own statement as soon as it is read.
                    db.ExecuteSql(strSQL)

                End While
            End If
            ' rtn turns True only after every row is written. Because the Catch always rethrows, a
            ' normal return always yields True.
            rtn = True
        Catch ex As Exception
            ' The original exception is kept as the inner exception, so its stack trace survives.
            Throw New Exception("H0703更11 " & ex.Message, ex)
        Finally
            If reader IsNot Nothing Then
                reader.Dispose()
            End If
        End Try

        Return rtn
    End Function


End Class
