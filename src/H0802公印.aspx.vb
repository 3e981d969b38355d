Imports Microsoft.Reporting.WebForms
Imports System.Web
Imports Microsoft.VisualBasic
Imports System.Threading
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Interaction
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Math

''' <summary>
''' This page builds the prefecture summary query, binds the result to H0802公印.rdlc and streams it
''' as a PDF.
''' </summary>
Public Class H0802公印
    Inherits System.Web.UI.Page

    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    Dim gmenu As String
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    ''' <summary>
    ''' Built in Page_Load from gﾈﾝﾄﾞ as yyyy, gﾈﾝｹﾞﾂ as yyyyMM, the prefecture number as two
    ''' digits, the insurer number as three and gdiv as two; for example 2020/01/01, 2020/06/01, 7,
    ''' 5 and 1 give 20202020060700501.
    ''' </summary>
    Dim gchkkey As String                               '更新チェックキー
    ''' <summary>
    ''' An upper bound of 8 gives nine elements, indexes 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String                               '更新チェックデータ
    ''' <summary>
    ''' Its GetWareki supplies the text of the four Wareki columns in Sql_Select_Set.
    ''' </summary>
    Dim cm As New ClsCommon                                     '共通クラス
    ''' <summary>
    ''' The instance from this initializer is replaced by the session copy in Page_Load before any
    ''' field is read from it.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct        '../SELNETIX/ClsCommon.vb　パラメータークラス

    ''' <summary>
    ''' Runs on every request, postbacks included: it copies the session parameters into fields,
    ''' builds the SQL with Sql_Select_Set, reads it over the "kokuho" connection and writes the
    ''' rendered PDF as the whole response. Any failure other than the abort from Response.End
    ''' writes an alert script instead of a PDF.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Response.Redirect with one argument ends the response by raising ThreadAbortException,
        ' so nothing below runs without a session.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' This is a session-held parameter set. The fields below copy it for use in
            ' Sql_Select_Set.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        guserid = pm.guserid
        ' Filters tb1.TCD in the query, so only this prefecture's rows are read.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' Decides how far wstuki goes back in Sql_Select_Set: three months for 0, 1 to 299 and
        ' 999, two months for any other number.
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        ' Drives the NENDO filter, the four Wareki columns and the gm1 GENGO join.
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        gdiv = pm.gdiv
        gmenu = pm.gmenu           '条件メニュー(gmenu)
        gikbn1 = pm.gikbn1           '高齢者医療区分選択(gikbn1)
        gikbn2 = pm.gikbn2           '都道府・市区町村区分選択(gikbn2)
        gikbn3 = pm.gikbn3           '個人保険区分選択(gikbn3)
        gskbn1 = pm.gskbn1           '市区町村の表示指定(gskbn1)
        gskbn2 = pm.gskbn2           '種別ソート指定(gskbn2)
        gskbn3 = pm.gskbn3           '合計金額表示区分選択(gskbn3)
        '更新チェックキー
        gchkkey = CStr(gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & _
                                   gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2"))

        'ﾃｽﾄ
        Dim rptPath As String = HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")
        Dim dbif As New OdbcDbIf
        Dim ds1 As New DataSet("DataSet1")
        Dim rds As New ReportDataSource
        Dim sql1 As String

        ' This call is made before the Try, so an exception while building the text, for example
        ' inside GetWareki, is not turned into an alert by the Catch below.
        sql1 = Sql_Select_Set()
        Try

            dbif.Connect("kokuho")
            ' The returned DataSet replaces the empty one created above, and only its first table
            ' reaches the report.
            ds1 = dbif.ExecuteSql3(sql1, -1)

            ' Reset clears any earlier report and data sources, so the single DataSource added
            ' below is the only one bound.
            ReportViewer1.Reset()
            ' rptPath is the physical path of the application root followed by a separator, so the
            ' .rdlc file has to sit in that folder.
            ReportViewer1.LocalReport.ReportPath = rptPath & "H0802公印.rdlc"

            ' This name must match the dataset name inside H0802公印.rdlc, or the report renders
            ' without data.
            rds.Name = "DataSet1"
            rds.Value = ds1.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds)

            Dim bytes() As Byte
            ' Nothing is passed for device info and all out parameters, so the PDF uses the
            ' report's own page settings.
            bytes = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            ' The content type is set only after Render succeeds, so when rendering throws, the
            ' alert from the Catch goes out in an ordinary HTML response.
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException. The catch below ends the handler quietly,
            ' so the PDF bytes are the only body sent.
            Response.End()

            ds1.Dispose()
            rds = Nothing

        Catch Tx As ThreadAbortException
            ' Placed ahead of the general Catch so the abort from Response.End never reaches
            ' JMsgBox; the runtime raises it again when this block ends.
            Exit Sub
        Catch ex As Exception
            ' The exception text becomes the second line of the alert, and no PDF is written on
            ' this path.
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Reached on every path through the Try, including the abort raised by Response.End.
            dbif.Disconnect()
        End Try


    End Sub

    'ーーーーーーーーーーーーーーーーーーーーーーーーーーーー
    'データ取得用のsql文作成してデータ取得
    'ーーーーーーーーーーーーーーーーーーーーーーーーーーーー
    Private Function Sql_Select_Set() As String
        Dim sql1 As String = ""
        '基本のSql
        sql1 = "select "
        ' Each column gets a tb1_ prefix, and the fields in H0802公印.rdlc read these aliases, so
        ' renaming one here breaks that binding.
        sql1 = sql1 & " tb1.NENDO as tb1_NENDO"
        sql1 = sql1 & ",tb1.TCD as tb1_TCD"
        sql1 = sql1 & ",tb1.H0011 as tb1_H0011"
        sql1 = sql1 & ",tb1.H0012 as tb1_H0012"
        sql1 = sql1 & ",tb1.H0013 as tb1_H0013"
        sql1 = sql1 & ",tb1.H0014 as tb1_H0014"
        sql1 = sql1 & ",tb1.H0015 as tb1_H0015"
        sql1 = sql1 & ",tb1.H0016 as tb1_H0016"
        sql1 = sql1 & ",tb1.H0017 as tb1_H0017"
        sql1 = sql1 & ",tb1.H0018 as tb1_H0018"
        sql1 = sql1 & ",tb1.H0021 as tb1_H0021"
        sql1 = sql1 & ",tb1.H0022 as tb1_H0022"
        sql1 = sql1 & ",tb1.H0023 as tb1_H0023"
        sql1 = sql1 & ",tb1.H0024 as tb1_H0024"
        sql1 = sql1 & ",tb1.H0025 as tb1_H0025"
        sql1 = sql1 & ",tb1.H0026 as tb1_H0026"
        sql1 = sql1 & ",tb1.H0027 as tb1_H0027"
        sql1 = sql1 & ",tb1.H0028 as tb1_H0028"
        sql1 = sql1 & ",tb1.H0031 as tb1_H0031"
        sql1 = sql1 & ",tb1.H0032 as tb1_H0032"
        sql1 = sql1 & ",tb1.H0033 as tb1_H0033"
        sql1 = sql1 & ",tb1.H0034 as tb1_H0034"
        sql1 = sql1 & ",tb1.H0035 as tb1_H0035"
        sql1 = sql1 & ",tb1.H0036 as tb1_H0036"
        sql1 = sql1 & ",tb1.H0037 as tb1_H0037"
        sql1 = sql1 & ",tb1.H0038 as tb1_H0038"
        sql1 = sql1 & ",tb1.H0041 as tb1_H0041"
        sql1 = sql1 & ",tb1.H0042 as tb1_H0042"
        sql1 = sql1 & ",tb1.H0043 as tb1_H0043"
        sql1 = sql1 & ",tb1.H0044 as tb1_H0044"
        sql1 = sql1 & ",tb1.H0045 as tb1_H0045"
        sql1 = sql1 & ",tb1.H0046 as tb1_H0046"
        sql1 = sql1 & ",tb1.H0047 as tb1_H0047"
        sql1 = sql1 & ",tb1.H0048 as tb1_H0048"
        sql1 = sql1 & ",tb1.H0051 as tb1_H0051"
        sql1 = sql1 & ",tb1.H0052 as tb1_H0052"
        sql1 = sql1 & ",tb1.H0053 as tb1_H0053"
        sql1 = sql1 & ",tb1.H0054 as tb1_H0054"
        sql1 = sql1 & ",tb1.H0055 as tb1_H0055"
        sql1 = sql1 & ",tb1.H0056 as tb1_H0056"
        sql1 = sql1 & ",tb1.H0057 as tb1_H0057"
        sql1 = sql1 & ",tb1.H0058 as tb1_H0058"
        sql1 = sql1 & ",tb1.H0061 as tb1_H0061"
        sql1 = sql1 & ",tb1.H0062 as tb1_H0062"
        sql1 = sql1 & ",tb1.H0071 as tb1_H0071"
        sql1 = sql1 & ",tb1.H0072 as tb1_H0072"
        sql1 = sql1 & ",tb1.H0073 as tb1_H0073"
        sql1 = sql1 & ",tb1.H0074 as tb1_H0074"
        sql1 = sql1 & ",tb1.H0075 as tb1_H0075"
        sql1 = sql1 & ",tb1.H0077 as tb1_H0077"
        sql1 = sql1 & ",tb1.H0078 as tb1_H0078"
        sql1 = sql1 & ",tb1.H0081 as tb1_H0081"
        sql1 = sql1 & ",tb1.H0082 as tb1_H0082"
        sql1 = sql1 & ",tb1.H0083 as tb1_H0083"
        sql1 = sql1 & ",tb1.H0084 as tb1_H0084"
        sql1 = sql1 & ",tb1.H0085 as tb1_H0085"
        sql1 = sql1 & ",tb1.H0087 as tb1_H0087"
        sql1 = sql1 & ",tb1.H0088 as tb1_H0088"
        sql1 = sql1 & ",tb1.H0091 as tb1_H0091"
        sql1 = sql1 & ",tb1.H0092 as tb1_H0092"
        sql1 = sql1 & ",tb1.H0093 as tb1_H0093"
        sql1 = sql1 & ",tb1.H0094 as tb1_H0094"
        sql1 = sql1 & ",tb1.H0095 as tb1_H0095"
        sql1 = sql1 & ",tb1.H0097 as tb1_H0097"
        sql1 = sql1 & ",tb1.H0098 as tb1_H0098"
        sql1 = sql1 & ",tb1.H0101 as tb1_H0101"
        sql1 = sql1 & ",tb1.H0102 as tb1_H0102"
        sql1 = sql1 & ",tb1.H0103 as tb1_H0103"
        sql1 = sql1 & ",tb1.H0104 as tb1_H0104"
        sql1 = sql1 & ",tb1.H0105 as tb1_H0105"
        sql1 = sql1 & ",tb1.H0107 as tb1_H0107"
        sql1 = sql1 & ",tb1.H0108 as tb1_H0108"
        sql1 = sql1 & ",tb1.H0111 as tb1_H0111"
        sql1 = sql1 & ",tb1.H0112 as tb1_H0112"
        sql1 = sql1 & ",tb1.H0113 as tb1_H0113"
        sql1 = sql1 & ",tb1.H0114 as tb1_H0114"
        sql1 = sql1 & ",tb1.H0115 as tb1_H0115"
        sql1 = sql1 & ",tb1.H0117 as tb1_H0117"
        sql1 = sql1 & ",tb1.H0118 as tb1_H0118"
        sql1 = sql1 & ",tb1.H0121 as tb1_H0121"
        sql1 = sql1 & ",tb1.H0122 as tb1_H0122"
        sql1 = sql1 & ",tb1.H0131 as tb1_H0131"
        sql1 = sql1 & ",tb1.H0132 as tb1_H0132"
        sql1 = sql1 & ",tb1.H0133 as tb1_H0133"
        sql1 = sql1 & ",tb1.H0134 as tb1_H0134"
        sql1 = sql1 & ",tb1.H0135 as tb1_H0135"
        sql1 = sql1 & ",tb1.H0136 as tb1_H0136"
        sql1 = sql1 & ",tb1.H0137 as tb1_H0137"
        sql1 = sql1 & ",tb1.H0138 as tb1_H0138"
        sql1 = sql1 & ",tb1.H0141 as tb1_H0141"
        sql1 = sql1 & ",tb1.H0142 as tb1_H0142"
        sql1 = sql1 & ",tb1.H0143 as tb1_H0143"
        sql1 = sql1 & ",tb1.H0144 as tb1_H0144"
        sql1 = sql1 & ",tb1.H0145 as tb1_H0145"
        sql1 = sql1 & ",tb1.H0146 as tb1_H0146"
        sql1 = sql1 & ",tb1.H0147 as tb1_H0147"
        sql1 = sql1 & ",tb1.H0148 as tb1_H0148"
        sql1 = sql1 & ",tb1.H0151 as tb1_H0151"
        sql1 = sql1 & ",tb1.H0152 as tb1_H0152"
        sql1 = sql1 & ",tb1.H0161 as tb1_H0161"
        sql1 = sql1 & ",tb1.H0162 as tb1_H0162"
        sql1 = sql1 & ",tb1.H0163 as tb1_H0163"
        sql1 = sql1 & ",tb1.H0164 as tb1_H0164"
        sql1 = sql1 & ",tb1.H0165 as tb1_H0165"
        sql1 = sql1 & ",tb1.H0166 as tb1_H0166"
        sql1 = sql1 & ",tb1.H0167 as tb1_H0167"
        sql1 = sql1 & ",tb1.H0168 as tb1_H0168"
        sql1 = sql1 & ",tb1.H0171 as tb1_H0171"
        sql1 = sql1 & ",tb1.H0172 as tb1_H0172"
        sql1 = sql1 & ",tb1.H0173 as tb1_H0173"
        sql1 = sql1 & ",tb1.H0174 as tb1_H0174"
        sql1 = sql1 & ",tb1.H0175 as tb1_H0175"
        sql1 = sql1 & ",tb1.H0176 as tb1_H0176"
        sql1 = sql1 & ",tb1.H0177 as tb1_H0177"
        sql1 = sql1 & ",tb1.H0178 as tb1_H0178"
        sql1 = sql1 & ",tb1.H0181 as tb1_H0181"
        sql1 = sql1 & ",tb1.H0182 as tb1_H0182"
        sql1 = sql1 & ",tb1.H0191 as tb1_H0191"
        sql1 = sql1 & ",tb1.H0192 as tb1_H0192"
        sql1 = sql1 & ",tb1.H0193 as tb1_H0193"
        ' These three columns come after the grouped ones; their place in the list does not matter
        ' to the report, which looks fields up by name.
        sql1 = sql1 & ",tb1.H0001 as tb1_H0001"
        sql1 = sql1 & ",tb1.H0063 as tb1_H0063"
        sql1 = sql1 & ",tb1.H0123 as tb1_H0123"
        '----------------------------------------
        '年度文字変換追加
        '----------------------------------------
        sql1 = sql1 & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        ' The Wareki columns are string literals computed in .NET, not read from a table, so every
        ' row carries the same values; with gﾈﾝﾄﾞ 2020/01/01, Wareki02, Wareki01, Wareki and
        ' Wareki1 come from 2018, 2019, 2020 and 2021, with spaces removed.
        sql1 = sql1 & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        sql1 = sql1 & ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        sql1 = sql1 & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"
        '----------------------------------------
        sql1 = sql1 & ", hm1.TNM as hm1_TNM"        '都道府県名
        sql1 = sql1 & ", hm1.HNM as hm1_HNM"        'ＫＤＢ保険者名
        ' Both masters have a TNM column, so distinct aliases keep hm1_TNM and tm1_TNM apart. In
        ' the CASE that follows, an oldhcd above zero is used in place of hcd, and FM000 pads it
        ' to three digits, so 5 becomes 005; a null oldhcd fails the test and falls back to hcd.
        sql1 = sql1 & ", tm1.TNM as tm1_TNM"        '都道府県名

        ''KDB保険者ｺｰﾄﾞ
        sql1 = sql1 & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        '-------------------------------------------------------------------------
        'データ日付を取得するため追加   --ADD 2021/06/10
        '-------------------------------------------------------------------------
        sql1 = sql1 & ", gm1.GENGO as gm1_GENGO"        '元号
        ' gm1, gm2 and gm3 are three joins on the same GENGO table, for gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ and wstuki,
        ' so each date gets its own GENGO and SDATE pair.
        sql1 = sql1 & ", gm1.SDATE as gm1_SDATE"        '開始日   
        sql1 = sql1 & ", gm2.GENGO as gm2_GENGO"        '元号
        sql1 = sql1 & ", gm2.SDATE as gm2_SDATE"        '開始日
        sql1 = sql1 & ", gm3.GENGO as gm3_GENGO"        '元号
        sql1 = sql1 & ", gm3.SDATE as gm3_SDATE"        '開始日
        '--------------------------------------------------------------------------------------------------
        '作表月
        '3月保険者は現在の月の3ヶ月前の月 3月以外の保険者は現在の月の2ヶ月前の月   --ADD 2021/06/10
        '--------------------------------------------------------------------------------------------------
        Dim wstuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The Date is turned into text with the current culture format here. The GENGO joins use
        ' yyyyMMdd instead.
        sql1 = sql1 & ",'" & wstuki & "' as stuki"
        '----------------------------------------
        sql1 = sql1 & " from HENY0912公 as tb1"
        ' Left joins keep the tb1 row even when no master row matches; the hm1 and tm1 columns are
        ' then null.
        sql1 = sql1 & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql1 = sql1 & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        '-------------------------------------------------------------------------------------------------
        '処理年月が再来年の年度0101なら　(元年2019年度)　2021/06/10
        If gﾈﾝﾄﾞ = ("2019/01/01") Then
            ' SDATE and EDATE are compared as text. This orders correctly only because both sides
            ' are fixed-width yyyyMMdd.
            sql1 = sql1 & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'" _
                        & " AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' For any gﾈﾝﾄﾞ other than 2019/01/01 the date is gﾈﾝﾄﾞ itself, so 2020/01/01 gives
            ' 20200101; the branch above adds five months instead, giving 20190601.
            sql1 = sql1 & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'" _
                        & " AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        sql1 = sql1 & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'" _
                    & " AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"

        ' wstuki is set above with IIf, and And binds tighter than Or, so the test reads 1 to 299,
        ' or 0, or 999. For gﾈﾝｹﾞﾂ 2021/06/01, insurer 999 gives 2021/03/01 and insurer 300 gives
        ' 2021/04/01, and this join takes the GENGO row whose range holds that date.
        sql1 = sql1 & " left join GENGO as gm3 on gm3.SDATE <= '" & wstuki.ToString("yyyyMMdd") & "'" _
                    & " AND gm3.EDATE >= '" & wstuki.ToString("yyyyMMdd") & "'"

        ' gﾈﾝﾄﾞ is also written in current culture format here. Only the row with HCD 999 for the
        ' session's prefecture is selected.
        sql1 = sql1 & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                    & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and  tb1.HCD = 999"

        sql1 = sql1 & " ORDER BY tb1.hcd "
        sql1 = sql1 & ";"

        ' The statement, ending in a semicolon, is returned without being run; Page_Load executes
        ' it.
        Return sql1
    End Function
    ''' <summary>
    ''' This writes an alert script into the response. The first argument is shown on the first line
    ''' and the message on the second.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim msg As String
        msg = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and line breaks in both texts so they stay inside
        ' the single-quoted literal; the \n between them is a plain backslash and n in VB, which
        ' JavaScript reads as a line break.
        msg = msg & "alert('" & HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        msg = msg & "<" & "/script>"
        ' Written during Page_Load, the script lands ahead of the page's rendered markup, so the
        ' alert appears while the page loads.
        Response.Write(msg)
    End Sub
End Class
