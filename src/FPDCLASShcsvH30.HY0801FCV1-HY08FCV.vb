Option Strict Off

Imports System.Data.Odbc

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' 様式８－１附表の CSV。印刷ワーク HENYFINP12/22/32/42(ClsPrtput.H081FS1～8 が HENY09F11 から作る)と HENY09F12。
    ''' </summary>
    Function HY0801FCV1(ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        ' Each entry point passes HY08FCV its own name, which only prefixes error messages, and
        ' its reference table.
        Return HY08FCV("HY0801FCV1", pPATH, "HENY09F12")
    End Function

    ''' <summary>
    ''' 様式８－１附表(別紙)の CSV。印刷ワーク HENYFINP12～42(H081FZS1～8、HENY092F11 から)と HENY092F12。
    ''' </summary>
    Function HY0801FZCV1(ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Return HY08FCV("HY0801FZCV1", pPATH, "HENY092F12")
    End Function

    ''' <summary>
    ''' 様式８－２附表の CSV。印刷ワーク HENYFINP12～42(H082FS1～8、HENY09F21 から)と HENY09F22。
    ''' </summary>
    Function HY0802FCV1(ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Return HY08FCV("HY0802FCV1", pPATH, "HENY09F22")
    End Function

    ''' <summary>
    ''' 様式８－２附表(別紙)の CSV。印刷ワーク HENYFINP12～42(H082FZS1～8、HENY092F21 から)と HENY092F22。
    ''' </summary>
    Function HY0802FZCV1(ByVal pPATH As String, ByVal pﾈﾝﾄﾞ As String, ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String, ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean
        Return HY08FCV("HY0802FZCV1", pPATH, "HENY092F22")
    End Function

    ''' <summary>
    ''' ８－１/８－２附表の CSV を HY0803FCV1 と同じ並びで書く。1 行 1 保険者:
    ''' 年度, 保険者番号, 保険者名, H0151, 以下ブロック b=1～4(HENYFINPb2、1 ブロック 15 行)ごとに
    ''' 行 gg の項目 f(見出し H b gg f、列 Hb01fgg。b=3,4 は f=6 なし)、b=1,2 は H0161(見出し H b gg 161、列 Hb161gg)、
    ''' そのブロックの pTBL の参照列(Hb5nn・Hb311、見出しは列名)。f=0 は文字、f=7 は率(小数 5 桁)。
    ''' 印刷ワークは呼ぶ前に作られているので条件は付けない。行がなければファイルを消し、あれば件数を HENCNT に足す。
    ''' </summary>
    Private Function HY08FCV(ByVal pName As String, ByVal pPATH As String, ByVal pTBL As String) As Boolean
        Dim drData As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim strLINE As String = ""
        Dim swOpen As Boolean = False
        Dim lngFILE_CNT As Integer = 0
        Dim 項目 As New List(Of String())       '{見出し, 別名, 形式 X/R/N/L}
        Dim 参照 As New List(Of String)

        HY08FCV = False

        '参照する pTBL の列(H0151 を除く、ブロックの番号で始まるもの)
        drData = DBJ.ExecuteSql2("SELECT * FROM " & pTBL & " WHERE 1 = 0", -1)
        ' The query matches no row, so the reader serves only to list the table's columns; names
        ' are upper-cased because 参照値 keys and 参照数 lookups compare case-sensitively.
        For i As Integer = 0 To drData.FieldCount - 1
            Dim c As String = drData.GetName(i).ToUpper
            ' The pattern takes a block digit 1 to 4 followed by 5nn or 311, so H2512 and H3311
            ' qualify while H0151, whose block digit is 0, is read separately.
            If System.Text.RegularExpressions.Regex.IsMatch(c, "^H[1-4](5[0-9][0-9]|311)$") Then 参照.Add(c)
        Next
        drData.Dispose()
        参照.Sort()

        strSQL = "SELECT tb1.NENDO As tb1_NENDO, tb1.TCD As tb1_TCD, tb1.HCD As tb1_HCD"
        For b As Integer = 1 To 4
            For gg As Integer = 1 To 15
                ' Each pass adds one item; for b=2, gg=3, f=7 the header is H2037 and the alias
                ' tb2_H20173, written as a rate. Blocks 1 and 2 give 165 items each, blocks 3 and
                ' 4 give 135.
                For f As Integer = 0 To 9
                    If b >= 3 AndAlso f = 6 Then Continue For
                    項目.Add(New String() {"H" & b & gg.ToString("00") & f, "tb" & b & "_H" & b & "01" & f & gg.ToString("00"), If(f = 0, "X", If(f = 7, "R", "N"))})
                Next
                ' For b=1, gg=5 this adds header H105161 with alias tb1_H116105.
                If b <= 2 Then 項目.Add(New String() {"H" & b & gg.ToString("00") & "161", "tb" & b & "_H" & b & "161" & gg.ToString("00"), "N"})
            Next
            For Each c As String In 参照
                ' The second character is the block digit, so each reference column follows its
                ' own block's 15 rows, in the order fixed by the earlier sort.
                If c.Substring(1, 1) = b.ToString Then 項目.Add(New String() {c, c, "L"})
            Next
        Next
        For Each k As String() In 項目
            ' Reference columns are left out of the join because their values come from the
            ' per-row pTBL query; the alias tb2_H20173 becomes the expression tb2.H20173.
            If k(2) <> "L" Then strSQL += "," & k(1).Replace("_", ".") & " As " & k(1)
        Next
        ' HY0803FCV1 と同じく HCD だけで結ぶ
        strSQL += " from HENYFINP12 As tb1"
        ' Inner joins mean an insurer absent from any of the four work tables gets no line.
        strSQL += " inner join HENYFINP22 As tb2 On tb1.HCD = tb2.HCD"
        strSQL += " inner join HENYFINP32 As tb3 On tb1.HCD = tb3.HCD"
        strSQL += " inner join HENYFINP42 As tb4 On tb1.HCD = tb4.HCD"
        strSQL += " ORDER BY tb1.NENDO ASC, tb1.HCD ASC"

        ' The file is created or truncated before the query runs, so an earlier file at pPATH is
        ' replaced even if no rows follow.
        Dim sw As New System.IO.StreamWriter(pPATH, False, System.Text.Encoding.GetEncoding(932))
        swOpen = True

        Try
            strLINE = """年度"",""保険者番号"",""保険者名"",""H0151"""
            For Each k As String() In 項目
                strLINE += ",""" & k(0) & """"
            Next
            sw.WriteLine(strLINE)

            drData = DBJ.ExecuteSql2(strSQL, -1)
            While drData.Read()
                Dim NENDO As Date = CDate(drData("tb1_NENDO"))
                Dim 参照値 As New Dictionary(Of String, Object)
                ' The reference row is found by the year, prefecture and insurer of the current
                ' line; if none exists, 参照値 stays empty and every L column and H0151 is written as
                ' 0.
                Dim dr2 As OdbcDataReader = DBJ.ExecuteSql2("SELECT * FROM " & pTBL & " WHERE NENDO = ? AND TCD = ? AND HCD = ?", -1,
                                                            New Object() {NENDO, drData("tb1_TCD"), drData("tb1_HCD")})
                If dr2.Read() Then
                    For i As Integer = 0 To dr2.FieldCount - 1
                        参照値(dr2.GetName(i).ToUpper) = dr2(i)
                    Next
                End If
                dr2.Dispose()

                ' 2019 年度だけは 5 か月進めて令和で表す(HY0803FCV1 と同じ)
                If NENDO = #1/1/2019# Then
                    ' The escaped slash keeps a literal / in the text passed to GetWareki2
                    ' whatever the culture's date separator is.
                    strLINE = """" & GetWareki2(DateAdd("M", 5, NENDO).ToString("yyyy\/MM\/dd"), "ggJJ年度") & """"
                Else
                    strLINE = """" & GetWareki2(NENDO.ToString("yyyy\/MM\/dd"), "ggJJ年度") & """"
                End If
                strLINE += "," & Val(drData("tb1_HCD")).ToString("000")
                ' The name is fetched once and held; an empty result leaves the field empty rather
                ' than quoted.
                Dim HNM As String = Refer("保険者マスタ", "HNM", "TCD=" & drData("tb1_TCD") & " AND HCD=" & drData("tb1_HCD"))
                strLINE += "," & If(HNM <> "", """" & HNM & """", "")
                ' H0151 gets four decimals, so 1.25 is written as 1.2500.
                strLINE += "," & 参照数(参照値, "H0151").ToString("0.0000")

                For Each k As String() In 項目
                    Select Case k(2)
                        Case "L"
                            strLINE += "," & 参照数(参照値, k(1)).ToString
                        Case "X"
                            ' Text items are quoted; NULL or empty text gives an empty field, so
                            ' the column count stays fixed.
                            strLINE += "," & If(Not IsDBNull(drData(k(1))), If(drData(k(1)) <> "", """" & drData(k(1)) & """", ""), "")
                        Case "R"
                            ' Rates are parsed and printed with five decimals, so 0.125 becomes
                            ' 0.12500; NULL gives an empty field.
                            strLINE += "," & If(IsDBNull(drData(k(1))), "", Decimal.Parse(drData(k(1))).ToString("0.00000"))
                        Case Else
                            strLINE += "," & drData(k(1))
                    End Select
                Next

                sw.WriteLine(CNM_CUT(strLINE))
                lngFILE_CNT = lngFILE_CNT + 1
            End While
            ' Closing here and clearing swOpen keeps Finally from closing the writer a second
            ' time.
            sw.Close()
            swOpen = False

        Catch ex As Exception
            ' pName tells the caller which entry point failed; the original exception is kept as
            ' the inner one.
            Throw New Exception(pName & " " & ex.Message, ex)
        Finally
            If swOpen = True Then
                sw.Close()
            End If
            If drData IsNot Nothing Then drData.Dispose()
            ' A header-only file is deleted; if rows were written before a failure, they stay in
            ' the file and are still added to HENCNT.
            If lngFILE_CNT = 0 Then
                System.IO.File.Delete(pPATH)
            Else
                HENCNT = HENCNT + lngFILE_CNT
            End If
        End Try

        HY08FCV = True
    End Function

    '参照(Refer2 と同じく、行・値がなければ 0)
    Private Shared Function 参照数(ByVal p値 As Dictionary(Of String, Object), ByVal p列 As String) As Decimal
        ' Keys were stored upper-cased, so p列 must be given in upper case; a missing key or DBNull
        ' yields 0.
        If Not p値.ContainsKey(p列) OrElse IsDBNull(p値(p列)) Then Return 0D
        Return CDec(p値(p列))
    End Function

End Class
