''' <summary>
''' Turns the session's filter values into a PDF report sent straight to the browser. Page_Load
''' requires the Param structure in session and otherwise redirects to the login page. It copies
''' that structure's values into the page fields and then calls Sql_Select_Set, which reads those
''' fields to build one SELECT over three joined HENY0800x tables plus master, status and GENGO
''' lookups. The first table of the result is bound as DataSet1 to H07A印.rdlc, rendered to PDF and
''' written with Response.End. Other failures become a JavaScript alert through JMsgBox, and the
''' Finally block closes the ODBC connection once the Try is entered.
''' </summary>
Public Class H07A印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Copied from the session on every load; nothing in this page reads it after that.
    ''' </summary>
    Dim guserid As String

    ''' <summary>
    ''' Filter values copied from the session Param in Page_Load, which must run before
    ''' Sql_Select_Set reads them. gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ becomes the TCD filter, and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ becomes
    ''' the HCD filter and also chooses the month offset for the stuki date.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' gﾈﾝｹﾞﾂ drives the gm2 era lookup and is the base date for wStuki; gﾈﾝﾄﾞ drives the NENDO
    ''' filter, the gm1 era lookup and the four Wareki label columns.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date
    ''' <summary>
    ''' Only used as the last two-digit part of gchkkey.
    ''' </summary>
    Dim gdiv As Integer

    ''' <summary>
    ''' Copied from the session like the fields above; of these seven, only gikbn1 is read by the
    ''' query, where 0 or 1 picks the HCD filter mode.
    ''' </summary>
    Dim gmenu As String
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String

    ''' <summary>
    ''' Composite key built in Page_Load from year, month, TCD, HCD and div as zero-padded text.
    ''' </summary>
    Dim gchkkey As String
    ''' <summary>
    ''' Upper bound 8, so the array holds nine strings (indexes 0 to 8); it is declared but not
    ''' filled in this page.
    ''' </summary>
    Dim gupdchk(8) As String  'ﾁｪｯｸﾏｽﾀ
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Starts as a fresh structure, then is replaced by the session copy in Page_Load before any
    ''' field is read from it.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

    ''' <summary>
    ''' Runs on every request, postbacks included, because there is no IsPostBack check; each hit
    ''' re-reads the session, re-queries the database and streams a new PDF instead of rendering
    ''' page markup.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim strPath As String
        Dim odbc As OdbcDbIf
        Dim ds As DataSet
        Dim rd As Microsoft.Reporting.WebForms.ReportDataSource
        Dim Sql As String

        ' Response.Redirect with its default argument ends the request, so the field copies below
        ' only run when a Param structure is present.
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
        ' Concatenates fixed-width text parts; for example gﾈﾝﾄﾞ 2020/04/01, gﾈﾝｹﾞﾂ 2020/05/01,
        ' TCD 13, HCD 7 and gdiv 1 give "2020" & "202005" & "13" & "007" & "01" =
        ' "20202020051300701". The "d2"/"d3" formats only set a minimum width, so larger numbers
        ' make the key longer.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' Physical folder of the application root, used below to locate the .rdlc file next to the
        ' site files.
        strPath = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        ' Created before the Try so the Finally block can always call Disconnect on it, even when
        ' Connect itself throws.
        odbc = New OdbcDbIf
        ' This empty DataSet is replaced by the one ExecuteSql3 returns.
        ds = New System.Data.DataSet("DataSet1")
        rd = New Microsoft.Reporting.WebForms.ReportDataSource
        ' The SQL text is built before the Try, so an exception while building it skips the
        ' handlers below and no connection has been opened yet.
        Sql = Sql_Select_Set()
        Try
            'データベースに接続します。
            odbc.Connect("kokuho")

            ' Only the first table of the returned DataSet is used by the report binding below.
            ds = odbc.ExecuteSql3(Sql, -1)

            'リセット
            ReportViewer1.Reset()
            'ローカルレポートの表示
            ReportViewer1.LocalReport.ReportPath = strPath & "H07A印.rdlc"
            ' A ReportDataSource name must match the dataset name defined in the RDLC, so this
            ' string has to match the report file's dataset; a mismatch makes Render fail.
            rd.Name = "DataSet1"
            ' Column names reach the report under the aliases from Sql_Select_Set (tb1_...,
            ' tb2_..., tb3_..., GH0013, Wareki and so on), so renaming an alias breaks the
            ' matching report field.
            rd.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rd)
            ' The six Nothing arguments leave device info, MIME type, encoding, file extension,
            ' stream list and warnings unused; the whole PDF is returned as one byte array.
            Dim PDFByte() As Byte = ReportViewer1.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            'ブラウザへの表示
            Response.ContentType = "Application/pdf"
            ' The bytes replace any page output, so nothing from the .aspx markup is sent with
            ' them.
            Response.BinaryWrite(PDFByte)
            ' Response.End stops the request by raising ThreadAbortException, which the empty
            ' Catch below absorbs so a normal finish is not shown as an error; the two cleanup
            ' lines after it are not reached.
            Response.End()

            ds.Dispose()
            rd = Nothing
        Catch ex As Threading.ThreadAbortException

        Catch ex As Exception
            ' Writes an alert script into the response; since the PDF is only written after
            ' rendering succeeds, failures before that point reach the browser as a normal page
            ' carrying this alert.
            JMsgBox("Page_Load", ex.Message)
        Finally
            'データベースとの切断
            odbc.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Builds one SELECT string from the page fields. VB names are case-insensitive, so every
    ''' sql_select_set += appends to this function's return value. Each column is aliased with its
    ''' table prefix (tb1_, tb2_, tb3_) so that columns from different tables cannot collide in the
    ''' single DataTable the report reads.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Sql_Select_Set = ""
        Sql_Select_Set = "select "
        ' The tb1 block selects key columns (NENDO, TCD, HCD), single values and repeating
        ' numbered groups, each aliased as tb1_ plus the column name.
        sql_select_set += " tb1.H1021 as tb1_H1021"
        sql_select_set += ",tb1.H1023 as tb1_H1023"
        sql_select_set += ",tb1.H1031 as tb1_H1031"
        sql_select_set += ",tb1.H1033 as tb1_H1033"
        sql_select_set += ",tb1.NENDO as tb1_NENDO"
        sql_select_set += ",tb1.TCD as tb1_TCD"
        sql_select_set += ",tb1.HCD as tb1_HCD"
        sql_select_set += ",tb1.H0012 as tb1_H0012"
        sql_select_set += ",tb1.H0016 as tb1_H0016"
        sql_select_set += ",tb1.H0013 as tb1_H0013"
        sql_select_set += ",tb1.H1201 as tb1_H1201"
        sql_select_set += ",tb1.H1203 as tb1_H1203"
        sql_select_set += ",tb1.H1204 as tb1_H1204"
        sql_select_set += ",tb1.H1208 as tb1_H1208"
        sql_select_set += ",tb1.H1207 as tb1_H1207"
        sql_select_set += ",tb1.H1211 as tb1_H1211"
        sql_select_set += ",tb1.H1213 as tb1_H1213"
        sql_select_set += ",tb1.H1217 as tb1_H1217"
        sql_select_set += ",tb1.H1022 as tb1_H1022"
        sql_select_set += ",tb1.H1032 as tb1_H1032"
        sql_select_set += ",tb1.H1214 as tb1_H1214"
        sql_select_set += ",tb1.H1218 as tb1_H1218"
        sql_select_set += ",tb1.H1209 as tb1_H1209"
        sql_select_set += ",tb1.H1219 as tb1_H1219"
        sql_select_set += ",tb1.H104001 as tb1_H104001"
        sql_select_set += ",tb1.H104002 as tb1_H104002"
        sql_select_set += ",tb1.H104003 as tb1_H104003"
        sql_select_set += ",tb1.H104004 as tb1_H104004"
        sql_select_set += ",tb1.H104005 as tb1_H104005"
        sql_select_set += ",tb1.H104006 as tb1_H104006"
        sql_select_set += ",tb1.H104007 as tb1_H104007"
        sql_select_set += ",tb1.H104008 as tb1_H104008"
        sql_select_set += ",tb1.H104009 as tb1_H104009"
        sql_select_set += ",tb1.H104010 as tb1_H104010"
        sql_select_set += ",tb1.H104011 as tb1_H104011"
        sql_select_set += ",tb1.H104012 as tb1_H104012"
        sql_select_set += ",tb1.H104013 as tb1_H104013"
        sql_select_set += ",tb1.H104014 as tb1_H104014"
        sql_select_set += ",tb1.H104015 as tb1_H104015"
        sql_select_set += ",tb1.H104101 as tb1_H104101"
        sql_select_set += ",tb1.H104102 as tb1_H104102"
        sql_select_set += ",tb1.H104103 as tb1_H104103"
        sql_select_set += ",tb1.H104104 as tb1_H104104"
        sql_select_set += ",tb1.H104105 as tb1_H104105"
        sql_select_set += ",tb1.H104106 as tb1_H104106"
        sql_select_set += ",tb1.H104107 as tb1_H104107"
        sql_select_set += ",tb1.H104108 as tb1_H104108"
        sql_select_set += ",tb1.H104109 as tb1_H104109"
        sql_select_set += ",tb1.H104110 as tb1_H104110"
        sql_select_set += ",tb1.H104111 as tb1_H104111"
        sql_select_set += ",tb1.H104112 as tb1_H104112"
        sql_select_set += ",tb1.H104113 as tb1_H104113"
        sql_select_set += ",tb1.H104114 as tb1_H104114"
        sql_select_set += ",tb1.H104115 as tb1_H104115"
        sql_select_set += ",tb1.H104801 as tb1_H104801"
        sql_select_set += ",tb1.H104802 as tb1_H104802"
        sql_select_set += ",tb1.H104803 as tb1_H104803"
        sql_select_set += ",tb1.H104804 as tb1_H104804"
        sql_select_set += ",tb1.H104805 as tb1_H104805"
        sql_select_set += ",tb1.H104806 as tb1_H104806"
        sql_select_set += ",tb1.H104807 as tb1_H104807"
        sql_select_set += ",tb1.H104808 as tb1_H104808"
        sql_select_set += ",tb1.H104809 as tb1_H104809"
        sql_select_set += ",tb1.H104810 as tb1_H104810"
        sql_select_set += ",tb1.H104811 as tb1_H104811"
        sql_select_set += ",tb1.H104812 as tb1_H104812"
        sql_select_set += ",tb1.H104813 as tb1_H104813"
        sql_select_set += ",tb1.H104814 as tb1_H104814"
        sql_select_set += ",tb1.H104815 as tb1_H104815"
        sql_select_set += ",tb1.H104601 as tb1_H104601"
        sql_select_set += ",tb1.H104602 as tb1_H104602"
        sql_select_set += ",tb1.H104603 as tb1_H104603"
        sql_select_set += ",tb1.H104604 as tb1_H104604"
        sql_select_set += ",tb1.H104605 as tb1_H104605"
        sql_select_set += ",tb1.H104606 as tb1_H104606"
        sql_select_set += ",tb1.H104607 as tb1_H104607"
        sql_select_set += ",tb1.H104608 as tb1_H104608"
        sql_select_set += ",tb1.H104609 as tb1_H104609"
        sql_select_set += ",tb1.H104610 as tb1_H104610"
        sql_select_set += ",tb1.H104611 as tb1_H104611"
        sql_select_set += ",tb1.H104612 as tb1_H104612"
        sql_select_set += ",tb1.H104613 as tb1_H104613"
        sql_select_set += ",tb1.H104614 as tb1_H104614"
        sql_select_set += ",tb1.H104615 as tb1_H104615"
        sql_select_set += ",tb1.H104701 as tb1_H104701"
        sql_select_set += ",tb1.H104702 as tb1_H104702"
        sql_select_set += ",tb1.H104703 as tb1_H104703"
        sql_select_set += ",tb1.H104704 as tb1_H104704"
        sql_select_set += ",tb1.H104705 as tb1_H104705"
        sql_select_set += ",tb1.H104706 as tb1_H104706"
        sql_select_set += ",tb1.H104707 as tb1_H104707"
        sql_select_set += ",tb1.H104708 as tb1_H104708"
        sql_select_set += ",tb1.H104709 as tb1_H104709"
        sql_select_set += ",tb1.H104710 as tb1_H104710"
        sql_select_set += ",tb1.H104711 as tb1_H104711"
        sql_select_set += ",tb1.H104712 as tb1_H104712"
        sql_select_set += ",tb1.H104713 as tb1_H104713"
        sql_select_set += ",tb1.H104714 as tb1_H104714"
        sql_select_set += ",tb1.H104715 as tb1_H104715"
        sql_select_set += ",tb1.H104301 as tb1_H104301"
        sql_select_set += ",tb1.H104302 as tb1_H104302"
        sql_select_set += ",tb1.H104303 as tb1_H104303"
        sql_select_set += ",tb1.H104304 as tb1_H104304"
        sql_select_set += ",tb1.H104305 as tb1_H104305"
        sql_select_set += ",tb1.H104306 as tb1_H104306"
        sql_select_set += ",tb1.H104307 as tb1_H104307"
        sql_select_set += ",tb1.H104308 as tb1_H104308"
        sql_select_set += ",tb1.H104309 as tb1_H104309"
        sql_select_set += ",tb1.H104310 as tb1_H104310"
        sql_select_set += ",tb1.H104311 as tb1_H104311"
        sql_select_set += ",tb1.H104312 as tb1_H104312"
        sql_select_set += ",tb1.H104313 as tb1_H104313"
        sql_select_set += ",tb1.H104314 as tb1_H104314"
        sql_select_set += ",tb1.H104315 as tb1_H104315"
        sql_select_set += ",tb1.H104401 as tb1_H104401"
        sql_select_set += ",tb1.H104402 as tb1_H104402"
        sql_select_set += ",tb1.H104403 as tb1_H104403"
        sql_select_set += ",tb1.H104404 as tb1_H104404"
        sql_select_set += ",tb1.H104405 as tb1_H104405"
        sql_select_set += ",tb1.H104406 as tb1_H104406"
        sql_select_set += ",tb1.H104407 as tb1_H104407"
        sql_select_set += ",tb1.H104408 as tb1_H104408"
        sql_select_set += ",tb1.H104409 as tb1_H104409"
        sql_select_set += ",tb1.H104410 as tb1_H104410"
        sql_select_set += ",tb1.H104411 as tb1_H104411"
        sql_select_set += ",tb1.H104412 as tb1_H104412"
        sql_select_set += ",tb1.H104413 as tb1_H104413"
        sql_select_set += ",tb1.H104414 as tb1_H104414"
        sql_select_set += ",tb1.H104415 as tb1_H104415"
        sql_select_set += ",tb1.H104201 as tb1_H104201"
        sql_select_set += ",tb1.H104202 as tb1_H104202"
        sql_select_set += ",tb1.H104203 as tb1_H104203"
        sql_select_set += ",tb1.H104204 as tb1_H104204"
        sql_select_set += ",tb1.H104205 as tb1_H104205"
        sql_select_set += ",tb1.H104206 as tb1_H104206"
        sql_select_set += ",tb1.H104207 as tb1_H104207"
        sql_select_set += ",tb1.H104208 as tb1_H104208"
        sql_select_set += ",tb1.H104209 as tb1_H104209"
        sql_select_set += ",tb1.H104210 as tb1_H104210"
        sql_select_set += ",tb1.H104211 as tb1_H104211"
        sql_select_set += ",tb1.H104212 as tb1_H104212"
        sql_select_set += ",tb1.H104213 as tb1_H104213"
        sql_select_set += ",tb1.H104214 as tb1_H104214"
        sql_select_set += ",tb1.H104215 as tb1_H104215"
        sql_select_set += ",tb1.H104901 as tb1_H104901"
        sql_select_set += ",tb1.H104902 as tb1_H104902"
        sql_select_set += ",tb1.H104903 as tb1_H104903"
        sql_select_set += ",tb1.H104904 as tb1_H104904"
        sql_select_set += ",tb1.H104905 as tb1_H104905"
        sql_select_set += ",tb1.H104906 as tb1_H104906"
        sql_select_set += ",tb1.H104907 as tb1_H104907"
        sql_select_set += ",tb1.H104908 as tb1_H104908"
        sql_select_set += ",tb1.H104909 as tb1_H104909"
        sql_select_set += ",tb1.H104910 as tb1_H104910"
        sql_select_set += ",tb1.H104911 as tb1_H104911"
        sql_select_set += ",tb1.H104912 as tb1_H104912"
        sql_select_set += ",tb1.H104913 as tb1_H104913"
        sql_select_set += ",tb1.H104914 as tb1_H104914"
        sql_select_set += ",tb1.H104915 as tb1_H104915"
        ' tb2 columns follow with the tb2_ prefix; tb2.H0020 also feeds the GH0020 era date below.
        sql_select_set += ",tb2.H3021 as tb2_H3021"
        sql_select_set += ",tb2.H3023 as tb2_H3023"
        sql_select_set += ",tb2.H3031 as tb2_H3031"
        sql_select_set += ",tb2.H3033 as tb2_H3033"
        sql_select_set += ",tb2.H3201 as tb2_H3201"
        sql_select_set += ",tb2.H3203 as tb2_H3203"
        sql_select_set += ",tb2.H3204 as tb2_H3204"
        sql_select_set += ",tb2.H3208 as tb2_H3208"
        sql_select_set += ",tb2.H3207 as tb2_H3207"
        sql_select_set += ",tb2.H3211 as tb2_H3211"
        sql_select_set += ",tb2.H3213 as tb2_H3213"
        sql_select_set += ",tb2.H3217 as tb2_H3217"
        sql_select_set += ",tb2.H4021 as tb2_H4021"
        sql_select_set += ",tb2.H4023 as tb2_H4023"
        sql_select_set += ",tb2.H4031 as tb2_H4031"
        sql_select_set += ",tb2.H4033 as tb2_H4033"
        sql_select_set += ",tb2.H4201 as tb2_H4201"
        sql_select_set += ",tb2.H4203 as tb2_H4203"
        sql_select_set += ",tb2.H4204 as tb2_H4204"
        sql_select_set += ",tb2.H4208 as tb2_H4208"
        sql_select_set += ",tb2.H4207 as tb2_H4207"
        sql_select_set += ",tb2.H4211 as tb2_H4211"
        sql_select_set += ",tb2.H4213 as tb2_H4213"
        sql_select_set += ",tb2.H4217 as tb2_H4217"
        sql_select_set += ",tb2.H4301 as tb2_H4301"
        sql_select_set += ",tb2.H4303 as tb2_H4303"
        sql_select_set += ",tb2.H4308 as tb2_H4308"
        sql_select_set += ",tb2.H4307 as tb2_H4307"
        sql_select_set += ",tb2.H4305 as tb2_H4305"
        sql_select_set += ",tb2.H4309 as tb2_H4309"
        sql_select_set += ",tb2.H4304 as tb2_H4304"
        sql_select_set += ",tb2.H1191 as tb2_H1191"
        sql_select_set += ",tb2.H2191 as tb2_H2191"
        sql_select_set += ",tb2.H3191 as tb2_H3191"
        sql_select_set += ",tb2.H4191 as tb2_H4191"
        sql_select_set += ",tb2.H5191 as tb2_H5191"
        sql_select_set += ",tb2.H3022 as tb2_H3022"
        sql_select_set += ",tb2.H3032 as tb2_H3032"
        sql_select_set += ",tb2.H4022 as tb2_H4022"
        sql_select_set += ",tb2.H4032 as tb2_H4032"
        sql_select_set += ",tb2.H3214 as tb2_H3214"
        sql_select_set += ",tb2.H3218 as tb2_H3218"
        sql_select_set += ",tb2.H4214 as tb2_H4214"
        sql_select_set += ",tb2.H4218 as tb2_H4218"
        sql_select_set += ",tb2.H0020 as tb2_H0020"
        sql_select_set += ",tb2.H0023 as tb2_H0023"
        sql_select_set += ",tb2.H3209 as tb2_H3209"
        sql_select_set += ",tb2.H3219 as tb2_H3219"
        sql_select_set += ",tb2.H4209 as tb2_H4209"
        sql_select_set += ",tb2.H4219 as tb2_H4219"
        sql_select_set += ",tb2.H4310 as tb2_H4310"
        sql_select_set += ",tb2.H4311 as tb2_H4311"
        sql_select_set += ",tb2.H304001 as tb2_H304001"
        sql_select_set += ",tb2.H304002 as tb2_H304002"
        sql_select_set += ",tb2.H304003 as tb2_H304003"
        sql_select_set += ",tb2.H304004 as tb2_H304004"
        sql_select_set += ",tb2.H304005 as tb2_H304005"
        sql_select_set += ",tb2.H304006 as tb2_H304006"
        sql_select_set += ",tb2.H304007 as tb2_H304007"
        sql_select_set += ",tb2.H304008 as tb2_H304008"
        sql_select_set += ",tb2.H304009 as tb2_H304009"
        sql_select_set += ",tb2.H304101 as tb2_H304101"
        sql_select_set += ",tb2.H304102 as tb2_H304102"
        sql_select_set += ",tb2.H304103 as tb2_H304103"
        sql_select_set += ",tb2.H304104 as tb2_H304104"
        sql_select_set += ",tb2.H304105 as tb2_H304105"
        sql_select_set += ",tb2.H304106 as tb2_H304106"
        sql_select_set += ",tb2.H304107 as tb2_H304107"
        sql_select_set += ",tb2.H304108 as tb2_H304108"
        sql_select_set += ",tb2.H304109 as tb2_H304109"
        sql_select_set += ",tb2.H304301 as tb2_H304301"
        sql_select_set += ",tb2.H304302 as tb2_H304302"
        sql_select_set += ",tb2.H304303 as tb2_H304303"
        sql_select_set += ",tb2.H304304 as tb2_H304304"
        sql_select_set += ",tb2.H304305 as tb2_H304305"
        sql_select_set += ",tb2.H304306 as tb2_H304306"
        sql_select_set += ",tb2.H304307 as tb2_H304307"
        sql_select_set += ",tb2.H304308 as tb2_H304308"
        sql_select_set += ",tb2.H304309 as tb2_H304309"
        sql_select_set += ",tb2.H304401 as tb2_H304401"
        sql_select_set += ",tb2.H304402 as tb2_H304402"
        sql_select_set += ",tb2.H304403 as tb2_H304403"
        sql_select_set += ",tb2.H304404 as tb2_H304404"
        sql_select_set += ",tb2.H304405 as tb2_H304405"
        sql_select_set += ",tb2.H304406 as tb2_H304406"
        sql_select_set += ",tb2.H304407 as tb2_H304407"
        sql_select_set += ",tb2.H304408 as tb2_H304408"
        sql_select_set += ",tb2.H304409 as tb2_H304409"
        sql_select_set += ",tb2.H304801 as tb2_H304801"
        sql_select_set += ",tb2.H304802 as tb2_H304802"
        sql_select_set += ",tb2.H304803 as tb2_H304803"
        sql_select_set += ",tb2.H304804 as tb2_H304804"
        sql_select_set += ",tb2.H304805 as tb2_H304805"
        sql_select_set += ",tb2.H304806 as tb2_H304806"
        sql_select_set += ",tb2.H304807 as tb2_H304807"
        sql_select_set += ",tb2.H304808 as tb2_H304808"
        sql_select_set += ",tb2.H304809 as tb2_H304809"
        sql_select_set += ",tb2.H304601 as tb2_H304601"
        sql_select_set += ",tb2.H304602 as tb2_H304602"
        sql_select_set += ",tb2.H304603 as tb2_H304603"
        sql_select_set += ",tb2.H304604 as tb2_H304604"
        sql_select_set += ",tb2.H304605 as tb2_H304605"
        sql_select_set += ",tb2.H304606 as tb2_H304606"
        sql_select_set += ",tb2.H304607 as tb2_H304607"
        sql_select_set += ",tb2.H304608 as tb2_H304608"
        sql_select_set += ",tb2.H304609 as tb2_H304609"
        sql_select_set += ",tb2.H304701 as tb2_H304701"
        sql_select_set += ",tb2.H304702 as tb2_H304702"
        sql_select_set += ",tb2.H304703 as tb2_H304703"
        sql_select_set += ",tb2.H304704 as tb2_H304704"
        sql_select_set += ",tb2.H304705 as tb2_H304705"
        sql_select_set += ",tb2.H304706 as tb2_H304706"
        sql_select_set += ",tb2.H304707 as tb2_H304707"
        sql_select_set += ",tb2.H304708 as tb2_H304708"
        sql_select_set += ",tb2.H304709 as tb2_H304709"
        sql_select_set += ",tb2.H404001 as tb2_H404001"
        sql_select_set += ",tb2.H404002 as tb2_H404002"
        sql_select_set += ",tb2.H404003 as tb2_H404003"
        sql_select_set += ",tb2.H404004 as tb2_H404004"
        sql_select_set += ",tb2.H404005 as tb2_H404005"
        sql_select_set += ",tb2.H404006 as tb2_H404006"
        sql_select_set += ",tb2.H404007 as tb2_H404007"
        sql_select_set += ",tb2.H404008 as tb2_H404008"
        sql_select_set += ",tb2.H404009 as tb2_H404009"
        sql_select_set += ",tb2.H404101 as tb2_H404101"
        sql_select_set += ",tb2.H404102 as tb2_H404102"
        sql_select_set += ",tb2.H404103 as tb2_H404103"
        sql_select_set += ",tb2.H404104 as tb2_H404104"
        sql_select_set += ",tb2.H404105 as tb2_H404105"
        sql_select_set += ",tb2.H404106 as tb2_H404106"
        sql_select_set += ",tb2.H404107 as tb2_H404107"
        sql_select_set += ",tb2.H404108 as tb2_H404108"
        sql_select_set += ",tb2.H404109 as tb2_H404109"
        sql_select_set += ",tb2.H404301 as tb2_H404301"
        sql_select_set += ",tb2.H404302 as tb2_H404302"
        sql_select_set += ",tb2.H404303 as tb2_H404303"
        sql_select_set += ",tb2.H404304 as tb2_H404304"
        sql_select_set += ",tb2.H404305 as tb2_H404305"
        sql_select_set += ",tb2.H404306 as tb2_H404306"
        sql_select_set += ",tb2.H404307 as tb2_H404307"
        sql_select_set += ",tb2.H404308 as tb2_H404308"
        sql_select_set += ",tb2.H404309 as tb2_H404309"
        sql_select_set += ",tb2.H404401 as tb2_H404401"
        sql_select_set += ",tb2.H404402 as tb2_H404402"
        sql_select_set += ",tb2.H404403 as tb2_H404403"
        sql_select_set += ",tb2.H404404 as tb2_H404404"
        sql_select_set += ",tb2.H404405 as tb2_H404405"
        sql_select_set += ",tb2.H404406 as tb2_H404406"
        sql_select_set += ",tb2.H404407 as tb2_H404407"
        sql_select_set += ",tb2.H404408 as tb2_H404408"
        sql_select_set += ",tb2.H404409 as tb2_H404409"
        sql_select_set += ",tb2.H404801 as tb2_H404801"
        sql_select_set += ",tb2.H404802 as tb2_H404802"
        sql_select_set += ",tb2.H404803 as tb2_H404803"
        sql_select_set += ",tb2.H404804 as tb2_H404804"
        sql_select_set += ",tb2.H404805 as tb2_H404805"
        sql_select_set += ",tb2.H404806 as tb2_H404806"
        sql_select_set += ",tb2.H404807 as tb2_H404807"
        sql_select_set += ",tb2.H404808 as tb2_H404808"
        sql_select_set += ",tb2.H404809 as tb2_H404809"
        sql_select_set += ",tb2.H404601 as tb2_H404601"
        sql_select_set += ",tb2.H404602 as tb2_H404602"
        sql_select_set += ",tb2.H404603 as tb2_H404603"
        sql_select_set += ",tb2.H404604 as tb2_H404604"
        sql_select_set += ",tb2.H404605 as tb2_H404605"
        sql_select_set += ",tb2.H404606 as tb2_H404606"
        sql_select_set += ",tb2.H404607 as tb2_H404607"
        sql_select_set += ",tb2.H404608 as tb2_H404608"
        sql_select_set += ",tb2.H404609 as tb2_H404609"
        sql_select_set += ",tb2.H404701 as tb2_H404701"
        sql_select_set += ",tb2.H404702 as tb2_H404702"
        sql_select_set += ",tb2.H404703 as tb2_H404703"
        sql_select_set += ",tb2.H404704 as tb2_H404704"
        sql_select_set += ",tb2.H404705 as tb2_H404705"
        sql_select_set += ",tb2.H404706 as tb2_H404706"
        sql_select_set += ",tb2.H404707 as tb2_H404707"
        sql_select_set += ",tb2.H404708 as tb2_H404708"
        sql_select_set += ",tb2.H404709 as tb2_H404709"
        sql_select_set += ",tb2.H304201 as tb2_H304201"
        sql_select_set += ",tb2.H304202 as tb2_H304202"
        sql_select_set += ",tb2.H304203 as tb2_H304203"
        sql_select_set += ",tb2.H304204 as tb2_H304204"
        sql_select_set += ",tb2.H304205 as tb2_H304205"
        sql_select_set += ",tb2.H304206 as tb2_H304206"
        sql_select_set += ",tb2.H304207 as tb2_H304207"
        sql_select_set += ",tb2.H304208 as tb2_H304208"
        sql_select_set += ",tb2.H304209 as tb2_H304209"
        sql_select_set += ",tb2.H404201 as tb2_H404201"
        sql_select_set += ",tb2.H404202 as tb2_H404202"
        sql_select_set += ",tb2.H404203 as tb2_H404203"
        sql_select_set += ",tb2.H404204 as tb2_H404204"
        sql_select_set += ",tb2.H404205 as tb2_H404205"
        sql_select_set += ",tb2.H404206 as tb2_H404206"
        sql_select_set += ",tb2.H404207 as tb2_H404207"
        sql_select_set += ",tb2.H404208 as tb2_H404208"
        sql_select_set += ",tb2.H404209 as tb2_H404209"
        sql_select_set += ",tb2.H304901 as tb2_H304901"
        sql_select_set += ",tb2.H304902 as tb2_H304902"
        sql_select_set += ",tb2.H304903 as tb2_H304903"
        sql_select_set += ",tb2.H304904 as tb2_H304904"
        sql_select_set += ",tb2.H304905 as tb2_H304905"
        sql_select_set += ",tb2.H304906 as tb2_H304906"
        sql_select_set += ",tb2.H304907 as tb2_H304907"
        sql_select_set += ",tb2.H304908 as tb2_H304908"
        sql_select_set += ",tb2.H304909 as tb2_H304909"
        sql_select_set += ",tb2.H404901 as tb2_H404901"
        sql_select_set += ",tb2.H404902 as tb2_H404902"
        sql_select_set += ",tb2.H404903 as tb2_H404903"
        sql_select_set += ",tb2.H404904 as tb2_H404904"
        sql_select_set += ",tb2.H404905 as tb2_H404905"
        sql_select_set += ",tb2.H404906 as tb2_H404906"
        sql_select_set += ",tb2.H404907 as tb2_H404907"
        sql_select_set += ",tb2.H404908 as tb2_H404908"
        sql_select_set += ",tb2.H404909 as tb2_H404909"
        ' tb3 columns use the tb3_ prefix; tb3 is joined on the same NENDO/TCD/HCD triple as tb2.
        sql_select_set += ",tb3.H2021 as tb3_H2021"
        sql_select_set += ",tb3.H2023 as tb3_H2023"
        sql_select_set += ",tb3.H2031 as tb3_H2031"
        sql_select_set += ",tb3.H2033 as tb3_H2033"
        sql_select_set += ",tb3.H2201 as tb3_H2201"
        sql_select_set += ",tb3.H2203 as tb3_H2203"
        sql_select_set += ",tb3.H2204 as tb3_H2204"
        sql_select_set += ",tb3.H2208 as tb3_H2208"
        sql_select_set += ",tb3.H2207 as tb3_H2207"
        sql_select_set += ",tb3.H2211 as tb3_H2211"
        sql_select_set += ",tb3.H2213 as tb3_H2213"
        sql_select_set += ",tb3.H2217 as tb3_H2217"
        sql_select_set += ",tb3.H2022 as tb3_H2022"
        sql_select_set += ",tb3.H2032 as tb3_H2032"
        sql_select_set += ",tb3.H2214 as tb3_H2214"
        sql_select_set += ",tb3.H2218 as tb3_H2218"
        sql_select_set += ",tb3.H2209 as tb3_H2209"
        sql_select_set += ",tb3.H2219 as tb3_H2219"
        sql_select_set += ",tb3.H1221 as tb3_H1221"
        sql_select_set += ",tb3.H2221 as tb3_H2221"
        sql_select_set += ",tb3.H3221 as tb3_H3221"
        sql_select_set += ",tb3.H4221 as tb3_H4221"
        sql_select_set += ",tb3.H204001 as tb3_H204001"
        sql_select_set += ",tb3.H204002 as tb3_H204002"
        sql_select_set += ",tb3.H204003 as tb3_H204003"
        sql_select_set += ",tb3.H204004 as tb3_H204004"
        sql_select_set += ",tb3.H204005 as tb3_H204005"
        sql_select_set += ",tb3.H204006 as tb3_H204006"
        sql_select_set += ",tb3.H204007 as tb3_H204007"
        sql_select_set += ",tb3.H204008 as tb3_H204008"
        sql_select_set += ",tb3.H204009 as tb3_H204009"
        sql_select_set += ",tb3.H204010 as tb3_H204010"
        sql_select_set += ",tb3.H204011 as tb3_H204011"
        sql_select_set += ",tb3.H204012 as tb3_H204012"
        sql_select_set += ",tb3.H204013 as tb3_H204013"
        sql_select_set += ",tb3.H204014 as tb3_H204014"
        sql_select_set += ",tb3.H204015 as tb3_H204015"
        sql_select_set += ",tb3.H204101 as tb3_H204101"
        sql_select_set += ",tb3.H204102 as tb3_H204102"
        sql_select_set += ",tb3.H204103 as tb3_H204103"
        sql_select_set += ",tb3.H204104 as tb3_H204104"
        sql_select_set += ",tb3.H204105 as tb3_H204105"
        sql_select_set += ",tb3.H204106 as tb3_H204106"
        sql_select_set += ",tb3.H204107 as tb3_H204107"
        sql_select_set += ",tb3.H204108 as tb3_H204108"
        sql_select_set += ",tb3.H204109 as tb3_H204109"
        sql_select_set += ",tb3.H204110 as tb3_H204110"
        sql_select_set += ",tb3.H204111 as tb3_H204111"
        sql_select_set += ",tb3.H204112 as tb3_H204112"
        sql_select_set += ",tb3.H204113 as tb3_H204113"
        sql_select_set += ",tb3.H204114 as tb3_H204114"
        sql_select_set += ",tb3.H204115 as tb3_H204115"
        sql_select_set += ",tb3.H204301 as tb3_H204301"
        sql_select_set += ",tb3.H204302 as tb3_H204302"
        sql_select_set += ",tb3.H204303 as tb3_H204303"
        sql_select_set += ",tb3.H204304 as tb3_H204304"
        sql_select_set += ",tb3.H204305 as tb3_H204305"
        sql_select_set += ",tb3.H204306 as tb3_H204306"
        sql_select_set += ",tb3.H204307 as tb3_H204307"
        sql_select_set += ",tb3.H204308 as tb3_H204308"
        sql_select_set += ",tb3.H204309 as tb3_H204309"
        sql_select_set += ",tb3.H204310 as tb3_H204310"
        sql_select_set += ",tb3.H204311 as tb3_H204311"
        sql_select_set += ",tb3.H204312 as tb3_H204312"
        sql_select_set += ",tb3.H204313 as tb3_H204313"
        sql_select_set += ",tb3.H204314 as tb3_H204314"
        sql_select_set += ",tb3.H204315 as tb3_H204315"
        sql_select_set += ",tb3.H204401 as tb3_H204401"
        sql_select_set += ",tb3.H204402 as tb3_H204402"
        sql_select_set += ",tb3.H204403 as tb3_H204403"
        sql_select_set += ",tb3.H204404 as tb3_H204404"
        sql_select_set += ",tb3.H204405 as tb3_H204405"
        sql_select_set += ",tb3.H204406 as tb3_H204406"
        sql_select_set += ",tb3.H204407 as tb3_H204407"
        sql_select_set += ",tb3.H204408 as tb3_H204408"
        sql_select_set += ",tb3.H204409 as tb3_H204409"
        sql_select_set += ",tb3.H204410 as tb3_H204410"
        sql_select_set += ",tb3.H204411 as tb3_H204411"
        sql_select_set += ",tb3.H204412 as tb3_H204412"
        sql_select_set += ",tb3.H204413 as tb3_H204413"
        sql_select_set += ",tb3.H204414 as tb3_H204414"
        sql_select_set += ",tb3.H204415 as tb3_H204415"
        sql_select_set += ",tb3.H204801 as tb3_H204801"
        sql_select_set += ",tb3.H204802 as tb3_H204802"
        sql_select_set += ",tb3.H204803 as tb3_H204803"
        sql_select_set += ",tb3.H204804 as tb3_H204804"
        sql_select_set += ",tb3.H204805 as tb3_H204805"
        sql_select_set += ",tb3.H204806 as tb3_H204806"
        sql_select_set += ",tb3.H204807 as tb3_H204807"
        sql_select_set += ",tb3.H204808 as tb3_H204808"
        sql_select_set += ",tb3.H204809 as tb3_H204809"
        sql_select_set += ",tb3.H204810 as tb3_H204810"
        sql_select_set += ",tb3.H204811 as tb3_H204811"
        sql_select_set += ",tb3.H204812 as tb3_H204812"
        sql_select_set += ",tb3.H204813 as tb3_H204813"
        sql_select_set += ",tb3.H204814 as tb3_H204814"
        sql_select_set += ",tb3.H204815 as tb3_H204815"
        sql_select_set += ",tb3.H204601 as tb3_H204601"
        sql_select_set += ",tb3.H204602 as tb3_H204602"
        sql_select_set += ",tb3.H204603 as tb3_H204603"
        sql_select_set += ",tb3.H204604 as tb3_H204604"
        sql_select_set += ",tb3.H204605 as tb3_H204605"
        sql_select_set += ",tb3.H204606 as tb3_H204606"
        sql_select_set += ",tb3.H204607 as tb3_H204607"
        sql_select_set += ",tb3.H204608 as tb3_H204608"
        sql_select_set += ",tb3.H204609 as tb3_H204609"
        sql_select_set += ",tb3.H204610 as tb3_H204610"
        sql_select_set += ",tb3.H204611 as tb3_H204611"
        sql_select_set += ",tb3.H204612 as tb3_H204612"
        sql_select_set += ",tb3.H204613 as tb3_H204613"
        sql_select_set += ",tb3.H204614 as tb3_H204614"
        sql_select_set += ",tb3.H204615 as tb3_H204615"
        sql_select_set += ",tb3.H204701 as tb3_H204701"
        sql_select_set += ",tb3.H204702 as tb3_H204702"
        sql_select_set += ",tb3.H204703 as tb3_H204703"
        sql_select_set += ",tb3.H204704 as tb3_H204704"
        sql_select_set += ",tb3.H204705 as tb3_H204705"
        sql_select_set += ",tb3.H204706 as tb3_H204706"
        sql_select_set += ",tb3.H204707 as tb3_H204707"
        sql_select_set += ",tb3.H204708 as tb3_H204708"
        sql_select_set += ",tb3.H204709 as tb3_H204709"
        sql_select_set += ",tb3.H204710 as tb3_H204710"
        sql_select_set += ",tb3.H204711 as tb3_H204711"
        sql_select_set += ",tb3.H204712 as tb3_H204712"
        sql_select_set += ",tb3.H204713 as tb3_H204713"
        sql_select_set += ",tb3.H204714 as tb3_H204714"
        sql_select_set += ",tb3.H204715 as tb3_H204715"
        sql_select_set += ",tb3.H204201 as tb3_H204201"
        sql_select_set += ",tb3.H204202 as tb3_H204202"
        sql_select_set += ",tb3.H204203 as tb3_H204203"
        sql_select_set += ",tb3.H204204 as tb3_H204204"
        sql_select_set += ",tb3.H204205 as tb3_H204205"
        sql_select_set += ",tb3.H204206 as tb3_H204206"
        sql_select_set += ",tb3.H204207 as tb3_H204207"
        sql_select_set += ",tb3.H204208 as tb3_H204208"
        sql_select_set += ",tb3.H204209 as tb3_H204209"
        sql_select_set += ",tb3.H204210 as tb3_H204210"
        sql_select_set += ",tb3.H204211 as tb3_H204211"
        sql_select_set += ",tb3.H204212 as tb3_H204212"
        sql_select_set += ",tb3.H204213 as tb3_H204213"
        sql_select_set += ",tb3.H204214 as tb3_H204214"
        sql_select_set += ",tb3.H204215 as tb3_H204215"
        sql_select_set += ",tb3.H204901 as tb3_H204901"
        sql_select_set += ",tb3.H204902 as tb3_H204902"
        sql_select_set += ",tb3.H204903 as tb3_H204903"
        sql_select_set += ",tb3.H204904 as tb3_H204904"
        sql_select_set += ",tb3.H204905 as tb3_H204905"
        sql_select_set += ",tb3.H204906 as tb3_H204906"
        sql_select_set += ",tb3.H204907 as tb3_H204907"
        sql_select_set += ",tb3.H204908 as tb3_H204908"
        sql_select_set += ",tb3.H204909 as tb3_H204909"
        sql_select_set += ",tb3.H204910 as tb3_H204910"
        sql_select_set += ",tb3.H204911 as tb3_H204911"
        sql_select_set += ",tb3.H204912 as tb3_H204912"
        sql_select_set += ",tb3.H204913 as tb3_H204913"
        sql_select_set += ",tb3.H204914 as tb3_H204914"
        sql_select_set += ",tb3.H204915 as tb3_H204915"

        ' Era-style date text for tb1.H0013: gg1.GENGO followed by the year counted from the era's
        ' start year, then month and day. Converting month and day through to_number drops leading
        ' zeros, so 2020-03-15 in an era whose start year is 2019 gives GENGO & "2年3月15日".
        sql_select_set += ", (gg1.GENGO || to_number(to_char(tb1.H0013,'YYYY'),'9999') - to_number(gg1.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0013,'MM'),'99') || '月' || to_number(to_char(tb1.H0013,'DD'),'99') || '日') AS GH0013"
        ' Same pattern for tb2.H0020 using the gg2 era row.
        sql_select_set += ", (gg2.GENGO || to_number(to_char(tb2.H0020,'YYYY'),'9999') - to_number(gg2.SDATE,'9999') + 1 || '年' || to_number(to_char(tb2.H0020,'MM'),'99') || '月' || to_number(to_char(tb2.H0020,'DD'),'99') || '日') AS GH0020"
        ' Four constant columns carry the cm.GetWareki result, with spaces removed, for gﾈﾝﾄﾞ
        ' minus two years, minus one, the year itself and plus one; every row repeats the same
        ' four values. They are placed inside single quotes, so the result has to stay free of
        ' quote characters to keep the SQL valid.
        sql_select_set += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sql_select_set += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sql_select_set += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sql_select_set += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        sql_select_set += ", hm1.TNM as hm1_TNM"
        sql_select_set += ", hm1.HNM as hm1_HNM"
        sql_select_set += ", tm1.TNM as tm1_TNM"
        ' Shows the 3-digit code from oldhcd when it is positive, otherwise from hcd; FM000 pads
        ' without a leading space. For example, oldhcd 0 and hcd 7 give "007", while oldhcd 12
        ' gives "012".
        sql_select_set += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        sql_select_set += ", jm1.印刷F as jm1_印刷F"
        sql_select_set += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Formats the status time as 24-hour HH:MM:SS text so the report does not apply its own
        ' time format.
        sql_select_set += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' gm1, gm2 and gm3 are the era rows for gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ and wStuki; their GENGO and SDATE
        ' values are exposed so the report can label those three dates.
        sql_select_set += ", gm1.GENGO as gm1_GENGO"
        sql_select_set += ", gm1.SDATE as gm1_SDATE"
        sql_select_set += ", gm2.GENGO as gm2_GENGO"
        sql_select_set += ", gm2.SDATE as gm2_SDATE"
        sql_select_set += ", gm3.GENGO as gm3_GENGO"
        sql_select_set += ", gm3.SDATE as gm3_SDATE"
        ' VB's And binds tighter than Or, so the test reads (1 to 299) Or 0 Or 999. Those codes go
        ' back three months from gﾈﾝｹﾞﾂ and all others go back two. For example, gﾈﾝｹﾞﾂ 2020/05/01
        ' with HCD 100 gives 2020/02/01, and with HCD 500 gives 2020/03/01. IIf returns Object,
        ' which is converted back to Date here.
        Dim wStuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Concatenating a Date converts it with the current culture's default format, so the stuki
        ' column text depends on the server's culture settings.
        sql_select_set += ",'" & wStuki & "' as stuki"

        ' Both inner joins require a matching row in tb2 and tb3 for the same NENDO/TCD/HCD; a tb1
        ' row missing from either table is dropped from the report.
        sql_select_set += " from HENY08001 as tb1"
        sql_select_set += " inner join HENY08002 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        sql_select_set += " inner join HENY08003 as tb3 on tb1.NENDO =  tb3.NENDO and tb1.TCD =  tb3.TCD and tb1.HCD =  tb3.HCD"
        ' Left joins keep the report row when master or status data is absent; those columns then
        ' come back null. The status join only considers rows with DIV 'H'.
        sql_select_set += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql_select_set += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        sql_select_set += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' The Date is compared with a string that VB converts to a Date. When gﾈﾝﾄﾞ is exactly
        ' 2019/01/01, the gm1 era is looked up for the date five months later (2019/06/01); for
        ' every other year it uses gﾈﾝﾄﾞ itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            sql_select_set += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' SDATE and EDATE are compared as yyyyMMdd text; with fixed width, text order equals
            ' date order, so the join picks the era whose range contains the date.
            sql_select_set += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' Era row for the processing month gﾈﾝｹﾞﾂ.
        sql_select_set += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' Era row for wStuki, which is computed with the offset chosen above.
        sql_select_set += " left join GENGO as gm3 on gm3.SDATE <= '" & wStuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wStuki.ToString("yyyyMMdd") & "'"
        ' Per-row era lookups feeding the GH0013 and GH0020 expressions; a date outside every
        ' GENGO range leaves gg1 or gg2 unmatched.
        sql_select_set += " Left Join GENGO As gg1 On gg1.SDATE <= to_char(tb1.H0013,'YYYYMMDD') AND gg1.EDATE >= to_char(tb1.H0013,'YYYYMMDD')"
        sql_select_set += " Left Join GENGO As gg2 On gg2.SDATE <= to_char(tb2.H0020,'YYYYMMDD') AND gg2.EDATE >= to_char(tb2.H0020,'YYYYMMDD')"

        ' gﾈﾝﾄﾞ is embedded through the same culture-dependent Date-to-text conversion as stuki,
        ' so the NENDO comparison relies on that format matching the column's stored values.
        sql_select_set += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"

        sql_select_set += "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()

        ' gikbn1 0 keeps only the session's HCD; gikbn1 1 keeps every HCD whose 保険者マスタ row has SEL
        ' 1. Any other gikbn1 makes both branches false and returns no rows. The scalar subquery
        ' must find at most one 保険者マスタ row per TCD/HCD, or the database raises an error.
        sql_select_set += "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0)"
        sql_select_set += " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))"

        ' Applied on top of the mode filter, so HCD values outside 1 to 299 never appear (001 is
        ' just the number 1). A session HCD such as 999 with gikbn1 0 therefore yields an empty
        ' report.
        sql_select_set += "  and  tb1.HCD between 001 and 299"
        ' Rows reach the report sorted by HCD, which fixes the order in which codes are printed
        ' when gikbn1 selects several of them.
        sql_select_set += " ORDER BY tb1.hcd "
        sql_select_set += ";"
        Exit Function
    End Function
    ''' <summary>
    ''' Builds an alert script and writes it into the page output. JavaScriptStringEncode escapes
    ''' quotes, backslashes and control characters so each message stays inside the single-quoted
    ''' literal. The "\n" is a literal backslash-n in VB, which JavaScript reads as a line break
    ''' between the two messages.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        Dim script As String = "<script language=javascript>"
        script += "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) & "\n" & System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) & "');"
        script += "</" & "script>"
        Response.Write(script)
    End Sub
End Class
