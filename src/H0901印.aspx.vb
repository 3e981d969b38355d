' Serves a printable PDF report. On load it copies the session's parameter structure into page
' fields, then uses them to build a SELECT over HENY1011 joined to master, status and GENGO
' tables. It runs that query on the "kokuho" ODBC connection, binds the first result table to the
' local RDLC report and writes the rendered PDF as the whole response. Sql_Select_Set reads the
' fields that Page_Load fills, so the copy step must come before the query is built. Failures
' other than the abort raised by ending the response are shown as a browser alert through JMsgBox.
Imports System.Web.UI.WebControls
Imports Microsoft.Reporting.WebForms  'PJ14

Public Class H0901印
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Per-request copies of the session Param_Struct values, set in Page_Load; Sql_Select_Set
    ''' reads gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, the two numeric codes and gikbn1 from these rather than from the
    ''' session.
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
    ''' Declared with upper bound 8, so it holds nine elements, indexes 0 to 8.
    ''' </summary>
    Dim gupdchk(8) As String

    Dim cm As New ClsCommon()
    Dim pm As New ClsCommon.Param_Struct

    '---------------------------------------------------------------------

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim sPath As String
        Dim objDb As OdbcDbIf
        Dim ds As DataSet
        Dim rds As ReportDataSource
        'PJ14↓
        Dim sqlstr As String

        ' With no Param in the session the user is sent to the login page in timeout mode;
        ' Redirect ends the response there, so the field copies below never run on empty session
        ' data.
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
        gdiv = pm.gdiv '18.08.23
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3
        ' Fixed-width key: year of gﾈﾝﾄﾞ, yyyyMM of gﾈﾝｹﾞﾂ, two-digit prefecture number,
        ' three-digit insurer number, two-digit gdiv; e.g. 2019, 2019-06, 1, 5, 3 gives
        ' "20192019060100503".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2") '18.08.23

        ' Physical path of the application root with a trailing separator, so appending the .rdlc
        ' name locates the report file there.
        sPath = System.Web.HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

        objDb = New OdbcDbIf
        ' Created before the Try so the Finally block has a DataSet to dispose even if the query
        ' throws before ds is reassigned.
        ds = New DataSet("DataSet1")
        rds = New ReportDataSource

        sqlstr = Sql_Select_Set()
        Try
            objDb.Connect("kokuho")
            ds = objDb.ExecuteSql3(sqlstr, -1)

            ' Reset clears any earlier report definition and data sources before the path and the
            ' single data source are set.
            ReportViewer1.Reset()
            ReportViewer1.LocalReport.ReportPath = sPath + "H0901印.rdlc"

            ' The name must match the dataset name the RDLC refers to, or the report fields will
            ' not bind; only the first table of the result is used.
            rds.Name = "DataSet1"
            rds.Value = ds.Tables(0)
            ReportViewer1.LocalReport.DataSources.Add(rds)

            Dim mimeType As String = Nothing
            Dim encoding As String = Nothing
            Dim fileNameExtension As String = Nothing
            Dim streams As String() = Nothing
            Dim warnings As Warning() = Nothing
            ' Renders with no device info; the out parameters receive the MIME type, encoding,
            ' extension, stream names and warnings, none of which are used afterwards.
            Dim bytesResult As Byte() = ReportViewer1.LocalReport.Render("PDF", Nothing, mimeType, encoding, fileNameExtension, streams, warnings)
            Response.ContentType = "Application/pdf"
            Response.BinaryWrite(bytesResult)
            ' Response.End raises ThreadAbortException, which the first Catch swallows so a
            ' successful PDF is not followed by an error alert.
            Response.End()

        Catch ex As Threading.ThreadAbortException
            'なにもしない
        Catch ex As Exception
            ' Any other failure writes an alert script to the page; since the response was not
            ' ended, the page goes on rendering after that script.
            JMsgBox("Page_Load", ex.Message)
        Finally
            ' Runs on success too, including after the abort from Response.End, so the connection
            ' is released and the DataSet disposed after the PDF has been sent.
            objDb.Disconnect()
            ds.Dispose()
            rds = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds one SELECT by string concatenation, with all parameter values embedded as literals;
    ''' each column is aliased with its table prefix (tb1_, hm1_, tm1_, jm1_, gm1_…) for the
    ''' report's field names.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        '最後にPrint.aspxで調整！！
        Dim sqlstr As String = ""

        sqlstr = "select "
        sqlstr += " tb1.NENDO as tb1_NENDO"
        sqlstr += ",tb1.TCD as tb1_TCD"
        sqlstr += ",tb1.HCD as tb1_HCD"
        sqlstr += ",tb1.H0011 as tb1_H0011"
        sqlstr += ",tb1.H0012 as tb1_H0012"
        sqlstr += ",tb1.H0013 as tb1_H0013"
        sqlstr += ",tb1.H0019 as tb1_H0019"
        sqlstr += ",tb1.H0014 as tb1_H0014"
        sqlstr += ",tb1.H0015 as tb1_H0015"
        sqlstr += ",tb1.H0016 as tb1_H0016"
        sqlstr += ",tb1.H0017 as tb1_H0017"
        sqlstr += ",tb1.H0018 as tb1_H0018"

        sqlstr += ",tb1.H0021 as tb1_H0021"
        sqlstr += ",tb1.H0022 as tb1_H0022"
        sqlstr += ",tb1.H0023 as tb1_H0023"
        sqlstr += ",tb1.H0029 as tb1_H0029"
        sqlstr += ",tb1.H0024 as tb1_H0024"
        sqlstr += ",tb1.H0025 as tb1_H0025"
        sqlstr += ",tb1.H0026 as tb1_H0026"
        sqlstr += ",tb1.H0027 as tb1_H0027"
        sqlstr += ",tb1.H0028 as tb1_H0028"

        sqlstr += ",tb1.H0031 as tb1_H0031"
        sqlstr += ",tb1.H0032 as tb1_H0032"
        sqlstr += ",tb1.H0033 as tb1_H0033"
        sqlstr += ",tb1.H0039 as tb1_H0039"
        sqlstr += ",tb1.H0034 as tb1_H0034"
        sqlstr += ",tb1.H0035 as tb1_H0035"
        sqlstr += ",tb1.H0036 as tb1_H0036"
        sqlstr += ",tb1.H0037 as tb1_H0037"
        sqlstr += ",tb1.H0038 as tb1_H0038"

        sqlstr += ",tb1.H0041 as tb1_H0041"
        sqlstr += ",tb1.H0042 as tb1_H0042"
        sqlstr += ",tb1.H0043 as tb1_H0043"
        sqlstr += ",tb1.H0049 as tb1_H0049"
        sqlstr += ",tb1.H0044 as tb1_H0044"
        sqlstr += ",tb1.H0045 as tb1_H0045"
        sqlstr += ",tb1.H0046 as tb1_H0046"
        sqlstr += ",tb1.H0047 as tb1_H0047"
        sqlstr += ",tb1.H0048 as tb1_H0048"

        sqlstr += ",tb1.H0051 as tb1_H0051"
        sqlstr += ",tb1.H0052 as tb1_H0052"
        sqlstr += ",tb1.H0053 as tb1_H0053"
        sqlstr += ",tb1.H0059 as tb1_H0059"
        sqlstr += ",tb1.H0054 as tb1_H0054"
        sqlstr += ",tb1.H0055 as tb1_H0055"
        sqlstr += ",tb1.H0056 as tb1_H0056"
        sqlstr += ",tb1.H0057 as tb1_H0057"
        sqlstr += ",tb1.H0058 as tb1_H0058"

        sqlstr += ",tb1.H0061 as tb1_H0061"
        sqlstr += ",tb1.H0062 as tb1_H0062"

        sqlstr += ",tb1.H0071 as tb1_H0071"
        sqlstr += ",tb1.H0072 as tb1_H0072"
        sqlstr += ",tb1.H0073 as tb1_H0073"
        sqlstr += ",tb1.H0074 as tb1_H0074"
        sqlstr += ",tb1.H0075 as tb1_H0075"
        sqlstr += ",tb1.H0077 as tb1_H0077"
        sqlstr += ",tb1.H0078 as tb1_H0078"

        sqlstr += ",tb1.H0081 as tb1_H0081"
        sqlstr += ",tb1.H0082 as tb1_H0082"
        sqlstr += ",tb1.H0083 as tb1_H0083"
        sqlstr += ",tb1.H0084 as tb1_H0084"
        sqlstr += ",tb1.H0085 as tb1_H0085"
        sqlstr += ",tb1.H0087 as tb1_H0087"
        sqlstr += ",tb1.H0088 as tb1_H0088"

        sqlstr += ",tb1.H0091 as tb1_H0091"
        sqlstr += ",tb1.H0092 as tb1_H0092"
        sqlstr += ",tb1.H0093 as tb1_H0093"
        sqlstr += ",tb1.H0094 as tb1_H0094"
        sqlstr += ",tb1.H0095 as tb1_H0095"
        sqlstr += ",tb1.H0097 as tb1_H0097"
        sqlstr += ",tb1.H0098 as tb1_H0098"

        sqlstr += ",tb1.H0101 as tb1_H0101"
        sqlstr += ",tb1.H0102 as tb1_H0102"
        sqlstr += ",tb1.H0103 as tb1_H0103"
        sqlstr += ",tb1.H0104 as tb1_H0104"
        sqlstr += ",tb1.H0105 as tb1_H0105"
        sqlstr += ",tb1.H0107 as tb1_H0107"
        sqlstr += ",tb1.H0108 as tb1_H0108"

        sqlstr += ",tb1.H0111 as tb1_H0111"
        sqlstr += ",tb1.H0112 as tb1_H0112"
        sqlstr += ",tb1.H0113 as tb1_H0113"
        sqlstr += ",tb1.H0114 as tb1_H0114"
        sqlstr += ",tb1.H0115 as tb1_H0115"
        sqlstr += ",tb1.H0117 as tb1_H0117"
        sqlstr += ",tb1.H0118 as tb1_H0118"

        sqlstr += ",tb1.H0121 as tb1_H0121"
        sqlstr += ",tb1.H0122 as tb1_H0122"

        sqlstr += ",tb1.H0131 as tb1_H0131"
        sqlstr += ",tb1.H0132 as tb1_H0132"
        sqlstr += ",tb1.H0133 as tb1_H0133"
        sqlstr += ",tb1.H0139 as tb1_H0139"
        sqlstr += ",tb1.H0134 as tb1_H0134"
        sqlstr += ",tb1.H0135 as tb1_H0135"
        sqlstr += ",tb1.H0136 as tb1_H0136"
        sqlstr += ",tb1.H0137 as tb1_H0137"
        sqlstr += ",tb1.H0138 as tb1_H0138"

        sqlstr += ",tb1.H0141 as tb1_H0141"
        sqlstr += ",tb1.H0142 as tb1_H0142"
        sqlstr += ",tb1.H0143 as tb1_H0143"
        sqlstr += ",tb1.H0149 as tb1_H0149"
        sqlstr += ",tb1.H0144 as tb1_H0144"
        sqlstr += ",tb1.H0145 as tb1_H0145"
        sqlstr += ",tb1.H0146 as tb1_H0146"
        sqlstr += ",tb1.H0147 as tb1_H0147"
        sqlstr += ",tb1.H0148 as tb1_H0148"

        sqlstr += ",tb1.H0151 as tb1_H0151"
        sqlstr += ",tb1.H0152 as tb1_H0152"

        sqlstr += ",tb1.H0161 as tb1_H0161"
        sqlstr += ",tb1.H0162 as tb1_H0162"
        sqlstr += ",tb1.H0163 as tb1_H0163"
        sqlstr += ",tb1.H0164 as tb1_H0164"
        sqlstr += ",tb1.H0165 as tb1_H0165"
        sqlstr += ",tb1.H0166 as tb1_H0166"
        sqlstr += ",tb1.H0167 as tb1_H0167"
        sqlstr += ",tb1.H0168 as tb1_H0168"

        sqlstr += ",tb1.H0171 as tb1_H0171"
        sqlstr += ",tb1.H0172 as tb1_H0172"
        sqlstr += ",tb1.H0173 as tb1_H0173"
        sqlstr += ",tb1.H0174 as tb1_H0174"
        sqlstr += ",tb1.H0175 as tb1_H0175"
        sqlstr += ",tb1.H0176 as tb1_H0176"
        sqlstr += ",tb1.H0177 as tb1_H0177"
        sqlstr += ",tb1.H0178 as tb1_H0178"

        sqlstr += ",tb1.H0181 as tb1_H0181"
        sqlstr += ",tb1.H0182 as tb1_H0182"

        sqlstr += ",tb1.H0191 as tb1_H0191"
        sqlstr += ",tb1.H0192 as tb1_H0192"
        sqlstr += ",tb1.H0193 as tb1_H0193"

        sqlstr += ",tb1.H0001 as tb1_H0001"

        ' Four constant columns holding the GetWareki text for two years before, one year before,
        ' the same year as, and one year after gﾈﾝﾄﾞ, with spaces removed.
        sqlstr += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sqlstr += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sqlstr += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sqlstr += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        sqlstr += ", hm1.TNM as hm1_TNM"
        sqlstr += ", hm1.HNM as hm1_HNM"
        sqlstr += ", tm1.TNM as tm1_TNM"

        ' Shows oldhcd when it is above zero, otherwise hcd, both zero-padded to three digits (5
        ' gives "005"); a null oldhcd fails the test, so hcd is used.
        sqlstr += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        sqlstr += ", jm1.印刷F as jm1_印刷F"
        sqlstr += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        sqlstr += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"      'PJ10

        sqlstr += ", gm1.GENGO as gm1_GENGO"
        sqlstr += ", gm1.SDATE as gm1_SDATE"
        sqlstr += ", gm2.GENGO as gm2_GENGO"
        sqlstr += ", gm2.SDATE as gm2_SDATE"
        sqlstr += ", gm3.GENGO as gm3_GENGO"
        sqlstr += ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so the three-month offset applies to insurer numbers 1–299, 0
        ' and 999; any other number gets two months. E.g. gﾈﾝｹﾞﾂ 2019-06-01 gives 2019-03-01 for
        ' 150 and 2019-04-01 for 400.
        Dim wStuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Embedded through the Date's default string form, which follows the server's current
        ' culture.
        sqlstr += ",'" & wStuki & "' as stuki"

        sqlstr += " from HENY1011 as tb1"
        sqlstr += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sqlstr += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        sqlstr += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' Only when gﾈﾝﾄﾞ is exactly 2019-01-01 is gm1 looked up for the date five months later
        ' (2019-06-01); every other year uses gﾈﾝﾄﾞ itself. Each GENGO join picks the row whose
        ' SDATE–EDATE range, compared as yyyyMMdd text, contains the date.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            sqlstr += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"  'PJ24
        Else
            sqlstr += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        sqlstr += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        sqlstr += " left join GENGO as gm3 on gm3.SDATE <= '" & wStuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wStuki.ToString("yyyyMMdd") & "'"

        ' NENDO is compared with gﾈﾝﾄﾞ in its default string form, like stuki above.
        sqlstr += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sqlstr += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' With gikbn1 = 0 only the selected insurer's rows match; with gikbn1 = 1 every insurer
        ' whose 保険者マスタ SEL is 1 matches; any other gikbn1 value matches no rows.
        sqlstr += " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        sqlstr += " and   " & gikbn1.ToString & " = 0)"
        sqlstr += " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 "
        sqlstr += " and   " & gikbn1.ToString & "= 1))"
        ' Applies in both cases, so an insurer number outside 300–887 returns an empty table when
        ' gikbn1 is 0.
        sqlstr += " and  tb1.HCD between 300 and 887"
        sqlstr += " ORDER BY tb1.hcd "
        sqlstr += ";"


        ' Assigning to the function name sets the return value.
        Sql_Select_Set = sqlstr
    End Function

    ''' <summary>
    ''' Writes an inline alert script into the response; both texts go through
    ''' JavaScriptStringEncode so quotes or line breaks in an exception message cannot end the
    ''' string literal. The "\n" stays a literal backslash-n that JavaScript reads as a line break
    ''' between the two texts.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim wScript As String

        wScript = "<script language=javascript>"
        wScript += "alert('" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg1) + "\n" + System.Web.HttpUtility.JavaScriptStringEncode(pMsg2) + "');"
        wScript += "</script>"
        Response.Write(wScript)
    End Sub

End Class
