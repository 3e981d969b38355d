' Rebuilds the HENY08WK work table from HENY09F31 rows for the current year and prefecture.
' H0703更31 empties HENY08WK, selects the qualifying rows, and inserts one work row per selected
' row. The row's text fields are copied directly, and three amount columns are sums read from
' HENY08WK2 through Refer2. The result therefore depends on what HENY08WK2 holds when this runs.
' Any failure in the query or the inserts is rethrown with the function name prefixed, and the
' reader is always disposed.
Imports System.Data.Odbc
Imports SELNETIX.ClsCSV
Imports SELNETIX.vbPermission
Imports System.Web
Imports System.Drawing

Partial Public Class ClsKousin

#Region "変換処理"
    '----------------------------------------------------------------
    '集計用データ作成 09処理 高額療養費給付支給一覧表
    '
    '----------------------------------------------------------------
    Function H0703更31(ByVal gikbn1 As Integer) As Boolean
        ' Starts as Nothing so the Finally block can tell whether the reader was ever opened.
        Dim dataReader As OdbcDataReader = Nothing
        Dim retBln As Boolean = False

        'ワークデータ削除
        db.ExecuteSql("Delete From HENY08WK")

        ' The delete above runs outside the Try, so an error there is not wrapped with the
        ' function name.
        Dim strSQL As String

        strSQL = "select "
        strSQL &= " tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TUKI as tb1_TUKI"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.DIV as tb1_DIV"
        strSQL &= ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL &= ",tb1.H0001 as tb1_H0001"
        strSQL &= ",tb1.H0002 as tb1_H0002"
        strSQL &= ",tb1.H0003 as tb1_H0003"
        strSQL &= ",tb1.H0004 as tb1_H0004"
        strSQL &= ",tb1.H0010 as tb1_H0010"
        strSQL &= ",tb1.H0017 as tb1_H0017"
        strSQL &= " from HENY09F31 as tb1"
        ' NENDO is compared as a quoted string, while TCD and HCD are compared as bare numbers.
        strSQL &= "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "'"
        strSQL &= "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        ' gikbn1 chooses the insurer scope: 0 keeps only the current insurer number, and 1 keeps
        ' every insurer whose 保険者マスタ row has SEL = 1. Any other value matches no rows.
        strSQL &= "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   "
        strSQL &= gikbn1.ToString() & " = 0)"
        strSQL &= " or ( (select SEL from 保険者マスタ"
        strSQL &= " where " & " TCD" & " = tb1.TCD "
        strSQL &= " and  " & "HCD" & " = tb1.HCD)  = 1 "
        strSQL &= " and   "
        strSQL &= gikbn1.ToString() & "= 1))"

        strSQL &= "  and  tb1.H0010<>''"
        strSQL &= "  and  tb1.HCD between 300 and 887"
        strSQL &= "  and  tb1.DIV between 01 and 18"
        ' A row is kept if H0011 is non-zero in any of four places: the row itself, its DIV+18
        ' partner in HENY09F31, or the same DIV or DIV+18 in HENY101F31. For DIV 5 this checks DIV
        ' 5 and DIV 23 in both tables. The +0 forces a numeric comparison.
        strSQL &= "  and  (tb1.H0011+0<>0"
        strSQL &= " or ( (select H0011 from HENY09F31 where  NENDO = tb1.NENDO" &
          "  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+18) +0<>0)"
        strSQL &= " or  ( (select H0011 from HENY101F31 where  NENDO = tb1.NENDO" &
          "  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV) +0<>0)"
        strSQL &= " or  ( (select H0011 from HENY101F31 where  NENDO = tb1.NENDO" &
          "  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+18) +0<>0)) "


        Try
            dataReader = db.ExecuteSql2(strSQL)
            ' With no rows the work table stays empty and the function still returns True.
            If dataReader.HasRows = True Then
                Do While dataReader.Read

                    Dim wDIV As Decimal
                    If dataReader.Item("tb1_DIV") >= 10 Then
                        wDIV = dataReader.Item("tb1_DIV") + 6
                    Else
                        wDIV = dataReader.Item("tb1_DIV")
                    End If

                    Dim strSQL2 As String

                    strSQL2 = "insert into HENY08WK("
                    strSQL2 &= "  NENDO"
                    strSQL2 &= " ,TUKI"
                    strSQL2 &= " ,TCD"
                    strSQL2 &= " ,HCD"
                    strSQL2 &= " ,DIV"
                    strSQL2 &= " ,GYO"
                    strSQL2 &= " ,CHKKEY"
                    strSQL2 &= " ,H0001"
                    strSQL2 &= " ,H0002"
                    strSQL2 &= " ,H0003"
                    strSQL2 &= " ,H0004"
                    strSQL2 &= " ,H0040"
                    strSQL2 &= " ,H0042"
                    strSQL2 &= " ,H0043"
                    strSQL2 &= " ,H0044"
                    strSQL2 &= " ,H0045"
                    strSQL2 &= " ,H0047"
                    strSQL2 &= " ,H0048"
                    strSQL2 &= ")"
                    strSQL2 &= " values("
                    strSQL2 &= " '" & dataReader.Item("tb1_NENDO") & "'"
                    ' TUKI is always stored as null in the work table.
                    strSQL2 &= ",null"
                    strSQL2 &= "," & dataReader.Item("tb1_TCD").ToString()
                    strSQL2 &= "," & dataReader.Item("tb1_HCD").ToString()
                    strSQL2 &= ",'" & dataReader.Item("tb1_DIV") & "'"

                    strSQL2 &= "," & If(dataReader.Item("tb1_DIV") >= 10, dataReader.Item("tb1_DIV") + 6, dataReader.Item("tb1_DIV"))

                    strSQL2 &= ",'" & dataReader.Item("tb1_CHKKEY") & "'"
                    strSQL2 &= ",'" & dataReader.Item("tb1_H0001").ToString().Replace("'", "''") & "'"
                    strSQL2 &= ",'" & dataReader.Item("tb1_H0002").ToString().Replace("'", "''") & "'"
                    strSQL2 &= ",'" & dataReader.Item("tb1_H0003").ToString().Replace("'", "''") & "'"
                    strSQL2 &= ",'" & dataReader.Item("tb1_H0004").ToString().Replace("'", "''") & "'"
                    strSQL2 &= ",'" & dataReader.Item("tb1_H0010").ToString().Replace("'", "''") & "'"
                    ' H0042 is the sum of HENY08WK2.H0042 for the same year, prefecture, insurer,
                    ' H0001 and GYO. Single quotes in H0001 are doubled so the filter stays valid
                    ' SQL.
                    strSQL2 &= "," & Refer2("HENY08WK2", "sum(H0042)",
                                            "NENDO = '" & dataReader.Item("tb1_NENDO") & "'" &
                                            " And " & "TCD" & " = " & dataReader.Item("tb1_TCD") &
                                            " And " & "HCD" & " = " & dataReader.Item("tb1_HCD") &
                                            " And " & "H0001" & " = " & "'" & dataReader.Item("tb1_H0001").ToString().Replace("'", "''") & "'" &
                                            " And " & "GYO" & " = " & "'" & wDIV & "'", "") + 0
                    ' H0043 is always 0; H0045 below is likewise always 0.
                    strSQL2 &= ",0"
                    strSQL2 &= "," & Refer2("HENY08WK2", "sum(H0044)",
                                            "NENDO = '" & dataReader.Item("tb1_NENDO") & "'" &
                                            " And " & "TCD" & " = " & dataReader.Item("tb1_TCD") &
                                            " And " & "HCD" & " = " & dataReader.Item("tb1_HCD") &
                                            " And " & "H0001" & " = " & "'" & dataReader.Item("tb1_H0001").ToString().Replace("'", "''") & "'" &
                                            " And " & "GYO" & " = " & "'" & wDIV & "'", "") + 0

                    strSQL2 &= ",0"
                    ' H0017 is made numeric with +0 and then stored quoted as H0047.
                    strSQL2 &= ",'" & dataReader.Item("tb1_H0017") + 0 & "'"
                    strSQL2 &= "," & Refer2("HENY08WK2", "sum(H0048)",
                                            "NENDO = '" & dataReader.Item("tb1_NENDO") & "'" &
                                            " And " & "TCD" & " = " & dataReader.Item("tb1_TCD") &
                                            " And " & "HCD" & " = " & dataReader.Item("tb1_HCD") &
                                            " And " & "H0001" & " = " & "'" & dataReader.Item("tb1_H0001").ToString().Replace("'", "''") & "'" &
                                            " And " & "GYO" & " = " & "'" & wDIV & "'", "") + 0
                    strSQL2 &= ");"

                    db.ExecuteSql(strSQL2)

                Loop

            End If

            ' Set only after every row has been inserted; an exception skips it and propagates
            ' instead.
            retBln = True

        Catch ex As Exception
            ' Keeps the original exception as the inner exception, so the underlying ODBC error is
            ' not lost.
            Throw New Exception("H0703更31 " & ex.Message, ex)
        Finally
            If dataReader IsNot Nothing Then
                dataReader.Dispose()
            End If
        End Try

        Return retBln
    End Function
#End Region

End Class
