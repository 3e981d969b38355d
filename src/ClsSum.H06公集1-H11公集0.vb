' Builds yearly summary rows in ODBC tables for the year held in gﾈﾝﾄﾞ, keyed by the TCD value in
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. H06公集1 sums HENY071 rows with HCD 1 to 299 whose 報告マスタ entry has H_ADD = 1,
' derives ratios, per-unit values and running totals in memory, and inserts one HCD 999 row into
' HENY071公. H07B公集0, H10公集0 and H11公集0 each delete every row of the year from their table,
' whatever the TCD. H07B公集1 inserts a zero-filled HCD 999 row into HENY08002公 only when none
' exists for the year and TCD, so running H07B公集0 first makes that insert happen. Each method
' returns True on completion; on failure it rethrows with its own name added to the message.
Imports System.Data.Odbc

Partial Public Class ClsSum

    '***
    '      H06公集1
    '***
    Public Function H06公集1() As Boolean

        ' The Catch rethrows, so a caller sees either True or an exception, not this False.
        H06公集1 = False

        '取得クエリ生成(単数データ)
        Dim SQL As String = "select "
        SQL += " NENDO as tb1_NENDO "
        SQL += ",TCD   as tb1_TCD "
        SQL += ",sum(H0011) as tb1_H0011"
        SQL += ",sum(H0012) as tb1_H0012"
        SQL += ",sum(H0021) as tb1_H0021"
        SQL += ",sum(H0032) as tb1_H0032"
        SQL += ",sum(H0051) as tb1_H0051"
        SQL += ",sum(H0052) as tb1_H0052"

        SQL += ",sum(H0092) as tb1_H0092"
        SQL += ",sum(H0102) as tb1_H0102"
        SQL += ",sum(H0112) as tb1_H0112"
        SQL += ",sum(H0192) as tb1_H0192"
        SQL += ",sum(H0202) as tb1_H0202"
        SQL += ",sum(H0212) as tb1_H0212"

        SQL += ",sum(H0291) as tb1_H0291"
        SQL += ",sum(H0292) as tb1_H0292"
        SQL += ",sum(H0331) as tb1_H0331"
        SQL += ",sum(H0332) as tb1_H0332"
        SQL += ",sum(H0333) as tb1_H0333"
        SQL += ",sum(H0334) as tb1_H0334"

        SQL += ",sum(H0372) as tb1_H0372"
        SQL += ",sum(H0382) as tb1_H0382"

        SQL += " from HENY071 as tb1"
        ' NENDO is compared as a quoted string, while TCD is appended unquoted as a number.
        SQL += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "'"
        SQL += "   and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' The range leaves out HCD 999, the key of the row this method inserts, so a rerun does
        ' not sum an earlier summary row back in.
        SQL += "  and  tb1.HCD between 001 and 299"

        ' マスタのH_ADDが1のとき
        SQL += "  and   (select H_ADD from 報告マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1"

        SQL += "  group by nendo, tcd;"

        Dim myReader As OdbcDataReader = Nothing

        Dim Sql2 As String

        ' Raw sums read from the query.
        Dim ha0011 As Decimal
        Dim ha0012 As Decimal
        Dim ha0021 As Decimal
        Dim ha0032 As Decimal
        Dim ha0051 As Decimal
        Dim ha0052 As Decimal
        Dim ha0092 As Decimal
        Dim ha0102 As Decimal
        Dim ha0112 As Decimal
        Dim ha0192 As Decimal
        Dim ha0202 As Decimal
        Dim ha0212 As Decimal
        Dim ha0291 As Decimal
        Dim ha0292 As Decimal
        Dim ha0331 As Decimal
        Dim ha0332 As Decimal
        Dim ha0333 As Decimal
        Dim ha0334 As Decimal
        Dim ha0372 As Decimal
        Dim ha0382 As Decimal

        Dim tcd As Decimal

        ' Values derived from the sums below and written only into the insert.
        Dim ha0013 As Decimal
        Dim ha0031 As Decimal
        Dim ha0033 As Decimal
        Dim ha0041 As Decimal
        Dim ha0043 As Decimal
        Dim ha0053 As Decimal
        Dim ha0071 As Decimal
        Dim ha0073 As Decimal
        Dim ha0081a As Decimal
        Dim ha0122 As Decimal
        Dim ha0134 As Decimal
        Dim ha0144 As Decimal
        Dim ha0154 As Decimal
        Dim ha0164 As Decimal
        Dim ha0174 As Decimal
        Dim ha0222 As Decimal
        Dim ha0234 As Decimal
        Dim ha0244 As Decimal
        Dim ha0254 As Decimal
        Dim ha0264 As Decimal
        Dim ha0274 As Decimal
        Dim ha0293 As Decimal
        Dim ha0311 As Decimal
        Dim ha0313 As Decimal
        Dim ha0321 As Decimal
        Dim ha0341 As Decimal
        Dim ha0342 As Decimal
        Dim ha0343 As Decimal
        Dim ha0344 As Decimal


        Try

            myReader = db.ExecuteSql2(SQL)

            ' When nothing matches, no row is inserted and the method still returns True.
            If myReader.HasRows = True Then
                myReader.Read()

                ' A sum over only NULL values comes back as DBNull, and assigning it to a Decimal
                ' throws; the Catch wraps that error.
                ha0011 = myReader("tb1_H0011")
                ha0012 = myReader("tb1_H0012")

                ha0021 = myReader("tb1_H0021")
                ha0032 = myReader("tb1_H0032")

                ha0051 = myReader("tb1_H0051")
                ha0052 = myReader("tb1_H0052")

                ha0092 = myReader("tb1_H0092")

                ha0102 = myReader("tb1_H0102")

                ha0112 = myReader("tb1_H0112")

                ha0192 = myReader("tb1_H0192")
                ha0202 = myReader("tb1_H0202")
                ha0212 = myReader("tb1_H0212")


                ha0291 = myReader("tb1_H0291")
                ha0292 = myReader("tb1_H0292")


                ha0331 = myReader("tb1_H0331")
                ha0332 = myReader("tb1_H0332")
                ha0333 = myReader("tb1_H0333")
                ha0334 = myReader("tb1_H0334")


                ha0372 = myReader("tb1_H0372")
                ha0382 = myReader("tb1_H0382")

                tcd = myReader("tb1_TCD")

                ' The zero guard stops a division by zero when H0011 is 0. Example: H0011 16 and
                ' H0012 100 give 16 / 8 = 2, then 100 / 2 = 50.
                ha0013 = cm.Round(If(ha0011 = 0, 0, ha0012 / cm.Round(ha0011 / 8, 0, MidpointRounding.AwayFromZero)), 0, MidpointRounding.AwayFromZero)
                ha0031 = ha0011 + ha0021
                ' The same pattern with 12 as the divisor. Example: ha0031 24 (16 + 8) and H0032
                ' 60 give 24 / 12 = 2, then 60 / 2 = 30.
                ha0033 = cm.Round(If(ha0031 = 0, 0, ha0032 / cm.Round(ha0031 / 12, 0, MidpointRounding.AwayFromZero)), 0, MidpointRounding.AwayFromZero)
                ' Ratio kept to three decimals. Example: 24 / 16 = 1.5; it scales the H0051 and
                ' H0291 groups below, so it must be computed first.
                ha0041 = cm.Round(If(ha0011 = 0, 0, ha0031 / ha0011), 3, MidpointRounding.AwayFromZero)
                ' Example: ha0033 30 over ha0013 50 gives 0.6.
                ha0043 = cm.Round(If(ha0013 = 0, 0, ha0033 / ha0013), 3, MidpointRounding.AwayFromZero)
                ha0053 = cm.Round(If(ha0051 = 0, 0, ha0052 / cm.Round(ha0051 / 8, 0, MidpointRounding.AwayFromZero)), 0, MidpointRounding.AwayFromZero)
                ' Example: ha0041 1.5 times H0051 10 gives 15, and the insert stores 15 - 10 = 5
                ' as H0061.
                ha0071 = cm.Round(ha0041 * ha0051, 0, MidpointRounding.AwayFromZero)
                ha0073 = cm.Round(ha0043 * ha0053, 0, MidpointRounding.AwayFromZero)
                ' ha0081a is ha0071 spread over 12 and is later multiplied by ha0073 to give
                ' H0074.
                ha0081a = cm.Round(ha0071 / 12, 0, MidpointRounding.AwayFromZero)

                ' Only the first step is clamped at zero; each later step adds ha0122 again.
                ' Example: H0102 100 and ha0122 10 give 110, 120, 130, 140, and ha0174 = 500.
                ha0122 = H0122(ha0092, ha0102, ha0372)
                ha0134 = If(ha0102 + ha0122 < 0, 0, ha0102 + ha0122)
                ha0144 = ha0134 + ha0122
                ha0154 = ha0144 + ha0122
                ha0164 = ha0154 + ha0122
                ha0174 = ha0134 + ha0144 + ha0154 + ha0164

                ' Same four-step build and total as the H0122 block, driven by H0222 with the
                ' H0192, H0202 and H0382 sums.
                ha0222 = H0222(ha0192, ha0202, ha0382)
                ha0234 = If(ha0202 + ha0222 < 0, 0, ha0202 + ha0222)
                ha0244 = ha0234 + ha0222
                ha0254 = ha0244 + ha0222
                ha0264 = ha0254 + ha0222
                ha0274 = ha0234 + ha0244 + ha0254 + ha0264

                ' Mirrors the H0051 block for H0291 and reuses ha0041 and ha0043 from above.
                ha0293 = cm.Round(If(ha0291 = 0, 0, ha0292 / cm.Round(ha0291 / 8, 0, MidpointRounding.AwayFromZero)), 0, MidpointRounding.AwayFromZero)
                ha0311 = cm.Round(ha0041 * ha0291, 0, MidpointRounding.AwayFromZero)
                ha0313 = cm.Round(ha0043 * ha0293, 0, MidpointRounding.AwayFromZero)
                ha0321 = cm.Round(ha0311 / 12, 0, MidpointRounding.AwayFromZero)

                ' Each value is half its source. Example: H0331 10 gives 10 * 4 / 8 = 5, and H0351
                ' is written as 10 + 5 = 15.
                ha0341 = cm.Round(ha0331 * 4 / 8, 0, MidpointRounding.AwayFromZero)
                ha0342 = cm.Round(ha0332 * 4 / 8, 0, MidpointRounding.AwayFromZero)
                ha0343 = cm.Round(ha0333 * 4 / 8, 0, MidpointRounding.AwayFromZero)
                ha0344 = cm.Round(ha0334 * 4 / 8, 0, MidpointRounding.AwayFromZero)

                '''' 登録処理
                Sql2 = "insert into HENY071公("

                Sql2 += "  NENDO"
                Sql2 += " ,TUKI"
                Sql2 += " ,TCD"
                Sql2 += " ,HCD"
                Sql2 += " ,DIV"
                Sql2 += " ,CHKKEY"
                Sql2 += " ,H0011"
                Sql2 += " ,H0012"
                Sql2 += " ,H0013"
                Sql2 += " ,H0021"
                Sql2 += " ,H0031"
                Sql2 += " ,H0032"

                Sql2 += " ,H0033"
                Sql2 += " ,H0041"
                Sql2 += " ,H0043"
                Sql2 += " ,H0051"
                Sql2 += " ,H0052"
                Sql2 += " ,H0053"
                Sql2 += " ,H0061"
                Sql2 += " ,H0071"
                Sql2 += " ,H0073"
                Sql2 += " ,H0074"

                Sql2 += " ,H0081_A"

                Sql2 += " ,H0092"
                Sql2 += " ,H0102"
                Sql2 += " ,H0112"
                Sql2 += " ,H0122"

                Sql2 += " ,H0134"
                Sql2 += " ,H0144"
                Sql2 += " ,H0154"
                Sql2 += " ,H0164"
                Sql2 += " ,H0174"
                Sql2 += " ,H0184"

                Sql2 += " ,H0192"
                Sql2 += " ,H0202"
                Sql2 += " ,H0212"
                Sql2 += " ,H0222"

                Sql2 += " ,H0234"
                Sql2 += " ,H0244"
                Sql2 += " ,H0254"
                Sql2 += " ,H0264"
                Sql2 += " ,H0274"
                Sql2 += " ,H0284"


                Sql2 += " ,H0291"
                Sql2 += " ,H0292"
                Sql2 += " ,H0293"
                Sql2 += " ,H0301"
                Sql2 += " ,H0311"
                Sql2 += " ,H0313"

                Sql2 += " ,H0314"
                Sql2 += " ,H0321"
                Sql2 += " ,H0331"
                Sql2 += " ,H0332"
                Sql2 += " ,H0333"
                Sql2 += " ,H0334"
                Sql2 += " ,H0341"
                Sql2 += " ,H0342"
                Sql2 += " ,H0343"
                Sql2 += " ,H0344"
                Sql2 += " ,H0351"
                Sql2 += " ,H0352"
                Sql2 += " ,H0353"
                Sql2 += " ,H0354"

                Sql2 += " ,H0372"
                Sql2 += " ,H0382"

                Sql2 += " ,SEL"
                Sql2 += " ,CDATE"

                Sql2 += ")"

                Sql2 += " values("

                ' TUKI is stored as NULL, HCD as the fixed 999 and DIV as 0.
                Sql2 += " '" & myReader("tb1_NENDO") & "'"
                Sql2 += ",null"
                Sql2 += "," & myReader("tb1_TCD")            ' TCD
                Sql2 += "," & 999
                Sql2 += "," & 0

                ' CHKKEY joins the first four characters of NENDO, "000000", TCD padded to two
                ' digits (5 becomes "05") and "99900". A NENDO shorter than four characters makes
                ' Substring throw.
                Sql2 += ",'" & myReader("tb1_NENDO").ToString.Substring(0, 4) _
                             & "000000" & String.Format("{0:00}", myReader("tb1_TCD")) & "99900" & "'"

                Sql2 += "," & myReader("tb1_H0011")

                Sql2 += "," & myReader("tb1_H0012")

                Sql2 += "," & ha0013

                Sql2 += "," & myReader("tb1_H0021")

                Sql2 += "," & ha0031

                Sql2 += "," & myReader("tb1_H0032")

                Sql2 += "," & ha0033

                Sql2 += "," & ha0041

                Sql2 += "," & ha0043

                Sql2 += "," & myReader("tb1_H0051")
                Sql2 += "," & myReader("tb1_H0052")
                Sql2 += "," & ha0053

                ' The H0061 column gets the increase of ha0071 over the raw H0051.
                Sql2 += "," & (ha0071 - ha0051)

                Sql2 += "," & ha0071

                Sql2 += "," & ha0073

                ' The H0074 column gets the rounded product of ha0073 and ha0081a; H0081_A
                ' follows.
                Sql2 += "," & cm.Round(ha0073 * ha0081a, 0, MidpointRounding.AwayFromZero)

                Sql2 += "," & ha0081a

                Sql2 += "," & myReader("tb1_H0092")
                Sql2 += "," & myReader("tb1_H0102")
                Sql2 += "," & myReader("tb1_H0112")

                Sql2 += "," & ha0122
                Sql2 += "," & ha0134
                Sql2 += "," & ha0144
                Sql2 += "," & ha0154
                Sql2 += "," & ha0164
                Sql2 += "," & ha0174
                ' H0184 is H0112 plus the four-step total, floored at zero.
                Sql2 += "," & If(ha0112 + ha0174 < 0, 0, ha0112 + ha0174)

                Sql2 += "," & myReader("tb1_H0192")
                Sql2 += "," & myReader("tb1_H0202")
                Sql2 += "," & myReader("tb1_H0212")

                Sql2 += "," & ha0222
                Sql2 += "," & ha0234
                Sql2 += "," & ha0244
                Sql2 += "," & ha0254
                Sql2 += "," & ha0264
                Sql2 += "," & ha0274
                ' H0284 is H0212 plus the H0222 four-step total, floored at zero.
                Sql2 += "," & If(ha0212 + ha0274 < 0, 0, ha0212 + ha0274)

                Sql2 += "," & myReader("tb1_H0291")
                Sql2 += "," & myReader("tb1_H0292")

                Sql2 += "," & ha0293

                ' The H0301 column gets the increase of ha0311 over H0291, like H0061 above.
                Sql2 += "," & (ha0311 - ha0291)

                Sql2 += "," & ha0311

                Sql2 += "," & ha0313
                ' H0314 is the rounded product of ha0313 and ha0321.
                Sql2 += "," & cm.Round(ha0313 * ha0321, 0, MidpointRounding.AwayFromZero)
                Sql2 += "," & ha0321

                Sql2 += "," & myReader("tb1_H0331")
                Sql2 += "," & myReader("tb1_H0332")
                Sql2 += "," & myReader("tb1_H0333")
                Sql2 += "," & myReader("tb1_H0334")

                Sql2 += "," & ha0341
                Sql2 += "," & ha0342
                Sql2 += "," & ha0343
                Sql2 += "," & ha0344

                ' H0351 to H0354 are each raw value plus its half.
                Sql2 += "," & (ha0331 + ha0341)
                Sql2 += "," & (ha0332 + ha0342)
                Sql2 += "," & (ha0333 + ha0343)
                Sql2 += "," & (ha0334 + ha0344)

                Sql2 += "," & myReader("tb1_H0372")

                Sql2 += "," & myReader("tb1_H0382")

                ' SEL is 0; CDATE is the current time in its default string form, which follows
                ' the current culture.
                Sql2 += "," & 0
                Sql2 += ",'" & Now() & "'"

                Sql2 += ");"

                '実行
                db.ExecuteSql(Sql2)

            End If

            H06公集1 = True

        Catch ex As Exception
            ' The original exception is kept as InnerException, and the method name is prefixed to
            ' the message.
            Throw New Exception("H06公集1 " & ex.Message, ex)
        Finally
            ' The reader is disposed whether or not a row was found or the insert failed.
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function
    '***
    '      H07B公集0
    '***
    Public Function H07B公集0() As Boolean

        H07B公集0 = False
        ' Deletes the year's rows for every TCD, unlike H07B公集1, which checks only the current
        ' TCD.
        Dim Sql As String = "  Delete From HENY08002公 as tb1 "

        Sql += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "


        Try
            '実行
            db.ExecuteSql(Sql)

            H07B公集0 = True
        Catch ex As Exception
            Throw New Exception("H07B公集0 " & ex.Message, ex)
        End Try

    End Function
    '***
    '      H07B公集1
    '***
    Public Function H07B公集1() As Boolean

        Dim myReader As OdbcDataReader = Nothing

        Dim Sql As String = "select "

        Sql += " tb1.TCD as tb1_TCD"

        Sql += " from HENY08002公 as tb1"
        ' Looks only for an existing HCD 999 row for this year and TCD.
        Sql += "  where tb1.NENDO = '" & gﾈﾝﾄﾞ & "' And tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And tb1.HCD = 999"


        Dim Sql2 As String


        Try
            H07B公集1 = False

            myReader = db.ExecuteSql2(Sql)

            ' Inserting only when that row is missing keeps repeated calls from adding duplicates.
            If myReader.HasRows = False Then


                '''' 登録処理
                Sql2 = "insert into HENY08002公("

                Sql2 += "  NENDO"
                Sql2 += " ,TUKI"
                Sql2 += " ,TCD"
                Sql2 += " ,HCD"
                Sql2 += " ,DIV"
                Sql2 += " ,CHKKEY"
                Sql2 += " ,H5211"
                Sql2 += " ,H5214"
                Sql2 += " ,H5241"
                Sql2 += " ,H5244"
                Sql2 += " ,H5252"
                Sql2 += " ,H5272"
                Sql2 += " ,H5301"
                Sql2 += " ,H5302"
                Sql2 += " ,H5303"
                Sql2 += " ,H5311"
                Sql2 += " ,H5312"
                Sql2 += " ,H5313"
                Sql2 += " ,H5331"
                Sql2 += " ,SEL"
                Sql2 += " ,CDATE"

                Sql2 += ")"

                Sql2 += " values("

                Sql2 += " '" & gﾈﾝﾄﾞ & "'"
                Sql2 += ",Null"
                Sql2 += "," & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ  ' TCD
                Sql2 += ",999"
                ' "00" is appended without quotes, so the database receives the number 0 for DIV.
                Sql2 += "," & "00"

                ' Same CHKKEY layout as in H06公集1, built from the globals instead of a reader row.
                Sql2 += ",'" & gﾈﾝﾄﾞ.ToString.Substring(0, 4) _
                             & "000000" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00") & "99900" & "'"

                ' Thirteen zeros fill H5211 through H5331; the fourteenth zero below is SEL.
                Sql2 += ",0"


                Sql2 += ",0"


                Sql2 += ",0"
                Sql2 += ",0"
                Sql2 += ",0"
                Sql2 += ",0"


                Sql2 += ",0"
                Sql2 += ",0"
                Sql2 += ",0"
                Sql2 += ",0"

                Sql2 += ",0"
                Sql2 += ",0"
                Sql2 += ",0"
                Sql2 += ",0"


                ' CDATE here is written as a date-only yyyy/MM/dd string, unlike the full Now()
                ' value used in H06公集1.
                Sql2 += ",'" & Now.ToString("yyyy/MM/dd") & "'"
                Sql2 += ");"


                '実行
                db.ExecuteSql(Sql2)

            End If

            H07B公集1 = True

        Catch ex As Exception
            Throw New Exception("H07B公集1 " & ex.Message, ex)
        Finally
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try

    End Function

    '***
    '      H10公集0
    '***
    Public Function H10公集0() As Boolean

        H10公集0 = False

        ' Removes every HENY11公 row for the year, whatever the TCD.
        Dim Sql As String = "  Delete From HENY11公 as tb1 "
        Sql += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "

        Try
            '実行
            db.ExecuteSql(Sql)

            H10公集0 = True

        Catch ex As Exception
            Throw New Exception("H10公集0 " & ex.Message, ex)
        End Try

    End Function
    '***
    '      H11公集0
    '***
    Public Function H11公集0() As Boolean

        H11公集0 = False

        ' Removes every HENY12公 row for the year, whatever the TCD.
        Dim Sql As String = "  Delete From HENY12公 as tb1 "
        Sql += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "

        Try
            '実行
            db.ExecuteSql(Sql)

            H11公集0 = True

        Catch ex As Exception
            Throw New Exception("H11公集0 " & ex.Message, ex)
        End Try

    End Function

End Class
