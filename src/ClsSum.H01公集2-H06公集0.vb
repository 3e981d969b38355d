' Recomputes the summary figures on the HENY01公 rows for the current year (gﾈﾝﾄﾞ) and prefecture
' number (gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) whose HCD is 999, and clears the year's HENY071公 rows. For each row
' read, H01公集2 fetches more figures with Refer2 from HENY12公, HENY11公 and HENY08002公, using the
' row's NENDO, TCD and HCD as the key. It then derives totals and one-sided differences and writes
' them back with one UPDATE keyed by PKSEQ. UpdFlg is shared class state that H01公集2 resets and
' then sets once any row is updated. Option Strict Off lets reader values be assigned straight to
' Decimal variables.
Option Strict Off

Partial Public Class ClsSum
    '全体に影響する項目

    Public Function H01公集2() As Boolean
        ' Starts as Nothing so the Finally block can tell whether a reader was ever opened.
        Dim rs1 As System.Data.Odbc.OdbcDataReader = Nothing
        Dim strSQL As String
        Dim strsqlw As String

        ' Failures are rethrown rather than returned, so a caller in practice sees True or an
        ' exception, never False.
        H01公集2 = False
        ' Reset so that after the call UpdFlg reports only updates made by this run.
        UpdFlg = False

        ' Every column gets a tb1_ alias, and the loop reads values by these aliased names, so
        ' renaming an alias here means changing the matching lookup below.
        strSQL = "select "
        strSQL = strSQL & " tb1.PKSEQ as tb1_PKSEQ"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TUKI as tb1_TUKI"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.DIV as tb1_DIV"
        strSQL = strSQL & ",tb1.CHKKEY as tb1_CHKKEY"
        strSQL = strSQL & ",tb1.H0061 as tb1_H0061"
        strSQL = strSQL & ",tb1.H0063 as tb1_H0063"
        strSQL = strSQL & ",tb1.H0064 as tb1_H0064"
        strSQL = strSQL & ",tb1.H0065 as tb1_H0065"
        strSQL = strSQL & ",tb1.H0066 as tb1_H0066"
        strSQL = strSQL & ",tb1.H0071 as tb1_H0071"
        strSQL = strSQL & ",tb1.H0072 as tb1_H0072"
        strSQL = strSQL & ",tb1.H0073 as tb1_H0073"
        strSQL = strSQL & ",tb1.H0074 as tb1_H0074"
        strSQL = strSQL & ",tb1.H0075 as tb1_H0075"
        strSQL = strSQL & ",tb1.H0081 as tb1_H0081"
        strSQL = strSQL & ",tb1.H0082 as tb1_H0082"
        strSQL = strSQL & ",tb1.H0083 as tb1_H0083"
        strSQL = strSQL & ",tb1.H0084 as tb1_H0084"
        strSQL = strSQL & ",tb1.H0085 as tb1_H0085"
        strSQL = strSQL & ",tb1.H0141 as tb1_H0141"
        strSQL = strSQL & ",tb1.H0142 as tb1_H0142"
        strSQL = strSQL & ",tb1.H0143 as tb1_H0143"
        strSQL = strSQL & ",tb1.H0144 as tb1_H0144"
        strSQL = strSQL & ",tb1.H0145 as tb1_H0145"
        strSQL = strSQL & ",tb1.H0121 as tb1_H0121"
        strSQL = strSQL & ",tb1.H0122 as tb1_H0122"
        strSQL = strSQL & ",tb1.H0123 as tb1_H0123"
        strSQL = strSQL & ",tb1.H0124 as tb1_H0124"
        strSQL = strSQL & ",tb1.H0125 as tb1_H0125"
        strSQL = strSQL & ",tb1.H0171 as tb1_H0171"
        strSQL = strSQL & ",tb1.H0172 as tb1_H0172"
        strSQL = strSQL & ",tb1.H0173 as tb1_H0173"
        strSQL = strSQL & ",tb1.H0174 as tb1_H0174"
        strSQL = strSQL & ",tb1.H0175 as tb1_H0175"
        strSQL = strSQL & ",tb1.H0309 as tb1_H0309"

        strSQL = strSQL & ",tb1.SEL as tb1_SEL"
        strSQL = strSQL & ",tb1.CDATE as tb1_CDATE"

        strSQL = strSQL & " from HENY01公 as tb1"

        ' NENDO is compared as quoted text, TCD as a bare number, and HCD is fixed at 999, so only
        ' the aggregate rows for this year and prefecture are processed.
        strsqlw = "" _
            & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ _
            & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
            & " and  tb1.HCD = 999 "

        strSQL = strSQL & strsqlw

        Try

            '----------------------------------------------------------
            rs1 = db.ExecuteSql2(strSQL)

            ' With no matching rows nothing is updated and UpdFlg stays False, but the method
            ' still returns True.
            If rs1.HasRows = True Then
                Do While rs1.Read = True
                    Dim W0061 As Decimal '34.県・支出
                    Dim W0083 As Decimal '52.国
                    Dim W0081 As Decimal '50.受診件数
                    Dim W0141 As Decimal '93.基金
                    Dim W0142 As Decimal '94.療養給付費
                    Dim W0143 As Decimal '95.高額療養費
                    Dim W0121 As Decimal '70.受診件数
                    Dim W0122 As Decimal '71.療養給付費
                    Dim W0123 As Decimal '72.高額療養費
                    Dim W0171 As Decimal '136.療養給付費
                    Dim W0172 As Decimal '137.高額療養費
                    Dim W0173 As Decimal '138.療養費

                    '----------------------
                    '34.県・支出 from '35.国保会計繰入金
                    W0061 = Me.Refer2("HENY12公", "H0062", "" _
        & "NENDO = '" & rs1("tb1_NENDO") & "'" & " And " _
        & "TCD" & " = " & rs1("tb1_TCD") & " And " _
        & "HCD" & " = " & rs1("tb1_HCD") _
        , "")

                    ' W0061 was taken just above from HENY12公.H0062 for the same key; W0081 is
                    ' read from this row's H0082 column, not H0081.
                    W0081 = rs1("tb1_H0082")
                    W0083 = rs1("tb1_H0083")

                    '93.基金
                    W0141 = Me.Refer2("HENY12公", "H0152", "" _
                        & "NENDO = '" & rs1("tb1_NENDO") & "'" & " And " _
                        & "TCD" & " = " & rs1("tb1_TCD") & " And " _
                        & "HCD" & " = " & rs1("tb1_HCD") _
                        , "")

                    W0142 = rs1("tb1_H0142")

                    W0143 = rs1("tb1_H0143")

                    ' Like W0061 and W0141, this value comes from HENY12公 with the current row's
                    ' year, prefecture and HCD, so a missing row there affects only this record.
                    W0121 = Me.Refer2("HENY12公", "H0132", "" _
                        & "NENDO = '" & rs1("tb1_NENDO") & "'" & " And " _
                        & "TCD" & " = " & rs1("tb1_TCD") & " And " _
                        & "HCD" & " = " & rs1("tb1_HCD") _
                        , "")

                    W0122 = rs1("tb1_H0122")

                    W0123 = rs1("tb1_H0123")

                    W0171 = rs1("tb1_H0171")

                    W0172 = rs1("tb1_H0172")

                    W0173 = rs1("tb1_H0173")


                    '70.受診件数
                    Dim W0084 As Decimal = If(W0061 > W0081, W0061 - W0081, 0)
                    ' With the line above, each pair splits a signed difference into two
                    ' non-negative parts. For W0061=500 and W0081=300, W0084=200 and W0085=0;
                    ' swapping the values gives 0 and 200; equal values give 0 and 0.
                    Dim W0085 As Decimal = If(W0081 > W0061, W0081 - W0061, 0)
                    Dim W0144 As Decimal = If(W0141 > W0142, W0141 - W0142, 0)
                    Dim W0145 As Decimal = If(W0142 > W0141, W0142 - W0141, 0)
                    Dim W0124 As Decimal = If(W0121 > W0122, W0121 - W0122, 0)
                    Dim W0125 As Decimal = If(W0122 > W0121, W0122 - W0121, 0)
                    Dim W0174 As Decimal = If(W0171 > W0172, W0171 - W0172, 0)
                    Dim W0175 As Decimal = If(W0172 > W0171, W0172 - W0171, 0)


                    ' strSQL is reused for the update text; the select has already run, so
                    ' overwriting it here does not affect the open reader.
                    strSQL = "UPDATE HENY01公 SET "

                    ' The text Refer2 returns is concatenated straight into the SET clause. H0061
                    ' therefore takes HENY11公.H0535, while W0061, which is used below, comes from
                    ' HENY12公.H0062.
                    strSQL = strSQL & " H0061 =  " _
                    & Me.Refer2("HENY11公", "H0535" _
                    , "" _
                    & "NENDO = '" & rs1("tb1_NENDO") & "'" & " And " _
                    & "TCD" & " = " & rs1("tb1_TCD") & " And " _
                    & "HCD" & " = " & rs1("tb1_HCD") _
                    , "")

                    '34.県・支出 
                    '35.国保会計繰入金
                    strSQL = strSQL & ",H0063 =  " _
                    & Me.Refer2("HENY08002公", "H5244" _
                        , "" _
                        & "NENDO = '" & rs1("tb1_NENDO") & "'" & " And " _
                        & "TCD" & " = " & rs1("tb1_TCD") & " And " _
                        & "HCD" & " = " & rs1("tb1_HCD") _
                        , "")

                    ' H0063 and H0064 both come from HENY08002公 for the same key, from columns
                    ' H5244 and H5214.
                    strSQL = strSQL & ",H0064 =  " _
                    & Me.Refer2("HENY08002公", "H5214" _
                        , "" _
                        & "NENDO = '" & rs1("tb1_NENDO") & "'" & " And " _
                        & "TCD" & " = " & rs1("tb1_TCD") & " And " _
                        & "HCD" & " = " & rs1("tb1_HCD") _
                        , "")

                    '36.一般繰入金
                    strSQL = strSQL & ",H0065 =  " _
                    & Me.Refer2("HENY11公", "H0073" _
                    , "" _
                    & "NENDO = '" & rs1("tb1_NENDO") & "'" & " And " _
                    & "TCD" & " = " & rs1("tb1_TCD") & " And " _
                    & "HCD" & " = " & rs1("tb1_HCD") _
                    , "")

                    '37.一般繰入金対象額
                    strSQL = strSQL & ",H0066 =  " _
                    & Me.Refer2("HENY08002公", "H5331" _
                        , "" _
                        & "NENDO = '" & rs1("tb1_NENDO") & "'" & " And " _
                        & "TCD" & " = " & rs1("tb1_TCD") & " And " _
                        & "HCD" & " = " & rs1("tb1_HCD") _
                        , "")

                    '38.一般会計繰入金
                    strSQL = strSQL & ",H0071 =  " _
                    & (W0061 + W0141 + W0121 + W0171)

                    '39.一般会計繰入金対象額
                    strSQL = strSQL & ",H0072 =  " _
                    & (W0081 + W0142 + W0122 + W0172)
                    '受診件数
                    strSQL = strSQL & ",H0073 =  " _
                    & (W0083 + W0143 + W0123 + W0173)

                    '52.国
                    strSQL = strSQL & ",H0074 =  " _
                    & (W0084 + W0144 + W0124 + W0174)

                    '一般繰入金対象額　　基準外繰入金（対象額）
                    strSQL = strSQL & ",H0075 =  " _
                    & (W0085 + W0145 + W0125 + W0175)

                    '一般繰入金自動
                    strSQL = strSQL & ",H0081 =  " _
                    & W0061

                    '一般繰入金対象額購入
                    strSQL = strSQL & ",H0084 =  " _
                    & W0084

                    '基準外繰入金　対象額
                    strSQL = strSQL & ",H0085 =  " _
                    & W0085


                    '93.基金
                    strSQL = strSQL & ",H0141 =  " _
                            & W0141

                    '療養給付費
                    strSQL = strSQL & ",H0144 =  " _
                            & W0144

                    '高額療養費
                    strSQL = strSQL & ",H0145 =  " _
                            & W0145

                    '95.
                    strSQL = strSQL & ",H0121 =  " _
                            & W0121

                    '療養給付費
                    strSQL = strSQL & ",H0124 =  " _
                            & W0124

                    '高額療養費
                    strSQL = strSQL & ",H0125 =  " _
                            & W0125

                    '療養給付費
                    strSQL = strSQL & ",H0174 =  " _
                            & W0174

                    '高額療養費
                    strSQL = strSQL & ",H0175 =  " _
                            & W0175
                    ' The flag is written as a quoted character: '1' when W0061 is below W0083
                    ' (for example 100 against 150), otherwise '0', including when they are equal.
                    strSQL = strSQL & ",H0309 =  " _
                            & "'" & If(W0061 < W0083, "1", "0") & "'"


                    ' PKSEQ limits the update to the single row just read, so H0071 to H0175 are
                    ' computed row by row.
                    strSQL += " where PKSEQ = " & rs1("tb1_PKSEQ") & ";"

                    ' The update runs while rs1 is still open and reading, one statement per row.
                    db.ExecuteSql(strSQL)

                    ' Set only after the update has executed without throwing, so True means at
                    ' least one row was written.
                    UpdFlg = True
                Loop
            End If

            '----------------------------------------------------------

            '終了
            H01公集2 = True

        Catch ex As Exception
            ' Prefixes the method name and keeps the original exception as the inner one, so the
            ' caller can tell which step failed.
            Throw New Exception("H01公集2 " + ex.Message, ex)
        Finally
            ' Runs on both success and failure; the Nothing check covers a failure in ExecuteSql2
            ' before the reader was assigned.
            If rs1 IsNot Nothing Then
                rs1.Dispose()
            End If
        End Try

    End Function

    '公共-----------------------------------------------------------
    Public Function H06公集0() As Boolean
        Dim strSQL As String

        ' Same pattern as above: True on success, and any failure propagates as an exception.
        H06公集0 = False

        ' Removes every HENY071公 row for the year gﾈﾝﾄﾞ; there is no prefecture or HCD filter, so
        ' all rows for that year go.
        strSQL = "" _
            & "  Delete From HENY071公 as tb1 "

        ' The year is compared as quoted text, matching the NENDO condition used in H01公集2.
        strSQL = strSQL _
            & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "


        Try

            '----------------------------------------------------------
            db.ExecuteSql(strSQL)
            '----------------------------------------------------------

            H06公集0 = True

        Catch ex As Exception
            ' Wrapped with the method name, like H01公集2, with the original exception kept as the
            ' inner one.
            Throw New Exception("H06公集0 " + ex.Message, ex)
        End Try

    End Function

End Class
