' Builds yearly summary rows in HENK03公 from HENY01公 figures for one TCD, chosen by the shared
' gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ values with HCD fixed at 999. HK31公集1 reads the matching HENY01公 rows
' and inserts one HENK03公 row for each. HK31公集2 joins existing HENK03公 rows to HENY01公 on NENDO,
' TCD and HCD and rewrites their figures in place; UpdFlg is left True only if at least one row
' was updated. Both derive the same values: a 計 figure for each group as the first count minus the
' _男 count, and H0011 to H0014 as sums across the three groups plus the H0171 to H0173 amounts.
' H0122 and H0222 are standalone helpers that take the larger of two differences divided by 6 and
' by 7, and never return less than 0.
Option Explicit On

Imports Microsoft.AspNet.Identity.EntityFramework
Imports Microsoft.AspNet.Identity
Imports Microsoft.Owin.Security
Imports Microsoft.Owin.Security.Cookies

Imports System.Security.Claims
Imports System.Data.Odbc

Partial Public Class ClsSum

    ''' <summary>
    ''' Returns True once every source row has been inserted, including when the select finds no
    ''' rows. Any failure is rethrown with the function name prefixed, so a caller never receives
    ''' False.
    ''' </summary>
    Function HK31公集1() As Boolean

        Const cFUNCTION_NAME As String = "HK31公集1"
        Dim OdbcDR As OdbcDataReader = Nothing
        Dim ret As Boolean = False

        ' NENDO is compared as a quoted string and TCD unquoted, so gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ must render as
        ' a bare number. Only the HCD 999 rows of that TCD are read.
        Dim SQL As String = "select "
        SQL &= " tb1.TCD as tb1_TCD"
        SQL &= ",tb1.H0081 as tb1_H0081"
        SQL &= ",tb1.H0082 as tb1_H0082"
        SQL &= ",tb1.H0083 as tb1_H0083"
        SQL &= ",tb1.H0141 as tb1_H0141"
        SQL &= ",tb1.H0142 as tb1_H0142"
        SQL &= ",tb1.H0143 as tb1_H0143"
        SQL &= ",tb1.H0121 as tb1_H0121"
        SQL &= ",tb1.H0122 as tb1_H0122"
        SQL &= ",tb1.H0123 as tb1_H0123"
        SQL &= ",tb1.H0171 as tb1_H0171"
        SQL &= ",tb1.H0172 as tb1_H0172"
        SQL &= ",tb1.H0173 as tb1_H0173"
        SQL &= " from HENY01公 as tb1"
        SQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        SQL &= "   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        SQL &= "  and  tb1.HCD = 999 "

        Try

            ' The reader stays open while the loop passes each insert statement to db.ExecuteSql,
            ' and it is disposed in Finally.
            OdbcDR = db.ExecuteSql2(SQL)

            If OdbcDR.HasRows = True Then
                While OdbcDR.Read = True

                    '全国データ
                    Dim DB_TCD As Decimal = CDec(OdbcDR("tb1_TCD")) '。
                    ' DB_HCD is fixed at 999 rather than read, matching the HCD filter of the
                    ' select. It only feeds CHKKEY.
                    Dim DB_HCD As Decimal = 999 '。
                    '一般・退職・合計
                    Dim DB_一般_被保険者数 As Decimal = CDec(OdbcDR("tb1_H0081")) '。
                    Dim DB_一般_被保険者数_男 As Decimal = CDec(OdbcDR("tb1_H0082")) '。
                    Dim DB_一般_被保険者数_女 As Decimal = CDec(OdbcDR("tb1_H0083")) '。
                    Dim DB_一般_被保険者数計 As Decimal '。
                    ' 計 is the first count minus the _男 count, e.g. 100 and 60 give 40. 退職 and 合計
                    ' follow the same pattern, and the result becomes the fourth column of each
                    ' group.
                    DB_一般_被保険者数計 = DB_一般_被保険者数 - DB_一般_被保険者数_男 'IF中で計算処理

                    Dim DB_退職_被保険者数 As Decimal = CDec(OdbcDR("tb1_H0141")) '。
                    Dim DB_退職_被保険者数_男 As Decimal = CDec(OdbcDR("tb1_H0142")) '。
                    Dim DB_退職_被保険者数_女 As Decimal = CDec(OdbcDR("tb1_H0143")) '。
                    Dim DB_退職_被保険者数計 As Decimal '。
                    DB_退職_被保険者数計 = DB_退職_被保険者数 - DB_退職_被保険者数_男 'IF中で計算処理

                    Dim DB_合計_被保険者数 As Decimal = CDec(OdbcDR("tb1_H0121")) '。
                    Dim DB_合計_被保険者数_男 As Decimal = CDec(OdbcDR("tb1_H0122")) '。
                    Dim DB_合計_被保険者数_女 As Decimal = CDec(OdbcDR("tb1_H0123")) '。
                    Dim DB_合計_被保険者数計 As Decimal '。
                    DB_合計_被保険者数計 = DB_合計_被保険者数 - DB_合計_被保険者数_男 'IF中で計算処理

                    Dim DB_rate_H0171 As Decimal = CDec(OdbcDR("tb1_H0171")) '。
                    Dim DB_rate_H0172 As Decimal = CDec(OdbcDR("tb1_H0172")) '。
                    Dim DB_rate_H0173 As Decimal = CDec(OdbcDR("tb1_H0173")) '。

                    ' The amounts follow the same rule, H0171 minus H0172, e.g. 5000 and 3000 give
                    ' 2000.
                    Dim DB_rate_計 As Decimal = DB_rate_H0171 - DB_rate_H0172 '。

                    ''集計データ作成
                    SQL = "insert into HENK03公("
                    ' Values are matched to columns by position, so this list and the values list
                    ' must stay in the same order, with 35 entries each from NENDO through CDATE.
                    SQL &= "  NENDO"
                    SQL &= " ,TUKI"
                    SQL &= " ,TCD"
                    SQL &= " ,HCD"
                    SQL &= " ,DIV"
                    SQL &= " ,CHKKEY"

                    SQL &= " ,H0002" '市町村名
                    SQL &= " ,H0003" '2017/05/23 追加
                    SQL &= " ,H0004"
                    SQL &= " ,H0011"
                    SQL &= " ,H0012"
                    SQL &= " ,H0013"
                    SQL &= " ,H0014"
                    SQL &= " ,H0021"
                    SQL &= " ,H0022"
                    SQL &= " ,H0023"
                    SQL &= " ,H0024"
                    SQL &= " ,H0031"
                    SQL &= " ,H0032"
                    SQL &= " ,H0033"
                    SQL &= " ,H0034"
                    SQL &= " ,H0101"
                    SQL &= " ,H0102"
                    SQL &= " ,H0103"
                    SQL &= " ,H0104"
                    SQL &= " ,H0121"
                    SQL &= " ,H0122"
                    SQL &= " ,H0123"
                    SQL &= " ,H0124"
                    SQL &= " ,H0151"
                    SQL &= " ,H0152"
                    SQL &= " ,H0153" '2018/07/01 訂正１
                    SQL &= " ,H0154"
                    SQL &= " ,SEL"
                    SQL &= " ,CDATE"
                    SQL &= ")"

                    SQL &= " values("
                    SQL &= " '" & gﾈﾝﾄﾞ & "'"
                    SQL &= ",null"
                    ' TCD is copied from the reader field as text. HCD is the literal 999 and DIV
                    ' is 0.
                    SQL += "," & OdbcDR("tb1_TCD")
                    SQL &= "," & 999
                    SQL &= "," & 0
                    ' CHKKEY joins the first four characters of gﾈﾝﾄﾞ, six zeros, TCD as two
                    ' digits, HCD as three digits and "00". With TCD 5 the part after the year is
                    ' "000000" "05" "999" "00", 17 characters in all. gﾈﾝﾄﾞ needs at least four
                    ' characters or Substring throws.
                    SQL &= ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) & "000000" & DB_TCD.ToString("00") & DB_HCD.ToString("000") & "00'" '集計キー. '9999 99 999 99

                    ' H0002 and H0003 are written as empty strings and H0004 as null.
                    SQL &= ",''" '市町村名
                    SQL &= ",''" '2017/05/23 追加
                    SQL &= ",null"

                    ''合計
                    SQL &= "," & DB_一般_被保険者数 + DB_退職_被保険者数 + DB_合計_被保険者数 + DB_rate_H0171

                    ' In VB, + binds tighter than &, so each sum is computed as a Decimal before
                    ' it is appended. For H0011, 一般 100, 退職 20, 合計 120 and H0171 50 give 290.
                    ' H0014 adds the four 計 values.
                    SQL &= "," & DB_一般_被保険者数_男 + DB_退職_被保険者数_男 + DB_合計_被保険者数_男 + DB_rate_H0172
                    SQL &= "," & DB_一般_被保険者数_女 + DB_退職_被保険者数_女 + DB_合計_被保険者数_女 + DB_rate_H0173
                    SQL &= "," & (DB_一般_被保険者数計 + DB_退職_被保険者数計 + DB_合計_被保険者数計 + DB_rate_計)

                    ''一般
                    SQL += "," & OdbcDR("tb1_H0081")
                    ' Each group appends its three raw fields as the reader returns them, then the
                    ' computed 計. Together they fill H0021-H0024, H0031-H0034, H0101-H0104 and
                    ' H0121-H0124 in turn.
                    SQL += "," & OdbcDR("tb1_H0082")
                    SQL += "," & OdbcDR("tb1_H0083")
                    SQL &= "," & (DB_一般_被保険者数計)
                    ''退職
                    SQL += "," & OdbcDR("tb1_H0141")
                    SQL += "," & OdbcDR("tb1_H0142")
                    SQL += "," & OdbcDR("tb1_H0143")
                    SQL &= "," & (DB_退職_被保険者数計)
                    ''合計
                    SQL += "," & OdbcDR("tb1_H0121")
                    SQL += "," & OdbcDR("tb1_H0122")
                    SQL += "," & OdbcDR("tb1_H0123")
                    SQL &= "," & (DB_合計_被保険者数計)
                    ''調定額
                    SQL += "," & OdbcDR("tb1_H0171")
                    SQL += "," & OdbcDR("tb1_H0172")
                    SQL += "," & OdbcDR("tb1_H0173")
                    SQL &= "," & (DB_rate_計)

                    ' H0151 and H0152 take ADD1 and ADD2 from Refer against 保険者マスタ for this TCD
                    ' with HCD 000, placed between single quotes.
                    SQL &= ",'" & Refer("保険者マスタ", "ADD1", "TCD = " & DB_TCD & " And HCD = 000", "") & "'" '都道府県
                    SQL &= ",'" & Refer("保険者マスタ", "ADD2", "TCD = " & DB_TCD & " And HCD = 000", "") & "'" '都道府県
                    SQL &= ",''" '2017/05/23 追加
                    SQL &= ",''"
                    ' SEL is 0 and CDATE is the current local time, rendered as text by string
                    ' concatenation.
                    SQL &= "," & 0
                    SQL &= ",'" & Now & "'"
                    SQL &= ");"

                    ' Nothing here checks for an existing HENK03公 row with the same key before
                    ' inserting. HK31公集2 is the path that rewrites existing rows.
                    db.ExecuteSql(SQL)

                End While
            End If

            ret = True
        Catch ex As Exception

            Throw New Exception(cFUNCTION_NAME & " " & ex.Message, ex)

        Finally

            ' The reader is disposed on both success and failure. It is Nothing only when the
            ' select itself failed.
            If OdbcDR IsNot Nothing Then OdbcDR.Dispose()

        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Like HK31公集1, this returns True on normal completion and rethrows failures with its name
    ''' prefixed. UpdFlg is cleared first and set after each update, so after a normal return it
    ''' tells whether any HENK03公 row was rewritten.
    ''' </summary>
    Function HK31公集2() As Boolean

        Const cFUNCTION_NAME As String = "HK31公集2"
        Dim OdbcDR As OdbcDataReader = Nothing
        Dim OdbcDRT As OdbcDataReader = Nothing

        Dim ret As Boolean = False

        UpdFlg = False

        Dim SQL As String = "select "
        SQL &= " tb1.PKSEQ as tb1_PKSEQ"
        SQL &= ",tb2.H0081 as tb2_H0081"
        SQL &= ",tb2.H0082 as tb2_H0082"
        SQL &= ",tb2.H0083 as tb2_H0083"
        SQL &= ",tb2.H0141 as tb2_H0141"
        SQL &= ",tb2.H0142 as tb2_H0142"
        SQL &= ",tb2.H0143 as tb2_H0143"
        SQL &= ",tb2.H0121 as tb2_H0121"
        SQL &= ",tb2.H0122 as tb2_H0122"
        SQL &= ",tb2.H0123 as tb2_H0123"
        SQL &= ",tb2.H0171 as tb2_H0171"
        SQL &= ",tb2.H0172 as tb2_H0172"
        SQL &= ",tb2.H0173 as tb2_H0173"
        SQL &= " from HENK03公 as tb1"
        ' The join pairs each HENK03公 row for this NENDO, TCD and HCD 999 with its HENY01公 source
        ' row. Repeating the join conditions in the where clause leaves the result unchanged. If
        ' several HENK03公 rows share the key, each one gets the same figures.
        SQL &= " inner join HENY01公 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        SQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        SQL &= "   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        SQL &= "  and  tb1.HCD = 999 and  tb1.NENDO = tb2.NENDO  and  tb1.TCD = tb2.TCD  and  tb1.HCD = tb2.HCD"

        Try

            OdbcDR = db.ExecuteSql2(SQL)

            If OdbcDR.HasRows = True Then
                While OdbcDR.Read = True

                    SQL = "select "
                    SQL &= " tb1.NENDO as tb1_NENDO"
                    SQL &= ",tb1.TUKI as tb1_TUKI"
                    SQL &= ",tb1.TCD as tb1_TCD"
                    SQL &= ",tb1.HCD as tb1_HCD"
                    SQL &= ",tb1.DIV as tb1_DIV"
                    SQL &= ",tb1.CHKKEY as tb1_CHKKEY"
                    SQL &= ",tb1.H0002 as tb1_H0002"
                    SQL &= ",tb1.H0003 as tb1_H0003"
                    SQL &= ",tb1.H0004 as tb1_H0004"
                    SQL &= ",tb1.H0011 as tb1_H0011"
                    SQL &= ",tb1.H0012 as tb1_H0012"
                    SQL &= ",tb1.H0013 as tb1_H0013"
                    SQL &= ",tb1.H0014 as tb1_H0014"
                    SQL &= ",tb1.H0021 as tb1_H0021"
                    SQL &= ",tb1.H0022 as tb1_H0022"
                    SQL &= ",tb1.H0023 as tb1_H0023"
                    SQL &= ",tb1.H0024 as tb1_H0024"
                    SQL &= ",tb1.H0031 as tb1_H0031"
                    SQL &= ",tb1.H0032 as tb1_H0032"
                    SQL &= ",tb1.H0033 as tb1_H0033"
                    SQL &= ",tb1.H0034 as tb1_H0034"
                    SQL &= ",tb1.H0101 as tb1_H0101"
                    SQL &= ",tb1.H0102 as tb1_H0102"
                    SQL &= ",tb1.H0103 as tb1_H0103"
                    SQL &= ",tb1.H0104 as tb1_H0104"
                    SQL &= ",tb1.H0121 as tb1_H0121"
                    SQL &= ",tb1.H0122 as tb1_H0122"
                    SQL &= ",tb1.H0123 as tb1_H0123"
                    SQL &= ",tb1.H0124 as tb1_H0124"
                    SQL &= ",tb1.H0151 as tb1_H0151"
                    SQL &= ",tb1.H0152 as tb1_H0152"
                    SQL &= ",tb1.H0153 as tb1_H0153"
                    SQL &= ",tb1.H0154 as tb1_H0154"
                    SQL &= ",tb1.SEL as tb1_SEL"
                    SQL &= ",tb1.CDATE as tb1_CDATE"
                    SQL &= " from HENK03公 as tb1"
                    SQL += " where PKSEQ = " & OdbcDR("tb1_PKSEQ") & ";"
                    ' The row is fetched again by PKSEQ into OdbcDRT. Only its TCD is used below;
                    ' all figures come from the tb2 columns of the outer reader.
                    OdbcDRT = db.ExecuteSql2(SQL)

                    OdbcDRT.Read()

                    '全国データ
                    Dim DB_TCD As Decimal = CDec(OdbcDRT("tb1_TCD")) '。
                    ' DB_TCD comes from the re-read row, while DB_HCD is again fixed at 999 and
                    ' only feeds CHKKEY.
                    Dim DB_HCD As Decimal = 999 '。
                    '一般・退職・合計
                    Dim DB_一般_被保険者数 As Decimal = CDec(OdbcDR("tb2_H0081")) '。
                    Dim DB_一般_被保険者数_男 As Decimal = CDec(OdbcDR("tb2_H0082")) '。
                    Dim DB_一般_被保険者数_女 As Decimal = CDec(OdbcDR("tb2_H0083")) '。
                    Dim DB_一般_被保険者数計 As Decimal '。
                    DB_一般_被保険者数計 = DB_一般_被保険者数 - DB_一般_被保険者数_男 'IF中で計算処理

                    Dim DB_退職_被保険者数 As Decimal = CDec(OdbcDR("tb2_H0141")) '。
                    Dim DB_退職_被保険者数_男 As Decimal = CDec(OdbcDR("tb2_H0142")) '。
                    Dim DB_退職_被保険者数_女 As Decimal = CDec(OdbcDR("tb2_H0143")) '。
                    Dim DB_退職_被保険者数計 As Decimal '。
                    DB_退職_被保険者数計 = DB_退職_被保険者数 - DB_退職_被保険者数_男 'IF中で計算処理

                    Dim DB_合計_被保険者数 As Decimal = CDec(OdbcDR("tb2_H0121")) '。
                    Dim DB_合計_被保険者数_男 As Decimal = CDec(OdbcDR("tb2_H0122")) '。
                    Dim DB_合計_被保険者数_女 As Decimal = CDec(OdbcDR("tb2_H0123")) '。
                    Dim DB_合計_被保険者数計 As Decimal '。
                    DB_合計_被保険者数計 = DB_合計_被保険者数 - DB_合計_被保険者数_男 'IF中で計算処理

                    Dim DB_rate_H0171 As Decimal = CDec(OdbcDR("tb2_H0171")) '。
                    Dim DB_rate_H0172 As Decimal = CDec(OdbcDR("tb2_H0172")) '。
                    Dim DB_rate_H0173 As Decimal = CDec(OdbcDR("tb2_H0173")) '。

                    Dim DB_rate_計 As Decimal = DB_rate_H0171 - DB_rate_H0172 '。

                    ''集計データ作成
                    SQL = "UPDATE HENK03公 SET "

                    ' TCD, H0002 to H0004, H0153, H0154, SEL and CDATE are not in the SET list, so
                    ' they keep the values stored at insert.
                    SQL &= " NENDO =  '" & gﾈﾝﾄﾞ & "'"
                    SQL &= ",TUKI =  null"
                    SQL &= ",HCD =  " & 999
                    SQL &= ",DIV =  " & 0 '01：保険者合計  02：連合会計 03：国全体
                    ' The year part of CHKKEY comes from gﾈﾝﾄﾞ.ToString("yyyy"). TCD, HCD and the
                    ' trailing "00" are formatted as in the insert, e.g. TCD 13 gives "13999"
                    ' followed by "00".
                    SQL &= ",CHKKEY =  '" & gﾈﾝﾄﾞ.ToString("yyyy") & "000000" & DB_TCD.ToString("00") & DB_HCD.ToString("000") & "00'"

                    SQL &= ",H0011 =  " & DB_一般_被保険者数 + DB_退職_被保険者数 + DB_合計_被保険者数 + DB_rate_H0171
                    ' These are the same sums as the insert. For example, 一般_男 60, 退職_男 10, 合計_男
                    ' 70 and H0172 3000 give H0012 = 3140.
                    SQL &= ",H0012 =  " & DB_一般_被保険者数_男 + DB_退職_被保険者数_男 + DB_合計_被保険者数_男 + DB_rate_H0172
                    SQL &= ",H0013 =  " & DB_一般_被保険者数_女 + DB_退職_被保険者数_女 + DB_合計_被保険者数_女 + DB_rate_H0173
                    SQL &= ",H0014 =  " & DB_一般_被保険者数計 + DB_退職_被保険者数計 + DB_合計_被保険者数計 + DB_rate_計

                    SQL += ",H0021 =  " & OdbcDR("tb2_H0081")
                    SQL += ",H0022 =  " & OdbcDR("tb2_H0082")
                    SQL += ",H0023 =  " & OdbcDR("tb2_H0083")
                    SQL &= ",H0024 =  " & DB_一般_被保険者数計

                    SQL += ",H0031 =  " & OdbcDR("tb2_H0141")
                    SQL += ",H0032 =  " & OdbcDR("tb2_H0142")
                    SQL += ",H0033 =  " & OdbcDR("tb2_H0143")
                    SQL &= ",H0034 =  " & DB_退職_被保険者数計

                    SQL += ",H0101 =  " & OdbcDR("tb2_H0121")
                    SQL += ",H0102 =  " & OdbcDR("tb2_H0122")
                    SQL += ",H0103 =  " & OdbcDR("tb2_H0123")
                    SQL &= ",H0104 =  " & DB_合計_被保険者数計

                    SQL += ",H0121 =  " & OdbcDR("tb2_H0171")
                    SQL += ",H0122 =  " & OdbcDR("tb2_H0172")
                    SQL += ",H0123 =  " & OdbcDR("tb2_H0173")
                    SQL &= ",H0124 =  " & DB_rate_計

                    SQL &= ",H0151 =  '" & Refer("保険者マスタ", "ADD1", "TCD = " & DB_TCD & " And HCD = 000", "") & "'"
                    SQL &= ",H0152 =  '" & Refer("保険者マスタ", "ADD2", "TCD = " & DB_TCD & " And HCD = 000", "") & "'"

                    ' The update targets the row by the PKSEQ of the outer reader, so only the
                    ' joined row changes.
                    SQL += " where PKSEQ = " & OdbcDR("tb1_PKSEQ") & ";"
                    db.ExecuteSql(SQL)

                    ' OdbcDRT is disposed on each pass because each iteration opens a fresh
                    ' reader. Finally also disposes the last one and the outer reader.
                    OdbcDRT.Dispose()

                    UpdFlg = True

                End While
            End If

            ret = True
        Catch ex As Exception

            Throw New Exception(cFUNCTION_NAME & " " & ex.Message, ex)

        Finally

            If OdbcDRT IsNot Nothing Then OdbcDRT.Dispose()
            If OdbcDR IsNot Nothing Then OdbcDR.Dispose()

        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Both (pH0372 - pH0092) / 6 and (pH0102 - pH0092) / 7 are passed through cm.Round with 0
    ''' digits and MidpointRounding.AwayFromZero. The larger result is returned if it is above 0,
    ''' otherwise 0. With pH0092 100, pH0372 130 and pH0102 128 the quotients are exactly 5 and 4;
    ''' if cm.Round keeps whole numbers, 5 is returned.
    ''' </summary>
    Function H0122(pH0092 As Decimal, pH0102 As Decimal, pH0372 As Decimal) As Decimal

        H0122 = 0

        ''[H0122](6) < [H0102](7) --> 被保険者数(37) - 被保険者数(9) / 6   /  被保険者数(10) - 被保険者数(9) / 7
        If (cm.Round((pH0372 - pH0092) / 6, 0, MidpointRounding.AwayFromZero)) > (cm.Round((pH0102 - pH0092) / 7, 0, MidpointRounding.AwayFromZero)) Then
            ' When the /6 result wins but is 0 or negative, as when pH0372 is below pH0092, the
            ' other result is no larger, so 0 is returned.
            If (cm.Round((pH0372 - pH0092) / 6, 0, MidpointRounding.AwayFromZero)) > 0 Then
                H0122 = cm.Round((pH0372 - pH0092) / 6, 0, MidpointRounding.AwayFromZero) '0以上　Round(被保険者数(37) - 被保険者数(9) / 6 , 0)
            Else
                H0122 = 0 ' 0未満　0
            End If
        Else
            ' Ties come here. If both results are 3, the /7 expression supplies the 3.
            If (cm.Round((pH0102 - pH0092) / 7, 0, MidpointRounding.AwayFromZero)) > 0 Then
                H0122 = cm.Round((pH0102 - pH0092) / 7, 0, MidpointRounding.AwayFromZero) '0以上　Round(被保険者数(10) - 被保険者数(9) / 7 , 0)
            Else
                H0122 = 0 ' 0未満　0
            End If
        End If

    End Function

    ''' <summary>
    ''' H0222 applies the same rule as H0122 to pH0382, pH0192 and pH0202. With pH0192 50, pH0382 44
    ''' and pH0202 36 the quotients are -1 and -2. The first branch is taken because -1 &gt; -2, and
    ''' since -1 is not above 0 the result is 0.
    ''' </summary>
    Function H0222(pH0192 As Decimal, pH0202 As Decimal, pH0382 As Decimal) As Decimal

        H0222 = 0

        ''被保険者数(38) - 被保険者数(19) / 6   /  被保険者数(20) - 被保険者数(19) / 7
        If (cm.Round((pH0382 - pH0192) / 6, 0, MidpointRounding.AwayFromZero)) > (cm.Round((pH0202 - pH0192) / 7, 0, MidpointRounding.AwayFromZero)) Then
            If (cm.Round((pH0382 - pH0192) / 6, 0, MidpointRounding.AwayFromZero)) > 0 Then
                H0222 = cm.Round((pH0382 - pH0192) / 6, 0, MidpointRounding.AwayFromZero) '0以上　Round(被保険者数(38) - 被保険者数(19) / 6 , 0)
            Else
                H0222 = 0 ' 0未満　0
            End If
        Else
            ' A tie or a larger /7 result lands here and is returned only if it is above 0.
            If (cm.Round((pH0202 - pH0192) / 7, 0, MidpointRounding.AwayFromZero)) > 0 Then
                H0222 = cm.Round((pH0202 - pH0192) / 7, 0, MidpointRounding.AwayFromZero) '0以上　Round(被保険者数(20) - 被保険者数(19) / 7 , 0)
            Else
                H0222 = 0 ' 0未満　0
            End If
        End If

    End Function

End Class
