' Exports one year's HENY071 rows for a prefecture to a Shift_JIS CSV file, either for a single
' insurer or for every insurer flagged in 保険者マスタ. HY06CV builds the query, writes a header line,
' then turns each row into one CSV line: the year in Japanese-era form, a three-digit insurer
' number, the insurer name, and the H-columns. The header, the SELECT list and the per-row appends
' all follow one column order, so a column added or moved must change in all three places. When no
' rows are written the file is deleted; otherwise the count is added to HENCNT.
Imports System.Data.Odbc
Imports System.IO

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' HENY071(H30新設デバッグ準備) CSV保険者用
    ''' </summary>
    Public Function HY06CV(g選択 As Integer, pPATH As String, pﾈﾝﾄﾞ As String, pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Disposed in the Finally block once the query has run.
        Dim MyReader As System.Data.Odbc.OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim retStr As String = ""
        ' True while the writer still needs closing, so the Finally block never closes it twice.
        Dim fileOpen As Boolean = False
        ' Rows written; decides in Finally whether the file is kept and how much HENCNT grows.
        Dim cnt As Integer = 0

        ' Each column gets a tb1_ alias, and the row loop reads values by these alias names.
        SQL += "SELECT "
        SQL += " tb1.TCD As tb1_TCD"
        SQL += ",tb1.NENDO As tb1_NENDO"
        SQL += ",tb1.HCD As tb1_HCD"
        SQL += ",tb1.H0011 As tb1_H0011"
        SQL += ",tb1.H0012 As tb1_H0012"
        SQL += ",tb1.H0013 As tb1_H0013"
        SQL += ",tb1.H0021 As tb1_H0021"
        SQL += ",tb1.H0031 As tb1_H0031"
        SQL += ",tb1.H0032 As tb1_H0032"
        SQL += ",tb1.H0033 As tb1_H0033"
        SQL += ",tb1.H0041 As tb1_H0041"
        SQL += ",tb1.H0043 As tb1_H0043"
        SQL += ",tb1.H0051 As tb1_H0051"
        SQL += ",tb1.H0052 As tb1_H0052"
        SQL += ",tb1.H0053 As tb1_H0053"
        SQL += ",tb1.H0061 As tb1_H0061"
        SQL += ",tb1.H0071 As tb1_H0071"
        SQL += ",tb1.H0073 As tb1_H0073"
        SQL += ",tb1.H0074 As tb1_H0074"
        ' Read back under this alias, but the header labels the column H0081.
        SQL += ",tb1.H0081_A As tb1_H0081_A"
        SQL += ",tb1.H0092 As tb1_H0092"
        SQL += ",tb1.H0372 As tb1_H0372"
        SQL += ",tb1.H0102 As tb1_H0102"
        SQL += ",tb1.H0112 As tb1_H0112"
        SQL += ",tb1.H0122 As tb1_H0122"
        SQL += ",tb1.H0134 As tb1_H0134"
        SQL += ",tb1.H0144 As tb1_H0144"
        SQL += ",tb1.H0154 As tb1_H0154"
        SQL += ",tb1.H0164 As tb1_H0164"
        SQL += ",tb1.H0174 As tb1_H0174"
        SQL += ",tb1.H0184 As tb1_H0184"
        SQL += ",tb1.H0192 As tb1_H0192"
        SQL += ",tb1.H0382 As tb1_H0382"
        SQL += ",tb1.H0202 As tb1_H0202"
        SQL += ",tb1.H0212 As tb1_H0212"
        SQL += ",tb1.H0222 As tb1_H0222"
        SQL += ",tb1.H0234 As tb1_H0234"
        SQL += ",tb1.H0244 As tb1_H0244"
        SQL += ",tb1.H0254 As tb1_H0254"
        SQL += ",tb1.H0264 As tb1_H0264"
        SQL += ",tb1.H0274 As tb1_H0274"
        SQL += ",tb1.H0284 As tb1_H0284"
        SQL += ",tb1.H0291 As tb1_H0291"
        SQL += ",tb1.H0292 As tb1_H0292"
        SQL += ",tb1.H0293 As tb1_H0293"
        SQL += ",tb1.H0301 As tb1_H0301"
        SQL += ",tb1.H0311 As tb1_H0311"
        SQL += ",tb1.H0313 As tb1_H0313"
        SQL += ",tb1.H0314 As tb1_H0314"
        SQL += ",tb1.H0321 As tb1_H0321"
        SQL += ",tb1.H0331 As tb1_H0331"
        SQL += ",tb1.H0332 As tb1_H0332"
        SQL += ",tb1.H0333 As tb1_H0333"
        SQL += ",tb1.H0334 As tb1_H0334"
        SQL += ",tb1.H0341 As tb1_H0341"
        SQL += ",tb1.H0342 As tb1_H0342"
        SQL += ",tb1.H0343 As tb1_H0343"
        SQL += ",tb1.H0344 As tb1_H0344"
        SQL += ",tb1.H0351 As tb1_H0351"
        SQL += ",tb1.H0352 As tb1_H0352"
        SQL += ",tb1.H0353 As tb1_H0353"
        SQL += ",tb1.H0354 As tb1_H0354"

        SQL += " from HENY071 As tb1 "
        ' g選択 is pasted in as a number. With 0, only the row whose HCD equals Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ)
        ' matches, e.g. "12" gives HCD=12. With 1, every row whose 保険者マスタ SEL is 1 matches. Any
        ' other value matches nothing. HCD must also fall in 1 to 299, and Val turns a non-numeric
        ' code into 0.
        SQL += " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' " & " and " & " tb1.TCD=" & Val(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " " & " and " & " ((tb1.HCD=" & Val(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or " & " ((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1  and " & g選択 & "=1)) and tb1.HCD between 001 and 299 "

        ' Rows come out by year, then by insurer number, which fixes the line order in the file.
        SQL += " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        ' The function only returns after the code reaches the True assignment at its end. Any
        ' error leaves as an exception instead.
        HY06CV = False

        'ファイル出力準備
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' Opened before the Try, so if the constructor fails there is nothing to clean up. False
        ' overwrites any existing file, and code page 932 writes Shift_JIS.
        Dim sw As New StreamWriter(pPATH, False, enc)

        fileOpen = True
        Try
            Dim mKOUMOKU As String = ""
            ' The header has 62 quoted labels: year, insurer number, insurer name, then 59
            ' H-columns in the same order as the SELECT list.
            mKOUMOKU &= """年度"""
            mKOUMOKU &= ",""保険者番号"""
            mKOUMOKU &= ",""保険者名"""
            mKOUMOKU &= ",""H0011"""
            mKOUMOKU &= ",""H0012"""
            mKOUMOKU &= ",""H0013"""
            mKOUMOKU &= ",""H0021"""
            mKOUMOKU &= ",""H0031"""
            mKOUMOKU &= ",""H0032"""
            mKOUMOKU &= ",""H0033"""
            mKOUMOKU &= ",""H0041"""
            mKOUMOKU &= ",""H0043"""
            mKOUMOKU &= ",""H0051"""
            mKOUMOKU &= ",""H0052"""
            mKOUMOKU &= ",""H0053"""
            mKOUMOKU &= ",""H0061"""
            mKOUMOKU &= ",""H0071"""
            mKOUMOKU &= ",""H0073"""
            mKOUMOKU &= ",""H0074"""
            mKOUMOKU &= ",""H0081"""
            mKOUMOKU &= ",""H0092"""
            mKOUMOKU &= ",""H0372"""
            mKOUMOKU &= ",""H0102"""
            mKOUMOKU &= ",""H0112"""
            mKOUMOKU &= ",""H0122"""
            mKOUMOKU &= ",""H0134"""
            mKOUMOKU &= ",""H0144"""
            mKOUMOKU &= ",""H0154"""
            mKOUMOKU &= ",""H0164"""
            mKOUMOKU &= ",""H0174"""
            mKOUMOKU &= ",""H0184"""
            mKOUMOKU &= ",""H0192"""
            mKOUMOKU &= ",""H0382"""
            mKOUMOKU &= ",""H0202"""
            mKOUMOKU &= ",""H0212"""
            mKOUMOKU &= ",""H0222"""
            mKOUMOKU &= ",""H0234"""
            mKOUMOKU &= ",""H0244"""
            mKOUMOKU &= ",""H0254"""
            mKOUMOKU &= ",""H0264"""
            mKOUMOKU &= ",""H0274"""
            mKOUMOKU &= ",""H0284"""
            mKOUMOKU &= ",""H0291"""
            mKOUMOKU &= ",""H0292"""
            mKOUMOKU &= ",""H0293"""
            mKOUMOKU &= ",""H0301"""
            mKOUMOKU &= ",""H0311"""
            mKOUMOKU &= ",""H0313"""
            mKOUMOKU &= ",""H0314"""
            mKOUMOKU &= ",""H0321"""
            mKOUMOKU &= ",""H0331"""
            mKOUMOKU &= ",""H0332"""
            mKOUMOKU &= ",""H0333"""
            mKOUMOKU &= ",""H0334"""
            mKOUMOKU &= ",""H0341"""
            mKOUMOKU &= ",""H0342"""
            mKOUMOKU &= ",""H0343"""
            mKOUMOKU &= ",""H0344"""
            mKOUMOKU &= ",""H0351"""
            mKOUMOKU &= ",""H0352"""
            mKOUMOKU &= ",""H0353"""
            mKOUMOKU &= ",""H0354"""
            sw.WriteLine(mKOUMOKU)
            '出力準備終了

            MyReader = DBJ.ExecuteSql2(SQL, -1)
            ' An empty result skips the loop and leaves cnt at 0, so Finally deletes the
            ' header-only file.
            If MyReader.HasRows Then
                Do While MyReader.Read()
                    retStr = ""

                    '年度(西暦をヘ成に変換して出力する)
                    If MyReader("tb1_NENDO") = "2019/01/01" Then
                        'H30対応5ヶ月前に出力（2018/08/01分は2019/01/01で出力する）
                        retStr = retStr & """" & GetWareki2(DateAdd("M", 5, MyReader("tb1_NENDO")), "ggJJ年度") & """"
                    Else
                        ' Every NENDO except 2019/01/01 is formatted as it stands. That one value
                        ' is first moved five months forward with DateAdd, so 2019/01/01 is
                        ' formatted as 2019/06/01.
                        retStr = retStr & """" & GetWareki2(MyReader("tb1_NENDO"), "ggJJ年度") & """"
                    End If
                    'ﾃｰﾌﾞﾙにNOT NULLが適用されていないので、特例対応
                    '保険者番号
                    Dim tHCD As String
                    ' Val then the "000" format pads the number, so 7 becomes "007". The number is
                    ' left unquoted.
                    tHCD = Val(MyReader("tb1_HCD")).ToString("000")
                    ' Next comes the name from 保険者マスタ for this TCD and HCD. DBNull or an empty
                    ' name gives an empty field; otherwise the name is quoted. Refer can be called
                    ' up to three times for the same key.
                    retStr = retStr & "," & tHCD
                    '保険者名 「KENMSTに該当あり」
                    '0埋めなどしない範囲表示
                    retStr = retStr & "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & MyReader("tb1_TCD") & " AND " & "HCD" & "=" & MyReader("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & MyReader("tb1_TCD") & " AND " & "HCD" & "=" & MyReader("tb1_HCD")) <> "", """" & Refer("保険者マスタ", "HNM", "TCD=" & MyReader("tb1_TCD") & " AND " & "HCD" & "=" & MyReader("tb1_HCD")) & """", ""))

                    ' The remaining values are appended as they come from the reader, with no
                    ' quoting or padding.
                    retStr &= "," & MyReader("tb1_H0011")
                    retStr &= "," & MyReader("tb1_H0012")
                    retStr &= "," & MyReader("tb1_H0013")
                    retStr &= "," & MyReader("tb1_H0021")
                    retStr &= "," & MyReader("tb1_H0031")
                    retStr &= "," & MyReader("tb1_H0032")
                    retStr &= "," & MyReader("tb1_H0033")
                    ' H0041 and H0043 are parsed as Decimal and always get three decimal places,
                    ' so 1.5 is written as 1.500.
                    retStr &= "," & Decimal.Parse((MyReader("tb1_H0041"))).ToString("0.000")
                    retStr &= "," & Decimal.Parse((MyReader("tb1_H0043"))).ToString("0.000")
                    retStr &= "," & MyReader("tb1_H0051")
                    retStr &= "," & MyReader("tb1_H0052")
                    retStr &= "," & MyReader("tb1_H0053")
                    retStr &= "," & MyReader("tb1_H0061")
                    retStr &= "," & MyReader("tb1_H0071")
                    retStr &= "," & MyReader("tb1_H0073")
                    retStr &= "," & MyReader("tb1_H0074")
                    retStr &= "," & MyReader("tb1_H0081_A")
                    retStr &= "," & MyReader("tb1_H0092")
                    retStr &= "," & MyReader("tb1_H0372")
                    retStr &= "," & MyReader("tb1_H0102")
                    retStr &= "," & MyReader("tb1_H0112")
                    retStr &= "," & MyReader("tb1_H0122")
                    retStr &= "," & MyReader("tb1_H0134")
                    retStr &= "," & MyReader("tb1_H0144")
                    retStr &= "," & MyReader("tb1_H0154")
                    retStr &= "," & MyReader("tb1_H0164")
                    retStr &= "," & MyReader("tb1_H0174")
                    retStr &= "," & MyReader("tb1_H0184")
                    retStr &= "," & MyReader("tb1_H0192")
                    retStr &= "," & MyReader("tb1_H0382")
                    retStr &= "," & MyReader("tb1_H0202")
                    retStr &= "," & MyReader("tb1_H0212")
                    retStr &= "," & MyReader("tb1_H0222")
                    retStr &= "," & MyReader("tb1_H0234")
                    retStr &= "," & MyReader("tb1_H0244")
                    retStr &= "," & MyReader("tb1_H0254")
                    retStr &= "," & MyReader("tb1_H0264")
                    retStr &= "," & MyReader("tb1_H0274")
                    retStr &= "," & MyReader("tb1_H0284")
                    retStr &= "," & MyReader("tb1_H0291")
                    retStr &= "," & MyReader("tb1_H0292")
                    retStr &= "," & MyReader("tb1_H0293")
                    retStr &= "," & MyReader("tb1_H0301")
                    retStr &= "," & MyReader("tb1_H0311")
                    retStr &= "," & MyReader("tb1_H0313")
                    retStr &= "," & MyReader("tb1_H0314")
                    retStr &= "," & MyReader("tb1_H0321")
                    retStr &= "," & MyReader("tb1_H0331")
                    retStr &= "," & MyReader("tb1_H0332")
                    retStr &= "," & MyReader("tb1_H0333")
                    retStr &= "," & MyReader("tb1_H0334")
                    retStr &= "," & MyReader("tb1_H0341")
                    retStr &= "," & MyReader("tb1_H0342")
                    retStr &= "," & MyReader("tb1_H0343")
                    retStr &= "," & MyReader("tb1_H0344")
                    retStr &= "," & MyReader("tb1_H0351")
                    retStr &= "," & MyReader("tb1_H0352")
                    retStr &= "," & MyReader("tb1_H0353")
                    retStr &= "," & MyReader("tb1_H0354")

                    ' The finished line goes through CNM_CUT before it is written, and only
                    ' written lines add to cnt.
                    sw.WriteLine(CNM_CUT(retStr))
                    cnt += 1
                Loop
            End If

            'ファイル出力
            '出力件数
            sw.Close()
            ' Clearing the flag stops Finally from closing the writer again. Exit Try passes
            ' straight to Finally.
            fileOpen = False
            Exit Try

            '例外処理
        Catch ex As Exception
            ' The original exception is kept as InnerException, and "HY06CV " is put in front of
            ' its message.
            Throw New Exception("HY06CV " & ex.Message, ex)
        Finally
            ' Only true when an exception left the writer open.
            If fileOpen Then sw.Close()
            ' The zero-row check also runs after an exception. A failure before any row deletes
            ' the file, while a failure after some rows keeps the partial file and still adds its
            ' count to HENCNT.
            If cnt = 0 And System.IO.File.Exists(pPATH) Then
                'データなしの時は削除
                System.IO.File.Delete(pPATH)

            Else
                HENCNT = HENCNT + cnt
            End If

            ' The reader is released last, after the file has been closed or deleted.
            If MyReader IsNot Nothing Then MyReader.Dispose()
        End Try

        ' Only reached when no exception escaped, so every normal return is True.
        HY06CV = True

    End Function

End Class
