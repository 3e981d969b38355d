' Builds a report of per-insurer figures as a PDF and streams it back as the whole HTTP response.
' Page_Load copies the session parameters into fields, then Sql_Select_Set reads those fields to
' assemble one SELECT. The result is read over ODBC, bound to the local RDLC report as DataSet1
' and rendered. Because Sql_Select_Set reads the fields directly, it must run only after they are
' filled. Any failure other than the request-ending abort is reported by JMsgBox as a browser
' alert instead of a PDF.
Imports System.Web.UI.WebControls
Public Class H0701印
    Inherits System.Web.UI.Page

    Private guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer  '都道府県番号
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer    '保険者番号
    Dim gﾈﾝｹﾞﾂ As Date  '年月
    Dim gﾈﾝﾄﾞ  As Date  '年度
    Dim gdiv As Integer     '区分"1"=協会
    Dim gmenu As String
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    ''' <summary>
    ''' Key built from the selection parameters by fixed-width formatting: the fiscal-year date as
    ''' "yyyy" (4 chars), the year-month as "yyyyMM" (6), the prefecture padded to 2 ("7" gives
    ''' "07"), the insurer to 3 ("45" gives "045") and the division to 2 ("1" gives "01"), so the
    ''' key always has 17 characters.
    ''' </summary>
    Private gchkkey As String
    Private gupdchk(8) As String  '更新チェック情報を設定する変数

    ''' <summary>
    ''' Shared helper; this page uses it only for GetWareki, which supplies the era-year labels in
    ''' Sql_Select_Set.
    ''' </summary>
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Holds the session parameter block once Page_Load has read it; every g field is copied from
    ''' it.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = Nothing

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        '============================================================================================================
        'SESSIONデータがない場合、ログインページへ飛ばして終了
        '============================================================================================================
        If Session("Param") Is Nothing Then
            ' Response.Redirect with one argument ends the request by raising
            ' ThreadAbortException, so the code below never runs with pm still Nothing.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '   システム共通部　パラメタ受渡タイプを使用する場合 ■START■
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        guserid = pm.guserid                '利用者ID
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ  '都道府県番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ      '保険者番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                    '年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                      '年度
        gdiv = pm.gdiv                          '区分"1"=協会
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1                      '抽出区分１
        gikbn2 = pm.gikbn2                      '抽出区分２
        gikbn3 = pm.gikbn3                      '抽出区分3
        gskbn1 = pm.gskbn1                      '抽出種別１
        gskbn2 = pm.gskbn2                      '抽出種別２
        gskbn3 = pm.gskbn3                      '抽出種別3

        ' The five parts are concatenated in this order: fiscal year, year-month, prefecture,
        ' insurer, division.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        '（追加）引数（FileName）の設定 2014/10/23
        Dim appPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        '（追加）データセットを使用する 2014/10/23
        'OdbcDbIfクラス
        Dim odbc As OdbcDbIf = New OdbcDbIf

        'DataSet1クラスのインスタンス生成
        Dim ds As DataSet = New DataSet("DataSet1")
        ' Binds the query result to the report; it is filled only after the query succeeds.
        Dim rd As Microsoft.Reporting.WebForms.ReportDataSource = New Microsoft.Reporting.WebForms.ReportDataSource

        'データベースへの接続
        Dim sSql1 As String = Sql_Select_Set()
        Try
            ' Opens the connection named "kokuho"; the query below and Disconnect in Finally both
            ' use this same odbc object.
            odbc.Connect("kokuho")

            ' Replaces the empty DataSet created above with the query result; the report reads
            ' only its first table.
            ds = odbc.ExecuteSql3(sSql1, -1)

            'RDLCファイルの取得
            ReportViewer1.Reset()
            ' appPath ends with a slash, so the report file name can be appended directly; the
            ' file must sit in the application root.
            ReportViewer1.LocalReport.ReportPath = appPath + "H0701印.rdlc"

            'DataSetのセット
            rd.Name = "DataSet1"
            ' The name "DataSet1" must match the dataset name the RDLC defines, or the report
            ' finds no data source.
            rd.Value = ds.Tables.Item(0)
            ReportViewer1.LocalReport.DataSources.Add(rd)


            Dim mimeType As String                  'ファイルタイプの設定
            Dim Bytes() As Byte                     'byte配列の設定
            Dim ReportEn As String = Nothing        '変数の設定(参照渡し)
            Dim ReportEx As String = Nothing        '変数の設定(参照渡し)
            Dim ReportCi As String = Nothing        '変数の設定(参照渡し)
            Dim ReportSt() As String = Nothing      '変数の設定(参照渡し)
            Dim wReportWa() As Microsoft.Reporting.WebForms.Warning = Nothing   '変数の設定(参照渡し)
            ' Renders the whole report in memory as PDF; the returned byte array is what gets sent
            ' to the client.
            Bytes = ReportViewer1.LocalReport.Render("PDF", Nothing, ReportEn, ReportEx, ReportCi, ReportSt, wReportWa)

            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(Bytes)
            ' Response.End raises ThreadAbortException; the empty catch below swallows it so a
            ' successful download is not reported through JMsgBox, and Finally still closes the
            ' connection.
            Response.End()

        Catch ext As System.Threading.ThreadAbortException
        Catch ex As Exception
            '例外が発生した時の処理
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs on success, failure and the abort alike, so the ODBC connection is released in
            ' every path.
            odbc.Disconnect()

            ds.Dispose()
            rd = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns one SQL text in which every parameter value is embedded as a literal rather than
    ''' bound. It joins the two HENY0801x tables row for row, adds the names, print status and era
    ''' rows, and computes the era labels and the shifted month in VB before the query runs. The
    ''' aliases become the DataTable column names that the report reads.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim Sql As String = ""
        Dim w_ensaisei As Date

        Sql = "select "

        ' Each column is aliased with its table prefix (tb1_, tb2_), giving distinct column names
        ' in the DataTable.
        Sql += " tb1.H1021 as tb1_H1021"
        Sql += ",tb1.H1023 as tb1_H1023"
        Sql += ",tb1.H1031 as tb1_H1031"
        Sql += ",tb1.H1033 as tb1_H1033"
        Sql += ",tb1.NENDO as tb1_NENDO"
        Sql += ",tb1.TCD as tb1_TCD"
        Sql += ",tb1.HCD as tb1_HCD"

        Sql += ",tb1.H1171 as tb1_H1171"
        Sql += ",tb1.H1173 as tb1_H1173"
        Sql += ",tb1.H1177 as tb1_H1177"
        Sql += ",tb1.H1181 as tb1_H1181"
        Sql += ",tb1.H1183 as tb1_H1183"
        Sql += ",tb1.H1187 as tb1_H1187"

        Sql += ",tb1.H2021 as tb1_H2021"
        Sql += ",tb1.H2023 as tb1_H2023"
        Sql += ",tb1.H2031 as tb1_H2031"
        Sql += ",tb1.H2033 as tb1_H2033"
        Sql += ",tb1.H2171 as tb1_H2171"
        Sql += ",tb1.H2173 as tb1_H2173"
        Sql += ",tb1.H2177 as tb1_H2177"
        Sql += ",tb1.H2181 as tb1_H2181"
        Sql += ",tb1.H2183 as tb1_H2183"
        Sql += ",tb1.H2187 as tb1_H2187"

        Sql += ",tb1.H1022 as tb1_H1022"
        Sql += ",tb1.H1032 as tb1_H1032"
        Sql += ",tb1.H2022 as tb1_H2022"
        Sql += ",tb1.H2032 as tb1_H2032"

        Sql += ",tb1.H104001 as tb1_H104001"
        Sql += ",tb1.H104002 as tb1_H104002"
        Sql += ",tb1.H104003 as tb1_H104003"
        Sql += ",tb1.H104004 as tb1_H104004"
        Sql += ",tb1.H104005 as tb1_H104005"
        Sql += ",tb1.H104006 as tb1_H104006"
        Sql += ",tb1.H104007 as tb1_H104007"
        Sql += ",tb1.H104008 as tb1_H104008"
        Sql += ",tb1.H104009 as tb1_H104009"
        Sql += ",tb1.H104101 as tb1_H104101"
        Sql += ",tb1.H104102 as tb1_H104102"
        Sql += ",tb1.H104103 as tb1_H104103"
        Sql += ",tb1.H104104 as tb1_H104104"
        Sql += ",tb1.H104105 as tb1_H104105"
        Sql += ",tb1.H104106 as tb1_H104106"
        Sql += ",tb1.H104107 as tb1_H104107"
        Sql += ",tb1.H104108 as tb1_H104108"
        Sql += ",tb1.H104109 as tb1_H104109"
        Sql += ",tb1.H104601 as tb1_H104601"
        Sql += ",tb1.H104602 as tb1_H104602"
        Sql += ",tb1.H104603 as tb1_H104603"
        Sql += ",tb1.H104604 as tb1_H104604"
        Sql += ",tb1.H104605 as tb1_H104605"
        Sql += ",tb1.H104606 as tb1_H104606"
        Sql += ",tb1.H104607 as tb1_H104607"
        Sql += ",tb1.H104608 as tb1_H104608"
        Sql += ",tb1.H104609 as tb1_H104609"
        Sql += ",tb1.H104701 as tb1_H104701"
        Sql += ",tb1.H104702 as tb1_H104702"
        Sql += ",tb1.H104703 as tb1_H104703"
        Sql += ",tb1.H104704 as tb1_H104704"
        Sql += ",tb1.H104705 as tb1_H104705"
        Sql += ",tb1.H104706 as tb1_H104706"
        Sql += ",tb1.H104707 as tb1_H104707"
        Sql += ",tb1.H104708 as tb1_H104708"
        Sql += ",tb1.H104709 as tb1_H104709"
        Sql += ",tb1.H104301 as tb1_H104301"
        Sql += ",tb1.H104302 as tb1_H104302"
        Sql += ",tb1.H104303 as tb1_H104303"
        Sql += ",tb1.H104304 as tb1_H104304"
        Sql += ",tb1.H104305 as tb1_H104305"
        Sql += ",tb1.H104306 as tb1_H104306"
        Sql += ",tb1.H104307 as tb1_H104307"
        Sql += ",tb1.H104308 as tb1_H104308"
        Sql += ",tb1.H104309 as tb1_H104309"

        Sql += ",tb1.H204001 as tb1_H204001"
        Sql += ",tb1.H204002 as tb1_H204002"
        Sql += ",tb1.H204003 as tb1_H204003"
        Sql += ",tb1.H204004 as tb1_H204004"
        Sql += ",tb1.H204005 as tb1_H204005"
        Sql += ",tb1.H204006 as tb1_H204006"
        Sql += ",tb1.H204007 as tb1_H204007"
        Sql += ",tb1.H204008 as tb1_H204008"
        Sql += ",tb1.H204009 as tb1_H204009"
        Sql += ",tb1.H204101 as tb1_H204101"
        Sql += ",tb1.H204102 as tb1_H204102"
        Sql += ",tb1.H204103 as tb1_H204103"
        Sql += ",tb1.H204104 as tb1_H204104"
        Sql += ",tb1.H204105 as tb1_H204105"
        Sql += ",tb1.H204106 as tb1_H204106"
        Sql += ",tb1.H204107 as tb1_H204107"
        Sql += ",tb1.H204108 as tb1_H204108"
        Sql += ",tb1.H204109 as tb1_H204109"
        Sql += ",tb1.H204301 as tb1_H204301"
        Sql += ",tb1.H204302 as tb1_H204302"
        Sql += ",tb1.H204303 as tb1_H204303"
        Sql += ",tb1.H204304 as tb1_H204304"
        Sql += ",tb1.H204305 as tb1_H204305"
        Sql += ",tb1.H204306 as tb1_H204306"
        Sql += ",tb1.H204307 as tb1_H204307"
        Sql += ",tb1.H204308 as tb1_H204308"
        Sql += ",tb1.H204309 as tb1_H204309"
        Sql += ",tb1.H204601 as tb1_H204601"
        Sql += ",tb1.H204602 as tb1_H204602"
        Sql += ",tb1.H204603 as tb1_H204603"
        Sql += ",tb1.H204604 as tb1_H204604"
        Sql += ",tb1.H204605 as tb1_H204605"
        Sql += ",tb1.H204606 as tb1_H204606"
        Sql += ",tb1.H204607 as tb1_H204607"
        Sql += ",tb1.H204608 as tb1_H204608"
        Sql += ",tb1.H204609 as tb1_H204609"
        Sql += ",tb1.H204701 as tb1_H204701"
        Sql += ",tb1.H204702 as tb1_H204702"
        Sql += ",tb1.H204703 as tb1_H204703"
        Sql += ",tb1.H204704 as tb1_H204704"
        Sql += ",tb1.H204705 as tb1_H204705"
        Sql += ",tb1.H204706 as tb1_H204706"
        Sql += ",tb1.H204707 as tb1_H204707"
        Sql += ",tb1.H204708 as tb1_H204708"
        Sql += ",tb1.H204709 as tb1_H204709"

        Sql += ",tb1.H104201 as tb1_H104201"
        Sql += ",tb1.H104202 as tb1_H104202"
        Sql += ",tb1.H104203 as tb1_H104203"
        Sql += ",tb1.H104204 as tb1_H104204"
        Sql += ",tb1.H104205 as tb1_H104205"
        Sql += ",tb1.H104206 as tb1_H104206"
        Sql += ",tb1.H104207 as tb1_H104207"
        Sql += ",tb1.H104208 as tb1_H104208"
        Sql += ",tb1.H104209 as tb1_H104209"

        Sql += ",tb1.H204201 as tb1_H204201"
        Sql += ",tb1.H204202 as tb1_H204202"
        Sql += ",tb1.H204203 as tb1_H204203"
        Sql += ",tb1.H204204 as tb1_H204204"
        Sql += ",tb1.H204205 as tb1_H204205"
        Sql += ",tb1.H204206 as tb1_H204206"
        Sql += ",tb1.H204207 as tb1_H204207"
        Sql += ",tb1.H204208 as tb1_H204208"
        Sql += ",tb1.H204209 as tb1_H204209"

        Sql += ",tb2.H3021 as tb2_H3021"
        Sql += ",tb2.H3023 as tb2_H3023"
        Sql += ",tb2.H3031 as tb2_H3031"
        Sql += ",tb2.H3033 as tb2_H3033"
        Sql += ",tb2.H3171 as tb2_H3171"
        Sql += ",tb2.H3173 as tb2_H3173"
        Sql += ",tb2.H3177 as tb2_H3177"
        Sql += ",tb2.H3181 as tb2_H3181"
        Sql += ",tb2.H3183 as tb2_H3183"
        Sql += ",tb2.H3187 as tb2_H3187"
        Sql += ",tb2.H4021 as tb2_H4021"
        Sql += ",tb2.H4023 as tb2_H4023"
        Sql += ",tb2.H4031 as tb2_H4031"
        Sql += ",tb2.H4033 as tb2_H4033"
        Sql += ",tb2.H4171 as tb2_H4171"
        Sql += ",tb2.H4173 as tb2_H4173"
        Sql += ",tb2.H4177 as tb2_H4177"
        Sql += ",tb2.H4181 as tb2_H4181"
        Sql += ",tb2.H4183 as tb2_H4183"
        Sql += ",tb2.H4187 as tb2_H4187"
        Sql += ",tb2.H4201 as tb2_H4201"
        Sql += ",tb2.H4203 as tb2_H4203"
        Sql += ",tb2.H4207 as tb2_H4207"
        Sql += ",tb2.H1191 as tb2_H1191"
        Sql += ",tb2.H2191 as tb2_H2191"
        Sql += ",tb2.H3191 as tb2_H3191"
        Sql += ",tb2.H4191 as tb2_H4191"
        Sql += ",tb2.H5191 as tb2_H5191"

        Sql += ",tb2.H3022 as tb2_H3022"
        Sql += ",tb2.H3032 as tb2_H3032"
        Sql += ",tb2.H4022 as tb2_H4022"
        Sql += ",tb2.H4032 as tb2_H4032"

        Sql += ",tb2.H304001 as tb2_H304001"
        Sql += ",tb2.H304002 as tb2_H304002"
        Sql += ",tb2.H304003 as tb2_H304003"
        Sql += ",tb2.H304004 as tb2_H304004"
        Sql += ",tb2.H304005 as tb2_H304005"
        Sql += ",tb2.H304006 as tb2_H304006"
        Sql += ",tb2.H304007 as tb2_H304007"
        Sql += ",tb2.H304101 as tb2_H304101"
        Sql += ",tb2.H304102 as tb2_H304102"
        Sql += ",tb2.H304103 as tb2_H304103"
        Sql += ",tb2.H304104 as tb2_H304104"
        Sql += ",tb2.H304105 as tb2_H304105"
        Sql += ",tb2.H304106 as tb2_H304106"
        Sql += ",tb2.H304107 as tb2_H304107"
        Sql += ",tb2.H304301 as tb2_H304301"
        Sql += ",tb2.H304302 as tb2_H304302"
        Sql += ",tb2.H304303 as tb2_H304303"
        Sql += ",tb2.H304304 as tb2_H304304"
        Sql += ",tb2.H304305 as tb2_H304305"
        Sql += ",tb2.H304306 as tb2_H304306"
        Sql += ",tb2.H304307 as tb2_H304307"
        Sql += ",tb2.H304601 as tb2_H304601"
        Sql += ",tb2.H304602 as tb2_H304602"
        Sql += ",tb2.H304603 as tb2_H304603"
        Sql += ",tb2.H304604 as tb2_H304604"
        Sql += ",tb2.H304605 as tb2_H304605"
        Sql += ",tb2.H304606 as tb2_H304606"
        Sql += ",tb2.H304607 as tb2_H304607"
        Sql += ",tb2.H304701 as tb2_H304701"
        Sql += ",tb2.H304702 as tb2_H304702"
        Sql += ",tb2.H304703 as tb2_H304703"
        Sql += ",tb2.H304704 as tb2_H304704"
        Sql += ",tb2.H304705 as tb2_H304705"
        Sql += ",tb2.H304706 as tb2_H304706"
        Sql += ",tb2.H304707 as tb2_H304707"

        Sql += ",tb2.H404001 as tb2_H404001"
        Sql += ",tb2.H404002 as tb2_H404002"
        Sql += ",tb2.H404003 as tb2_H404003"
        Sql += ",tb2.H404004 as tb2_H404004"
        Sql += ",tb2.H404005 as tb2_H404005"
        Sql += ",tb2.H404006 as tb2_H404006"
        Sql += ",tb2.H404007 as tb2_H404007"
        Sql += ",tb2.H404101 as tb2_H404101"
        Sql += ",tb2.H404102 as tb2_H404102"
        Sql += ",tb2.H404103 as tb2_H404103"
        Sql += ",tb2.H404104 as tb2_H404104"
        Sql += ",tb2.H404105 as tb2_H404105"
        Sql += ",tb2.H404106 as tb2_H404106"
        Sql += ",tb2.H404107 as tb2_H404107"
        Sql += ",tb2.H404301 as tb2_H404301"
        Sql += ",tb2.H404302 as tb2_H404302"
        Sql += ",tb2.H404303 as tb2_H404303"
        Sql += ",tb2.H404304 as tb2_H404304"
        Sql += ",tb2.H404305 as tb2_H404305"
        Sql += ",tb2.H404306 as tb2_H404306"
        Sql += ",tb2.H404307 as tb2_H404307"
        Sql += ",tb2.H404601 as tb2_H404601"
        Sql += ",tb2.H404602 as tb2_H404602"
        Sql += ",tb2.H404603 as tb2_H404603"
        Sql += ",tb2.H404604 as tb2_H404604"
        Sql += ",tb2.H404605 as tb2_H404605"
        Sql += ",tb2.H404606 as tb2_H404606"
        Sql += ",tb2.H404607 as tb2_H404607"
        Sql += ",tb2.H404701 as tb2_H404701"
        Sql += ",tb2.H404702 as tb2_H404702"
        Sql += ",tb2.H404703 as tb2_H404703"
        Sql += ",tb2.H404704 as tb2_H404704"
        Sql += ",tb2.H404705 as tb2_H404705"
        Sql += ",tb2.H404706 as tb2_H404706"
        Sql += ",tb2.H404707 as tb2_H404707"

        Sql += ",tb2.H304201 as tb2_H304201"
        Sql += ",tb2.H304202 as tb2_H304202"
        Sql += ",tb2.H304203 as tb2_H304203"
        Sql += ",tb2.H304204 as tb2_H304204"
        Sql += ",tb2.H304205 as tb2_H304205"
        Sql += ",tb2.H304206 as tb2_H304206"
        Sql += ",tb2.H304207 as tb2_H304207"

        Sql += ",tb2.H404201 as tb2_H404201"
        Sql += ",tb2.H404202 as tb2_H404202"
        Sql += ",tb2.H404203 as tb2_H404203"
        Sql += ",tb2.H404204 as tb2_H404204"
        Sql += ",tb2.H404205 as tb2_H404205"
        Sql += ",tb2.H404206 as tb2_H404206"
        Sql += ",tb2.H404207 as tb2_H404207"

        ' Four constant columns label the fiscal year two years before, one before, the year
        ' itself and the next. GetWareki is evaluated here in VB, spaces are stripped and the text
        ' is quoted, so every row carries the same four strings.
        Sql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        Sql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        Sql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        Sql += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        Sql += ", hm1.TNM as hm1_TNM"
        Sql += ", hm1.HNM as hm1_HNM"
        Sql += ", tm1.TNM as tm1_TNM"
        ' Shows the old insurer code when it is positive, otherwise the current one, as three
        ' digits; FM suppresses the sign blank. For example, oldhcd 0 and hcd 45 give "045", and
        ' oldhcd 12 gives "012". With no master row both are null and the column is null.
        Sql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        Sql += ", jm1.印刷F as jm1_印刷F"
        Sql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The check time is returned as "HH24:MI:SS" text rather than as a time value.
        Sql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        Sql += ", gm1.GENGO as gm1_GENGO"
        Sql += ", gm1.SDATE as gm1_SDATE"
        Sql += ", gm2.GENGO as gm2_GENGO"
        Sql += ", gm2.SDATE as gm2_SDATE"
        Sql += ", gm3.GENGO as gm3_GENGO"
        Sql += ", gm3.SDATE as gm3_SDATE"

        '管理帳票は、対象月を１ヶ月または２ヶ月遅らせる為、確認の為、和暦を追加する
        w_ensaisei = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The Date is turned into text by the default conversion, so the stuki format follows the
        ' server culture, unlike the yyyyMMdd text used in the GENGO joins.
        Sql += ",'" & w_ensaisei & "' as stuki"

        ' tb1 drives the query; the WHERE clause below filters on its NENDO, TCD and HCD only.
        Sql += " from HENY08011 as tb1"
        ' An inner join, so a fiscal year and insurer present in only one of the two tables
        ' produces no row at all.
        Sql += " inner join HENY08012 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        '-------------------------------------------------------------------------------
        '   保険者マスターを追加   2015/01/08
        '-------------------------------------------------------------------------------

        Sql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        ' Left joins keep the row when a master entry is missing; the name columns then come back
        ' null.
        Sql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        '-------------------------------------------------------------------------------
        '   状況ファイル(印刷チェック)を追加   2017/11/02
        '-------------------------------------------------------------------------------
        Sql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"


        '-------------------------------------------------------------------------------
        '   元号マスターを追加   2015/09/03
        '-------------------------------------------------------------------------------
        '現在日付が2019/01/01以降の場合、元号は「平成」のまま
        If gﾈﾝﾄﾞ = "2019/01/01" Then '2/14以前の後期リスト用
            ' This branch is taken when gﾈﾝﾄﾞ equals the date literal above, which VB converts
            ' from the string. The era is then looked up for the date five months later instead of
            ' the fiscal-year date itself.
            Sql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else '2/14以降の後期リスト用
            ' Era rows are matched by range on yyyyMMdd text. The date must fall in at most one
            ' GENGO range, or result rows repeat; if it falls in none, the gm1 columns are null.
            Sql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 gives the era of the selected year-month, while gm3 below gives the era of the
        ' shifted month computed at w_ensaisei.
        Sql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        Sql += " left join GENGO as gm3 on gm3.SDATE <= '" & w_ensaisei.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & w_ensaisei.ToString("yyyyMMdd") & "'"

        ' NENDO is compared with the default text form of the Date, so the stored value must match
        ' that culture-dependent format.
        Sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        Sql += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        ' gikbn1 chooses the mode. With 0, only the session insurer matches. With 1, every insurer
        ' whose master SEL is 1 matches. With any other value, no row matches.
        Sql += "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        Sql += "  and   " & gikbn1.ToString() & " = 0)"
        ' Both modes also require HCD between 300 and 887. For example, with gikbn1 0, session
        ' insurer 350 yields its row, but insurer 150 yields an empty table.
        Sql += " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))  and  tb1.HCD between 300 and 887"

        ' Rows come back in insurer-code order, which is the order they reach the report.
        Sql += " ORDER BY tb1.hcd "

        Sql += ";"

        Return (Sql)

    End Function

    ''' <summary>
    ''' < 関数名>    :JMsgBox     </>
    ''' <機能の説明> :メッセージボックス表示処理をする関数 </>
    ''' <引き数>    :値1,値2     </>
    ''' <返り値>    :             </>
    ''' <備考>      : 例 JMsgBox("Aki", "Error") </>
    ''' </summary>
    ''' <param name="pMsg1"></param>
    ''' <param name="pMsg2"></param>
    ''' <remarks></remarks>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' Builds an inline script that raises a browser alert with the two values on separate
        ' lines.
        Dim Msg As String
        Msg = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and line breaks in each part, so an exception
        ' message cannot end the alert string early; the literal \n becomes the line break inside
        ' the alert.
        Msg = Msg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        Msg = Msg & "<" & "/script>"
        ' Written straight into the response, so the alert reaches the browser in place of the PDF
        ' when Page_Load fails.
        Response.Write(Msg)

    End Sub
End Class
