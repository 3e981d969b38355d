' Recalculates and rewrites derived dental-category fields in HENY102F21 for the year, prefecture
' and insurer held in shared globals. Rows are read one at a time. Each row's DIV picks a lookup
' division (div8) and a source table. Ranking text and a rate are copied from that source. Amounts
' are recomputed when the effective input flag is zero, and the results are written back with one
' UPDATE per row, keyed by PKSEQ. The function returns True once the loop finishes, and otherwise
' raises a wrapped exception.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.Strings

Imports System.Text.Encoding

Partial Public Class ClsKousin

    '歯科列データ更新
    '---------------------------------------------------------------------
    Public Function H092FZ更1(gikbn1 As Integer) As Boolean
        Dim Rs As Odbc.OdbcDataReader = Nothing
        H092FZ更1 = False
        Dim sqlstr As String = "select "
        sqlstr += " tb1.PKSEQ as tb1_PKSEQ"         'Pkey
        sqlstr += ",tb1.NENDO as tb1_NENDO"         '年度
        sqlstr += ",tb1.TUKI as tb1_TUKI"           '月
        sqlstr += ",tb1.TCD as tb1_TCD"             '都道府県コード
        sqlstr += ",tb1.HCD as tb1_HCD"             '歯科コード
        sqlstr += ",tb1.DIV as tb1_DIV"             '(歯科)区分
        sqlstr += ",tb1.DIV8 as tb1_DIV8"           '(齲蝕)区分
        sqlstr += ",tb1.CHKKEY as tb1_CHKKEY"       '在点検対象フラグ
        sqlstr += ",tb1.H0001 as tb1_H0001"         '計算式
        sqlstr += ",tb1.H0002 as tb1_H0002"         '順位
        sqlstr += ",tb1.H0003 as tb1_H0003"         '未返戻順位
        sqlstr += ",tb1.H0004 as tb1_H0004"         '（旧）順位
        sqlstr += ",tb1.H0010 as tb1_H0010"         '（旧順位が無い場合以降順位
        sqlstr += ",tb1.H0011 as tb1_H0011"         '請求額
        sqlstr += ",tb1.H0012 as tb1_H0012"         '一部負担返還金
        sqlstr += ",tb1.H0013 as tb1_H0013"         '減点額
        sqlstr += ",tb1.H0014 as tb1_H0014"         '食事療養費
        sqlstr += ",tb1.H0015 as tb1_H0015"         '訪問歯科診療療養費
        sqlstr += ",tb1.H0016 as tb1_H0016"         '患者申出療養費
        sqlstr += ",tb1.H0017 as tb1_H0017"         '負担率
        sqlstr += ",tb1.H0018 as tb1_H0018"         '（歯科）療養の給付費
        sqlstr += ",tb1.H0019 as tb1_H0019"         '保険者負担額（概算）
        sqlstr += ",tb1.入力フラグ as tb1_入力フラグ"
        sqlstr += " from HENY102F21 as tb1"
        ' gikbn1 is written into the SQL as a literal. With 0, only the row for the global insurer
        ' number matches. With 1, every insurer whose 保険者マスタ SEL is 1 matches. Any other value
        ' matches neither branch, so no rows are read. HCD is further limited to 300 through 887.
        sqlstr += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "((" & " tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0" & ") or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1)" & ") " & " and " & " tb1.HCD between 300 and 887 "

        'SQL作成
        Try
            Rs = db.ExecuteSql2(sqlstr)
            ' When nothing matches, the loop is skipped and the function still reports success.
            If Rs.HasRows Then
                Do While Rs.Read

                    Dim hcddiv As Decimal
                    hcddiv = Rs("tb1_DIV")

                    ' DIV values in 1–6, 16–21, 31–36 or 46–51 map up by 9, and all others map
                    ' down by 6. For example, DIV 3 gives div8 12, and DIV 10 gives div8 4. The
                    ' tests compare DIV against string literals, so how they behave depends on the
                    ' column's type.
                    Dim div8 As Decimal = If(Rs("tb1_DIV") >= "1" And Rs("tb1_DIV") <= "6" Or Rs("tb1_DIV") >= "16" And Rs("tb1_DIV") <= "21" Or Rs("tb1_DIV") >= "31" And Rs("tb1_DIV") <= "36" Or Rs("tb1_DIV") >= "46" And Rs("tb1_DIV") <= "51", Rs("tb1_DIV") + 9, Rs("tb1_DIV") - 6)

                    ' The same ranges choose the source table. NYRYK 0 reads from HENY09F21 and
                    ' NYRYK 1 reads from HENY092F21. Every later lookup uses NENDO, TCD, HCD and
                    ' div8 as its key.
                    Dim NYRYK As Decimal = If(Rs("tb1_DIV") >= "1" And Rs("tb1_DIV") <= "6" Or Rs("tb1_DIV") >= "16" And Rs("tb1_DIV") <= "21" Or Rs("tb1_DIV") >= "31" And Rs("tb1_DIV") <= "36" Or Rs("tb1_DIV") >= "46" And Rs("tb1_DIV") <= "51", 0, 1)

                    Dim H0001 As String = If(NYRYK = 0,
                        Refer("HENY09F21", "H0001", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD") & " And " & "DIV" & " = " & div8, ""),
                        Refer("HENY092F21", "H0001", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD") & " And " & "DIV" & " = " & div8, ""))

                    Dim NYRYKFLG As Decimal
                    ' An empty formula text from the source forces the flag to 0, which triggers
                    ' recalculation. Otherwise the row's stored input flag decides whether the
                    ' stored amounts are kept.
                    If H0001 = "" Then
                        NYRYKFLG = 0
                    Else
                        NYRYKFLG = Rs("tb1_入力フラグ")
                    End If

                    Dim H0011 As Decimal
                    H0011 = Rs("tb1_H0011")
                    Dim H0012 As Decimal
                    H0012 = Rs("tb1_H0012")
                    Dim H0014 As Decimal
                    H0014 = Rs("tb1_H0014")
                    Dim H0015 As Decimal
                    H0015 = Rs("tb1_H0015")
                    Dim H0016 As Decimal
                    H0016 = Rs("tb1_H0016")

                    ' The source rate is rounded to 4 places with banker's rounding before it is
                    ' used in any product.
                    Dim H0017 As Decimal = cm.Round(If(NYRYK = 0,
                        Refer2("HENY09F21", "H0017", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD") & " And " & "DIV" & " = " & div8, ""),
                        Refer2("HENY092F21", "H0017", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD") & " And " & "DIV" & " = " & div8, "")), 4, MidpointRounding.ToEven)
                    ' The second rate comes from 基礎率 for the global year with 区分コード 05. It feeds
                    ' only H0015_2. The four amounts computed next are recalculated only when
                    ' NYRYKFLG is 0, and are taken from the row otherwise.
                    Dim H0017_2 As Decimal = cm.Round(Refer2("基礎率", "率", "年度 = '" & gﾈﾝﾄﾞ & "' And 区分コード = 05", ""), 4, MidpointRounding.ToEven)

                    'H0018
                    Dim H0018 As Decimal = If(NYRYKFLG = 0, cm.Round((H0011 - H0014) * H0017, 0, MidpointRounding.AwayFromZero), Rs("tb1_H0018"))

                    'H0019
                    Dim H0019 As Decimal = If(NYRYKFLG = 0, cm.Round((If((H0011 - H0014) <> 0, ((cm.Round((cm.Round((((H0011 - H0014) * 8) / 10), 0, MidpointRounding.AwayFromZero) + H0016) / (H0011 - H0014), 4, MidpointRounding.AwayFromZero))) * H0018, 0)), 0, MidpointRounding.AwayFromZero), Rs("tb1_H0019"))

                    'H0014
                    Dim H0014_2 As Decimal = If(NYRYKFLG = 0, cm.Round(H0012 * H0017, 0, MidpointRounding.AwayFromZero), Rs("tb1_H0019"))

                    'H0015
                    Dim H0015_2 As Decimal = If(NYRYKFLG = 0, (cm.Round((H0018 * 8) / 10, 0, MidpointRounding.AwayFromZero) + cm.Round(H0018 * H0017_2, 0, MidpointRounding.AwayFromZero)), Rs("tb1_H0019"))

                    ' Take H0011 10000, H0014 2000, H0016 0, H0017 0.7 and H0012 500. H0018 is
                    ' round(8000 × 0.7) = 5600. H0019 is round(round(6400 + 0) / 8000 to 4 places
                    ' × 5600) = 4480. It is 0 when the base is 0, which avoids division by zero.
                    ' H0014_2 is round(500 × 0.7) = 350. DIV 31–60 stores H0014_2, DIV 16–30
                    ' stores H0019, and any other DIV stores H0015_2.
                    Dim H0019_2 As Decimal = If(Rs("tb1_DIV") >= "31" And Rs("tb1_DIV") <= "60", H0014_2,
                                  If(Rs("tb1_DIV") >= "16" And Rs("tb1_DIV") <= "30", H0019, H0015_2))

                    Dim SqlstrA As String
                    SqlstrA = "UPDATE HENY102F21 SET "
                    SqlstrA += " DIV8 =  " & div8
                    ' Text copied from the source has its single quotes doubled so it stays a
                    ' valid SQL literal.
                    SqlstrA += ",H0001 =  '" & Replace(H0001, "'", "''") & "'"

                    ' H0002, H0003, H0004 and H0010 are copied the same way from the source table
                    ' chosen by NYRYK. A missing source row yields the empty default.
                    Dim H0002 As String = If(NYRYK = 0,
                                    Refer("HENY09F21", "H0002", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD") & " And " & "DIV" & " = " & div8, ""),
                                    Refer("HENY092F21", "H0002", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD") & " And " & "DIV" & " = " & div8, ""))
                    SqlstrA += ",H0002 =  '" & Replace(H0002, "'", "''") & "'"
                    Dim H0003 As String = If(NYRYK = 0,
                                    Refer("HENY09F21", "H0003", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD") & " And " & "DIV" & " = " & div8, ""),
                                    Refer("HENY092F21", "H0003", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD") & " And " & "DIV" & " = " & div8, ""))

                    SqlstrA += ",H0003 =  '" & Replace(H0003, "'", "''") & "'"
                    Dim H0004 As String = If(NYRYK = 0,
                                    Refer("HENY09F21", "H0004", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD") & " And " & "DIV" & " = " & div8, ""),
                                    Refer("HENY092F21", "H0004", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD") & " And " & "DIV" & " = " & div8, ""))

                    SqlstrA += ",H0004 =  '" & Replace(H0004, "'", "''") & "'"

                    'H0010
                    Dim H0010 As String = If(NYRYK = 0,
                                    Refer("HENY09F21", "H0010", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD") & " And " & "DIV" & " = " & div8, ""),
                                    Refer("HENY092F21", "H0010", "NENDO = '" & Rs("tb1_NENDO") & "'" & " And " & "TCD" & " = " & Rs("tb1_TCD") & " And " & "HCD" & " = " & Rs("tb1_HCD") & " And " & "DIV" & " = " & div8, ""))

                    SqlstrA += ",H0010 =  '" & Replace(H0010, "'", "''") & "'"

                    ' H0013 is derived from the row's stored H0011, H0012, H0014 and H0015, not
                    ' from the recalculated values.
                    SqlstrA += ",H0013 =  " & (H0011 - H0012 - H0014 - H0015)
                    SqlstrA += ",H0017 =  " & cm.Round(H0017, 4, MidpointRounding.ToEven)
                    SqlstrA += ",H0018 =  " & cm.Round(H0018, 0, MidpointRounding.AwayFromZero)
                    ' The stored H0019 receives the DIV-selected result, not the H0019 computed
                    ' above.
                    SqlstrA += ",H0019 =  " & H0019_2
                    SqlstrA += ",入力フラグ =  " & NYRYKFLG

                    ' Each row is updated by its own key while the reader is still open on the
                    ' same table.
                    SqlstrA += " where PKSEQ = " & Rs("tb1_PKSEQ") & ";"
                    db.ExecuteSql(SqlstrA)

                Loop
            End If
            ' Success is set only after every row has been read and updated.
            H092FZ更1 = True
        Catch ex As Exception
            ' Any failure is rethrown with the function name prefixed, and the original exception
            ' is kept as the inner exception.
            Throw New Exception("H092FZ更1 " & ex.Message, ex)
        Finally
            ' The reader is released whether the loop completed or threw.
            If Rs IsNot Nothing Then
                Rs.Dispose()
            End If
        End Try
    End Function


End Class
