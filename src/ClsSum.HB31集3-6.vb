' Builds summary rows from the work tables HENY08WK and HENY08WK2 into HB03011 and HB03012, with
' all SQL built as literal strings and run through db. HB31集3 inserts one zeroed HB03011 row per
' distinct NENDO, TCD and H0002 in HENY08WK. HB31集6 empties HENY08WK2 and refills it with the
' H0044 and H0048 sums of HENY08WK per key. HB31集4 reads both HB03011 and HENY08WK2 and adds the
' matched amounts onto the HB03011 rows of the year gﾈﾝﾄﾞ and TCD gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so its result
' depends on what those two tables hold when it runs. HB31集5 inserts a zeroed HB03012 row for the
' same globals. Each method returns True on completion and otherwise rethrows with its name
' prefixed, so False is never returned.
Imports System.Data.Odbc

Partial Public Class ClsSum

    Function HB31集3() As Boolean
        Dim odrReader As OdbcDataReader = Nothing
        Dim blnRet As Boolean = False
        Dim strSQL As String

        '決算書履歴作成Tのデータ取得します
        strSQL = "select "
        strSQL &= " tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.H0002 as tb1_H0002"
        strSQL &= ",tb1.NENDO  as tb1_NENDO "
        strSQL &= " from HENY08WK as tb1"
        ' Grouping collapses repeated work-table rows, so each distinct NENDO, TCD and H0002
        ' combination yields exactly one inserted HB03011 row.
        strSQL &= " group by tb1.NENDO , tb1.TCD , tb1.H0002;"


        Try

            odrReader = db.ExecuteSql2(strSQL)

            'ヘッダー情報があったらそれぞれの科目ごとに登録処理をしていきます
            If odrReader.HasRows = True Then
                Do Until odrReader.Read = False

                    ' HCD is fixed at 999 here and is written both as the HCD column and as the
                    ' three-digit HCD part of CHKKEY.
                    Dim HCD As Decimal = 999

                    Dim strSQL_e As String
                    strSQL_e = "insert into HB03011("
                    strSQL_e &= "  NENDO"
                    strSQL_e &= " ,TCD"
                    strSQL_e &= " ,HCD"
                    strSQL_e &= " ,DIV"
                    strSQL_e &= " ,CHKKEY"
                    strSQL_e &= " ,HB0001"
                    strSQL_e &= " ,HB0002"
                    strSQL_e &= " ,HB0010"
                    strSQL_e &= " ,HB0011"
                    strSQL_e &= " ,HB0012"
                    strSQL_e &= " ,HB0013"
                    strSQL_e &= " ,HB0014"
                    strSQL_e &= ")"
                    strSQL_e &= " values("
                    strSQL_e &= " " & "'" & odrReader("tb1_NENDO") & "'"
                    strSQL_e &= "," & odrReader("tb1_TCD")
                    strSQL_e &= "," & 999
                    strSQL_e &= "," & 0
                    ' CHKKEY is the first four characters of NENDO, then "000000", the two-digit
                    ' TCD, the three-digit HCD and H0002, e.g. TCD 5 and H0002 7 give the prefix
                    ' followed by "00000599907". A NENDO shorter than four characters makes
                    ' Substring throw. String.Format pads only numeric values, so a string H0002
                    ' is inserted as it is.
                    strSQL_e &= ",'" & odrReader("tb1_NENDO").ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", odrReader("tb1_TCD")) & String.Format("{0:000}", HCD) & String.Format("{0:00}", odrReader("tb1_H0002")).Replace("'", "''") & "'"
                    strSQL_e &= ",''"
                    strSQL_e &= ",'" & odrReader("tb1_H0002").ToString.Replace("'", "''") & "'"
                    ' HB0010 takes the result of Refer for the 附表大区分 row with this NENDO, 区分 1 and
                    ' 大CD equal to H0002.
                    strSQL_e &= ",'" & Refer("附表大区分", "大名称", "NENDO = '" & odrReader("tb1_NENDO") & "'" & " And " & "区分" & " = " & "1" & " And " & "大CD" & " = " & "'" & odrReader("tb1_H0002").ToString.Replace("'", "''") & "'", "") & "'"
                    ' HB0011 through HB0014 start at zero, because HB31集4 adds onto their stored
                    ' values.
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= ");"
                    db.ExecuteSql(strSQL_e)
                Loop

            End If

            blnRet = True
        Catch ex As Exception
            ' The original exception is kept as the inner exception, and the method name is added
            ' so the caller can tell which step failed.
            Throw New Exception("HB31集3 " & ex.Message, ex)
        Finally
            If odrReader IsNot Nothing Then odrReader.Dispose()
        End Try
        Return blnRet
    End Function
    Function HB31集4() As Boolean
        Dim odrReader As OdbcDataReader = Nothing
        Dim odrReader_dt01 As OdbcDataReader = Nothing
        Dim blnRet As Boolean = False
        Dim strSQL As String

        '決算書履歴作成Tのデータ取得します
        strSQL = "select "
        strSQL &= " tb1.PKSEQ as tb1_PKSEQ"

        strSQL &= ",tb2.H0044 as tb2_H0044"
        strSQL &= ",tb2.H0048 as tb2_H0048"
        strSQL &= " from HB03011 as tb1"
        ' Only DIV 0 rows of the current year and TCD are matched. An HB03011 row matches once for
        ' each HENY08WK2 row with the same NENDO, TCD and H0002, so it can be updated several
        ' times in one run.
        strSQL &= " inner join HENY08WK2 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HB0002 =  tb2.H0002"
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" & "  " & " and "
        strSQL &= " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.NENDO = tb2.NENDO  and  tb1.TCD = tb2.TCD  and  tb1.HB0002 = tb2.H0002  and  tb1.DIV = 0"


        Try

            odrReader = db.ExecuteSql2(strSQL)

            'ヘッダー情報があったらそれぞれの科目ごとに登録処理をしていきます
            If odrReader.HasRows = True Then
                Do Until odrReader.Read = False

                    Dim strSQL_e As String

                    strSQL_e = "select "
                    strSQL_e &= " tb1.NENDO as tb1_NENDO"
                    strSQL_e &= ",tb1.TCD as tb1_TCD"
                    strSQL_e &= ",tb1.HCD as tb1_HCD"
                    strSQL_e &= ",tb1.DIV as tb1_DIV"
                    strSQL_e &= ",tb1.CHKKEY as tb1_CHKKEY"
                    strSQL_e &= ",tb1.HB0001 as tb1_HB0001"
                    strSQL_e &= ",tb1.HB0002 as tb1_HB0002"
                    strSQL_e &= ",tb1.HB0010 as tb1_HB0010"
                    strSQL_e &= ",tb1.HB0011 as tb1_HB0011"
                    strSQL_e &= ",tb1.HB0012 as tb1_HB0012"
                    strSQL_e &= ",tb1.HB0013 as tb1_HB0013"
                    strSQL_e &= ",tb1.HB0014 as tb1_HB0014"
                    strSQL_e &= " from HB03011 as tb1"
                    ' The row is read again by PKSEQ on every pass rather than taken from the
                    ' outer join. When a row matches several times, each update must build on the
                    ' totals written by the previous pass, not on the values captured when the
                    ' join started.
                    strSQL_e &= " where PKSEQ = " & odrReader("tb1_PKSEQ") & ";"

                    odrReader_dt01 = db.ExecuteSql2(strSQL_e)

                    ' The result of Read is not checked, so the code relies on the PKSEQ row still
                    ' existing.
                    odrReader_dt01.Read()

                    ' These sums are kept in variables so that HB0014 can be derived from them.
                    ' For example, HB0012 10 and HB0013 4 plus H0044 5 and H0048 2 give 15, 6 and
                    ' a difference of 9.
                    Dim HB0012 As Decimal = odrReader_dt01("tb1_HB0012") + (odrReader("tb2_H0044"))
                    Dim HB0013 As Decimal = odrReader_dt01("tb1_HB0013") + (odrReader("tb2_H0048"))

                    strSQL_e = "UPDATE HB03011 SET "
                    ' In VB, & binds more loosely than + and -, so each sum or difference is
                    ' evaluated before it is appended to the SQL text. HB0011 counts how many
                    ' matched rows were added.
                    strSQL_e &= " HB0011 =  " & odrReader_dt01("tb1_HB0011") + 1
                    strSQL_e &= ",HB0012 =  " & odrReader_dt01("tb1_HB0012") + (odrReader("tb2_H0044"))
                    strSQL_e &= ",HB0013 =  " & odrReader_dt01("tb1_HB0013") + (odrReader("tb2_H0048"))
                    strSQL_e &= ",HB0014 =  " & HB0012 - HB0013
                    strSQL_e &= " where PKSEQ = " & odrReader("tb1_PKSEQ") & ";"
                    db.ExecuteSql(strSQL_e)

                    ' The inner reader is disposed on every pass so that only one is open at a
                    ' time. The Finally block still covers one left open by an exception partway
                    ' through a pass.
                    odrReader_dt01.Dispose()

                Loop

            End If

            blnRet = True
        Catch ex As Exception
            Throw New Exception("HB31集4 " & ex.Message, ex)
        Finally
            If odrReader_dt01 IsNot Nothing Then odrReader_dt01.Dispose()
            If odrReader IsNot Nothing Then odrReader.Dispose()
        End Try
        Return blnRet
    End Function
    Function HB31集5() As Boolean
        Dim odrReader As OdbcDataReader = Nothing
        Dim blnRet As Boolean = False
        Dim strSQL As String

        '都道府県ﾏｽﾀのデータ取得します
        strSQL = "select "
        strSQL &= " tb1.TCD as tb1_TCD"
        strSQL &= " from 都道府県ﾏｽﾀ as tb1"
        ' Only master rows whose TCD equals the current global are read, so an unknown TCD inserts
        ' nothing.
        strSQL &= "  where tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "

        Try

            odrReader = db.ExecuteSql2(strSQL)

            'ヘッダー情報があったらそれぞれの科目ごとに登録処理をしていきます
            If odrReader.HasRows = True Then
                Do Until odrReader.Read = False

                    Dim strSQL_e As String
                    strSQL_e = "insert into HB03012("
                    strSQL_e &= "  NENDO"
                    strSQL_e &= " ,TCD"
                    strSQL_e &= " ,HCD01"
                    strSQL_e &= " ,HCD02"
                    strSQL_e &= " ,HCD03"
                    strSQL_e &= " ,DIV01"
                    strSQL_e &= " ,DIV02"
                    strSQL_e &= " ,DIV03"
                    strSQL_e &= " ,CHKKEY01"
                    strSQL_e &= " ,CHKKEY02"
                    strSQL_e &= " ,CHKKEY03"
                    strSQL_e &= " ,HB011101"
                    strSQL_e &= " ,HB011102"
                    strSQL_e &= " ,HB011103"
                    strSQL_e &= " ,HB011201"
                    strSQL_e &= " ,HB011202"
                    strSQL_e &= " ,HB011203"
                    strSQL_e &= " ,HB011301"
                    strSQL_e &= " ,HB011302"
                    strSQL_e &= " ,HB011303"
                    strSQL_e &= " ,HB011401"
                    strSQL_e &= " ,HB011402"
                    strSQL_e &= " ,HB011403"
                    strSQL_e &= ")"
                    strSQL_e &= " values("
                    strSQL_e &= " " & "'" & gﾈﾝﾄﾞ & "'"
                    strSQL_e &= "," & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    ' The three slots carry the codes 999, 888 and 0. The CHKKEYs below end with
                    ' these codes followed by "00", in the same layout as the HB31集3 key with a
                    ' two-digit H0002.
                    strSQL_e &= "," & 999
                    strSQL_e &= "," & 888
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    ' With TCD 5, the three keys are the first four characters of gﾈﾝﾄﾞ, then
                    ' "000000", "05" and "88800", "99900" or "00000" in turn.
                    strSQL_e &= ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", odrReader("tb1_TCD")) & "88800'"
                    strSQL_e &= ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", odrReader("tb1_TCD")) & "99900'"
                    strSQL_e &= ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & String.Format("{0:00}", odrReader("tb1_TCD")) & "00000'"
                    ' All twelve amount and count columns start at zero.
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= ");"
                    db.ExecuteSql(strSQL_e)
                Loop

            End If

            blnRet = True
        Catch ex As Exception
            Throw New Exception("HB31集5 " & ex.Message, ex)
        Finally
            If odrReader IsNot Nothing Then odrReader.Dispose()
        End Try
        Return blnRet
    End Function

    Function HB31集6() As Boolean
        Dim odrReader As OdbcDataReader = Nothing
        Dim blnRet As Boolean = False
        Dim strSQL As String
        Dim strSQL_del As String

        strSQL_del = "delete from HENY08WK2"        '再作成なため

        '作業ファイルから集計キーブレイクデータを作成
        strSQL = "select "
        strSQL &= " NENDO as tb1_NENDO "
        strSQL &= ",TCD   as tb1_TCD "
        strSQL &= ",HCD   as tb1_HCD "
        strSQL &= ",DIV   as tb1_DIV "
        strSQL &= ",CHKKEY   as tb1_CHKKEY "
        strSQL &= ",sum(H0044) as tb1_H0044"
        strSQL &= ",sum(H0048) as tb1_H0048"
        strSQL &= " from HENY08WK"
        ' Each key combination becomes one row whose H0044 and H0048 are the totals of its source
        ' rows, e.g. two rows with H0044 3 and 4 give one row with 7.
        strSQL &= " group by nendo, tcd, hcd, div, chkkey;"


        Try

            ' The delete runs before the select inside the same Try, so if the select or an insert
            ' fails, HENY08WK2 is left empty or partly filled.
            db.ExecuteSql(strSQL_del)

            odrReader = db.ExecuteSql2(strSQL)

            '作業ファイルがあったらキーブレイクをしていきます
            'レコードの終わりまで繰り返し
            If odrReader.HasRows = True Then
                Do Until odrReader.Read = False

                    '集計していきます
                    Dim Keizoku_sum44 As Decimal = odrReader("tb1_H0044")
                    Dim Keizoku_sum48 As Decimal = odrReader("tb1_H0048")


                    Dim strSQL_e As String
                    strSQL_e = "insert into HENY08WK2("
                    strSQL_e &= "  NENDO"
                    strSQL_e &= " ,TUKI"
                    strSQL_e &= " ,TCD"
                    strSQL_e &= " ,HCD"
                    strSQL_e &= " ,DIV"
                    strSQL_e &= " ,CHKKEY"
                    strSQL_e &= " ,H0001"
                    strSQL_e &= " ,H0002"
                    strSQL_e &= " ,H0003"
                    strSQL_e &= " ,H0004"
                    strSQL_e &= " ,H0040"
                    strSQL_e &= " ,H0041"
                    strSQL_e &= " ,H0042"
                    strSQL_e &= " ,H0043"
                    strSQL_e &= " ,H0044"
                    strSQL_e &= " ,H0045"
                    strSQL_e &= " ,H0047"
                    strSQL_e &= " ,H0048"
                    strSQL_e &= ")"
                    strSQL_e &= " values("
                    strSQL_e &= " " & "'" & odrReader("tb1_NENDO") & "'"
                    ' Only the key columns and the two sums carry data. TUKI is null and the
                    ' remaining fields are empty strings or zero.
                    strSQL_e &= ",null"
                    strSQL_e &= "," & odrReader("tb1_TCD")
                    strSQL_e &= "," & odrReader("tb1_HCD")
                    strSQL_e &= "," & odrReader("tb1_DIV")
                    strSQL_e &= ",'" & odrReader("tb1_CHKKEY") & "'"
                    strSQL_e &= ",''"
                    strSQL_e &= ",''"
                    strSQL_e &= ",''"
                    strSQL_e &= ",''"
                    strSQL_e &= ",''"
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & odrReader("tb1_H0044")
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & 0
                    strSQL_e &= "," & odrReader("tb1_H0048")
                    strSQL_e &= ");"
                    db.ExecuteSql(strSQL_e)

                Loop

            End If

            ' True is set only after every grouped row has been inserted.
            blnRet = True
        Catch ex As Exception
            Throw New Exception("HB31集6 " & ex.Message, ex)
        Finally
            If odrReader IsNot Nothing Then odrReader.Dispose()
        End Try
        Return blnRet
    End Function
End Class
