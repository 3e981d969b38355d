Imports Microsoft.Reporting.WebForms
Imports System.Web
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class H0702印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Every g-prefixed field below is overwritten from the session parameter struct at the start
    ''' of each Page_Load, so the values hold for one request only.
    ''' </summary>
    Dim guserid As String                   'ユーザーID
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    Dim gmenu As String                     '処理名
    Dim gikbn1 As Integer                   '検索区分１
    Dim gikbn2 As Integer                   '検索区分２
    Dim gikbn3 As Integer                   '検索区分３
    Dim gskbn1 As String                    '第１選択区分
    Dim gskbn2 As String                    '第２選択区分
    Dim gskbn3 As String                    '第３選択区分
    Dim gchkkey As String                   'KEY
    Dim gupdchk(8) As String
    ''' <summary>
    ''' Used only to turn fiscal-year dates into the era-year labels that Sql_Select_Set embeds in
    ''' the query.
    ''' </summary>
    Dim cm As New ClsCommon
    ''' <summary>
    ''' The fresh struct created here is replaced by the session copy whenever the session holds
    ''' one.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct   'パラメータ格納

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim sPath As String
        Dim odbRepD As OdbcDbIf
        Dim DS As DataSet
        Dim rds As ReportDataSource
        Dim sSql As String

        ' Response.Redirect with a single argument ends the response, so nothing below runs when
        ' the session has expired.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = DirectCast(Session("Param"), ClsCommon.Param_Struct)
        End If

        'パラメーター引き渡し
        guserid = pm.guserid
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        gdiv = pm.gdiv
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3
        ' The key joins the fiscal-year year, the processing year and month, the prefecture number
        ' padded to 2 digits, the insurer number padded to 3 and the division padded to 2. For
        ' example, 2019/04/01, 2019/06/01, 13, 5 and 1 give "2019" & "201906" & "13" & "005" &
        ' "01" = "20192019061300501". The padding sets only a minimum width, so a value wider than
        ' its pad makes the key longer.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' This is the physical root folder of the application, ending in a separator. The .rdlc
        ' report layout is loaded from this folder.
        sPath = HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        ' The dataset and report source created here are replaced or filled inside the Try block.
        ' The SQL text is built before connecting, so the query string is ready before any
        ' connection opens.
        odbRepD = New OdbcDbIf
        DS = New DataSet("DataSet1")
        rds = New ReportDataSource

        'SQL文作成
        sSql = Sql_Select_Set()

        ' The order of steps matters: connect, run the query, reset the viewer, set the layout
        ' path, bind the data, then render. The Finally block disconnects whether rendering
        ' succeeds, fails or the response is ended.
        Try

            '１．データベース接続
            odbRepD.Connect("kokuho")

            '２．レコード抽出
            DS = odbRepD.ExecuteSql3(sSql, -1)

            '３．SQLから取得した値をレポート用データセットへ格納

            'レポート初期化
            ReportViewer1.Reset()
            'レポートファイルのパス設定
            ReportViewer1.LocalReport.ReportPath = sPath & "H0702印.rdlc"
            'レポート用データセット設定
            rds.Name = "DataSet1"
            ' Only the first table of the result is bound. The name "DataSet1" must match the
            ' dataset name declared in the .rdlc layout, or the report cannot find its data.
            rds.Value = DS.Tables(0)
            'レポート用データセットをレポート設定
            ReportViewer1.LocalReport.DataSources.Add(rds)

            '４．レポート出力
            Dim addexcelbytes As Byte()
            ' The whole report is rendered in memory as PDF bytes. The Nothing arguments leave
            ' device info and the output parameters unused, so the page sends the bytes and
            ' ignores the MIME type and warnings.
            addexcelbytes = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(addexcelbytes)
            ' Response.End raises ThreadAbortException, so the two cleanup lines after it are not
            ' reached. That exception is caught by the empty handler below, and the Finally block
            ' still runs.
            Response.End()
            DS.Dispose()
            rds = Nothing

        Catch thread As System.Threading.ThreadAbortException

        Catch ex As Exception
            ' Any other failure, such as a connection, query or render error, is shown to the user
            ' as a browser alert instead of a PDF.
            JMsgBox("Page_Load", ex.Message)
        Finally
            '５．データベース切断
            odbRepD.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Builds one SELECT statement as plain text. It returns a single row set that joins the two
    ''' HENY tables on fiscal year, prefecture and insurer, plus master, status and era lookups. All
    ''' parameter values, including dates and era labels, are written straight into the string. No
    ''' command parameters are used.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim rtn As String = ""
        rtn = "select "
        rtn += " tb1.H1021 as tb1_H1021"
        rtn += ",tb1.H1023 as tb1_H1023"
        rtn += ",tb1.H1031 as tb1_H1031"
        rtn += ",tb1.H1033 as tb1_H1033"
        rtn += ",tb1.NENDO as tb1_NENDO"
        rtn += ",tb1.TCD as tb1_TCD"
        rtn += ",tb1.HCD as tb1_HCD"
        rtn += ",tb1.H1171 as tb1_H1171"
        rtn += ",tb1.H1173 as tb1_H1173"
        rtn += ",tb1.H1177 as tb1_H1177"
        rtn += ",tb1.H1181 as tb1_H1181"
        rtn += ",tb1.H1183 as tb1_H1183"
        rtn += ",tb1.H1187 as tb1_H1187"
        rtn += ",tb1.H2021 as tb1_H2021"
        rtn += ",tb1.H2023 as tb1_H2023"
        rtn += ",tb1.H2031 as tb1_H2031"
        rtn += ",tb1.H2033 as tb1_H2033"
        rtn += ",tb1.H2171 as tb1_H2171"
        rtn += ",tb1.H2173 as tb1_H2173"
        rtn += ",tb1.H2177 as tb1_H2177"
        rtn += ",tb1.H2181 as tb1_H2181"
        rtn += ",tb1.H2183 as tb1_H2183"
        rtn += ",tb1.H2187 as tb1_H2187"
        rtn += ",tb1.H1022 as tb1_H1022"
        rtn += ",tb1.H1032 as tb1_H1032"
        rtn += ",tb1.H2022 as tb1_H2022"
        rtn += ",tb1.H2032 as tb1_H2032"
        rtn += ",tb1.H104001 as tb1_H104001"
        rtn += ",tb1.H104002 as tb1_H104002"
        rtn += ",tb1.H104003 as tb1_H104003"
        rtn += ",tb1.H104004 as tb1_H104004"
        rtn += ",tb1.H104005 as tb1_H104005"
        rtn += ",tb1.H104006 as tb1_H104006"
        rtn += ",tb1.H104007 as tb1_H104007"
        rtn += ",tb1.H104008 as tb1_H104008"
        rtn += ",tb1.H104009 as tb1_H104009"
        rtn += ",tb1.H104101 as tb1_H104101"
        rtn += ",tb1.H104102 as tb1_H104102"
        rtn += ",tb1.H104103 as tb1_H104103"
        rtn += ",tb1.H104104 as tb1_H104104"
        rtn += ",tb1.H104105 as tb1_H104105"
        rtn += ",tb1.H104106 as tb1_H104106"
        rtn += ",tb1.H104107 as tb1_H104107"
        rtn += ",tb1.H104108 as tb1_H104108"
        rtn += ",tb1.H104109 as tb1_H104109"
        rtn += ",tb1.H104601 as tb1_H104601"
        rtn += ",tb1.H104602 as tb1_H104602"
        rtn += ",tb1.H104603 as tb1_H104603"
        rtn += ",tb1.H104604 as tb1_H104604"
        rtn += ",tb1.H104605 as tb1_H104605"
        rtn += ",tb1.H104606 as tb1_H104606"
        rtn += ",tb1.H104607 as tb1_H104607"
        rtn += ",tb1.H104608 as tb1_H104608"
        rtn += ",tb1.H104609 as tb1_H104609"
        rtn += ",tb1.H104701 as tb1_H104701"
        rtn += ",tb1.H104702 as tb1_H104702"
        rtn += ",tb1.H104703 as tb1_H104703"
        rtn += ",tb1.H104704 as tb1_H104704"
        rtn += ",tb1.H104705 as tb1_H104705"
        rtn += ",tb1.H104706 as tb1_H104706"
        rtn += ",tb1.H104707 as tb1_H104707"
        rtn += ",tb1.H104708 as tb1_H104708"
        rtn += ",tb1.H104709 as tb1_H104709"
        rtn += ",tb1.H104301 as tb1_H104301"
        rtn += ",tb1.H104302 as tb1_H104302"
        rtn += ",tb1.H104303 as tb1_H104303"
        rtn += ",tb1.H104304 as tb1_H104304"
        rtn += ",tb1.H104305 as tb1_H104305"
        rtn += ",tb1.H104306 as tb1_H104306"
        rtn += ",tb1.H104307 as tb1_H104307"
        rtn += ",tb1.H104308 as tb1_H104308"
        rtn += ",tb1.H104309 as tb1_H104309"
        rtn += ",tb1.H204001 as tb1_H204001"
        rtn += ",tb1.H204002 as tb1_H204002"
        rtn += ",tb1.H204003 as tb1_H204003"
        rtn += ",tb1.H204004 as tb1_H204004"
        rtn += ",tb1.H204005 as tb1_H204005"
        rtn += ",tb1.H204006 as tb1_H204006"
        rtn += ",tb1.H204007 as tb1_H204007"
        rtn += ",tb1.H204008 as tb1_H204008"
        rtn += ",tb1.H204009 as tb1_H204009"
        rtn += ",tb1.H204101 as tb1_H204101"
        rtn += ",tb1.H204102 as tb1_H204102"
        rtn += ",tb1.H204103 as tb1_H204103"
        rtn += ",tb1.H204104 as tb1_H204104"
        rtn += ",tb1.H204105 as tb1_H204105"
        rtn += ",tb1.H204106 as tb1_H204106"
        rtn += ",tb1.H204107 as tb1_H204107"
        rtn += ",tb1.H204108 as tb1_H204108"
        rtn += ",tb1.H204109 as tb1_H204109"
        rtn += ",tb1.H204301 as tb1_H204301"
        rtn += ",tb1.H204302 as tb1_H204302"
        rtn += ",tb1.H204303 as tb1_H204303"
        rtn += ",tb1.H204304 as tb1_H204304"
        rtn += ",tb1.H204305 as tb1_H204305"
        rtn += ",tb1.H204306 as tb1_H204306"
        rtn += ",tb1.H204307 as tb1_H204307"
        rtn += ",tb1.H204308 as tb1_H204308"
        rtn += ",tb1.H204309 as tb1_H204309"
        rtn += ",tb1.H204601 as tb1_H204601"
        rtn += ",tb1.H204602 as tb1_H204602"
        rtn += ",tb1.H204603 as tb1_H204603"
        rtn += ",tb1.H204604 as tb1_H204604"
        rtn += ",tb1.H204605 as tb1_H204605"
        rtn += ",tb1.H204606 as tb1_H204606"
        rtn += ",tb1.H204607 as tb1_H204607"
        rtn += ",tb1.H204608 as tb1_H204608"
        rtn += ",tb1.H204609 as tb1_H204609"
        rtn += ",tb1.H204701 as tb1_H204701"
        rtn += ",tb1.H204702 as tb1_H204702"
        rtn += ",tb1.H204703 as tb1_H204703"
        rtn += ",tb1.H204704 as tb1_H204704"
        rtn += ",tb1.H204705 as tb1_H204705"
        rtn += ",tb1.H204706 as tb1_H204706"
        rtn += ",tb1.H204707 as tb1_H204707"
        rtn += ",tb1.H204708 as tb1_H204708"
        rtn += ",tb1.H204709 as tb1_H204709"
        rtn += ",tb1.H104201 as tb1_H104201"
        rtn += ",tb1.H104202 as tb1_H104202"
        rtn += ",tb1.H104203 as tb1_H104203"
        rtn += ",tb1.H104204 as tb1_H104204"
        rtn += ",tb1.H104205 as tb1_H104205"
        rtn += ",tb1.H104206 as tb1_H104206"
        rtn += ",tb1.H104207 as tb1_H104207"
        rtn += ",tb1.H104208 as tb1_H104208"
        rtn += ",tb1.H104209 as tb1_H104209"
        rtn += ",tb1.H204201 as tb1_H204201"
        rtn += ",tb1.H204202 as tb1_H204202"
        rtn += ",tb1.H204203 as tb1_H204203"
        rtn += ",tb1.H204204 as tb1_H204204"
        rtn += ",tb1.H204205 as tb1_H204205"
        rtn += ",tb1.H204206 as tb1_H204206"
        rtn += ",tb1.H204207 as tb1_H204207"
        rtn += ",tb1.H204208 as tb1_H204208"
        rtn += ",tb1.H204209 as tb1_H204209"
        rtn += ",tb2.H3021 as tb2_H3021"
        rtn += ",tb2.H3023 as tb2_H3023"
        rtn += ",tb2.H3031 as tb2_H3031"
        rtn += ",tb2.H3033 as tb2_H3033"
        rtn += ",tb2.H3171 as tb2_H3171"
        rtn += ",tb2.H3173 as tb2_H3173"
        rtn += ",tb2.H3177 as tb2_H3177"
        rtn += ",tb2.H3181 as tb2_H3181"
        rtn += ",tb2.H3183 as tb2_H3183"
        rtn += ",tb2.H3187 as tb2_H3187"
        rtn += ",tb2.H4021 as tb2_H4021"
        rtn += ",tb2.H4023 as tb2_H4023"
        rtn += ",tb2.H4031 as tb2_H4031"
        rtn += ",tb2.H4033 as tb2_H4033"
        rtn += ",tb2.H4171 as tb2_H4171"
        rtn += ",tb2.H4173 as tb2_H4173"
        rtn += ",tb2.H4177 as tb2_H4177"
        rtn += ",tb2.H4181 as tb2_H4181"
        rtn += ",tb2.H4183 as tb2_H4183"
        rtn += ",tb2.H4187 as tb2_H4187"
        rtn += ",tb2.H4201 as tb2_H4201"
        rtn += ",tb2.H4203 as tb2_H4203"
        rtn += ",tb2.H4207 as tb2_H4207"
        rtn += ",tb2.H1191 as tb2_H1191"
        rtn += ",tb2.H2191 as tb2_H2191"
        rtn += ",tb2.H3191 as tb2_H3191"
        rtn += ",tb2.H4191 as tb2_H4191"
        rtn += ",tb2.H5191 as tb2_H5191"
        rtn += ",tb2.H3022 as tb2_H3022"
        rtn += ",tb2.H3032 as tb2_H3032"
        rtn += ",tb2.H4022 as tb2_H4022"
        rtn += ",tb2.H4032 as tb2_H4032"
        rtn += ",tb2.H304001 as tb2_H304001"
        rtn += ",tb2.H304002 as tb2_H304002"
        rtn += ",tb2.H304003 as tb2_H304003"
        rtn += ",tb2.H304004 as tb2_H304004"
        rtn += ",tb2.H304005 as tb2_H304005"
        rtn += ",tb2.H304006 as tb2_H304006"
        rtn += ",tb2.H304007 as tb2_H304007"
        rtn += ",tb2.H304101 as tb2_H304101"
        rtn += ",tb2.H304102 as tb2_H304102"
        rtn += ",tb2.H304103 as tb2_H304103"
        rtn += ",tb2.H304104 as tb2_H304104"
        rtn += ",tb2.H304105 as tb2_H304105"
        rtn += ",tb2.H304106 as tb2_H304106"
        rtn += ",tb2.H304107 as tb2_H304107"
        rtn += ",tb2.H304301 as tb2_H304301"
        rtn += ",tb2.H304302 as tb2_H304302"
        rtn += ",tb2.H304303 as tb2_H304303"
        rtn += ",tb2.H304304 as tb2_H304304"
        rtn += ",tb2.H304305 as tb2_H304305"
        rtn += ",tb2.H304306 as tb2_H304306"
        rtn += ",tb2.H304307 as tb2_H304307"
        rtn += ",tb2.H304601 as tb2_H304601"
        rtn += ",tb2.H304602 as tb2_H304602"
        rtn += ",tb2.H304603 as tb2_H304603"
        rtn += ",tb2.H304604 as tb2_H304604"
        rtn += ",tb2.H304605 as tb2_H304605"
        rtn += ",tb2.H304606 as tb2_H304606"
        rtn += ",tb2.H304607 as tb2_H304607"
        rtn += ",tb2.H304701 as tb2_H304701"
        rtn += ",tb2.H304702 as tb2_H304702"
        rtn += ",tb2.H304703 as tb2_H304703"
        rtn += ",tb2.H304704 as tb2_H304704"
        rtn += ",tb2.H304705 as tb2_H304705"
        rtn += ",tb2.H304706 as tb2_H304706"
        rtn += ",tb2.H304707 as tb2_H304707"
        rtn += ",tb2.H404001 as tb2_H404001"
        rtn += ",tb2.H404002 as tb2_H404002"
        rtn += ",tb2.H404003 as tb2_H404003"
        rtn += ",tb2.H404004 as tb2_H404004"
        rtn += ",tb2.H404005 as tb2_H404005"
        rtn += ",tb2.H404006 as tb2_H404006"
        rtn += ",tb2.H404007 as tb2_H404007"
        rtn += ",tb2.H404101 as tb2_H404101"
        rtn += ",tb2.H404102 as tb2_H404102"
        rtn += ",tb2.H404103 as tb2_H404103"
        rtn += ",tb2.H404104 as tb2_H404104"
        rtn += ",tb2.H404105 as tb2_H404105"
        rtn += ",tb2.H404106 as tb2_H404106"
        rtn += ",tb2.H404107 as tb2_H404107"
        rtn += ",tb2.H404301 as tb2_H404301"
        rtn += ",tb2.H404302 as tb2_H404302"
        rtn += ",tb2.H404303 as tb2_H404303"
        rtn += ",tb2.H404304 as tb2_H404304"
        rtn += ",tb2.H404305 as tb2_H404305"
        rtn += ",tb2.H404306 as tb2_H404306"
        rtn += ",tb2.H404307 as tb2_H404307"
        rtn += ",tb2.H404601 as tb2_H404601"
        rtn += ",tb2.H404602 as tb2_H404602"
        rtn += ",tb2.H404603 as tb2_H404603"
        rtn += ",tb2.H404604 as tb2_H404604"
        rtn += ",tb2.H404605 as tb2_H404605"
        rtn += ",tb2.H404606 as tb2_H404606"
        rtn += ",tb2.H404607 as tb2_H404607"
        rtn += ",tb2.H404701 as tb2_H404701"
        rtn += ",tb2.H404702 as tb2_H404702"
        rtn += ",tb2.H404703 as tb2_H404703"
        rtn += ",tb2.H404704 as tb2_H404704"
        rtn += ",tb2.H404705 as tb2_H404705"
        rtn += ",tb2.H404706 as tb2_H404706"
        rtn += ",tb2.H404707 as tb2_H404707"
        rtn += ",tb2.H304201 as tb2_H304201"
        rtn += ",tb2.H304202 as tb2_H304202"
        rtn += ",tb2.H304203 as tb2_H304203"
        rtn += ",tb2.H304204 as tb2_H304204"
        rtn += ",tb2.H304205 as tb2_H304205"
        rtn += ",tb2.H304206 as tb2_H304206"
        rtn += ",tb2.H304207 as tb2_H304207"
        rtn += ",tb2.H404201 as tb2_H404201"
        rtn += ",tb2.H404202 as tb2_H404202"
        rtn += ",tb2.H404203 as tb2_H404203"
        rtn += ",tb2.H404204 as tb2_H404204"
        rtn += ",tb2.H404205 as tb2_H404205"
        rtn += ",tb2.H404206 as tb2_H404206"
        rtn += ",tb2.H404207 as tb2_H404207"
        ' These four literal columns carry era-year labels for the fiscal years two before, one
        ' before, the current one and one after gﾈﾝﾄﾞ. For example, with 2020/04/01 the dates
        ' 2018/04/01, 2019/04/01, 2020/04/01 and 2021/04/01 are passed to GetWareki in their CStr
        ' form. All spaces are then removed from each result.
        rtn += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        rtn += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        rtn += ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        rtn += ",'" & cm.GetWareki(CStr(DateAdd("yyyy", +1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"
        rtn += ", hm1.TNM as hm1_TNM"
        rtn += ", hm1.HNM as hm1_HNM"
        rtn += ", tm1.TNM as tm1_TNM"
        ' Shows the older insurer code when it is positive, otherwise the current one, always as 3
        ' digits. 'FM000' removes the sign padding, so 7 becomes '007'.
        rtn += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        rtn += ", jm1.印刷F as jm1_印刷F"
        rtn += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The check time is sent as HH24:MI:SS text, so the report does not depend on how the
        ' driver maps time values.
        rtn += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        rtn += ", gm1.GENGO as gm1_GENGO"
        rtn += ", gm1.SDATE as gm1_SDATE"
        rtn += ", gm2.GENGO as gm2_GENGO"
        rtn += ", gm2.SDATE as gm2_SDATE"
        rtn += ", gm3.GENGO as gm3_GENGO"
        rtn += ", gm3.SDATE as gm3_SDATE"

        ' Because And binds tighter than Or, the test reads (1 <= number <= 299) Or number = 0 Or
        ' number = 999. For example, with gﾈﾝｹﾞﾂ 2019/06/01, insurer 100 gives 2019/03/01 and
        ' insurer 500 gives 2019/04/01. IIf evaluates both DateAdd calls and returns an Object,
        ' which is then converted back to Date.
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The date is embedded through its default string conversion, so its text form follows the
        ' server culture.
        rtn += ",'" & stuki & "' as stuki"
        rtn += " from HENY08021 as tb1"
        ' The inner join keeps only insurers that have rows in both tables for the same fiscal
        ' year, prefecture and insurer.
        rtn += " inner join HENY08022 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The left joins keep every tb1 row even when a master or status row is missing; the
        ' joined columns then come back null. The status join takes only rows with DIV 'H'.
        rtn += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        rtn += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        rtn += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' The string literal is converted to a Date for this comparison, so only a fiscal year of
        ' exactly 2019/01/01 takes this branch. There, the era row is looked up for the date five
        ' months later, 2019/06/01, sent as '20190601'.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '３か月後が改元日の場合は改元日後の元号を基準元号にする
            rtn += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' Finds the era row whose SDATE..EDATE range contains the fiscal-year date. The
            ' comparison is done on yyyyMMdd text, which sorts the same way as the dates.
            rtn += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 and gm3 use the same range lookup, for the processing month and for stuki
        ' respectively. Each report field therefore gets the era in force on its own date.
        rtn += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        rtn += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' Two selection modes are supported. With gikbn1 = 0, only insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is taken.
        ' With gikbn1 = 1, every insurer of the prefecture whose master SEL is 1 is taken. Any
        ' other gikbn1 value matches neither branch and yields no rows. Both modes are further
        ' limited to insurers 300 to 887, so choosing insurer 250 with gikbn1 = 0 returns nothing.
        ' The SEL subquery must yield at most one row per insurer.
        rtn += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
            " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & _
            " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & _
            " and   " & gikbn1.ToString() & " = 0)" & _
            " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " & _
            " and  HCD = tb1.HCD)  = 1 " & _
            " and   " & gikbn1.ToString() & "= 1)) " & _
            " and  tb1.HCD between 300 and 887"

        ' Rows are sorted by insurer number, so the report lists insurers in that order when
        ' several are selected.
        rtn += " ORDER BY tb1.hcd "

        ' The trailing semicolon is part of the text handed to ExecuteSql3.
        rtn += ";"

        Sql_Select_Set = rtn

    End Function

    ''' <summary>
    ''' Reports an error by writing an inline script that pops up an alert, with the caller name and
    ''' the message on separate lines. Because the text goes into Response output, this shows only
    ''' when the response has not already been ended.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        Dim rtn As String = ""
        rtn = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes, backslashes and line breaks, so the message text
        ' stays inside the single-quoted alert literal. The "\n" between the two parts is a real
        ' JavaScript newline escape.
        rtn += "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        rtn += "</script>"
        Response.Write(rtn)
    End Sub

End Class
