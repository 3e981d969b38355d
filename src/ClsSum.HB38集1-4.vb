' Builds HB03081 summary rows for the year in gﾈﾝﾄﾞ and the area code in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ from the
' HENY08032 detail table, staging the data in two work tables. HB38集1 refills HENY08WK with one
' row per matching source row and column slot. HB38集2 refills HENY08WK2 with per-key sums of
' HENY08WK. HB38集3 adds one header row per NENDO, TCD and H0002 group in HENY08WK, and HB38集4
' folds the HENY08WK2 sums into those headers, so the calls must run in that order. Every method
' returns True on success and otherwise throws an exception whose message starts with the method
' name.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc

Partial Public Class ClsSum

    ''' <summary>
    ''' Empties HENY08WK, then runs seven queries against HENY08032, one per numbered column set 01
    ''' to 07, and inserts each matching row into HENY08WK under DIV 71. Rows from earlier passes
    ''' stay, so one HCD can yield up to seven work rows.
    ''' </summary>
    Public Function HB38集1() As Boolean

        Dim myReader As OdbcDataReader = Nothing
        Dim bErrFlg As Boolean = False
        Dim strSQL As String
        Dim strSQLm As String
        Dim strSQLs As String
        Dim wChkKey As String

        ' Written unquoted into the DIV column, and equal to the literal "71" that ends each check
        ' key built below.
        Dim w_DIV As String = "71"

        ' The delete runs inside the Try, so its failure is wrapped with the method name like any
        ' other error; on success HENY08WK holds only what this call inserts.
        strSQLs = "delete from HENY08WK"

        Try
            db.ExecuteSql(strSQLs)

            'テーブル
            For intLoop As Integer = 1 To 7

                ' The column suffix is the loop counter with two digits, so pass 3 reads H400103,
                ' H400203 and so on, each aliased to a fixed name so the insert below is the same
                ' for every pass.
                strSQLm = "select "
                '出力フィールド
                strSQLm = strSQLm & " tb1.NENDO as tb1_NENDO"
                strSQLm = strSQLm & ",tb1.TUKI as tb1_TUKI"
                strSQLm = strSQLm & ",tb1.TCD as tb1_TCD"
                strSQLm = strSQLm & ",tb1.HCD as tb1_HCD"
                strSQLm = strSQLm & ",tb1.CHKKEY as tb1_CHKKEY"
                strSQLm = strSQLm & ",tb1.H4001" & intLoop.ToString("d2") & " as tb1_H4001"
                strSQLm = strSQLm & ",tb1.H4002" & intLoop.ToString("d2") & " as tb1_H4002"
                strSQLm = strSQLm & ",tb1.H4003" & intLoop.ToString("d2") & " as tb1_H4003"
                strSQLm = strSQLm & ",tb1.H4004" & intLoop.ToString("d2") & " as tb1_H4004"
                strSQLm = strSQLm & ",tb1.H4040" & intLoop.ToString("d2") & " as tb1_H4040"
                strSQLm = strSQLm & ",tb1.H4043" & intLoop.ToString("d2") & " as tb1_H4043"
                strSQLm = strSQLm & ",tb1.H4047" & intLoop.ToString("d2") & " as tb1_H4047"

                ' The where clause built next keeps rows only for the current year and area, a
                ' nonzero H4043 value in this pass's slot, HCD from 300 to 887, and a 報告マスタ entry
                ' for the same TCD and HCD whose H_ADD is 1.
                strSQLm = strSQLm & " from HENY08032 as tb1"

                '条件部分
                '適用開始を拾ってしまうから年度でしばる 3/21
                strSQLm = strSQLm & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & "  and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "" &
                    "" & " and  " & " tb1.H4043" & intLoop.ToString("d2") & "<>0 " & " " &
                    " and " & " tb1.HCD between 300 and 887 " & " " &
                    " and " &
                " (select H_ADD from 報告マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD) " & " = 1"

                'カーソルオブジェクトの取得
                myReader = db.ExecuteSql2(strSQLm)

                ' Each row read becomes one insert executed at once; an empty result just moves on
                ' to the next pass.
                If myReader.HasRows() Then
                    Do Until myReader.Read() = False

                        strSQL = ""
                        ' The key is the four-digit year of gﾈﾝﾄﾞ, six zeros, TCD as two digits,
                        ' HCD as three digits and the literal 71; TCD 13 and HCD 305 give the year
                        ' followed by "0000001330571".
                        wChkKey = gﾈﾝﾄﾞ.ToString("yyyy") & "000000" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & String.Format("{0:000}", myReader("tb1_HCD")) & "71"


                        ' Source columns are renamed by position: H4001 to H4004 and H4040 go to
                        ' H0001 to H0004 and H0040 as quoted text, H4043 goes to H0044 and H4047
                        ' to H0048 as bare values, and H0042, H0043 and H0047 are set to 0.
                        strSQL = "insert into HENY08WK("
                        strSQL = strSQL & "  NENDO"
                        strSQL = strSQL & " ,TUKI"
                        strSQL = strSQL & " ,TCD"
                        strSQL = strSQL & " ,HCD"
                        strSQL = strSQL & " ,DIV"
                        strSQL = strSQL & " ,CHKKEY"
                        strSQL = strSQL & " ,H0001"
                        strSQL = strSQL & " ,H0002"
                        strSQL = strSQL & " ,H0003"
                        strSQL = strSQL & " ,H0004"
                        strSQL = strSQL & " ,H0040"
                        strSQL = strSQL & " ,H0042"
                        strSQL = strSQL & " ,H0043"
                        strSQL = strSQL & " ,H0044"
                        strSQL = strSQL & " ,H0047"
                        strSQL = strSQL & " ,H0048"
                        strSQL = strSQL & ")"

                        strSQL = strSQL & " values("
                        strSQL = strSQL & " '" & SqlText(myReader("tb1_NENDO")) & "'" ' NENDO
                        ' TUKI is written as null, so the work rows carry no month.
                        strSQL = strSQL & ",null" 'Null ' TUKI
                        strSQL = strSQL & "," & myReader("tb1_TCD") ' TCD
                        strSQL = strSQL & "," & myReader("tb1_HCD") ' HCD
                        strSQL = strSQL & "," & w_DIV ' DIV
                        strSQL = strSQL & ",'" & SqlText(wChkKey) & "'" ' CHKKEY
                        strSQL = strSQL & ",'" & SqlText(myReader("tb1_H4001")) & "'" ' H0001
                        strSQL = strSQL & ",'" & SqlText(myReader("tb1_H4002")) & "'" ' H0002
                        strSQL = strSQL & ",'" & SqlText(myReader("tb1_H4003")) & "'" ' H0003
                        strSQL = strSQL & ",'" & SqlText(myReader("tb1_H4004")) & "'" ' H0004
                        strSQL = strSQL & ",'" & SqlText(myReader("tb1_H4040")) & "'" ' H0040
                        strSQL = strSQL & "," & 0  ' H0042
                        strSQL = strSQL & "," & 0 ' H0043
                        strSQL = strSQL & "," & myReader("tb1_H4043") ' H0044
                        strSQL = strSQL & "," & 0  ' H0047
                        strSQL = strSQL & "," & myReader("tb1_H4047") ' H0048
                        strSQL = strSQL & ");"

                        'SQL実行
                        db.ExecuteSql(strSQL)

                    Loop
                End If

                ' The reader for this pass is closed before the next pass replaces it; if a pass
                ' fails, the Finally disposes whichever reader is still referenced.
                myReader.Dispose()
            Next

            ' bErrFlg is set only here, so the function either returns True or throws; it never
            ' returns False.
            bErrFlg = True

            Return bErrFlg

        Catch ex As Exception
            ' Keeps the original as the inner exception and prefixes the method name to its
            ' message.
            Throw New Exception("HB38集1 " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Empties HENY08WK2 and refills it with one row per distinct NENDO, TCD, HCD, DIV, CHKKEY and
    ''' H0002 in HENY08WK, carrying the sums of H0044 and H0048. For example, two work rows for HCD
    ''' 305 with the same H0002 and H0044 values of 5 and 7 become one row with H0044 12.
    ''' </summary>
    Public Function HB38集2() As Boolean

        Dim myReader As OdbcDataReader = Nothing
        Dim bErrFlg As Boolean = False
        Dim strSQL As String
        Dim strSQLs As String
        Dim w_Sum_H10 As Decimal
        Dim w_Sum_H14 As Decimal

        strSQLs = "delete from HENY08WK2"

        strSQL = "select "
        '出力フィールド

        strSQL = strSQL & " NENDO as tb1_NENDO "
        strSQL = strSQL & ",TCD   as tb1_TCD "
        strSQL = strSQL & ",HCD   as tb1_HCD "
        strSQL = strSQL & ",DIV   as tb1_DIV "
        strSQL = strSQL & ",CHKKEY   as tb1_CHKKEY "
        strSQL = strSQL & ",H0002 as tb1_H0002"
        strSQL = strSQL & ",sum(H0044) as tb1_H0044"
        strSQL = strSQL & ",sum(H0048) as tb1_H0048"

        strSQL = strSQL & " from HENY08WK"

        ' For rows written by HB38集1, CHKKEY follows from year, area and HCD, so grouping on it
        ' adds no split beyond HCD; H0002 is what separates groups within one HCD.
        strSQL = strSQL & " group by nendo, tcd, hcd, div, chkkey, H0002;"

        Try
            'SQL実行
            db.ExecuteSql(strSQLs)
            'カーソルオブジェクトの取得
            myReader = db.ExecuteSql2(strSQL)

            If myReader.HasRows() Then

                Do Until myReader.Read() = False


                    strSQL = ""

                    w_Sum_H10 = 0
                    w_Sum_H10 = myReader("tb1_H0044")
                    w_Sum_H14 = 0
                    w_Sum_H14 = myReader("tb1_H0048")

                    strSQL = "insert into HENY08WK2("
                    strSQL = strSQL & "  NENDO"
                    strSQL = strSQL & " ,TUKI"
                    strSQL = strSQL & " ,TCD"
                    strSQL = strSQL & " ,HCD"
                    strSQL = strSQL & " ,DIV"
                    strSQL = strSQL & " ,CHKKEY"
                    strSQL = strSQL & " ,H0001"
                    strSQL = strSQL & " ,H0002"
                    strSQL = strSQL & " ,H0003"
                    strSQL = strSQL & " ,H0004"
                    strSQL = strSQL & " ,H0040"
                    strSQL = strSQL & " ,H0041"
                    strSQL = strSQL & " ,H0042"
                    strSQL = strSQL & " ,H0043"
                    strSQL = strSQL & " ,H0044"
                    strSQL = strSQL & " ,H0045"
                    strSQL = strSQL & " ,H0047"
                    strSQL = strSQL & " ,H0048"
                    strSQL = strSQL & ")"

                    strSQL = strSQL & " values("
                    strSQL = strSQL & " '" & SqlText(myReader("tb1_NENDO")) & "'" ' NENDO
                    strSQL = strSQL & ",null" 'Null ' TUKI
                    strSQL = strSQL & "," & myReader("tb1_TCD") ' TCD
                    strSQL = strSQL & "," & myReader("tb1_HCD") ' HCD
                    strSQL = strSQL & "," & myReader("tb1_DIV") ' DIV
                    strSQL = strSQL & ",'" & SqlText(myReader("tb1_CHKKEY")) & "'" ' CHKKEY
                    ' Only the key fields, H0002 and the two sums are carried over; every other
                    ' text column is blank and every other number is 0, including H0041 and H0045,
                    ' which HB38集1 never fills.
                    strSQL = strSQL & ",''" ' H0001
                    strSQL = strSQL & ",'" & SqlText(myReader("tb1_H0002")) & "'"  ' H0002 
                    strSQL = strSQL & ",''" ' H0003
                    strSQL = strSQL & ",''" ' H0004
                    strSQL = strSQL & ",''" ' H0040
                    strSQL = strSQL & "," & 0 ' H0041
                    strSQL = strSQL & "," & 0 ' H0042
                    strSQL = strSQL & "," & 0 ' H0043
                    strSQL = strSQL & "," & myReader("tb1_H0044") ' H0044
                    strSQL = strSQL & "," & 0  ' H0045
                    strSQL = strSQL & "," & 0 ' H0047
                    strSQL = strSQL & "," & myReader("tb1_H0048") ' H0048
                    strSQL = strSQL & ");"


                    'SQL実行
                    db.ExecuteSql(strSQL)

                Loop
            End If

            bErrFlg = True

            Return bErrFlg

        Catch ex As Exception
            Throw New Exception("HB38集2 " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Inserts into HB03081 one header row per distinct NENDO, TCD and H0002 in HENY08WK, with HCD
    ''' 888, DIV 0 and zero totals for HB38集4 to fill in. It reads HENY08WK, not the summed
    ''' HENY08WK2.
    ''' </summary>
    Public Function HB38集3() As Boolean

        Dim myReader As OdbcDataReader = Nothing
        Dim bErrFlg As Boolean = False
        Dim strSQL As String
        Dim maxSEQ As Decimal
        Dim rtnstr As String

        strSQL = "select "
        '出力フィールド

        strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.H0002 as tb1_H0002"
        strSQL = strSQL & ",tb1.NENDO  as tb1_NENDO "

        strSQL = strSQL & " from HENY08WK as tb1"

        ' Grouping leaves one row per H0002 code within a year and area, however many HCD values
        ' fall under it.
        strSQL = strSQL & " group by tb1.NENDO , tb1.TCD , tb1.H0002;"

        Try
            'カーソルオブジェクトの取得
            myReader = db.ExecuteSql2(strSQL)

            If myReader.HasRows() Then

                Do Until myReader.Read() = False

                    ' 888 is one above the highest HCD (887) that HB38集1 selects, so header rows
                    ' stay apart from detail HCD values and are also marked by DIV 0.
                    maxSEQ = 888
                    strSQL = ""


                    strSQL = "insert into HB03081("
                    strSQL = strSQL & "  NENDO"
                    strSQL = strSQL & " ,TCD"
                    strSQL = strSQL & " ,HCD"
                    strSQL = strSQL & " ,DIV"
                    strSQL = strSQL & " ,CHKKEY"
                    strSQL = strSQL & " ,HB0001"
                    strSQL = strSQL & " ,HB0002"
                    strSQL = strSQL & " ,HB0010"
                    strSQL = strSQL & " ,HB0011"
                    strSQL = strSQL & " ,HB0012"
                    strSQL = strSQL & " ,HB0013"
                    strSQL = strSQL & " ,HB0014"
                    strSQL = strSQL & ")"

                    strSQL = strSQL & " values("
                    strSQL = strSQL & " '" & SqlText(myReader("tb1_NENDO")) & "'" ' tb1_NENDO
                    strSQL = strSQL & "," & myReader("tb1_TCD") ' tb1_TCD
                    strSQL = strSQL & "," & maxSEQ ' HCD
                    strSQL = strSQL & "," & 0 ' DIV
                    ' The key is the first four characters of NENDO, six zeros, TCD as two digits,
                    ' 888 and H0002; TCD 13 with H0002 "05" gives those four characters followed
                    ' by "0000001388805". A NENDO shorter than four characters makes Substring
                    ' throw into the Catch.
                    strSQL = strSQL & ",'" & SqlText(myReader("tb1_NENDO").ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", myReader("tb1_TCD")) & String.Format("{0:000}", maxSEQ) & String.Format("{0:00}", myReader("tb1_H0002"))) & "'" ' CHKKEY
                    strSQL = strSQL & ",''" ' HB0001
                    strSQL = strSQL & ",'" & SqlText(myReader("tb1_H0002")) & "'" ' HB0002
                    '名称取得
                    rtnstr = Refer("附表大区分", "大名称", "NENDO = '" & SqlText(myReader("tb1_NENDO")) & "'" & " And " &
                                        "区分" & " = " & "1" & " And " & "大CD" & " = " & "'" & SqlText(myReader("tb1_H0002")) & "'", "")
                    ' Single quotes in the looked-up name are doubled so the SQL literal stays
                    ' well formed.
                    strSQL = strSQL & ",'" & Replace(rtnstr, "'", "''") & "'" 'HB0010
                    strSQL = strSQL & "," & 0  ' HB0011
                    strSQL = strSQL & "," & 0 ' HB0012
                    strSQL = strSQL & "," & 0  ' HB0013
                    strSQL = strSQL & "," & 0 ' HB0014
                    strSQL = strSQL & ");"
                    'SQL実行
                    db.ExecuteSql(strSQL)
                Loop
            End If

            bErrFlg = True

            Return bErrFlg

        Catch ex As Exception
            Throw New Exception("HB38集3 " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' For each DIV 0 header row in HB03081 for the current year and area, adds every HENY08WK2 row
    ''' with the same NENDO, TCD and H0002 code. HB0011 counts the rows added, HB0012 and HB0013
    ''' accumulate H0044 and H0048, and HB0014 holds their difference.
    ''' </summary>
    Public Function HB38集4() As Boolean

        Dim myReader As OdbcDataReader = Nothing
        Dim myReader2 As OdbcDataReader = Nothing
        Dim bErrFlg As Boolean = False
        Dim strSQL As String
        Dim w_Sum_HB12 As Decimal
        Dim w_Sum_HB13 As Decimal

        ' The join yields one result row per pairing of a header with a HENY08WK2 row, so a header
        ' with three matching HCD groups is updated three times.
        strSQL = "select "
        '出力フィールド
        strSQL = strSQL & " tb1.PKSEQ as tb1_PKSEQ"
        strSQL = strSQL & ",tb2.H0044 as tb2_H0044"
        strSQL = strSQL & ",tb2.H0048 as tb2_H0048"

        strSQL = strSQL & " from HB03081 as tb1"


        'テーブル結合
        strSQL = strSQL & " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HB0002 =  tb2.H0002"

        '条件部分
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & "  and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "" &
            " and " & " tb1.NENDO = tb2.NENDO " & " and " & " tb1.TCD = tb2.TCD " & " and " & " tb1.HB0002 = tb2.H0002 " & " and " & " tb1.DIV = 0"

        Try
            'カーソルオブジェクトの取得
            myReader = db.ExecuteSql2(strSQL)

            If myReader.HasRows() Then

                Do Until myReader.Read() = False

                    strSQL = ""
                    ' The header row is read again by PKSEQ on every pass, rather than taken from
                    ' the join, so each update starts from the totals written by the previous pass
                    ' for the same header.
                    strSQL = "select "
                    '出力フィールド
                    strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
                    strSQL = strSQL & ",tb1.TCD as tb1_TCD"
                    strSQL = strSQL & ",tb1.HCD as tb1_HCD"
                    strSQL = strSQL & ",tb1.DIV as tb1_DIV"
                    strSQL = strSQL & ",tb1.CHKKEY as tb1_CHKKEY"
                    strSQL = strSQL & ",tb1.HB0001 as tb1_HB0001"
                    strSQL = strSQL & ",tb1.HB0002 as tb1_HB0002"
                    strSQL = strSQL & ",tb1.HB0010 as tb1_HB0010"
                    strSQL = strSQL & ",tb1.HB0011 as tb1_HB0011"
                    strSQL = strSQL & ",tb1.HB0012 as tb1_HB0012"
                    strSQL = strSQL & ",tb1.HB0013 as tb1_HB0013"
                    strSQL = strSQL & ",tb1.HB0014 as tb1_HB0014"
                    strSQL = strSQL & " from HB03081 as tb1"

                    '条件部分
                    strSQL = strSQL & " where PKSEQ = " & myReader("tb1_PKSEQ") & ";"

                    'カーソルオブジェクトの取得
                    myReader2 = db.ExecuteSql2(strSQL)
                    myReader2.Read()

                    'ヘッダデータUPDATE
                    w_Sum_HB12 = 0
                    w_Sum_HB13 = 0

                    ' Worked example: a header at 0, 0, 0, 0 that meets rows with (H0044 12, H0048
                    ' 4) and then (3, 1) becomes 1, 12, 4, 8 after the first update and 2, 15, 5,
                    ' 10 after the second.
                    w_Sum_HB12 = myReader2("tb1_HB0012") + myReader("tb2_H0044")
                    w_Sum_HB13 = myReader2("tb1_HB0013") + myReader("tb2_H0048")
                    strSQL = "UPDATE " & "HB03081" & " SET "
                    ' In VB, + binds tighter than &, so each sum is computed first and then
                    ' appended as a literal; Option Strict Off lets the reader values be added as
                    ' numbers.
                    strSQL = strSQL & " HB0011 =  " & myReader2("tb1_HB0011") + 1
                    strSQL = strSQL & ",HB0012 =  " & myReader2("tb1_HB0012") + myReader("tb2_H0044")
                    strSQL = strSQL & ",HB0013 =  " & myReader2("tb1_HB0013") + myReader("tb2_H0048")
                    ' HB0014 uses the updated HB0012 and HB0013, so after each pass it equals
                    ' their new difference.
                    strSQL = strSQL & ",HB0014 =  " & w_Sum_HB12 - w_Sum_HB13
                    strSQL = strSQL & " where PKSEQ = " & myReader("tb1_PKSEQ") & ";"

                    'UPDATE文発行
                    db.ExecuteSql(strSQL)

                    ' The inner reader is closed on each pass before the next one opens; the
                    ' Finally covers the one still open when an error occurs.
                    myReader2.Dispose()

                Loop
            End If

            bErrFlg = True

            Return bErrFlg

        Catch ex As Exception
            Throw New Exception("HB38集4 " & ex.Message, ex)
        Finally
            If myReader2 IsNot Nothing Then myReader2.Dispose()
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function

End Class
