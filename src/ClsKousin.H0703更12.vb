' Copies data from the HENY08WK work table into numbered column slots of HENY08031, for one NENDO
' and TCD. The rows come from a single HCD or from every HCD flagged SEL = 1 in 保険者マスタ. One join
' query reads the current tb1 values together with each matching tb2 row. One UPDATE per joined
' row is then built as text and run while the reader is still open. The tb2 DIV value picks the
' two-digit suffix of the H10xx columns that receives the tb2 data, so several work rows for one
' key fill different slots of the same HENY08031 row.
Imports System.Data.Odbc
Imports System.Net.Mail
Imports System.Net.Mime.MediaTypeNames
Imports System.Data.SqlClient
Imports System.Security.Cryptography


Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 chooses the scope. 0 limits the work to the HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 covers every
    ''' HCD whose 保険者マスタ row has SEL = 1. Any other value matches nothing, so no row is touched and
    ''' True is still returned. The function returns True on every normal finish, even when no rows
    ''' match, and reports every failure by throwing.
    ''' </summary>
    Public Function H0703更12(gikbn1 As Integer) As Boolean

        ' Declared outside the Try so the Finally block can reach it; it stays Nothing if the
        ' query call itself throws.
        Dim myReader As System.Data.Odbc.OdbcDataReader = Nothing
        Dim updSQL As String
        Dim mystrSQL As String
        Dim ret As Boolean = False

        ' Every column gets a tb1_ or tb2_ alias because both tables share NENDO, TCD, HCD and
        ' DIV, and the loop reads values only by these aliases.
        mystrSQL = "select "
        mystrSQL = mystrSQL & " tb1.PKSEQ as tb1_PKSEQ"
        mystrSQL = mystrSQL & ",tb1.NENDO as tb1_NENDO"
        mystrSQL = mystrSQL & ",tb1.TUKI as tb1_TUKI"
        mystrSQL = mystrSQL & ",tb1.TCD as tb1_TCD"
        mystrSQL = mystrSQL & ",tb1.HCD as tb1_HCD"
        mystrSQL = mystrSQL & ",tb1.DIV as tb1_DIV"
        mystrSQL = mystrSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        mystrSQL = mystrSQL & ",tb1.H0012 as tb1_H0012"
        mystrSQL = mystrSQL & ",tb1.H0016 as tb1_H0016"
        mystrSQL = mystrSQL & ",tb1.H0023 as tb1_H0023"
        mystrSQL = mystrSQL & ",tb1.H1021 as tb1_H1021"
        mystrSQL = mystrSQL & ",tb1.H1023 as tb1_H1023"
        mystrSQL = mystrSQL & ",tb1.H1031 as tb1_H1031"
        mystrSQL = mystrSQL & ",tb1.H1033 as tb1_H1033"
        mystrSQL = mystrSQL & ",tb1.H100101 as tb1_H100101"
        mystrSQL = mystrSQL & ",tb1.H100102 as tb1_H100102"
        mystrSQL = mystrSQL & ",tb1.H100103 as tb1_H100103"
        mystrSQL = mystrSQL & ",tb1.H100104 as tb1_H100104"
        mystrSQL = mystrSQL & ",tb1.H100105 as tb1_H100105"
        mystrSQL = mystrSQL & ",tb1.H100106 as tb1_H100106"
        mystrSQL = mystrSQL & ",tb1.H100107 as tb1_H100107"
        mystrSQL = mystrSQL & ",tb1.H100108 as tb1_H100108"
        mystrSQL = mystrSQL & ",tb1.H100109 as tb1_H100109"
        mystrSQL = mystrSQL & ",tb1.H100201 as tb1_H100201"
        mystrSQL = mystrSQL & ",tb1.H100202 as tb1_H100202"
        mystrSQL = mystrSQL & ",tb1.H100203 as tb1_H100203"
        mystrSQL = mystrSQL & ",tb1.H100204 as tb1_H100204"
        mystrSQL = mystrSQL & ",tb1.H100205 as tb1_H100205"
        mystrSQL = mystrSQL & ",tb1.H100206 as tb1_H100206"
        mystrSQL = mystrSQL & ",tb1.H100207 as tb1_H100207"
        mystrSQL = mystrSQL & ",tb1.H100208 as tb1_H100208"
        mystrSQL = mystrSQL & ",tb1.H100209 as tb1_H100209"
        mystrSQL = mystrSQL & ",tb1.H100301 as tb1_H100301"
        mystrSQL = mystrSQL & ",tb1.H100302 as tb1_H100302"
        mystrSQL = mystrSQL & ",tb1.H100303 as tb1_H100303"
        mystrSQL = mystrSQL & ",tb1.H100304 as tb1_H100304"
        mystrSQL = mystrSQL & ",tb1.H100305 as tb1_H100305"
        mystrSQL = mystrSQL & ",tb1.H100306 as tb1_H100306"
        mystrSQL = mystrSQL & ",tb1.H100307 as tb1_H100307"
        mystrSQL = mystrSQL & ",tb1.H100308 as tb1_H100308"
        mystrSQL = mystrSQL & ",tb1.H100309 as tb1_H100309"
        mystrSQL = mystrSQL & ",tb1.H100401 as tb1_H100401"
        mystrSQL = mystrSQL & ",tb1.H100402 as tb1_H100402"
        mystrSQL = mystrSQL & ",tb1.H100403 as tb1_H100403"
        mystrSQL = mystrSQL & ",tb1.H100404 as tb1_H100404"
        mystrSQL = mystrSQL & ",tb1.H100405 as tb1_H100405"
        mystrSQL = mystrSQL & ",tb1.H100406 as tb1_H100406"
        mystrSQL = mystrSQL & ",tb1.H100407 as tb1_H100407"
        mystrSQL = mystrSQL & ",tb1.H100408 as tb1_H100408"
        mystrSQL = mystrSQL & ",tb1.H100409 as tb1_H100409"
        mystrSQL = mystrSQL & ",tb1.H104001 as tb1_H104001"
        mystrSQL = mystrSQL & ",tb1.H104002 as tb1_H104002"
        mystrSQL = mystrSQL & ",tb1.H104003 as tb1_H104003"
        mystrSQL = mystrSQL & ",tb1.H104004 as tb1_H104004"
        mystrSQL = mystrSQL & ",tb1.H104005 as tb1_H104005"
        mystrSQL = mystrSQL & ",tb1.H104006 as tb1_H104006"
        mystrSQL = mystrSQL & ",tb1.H104007 as tb1_H104007"
        mystrSQL = mystrSQL & ",tb1.H104008 as tb1_H104008"
        mystrSQL = mystrSQL & ",tb1.H104009 as tb1_H104009"
        mystrSQL = mystrSQL & ",tb1.H104101 as tb1_H104101"
        mystrSQL = mystrSQL & ",tb1.H104102 as tb1_H104102"
        mystrSQL = mystrSQL & ",tb1.H104103 as tb1_H104103"
        mystrSQL = mystrSQL & ",tb1.H104104 as tb1_H104104"
        mystrSQL = mystrSQL & ",tb1.H104105 as tb1_H104105"
        mystrSQL = mystrSQL & ",tb1.H104106 as tb1_H104106"
        mystrSQL = mystrSQL & ",tb1.H104107 as tb1_H104107"
        mystrSQL = mystrSQL & ",tb1.H104108 as tb1_H104108"
        mystrSQL = mystrSQL & ",tb1.H104109 as tb1_H104109"
        mystrSQL = mystrSQL & ",tb1.H104301 as tb1_H104301"
        mystrSQL = mystrSQL & ",tb1.H104302 as tb1_H104302"
        mystrSQL = mystrSQL & ",tb1.H104303 as tb1_H104303"
        mystrSQL = mystrSQL & ",tb1.H104304 as tb1_H104304"
        mystrSQL = mystrSQL & ",tb1.H104305 as tb1_H104305"
        mystrSQL = mystrSQL & ",tb1.H104306 as tb1_H104306"
        mystrSQL = mystrSQL & ",tb1.H104307 as tb1_H104307"
        mystrSQL = mystrSQL & ",tb1.H104308 as tb1_H104308"
        mystrSQL = mystrSQL & ",tb1.H104309 as tb1_H104309"
        mystrSQL = mystrSQL & ",tb1.H104401 as tb1_H104401"
        mystrSQL = mystrSQL & ",tb1.H104402 as tb1_H104402"
        mystrSQL = mystrSQL & ",tb1.H104403 as tb1_H104403"
        mystrSQL = mystrSQL & ",tb1.H104404 as tb1_H104404"
        mystrSQL = mystrSQL & ",tb1.H104405 as tb1_H104405"
        mystrSQL = mystrSQL & ",tb1.H104406 as tb1_H104406"
        mystrSQL = mystrSQL & ",tb1.H104407 as tb1_H104407"
        mystrSQL = mystrSQL & ",tb1.H104408 as tb1_H104408"
        mystrSQL = mystrSQL & ",tb1.H104409 as tb1_H104409"
        mystrSQL = mystrSQL & ",tb1.H104601 as tb1_H104601"
        mystrSQL = mystrSQL & ",tb1.H104602 as tb1_H104602"
        mystrSQL = mystrSQL & ",tb1.H104603 as tb1_H104603"
        mystrSQL = mystrSQL & ",tb1.H104604 as tb1_H104604"
        mystrSQL = mystrSQL & ",tb1.H104605 as tb1_H104605"
        mystrSQL = mystrSQL & ",tb1.H104606 as tb1_H104606"
        mystrSQL = mystrSQL & ",tb1.H104607 as tb1_H104607"
        mystrSQL = mystrSQL & ",tb1.H104608 as tb1_H104608"
        mystrSQL = mystrSQL & ",tb1.H104609 as tb1_H104609"
        mystrSQL = mystrSQL & ",tb1.H104701 as tb1_H104701"
        mystrSQL = mystrSQL & ",tb1.H104702 as tb1_H104702"
        mystrSQL = mystrSQL & ",tb1.H104703 as tb1_H104703"
        mystrSQL = mystrSQL & ",tb1.H104704 as tb1_H104704"
        mystrSQL = mystrSQL & ",tb1.H104705 as tb1_H104705"
        mystrSQL = mystrSQL & ",tb1.H104706 as tb1_H104706"
        mystrSQL = mystrSQL & ",tb1.H104707 as tb1_H104707"
        mystrSQL = mystrSQL & ",tb1.H104708 as tb1_H104708"
        mystrSQL = mystrSQL & ",tb1.H104709 as tb1_H104709"
        mystrSQL = mystrSQL & ",tb1.H104801 as tb1_H104801"
        mystrSQL = mystrSQL & ",tb1.H104802 as tb1_H104802"
        mystrSQL = mystrSQL & ",tb1.H104803 as tb1_H104803"
        mystrSQL = mystrSQL & ",tb1.H104804 as tb1_H104804"
        mystrSQL = mystrSQL & ",tb1.H104805 as tb1_H104805"
        mystrSQL = mystrSQL & ",tb1.H104806 as tb1_H104806"
        mystrSQL = mystrSQL & ",tb1.H104807 as tb1_H104807"
        mystrSQL = mystrSQL & ",tb1.H104808 as tb1_H104808"
        mystrSQL = mystrSQL & ",tb1.H104809 as tb1_H104809"
        mystrSQL = mystrSQL & ",tb1.H104901 as tb1_H104901"
        mystrSQL = mystrSQL & ",tb1.H104902 as tb1_H104902"
        mystrSQL = mystrSQL & ",tb1.H104903 as tb1_H104903"
        mystrSQL = mystrSQL & ",tb1.H104904 as tb1_H104904"
        mystrSQL = mystrSQL & ",tb1.H104905 as tb1_H104905"
        mystrSQL = mystrSQL & ",tb1.H104906 as tb1_H104906"
        mystrSQL = mystrSQL & ",tb1.H104907 as tb1_H104907"
        mystrSQL = mystrSQL & ",tb1.H104908 as tb1_H104908"
        mystrSQL = mystrSQL & ",tb1.H104909 as tb1_H104909"
        mystrSQL = mystrSQL & ",tb1.H1171 as tb1_H1171"
        mystrSQL = mystrSQL & ",tb1.H1173 as tb1_H1173"
        mystrSQL = mystrSQL & ",tb1.H1174 as tb1_H1174"
        mystrSQL = mystrSQL & ",tb1.H1177 as tb1_H1177"
        mystrSQL = mystrSQL & ",tb1.H1178 as tb1_H1178"
        mystrSQL = mystrSQL & ",tb1.H1179 as tb1_H1179"
        mystrSQL = mystrSQL & ",tb1.H1181 as tb1_H1181"
        mystrSQL = mystrSQL & ",tb1.H1183 as tb1_H1183"
        mystrSQL = mystrSQL & ",tb1.H1184 as tb1_H1184"
        mystrSQL = mystrSQL & ",tb1.H1187 as tb1_H1187"
        mystrSQL = mystrSQL & ",tb1.H1188 as tb1_H1188"
        mystrSQL = mystrSQL & ",tb1.H1189 as tb1_H1189"
        ' tb2 supplies DIV, which picks the target slot, and the nine values copied into that
        ' slot.
        mystrSQL = mystrSQL & ",tb2.DIV as tb2_DIV"
        mystrSQL = mystrSQL & ",tb2.H0001 as tb2_H0001"
        mystrSQL = mystrSQL & ",tb2.H0002 as tb2_H0002"
        mystrSQL = mystrSQL & ",tb2.H0003 as tb2_H0003"
        mystrSQL = mystrSQL & ",tb2.H0004 as tb2_H0004"
        mystrSQL = mystrSQL & ",tb2.H0040 as tb2_H0040"
        mystrSQL = mystrSQL & ",tb2.H0042 as tb2_H0042"
        mystrSQL = mystrSQL & ",tb2.H0044 as tb2_H0044"
        mystrSQL = mystrSQL & ",tb2.H0047 as tb2_H0047"
        mystrSQL = mystrSQL & ",tb2.H0048 as tb2_H0048"
        mystrSQL = mystrSQL & " from HENY08031 as tb1"
        ' The inner join yields one result row per HENY08WK row, so a HENY08031 row with several
        ' work rows appears several times, once per tb2 row.
        mystrSQL = mystrSQL & " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' The scope test runs in SQL with gikbn1 embedded as a literal. With 0 the clause reads
        ' (tb1.HCD = n and 0 = 0) or (... and 0 = 1), so only the HCD match counts. With 1 the
        ' first branch is false and the SEL = 1 subquery decides. tb2.DIV <= 9 keeps the suffix at
        ' or below 09, the highest slot listed for tb1 above. NENDO is compared as quoted text,
        ' while TCD and HCD are compared as bare numbers.
        mystrSQL = mystrSQL & " " _
            & " where tb1.NENDO =  '" _
            & gﾈﾝﾄﾞ _
            & "' " _
            & " and" & " " _
            & " tb1.TCD =  " _
            & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
            & " " _
            & " and" & " " _
            & " (" _
            & "(tb1.HCD =  " _
            & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
            & "  and  " _
            & " " _
            & gikbn1.ToString _
            & " = 0)" _
            & " or (" _
            & " (select SEL from 保険者マスタ where  TCD = tb1.TCD " _
            & " and " _
            & " HCD = tb1.HCD) " _
            & " = 1" _
            & "  and  " _
            & " " _
            & gikbn1.ToString _
            & "= 1))" _
            & " and" & " " _
            & " tb1.NENDO = tb2.NENDO " _
            & " and" & " " _
            & " tb1.TCD = tb2.TCD " _
            & " and" & " " _
            & " tb1.HCD = tb2.HCD and tb2.DIV <= 9"

        Try
            myReader = db.ExecuteSql2(mystrSQL)

            ' When nothing matches, the loop is skipped and the method still reports success.
            If myReader.HasRows Then
                While (myReader.Read())

                    ' Each UPDATE writes the key and non-slot columns back with the values just
                    ' read from the same row, so only the DIV slot columns receive data that
                    ' differs.
                    updSQL = "UPDATE HENY08031 SET "
                    ' Text values are concatenated with an empty string to get a string, then
                    ' single quotes are doubled so the value stays inside its SQL literal. Numeric
                    ' columns are inserted as their plain text.
                    updSQL += " NENDO =  '" & Replace(myReader("tb1_NENDO") & "", "'", "''") & "'"
                    updSQL += ",TCD =  " & myReader("tb1_TCD")
                    updSQL += ",HCD =  " & myReader("tb1_HCD")
                    updSQL += ",DIV =  " & myReader("tb1_DIV")
                    updSQL += ",CHKKEY =  '" & Replace(myReader("tb1_CHKKEY") & "", "'", "''") & "'"
                    updSQL += ",H0012 =  " & myReader("tb1_H0012")
                    updSQL += ",H0016 =  " & myReader("tb1_H0016")
                    updSQL += ",H0023 =  " & myReader("tb1_H0023")
                    updSQL += ",H1021 =  " & myReader("tb1_H1021")
                    updSQL += ",H1023 =  " & myReader("tb1_H1023")
                    updSQL += ",H1031 =  " & myReader("tb1_H1031")
                    updSQL += ",H1033 =  " & myReader("tb1_H1033")
                    ' The d2 format builds the column names. For example, DIV 3 turns H1001 into
                    ' H100103 and H1047 into H104703.
                    Dim tb2_DIV As Integer = myReader("tb2_DIV")
                    ' H0001 to H0004 and H0040 are written as quoted text into the H1001xx to
                    ' H1004xx and H1040xx slots.
                    updSQL += ",H1001" & tb2_DIV.ToString("d2") & "='" & Replace(myReader("tb2_H0001") & "", "'", "''") & "'"
                    updSQL += ",H1002" & tb2_DIV.ToString("d2") & "='" & Replace(myReader("tb2_H0002") & "", "'", "''") & "'"
                    updSQL += ",H1003" & tb2_DIV.ToString("d2") & "='" & Replace(myReader("tb2_H0003") & "", "'", "''") & "'"
                    updSQL += ",H1004" & tb2_DIV.ToString("d2") & "='" & Replace(myReader("tb2_H0004") & "", "'", "''") & "'"
                    updSQL += ",H1040" & tb2_DIV.ToString("d2") & "='" & Replace(myReader("tb2_H0040") & "", "'", "''") & "'"
                    ' The remaining tb2 values are written unquoted and map by name: H0042 to
                    ' H1041xx, H0044 to H1043xx, H0047 to H1046xx, and H0048 to H1047xx.
                    updSQL += ",H1041" & tb2_DIV.ToString("d2") & "=" & myReader("tb2_H0042")
                    updSQL += ",H1043" & tb2_DIV.ToString("d2") & "=" & myReader("tb2_H0044")
                    updSQL += ",H1046" & tb2_DIV.ToString("d2") & "=" & myReader("tb2_H0047")
                    updSQL += ",H1047" & tb2_DIV.ToString("d2") & "=" & myReader("tb2_H0048")
                    updSQL += ",H1171 =  " & myReader("tb1_H1171")
                    updSQL += ",H1173 =  " & myReader("tb1_H1173")
                    updSQL += ",H1174 =  " & myReader("tb1_H1174")
                    updSQL += ",H1177 =  " & myReader("tb1_H1177")
                    updSQL += ",H1178 =  " & myReader("tb1_H1178")
                    updSQL += ",H1179 =  " & myReader("tb1_H1179")
                    updSQL += ",H1181 =  " & myReader("tb1_H1181")
                    updSQL += ",H1183 =  " & myReader("tb1_H1183")
                    updSQL += ",H1184 =  " & myReader("tb1_H1184")
                    updSQL += ",H1187 =  " & myReader("tb1_H1187")
                    updSQL += ",H1188 =  " & myReader("tb1_H1188")
                    updSQL += ",H1189 =  " & myReader("tb1_H1189")
                    ' PKSEQ targets the single HENY08031 row. If several tb2 rows for one key
                    ' share a DIV, the later UPDATE overwrites that slot, and the query has no
                    ' ORDER BY, so which one is later is not fixed.
                    updSQL += " where PKSEQ = " & myReader("tb1_PKSEQ") & ";"
                    ' Each UPDATE runs on its own while the reader is still open. This method
                    ' issues no rollback, so updates done before a failure stay in place as far as
                    ' this code is concerned.
                    Call db.ExecuteSql(updSQL)
                End While
            End If
            ' Reached only after every joined row has been updated without an exception.
            ret = True
        Catch ex As Exception
            ' Adds the method name to the front of the message and keeps the original as the inner
            ' exception, so callers see an exception rather than a False return.
            Throw New Exception("H0703更12 " & ex.Message, ex)
        Finally
            ' Runs on both success and failure, closing the reader after the loop or after an
            ' error partway through it.
            If myReader IsNot Nothing Then
                myReader.Dispose()
            End If
        End Try
        ' Any exception leaves through the Catch before this line, so at this point ret is always
        ' True.
        Return ret
    End Function

End Class
