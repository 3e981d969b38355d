' Produces a PDF report for one fiscal year and one prefecture/insurer selection, and streams it
' back as the HTTP response. Page_Load reads the parameter structure from session into the page
' fields. Sql_Select_Set then turns those fields into a single SELECT that joins two yearly data
' tables with master, status and era tables. The first result table is bound as DataSet1 to the
' local report H07AZ印.rdlc, rendered to PDF bytes and written out. The SQL text is built from the
' fields, so Sql_Select_Set must only run after Page_Load has filled them.
Imports System.Data.Odbc

Public Class H07AZ印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Request-scoped copies of the session parameters. A new page instance is created for every
    ''' request, so Page_Load refills them each time before the SQL is built.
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
    Dim gupdchk(8) As String

    ''' <summary>
    ''' Only GetWareki is called on this helper, to produce the era label columns for the query. pm
    ''' starts empty and is replaced by the session's structure in Page_Load.
    ''' </summary>
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct


    ''' <summary>
    ''' Handles every request the same way, with no postback branch. It checks the session, builds
    ''' and runs the query, renders the report and ends the response, so on success the page emits
    ''' no markup of its own.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Without the session parameters nothing can be queried, so the user is sent to the login
        ' page with a timeout flag. Response.Redirect with its default arguments ends the
        ' response, so the lines below do not run in that case.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' The cast raises InvalidCastException if the session entry holds some other type.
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

        ' Concatenates fixed-width parts: four-digit fiscal year, six-digit year and month,
        ' two-digit prefecture, three-digit insurer and two-digit division, 17 characters in all.
        ' For example, prefecture 7, insurer 5 and division 1 contribute "07", "005" and "01". A
        ' number wider than its width is not truncated, so the key then grows longer.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & _
                  gﾈﾝｹﾞﾂ.ToString("yyyyMM") & _
                  gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & _
                  gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & _
                  gdiv.ToString("d2")

        ' Physical folder of the application root; the .rdlc file is looked up directly in it.
        Dim rptpath As String = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath & "/")

        Dim odb As New OdbcDbIf
        Dim ds1 As New System.Data.DataSet("DataSet1")
        Dim reportDataSource As New Microsoft.Reporting.WebForms.ReportDataSource

        ' Built before the connection opens, from the fields just copied above.
        Dim sSql As String = Sql_Select_Set()

        Try
            '接続開始
            odb.Connect("kokuho")
            ' Only the first table of the returned DataSet is handed to the report.
            ds1 = odb.ExecuteSql3(sSql, -1)

            ' Reset clears any earlier report definition and data sources on the viewer before the
            ' path and data source are set.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = rptpath & "H07AZ印.rdlc"

            ' This name must equal the dataset name declared inside the .rdlc, or the report
            ' cannot find its data.
            reportDataSource.Name = "DataSet1"
            reportDataSource.Value = ds1.Tables(0)

            ReportViewer1.LocalReport.DataSources.Add(reportDataSource)

            ' Renders the whole report to PDF with default device settings. The out parameters for
            ' MIME type, encoding, extension, stream ids and warnings are not kept.
            Dim bytes As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

            '拡張子　MIMEの指定
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytes)
            ' Response.End stops the request by raising ThreadAbortException. The empty handler
            ' for that type keeps it away from the general handler, so a successful download is
            ' not followed by an alert, and Finally still disconnects.
            Response.End()

            ds1.Dispose()

            reportDataSource = Nothing

        Catch ex2 As System.Threading.ThreadAbortException
        Catch ex As Exception
            ' Any other failure, whether connecting, querying or rendering, is written into the
            ' response as an alert headed with this method's name.
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs on success, on failure and on the abort from Response.End alike.
            odb.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Returns one SELECT statement whose literal values come from the page fields, so it depends
    ''' on Page_Load having set them. Each output column carries an alias, mostly the source column
    ''' prefixed with tb1_, tb2_ or its join alias. The report's fields bind to these aliases, so
    ''' renaming one here means changing the .rdlc as well.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim sRtn As String = ""

        sRtn = "select "
        sRtn &= " tb1.NENDO as tb1_NENDO"
        sRtn &= ",tb1.TCD as tb1_TCD"
        sRtn &= ",tb1.HCD as tb1_HCD"

        ' Formats H0013 as an era date: era name, then calendar year minus the era start year
        ' parsed from SDATE plus one, then month and day without leading zeros, followed by 年, 月
        ' and 日. For a date in the third calendar year of an era, the year part is 3. gg1 is the
        ' era row whose range contains H0013; if none matches, its columns are null.
        sRtn &= ", (gg1.GENGO || to_number(to_char(tb1.H0013,'YYYY'),'9999') - to_number(gg1.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0013,'MM'),'99') || '月' || to_number(to_char(tb1.H0013,'DD'),'99') || '日') AS tb1_H0013"

        sRtn &= ",tb1.H2201 as tb1_H2201"
        sRtn &= ",tb1.H2203 as tb1_H2203"
        sRtn &= ",tb1.H2204 as tb1_H2204"
        sRtn &= ",tb1.H2208 as tb1_H2208"
        sRtn &= ",tb1.H2207 as tb1_H2207"

        ' Same era formatting for H0020, using gg2, the era row matched to that date.
        sRtn &= ", (gg2.GENGO || to_number(to_char(tb1.H0020,'YYYY'),'9999') - to_number(gg2.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0020,'MM'),'99') || '月' || to_number(to_char(tb1.H0020,'DD'),'99') || '日') AS tb1_H0020"
        sRtn &= ",tb1.H2209 as tb1_H2209"

        ' Each block here and in the tb2 list below holds one column family with suffixes 01
        ' through 15. The report reads them by alias, so their position in the list does not
        ' matter.
        sRtn &= ",tb1.H204001 as tb1_H204001"
        sRtn &= ",tb1.H204002 as tb1_H204002"
        sRtn &= ",tb1.H204003 as tb1_H204003"
        sRtn &= ",tb1.H204004 as tb1_H204004"
        sRtn &= ",tb1.H204005 as tb1_H204005"
        sRtn &= ",tb1.H204006 as tb1_H204006"
        sRtn &= ",tb1.H204007 as tb1_H204007"
        sRtn &= ",tb1.H204008 as tb1_H204008"
        sRtn &= ",tb1.H204009 as tb1_H204009"
        sRtn &= ",tb1.H204010 as tb1_H204010"
        sRtn &= ",tb1.H204011 as tb1_H204011"
        sRtn &= ",tb1.H204012 as tb1_H204012"
        sRtn &= ",tb1.H204013 as tb1_H204013"
        sRtn &= ",tb1.H204014 as tb1_H204014"
        sRtn &= ",tb1.H204015 as tb1_H204015"

        sRtn &= ",tb1.H204101 as tb1_H204101"
        sRtn &= ",tb1.H204102 as tb1_H204102"
        sRtn &= ",tb1.H204103 as tb1_H204103"
        sRtn &= ",tb1.H204104 as tb1_H204104"
        sRtn &= ",tb1.H204105 as tb1_H204105"
        sRtn &= ",tb1.H204106 as tb1_H204106"
        sRtn &= ",tb1.H204107 as tb1_H204107"
        sRtn &= ",tb1.H204108 as tb1_H204108"
        sRtn &= ",tb1.H204109 as tb1_H204109"
        sRtn &= ",tb1.H204110 as tb1_H204110"
        sRtn &= ",tb1.H204111 as tb1_H204111"
        sRtn &= ",tb1.H204112 as tb1_H204112"
        sRtn &= ",tb1.H204113 as tb1_H204113"
        sRtn &= ",tb1.H204114 as tb1_H204114"
        sRtn &= ",tb1.H204115 as tb1_H204115"

        sRtn &= ",tb1.H204301 as tb1_H204301"
        sRtn &= ",tb1.H204302 as tb1_H204302"
        sRtn &= ",tb1.H204303 as tb1_H204303"
        sRtn &= ",tb1.H204304 as tb1_H204304"
        sRtn &= ",tb1.H204305 as tb1_H204305"
        sRtn &= ",tb1.H204306 as tb1_H204306"
        sRtn &= ",tb1.H204307 as tb1_H204307"
        sRtn &= ",tb1.H204308 as tb1_H204308"
        sRtn &= ",tb1.H204309 as tb1_H204309"
        sRtn &= ",tb1.H204310 as tb1_H204310"
        sRtn &= ",tb1.H204311 as tb1_H204311"
        sRtn &= ",tb1.H204312 as tb1_H204312"
        sRtn &= ",tb1.H204313 as tb1_H204313"
        sRtn &= ",tb1.H204314 as tb1_H204314"
        sRtn &= ",tb1.H204315 as tb1_H204315"

        sRtn &= ",tb1.H204401 as tb1_H204401"
        sRtn &= ",tb1.H204402 as tb1_H204402"
        sRtn &= ",tb1.H204403 as tb1_H204403"
        sRtn &= ",tb1.H204404 as tb1_H204404"
        sRtn &= ",tb1.H204405 as tb1_H204405"
        sRtn &= ",tb1.H204406 as tb1_H204406"
        sRtn &= ",tb1.H204407 as tb1_H204407"
        sRtn &= ",tb1.H204408 as tb1_H204408"
        sRtn &= ",tb1.H204409 as tb1_H204409"
        sRtn &= ",tb1.H204410 as tb1_H204410"
        sRtn &= ",tb1.H204411 as tb1_H204411"
        sRtn &= ",tb1.H204412 as tb1_H204412"
        sRtn &= ",tb1.H204413 as tb1_H204413"
        sRtn &= ",tb1.H204414 as tb1_H204414"
        sRtn &= ",tb1.H204415 as tb1_H204415"

        sRtn &= ",tb1.H204801 as tb1_H204801"
        sRtn &= ",tb1.H204802 as tb1_H204802"
        sRtn &= ",tb1.H204803 as tb1_H204803"
        sRtn &= ",tb1.H204804 as tb1_H204804"
        sRtn &= ",tb1.H204805 as tb1_H204805"
        sRtn &= ",tb1.H204806 as tb1_H204806"
        sRtn &= ",tb1.H204807 as tb1_H204807"
        sRtn &= ",tb1.H204808 as tb1_H204808"
        sRtn &= ",tb1.H204809 as tb1_H204809"
        sRtn &= ",tb1.H204810 as tb1_H204810"
        sRtn &= ",tb1.H204811 as tb1_H204811"
        sRtn &= ",tb1.H204812 as tb1_H204812"
        sRtn &= ",tb1.H204813 as tb1_H204813"
        sRtn &= ",tb1.H204814 as tb1_H204814"
        sRtn &= ",tb1.H204815 as tb1_H204815"

        sRtn &= ",tb1.H204601 as tb1_H204601"
        sRtn &= ",tb1.H204602 as tb1_H204602"
        sRtn &= ",tb1.H204603 as tb1_H204603"
        sRtn &= ",tb1.H204604 as tb1_H204604"
        sRtn &= ",tb1.H204605 as tb1_H204605"
        sRtn &= ",tb1.H204606 as tb1_H204606"
        sRtn &= ",tb1.H204607 as tb1_H204607"
        sRtn &= ",tb1.H204608 as tb1_H204608"
        sRtn &= ",tb1.H204609 as tb1_H204609"
        sRtn &= ",tb1.H204610 as tb1_H204610"
        sRtn &= ",tb1.H204611 as tb1_H204611"
        sRtn &= ",tb1.H204612 as tb1_H204612"
        sRtn &= ",tb1.H204613 as tb1_H204613"
        sRtn &= ",tb1.H204614 as tb1_H204614"
        sRtn &= ",tb1.H204615 as tb1_H204615"

        sRtn &= ",tb1.H204701 as tb1_H204701"
        sRtn &= ",tb1.H204702 as tb1_H204702"
        sRtn &= ",tb1.H204703 as tb1_H204703"
        sRtn &= ",tb1.H204704 as tb1_H204704"
        sRtn &= ",tb1.H204705 as tb1_H204705"
        sRtn &= ",tb1.H204706 as tb1_H204706"
        sRtn &= ",tb1.H204707 as tb1_H204707"
        sRtn &= ",tb1.H204708 as tb1_H204708"
        sRtn &= ",tb1.H204709 as tb1_H204709"
        sRtn &= ",tb1.H204710 as tb1_H204710"
        sRtn &= ",tb1.H204711 as tb1_H204711"
        sRtn &= ",tb1.H204712 as tb1_H204712"
        sRtn &= ",tb1.H204713 as tb1_H204713"
        sRtn &= ",tb1.H204714 as tb1_H204714"
        sRtn &= ",tb1.H204715 as tb1_H204715"

        sRtn &= ",tb1.H204201 as tb1_H204201"
        sRtn &= ",tb1.H204202 as tb1_H204202"
        sRtn &= ",tb1.H204203 as tb1_H204203"
        sRtn &= ",tb1.H204204 as tb1_H204204"
        sRtn &= ",tb1.H204205 as tb1_H204205"
        sRtn &= ",tb1.H204206 as tb1_H204206"
        sRtn &= ",tb1.H204207 as tb1_H204207"
        sRtn &= ",tb1.H204208 as tb1_H204208"
        sRtn &= ",tb1.H204209 as tb1_H204209"
        sRtn &= ",tb1.H204210 as tb1_H204210"
        sRtn &= ",tb1.H204211 as tb1_H204211"
        sRtn &= ",tb1.H204212 as tb1_H204212"
        sRtn &= ",tb1.H204213 as tb1_H204213"
        sRtn &= ",tb1.H204214 as tb1_H204214"
        sRtn &= ",tb1.H204215 as tb1_H204215"

        sRtn &= ",tb1.H204901 as tb1_H204901"
        sRtn &= ",tb1.H204902 as tb1_H204902"
        sRtn &= ",tb1.H204903 as tb1_H204903"
        sRtn &= ",tb1.H204904 as tb1_H204904"
        sRtn &= ",tb1.H204905 as tb1_H204905"
        sRtn &= ",tb1.H204906 as tb1_H204906"
        sRtn &= ",tb1.H204907 as tb1_H204907"
        sRtn &= ",tb1.H204908 as tb1_H204908"
        sRtn &= ",tb1.H204909 as tb1_H204909"
        sRtn &= ",tb1.H204910 as tb1_H204910"
        sRtn &= ",tb1.H204911 as tb1_H204911"
        sRtn &= ",tb1.H204912 as tb1_H204912"
        sRtn &= ",tb1.H204913 as tb1_H204913"
        sRtn &= ",tb1.H204914 as tb1_H204914"
        sRtn &= ",tb1.H204915 as tb1_H204915"


        ' Columns from the second table, available through the inner join on NENDO, TCD and HCD
        ' below.
        sRtn &= ",tb2.H1201 as tb2_H1201"
        sRtn &= ",tb2.H1203 as tb2_H1203"
        sRtn &= ",tb2.H1204 as tb2_H1204"
        sRtn &= ",tb2.H1208 as tb2_H1208"
        sRtn &= ",tb2.H1209 as tb2_H1209"
        sRtn &= ",tb2.H1207 as tb2_H1207"

        sRtn &= ",tb2.H104001 as tb2_H104001"
        sRtn &= ",tb2.H104002 as tb2_H104002"
        sRtn &= ",tb2.H104003 as tb2_H104003"
        sRtn &= ",tb2.H104004 as tb2_H104004"
        sRtn &= ",tb2.H104005 as tb2_H104005"
        sRtn &= ",tb2.H104006 as tb2_H104006"
        sRtn &= ",tb2.H104007 as tb2_H104007"
        sRtn &= ",tb2.H104008 as tb2_H104008"
        sRtn &= ",tb2.H104009 as tb2_H104009"
        sRtn &= ",tb2.H104010 as tb2_H104010"
        sRtn &= ",tb2.H104011 as tb2_H104011"
        sRtn &= ",tb2.H104012 as tb2_H104012"
        sRtn &= ",tb2.H104013 as tb2_H104013"
        sRtn &= ",tb2.H104014 as tb2_H104014"
        sRtn &= ",tb2.H104015 as tb2_H104015"

        sRtn &= ",tb2.H104101 as tb2_H104101"
        sRtn &= ",tb2.H104102 as tb2_H104102"
        sRtn &= ",tb2.H104103 as tb2_H104103"
        sRtn &= ",tb2.H104104 as tb2_H104104"
        sRtn &= ",tb2.H104105 as tb2_H104105"
        sRtn &= ",tb2.H104106 as tb2_H104106"
        sRtn &= ",tb2.H104107 as tb2_H104107"
        sRtn &= ",tb2.H104108 as tb2_H104108"
        sRtn &= ",tb2.H104109 as tb2_H104109"
        sRtn &= ",tb2.H104110 as tb2_H104110"
        sRtn &= ",tb2.H104111 as tb2_H104111"
        sRtn &= ",tb2.H104112 as tb2_H104112"
        sRtn &= ",tb2.H104113 as tb2_H104113"
        sRtn &= ",tb2.H104114 as tb2_H104114"
        sRtn &= ",tb2.H104115 as tb2_H104115"

        sRtn &= ",tb2.H104201 as tb2_H104201"
        sRtn &= ",tb2.H104202 as tb2_H104202"
        sRtn &= ",tb2.H104203 as tb2_H104203"
        sRtn &= ",tb2.H104204 as tb2_H104204"
        sRtn &= ",tb2.H104205 as tb2_H104205"
        sRtn &= ",tb2.H104206 as tb2_H104206"
        sRtn &= ",tb2.H104207 as tb2_H104207"
        sRtn &= ",tb2.H104208 as tb2_H104208"
        sRtn &= ",tb2.H104209 as tb2_H104209"
        sRtn &= ",tb2.H104210 as tb2_H104210"
        sRtn &= ",tb2.H104211 as tb2_H104211"
        sRtn &= ",tb2.H104212 as tb2_H104212"
        sRtn &= ",tb2.H104213 as tb2_H104213"
        sRtn &= ",tb2.H104214 as tb2_H104214"
        sRtn &= ",tb2.H104215 as tb2_H104215"

        sRtn &= ",tb2.H104301 as tb2_H104301"
        sRtn &= ",tb2.H104302 as tb2_H104302"
        sRtn &= ",tb2.H104303 as tb2_H104303"
        sRtn &= ",tb2.H104304 as tb2_H104304"
        sRtn &= ",tb2.H104305 as tb2_H104305"
        sRtn &= ",tb2.H104306 as tb2_H104306"
        sRtn &= ",tb2.H104307 as tb2_H104307"
        sRtn &= ",tb2.H104308 as tb2_H104308"
        sRtn &= ",tb2.H104309 as tb2_H104309"
        sRtn &= ",tb2.H104310 as tb2_H104310"
        sRtn &= ",tb2.H104311 as tb2_H104311"
        sRtn &= ",tb2.H104312 as tb2_H104312"
        sRtn &= ",tb2.H104313 as tb2_H104313"
        sRtn &= ",tb2.H104314 as tb2_H104314"
        sRtn &= ",tb2.H104315 as tb2_H104315"

        sRtn &= ",tb2.H104401 as tb2_H104401"
        sRtn &= ",tb2.H104402 as tb2_H104402"
        sRtn &= ",tb2.H104403 as tb2_H104403"
        sRtn &= ",tb2.H104404 as tb2_H104404"
        sRtn &= ",tb2.H104405 as tb2_H104405"
        sRtn &= ",tb2.H104406 as tb2_H104406"
        sRtn &= ",tb2.H104407 as tb2_H104407"
        sRtn &= ",tb2.H104408 as tb2_H104408"
        sRtn &= ",tb2.H104409 as tb2_H104409"
        sRtn &= ",tb2.H104410 as tb2_H104410"
        sRtn &= ",tb2.H104411 as tb2_H104411"
        sRtn &= ",tb2.H104412 as tb2_H104412"
        sRtn &= ",tb2.H104413 as tb2_H104413"
        sRtn &= ",tb2.H104414 as tb2_H104414"
        sRtn &= ",tb2.H104415 as tb2_H104415"

        sRtn &= ",tb2.H104801 as tb2_H104801"
        sRtn &= ",tb2.H104802 as tb2_H104802"
        sRtn &= ",tb2.H104803 as tb2_H104803"
        sRtn &= ",tb2.H104804 as tb2_H104804"
        sRtn &= ",tb2.H104805 as tb2_H104805"
        sRtn &= ",tb2.H104806 as tb2_H104806"
        sRtn &= ",tb2.H104807 as tb2_H104807"
        sRtn &= ",tb2.H104808 as tb2_H104808"
        sRtn &= ",tb2.H104809 as tb2_H104809"
        sRtn &= ",tb2.H104810 as tb2_H104810"
        sRtn &= ",tb2.H104811 as tb2_H104811"
        sRtn &= ",tb2.H104812 as tb2_H104812"
        sRtn &= ",tb2.H104813 as tb2_H104813"
        sRtn &= ",tb2.H104814 as tb2_H104814"
        sRtn &= ",tb2.H104815 as tb2_H104815"

        sRtn &= ",tb2.H104901 as tb2_H104901"
        sRtn &= ",tb2.H104902 as tb2_H104902"
        sRtn &= ",tb2.H104903 as tb2_H104903"
        sRtn &= ",tb2.H104904 as tb2_H104904"
        sRtn &= ",tb2.H104905 as tb2_H104905"
        sRtn &= ",tb2.H104906 as tb2_H104906"
        sRtn &= ",tb2.H104907 as tb2_H104907"
        sRtn &= ",tb2.H104908 as tb2_H104908"
        sRtn &= ",tb2.H104909 as tb2_H104909"
        sRtn &= ",tb2.H104910 as tb2_H104910"
        sRtn &= ",tb2.H104911 as tb2_H104911"
        sRtn &= ",tb2.H104912 as tb2_H104912"
        sRtn &= ",tb2.H104913 as tb2_H104913"
        sRtn &= ",tb2.H104914 as tb2_H104914"
        sRtn &= ",tb2.H104915 as tb2_H104915"

        sRtn &= ",tb2.H104601 as tb2_H104601"
        sRtn &= ",tb2.H104602 as tb2_H104602"
        sRtn &= ",tb2.H104603 as tb2_H104603"
        sRtn &= ",tb2.H104604 as tb2_H104604"
        sRtn &= ",tb2.H104605 as tb2_H104605"
        sRtn &= ",tb2.H104606 as tb2_H104606"
        sRtn &= ",tb2.H104607 as tb2_H104607"
        sRtn &= ",tb2.H104608 as tb2_H104608"
        sRtn &= ",tb2.H104609 as tb2_H104609"
        sRtn &= ",tb2.H104610 as tb2_H104610"
        sRtn &= ",tb2.H104611 as tb2_H104611"
        sRtn &= ",tb2.H104612 as tb2_H104612"
        sRtn &= ",tb2.H104613 as tb2_H104613"
        sRtn &= ",tb2.H104614 as tb2_H104614"
        sRtn &= ",tb2.H104615 as tb2_H104615"

        sRtn &= ",tb2.H104701 as tb2_H104701"
        sRtn &= ",tb2.H104702 as tb2_H104702"
        sRtn &= ",tb2.H104703 as tb2_H104703"
        sRtn &= ",tb2.H104704 as tb2_H104704"
        sRtn &= ",tb2.H104705 as tb2_H104705"
        sRtn &= ",tb2.H104706 as tb2_H104706"
        sRtn &= ",tb2.H104707 as tb2_H104707"
        sRtn &= ",tb2.H104708 as tb2_H104708"
        sRtn &= ",tb2.H104709 as tb2_H104709"
        sRtn &= ",tb2.H104710 as tb2_H104710"
        sRtn &= ",tb2.H104711 as tb2_H104711"
        sRtn &= ",tb2.H104712 as tb2_H104712"
        sRtn &= ",tb2.H104713 as tb2_H104713"
        sRtn &= ",tb2.H104714 as tb2_H104714"
        sRtn &= ",tb2.H104715 as tb2_H104715"


        ' Insurer name through a correlated subquery on the master, the same value as hm1.HNM from
        ' the join. A scalar subquery may return only one row, so the master must hold at most one
        ' row per TCD and HCD.
        sRtn &= ",(select HNM from 保険者マスタ where  TCD=tb1.TCD  and  HCD=tb1.HCD) as HNAME"

        ' Era labels for the fiscal year and for one to five years after and before it. They are
        ' computed in .NET, stripped of spaces and inlined as string literals, so every row
        ' carries the same eleven constant columns.
        sRtn &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sRtn &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        sRtn &= ",'" & cm.GetWareki(DateAdd("yyyy", 2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki2"
        sRtn &= ",'" & cm.GetWareki(DateAdd("yyyy", 3, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki3"
        sRtn &= ",'" & cm.GetWareki(DateAdd("yyyy", 4, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki4"
        sRtn &= ",'" & cm.GetWareki(DateAdd("yyyy", 5, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki5"

        sRtn &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sRtn &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sRtn &= ",'" & cm.GetWareki(DateAdd("yyyy", -3, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki03"
        sRtn &= ",'" & cm.GetWareki(DateAdd("yyyy", -4, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki04"
        sRtn &= ",'" & cm.GetWareki(DateAdd("yyyy", -5, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki05"

        sRtn &= ", hm1.TNM as hm1_TNM"
        sRtn &= ", hm1.HNM as hm1_HNM"
        sRtn &= ", tm1.TNM as tm1_TNM"
        ' Three-digit display code: the old code when it is positive, otherwise the current one,
        ' zero-padded by FM000. For example, oldhcd 0 and hcd 12 give "012". A null oldhcd also
        ' falls to the else branch, because the comparison is not true.
        sRtn &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' Status columns come from the left join on 状況F. They are null when no row with DIV 'H'
        ' exists for the year, prefecture and insurer.
        sRtn &= ", jm1.印刷F as jm1_印刷F"
        sRtn &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        sRtn &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        sRtn &= ", gm1.GENGO as gm1_GENGO"
        sRtn &= ", gm1.SDATE as gm1_SDATE"
        sRtn &= ", gm2.GENGO as gm2_GENGO"
        sRtn &= ", gm2.SDATE as gm2_SDATE"
        sRtn &= ", gm3.GENGO as gm3_GENGO"
        sRtn &= ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or in Visual Basic, so the test reads as (1 to 299) or 0 or 999.
        ' Those insurer numbers take the month three months before gﾈﾝｹﾞﾂ, and any other takes two
        ' months before: insurer 150 goes back three months, insurer 300 two. IIf evaluates both
        ' DateAdd calls and returns Object, which is converted back to Date.
        Dim wStuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' CStr renders the date in the server culture's default format, unlike the yyyyMMdd text
        ' used for the gm3 era join on the same value.
        sRtn &= ",'" & CStr(wStuki) & "' as stuki"

        ' The inner join drops any first-table row that has no second-table row with the same
        ' NENDO, TCD and HCD.
        sRtn &= " from HENY08003A as tb1"
        sRtn &= " inner join HENY08001A as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        sRtn &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sRtn &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        sRtn &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' Era lookups compare yyyyMMdd strings, which sort like the dates because every part has a
        ' fixed width. Both SDATE and EDATE bounds are inclusive. gm1 matches the fiscal-year
        ' date, gm2 the processing month and gm3 the derived month above. These conditions do not
        ' reference tb1, so each must match at most one era row, or every result row is repeated.
        sRtn &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        sRtn &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        sRtn &= " left join GENGO as gm3 on gm3.SDATE <= '" & wStuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wStuki.ToString("yyyyMMdd") & "'"
        sRtn &= " Left Join GENGO As gg1 On gg1.SDATE <= to_char(tb1.H0013,'YYYYMMDD') AND gg1.EDATE >= to_char(tb1.H0013,'YYYYMMDD')"
        sRtn &= " Left Join GENGO As gg2 On gg2.SDATE <= to_char(tb1.H0020,'YYYYMMDD') AND gg2.EDATE >= to_char(tb1.H0020,'YYYYMMDD')"

        ' gikbn1 switches the insurer filter. With 0, only the insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is kept;
        ' with 1, every insurer whose master row has SEL = 1; with any other value, no row. Either
        ' way only codes 1 to 299 pass, so insurer 0 or 999 with gikbn1 = 0 yields an empty
        ' result. NENDO is compared with gﾈﾝﾄﾞ as converted to text by Visual Basic's default Date
        ' conversion.
        sRtn &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'   and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "   and    " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD   and   HCD = tb1.HCD)  = 1   and    " & gikbn1.ToString & "= 1))   and   tb1.HCD between 001 and 299"
        ' When several insurers are selected, rows arrive in insurer-code order.
        sRtn &= " ORDER BY tb1.hcd "

        sRtn &= ";"

        Return sRtn

    End Function

    ' *************************************************************** 
    ' *  機能      :JavaScriptのメッセージボックス表示              * 
    ' *  返り値    :なし                                            * 
    ' *************************************************************** 
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Builds an inline script that shows both strings in a single alert, separated by a line
        ' break.
        Dim sMsg As String = ""
        sMsg = "<script language=javascript>"
        ' JavaScriptStringEncode escapes quotes, backslashes and control characters, so neither
        ' message can end the string literal early. The \n stays a two-character escape that
        ' JavaScript reads as a newline.
        sMsg = sMsg & "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        sMsg = sMsg & "<" & "/script>"
        Response.Write(sMsg)
    End Sub

End Class
