' Builds a report query from the parameters stored in the session, runs it over ODBC, and returns
' the first result table as a PDF rendered from a local RDLC report. Page_Load copies the session
' values into fields, and Sql_Select_Set reads those fields to build the SQL, so the copy must
' happen first. A missing session redirects to login before any query runs. Errors other than the
' thread abort raised by Response.End are shown in the browser through JMsgBox, and the Finally
' block always disconnects and disposes.
Imports System.Data


Public Class H07B印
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

    Dim gchkkey As String
    Dim gupdchk(8) As String

    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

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

        ' The key is the year of gﾈﾝﾄﾞ, then the year and month of gﾈﾝｹﾞﾂ, a two-digit TCD, a
        ' three-digit HCD and a two-digit gdiv. For example, 2023, 2023-06, 5, 12 and 1 give
        ' "20232023060501201".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        'ﾃﾞｰﾀセット-----------------------------------------------------------------
        Dim appPath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")
        Dim odbc As OdbcDbIf
        Dim ds As New DataSet("DataSet1")
        Dim rds As Microsoft.Reporting.WebForms.ReportDataSource
        Dim SQLStr As String

        odbc = New OdbcDbIf
        rds = New Microsoft.Reporting.WebForms.ReportDataSource
        SQLStr = Sql_Select_Set()

        Try

            odbc.Connect("kokuho")

            ds = odbc.ExecuteSql3(SQLStr, -1)

            'レポートビューアの設定   
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = appPath & "H07B印.rdlc"
            ' This name must match the dataset name declared inside the .rdlc file, or rendering
            ' finds no data.
            rds.Name = "DataSet1"
            rds.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds)

            Dim byteViewer As Byte()
            byteViewer = ReportViewer1.LocalReport.Render("PDF")
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(byteViewer)
            ' Response.End raises a ThreadAbortException. The empty Catch below swallows it so
            ' that a successful download is not reported as an error, and Finally still runs.
            Response.End()

        Catch ex As System.Threading.ThreadAbortException

        Catch ex As Exception

            JMsgBox("Page_Load", ex.Message)

        Finally
            'データセットの解放
            odbc.Disconnect()
            ds.Dispose()
            rds = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Only rows of HENY08002 for gﾈﾝﾄﾞ and the session TCD with HCD 1–299 are selected. Each row
    ''' also carries master names, status and era rows, and four era labels for the years gﾈﾝﾄﾞ−2
    ''' through gﾈﾝﾄﾞ+1 as literal columns.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim SQLStr As String = ""

        SQLStr = "select "
        SQLStr = SQLStr & " tb1.NENDO as tb1_NENDO"
        SQLStr = SQLStr & ",tb1.TCD as tb1_TCD"
        SQLStr = SQLStr & ",tb1.HCD as tb1_HCD"
        SQLStr = SQLStr & ",tb1.H5211 as tb1_H5211"
        SQLStr = SQLStr & ",tb1.H5214 as tb1_H5214"
        SQLStr = SQLStr & ",tb1.H5241 as tb1_H5241"
        SQLStr = SQLStr & ",tb1.H5244 as tb1_H5244"
        SQLStr = SQLStr & ",tb1.H5272 as tb1_H5272"
        SQLStr = SQLStr & ",tb1.H5301 as tb1_H5301"
        SQLStr = SQLStr & ",tb1.H5303 as tb1_H5303"
        SQLStr = SQLStr & ",tb1.H5311 as tb1_H5311"
        SQLStr = SQLStr & ",tb1.H5313 as tb1_H5313"
        SQLStr = SQLStr & ",tb1.H5252 as tb1_H5252"
        SQLStr = SQLStr & ",tb1.H5302 as tb1_H5302"
        SQLStr = SQLStr & ",tb1.H5312 as tb1_H5312"
        SQLStr = SQLStr & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -2, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki02"
        SQLStr = SQLStr & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", -1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki01"
        SQLStr = SQLStr & ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        SQLStr = SQLStr & ",'" & cm.GetWareki(CStr(DateAdd("yyyy", 1, gﾈﾝﾄﾞ))).Replace(" ", "") & "' as Wareki1"

        SQLStr = SQLStr & ", hm1.TNM as hm1_TNM"
        SQLStr = SQLStr & ", hm1.HNM as hm1_HNM"
        SQLStr = SQLStr & ", tm1.TNM as tm1_TNM"
        ' When oldhcd is positive it is shown instead of hcd, padded to three digits. For example,
        ' oldhcd 0 and hcd 7 give "007".
        SQLStr = SQLStr & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        SQLStr = SQLStr & ", jm1.印刷F as jm1_印刷F"
        SQLStr = SQLStr & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        SQLStr = SQLStr & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        SQLStr = SQLStr & ", gm1.GENGO as gm1_GENGO"
        SQLStr = SQLStr & ", gm1.SDATE as gm1_SDATE"

        SQLStr = SQLStr & ", gm2.GENGO as gm2_GENGO"
        SQLStr = SQLStr & ", gm2.SDATE as gm2_SDATE"

        SQLStr = SQLStr & ", gm3.GENGO as gm3_GENGO"
        SQLStr = SQLStr & ", gm3.SDATE as gm3_SDATE"


        ' And binds tighter than Or, so HCD 1–299, 0 or 999 steps back three months and any other
        ' value steps back two. With gﾈﾝｹﾞﾂ 2023-06-01, HCD 12 gives 2023-03-01 and HCD 300 gives
        ' 2023-04-01.
        Dim stuki As Date = CDate(IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)))
        ' The date is embedded through the default Date-to-String conversion, so its text follows
        ' the current culture.
        SQLStr = SQLStr & ",'" & stuki & "' as stuki"


        SQLStr = SQLStr & " from HENY08002 as tb1"
        SQLStr = SQLStr & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        SQLStr = SQLStr & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        SQLStr = SQLStr & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' Each GENGO join keeps the row whose SDATE–EDATE range contains the date. The comparison
        ' is between yyyyMMdd strings, so it relies on the columns using the same format.
        SQLStr = SQLStr & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        SQLStr = SQLStr & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        SQLStr = SQLStr & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"


        ' When gikbn1 is 0, only the session HCD is kept. When it is 1, every HCD whose master SEL
        ' is 1 is kept. Any other gikbn1 value matches no rows.
        SQLStr = SQLStr & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                        & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " _
                        & gikbn1.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " _
                        & " = 1  and   " & gikbn1.ToString() & "= 1))  and  tb1.HCD between 001 and 299"

        SQLStr = SQLStr & " ORDER BY tb1.hcd "

        SQLStr = SQLStr & ";"

        Return SQLStr
    End Function
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim Msg As String = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes and line breaks so each message fits inside the
        ' single-quoted alert string. The literal \n becomes a JavaScript newline between the two
        ' parts.
        Msg += "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        Msg += "<" & "/script>"
        Response.Write(Msg)
    End Sub

End Class
