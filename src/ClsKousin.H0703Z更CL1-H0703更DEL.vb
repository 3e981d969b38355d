' Resets and renumbers rows in the HENY08 tables. H0703Z更CL1 reads the matching HENY08031A rows
' and writes each one back by PKSEQ, with some column groups blanked or zeroed and the rest kept.
' H0703更ST walks HENY08WK in a fixed sort order and renumbers DIV from 1 within each HCD group.
' H0703更DEL empties HENY08WK2. Each method builds its SQL by string concatenation, runs it through
' db, returns True on success and otherwise throws an exception prefixed with its own name. Option
' Strict Off is what lets reader values be concatenated into strings and compared with Integers
' without explicit conversion.
Option Strict Off
Imports System.Data.Odbc
Partial Public Class ClsKousin

    ''' <summary>
    ''' Clears the working columns of the selected HENY08031A rows. gikbn1 picks the filter: 0 keeps
    ''' only rows whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps rows whose 保険者マスタ entry for the same
    ''' TCD and HCD has SEL = 1. Any other value matches no rows, because each branch of the OR
    ''' needs gikbn1 to be exactly 0 or 1. The result is True when every selected row has been
    ''' rewritten, including when none matched.
    ''' </summary>
    Public Function H0703Z更CL1(ByVal gikbn1 As Integer) As Boolean
        Dim dr1 As OdbcDataReader = Nothing
        H0703Z更CL1 = False
        ' Every column is aliased with a tb1_ prefix, so the reader lookups below must use those
        ' aliased names, not the bare column names.
        Dim sql As String = "select "
        sql = sql & " tb1.PKSEQ as tb1_PKSEQ"
        sql = sql & ",tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TUKI as tb1_TUKI"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.DIV as tb1_DIV"
        sql = sql & ",tb1.H200101 as tb1_H200101"
        sql = sql & ",tb1.H200102 as tb1_H200102"
        sql = sql & ",tb1.H200103 as tb1_H200103"
        sql = sql & ",tb1.H200104 as tb1_H200104"
        sql = sql & ",tb1.H200105 as tb1_H200105"
        sql = sql & ",tb1.H200106 as tb1_H200106"
        sql = sql & ",tb1.H200107 as tb1_H200107"
        sql = sql & ",tb1.H200108 as tb1_H200108"
        sql = sql & ",tb1.H200109 as tb1_H200109"
        sql = sql & ",tb1.H200201 as tb1_H200201"
        sql = sql & ",tb1.H200202 as tb1_H200202"
        sql = sql & ",tb1.H200203 as tb1_H200203"
        sql = sql & ",tb1.H200204 as tb1_H200204"
        sql = sql & ",tb1.H200205 as tb1_H200205"
        sql = sql & ",tb1.H200206 as tb1_H200206"
        sql = sql & ",tb1.H200207 as tb1_H200207"
        sql = sql & ",tb1.H200208 as tb1_H200208"
        sql = sql & ",tb1.H200209 as tb1_H200209"
        sql = sql & ",tb1.H200301 as tb1_H200301"
        sql = sql & ",tb1.H200302 as tb1_H200302"
        sql = sql & ",tb1.H200303 as tb1_H200303"
        sql = sql & ",tb1.H200304 as tb1_H200304"
        sql = sql & ",tb1.H200305 as tb1_H200305"
        sql = sql & ",tb1.H200306 as tb1_H200306"
        sql = sql & ",tb1.H200307 as tb1_H200307"
        sql = sql & ",tb1.H200308 as tb1_H200308"
        sql = sql & ",tb1.H200309 as tb1_H200309"
        sql = sql & ",tb1.H200401 as tb1_H200401"
        sql = sql & ",tb1.H200402 as tb1_H200402"
        sql = sql & ",tb1.H200403 as tb1_H200403"
        sql = sql & ",tb1.H200404 as tb1_H200404"
        sql = sql & ",tb1.H200405 as tb1_H200405"
        sql = sql & ",tb1.H200406 as tb1_H200406"
        sql = sql & ",tb1.H200407 as tb1_H200407"
        sql = sql & ",tb1.H200408 as tb1_H200408"
        sql = sql & ",tb1.H200409 as tb1_H200409"
        sql = sql & ",tb1.H204001 as tb1_H204001"
        sql = sql & ",tb1.H204002 as tb1_H204002"
        sql = sql & ",tb1.H204003 as tb1_H204003"
        sql = sql & ",tb1.H204004 as tb1_H204004"
        sql = sql & ",tb1.H204005 as tb1_H204005"
        sql = sql & ",tb1.H204006 as tb1_H204006"
        sql = sql & ",tb1.H204007 as tb1_H204007"
        sql = sql & ",tb1.H204008 as tb1_H204008"
        sql = sql & ",tb1.H204009 as tb1_H204009"
        sql = sql & ",tb1.H204101 as tb1_H204101"
        sql = sql & ",tb1.H204102 as tb1_H204102"
        sql = sql & ",tb1.H204103 as tb1_H204103"
        sql = sql & ",tb1.H204104 as tb1_H204104"
        sql = sql & ",tb1.H204105 as tb1_H204105"
        sql = sql & ",tb1.H204106 as tb1_H204106"
        sql = sql & ",tb1.H204107 as tb1_H204107"
        sql = sql & ",tb1.H204108 as tb1_H204108"
        sql = sql & ",tb1.H204109 as tb1_H204109"
        sql = sql & ",tb1.H204301 as tb1_H204301"
        sql = sql & ",tb1.H204302 as tb1_H204302"
        sql = sql & ",tb1.H204303 as tb1_H204303"
        sql = sql & ",tb1.H204304 as tb1_H204304"
        sql = sql & ",tb1.H204305 as tb1_H204305"
        sql = sql & ",tb1.H204306 as tb1_H204306"
        sql = sql & ",tb1.H204307 as tb1_H204307"
        sql = sql & ",tb1.H204308 as tb1_H204308"
        sql = sql & ",tb1.H204309 as tb1_H204309"
        sql = sql & ",tb1.H204401 as tb1_H204401"
        sql = sql & ",tb1.H204402 as tb1_H204402"
        sql = sql & ",tb1.H204403 as tb1_H204403"
        sql = sql & ",tb1.H204404 as tb1_H204404"
        sql = sql & ",tb1.H204405 as tb1_H204405"
        sql = sql & ",tb1.H204406 as tb1_H204406"
        sql = sql & ",tb1.H204407 as tb1_H204407"
        sql = sql & ",tb1.H204408 as tb1_H204408"
        sql = sql & ",tb1.H204409 as tb1_H204409"
        sql = sql & ",tb1.H204601 as tb1_H204601"
        sql = sql & ",tb1.H204602 as tb1_H204602"
        sql = sql & ",tb1.H204603 as tb1_H204603"
        sql = sql & ",tb1.H204604 as tb1_H204604"
        sql = sql & ",tb1.H204605 as tb1_H204605"
        sql = sql & ",tb1.H204606 as tb1_H204606"
        sql = sql & ",tb1.H204607 as tb1_H204607"
        sql = sql & ",tb1.H204608 as tb1_H204608"
        sql = sql & ",tb1.H204609 as tb1_H204609"
        sql = sql & ",tb1.H204701 as tb1_H204701"
        sql = sql & ",tb1.H204702 as tb1_H204702"
        sql = sql & ",tb1.H204703 as tb1_H204703"
        sql = sql & ",tb1.H204704 as tb1_H204704"
        sql = sql & ",tb1.H204705 as tb1_H204705"
        sql = sql & ",tb1.H204706 as tb1_H204706"
        sql = sql & ",tb1.H204707 as tb1_H204707"
        sql = sql & ",tb1.H204708 as tb1_H204708"
        sql = sql & ",tb1.H204709 as tb1_H204709"
        sql = sql & ",tb1.H204801 as tb1_H204801"
        sql = sql & ",tb1.H204802 as tb1_H204802"
        sql = sql & ",tb1.H204803 as tb1_H204803"
        sql = sql & ",tb1.H204804 as tb1_H204804"
        sql = sql & ",tb1.H204805 as tb1_H204805"
        sql = sql & ",tb1.H204806 as tb1_H204806"
        sql = sql & ",tb1.H204807 as tb1_H204807"
        sql = sql & ",tb1.H204808 as tb1_H204808"
        sql = sql & ",tb1.H204809 as tb1_H204809"
        sql = sql & ",tb1.H204901 as tb1_H204901"
        sql = sql & ",tb1.H204902 as tb1_H204902"
        sql = sql & ",tb1.H204903 as tb1_H204903"
        sql = sql & ",tb1.H204904 as tb1_H204904"
        sql = sql & ",tb1.H204905 as tb1_H204905"
        sql = sql & ",tb1.H204906 as tb1_H204906"
        sql = sql & ",tb1.H204907 as tb1_H204907"
        sql = sql & ",tb1.H204908 as tb1_H204908"
        sql = sql & ",tb1.H204909 as tb1_H204909"
        sql = sql & " from HENY08031A as tb1"
        ' NENDO is compared as a quoted string, while TCD and HCD are compared as unquoted
        ' numbers, so these globals must hold values that form valid literals of those kinds.
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql = sql & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        ' gikbn1 is pasted into the SQL as a literal, which makes each OR branch a fixed switch.
        ' For example, with gikbn1 = 1 the first branch becomes "... and 1 = 0", which is always
        ' false, so only the SEL test decides; with 0 the second branch becomes "... and 0= 1" and
        ' only the HCD match decides.
        sql = sql & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " and   " & gikbn1.ToString() & " = 0)"
        ' The scalar subquery has to return at most one 保険者マスタ row per TCD/HCD pair. If there is
        ' no master row, the comparison is with NULL and is not true, so that row is left out in
        ' mode 1.
        sql = sql & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1)) "

        Try

            dr1 = db.ExecuteSql2(sql)
            ' When no rows match, the loop is skipped and the method still returns True.
            If dr1.HasRows Then

                While dr1.Read()
                    ' One UPDATE is issued per row read. NENDO, TCD, HCD and DIV are written back
                    ' with the values just read, so the key columns keep their values and only the
                    ' H columns change.
                    Dim sqlUp As String = "UPDATE HENY08031A SET "

                    ' NENDO is re-quoted as text, while TCD, HCD and DIV are inserted bare,
                    ' matching how the select filters compare them.
                    sqlUp = sqlUp & " NENDO =  '" & dr1("tb1_NENDO") & "'"
                    sqlUp = sqlUp & ",TCD =  " & dr1("tb1_TCD")
                    sqlUp = sqlUp & ",HCD =  " & dr1("tb1_HCD")
                    sqlUp = sqlUp & ",DIV =  " & dr1("tb1_DIV")
                    ' The H2001xx through H2004xx groups and the H2040xx group are set to the
                    ' empty string, so they are written as text columns.
                    sqlUp = sqlUp & ",H200101 =  ''"
                    sqlUp = sqlUp & ",H200102 =  ''"
                    sqlUp = sqlUp & ",H200103 =  ''"
                    sqlUp = sqlUp & ",H200104 =  ''"
                    sqlUp = sqlUp & ",H200105 =  ''"
                    sqlUp = sqlUp & ",H200106 =  ''"
                    sqlUp = sqlUp & ",H200107 =  ''"
                    sqlUp = sqlUp & ",H200108 =  ''"
                    sqlUp = sqlUp & ",H200109 =  ''"
                    sqlUp = sqlUp & ",H200201 =  ''"
                    sqlUp = sqlUp & ",H200202 =  ''"
                    sqlUp = sqlUp & ",H200203 =  ''"
                    sqlUp = sqlUp & ",H200204 =  ''"
                    sqlUp = sqlUp & ",H200205 =  ''"
                    sqlUp = sqlUp & ",H200206 =  ''"
                    sqlUp = sqlUp & ",H200207 =  ''"
                    sqlUp = sqlUp & ",H200208 =  ''"
                    sqlUp = sqlUp & ",H200209 =  ''"
                    sqlUp = sqlUp & ",H200301 =  ''"
                    sqlUp = sqlUp & ",H200302 =  ''"
                    sqlUp = sqlUp & ",H200303 =  ''"
                    sqlUp = sqlUp & ",H200304 =  ''"
                    sqlUp = sqlUp & ",H200305 =  ''"
                    sqlUp = sqlUp & ",H200306 =  ''"
                    sqlUp = sqlUp & ",H200307 =  ''"
                    sqlUp = sqlUp & ",H200308 =  ''"
                    sqlUp = sqlUp & ",H200309 =  ''"
                    sqlUp = sqlUp & ",H200401 =  ''"
                    sqlUp = sqlUp & ",H200402 =  ''"
                    sqlUp = sqlUp & ",H200403 =  ''"
                    sqlUp = sqlUp & ",H200404 =  ''"
                    sqlUp = sqlUp & ",H200405 =  ''"
                    sqlUp = sqlUp & ",H200406 =  ''"
                    sqlUp = sqlUp & ",H200407 =  ''"
                    sqlUp = sqlUp & ",H200408 =  ''"
                    sqlUp = sqlUp & ",H200409 =  ''"
                    sqlUp = sqlUp & ",H204001 =  ''"
                    sqlUp = sqlUp & ",H204002 =  ''"
                    sqlUp = sqlUp & ",H204003 =  ''"
                    sqlUp = sqlUp & ",H204004 =  ''"
                    sqlUp = sqlUp & ",H204005 =  ''"
                    sqlUp = sqlUp & ",H204006 =  ''"
                    sqlUp = sqlUp & ",H204007 =  ''"
                    sqlUp = sqlUp & ",H204008 =  ''"
                    sqlUp = sqlUp & ",H204009 =  ''"
                    ' H2041xx and H2043xx are zeroed as numbers; the trailing "& 0" concatenates
                    ' the digit 0 into the statement.
                    sqlUp = sqlUp & ",H204101 =  " & 0
                    sqlUp = sqlUp & ",H204102 =  " & 0
                    sqlUp = sqlUp & ",H204103 =  " & 0
                    sqlUp = sqlUp & ",H204104 =  " & 0
                    sqlUp = sqlUp & ",H204105 =  " & 0
                    sqlUp = sqlUp & ",H204106 =  " & 0
                    sqlUp = sqlUp & ",H204107 =  " & 0
                    sqlUp = sqlUp & ",H204108 =  " & 0
                    sqlUp = sqlUp & ",H204109 =  " & 0
                    sqlUp = sqlUp & ",H204301 =  " & 0
                    sqlUp = sqlUp & ",H204302 =  " & 0
                    sqlUp = sqlUp & ",H204303 =  " & 0
                    sqlUp = sqlUp & ",H204304 =  " & 0
                    sqlUp = sqlUp & ",H204305 =  " & 0
                    sqlUp = sqlUp & ",H204306 =  " & 0
                    sqlUp = sqlUp & ",H204307 =  " & 0
                    sqlUp = sqlUp & ",H204308 =  " & 0
                    sqlUp = sqlUp & ",H204309 =  " & 0
                    ' The H2044xx group is not cleared: each column is written back with its value
                    ' as read, inserted unquoted as a numeric literal.
                    sqlUp = sqlUp & ",H204401 =  " & dr1("tb1_H204401")
                    sqlUp = sqlUp & ",H204402 =  " & dr1("tb1_H204402")
                    sqlUp = sqlUp & ",H204403 =  " & dr1("tb1_H204403")
                    sqlUp = sqlUp & ",H204404 =  " & dr1("tb1_H204404")
                    sqlUp = sqlUp & ",H204405 =  " & dr1("tb1_H204405")
                    sqlUp = sqlUp & ",H204406 =  " & dr1("tb1_H204406")
                    sqlUp = sqlUp & ",H204407 =  " & dr1("tb1_H204407")
                    sqlUp = sqlUp & ",H204408 =  " & dr1("tb1_H204408")
                    sqlUp = sqlUp & ",H204409 =  " & dr1("tb1_H204409")
                    ' The H2046xx and H2047xx groups are zeroed in the same way as H2041xx and
                    ' H2043xx.
                    sqlUp = sqlUp & ",H204601 =  " & 0
                    sqlUp = sqlUp & ",H204602 =  " & 0
                    sqlUp = sqlUp & ",H204603 =  " & 0
                    sqlUp = sqlUp & ",H204604 =  " & 0
                    sqlUp = sqlUp & ",H204605 =  " & 0
                    sqlUp = sqlUp & ",H204606 =  " & 0
                    sqlUp = sqlUp & ",H204607 =  " & 0
                    sqlUp = sqlUp & ",H204608 =  " & 0
                    sqlUp = sqlUp & ",H204609 =  " & 0
                    sqlUp = sqlUp & ",H204701 =  " & 0
                    sqlUp = sqlUp & ",H204702 =  " & 0
                    sqlUp = sqlUp & ",H204703 =  " & 0
                    sqlUp = sqlUp & ",H204704 =  " & 0
                    sqlUp = sqlUp & ",H204705 =  " & 0
                    sqlUp = sqlUp & ",H204706 =  " & 0
                    sqlUp = sqlUp & ",H204707 =  " & 0
                    sqlUp = sqlUp & ",H204708 =  " & 0
                    sqlUp = sqlUp & ",H204709 =  " & 0
                    ' The H2048xx and H2049xx groups are copied back unchanged, like H2044xx, so
                    ' only the blanked and zeroed groups actually change.
                    sqlUp = sqlUp & ",H204801 =  " & dr1("tb1_H204801")
                    sqlUp = sqlUp & ",H204802 =  " & dr1("tb1_H204802")
                    sqlUp = sqlUp & ",H204803 =  " & dr1("tb1_H204803")
                    sqlUp = sqlUp & ",H204804 =  " & dr1("tb1_H204804")
                    sqlUp = sqlUp & ",H204805 =  " & dr1("tb1_H204805")
                    sqlUp = sqlUp & ",H204806 =  " & dr1("tb1_H204806")
                    sqlUp = sqlUp & ",H204807 =  " & dr1("tb1_H204807")
                    sqlUp = sqlUp & ",H204808 =  " & dr1("tb1_H204808")
                    sqlUp = sqlUp & ",H204809 =  " & dr1("tb1_H204809")
                    sqlUp = sqlUp & ",H204901 =  " & dr1("tb1_H204901")
                    sqlUp = sqlUp & ",H204902 =  " & dr1("tb1_H204902")
                    sqlUp = sqlUp & ",H204903 =  " & dr1("tb1_H204903")
                    sqlUp = sqlUp & ",H204904 =  " & dr1("tb1_H204904")
                    sqlUp = sqlUp & ",H204905 =  " & dr1("tb1_H204905")
                    sqlUp = sqlUp & ",H204906 =  " & dr1("tb1_H204906")
                    sqlUp = sqlUp & ",H204907 =  " & dr1("tb1_H204907")
                    sqlUp = sqlUp & ",H204908 =  " & dr1("tb1_H204908")
                    sqlUp = sqlUp & ",H204909 =  " & dr1("tb1_H204909")

                    ' The row is targeted by the PKSEQ read from this same reader row, so each
                    ' UPDATE applies to the row that supplied its values.
                    sqlUp = sqlUp & " where PKSEQ = " & dr1("tb1_PKSEQ") & ";"
                    db.ExecuteSql(sqlUp)
                End While

            End If
            Return (True)
        Catch ex As Exception
            ' The original exception is kept as the InnerException, and the message is prefixed
            ' with the method name so callers can see which step failed.
            Throw New Exception("H0703Z更CL1 " & ex.Message, ex)
        Finally
            ' The reader is disposed on both the success and the failure path, because the Finally
            ' block also runs after Return and after the rethrow.
            If Not (dr1 Is Nothing) Then
                dr1.Dispose()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Numbers the DIV column of HENY08WK from 1 upward within each HCD, following the sort order
    ''' of the query below, and writes each number back by CHKKEY.
    ''' </summary>
    Public Function H0703更ST() As Boolean
        Dim dr1 As OdbcDataReader = Nothing

        H0703更ST = False
        ' Although the name suggests a string, strPreHCD holds the previous row's HCD as an
        ' Integer. It starts at 0 and DIV starts at 0, so the first row gets DIV 1 either way: a
        ' new HCD resets DIV to 1, and an HCD of 0 takes the else branch and increments DIV from 0
        ' to 1.
        Dim strPreHCD As Integer = 0
        Dim DIV As Integer = 0
        Dim Dcnt As Integer = 0
        Dim sqlUpD As String

        Dim Sql As String = "select "
        Sql = Sql & " tb1.NENDO as tb1_NENDO"
        Sql = Sql & ",tb1.TCD as tb1_TCD"
        Sql = Sql & ",tb1.HCD as tb1_HCD"
        Sql = Sql & ",tb1.DIV as tb1_DIV"
        Sql = Sql & ",tb1.GYO as tb1_GYO"
        Sql = Sql & ",tb1.CHKKEY as tb1_CHKKEY"
        Sql = Sql & " from HENY08WK as tb1"
        ' The ORDER BY decides the numbering: rows are grouped by HCD, then ordered by H0042
        ' descending, then H0001, H0047 and GYO ascending. Changing this order changes which row
        ' gets which DIV.
        Sql = Sql & " order by tb1.HCD,tb1.H0042 desc,tb1.H0001,tb1.H0047,tb1.GYO;"

        Try
            dr1 = db.ExecuteSql2(Sql)
            If dr1.HasRows = True Then
                While dr1.Read()
                    ' HCD is compared with the last one seen, which relies on the late conversion
                    ' allowed by Option Strict Off. For example, HCD values 5, 5, 5, 7, 7 produce
                    ' DIV 1, 2, 3, 1, 2.
                    If strPreHCD <> dr1("tb1_HCD") Then
                        strPreHCD = dr1("tb1_HCD")
                        DIV = 1
                    Else
                        DIV += 1
                    End If

                    sqlUpD = "UPDATE HENY08WK SET "
                    sqlUpD = sqlUpD & " DIV =  " & DIV
                    ' The UPDATE matches on CHKKEY as a quoted string. If two rows share a CHKKEY,
                    ' each update hits both rows, and the last DIV written wins.
                    sqlUpD = sqlUpD & " where CHKKEY ='" & dr1("tb1_CHKKEY") & "';"

                    db.ExecuteSql(sqlUpD)


                End While
            End If

            ' Setting the return value and then calling Exit Function returns True, and the
            ' Finally block still disposes the reader.
            H0703更ST = True
            Exit Function
        Catch ex As Exception
            Throw New Exception("H0703更ST " & ex.Message, ex)
        Finally
            If Not (dr1 Is Nothing) Then
                dr1.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes every row of HENY08WK2, since the statement has no WHERE clause. Returns True if the
    ''' statement runs without error; otherwise it throws with the method name as a prefix.
    ''' </summary>
    Public Function H0703更DEL() As Boolean

        H0703更DEL = False
        Dim sqlDel As String = "  Delete From HENY08WK2 as tb1 "

        Try
            db.ExecuteSql(sqlDel)
            H0703更DEL = True
            Exit Function
        Catch ex As Exception
            ' There is no reader here, so no Finally block is needed; the catch only adds the
            ' method name and keeps the original exception as the inner one.
            Throw New Exception("H0703更DEL " & ex.Message, ex)
        End Try
    End Function


End Class
