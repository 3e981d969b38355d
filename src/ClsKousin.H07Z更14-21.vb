' Rebuilds derived rows for the current gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. H07Z更21 copies qualifying
' HENY092F21 rows that have DIV 1–30 into HENY08WK, raising DIV by 30. H07Z更14 sets SEL on each
' HENY08001A row from how many HENY08WK rows share its NENDO, TCD and HCD. Both choose rows the
' same way through gikbn1 and read with db.ExecuteSql2. Each then writes one statement per row
' with db.ExecuteSql, returns True when done, and rethrows any failure with its own name prefixed.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Partial Public Class ClsKousin

    '********************************************************************************
    '*　処理概要　　　表１４作成処理一覧取得
    '********************************************************************************
    Public Function H07Z更14(gikbn1 As Integer) As Boolean
        Dim Dr As OdbcDataReader = Nothing
        H07Z更14 = False
        Dim SQLSTR As String

        '***** select文の作成 *****
        SQLSTR = "select "
        SQLSTR &= " tb1.PKSEQ as tb1_PKSEQ"
        SQLSTR &= ",tb1.NENDO as tb1_NENDO"
        SQLSTR &= ",tb1.TCD as tb1_TCD"
        SQLSTR &= ",tb1.HCD as tb1_HCD"
        SQLSTR &= ",tb1.SEL as tb1_SEL"
        SQLSTR &= " from HENY08001A as tb1"
        SQLSTR &= "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "'"
        SQLSTR &= "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        SQLSTR &= "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 is spliced in as a literal, so each branch becomes a constant condition. A value
        ' of 0 keeps only HCD equal to gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps only HCDs whose 保険者マスタ SEL is 1.
        ' Any other value matches no rows, and the method still returns True.
        SQLSTR &= "  and   " & gikbn1.ToString & " = 0"
        SQLSTR &= ") or ( "
        SQLSTR &= "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) "
        SQLSTR &= " = 1"
        SQLSTR &= "  and   " & gikbn1.ToString & "= 1))"
        ' Only HCD values 1 through 299 are processed.
        SQLSTR &= "  and  tb1.HCD between 001 and 299 "
        Try
            '***** 取得SQLの実行 *****
            Dr = db.ExecuteSql2(SQLSTR)

            If Dr.HasRows Then
                While Dr.Read()
                    ' Counts the HENY08WK rows with this row's NENDO, TCD and HCD, which include
                    ' the rows H07Z更21 inserts.
                    Dim Sum1 As Decimal = Refer2("HENY08WK", _
                                                 "count(NENDO) as cnt", _
                                                 "NENDO = " & "'" & Dr.Item("tb1_NENDO") & "'" & _
                                                 " And " & "TCD" & " = " & Dr.Item("tb1_TCD") & _
                                                 " And " & "HCD" & " = " & Dr.Item("tb1_HCD"), "")
                    Dim UpSQLSTR As String
                    UpSQLSTR = "UPDATE HENY08001A SET "
                    ' Fewer than 16 matching rows gives SEL 1, and 16 or more gives 0. For
                    ' example, a count of 15 gives 1 and a count of 16 gives 0.
                    UpSQLSTR &= " SEL =  " & If(Sum1 < 16, 1, 0)
                    ' PKSEQ picks out the single row read in this iteration.
                    UpSQLSTR &= " where PKSEQ = " & Dr.Item("tb1_PKSEQ") & ";"
                    db.ExecuteSql(UpSQLSTR)

                End While
            End If
            H07Z更14 = True
        Catch ex As Exception
            ' The original exception is kept as InnerException, and the message gains the method
            ' name.
            Throw New Exception("H07Z更14 " & ex.Message, ex)
        Finally
            ' Runs even when the query or an update throws, so the reader is always released.
            If Dr IsNot Nothing Then Dr.Dispose()
        End Try
    End Function

    '********************************************************************************
    '*　処理概要　　　表21再計算処理
    '********************************************************************************
    Public Function H07Z更21(gikbn1 As Integer) As Boolean
        Dim Dr As OdbcDataReader = Nothing
        H07Z更21 = False
        Dim SQLSTR As String

        '***** select文の作成 *****
        SQLSTR = "select "
        SQLSTR &= " tb1.NENDO as tb1_NENDO"
        SQLSTR &= ",tb1.TUKI as tb1_TUKI"
        SQLSTR &= ",tb1.TCD as tb1_TCD"
        SQLSTR &= ",tb1.HCD as tb1_HCD"
        SQLSTR &= ",tb1.DIV as tb1_DIV"
        SQLSTR &= ",tb1.CHKKEY as tb1_CHKKEY"
        SQLSTR &= ",tb1.H0001 as tb1_H0001"
        SQLSTR &= ",tb1.H0002 as tb1_H0002"
        SQLSTR &= ",tb1.H0003 as tb1_H0003"
        SQLSTR &= ",tb1.H0004 as tb1_H0004"
        SQLSTR &= ",tb1.H0010 as tb1_H0010"
        SQLSTR &= ",tb1.H0011 as tb1_H0011"
        SQLSTR &= ",tb1.H0014 as tb1_H0014"
        SQLSTR &= ",tb1.H0017 as tb1_H0017"

        SQLSTR &= " from HENY092F21 as tb1"
        SQLSTR &= "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "'"
        SQLSTR &= "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        SQLSTR &= "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        SQLSTR &= "  and   " & gikbn1.ToString & " = 0"
        SQLSTR &= ") or ( "
        SQLSTR &= "(select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) "
        SQLSTR &= " = 1"
        SQLSTR &= "  and   " & gikbn1.ToString & "= 1))"
        ' A row must have a non-empty H0010 and a DIV of 1–30. Its own H0011 must be nonzero, or
        ' else the H0011 of the partner row at DIV+30 must be. For example, a DIV 5 row with H0011
        ' of 0 qualifies only if the DIV 35 row's H0011 is nonzero.
        SQLSTR &= "  and  tb1.H0010<>''"
        SQLSTR &= "  and  tb1.HCD between 001 and 299 "
        SQLSTR &= "  and  tb1.DIV between 01 and 30 "
        SQLSTR &= "  and  (tb1.H0011<>0 or ( "
        SQLSTR &= "(select H0011 from HENY092F21 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+30) "
        SQLSTR &= "<>0)) "
        Try
            '***** 取得SQLの実行 *****
            Dr = db.ExecuteSql2(SQLSTR)

            If Dr.HasRows Then
                While Dr.Read()
                    Dim UpSQLSTR As String
                    UpSQLSTR = "insert into HENY08WK("
                    UpSQLSTR &= "  NENDO"
                    UpSQLSTR &= " ,TUKI"
                    UpSQLSTR &= " ,TCD"
                    UpSQLSTR &= " ,HCD"
                    UpSQLSTR &= " ,DIV"
                    UpSQLSTR &= " ,CHKKEY"
                    UpSQLSTR &= " ,H0001"
                    UpSQLSTR &= " ,H0002"
                    UpSQLSTR &= " ,H0003"
                    UpSQLSTR &= " ,H0004"
                    UpSQLSTR &= " ,H0040"
                    UpSQLSTR &= " ,H0042"
                    UpSQLSTR &= " ,H0043"
                    UpSQLSTR &= " ,H0044"
                    UpSQLSTR &= " ,H0045"
                    UpSQLSTR &= " ,H0047"
                    UpSQLSTR &= " ,H0048"
                    UpSQLSTR &= ")"
                    UpSQLSTR &= " values("
                    UpSQLSTR &= " " & "'" & Dr.Item("tb1_NENDO") & "'"
                    ' TUKI is always written as null.
                    UpSQLSTR &= ",null"
                    UpSQLSTR &= "," & Dr.Item("tb1_TCD").ToString
                    UpSQLSTR &= "," & Dr.Item("tb1_HCD").ToString
                    ' The new row's DIV is the source DIV plus 30, so 5 becomes 35, the same DIV
                    ' as the partner row.
                    UpSQLSTR &= "," & "'" & (Dr.Item("tb1_DIV") + 30) & "'"
                    ' CHKKEY keeps the source key's first 15 characters and appends the new DIV. A
                    ' key shorter than 15 characters makes Substring throw, and the Catch wraps
                    ' that exception.
                    UpSQLSTR &= "," & "'" & Dr.Item("tb1_CHKKEY").ToString.Substring(0, 15) & (Dr.Item("tb1_DIV") + 30) & "'"
                    ' Single quotes are doubled so the text stays inside its SQL literal.
                    UpSQLSTR &= "," & "'" & Dr.Item("tb1_H0001").ToString.Replace("'", "''") & "'"
                    UpSQLSTR &= "," & "'" & Dr.Item("tb1_H0002").ToString.Replace("'", "''") & "'"
                    UpSQLSTR &= "," & "'" & Dr.Item("tb1_H0003").ToString.Replace("'", "''") & "'"
                    UpSQLSTR &= "," & "'" & Dr.Item("tb1_H0004").ToString.Replace("'", "''") & "'"
                    ' H0010 is stored in the H0040 column.
                    UpSQLSTR &= "," & "'" & Dr.Item("tb1_H0010").ToString.Replace("'", "''") & "'"
                    ' H0042 is this row's H0011 minus H0014, plus the partner DIV+30 row's H0011
                    ' minus H0014 as read by Refer2. For example, 100 − 20 plus a partner result
                    ' of 30 gives 110.
                    UpSQLSTR &= "," & Dr.Item("tb1_H0011") - Dr.Item("tb1_H0014") + Refer2("HENY092F21", "H0011-H0014", "NENDO = " & "'" & Dr.Item("tb1_NENDO") & "'" & _
                                                                                                "" & " And " & "TCD" & " = " & Dr.Item("tb1_TCD") & _
                                                                                                "" & " And " & "HCD" & " = " & Dr.Item("tb1_HCD") & _
                                                                                                "" & " And " & "DIV" & " = " & Dr.Item("tb1_DIV") + 30, "") + 0
                    ' H0043, H0044, H0045 and H0048 start at 0, while H0017 is carried into H0047
                    ' as a quoted value.
                    UpSQLSTR &= ",0"
                    UpSQLSTR &= ",0"
                    UpSQLSTR &= ",0"
                    UpSQLSTR &= "," & "'" & Dr.Item("tb1_H0017") + 0 & "'"
                    UpSQLSTR &= ",0"
                    UpSQLSTR &= ");"
                    db.ExecuteSql(UpSQLSTR)

                End While
            End If
            ' True is reached only after every selected row has been inserted without error.
            H07Z更21 = True
        Catch ex As Exception
            Throw New Exception("H07Z更21 " & ex.Message, ex)
        Finally
            If Dr IsNot Nothing Then Dr.Dispose()
        End Try
    End Function

End Class
