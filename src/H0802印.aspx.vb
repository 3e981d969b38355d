' Serves a report as a PDF download built from one database query. Page_Load copies the values
' kept in Session("Param") into the page's g-prefixed fields, then calls Sql_Select_Set, which
' reads those fields to build a single SELECT string. The query runs through OdbcDbIf, its first
' result table is bound as "DataSet1" to the local report H0802印.rdlc, and the rendered PDF bytes
' are written to the response. Because Sql_Select_Set reads the fields, they must be filled before
' it is called. Errors other than the abort raised by Response.End reach the browser as a script
' alert through JMsgBox.
Imports Microsoft.Reporting.WebForms
Imports System.Data.OleDb 'ACCESS接続用
Imports vb = Microsoft.VisualBasic   'iif関数用
Imports System.Web


Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports OutOfMemoryException = System.OutOfMemoryException

Public Class H0802印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Filled once per request from the session in Page_Load; Sql_Select_Set reads the dates,
    ''' numbers and gikbn1 from here to build its SQL text.
    ''' </summary>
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
    Dim gchkkey As String

    ''' <summary>
    ''' Nine elements, indexes 0 to 8.
    ''' </summary>
    Dim gupdchk(8) As String

    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct


    ''' <summary>
    ''' Runs the whole request: checks the session, builds the SQL, queries the database, renders
    ''' the report and streams it as a PDF.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '---------------------------------------------------------------------------------------------------
        '     　　処理概要       : 画面初期処理
        '---------------------------------------------------------------------------------------------------

        If Session("Param") Is Nothing Then
            ' Redirect with a single argument ends the response, so nothing below runs when the
            ' session has no Param entry.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' Everything the page needs arrives through this one struct, so a new filter value has
            ' to be added to Param_Struct and stored in the session before this page can use it.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)        'セッション情報の取得-----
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

        ' Concatenates fixed-width parts; for example gﾈﾝﾄﾞ in 2020, gﾈﾝｹﾞﾂ of June 2020, 5, 12
        ' and 1 give "2020" & "202006" & "05" & "012" & "01" = "20202020060501201". The "d2" and
        ' "d3" formats pad with zeros but do not cut longer numbers.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        '------------- ここからﾛｰｶﾙ変数

        Dim dbName As String : dbName = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        ' Connected inside the Try so the Finally block can disconnect whether rendering succeeds
        ' or fails.
        Dim odbc As New OdbcDbIf  'OdbcDbIfクラスのデータベースオブジェクト生成
        Dim ds1 As New DataSet("DataSet1")
        Dim rd As New ReportDataSource()
        Dim sql_st As String

        '帳票作成用ＳＱＬ作成
        sql_st = Sql_Select_Set()

        Try
            odbc.Connect("kokuho")     'DB接続

            ' The report uses only the first table of the returned DataSet.
            ds1 = odbc.ExecuteSql3(sql_st, -1)

            'レポート・オブジェクトのリセット
            ReportViewer1.Reset()
            '帳票の指定
            ReportViewer1.LocalReport.ReportPath = dbName & "H0802印.rdlc"
            '帳票に渡すﾃﾞｰﾀ
            rd.Name = "DataSet1"
            ' The name must match the dataset name inside the .rdlc, or the report cannot find its
            ' data.
            rd.Value = ds1.Tables(0)

            ReportViewer1.LocalReport.DataSources.Add(rd)

            ' PDF作成
            Dim PDFData As Byte()
            ' Renders the whole report to PDF in memory, with default device settings and the
            ' output parameters left unused.
            PDFData = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            'PDFに
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(PDFData)

            ' Ends the request here; the ThreadAbortException this raises is caught by the first
            ' Catch so it is not reported as an error, and Finally still runs.
            Response.[End]()

            '終了処理
            ds1.Dispose()
            rd = Nothing

        Catch ex As Threading.ThreadAbortException
            'Response.Endを行うとThread.Abort例外(ThreadAbortException)が発生する為キャッチし無処理とする
        Catch ex As Exception

            '---------------------------------------------------------------------------------------------------
            '     　　処理概要       : メッセージ出力
            '     　　引數('pMsg1'     : Msgbox(表題)
            '     　　'pMsg2')     : Msgbox内容
            '---------------------------------------------------------------------------------------------------
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs on success, after the abort from Response.End, and after any other exception.
            odbc.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the report query in three parts: Sel1 holds the tb1 columns and four era literals,
    ''' Sel2 holds the columns from the joined masters and the stuki literal, and Sel3 holds the
    ''' FROM, JOIN, WHERE and ORDER BY clauses. The three parts are joined in that order.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        '---------------------------------------------------------------------------------------------------
        '     　　処理概要       : 帳票作成用ＳＱＬ作成
        '--------------------------------------------------------------------------------------------------
        Dim Sel1 As String = ""
        Dim Sel2 As String = ""
        Dim Sel3 As String = ""

        Sql_Select_Set = ""

        '共通部
        Sel1 = "select "

        ' Each column gets an alias prefixed with its table alias, so columns that share a name in
        ' several tables (TCD, TNM, HCD) stay distinct in the result table the report reads.
        Sel1 = Sel1 & " tb1.NENDO as tb1_NENDO"
        Sel1 = Sel1 & ",tb1.TCD as tb1_TCD"
        Sel1 = Sel1 & ",tb1.HCD as tb1_HCD"
        Sel1 = Sel1 & ",tb1.H0011 as tb1_H0011"
        Sel1 = Sel1 & ",tb1.H0012 as tb1_H0012"
        Sel1 = Sel1 & ",tb1.H0013 as tb1_H0013"
        Sel1 = Sel1 & ",tb1.H0014 as tb1_H0014"
        Sel1 = Sel1 & ",tb1.H0015 as tb1_H0015"
        Sel1 = Sel1 & ",tb1.H0016 as tb1_H0016"
        Sel1 = Sel1 & ",tb1.H0017 as tb1_H0017"
        Sel1 = Sel1 & ",tb1.H0018 as tb1_H0018"
        Sel1 = Sel1 & ",tb1.H0021 as tb1_H0021"
        Sel1 = Sel1 & ",tb1.H0022 as tb1_H0022"
        Sel1 = Sel1 & ",tb1.H0023 as tb1_H0023"
        Sel1 = Sel1 & ",tb1.H0024 as tb1_H0024"
        Sel1 = Sel1 & ",tb1.H0025 as tb1_H0025"
        Sel1 = Sel1 & ",tb1.H0026 as tb1_H0026"
        Sel1 = Sel1 & ",tb1.H0027 as tb1_H0027"
        Sel1 = Sel1 & ",tb1.H0028 as tb1_H0028"
        Sel1 = Sel1 & ",tb1.H0031 as tb1_H0031"
        Sel1 = Sel1 & ",tb1.H0032 as tb1_H0032"
        Sel1 = Sel1 & ",tb1.H0033 as tb1_H0033"
        Sel1 = Sel1 & ",tb1.H0034 as tb1_H0034"
        Sel1 = Sel1 & ",tb1.H0035 as tb1_H0035"
        Sel1 = Sel1 & ",tb1.H0036 as tb1_H0036"
        Sel1 = Sel1 & ",tb1.H0037 as tb1_H0037"
        Sel1 = Sel1 & ",tb1.H0038 as tb1_H0038"
        Sel1 = Sel1 & ",tb1.H0041 as tb1_H0041"
        Sel1 = Sel1 & ",tb1.H0042 as tb1_H0042"
        Sel1 = Sel1 & ",tb1.H0043 as tb1_H0043"
        Sel1 = Sel1 & ",tb1.H0044 as tb1_H0044"
        Sel1 = Sel1 & ",tb1.H0045 as tb1_H0045"
        Sel1 = Sel1 & ",tb1.H0046 as tb1_H0046"
        Sel1 = Sel1 & ",tb1.H0047 as tb1_H0047"
        Sel1 = Sel1 & ",tb1.H0048 as tb1_H0048"
        Sel1 = Sel1 & ",tb1.H0051 as tb1_H0051"
        Sel1 = Sel1 & ",tb1.H0052 as tb1_H0052"
        Sel1 = Sel1 & ",tb1.H0053 as tb1_H0053"
        Sel1 = Sel1 & ",tb1.H0054 as tb1_H0054"
        Sel1 = Sel1 & ",tb1.H0055 as tb1_H0055"
        Sel1 = Sel1 & ",tb1.H0056 as tb1_H0056"
        Sel1 = Sel1 & ",tb1.H0057 as tb1_H0057"
        Sel1 = Sel1 & ",tb1.H0058 as tb1_H0058"
        Sel1 = Sel1 & ",tb1.H0061 as tb1_H0061"
        Sel1 = Sel1 & ",tb1.H0062 as tb1_H0062"
        Sel1 = Sel1 & ",tb1.H0071 as tb1_H0071"
        Sel1 = Sel1 & ",tb1.H0072 as tb1_H0072"
        Sel1 = Sel1 & ",tb1.H0073 as tb1_H0073"
        Sel1 = Sel1 & ",tb1.H0074 as tb1_H0074"
        Sel1 = Sel1 & ",tb1.H0075 as tb1_H0075"
        Sel1 = Sel1 & ",tb1.H0077 as tb1_H0077"
        Sel1 = Sel1 & ",tb1.H0078 as tb1_H0078"
        Sel1 = Sel1 & ",tb1.H0081 as tb1_H0081"
        Sel1 = Sel1 & ",tb1.H0082 as tb1_H0082"
        Sel1 = Sel1 & ",tb1.H0083 as tb1_H0083"
        Sel1 = Sel1 & ",tb1.H0084 as tb1_H0084"
        Sel1 = Sel1 & ",tb1.H0085 as tb1_H0085"
        Sel1 = Sel1 & ",tb1.H0087 as tb1_H0087"
        Sel1 = Sel1 & ",tb1.H0088 as tb1_H0088"
        Sel1 = Sel1 & ",tb1.H0091 as tb1_H0091"
        Sel1 = Sel1 & ",tb1.H0092 as tb1_H0092"
        Sel1 = Sel1 & ",tb1.H0093 as tb1_H0093"
        Sel1 = Sel1 & ",tb1.H0094 as tb1_H0094"
        Sel1 = Sel1 & ",tb1.H0095 as tb1_H0095"
        Sel1 = Sel1 & ",tb1.H0097 as tb1_H0097"
        Sel1 = Sel1 & ",tb1.H0098 as tb1_H0098"
        Sel1 = Sel1 & ",tb1.H0101 as tb1_H0101"
        Sel1 = Sel1 & ",tb1.H0102 as tb1_H0102"
        Sel1 = Sel1 & ",tb1.H0103 as tb1_H0103"
        Sel1 = Sel1 & ",tb1.H0104 as tb1_H0104"
        Sel1 = Sel1 & ",tb1.H0105 as tb1_H0105"
        Sel1 = Sel1 & ",tb1.H0107 as tb1_H0107"
        Sel1 = Sel1 & ",tb1.H0108 as tb1_H0108"
        Sel1 = Sel1 & ",tb1.H0111 as tb1_H0111"
        Sel1 = Sel1 & ",tb1.H0112 as tb1_H0112"
        Sel1 = Sel1 & ",tb1.H0113 as tb1_H0113"
        Sel1 = Sel1 & ",tb1.H0114 as tb1_H0114"
        Sel1 = Sel1 & ",tb1.H0115 as tb1_H0115"
        Sel1 = Sel1 & ",tb1.H0117 as tb1_H0117"
        Sel1 = Sel1 & ",tb1.H0118 as tb1_H0118"
        Sel1 = Sel1 & ",tb1.H0121 as tb1_H0121"
        Sel1 = Sel1 & ",tb1.H0122 as tb1_H0122"
        Sel1 = Sel1 & ",tb1.H0131 as tb1_H0131"
        Sel1 = Sel1 & ",tb1.H0132 as tb1_H0132"
        Sel1 = Sel1 & ",tb1.H0133 as tb1_H0133"
        Sel1 = Sel1 & ",tb1.H0134 as tb1_H0134"
        Sel1 = Sel1 & ",tb1.H0135 as tb1_H0135"
        Sel1 = Sel1 & ",tb1.H0136 as tb1_H0136"
        Sel1 = Sel1 & ",tb1.H0137 as tb1_H0137"
        Sel1 = Sel1 & ",tb1.H0138 as tb1_H0138"
        Sel1 = Sel1 & ",tb1.H0141 as tb1_H0141"
        Sel1 = Sel1 & ",tb1.H0142 as tb1_H0142"
        Sel1 = Sel1 & ",tb1.H0143 as tb1_H0143"
        Sel1 = Sel1 & ",tb1.H0144 as tb1_H0144"
        Sel1 = Sel1 & ",tb1.H0145 as tb1_H0145"
        Sel1 = Sel1 & ",tb1.H0146 as tb1_H0146"
        Sel1 = Sel1 & ",tb1.H0147 as tb1_H0147"
        Sel1 = Sel1 & ",tb1.H0148 as tb1_H0148"
        Sel1 = Sel1 & ",tb1.H0151 as tb1_H0151"
        Sel1 = Sel1 & ",tb1.H0152 as tb1_H0152"
        Sel1 = Sel1 & ",tb1.H0161 as tb1_H0161"
        Sel1 = Sel1 & ",tb1.H0162 as tb1_H0162"
        Sel1 = Sel1 & ",tb1.H0163 as tb1_H0163"
        Sel1 = Sel1 & ",tb1.H0164 as tb1_H0164"
        Sel1 = Sel1 & ",tb1.H0165 as tb1_H0165"
        Sel1 = Sel1 & ",tb1.H0166 as tb1_H0166"
        Sel1 = Sel1 & ",tb1.H0167 as tb1_H0167"
        Sel1 = Sel1 & ",tb1.H0168 as tb1_H0168"
        Sel1 = Sel1 & ",tb1.H0171 as tb1_H0171"
        Sel1 = Sel1 & ",tb1.H0172 as tb1_H0172"
        Sel1 = Sel1 & ",tb1.H0173 as tb1_H0173"
        Sel1 = Sel1 & ",tb1.H0174 as tb1_H0174"
        Sel1 = Sel1 & ",tb1.H0175 as tb1_H0175"
        Sel1 = Sel1 & ",tb1.H0176 as tb1_H0176"
        Sel1 = Sel1 & ",tb1.H0177 as tb1_H0177"
        Sel1 = Sel1 & ",tb1.H0178 as tb1_H0178"
        Sel1 = Sel1 & ",tb1.H0181 as tb1_H0181"
        Sel1 = Sel1 & ",tb1.H0182 as tb1_H0182"
        Sel1 = Sel1 & ",tb1.H0191 as tb1_H0191"
        Sel1 = Sel1 & ",tb1.H0192 as tb1_H0192"
        Sel1 = Sel1 & ",tb1.H0193 as tb1_H0193"
        Sel1 = Sel1 & ",tb1.H0001 as tb1_H0001"
        Sel1 = Sel1 & ",tb1.H0063 as tb1_H0063"
        Sel1 = Sel1 & ",tb1.H0123 as tb1_H0123"

        ' Adds four constant columns built from gﾈﾝﾄﾞ two years before, one year before, the same
        ' year and one year after. Each value is cm.GetWareki's text with all spaces removed,
        ' placed in single quotes, and it is the same on every row.
        Sel1 = Sel1 & ",'" & cm.GetWareki((DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        Sel1 = Sel1 & ",'" & cm.GetWareki((DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        Sel1 = Sel1 & ",'" & cm.GetWareki((gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        Sel1 = Sel1 & ",'" & cm.GetWareki((DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"

        Sel2 = ", hm1.TNM as hm1_TNM"
        Sel2 = Sel2 & ", hm1.HNM as hm1_HNM"
        Sel2 = Sel2 & ", tm1.TNM as tm1_TNM"
        ' Prints oldhcd when it is greater than zero and hcd otherwise, as three digits with
        ' leading zeros; 'FM' drops the padding to_char adds for the sign. For example, oldhcd 0
        ' and hcd 7 give '007', and oldhcd 45 gives '045'.
        Sel2 = Sel2 & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        Sel2 = Sel2 & ", jm1.印刷F as jm1_印刷F"
        Sel2 = Sel2 & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Time as 24-hour text, for example 14:05:09.
        Sel2 = Sel2 & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        Sel2 = Sel2 & ", gm1.GENGO as gm1_GENGO"
        Sel2 = Sel2 & ", gm1.SDATE as gm1_SDATE"
        Sel2 = Sel2 & ", gm2.GENGO as gm2_GENGO"
        Sel2 = Sel2 & ", gm2.SDATE as gm2_SDATE"
        Sel2 = Sel2 & ", gm3.GENGO as gm3_GENGO"
        Sel2 = Sel2 & ", gm3.SDATE as gm3_SDATE"
        '帳票出力年月確定
        Dim stuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), (DateAdd("m", -2, gﾈﾝｹﾞﾂ)))

        ' The date is turned into text by implicit conversion under the current culture, unlike
        ' the yyyyMMdd form used in the GENGO joins.
        Sel2 = Sel2 & ",'" & stuki & "' as stuki"


        Sel3 = " from HENY0912 as tb1"

        ' These are left joins, so tb1 rows with no matching master row are kept, and the master
        ' columns for those rows are null.
        Sel3 = Sel3 & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        Sel3 = Sel3 & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only 状況F rows with DIV 'H' for the same NENDO, TCD and HCD are joined.
        Sel3 = Sel3 & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' The Date is compared with the literal converted to Date; only when gﾈﾝﾄﾞ is exactly
        ' 2019/01/01 does gm1 look up the date five months later, 2019/06/01.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' Picks the GENGO row whose SDATE to EDATE range contains the date. This relies on
            ' yyyyMMdd strings sorting in the same order as dates. If ranges overlap, each tb1 row
            ' is repeated once for every match.
            Sel3 = Sel3 & " left join GENGO as gm1 on gm1.SDATE <= '" & (DateAdd("M", 5, gﾈﾝﾄﾞ)).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & (DateAdd("M", 5, gﾈﾝﾄﾞ)).ToString("yyyyMMdd") & "'"
        Else
            Sel3 = Sel3 & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' The same range lookup for gﾈﾝｹﾞﾂ (gm2) and for stuki (gm3).
        Sel3 = Sel3 & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        Sel3 = Sel3 & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' gﾈﾝﾄﾞ is embedded by its default string conversion, so NENDO must match that text form.
        Sel3 = Sel3 & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        Sel3 = Sel3 & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "

        ' When gikbn1 is 0, only the HCD taken from the session is kept. When it is 1, every HCD
        ' whose 保険者マスタ row has SEL = 1 is kept. Any other value matches no rows.
        Sel3 = Sel3 & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        Sel3 = Sel3 & " and   " & gikbn1.ToString & " = 0) or"
        ' This scalar subquery must find at most one 保険者マスタ row per TCD and HCD pair, or the query
        ' fails.
        Sel3 = Sel3 & " ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) "
        Sel3 = Sel3 & " = 1 "
        ' 001 is the number 1, so HCD is kept between 1 and 887 in both branches; a session HCD of
        ' 999 therefore returns no rows.
        Sel3 = Sel3 & " and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 001 and 887"

        ' The report receives its rows in ascending HCD order.
        Sel3 = Sel3 + " ORDER BY tb1.hcd "
        Sel3 = Sel3 + ";"

        Sql_Select_Set = Sel1 & Sel2 & Sel3

    End Function

    ''' <summary>
    ''' Shows pMsg1 and pMsg2 on two lines of a browser alert by writing a script block into the
    ''' page output.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        '---------------------------------------------------------------------------------------------------
        '     　　処理概要       : メッセージ出力
        '     　　引數('pMsg1'     : Msgbox(表題)
        '     　　'pMsg2')     : Msgbox内容
        '---------------------------------------------------------------------------------------------------
        'Msgbox作成
        Dim msg As String
        msg = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and backslashes so the messages stay inside the
        ' single-quoted literal. The "\n" is written as the two characters backslash and n, which
        ' JavaScript reads as a line break.
        msg += "alert('" & HttpUtility.JavaScriptStringEncode(pMsg1) + "\n" + HttpUtility.JavaScriptStringEncode(pMsg2) + "');"
        msg += "<" & "/script>"


        'Msgboxの表示
        Response.Write(msg)
    End Sub

End Class
