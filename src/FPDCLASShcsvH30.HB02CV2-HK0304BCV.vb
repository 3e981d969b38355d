' Exports rows of two tables, HENKT02 and HENK03B, to Shift_JIS CSV files, filtered by NENDO, TCD
' and either one HCD or every HCD flagged SEL=1 in 保険者マスタ. Both functions follow the same path:
' build the SELECT, open a writer that overwrites pPATH, write a quoted header line, then turn
' each reader row into a comma-separated line. Their Finally blocks close the writer, delete a
' file that received no data rows or otherwise add the row count to HENCNT, and dispose the
' reader. Errors are rethrown with the function name prefixed.
Imports System.IO

Partial Public Class FPDCLASShcsvH30

    '自動作成 2020/01/15
    Public Function HB02CV2(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean

        ' The result is True whenever the function returns at all; failures surface only as
        ' exceptions, so callers must catch rather than test the Boolean.
        Dim SQL As String = ""
        Dim ODR As System.Data.Odbc.OdbcDataReader = Nothing

        Dim is書込中 As Boolean = False
        Dim cnt As Integer = 0

        ' The SELECT lists TCD, NENDO and HCD, then 39 counter columns in seven groups, and the
        ' row loop reads them back in exactly this order, so a column added here needs a matching
        ' header label and ODR line.
        SQL = "SELECT "
        SQL += " tb1.TCD As tb1_TCD"
        SQL += ",tb1.NENDO As tb1_NENDO"
        SQL += ",tb1.HCD As tb1_HCD"

        SQL += ",tb1.H0004 As tb1_H0004"
        SQL += ",tb1.H0014 As tb1_H0014"
        SQL += ",tb1.H0101 As tb1_H0101"
        SQL += ",tb1.H0105 As tb1_H0105"
        SQL += ",tb1.H0102 As tb1_H0102"
        SQL += ",tb1.H0103 As tb1_H0103"
        SQL += ",tb1.H0294 As tb1_H0294"

        SQL += ",tb1.H0005 As tb1_H0005"
        SQL += ",tb1.H0015 As tb1_H0015"
        SQL += ",tb1.H0121 As tb1_H0121"
        SQL += ",tb1.H0122 As tb1_H0122"
        SQL += ",tb1.H0123 As tb1_H0123"
        SQL += ",tb1.H0124 As tb1_H0124"
        SQL += ",tb1.H0295 As tb1_H0295"

        SQL += ",tb1.H0061 As tb1_H0061"
        SQL += ",tb1.H0062 As tb1_H0062"
        SQL += ",tb1.H0063 As tb1_H0063"
        SQL += ",tb1.H0064 As tb1_H0064"
        SQL += ",tb1.H0065 As tb1_H0065"

        SQL += ",tb1.H0071 As tb1_H0071"
        SQL += ",tb1.H0072 As tb1_H0072"
        SQL += ",tb1.H0073 As tb1_H0073"
        SQL += ",tb1.H0074 As tb1_H0074"
        SQL += ",tb1.H0075 As tb1_H0075"

        SQL += ",tb1.H0081 As tb1_H0081"
        SQL += ",tb1.H0082 As tb1_H0082"
        SQL += ",tb1.H0083 As tb1_H0083"
        SQL += ",tb1.H0084 As tb1_H0084"
        SQL += ",tb1.H0085 As tb1_H0085"

        SQL += ",tb1.H0141 As tb1_H0141"
        SQL += ",tb1.H0142 As tb1_H0142"
        SQL += ",tb1.H0143 As tb1_H0143"
        SQL += ",tb1.H0144 As tb1_H0144"
        SQL += ",tb1.H0145 As tb1_H0145"

        SQL += ",tb1.H0091 As tb1_H0091"
        SQL += ",tb1.H0092 As tb1_H0092"
        SQL += ",tb1.H0093 As tb1_H0093"
        SQL += ",tb1.H0094 As tb1_H0094"
        SQL += ",tb1.H0095 As tb1_H0095"

        SQL += " from HENKT02 As tb1 "
        ' With g選択=0 only the row whose HCD equals Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) passes (e.g. "305" gives
        ' HCD=305); with g選択=1 every HCD whose 保険者マスタ row has SEL=1 passes; any other g選択 value
        ' matches nothing. Val turns a non-numeric code into 0, which the 300–887 range then
        ' excludes. NENDO is quoted with single quotes doubled.
        SQL += " where " &
               "tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " &
               " and " &
               " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " &
               " and " &
               " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0" & ") or " &
               " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " &
               " and " & g選択 & "=1))" &
               " and tb1.HCD between 300 and 887 "


        ' Sorting by NENDO then HCD fixes the line order of the file; with one NENDO in the filter
        ' this is simply ascending HCD.
        SQL += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "
        Dim bRet As Boolean = False


        ' Code page 932 is Shift_JIS, and append=False replaces any existing file. The writer is
        ' opened before Try, so if opening fails the exception propagates without the HB02CV2
        ' prefix and HENCNT is untouched.
        Dim enc2 As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        Dim sw2 As New  _
            System.IO.StreamWriter(pPATH, False, enc2)
        ' is書込中 stays True until the normal Close succeeds, telling Finally whether the writer
        ' still needs closing.
        is書込中 = True
        Try
            Dim wLine As String = ""

            ' Header labels are quoted, while the numeric data fields written below are not;
            ' columns are matched only by position.
            wLine += """年度"""
            wLine += ",""保険者番号"""
            wLine += ",""保険者名"""
            wLine += ",""H0014"""                                   '異動調整情報レコード数
            wLine += ",""H0024"""                                   '異動調整情報レコード数（短期）
            wLine += ",""H0101"""                                   '異動者数（資格得喪）
            wLine += ",""H0105"""                                   '異動者数（資格得喪）
            wLine += ",""H0102"""                                   '異動者数（転入）
            wLine += ",""H0103"""                                   '異動者数（転出）
            wLine += ",""H0054"""                                   '突合不能レコード数（D編）

            wLine += ",""H0015"""                                   '異動調整情報レコード数
            wLine += ",""H0025"""                                   '異動調整情報レコード数（短期）
            wLine += ",""H0121"""                                   '異動者数（資格得喪）
            wLine += ",""H0122"""                                   '異動者数（資格得喪）
            wLine += ",""H0123"""                                   '異動者数（転入）
            wLine += ",""H0124"""                                   '異動者数（転出）
            wLine += ",""H0055"""                                   '突合不能レコード数（H編）

            wLine += ",""H0061"""
            wLine += ",""H0062"""
            wLine += ",""H0063"""
            wLine += ",""H0064"""
            wLine += ",""H0065"""                                   '突合不能レコード数（I編）

            wLine += ",""H0071"""
            wLine += ",""H0072"""
            wLine += ",""H0073"""
            wLine += ",""H0074"""
            wLine += ",""H0075"""                                   '突合提供レコード数

            wLine += ",""H0081"""                                   '資格異動届提供レコード数
            wLine += ",""H0082"""                                   '資格異動届提供レコード数
            wLine += ",""H0083"""                                   '資格異動届提供レコード数
            wLine += ",""H0084"""                                   '資格異動届提供レコード数
            wLine += ",""H0085"""                                   '資格異動届提供レコード数

            wLine += ",""H0141"""                                   '異動内容照会合計数
            wLine += ",""H0142"""                                   '異動内容照会合計数
            wLine += ",""H0143"""                                   '異動内容照会合計数
            wLine += ",""H0144"""                                   '異動内容照会合計数
            wLine += ",""H0145"""                                   '異動内容照会合計数

            wLine += ",""H0091"""                                   '異動内容照会従属者数
            wLine += ",""H0092"""                                   '異動内容照会従属者数
            wLine += ",""H0093"""                                   '異動内容照会従属者数
            wLine += ",""H0094"""                                   '異動内容照会従属者数
            wLine += ",""H0095"""                                   '異動内容照会従属者数

            sw2.WriteLine(wLine)

            ' The reader stays open for the whole loop and is disposed only in Finally, including
            ' on the error path.
            ODR = DBJ.ExecuteSql2(SQL, -1)   'clsDBコマンド実行)
            ' With no rows, only the header is written and cnt stays 0, so Finally deletes the
            ' file.
            If ODR.HasRows Then
                While ODR.Read() = True

                    ' Each line starts with the quoted GetWareki2 text for NENDO, HCD padded to
                    ' three digits via "000" (e.g. 5 would give 005, though the range keeps HCD at
                    ' 300–887), and the HNM name from 保険者マスタ through Refer, which runs up to three
                    ' times per row: DBNull or an empty name yields an empty field, anything else
                    ' is wrapped in double quotes.
                    wLine = ""
                    '年度
                    wLine += """" & GetWareki2(ODR("tb1_NENDO"), "ggJJ年度") & """"
                    '保険者番号
                    wLine += "," & Val(ODR("tb1_HCD")).ToString("000")
                    '保険者名
                    wLine += "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & ODR("tb1_TCD") & " AND " & "HCD" & "=" & ODR("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & ODR("tb1_TCD") & " AND " & "HCD" & "=" & ODR("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & ODR("tb1_TCD") & " AND " & "HCD" & "=" & ODR("tb1_HCD")) & """", ""))
                    ' Counter values are appended unquoted in SELECT order.
                    wLine += "," & ODR("tb1_H0004")
                    wLine += "," & ODR("tb1_H0014")
                    wLine += "," & ODR("tb1_H0101")
                    wLine += "," & ODR("tb1_H0105")
                    wLine += "," & ODR("tb1_H0102")
                    wLine += "," & ODR("tb1_H0103")
                    wLine += "," & ODR("tb1_H0294")

                    wLine += "," & ODR("tb1_H0005")
                    wLine += "," & ODR("tb1_H0015")
                    wLine += "," & ODR("tb1_H0121")
                    wLine += "," & ODR("tb1_H0122")
                    wLine += "," & ODR("tb1_H0123")
                    wLine += "," & ODR("tb1_H0124")
                    wLine += "," & ODR("tb1_H0295")

                    wLine += "," & ODR("tb1_H0061")
                    wLine += "," & ODR("tb1_H0062")
                    wLine += "," & ODR("tb1_H0063")
                    wLine += "," & ODR("tb1_H0064")
                    wLine += "," & ODR("tb1_H0065")

                    wLine += "," & ODR("tb1_H0071")
                    wLine += "," & ODR("tb1_H0072")
                    wLine += "," & ODR("tb1_H0073")
                    wLine += "," & ODR("tb1_H0074")
                    wLine += "," & ODR("tb1_H0075")
                    wLine += "," & ODR("tb1_H0081")
                    wLine += "," & ODR("tb1_H0082")
                    wLine += "," & ODR("tb1_H0083")
                    wLine += "," & ODR("tb1_H0084")
                    wLine += "," & ODR("tb1_H0085")
                    wLine += "," & ODR("tb1_H0141")
                    wLine += "," & ODR("tb1_H0142")
                    wLine += "," & ODR("tb1_H0143")
                    wLine += "," & ODR("tb1_H0144")
                    wLine += "," & ODR("tb1_H0145")
                    wLine += "," & ODR("tb1_H0091")
                    wLine += "," & ODR("tb1_H0092")
                    wLine += "," & ODR("tb1_H0093")
                    wLine += "," & ODR("tb1_H0094")
                    wLine += "," & ODR("tb1_H0095")
                    ' Only data lines go through CNM_CUT; the header line was written as built.
                    sw2.WriteLine(CNM_CUT(wLine))
                    ' cnt counts data rows only, never the header.
                    cnt += 1
                End While
            End If
            ' Closing here flushes the file before Finally checks cnt, and the flag reset below
            ' keeps Finally from closing it again.
            sw2.Close()

            is書込中 = False

        Catch ex As Exception
            ' Wrapping keeps the original exception as InnerException and prefixes the message so
            ' the caller can tell which export failed.
            Throw New Exception("HB02CV2 " & ex.Message, ex)
        Finally
            ' The writer must be closed before File.Delete can remove the file.
            If is書込中 = True Then sw2.Close()
            ' If an error occurs after some rows were written, cnt is above 0, so the partial file
            ' is kept and its rows are still added to HENCNT.
            If cnt = 0 And System.IO.File.Exists(pPATH) Then
                'フッダーのみの場合は削除
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT accumulates the data-row count across calls.
                HENCNT += cnt
            End If
            ' ODR is still Nothing if ExecuteSql2 threw, hence the check.
            If ODR IsNot Nothing Then ODR.Dispose()

        End Try
        ' Reached only when no exception escaped the Try block.
        bRet = True
        Return bRet
    End Function

    ''' <summary>
    ''' Same flow as HB02CV2, but it reads HENK03B and writes 15 columns: TCD, NENDO and HCD, then
    ''' six pairs of counters.
    ''' </summary>
    Public Function HK0304BCV(ByVal g選択 As Integer, ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean

        Dim SQL As String = ""
        Dim ODR As System.Data.Odbc.OdbcDataReader = Nothing

        Dim is書込中 As Boolean = False
        Dim cnt As Integer = 0

        SQL = "SELECT "
        SQL += " tb1.TCD As tb1_TCD"
        SQL += ",tb1.NENDO As tb1_NENDO"
        SQL += ",tb1.HCD As tb1_HCD"

        ' The pairs are selected in the order H001x, H007x, H008x, H006x, H009x, H004x, which the
        ' header and row loop repeat.
        SQL += ",tb1.H0011 As tb1_H0011"
        SQL += ",tb1.H0012 As tb1_H0012"
        SQL += ",tb1.H0071 As tb1_H0071"
        SQL += ",tb1.H0072 As tb1_H0072"
        SQL += ",tb1.H0081 As tb1_H0081"
        SQL += ",tb1.H0082 As tb1_H0082"

        SQL += ",tb1.H0061 As tb1_H0061"
        SQL += ",tb1.H0062 As tb1_H0062"

        SQL += ",tb1.H0091 As tb1_H0091"
        SQL += ",tb1.H0092 As tb1_H0092"

        SQL += ",tb1.H0041 As tb1_H0041"
        SQL += ",tb1.H0042 As tb1_H0042"

        SQL += " from HENK03B As tb1 "

        ' The filter is identical to HB02CV2's, so g選択, the 300–887 HCD range and Val parsing
        ' behave the same way.
        SQL += " where " &
               "tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " &
               " and " &
               " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " &
               " and " &
               " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0" & ") or " &
               " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " &
               " and " & g選択 & "=1))" &
               " and tb1.HCD between 300 and 887 "

        SQL += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "
        Dim bRet As Boolean = False

        ' Opened before Try as in HB02CV2, so an open failure skips the prefix, the Finally block
        ' and HENCNT.
        Dim enc2 As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        Dim sw2 As New  _
            System.IO.StreamWriter(pPATH, False, enc2)
        is書込中 = True
        Try
            Dim wLine As String = ""

            ' Header labels are positional, matching the six pairs below.
            wLine += """年度"""
            wLine += ",""保険者番号"""
            wLine += ",""保険者名"""
            wLine += ",""H0011"""
            wLine += ",""H0012"""

            wLine += ",""H0071"""
            wLine += ",""H0072"""

            wLine += ",""H0081"""
            wLine += ",""H0082"""

            wLine += ",""H0061"""
            wLine += ",""H0062"""

            wLine += ",""H0091"""
            wLine += ",""H0092"""

            wLine += ",""H0041"""
            wLine += ",""H0042"""

            sw2.WriteLine(wLine)

            ' If the query yields no rows, only the header is written and Finally deletes the
            ' file.
            ODR = DBJ.ExecuteSql2(SQL, -1)   'clsDBコマンド実行)
            If ODR.HasRows Then
                While ODR.Read() = True

                    ' The first three fields are built exactly as in HB02CV2, including the
                    ' repeated Refer lookup for HNM.
                    wLine = ""
                    '年度
                    wLine += """" & GetWareki2(ODR("tb1_NENDO"), "ggJJ年度") & """"
                    '保険者番号
                    wLine += "," & Val(ODR("tb1_HCD")).ToString("000")
                    '保険者名
                    wLine += "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & ODR("tb1_TCD") & " AND " & "HCD" & "=" & ODR("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & ODR("tb1_TCD") & " AND " & "HCD" & "=" & ODR("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & ODR("tb1_TCD") & " AND " & "HCD" & "=" & ODR("tb1_HCD")) & """", ""))

                    wLine += "," & ODR("tb1_H0011")
                    wLine += "," & ODR("tb1_H0012")

                    wLine += "," & ODR("tb1_H0071")
                    wLine += "," & ODR("tb1_H0072")

                    wLine += "," & ODR("tb1_H0081")
                    wLine += "," & ODR("tb1_H0082")

                    wLine += "," & ODR("tb1_H0061")
                    wLine += "," & ODR("tb1_H0062")

                    wLine += "," & ODR("tb1_H0091")
                    wLine += "," & ODR("tb1_H0092")

                    wLine += "," & ODR("tb1_H0041")
                    wLine += "," & ODR("tb1_H0042")

                    ' Only data rows pass through CNM_CUT, and cnt counts them.
                    sw2.WriteLine(CNM_CUT(wLine))
                    cnt += 1
                End While
            End If
            ' Normal-path close happens before Finally so the later cnt check sees a flushed file.
            sw2.Close()

            is書込中 = False

        Catch ex As Exception
            ' The message prefix identifies this export; the original exception is kept as
            ' InnerException.
            Throw New Exception("HK0304BCV " & ex.Message, ex)
        Finally
            ' Closes only when the normal Close was skipped by an exception.
            If is書込中 = True Then sw2.Close()
            ' A file holding just the header is removed; otherwise, even after a mid-loop failure,
            ' the rows written are counted into HENCNT.
            If cnt = 0 And System.IO.File.Exists(pPATH) Then
                'フッダーのみの場合は削除
                System.IO.File.Delete(pPATH)
            Else
                HENCNT += cnt
            End If
            ' Disposing after the file work keeps the reader alive for the whole loop.
            If ODR IsNot Nothing Then ODR.Dispose()

        End Try
        ' Only a run that threw nothing reaches this return.
        bRet = True
        Return bRet
    End Function
End Class
