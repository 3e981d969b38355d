' On load, this page takes the report parameters from the session's Param_Struct and copies them
' into page fields. It builds one SELECT over HENY10112, joined to the insurer, prefecture, status
' and GENGO tables, and runs it over ODBC. The first result table feeds the H0902印.rdlc local
' report, which is rendered to PDF and written as the whole response. Sql_Select_Set reads the
' page fields filled in Page_Load, so it must only run after they are copied. Unexpected errors
' come back to the browser as a JavaScript alert written by JMsgBox.
Imports Microsoft.VisualBasic
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WebForms
Imports System.Data
Imports System.Data.Odbc


''' <summary>
''' Each request gets a new instance, so every field below is filled again from the session in
''' Page_Load before anything reads it.
''' </summary>
Public Class H0902印
    Inherits System.Web.UI.Page

    Dim guserid As String                                       'ログインユーザーID
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer                             '入力パラメタ－　都道府県
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                                 '入力パラメタ－　保険者
    Dim gﾈﾝｹﾞﾂ As Date                                          '入力パラメタ－　ログインﾕｰｻﾞ－が選択した
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer                                         '帳票区分
    Dim gmenu As String
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    ''' <summary>
    ''' Page_Load fills this with a fixed-width text key built from year, month, prefecture, insurer
    ''' and report division.
    ''' </summary>
    Dim gchkkey As String                                       ''状況Fのkeyを保持''
    ''' <summary>
    ''' Nine elements, indexes 0 to 8.
    ''' </summary>
    Dim gupdchk(8) As String
    ''' <summary>
    ''' Supplies GetWareki, which gives the era-year text used for the Wareki columns in the SELECT.
    ''' </summary>
    Dim cm As New ClsCommon
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' セッション情報存在チェック
        If Session("Param") Is Nothing Then
            ' Response.Redirect(url) ends the response here, so the parameter copy below only runs
            ' when a Param_Struct is present.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' The cast fails if the session holds an object of another type under "Param".
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        '入力パラメータ－の取得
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


        ' For example, gﾈﾝﾄﾞ 2019/04/01, gﾈﾝｹﾞﾂ 2019/06/01, prefecture 5, insurer 12 and division
        ' 3 give "2019" & "201906" & "05" & "012" & "03" = "20192019060501203".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")
        Dim strPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")
        Dim cDB As New OdbcDbIf
        Dim myDataset As New DataSet("DataSet1")   'DataSetをインスタンス化
        Dim rDataSet As ReportDataSource = New ReportDataSource   'ReportDataSourceをインスタンス化
        Dim sqlstr As String
        ' The SQL is built before the Try, so an exception while building it is not caught by the
        ' handlers below.
        sqlstr = Sql_Select_Set()        'SELECT文をセット

        'ローカルレポートの作成
        Try
            'DB接続処理
            cDB.Connect("kokuho")
            ' The returned DataSet replaces the empty one created above, and the Finally block
            ' disposes whichever one is current.
            myDataset = cDB.ExecuteSql3(sqlstr, -1)
            ' Reset clears earlier report settings and data sources, so the Add below leaves
            ' exactly one source.
            ReportViewer1.Reset() ' レポートのプロパティクリア
            ReportViewer1.LocalReport.ReportPath = strPath & "H0902印.rdlc"   'レポートの出力パスを指定
            ' データソースの作成と設定（ＲＤＬＣのDataSetの名前と一致した名前を指定してください）
            rDataSet.Name = "DataSet1"
            ' Only the first table is bound, and the source name "DataSet1" must match the dataset
            ' name inside the RDLC.
            rDataSet.Value = myDataset.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rDataSet)
            '出力の指定（この場合はPDF)
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            ' The PDF bytes become the whole response body, with no page markup sent.
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End raises ThreadAbortException, which the next handler absorbs so a
            ' finished PDF is not reported as an error.
            Response.End()

        Catch ex As System.Threading.ThreadAbortException
            Exit Try
        Catch ex As Exception
            ' Other failures are sent as an alert script, with the method name as the title and
            ' the exception text as the message.
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Disconnect to the Database
            cDB.Disconnect()
            'データリーダー・データセットを解放
            myDataset.Dispose()
            ' Finally also runs after the abort raised by Response.End, so the connection is
            ' closed on success as well as on failure.
            rDataSet = Nothing
        End Try

    End Sub



    '-------------------------------------------------------
    '   SELECT文作成
    '-------------------------------------------------------
    Private Function Sql_Select_Set() As String
        ' Every tb1 column gets a "tb1_" alias, and the report reads its fields by these aliases.
        Sql_Select_Set = ""
        Sql_Select_Set = "select "
        Sql_Select_Set &= " tb1.NENDO as tb1_NENDO"
        Sql_Select_Set &= ",tb1.TCD as tb1_TCD"
        Sql_Select_Set &= ",tb1.HCD as tb1_HCD"
        Sql_Select_Set &= ",tb1.H0011 as tb1_H0011"
        Sql_Select_Set &= ",tb1.H0012 as tb1_H0012"
        Sql_Select_Set &= ",tb1.H0013 as tb1_H0013"
        Sql_Select_Set &= ",tb1.H0014 as tb1_H0014"
        Sql_Select_Set &= ",tb1.H0015 as tb1_H0015"
        Sql_Select_Set &= ",tb1.H0016 as tb1_H0016"
        Sql_Select_Set &= ",tb1.H0017 as tb1_H0017"
        Sql_Select_Set &= ",tb1.H0018 as tb1_H0018"
        Sql_Select_Set &= ",tb1.H0021 as tb1_H0021"
        Sql_Select_Set &= ",tb1.H0022 as tb1_H0022"
        Sql_Select_Set &= ",tb1.H0023 as tb1_H0023"
        Sql_Select_Set &= ",tb1.H0024 as tb1_H0024"
        Sql_Select_Set &= ",tb1.H0025 as tb1_H0025"
        Sql_Select_Set &= ",tb1.H0026 as tb1_H0026"
        Sql_Select_Set &= ",tb1.H0027 as tb1_H0027"
        Sql_Select_Set &= ",tb1.H0028 as tb1_H0028"
        Sql_Select_Set &= ",tb1.H0031 as tb1_H0031"
        Sql_Select_Set &= ",tb1.H0032 as tb1_H0032"
        Sql_Select_Set &= ",tb1.H0033 as tb1_H0033"
        Sql_Select_Set &= ",tb1.H0034 as tb1_H0034"
        Sql_Select_Set &= ",tb1.H0035 as tb1_H0035"
        Sql_Select_Set &= ",tb1.H0036 as tb1_H0036"
        Sql_Select_Set &= ",tb1.H0037 as tb1_H0037"
        Sql_Select_Set &= ",tb1.H0038 as tb1_H0038"
        Sql_Select_Set &= ",tb1.H0041 as tb1_H0041"
        Sql_Select_Set &= ",tb1.H0042 as tb1_H0042"
        Sql_Select_Set &= ",tb1.H0043 as tb1_H0043"
        Sql_Select_Set &= ",tb1.H0044 as tb1_H0044"
        Sql_Select_Set &= ",tb1.H0045 as tb1_H0045"
        Sql_Select_Set &= ",tb1.H0046 as tb1_H0046"
        Sql_Select_Set &= ",tb1.H0047 as tb1_H0047"
        Sql_Select_Set &= ",tb1.H0048 as tb1_H0048"
        Sql_Select_Set &= ",tb1.H0051 as tb1_H0051"
        Sql_Select_Set &= ",tb1.H0052 as tb1_H0052"
        Sql_Select_Set &= ",tb1.H0053 as tb1_H0053"
        Sql_Select_Set &= ",tb1.H0054 as tb1_H0054"
        Sql_Select_Set &= ",tb1.H0055 as tb1_H0055"
        Sql_Select_Set &= ",tb1.H0056 as tb1_H0056"
        Sql_Select_Set &= ",tb1.H0057 as tb1_H0057"
        Sql_Select_Set &= ",tb1.H0058 as tb1_H0058"
        Sql_Select_Set &= ",tb1.H0061 as tb1_H0061"
        Sql_Select_Set &= ",tb1.H0062 as tb1_H0062"
        Sql_Select_Set &= ",tb1.H0071 as tb1_H0071"
        Sql_Select_Set &= ",tb1.H0072 as tb1_H0072"
        Sql_Select_Set &= ",tb1.H0073 as tb1_H0073"
        Sql_Select_Set &= ",tb1.H0074 as tb1_H0074"
        Sql_Select_Set &= ",tb1.H0075 as tb1_H0075"
        Sql_Select_Set &= ",tb1.H0077 as tb1_H0077"
        Sql_Select_Set &= ",tb1.H0078 as tb1_H0078"
        Sql_Select_Set &= ",tb1.H0081 as tb1_H0081"
        Sql_Select_Set &= ",tb1.H0082 as tb1_H0082"
        Sql_Select_Set &= ",tb1.H0083 as tb1_H0083"
        Sql_Select_Set &= ",tb1.H0084 as tb1_H0084"
        Sql_Select_Set &= ",tb1.H0085 as tb1_H0085"
        Sql_Select_Set &= ",tb1.H0087 as tb1_H0087"
        Sql_Select_Set &= ",tb1.H0088 as tb1_H0088"
        Sql_Select_Set &= ",tb1.H0091 as tb1_H0091"
        Sql_Select_Set &= ",tb1.H0092 as tb1_H0092"
        Sql_Select_Set &= ",tb1.H0093 as tb1_H0093"
        Sql_Select_Set &= ",tb1.H0094 as tb1_H0094"
        Sql_Select_Set &= ",tb1.H0095 as tb1_H0095"
        Sql_Select_Set &= ",tb1.H0097 as tb1_H0097"
        Sql_Select_Set &= ",tb1.H0098 as tb1_H0098"
        Sql_Select_Set &= ",tb1.H0101 as tb1_H0101"
        Sql_Select_Set &= ",tb1.H0102 as tb1_H0102"
        Sql_Select_Set &= ",tb1.H0103 as tb1_H0103"
        Sql_Select_Set &= ",tb1.H0104 as tb1_H0104"
        Sql_Select_Set &= ",tb1.H0105 as tb1_H0105"
        Sql_Select_Set &= ",tb1.H0107 as tb1_H0107"
        Sql_Select_Set &= ",tb1.H0108 as tb1_H0108"
        Sql_Select_Set &= ",tb1.H0111 as tb1_H0111"
        Sql_Select_Set &= ",tb1.H0112 as tb1_H0112"
        Sql_Select_Set &= ",tb1.H0113 as tb1_H0113"
        Sql_Select_Set &= ",tb1.H0114 as tb1_H0114"
        Sql_Select_Set &= ",tb1.H0115 as tb1_H0115"
        Sql_Select_Set &= ",tb1.H0117 as tb1_H0117"
        Sql_Select_Set &= ",tb1.H0118 as tb1_H0118"
        Sql_Select_Set &= ",tb1.H0121 as tb1_H0121"
        Sql_Select_Set &= ",tb1.H0122 as tb1_H0122"
        Sql_Select_Set &= ",tb1.H0131 as tb1_H0131"
        Sql_Select_Set &= ",tb1.H0132 as tb1_H0132"
        Sql_Select_Set &= ",tb1.H0133 as tb1_H0133"
        Sql_Select_Set &= ",tb1.H0134 as tb1_H0134"
        Sql_Select_Set &= ",tb1.H0135 as tb1_H0135"
        Sql_Select_Set &= ",tb1.H0136 as tb1_H0136"
        Sql_Select_Set &= ",tb1.H0137 as tb1_H0137"
        Sql_Select_Set &= ",tb1.H0138 as tb1_H0138"
        Sql_Select_Set &= ",tb1.H0141 as tb1_H0141"
        Sql_Select_Set &= ",tb1.H0142 as tb1_H0142"
        Sql_Select_Set &= ",tb1.H0143 as tb1_H0143"
        Sql_Select_Set &= ",tb1.H0144 as tb1_H0144"
        Sql_Select_Set &= ",tb1.H0145 as tb1_H0145"
        Sql_Select_Set &= ",tb1.H0146 as tb1_H0146"
        Sql_Select_Set &= ",tb1.H0147 as tb1_H0147"
        Sql_Select_Set &= ",tb1.H0148 as tb1_H0148"
        Sql_Select_Set &= ",tb1.H0151 as tb1_H0151"
        Sql_Select_Set &= ",tb1.H0152 as tb1_H0152"
        Sql_Select_Set &= ",tb1.H0161 as tb1_H0161"
        Sql_Select_Set &= ",tb1.H0162 as tb1_H0162"
        Sql_Select_Set &= ",tb1.H0163 as tb1_H0163"
        Sql_Select_Set &= ",tb1.H0164 as tb1_H0164"
        Sql_Select_Set &= ",tb1.H0165 as tb1_H0165"
        Sql_Select_Set &= ",tb1.H0166 as tb1_H0166"
        Sql_Select_Set &= ",tb1.H0167 as tb1_H0167"
        Sql_Select_Set &= ",tb1.H0168 as tb1_H0168"
        Sql_Select_Set &= ",tb1.H0171 as tb1_H0171"
        Sql_Select_Set &= ",tb1.H0172 as tb1_H0172"
        Sql_Select_Set &= ",tb1.H0173 as tb1_H0173"
        Sql_Select_Set &= ",tb1.H0174 as tb1_H0174"
        Sql_Select_Set &= ",tb1.H0175 as tb1_H0175"
        Sql_Select_Set &= ",tb1.H0176 as tb1_H0176"
        Sql_Select_Set &= ",tb1.H0177 as tb1_H0177"
        Sql_Select_Set &= ",tb1.H0178 as tb1_H0178"
        Sql_Select_Set &= ",tb1.H0181 as tb1_H0181"
        Sql_Select_Set &= ",tb1.H0182 as tb1_H0182"
        Sql_Select_Set &= ",tb1.H0191 as tb1_H0191"
        Sql_Select_Set &= ",tb1.H0192 as tb1_H0192"
        Sql_Select_Set &= ",tb1.H0193 as tb1_H0193"
        Sql_Select_Set &= ",tb1.H0001 as tb1_H0001"
        ' The four Wareki columns are fixed literals for years gﾈﾝﾄﾞ-2, -1, 0 and +1, with spaces
        ' removed; for gﾈﾝﾄﾞ 2020/04/01, GetWareki gets dates in 2018, 2019, 2020 and 2021.
        Sql_Select_Set &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        Sql_Select_Set &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        Sql_Select_Set &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        Sql_Select_Set &= ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"


        Sql_Select_Set &= ", hm1.TNM as hm1_TNM"
        Sql_Select_Set &= ", hm1.HNM as hm1_HNM"
        Sql_Select_Set &= ", tm1.TNM as tm1_TNM"
        ' Gives a three-digit insurer code: oldhcd when it is positive, otherwise hcd. For
        ' example, oldhcd 0 and hcd 45 give '045'.
        Sql_Select_Set &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        ' Only 状況F rows with DIV = 'H' and the same year, prefecture and insurer attach; without
        ' one, these columns are null.
        Sql_Select_Set &= ", jm1.印刷F as jm1_印刷F"                     ' 状況F
        Sql_Select_Set &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        Sql_Select_Set &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        Sql_Select_Set &= ", gm1.GENGO as gm1_GENGO"                     ' 元号マスタ
        Sql_Select_Set &= ", gm1.SDATE as gm1_SDATE"

        Sql_Select_Set &= ", gm2.GENGO as gm2_GENGO"
        Sql_Select_Set &= ", gm2.SDATE as gm2_SDATE"

        Sql_Select_Set &= ", gm3.GENGO as gm3_GENGO"
        Sql_Select_Set &= ", gm3.SDATE as gm3_SDATE"

        Dim sGetsumatu As Date

        ' Insurer 0, 999 or 1 to 299 gives a date three months before gﾈﾝｹﾞﾂ; any other insurer
        ' gives two months before. With gﾈﾝｹﾞﾂ 2020/06/01, insurer 100 gives 2020/03/01 and 350
        ' gives 2020/04/01. IIf computes both dates and returns Object, which is converted back to
        ' Date.
        sGetsumatu = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))


        ' This is the date in the default string form of Date, placed as a text literal, so its
        ' format follows the server's culture settings.
        Sql_Select_Set &= ",'" & sGetsumatu & "' as stuki"



        Sql_Select_Set &= " from HENY10112 as tb1"

        Sql_Select_Set &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        Sql_Select_Set &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        Sql_Select_Set &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' The string is converted to a Date for this comparison. When the year start is exactly
        ' 2019/01/01, gm1 looks up the era for five months later (2019/06/01); any other year uses
        ' gﾈﾝﾄﾞ itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            Sql_Select_Set &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            Sql_Select_Set &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' Each GENGO join keeps the rows whose SDATE to EDATE range contains the date, with both
        ' sides compared as yyyyMMdd text. gm2 uses gﾈﾝｹﾞﾂ and gm3 uses the shifted month from
        ' above.
        Sql_Select_Set &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        Sql_Select_Set &= " left join GENGO as gm3 on gm3.SDATE <= '" & sGetsumatu.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & sGetsumatu.ToString("yyyyMMdd") & "'"


        ' NENDO is compared with the default string form of gﾈﾝﾄﾞ, not with a yyyyMMdd value.
        Sql_Select_Set &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        Sql_Select_Set &= " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' When gikbn1 is 0, only the chosen insurer matches. When it is 1, every insurer of the
        ' prefecture whose master SEL is 1 matches. Any other value matches no rows.
        Sql_Select_Set &= " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        Sql_Select_Set &= " and   " & gikbn1.ToString & " = 0) "
        Sql_Select_Set &= "or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 "
        Sql_Select_Set &= " and   " & gikbn1.ToString & "= 1)) "
        ' This range applies in both modes, so gikbn1 = 0 with insurer 120 returns nothing because
        ' 120 is outside 300 to 887.
        Sql_Select_Set &= " and  tb1.HCD between 300 and 887"


        ' Rows come back sorted by insurer code, and the report gets them in that order.
        Sql_Select_Set &= " ORDER BY tb1.hcd "
        Sql_Select_Set &= ";"

    End Function

    ''' <summary>
    ''' 共通関数

    ''' <summary>
    ''' JavaScriptのアラートボックス生成関数
    ''' <param name="pMsg1">メッセージタイトルに表示する文字列</param>
    ''' <param name="pMsg2">メッセージ内容に表示する文字列</param></summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' The message is written straight into the response stream instead of being added to the
        ' page's markup.
        Dim buf As String
        buf = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and line breaks, so neither text can end the
        ' quoted alert string early. The literal \n is read by JavaScript as a newline between the
        ' title and the message.
        buf &= "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        buf &= "</script>"
        Response.Write(buf)
    End Sub
End Class
