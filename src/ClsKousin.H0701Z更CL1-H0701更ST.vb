' Clears and renumbers rows in two work tables by reading them with an ODBC reader and issuing one
' UPDATE per row through the class's shared db helper. H0701Z更CL1 selects the HENY08011A rows for
' the current year and prefecture code held in the class-level g-variables, then blanks their text
' cells and zeroes their numeric cells in place. H0701更ST walks HENY08WK in a fixed sort order and
' rewrites DIV as a running number that restarts whenever HCD changes. Both methods only ever
' return True; any failure is rethrown with the method name prepended to the message, after the
' reader is disposed.
Imports System.Data.Odbc
Imports System.Security.Cryptography
Imports SELNETIX.ClsComFnc
Imports SELNETIX.ClsComDb
Imports SELNETIX.FreeFunction
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 picks the scope. With 0, only the single insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is cleared. With 1,
    ''' every insurer in the prefecture whose 保険者マスタ row has SEL = 1 is cleared. Any other value
    ''' makes both branches of the filter false, so no rows are touched and the method still returns
    ''' True.
    ''' </summary>
    Public Function H0701Z更CL1(ByVal gikbn1 As Integer) As Boolean
        Dim dbReader1 As OdbcDataReader = Nothing
        ' Starts as False, but the shown paths either reach the True assignment or throw, so
        ' callers see True or an exception.
        H0701Z更CL1 = False
        Dim strSQL As String = ""


        ' The loop below reads only PKSEQ, NENDO, TCD, HCD and DIV from this list; the other
        ' aliased columns are fetched along with them.
        strSQL = "select "
        strSQL += " tb1.PKSEQ as tb1_PKSEQ"
        strSQL += ",tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TUKI as tb1_TUKI"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        '1月
        strSQL += ",tb1.H200101 as tb1_H200101"
        strSQL += ",tb1.H200102 as tb1_H200102"
        strSQL += ",tb1.H200103 as tb1_H200103"
        strSQL += ",tb1.H200104 as tb1_H200104"
        strSQL += ",tb1.H200105 as tb1_H200105"
        strSQL += ",tb1.H200106 as tb1_H200106"
        strSQL += ",tb1.H200107 as tb1_H200107"
        strSQL += ",tb1.H200108 as tb1_H200108"
        strSQL += ",tb1.H200109 as tb1_H200109"
        strSQL += ",tb1.H200201 as tb1_H200201"
        strSQL += ",tb1.H200202 as tb1_H200202"
        strSQL += ",tb1.H200203 as tb1_H200203"
        strSQL += ",tb1.H200204 as tb1_H200204"
        strSQL += ",tb1.H200205 as tb1_H200205"
        strSQL += ",tb1.H200206 as tb1_H200206"
        strSQL += ",tb1.H200207 as tb1_H200207"
        strSQL += ",tb1.H200208 as tb1_H200208"
        strSQL += ",tb1.H200209 as tb1_H200209"
        strSQL += ",tb1.H200301 as tb1_H200301"
        strSQL += ",tb1.H200302 as tb1_H200302"
        strSQL += ",tb1.H200303 as tb1_H200303"
        strSQL += ",tb1.H200304 as tb1_H200304"
        strSQL += ",tb1.H200305 as tb1_H200305"
        strSQL += ",tb1.H200306 as tb1_H200306"
        strSQL += ",tb1.H200307 as tb1_H200307"
        strSQL += ",tb1.H200308 as tb1_H200308"
        strSQL += ",tb1.H200309 as tb1_H200309"
        strSQL += ",tb1.H200401 as tb1_H200401"
        strSQL += ",tb1.H200402 as tb1_H200402"
        strSQL += ",tb1.H200403 as tb1_H200403"
        strSQL += ",tb1.H200404 as tb1_H200404"
        strSQL += ",tb1.H200405 as tb1_H200405"
        strSQL += ",tb1.H200406 as tb1_H200406"
        strSQL += ",tb1.H200407 as tb1_H200407"
        strSQL += ",tb1.H200408 as tb1_H200408"
        strSQL += ",tb1.H200409 as tb1_H200409"
        strSQL += ",tb1.H204001 as tb1_H204001"
        strSQL += ",tb1.H204002 as tb1_H204002"
        strSQL += ",tb1.H204003 as tb1_H204003"
        strSQL += ",tb1.H204004 as tb1_H204004"
        strSQL += ",tb1.H204005 as tb1_H204005"
        strSQL += ",tb1.H204006 as tb1_H204006"
        strSQL += ",tb1.H204007 as tb1_H204007"
        strSQL += ",tb1.H204008 as tb1_H204008"
        strSQL += ",tb1.H204009 as tb1_H204009"
        strSQL += ",tb1.HGYO201 as tb1_HGYO201"
        strSQL += ",tb1.HGYO202 as tb1_HGYO202"
        strSQL += ",tb1.HGYO203 as tb1_HGYO203"
        strSQL += ",tb1.HGYO204 as tb1_HGYO204"
        strSQL += ",tb1.HGYO205 as tb1_HGYO205"
        strSQL += ",tb1.HGYO206 as tb1_HGYO206"
        strSQL += ",tb1.HGYO207 as tb1_HGYO207"
        strSQL += ",tb1.HGYO208 as tb1_HGYO208"
        strSQL += ",tb1.HGYO209 as tb1_HGYO209"
        strSQL += ",tb1.H204101 as tb1_H204101"
        strSQL += ",tb1.H204102 as tb1_H204102"
        strSQL += ",tb1.H204103 as tb1_H204103"
        strSQL += ",tb1.H204104 as tb1_H204104"
        strSQL += ",tb1.H204105 as tb1_H204105"
        strSQL += ",tb1.H204106 as tb1_H204106"
        strSQL += ",tb1.H204107 as tb1_H204107"
        strSQL += ",tb1.H204108 as tb1_H204108"
        strSQL += ",tb1.H204109 as tb1_H204109"
        strSQL += ",tb1.H204201 as tb1_H204201"
        strSQL += ",tb1.H204202 as tb1_H204202"
        strSQL += ",tb1.H204203 as tb1_H204203"
        strSQL += ",tb1.H204204 as tb1_H204204"
        strSQL += ",tb1.H204205 as tb1_H204205"
        strSQL += ",tb1.H204206 as tb1_H204206"
        strSQL += ",tb1.H204207 as tb1_H204207"
        strSQL += ",tb1.H204208 as tb1_H204208"
        strSQL += ",tb1.H204209 as tb1_H204209"
        strSQL += ",tb1.H204301 as tb1_H204301"
        strSQL += ",tb1.H204302 as tb1_H204302"
        strSQL += ",tb1.H204303 as tb1_H204303"
        strSQL += ",tb1.H204304 as tb1_H204304"
        strSQL += ",tb1.H204305 as tb1_H204305"
        strSQL += ",tb1.H204306 as tb1_H204306"
        strSQL += ",tb1.H204307 as tb1_H204307"
        strSQL += ",tb1.H204308 as tb1_H204308"
        strSQL += ",tb1.H204309 as tb1_H204309"
        strSQL += ",tb1.H204601 as tb1_H204601"
        strSQL += ",tb1.H204602 as tb1_H204602"
        strSQL += ",tb1.H204603 as tb1_H204603"
        strSQL += ",tb1.H204604 as tb1_H204604"
        strSQL += ",tb1.H204605 as tb1_H204605"
        strSQL += ",tb1.H204606 as tb1_H204606"
        strSQL += ",tb1.H204607 as tb1_H204607"
        strSQL += ",tb1.H204608 as tb1_H204608"
        strSQL += ",tb1.H204609 as tb1_H204609"
        strSQL += ",tb1.H204701 as tb1_H204701"
        strSQL += ",tb1.H204702 as tb1_H204702"
        strSQL += ",tb1.H204703 as tb1_H204703"
        strSQL += ",tb1.H204704 as tb1_H204704"
        strSQL += ",tb1.H204705 as tb1_H204705"
        strSQL += ",tb1.H204706 as tb1_H204706"
        strSQL += ",tb1.H204707 as tb1_H204707"
        strSQL += ",tb1.H204708 as tb1_H204708"
        strSQL += ",tb1.H204709 as tb1_H204709"
        ' The WHERE clause appended next compares NENDO as a quoted literal, but splices TCD, HCD
        ' and gikbn1 in as bare numbers. Those values must therefore be numeric for the SQL to
        ' parse.
        strSQL += " from HENY08011A as tb1"


        '2020/01/29 検索年度条件を追加
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
            + "  and  ((tb1.HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString + "  and   " + gikbn1.ToString + " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " + gikbn1.ToString + "= 1)) "


        Try

            ' ExecuteSql2 returns an open reader, and the per-row UPDATEs below run through
            ' db.ExecuteSql while this reader is still being read.
            dbReader1 = db.ExecuteSql2(strSQL)

            Dim strSQL2 As String = ""

            ' When the filter matches nothing, the loop is skipped and the method falls through to
            ' success.
            If dbReader1.HasRows Then
                Do While (dbReader1.Read)

                    'コピー
                    strSQL2 = "UPDATE HENY08011A SET "
                    ' NENDO, TCD, HCD and DIV are written back with the values just read, so these
                    ' key columns keep their contents while the rest of the row is reset.
                    strSQL2 += " NENDO =  '" & dbReader1("tb1_NENDO") & "'"
                    strSQL2 += ",TCD =  " & dbReader1("tb1_TCD")
                    strSQL2 += ",HCD =  " & dbReader1("tb1_HCD")
                    strSQL2 += ",DIV =  " & dbReader1("tb1_DIV")

                    'クリア
                    '1月
                    strSQL2 += ",H200101 =  '" + "" + "'"
                    ' All H2001xx–H2004xx and H2040xx cells are text and are set to an empty
                    ' quoted string rather than NULL.
                    strSQL2 += ",H200102 =  '" + "" + "'"
                    strSQL2 += ",H200103 =  '" + "" + "'"
                    strSQL2 += ",H200104 =  '" + "" + "'"
                    strSQL2 += ",H200105 =  '" + "" + "'"
                    strSQL2 += ",H200106 =  '" + "" + "'"
                    strSQL2 += ",H200107 =  '" + "" + "'"
                    strSQL2 += ",H200108 =  '" + "" + "'"
                    strSQL2 += ",H200109 =  '" + "" + "'"
                    '2月
                    strSQL2 += ",H200201 =  '" + "" + "'"
                    strSQL2 += ",H200202 =  '" + "" + "'"
                    strSQL2 += ",H200203 =  '" + "" + "'"
                    strSQL2 += ",H200204 =  '" + "" + "'"
                    strSQL2 += ",H200205 =  '" + "" + "'"
                    strSQL2 += ",H200206 =  '" + "" + "'"
                    strSQL2 += ",H200207 =  '" + "" + "'"
                    strSQL2 += ",H200208 =  '" + "" + "'"
                    strSQL2 += ",H200209 =  '" + "" + "'"
                    '3月
                    strSQL2 += ",H200301 =  '" + "" + "'"
                    strSQL2 += ",H200302 =  '" + "" + "'"
                    strSQL2 += ",H200303 =  '" + "" + "'"
                    strSQL2 += ",H200304 =  '" + "" + "'"
                    strSQL2 += ",H200305 =  '" + "" + "'"
                    strSQL2 += ",H200306 =  '" + "" + "'"
                    strSQL2 += ",H200307 =  '" + "" + "'"
                    strSQL2 += ",H200308 =  '" + "" + "'"
                    strSQL2 += ",H200309 =  '" + "" + "'"
                    '4月
                    strSQL2 += ",H200401 =  '" + "" + "'"
                    strSQL2 += ",H200402 =  '" + "" + "'"
                    strSQL2 += ",H200403 =  '" + "" + "'"
                    strSQL2 += ",H200404 =  '" + "" + "'"
                    strSQL2 += ",H200405 =  '" + "" + "'"
                    strSQL2 += ",H200406 =  '" + "" + "'"
                    strSQL2 += ",H200407 =  '" + "" + "'"
                    strSQL2 += ",H200408 =  '" + "" + "'"
                    strSQL2 += ",H200409 =  '" + "" + "'"
                    '保健指導
                    strSQL2 += ",H204001 =  '" + "" + "'"
                    strSQL2 += ",H204002 =  '" + "" + "'"
                    strSQL2 += ",H204003 =  '" + "" + "'"
                    strSQL2 += ",H204004 =  '" + "" + "'"
                    strSQL2 += ",H204005 =  '" + "" + "'"
                    strSQL2 += ",H204006 =  '" + "" + "'"
                    strSQL2 += ",H204007 =  '" + "" + "'"
                    strSQL2 += ",H204008 =  '" + "" + "'"
                    strSQL2 += ",H204009 =  '" + "" + "'"
                    '小計
                    strSQL2 += ",HGYO201 =  " & 0
                    ' From HGYO2xx onward the columns are numeric, so the literal 0 is appended
                    ' without quotes. For example, this yields ",HGYO202 =  0".
                    strSQL2 += ",HGYO202 =  " & 0
                    strSQL2 += ",HGYO203 =  " & 0
                    strSQL2 += ",HGYO204 =  " & 0
                    strSQL2 += ",HGYO205 =  " & 0
                    strSQL2 += ",HGYO206 =  " & 0
                    strSQL2 += ",HGYO207 =  " & 0
                    strSQL2 += ",HGYO208 =  " & 0
                    strSQL2 += ",HGYO209 =  " & 0
                    'クリア
                    '医療機関
                    strSQL2 += ",H204101 =  " & 0
                    strSQL2 += ",H204102 =  " & 0
                    strSQL2 += ",H204103 =  " & 0
                    strSQL2 += ",H204104 =  " & 0
                    strSQL2 += ",H204105 =  " & 0
                    strSQL2 += ",H204106 =  " & 0
                    strSQL2 += ",H204107 =  " & 0
                    strSQL2 += ",H204108 =  " & 0
                    strSQL2 += ",H204109 =  " & 0
                    '歯科
                    strSQL2 += ",H204201 =  " & 0
                    strSQL2 += ",H204202 =  " & 0
                    strSQL2 += ",H204203 =  " & 0
                    strSQL2 += ",H204204 =  " & 0
                    strSQL2 += ",H204205 =  " & 0
                    strSQL2 += ",H204206 =  " & 0
                    strSQL2 += ",H204207 =  " & 0
                    strSQL2 += ",H204208 =  " & 0
                    strSQL2 += ",H204209 =  " & 0
                    '法定
                    strSQL2 += ",H204301 =  " & 0
                    strSQL2 += ",H204302 =  " & 0
                    strSQL2 += ",H204303 =  " & 0
                    strSQL2 += ",H204304 =  " & 0
                    strSQL2 += ",H204305 =  " & 0
                    strSQL2 += ",H204306 =  " & 0
                    strSQL2 += ",H204307 =  " & 0
                    strSQL2 += ",H204308 =  " & 0
                    strSQL2 += ",H204309 =  " & 0
                    '被保険者数
                    strSQL2 += ",H204601 =  " & 0
                    strSQL2 += ",H204602 =  " & 0
                    strSQL2 += ",H204603 =  " & 0
                    strSQL2 += ",H204604 =  " & 0
                    strSQL2 += ",H204605 =  " & 0
                    strSQL2 += ",H204606 =  " & 0
                    strSQL2 += ",H204607 =  " & 0
                    strSQL2 += ",H204608 =  " & 0
                    strSQL2 += ",H204609 =  " & 0
                    '人口
                    strSQL2 += ",H204701 =  " & 0
                    strSQL2 += ",H204702 =  " & 0
                    strSQL2 += ",H204703 =  " & 0
                    strSQL2 += ",H204704 =  " & 0
                    strSQL2 += ",H204705 =  " & 0
                    strSQL2 += ",H204706 =  " & 0
                    strSQL2 += ",H204707 =  " & 0
                    strSQL2 += ",H204708 =  " & 0
                    strSQL2 += ",H204709 =  " & 0

                    ' PKSEQ from the same reader row targets exactly the record that was selected,
                    ' independent of the NENDO/TCD/HCD values re-set above.
                    strSQL2 += " where PKSEQ = " & dbReader1("tb1_PKSEQ") & ";"

                    ' Statements are sent one at a time. If a later row throws, the rows already
                    ' processed remain cleared.
                    db.ExecuteSql(strSQL2)

                Loop
            End If

            ' Reached after every selected row has been updated, including the case of zero rows.
            H0701Z更CL1 = True

        Catch ex As Exception
            ' Wraps the error with the method name as a prefix and keeps the original as
            ' InnerException.
            Throw New Exception("H0701Z更CL1 " + ex.Message, ex)
        Finally
            ' Runs on both success and failure, so the reader is released even when an UPDATE
            ' throws mid-loop.
            If dbReader1 IsNot Nothing Then dbReader1.Dispose()

        End Try

            Exit Function

    End Function

    '#############################################################################
    ':処 理 名  :対象者マスタ更新
    ':関 数 名  :H0701更ST
    ':引    数  :
    ':戻 り 値  :
    ':処理説明  :
    ':備    考  :
    '##############################################################################
    Public Function H0701更ST() As Boolean
        ' As in H0701Z更CL1, False is never actually returned: the method ends in True or an
        ' exception.
        H0701更ST = False

        Dim dbReader1 As OdbcDataReader = Nothing

        Dim strSQL As String = ""
        Dim strSQL2 As String = ""
        ' Holds the HCD of the previous row. It starts at 0, which no real group has matched yet.
        Dim wcodeSTORE_BK As Integer = 0
        ' Per-group counter written into DIV.
        Dim wcode1 As Integer = 0

        strSQL = "select "
        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.DIV as tb1_DIV"
        strSQL += ",tb1.GYO as tb1_GYO"
        strSQL += ",tb1.CHKKEY as tb1_CHKKEY"

        strSQL += " from HENY08WK as tb1"

        ' Grouping depends on this ORDER BY. Rows with the same HCD arrive together, and within a
        ' group they are ordered by H0042 descending, then H0001, then GYO. That order fixes which
        ' row gets DIV 1.
        strSQL += " order by tb1.HCD,tb1.H0042 desc,tb1.H0001,tb1.GYO;"


        Try

            dbReader1 = db.ExecuteSql2(strSQL)

            If dbReader1.HasRows Then
                Do While (dbReader1.Read)

                    ' When the HCD changes, the stored code is replaced and the counter restarts
                    ' at 1. Otherwise it is incremented. For HCD values 5,5,5,7 the rows get DIV
                    ' 1,2,3,1. If the first row's HCD is 0, the else branch runs, but 0 + 1 still
                    ' gives 1. The comparison relies on late binding, so HCD must convert to
                    ' Integer.
                    If wcodeSTORE_BK <> dbReader1("tb1_HCD") Then
                        wcodeSTORE_BK = dbReader1("tb1_HCD")
                        wcode1 = 1
                    Else
                        wcode1 = wcode1 + 1
                    End If

                    strSQL2 = "UPDATE HENY08WK SET "
                    ' The counter is written as an unquoted number.
                    strSQL2 += " DIV =  " & wcode1
                    ' The row is addressed by CHKKEY as a quoted string. Any rows sharing one
                    ' CHKKEY all receive the same DIV, and the last write wins.
                    strSQL2 += " where CHKKEY ='" & dbReader1("tb1_CHKKEY") & "';"

                    db.ExecuteSql(strSQL2)

                Loop
            End If

            ' Success flag, set only once all rows have been renumbered. An empty HENY08WK skips
            ' the loop and lands here too.
            H0701更ST = True

        Catch ex As Exception
            ' Same wrapping as above: the method name is prefixed to the message and the original
            ' exception is kept as InnerException.
            Throw New Exception("H0701更ST " + ex.Message, ex)
        Finally
            ' Disposes the reader whether the loop completed or threw.
            If dbReader1 IsNot Nothing Then dbReader1.Dispose()
        End Try

    End Function


End Class
