' Recomputes monthly and yearly figures in HENY02 rows from the GETUA0 table for the current year
' and prefecture code. A select picks the target rows. For each row, the twelve monthly values of
' two GETUA0 columns are fetched through Refer2. The rows are then summed into yearly totals,
' averaged over twelve and written back with one UPDATE per row. The shared values gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, db and cm must be set before the call.
Imports System.Data.Odbc
Imports System.Web.HttpContext
Imports System.Linq
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 chooses which rows are rebuilt: 0 targets only the row for gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1
    ''' targets every row whose 保険者マスタ entry has SEL = 1. Any other value makes both branches of the
    ''' filter false, so no row is touched and the function still returns True.
    ''' </summary>
    Public Function H02転(ByVal gikbn1 As Integer) As Boolean
        Dim MeisaiReader As OdbcDataReader = Nothing        '明細読込用         
        ' This default is never what the caller sees, because the Try block either reaches Return
        ' True or throws from the Catch.
        H02転 = False
        Dim sql As String
        sql = "select "
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & ",tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.CHKKEY as tb1_CHKKEY"
        sql = sql & ",tb1.H0011 as tb1_H0011"
        sql = sql & ",tb1.H0012 as tb1_H0012"
        sql = sql & ",tb1.H0021 as tb1_H0021"
        sql = sql & ",tb1.H0022 as tb1_H0022"
        sql = sql & ",tb1.H0031 as tb1_H0031"
        sql = sql & ",tb1.H0032 as tb1_H0032"
        sql = sql & ",tb1.H0041 as tb1_H0041"
        sql = sql & ",tb1.H0042 as tb1_H0042"
        sql = sql & ",tb1.H0051 as tb1_H0051"
        sql = sql & ",tb1.H0052 as tb1_H0052"
        sql = sql & ",tb1.H0061 as tb1_H0061"
        sql = sql & ",tb1.H0062 as tb1_H0062"
        sql = sql & ",tb1.H0071 as tb1_H0071"
        sql = sql & ",tb1.H0072 as tb1_H0072"
        sql = sql & ",tb1.H0081 as tb1_H0081"
        sql = sql & ",tb1.H0082 as tb1_H0082"
        sql = sql & ",tb1.H0091 as tb1_H0091"
        sql = sql & ",tb1.H0092 as tb1_H0092"
        sql = sql & ",tb1.H0101 as tb1_H0101"
        sql = sql & ",tb1.H0102 as tb1_H0102"
        sql = sql & ",tb1.H0111 as tb1_H0111"
        sql = sql & ",tb1.H0112 as tb1_H0112"
        sql = sql & ",tb1.H0121 as tb1_H0121"
        sql = sql & ",tb1.H0122 as tb1_H0122"
        sql = sql & ",tb1.H0131 as tb1_H0131"
        sql = sql & ",tb1.H0132 as tb1_H0132"
        sql = sql & ",tb1.H0141 as tb1_H0141"
        sql = sql & ",tb1.H0142 as tb1_H0142"
        sql = sql & " from HENY02 as tb1"
        ' NENDO is compared as a quoted string, while TCD and HCD are spliced in as bare numbers,
        ' so the shared values must hold text the database accepts in those forms.
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql = sql & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' The two OR branches are switched by comparing the literal gikbn1 with 0 or 1 inside the
        ' SQL. For example, with gikbn1 = 0 only the first branch can hold, and it requires HCD to
        ' equal gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.
        sql = sql & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        sql = sql & " and   " & gikbn1.ToString & " = 0) or ( "
        ' The scalar subquery looks up SEL for the same TCD and HCD as the row. If the master has
        ' no such entry, the result is NULL, the "= 1" test is not true, and the row is skipped.
        sql = sql & "(select SEL from 保険者マスタ where "
        sql = sql & " TCD = tb1.TCD  and "
        sql = sql & " HCD = tb1.HCD) "
        sql = sql & " = 1  and "
        sql = sql & "  " & gikbn1.ToString & "= 1)) "
        ' This inclusive HCD range applies to both branches, so a gﾎｹﾝｼｬﾊﾞﾝｼﾞｳ outside 300 to 887
        ' selects nothing, even with gikbn1 = 0.
        sql = sql & " and  tb1.HCD between 300 and 887 "
        Try
            ' The reader stays open for the whole loop and is released only in the Finally block.
            MeisaiReader = db.ExecuteSql2(sql)
            ' Each of these monthly working values is assigned on every row before use, so nothing
            ' carries over from the previous row.
            Dim wH0011 As Decimal        '2
            Dim wH0012 As Decimal        '3
            Dim wH0021 As Decimal        '4
            Dim wH0022 As Decimal        '5
            Dim wH0031 As Decimal        '6
            Dim wH0032 As Decimal        '7
            Dim wH0041 As Decimal        '8
            Dim wH0042 As Decimal        '9
            Dim wH0051 As Decimal        '10
            Dim wH0052 As Decimal        '11
            Dim wH0061 As Decimal        '12
            Dim wH0062 As Decimal        '13
            Dim wH0071 As Decimal        '14
            Dim wH0072 As Decimal        '15
            Dim wH0081 As Decimal        '16
            Dim wH0082 As Decimal        '17
            Dim wH0091 As Decimal        '18
            Dim wH0092 As Decimal        '19
            Dim wH0101 As Decimal        '20
            Dim wH0102 As Decimal        '21
            Dim wH0111 As Decimal        '22
            Dim wH0112 As Decimal        '23
            Dim wH0121 As Decimal        '24
            Dim wH0122 As Decimal        '25
            Dim wH0131 As Decimal        '0
            Dim wH0132 As Decimal        '0

            ' An empty result skips the loop entirely and counts as success.
            If MeisaiReader.HasRows Then
                Do While MeisaiReader.Read
                    ' The month key is built from the first four characters of NENDO plus a fixed
                    ' month and day. For example, NENDO "2023" gives '2023/01/01' here and
                    ' '2023/12/01' for December. A NENDO shorter than four characters makes
                    ' Substring throw, which ends in the Catch. G0A016 feeds the ...1 columns and
                    ' G0A113 feeds the ...2 columns for the same month.
                    wH0011 = Refer2("GETUA0", "G0A016", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/01/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0012 = Refer2("GETUA0", "G0A113", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/01/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0021 = Refer2("GETUA0", "G0A016", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/02/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0022 = Refer2("GETUA0", "G0A113", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/02/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0031 = Refer2("GETUA0", "G0A016", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/03/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0032 = Refer2("GETUA0", "G0A113", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/03/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0041 = Refer2("GETUA0", "G0A016", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/04/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0042 = Refer2("GETUA0", "G0A113", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/04/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0051 = Refer2("GETUA0", "G0A016", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/05/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0052 = Refer2("GETUA0", "G0A113", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/05/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0061 = Refer2("GETUA0", "G0A016", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/06/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0062 = Refer2("GETUA0", "G0A113", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/06/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0071 = Refer2("GETUA0", "G0A016", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/07/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0072 = Refer2("GETUA0", "G0A113", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/07/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0081 = Refer2("GETUA0", "G0A016", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/08/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0082 = Refer2("GETUA0", "G0A113", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/08/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0091 = Refer2("GETUA0", "G0A016", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/09/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0092 = Refer2("GETUA0", "G0A113", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/09/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0101 = Refer2("GETUA0", "G0A016", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/10/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0102 = Refer2("GETUA0", "G0A113", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/10/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0111 = Refer2("GETUA0", "G0A016", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/11/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0112 = Refer2("GETUA0", "G0A113", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/11/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0121 = Refer2("GETUA0", "G0A016", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/12/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    wH0122 = Refer2("GETUA0", "G0A113", "TUKI = '" & MeisaiReader("tb1_NENDO").ToString.Substring(0, 4) & "/12/01' And TCD = " & MeisaiReader("tb1_TCD") & " And " & "HCD" & " = " & MeisaiReader("tb1_HCD"), "")
                    ' The yearly totals are plain sums of the twelve monthly values just fetched.
                    ' For example, monthly values of 10 each give wH0131 = 120.
                    wH0131 = wH0011 + wH0021 + wH0031 + wH0041 + wH0051 + wH0061 + wH0071 + wH0081 + wH0091 + wH0101 + wH0111 + wH0121
                    wH0132 = wH0012 + wH0022 + wH0032 + wH0042 + wH0052 + wH0062 + wH0072 + wH0082 + wH0092 + wH0102 + wH0112 + wH0122
                    ' Every monthly, total and average column of the row is overwritten with
                    ' freshly computed values. The H columns read by the select are replaced, not
                    ' combined.
                    sql = "UPDATE HENY02 SET "
                    sql = sql & " H0011 =  " & wH0011
                    sql = sql & ",H0012 =  " & wH0012
                    sql = sql & ",H0021 =  " & wH0021
                    sql = sql & ",H0022 =  " & wH0022
                    sql = sql & ",H0031 =  " & wH0031
                    sql = sql & ",H0032 =  " & wH0032
                    sql = sql & ",H0041 =  " & wH0041
                    sql = sql & ",H0042 =  " & wH0042
                    sql = sql & ",H0051 =  " & wH0051
                    sql = sql & ",H0052 =  " & wH0052
                    sql = sql & ",H0061 =  " & wH0061
                    sql = sql & ",H0062 =  " & wH0062
                    sql = sql & ",H0071 =  " & wH0071
                    sql = sql & ",H0072 =  " & wH0072
                    sql = sql & ",H0081 =  " & wH0081
                    sql = sql & ",H0082 =  " & wH0082
                    sql = sql & ",H0091 =  " & wH0091
                    sql = sql & ",H0092 =  " & wH0092
                    sql = sql & ",H0101 =  " & wH0101
                    sql = sql & ",H0102 =  " & wH0102
                    sql = sql & ",H0111 =  " & wH0111
                    sql = sql & ",H0112 =  " & wH0112
                    sql = sql & ",H0121 =  " & wH0121
                    sql = sql & ",H0122 =  " & wH0122
                    sql = sql & ",H0131 =  " & wH0131
                    sql = sql & ",H0132 =  " & wH0132
                    ' The averages come from the new totals divided by 12, then cm.Round to zero
                    ' places with mode AwayFromZero. Example: a total of 100 gives 8.333… before
                    ' rounding.
                    sql = sql & ",H0141 =  " & cm.Round(wH0131 / 12, 0, MidpointRounding.AwayFromZero)
                    sql = sql & ",H0142 =  " & cm.Round(wH0132 / 12, 0, MidpointRounding.AwayFromZero)
                    ' The update targets the single row whose PKSEQ came from the reader, so each
                    ' selected row is written once, before the next row is read.
                    sql += " where PKSEQ = " & MeisaiReader("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sql)
                Loop
            End If
            ' This point is reached after all selected rows have been updated, or straight away
            ' when none matched.
            Return True

        Catch ex As Exception
            ' Any failure, whether from the select, a Refer2 lookup, Substring or an UPDATE, is
            ' rethrown with the method name prefixed to its message. The original exception is
            ' kept as InnerException.
            Throw New Exception("H02転 " & ex.Message, ex)
        Finally
            ' The Nothing check covers the case where ExecuteSql2 throws before the reader is
            ' assigned. On every other path, the reader is disposed whether the loop finished or
            ' failed.
            If MeisaiReader IsNot Nothing Then MeisaiReader.Dispose()
        End Try

    End Function

End Class
