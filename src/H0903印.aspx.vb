' Produces a PDF of one report for the user's session. Page_Load takes its filter values from the
' session Param structure and gets the SELECT text from Sql_Select_Set. It runs that query on the
' kokuho ODBC connection and binds the first result table to the H0903印.rdlc local report. It then
' writes the rendered bytes as the whole response. Sql_Select_Set reads only the page fields that
' Page_Load has already filled, so it must run after they are copied.
Imports Microsoft.Reporting.WebForms

Public Class H0903印
    Inherits System.Web.UI.Page

    'パラメータを変数に格納
    Dim guserid As String
    ''' <summary>
    ''' These fields are filled from the session Param on every load and read later by
    ''' Sql_Select_Set. The year and year-month fields set the WHERE values, the era joins and the
    ''' computed label columns.
    ''' </summary>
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
    ''' The key is 17 characters: 4 for the fiscal year, 6 for yyyyMM, 2 for TCD, 3 for HCD and 2
    ''' for div. For example, TCD 5, HCD 7 and div 1 give the tail 0500701.
    ''' </summary>
    Dim gchkkey As String       '排他キー
    Dim gupdchk(8) As String    '更新時排他チェック用

    Dim cm As ClsCommon = New ClsCommon
    ''' <summary>
    ''' This default instance is replaced by the session value in Page_Load before any field is
    ''' read.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim PrnFname As String                         'ファイル名・レイアウトパス

        ' Response.Redirect(url) ends the request, so the field copies below never run against an
        ' empty pm.
        If (Session("Param") Is Nothing) Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        guserid = pm.guserid                                         'ログインＩＤ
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

        ' This value is built from the copied fields, so it must stay after the assignments above.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")  '排他キー

        ' This gives the physical folder of the application root. The .rdlc file is therefore
        ' expected directly in that folder.
        PrnFname = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")
        Dim odbcDB As New OdbcDbIf                     'DBアクセス
        Dim oDs As New DataSet("DataSet1")             'データセット
        Dim oRDS As New ReportDataSource               'データセット(印刷用データ)
        Dim strSql As String                           'SQL文
        ' The SQL is built before the connection opens, so the fields must already be set here.
        strSql = Sql_Select_Set()                      'SELECT文生成

        Try
            'DBオープン
            odbcDB.Connect("kokuho")
            ' Only Tables(0) of the returned set is used below.
            oDs = odbcDB.ExecuteSql3(strSql, -1)

            ' Reset drops any earlier report definition and data sources before the new path and
            ' single source are set.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = PrnFname & "H0903印.rdlc"
            ' The report definition looks up its data by this name, so it must match the dataset
            ' name inside H0903印.rdlc.
            oRDS.Name = "DataSet1"
            oRDS.Value = oDs.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(oRDS)

            ' The whole PDF is built in memory as one byte array before anything is written.
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException. The first Catch absorbs it, and the
            ' Finally block still closes the connection.
            Response.End()

        Catch threx As System.Threading.ThreadAbortException
            'Response.Endが実行されたときに発生
        Catch ex As Exception
            ' The error is shown as a browser alert instead of a PDF. The connection is still
            ' closed in Finally.
            JMsgBox("Page_Load", ex.Message)
            Exit Sub
        Finally
            'DBクローズ
            odbcDB.Disconnect()
            ' oDs may be the set returned by ExecuteSql3 or the empty one created above. Either
            ' way it is disposed here.
            oDs.Dispose()
            oRDS = Nothing
        End Try
    End Sub

    '***********************************************************************************************
    'プロシージャ概要   :内部処理
    '機能概要           :SELECT文作成
    '***********************************************************************************************
    Private Function Sql_Select_Set() As String
        ' The query is built by appending text in order: SELECT columns, literal label columns,
        ' joins, then WHERE and ORDER BY.
        Dim strSQL As String        'SELECT文

        'SQL文作成
        strSQL = ""
        strSQL = "select "

        Dim sehir As DateTime       '請求月ｾｯﾄ用

        'SELECT項目設定
        strSQL = strSQL + " tb1.NENDO as tb1_NENDO"             '年度
        ' Every tb1 column gets a tb1_ alias, and the report fields bind to these aliases.
        ' Renaming one breaks the matching field in the .rdlc.
        strSQL = strSQL + ",tb1.TCD as tb1_TCD"                 '県番号
        strSQL = strSQL + ",tb1.HCD as tb1_HCD"                 '保険者番号
        strSQL = strSQL + ",tb1.H0011 as tb1_H0011"
        strSQL = strSQL + ",tb1.H0012 as tb1_H0012"
        strSQL = strSQL + ",tb1.H0013 as tb1_H0013"
        strSQL = strSQL + ",tb1.H0014 as tb1_H0014"
        strSQL = strSQL + ",tb1.H0015 as tb1_H0015"
        strSQL = strSQL + ",tb1.H0016 as tb1_H0016"
        strSQL = strSQL + ",tb1.H0017 as tb1_H0017"
        strSQL = strSQL + ",tb1.H0018 as tb1_H0018"
        strSQL = strSQL + ",tb1.H0021 as tb1_H0021"
        strSQL = strSQL + ",tb1.H0022 as tb1_H0022"
        strSQL = strSQL + ",tb1.H0023 as tb1_H0023"
        strSQL = strSQL + ",tb1.H0024 as tb1_H0024"
        strSQL = strSQL + ",tb1.H0025 as tb1_H0025"
        strSQL = strSQL + ",tb1.H0026 as tb1_H0026"
        strSQL = strSQL + ",tb1.H0027 as tb1_H0027"
        strSQL = strSQL + ",tb1.H0028 as tb1_H0028"
        strSQL = strSQL + ",tb1.H0031 as tb1_H0031"
        strSQL = strSQL + ",tb1.H0032 as tb1_H0032"
        strSQL = strSQL + ",tb1.H0033 as tb1_H0033"
        strSQL = strSQL + ",tb1.H0034 as tb1_H0034"
        strSQL = strSQL + ",tb1.H0035 as tb1_H0035"
        strSQL = strSQL + ",tb1.H0036 as tb1_H0036"
        strSQL = strSQL + ",tb1.H0037 as tb1_H0037"
        strSQL = strSQL + ",tb1.H0038 as tb1_H0038"
        strSQL = strSQL + ",tb1.H0041 as tb1_H0041"
        strSQL = strSQL + ",tb1.H0042 as tb1_H0042"
        strSQL = strSQL + ",tb1.H0043 as tb1_H0043"
        strSQL = strSQL + ",tb1.H0044 as tb1_H0044"
        strSQL = strSQL + ",tb1.H0045 as tb1_H0045"
        strSQL = strSQL + ",tb1.H0046 as tb1_H0046"
        strSQL = strSQL + ",tb1.H0047 as tb1_H0047"
        strSQL = strSQL + ",tb1.H0048 as tb1_H0048"
        strSQL = strSQL + ",tb1.H0051 as tb1_H0051"
        strSQL = strSQL + ",tb1.H0052 as tb1_H0052"
        strSQL = strSQL + ",tb1.H0053 as tb1_H0053"
        strSQL = strSQL + ",tb1.H0054 as tb1_H0054"
        strSQL = strSQL + ",tb1.H0055 as tb1_H0055"
        strSQL = strSQL + ",tb1.H0056 as tb1_H0056"
        strSQL = strSQL + ",tb1.H0057 as tb1_H0057"
        strSQL = strSQL + ",tb1.H0058 as tb1_H0058"
        strSQL = strSQL + ",tb1.H0061 as tb1_H0061"
        strSQL = strSQL + ",tb1.H0062 as tb1_H0062"
        strSQL = strSQL + ",tb1.H0071 as tb1_H0071"
        strSQL = strSQL + ",tb1.H0072 as tb1_H0072"
        strSQL = strSQL + ",tb1.H0073 as tb1_H0073"
        strSQL = strSQL + ",tb1.H0074 as tb1_H0074"
        strSQL = strSQL + ",tb1.H0075 as tb1_H0075"
        strSQL = strSQL + ",tb1.H0077 as tb1_H0077"
        strSQL = strSQL + ",tb1.H0078 as tb1_H0078"
        strSQL = strSQL + ",tb1.H0081 as tb1_H0081"
        strSQL = strSQL + ",tb1.H0082 as tb1_H0082"
        strSQL = strSQL + ",tb1.H0083 as tb1_H0083"
        strSQL = strSQL + ",tb1.H0084 as tb1_H0084"
        strSQL = strSQL + ",tb1.H0085 as tb1_H0085"
        strSQL = strSQL + ",tb1.H0087 as tb1_H0087"
        strSQL = strSQL + ",tb1.H0088 as tb1_H0088"
        strSQL = strSQL + ",tb1.H0091 as tb1_H0091"
        strSQL = strSQL + ",tb1.H0092 as tb1_H0092"
        strSQL = strSQL + ",tb1.H0093 as tb1_H0093"
        strSQL = strSQL + ",tb1.H0094 as tb1_H0094"
        strSQL = strSQL + ",tb1.H0095 as tb1_H0095"
        strSQL = strSQL + ",tb1.H0097 as tb1_H0097"
        strSQL = strSQL + ",tb1.H0098 as tb1_H0098"
        strSQL = strSQL + ",tb1.H0101 as tb1_H0101"
        strSQL = strSQL + ",tb1.H0102 as tb1_H0102"
        strSQL = strSQL + ",tb1.H0103 as tb1_H0103"
        strSQL = strSQL + ",tb1.H0104 as tb1_H0104"
        strSQL = strSQL + ",tb1.H0105 as tb1_H0105"
        strSQL = strSQL + ",tb1.H0107 as tb1_H0107"
        strSQL = strSQL + ",tb1.H0108 as tb1_H0108"
        strSQL = strSQL + ",tb1.H0111 as tb1_H0111"
        strSQL = strSQL + ",tb1.H0112 as tb1_H0112"
        strSQL = strSQL + ",tb1.H0113 as tb1_H0113"
        strSQL = strSQL + ",tb1.H0114 as tb1_H0114"
        strSQL = strSQL + ",tb1.H0115 as tb1_H0115"
        strSQL = strSQL + ",tb1.H0117 as tb1_H0117"
        strSQL = strSQL + ",tb1.H0118 as tb1_H0118"
        strSQL = strSQL + ",tb1.H0121 as tb1_H0121"
        strSQL = strSQL + ",tb1.H0122 as tb1_H0122"
        strSQL = strSQL + ",tb1.H0131 as tb1_H0131"
        strSQL = strSQL + ",tb1.H0132 as tb1_H0132"
        strSQL = strSQL + ",tb1.H0133 as tb1_H0133"
        strSQL = strSQL + ",tb1.H0134 as tb1_H0134"
        strSQL = strSQL + ",tb1.H0135 as tb1_H0135"
        strSQL = strSQL + ",tb1.H0136 as tb1_H0136"
        strSQL = strSQL + ",tb1.H0137 as tb1_H0137"
        strSQL = strSQL + ",tb1.H0138 as tb1_H0138"
        strSQL = strSQL + ",tb1.H0141 as tb1_H0141"
        strSQL = strSQL + ",tb1.H0142 as tb1_H0142"
        strSQL = strSQL + ",tb1.H0143 as tb1_H0143"
        strSQL = strSQL + ",tb1.H0144 as tb1_H0144"
        strSQL = strSQL + ",tb1.H0145 as tb1_H0145"
        strSQL = strSQL + ",tb1.H0146 as tb1_H0146"
        strSQL = strSQL + ",tb1.H0147 as tb1_H0147"
        strSQL = strSQL + ",tb1.H0148 as tb1_H0148"
        strSQL = strSQL + ",tb1.H0151 as tb1_H0151"
        strSQL = strSQL + ",tb1.H0152 as tb1_H0152"
        strSQL = strSQL + ",tb1.H0161 as tb1_H0161"
        strSQL = strSQL + ",tb1.H0162 as tb1_H0162"
        strSQL = strSQL + ",tb1.H0163 as tb1_H0163"
        strSQL = strSQL + ",tb1.H0164 as tb1_H0164"
        strSQL = strSQL + ",tb1.H0165 as tb1_H0165"
        strSQL = strSQL + ",tb1.H0166 as tb1_H0166"
        strSQL = strSQL + ",tb1.H0167 as tb1_H0167"
        strSQL = strSQL + ",tb1.H0168 as tb1_H0168"
        strSQL = strSQL + ",tb1.H0171 as tb1_H0171"
        strSQL = strSQL + ",tb1.H0172 as tb1_H0172"
        strSQL = strSQL + ",tb1.H0173 as tb1_H0173"
        strSQL = strSQL + ",tb1.H0174 as tb1_H0174"
        strSQL = strSQL + ",tb1.H0175 as tb1_H0175"
        strSQL = strSQL + ",tb1.H0176 as tb1_H0176"
        strSQL = strSQL + ",tb1.H0177 as tb1_H0177"
        strSQL = strSQL + ",tb1.H0178 as tb1_H0178"
        strSQL = strSQL + ",tb1.H0181 as tb1_H0181"
        strSQL = strSQL + ",tb1.H0182 as tb1_H0182"
        strSQL = strSQL + ",tb1.H0191 as tb1_H0191"
        strSQL = strSQL + ",tb1.H0192 as tb1_H0192"
        strSQL = strSQL + ",tb1.H0193 as tb1_H0193"
        strSQL = strSQL + ",tb1.H0001 as tb1_H0001"

        ' These four constant columns carry the Japanese-era label for two years before, one year
        ' before, the same year as, and one year after gﾈﾝﾄﾞ. Spaces are removed, and every row
        ' gets the same values.
        strSQL = strSQL + ",'" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki02"  '和暦
        strSQL = strSQL + ",'" + cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki01"  '和暦
        strSQL = strSQL + ",'" + cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") + "' as Wareki"  '和暦
        strSQL = strSQL + ",'" + cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") + "' as Wareki1"  '和暦

        strSQL = strSQL + ", hm1.TNM as hm1_TNM"
        strSQL = strSQL + ", hm1.HNM as hm1_HNM"
        strSQL = strSQL + ", tm1.TNM as tm1_TNM"
        ' The old insurer number is shown when it is positive; otherwise the current one is used,
        ' padded to three digits. For example, oldhcd 0 and hcd 45 give 045.
        strSQL = strSQL + ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL = strSQL + ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL + ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL = strSQL + ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' gm1, gm2 and gm3 are era rows for the fiscal year, the year-month and the sehir month,
        ' respectively. They are matched in the GENGO joins below.
        strSQL = strSQL + ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL + ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL + ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL + ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL + ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL + ", gm3.SDATE as gm3_SDATE"

        '↓↓↓2019/04/11↓↓↓
        sehir = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' And binds tighter than Or, so the three-month offset applies when the insurer number is
        ' 1 to 299, 0 or 999. Every other number uses two months. For example, 150 moves month 6
        ' back to month 3, and 500 moves it back to month 4. sehir is joined into the text with
        ' default Date-to-String conversion, so stuki follows the server's culture format.
        strSQL = strSQL + ",'" & sehir & "' as stuki"
        '↑↑↑2019/04/11↑↑↑

        strSQL = strSQL + " from HENY10113 as tb1"
        ' All joins are left joins, so a tb1 row with no master, status or era match is still
        ' returned, with nulls in those columns.
        strSQL = strSQL + " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL = strSQL + " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV 'H' are joined, keyed on the same year, prefecture and insurer
        ' as the tb1 row.
        strSQL = strSQL + " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' For this one fixed fiscal-year value, gm1 takes the era in effect five months after the
        ' year start instead of on the start date itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strSQL = strSQL + " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL = strSQL + " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' Dates are compared as yyyyMMdd text, so SDATE and EDATE must sort in that same form.
        strSQL = strSQL + " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' sehir must be computed before this line, because it sets both this join and stuki.
        strSQL = strSQL + " left join GENGO as gm3 on gm3.SDATE <= '" & sehir.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & sehir.ToString("yyyyMMdd") & "'"
        ' With gikbn1 0, only the session's insurer is selected. With 1, every insurer whose
        ' master row has SEL 1 is selected. Any other value matches nothing. The range 300 to 887
        ' always applies too, so with gikbn1 0 an insurer number outside it returns no rows. NENDO
        ' is compared with gﾈﾝﾄﾞ's default string form. Rows are ordered by hcd.
        strSQL = strSQL + "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887"

        '--------------2016/09/12--------------
        strSQL = strSQL + " ORDER BY tb1.hcd "
        '-------------------------------------

        strSQL = strSQL + ";"
        '-------------------------------------

        Return strSQL
    End Function

    '***********************************************************************************************
    'プロシージャ概要   :内部処理
    '機能概要           :ﾒｯｾｰｼﾞBOX表示
    '***********************************************************************************************
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' The message is sent as an inline script that shows one alert.
        Dim Msg As String

        Msg = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and backslashes, so the text cannot end the
        ' single-quoted literal. The \n between the two parts is passed through as JavaScript's
        ' newline escape, so the alert shows the title and the error text on separate lines.
        Msg = Msg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        Msg = Msg & "<" & "/script>"

        ' This is written straight into the response stream, ahead of any page markup.
        Response.Write(Msg)
        Exit Sub

    End Sub

End Class
