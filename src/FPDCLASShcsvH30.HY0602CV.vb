' Writes a summary-table CSV file for one prefecture code and one year (年度) from table HENY072.
' The file is Shift_JIS text with a quoted header row, then one line per selected row, in year and
' insurer-number order. The insurer-name column is filled by looking up 保険者マスタ through Refer. If
' no data rows were written, the file is deleted. Otherwise the shared counter HENCNT grows by the
' number of rows written.
Option Explicit On

Imports System
Imports System.IO
Imports System.Text

Partial Public Class FPDCLASShcsvH30

#Region "分割ファイル"

    ''' <summary>
    ''' 分割ファイル　総括表用
    ''' </summary>
    ''' <remarks></remarks>
    Public Function HY0602CV(g選択 As Integer,
                             ByVal pPATH As String,
                             ByVal pﾈﾝﾄﾞ As String,
                             ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String,
                             ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Reader over the query result. It stays Nothing until ExecuteSql2 runs, so Finally
        ' disposes it only if the query was reached.
        Dim R As System.Data.Odbc.OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim Buff As String = ""
        Dim fileOpen As Boolean = False
        ' Counts data lines only, not the header. The delete-or-count choice in Finally depends on
        ' this value.
        Dim outCnt As Integer = 0 'HY0602CV総括表用データ件数
        '集計SQL
        '出力データを取得するＳＱＬ文の生成
        SQL = "SELECT "
        ' The tb1_ aliases are the names that the R.Item lookups in the loop read back. Renaming a
        ' column here means changing the matching Item call too.
        SQL &= " tb1.TCD As tb1_TCD"
        SQL &= ",tb1.NENDO As tb1_NENDO"
        SQL &= ",tb1.HCD As tb1_HCD"
        SQL &= ",tb1.H0051 As tb1_H0051"
        SQL &= ",tb1.H0052 As tb1_H0052"
        SQL &= ",tb1.H0053 As tb1_H0053"
        SQL &= ",tb1.H0061 As tb1_H0061"
        SQL &= ",tb1.H0071 As tb1_H0071"
        SQL &= ",tb1.H0073 As tb1_H0073"
        SQL &= ",tb1.H0074 As tb1_H0074"
        SQL &= ",tb1.H0081_A As tb1_H0081_A"
        SQL &= ",tb1.H0092 As tb1_H0092"
        SQL &= ",tb1.H0372 As tb1_H0372"
        SQL &= ",tb1.H0102 As tb1_H0102"
        SQL &= ",tb1.H0112 As tb1_H0112"
        SQL &= ",tb1.H0122 As tb1_H0122"
        SQL &= ",tb1.H0134 As tb1_H0134"
        SQL &= ",tb1.H0144 As tb1_H0144"
        SQL &= ",tb1.H0154 As tb1_H0154"
        SQL &= ",tb1.H0164 As tb1_H0164"
        SQL &= ",tb1.H0174 As tb1_H0174"
        SQL &= ",tb1.H0184 As tb1_H0184"
        SQL &= ",tb1.H0192 As tb1_H0192"
        SQL &= ",tb1.H0382 As tb1_H0382"
        SQL &= ",tb1.H0202 As tb1_H0202"
        SQL &= ",tb1.H0212 As tb1_H0212"
        SQL &= ",tb1.H0222 As tb1_H0222"
        SQL &= ",tb1.H0234 As tb1_H0234"
        SQL &= ",tb1.H0244 As tb1_H0244"
        SQL &= ",tb1.H0254 As tb1_H0254"
        SQL &= ",tb1.H0264 As tb1_H0264"
        SQL &= ",tb1.H0274 As tb1_H0274"
        SQL &= ",tb1.H0284 As tb1_H0284"
        SQL &= ",tb1.H0291 As tb1_H0291"
        SQL &= ",tb1.H0292 As tb1_H0292"
        SQL &= ",tb1.H0293 As tb1_H0293"
        SQL &= ",tb1.H0301 As tb1_H0301"
        SQL &= ",tb1.H0311 As tb1_H0311"
        SQL &= ",tb1.H0313 As tb1_H0313"
        SQL &= ",tb1.H0314 As tb1_H0314"
        SQL &= ",tb1.H0321 As tb1_H0321"
        SQL &= ",tb1.H0331 As tb1_H0331"
        SQL &= ",tb1.H0332 As tb1_H0332"
        SQL &= ",tb1.H0333 As tb1_H0333"
        SQL &= ",tb1.H0334 As tb1_H0334"
        SQL &= ",tb1.H0341 As tb1_H0341"
        SQL &= ",tb1.H0342 As tb1_H0342"
        SQL &= ",tb1.H0343 As tb1_H0343"
        SQL &= ",tb1.H0344 As tb1_H0344"
        SQL &= ",tb1.H0351 As tb1_H0351"
        SQL &= ",tb1.H0352 As tb1_H0352"
        SQL &= ",tb1.H0353 As tb1_H0353"
        SQL &= ",tb1.H0354 As tb1_H0354"
        SQL &= " from HENY072 As tb1 "
        ' The year is quoted, with its single quotes doubled. The prefecture and insurer numbers
        ' go through Val, so text like "abc" becomes 0. g選択 is written in as a literal. With 0,
        ' only the given insurer matches; for example "305" gives tb1.HCD=305 and 0=0. With 1,
        ' every insurer whose 保険者マスタ SEL is 1 matches. Any other value matches neither branch, so
        ' no rows come back. The 300–887 range applies in both cases.
        SQL = SQL & " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " _
            & " and " & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) _
            & " " & " and " & " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & " " & " and " & g選択 & "=0)" _
            & " or  ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " & " and " & g選択 & "=1))" _
            & " and tb1.HCD between 300 and 887 "
        ' Sorting by year, then insurer number, fixes the line order in the output file.
        SQL &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        '件数がない場合は,終了
        HY0602CV = False

        'データファイルの作成
        'ライター作成
        Dim sjis1_enc As Encoding = Encoding.GetEncoding(932)
        ' Code page 932 is Shift_JIS. The False argument overwrites any existing file. This
        ' constructor runs before Try, so a failure opening the path escapes without the HY0602CV
        ' prefix and without the cleanup in Finally.
        Dim sw As New StreamWriter(pPATH, False, sjis1_enc)
        ' fileOpen stays True while the writer is open. Finally then closes it only when the normal
        ' Close below was skipped.
        fileOpen = True
        Try
            'ヘッダー出力
            Buff = ""
            ' The header has three named columns, then fifty H columns in the same order as the
            ' data lines. The header label H0081 stands for the column tb1_H0081_A.
            Buff &= """年度" & """"               '0
            Buff &= ",""保険者番号" & """"
            Buff &= ",""保険者名" & """"
            Buff &= ",""H0051" & """"
            Buff &= ",""H0052" & """"
            Buff &= ",""H0053" & """"
            Buff &= ",""H0061" & """"
            Buff &= ",""H0071" & """"
            Buff &= ",""H0073" & """"
            Buff &= ",""H0074" & """"
            Buff &= ",""H0081" & """"
            Buff &= ",""H0092" & """"
            Buff &= ",""H0372" & """"
            Buff &= ",""H0102" & """"
            Buff &= ",""H0112" & """"
            Buff &= ",""H0122" & """"
            Buff &= ",""H0134" & """"
            Buff &= ",""H0144" & """"
            Buff &= ",""H0154" & """"
            Buff &= ",""H0164" & """"
            Buff &= ",""H0174" & """"
            Buff &= ",""H0184" & """"
            Buff &= ",""H0192" & """"
            Buff &= ",""H0382" & """"
            Buff &= ",""H0202" & """"
            Buff &= ",""H0212" & """"
            Buff &= ",""H0222" & """"
            Buff &= ",""H0234" & """"
            Buff &= ",""H0244" & """"
            Buff &= ",""H0254" & """"
            Buff &= ",""H0264" & """"
            Buff &= ",""H0274" & """"
            Buff &= ",""H0284" & """"
            Buff &= ",""H0291" & """"
            Buff &= ",""H0292" & """"
            Buff &= ",""H0293" & """"
            Buff &= ",""H0301" & """"
            Buff &= ",""H0311" & """"
            Buff &= ",""H0313" & """"
            Buff &= ",""H0314" & """"
            Buff &= ",""H0321" & """"
            Buff &= ",""H0331" & """"
            Buff &= ",""H0332" & """"
            Buff &= ",""H0333" & """"
            Buff &= ",""H0334" & """"
            Buff &= ",""H0341" & """"
            Buff &= ",""H0342" & """"
            Buff &= ",""H0343" & """"
            Buff &= ",""H0344" & """"
            Buff &= ",""H0351" & """"
            Buff &= ",""H0352" & """"
            Buff &= ",""H0353" & """"
            Buff &= ",""H0354" & """"

            ' The header is written before the query runs, so a file exists even when no rows
            ' follow. Finally removes it in that case.
            sw.WriteLine(Buff)

            R = DBJ.ExecuteSql2(SQL, -1)      '実行
            '項目
            If R.HasRows Then         'データがある

                While R.Read
                    Buff = ""
                    ' Only the stored value 2019/01/01 is shifted forward five months before the
                    ' era conversion, to 2019/06/01. Every other year value is passed to
                    ' GetWareki2 unchanged with the same pattern.
                    If R.Item("tb1_NENDO") = "2019/01/01" Then
                        Buff &= """" & GetWareki2(CStr(DateAdd("M", 5, R.Item("tb1_NENDO"))), "ggJJ年度") & """"
                    Else
                        Buff &= """" & GetWareki2(CStr(R.Item("tb1_NENDO")), "ggJJ年度") & """"
                    End If

                    ' The insurer number is formatted with at least three digits, for example 301
                    ' gives "301". The WHERE range keeps every value in 300–887.
                    Buff &= "," & Val(R.Item("tb1_HCD")).ToString("000")
                    ' Refer is called up to three times with the same TCD/HCD condition. A DBNull
                    ' result or an empty name leaves the field empty and unquoted. Any other name
                    ' is wrapped in double quotes.
                    Buff &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & R.Item("tb1_TCD") & " AND " & "HCD" & "=" & R.Item("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & R.Item("tb1_TCD") & " AND " & "HCD" & "=" & R.Item("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & R.Item("tb1_TCD") & " AND " & "HCD" & "=" & R.Item("tb1_HCD")) & """", ""))
                    ' The H values are appended unquoted, exactly as the reader returns them.
                    ' Their order here must match the header row.
                    Buff += "," & R.Item("tb1_H0051")
                    Buff += "," & R.Item("tb1_H0052")
                    Buff += "," & R.Item("tb1_H0053")
                    Buff += "," & R.Item("tb1_H0061")
                    Buff += "," & R.Item("tb1_H0071")
                    Buff += "," & R.Item("tb1_H0073")
                    Buff += "," & R.Item("tb1_H0074")
                    Buff += "," & R.Item("tb1_H0081_A")
                    Buff += "," & R.Item("tb1_H0092")
                    Buff += "," & R.Item("tb1_H0372")
                    Buff += "," & R.Item("tb1_H0102")
                    Buff += "," & R.Item("tb1_H0112")
                    Buff += "," & R.Item("tb1_H0122")
                    Buff += "," & R.Item("tb1_H0134")
                    Buff += "," & R.Item("tb1_H0144")
                    Buff += "," & R.Item("tb1_H0154")
                    Buff += "," & R.Item("tb1_H0164")
                    Buff += "," & R.Item("tb1_H0174")
                    Buff += "," & R.Item("tb1_H0184")
                    Buff += "," & R.Item("tb1_H0192")
                    Buff += "," & R.Item("tb1_H0382")
                    Buff += "," & R.Item("tb1_H0202")
                    Buff += "," & R.Item("tb1_H0212")
                    Buff += "," & R.Item("tb1_H0222")
                    Buff += "," & R.Item("tb1_H0234")
                    Buff += "," & R.Item("tb1_H0244")
                    Buff += "," & R.Item("tb1_H0254")
                    Buff += "," & R.Item("tb1_H0264")
                    Buff += "," & R.Item("tb1_H0274")
                    Buff += "," & R.Item("tb1_H0284")
                    Buff += "," & R.Item("tb1_H0291")
                    Buff += "," & R.Item("tb1_H0292")
                    Buff += "," & R.Item("tb1_H0293")
                    Buff += "," & R.Item("tb1_H0301")
                    Buff += "," & R.Item("tb1_H0311")
                    Buff += "," & R.Item("tb1_H0313")
                    Buff += "," & R.Item("tb1_H0314")
                    Buff += "," & R.Item("tb1_H0321")
                    Buff += "," & R.Item("tb1_H0331")
                    Buff += "," & R.Item("tb1_H0332")
                    Buff += "," & R.Item("tb1_H0333")
                    Buff += "," & R.Item("tb1_H0334")
                    Buff += "," & R.Item("tb1_H0341")
                    Buff += "," & R.Item("tb1_H0342")
                    Buff += "," & R.Item("tb1_H0343")
                    Buff += "," & R.Item("tb1_H0344")
                    Buff += "," & R.Item("tb1_H0351")
                    Buff += "," & R.Item("tb1_H0352")
                    Buff += "," & R.Item("tb1_H0353")
                    Buff += "," & R.Item("tb1_H0354")
                    'ファイルに書き込む
                    sw.WriteLine(CNM_CUT(Buff))
                    ' outCnt is incremented only after the line has been written, so a failure
                    ' inside the loop counts just the lines already written.
                    outCnt += 1
                End While    'WHILEの終わり
            End If
            ' fileOpen is cleared right after the normal Close, so Finally does not close the
            ' writer a second time.
            sw.Close()
            fileOpen = False
        Catch ex As Exception
            ' Any failure is rethrown with the function name added in front of its message,
            ' keeping the original exception as the inner one. The True return below is then never
            ' reached.
            Throw New Exception("HY0602CV " & ex.Message, ex)
        Finally
            ' This close happens only when an exception skipped the normal Close.
            If fileOpen = True Then
                sw.Close()
            End If
            ' A file with only a header is deleted. This also runs on the error path, so a file
            ' that failed before any data line is removed. A file that failed partway keeps its
            ' lines, and those lines are added to HENCNT.
            If outCnt = 0 And System.IO.File.Exists(pPATH) Then
                System.IO.File.Delete(pPATH)
            Else
                ' HENCNT is shared across calls and keeps growing with each file that has data.
                HENCNT += outCnt
            End If
            ' The reader is disposed whether or not the loop finished.
            If R IsNot Nothing Then
                R.Dispose()
            End If
        End Try

        '正常に処理が行われた場合は、ＴＲＵＥを返す
        HY0602CV = True
    End Function

#End Region
End Class
