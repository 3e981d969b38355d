' Builds the work table HENY08WK from HENY09F21 rows, then copies those work rows into numbered
' column slots of HENY08011 records. H0701更21 empties HENY08WK, selects the HENY09F21 rows for the
' year, TCD and HCD held in the class fields gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and inserts
' one work row per match. H0701更22 joins HENY08011 to HENY08WK and issues one UPDATE per joined
' row, so it must run after H0701更21 for the same selection. Both methods build SQL by string
' concatenation and run it through the shared db object. Both rethrow failures with the method
' name prefixed and return True when they finish.
Imports SELNETIX.ClsComFunc
Imports System.Math

Imports Microsoft.VisualBasic

Partial Public Class ClsKousin

    ''' <summary>
    ''' Fills HENY08WK from HENY09F21 and returns True once every matching row is inserted. gikbn1
    ''' picks the HCD rule in the query: 0 keeps only gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps every HCD whose
    ''' 保険者マスタ SEL is 1. Any other value matches neither branch, and the work table is left empty.
    ''' </summary>
    Public Function H0701更21(ByVal gikbn1 As Integer) As Boolean

        Dim myReader As Odbc.OdbcDataReader = Nothing
        Dim tmpSQL As String
        Dim sqlSQL As String
        ' Becomes True only after the loop ends. On failure the exception is rethrown, so callers
        ' get True or an exception, never False.
        Dim bl As Boolean = False

        ' Emptying the table first means H0701更22 joins only the rows written by this call.
        db.ExecuteSql("Delete From HENY08WK") '一時テーブル内の過去レコードをクリアする
        tmpSQL = "select "
        tmpSQL = tmpSQL & " tb1.NENDO as tb1_NENDO"
        tmpSQL = tmpSQL & ",tb1.TUKI as tb1_TUKI"
        tmpSQL = tmpSQL & ",tb1.TCD as tb1_TCD"
        tmpSQL = tmpSQL & ",tb1.HCD as tb1_HCD"
        tmpSQL = tmpSQL & ",tb1.DIV as tb1_DIV"
        tmpSQL = tmpSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        tmpSQL = tmpSQL & ",tb1.H0001 as tb1_H0001"
        tmpSQL = tmpSQL & ",tb1.H0002 as tb1_H0002"
        tmpSQL = tmpSQL & ",tb1.H0003 as tb1_H0003"
        tmpSQL = tmpSQL & ",tb1.H0004 as tb1_H0004"
        tmpSQL = tmpSQL & ",tb1.H0010 as tb1_H0010"
        tmpSQL = tmpSQL & ",tb1.H0011 as tb1_H0011"
        tmpSQL = tmpSQL & ",tb1.H0014 as tb1_H0014"
        tmpSQL = tmpSQL & ",tb1.H0017 as tb1_H0017"

        tmpSQL = tmpSQL & " from HENY09F21 as tb1"
        tmpSQL = tmpSQL & "  where tb1.NENDO =  '" & Me.gﾈﾝﾄﾞ & "'"  '年度一致
        tmpSQL = tmpSQL & "  and  tb1.TCD =  " & Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString

        ' gikbn1 is written into the SQL as a literal, so each branch reduces to a constant test.
        ' For example, with gikbn1 = 1 the test '1 = 0' is false, and only the 保険者マスタ subquery for
        ' the row's TCD and HCD decides.
        tmpSQL = tmpSQL & "  and  ((tb1.HCD =  " & Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
               & "  and   " & gikbn1.ToString & " = 0)" _
               & " or (" _
               & " (select SEL from 保険者マスタ where " _
               & " TCD = tb1.TCD " _
               & " and " _
               & " HCD = tb1.HCD)" _
               & " = 1 " _
               & " and   " & gikbn1.ToString & "= 1" _
               & "))"
        ' Rows with an empty H0010 are skipped; H0010 is copied into the work column H0040.
        tmpSQL = tmpSQL & "  and  tb1.H0010<>''"
        ' HCD is limited to 300-887 and DIV to 1-30. The rows at DIV+30 are not copied themselves;
        ' they serve only as companions through the subquery below and the Refer2 call.
        tmpSQL = tmpSQL & "  and  tb1.HCD between 300 and 887"
        tmpSQL = tmpSQL & "  and  tb1.DIV between 01 and 30"
        ' A row qualifies when its own H0011 is nonzero, or when the row with the same NENDO, TCD
        ' and HCD at DIV+30 has a nonzero H0011. For example, DIV 5 with H0011 = 0 is still kept
        ' if DIV 35 has H0011 = 12.
        tmpSQL = tmpSQL & "  and  (tb1.H0011<>0"
        tmpSQL = tmpSQL & " or ("
        tmpSQL = tmpSQL & " (select H0011 from HENY09F21 where"
        tmpSQL = tmpSQL & " NENDO = tb1.NENDO "
        tmpSQL = tmpSQL & " and "
        tmpSQL = tmpSQL & " TCD = tb1.TCD "
        tmpSQL = tmpSQL & " and "
        tmpSQL = tmpSQL & " HCD = tb1.HCD "
        tmpSQL = tmpSQL & " and "
        tmpSQL = tmpSQL & " DIV = tb1.DIV+30)"
        tmpSQL = tmpSQL & " <>0"
        tmpSQL = tmpSQL & ")) "

        Try

            ' The reader stays open while each insert runs through db.ExecuteSql, one statement
            ' per row.
            myReader = db.ExecuteSql2(tmpSQL)

            If myReader.HasRows Then
                ' Read returns False after the last row, which ends the loop; HasRows above only
                ' skips the loop for an empty result.
                Do Until myReader.Read <> True
                    sqlSQL = "insert into HENY08WK("
                    sqlSQL = sqlSQL & "  NENDO"
                    sqlSQL = sqlSQL & " ,TUKI"
                    sqlSQL = sqlSQL & " ,TCD"
                    sqlSQL = sqlSQL & " ,HCD"
                    sqlSQL = sqlSQL & " ,DIV"
                    sqlSQL = sqlSQL & " ,GYO"
                    sqlSQL = sqlSQL & " ,CHKKEY"
                    sqlSQL = sqlSQL & " ,H0001"
                    sqlSQL = sqlSQL & " ,H0002"
                    sqlSQL = sqlSQL & " ,H0003"
                    sqlSQL = sqlSQL & " ,H0004"
                    sqlSQL = sqlSQL & " ,H0040"
                    sqlSQL = sqlSQL & " ,H0042"
                    sqlSQL = sqlSQL & " ,H0043"
                    sqlSQL = sqlSQL & " ,H0044"
                    sqlSQL = sqlSQL & " ,H0045"
                    sqlSQL = sqlSQL & " ,H0047"
                    sqlSQL = sqlSQL & " ,H0048"
                    sqlSQL = sqlSQL & ")"
                    sqlSQL = sqlSQL & " values("
                    sqlSQL = sqlSQL & " '" & myReader("tb1_NENDO") & "'"
                    ' TUKI is stored as null, whatever the source TUKI holds.
                    sqlSQL = sqlSQL & ",null" 'tb1_TUKI
                    sqlSQL = sqlSQL & "," & myReader("tb1_TCD").ToString 'TCD
                    sqlSQL = sqlSQL & "," & myReader("tb1_HCD").ToString
                    sqlSQL = sqlSQL & ",'" & myReader("tb1_DIV") & "'" 'tb1_DIV
                    ' GYO receives the same DIV value, so each work row's line number equals its
                    ' DIV; H0701更22 later writes it to HGYO2nn.
                    sqlSQL = sqlSQL & ",'" & myReader("tb1_DIV") & "'" 'GYO=DIV
                    ' Doubling single quotes keeps text values inside their SQL literal.
                    ' Convert.ToString turns a database null into an empty string, so nulls arrive
                    ' as ''.
                    sqlSQL = sqlSQL & ",'" & Convert.ToString(myReader("tb1_CHKKEY")).Replace("'", "''") & "'" 'CHKKEY
                    sqlSQL = sqlSQL & ",'" & Convert.ToString(myReader("tb1_H0001")).Replace("'", "''") & "'" 'H0001
                    sqlSQL = sqlSQL & ",'" & Convert.ToString(myReader("tb1_H0002")).Replace("'", "''") & "'" 'H0002
                    sqlSQL = sqlSQL & ",'" & Convert.ToString(myReader("tb1_H0003")).Replace("'", "''") & "'" 'H0003
                    sqlSQL = sqlSQL & ",'" & Convert.ToString(myReader("tb1_H0004")).Replace("'", "''") & "'" 'H0004
                    sqlSQL = sqlSQL & ",'" & Convert.ToString(myReader("tb1_H0010")).Replace("'", "''") & "'" 'H0040
                    ' H0042 is the row's H0011 - H0014 plus the same difference on the DIV+30 row,
                    ' read through Refer2 with that row's NENDO, TCD, HCD and DIV+30 as the
                    ' condition. Because + binds tighter than &, DIV + 30 is evaluated before it
                    ' is joined into the condition string. Example: DIV 5 with H0011 = 100, H0014
                    ' = 30 and a DIV 35 difference of 20 gives 90.
                    sqlSQL = sqlSQL & "," & (myReader("tb1_H0011") - myReader("tb1_H0014") + Refer2("HENY09F21", "H0011-H0014", "NENDO = '" & myReader("tb1_NENDO") & "'" & " And " & "TCD" & " = " & myReader("tb1_TCD") & " And " & "HCD" & " = " & myReader("tb1_HCD") & " And " & "DIV" & " = " & myReader("tb1_DIV") + 30, "") + 0) 'H0042
                    ' H0043, H0044, H0045 and H0048 start at zero.
                    sqlSQL = sqlSQL & ",0" 'H0043
                    sqlSQL = sqlSQL & ",0" 'H0044
                    sqlSQL = sqlSQL & ",0" 'H0045
                    ' H0047 copies H0017, written as a quoted literal.
                    sqlSQL = sqlSQL & ",'" & (myReader("tb1_H0017") + 0) & "'" 'H0047
                    sqlSQL = sqlSQL & ",0" 'H0048
                    sqlSQL = sqlSQL & ");"

                    db.ExecuteSql(sqlSQL) '一時テーブルレコード追加
                Loop

            End If

            bl = True

        Catch ex As Exception
            ' The original exception is kept as InnerException, and the message is prefixed with
            ' the method name so the caller can tell which step failed.
            Throw New Exception("H0701更21 " & ex.Message, ex)
        Finally
            ' Disposal runs on success and failure alike. myReader can still be Nothing here if
            ' ExecuteSql2 threw.
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

        Return bl

    End Function

    ''' <summary>
    ''' Copies each HENY08WK row with DIV 1-9 into the HENY08011 record with the same NENDO, TCD and
    ''' HCD, placing it in the column set whose two-digit suffix equals that DIV. H0701更21 must fill
    ''' the work table first; if the work table is empty, the join returns nothing and the method
    ''' still returns True.
    ''' </summary>
    Public Function H0701更22(ByVal gikbn1 As Integer) As Boolean

        Dim myReader As Odbc.OdbcDataReader = Nothing
        Dim tmpSQL As String
        Dim sqlSQL As String
        Dim bl As Boolean = False

        tmpSQL = "select "
        tmpSQL = tmpSQL & " tb1.PKSEQ as tb1_PKSEQ"
        tmpSQL = tmpSQL & ",tb1.NENDO as tb1_NENDO"
        tmpSQL = tmpSQL & ",tb1.TUKI as tb1_TUKI"
        tmpSQL = tmpSQL & ",tb1.TCD as tb1_TCD"
        tmpSQL = tmpSQL & ",tb1.HCD as tb1_HCD"
        tmpSQL = tmpSQL & ",tb1.DIV as tb1_DIV"
        tmpSQL = tmpSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        tmpSQL = tmpSQL & ",tb1.H2021 as tb1_H2021"
        tmpSQL = tmpSQL & ",tb1.H2022 as tb1_H2022"
        tmpSQL = tmpSQL & ",tb1.H2023 as tb1_H2023"
        tmpSQL = tmpSQL & ",tb1.H2031 as tb1_H2031"
        tmpSQL = tmpSQL & ",tb1.H2032 as tb1_H2032"
        tmpSQL = tmpSQL & ",tb1.H2033 as tb1_H2033"
        tmpSQL = tmpSQL & ",tb1.H200101 as tb1_H200101"
        tmpSQL = tmpSQL & ",tb1.H200102 as tb1_H200102"
        tmpSQL = tmpSQL & ",tb1.H200103 as tb1_H200103"
        tmpSQL = tmpSQL & ",tb1.H200104 as tb1_H200104"
        tmpSQL = tmpSQL & ",tb1.H200105 as tb1_H200105"
        tmpSQL = tmpSQL & ",tb1.H200106 as tb1_H200106"
        tmpSQL = tmpSQL & ",tb1.H200107 as tb1_H200107"
        tmpSQL = tmpSQL & ",tb1.H200108 as tb1_H200108"
        tmpSQL = tmpSQL & ",tb1.H200109 as tb1_H200109"
        tmpSQL = tmpSQL & ",tb1.H200201 as tb1_H200201"
        tmpSQL = tmpSQL & ",tb1.H200202 as tb1_H200202"
        tmpSQL = tmpSQL & ",tb1.H200203 as tb1_H200203"
        tmpSQL = tmpSQL & ",tb1.H200204 as tb1_H200204"
        tmpSQL = tmpSQL & ",tb1.H200205 as tb1_H200205"
        tmpSQL = tmpSQL & ",tb1.H200206 as tb1_H200206"
        tmpSQL = tmpSQL & ",tb1.H200207 as tb1_H200207"
        tmpSQL = tmpSQL & ",tb1.H200208 as tb1_H200208"
        tmpSQL = tmpSQL & ",tb1.H200209 as tb1_H200209"
        tmpSQL = tmpSQL & ",tb1.H200301 as tb1_H200301"
        tmpSQL = tmpSQL & ",tb1.H200302 as tb1_H200302"
        tmpSQL = tmpSQL & ",tb1.H200303 as tb1_H200303"
        tmpSQL = tmpSQL & ",tb1.H200304 as tb1_H200304"
        tmpSQL = tmpSQL & ",tb1.H200305 as tb1_H200305"
        tmpSQL = tmpSQL & ",tb1.H200306 as tb1_H200306"
        tmpSQL = tmpSQL & ",tb1.H200307 as tb1_H200307"
        tmpSQL = tmpSQL & ",tb1.H200308 as tb1_H200308"
        tmpSQL = tmpSQL & ",tb1.H200309 as tb1_H200309"
        tmpSQL = tmpSQL & ",tb1.H200401 as tb1_H200401"
        tmpSQL = tmpSQL & ",tb1.H200402 as tb1_H200402"
        tmpSQL = tmpSQL & ",tb1.H200403 as tb1_H200403"
        tmpSQL = tmpSQL & ",tb1.H200404 as tb1_H200404"
        tmpSQL = tmpSQL & ",tb1.H200405 as tb1_H200405"
        tmpSQL = tmpSQL & ",tb1.H200406 as tb1_H200406"
        tmpSQL = tmpSQL & ",tb1.H200407 as tb1_H200407"
        tmpSQL = tmpSQL & ",tb1.H200408 as tb1_H200408"
        tmpSQL = tmpSQL & ",tb1.H200409 as tb1_H200409"
        tmpSQL = tmpSQL & ",tb1.H204001 as tb1_H204001"
        tmpSQL = tmpSQL & ",tb1.H204002 as tb1_H204002"
        tmpSQL = tmpSQL & ",tb1.H204003 as tb1_H204003"
        tmpSQL = tmpSQL & ",tb1.H204004 as tb1_H204004"
        tmpSQL = tmpSQL & ",tb1.H204005 as tb1_H204005"
        tmpSQL = tmpSQL & ",tb1.H204006 as tb1_H204006"
        tmpSQL = tmpSQL & ",tb1.H204007 as tb1_H204007"
        tmpSQL = tmpSQL & ",tb1.H204008 as tb1_H204008"
        tmpSQL = tmpSQL & ",tb1.H204009 as tb1_H204009"
        tmpSQL = tmpSQL & ",tb1.HGYO201 as tb1_HGYO201"
        tmpSQL = tmpSQL & ",tb1.HGYO202 as tb1_HGYO202"
        tmpSQL = tmpSQL & ",tb1.HGYO203 as tb1_HGYO203"
        tmpSQL = tmpSQL & ",tb1.HGYO204 as tb1_HGYO204"
        tmpSQL = tmpSQL & ",tb1.HGYO205 as tb1_HGYO205"
        tmpSQL = tmpSQL & ",tb1.HGYO206 as tb1_HGYO206"
        tmpSQL = tmpSQL & ",tb1.HGYO207 as tb1_HGYO207"
        tmpSQL = tmpSQL & ",tb1.HGYO208 as tb1_HGYO208"
        tmpSQL = tmpSQL & ",tb1.HGYO209 as tb1_HGYO209"
        tmpSQL = tmpSQL & ",tb1.H204101 as tb1_H204101"
        tmpSQL = tmpSQL & ",tb1.H204102 as tb1_H204102"
        tmpSQL = tmpSQL & ",tb1.H204103 as tb1_H204103"
        tmpSQL = tmpSQL & ",tb1.H204104 as tb1_H204104"
        tmpSQL = tmpSQL & ",tb1.H204105 as tb1_H204105"
        tmpSQL = tmpSQL & ",tb1.H204106 as tb1_H204106"
        tmpSQL = tmpSQL & ",tb1.H204107 as tb1_H204107"
        tmpSQL = tmpSQL & ",tb1.H204108 as tb1_H204108"
        tmpSQL = tmpSQL & ",tb1.H204109 as tb1_H204109"
        tmpSQL = tmpSQL & ",tb1.H204201 as tb1_H204201"
        tmpSQL = tmpSQL & ",tb1.H204202 as tb1_H204202"
        tmpSQL = tmpSQL & ",tb1.H204203 as tb1_H204203"
        tmpSQL = tmpSQL & ",tb1.H204204 as tb1_H204204"
        tmpSQL = tmpSQL & ",tb1.H204205 as tb1_H204205"
        tmpSQL = tmpSQL & ",tb1.H204206 as tb1_H204206"
        tmpSQL = tmpSQL & ",tb1.H204207 as tb1_H204207"
        tmpSQL = tmpSQL & ",tb1.H204208 as tb1_H204208"
        tmpSQL = tmpSQL & ",tb1.H204209 as tb1_H204209"
        tmpSQL = tmpSQL & ",tb1.H204301 as tb1_H204301"
        tmpSQL = tmpSQL & ",tb1.H204302 as tb1_H204302"
        tmpSQL = tmpSQL & ",tb1.H204303 as tb1_H204303"
        tmpSQL = tmpSQL & ",tb1.H204304 as tb1_H204304"
        tmpSQL = tmpSQL & ",tb1.H204305 as tb1_H204305"
        tmpSQL = tmpSQL & ",tb1.H204306 as tb1_H204306"
        tmpSQL = tmpSQL & ",tb1.H204307 as tb1_H204307"
        tmpSQL = tmpSQL & ",tb1.H204308 as tb1_H204308"
        tmpSQL = tmpSQL & ",tb1.H204309 as tb1_H204309"
        tmpSQL = tmpSQL & ",tb1.H204601 as tb1_H204601"
        tmpSQL = tmpSQL & ",tb1.H204602 as tb1_H204602"
        tmpSQL = tmpSQL & ",tb1.H204603 as tb1_H204603"
        tmpSQL = tmpSQL & ",tb1.H204604 as tb1_H204604"
        tmpSQL = tmpSQL & ",tb1.H204605 as tb1_H204605"
        tmpSQL = tmpSQL & ",tb1.H204606 as tb1_H204606"
        tmpSQL = tmpSQL & ",tb1.H204607 as tb1_H204607"
        tmpSQL = tmpSQL & ",tb1.H204608 as tb1_H204608"
        tmpSQL = tmpSQL & ",tb1.H204609 as tb1_H204609"
        tmpSQL = tmpSQL & ",tb1.H204701 as tb1_H204701"
        tmpSQL = tmpSQL & ",tb1.H204702 as tb1_H204702"
        tmpSQL = tmpSQL & ",tb1.H204703 as tb1_H204703"
        tmpSQL = tmpSQL & ",tb1.H204704 as tb1_H204704"
        tmpSQL = tmpSQL & ",tb1.H204705 as tb1_H204705"
        tmpSQL = tmpSQL & ",tb1.H204706 as tb1_H204706"
        tmpSQL = tmpSQL & ",tb1.H204707 as tb1_H204707"
        tmpSQL = tmpSQL & ",tb1.H204708 as tb1_H204708"
        tmpSQL = tmpSQL & ",tb1.H204709 as tb1_H204709"
        tmpSQL = tmpSQL & ",tb1.H2171 as tb1_H2171"
        tmpSQL = tmpSQL & ",tb1.H2173 as tb1_H2173"
        tmpSQL = tmpSQL & ",tb1.H2177 as tb1_H2177"
        tmpSQL = tmpSQL & ",tb1.H2181 as tb1_H2181"
        tmpSQL = tmpSQL & ",tb1.H2183 as tb1_H2183"
        tmpSQL = tmpSQL & ",tb1.H2187 as tb1_H2187"
        ' The tb2 columns come from the work row: its DIV chooses the slot, and the other values
        ' fill it.
        tmpSQL = tmpSQL & ",tb2.DIV as tb2_DIV"
        tmpSQL = tmpSQL & ",tb2.H0001 as tb2_H0001"
        tmpSQL = tmpSQL & ",tb2.H0002 as tb2_H0002"
        tmpSQL = tmpSQL & ",tb2.H0003 as tb2_H0003"
        tmpSQL = tmpSQL & ",tb2.H0004 as tb2_H0004"
        tmpSQL = tmpSQL & ",tb2.H0040 as tb2_H0040"
        tmpSQL = tmpSQL & ",tb2.GYO as tb2_GYO"
        tmpSQL = tmpSQL & ",tb2.H0042 as tb2_H0042"
        tmpSQL = tmpSQL & ",tb2.H0047 as tb2_H0047"

        tmpSQL = tmpSQL & " from HENY08011 as tb1"
        ' The join is on NENDO, TCD and HCD only, so a HENY08011 record pairs with every work row
        ' of its HCD, giving one joined row per DIV.
        tmpSQL = tmpSQL & " inner join HENY08WK as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        tmpSQL = tmpSQL & "  where tb1.NENDO =  '" & Me.gﾈﾝﾄﾞ & "'"  '年度一致
        tmpSQL = tmpSQL & "  and  tb1.TCD =  " & Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Same gikbn1 rule as in H0701更21, tested here against HENY08011's TCD and HCD.
        tmpSQL = tmpSQL & "  and  ((tb1.HCD =  " & Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
               & "  and   " & gikbn1.ToString & " = 0)" _
               & " or (" _
               & " (select SEL from 保険者マスタ where " _
               & " TCD = tb1.TCD " _
               & " and " _
               & " HCD = tb1.HCD)" _
               & " = 1 " _
               & " and   " & gikbn1.ToString & "= 1" _
               & "))"
        tmpSQL = tmpSQL & " and "
        tmpSQL = tmpSQL & " tb1.NENDO = tb2.NENDO "
        tmpSQL = tmpSQL & " and "
        tmpSQL = tmpSQL & " tb1.TCD = tb2.TCD "
        tmpSQL = tmpSQL & " and "
        tmpSQL = tmpSQL & " tb1.HCD = tb2.HCD "
        tmpSQL = tmpSQL & " and "
        ' Only work rows with DIV up to 9 are used, matching the 01 to 09 slot columns selected
        ' above.
        tmpSQL = tmpSQL & " tb2.DIV <= 9"

        Try

            ' As in H0701更21, updates run one at a time while this reader is open.
            myReader = db.ExecuteSql2(tmpSQL)

            If myReader.HasRows Then
                Do Until myReader.Read <> True
                    ' Each joined row yields its own UPDATE. A record paired with three work rows
                    ' is updated three times, and each update fills a different slot.
                    sqlSQL = "UPDATE HENY08011 SET "
                    ' NENDO through H2033, and H2171 through H2187 below, are set to the values
                    ' just read from the same record; only the slot columns take new data.
                    sqlSQL = sqlSQL & " NENDO =  " & "'" & myReader("tb1_NENDO") & "'"
                    sqlSQL = sqlSQL & ",TCD =  " & myReader("tb1_TCD")
                    sqlSQL = sqlSQL & ",HCD =  " & myReader("tb1_HCD")
                    sqlSQL = sqlSQL & ",DIV =  " & myReader("tb1_DIV")
                    sqlSQL = sqlSQL & ",CHKKEY =  " & "'" & Convert.ToString(myReader("tb1_CHKKEY")).Replace("'", "''") & "'"
                    sqlSQL = sqlSQL & ",H2021 =  " & myReader("tb1_H2021")
                    sqlSQL = sqlSQL & ",H2022 =  " & myReader("tb1_H2022")
                    sqlSQL = sqlSQL & ",H2023 =  " & myReader("tb1_H2023")
                    sqlSQL = sqlSQL & ",H2031 =  " & myReader("tb1_H2031")
                    sqlSQL = sqlSQL & ",H2032 =  " & myReader("tb1_H2032")
                    sqlSQL = sqlSQL & ",H2033 =  " & myReader("tb1_H2033")

                    ' The work DIV picks the slot. Its value is converted to Integer here, so a
                    ' text DIV such as '03' still gives 3.
                    Dim index As Integer = myReader("tb2_DIV")
                    ' ToString("d2") pads the slot number to two digits. For example, DIV 3 builds
                    ' the column names H200103, H200203, H200303, H200403 and H204003.
                    sqlSQL = sqlSQL & ",H2001" & (index).ToString("d2") & "=" & "'" & Convert.ToString(myReader("tb2_H0001")).Replace("'", "''") & "'"
                    sqlSQL = sqlSQL & ",H2002" & (index).ToString("d2") & "=" & "'" & Convert.ToString(myReader("tb2_H0002")).Replace("'", "''") & "'"
                    sqlSQL = sqlSQL & ",H2003" & (index).ToString("d2") & "=" & "'" & Convert.ToString(myReader("tb2_H0003")).Replace("'", "''") & "'"
                    sqlSQL = sqlSQL & ",H2004" & (index).ToString("d2") & "=" & "'" & Convert.ToString(myReader("tb2_H0004")).Replace("'", "''") & "'"
                    sqlSQL = sqlSQL & ",H2040" & (index).ToString("d2") & "=" & "'" & Convert.ToString(myReader("tb2_H0040")).Replace("'", "''") & "'"
                    ' HGYO2nn takes GYO, which H0701更21 set equal to DIV. H2041nn takes the H0042
                    ' total, and H2046nn takes H0047.
                    sqlSQL = sqlSQL & ",HGYO2" & (index).ToString("d2") & "=" & myReader("tb2_GYO")
                    sqlSQL = sqlSQL & ",H2041" & (index).ToString("d2") & "=" & myReader("tb2_H0042")
                    sqlSQL = sqlSQL & ",H2046" & (index).ToString("d2") & "=" & myReader("tb2_H0047")
                    sqlSQL = sqlSQL & ",H2171 =  " & myReader("tb1_H2171")
                    sqlSQL = sqlSQL & ",H2173 =  " & myReader("tb1_H2173")
                    sqlSQL = sqlSQL & ",H2177 =  " & myReader("tb1_H2177")
                    sqlSQL = sqlSQL & ",H2181 =  " & myReader("tb1_H2181")
                    sqlSQL = sqlSQL & ",H2183 =  " & myReader("tb1_H2183")
                    sqlSQL = sqlSQL & ",H2187 =  " & myReader("tb1_H2187")
                    ' The UPDATE targets rows with the PKSEQ of the record just read.
                    sqlSQL = sqlSQL & " where PKSEQ = " & myReader("tb1_PKSEQ") & ";"

                    db.ExecuteSql(sqlSQL)
                Loop

            End If

            bl = True

        Catch ex As Exception
            ' Same wrapping as in H0701更21, tagged with this method's name.
            Throw New Exception("H0701更22 " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try


        Return bl

    End Function
End Class
