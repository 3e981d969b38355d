' Exports one fiscal year of HENY02 rows for a single prefecture code to a Shift_JIS CSV file with
' a header row. The function builds the query, opens the file, writes the header, then reads the
' rows through DBJ.ExecuteSql2. Each row's year is converted by GetWareki2 and its insurer name is
' looked up with Refer, and the line is passed through CNM_CUT before it is written. The Finally
' block closes the file and deletes it if no data row was written; otherwise it adds the row count
' to HENCNT, which is kept outside this function.
Option Strict Off
Option Explicit On
Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' g選択 picks the filter: 0 keeps only the insurer numbered pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and 1 keeps every
    ''' insurer whose SEL in 保険者マスタ is 1. pPATH is overwritten, and errors are thrown rather than
    ''' returned as False.
    ''' </summary>
    Public Function HY02CV(g選択 As Integer, pPATH As String, pﾈﾝﾄﾞ As String, pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        '古い医療費通知H30年度変換テーブル 管内無し

        Dim RS As System.Data.Odbc.OdbcDataReader = Nothing
        Dim SQL As String, OtLine As String

        ' Set while the writer still needs closing, so Finally closes it only when the normal path
        ' did not.
        Dim FILE_OPEN_F As Boolean
        ' Counts data rows only, not the header; a count of zero makes Finally delete the output
        ' file.
        Dim cnt As Integer

        SQL = ""
        SQL = SQL & "SELECT "
        SQL = SQL & " tb1.TCD As tb1_TCD"
        SQL = SQL & ",tb1.NENDO As tb1_NENDO"
        SQL = SQL & ",tb1.HCD As tb1_HCD"
        SQL = SQL & ",tb1.H0011 As tb1_H0011"
        SQL = SQL & ",tb1.H0012 As tb1_H0012"
        SQL = SQL & ",tb1.H0021 As tb1_H0021"
        SQL = SQL & ",tb1.H0022 As tb1_H0022"
        SQL = SQL & ",tb1.H0031 As tb1_H0031"
        SQL = SQL & ",tb1.H0032 As tb1_H0032"
        SQL = SQL & ",tb1.H0041 As tb1_H0041"
        SQL = SQL & ",tb1.H0042 As tb1_H0042"
        SQL = SQL & ",tb1.H0051 As tb1_H0051"
        SQL = SQL & ",tb1.H0052 As tb1_H0052"
        SQL = SQL & ",tb1.H0061 As tb1_H0061"
        SQL = SQL & ",tb1.H0062 As tb1_H0062"
        SQL = SQL & ",tb1.H0071 As tb1_H0071"
        SQL = SQL & ",tb1.H0072 As tb1_H0072"
        SQL = SQL & ",tb1.H0081 As tb1_H0081"
        SQL = SQL & ",tb1.H0082 As tb1_H0082"
        SQL = SQL & ",tb1.H0091 As tb1_H0091"
        SQL = SQL & ",tb1.H0092 As tb1_H0092"
        SQL = SQL & ",tb1.H0101 As tb1_H0101"
        SQL = SQL & ",tb1.H0102 As tb1_H0102"
        SQL = SQL & ",tb1.H0111 As tb1_H0111"
        SQL = SQL & ",tb1.H0112 As tb1_H0112"
        SQL = SQL & ",tb1.H0121 As tb1_H0121"
        SQL = SQL & ",tb1.H0122 As tb1_H0122"
        SQL = SQL & ",tb1.H0131 As tb1_H0131"
        SQL = SQL & ",tb1.H0132 As tb1_H0132"
        SQL = SQL & ",tb1.H0141 As tb1_H0141"
        SQL = SQL & ",tb1.H0142 As tb1_H0142"
        SQL = SQL & " from HENY02 As tb1 "

        ' Single quotes in the year are doubled, and both codes pass through Val, so non-numeric
        ' text becomes 0. g選択 is embedded as a literal: with 1, the branches read "1=0" and "1=1",
        ' so only the SEL branch can match, and any value other than 0 or 1 matches no row. The
        ' 300 to 887 code range applies in both modes.
        SQL = SQL & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " _
                & " and  tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " _
                & " and  ((" _
                & "tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & " " _
                & " and " & g選択 & "=0" _
                & ")" _
                & " or " _
                & " (" _
                & "(select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " _
                & " and " & g選択 & "=1" _
                & "))" _
                & " and tb1.HCD between 300 and 887 "

        ' Rows come out grouped by year, then by ascending insurer code.
        SQL = SQL & " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        HY02CV = False
        ' Code page 932 is Shift_JIS. The writer opens before Try, so a bad path throws without
        ' reaching the cleanup below.
        Dim SJISenc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        Dim objSW As New System.IO.StreamWriter(pPATH, False, SJISenc)
        FILE_OPEN_F = True
        Try

            OtLine = ""
            ' The header has 年度, 保険者番号 and 保険者名, then 28 H columns in the same order as the SELECT
            ' and the data lines; keep all three lists aligned when adding a column.
            OtLine = OtLine & """" & "年度" & """"
            OtLine = OtLine & "," & """" & "保険者番号" & """"
            OtLine = OtLine & "," & """" & "保険者名" & """"
            OtLine = OtLine & "," & """" & "H0011" & """"
            OtLine = OtLine & "," & """" & "H0012" & """"
            OtLine = OtLine & "," & """" & "H0021" & """"
            OtLine = OtLine & "," & """" & "H0022" & """"
            OtLine = OtLine & "," & """" & "H0031" & """"
            OtLine = OtLine & "," & """" & "H0032" & """"
            OtLine = OtLine & "," & """" & "H0041" & """"
            OtLine = OtLine & "," & """" & "H0042" & """"
            OtLine = OtLine & "," & """" & "H0051" & """"
            OtLine = OtLine & "," & """" & "H0052" & """"
            OtLine = OtLine & "," & """" & "H0061" & """"
            OtLine = OtLine & "," & """" & "H0062" & """"
            OtLine = OtLine & "," & """" & "H0071" & """"
            OtLine = OtLine & "," & """" & "H0072" & """"
            OtLine = OtLine & "," & """" & "H0081" & """"
            OtLine = OtLine & "," & """" & "H0082" & """"
            OtLine = OtLine & "," & """" & "H0091" & """"
            OtLine = OtLine & "," & """" & "H0092" & """"
            OtLine = OtLine & "," & """" & "H0101" & """"
            OtLine = OtLine & "," & """" & "H0102" & """"
            OtLine = OtLine & "," & """" & "H0111" & """"
            OtLine = OtLine & "," & """" & "H0112" & """"
            OtLine = OtLine & "," & """" & "H0121" & """"
            OtLine = OtLine & "," & """" & "H0122" & """"
            OtLine = OtLine & "," & """" & "H0131" & """"
            OtLine = OtLine & "," & """" & "H0132" & """"
            OtLine = OtLine & "," & """" & "H0141" & """"
            OtLine = OtLine & "," & """" & "H0142" & """"

            objSW.WriteLine(OtLine)

            'SQL実行&読込
            RS = DBJ.ExecuteSql2(SQL, -1)

            ' With no rows, only the header is written and cnt stays 0, so the file is deleted in
            ' Finally.
            If RS.HasRows = True Then
                While RS.Read()

                    ' For 2019/01/01, DateAdd moves the date forward five months to 2019/06/01
                    ' before it is converted.
                    OtLine = ""
                    '年度西暦→和暦変換
                    If RS.Item("tb1_NENDO") = "2019/01/01" Then
                        '2019/01/01は平成30年度とする（仕様書より）
                        OtLine = OtLine & """" & GetWareki2(CStr(DateAdd("M", 5, RS.Item("tb1_NENDO"))), "ggJJ年度") & """"
                    Else
                        ' Every other NENDO value is converted unchanged.
                        OtLine = OtLine & """" & GetWareki2(CStr(RS.Item("tb1_NENDO")), "ggJJ年度") & """"
                    End If
                    '保険者コード
                    OtLine = OtLine & "," & Val(RS.Item("tb1_HCD")).ToString("000")
                    '保険者名(名前マスタ)
                    OtLine = OtLine & "," & _
                        If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & RS.Item("tb1_TCD") & " AND " & "HCD" & "=" & RS.Item("tb1_HCD"))) = False, _
                            If(Refer("保険者マスタ", "HNM", "TCD=" & RS.Item("tb1_TCD") & " AND " & "HCD" & "=" & RS.Item("tb1_HCD")) <> "", _
                                """" & Refer("保険者マスタ", "HNM", "TCD=" & RS.Item("tb1_TCD") & " AND " & "HCD" & "=" & RS.Item("tb1_HCD")) & """", ""), "")
                    ' Refer is called up to three times per row for the name, and a DBNull or
                    ' empty name leaves the field empty and unquoted. The H values that follow are
                    ' appended raw and unquoted, in SELECT order.
                    OtLine = OtLine & "," & RS.Item("tb1_H0011")
                    OtLine = OtLine & "," & RS.Item("tb1_H0012")
                    OtLine = OtLine & "," & RS.Item("tb1_H0021")
                    OtLine = OtLine & "," & RS.Item("tb1_H0022")
                    OtLine = OtLine & "," & RS.Item("tb1_H0031")
                    OtLine = OtLine & "," & RS.Item("tb1_H0032")
                    OtLine = OtLine & "," & RS.Item("tb1_H0041")
                    OtLine = OtLine & "," & RS.Item("tb1_H0042")
                    OtLine = OtLine & "," & RS.Item("tb1_H0051")
                    OtLine = OtLine & "," & RS.Item("tb1_H0052")
                    OtLine = OtLine & "," & RS.Item("tb1_H0061")
                    OtLine = OtLine & "," & RS.Item("tb1_H0062")
                    OtLine = OtLine & "," & RS.Item("tb1_H0071")
                    OtLine = OtLine & "," & RS.Item("tb1_H0072")
                    OtLine = OtLine & "," & RS.Item("tb1_H0081")
                    OtLine = OtLine & "," & RS.Item("tb1_H0082")
                    OtLine = OtLine & "," & RS.Item("tb1_H0091")
                    OtLine = OtLine & "," & RS.Item("tb1_H0092")
                    OtLine = OtLine & "," & RS.Item("tb1_H0101")
                    OtLine = OtLine & "," & RS.Item("tb1_H0102")
                    OtLine = OtLine & "," & RS.Item("tb1_H0111")
                    OtLine = OtLine & "," & RS.Item("tb1_H0112")
                    OtLine = OtLine & "," & RS.Item("tb1_H0121")
                    OtLine = OtLine & "," & RS.Item("tb1_H0122")
                    OtLine = OtLine & "," & RS.Item("tb1_H0131")
                    OtLine = OtLine & "," & RS.Item("tb1_H0132")
                    OtLine = OtLine & "," & RS.Item("tb1_H0141")
                    OtLine = OtLine & "," & RS.Item("tb1_H0142")

                    ' Only data lines go through CNM_CUT; the header is written as built.
                    objSW.WriteLine(CNM_CUT(OtLine))
                    cnt = cnt + 1
                End While

            End If

            ' Closing here and clearing the flag stops Finally from closing the writer a second
            ' time.
            objSW.Close()
            FILE_OPEN_F = False

        Catch ex As Exception
            ' The message gains the function name and the original exception is kept as the inner
            ' one; Finally still runs first.
            Throw New Exception("HY02CV " & ex.Message, ex)
        Finally
            If FILE_OPEN_F Then
                objSW.Close()
            End If
            ' If an error comes after some rows were written, the partial file is kept and those
            ' rows are still added to HENCNT.
            If cnt = 0 And System.IO.File.Exists(pPATH) Then
                System.IO.File.Delete(pPATH)
            Else
                HENCNT = HENCNT + cnt
            End If
            ' The reader is released whether the loop ended normally or by an exception.
            If RS IsNot Nothing Then
                RS.Dispose()
            End If
        End Try
        ' This is reached only when nothing was thrown, so the function never actually returns
        ' False to a caller.
        HY02CV = True
    End Function
End Class
