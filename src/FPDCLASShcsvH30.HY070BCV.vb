' Exports one year's rows of HENY08002 for one prefecture code to a CSV file in code page 932: a
' fixed header line, then one line per row with the insurer name looked up in 保険者マスタ. HY070BCV
' builds the query, checking both numeric codes through HY070数値リテラル before any file is opened,
' then writes the rows. Its Finally block decides the file's fate: a file with no data rows is
' deleted, otherwise the row count is added to the shared counter HENCNT.
Option Explicit On

Imports System
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Web.UI.WebControls

Partial Public Class FPDCLASShcsvH30

    ''' <summary>
    ''' g選択 picks the insurers: 0 means only pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 means every insurer whose SEL in 保険者マスタ
    ''' is 1. Failures reach the caller as exceptions, so a normal return is True.
    ''' </summary>
    Public Function HY070BCV(ByVal g選択 As Integer,
                             ByVal pPATH As String,
                             ByVal pﾈﾝﾄﾞ As String,
                             ByVal pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As String,
                             ByVal pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As String) As Boolean

        Dim dr As OdbcDataReader = Nothing
        Dim SQLtxt As String = ""
        Dim WriteLine As String = ""
        Dim IsOpen As Boolean = False
        ' Counts data rows written, not counting the header; Finally uses it to keep or delete the
        ' file.
        Dim W_CNT As Integer = 0

        SQLtxt = "SELECT "
        SQLtxt &= " tb1.TCD As tb1_TCD"
        SQLtxt &= ",tb1.NENDO As tb1_NENDO"
        SQLtxt &= ",tb1.HCD As tb1_HCD"
        SQLtxt &= ",tb1.H5241 As tb1_H5241"
        SQLtxt &= ",tb1.H5252 As tb1_H5252"
        SQLtxt &= ",tb1.H5244 As tb1_H5244"
        SQLtxt &= ",tb1.H5211 As tb1_H5211"
        SQLtxt &= ",tb1.H5272 As tb1_H5272"
        SQLtxt &= ",tb1.H5214 As tb1_H5214"
        SQLtxt &= ",tb1.H5291 As tb1_H5291"
        SQLtxt &= ",tb1.H5292 As tb1_H5292"
        SQLtxt &= ",tb1.H5293 As tb1_H5293"
        SQLtxt &= ",tb1.H5321 As tb1_H5321"
        SQLtxt &= ",tb1.H5322 As tb1_H5322"
        SQLtxt &= ",tb1.H5323 As tb1_H5323"
        SQLtxt &= ",tb1.H5301 As tb1_H5301"
        SQLtxt &= ",tb1.H5302 As tb1_H5302"
        SQLtxt &= ",tb1.H5303 As tb1_H5303"
        SQLtxt &= ",tb1.H5311 As tb1_H5311"
        SQLtxt &= ",tb1.H5312 As tb1_H5312"
        SQLtxt &= ",tb1.H5313 As tb1_H5313"
        SQLtxt &= " from HENY08002 As tb1 "
        SQLtxt &= " where tb1.NENDO='" & Replace(pﾈﾝﾄﾞ, "'", "''") & "' "
        ' A non-numeric code throws ArgumentException here, before the writer exists, so no file
        ' is created or overwritten and the message carries no "HY070BCV " prefix from the Catch
        ' below.
        SQLtxt &= " and  tb1.TCD=" & HY070数値リテラル(pﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " "

        'SEL指定時の出力を同時作成
        SQLtxt &= " and  ((tb1.HCD=" & HY070数値リテラル(pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ) & "  and " & g選択 & "=0) or " & " " &
                      "((select SEL from 保険者マスタ where TCD=tb1.TCD and HCD=tb1.HCD)=1 " &
                       " and " & g選択 & "=1)) and tb1.HCD between 001 and 299 "

        ' g選択 is pasted in as a number, so exactly one branch holds, e.g. 1 gives "1=0 or ...
        ' 1=1". With 1, pﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is ignored but must still be numeric. Either way HCD must lie
        ' in 1 to 299, and rows come out by year, then insurer.
        SQLtxt &= " ORDER BY tb1.NENDO ASC , tb1.HCD ASC "

        HY070BCV = False

        Dim prtEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        ' Append is False, so an existing file at pPATH is replaced. The writer opens outside Try,
        ' so an open failure skips Finally and the Catch wrapper.
        Dim sw = New IO.StreamWriter(pPATH, False, prtEnc)
        IsOpen = True

        Try
            'タイトル見出し作成
            WriteLine = ""

            '年度
            WriteLine &= """" & "年度" & """"
            '保険者コード
            WriteLine &= "," & """" & "保険者番号" & """"
            '保険者名称
            WriteLine &= "," & """" & "保険者名" & """"

            '1.研修の受講状況  住民に対する介護技術講習会
            '1回目住民対象の介護技術講習会
            WriteLine &= ",""H5241"""
            '2回目住民対象の介護技術講習会
            WriteLine &= ",""H5252"""
            '3回目以降住民対象の介護技術講習会
            WriteLine &= ",""H5244"""

            '2.その他（施設関係) 1.施設・病院等に対しての相談・訪問実績 介護保険に関すること
            '施設・病院等からの相談件数
            WriteLine &= ",""H5211"""
            '施設・病院等への訪問件数
            WriteLine &= ",""H5272"""
            '訪問の内訳①施設・病院等からの要請による訪問件数
            WriteLine &= ",""H5214"""

            '2.その他（施設関係) 2.療養病床の再編成　介護保険への移行
            '経過措置を含めた医療療養病床の廃止に向けた移行計画の状況
            WriteLine &= ",""H5291"""
            '廃止予定数
            WriteLine &= ",""H5292"""
            '廃止実施数
            WriteLine &= ",""H5293"""

            '2.その他（施設関係) 3．介護保険施設等に関する指定等
            '地域密着型サービスの指定
            WriteLine &= ",""H5321"""
            '地域密着型介護老人福祉施設の設置者の指定
            WriteLine &= ",""H5322"""
            '介護保険施設の指定
            WriteLine &= ",""H5323"""

            '2.その他（施設関係) 4．介護保険施設等に対する指導等
            '指定地域密着型サービス事業者に対する指導・監督
            WriteLine &= ",""H5301"""
            '地域密着型介護老人福祉施設に対する指導・監督
            WriteLine &= ",""H5302"""
            '介護保険施設等に対する指導・監督
            WriteLine &= ",""H5303"""

            '3.その他（行政業務関係) 1．認定審査会の設置
            '介護認定審査会の設置数
            WriteLine &= ",""H5311"""

            '3．その他（行政業務関係) 2．その他
            '審査判定業務にかかる体制整備をはかった市町村数
            WriteLine &= ",""H5312"""
            '把握可能な地域密着型介護老人福祉施設での虐待件数
            WriteLine &= ",""H5313"""

            ' The header has 21 columns, matching each data row: year, insurer number, insurer
            ' name, then the 18 H-columns in the same order as the SELECT. It is written before
            ' the query runs.
            sw.WriteLine(WriteLine)

            'データーセット
            dr = DBJ.ExecuteSql2(SQLtxt, -1)

            'レコードの読み込み
            If dr.HasRows Then

                'データー行数分繰り返し
                While dr.Read()

                    WriteLine = ""

                    '年度
                    WriteLine &= """" & GetWareki2(CType(dr("tb1_NENDO"), String), "ggJJ年度") & """"
                    '保険者コード
                    WriteLine &= "," & Val(dr("tb1_HCD")).ToString("000")
                    '保険者名
                    WriteLine &= "," & If(IsDBNull(Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD"))), "", If(Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD")) = "", "", """" & Refer("保険者マスタ", "HNM", "TCD=" & dr("tb1_TCD") & " AND " & "HCD" & "=" & dr("tb1_HCD")) & """"))
                    '1回目住民対象の介護技術講習会
                    WriteLine = WriteLine & "," & dr("tb1_H5241")
                    '2回目住民対象の介護技術講習会
                    WriteLine = WriteLine & "," & dr("tb1_H5252")
                    '3回目以降住民対象の介護技術講習会
                    WriteLine = WriteLine & "," & dr("tb1_H5244")
                    '施設・病院等からの相談件数
                    WriteLine = WriteLine & "," & dr("tb1_H5211")
                    '訪問件数
                    WriteLine = WriteLine & "," & dr("tb1_H5272")
                    '訪問の内訳①施設・病院等からの要請による訪問件数
                    WriteLine = WriteLine & "," & dr("tb1_H5214")
                    '経過措置を含めた医療療養病床の廃止に向けた移行計画の状況
                    WriteLine = WriteLine & "," & dr("tb1_H5291")
                    '廃止予定数
                    WriteLine = WriteLine & "," & dr("tb1_H5292")
                    '廃止実施数
                    WriteLine = WriteLine & "," & dr("tb1_H5293")
                    '地域密着型サービスの指定
                    WriteLine = WriteLine & "," & dr("tb1_H5321")
                    '地域密着型介護老人福祉施設の設置者の指定
                    WriteLine = WriteLine & "," & dr("tb1_H5322")
                    '介護保険施設の指定
                    WriteLine = WriteLine & "," & dr("tb1_H5323")
                    '指定地域密着型サービス事業者に対する指導・監督
                    WriteLine = WriteLine & "," & dr("tb1_H5301")
                    '地域密着型介護老人福祉施設に対する指導・監督
                    WriteLine = WriteLine & "," & dr("tb1_H5302")
                    '介護保険施設等に対する指導・監督
                    WriteLine = WriteLine & "," & dr("tb1_H5303")
                    '介護認定審査会の設置数
                    WriteLine = WriteLine & "," & dr("tb1_H5311")
                    '審査判定業務にかかる体制整備をはかった市町村数
                    WriteLine = WriteLine & "," & dr("tb1_H5312")
                    '把握可能な地域密着型介護老人福祉施設での虐待件数
                    WriteLine = WriteLine & "," & dr("tb1_H5313")

                    ' Only data rows pass through CNM_CUT; the header is written as built.
                    sw.WriteLine(CNM_CUT(WriteLine))
                    W_CNT += 1
                End While
            End If

            sw.Close()
            ' Clearing the flag after this close stops Finally from closing the writer a second
            ' time.
            IsOpen = False

        Catch ex As Exception
            ' The original exception stays as InnerException; only the message gains the method
            ' name.
            Throw New Exception("HY070BCV " & ex.Message, ex)
        Finally
            If IsOpen = True Then
                sw.Close()
            End If
            ' This runs after errors too. With 0 rows the header-only file is deleted and HENCNT
            ' is unchanged. With 5 rows, including rows written before a later failure, HENCNT
            ' grows by 5.
            If W_CNT = 0 And System.IO.File.Exists(pPATH) = True Then
                System.IO.File.Delete(pPATH)
            Else
                HENCNT += W_CNT
            End If
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try
        HY070BCV = True
    End Function

    ''' <summary>
    ''' Trims the input and requires an optional sign followed by digits that fit in a Long. It
    ''' returns the trimmed text, not the parsed number, so " 012 " gives "012". Nothing, "", "1.5"
    ''' or "12a" throw ArgumentException.
    ''' </summary>
    Private Shared Function HY070数値リテラル(ByVal value As String) As String
        Dim n As Long
        Dim s As String = If(value Is Nothing, "", value.Trim())
        If Not Long.TryParse(s, Globalization.NumberStyles.AllowLeadingSign, Globalization.CultureInfo.InvariantCulture, n) Then
            Throw New ArgumentException("HY070BCV 数値以外のコードが指定されました。", NameOf(value))
        End If
        Return s
    End Function

End Class
