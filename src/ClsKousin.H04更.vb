' Recomputes the subtotal and total columns of the HENY051 insurer compensation summary rows for
' the current year and prefecture, and writes them back one row at a time. H04更 selects the
' matching rows through db.ExecuteSql2 and reads columns 1 and 2 of groups 01–04 and 06–13. From
' those it derives column 3 of each group and the sums kept in groups 05, 14 and 15, then sends
' one UPDATE per row, keyed by PKSEQ, through db.ExecuteSql. Which rows are touched depends on
' gikbn1 and on the shared values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, which must be set before
' the call.
Imports System.Data.Odbc

Partial Public Class ClsKousin

#Region "クラスグローバル使用します"

#End Region

#Region "H04 保険者補てん集計更新"
    ''' <summary>
    ''' H04 保険者補てん集計更新
    ''' </summary>
    ''' <param name="gikbn1">機械区分1</param>
    Public Function H04更(gikbn1 As Integer) As Boolean
        ' The reader stays Nothing until the select succeeds, so the Finally block disposes it
        ' only if it was actually opened.
        Dim MyReader As OdbcDataReader = Nothing
        Dim sSql As String

        ' The result stays False until every row has been processed; on any error the function
        ' throws instead of returning False.
        H04更 = False

        '**********************************************************************
        '**　機能：H04 保険者補てん集計更新
        '**********************************************************************

        ''********************************************************************
        ''*　更新処理
        ''*
        'H04_保険者補てん集計テーブル
        sSql = "select "
        ' The key columns and all three columns of groups 01 to 15 are selected. Every amount
        ' column not read inside the loop is overwritten by the UPDATE below.
        sSql += " tb1.PKSEQ as tb1_PKSEQ"
        sSql += ",tb1.NENDO as tb1_NENDO"
        sSql += ",tb1.TUKI as tb1_TUKI"
        sSql += ",tb1.TCD as tb1_TCD"
        sSql += ",tb1.HCD as tb1_HCD"
        sSql += ",tb1.DIV as tb1_DIV"
        sSql += ",tb1.CHKKEY as tb1_CHKKEY"

        sSql += ",tb1.H0011 as tb1_H0011"
        sSql += ",tb1.H0012 as tb1_H0012"
        sSql += ",tb1.H0013 as tb1_H0013"

        sSql += ",tb1.H0021 as tb1_H0021"
        sSql += ",tb1.H0022 as tb1_H0022"
        sSql += ",tb1.H0023 as tb1_H0023"

        sSql += ",tb1.H0031 as tb1_H0031"
        sSql += ",tb1.H0032 as tb1_H0032"
        sSql += ",tb1.H0033 as tb1_H0033"

        sSql += ",tb1.H0041 as tb1_H0041"
        sSql += ",tb1.H0042 as tb1_H0042"
        sSql += ",tb1.H0043 as tb1_H0043"

        sSql += ",tb1.H0051 as tb1_H0051"
        sSql += ",tb1.H0052 as tb1_H0052"
        sSql += ",tb1.H0053 as tb1_H0053"

        sSql += ",tb1.H0061 as tb1_H0061"
        sSql += ",tb1.H0062 as tb1_H0062"
        sSql += ",tb1.H0063 as tb1_H0063"

        sSql += ",tb1.H0071 as tb1_H0071"
        sSql += ",tb1.H0072 as tb1_H0072"
        sSql += ",tb1.H0073 as tb1_H0073"

        sSql += ",tb1.H0081 as tb1_H0081"
        sSql += ",tb1.H0082 as tb1_H0082"
        sSql += ",tb1.H0083 as tb1_H0083"

        sSql += ",tb1.H0091 as tb1_H0091"
        sSql += ",tb1.H0092 as tb1_H0092"
        sSql += ",tb1.H0093 as tb1_H0093"

        sSql += ",tb1.H0101 as tb1_H0101"
        sSql += ",tb1.H0102 as tb1_H0102"
        sSql += ",tb1.H0103 as tb1_H0103"

        sSql += ",tb1.H0111 as tb1_H0111"
        sSql += ",tb1.H0112 as tb1_H0112"
        sSql += ",tb1.H0113 as tb1_H0113"

        sSql += ",tb1.H0121 as tb1_H0121"
        sSql += ",tb1.H0122 as tb1_H0122"
        sSql += ",tb1.H0123 as tb1_H0123"

        sSql += ",tb1.H0131 as tb1_H0131"
        sSql += ",tb1.H0132 as tb1_H0132"
        sSql += ",tb1.H0133 as tb1_H0133"

        sSql += ",tb1.H0141 as tb1_H0141"
        sSql += ",tb1.H0142 as tb1_H0142"
        sSql += ",tb1.H0143 as tb1_H0143"

        sSql += ",tb1.H0151 as tb1_H0151"
        sSql += ",tb1.H0152 as tb1_H0152"
        sSql += ",tb1.H0153 as tb1_H0153"

        sSql += " from HENY051 as tb1"

        ' gikbn1 chooses the rows. With 0, only the single insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is used. With 1,
        ' every insurer of the prefecture whose 保険者マスタ SEL flag is 1 is used. Any other value
        ' matches neither branch, so no row is read and the function still returns True. In every
        ' case HCD must lie between 300 and 887. gﾈﾝﾄﾞ is quoted as text, while the codes are
        ' compared as numbers.
        sSql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                                            & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " _
                                            & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " _
                                            & " and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where " _
                                            & " TCD = tb1.TCD " _
                                            & " and  HCD = tb1.HCD)  = 1 " _
                                            & " and   " & gikbn1.ToString() & "= 1)) " _
                                            & " and  tb1.HCD between 300 and 887 "

        Try
            MyReader = db.ExecuteSql2(sSql)
            ' When no row matches, nothing is updated and the function returns True.
            If MyReader.HasRows() Then
                '読込データの保持
                Do Until MyReader.Read = False
                    '更新判断用
                    Dim sH0011 As Decimal = CType(MyReader("tb1_H0011"), Decimal)
                    ' CType on a NULL column throws, so any NULL among these amounts ends the loop
                    ' through the Catch block.
                    Dim sH0012 As Decimal = CType(MyReader("tb1_H0012"), Decimal)
                    Dim sH0021 As Decimal = CType(MyReader("tb1_H0021"), Decimal)
                    Dim sH0022 As Decimal = CType(MyReader("tb1_H0022"), Decimal)
                    Dim sH0031 As Decimal = CType(MyReader("tb1_H0031"), Decimal)
                    Dim sH0032 As Decimal = CType(MyReader("tb1_H0032"), Decimal)
                    Dim sH0041 As Decimal = CType(MyReader("tb1_H0041"), Decimal)
                    Dim sH0042 As Decimal = CType(MyReader("tb1_H0042"), Decimal)
                    Dim sH0061 As Decimal = CType(MyReader("tb1_H0061"), Decimal)
                    Dim sH0062 As Decimal = CType(MyReader("tb1_H0062"), Decimal)
                    Dim sH0071 As Decimal = CType(MyReader("tb1_H0071"), Decimal)
                    Dim sH0072 As Decimal = CType(MyReader("tb1_H0072"), Decimal)
                    Dim sH0081 As Decimal = CType(MyReader("tb1_H0081"), Decimal)
                    Dim sH0082 As Decimal = CType(MyReader("tb1_H0082"), Decimal)
                    Dim sH0091 As Decimal = CType(MyReader("tb1_H0091"), Decimal)
                    Dim sH0092 As Decimal = CType(MyReader("tb1_H0092"), Decimal)
                    Dim sH0101 As Decimal = CType(MyReader("tb1_H0101"), Decimal)
                    Dim sH0102 As Decimal = CType(MyReader("tb1_H0102"), Decimal)
                    Dim sH0111 As Decimal = CType(MyReader("tb1_H0111"), Decimal)
                    Dim sH0112 As Decimal = CType(MyReader("tb1_H0112"), Decimal)
                    Dim sH0121 As Decimal = CType(MyReader("tb1_H0121"), Decimal)
                    Dim sH0122 As Decimal = CType(MyReader("tb1_H0122"), Decimal)
                    Dim sH0131 As Decimal = CType(MyReader("tb1_H0131"), Decimal)
                    Dim sH0132 As Decimal = CType(MyReader("tb1_H0132"), Decimal)

                    ' Group 05 is the per-column subtotal of groups 01–04, and group 14 is the
                    ' subtotal of groups 06–13. For example, H0011=100, H0021=200, H0031=0 and
                    ' H0041=50 give H0051=350.
                    Dim sH0151 As Decimal = sH0011 + sH0021 + sH0031 + sH0041
                    Dim sH0152 As Decimal = sH0012 + sH0022 + sH0032 + sH0042
                    Dim sH0161 As Decimal = sH0061 + sH0071 + sH0081 + sH0091 + sH0101 + sH0111 + sH0121 + sH0131
                    Dim sH0162 As Decimal = sH0062 + sH0072 + sH0082 + sH0092 + sH0102 + sH0112 + sH0122 + sH0132

                    ' Group 15 is the grand total, group 05 plus group 14 for each column.
                    Dim sH0171 As Decimal = sH0151 + sH0161
                    Dim sH0172 As Decimal = sH0152 + sH0162

                    'H04_保険者補てん集計テーブル
                    sSql = "UPDATE HENY051 SET "
                    ' Because + binds tighter than &, each pair is added before it is appended. So
                    ' H0011=100 and H0012=50 write H0013 = 150, not the text 10050.
                    sSql += " H0013 =  " & sH0011 + sH0012 & ""
                    sSql += ",H0023 =  " & sH0021 + sH0022 & ""
                    sSql += ",H0033 =  " & sH0031 + sH0032 & ""
                    sSql += ",H0043 =  " & sH0041 + sH0042 & ""
                    sSql += ",H0051 =  " & sH0151 & ""
                    sSql += ",H0052 =  " & sH0152 & ""
                    ' Column 3 of groups 05, 14 and 15 is the sum of that group's columns 1 and 2,
                    ' the same rule used for the entered groups.
                    sSql += ",H0053 =  " & sH0151 + sH0152 & ""
                    sSql += ",H0063 =  " & sH0061 + sH0062 & ""
                    sSql += ",H0073 =  " & sH0071 + sH0072 & ""
                    sSql += ",H0083 =  " & sH0081 + sH0082 & ""
                    sSql += ",H0093 =  " & sH0091 + sH0092 & ""
                    sSql += ",H0103 =  " & sH0101 + sH0102 & ""
                    sSql += ",H0113 =  " & sH0111 + sH0112 & ""
                    sSql += ",H0123 =  " & sH0121 + sH0122 & ""
                    sSql += ",H0133 =  " & sH0131 + sH0132 & ""
                    sSql += ",H0141 =  " & sH0161 & ""
                    sSql += ",H0142 =  " & sH0162 & ""
                    sSql += ",H0143 =  " & sH0161 + sH0162 & ""
                    sSql += ",H0151 =  " & sH0171 & ""
                    sSql += ",H0152 =  " & sH0172 & ""
                    sSql += ",H0153 =  " & sH0171 + sH0172 & ""
                    ' PKSEQ comes from the row currently under the reader, so each UPDATE targets
                    ' the row whose amounts were just read.
                    sSql += " where PKSEQ = " & MyReader("tb1_PKSEQ") & ";"

                    ' One statement runs per row while the reader is still open.
                    db.ExecuteSql(sSql)
                Loop
            End If

            H04更 = True
        Catch ex As Exception
            ' The message is prefixed with the function name, and the original exception is kept
            ' as InnerException, so callers can see which update failed.
            Throw New Exception("H04更 " & ex.Message, ex)
        Finally
            ' This runs on both success and failure, releasing the reader even when an UPDATE
            ' throws partway through the loop.
            If MyReader IsNot Nothing Then MyReader.Dispose()
        End Try
    End Function
#End Region

End Class
