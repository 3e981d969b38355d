' Copies per-DIV values from HENY08WK into HENY08002 for the year and area held in gﾈﾝﾄﾞ and
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. One SELECT joins each HENY08002 row to its HENY08WK rows on NENDO, TCD and HCD.
' Each joined row then becomes one UPDATE of the HENY08002 row keyed by PKSEQ. The DIV of the
' HENY08WK row picks which two-digit suffixed column set receives its H0001, H0002, H0003, H0004,
' H0040, H0042 and H0047 values. The reader stays open while the updates run through db, and it is
' disposed at the end.
Option Explicit On
Imports System.Web.Optimization
Imports System.Data.Odbc
Imports System
Imports System.Data.Common
Imports SELNETIX.KyuClass

Partial Public Class ClsKousin


    ''' <summary>
    ''' gikbn1 chooses the scope. A value of 0 limits the run to the single HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and
    ''' 1 takes every HCD of the TCD whose 保険者マスタ row has SEL = 1. Any other value matches no rows,
    ''' so nothing is updated and True is still returned.
    ''' </summary>
    Public Function H07更32(gikbn1 As Integer) As Boolean
        Dim HENY08002_reader As OdbcDataReader = Nothing
        ' Stays False until the loop has finished. Because the Catch rethrows, callers get either
        ' True or an exception, never False.
        H07更32 = False
        ' The selected columns are aliased with tb1_ or tb2_ so the reader can address columns
        ' with the same name in both tables, such as DIV, without ambiguity.
        Dim strSQL As String = "select "
        strSQL = strSQL & " tb1.PKSEQ as tb1_PKSEQ"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TUKI as tb1_TUKI"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.DIV as tb1_DIV"
        strSQL = strSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL = strSQL & ",tb1.H0023 as tb1_H0023"
        strSQL = strSQL & ",tb1.H3021 as tb1_H3021"
        strSQL = strSQL & ",tb1.H3022 as tb1_H3022"
        strSQL = strSQL & ",tb1.H3023 as tb1_H3023"
        strSQL = strSQL & ",tb1.H3031 as tb1_H3031"
        strSQL = strSQL & ",tb1.H3032 as tb1_H3032"
        strSQL = strSQL & ",tb1.H3033 as tb1_H3033"
        strSQL = strSQL & ",tb1.H300101 as tb1_H300101"
        strSQL = strSQL & ",tb1.H300102 as tb1_H300102"
        strSQL = strSQL & ",tb1.H300103 as tb1_H300103"
        strSQL = strSQL & ",tb1.H300104 as tb1_H300104"
        strSQL = strSQL & ",tb1.H300105 as tb1_H300105"
        strSQL = strSQL & ",tb1.H300106 as tb1_H300106"
        strSQL = strSQL & ",tb1.H300107 as tb1_H300107"
        strSQL = strSQL & ",tb1.H300108 as tb1_H300108"
        strSQL = strSQL & ",tb1.H300109 as tb1_H300109"
        strSQL = strSQL & ",tb1.H300201 as tb1_H300201"
        strSQL = strSQL & ",tb1.H300202 as tb1_H300202"
        strSQL = strSQL & ",tb1.H300203 as tb1_H300203"
        strSQL = strSQL & ",tb1.H300204 as tb1_H300204"
        strSQL = strSQL & ",tb1.H300205 as tb1_H300205"
        strSQL = strSQL & ",tb1.H300206 as tb1_H300206"
        strSQL = strSQL & ",tb1.H300207 as tb1_H300207"
        strSQL = strSQL & ",tb1.H300208 as tb1_H300208"
        strSQL = strSQL & ",tb1.H300209 as tb1_H300209"
        strSQL = strSQL & ",tb1.H300301 as tb1_H300301"
        strSQL = strSQL & ",tb1.H300302 as tb1_H300302"
        strSQL = strSQL & ",tb1.H300303 as tb1_H300303"
        strSQL = strSQL & ",tb1.H300304 as tb1_H300304"
        strSQL = strSQL & ",tb1.H300305 as tb1_H300305"
        strSQL = strSQL & ",tb1.H300306 as tb1_H300306"
        strSQL = strSQL & ",tb1.H300307 as tb1_H300307"
        strSQL = strSQL & ",tb1.H300308 as tb1_H300308"
        strSQL = strSQL & ",tb1.H300309 as tb1_H300309"
        strSQL = strSQL & ",tb1.H300401 as tb1_H300401"
        strSQL = strSQL & ",tb1.H300402 as tb1_H300402"
        strSQL = strSQL & ",tb1.H300403 as tb1_H300403"
        strSQL = strSQL & ",tb1.H300404 as tb1_H300404"
        strSQL = strSQL & ",tb1.H300405 as tb1_H300405"
        strSQL = strSQL & ",tb1.H300406 as tb1_H300406"
        strSQL = strSQL & ",tb1.H300407 as tb1_H300407"
        strSQL = strSQL & ",tb1.H300408 as tb1_H300408"
        strSQL = strSQL & ",tb1.H300409 as tb1_H300409"
        strSQL = strSQL & ",tb1.H304001 as tb1_H304001"
        strSQL = strSQL & ",tb1.H304002 as tb1_H304002"
        strSQL = strSQL & ",tb1.H304003 as tb1_H304003"
        strSQL = strSQL & ",tb1.H304004 as tb1_H304004"
        strSQL = strSQL & ",tb1.H304005 as tb1_H304005"
        strSQL = strSQL & ",tb1.H304006 as tb1_H304006"
        strSQL = strSQL & ",tb1.H304007 as tb1_H304007"
        strSQL = strSQL & ",tb1.H304008 as tb1_H304008"
        strSQL = strSQL & ",tb1.H304009 as tb1_H304009"
        strSQL = strSQL & ",tb1.H304101 as tb1_H304101"
        strSQL = strSQL & ",tb1.H304102 as tb1_H304102"
        strSQL = strSQL & ",tb1.H304103 as tb1_H304103"
        strSQL = strSQL & ",tb1.H304104 as tb1_H304104"
        strSQL = strSQL & ",tb1.H304105 as tb1_H304105"
        strSQL = strSQL & ",tb1.H304106 as tb1_H304106"
        strSQL = strSQL & ",tb1.H304107 as tb1_H304107"
        strSQL = strSQL & ",tb1.H304108 as tb1_H304108"
        strSQL = strSQL & ",tb1.H304109 as tb1_H304109"
        strSQL = strSQL & ",tb1.H304201 as tb1_H304201"
        strSQL = strSQL & ",tb1.H304202 as tb1_H304202"
        strSQL = strSQL & ",tb1.H304203 as tb1_H304203"
        strSQL = strSQL & ",tb1.H304204 as tb1_H304204"
        strSQL = strSQL & ",tb1.H304205 as tb1_H304205"
        strSQL = strSQL & ",tb1.H304206 as tb1_H304206"
        strSQL = strSQL & ",tb1.H304207 as tb1_H304207"
        strSQL = strSQL & ",tb1.H304208 as tb1_H304208"
        strSQL = strSQL & ",tb1.H304209 as tb1_H304209"
        strSQL = strSQL & ",tb1.H304301 as tb1_H304301"
        strSQL = strSQL & ",tb1.H304302 as tb1_H304302"
        strSQL = strSQL & ",tb1.H304303 as tb1_H304303"
        strSQL = strSQL & ",tb1.H304304 as tb1_H304304"
        strSQL = strSQL & ",tb1.H304305 as tb1_H304305"
        strSQL = strSQL & ",tb1.H304306 as tb1_H304306"
        strSQL = strSQL & ",tb1.H304307 as tb1_H304307"
        strSQL = strSQL & ",tb1.H304308 as tb1_H304308"
        strSQL = strSQL & ",tb1.H304309 as tb1_H304309"
        strSQL = strSQL & ",tb1.H304401 as tb1_H304401"
        strSQL = strSQL & ",tb1.H304402 as tb1_H304402"
        strSQL = strSQL & ",tb1.H304403 as tb1_H304403"
        strSQL = strSQL & ",tb1.H304404 as tb1_H304404"
        strSQL = strSQL & ",tb1.H304405 as tb1_H304405"
        strSQL = strSQL & ",tb1.H304406 as tb1_H304406"
        strSQL = strSQL & ",tb1.H304407 as tb1_H304407"
        strSQL = strSQL & ",tb1.H304408 as tb1_H304408"
        strSQL = strSQL & ",tb1.H304409 as tb1_H304409"
        strSQL = strSQL & ",tb1.H304601 as tb1_H304601"
        strSQL = strSQL & ",tb1.H304602 as tb1_H304602"
        strSQL = strSQL & ",tb1.H304603 as tb1_H304603"
        strSQL = strSQL & ",tb1.H304604 as tb1_H304604"
        strSQL = strSQL & ",tb1.H304605 as tb1_H304605"
        strSQL = strSQL & ",tb1.H304606 as tb1_H304606"
        strSQL = strSQL & ",tb1.H304607 as tb1_H304607"
        strSQL = strSQL & ",tb1.H304608 as tb1_H304608"
        strSQL = strSQL & ",tb1.H304609 as tb1_H304609"
        strSQL = strSQL & ",tb1.H304701 as tb1_H304701"
        strSQL = strSQL & ",tb1.H304702 as tb1_H304702"
        strSQL = strSQL & ",tb1.H304703 as tb1_H304703"
        strSQL = strSQL & ",tb1.H304704 as tb1_H304704"
        strSQL = strSQL & ",tb1.H304705 as tb1_H304705"
        strSQL = strSQL & ",tb1.H304706 as tb1_H304706"
        strSQL = strSQL & ",tb1.H304707 as tb1_H304707"
        strSQL = strSQL & ",tb1.H304708 as tb1_H304708"
        strSQL = strSQL & ",tb1.H304709 as tb1_H304709"
        strSQL = strSQL & ",tb1.H304801 as tb1_H304801"
        strSQL = strSQL & ",tb1.H304802 as tb1_H304802"
        strSQL = strSQL & ",tb1.H304803 as tb1_H304803"
        strSQL = strSQL & ",tb1.H304804 as tb1_H304804"
        strSQL = strSQL & ",tb1.H304805 as tb1_H304805"
        strSQL = strSQL & ",tb1.H304806 as tb1_H304806"
        strSQL = strSQL & ",tb1.H304807 as tb1_H304807"
        strSQL = strSQL & ",tb1.H304808 as tb1_H304808"
        strSQL = strSQL & ",tb1.H304809 as tb1_H304809"
        strSQL = strSQL & ",tb1.H304901 as tb1_H304901"
        strSQL = strSQL & ",tb1.H304902 as tb1_H304902"
        strSQL = strSQL & ",tb1.H304903 as tb1_H304903"
        strSQL = strSQL & ",tb1.H304904 as tb1_H304904"
        strSQL = strSQL & ",tb1.H304905 as tb1_H304905"
        strSQL = strSQL & ",tb1.H304906 as tb1_H304906"
        strSQL = strSQL & ",tb1.H304907 as tb1_H304907"
        strSQL = strSQL & ",tb1.H304908 as tb1_H304908"
        strSQL = strSQL & ",tb1.H304909 as tb1_H304909"
        strSQL = strSQL & ",tb1.H3201 as tb1_H3201"
        strSQL = strSQL & ",tb1.H3203 as tb1_H3203"
        strSQL = strSQL & ",tb1.H3204 as tb1_H3204"
        strSQL = strSQL & ",tb1.H3207 as tb1_H3207"
        strSQL = strSQL & ",tb1.H3208 as tb1_H3208"
        strSQL = strSQL & ",tb1.H3209 as tb1_H3209"
        strSQL = strSQL & ",tb1.H3211 as tb1_H3211"
        strSQL = strSQL & ",tb1.H3213 as tb1_H3213"
        strSQL = strSQL & ",tb1.H3214 as tb1_H3214"
        strSQL = strSQL & ",tb1.H3217 as tb1_H3217"
        strSQL = strSQL & ",tb1.H3218 as tb1_H3218"
        strSQL = strSQL & ",tb1.H3219 as tb1_H3219"
        ' tb2.DIV is the slot number that later becomes the column suffix. tb1.DIV is the row's
        ' own value and is written back unchanged.
        strSQL = strSQL & ",tb2.DIV as tb2_DIV"
        strSQL = strSQL & ",tb2.H0001 as tb2_H0001"
        strSQL = strSQL & ",tb2.H0002 as tb2_H0002"
        strSQL = strSQL & ",tb2.H0003 as tb2_H0003"
        strSQL = strSQL & ",tb2.H0004 as tb2_H0004"
        strSQL = strSQL & ",tb2.H0040 as tb2_H0040"
        strSQL = strSQL & ",tb2.H0042 as tb2_H0042"
        strSQL = strSQL & ",tb2.H0047 as tb2_H0047"
        strSQL = strSQL & " from HENY08002 as tb1"
        ' The inner join yields one result row per matching HENY08WK row. For example, a HENY08002
        ' row with three HENY08WK rows of DIV 1, 2 and 5 is read three times and gets three
        ' UPDATEs, each filling a different slot.
        strSQL = strSQL & " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' gikbn1 is inserted as a literal, so the database sees a constant test such as 0 = 0 or 1
        ' = 0 that switches one branch of the OR on and the other off. With gikbn1 = 1, the
        ' subquery against 保険者マスタ must return a single SEL for each TCD and HCD. The DIV <= 9
        ' filter keeps the suffix at 09 or below, matching the highest suffix among the selected
        ' slot columns.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD)  = 1 " & " and " & "  " & gikbn1.ToString & "= 1))" & " and " & " tb1.NENDO = tb2.NENDO " & " and " & " tb1.TCD = tb2.TCD " & " and " & " tb1.HCD = tb2.HCD and tb2.DIV <= 9"
        Try
            'SQL実行
            HENY08002_reader = db.ExecuteSql2(strSQL)
            ' An empty result skips the loop entirely, and the method still reports success.
            If HENY08002_reader.HasRows = True Then
                '読込
                Do Until HENY08002_reader.Read = False
                    ' A fresh statement is built for every joined row. Fields are concatenated
                    ' directly: numeric ones without quotes, and NENDO and CHKKEY inside quotes.
                    Dim strUPD As String
                    strUPD = "UPDATE HENY08002 SET "
                    ' The key and fixed columns are written back with the values just read from
                    ' the same tb1 row, so they keep the values they had when selected.
                    strUPD += " NENDO =  '" & HENY08002_reader("tb1_NENDO") & "'"
                    strUPD += ",TCD =  " & HENY08002_reader("tb1_TCD")
                    strUPD += ",HCD =  " & HENY08002_reader("tb1_HCD")
                    strUPD += ",DIV =  " & HENY08002_reader("tb1_DIV")
                    strUPD += ",CHKKEY =  '" & HENY08002_reader("tb1_CHKKEY") & "'"
                    strUPD += ",H0023 =  " & HENY08002_reader("tb1_H0023")
                    strUPD += ",H3021 =  " & HENY08002_reader("tb1_H3021")
                    strUPD += ",H3022 =  " & HENY08002_reader("tb1_H3022")
                    strUPD += ",H3023 =  " & HENY08002_reader("tb1_H3023")
                    strUPD += ",H3031 =  " & HENY08002_reader("tb1_H3031")
                    strUPD += ",H3032 =  " & HENY08002_reader("tb1_H3032")
                    strUPD += ",H3033 =  " & HENY08002_reader("tb1_H3033")
                    ' Example: a tb2 DIV of 3 formats with "d2" as "03", giving target columns
                    ' H300103, H300203, H300303, H300403, H304003, H304103 and H304603.
                    Dim i As Integer = CType(HENY08002_reader("tb2_DIV"), Integer)
                    ' Each single quote in a text value is doubled so the value stays one SQL
                    ' string literal. A null column becomes an empty string because
                    ' DBNull.ToString returns "".
                    strUPD += ",H3001" & i.ToString("d2") & "='" & HENY08002_reader("tb2_H0001").ToString().Replace("'", "''") & "'"
                    strUPD += ",H3002" & i.ToString("d2") & "='" & HENY08002_reader("tb2_H0002").ToString().Replace("'", "''") & "'"
                    strUPD += ",H3003" & i.ToString("d2") & "='" & HENY08002_reader("tb2_H0003").ToString().Replace("'", "''") & "'"
                    strUPD += ",H3004" & i.ToString("d2") & "='" & HENY08002_reader("tb2_H0004").ToString().Replace("'", "''") & "'"
                    strUPD += ",H3040" & i.ToString("d2") & "='" & HENY08002_reader("tb2_H0040").ToString().Replace("'", "''") & "'"
                    ' The names are offset here: H0042 goes to the H3041 slot and H0047 to the
                    ' H3046 slot. Both values are concatenated unquoted, as numbers.
                    strUPD += ",H3041" & i.ToString("d2") & "=" & HENY08002_reader("tb2_H0042")
                    strUPD += ",H3046" & i.ToString("d2") & "=" & HENY08002_reader("tb2_H0047")
                    ' The H32xx columns are written back with the tb1 values read by the SELECT.
                    strUPD += ",H3201 =  " & HENY08002_reader("tb1_H3201")
                    strUPD += ",H3203 =  " & HENY08002_reader("tb1_H3203")
                    strUPD += ",H3204 =  " & HENY08002_reader("tb1_H3204")
                    strUPD += ",H3207 =  " & HENY08002_reader("tb1_H3207")
                    strUPD += ",H3208 =  " & HENY08002_reader("tb1_H3208")
                    strUPD += ",H3209 =  " & HENY08002_reader("tb1_H3209")
                    strUPD += ",H3211 =  " & HENY08002_reader("tb1_H3211")
                    strUPD += ",H3213 =  " & HENY08002_reader("tb1_H3213")
                    strUPD += ",H3214 =  " & HENY08002_reader("tb1_H3214")
                    strUPD += ",H3217 =  " & HENY08002_reader("tb1_H3217")
                    strUPD += ",H3218 =  " & HENY08002_reader("tb1_H3218")
                    strUPD += ",H3219 =  " & HENY08002_reader("tb1_H3219")
                    ' PKSEQ targets exactly the tb1 row this result row came from.
                    strUPD += " where PKSEQ = " & HENY08002_reader("tb1_PKSEQ") & ";"
                    ' Each UPDATE runs immediately while the reader is still positioned on the
                    ' row. Nothing in this method undoes updates already executed if a later one
                    ' fails.
                    db.ExecuteSql(strUPD)
                Loop
            End If
            H07更32 = True
        Catch ex As Exception
            ' The function name is prefixed to the message, and the original exception is kept as
            ' InnerException so the failing step can be traced.
            Throw New Exception("H07更32 " & ex.Message, ex)
        Finally
            ' Runs on success and on failure, so the reader is released even when an UPDATE
            ' throws. The Nothing check covers a failure inside ExecuteSql2 before the reader was
            ' assigned.
            If HENY08002_reader IsNot Nothing Then
                HENY08002_reader.Dispose()
            End If
        End Try
    End Function
End Class
