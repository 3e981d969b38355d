Imports System.Data.Odbc
Imports System.Net.Mail
Imports System.Net.Mime.MediaTypeNames
Imports System.Data.SqlClient
Imports System.Security.Cryptography


Partial Public Class ClsKousin

    ''' <summary>
    ''' Copies one fiscal year's work-table figures into the division columns of HENY08031 for one
    ''' prefecture. It covers either one insurer or all selected insurers. gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ,
    ''' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and db must be set before the call.
    ''' </summary>
    Public Function H0703更12(gikbn1 As Integer) As Boolean

        Dim myReader As System.Data.Odbc.OdbcDataReader = Nothing
        Dim F1 As String
        Dim mystrSQKL As String
        Dim ret As Boolean = False

        mystrSQKL = "select "
        mystrSQKL = mystrSQKL & " tb1.PKSEQ as tb1_PKSEQ"
        mystrSQKL = mystrSQKL & ",tb1.NENDO as tb1_NENDO"
        mystrSQKL = mystrSQKL & ",tb1.TUKI as tb1_TUKI"
        mystrSQKL = mystrSQKL & ",tb1.TCD as tb1_TCD"
        mystrSQKL = mystrSQKL & ",tb1.HCD as tb1_HCD"
        mystrSQKL = mystrSQKL & ",tb1.DIV as tb1_DIV"
        mystrSQKL = mystrSQKL & ",tb1.CHKKEY as tb1_CHKKEY"
        mystrSQKL = mystrSQKL & ",tb1.H0012 as tb1_H0012"
        mystrSQKL = mystrSQKL & ",tb1.H0016 as tb1_H0016"
        mystrSQKL = mystrSQKL & ",tb1.H0023 as tb1_H0023"
        mystrSQKL = mystrSQKL & ",tb1.H1021 as tb1_H1021"
        mystrSQKL = mystrSQKL & ",tb1.H1023 as tb1_H1023"
        mystrSQKL = mystrSQKL & ",tb1.H1031 as tb1_H1031"
        mystrSQKL = mystrSQKL & ",tb1.H1033 as tb1_H1033"
        mystrSQKL = mystrSQKL & ",tb1.H100101 as tb1_H100101"
        mystrSQKL = mystrSQKL & ",tb1.H100102 as tb1_H100102"
        mystrSQKL = mystrSQKL & ",tb1.H100103 as tb1_H100103"
        mystrSQKL = mystrSQKL & ",tb1.H100104 as tb1_H100104"
        mystrSQKL = mystrSQKL & ",tb1.H100105 as tb1_H100105"
        mystrSQKL = mystrSQKL & ",tb1.H100106 as tb1_H100106"
        mystrSQKL = mystrSQKL & ",tb1.H100107 as tb1_H100107"
        mystrSQKL = mystrSQKL & ",tb1.H100108 as tb1_H100108"
        mystrSQKL = mystrSQKL & ",tb1.H100109 as tb1_H100109"
        mystrSQKL = mystrSQKL & ",tb1.H100201 as tb1_H100201"
        mystrSQKL = mystrSQKL & ",tb1.H100202 as tb1_H100202"
        mystrSQKL = mystrSQKL & ",tb1.H100203 as tb1_H100203"
        mystrSQKL = mystrSQKL & ",tb1.H100204 as tb1_H100204"
        mystrSQKL = mystrSQKL & ",tb1.H100205 as tb1_H100205"
        mystrSQKL = mystrSQKL & ",tb1.H100206 as tb1_H100206"
        mystrSQKL = mystrSQKL & ",tb1.H100207 as tb1_H100207"
        mystrSQKL = mystrSQKL & ",tb1.H100208 as tb1_H100208"
        mystrSQKL = mystrSQKL & ",tb1.H100209 as tb1_H100209"
        mystrSQKL = mystrSQKL & ",tb1.H100301 as tb1_H100301"
        mystrSQKL = mystrSQKL & ",tb1.H100302 as tb1_H100302"
        mystrSQKL = mystrSQKL & ",tb1.H100303 as tb1_H100303"
        mystrSQKL = mystrSQKL & ",tb1.H100304 as tb1_H100304"
        mystrSQKL = mystrSQKL & ",tb1.H100305 as tb1_H100305"
        mystrSQKL = mystrSQKL & ",tb1.H100306 as tb1_H100306"
        mystrSQKL = mystrSQKL & ",tb1.H100307 as tb1_H100307"
        mystrSQKL = mystrSQKL & ",tb1.H100308 as tb1_H100308"
        mystrSQKL = mystrSQKL & ",tb1.H100309 as tb1_H100309"
        mystrSQKL = mystrSQKL & ",tb1.H100401 as tb1_H100401"
        mystrSQKL = mystrSQKL & ",tb1.H100402 as tb1_H100402"
        mystrSQKL = mystrSQKL & ",tb1.H100403 as tb1_H100403"
        mystrSQKL = mystrSQKL & ",tb1.H100404 as tb1_H100404"
        mystrSQKL = mystrSQKL & ",tb1.H100405 as tb1_H100405"
        mystrSQKL = mystrSQKL & ",tb1.H100406 as tb1_H100406"
        mystrSQKL = mystrSQKL & ",tb1.H100407 as tb1_H100407"
        mystrSQKL = mystrSQKL & ",tb1.H100408 as tb1_H100408"
        mystrSQKL = mystrSQKL & ",tb1.H100409 as tb1_H100409"
        mystrSQKL = mystrSQKL & ",tb1.H104001 as tb1_H104001"
        mystrSQKL = mystrSQKL & ",tb1.H104002 as tb1_H104002"
        mystrSQKL = mystrSQKL & ",tb1.H104003 as tb1_H104003"
        mystrSQKL = mystrSQKL & ",tb1.H104004 as tb1_H104004"
        mystrSQKL = mystrSQKL & ",tb1.H104005 as tb1_H104005"
        mystrSQKL = mystrSQKL & ",tb1.H104006 as tb1_H104006"
        mystrSQKL = mystrSQKL & ",tb1.H104007 as tb1_H104007"
        mystrSQKL = mystrSQKL & ",tb1.H104008 as tb1_H104008"
        mystrSQKL = mystrSQKL & ",tb1.H104009 as tb1_H104009"
        mystrSQKL = mystrSQKL & ",tb1.H104101 as tb1_H104101"
        mystrSQKL = mystrSQKL & ",tb1.H104102 as tb1_H104102"
        mystrSQKL = mystrSQKL & ",tb1.H104103 as tb1_H104103"
        mystrSQKL = mystrSQKL & ",tb1.H104104 as tb1_H104104"
        mystrSQKL = mystrSQKL & ",tb1.H104105 as tb1_H104105"
        mystrSQKL = mystrSQKL & ",tb1.H104106 as tb1_H104106"
        mystrSQKL = mystrSQKL & ",tb1.H104107 as tb1_H104107"
        mystrSQKL = mystrSQKL & ",tb1.H104108 as tb1_H104108"
        mystrSQKL = mystrSQKL & ",tb1.H104109 as tb1_H104109"
        mystrSQKL = mystrSQKL & ",tb1.H104301 as tb1_H104301"
        mystrSQKL = mystrSQKL & ",tb1.H104302 as tb1_H104302"
        mystrSQKL = mystrSQKL & ",tb1.H104303 as tb1_H104303"
        mystrSQKL = mystrSQKL & ",tb1.H104304 as tb1_H104304"
        mystrSQKL = mystrSQKL & ",tb1.H104305 as tb1_H104305"
        mystrSQKL = mystrSQKL & ",tb1.H104306 as tb1_H104306"
        mystrSQKL = mystrSQKL & ",tb1.H104307 as tb1_H104307"
        mystrSQKL = mystrSQKL & ",tb1.H104308 as tb1_H104308"
        mystrSQKL = mystrSQKL & ",tb1.H104309 as tb1_H104309"
        mystrSQKL = mystrSQKL & ",tb1.H104401 as tb1_H104401"
        mystrSQKL = mystrSQKL & ",tb1.H104402 as tb1_H104402"
        mystrSQKL = mystrSQKL & ",tb1.H104403 as tb1_H104403"
        mystrSQKL = mystrSQKL & ",tb1.H104404 as tb1_H104404"
        mystrSQKL = mystrSQKL & ",tb1.H104405 as tb1_H104405"
        mystrSQKL = mystrSQKL & ",tb1.H104406 as tb1_H104406"
        mystrSQKL = mystrSQKL & ",tb1.H104407 as tb1_H104407"
        mystrSQKL = mystrSQKL & ",tb1.H104408 as tb1_H104408"
        mystrSQKL = mystrSQKL & ",tb1.H104409 as tb1_H104409"
        mystrSQKL = mystrSQKL & ",tb1.H104601 as tb1_H104601"
        mystrSQKL = mystrSQKL & ",tb1.H104602 as tb1_H104602"
        mystrSQKL = mystrSQKL & ",tb1.H104603 as tb1_H104603"
        mystrSQKL = mystrSQKL & ",tb1.H104604 as tb1_H104604"
        mystrSQKL = mystrSQKL & ",tb1.H104605 as tb1_H104605"
        mystrSQKL = mystrSQKL & ",tb1.H104606 as tb1_H104606"
        mystrSQKL = mystrSQKL & ",tb1.H104607 as tb1_H104607"
        mystrSQKL = mystrSQKL & ",tb1.H104608 as tb1_H104608"
        mystrSQKL = mystrSQKL & ",tb1.H104609 as tb1_H104609"
        mystrSQKL = mystrSQKL & ",tb1.H104701 as tb1_H104701"
        mystrSQKL = mystrSQKL & ",tb1.H104702 as tb1_H104702"
        mystrSQKL = mystrSQKL & ",tb1.H104703 as tb1_H104703"
        mystrSQKL = mystrSQKL & ",tb1.H104704 as tb1_H104704"
        mystrSQKL = mystrSQKL & ",tb1.H104705 as tb1_H104705"
        mystrSQKL = mystrSQKL & ",tb1.H104706 as tb1_H104706"
        mystrSQKL = mystrSQKL & ",tb1.H104707 as tb1_H104707"
        mystrSQKL = mystrSQKL & ",tb1.H104708 as tb1_H104708"
        mystrSQKL = mystrSQKL & ",tb1.H104709 as tb1_H104709"
        mystrSQKL = mystrSQKL & ",tb1.H104801 as tb1_H104801"
        mystrSQKL = mystrSQKL & ",tb1.H104802 as tb1_H104802"
        mystrSQKL = mystrSQKL & ",tb1.H104803 as tb1_H104803"
        mystrSQKL = mystrSQKL & ",tb1.H104804 as tb1_H104804"
        mystrSQKL = mystrSQKL & ",tb1.H104805 as tb1_H104805"
        mystrSQKL = mystrSQKL & ",tb1.H104806 as tb1_H104806"
        mystrSQKL = mystrSQKL & ",tb1.H104807 as tb1_H104807"
        mystrSQKL = mystrSQKL & ",tb1.H104808 as tb1_H104808"
        mystrSQKL = mystrSQKL & ",tb1.H104809 as tb1_H104809"
        mystrSQKL = mystrSQKL & ",tb1.H104901 as tb1_H104901"
        mystrSQKL = mystrSQKL & ",tb1.H104902 as tb1_H104902"
        mystrSQKL = mystrSQKL & ",tb1.H104903 as tb1_H104903"
        mystrSQKL = mystrSQKL & ",tb1.H104904 as tb1_H104904"
        mystrSQKL = mystrSQKL & ",tb1.H104905 as tb1_H104905"
        mystrSQKL = mystrSQKL & ",tb1.H104906 as tb1_H104906"
        mystrSQKL = mystrSQKL & ",tb1.H104907 as tb1_H104907"
        mystrSQKL = mystrSQKL & ",tb1.H104908 as tb1_H104908"
        mystrSQKL = mystrSQKL & ",tb1.H104909 as tb1_H104909"
        mystrSQKL = mystrSQKL & ",tb1.H1171 as tb1_H1171"
        mystrSQKL = mystrSQKL & ",tb1.H1173 as tb1_H1173"
        mystrSQKL = mystrSQKL & ",tb1.H1174 as tb1_H1174"
        mystrSQKL = mystrSQKL & ",tb1.H1177 as tb1_H1177"
        mystrSQKL = mystrSQKL & ",tb1.H1178 as tb1_H1178"
        mystrSQKL = mystrSQKL & ",tb1.H1179 as tb1_H1179"
        mystrSQKL = mystrSQKL & ",tb1.H1181 as tb1_H1181"
        mystrSQKL = mystrSQKL & ",tb1.H1183 as tb1_H1183"
        mystrSQKL = mystrSQKL & ",tb1.H1184 as tb1_H1184"
        mystrSQKL = mystrSQKL & ",tb1.H1187 as tb1_H1187"
        mystrSQKL = mystrSQKL & ",tb1.H1188 as tb1_H1188"
        mystrSQKL = mystrSQKL & ",tb1.H1189 as tb1_H1189"
        mystrSQKL = mystrSQKL & ",tb2.DIV as tb2_DIV"
        mystrSQKL = mystrSQKL & ",tb2.H0001 as tb2_H0001"
        mystrSQKL = mystrSQKL & ",tb2.H0002 as tb2_H0002"
        mystrSQKL = mystrSQKL & ",tb2.H0003 as tb2_H0003"
        mystrSQKL = mystrSQKL & ",tb2.H0004 as tb2_H0004"
        mystrSQKL = mystrSQKL & ",tb2.H0040 as tb2_H0040"
        mystrSQKL = mystrSQKL & ",tb2.H0042 as tb2_H0042"
        mystrSQKL = mystrSQKL & ",tb2.H0044 as tb2_H0044"
        mystrSQKL = mystrSQKL & ",tb2.H0047 as tb2_H0047"
        mystrSQKL = mystrSQKL & ",tb2.H0048 as tb2_H0048"
        mystrSQKL = mystrSQKL & " from HENY08031 as tb1"
        mystrSQKL = mystrSQKL & " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' gikbn1 is written into the SQL as a literal. With 0, only the single insurer in
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ matches. With 1, every insurer whose master SEL is 1 matches and
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is ignored. Any other value matches no rows. The parameter hides the field
        ' of the same name, so the field is not read here.
        mystrSQKL = mystrSQKL & " " _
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
            myReader = db.ExecuteSql2(mystrSQKL)

            ' When no rows match, nothing is updated and the method still reports success.
            If myReader.HasRows Then
                While (myReader.Read())

                    ' Every non-division column is set back to the value just read from the same
                    ' row. So the only effective change is to the columns for this tb2 row's DIV.
                    ' A tb1 row joined to several tb2 rows is updated once per division.
                    F1 = "UPDATE HENY08031 SET "
                    ' Appending "" turns a DBNull into an empty string. Doubling single quotes
                    ' lets the value sit inside the quoted SQL literal.
                    F1 += " NENDO =  '" & Replace(myReader("tb1_NENDO") & "", "'", "''") & "'"
                    F1 += ",TCD =  " & myReader("tb1_TCD")
                    F1 += ",HCD =  " & myReader("tb1_HCD")
                    F1 += ",DIV =  " & myReader("tb1_DIV")
                    F1 += ",CHKKEY =  '" & Replace(myReader("tb1_CHKKEY") & "", "'", "''") & "'"
                    F1 += ",H0012 =  " & myReader("tb1_H0012")
                    F1 += ",H0016 =  " & myReader("tb1_H0016")
                    F1 += ",H0023 =  " & myReader("tb1_H0023")
                    F1 += ",H1021 =  " & myReader("tb1_H1021")
                    F1 += ",H1023 =  " & myReader("tb1_H1023")
                    F1 += ",H1031 =  " & myReader("tb1_H1031")
                    F1 += ",H1033 =  " & myReader("tb1_H1033")
                    Dim tb2_DIV As Integer = myReader("tb2_DIV")
                    ' tb2's DIV picks the target column set by its two-digit suffix. For example,
                    ' DIV 3 writes H100103, H100203 and so on. The query keeps DIV at 9 or below,
                    ' matching the 01–09 columns it reads.
                    F1 += ",H1001" & tb2_DIV.ToString("d2") & "='" & Replace(myReader("tb2_H0001") & "", "'", "''") & "'"
                    F1 += ",H1002" & tb2_DIV.ToString("d2") & "='" & Replace(myReader("tb2_H0002") & "", "'", "''") & "'"
                    F1 += ",H1003" & tb2_DIV.ToString("d2") & "='" & Replace(myReader("tb2_H0003") & "", "'", "''") & "'"
                    F1 += ",H1004" & tb2_DIV.ToString("d2") & "='" & Replace(myReader("tb2_H0004") & "", "'", "''") & "'"
                    F1 += ",H1040" & tb2_DIV.ToString("d2") & "='" & Replace(myReader("tb2_H0040") & "", "'", "''") & "'"
                    ' From here the source and target numbers no longer match one to one (H0042
                    ' goes to H1041, H0044 to H1043, H0047 to H1046, H0048 to H1047). These four
                    ' are written without quotes, unlike the five before them.
                    F1 += ",H1041" & tb2_DIV.ToString("d2") & "=" & myReader("tb2_H0042")
                    F1 += ",H1043" & tb2_DIV.ToString("d2") & "=" & myReader("tb2_H0044")
                    F1 += ",H1046" & tb2_DIV.ToString("d2") & "=" & myReader("tb2_H0047")
                    F1 += ",H1047" & tb2_DIV.ToString("d2") & "=" & myReader("tb2_H0048")
                    F1 += ",H1171 =  " & myReader("tb1_H1171")
                    F1 += ",H1173 =  " & myReader("tb1_H1173")
                    F1 += ",H1174 =  " & myReader("tb1_H1174")
                    F1 += ",H1177 =  " & myReader("tb1_H1177")
                    F1 += ",H1178 =  " & myReader("tb1_H1178")
                    F1 += ",H1179 =  " & myReader("tb1_H1179")
                    F1 += ",H1181 =  " & myReader("tb1_H1181")
                    F1 += ",H1183 =  " & myReader("tb1_H1183")
                    F1 += ",H1184 =  " & myReader("tb1_H1184")
                    F1 += ",H1187 =  " & myReader("tb1_H1187")
                    F1 += ",H1188 =  " & myReader("tb1_H1188")
                    F1 += ",H1189 =  " & myReader("tb1_H1189")
                    ' PKSEQ alone identifies the row, so NENDO, TCD and HCD set above do not
                    ' narrow the update.
                    F1 += " where PKSEQ = " & myReader("tb1_PKSEQ") & ";"
                    ' Each update runs while the reader is still open on the select.
                    Call db.ExecuteSql(F1)
                End While
            End If
            ' ret is set only after every row has been written. Any failure throws instead, so the
            ' function either returns True or does not return.
            ret = True
        Catch ex As Exception
            ' The method name is prefixed so the caller can tell which step failed. The original
            ' exception stays as the inner exception.
            Throw New Exception("H0703更12 " & ex.Message, ex)
        Finally
            ' The reader is released on both the success and the exception paths.
            If myReader IsNot Nothing Then
                myReader.Dispose()
            End If
        End Try
        Return ret
    End Function

End Class
