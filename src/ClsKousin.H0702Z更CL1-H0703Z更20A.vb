' Three routines read rows through db.ExecuteSql2 and, while that reader is still open, send one
' write per row through db.ExecuteSql. Two of them take gikbn1 and share a row filter built from
' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and the SEL flag in 保険者マスタ. With that filter, one routine
' blanks or zeroes the numbered columns of HENY08021A rows and another copies one numbered column
' set of HENY08011A rows into HENY08WK2. The third renumbers DIV in HENY08WK within each HCD. Each
' routine returns True when it finishes and otherwise rethrows with its own name in front, so a
' caller sees failure as an exception, not as False.
Imports System.Data.Odbc

Partial Public Class ClsKousin

    ''' <summary>
    ''' H0702Z更CL1
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function H0702Z更CL1(gikbn1 As Integer) As Boolean
        ' Declared outside the Try so the Finally block can dispose it even when the query itself
        ' throws.
        Dim sr As OdbcDataReader = Nothing
        ' Starts as False, but every failure path rethrows, so the only value a caller ever
        ' receives is True.
        H0702Z更CL1 = False
        '----------------------------------------------------------------
        '　メッセージ内容抽出用クエリ生成
        '----------------------------------------------------------------
        Dim wSQL As String = "select "
        ' Of the selected columns, the update below reads back only PKSEQ, NENDO, TCD, HCD and
        ' DIV.
        wSQL &= " tb1.PKSEQ as tb1_PKSEQ"
        wSQL &= ",tb1.NENDO as tb1_NENDO"
        wSQL &= ",tb1.TUKI as tb1_TUKI"
        wSQL &= ",tb1.TCD as tb1_TCD"
        wSQL &= ",tb1.HCD as tb1_HCD"
        wSQL &= ",tb1.DIV as tb1_DIV"
        wSQL &= ",tb1.H200101 as tb1_H200101"
        wSQL &= ",tb1.H200102 as tb1_H200102"
        wSQL &= ",tb1.H200103 as tb1_H200103"
        wSQL &= ",tb1.H200104 as tb1_H200104"
        wSQL &= ",tb1.H200105 as tb1_H200105"
        wSQL &= ",tb1.H200106 as tb1_H200106"
        wSQL &= ",tb1.H200107 as tb1_H200107"
        wSQL &= ",tb1.H200108 as tb1_H200108"
        wSQL &= ",tb1.H200109 as tb1_H200109"
        wSQL &= ",tb1.H200201 as tb1_H200201"
        wSQL &= ",tb1.H200202 as tb1_H200202"
        wSQL &= ",tb1.H200203 as tb1_H200203"
        wSQL &= ",tb1.H200204 as tb1_H200204"
        wSQL &= ",tb1.H200205 as tb1_H200205"
        wSQL &= ",tb1.H200206 as tb1_H200206"
        wSQL &= ",tb1.H200207 as tb1_H200207"
        wSQL &= ",tb1.H200208 as tb1_H200208"
        wSQL &= ",tb1.H200209 as tb1_H200209"
        wSQL &= ",tb1.H200301 as tb1_H200301"
        wSQL &= ",tb1.H200302 as tb1_H200302"
        wSQL &= ",tb1.H200303 as tb1_H200303"
        wSQL &= ",tb1.H200304 as tb1_H200304"
        wSQL &= ",tb1.H200305 as tb1_H200305"
        wSQL &= ",tb1.H200306 as tb1_H200306"
        wSQL &= ",tb1.H200307 as tb1_H200307"
        wSQL &= ",tb1.H200308 as tb1_H200308"
        wSQL &= ",tb1.H200309 as tb1_H200309"
        wSQL &= ",tb1.H200401 as tb1_H200401"
        wSQL &= ",tb1.H200402 as tb1_H200402"
        wSQL &= ",tb1.H200403 as tb1_H200403"
        wSQL &= ",tb1.H200404 as tb1_H200404"
        wSQL &= ",tb1.H200405 as tb1_H200405"
        wSQL &= ",tb1.H200406 as tb1_H200406"
        wSQL &= ",tb1.H200407 as tb1_H200407"
        wSQL &= ",tb1.H200408 as tb1_H200408"
        wSQL &= ",tb1.H200409 as tb1_H200409"
        wSQL &= ",tb1.H204001 as tb1_H204001"
        wSQL &= ",tb1.H204002 as tb1_H204002"
        wSQL &= ",tb1.H204003 as tb1_H204003"
        wSQL &= ",tb1.H204004 as tb1_H204004"
        wSQL &= ",tb1.H204005 as tb1_H204005"
        wSQL &= ",tb1.H204006 as tb1_H204006"
        wSQL &= ",tb1.H204007 as tb1_H204007"
        wSQL &= ",tb1.H204008 as tb1_H204008"
        wSQL &= ",tb1.H204009 as tb1_H204009"
        wSQL &= ",tb1.HGYO201 as tb1_HGYO201"
        wSQL &= ",tb1.HGYO202 as tb1_HGYO202"
        wSQL &= ",tb1.HGYO203 as tb1_HGYO203"
        wSQL &= ",tb1.HGYO204 as tb1_HGYO204"
        wSQL &= ",tb1.HGYO205 as tb1_HGYO205"
        wSQL &= ",tb1.HGYO206 as tb1_HGYO206"
        wSQL &= ",tb1.HGYO207 as tb1_HGYO207"
        wSQL &= ",tb1.HGYO208 as tb1_HGYO208"
        wSQL &= ",tb1.HGYO209 as tb1_HGYO209"
        wSQL &= ",tb1.H204101 as tb1_H204101"
        wSQL &= ",tb1.H204102 as tb1_H204102"
        wSQL &= ",tb1.H204103 as tb1_H204103"
        wSQL &= ",tb1.H204104 as tb1_H204104"
        wSQL &= ",tb1.H204105 as tb1_H204105"
        wSQL &= ",tb1.H204106 as tb1_H204106"
        wSQL &= ",tb1.H204107 as tb1_H204107"
        wSQL &= ",tb1.H204108 as tb1_H204108"
        wSQL &= ",tb1.H204109 as tb1_H204109"
        wSQL &= ",tb1.H204201 as tb1_H204201"
        wSQL &= ",tb1.H204202 as tb1_H204202"
        wSQL &= ",tb1.H204203 as tb1_H204203"
        wSQL &= ",tb1.H204204 as tb1_H204204"
        wSQL &= ",tb1.H204205 as tb1_H204205"
        wSQL &= ",tb1.H204206 as tb1_H204206"
        wSQL &= ",tb1.H204207 as tb1_H204207"
        wSQL &= ",tb1.H204208 as tb1_H204208"
        wSQL &= ",tb1.H204209 as tb1_H204209"
        wSQL &= ",tb1.H204301 as tb1_H204301"
        wSQL &= ",tb1.H204302 as tb1_H204302"
        wSQL &= ",tb1.H204303 as tb1_H204303"
        wSQL &= ",tb1.H204304 as tb1_H204304"
        wSQL &= ",tb1.H204305 as tb1_H204305"
        wSQL &= ",tb1.H204306 as tb1_H204306"
        wSQL &= ",tb1.H204307 as tb1_H204307"
        wSQL &= ",tb1.H204308 as tb1_H204308"
        wSQL &= ",tb1.H204309 as tb1_H204309"
        wSQL &= ",tb1.H204601 as tb1_H204601"
        wSQL &= ",tb1.H204602 as tb1_H204602"
        wSQL &= ",tb1.H204603 as tb1_H204603"
        wSQL &= ",tb1.H204604 as tb1_H204604"
        wSQL &= ",tb1.H204605 as tb1_H204605"
        wSQL &= ",tb1.H204606 as tb1_H204606"
        wSQL &= ",tb1.H204607 as tb1_H204607"
        wSQL &= ",tb1.H204608 as tb1_H204608"
        wSQL &= ",tb1.H204609 as tb1_H204609"
        wSQL &= ",tb1.H204701 as tb1_H204701"
        wSQL &= ",tb1.H204702 as tb1_H204702"
        wSQL &= ",tb1.H204703 as tb1_H204703"
        wSQL &= ",tb1.H204704 as tb1_H204704"
        wSQL &= ",tb1.H204705 as tb1_H204705"
        wSQL &= ",tb1.H204706 as tb1_H204706"
        wSQL &= ",tb1.H204707 as tb1_H204707"
        wSQL &= ",tb1.H204708 as tb1_H204708"
        wSQL &= ",tb1.H204709 as tb1_H204709"
        ' The filter has two modes picked by gikbn1. With 0, only the single HCD in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' matches. With 1, every HCD whose 保険者マスタ row for the same TCD has SEL = 1 matches. Any
        ' other gikbn1 value makes both branches false, so nothing is selected.
        wSQL &= " from HENY08021A as tb1"
        wSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        wSQL &= " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        wSQL &= "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 is written into the SQL as a bare number. For gikbn1 = 1 the text reads "1 = 0"
        ' in the first branch and "1= 1" in the second, so the database itself decides which
        ' branch can hold.
        wSQL &= "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where "
        wSQL &= " TCD = tb1.TCD "
        ' A row with no matching 保険者マスタ entry gives a null subquery result, which never equals 1,
        ' so that row is left out in mode 1.
        wSQL &= " and  HCD = tb1.HCD) " & " = 1 "
        wSQL &= " and   " & gikbn1.ToString & "= 1)) "

        Try
            '----------------------------------------------------------------
            '　メッセージ内容抽出
            '----------------------------------------------------------------
            sr = db.ExecuteSql2(wSQL)

            ' With no rows, the loop is skipped and the method still returns True, as a completed
            ' no-op.
            If sr.HasRows = True Then

                While sr.Read

                    '----------------------------------------------------------------
                    '　データUpdate
                    '----------------------------------------------------------------
                    Dim wUPD As String = "UPDATE HENY08021A" & " SET "
                    ' NENDO, TCD, HCD and DIV are written back with the values just read, so only
                    ' the numbered columns actually change. NENDO has its quotes doubled because
                    ' it is embedded as a string literal. The other three are concatenated as-is.
                    wUPD &= " NENDO =  " & "'" & sr("tb1_NENDO").ToString.Replace("'", "''") & "'"
                    wUPD &= ",TCD =  " & sr("tb1_TCD")
                    wUPD &= ",HCD =  " & sr("tb1_HCD")
                    wUPD &= ",DIV =  " & sr("tb1_DIV")
                    ' Every H2001xx to H2004xx and H2040xx column, for xx 01 to 09, is set to an
                    ' empty string.
                    wUPD &= ",H200101 =  " & "''"
                    wUPD &= ",H200102 =  " & "''"
                    wUPD &= ",H200103 =  " & "''"
                    wUPD &= ",H200104 =  " & "''"
                    wUPD &= ",H200105 =  " & "''"
                    wUPD &= ",H200106 =  " & "''"
                    wUPD &= ",H200107 =  " & "''"
                    wUPD &= ",H200108 =  " & "''"
                    wUPD &= ",H200109 =  " & "''"
                    wUPD &= ",H200201 =  " & "''"
                    wUPD &= ",H200202 =  " & "''"
                    wUPD &= ",H200203 =  " & "''"
                    wUPD &= ",H200204 =  " & "''"
                    wUPD &= ",H200205 =  " & "''"
                    wUPD &= ",H200206 =  " & "''"
                    wUPD &= ",H200207 =  " & "''"
                    wUPD &= ",H200208 =  " & "''"
                    wUPD &= ",H200209 =  " & "''"
                    wUPD &= ",H200301 =  " & "''"
                    wUPD &= ",H200302 =  " & "''"
                    wUPD &= ",H200303 =  " & "''"
                    wUPD &= ",H200304 =  " & "''"
                    wUPD &= ",H200305 =  " & "''"
                    wUPD &= ",H200306 =  " & "''"
                    wUPD &= ",H200307 =  " & "''"
                    wUPD &= ",H200308 =  " & "''"
                    wUPD &= ",H200309 =  " & "''"
                    wUPD &= ",H200401 =  " & "''"
                    wUPD &= ",H200402 =  " & "''"
                    wUPD &= ",H200403 =  " & "''"
                    wUPD &= ",H200404 =  " & "''"
                    wUPD &= ",H200405 =  " & "''"
                    wUPD &= ",H200406 =  " & "''"
                    wUPD &= ",H200407 =  " & "''"
                    wUPD &= ",H200408 =  " & "''"
                    wUPD &= ",H200409 =  " & "''"
                    wUPD &= ",H204001 =  " & "''"
                    wUPD &= ",H204002 =  " & "''"
                    wUPD &= ",H204003 =  " & "''"
                    wUPD &= ",H204004 =  " & "''"
                    wUPD &= ",H204005 =  " & "''"
                    wUPD &= ",H204006 =  " & "''"
                    wUPD &= ",H204007 =  " & "''"
                    wUPD &= ",H204008 =  " & "''"
                    wUPD &= ",H204009 =  " & "''"
                    ' HGYO2xx and the H2041, H2042, H2043, H2046 and H2047 families, for xx 01 to
                    ' 09, are set to numeric 0.
                    wUPD &= ",HGYO201 =  " & 0
                    wUPD &= ",HGYO202 =  " & 0
                    wUPD &= ",HGYO203 =  " & 0
                    wUPD &= ",HGYO204 =  " & 0
                    wUPD &= ",HGYO205 =  " & 0
                    wUPD &= ",HGYO206 =  " & 0
                    wUPD &= ",HGYO207 =  " & 0
                    wUPD &= ",HGYO208 =  " & 0
                    wUPD &= ",HGYO209 =  " & 0
                    wUPD &= ",H204101 =  " & 0
                    wUPD &= ",H204102 =  " & 0
                    wUPD &= ",H204103 =  " & 0
                    wUPD &= ",H204104 =  " & 0
                    wUPD &= ",H204105 =  " & 0
                    wUPD &= ",H204106 =  " & 0
                    wUPD &= ",H204107 =  " & 0
                    wUPD &= ",H204108 =  " & 0
                    wUPD &= ",H204109 =  " & 0
                    wUPD &= ",H204201 =  " & 0
                    wUPD &= ",H204202 =  " & 0
                    wUPD &= ",H204203 =  " & 0
                    wUPD &= ",H204204 =  " & 0
                    wUPD &= ",H204205 =  " & 0
                    wUPD &= ",H204206 =  " & 0
                    wUPD &= ",H204207 =  " & 0
                    wUPD &= ",H204208 =  " & 0
                    wUPD &= ",H204209 =  " & 0
                    wUPD &= ",H204301 =  " & 0
                    wUPD &= ",H204302 =  " & 0
                    wUPD &= ",H204303 =  " & 0
                    wUPD &= ",H204304 =  " & 0
                    wUPD &= ",H204305 =  " & 0
                    wUPD &= ",H204306 =  " & 0
                    wUPD &= ",H204307 =  " & 0
                    wUPD &= ",H204308 =  " & 0
                    wUPD &= ",H204309 =  " & 0
                    wUPD &= ",H204601 =  " & 0
                    wUPD &= ",H204602 =  " & 0
                    wUPD &= ",H204603 =  " & 0
                    wUPD &= ",H204604 =  " & 0
                    wUPD &= ",H204605 =  " & 0
                    wUPD &= ",H204606 =  " & 0
                    wUPD &= ",H204607 =  " & 0
                    wUPD &= ",H204608 =  " & 0
                    wUPD &= ",H204609 =  " & 0
                    wUPD &= ",H204701 =  " & 0
                    wUPD &= ",H204702 =  " & 0
                    wUPD &= ",H204703 =  " & 0
                    wUPD &= ",H204704 =  " & 0
                    wUPD &= ",H204705 =  " & 0
                    wUPD &= ",H204706 =  " & 0
                    wUPD &= ",H204707 =  " & 0
                    wUPD &= ",H204708 =  " & 0
                    wUPD &= ",H204709 =  " & 0

                    ' The row is targeted by its PKSEQ, so each update touches exactly the rows
                    ' that share that key value.
                    wUPD &= " where PKSEQ = " & sr("tb1_PKSEQ") & ";"
                    db.ExecuteSql(wUPD)

                End While

            End If
            H0702Z更CL1 = True
        Catch ex As Exception
            ' Wraps the error with the method name and keeps the original as InnerException, so
            ' the caller can see which step failed.
            Throw New Exception("H0702Z更CL1 " + ex.Message, ex)
        Finally
            ' Runs on both success and failure, closing the reader that stayed open through all
            ' the per-row updates.
            If sr IsNot Nothing Then sr.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' H0702更ST
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function H0702更ST() As Boolean
        Dim sr As OdbcDataReader = Nothing
        H0702更ST = False
        Dim wSQL As String
        Dim wUPD As String
        ' Holds the HCD of the previous row. Starting at 0 still gives DIV 1 on the first row: if
        ' that row's HCD is 0, the Else branch adds 1 to 0.
        Dim sHCD As Integer = 0
        ' Running sequence number inside the current HCD group.
        Dim sDIV As Integer = 0

        '----------------------------------------------------------------
        '　メッセージ内容抽出用クエリ生成
        '----------------------------------------------------------------
        wSQL = "select "
        ' GYO is selected but only HCD and CHKKEY drive the numbering and the update.
        wSQL &= "tb1.NENDO as tb1_NENDO"
        wSQL &= ",tb1.TCD as tb1_TCD"
        wSQL &= ",tb1.HCD as tb1_HCD"
        wSQL &= ",tb1.DIV as tb1_DIV"
        wSQL &= ",tb1.GYO as tb1_GYO"
        wSQL &= ",tb1.CHKKEY as tb1_CHKKEY"
        wSQL &= " from HENY08WK as tb1"
        ' The sort order defines the numbering. Rows are grouped by HCD, and within a group they
        ' are ordered by H0042 descending, then H0001, then GYO. The DIV values assigned below
        ' follow exactly this order.
        wSQL &= " order by tb1.HCD,tb1.H0042 desc,tb1.H0001,tb1.GYO;"

        Try
            '----------------------------------------------------------------
            '　メッセージ内容抽出
            '----------------------------------------------------------------
            sr = db.ExecuteSql2(wSQL)

            If sr.HasRows = True Then

                While sr.Read

                    ' Each new HCD restarts the count at 1, which relies on the ORDER BY keeping
                    ' equal HCD values adjacent. Example: HCD values 301, 301, 301, 305 receive
                    ' DIV 1, 2, 3, 1.
                    If sHCD <> sr("tb1_HCD") Then
                        sHCD = sr("tb1_HCD")
                        sDIV = 1
                    Else
                        sDIV = sDIV + 1
                    End If
                    '----------------------------------------------------------------
                    '　データUpdate
                    '----------------------------------------------------------------
                    wUPD = "UPDATE HENY08WK SET "
                    wUPD &= " DIV =  " & sDIV
                    ' The update is keyed on CHKKEY, not on a row id. Every row sharing a CHKKEY
                    ' receives the DIV of the last row processed with that key.
                    wUPD &= " where CHKKEY ='" & sr("tb1_CHKKEY").ToString.Replace("'", "''") & "';"
                    db.ExecuteSql(wUPD)

                End While
            End If
            ' Reached only after every row has been renumbered. An exception thrown partway leaves
            ' the earlier rows already updated.
            H0702更ST = True
        Catch ex As Exception
            Throw New Exception("H0702更ST " + ex.Message, ex)
        Finally
            If sr IsNot Nothing Then sr.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' H0703Z更20A
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function H0703Z更20A(gikbn1 As Integer, gIDX As Integer) As Boolean
        ' Disposed in Finally, so it must exist before the Try.
        Dim sr As OdbcDataReader = Nothing
        H0703Z更20A = False
        '----------------------------------------------------------------
        '　メッセージ内容抽出用クエリ生成
        '----------------------------------------------------------------
        Dim wSQL As String = "select "
        wSQL &= " tb1.NENDO as tb1_NENDO"
        wSQL &= ",tb1.TUKI as tb1_TUKI"
        wSQL &= ",tb1.TCD as tb1_TCD"
        wSQL &= ",tb1.HCD as tb1_HCD"
        ' gIDX chooses which numbered column set is read. The "d2" format pads it to two digits,
        ' so gIDX = 3 selects HGYO203, H200103, H200203 and so on. The fixed aliases let the
        ' insert below read the same names whatever gIDX is.
        wSQL &= ",tb1.HGYO2" & gIDX.ToString("d2") & " as tb1_HGYO2"
        wSQL &= ",tb1.CHKKEY as tb1_CHKKEY"
        wSQL &= ",tb1.H2001" & gIDX.ToString("d2") & " as tb1_H2001"
        wSQL &= ",tb1.H2002" & gIDX.ToString("d2") & " as tb1_H2002"
        wSQL &= ",tb1.H2003" & gIDX.ToString("d2") & " as tb1_H2003"
        wSQL &= ",tb1.H2004" & gIDX.ToString("d2") & " as tb1_H2004"
        wSQL &= ",tb1.H2040" & gIDX.ToString("d2") & " as tb1_H2040"
        wSQL &= ",tb1.H2041" & gIDX.ToString("d2") & " as tb1_H2041"
        wSQL &= ",tb1.H2043" & gIDX.ToString("d2") & " as tb1_H2043"
        wSQL &= ",tb1.H2047" & gIDX.ToString("d2") & " as tb1_H2047"
        wSQL &= " from HENY08011A as tb1"

        ' Same two-mode filter as in H0702Z更CL1: gikbn1 = 0 limits rows to gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, gikbn1 =
        ' 1 takes every HCD with SEL = 1 in 保険者マスタ, and any other value selects nothing.
        wSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        wSQL &= " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        wSQL &= "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        wSQL &= "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where "
        wSQL &= " TCD = tb1.TCD "
        wSQL &= " and  HCD = tb1.HCD) " & " = 1 "
        wSQL &= " and   " & gikbn1.ToString & " = 1)) "

        ' Only rows whose H2001xx for the chosen gIDX is not an empty string are copied. The "00"
        ' format gives the same two digits as "d2" above, for example 03.
        wSQL &= " and  tb1.H2001" & gIDX.ToString("00") & " <> ''"

        ' BETWEEN includes both bounds, so HCD 300 and HCD 887 are both copied.
        wSQL &= " And tb1.HCD between 300 And 887 "

        Try
            '----------------------------------------------------------------
            '　メッセージ内容抽出
            '----------------------------------------------------------------
            sr = db.ExecuteSql2(wSQL)

            If sr.HasRows = True Then

                While sr.Read

                    '----------------------------------------------------------------
                    '　データInsert
                    '----------------------------------------------------------------
                    Dim wUPD As String = ""
                    ' Builds one insert into HENY08WK2 for each source row, so running the method
                    ' twice adds the rows twice.
                    wUPD = "insert into HENY08WK2("
                    wUPD &= "  NENDO"
                    wUPD &= " ,TUKI"
                    wUPD &= " ,TCD"
                    wUPD &= " ,HCD"
                    wUPD &= " ,DIV"
                    wUPD &= " ,GYO"
                    wUPD &= " ,CHKKEY"
                    wUPD &= " ,H0001"
                    wUPD &= " ,H0002"
                    wUPD &= " ,H0003"
                    wUPD &= " ,H0004"
                    wUPD &= " ,H0040"
                    wUPD &= " ,H0042"
                    wUPD &= " ,H0044"
                    wUPD &= " ,H0048"
                    wUPD &= ")"
                    wUPD &= " values("

                    wUPD &= " " & "'" & sr("tb1_NENDO").ToString.Replace("'", "''") & "'"
                    ' TUKI is inserted as null whatever the source row holds.
                    wUPD &= ",null"
                    wUPD &= "," & sr("tb1_TCD").ToString
                    wUPD &= "," & sr("tb1_HCD").ToString
                    ' DIV is written unquoted, so every inserted row starts with the number 1.
                    wUPD &= "," & "01"
                    ' GYO takes the HGYO2xx value as a quoted string with its quotes doubled, and
                    ' CHKKEY is carried over the same way.
                    wUPD &= "," & "'" & sr("tb1_HGYO2").ToString.Replace("'", "''") & "'"
                    wUPD &= "," & "'" & sr("tb1_CHKKEY").ToString.Replace("'", "''") & "'"
                    ' H2001xx to H2004xx map one-to-one onto H0001 to H0004.
                    wUPD &= "," & "'" & sr("tb1_H2001").ToString.Replace("'", "''") & "'"
                    wUPD &= "," & "'" & sr("tb1_H2002").ToString.Replace("'", "''") & "'"
                    wUPD &= "," & "'" & sr("tb1_H2003").ToString.Replace("'", "''") & "'"
                    wUPD &= "," & "'" & sr("tb1_H2004").ToString.Replace("'", "''") & "'"
                    ' From here the suffixes shift. H2040xx goes to H0040, H2041xx to H0042,
                    ' H2043xx to H0044 and H2047xx to H0048, following the column list above.
                    wUPD &= "," & "'" & sr("tb1_H2040").ToString.Replace("'", "''") & "'"
                    wUPD &= "," & "'" & sr("tb1_H2041").ToString.Replace("'", "''") & "'"
                    wUPD &= "," & "'" & sr("tb1_H2043").ToString.Replace("'", "''") & "'"
                    wUPD &= "," & "'" & sr("tb1_H2047").ToString.Replace("'", "''") & "'"

                    wUPD &= ");"

                    ' The insert is sent while the reader is still positioned on the current row.
                    db.ExecuteSql(wUPD)

                End While

            End If
            ' Set only after every selected row has been inserted. A failure midway leaves the
            ' earlier inserts in HENY08WK2.
            H0703Z更20A = True
        Catch ex As Exception
            ' Adds the method name to the message and keeps the original exception as
            ' InnerException.
            Throw New Exception("H0703Z更20A " + ex.Message, ex)
        Finally
            ' Closes the reader on both paths, including when ExecuteSql2 returned a reader and a
            ' later insert threw.
            If sr IsNot Nothing Then sr.Dispose()
        End Try
    End Function
End Class
