Option Explicit On
Imports System.Data.Odbc
Imports System.Math

Partial Public Class ClsKousin

    '*************************************************************
    '処 理 名：更新 
    '関 数 名：H0702更41(2019/03～)
    '機能詳細：
    '*************************************************************
    Public Function H0702更41(ByVal gikbn1 As Integer) As Boolean

        ' readeru starts as Nothing so the Finally block can test it even when ExecuteSql2 throws
        ' before anything is assigned.
        Dim readeru As OdbcDataReader = Nothing
        ' The query text is built by joining the global year, prefecture and insurer values
        ' straight into the SQL as literals, so their text form decides what matches.
        Dim selectSQL As String

        ' The parameter gikbn1 hides the field of the same name, so the filters below use the
        ' argument.
        H0702更41 = False

        '合算用WKテーブルﾃﾞｰﾀ削除
        db.ExecuteSql("Delete From HENY08WK")

        ' Reads the source rows from HENY101F41 that will each become one row of HENY08WK.
        selectSQL = "select "
        ' gikbn1 = 0 keeps only gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and gikbn1 = 1 keeps every insurer whose 保険者マスタ SEL
        ' is 1. Any other value matches no rows, so the work table stays empty.
        selectSQL = selectSQL & " tb1.NENDO as tb1_NENDO"
        ' TUKI is selected but not used. The insert writes null for that column.
        selectSQL = selectSQL & ",tb1.TUKI as tb1_TUKI"
        ' TCD and HCD are later written unquoted into the insert and used in the DIV+18 lookup, so
        ' they are treated as numbers.
        selectSQL = selectSQL & ",tb1.TCD as tb1_TCD"
        selectSQL = selectSQL & ",tb1.HCD as tb1_HCD"
        selectSQL = selectSQL & ",tb1.DIV as tb1_DIV"
        ' CHKKEY and the four H000x text columns are copied as they are into the work row.
        selectSQL = selectSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        selectSQL = selectSQL & ",tb1.H0001 as tb1_H0001"
        selectSQL = selectSQL & ",tb1.H0002 as tb1_H0002"
        selectSQL = selectSQL & ",tb1.H0003 as tb1_H0003"
        selectSQL = selectSQL & ",tb1.H0004 as tb1_H0004"
        ' Rows with DIV 01–18 are kept when their own H0011 is nonzero or the paired row at DIV+18
        ' has a nonzero H0011.
        selectSQL = selectSQL & ",tb1.H0010 as tb1_H0010"
        ' H0011 minus H0014 of this row is the first half of the net amount written to H0042.
        selectSQL = selectSQL & ",tb1.H0011 as tb1_H0011"
        selectSQL = selectSQL & ",tb1.H0014 as tb1_H0014"
        ' H0017 is carried over on its own to H0047.
        selectSQL = selectSQL & ",tb1.H0017 as tb1_H0017"
        ' The same table also supplies the DIV+18 partner row, both in the correlated subquery
        ' below and in the Refer2 call inside the loop.
        selectSQL = selectSQL & " from HENY101F41 as tb1"
        ' The Date is turned into text with the current culture's format, so NENDO only matches
        ' rows stored in that same text form.
        selectSQL = selectSQL & " " & " where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          & " " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                          & " " & " and " _
                          & " (" _
                          & "(tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                          & "  and   " & gikbn1.ToString & " = 0) or ( " _
                          & "(select SEL from 保険者マスタ where " _
                          & " TCD = tb1.TCD" _
                          & " " & " and " _
                          & " HCD = tb1.HCD) " _
                          & " = 1" _
                          & " " & " and   " & gikbn1.ToString _
                          & "= 1)" _
                          & ")" _
                          & " " & " and  tb1.H0010<>''" _
                          & " " & " and  tb1.HCD between 300 and 887" _
                          & " " & " and  tb1.DIV between 01 and 18" _
                          & " " & " and " _
                          & " (tb1.H0011<>0 or ( " _
                          & "(select H0011 from HENY101F41 where " _
                          & " NENDO = tb1.NENDO" _
                          & " " & " and " _
                          & " TCD = tb1.TCD" _
                          & " " & " and " _
                          & " HCD = tb1.HCD" _
                          & " " & " and " _
                          & " DIV = tb1.DIV+18) " _
                          & " <>0)) "

        ' The work table delete above sits outside this Try, so a failure there reaches the caller
        ' without the method-name prefix added in the Catch.
        Try
            ' The reader is read forward once, and one INSERT is issued for each row while it is
            ' still open.
            readeru = db.ExecuteSql2(selectSQL)

            ' Each INSERT is rebuilt from scratch inside the loop, so no text carries over between
            ' rows.
            Dim strSQL As String

            ' With no matching rows the loop is skipped, HENY08WK stays empty after the delete,
            ' and the method still returns True.
            If readeru.HasRows Then
                ' Only rows with DIV 1 to 18 arrive here. Rows with DIV 19 to 36 are never
                ' inserted themselves and only add their amounts to their partner's net.
                While readeru.Read

                    'データがある場合

                    '--インサート 
                    strSQL = "insert into HENY08WK("
                    ' The values are placed by position, not by the column comments. H0010 goes to
                    ' H0040, the net amount to H0042, zeros to H0043–H0045, H0017 to H0047 and
                    ' zero to H0048.
                    strSQL = strSQL & "  NENDO"              '年度
                    strSQL = strSQL & " ,TUKI"               '月
                    strSQL = strSQL & " ,TCD"                '都道府県
                    strSQL = strSQL & " ,HCD"                '保険者番号
                    ' The column list has eighteen names, and the VALUES part below appends
                    ' eighteen values in the same order. Any column added here needs a value at
                    ' the matching position.
                    strSQL = strSQL & " ,DIV"
                    strSQL = strSQL & " ,GYO"                '行番号
                    strSQL = strSQL & " ,CHKKEY"             'チェックフラグ
                    strSQL = strSQL & " ,H0001"              '保険者名
                    strSQL = strSQL & " ,H0002"              '設置主体
                    strSQL = strSQL & " ,H0003"              '保険者種別
                    strSQL = strSQL & " ,H0004"              '集計区分
                    strSQL = strSQL & " ,H0040"              '諸控除
                    strSQL = strSQL & " ,H0042"              '支出金
                    strSQL = strSQL & " ,H0043"              '道府県繰入
                    strSQL = strSQL & " ,H0044"              '他会計繰入
                    strSQL = strSQL & " ,H0045"              '繰上充用金
                    strSQL = strSQL & " ,H0047"              '総額
                    strSQL = strSQL & " ,H0048"              '摘要

                    ' Closes the column list. The values that follow must keep the same order as
                    ' the names above.
                    strSQL = strSQL & ")"
                    ' Every value is written as a literal. Text values are quoted, and numeric and
                    ' computed values are appended bare.
                    strSQL = strSQL & " values("
                    ' NENDO is copied from the source row in quoted form, matching how the filter
                    ' compared it as text.
                    strSQL = strSQL & " '" & readeru("tb1_NENDO") & "'"
                    ' TUKI is always null in the work table.
                    strSQL = strSQL & ",null"
                    ' TCD and HCD go in unquoted, as they were compared as numbers in the filter.
                    strSQL = strSQL & "," & readeru("tb1_TCD").ToString
                    strSQL = strSQL & "," & readeru("tb1_HCD").ToString
                    ' DIV is written quoted, while GYO on the next line is computed from the same
                    ' value.
                    strSQL = strSQL & ",'" & readeru("tb1_DIV") & "'"
                    ' GYO equals DIV for 1 to 9 and is DIV plus 6 for 10 to 18. For example, DIV 5
                    ' gives GYO 5, DIV 10 gives 16 and DIV 18 gives 24, which leaves a gap of row
                    ' numbers 10 to 15.
                    strSQL = strSQL & "," & If(readeru("tb1_DIV") >= 10, readeru("tb1_DIV") + 6, readeru("tb1_DIV"))
                    ' Each single quote is doubled so text that contains an apostrophe stays one
                    ' SQL literal. For example, A'B is written as 'A''B'.
                    strSQL = strSQL & ",'" & readeru("tb1_CHKKEY").ToString.Replace("'", "''") & "'"
                    strSQL = strSQL & ",'" & readeru("tb1_H0001").ToString.Replace("'", "''") & "'"
                    strSQL = strSQL & ",'" & readeru("tb1_H0002").ToString.Replace("'", "''") & "'"
                    strSQL = strSQL & ",'" & readeru("tb1_H0003").ToString.Replace("'", "''") & "'"
                    strSQL = strSQL & ",'" & readeru("tb1_H0004").ToString.Replace("'", "''") & "'"
                    ' H0010 is never empty here, because the filter kept only rows with H0010<>''.
                    strSQL = strSQL & ",'" & readeru("tb1_H0010").ToString.Replace("'", "''") & "'"
                    ' The net is (H0011 − H0014) of this row plus the same difference from its
                    ' DIV+18 row. For example, 500 − 100 plus 200 − 50 gives 550.
                    strSQL = strSQL & "," & readeru("tb1_H0011") - readeru("tb1_H0014") + Refer2("HENY101F41", "H0011-H0014", "NENDO = '" & readeru("tb1_NENDO") & "'" & " And " & "TCD" & " = " & readeru("tb1_TCD") & " And " & "HCD" & " = " & readeru("tb1_HCD") & " And " & "DIV" & " = " & readeru("tb1_DIV") + 18, "") + 0 '★直接入力
                    strSQL = strSQL & ",0"
                    strSQL = strSQL & ",0"
                    strSQL = strSQL & ",0"
                    ' H0017 is written as a quoted value into H0047 and is not added to any other
                    ' amount.
                    strSQL = strSQL & ",'" & readeru("tb1_H0017") + 0 & "'" '摘要単位Ｃはプラス合算しない
                    strSQL = strSQL & ",0"
                    ' The trailing semicolon ends the single statement passed to ExecuteSql.
                    strSQL = strSQL & ");"

                    'INSERT実行
                    db.ExecuteSql(strSQL)

                End While
            End If
            ' The result becomes True only after every row has been inserted. Every failure inside
            ' the Try is rethrown, so callers get either True or an exception, never False.
            H0702更41 = True

            ' The Finally block still runs after Exit Function.
            Exit Function

        Catch ex As Exception
            ' The new exception puts the method name in front of the message and keeps the
            ' original as the inner exception, so the underlying ODBC error is not lost.
            Throw New Exception("H0702更41 " & ex.Message, ex)
        Finally
            ' Runs after the normal Exit Function as well as after a rethrow, so the reader is
            ' closed on both paths.
            If readeru IsNot Nothing Then readeru.Dispose()
        End Try

    End Function
    '*************************************************************
    '処 理 名：更新
    '関 数 名：H0702更42(2019/03～)
    '機能詳細：
    '*************************************************************
    Public Function H0702更42(ByVal gikbn1 As Integer) As Boolean

        ' Like H0702更41, the reader is declared as Nothing so that the Finally check works if the
        ' query fails.
        Dim readeru As OdbcDataReader = Nothing
        ' This method never clears or rebuilds HENY08WK. It only reads whatever is there, so
        ' H0702更41 must run first with the same gikbn1 and globals for the slots to match the
        ' current data.
        Dim selectSQL As String

        ' No work-table delete is done here, so if the work table is empty the join yields
        ' nothing, no record is updated, and the method still returns True.
        H0702更42 = False
        '集約後、上記で、追加したレコードに総額を会計合算
        selectSQL = "select "
        ' PKSEQ is the key the UPDATE uses to pick the one HENY08022 record to change.
        selectSQL = selectSQL & " tb1.PKSEQ as tb1_PKSEQ"
        selectSQL = selectSQL & ",tb1.NENDO as tb1_NENDO"
        selectSQL = selectSQL & ",tb1.TUKI as tb1_TUKI"
        selectSQL = selectSQL & ",tb1.TCD as tb1_TCD"
        selectSQL = selectSQL & ",tb1.HCD as tb1_HCD"
        selectSQL = selectSQL & ",tb1.DIV as tb1_DIV"
        selectSQL = selectSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        ' H4021 to H4033 are read only so they can be written back unchanged in the SET list.
        selectSQL = selectSQL & ",tb1.H4021 as tb1_H4021"
        selectSQL = selectSQL & ",tb1.H4022 as tb1_H4022"
        selectSQL = selectSQL & ",tb1.H4023 as tb1_H4023"
        selectSQL = selectSQL & ",tb1.H4031 as tb1_H4031"
        selectSQL = selectSQL & ",tb1.H4032 as tb1_H4032"
        selectSQL = selectSQL & ",tb1.H4033 as tb1_H4033"
        selectSQL = selectSQL & ",tb1.H400101 as tb1_H400101"
        selectSQL = selectSQL & ",tb1.H400102 as tb1_H400102"
        selectSQL = selectSQL & ",tb1.H400103 as tb1_H400103"
        selectSQL = selectSQL & ",tb1.H400104 as tb1_H400104"
        selectSQL = selectSQL & ",tb1.H400105 as tb1_H400105"
        selectSQL = selectSQL & ",tb1.H400106 as tb1_H400106"
        selectSQL = selectSQL & ",tb1.H400107 as tb1_H400107"
        selectSQL = selectSQL & ",tb1.H400201 as tb1_H400201"
        selectSQL = selectSQL & ",tb1.H400202 as tb1_H400202"
        selectSQL = selectSQL & ",tb1.H400203 as tb1_H400203"
        selectSQL = selectSQL & ",tb1.H400204 as tb1_H400204"
        selectSQL = selectSQL & ",tb1.H400205 as tb1_H400205"
        selectSQL = selectSQL & ",tb1.H400206 as tb1_H400206"
        selectSQL = selectSQL & ",tb1.H400207 as tb1_H400207"
        selectSQL = selectSQL & ",tb1.H400301 as tb1_H400301"
        selectSQL = selectSQL & ",tb1.H400302 as tb1_H400302"
        selectSQL = selectSQL & ",tb1.H400303 as tb1_H400303"
        selectSQL = selectSQL & ",tb1.H400304 as tb1_H400304"
        selectSQL = selectSQL & ",tb1.H400305 as tb1_H400305"
        selectSQL = selectSQL & ",tb1.H400306 as tb1_H400306"
        selectSQL = selectSQL & ",tb1.H400307 as tb1_H400307"
        selectSQL = selectSQL & ",tb1.H400401 as tb1_H400401"
        selectSQL = selectSQL & ",tb1.H400402 as tb1_H400402"
        selectSQL = selectSQL & ",tb1.H400403 as tb1_H400403"
        selectSQL = selectSQL & ",tb1.H400404 as tb1_H400404"
        selectSQL = selectSQL & ",tb1.H400405 as tb1_H400405"
        selectSQL = selectSQL & ",tb1.H400406 as tb1_H400406"
        selectSQL = selectSQL & ",tb1.H400407 as tb1_H400407"

        selectSQL = selectSQL & ",tb1.H404001 as tb1_H404001"
        selectSQL = selectSQL & ",tb1.H404002 as tb1_H404002"
        selectSQL = selectSQL & ",tb1.H404003 as tb1_H404003"
        selectSQL = selectSQL & ",tb1.H404004 as tb1_H404004"
        selectSQL = selectSQL & ",tb1.H404005 as tb1_H404005"
        selectSQL = selectSQL & ",tb1.H404006 as tb1_H404006"
        selectSQL = selectSQL & ",tb1.H404007 as tb1_H404007"
        selectSQL = selectSQL & ",tb1.HGYO401 as tb1_HGYO401"
        selectSQL = selectSQL & ",tb1.HGYO402 as tb1_HGYO402"
        selectSQL = selectSQL & ",tb1.HGYO403 as tb1_HGYO403"
        selectSQL = selectSQL & ",tb1.HGYO404 as tb1_HGYO404"
        selectSQL = selectSQL & ",tb1.HGYO405 as tb1_HGYO405"
        selectSQL = selectSQL & ",tb1.HGYO406 as tb1_HGYO406"
        selectSQL = selectSQL & ",tb1.HGYO407 as tb1_HGYO407"
        selectSQL = selectSQL & ",tb1.H404101 as tb1_H404101"
        selectSQL = selectSQL & ",tb1.H404102 as tb1_H404102"
        selectSQL = selectSQL & ",tb1.H404103 as tb1_H404103"
        selectSQL = selectSQL & ",tb1.H404104 as tb1_H404104"
        selectSQL = selectSQL & ",tb1.H404105 as tb1_H404105"
        selectSQL = selectSQL & ",tb1.H404106 as tb1_H404106"
        selectSQL = selectSQL & ",tb1.H404107 as tb1_H404107"

        selectSQL = selectSQL & ",tb1.H404201 as tb1_H404201"
        selectSQL = selectSQL & ",tb1.H404202 as tb1_H404202"
        selectSQL = selectSQL & ",tb1.H404203 as tb1_H404203"
        selectSQL = selectSQL & ",tb1.H404204 as tb1_H404204"
        selectSQL = selectSQL & ",tb1.H404205 as tb1_H404205"
        selectSQL = selectSQL & ",tb1.H404206 as tb1_H404206"
        selectSQL = selectSQL & ",tb1.H404207 as tb1_H404207"

        selectSQL = selectSQL & ",tb1.H404301 as tb1_H404301"
        selectSQL = selectSQL & ",tb1.H404302 as tb1_H404302"
        selectSQL = selectSQL & ",tb1.H404303 as tb1_H404303"
        selectSQL = selectSQL & ",tb1.H404304 as tb1_H404304"
        selectSQL = selectSQL & ",tb1.H404305 as tb1_H404305"
        selectSQL = selectSQL & ",tb1.H404306 as tb1_H404306"
        selectSQL = selectSQL & ",tb1.H404307 as tb1_H404307"

        selectSQL = selectSQL & ",tb1.H404601 as tb1_H404601"
        selectSQL = selectSQL & ",tb1.H404602 as tb1_H404602"
        selectSQL = selectSQL & ",tb1.H404603 as tb1_H404603"
        selectSQL = selectSQL & ",tb1.H404604 as tb1_H404604"
        selectSQL = selectSQL & ",tb1.H404605 as tb1_H404605"
        selectSQL = selectSQL & ",tb1.H404606 as tb1_H404606"
        selectSQL = selectSQL & ",tb1.H404607 as tb1_H404607"

        selectSQL = selectSQL & ",tb1.H404701 as tb1_H404701"
        selectSQL = selectSQL & ",tb1.H404702 as tb1_H404702"
        selectSQL = selectSQL & ",tb1.H404703 as tb1_H404703"
        selectSQL = selectSQL & ",tb1.H404704 as tb1_H404704"
        selectSQL = selectSQL & ",tb1.H404705 as tb1_H404705"
        selectSQL = selectSQL & ",tb1.H404706 as tb1_H404706"
        selectSQL = selectSQL & ",tb1.H404707 as tb1_H404707"

        ' H4171 to H4187 are likewise read only to be written back as they are.
        selectSQL = selectSQL & ",tb1.H4171 as tb1_H4171"
        selectSQL = selectSQL & ",tb1.H4173 as tb1_H4173"
        selectSQL = selectSQL & ",tb1.H4177 as tb1_H4177"
        selectSQL = selectSQL & ",tb1.H4181 as tb1_H4181"
        selectSQL = selectSQL & ",tb1.H4183 as tb1_H4183"
        selectSQL = selectSQL & ",tb1.H4187 as tb1_H4187"

        ' tb2 columns come from the HENY08WK row and supply the values for the slot chosen by its
        ' DIV.
        selectSQL = selectSQL & ",tb2.DIV as tb2_DIV"
        selectSQL = selectSQL & ",tb2.H0001 as tb2_H0001"
        selectSQL = selectSQL & ",tb2.H0002 as tb2_H0002"
        selectSQL = selectSQL & ",tb2.H0003 as tb2_H0003"
        selectSQL = selectSQL & ",tb2.H0004 as tb2_H0004"
        selectSQL = selectSQL & ",tb2.H0040 as tb2_H0040"
        ' GYO is needed for the HGYO4nn slot. Because the filter keeps DIV 7 or less, GYO equals
        ' DIV for every row that reaches the update.
        selectSQL = selectSQL & ",tb2.GYO as tb2_GYO"
        selectSQL = selectSQL & ",tb2.H0042 as tb2_H0042"
        selectSQL = selectSQL & ",tb2.H0047 as tb2_H0047"
        ' HENY08022 is the summary table that gets updated. Its rows are matched to the work rows
        ' by year, prefecture and insurer.
        selectSQL = selectSQL & " from HENY08022 as tb1"
        ' The join has no DIV condition, so one summary record pairs with every matching work row.
        ' That gives one UPDATE per work row, each filling a different slot.
        selectSQL = selectSQL & " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The insurer filter repeats the one in H0702更41, so only records whose work rows were
        ' built in that step are touched.
        selectSQL = selectSQL & " " & " where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          & " " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                          & " " & " and " _
                          & " (" _
                          & "(tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                          & "  and   " & gikbn1.ToString & " = 0) or ( " _
                          & "(select SEL from 保険者マスタ where " _
                          & " TCD = tb1.TCD" _
                          & " " & " and " _
                          & " HCD = tb1.HCD) " _
                          & " = 1" _
                          & " " & " and   " & gikbn1.ToString _
                          & "= 1)) and  tb1.NENDO = tb2.NENDO  and  " _
                          & "tb1.TCD = tb2.TCD  and  tb1.HCD = tb2.HCD and tb2.DIV <= 7"
        ' The filter ends with tb2.DIV <= 7, so only work rows with DIV 1 to 7 fill slots 01 to
        ' 07. Work rows with DIV 8 to 18 built by H0702更41 are not written here.
        Try
            ' Each joined row pairs one summary record with one work row, so a record with five
            ' qualifying work rows is read five times.
            readeru = db.ExecuteSql2(selectSQL)

            Dim strSQL As String

            ' No joined rows means no UPDATE is run, and the summary records keep their previous
            ' slot values.
            If readeru.HasRows Then

                ' Updates run in reader order. Each statement sets only the slot columns for its
                ' own DIV, so slots written by earlier rows for the same PKSEQ stay in place.
                While readeru.Read

                    'データがある場合

                    '--アップデート
                    strSQL = "UPDATE HENY08022 SET "
                    ' Key and fixed amount columns are set back to the values just read, so they
                    ' stay unchanged. Only the slot columns change.
                    strSQL = strSQL & " NENDO =  '" & readeru("tb1_NENDO") & "'"
                    ' TCD, HCD and the H40xx amounts are written unquoted, in the same form in
                    ' which they were read.
                    strSQL = strSQL & ",TCD =  " & readeru("tb1_TCD")
                    strSQL = strSQL & ",HCD =  " & readeru("tb1_HCD")
                    ' This is the summary record's own DIV and is left as it was. The slot is
                    ' chosen by the work row's DIV read below.
                    strSQL = strSQL & ",DIV =  " & readeru("tb1_DIV")
                    strSQL = strSQL & ",CHKKEY =  '" & readeru("tb1_CHKKEY").ToString.Replace("'", "''") & "'"
                    strSQL = strSQL & ",H4021 =  " & readeru("tb1_H4021")
                    strSQL = strSQL & ",H4022 =  " & readeru("tb1_H4022")
                    strSQL = strSQL & ",H4023 =  " & readeru("tb1_H4023")
                    strSQL = strSQL & ",H4031 =  " & readeru("tb1_H4031")
                    strSQL = strSQL & ",H4032 =  " & readeru("tb1_H4032")
                    strSQL = strSQL & ",H4033 =  " & readeru("tb1_H4033")
                    ' s摘要 holds the work row's DIV as an integer so that it can be formatted as
                    ' the two-digit column suffix.
                    Dim s摘要 As Integer
                    ' The slot number is the two-digit DIV. For example, DIV 3 writes H400103,
                    ' H400203, H400303, H400403, H404003, HGYO403, H404103 and H404603.
                    s摘要 = CType(readeru("tb2_DIV"), Integer)
                    ' The four text slot columns get the insurer details from the work row, with
                    ' quotes doubled as in the insert step.
                    strSQL = strSQL & ",H4001" & s摘要.ToString("d2") & "='" & readeru("tb2_H0001").ToString.Replace("'", "''") & "'"
                    strSQL = strSQL & ",H4002" & s摘要.ToString("d2") & "='" & readeru("tb2_H0002").ToString.Replace("'", "''") & "'"
                    strSQL = strSQL & ",H4003" & s摘要.ToString("d2") & "='" & readeru("tb2_H0003").ToString.Replace("'", "''") & "'"
                    strSQL = strSQL & ",H4004" & s摘要.ToString("d2") & "='" & readeru("tb2_H0004").ToString.Replace("'", "''") & "'"
                    ' Slot columns take the work-row values by position. H4040nn gets H0040 (the
                    ' text copied from H0010), H4041nn gets the H0042 net amount, and H4046nn gets
                    ' H0047 (copied from H0017).
                    strSQL = strSQL & ",H4040" & s摘要.ToString("d2") & "='" & readeru("tb2_H0040").ToString.Replace("'", "''") & "'"
                    ' HGYO4nn gets the row number unquoted. With DIV 1 to 7 this is the same
                    ' number as the slot, so DIV 6 sets HGYO406 = 6.
                    strSQL = strSQL & ",HGYO4" & s摘要.ToString("d2") & "=" & readeru("tb2_GYO")
                    ' H4041nn receives the net amount worked out in H0702更41, for example 550 for
                    ' the pair traced there.
                    strSQL = strSQL & ",H4041" & s摘要.ToString("d2") & "=" & readeru("tb2_H0042")
                    strSQL = strSQL & ",H4046" & s摘要.ToString("d2") & "=" & readeru("tb2_H0047")
                    ' Writing H4171 to H4187 back from the values just read leaves them unchanged.
                    strSQL = strSQL & ",H4171 =  " & readeru("tb1_H4171")
                    strSQL = strSQL & ",H4173 =  " & readeru("tb1_H4173")
                    strSQL = strSQL & ",H4177 =  " & readeru("tb1_H4177")
                    strSQL = strSQL & ",H4181 =  " & readeru("tb1_H4181")
                    strSQL = strSQL & ",H4183 =  " & readeru("tb1_H4183")
                    strSQL = strSQL & ",H4187 =  " & readeru("tb1_H4187")
                    ' PKSEQ identifies the one summary record. Several updates for the same
                    ' insurer hit the same row in turn.
                    strSQL = strSQL & " where PKSEQ = " & readeru("tb1_PKSEQ") & ";"

                    'UPDATE実行
                    db.ExecuteSql(strSQL)

                End While
            End If
            ' Set only after every joined row has been applied. Any failure is rethrown by the
            ' Catch, so False is never returned to the caller.
            H0702更42 = True

            ' The Finally block still disposes of the reader after this early exit.
            Exit Function

        Catch ex As Exception
            ' Puts the method name in front of the message, as H0702更41 does, and keeps the
            ' original exception as the inner exception.
            Throw New Exception("H0702更42 " & ex.Message, ex)
        Finally
            ' Closes the reader on both success and failure, matching the cleanup in H0702更41.
            If readeru IsNot Nothing Then readeru.Dispose()
        End Try

    End Function
End Class
