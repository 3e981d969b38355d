' Rebuilds the HENY08WK work table for the year held in gﾈﾝﾄﾞ. It clears the table, then reads
' qualifying HENY09F41 rows through db. Each row is inserted into HENY08WK with a derived GYO line
' number and three sums taken from HENY08WK2 through Refer2. The reader stays open while the
' inserts run, and it is disposed on every exit path.
Imports System.Data.Odbc

Partial Public Class ClsKousin
    Public Function H0703更41(ByVal gikbn1 As Integer) As Boolean
        Dim targetReader As OdbcDataReader = Nothing
        Dim blnRet As Boolean = False
        Dim sql As String
        ' Doubles single quotes only in String values, so text can sit inside quoted SQL literals;
        ' values of other types pass through unchanged.
        Dim escape As Func(Of Object, Object) = Function(v As Object) If(TypeOf v Is String, CObj(DirectCast(v, String).Replace("'", "''")), v)

        ' Clears the work table first, so each call rebuilds it and leaves no rows from an earlier
        ' run.
        db.ExecuteSql("Delete From HENY08WK")


        sql = "select "
        sql &= " tb1.NENDO as tb1_NENDO"
        sql &= ",tb1.TUKI as tb1_TUKI"
        sql &= ",tb1.TCD as tb1_TCD"
        sql &= ",tb1.HCD as tb1_HCD"
        sql &= ",tb1.DIV as tb1_DIV"
        sql &= ",tb1.CHKKEY as tb1_CHKKEY"
        sql &= ",tb1.H0001 as tb1_H0001"
        sql &= ",tb1.H0002 as tb1_H0002"
        sql &= ",tb1.H0003 as tb1_H0003"
        sql &= ",tb1.H0004 as tb1_H0004"
        sql &= ",tb1.H0010 as tb1_H0010"
        sql &= ",tb1.H0017 as tb1_H0017"
        sql &= " from HENY09F41 as tb1"
        ' When gikbn1 is 0, only the current insurer number matches. When it is 1, every insurer
        ' whose 保険者マスタ SEL is 1 matches, and any other value matches nothing. A row also needs a
        ' nonblank H0010, HCD from 300 to 887 and DIV from 1 to 18. Its own H0011, or H0011 in the
        ' DIV+18 row or in HENY101F41 at DIV or DIV+18, must be nonzero; adding 0 forces a numeric
        ' comparison.
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "  and  ((tb1.HCD =  " & Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))  and  tb1.H0010<>''  and  tb1.HCD between 300 and 887  and  tb1.DIV between 01 and 18  and  (tb1.H0011+0<>0 or ( (select H0011 from HENY09F41 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+18) +0<>0) or  ( (select H0011 from HENY101F41 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV) +0<>0) or  ( (select H0011 from HENY101F41 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+18) +0<>0)) "
        Try
            targetReader = db.ExecuteSql2(sql)
            If targetReader.HasRows Then
                While targetReader.Read()
                    ' Moves DIV 10 and above up by 6, so GYO runs 1–9 and then 16–24. For example,
                    ' DIV 9 gives 9, DIV 10 gives 16 and DIV 18 gives 24.
                    Dim GYO As Decimal = If(targetReader("tb1_DIV") >= 10, targetReader("tb1_DIV") + 6, targetReader("tb1_DIV"))

                    sql = "insert into HENY08WK("
                    sql &= "  NENDO"
                    sql &= " ,TUKI"
                    sql &= " ,TCD"
                    sql &= " ,HCD"
                    sql &= " ,DIV"
                    sql &= " ,GYO"
                    sql &= " ,CHKKEY"
                    sql &= " ,H0001"
                    sql &= " ,H0002"
                    sql &= " ,H0003"
                    sql &= " ,H0004"
                    sql &= " ,H0040"
                    sql &= " ,H0042"
                    sql &= " ,H0043"
                    sql &= " ,H0044"
                    sql &= " ,H0045"
                    sql &= " ,H0047"
                    sql &= " ,H0048"
                    sql &= ")"
                    sql &= " values("
                    sql &= " '" & escape(targetReader("tb1_NENDO")) & "'"
                    sql &= ",null"
                    sql &= "," & targetReader("tb1_TCD").ToString()
                    sql &= "," & targetReader("tb1_HCD").ToString()
                    sql &= ",'" & escape(targetReader("tb1_DIV")) & "'"
                    ' Repeats the GYO rule inline for the GYO column.
                    sql &= "," & If(targetReader("tb1_DIV") >= 10, targetReader("tb1_DIV") + 6, targetReader("tb1_DIV"))
                    sql &= ",'" & escape(targetReader("tb1_CHKKEY")) & "'"
                    sql &= ",'" & escape(targetReader("tb1_H0001")) & "'"
                    sql &= ",'" & escape(targetReader("tb1_H0002")) & "'"
                    sql &= ",'" & escape(targetReader("tb1_H0003")) & "'"
                    sql &= ",'" & escape(targetReader("tb1_H0004")) & "'"
                    sql &= ",'" & escape(targetReader("tb1_H0010")) & "'"
                    ' H0042, H0044 and H0048 each receive a sum from HENY08WK2. The rows summed
                    ' share this row's NENDO, TCD, HCD, H0001 and GYO; H0043 and H0045 are written
                    ' as 0.
                    sql &= "," & Refer2("HENY08WK2", "sum(H0042)", "NENDO = '" & escape(targetReader("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & targetReader("tb1_TCD") & " And " & "HCD" & " = " & targetReader("tb1_HCD") & " And " & "H0001" & " = " & "'" & escape(targetReader("tb1_H0001")) & "'" & " And " & "GYO" & " = " & "'" & GYO & "'", "") + 0
                    sql &= ",0"
                    sql &= "," & Refer2("HENY08WK2", "sum(H0044)", "NENDO = '" & escape(targetReader("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & targetReader("tb1_TCD") & " And " & "HCD" & " = " & targetReader("tb1_HCD") & " And " & "H0001" & " = " & "'" & escape(targetReader("tb1_H0001")) & "'" & " And " & "GYO" & " = " & "'" & GYO & "'", "") + 0
                    sql &= ",0"
                    ' H0047 takes H0017 made numeric by adding 0, written as a quoted literal.
                    sql &= ",'" & targetReader("tb1_H0017") + 0 & "'"
                    sql &= "," & Refer2("HENY08WK2", "sum(H0048)", "NENDO = '" & escape(targetReader("tb1_NENDO")) & "'" & " And " & "TCD" & " = " & targetReader("tb1_TCD") & " And " & "HCD" & " = " & targetReader("tb1_HCD") & " And " & "H0001" & " = " & "'" & escape(targetReader("tb1_H0001")) & "'" & " And " & "GYO" & " = " & "'" & GYO & "'", "") + 0
                    sql &= ");"
                    db.ExecuteSql(sql)
                End While
            End If

            ' Reached only after every insert succeeds; any failure is rethrown with the method
            ' name prefixed, so False is never returned.
            blnRet = True
        Catch ex As Exception
            Throw New Exception("H0703更41 " & ex.Message, ex)
        Finally
            ' Disposes the reader whether the loop finished or threw.
            If targetReader IsNot Nothing Then
                targetReader.Dispose()
            End If
        End Try

        Return blnRet
    End Function

End Class
