' Copies one grid column of per-insurer rows into the work table HENY08WK2, from HENY08012 in
' H0703更30A (tagged DIV 01) and from HENY08022 in H0703更30B (tagged DIV 02). Each method builds a
' select whose column names end in the two-digit index gIDX and filters by the shared globals
' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. It then issues one insert per row read through db. The
' two methods do not depend on each other, and rows from both sources can sit in HENY08WK2
' together, told apart only by DIV.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Web
Imports System.Web.Configuration
Imports Microsoft.Ajax.Utilities
Imports System.Math
Imports Owin
Imports System.Security.Claims
Imports System.Web.UI
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Public Class ClsKousin

    ''' <summary>グリッドデータ更新</summary>
    Public Function H0703更30A(gikbn1 As Integer, gIDX As Integer) As Boolean
        ' Declared outside the Try so the Finally block can dispose it, and so it is still Nothing
        ' there if the select itself fails.
        Dim rs As OdbcDataReader = Nothing
        ' Stays False until every row has been copied; on any error the method throws instead of
        ' returning False.
        H0703更30A = False
        Dim SQL As String = "select "
        SQL += " tb1.NENDO as tb1_NENDO"
        SQL += ",tb1.TUKI as tb1_TUKI"
        SQL += ",tb1.TCD as tb1_TCD"
        SQL += ",tb1.HCD as tb1_HCD"
        ' gIDX picks which column set is read. With gIDX = 3, "d2" gives "03", so this reads
        ' HGYO303 under the alias tb1_HGYO3. Values of 100 and above give three digits and a
        ' different column name.
        SQL += ",tb1.HGYO3" & gIDX.ToString("d2") & " as tb1_HGYO3"
        SQL += ",tb1.CHKKEY as tb1_CHKKEY"
        SQL += ",tb1.H3001" & gIDX.ToString("d2") & " as tb1_H3001"
        SQL += ",tb1.H3002" & gIDX.ToString("d2") & " as tb1_H3002"
        SQL += ",tb1.H3003" & gIDX.ToString("d2") & " as tb1_H3003"
        SQL += ",tb1.H3004" & gIDX.ToString("d2") & " as tb1_H3004"
        SQL += ",tb1.H3040" & gIDX.ToString("d2") & " as tb1_H3040"
        SQL += ",tb1.H3041" & gIDX.ToString("d2") & " as tb1_H3041"
        SQL += ",tb1.H3043" & gIDX.ToString("d2") & " as tb1_H3043"
        SQL += ",tb1.H3047" & gIDX.ToString("d2") & " as tb1_H3047"
        SQL += " from HENY08012 as tb1"
        ' With gikbn1 = 0 the second branch becomes "0 = 1", so only the single insurer
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ matches. With gikbn1 = 1 the first branch is false, and every HCD whose
        ' 保険者マスタ row has SEL = 1 matches. Any other value matches nothing. Rows with an empty
        ' H3001 cell for this index, or with HCD outside 300 to 887, are left out.
        SQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
            " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
            "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)" &
            " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & " = 1))" &
            "  and  tb1.H3001" & gIDX.ToString("00") & " <> ''" &
            " And tb1.HCD between 300 And 887 "

        Try
            ' The reader returned here drives the loop, and it stays open while each insert goes
            ' through db.ExecuteSql.
            rs = db.ExecuteSql2(SQL)
            ' An empty result inserts nothing and the method still returns True.
            If rs.HasRows Then
                Do Until rs.Read = False
                    ' The insert is rebuilt from scratch for each row, reusing the variable that
                    ' held the select.
                    SQL = "insert into HENY08WK2("
                    SQL += "  NENDO"
                    SQL += " ,TUKI"
                    SQL += " ,TCD"
                    SQL += " ,HCD"
                    SQL += " ,DIV"
                    SQL += " ,GYO"
                    SQL += " ,CHKKEY"
                    SQL += " ,H0001"
                    SQL += " ,H0002"
                    SQL += " ,H0003"
                    SQL += " ,H0004"
                    SQL += " ,H0040"
                    SQL += " ,H0042"
                    SQL += " ,H0044"
                    SQL += " ,H0048"
                    SQL += ")"
                    SQL += " values("
                    SQL += " '" & rs("tb1_NENDO") & "'"         'NENDO
                    ' TUKI is selected above but is written as null here.
                    SQL += ",null"
                    SQL += "," & rs("tb1_TCD").ToString         'TCD
                    SQL += "," & rs("tb1_HCD").ToString         'HCD 
                    ' DIV 01 marks rows that came from HENY08012.
                    SQL += ",01"                                'DIV 
                    ' Text values are wrapped in quotes with any embedded quotes doubled, so a
                    ' cell holding ab'c is written as 'ab''c'.
                    SQL += ",'" & rs("tb1_HGYO3").ToString.Replace("'", "''") & "'"         'GYO 
                    SQL += ",'" & rs("tb1_CHKKEY").ToString.Replace("'", "''") & "'"        'CHKKEY 
                    SQL += ",'" & rs("tb1_H3001").ToString.Replace("'", "''") & "'"         'H0001 
                    SQL += ",'" & rs("tb1_H3002").ToString.Replace("'", "''") & "'"         'H0002
                    SQL += ",'" & rs("tb1_H3003").ToString.Replace("'", "''") & "'"         'H0003
                    SQL += ",'" & rs("tb1_H3004").ToString.Replace("'", "''") & "'"         'H0004
                    SQL += ",'" & rs("tb1_H3040").ToString.Replace("'", "''") & "'"         'H0040
                    ' From here on the source and target suffixes differ: H3041 goes to H0042,
                    ' H3043 to H0044 and H3047 to H0048.
                    SQL += ",'" & rs("tb1_H3041").ToString.Replace("'", "''") & "'"         'H0042 
                    SQL += ",'" & rs("tb1_H3043").ToString.Replace("'", "''") & "'"         'H0044
                    SQL += ",'" & rs("tb1_H3047").ToString.Replace("'", "''") & "'"         'H0048
                    SQL += ");"
                    ' Each row is inserted by its own call; this method does not remove rows
                    ' already inserted if a later insert fails.
                    db.ExecuteSql(SQL)
                Loop
            End If
            H0703更30A = True
        Catch ex As Exception
            ' The method name is put in front of the message so the caller can tell which source
            ' failed, and the original exception is kept as the inner exception.
            Throw New Exception("H0703更30A " & ex.Message, ex)
        Finally
            ' Closes the reader on both success and failure.
            If rs IsNot Nothing Then rs.Dispose()
        End Try
    End Function

    ''' <summary>グリッドデータ更新</summary>
    Public Function H0703更30B(gikbn1 As Integer, gIDX As Integer) As Boolean
        ' Follows the same flow as H0703更30A; only the source table and the DIV value differ.
        Dim rs As OdbcDataReader = Nothing
        H0703更30B = False
        Dim SQL As String = "select "
        SQL += " tb1.NENDO as tb1_NENDO"
        SQL += ",tb1.TUKI as tb1_TUKI"
        SQL += ",tb1.TCD as tb1_TCD"
        SQL += ",tb1.HCD as tb1_HCD"
        SQL += ",tb1.HGYO3" & gIDX.ToString("d2") & " as tb1_HGYO3"
        SQL += ",tb1.CHKKEY as tb1_CHKKEY"
        SQL += ",tb1.H3001" & gIDX.ToString("d2") & " as tb1_H3001"
        SQL += ",tb1.H3002" & gIDX.ToString("d2") & " as tb1_H3002"
        SQL += ",tb1.H3003" & gIDX.ToString("d2") & " as tb1_H3003"
        SQL += ",tb1.H3004" & gIDX.ToString("d2") & " as tb1_H3004"
        SQL += ",tb1.H3040" & gIDX.ToString("d2") & " as tb1_H3040"
        SQL += ",tb1.H3041" & gIDX.ToString("d2") & " as tb1_H3041"
        SQL += ",tb1.H3043" & gIDX.ToString("d2") & " as tb1_H3043"
        SQL += ",tb1.H3047" & gIDX.ToString("d2") & " as tb1_H3047"
        ' Reads HENY08022 instead of HENY08012, with the same columns and filter.
        SQL += " from HENY08022 as tb1"
        SQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
            " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
            "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)" &
            " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & " = 1))" &
            "  and  tb1.H3001" & gIDX.ToString("00") & " <> ''" &
            " And tb1.HCD between 300 And 887 "


        Try
            rs = db.ExecuteSql2(SQL)
            If rs.HasRows Then
                Do Until rs.Read = False
                    SQL = "insert into HENY08WK2("
                    SQL += "  NENDO"
                    SQL += " ,TUKI"
                    SQL += " ,TCD"
                    SQL += " ,HCD"
                    SQL += " ,DIV"
                    SQL += " ,GYO"
                    SQL += " ,CHKKEY"
                    SQL += " ,H0001"
                    SQL += " ,H0002"
                    SQL += " ,H0003"
                    SQL += " ,H0004"
                    SQL += " ,H0040"
                    SQL += " ,H0042"
                    SQL += " ,H0044"
                    SQL += " ,H0048"
                    SQL += ")"
                    SQL += " values("
                    SQL += " '" & rs("tb1_NENDO") & "'"         'NENDO
                    SQL += ",null"
                    SQL += "," & rs("tb1_TCD").ToString         'TCD
                    SQL += "," & rs("tb1_HCD").ToString         'HCD 
                    ' DIV 02 marks rows from HENY08022, so they can be told apart from the 01 rows
                    ' that H0703更30A writes to HENY08WK2.
                    SQL += ",02"                                'DIV 
                    SQL += ",'" & rs("tb1_HGYO3").ToString.Replace("'", "''") & "'"         'GYO 
                    SQL += ",'" & rs("tb1_CHKKEY").ToString.Replace("'", "''") & "'"        'CHKKEY 
                    SQL += ",'" & rs("tb1_H3001").ToString.Replace("'", "''") & "'"         'H0001 
                    SQL += ",'" & rs("tb1_H3002").ToString.Replace("'", "''") & "'"         'H0002
                    SQL += ",'" & rs("tb1_H3003").ToString.Replace("'", "''") & "'"         'H0003
                    SQL += ",'" & rs("tb1_H3004").ToString.Replace("'", "''") & "'"         'H0004
                    SQL += ",'" & rs("tb1_H3040").ToString.Replace("'", "''") & "'"         'H0040
                    SQL += ",'" & rs("tb1_H3041").ToString.Replace("'", "''") & "'"         'H0042 
                    SQL += ",'" & rs("tb1_H3043").ToString.Replace("'", "''") & "'"         'H0044
                    SQL += ",'" & rs("tb1_H3047").ToString.Replace("'", "''") & "'"         'H0048
                    SQL += ");"
                    ' As in H0703更30A, there is one insert per row and no rollback in this method.
                    db.ExecuteSql(SQL)
                Loop
            End If
            H0703更30B = True
        Catch ex As Exception
            ' The message is prefixed with this method's name, and the inner exception is kept.
            Throw New Exception("H0703更30B " & ex.Message, ex)
        Finally
            ' Closes the reader whether the copy succeeded or threw.
            If rs IsNot Nothing Then rs.Dispose()
        End Try
    End Function
End Class
