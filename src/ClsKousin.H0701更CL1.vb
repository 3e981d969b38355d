Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' Fills in the header cells (NENDO, TCD, HCD, DIV) of every matching HENY08011 row and resets
    ''' all its detail cells. The fields gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must be set before
    ''' the call, because they go straight into the filter. Running it twice gives the same result:
    ''' rows are chosen by their keys, not by their contents, so the second run finds the same rows
    ''' and writes the same values again.
    ''' </summary>
    Public Function H0701更CL1(ByVal gikbn1 As Integer) As Boolean


        ' Declared before the Try so that the Finally block can see it. Starting at Nothing lets
        ' Finally skip Dispose when ExecuteSql2 throws before anything is assigned.
        Dim myReader1 As OdbcDataReader = Nothing
        ' Stays False only until the loop finishes. Any failure leaves through the Throw in the
        ' Catch block, so a caller never sees False returned.
        Dim RtnSNum As Boolean = False

        ' Holds the SELECT text, built by plain concatenation in this order: the column list, then
        ' the FROM clause, then the WHERE clause. Each piece must start with a space or a comma so
        ' it does not run into the piece before it.
        Dim HensyuSQL As String
        ' Rebuilt from scratch for every row inside the loop. The first assignment there throws
        ' away the previous row's statement, so no text carries over between rows.
        Dim UpSQL As String


        ' Each column is aliased with a tb1_ prefix, and the loop reads rows by those aliases. If
        ' an alias is renamed, the matching Item lookup must change with it, or it fails at run
        ' time.
        HensyuSQL = "select "
        ' The leading space separates this first alias from "select". Every later column starts
        ' with a comma instead. The list has 204 columns: six header columns plus 198 detail
        ' columns. Of these aliases, the loop below reads only tb1_PKSEQ, tb1_NENDO, tb1_TCD,
        ' tb1_HCD and tb1_DIV.
        HensyuSQL = HensyuSQL & " tb1.PKSEQ as tb1_PKSEQ"
        HensyuSQL = HensyuSQL & ",tb1.NENDO as tb1_NENDO"
        ' TUKI is selected with the header columns but does not appear in the UPDATE's SET list.
        ' Its stored value is therefore left as it is.
        HensyuSQL = HensyuSQL & ",tb1.TUKI as tb1_TUKI"
        HensyuSQL = HensyuSQL & ",tb1.TCD as tb1_TCD"
        HensyuSQL = HensyuSQL & ",tb1.HCD as tb1_HCD"
        HensyuSQL = HensyuSQL & ",tb1.DIV as tb1_DIV"
        ' The first-half code columns start here: four groups H1001 to H1004, then H1040, nine
        ' columns each, 45 in all. They are listed in the same order as the matching blanking
        ' lines in the UPDATE.
        HensyuSQL = HensyuSQL & ",tb1.H100101 as tb1_H100101"
        HensyuSQL = HensyuSQL & ",tb1.H100102 as tb1_H100102"
        HensyuSQL = HensyuSQL & ",tb1.H100103 as tb1_H100103"
        HensyuSQL = HensyuSQL & ",tb1.H100104 as tb1_H100104"
        HensyuSQL = HensyuSQL & ",tb1.H100105 as tb1_H100105"
        HensyuSQL = HensyuSQL & ",tb1.H100106 as tb1_H100106"
        HensyuSQL = HensyuSQL & ",tb1.H100107 as tb1_H100107"
        HensyuSQL = HensyuSQL & ",tb1.H100108 as tb1_H100108"
        HensyuSQL = HensyuSQL & ",tb1.H100109 as tb1_H100109"
        HensyuSQL = HensyuSQL & ",tb1.H100201 as tb1_H100201"
        HensyuSQL = HensyuSQL & ",tb1.H100202 as tb1_H100202"
        HensyuSQL = HensyuSQL & ",tb1.H100203 as tb1_H100203"
        HensyuSQL = HensyuSQL & ",tb1.H100204 as tb1_H100204"
        HensyuSQL = HensyuSQL & ",tb1.H100205 as tb1_H100205"
        HensyuSQL = HensyuSQL & ",tb1.H100206 as tb1_H100206"
        HensyuSQL = HensyuSQL & ",tb1.H100207 as tb1_H100207"
        HensyuSQL = HensyuSQL & ",tb1.H100208 as tb1_H100208"
        HensyuSQL = HensyuSQL & ",tb1.H100209 as tb1_H100209"
        HensyuSQL = HensyuSQL & ",tb1.H100301 as tb1_H100301"
        HensyuSQL = HensyuSQL & ",tb1.H100302 as tb1_H100302"
        HensyuSQL = HensyuSQL & ",tb1.H100303 as tb1_H100303"
        HensyuSQL = HensyuSQL & ",tb1.H100304 as tb1_H100304"
        HensyuSQL = HensyuSQL & ",tb1.H100305 as tb1_H100305"
        HensyuSQL = HensyuSQL & ",tb1.H100306 as tb1_H100306"
        HensyuSQL = HensyuSQL & ",tb1.H100307 as tb1_H100307"
        HensyuSQL = HensyuSQL & ",tb1.H100308 as tb1_H100308"
        HensyuSQL = HensyuSQL & ",tb1.H100309 as tb1_H100309"
        HensyuSQL = HensyuSQL & ",tb1.H100401 as tb1_H100401"
        HensyuSQL = HensyuSQL & ",tb1.H100402 as tb1_H100402"
        HensyuSQL = HensyuSQL & ",tb1.H100403 as tb1_H100403"
        HensyuSQL = HensyuSQL & ",tb1.H100404 as tb1_H100404"
        HensyuSQL = HensyuSQL & ",tb1.H100405 as tb1_H100405"
        HensyuSQL = HensyuSQL & ",tb1.H100406 as tb1_H100406"
        HensyuSQL = HensyuSQL & ",tb1.H100407 as tb1_H100407"
        HensyuSQL = HensyuSQL & ",tb1.H100408 as tb1_H100408"
        HensyuSQL = HensyuSQL & ",tb1.H100409 as tb1_H100409"
        ' H1040 closes the first-half code columns. The column after it, HGYO101, starts the
        ' first-half count columns.
        HensyuSQL = HensyuSQL & ",tb1.H104001 as tb1_H104001"
        HensyuSQL = HensyuSQL & ",tb1.H104002 as tb1_H104002"
        HensyuSQL = HensyuSQL & ",tb1.H104003 as tb1_H104003"
        HensyuSQL = HensyuSQL & ",tb1.H104004 as tb1_H104004"
        HensyuSQL = HensyuSQL & ",tb1.H104005 as tb1_H104005"
        HensyuSQL = HensyuSQL & ",tb1.H104006 as tb1_H104006"
        HensyuSQL = HensyuSQL & ",tb1.H104007 as tb1_H104007"
        HensyuSQL = HensyuSQL & ",tb1.H104008 as tb1_H104008"
        HensyuSQL = HensyuSQL & ",tb1.H104009 as tb1_H104009"
        ' The first-half count columns start here: HGYO1, then H1041, H1042, H1043, H1046 and
        ' H1047, six groups of nine, 54 columns in all.
        HensyuSQL = HensyuSQL & ",tb1.HGYO101 as tb1_HGYO101"
        HensyuSQL = HensyuSQL & ",tb1.HGYO102 as tb1_HGYO102"
        HensyuSQL = HensyuSQL & ",tb1.HGYO103 as tb1_HGYO103"
        HensyuSQL = HensyuSQL & ",tb1.HGYO104 as tb1_HGYO104"
        HensyuSQL = HensyuSQL & ",tb1.HGYO105 as tb1_HGYO105"
        HensyuSQL = HensyuSQL & ",tb1.HGYO106 as tb1_HGYO106"
        HensyuSQL = HensyuSQL & ",tb1.HGYO107 as tb1_HGYO107"
        HensyuSQL = HensyuSQL & ",tb1.HGYO108 as tb1_HGYO108"
        HensyuSQL = HensyuSQL & ",tb1.HGYO109 as tb1_HGYO109"
        HensyuSQL = HensyuSQL & ",tb1.H104101 as tb1_H104101"
        HensyuSQL = HensyuSQL & ",tb1.H104102 as tb1_H104102"
        HensyuSQL = HensyuSQL & ",tb1.H104103 as tb1_H104103"
        HensyuSQL = HensyuSQL & ",tb1.H104104 as tb1_H104104"
        HensyuSQL = HensyuSQL & ",tb1.H104105 as tb1_H104105"
        HensyuSQL = HensyuSQL & ",tb1.H104106 as tb1_H104106"
        HensyuSQL = HensyuSQL & ",tb1.H104107 as tb1_H104107"
        HensyuSQL = HensyuSQL & ",tb1.H104108 as tb1_H104108"
        HensyuSQL = HensyuSQL & ",tb1.H104109 as tb1_H104109"
        HensyuSQL = HensyuSQL & ",tb1.H104201 as tb1_H104201"
        HensyuSQL = HensyuSQL & ",tb1.H104202 as tb1_H104202"
        HensyuSQL = HensyuSQL & ",tb1.H104203 as tb1_H104203"
        HensyuSQL = HensyuSQL & ",tb1.H104204 as tb1_H104204"
        HensyuSQL = HensyuSQL & ",tb1.H104205 as tb1_H104205"
        HensyuSQL = HensyuSQL & ",tb1.H104206 as tb1_H104206"
        HensyuSQL = HensyuSQL & ",tb1.H104207 as tb1_H104207"
        HensyuSQL = HensyuSQL & ",tb1.H104208 as tb1_H104208"
        HensyuSQL = HensyuSQL & ",tb1.H104209 as tb1_H104209"
        HensyuSQL = HensyuSQL & ",tb1.H104301 as tb1_H104301"
        HensyuSQL = HensyuSQL & ",tb1.H104302 as tb1_H104302"
        HensyuSQL = HensyuSQL & ",tb1.H104303 as tb1_H104303"
        HensyuSQL = HensyuSQL & ",tb1.H104304 as tb1_H104304"
        HensyuSQL = HensyuSQL & ",tb1.H104305 as tb1_H104305"
        HensyuSQL = HensyuSQL & ",tb1.H104306 as tb1_H104306"
        HensyuSQL = HensyuSQL & ",tb1.H104307 as tb1_H104307"
        HensyuSQL = HensyuSQL & ",tb1.H104308 as tb1_H104308"
        HensyuSQL = HensyuSQL & ",tb1.H104309 as tb1_H104309"
        HensyuSQL = HensyuSQL & ",tb1.H104601 as tb1_H104601"
        HensyuSQL = HensyuSQL & ",tb1.H104602 as tb1_H104602"
        HensyuSQL = HensyuSQL & ",tb1.H104603 as tb1_H104603"
        HensyuSQL = HensyuSQL & ",tb1.H104604 as tb1_H104604"
        HensyuSQL = HensyuSQL & ",tb1.H104605 as tb1_H104605"
        HensyuSQL = HensyuSQL & ",tb1.H104606 as tb1_H104606"
        HensyuSQL = HensyuSQL & ",tb1.H104607 as tb1_H104607"
        HensyuSQL = HensyuSQL & ",tb1.H104608 as tb1_H104608"
        HensyuSQL = HensyuSQL & ",tb1.H104609 as tb1_H104609"
        HensyuSQL = HensyuSQL & ",tb1.H104701 as tb1_H104701"
        HensyuSQL = HensyuSQL & ",tb1.H104702 as tb1_H104702"
        HensyuSQL = HensyuSQL & ",tb1.H104703 as tb1_H104703"
        HensyuSQL = HensyuSQL & ",tb1.H104704 as tb1_H104704"
        HensyuSQL = HensyuSQL & ",tb1.H104705 as tb1_H104705"
        HensyuSQL = HensyuSQL & ",tb1.H104706 as tb1_H104706"
        HensyuSQL = HensyuSQL & ",tb1.H104707 as tb1_H104707"
        HensyuSQL = HensyuSQL & ",tb1.H104708 as tb1_H104708"
        HensyuSQL = HensyuSQL & ",tb1.H104709 as tb1_H104709"
        ' The second half starts here and mirrors lines H100101 to H104709 with prefix 2: 45 code
        ' columns followed by 54 count columns.
        HensyuSQL = HensyuSQL & ",tb1.H200101 as tb1_H200101"
        HensyuSQL = HensyuSQL & ",tb1.H200102 as tb1_H200102"
        HensyuSQL = HensyuSQL & ",tb1.H200103 as tb1_H200103"
        HensyuSQL = HensyuSQL & ",tb1.H200104 as tb1_H200104"
        HensyuSQL = HensyuSQL & ",tb1.H200105 as tb1_H200105"
        HensyuSQL = HensyuSQL & ",tb1.H200106 as tb1_H200106"
        HensyuSQL = HensyuSQL & ",tb1.H200107 as tb1_H200107"
        HensyuSQL = HensyuSQL & ",tb1.H200108 as tb1_H200108"
        HensyuSQL = HensyuSQL & ",tb1.H200109 as tb1_H200109"
        HensyuSQL = HensyuSQL & ",tb1.H200201 as tb1_H200201"
        HensyuSQL = HensyuSQL & ",tb1.H200202 as tb1_H200202"
        HensyuSQL = HensyuSQL & ",tb1.H200203 as tb1_H200203"
        HensyuSQL = HensyuSQL & ",tb1.H200204 as tb1_H200204"
        HensyuSQL = HensyuSQL & ",tb1.H200205 as tb1_H200205"
        HensyuSQL = HensyuSQL & ",tb1.H200206 as tb1_H200206"
        HensyuSQL = HensyuSQL & ",tb1.H200207 as tb1_H200207"
        HensyuSQL = HensyuSQL & ",tb1.H200208 as tb1_H200208"
        HensyuSQL = HensyuSQL & ",tb1.H200209 as tb1_H200209"
        HensyuSQL = HensyuSQL & ",tb1.H200301 as tb1_H200301"
        HensyuSQL = HensyuSQL & ",tb1.H200302 as tb1_H200302"
        HensyuSQL = HensyuSQL & ",tb1.H200303 as tb1_H200303"
        HensyuSQL = HensyuSQL & ",tb1.H200304 as tb1_H200304"
        HensyuSQL = HensyuSQL & ",tb1.H200305 as tb1_H200305"
        HensyuSQL = HensyuSQL & ",tb1.H200306 as tb1_H200306"
        HensyuSQL = HensyuSQL & ",tb1.H200307 as tb1_H200307"
        HensyuSQL = HensyuSQL & ",tb1.H200308 as tb1_H200308"
        HensyuSQL = HensyuSQL & ",tb1.H200309 as tb1_H200309"
        HensyuSQL = HensyuSQL & ",tb1.H200401 as tb1_H200401"
        HensyuSQL = HensyuSQL & ",tb1.H200402 as tb1_H200402"
        HensyuSQL = HensyuSQL & ",tb1.H200403 as tb1_H200403"
        HensyuSQL = HensyuSQL & ",tb1.H200404 as tb1_H200404"
        HensyuSQL = HensyuSQL & ",tb1.H200405 as tb1_H200405"
        HensyuSQL = HensyuSQL & ",tb1.H200406 as tb1_H200406"
        HensyuSQL = HensyuSQL & ",tb1.H200407 as tb1_H200407"
        HensyuSQL = HensyuSQL & ",tb1.H200408 as tb1_H200408"
        HensyuSQL = HensyuSQL & ",tb1.H200409 as tb1_H200409"
        ' H2040 closes the second-half code columns, just as H1040 does for the first half.
        HensyuSQL = HensyuSQL & ",tb1.H204001 as tb1_H204001"
        HensyuSQL = HensyuSQL & ",tb1.H204002 as tb1_H204002"
        HensyuSQL = HensyuSQL & ",tb1.H204003 as tb1_H204003"
        HensyuSQL = HensyuSQL & ",tb1.H204004 as tb1_H204004"
        HensyuSQL = HensyuSQL & ",tb1.H204005 as tb1_H204005"
        HensyuSQL = HensyuSQL & ",tb1.H204006 as tb1_H204006"
        HensyuSQL = HensyuSQL & ",tb1.H204007 as tb1_H204007"
        HensyuSQL = HensyuSQL & ",tb1.H204008 as tb1_H204008"
        HensyuSQL = HensyuSQL & ",tb1.H204009 as tb1_H204009"
        ' The second-half count columns start here: HGYO2, then H2041, H2042, H2043, H2046 and
        ' H2047.
        HensyuSQL = HensyuSQL & ",tb1.HGYO201 as tb1_HGYO201"
        HensyuSQL = HensyuSQL & ",tb1.HGYO202 as tb1_HGYO202"
        HensyuSQL = HensyuSQL & ",tb1.HGYO203 as tb1_HGYO203"
        HensyuSQL = HensyuSQL & ",tb1.HGYO204 as tb1_HGYO204"
        HensyuSQL = HensyuSQL & ",tb1.HGYO205 as tb1_HGYO205"
        HensyuSQL = HensyuSQL & ",tb1.HGYO206 as tb1_HGYO206"
        HensyuSQL = HensyuSQL & ",tb1.HGYO207 as tb1_HGYO207"
        HensyuSQL = HensyuSQL & ",tb1.HGYO208 as tb1_HGYO208"
        HensyuSQL = HensyuSQL & ",tb1.HGYO209 as tb1_HGYO209"
        HensyuSQL = HensyuSQL & ",tb1.H204101 as tb1_H204101"
        HensyuSQL = HensyuSQL & ",tb1.H204102 as tb1_H204102"
        HensyuSQL = HensyuSQL & ",tb1.H204103 as tb1_H204103"
        HensyuSQL = HensyuSQL & ",tb1.H204104 as tb1_H204104"
        HensyuSQL = HensyuSQL & ",tb1.H204105 as tb1_H204105"
        HensyuSQL = HensyuSQL & ",tb1.H204106 as tb1_H204106"
        HensyuSQL = HensyuSQL & ",tb1.H204107 as tb1_H204107"
        HensyuSQL = HensyuSQL & ",tb1.H204108 as tb1_H204108"
        HensyuSQL = HensyuSQL & ",tb1.H204109 as tb1_H204109"
        HensyuSQL = HensyuSQL & ",tb1.H204201 as tb1_H204201"
        HensyuSQL = HensyuSQL & ",tb1.H204202 as tb1_H204202"
        HensyuSQL = HensyuSQL & ",tb1.H204203 as tb1_H204203"
        HensyuSQL = HensyuSQL & ",tb1.H204204 as tb1_H204204"
        HensyuSQL = HensyuSQL & ",tb1.H204205 as tb1_H204205"
        HensyuSQL = HensyuSQL & ",tb1.H204206 as tb1_H204206"
        HensyuSQL = HensyuSQL & ",tb1.H204207 as tb1_H204207"
        HensyuSQL = HensyuSQL & ",tb1.H204208 as tb1_H204208"
        HensyuSQL = HensyuSQL & ",tb1.H204209 as tb1_H204209"
        HensyuSQL = HensyuSQL & ",tb1.H204301 as tb1_H204301"
        HensyuSQL = HensyuSQL & ",tb1.H204302 as tb1_H204302"
        HensyuSQL = HensyuSQL & ",tb1.H204303 as tb1_H204303"
        HensyuSQL = HensyuSQL & ",tb1.H204304 as tb1_H204304"
        HensyuSQL = HensyuSQL & ",tb1.H204305 as tb1_H204305"
        HensyuSQL = HensyuSQL & ",tb1.H204306 as tb1_H204306"
        HensyuSQL = HensyuSQL & ",tb1.H204307 as tb1_H204307"
        HensyuSQL = HensyuSQL & ",tb1.H204308 as tb1_H204308"
        HensyuSQL = HensyuSQL & ",tb1.H204309 as tb1_H204309"
        HensyuSQL = HensyuSQL & ",tb1.H204601 as tb1_H204601"
        HensyuSQL = HensyuSQL & ",tb1.H204602 as tb1_H204602"
        HensyuSQL = HensyuSQL & ",tb1.H204603 as tb1_H204603"
        HensyuSQL = HensyuSQL & ",tb1.H204604 as tb1_H204604"
        HensyuSQL = HensyuSQL & ",tb1.H204605 as tb1_H204605"
        HensyuSQL = HensyuSQL & ",tb1.H204606 as tb1_H204606"
        HensyuSQL = HensyuSQL & ",tb1.H204607 as tb1_H204607"
        HensyuSQL = HensyuSQL & ",tb1.H204608 as tb1_H204608"
        HensyuSQL = HensyuSQL & ",tb1.H204609 as tb1_H204609"
        HensyuSQL = HensyuSQL & ",tb1.H204701 as tb1_H204701"
        HensyuSQL = HensyuSQL & ",tb1.H204702 as tb1_H204702"
        HensyuSQL = HensyuSQL & ",tb1.H204703 as tb1_H204703"
        HensyuSQL = HensyuSQL & ",tb1.H204704 as tb1_H204704"
        HensyuSQL = HensyuSQL & ",tb1.H204705 as tb1_H204705"
        HensyuSQL = HensyuSQL & ",tb1.H204706 as tb1_H204706"
        HensyuSQL = HensyuSQL & ",tb1.H204707 as tb1_H204707"
        HensyuSQL = HensyuSQL & ",tb1.H204708 as tb1_H204708"
        HensyuSQL = HensyuSQL & ",tb1.H204709 as tb1_H204709"
        ' The leading space keeps the FROM keyword apart from the last alias. The alias tb1
        ' declared here is also the name the correlated subquery in the WHERE clause refers to as
        ' tb1.TCD and tb1.HCD.
        HensyuSQL = HensyuSQL & " from HENY08011 as tb1"

        ' The gikbn1 argument is inlined as a constant, so the database decides which branch of
        ' the OR applies. Example: with gikbn1 = 0 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 12, the first branch selects
        ' HCD 12 and the second reads "0= 1", which is false. With gikbn1 = 1 the first branch
        ' reads "1 = 0" and drops out, so HCD 12 no longer limits anything. Every insurer whose
        ' 保険者マスタ row has SEL = 1 is taken instead. Any other value makes both branches false, so
        ' nothing is selected and the method still returns True. An insurer with no master row
        ' gives a NULL subquery and is skipped. The subquery expects at most one master row per
        ' TCD and HCD.
        HensyuSQL = HensyuSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & " and   " & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " & " and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1)) "

        ' A single Try covers both the SELECT and every per-row UPDATE. A failure at any point
        ' goes through the same Catch and Finally.
        Try
            ' The reader returned here stays open for the whole loop. Each UPDATE below is sent
            ' through ExecuteSql while this reader is still positioned on the current row.
            myReader1 = Me.db.ExecuteSql2(HensyuSQL)

            ' With no matching rows the loop is skipped and nothing is written. That counts as
            ' success.
            If (myReader1.HasRows) Then
                ' Each pass advances the reader to the next selected row, and the loop ends when
                ' Read returns False after the last one. Only values of the current row are used
                ' in that pass.
                While myReader1.Read()
                    ' Builds one UPDATE per selected row while the reader is still open on the
                    ' rest. The SET list never changes NENDO, TCD, HCD or any SEL value, so rows
                    ' not yet read keep matching the filter.
                    UpSQL = "UPDATE HENY08011 SET "
                    ' The four key columns are written back with the values just read, so each row
                    ' keeps its year, prefecture, insurer and DIV.
                    UpSQL = UpSQL & " NENDO =  '" & myReader1.Item("tb1_NENDO") & "'"
                    ' TCD and HCD are written without quotes, so they go into SQL as numbers, the
                    ' same way the filter compares them. NENDO above is quoted, matching the
                    ' quoted NENDO in the filter. Example: a row read with TCD 13 and HCD 12 adds
                    ' ",TCD =  13,HCD =  12" to the statement.
                    UpSQL = UpSQL & ",TCD =  " & myReader1.Item("tb1_TCD")
                    UpSQL = UpSQL & ",HCD =  " & myReader1.Item("tb1_HCD")
                    ' DIV is not part of the filter, so the value just read is the only source for
                    ' it. Writing it back leaves it as it was.
                    UpSQL = UpSQL & ",DIV =  " & myReader1.Item("tb1_DIV")
                    ' Code columns come in groups of nine, with suffixes 01 to 09: H1001–H1004 and
                    ' H1040 for the first half, and H2001–H2004 and H2040 for the second. These
                    ' are blanked to an empty string, not NULL.
                    UpSQL = UpSQL & ",H100101 =  ''"
                    ' Every code column is given the same two-quote literal. The statement
                    ' therefore holds 45 blanking assignments for this half, and the text grows by
                    ' one fixed piece per column.
                    UpSQL = UpSQL & ",H100102 =  ''"
                    UpSQL = UpSQL & ",H100103 =  ''"
                    UpSQL = UpSQL & ",H100104 =  ''"
                    UpSQL = UpSQL & ",H100105 =  ''"
                    UpSQL = UpSQL & ",H100106 =  ''"
                    UpSQL = UpSQL & ",H100107 =  ''"
                    UpSQL = UpSQL & ",H100108 =  ''"
                    UpSQL = UpSQL & ",H100109 =  ''"
                    UpSQL = UpSQL & ",H100201 =  ''"
                    UpSQL = UpSQL & ",H100202 =  ''"
                    UpSQL = UpSQL & ",H100203 =  ''"
                    UpSQL = UpSQL & ",H100204 =  ''"
                    UpSQL = UpSQL & ",H100205 =  ''"
                    UpSQL = UpSQL & ",H100206 =  ''"
                    UpSQL = UpSQL & ",H100207 =  ''"
                    UpSQL = UpSQL & ",H100208 =  ''"
                    UpSQL = UpSQL & ",H100209 =  ''"
                    UpSQL = UpSQL & ",H100301 =  ''"
                    UpSQL = UpSQL & ",H100302 =  ''"
                    UpSQL = UpSQL & ",H100303 =  ''"
                    UpSQL = UpSQL & ",H100304 =  ''"
                    UpSQL = UpSQL & ",H100305 =  ''"
                    UpSQL = UpSQL & ",H100306 =  ''"
                    UpSQL = UpSQL & ",H100307 =  ''"
                    UpSQL = UpSQL & ",H100308 =  ''"
                    UpSQL = UpSQL & ",H100309 =  ''"
                    UpSQL = UpSQL & ",H100401 =  ''"
                    UpSQL = UpSQL & ",H100402 =  ''"
                    UpSQL = UpSQL & ",H100403 =  ''"
                    UpSQL = UpSQL & ",H100404 =  ''"
                    UpSQL = UpSQL & ",H100405 =  ''"
                    UpSQL = UpSQL & ",H100406 =  ''"
                    UpSQL = UpSQL & ",H100407 =  ''"
                    UpSQL = UpSQL & ",H100408 =  ''"
                    UpSQL = UpSQL & ",H100409 =  ''"
                    ' H1040 uses the same blank literal as the four groups above. It is the last
                    ' first-half code group before the count columns.
                    UpSQL = UpSQL & ",H104001 =  ''"
                    UpSQL = UpSQL & ",H104002 =  ''"
                    UpSQL = UpSQL & ",H104003 =  ''"
                    UpSQL = UpSQL & ",H104004 =  ''"
                    UpSQL = UpSQL & ",H104005 =  ''"
                    UpSQL = UpSQL & ",H104006 =  ''"
                    UpSQL = UpSQL & ",H104007 =  ''"
                    UpSQL = UpSQL & ",H104008 =  ''"
                    UpSQL = UpSQL & ",H104009 =  ''"
                    ' Count columns, also in groups of nine: HGYO1 and H1041, H1042, H1043, H1046,
                    ' H1047, with the same groups under the 2 prefix further down. These are set
                    ' to 0.
                    UpSQL = UpSQL & ",HGYO101 =  " & 0
                    ' Concatenating the integer 0 turns it into the text "0". Each count
                    ' assignment reads like ",HGYO102 =  0", which is a numeric literal, not a
                    ' quoted string.
                    UpSQL = UpSQL & ",HGYO102 =  " & 0
                    UpSQL = UpSQL & ",HGYO103 =  " & 0
                    UpSQL = UpSQL & ",HGYO104 =  " & 0
                    UpSQL = UpSQL & ",HGYO105 =  " & 0
                    UpSQL = UpSQL & ",HGYO106 =  " & 0
                    UpSQL = UpSQL & ",HGYO107 =  " & 0
                    UpSQL = UpSQL & ",HGYO108 =  " & 0
                    UpSQL = UpSQL & ",HGYO109 =  " & 0
                    UpSQL = UpSQL & ",H104101 =  " & 0
                    UpSQL = UpSQL & ",H104102 =  " & 0
                    UpSQL = UpSQL & ",H104103 =  " & 0
                    UpSQL = UpSQL & ",H104104 =  " & 0
                    UpSQL = UpSQL & ",H104105 =  " & 0
                    UpSQL = UpSQL & ",H104106 =  " & 0
                    UpSQL = UpSQL & ",H104107 =  " & 0
                    UpSQL = UpSQL & ",H104108 =  " & 0
                    UpSQL = UpSQL & ",H104109 =  " & 0
                    UpSQL = UpSQL & ",H104201 =  " & 0
                    UpSQL = UpSQL & ",H104202 =  " & 0
                    UpSQL = UpSQL & ",H104203 =  " & 0
                    UpSQL = UpSQL & ",H104204 =  " & 0
                    UpSQL = UpSQL & ",H104205 =  " & 0
                    UpSQL = UpSQL & ",H104206 =  " & 0
                    UpSQL = UpSQL & ",H104207 =  " & 0
                    UpSQL = UpSQL & ",H104208 =  " & 0
                    UpSQL = UpSQL & ",H104209 =  " & 0
                    UpSQL = UpSQL & ",H104301 =  " & 0
                    UpSQL = UpSQL & ",H104302 =  " & 0
                    UpSQL = UpSQL & ",H104303 =  " & 0
                    UpSQL = UpSQL & ",H104304 =  " & 0
                    UpSQL = UpSQL & ",H104305 =  " & 0
                    UpSQL = UpSQL & ",H104306 =  " & 0
                    UpSQL = UpSQL & ",H104307 =  " & 0
                    UpSQL = UpSQL & ",H104308 =  " & 0
                    UpSQL = UpSQL & ",H104309 =  " & 0
                    ' The count groups skip from H1043 to H1046 and H1047. This follows the column
                    ' list in the SELECT, which has no H1044 or H1045 either.
                    UpSQL = UpSQL & ",H104601 =  " & 0
                    UpSQL = UpSQL & ",H104602 =  " & 0
                    UpSQL = UpSQL & ",H104603 =  " & 0
                    UpSQL = UpSQL & ",H104604 =  " & 0
                    UpSQL = UpSQL & ",H104605 =  " & 0
                    UpSQL = UpSQL & ",H104606 =  " & 0
                    UpSQL = UpSQL & ",H104607 =  " & 0
                    UpSQL = UpSQL & ",H104608 =  " & 0
                    UpSQL = UpSQL & ",H104609 =  " & 0
                    UpSQL = UpSQL & ",H104701 =  " & 0
                    UpSQL = UpSQL & ",H104702 =  " & 0
                    UpSQL = UpSQL & ",H104703 =  " & 0
                    UpSQL = UpSQL & ",H104704 =  " & 0
                    UpSQL = UpSQL & ",H104705 =  " & 0
                    UpSQL = UpSQL & ",H104706 =  " & 0
                    UpSQL = UpSQL & ",H104707 =  " & 0
                    UpSQL = UpSQL & ",H104708 =  " & 0
                    UpSQL = UpSQL & ",H104709 =  " & 0
                    ' The second half repeats the first with prefix 2 in place of 1. The
                    ' code/count split is the same, so a column added to one half usually needs
                    ' its twin here.
                    UpSQL = UpSQL & ",H200101 =  ''"
                    ' Second-half code columns. These are blanked to the same empty literal as the
                    ' first half, H200101 through H204009, 45 columns.
                    UpSQL = UpSQL & ",H200102 =  ''"
                    UpSQL = UpSQL & ",H200103 =  ''"
                    UpSQL = UpSQL & ",H200104 =  ''"
                    UpSQL = UpSQL & ",H200105 =  ''"
                    UpSQL = UpSQL & ",H200106 =  ''"
                    UpSQL = UpSQL & ",H200107 =  ''"
                    UpSQL = UpSQL & ",H200108 =  ''"
                    UpSQL = UpSQL & ",H200109 =  ''"
                    UpSQL = UpSQL & ",H200201 =  ''"
                    UpSQL = UpSQL & ",H200202 =  ''"
                    UpSQL = UpSQL & ",H200203 =  ''"
                    UpSQL = UpSQL & ",H200204 =  ''"
                    UpSQL = UpSQL & ",H200205 =  ''"
                    UpSQL = UpSQL & ",H200206 =  ''"
                    UpSQL = UpSQL & ",H200207 =  ''"
                    UpSQL = UpSQL & ",H200208 =  ''"
                    UpSQL = UpSQL & ",H200209 =  ''"
                    UpSQL = UpSQL & ",H200301 =  ''"
                    UpSQL = UpSQL & ",H200302 =  ''"
                    UpSQL = UpSQL & ",H200303 =  ''"
                    UpSQL = UpSQL & ",H200304 =  ''"
                    UpSQL = UpSQL & ",H200305 =  ''"
                    UpSQL = UpSQL & ",H200306 =  ''"
                    UpSQL = UpSQL & ",H200307 =  ''"
                    UpSQL = UpSQL & ",H200308 =  ''"
                    UpSQL = UpSQL & ",H200309 =  ''"
                    UpSQL = UpSQL & ",H200401 =  ''"
                    UpSQL = UpSQL & ",H200402 =  ''"
                    UpSQL = UpSQL & ",H200403 =  ''"
                    UpSQL = UpSQL & ",H200404 =  ''"
                    UpSQL = UpSQL & ",H200405 =  ''"
                    UpSQL = UpSQL & ",H200406 =  ''"
                    UpSQL = UpSQL & ",H200407 =  ''"
                    UpSQL = UpSQL & ",H200408 =  ''"
                    UpSQL = UpSQL & ",H200409 =  ''"
                    UpSQL = UpSQL & ",H204001 =  ''"
                    UpSQL = UpSQL & ",H204002 =  ''"
                    UpSQL = UpSQL & ",H204003 =  ''"
                    UpSQL = UpSQL & ",H204004 =  ''"
                    UpSQL = UpSQL & ",H204005 =  ''"
                    UpSQL = UpSQL & ",H204006 =  ''"
                    UpSQL = UpSQL & ",H204007 =  ''"
                    UpSQL = UpSQL & ",H204008 =  ''"
                    UpSQL = UpSQL & ",H204009 =  ''"
                    ' Second-half count columns, HGYO201 through H204709, 54 columns set to 0.
                    ' Together with the four key assignments, the statement has 202 assignments in
                    ' its SET list.
                    UpSQL = UpSQL & ",HGYO201 =  " & 0
                    UpSQL = UpSQL & ",HGYO202 =  " & 0
                    UpSQL = UpSQL & ",HGYO203 =  " & 0
                    UpSQL = UpSQL & ",HGYO204 =  " & 0
                    UpSQL = UpSQL & ",HGYO205 =  " & 0
                    UpSQL = UpSQL & ",HGYO206 =  " & 0
                    UpSQL = UpSQL & ",HGYO207 =  " & 0
                    UpSQL = UpSQL & ",HGYO208 =  " & 0
                    UpSQL = UpSQL & ",HGYO209 =  " & 0
                    UpSQL = UpSQL & ",H204101 =  " & 0
                    UpSQL = UpSQL & ",H204102 =  " & 0
                    UpSQL = UpSQL & ",H204103 =  " & 0
                    UpSQL = UpSQL & ",H204104 =  " & 0
                    UpSQL = UpSQL & ",H204105 =  " & 0
                    UpSQL = UpSQL & ",H204106 =  " & 0
                    UpSQL = UpSQL & ",H204107 =  " & 0
                    UpSQL = UpSQL & ",H204108 =  " & 0
                    UpSQL = UpSQL & ",H204109 =  " & 0
                    UpSQL = UpSQL & ",H204201 =  " & 0
                    UpSQL = UpSQL & ",H204202 =  " & 0
                    UpSQL = UpSQL & ",H204203 =  " & 0
                    UpSQL = UpSQL & ",H204204 =  " & 0
                    UpSQL = UpSQL & ",H204205 =  " & 0
                    UpSQL = UpSQL & ",H204206 =  " & 0
                    UpSQL = UpSQL & ",H204207 =  " & 0
                    UpSQL = UpSQL & ",H204208 =  " & 0
                    UpSQL = UpSQL & ",H204209 =  " & 0
                    UpSQL = UpSQL & ",H204301 =  " & 0
                    UpSQL = UpSQL & ",H204302 =  " & 0
                    UpSQL = UpSQL & ",H204303 =  " & 0
                    UpSQL = UpSQL & ",H204304 =  " & 0
                    UpSQL = UpSQL & ",H204305 =  " & 0
                    UpSQL = UpSQL & ",H204306 =  " & 0
                    UpSQL = UpSQL & ",H204307 =  " & 0
                    UpSQL = UpSQL & ",H204308 =  " & 0
                    UpSQL = UpSQL & ",H204309 =  " & 0
                    ' As in the first half, the count groups go from H2043 to H2046 and H2047, in
                    ' step with the SELECT list.
                    UpSQL = UpSQL & ",H204601 =  " & 0
                    UpSQL = UpSQL & ",H204602 =  " & 0
                    UpSQL = UpSQL & ",H204603 =  " & 0
                    UpSQL = UpSQL & ",H204604 =  " & 0
                    UpSQL = UpSQL & ",H204605 =  " & 0
                    UpSQL = UpSQL & ",H204606 =  " & 0
                    UpSQL = UpSQL & ",H204607 =  " & 0
                    UpSQL = UpSQL & ",H204608 =  " & 0
                    UpSQL = UpSQL & ",H204609 =  " & 0
                    UpSQL = UpSQL & ",H204701 =  " & 0
                    UpSQL = UpSQL & ",H204702 =  " & 0
                    UpSQL = UpSQL & ",H204703 =  " & 0
                    UpSQL = UpSQL & ",H204704 =  " & 0
                    UpSQL = UpSQL & ",H204705 =  " & 0
                    UpSQL = UpSQL & ",H204706 =  " & 0
                    UpSQL = UpSQL & ",H204707 =  " & 0
                    UpSQL = UpSQL & ",H204708 =  " & 0
                    UpSQL = UpSQL & ",H204709 =  " & 0
                    ' PKSEQ must identify a single row. Otherwise this statement resets every row
                    ' that shares the value.
                    UpSQL = UpSQL & " where PKSEQ = " & myReader1.Item("tb1_PKSEQ") & ";"

                    ' Each row is written by its own call. If one call fails, rows already written
                    ' keep their cleared values, because nothing in this method undoes them.
                    Me.db.ExecuteSql(UpSQL)

                End While
            End If

            ' Reached only after the loop has ended without an exception. This holds both when
            ' every selected row was updated and when no row was selected.
            RtnSNum = True

        Catch ex As Exception
            ' Adds the method name to the message and keeps the original as InnerException, so
            ' callers can still reach the database error.
            Throw New Exception("H0701更CL1 " & ex.Message, ex)
        Finally
            ' Runs on success, on an empty result and on failure alike, so the reader is always
            ' released before the method leaves.
            If myReader1 IsNot Nothing Then
                ' Releases the reader whether the method is leaving normally or through the Throw
                ' in the Catch block. A reader still open here would otherwise stay attached to
                ' the database call that produced it.
                myReader1.Dispose()
            End If
        End Try

        ' On this path RtnSNum has already been set to True. A failure never reaches this line,
        ' because the Catch block always throws.
        Return RtnSNum

    End Function

End Class
