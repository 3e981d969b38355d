' Copies qualifying rows from HENY092F21 into the conversion table HENY08WK, each shifted to the
' row key DIV+30. One SELECT picks the source rows, and the loop builds and runs one INSERT per
' row. Three of the inserted amounts are totals read back from HENY08WK2 through Refer2. The year,
' prefecture and insurer values come from shared fields, so they must be set before the call.
Option Explicit On
Option Strict Off

Imports System
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Microsoft.VisualBasic

Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 picks the insurer filter: 0 keeps only the insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps every
    ''' insurer whose 保険者マスタ SEL is 1. Any other value satisfies neither branch, so nothing is
    ''' selected and the result is still True.
    ''' </summary>
    Public Function H0703Z更212(ByVal gikbn1 As Integer) As Boolean
        Dim dr2 As OdbcDataReader = Nothing
        Dim flg As Boolean
        Dim sql As String

        ' Returns True whenever the loop finishes, even with no rows; failures are thrown, not
        ' returned as False.
        flg = False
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
        sql = sql & ",tb1.H0017 as tb1_H0017"
        sql = sql & " from HENY092F21 as tb1"
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql = sql & " " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' The literal gikbn1 = 0 or = 1 comparison turns exactly one OR branch on inside SQL, so a
        ' single statement serves both modes.
        sql = sql & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        sql = sql & " and   " & gikbn1.ToString & " = 0)"
        sql = sql & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " & " and   " & gikbn1.ToString & "= 1))"
        sql = sql & " " & " and " & " tb1.H0010<>''"
        sql = sql & " " & " and " & " tb1.HCD between 300 and 887"
        ' DIV ranges 4–15 and 19–30 map to 34–45 and 49–60 after the +30 shift.
        sql = sql & " " & " and " & " (tb1.DIV between 04 and 15 " & " or " & " tb1.DIV between 19 and 30)"
        ' A row also qualifies when its H0011 is zero but its DIV+30 counterpart's H0011 is
        ' nonzero. A missing counterpart yields NULL, which fails the comparison.
        sql = sql & " " & " and " & " (tb1.H0011+0<>0 or ( (select H0011 from HENY092F21 where  NENDO = tb1.NENDO  and  TCD = tb1.TCD  and  HCD = tb1.HCD  and  DIV = tb1.DIV+30) +0<>0)) "
        Try
            dr2 = db.ExecuteSql2(sql)
            If dr2.HasRows Then
                Do Until dr2.Read = False
                    Dim strInsSQL As String
                    '変換用ファイル
                    strInsSQL = "insert into HENY08WK("
                    strInsSQL = strInsSQL & "  NENDO"
                    strInsSQL = strInsSQL & " ,TUKI"
                    strInsSQL = strInsSQL & " ,TCD"
                    strInsSQL = strInsSQL & " ,HCD"
                    strInsSQL = strInsSQL & " ,DIV"
                    strInsSQL = strInsSQL & " ,GYO"
                    strInsSQL = strInsSQL & " ,CHKKEY"
                    strInsSQL = strInsSQL & " ,H0001"
                    strInsSQL = strInsSQL & " ,H0002"
                    strInsSQL = strInsSQL & " ,H0003"
                    strInsSQL = strInsSQL & " ,H0004"
                    strInsSQL = strInsSQL & " ,H0040"
                    strInsSQL = strInsSQL & " ,H0042"
                    strInsSQL = strInsSQL & " ,H0043"
                    strInsSQL = strInsSQL & " ,H0044"
                    strInsSQL = strInsSQL & " ,H0045"
                    strInsSQL = strInsSQL & " ,H0047"
                    strInsSQL = strInsSQL & " ,H0048"
                    strInsSQL = strInsSQL & ")"
                    strInsSQL = strInsSQL & " values("
                    strInsSQL += " '" & dr2("tb1_NENDO") & "'"
                    ' TUKI is stored as NULL, so the copied rows carry no month.
                    strInsSQL += ",null"
                    strInsSQL += "," & dr2("tb1_TCD").ToString
                    strInsSQL += "," & dr2("tb1_HCD").ToString
                    ' DIV and GYO both receive DIV+30; for example, DIV 4 becomes 34.
                    strInsSQL += ",'" & (dr2("tb1_DIV") + 30) & "'"
                    strInsSQL += ",'" & (dr2("tb1_DIV") + 30) & "'"
                    ' CHKKEY keeps its first 15 characters and appends DIV+30, so
                    ' "ABCDEFGHIJKLMNOPQ" with DIV 4 becomes "ABCDEFGHIJKLMNO34". A key shorter
                    ' than 15 characters makes Substring throw, which aborts the whole run through
                    ' the Catch.
                    strInsSQL += ",'" & (dr2("tb1_CHKKEY").ToString.Substring(0, 15).Replace("'", "''")) & (dr2("tb1_DIV") + 30) & "'"
                    strInsSQL += ",'" & dr2("tb1_H0001").ToString.Replace("'", "''") & "'"
                    strInsSQL += ",'" & dr2("tb1_H0002").ToString.Replace("'", "''") & "'"
                    strInsSQL += ",'" & dr2("tb1_H0003").ToString.Replace("'", "''") & "'"
                    strInsSQL += ",'" & dr2("tb1_H0004").ToString.Replace("'", "''") & "'"
                    ' The source H0010 goes into the target column H0040.
                    strInsSQL += ",'" & dr2("tb1_H0010").ToString.Replace("'", "''") & "'"
                    ' Sums H0042 from HENY08WK2 rows with the same year, prefecture, insurer and
                    ' H0001 whose GYO equals the new DIV. The trailing + 0 forces numeric addition
                    ' under Option Strict Off.
                    strInsSQL += "," & Refer2("HENY08WK2", "sum(H0042)", _
                    "NENDO = '" & dr2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr2("tb1_TCD") & " And " & "HCD" & " = " & dr2("tb1_HCD") & " And " & "H0001" & " = " & "'" & dr2("tb1_H0001").ToString.Replace("'", "''") & "'" & " And " & "GYO" & " = " & (dr2("tb1_DIV") + 30), "") + 0
                    strInsSQL += ",0"
                    strInsSQL += "," & Refer2("HENY08WK2", "sum(H0044)", _
                    "NENDO = '" & dr2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr2("tb1_TCD") & " And " & "HCD" & " = " & dr2("tb1_HCD") & " And " & "H0001" & " = " & "'" & dr2("tb1_H0001").ToString.Replace("'", "''") & "'" & " And " & "GYO" & " = " & (dr2("tb1_DIV") + 30), "") + 0
                    strInsSQL += ",0"
                    ' H0017 is coerced to a number with + 0 and then written as a quoted literal
                    ' into H0047.
                    strInsSQL += ",'" & (dr2("tb1_H0017") + 0) & "'"
                    strInsSQL += "," & Refer2("HENY08WK2", "sum(H0048)", _
                    "NENDO = '" & dr2("tb1_NENDO") & "'" & " And " & "TCD" & " = " & dr2("tb1_TCD") & " And " & "HCD" & " = " & dr2("tb1_HCD") & " And " & "H0001" & " = " & "'" & dr2("tb1_H0001").ToString.Replace("'", "''") & "'" & " And " & "GYO" & " = " & (dr2("tb1_DIV") + 30), "") + 0
                    strInsSQL += ");"
                    Call db.ExecuteSql(strInsSQL)
                Loop
            End If

            flg = True
            Return flg
        Catch ex As Exception
            ' Prefixes the function name so the caller can tell which update step failed, while
            ' keeping the original exception as the inner one.
            Throw New Exception("H0703Z更212 " & ex.Message, ex)
        Finally
            ' Disposes the reader on success and on failure alike, including when the SELECT
            ' itself failed and dr2 is still Nothing.
            If dr2 IsNot Nothing Then dr2.Dispose()

        End Try

    End Function
End Class
