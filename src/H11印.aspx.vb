' Produces a PDF report of per-insurer rows from HENY12 for the session's prefecture and fiscal
' year. Page_Load restores the session parameter structure into page fields, Sql_Select_Set builds
' one query from them with insurer, prefecture, status and era joins, and the first result table
' is bound to H11印.rdlc, rendered to PDF and written as the entire response. The fields must be
' filled before Sql_Select_Set runs, since every literal in the query comes from them.
Imports Microsoft.Reporting.WebForms
Public Class H11印
    Inherits System.Web.UI.Page

    'セッション情報
    Dim guserid As String                   'ユーザーＩＤ

    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer         '登録団体（全国は999）
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer             '保険者（全保険者は999）
    Dim gﾈﾝｹﾞﾂ As Date                      '処理年月
    Dim gﾈﾝﾄﾞ As Date                      '処理年度
    Dim gdiv As Integer                     '可変パラメータ 
    Dim gmenu As String                     'メニュー名
    Dim gikbn1 As Integer                   'インポート区分（H22高額）
    Dim gikbn2 As Integer                   'インポート区分（オンライン資格・レセプト）
    Dim gikbn3 As Integer                   'インポート区分（統合）
    Dim gskbn1 As String                    '処理区分（H22高額）
    Dim gskbn2 As String                    '処理区分（オンライン資格・レセプト）
    Dim gskbn3 As String                    '処理区分（統合）
    Dim gchkkey As String                   'チェックキー

    '6／9　追加
    Dim gupdchk(8) As String
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Session("Param") Is Nothing Then
            ' Redirect with only a URL ends the response via ThreadAbortException, so a timed-out
            ' session never reaches the query below.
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

        ' Fixed-width key: the year of gﾈﾝﾄﾞ, the year and month of gﾈﾝｹﾞﾂ, then the three codes
        ' padded to two, three and two digits.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")


        Dim sPath As String
        sPath = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/") 'アプリケーション ルートのフルパス，C:\Program Files\Microsoft IIS SDK\Promo\

        Dim headerTable As New OdbcDbIf
        Dim dsSagaku As New DataSet("DataSet1")
        Dim headerdatasource As New ReportDataSource()
        Dim selsql As String


        selsql = Sql_Select_Set()

        Try
            headerTable.Connect("kokuho")
            ' Replaces the DataSet created above; only Tables(0) is bound, under the name the
            ' report definition expects.
            dsSagaku = headerTable.ExecuteSql3(selsql, -1)

            ' Reset drops any earlier report definition and data sources, so DataSet1 is the only
            ' source.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = sPath & "H11印.rdlc"
            headerdatasource.Name = "DataSet1"


            headerdatasource.Value = dsSagaku.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(headerdatasource)

            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)

            ' End raises ThreadAbortException, which the empty Catch absorbs so no alert script is
            ' appended to the PDF; Finally still disconnects and disposes.
            Response.End()
        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception
            Call JMsgBox("Page_Load", ex.Message)

        Finally
            headerTable.Disconnect()
            dsSagaku.Dispose()
            headerdatasource = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Every parameter is written into the text as a literal; the aliases are the field names the
    ''' report binds to.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim txt As String
        txt = ""

        txt = "select "

        txt = txt & " tb1.H0011 as tb1_H0011"
        txt = txt & ",tb1.H0021 as tb1_H0021"
        txt = txt & ",tb1.H0031 as tb1_H0031"
        txt = txt & ",tb1.H0041 as tb1_H0041"
        txt = txt & ",tb1.H0042 as tb1_H0042"
        txt = txt & ",tb1.H0051 as tb1_H0051"
        txt = txt & ",tb1.H0052 as tb1_H0052"
        txt = txt & ",tb1.H0061 as tb1_H0061"
        txt = txt & ",tb1.H0062 as tb1_H0062"
        txt = txt & ",tb1.H0171 as tb1_H0171"
        txt = txt & ",tb1.H0172 as tb1_H0172"
        txt = txt & ",tb1.NENDO as tb1_NENDO"
        txt = txt & ",tb1.TCD as tb1_TCD"
        txt = txt & ",tb1.HCD as tb1_HCD"
        txt = txt & ",tb1.H0091 as tb1_H0091"
        txt = txt & ",tb1.H0092 as tb1_H0092"
        txt = txt & ",tb1.H0121 as tb1_H0121"
        txt = txt & ",tb1.H0122 as tb1_H0122"
        txt = txt & ",tb1.H0131 as tb1_H0131"
        txt = txt & ",tb1.H0132 as tb1_H0132"
        txt = txt & ",tb1.H0141 as tb1_H0141"
        txt = txt & ",tb1.H0142 as tb1_H0142"
        txt = txt & ",tb1.H0151 as tb1_H0151"
        txt = txt & ",tb1.H0152 as tb1_H0152"
        txt = txt & ",tb1.H0301 as tb1_H0301"
        txt = txt & ",tb1.H0302 as tb1_H0302"


        '和暦名称付加項目　2021/03/01
        If gﾈﾝﾄﾞ = "2021/01/01" Then
            txt = txt & ",'令和1' as Wareki02"
        Else
            txt = txt & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        End If

        If gﾈﾝﾄﾞ = "2020/01/01" Then
            txt = txt & ",'令和1' as Wareki01"
        Else
            txt = txt & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        End If

        If gﾈﾝﾄﾞ = "2019/01/01" Then
            txt = txt & ",'令和1' as Wareki"
        Else
            txt = txt & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        End If

        If gﾈﾝﾄﾞ = "2018/01/01" Then
            txt = txt & ",'令和1' as Wareki1"
        Else
            txt = txt & ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        End If


        txt = txt & ", hm1.TNM as hm1_TNM"
        txt = txt & ", hm1.HNM as hm1_HNM"
        txt = txt & ", tm1.TNM as tm1_TNM"

        ' A positive oldhcd is shown instead of hcd, zero-padded to three digits, so 7 appears as
        ' 007.
        txt = txt & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"


        ' Status columns come from the 状況F row matched on year, prefecture, insurer and DIV 'H'.
        ' The left join keeps insurers that have no such row, with nulls. ﾁｪｯｸ時間 is formatted as
        ' 24-hour text.
        txt = txt & ", jm1.印刷F as jm1_印刷F"
        txt = txt & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        txt = txt & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        txt = txt & ", gm1.GENGO as gm1_GENGO"
        txt = txt & ", gm1.SDATE as gm1_SDATE"
        txt = txt & ", gm2.GENGO as gm2_GENGO"
        txt = txt & ", gm2.SDATE as gm2_SDATE"
        txt = txt & ", gm3.GENGO as gm3_GENGO"
        txt = txt & ", gm3.SDATE as gm3_SDATE"


        Dim Wstuki As Date                                                                                                          '拡張1F出力
        ' Codes 1 to 299, 0 and 999 move back three months, others two. The result feeds stuki as
        ' default Date text and the gm3 era lookup as yyyyMMdd.
        Wstuki = IIf(((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999), DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        txt = txt & ",'" & Wstuki & "' as stuki"


        txt = txt & " from HENY12 as tb1"
        txt = txt & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        txt = txt & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        txt = txt & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' GENGO rows are matched by the SDATE to EDATE range that holds the day, compared as
        ' yyyyMMdd strings, which order like dates. For this fiscal year alone, gm1 uses the day
        ' five months after gﾈﾝﾄﾞ.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '平成31年度のみ対応
            txt = txt & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", +5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", +5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            txt = txt & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        txt = txt & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        txt = txt & " left join GENGO as gm3 on gm3.SDATE <= '" & Wstuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & Wstuki.ToString("yyyyMMdd") & "'"

        txt = txt & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        txt = txt & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' gikbn1 is written in as a constant, so the database picks the branch: 0 selects only the
        ' row for gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 selects every insurer whose 保険者マスタ SEL is 1, and any other value
        ' selects nothing. Either way HCD must lie between 1 and 299, so gikbn1 0 with
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ 999 returns no rows.
        txt = txt & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0)"
        txt = txt & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 001 and 299"

        ' When several insurers are selected, rows come out in insurer-code order.
        txt = txt & " ORDER BY tb1.hcd "
        txt = txt & ";"

        Return txt

    End Function

    ''' <summary>
    ''' Messages are JavaScript-escaped, so quotes or line breaks in them cannot end the alert
    ''' string; \n separates the two on screen.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim Msg As String
        Msg = "<script language=javascript>"
        Msg = Msg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        Msg = Msg & "</script>"

        Response.Write(Msg)

    End Sub

End Class
