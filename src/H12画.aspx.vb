Imports System.Data.Odbc

''' <summary>
''' 様式１２ (HENY13, insurers 300 to 887): page load, read, save and check, written after the
''' twin H11画 (H11_.2.aspx.vb) on this page's own Gamen_Set, Gamen_Check and Sql_Update_Set_01.
''' </summary>
Partial Public Class H12画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Loads one HENY13 row, chosen by year, TCD and HCD within the HCD range 300 to 887, into the
    ''' form's text boxes, and saves it back. Page_Load copies the session's Param_Struct and lock
    ''' tokens into page fields. On first load it marks the computed boxes read-only, fills the
    ''' heading and calls Data_Set, which reads through Sql_Select_Set and hands the row to
    ''' Gamen_Set. A save calls Data_Update and then the Data_Set overload on the caller's
    ''' connection, and Data_Update writes a new UPDCHK token that the next save must match.
    ''' Data_Check runs the ClsCheck checks, marks erroneous fields and opens the error print page.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Param carries the user, the keys and the lock level for every request, so a missing
        ' Param sends the user back to login with mode=timeout.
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
        ' The key is 17 characters: year, year-month, two-digit TCD, three-digit HCD and two-digit
        ' gdiv. For example, year 2024, month 202405, TCD 7, HCD 305 and gdiv 1 give
        ' "20242024050730501".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") _
                & gﾈﾝｹﾞﾂ.ToString("yyyyMM") _
                & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") _
                & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") _
                & gdiv.ToString("d2")
        ' gupdchk keeps its lock tokens between requests only through Session("UpdChk"), which
        ' Data_Update and the save handler's catch block write back.
        If Not (Session("UpdChk") Is Nothing) Then
            gupdchk = CType(Session("UpdChk"), String())
        End If
        ' Everything below runs on first load only. The button settings and ReadOnly flags are
        ' kept by ViewState on later postbacks.
        If IsPostBack = False Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' At lock level 1 nothing can be saved or checked, and clearing OnClientClick lets the
            ' back button leave without the unsaved-data prompt.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If
            '入力項目(Gamen_Check の対象)以外は計算項目
            H0902.ReadOnly = True
            H0903.ReadOnly = True
            H0905.ReadOnly = True
            H0910.ReadOnly = True
            H0906.ReadOnly = True
            H0901.ReadOnly = True
            H0011.ReadOnly = True
            H0012.ReadOnly = True
            H0013.ReadOnly = True
            H0909.ReadOnly = True
            H0911.ReadOnly = True
            H0021.ReadOnly = True
            H0022.ReadOnly = True
            H0023.ReadOnly = True
            H0031.ReadOnly = True
            H0032.ReadOnly = True
            H0033.ReadOnly = True
            H0041.ReadOnly = True
            H0046.ReadOnly = True
            H0047.ReadOnly = True
            H0042.ReadOnly = True
            H0081.ReadOnly = True
            H0086.ReadOnly = True
            H0087.ReadOnly = True
            H0082.ReadOnly = True
            H0241.ReadOnly = True
            H0246.ReadOnly = True
            H0247.ReadOnly = True
            H0242.ReadOnly = True
            H0093.ReadOnly = True
            H0091.ReadOnly = True
            H0092.ReadOnly = True
            H0094.ReadOnly = True
            H0095.ReadOnly = True
            H0051.ReadOnly = True
            H0052.ReadOnly = True
            H0054.ReadOnly = True
            H0055.ReadOnly = True
            H0061.ReadOnly = True
            H0062.ReadOnly = True
            H0064.ReadOnly = True
            H0065.ReadOnly = True
            H0151.ReadOnly = True
            H0152.ReadOnly = True
            H0211.ReadOnly = True
            H0212.ReadOnly = True
            H0173.ReadOnly = True
            H0171.ReadOnly = True
            H0172.ReadOnly = True
            H0174.ReadOnly = True
            H0175.ReadOnly = True
            H0143.ReadOnly = True
            H0144.ReadOnly = True
            H0121.ReadOnly = True
            H0122.ReadOnly = True
            H0131.ReadOnly = True
            H0132.ReadOnly = True
            H0141.ReadOnly = True
            H0142.ReadOnly = True
            H0145.ReadOnly = True
            H0251.ReadOnly = True
            H0252.ReadOnly = True
            H0261.ReadOnly = True
            H0262.ReadOnly = True
            H0271.ReadOnly = True
            H0272.ReadOnly = True
            H0275.ReadOnly = True
            '率は Gamen_Set がフラグの立つものだけ開ける
            H0214.ReadOnly = True
            H0216.ReadOnly = True
            H0218.ReadOnly = True
            H0219.ReadOnly = True
            H0223.ReadOnly = True
            H0224.ReadOnly = True
            H0227.ReadOnly = True
            H0228.ReadOnly = True
            ' H0053, which Gamen_Check also validates, is in neither ReadOnly list, so it keeps
            ' whatever setting the markup gives it.
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")        '年度
            ' TCD and HCD are shown zero-padded, so 7 becomes "07" and 5 becomes "005", and these
            ' padded texts are the conditions for the two name lookups.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' This overload opens its own connection. A read error shows an alert and leaves the
            ' boxes as they were.
            Data_Set()

            ' Only page controls and their direct children are searched for the first visible,
            ' editable TextBox. Exit For ends the inner loop only, so the outer loop goes on to
            ' the next top-level control.
            For Each ctl1 In Page.Controls
                For Each ctl2 In ctl1.Controls
                    If ctl2.GetType.ToString = "System.Web.UI.WebControls.TextBox" AndAlso (ctl2.Visible = True And ctl2.ReadOnly = False) Then
                        ctl2.Focus()
                        Exit For
                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Returns True once the read finished without an exception, even when no row matched.
    ''' </summary>
    Private Function Data_Set() As Boolean

        Dim Rd As OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim db As New OdbcDbIf
        Data_Set = False

        sql = Sql_Select_Set()

        Try
            db.Connect("kokuho")

            ' The three values fill the ? placeholders of Sql_Select_Set in order: NENDO, TCD,
            ' HCD.
            Rd = db.ExecuteSql2(sql, -1, New Object() {gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ})

            ' With no matching row, Gamen_Set is skipped and the form keeps its current values.
            If Rd.HasRows = True Then
                Rd.Read()
                Gamen_Set(Rd)
            End If
            db.Disconnect()

            Rd.Dispose()
            Data_Set = True

        Catch ex As Exception
            If Rd IsNot Nothing Then Rd.Dispose()
            db.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' This version runs on the caller's connection and open transaction, so after a save it reads
    ''' back the row just written before the commit. It neither connects nor disconnects.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        Dim Rd As OdbcDataReader = Nothing
        Dim sql As String = ""
        Data_Set = False
        Dim mBase As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        sql = Sql_Select_Set()

        Try
            Rd = db.ExecuteSql2(sql, -1, New Object() {gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ})

            If Rd.HasRows = True Then
                Rd.Read()
                Gamen_Set(Rd)
            End If
            Rd.Dispose()
            Data_Set = True

        Catch ex As Exception
            Dim host = System.Web.HttpContext.Current.Request.UserHostAddress  'エラーログ用
            Dim brwsr As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, host, brwsr, guserid, "H12画", mBase, ex.Source, ex.Message))
            If Rd IsNot Nothing Then Rd.Dispose()
            ' The error is logged and then passed up, so 登録ボタン_Click rolls back the whole
            ' transaction.
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Sets gupdchk(0) to a new token, updates the row on the caller's transaction, and on success
    ''' makes that token the one the next save is checked against.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        Dim sql As String = ""
        Data_Update = False
        Dim mBase As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Dim dt As DateTime = Date.Now()
        ' "yyyy/MM/dd HH:mm:ss" is 19 characters, and the three millisecond digits make 22.
        ' Cutting to 20 keeps only the first millisecond digit, so 678 ms adds "6".
        gupdchk(0) = dt.ToString("yyyy/MM/dd HH:mm:ss") & dt.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            sql = Sql_Update_Set_01()
            ' A result of 0 is taken to mean that no row matched. That happens when UPDCHK no
            ' longer equals gupdchk(1), or when the key falls outside the HCD range.
            If db.ExecuteSql5(sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' The new token becomes the expected one only after the update succeeded. On failure
            ' the caller restores the earlier tokens.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True

        Catch ex As Exception
            Dim host = System.Web.HttpContext.Current.Request.UserHostAddress  'エラーログ用
            Dim brwsr As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, host, brwsr, guserid, "H12画", mBase, ex.Source, ex.Message))
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when the checks, the marker updates and the print window registration all
    ''' ran without an exception. ck is closed in every case.
    ''' </summary>
    Private Function Data_Check() As Boolean

        Dim hs As Boolean = False

        Dim ck As New ClsCheck
        ck.Open()
        ck.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ck.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ck.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        ck.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        ck.gdiv = gdiv

        Try
            ' Markers are cleared first, so only errors from this run stay marked.
            H0051MK.Text = ""
            H0121MK.Text = ""
            H0141MK.Text = ""
            H0151MK.Text = ""
            H0211MK.Text = ""
            H0251MK.Text = ""
            H0261MK.Text = ""

            ' The two calls run before H12CHK(0) and HJERR作(10), on the keys set on ck above.
            ck.HJERR削()
            ck.HJERRW削()

            '様式１２のチェック (HCHECK と同じく HJERR作(10))
            ck.H12CHK(0)
            ck.HJERR作(10)

            ' Each of the seven error codes marks one field group when HJERR holds a record for it
            ' with 正誤 = '×'. Codes not listed here put no marker on the form.
            If ck.Exist(1, "EH12002", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0051MK.Text = "ERR"
            End If
            If ck.Exist(1, "EH12006", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0121MK.Text = "ERR"
            End If
            If ck.Exist(1, "EH12007", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0141MK.Text = "ERR"
            End If
            If ck.Exist(1, "EH12008", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0151MK.Text = "ERR"
            End If
            If ck.Exist(1, "EH12012", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0211MK.Text = "ERR"
            End If
            If ck.Exist(1, "EH12013", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0251MK.Text = "ERR"
            End If
            If ck.Exist(1, "EH12014", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0261MK.Text = "ERR"
            End If

            ' gikbn1 = 1 is written back into the session Param, so the print page and later loads
            ' of this page read it from there.
            pm.gikbn1 = 1
            Session("Param") = pm
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")
            hs = True

        Catch ex As Exception
            JMsgBox("Data_Check", ex.Message)
        Finally
            ck.Close()
        End Try

        Return hs

    End Function

    ''' <summary>
    ''' Builds the parameterised read that both Data_Set overloads run.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim sql As String = ""

        sql = "select "

        ' Every column is aliased with a tb1_ prefix, and those aliases are the names the reader
        ' passed to Gamen_Set exposes.
        sql += " tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.H0902 as tb1_H0902"
        sql += ",tb1.H0903 as tb1_H0903"
        sql += ",tb1.H0905 as tb1_H0905"
        sql += ",tb1.H0910 as tb1_H0910"
        sql += ",tb1.H0906 as tb1_H0906"
        sql += ",tb1.H0901 as tb1_H0901"
        sql += ",tb1.H0011 as tb1_H0011"
        sql += ",tb1.H0012 as tb1_H0012"
        sql += ",tb1.H0013 as tb1_H0013"
        sql += ",tb1.H0909 as tb1_H0909"
        sql += ",tb1.H0911 as tb1_H0911"
        sql += ",tb1.H0021 as tb1_H0021"
        sql += ",tb1.H0022 as tb1_H0022"
        sql += ",tb1.H0023 as tb1_H0023"
        sql += ",tb1.H0031 as tb1_H0031"
        sql += ",tb1.H0032 as tb1_H0032"
        sql += ",tb1.H0033 as tb1_H0033"
        sql += ",tb1.H0214 as tb1_H0214"
        sql += ",tb1.H0219 as tb1_H0219"
        sql += ",tb1.H0216 as tb1_H0216"
        sql += ",tb1.H0218 as tb1_H0218"
        sql += ",tb1.H0223 as tb1_H0223"
        sql += ",tb1.H0228 as tb1_H0228"
        sql += ",tb1.H0224 as tb1_H0224"
        sql += ",tb1.H0227 as tb1_H0227"
        sql += ",tb1.H0041 as tb1_H0041"
        sql += ",tb1.H0046 as tb1_H0046"
        sql += ",tb1.H0047 as tb1_H0047"
        sql += ",tb1.H0042 as tb1_H0042"
        sql += ",tb1.H0081 as tb1_H0081"
        sql += ",tb1.H0086 as tb1_H0086"
        sql += ",tb1.H0087 as tb1_H0087"
        sql += ",tb1.H0082 as tb1_H0082"
        sql += ",tb1.H0241 as tb1_H0241"
        sql += ",tb1.H0246 as tb1_H0246"
        sql += ",tb1.H0247 as tb1_H0247"
        sql += ",tb1.H0242 as tb1_H0242"
        sql += ",tb1.H0093 as tb1_H0093"
        sql += ",tb1.H0091 as tb1_H0091"
        sql += ",tb1.H0092 as tb1_H0092"
        sql += ",tb1.H0094 as tb1_H0094"
        sql += ",tb1.H0095 as tb1_H0095"
        sql += ",tb1.H0053 as tb1_H0053"
        sql += ",tb1.H0051 as tb1_H0051"
        sql += ",tb1.H0052 as tb1_H0052"
        sql += ",tb1.H0054 as tb1_H0054"
        sql += ",tb1.H0055 as tb1_H0055"
        sql += ",tb1.H0061 as tb1_H0061"
        sql += ",tb1.H0062 as tb1_H0062"
        sql += ",tb1.H0064 as tb1_H0064"
        sql += ",tb1.H0065 as tb1_H0065"
        sql += ",tb1.H0151 as tb1_H0151"
        sql += ",tb1.H0152 as tb1_H0152"
        sql += ",tb1.H0211 as tb1_H0211"
        sql += ",tb1.H0212 as tb1_H0212"
        sql += ",tb1.H0173 as tb1_H0173"
        sql += ",tb1.H0171 as tb1_H0171"
        sql += ",tb1.H0172 as tb1_H0172"
        sql += ",tb1.H0174 as tb1_H0174"
        sql += ",tb1.H0175 as tb1_H0175"
        sql += ",tb1.H0143 as tb1_H0143"
        sql += ",tb1.H0144 as tb1_H0144"
        sql += ",tb1.H0121 as tb1_H0121"
        sql += ",tb1.H0122 as tb1_H0122"
        sql += ",tb1.H0131 as tb1_H0131"
        sql += ",tb1.H0132 as tb1_H0132"
        sql += ",tb1.H0141 as tb1_H0141"
        sql += ",tb1.H0142 as tb1_H0142"
        sql += ",tb1.H0145 as tb1_H0145"
        sql += ",tb1.H0251 as tb1_H0251"
        sql += ",tb1.H0252 as tb1_H0252"
        sql += ",tb1.H0261 as tb1_H0261"
        sql += ",tb1.H0262 as tb1_H0262"
        sql += ",tb1.H0271 as tb1_H0271"
        sql += ",tb1.H0272 as tb1_H0272"
        sql += ",tb1.H0275 as tb1_H0275"
        ' UPDCHK is read together with the data, so the lock value belongs to the same row state
        ' that is shown.
        sql += ",tb1.UPDCHK as tb1_UPDCHK"

        sql += " from HENY13 as tb1"

        ' Placeholders are positional, so the order NENDO, TCD, HCD must match the value array in
        ' Data_Set.
        sql += "  where tb1.NENDO = ? and tb1.TCD = ? and tb1.HCD = ?"
        ' This is the same HCD range as the update, so an HCD outside 300 to 887 returns no row
        ' and the form stays unfilled.
        sql += " and  tb1.HCD between 300 and 887"
        sql += ";"

        Sql_Select_Set = sql

    End Function

End Class
