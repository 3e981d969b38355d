' Copies matching rows from HENY08011 and HENY08021 into the work table HENY08WK2, one insert per
' source row. Both functions build the same select and differ only in the source table and the DIV
' value they write (01 or 02). A two-digit gIDX suffix picks the columns. The class fields gﾈﾝﾄﾞ
' and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ restrict the rows, and gikbn1 chooses between one insurer number and every
' insurer flagged in 保険者マスタ. Any failure is rethrown with the function name prepended.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    '20A()
    '   HENY08011
    '   →HENY08WK2
    '
    Public Function H0703更20A(gikbn1 As Integer, gIDX As Integer) As Boolean
        ' Declared outside Try so the Finally block can dispose it even when ExecuteSql2 or a
        ' later insert throws.
        Dim MyReader As System.Data.Odbc.OdbcDataReader = Nothing
        ' Stays False until every row is copied; since errors are rethrown rather than swallowed,
        ' callers see either True or an exception.
        H0703更20A = False
        Dim sSql As String = "select "
        sSql &= " tb1.NENDO as tb1_NENDO"
        sSql &= ",tb1.TUKI as tb1_TUKI"
        sSql &= ",tb1.TCD as tb1_TCD"
        sSql &= ",tb1.HCD as tb1_HCD"
        ' gIDX picks one column per field: with gIDX = 5, "d2" yields "05", so this reads HGYO205,
        ' and the same suffix goes on each H20xx column below.
        sSql &= ",tb1.HGYO2" & gIDX.ToString("d2") & " as tb1_HGYO2"
        sSql &= ",tb1.CHKKEY as tb1_CHKKEY"
        sSql &= ",tb1.H2001" & gIDX.ToString("d2") & " as tb1_H2001"
        sSql &= ",tb1.H2002" & gIDX.ToString("d2") & " as tb1_H2002"
        sSql &= ",tb1.H2003" & gIDX.ToString("d2") & " as tb1_H2003"
        sSql &= ",tb1.H2004" & gIDX.ToString("d2") & " as tb1_H2004"
        sSql &= ",tb1.H2040" & gIDX.ToString("d2") & " as tb1_H2040"
        sSql &= ",tb1.H2041" & gIDX.ToString("d2") & " as tb1_H2041"
        sSql &= ",tb1.H2043" & gIDX.ToString("d2") & " as tb1_H2043"
        sSql &= ",tb1.H2047" & gIDX.ToString("d2") & " as tb1_H2047"
        sSql &= " from HENY08011 as tb1"

        ' gﾈﾝﾄﾞ is quoted as text, while the prefecture and insurer numbers are inserted bare, so
        ' those must render as plain numbers.
        sSql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        sSql &= "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        sSql &= "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 is written into the SQL as a literal, so the database decides the branch: 0 keeps
        ' only the insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps every insurer whose 保険者マスタ row for the same
        ' TCD and HCD has SEL = 1. Any other value makes both branches false, and nothing is
        ' copied.
        sSql &= "  and   " & gikbn1.ToString & " = 0)"
        sSql &= " or ( (select SEL from 保険者マスタ where "
        sSql &= " TCD = tb1.TCD "
        sSql &= " and  HCD = tb1.HCD) "
        sSql &= " = 1 "
        sSql &= " and   " & gikbn1.ToString & " = 1))"
        '2021/01/09 ---
        sSql &= "  and  tb1.H2001" & gIDX.ToString("00") & " <> ''"

        '2021/01/09 +++
        sSql &= " And tb1.HCD between 300 And 887 "
        '---

        Try

            ' Rows with an empty H2001 value for this index, or with an HCD outside 300 to 887,
            ' are already excluded by the filters appended above.
            MyReader = db.ExecuteSql2(sSql)
            ' With no matching rows, nothing is inserted and the function still returns True.
            If MyReader.HasRows Then

                While MyReader.Read()

                    ' The insert is rebuilt for each row, reusing sSql now that the select has
                    ' been sent.
                    sSql = "insert into HENY08WK2("
                    sSql &= "  NENDO"
                    sSql &= " ,TUKI"
                    sSql &= " ,TCD"
                    sSql &= " ,HCD"
                    sSql &= " ,DIV"
                    sSql &= " ,GYO"
                    sSql &= " ,CHKKEY"
                    sSql &= " ,H0001"
                    sSql &= " ,H0002"
                    sSql &= " ,H0003"
                    sSql &= " ,H0004"
                    sSql &= " ,H0040"
                    sSql &= " ,H0042"
                    sSql &= " ,H0044"
                    sSql &= " ,H0048"
                    sSql &= ")"
                    sSql &= " values("
                    sSql &= " '" & SqlText(MyReader.Item("tb1_NENDO")) & "'"
                    ' TUKI is always written as null, whatever month the source row holds.
                    sSql &= ",null"
                    ' TCD and HCD go in unquoted as numbers; the text fields are passed through
                    ' SqlText and wrapped in quotes.
                    sSql &= "," & MyReader.Item("tb1_TCD").ToString
                    sSql &= "," & MyReader.Item("tb1_HCD").ToString
                    ' DIV 01 marks rows taken from HENY08011; H0703更20B writes 02 for HENY08021.
                    sSql &= ",01"

                    sSql &= ",'" & SqlText(MyReader.Item("tb1_HGYO2")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_CHKKEY")) & "'"
                    ' Values map by position: H2001 to H2004 go to H0001 to H0004, H2040 to H0040,
                    ' H2041 to H0042, H2043 to H0044 and H2047 to H0048, so the target names do
                    ' not follow the source suffixes.
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2001")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2002")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2003")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2004")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2040")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2041")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2043")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2047")) & "'"

                    sSql &= ");"
                    db.ExecuteSql(sSql)

                End While

            End If

            H0703更20A = True

        Catch ex As Exception
            ' The original exception is kept as InnerException, and the message is prefixed with
            ' the function name so the failing step can be identified.
            Throw New Exception("H0703更20A " & ex.Message, ex)

        Finally
            ' Runs on success and failure alike, closing the reader opened by the select.
            If MyReader IsNot Nothing Then
                MyReader.Dispose()
            End If
        End Try
    End Function
    '
    '20B()
    '   HENY08021
    '   →HENY08WK2
    '
    Public Function H0703更20B(gikbn1 As Integer, gIDX As Integer) As Boolean
        Dim MyReader As System.Data.Odbc.OdbcDataReader = Nothing
        H0703更20B = False
        Dim sSql As String = "select "
        sSql &= " tb1.NENDO as tb1_NENDO"
        sSql &= ",tb1.TUKI as tb1_TUKI"
        sSql &= ",tb1.TCD as tb1_TCD"
        sSql &= ",tb1.HCD as tb1_HCD"
        sSql &= ",tb1.HGYO2" & gIDX.ToString("d2") & " as tb1_HGYO2"
        sSql &= ",tb1.CHKKEY as tb1_CHKKEY"
        sSql &= ",tb1.H2001" & gIDX.ToString("d2") & " as tb1_H2001"
        sSql &= ",tb1.H2002" & gIDX.ToString("d2") & " as tb1_H2002"
        sSql &= ",tb1.H2003" & gIDX.ToString("d2") & " as tb1_H2003"
        sSql &= ",tb1.H2004" & gIDX.ToString("d2") & " as tb1_H2004"
        sSql &= ",tb1.H2040" & gIDX.ToString("d2") & " as tb1_H2040"
        sSql &= ",tb1.H2041" & gIDX.ToString("d2") & " as tb1_H2041"
        sSql &= ",tb1.H2043" & gIDX.ToString("d2") & " as tb1_H2043"
        sSql &= ",tb1.H2047" & gIDX.ToString("d2") & " as tb1_H2047"
        ' Same query as H0703更20A apart from the source table HENY08021.
        sSql &= " from HENY08021 as tb1"
        sSql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        sSql &= "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        sSql &= "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        sSql &= "  and   " & gikbn1.ToString & " = 0)"
        sSql &= " or ( (select SEL from 保険者マスタ where "
        sSql &= " TCD = tb1.TCD "
        sSql &= " and  HCD = tb1.HCD) "
        sSql &= " = 1 "
        sSql &= " and   " & gikbn1.ToString & " = 1))"
        '2021/01/09 ---
        sSql &= "  and  tb1.H2001" & gIDX.ToString("00") & " <> ''"

        '2021/01/09 +++
        sSql &= " And tb1.HCD between 300 And 887 "
        '---

        Try

            MyReader = db.ExecuteSql2(sSql)
            If MyReader.HasRows Then

                While MyReader.Read()

                    sSql = "insert into HENY08WK2("
                    sSql &= "  NENDO"
                    sSql &= " ,TUKI"
                    sSql &= " ,TCD"
                    sSql &= " ,HCD"
                    sSql &= " ,DIV"
                    sSql &= " ,GYO"
                    sSql &= " ,CHKKEY"
                    sSql &= " ,H0001"
                    sSql &= " ,H0002"
                    sSql &= " ,H0003"
                    sSql &= " ,H0004"
                    sSql &= " ,H0040"
                    sSql &= " ,H0042"
                    sSql &= " ,H0044"
                    sSql &= " ,H0048"
                    sSql &= ")"
                    sSql &= " values("
                    sSql &= " '" & SqlText(MyReader.Item("tb1_NENDO")) & "'"
                    sSql &= ",null"
                    sSql &= "," & MyReader.Item("tb1_TCD").ToString
                    sSql &= "," & MyReader.Item("tb1_HCD").ToString
                    ' DIV 02 separates these rows from the 01 rows that H0703更20A writes into the
                    ' same work table.
                    sSql &= ",02"

                    sSql &= ",'" & SqlText(MyReader.Item("tb1_HGYO2")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_CHKKEY")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2001")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2002")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2003")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2004")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2040")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2041")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2043")) & "'"
                    sSql &= ",'" & SqlText(MyReader.Item("tb1_H2047")) & "'"

                    sSql &= ");"
                    db.ExecuteSql(sSql)

                End While

            End If


            H0703更20B = True

        Catch ex As Exception
            ' Same wrapping as H0703更20A, prefixed with this function's name.
            Throw New Exception("H0703更20B " & ex.Message, ex)

        Finally
            If MyReader IsNot Nothing Then
                MyReader.Dispose()
            End If
        End Try
    End Function


End Class
