Imports System.Data.Odbc

''' <summary>
''' Produces a PDF on every request. Page_Load checks the session, builds the query with
''' Sql_Select_Set, fills the local RDLC report from the first result table, and writes the rendered
''' bytes as the whole response. No postback or control events are handled, so all work happens in
''' one pass of Page_Load.
''' </summary>
Public Class H0804公印
    Inherits System.Web.UI.Page
    Dim guserid As String                        'ユーザーID
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer                     '都道府県番号
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                            '保険者番号
    Dim gﾈﾝｹﾞﾂ As Date                         '処理年月
    Dim gﾈﾝﾄﾞ As Date                         '処理年
    Dim gdiv As Integer                           '実績報告・連合分け
    Dim gmenu As String                         '処理メニュー
    Dim gikbn1 As Integer                       '入力制御年度
    Dim gikbn2 As Integer                       '入力制御月度
    Dim gikbn3 As Integer                       '入力制御医療費分
    Dim gskbn1 As String                       '削除不可理由(年度)
    Dim gskbn2 As String                       '削除不可理由(月度)
    Dim gskbn3 As String                       '削除不可理由(医療費分)
    ''' <summary>
    ''' Composite key built in Page_Load from the session values. It is not read again in this
    ''' class.
    ''' </summary>
    Dim gchkkey As String
    Dim gupdchk(8) As String                   '更新チェック
    Dim cm As New ClsCommon             '共通クラス 
    ''' <summary>
    ''' Placeholder instance that Page_Load replaces with the session's Param_Struct before any
    ''' field is copied from it.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A missing session sends the user to the login page in timeout mode. Response.Redirect
        ' with its default end-of-response behaviour stops the page here, so the copies below only
        ' run with a real session.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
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
        ' The parts are joined as fixed-width text. Year 2020/04/01, month 2020/06/01, prefecture
        ' 5, insurer 12 and div 1 give "2020" + "202006" + "05" + "012" + "01" =
        ' "20202020060501201".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        Dim sPath As String
        ' Physical path of the application root, where the .rdlc file is expected to sit next to
        ' the pages.
        sPath = HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")
        Dim oDbif As New OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim reportDataSource As New Microsoft.Reporting.WebForms.ReportDataSource
        Dim sSql As String

        sSql = Sql_Select_Set()

        Try
            oDbif.Connect("kokuho")
            ds = oDbif.ExecuteSql3(sSql, -1)
            Dim renderedBytes As Byte()

            ' Reset drops any earlier report definition and data sources, so the data source added
            ' below is the only one.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = sPath + "H0804公印.rdlc"
            ' The name has to match the dataset name declared inside H0804公印.rdlc, or the report
            ' finds no data.
            reportDataSource.Name = "DataSet1"
            reportDataSource.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(reportDataSource)
            ' The Nothing arguments leave device info and the out values (mime type, encoding,
            ' extension, streams, warnings) unused.
            renderedBytes = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(renderedBytes)
            ' Response.End raises ThreadAbortException, so the cleanup lines after it do not run
            ' on success. The Finally block does the disconnect and dispose instead.
            Response.End()
            '終了処理
            oDbif.Disconnect()
            ds.Dispose()
            reportDataSource = Nothing
        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception
            ' Any other failure is reported to the browser as a script alert written into the
            ' response. The ThreadAbortException from Response.End is caught first, so it never
            ' reaches this alert.
            JMsgBox("Page_Load", ex.Message)
        Finally
            oDbif.Disconnect()
            ds.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Builds one SELECT statement as text, with session values spliced straight in as literals.
    ''' Every table column is aliased with a tb1_/hm1_/tm1_/gm prefix, which is the field naming the
    ''' report uses.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim sSql As String = ""
        sSql = "select "
        sSql += " tb1.NENDO as tb1_NENDO"
        sSql += ",tb1.TCD as tb1_TCD"
        sSql += ",tb1.H0011 as tb1_H0011"
        sSql += ",tb1.H0012 as tb1_H0012"
        sSql += ",tb1.H0013 as tb1_H0013"
        sSql += ",tb1.H0014 as tb1_H0014"
        sSql += ",tb1.H0015 as tb1_H0015"
        sSql += ",tb1.H0016 as tb1_H0016"
        sSql += ",tb1.H0017 as tb1_H0017"
        sSql += ",tb1.H0018 as tb1_H0018"
        sSql += ",tb1.H0021 as tb1_H0021"
        sSql += ",tb1.H0022 as tb1_H0022"
        sSql += ",tb1.H0023 as tb1_H0023"
        sSql += ",tb1.H0024 as tb1_H0024"
        sSql += ",tb1.H0025 as tb1_H0025"
        sSql += ",tb1.H0026 as tb1_H0026"
        sSql += ",tb1.H0027 as tb1_H0027"
        sSql += ",tb1.H0028 as tb1_H0028"
        sSql += ",tb1.H0031 as tb1_H0031"
        sSql += ",tb1.H0032 as tb1_H0032"
        sSql += ",tb1.H0033 as tb1_H0033"
        sSql += ",tb1.H0034 as tb1_H0034"
        sSql += ",tb1.H0035 as tb1_H0035"
        sSql += ",tb1.H0036 as tb1_H0036"
        sSql += ",tb1.H0037 as tb1_H0037"
        sSql += ",tb1.H0038 as tb1_H0038"
        sSql += ",tb1.H0041 as tb1_H0041"
        sSql += ",tb1.H0042 as tb1_H0042"
        sSql += ",tb1.H0043 as tb1_H0043"
        sSql += ",tb1.H0044 as tb1_H0044"
        sSql += ",tb1.H0045 as tb1_H0045"
        sSql += ",tb1.H0046 as tb1_H0046"
        sSql += ",tb1.H0047 as tb1_H0047"
        sSql += ",tb1.H0048 as tb1_H0048"
        sSql += ",tb1.H0051 as tb1_H0051"
        sSql += ",tb1.H0052 as tb1_H0052"
        sSql += ",tb1.H0053 as tb1_H0053"
        sSql += ",tb1.H0054 as tb1_H0054"
        sSql += ",tb1.H0055 as tb1_H0055"
        sSql += ",tb1.H0056 as tb1_H0056"
        sSql += ",tb1.H0057 as tb1_H0057"
        sSql += ",tb1.H0058 as tb1_H0058"
        sSql += ",tb1.H0061 as tb1_H0061"
        sSql += ",tb1.H0062 as tb1_H0062"
        sSql += ",tb1.H0071 as tb1_H0071"
        sSql += ",tb1.H0072 as tb1_H0072"
        sSql += ",tb1.H0073 as tb1_H0073"
        sSql += ",tb1.H0074 as tb1_H0074"
        sSql += ",tb1.H0075 as tb1_H0075"
        sSql += ",tb1.H0077 as tb1_H0077"
        sSql += ",tb1.H0078 as tb1_H0078"
        sSql += ",tb1.H0081 as tb1_H0081"
        sSql += ",tb1.H0082 as tb1_H0082"
        sSql += ",tb1.H0083 as tb1_H0083"
        sSql += ",tb1.H0084 as tb1_H0084"
        sSql += ",tb1.H0085 as tb1_H0085"
        sSql += ",tb1.H0087 as tb1_H0087"
        sSql += ",tb1.H0088 as tb1_H0088"
        sSql += ",tb1.H0091 as tb1_H0091"
        sSql += ",tb1.H0092 as tb1_H0092"
        sSql += ",tb1.H0093 as tb1_H0093"
        sSql += ",tb1.H0094 as tb1_H0094"
        sSql += ",tb1.H0095 as tb1_H0095"
        sSql += ",tb1.H0097 as tb1_H0097"
        sSql += ",tb1.H0098 as tb1_H0098"
        sSql += ",tb1.H0101 as tb1_H0101"
        sSql += ",tb1.H0102 as tb1_H0102"
        sSql += ",tb1.H0103 as tb1_H0103"
        sSql += ",tb1.H0104 as tb1_H0104"
        sSql += ",tb1.H0105 as tb1_H0105"
        sSql += ",tb1.H0107 as tb1_H0107"
        sSql += ",tb1.H0108 as tb1_H0108"
        sSql += ",tb1.H0111 as tb1_H0111"
        sSql += ",tb1.H0112 as tb1_H0112"
        sSql += ",tb1.H0113 as tb1_H0113"
        sSql += ",tb1.H0114 as tb1_H0114"
        sSql += ",tb1.H0115 as tb1_H0115"
        sSql += ",tb1.H0117 as tb1_H0117"
        sSql += ",tb1.H0118 as tb1_H0118"
        sSql += ",tb1.H0121 as tb1_H0121"
        sSql += ",tb1.H0122 as tb1_H0122"
        sSql += ",tb1.H0131 as tb1_H0131"
        sSql += ",tb1.H0132 as tb1_H0132"
        sSql += ",tb1.H0133 as tb1_H0133"
        sSql += ",tb1.H0134 as tb1_H0134"
        sSql += ",tb1.H0135 as tb1_H0135"
        sSql += ",tb1.H0136 as tb1_H0136"
        sSql += ",tb1.H0137 as tb1_H0137"
        sSql += ",tb1.H0138 as tb1_H0138"
        sSql += ",tb1.H0141 as tb1_H0141"
        sSql += ",tb1.H0142 as tb1_H0142"
        sSql += ",tb1.H0143 as tb1_H0143"
        sSql += ",tb1.H0144 as tb1_H0144"
        sSql += ",tb1.H0145 as tb1_H0145"
        sSql += ",tb1.H0146 as tb1_H0146"
        sSql += ",tb1.H0147 as tb1_H0147"
        sSql += ",tb1.H0148 as tb1_H0148"
        sSql += ",tb1.H0151 as tb1_H0151"
        sSql += ",tb1.H0152 as tb1_H0152"
        sSql += ",tb1.H0161 as tb1_H0161"
        sSql += ",tb1.H0162 as tb1_H0162"
        sSql += ",tb1.H0163 as tb1_H0163"
        sSql += ",tb1.H0164 as tb1_H0164"
        sSql += ",tb1.H0165 as tb1_H0165"
        sSql += ",tb1.H0166 as tb1_H0166"
        sSql += ",tb1.H0167 as tb1_H0167"
        sSql += ",tb1.H0168 as tb1_H0168"
        sSql += ",tb1.H0171 as tb1_H0171"
        sSql += ",tb1.H0172 as tb1_H0172"
        sSql += ",tb1.H0173 as tb1_H0173"
        sSql += ",tb1.H0174 as tb1_H0174"
        sSql += ",tb1.H0175 as tb1_H0175"
        sSql += ",tb1.H0176 as tb1_H0176"
        sSql += ",tb1.H0177 as tb1_H0177"
        sSql += ",tb1.H0178 as tb1_H0178"
        sSql += ",tb1.H0181 as tb1_H0181"
        sSql += ",tb1.H0182 as tb1_H0182"
        sSql += ",tb1.H0191 as tb1_H0191"
        sSql += ",tb1.H0192 as tb1_H0192"
        sSql += ",tb1.H0193 as tb1_H0193"
        sSql += ",tb1.H0001 as tb1_H0001"
        sSql += ",tb1.H0063 as tb1_H0063"
        sSql += ",tb1.H0123 as tb1_H0123"
        ' Four computed columns hold the text from cm.GetWareki, with spaces stripped, for the
        ' processing year two years back, one year back, the year itself and one year ahead. Each
        ' value is the same on every row.
        sSql += ",'" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki02"
        sSql += ",'" + cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki01"
        sSql += ",'" + cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") + "' as Wareki"
        sSql += ",'" + cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki1"
        sSql += ", hm1.TNM as hm1_TNM"                                '自治体名
        sSql += ", hm1.HNM as hm1_HNM"                                '保険者名
        sSql += ", tm1.TNM as tm1_TNM"                                '都道府県名
        ' Uses the old insurer code when it is greater than zero and the current code otherwise,
        ' padded to three digits. With oldhcd 0 and hcd 7 the result is "007". A null oldhcd fails
        ' the test and also falls to hcd.
        sSql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        sSql += ", gm1.GENGO as gm1_GENGO"
        sSql += ", gm1.SDATE as gm1_SDATE"
        sSql += ", gm2.GENGO as gm2_GENGO"
        sSql += ", gm2.SDATE as gm2_SDATE"
        sSql += ", gm3.GENGO as gm3_GENGO"
        sSql += ", gm3.SDATE as gm3_SDATE"

        ' Insurer numbers 0, 1 to 299, or 999 step the processing month back three months, and any
        ' other number steps back two. For month 2020/06/01 this gives 2020/03/01 for 999 and
        ' 2020/04/01 for 300.
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The date is turned into text by the string concatenation and returned as the constant
        ' column stuki.
        sSql += ",'" + stuki + "' as stuki"

        sSql += " from HENY0914公 as tb1"

        ' Left joins keep the tb1 row even when no master row matches; the master columns then
        ' come back null.
        sSql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sSql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        '年度の西暦を和暦に変換
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '2019年1月度特別措置
            sSql += " left join GENGO as gm1 on gm1.SDATE <= '" + DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") + "' AND gm1.EDATE >= '" + DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") + "'"
        Else
            ' For gﾈﾝﾄﾞ 2019/01/01 the branch above looks up the era at five months later,
            ' 2019/06/01. Every other year looks up the era range that contains gﾈﾝﾄﾞ itself.
            ' SDATE and EDATE are compared as yyyyMMdd text, which sorts in date order because
            ' every value has eight digits.
            sSql += " left join GENGO as gm1 on gm1.SDATE <= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "' AND gm1.EDATE >= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "'"
        End If
        '処理月を和暦に変換
        sSql += " left join GENGO as gm2 on gm2.SDATE <= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "' AND gm2.EDATE >= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "'"
        '送付月を和暦に変換
        sSql += " left join GENGO as gm3 on gm3.SDATE <= '" + stuki.ToString("yyyyMMdd") + "' AND gm3.EDATE >= '" + stuki.ToString("yyyyMMdd") + "'"

        ' NENDO is matched against gﾈﾝﾄﾞ turned into text by concatenation, and TCD against the
        ' prefecture number from the session.
        sSql += "  where tb1.NENDO =  '" + gﾈﾝﾄﾞ + "'"
        sSql += "  and  tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' The insurer code is fixed at 999, so gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ does not narrow the rows. It only
        ' chooses the two- or three-month offset for stuki.
        sSql += " and  tb1.HCD = 999"

        sSql += " ORDER BY tb1.hcd "
        sSql += ";"

        Return (sSql)
    End Function

    ''' <summary>
    ''' Writes a script block that alerts pMsg1 and pMsg2 on two lines. The block is appended to
    ''' whatever the response already holds, so it only shows when the page output reaches the
    ''' browser as HTML.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim sMsg As String = "<script language=javascript>"
        ' The messages are encoded so that quotes and line breaks stay inside the single-quoted
        ' script string.
        sMsg = sMsg + "alert('" + HttpUtility.JavaScriptStringEncode(pMsg1) + "\n" + HttpUtility.JavaScriptStringEncode(pMsg2) + "');"
        sMsg = sMsg + "</script>"
        Response.Write(sMsg)
    End Sub

End Class
