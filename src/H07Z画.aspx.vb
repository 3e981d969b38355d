' Sets up a two-section data-entry page whose sections are grids of text boxes prefixed H1 and H2.
' On every request Page_Load checks the session and copies the values stored in Session("Param")
' into page-level fields, then builds the key string gchkkey from them. Only on the first request,
' before any postback, it locks the lock-dependent buttons, makes the derived grid columns
' read-only and adds select-on-focus script to the boxes. It then fills the heading and caption
' labels, calls Data_Set, and moves focus to the first editable text box it finds. Postbacks rely
' on view state to carry these first-request settings forward.
Imports System.Data.SqlClient
Imports System.Math
Imports SELNETIX.ClsCommon
Imports iTextSharp.text.pdf
Imports iTextSharp.text


Partial Public Class H07Z画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, including postbacks. Only the block guarded by IsPostBack is limited
    ''' to the first load. Everything before that block, such as the session check, the field copies
    ''' and gchkkey, is recomputed each time.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Without a Session("Param") value the page cannot continue, so it redirects to the login
        ' page with mode=timeout. The single-argument Response.Redirect ends the response, so the
        ' field copies below never run with pm unset.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' The object stored in the session is taken as pm. Every page-level value below is
            ' read from it, so a change to the session object shows up on the next request.
            pm = Session("Param")
        End If
        ' The user id is copied from pm on each request, not only on the first load.
        guserid = pm.guserid

        ' The prefecture number, insurer number, month date, year date, division and menu are
        ' copied from pm. gchkkey below and the labels in the first-load block are built from the
        ' first five of these.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        gdiv = pm.gdiv
        gmenu = pm.gmenu

        ' These six flags are copied unchanged from pm. Nothing in Page_Load reads them, so any
        ' use of them happens in other members of the class.
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        ' Concatenates the year of gﾈﾝﾄﾞ, the year and month of gﾈﾝｹﾞﾂ, and the three codes with
        ' zero padding. For example, a year date in 2023, a month date of May 2023, prefecture 7,
        ' insurer 12 and division 3 give "2023" & "202305" & "07" & "012" & "03" =
        ' "20232023050701203". The padding formats never truncate, so a prefecture code of 100
        ' would make the key one character longer.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' gupdchk is overwritten only when the session holds an UpdChk value. When the session has
        ' none, the field keeps whatever value it already had.
        If Session("UpdChk") Is Nothing Then
        Else
            ' The session value is assigned directly, with no conversion or check.
            gupdchk = Session("UpdChk")
        End If
        ' Everything in this block runs on the first load only. ReadOnly, Visible, OnClientClick,
        ' the added attributes and the label texts are then kept across postbacks through view
        ' state, not set again.
        If Not IsPostBack Then

            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' When pm.gLock is 1, the register and check buttons are hidden. Hidden buttons are
            ' not rendered, so they cannot post back. The leave-page confirmation is cleared as
            ' well, because there is no unsaved entry to warn about.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If
            ' The control is hidden, so it is not rendered, but its Text set below is still held
            ' on the server and in view state.
            NENDO.Visible = False          '画面キャプチャ用

            ' In the H1 grid, the columns numbered 0, 1, 2, 3, 6 and 7 are made read-only for all
            ' fifteen rows, 01 to 15. Columns 4, 8 and 9 (H1044xx, H1048xx and H1049xx) are left
            ' editable. An ASP.NET TextBox ignores posted values while ReadOnly is true, so a
            ' client-side change to these boxes does not reach the server.
            H104001.ReadOnly = True
            H104101.ReadOnly = True
            H104201.ReadOnly = True
            H104301.ReadOnly = True
            H104601.ReadOnly = True
            H104701.ReadOnly = True
            H104002.ReadOnly = True
            H104102.ReadOnly = True
            H104202.ReadOnly = True
            H104302.ReadOnly = True
            H104602.ReadOnly = True
            H104702.ReadOnly = True
            H104003.ReadOnly = True
            H104103.ReadOnly = True
            H104203.ReadOnly = True
            H104303.ReadOnly = True
            H104603.ReadOnly = True
            H104703.ReadOnly = True
            H104004.ReadOnly = True
            H104104.ReadOnly = True
            H104204.ReadOnly = True
            H104304.ReadOnly = True
            H104604.ReadOnly = True
            H104704.ReadOnly = True
            H104005.ReadOnly = True
            H104105.ReadOnly = True
            H104205.ReadOnly = True
            H104305.ReadOnly = True
            H104605.ReadOnly = True
            H104705.ReadOnly = True
            H104006.ReadOnly = True
            H104106.ReadOnly = True
            H104206.ReadOnly = True
            H104306.ReadOnly = True
            H104606.ReadOnly = True
            H104706.ReadOnly = True
            H104007.ReadOnly = True
            H104107.ReadOnly = True
            H104207.ReadOnly = True
            H104307.ReadOnly = True
            H104607.ReadOnly = True
            H104707.ReadOnly = True
            H104008.ReadOnly = True
            H104108.ReadOnly = True
            H104208.ReadOnly = True
            H104308.ReadOnly = True
            H104608.ReadOnly = True
            H104708.ReadOnly = True
            H104009.ReadOnly = True
            H104109.ReadOnly = True
            H104209.ReadOnly = True
            H104309.ReadOnly = True
            H104609.ReadOnly = True
            H104709.ReadOnly = True
            H104010.ReadOnly = True
            H104110.ReadOnly = True
            H104210.ReadOnly = True
            H104310.ReadOnly = True
            H104610.ReadOnly = True
            H104710.ReadOnly = True
            H104011.ReadOnly = True
            H104111.ReadOnly = True
            H104211.ReadOnly = True
            H104311.ReadOnly = True
            H104611.ReadOnly = True
            H104711.ReadOnly = True
            H104012.ReadOnly = True
            H104112.ReadOnly = True
            H104212.ReadOnly = True
            H104312.ReadOnly = True
            H104612.ReadOnly = True
            H104712.ReadOnly = True
            H104013.ReadOnly = True
            H104113.ReadOnly = True
            H104213.ReadOnly = True
            H104313.ReadOnly = True
            H104613.ReadOnly = True
            H104713.ReadOnly = True
            H104014.ReadOnly = True
            H104114.ReadOnly = True
            H104214.ReadOnly = True
            H104314.ReadOnly = True
            H104614.ReadOnly = True
            H104714.ReadOnly = True
            H104015.ReadOnly = True
            H104115.ReadOnly = True
            H104215.ReadOnly = True
            H104315.ReadOnly = True
            H104615.ReadOnly = True
            H104715.ReadOnly = True
            ' The H1 single fields 01, 03, 04, 07, 08 and 09 are read-only as well. H1202, H1205
            ' and H1206 are not referenced in this method.
            H1201.ReadOnly = True
            H1203.ReadOnly = True
            H1204.ReadOnly = True
            H1208.ReadOnly = True
            H1209.ReadOnly = True
            H1207.ReadOnly = True

            ' H1211 and H1213 are both read-only and hidden, so they are not rendered at all.
            ' Their values stay server-side only.
            H1211.ReadOnly = True
            H1211.Visible = False
            H1213.ReadOnly = True
            H1213.Visible = False

            ' The H2 grid repeats the H1 layout exactly. Columns 0, 1, 2, 3, 6 and 7 are read-only
            ' across rows 01 to 15, and columns 4, 8 and 9 stay editable. Any change to one
            ' section's locked columns must be made in both blocks to keep them consistent.
            H204001.ReadOnly = True
            H204101.ReadOnly = True
            H204201.ReadOnly = True
            H204301.ReadOnly = True
            H204601.ReadOnly = True
            H204701.ReadOnly = True
            H204002.ReadOnly = True
            H204102.ReadOnly = True
            H204202.ReadOnly = True
            H204302.ReadOnly = True
            H204602.ReadOnly = True
            H204702.ReadOnly = True
            H204003.ReadOnly = True
            H204103.ReadOnly = True
            H204203.ReadOnly = True
            H204303.ReadOnly = True
            H204603.ReadOnly = True
            H204703.ReadOnly = True
            H204004.ReadOnly = True
            H204104.ReadOnly = True
            H204204.ReadOnly = True
            H204304.ReadOnly = True
            H204604.ReadOnly = True
            H204704.ReadOnly = True
            H204005.ReadOnly = True
            H204105.ReadOnly = True
            H204205.ReadOnly = True
            H204305.ReadOnly = True
            H204605.ReadOnly = True
            H204705.ReadOnly = True
            H204006.ReadOnly = True
            H204106.ReadOnly = True
            H204206.ReadOnly = True
            H204306.ReadOnly = True
            H204606.ReadOnly = True
            H204706.ReadOnly = True
            H204007.ReadOnly = True
            H204107.ReadOnly = True
            H204207.ReadOnly = True
            H204307.ReadOnly = True
            H204607.ReadOnly = True
            H204707.ReadOnly = True
            H204008.ReadOnly = True
            H204108.ReadOnly = True
            H204208.ReadOnly = True
            H204308.ReadOnly = True
            H204608.ReadOnly = True
            H204708.ReadOnly = True
            H204009.ReadOnly = True
            H204109.ReadOnly = True
            H204209.ReadOnly = True
            H204309.ReadOnly = True
            H204609.ReadOnly = True
            H204709.ReadOnly = True
            H204010.ReadOnly = True
            H204110.ReadOnly = True
            H204210.ReadOnly = True
            H204310.ReadOnly = True
            H204610.ReadOnly = True
            H204710.ReadOnly = True
            H204011.ReadOnly = True
            H204111.ReadOnly = True
            H204211.ReadOnly = True
            H204311.ReadOnly = True
            H204611.ReadOnly = True
            H204711.ReadOnly = True
            H204012.ReadOnly = True
            H204112.ReadOnly = True
            H204212.ReadOnly = True
            H204312.ReadOnly = True
            H204612.ReadOnly = True
            H204712.ReadOnly = True
            H204013.ReadOnly = True
            H204113.ReadOnly = True
            H204213.ReadOnly = True
            H204313.ReadOnly = True
            H204613.ReadOnly = True
            H204713.ReadOnly = True
            H204014.ReadOnly = True
            H204114.ReadOnly = True
            H204214.ReadOnly = True
            H204314.ReadOnly = True
            H204614.ReadOnly = True
            H204714.ReadOnly = True
            H204015.ReadOnly = True
            H204115.ReadOnly = True
            H204215.ReadOnly = True
            H204315.ReadOnly = True
            H204615.ReadOnly = True
            H204715.ReadOnly = True
            ' These are the same single fields as in the H1 section, with the H2 prefix.
            H2201.ReadOnly = True
            H2203.ReadOnly = True
            H2204.ReadOnly = True
            H2208.ReadOnly = True
            H2209.ReadOnly = True
            H2207.ReadOnly = True

            ' As in H1, the 11 and 13 fields are read-only and not rendered.
            H2211.ReadOnly = True
            H2211.Visible = False
            H2213.ReadOnly = True
            H2213.Visible = False

            ' Each box in the H1 grid, including the read-only columns 0 to 3, 6 and 7 and the
            ' editable columns 4, 8 and 9, gets a script that selects its whole content on focus.
            ' Typing into an editable box therefore replaces its value instead of appending to it.
            ' The attribute is added once on first load, and view state keeps it on postbacks.
            H104001.Attributes.Add("onfocus", "this.select();")
            H104101.Attributes.Add("onfocus", "this.select();")
            H104201.Attributes.Add("onfocus", "this.select();")
            H104301.Attributes.Add("onfocus", "this.select();")
            H104401.Attributes.Add("onfocus", "this.select();")
            H104801.Attributes.Add("onfocus", "this.select();")
            H104901.Attributes.Add("onfocus", "this.select();")
            H104601.Attributes.Add("onfocus", "this.select();")
            H104701.Attributes.Add("onfocus", "this.select();")
            H104002.Attributes.Add("onfocus", "this.select();")
            H104102.Attributes.Add("onfocus", "this.select();")
            H104202.Attributes.Add("onfocus", "this.select();")
            H104302.Attributes.Add("onfocus", "this.select();")
            H104402.Attributes.Add("onfocus", "this.select();")
            H104802.Attributes.Add("onfocus", "this.select();")
            H104902.Attributes.Add("onfocus", "this.select();")
            H104602.Attributes.Add("onfocus", "this.select();")
            H104702.Attributes.Add("onfocus", "this.select();")
            H104003.Attributes.Add("onfocus", "this.select();")
            H104103.Attributes.Add("onfocus", "this.select();")
            H104203.Attributes.Add("onfocus", "this.select();")
            H104303.Attributes.Add("onfocus", "this.select();")
            H104403.Attributes.Add("onfocus", "this.select();")
            H104803.Attributes.Add("onfocus", "this.select();")
            H104903.Attributes.Add("onfocus", "this.select();")
            H104603.Attributes.Add("onfocus", "this.select();")
            H104703.Attributes.Add("onfocus", "this.select();")
            H104004.Attributes.Add("onfocus", "this.select();")
            H104104.Attributes.Add("onfocus", "this.select();")
            H104204.Attributes.Add("onfocus", "this.select();")
            H104304.Attributes.Add("onfocus", "this.select();")
            H104404.Attributes.Add("onfocus", "this.select();")
            H104804.Attributes.Add("onfocus", "this.select();")
            H104904.Attributes.Add("onfocus", "this.select();")
            H104604.Attributes.Add("onfocus", "this.select();")
            H104704.Attributes.Add("onfocus", "this.select();")
            H104005.Attributes.Add("onfocus", "this.select();")
            H104105.Attributes.Add("onfocus", "this.select();")
            H104205.Attributes.Add("onfocus", "this.select();")
            H104305.Attributes.Add("onfocus", "this.select();")
            H104405.Attributes.Add("onfocus", "this.select();")
            H104805.Attributes.Add("onfocus", "this.select();")
            H104905.Attributes.Add("onfocus", "this.select();")
            H104605.Attributes.Add("onfocus", "this.select();")
            H104705.Attributes.Add("onfocus", "this.select();")
            H104006.Attributes.Add("onfocus", "this.select();")
            H104106.Attributes.Add("onfocus", "this.select();")
            H104206.Attributes.Add("onfocus", "this.select();")
            H104306.Attributes.Add("onfocus", "this.select();")
            H104406.Attributes.Add("onfocus", "this.select();")
            H104806.Attributes.Add("onfocus", "this.select();")
            H104906.Attributes.Add("onfocus", "this.select();")
            H104606.Attributes.Add("onfocus", "this.select();")
            H104706.Attributes.Add("onfocus", "this.select();")
            H104007.Attributes.Add("onfocus", "this.select();")
            H104107.Attributes.Add("onfocus", "this.select();")
            H104207.Attributes.Add("onfocus", "this.select();")
            H104307.Attributes.Add("onfocus", "this.select();")
            H104407.Attributes.Add("onfocus", "this.select();")
            H104807.Attributes.Add("onfocus", "this.select();")
            H104907.Attributes.Add("onfocus", "this.select();")
            H104607.Attributes.Add("onfocus", "this.select();")
            H104707.Attributes.Add("onfocus", "this.select();")
            H104008.Attributes.Add("onfocus", "this.select();")
            H104108.Attributes.Add("onfocus", "this.select();")
            H104208.Attributes.Add("onfocus", "this.select();")
            H104308.Attributes.Add("onfocus", "this.select();")
            H104408.Attributes.Add("onfocus", "this.select();")
            H104808.Attributes.Add("onfocus", "this.select();")
            H104908.Attributes.Add("onfocus", "this.select();")
            H104608.Attributes.Add("onfocus", "this.select();")
            H104708.Attributes.Add("onfocus", "this.select();")
            H104009.Attributes.Add("onfocus", "this.select();")
            H104109.Attributes.Add("onfocus", "this.select();")
            H104209.Attributes.Add("onfocus", "this.select();")
            H104309.Attributes.Add("onfocus", "this.select();")
            H104409.Attributes.Add("onfocus", "this.select();")
            H104809.Attributes.Add("onfocus", "this.select();")
            H104909.Attributes.Add("onfocus", "this.select();")
            H104609.Attributes.Add("onfocus", "this.select();")
            H104709.Attributes.Add("onfocus", "this.select();")
            H104010.Attributes.Add("onfocus", "this.select();")
            H104110.Attributes.Add("onfocus", "this.select();")
            H104210.Attributes.Add("onfocus", "this.select();")
            H104310.Attributes.Add("onfocus", "this.select();")
            H104410.Attributes.Add("onfocus", "this.select();")
            H104810.Attributes.Add("onfocus", "this.select();")
            H104910.Attributes.Add("onfocus", "this.select();")
            H104610.Attributes.Add("onfocus", "this.select();")
            H104710.Attributes.Add("onfocus", "this.select();")
            H104011.Attributes.Add("onfocus", "this.select();")
            H104111.Attributes.Add("onfocus", "this.select();")
            H104211.Attributes.Add("onfocus", "this.select();")
            H104311.Attributes.Add("onfocus", "this.select();")
            H104411.Attributes.Add("onfocus", "this.select();")
            H104811.Attributes.Add("onfocus", "this.select();")
            H104911.Attributes.Add("onfocus", "this.select();")
            H104611.Attributes.Add("onfocus", "this.select();")
            H104711.Attributes.Add("onfocus", "this.select();")
            H104012.Attributes.Add("onfocus", "this.select();")
            H104112.Attributes.Add("onfocus", "this.select();")
            H104212.Attributes.Add("onfocus", "this.select();")
            H104312.Attributes.Add("onfocus", "this.select();")
            H104412.Attributes.Add("onfocus", "this.select();")
            H104812.Attributes.Add("onfocus", "this.select();")
            H104912.Attributes.Add("onfocus", "this.select();")
            H104612.Attributes.Add("onfocus", "this.select();")
            H104712.Attributes.Add("onfocus", "this.select();")
            H104013.Attributes.Add("onfocus", "this.select();")
            H104113.Attributes.Add("onfocus", "this.select();")
            H104213.Attributes.Add("onfocus", "this.select();")
            H104313.Attributes.Add("onfocus", "this.select();")
            H104413.Attributes.Add("onfocus", "this.select();")
            H104813.Attributes.Add("onfocus", "this.select();")
            H104913.Attributes.Add("onfocus", "this.select();")
            H104613.Attributes.Add("onfocus", "this.select();")
            H104713.Attributes.Add("onfocus", "this.select();")
            H104014.Attributes.Add("onfocus", "this.select();")
            H104114.Attributes.Add("onfocus", "this.select();")
            H104214.Attributes.Add("onfocus", "this.select();")
            H104314.Attributes.Add("onfocus", "this.select();")
            H104414.Attributes.Add("onfocus", "this.select();")
            H104814.Attributes.Add("onfocus", "this.select();")
            H104914.Attributes.Add("onfocus", "this.select();")
            H104614.Attributes.Add("onfocus", "this.select();")
            H104714.Attributes.Add("onfocus", "this.select();")
            H104015.Attributes.Add("onfocus", "this.select();")
            H104115.Attributes.Add("onfocus", "this.select();")
            H104215.Attributes.Add("onfocus", "this.select();")
            H104315.Attributes.Add("onfocus", "this.select();")
            H104415.Attributes.Add("onfocus", "this.select();")
            H104815.Attributes.Add("onfocus", "this.select();")
            H104915.Attributes.Add("onfocus", "this.select();")
            H104615.Attributes.Add("onfocus", "this.select();")
            H104715.Attributes.Add("onfocus", "this.select();")
            ' The same select-on-focus script goes on the H1 single fields, including the hidden
            ' H1211 and H1213.
            H1201.Attributes.Add("onfocus", "this.select();")
            H1203.Attributes.Add("onfocus", "this.select();")
            H1204.Attributes.Add("onfocus", "this.select();")
            H1208.Attributes.Add("onfocus", "this.select();")
            H1209.Attributes.Add("onfocus", "this.select();")
            H1207.Attributes.Add("onfocus", "this.select();")
            H1211.Attributes.Add("onfocus", "this.select();")
            H1213.Attributes.Add("onfocus", "this.select();")
            ' The H2 grid gets the same onfocus script, row by row, in the same column order as
            ' H1.
            H204001.Attributes.Add("onfocus", "this.select();")
            H204101.Attributes.Add("onfocus", "this.select();")
            H204201.Attributes.Add("onfocus", "this.select();")
            H204301.Attributes.Add("onfocus", "this.select();")
            H204401.Attributes.Add("onfocus", "this.select();")
            H204801.Attributes.Add("onfocus", "this.select();")
            H204901.Attributes.Add("onfocus", "this.select();")
            H204601.Attributes.Add("onfocus", "this.select();")
            H204701.Attributes.Add("onfocus", "this.select();")
            H204002.Attributes.Add("onfocus", "this.select();")
            H204102.Attributes.Add("onfocus", "this.select();")
            H204202.Attributes.Add("onfocus", "this.select();")
            H204302.Attributes.Add("onfocus", "this.select();")
            H204402.Attributes.Add("onfocus", "this.select();")
            H204802.Attributes.Add("onfocus", "this.select();")
            H204902.Attributes.Add("onfocus", "this.select();")
            H204602.Attributes.Add("onfocus", "this.select();")
            H204702.Attributes.Add("onfocus", "this.select();")
            H204003.Attributes.Add("onfocus", "this.select();")
            H204103.Attributes.Add("onfocus", "this.select();")
            H204203.Attributes.Add("onfocus", "this.select();")
            H204303.Attributes.Add("onfocus", "this.select();")
            H204403.Attributes.Add("onfocus", "this.select();")
            H204803.Attributes.Add("onfocus", "this.select();")
            H204903.Attributes.Add("onfocus", "this.select();")
            H204603.Attributes.Add("onfocus", "this.select();")
            H204703.Attributes.Add("onfocus", "this.select();")
            H204004.Attributes.Add("onfocus", "this.select();")
            H204104.Attributes.Add("onfocus", "this.select();")
            H204204.Attributes.Add("onfocus", "this.select();")
            H204304.Attributes.Add("onfocus", "this.select();")
            H204404.Attributes.Add("onfocus", "this.select();")
            H204804.Attributes.Add("onfocus", "this.select();")
            H204904.Attributes.Add("onfocus", "this.select();")
            H204604.Attributes.Add("onfocus", "this.select();")
            H204704.Attributes.Add("onfocus", "this.select();")
            H204005.Attributes.Add("onfocus", "this.select();")
            H204105.Attributes.Add("onfocus", "this.select();")
            H204205.Attributes.Add("onfocus", "this.select();")
            H204305.Attributes.Add("onfocus", "this.select();")
            H204405.Attributes.Add("onfocus", "this.select();")
            H204805.Attributes.Add("onfocus", "this.select();")
            H204905.Attributes.Add("onfocus", "this.select();")
            H204605.Attributes.Add("onfocus", "this.select();")
            H204705.Attributes.Add("onfocus", "this.select();")
            H204006.Attributes.Add("onfocus", "this.select();")
            H204106.Attributes.Add("onfocus", "this.select();")
            H204206.Attributes.Add("onfocus", "this.select();")
            H204306.Attributes.Add("onfocus", "this.select();")
            H204406.Attributes.Add("onfocus", "this.select();")
            H204806.Attributes.Add("onfocus", "this.select();")
            H204906.Attributes.Add("onfocus", "this.select();")
            H204606.Attributes.Add("onfocus", "this.select();")
            H204706.Attributes.Add("onfocus", "this.select();")
            H204007.Attributes.Add("onfocus", "this.select();")
            H204107.Attributes.Add("onfocus", "this.select();")
            H204207.Attributes.Add("onfocus", "this.select();")
            H204307.Attributes.Add("onfocus", "this.select();")
            H204407.Attributes.Add("onfocus", "this.select();")
            H204807.Attributes.Add("onfocus", "this.select();")
            H204907.Attributes.Add("onfocus", "this.select();")
            H204607.Attributes.Add("onfocus", "this.select();")
            H204707.Attributes.Add("onfocus", "this.select();")
            H204008.Attributes.Add("onfocus", "this.select();")
            H204108.Attributes.Add("onfocus", "this.select();")
            H204208.Attributes.Add("onfocus", "this.select();")
            H204308.Attributes.Add("onfocus", "this.select();")
            H204408.Attributes.Add("onfocus", "this.select();")
            H204808.Attributes.Add("onfocus", "this.select();")
            H204908.Attributes.Add("onfocus", "this.select();")
            H204608.Attributes.Add("onfocus", "this.select();")
            H204708.Attributes.Add("onfocus", "this.select();")
            H204009.Attributes.Add("onfocus", "this.select();")
            H204109.Attributes.Add("onfocus", "this.select();")
            H204209.Attributes.Add("onfocus", "this.select();")
            H204309.Attributes.Add("onfocus", "this.select();")
            H204409.Attributes.Add("onfocus", "this.select();")
            H204809.Attributes.Add("onfocus", "this.select();")
            H204909.Attributes.Add("onfocus", "this.select();")
            H204609.Attributes.Add("onfocus", "this.select();")
            H204709.Attributes.Add("onfocus", "this.select();")
            H204010.Attributes.Add("onfocus", "this.select();")
            H204110.Attributes.Add("onfocus", "this.select();")
            H204210.Attributes.Add("onfocus", "this.select();")
            H204310.Attributes.Add("onfocus", "this.select();")
            H204410.Attributes.Add("onfocus", "this.select();")
            H204810.Attributes.Add("onfocus", "this.select();")
            H204910.Attributes.Add("onfocus", "this.select();")
            H204610.Attributes.Add("onfocus", "this.select();")
            H204710.Attributes.Add("onfocus", "this.select();")
            H204011.Attributes.Add("onfocus", "this.select();")
            H204111.Attributes.Add("onfocus", "this.select();")
            H204211.Attributes.Add("onfocus", "this.select();")
            H204311.Attributes.Add("onfocus", "this.select();")
            H204411.Attributes.Add("onfocus", "this.select();")
            H204811.Attributes.Add("onfocus", "this.select();")
            H204911.Attributes.Add("onfocus", "this.select();")
            H204611.Attributes.Add("onfocus", "this.select();")
            H204711.Attributes.Add("onfocus", "this.select();")
            H204012.Attributes.Add("onfocus", "this.select();")
            H204112.Attributes.Add("onfocus", "this.select();")
            H204212.Attributes.Add("onfocus", "this.select();")
            H204312.Attributes.Add("onfocus", "this.select();")
            H204412.Attributes.Add("onfocus", "this.select();")
            H204812.Attributes.Add("onfocus", "this.select();")
            H204912.Attributes.Add("onfocus", "this.select();")
            H204612.Attributes.Add("onfocus", "this.select();")
            H204712.Attributes.Add("onfocus", "this.select();")
            H204013.Attributes.Add("onfocus", "this.select();")
            H204113.Attributes.Add("onfocus", "this.select();")
            H204213.Attributes.Add("onfocus", "this.select();")
            H204313.Attributes.Add("onfocus", "this.select();")
            H204413.Attributes.Add("onfocus", "this.select();")
            H204813.Attributes.Add("onfocus", "this.select();")
            H204913.Attributes.Add("onfocus", "this.select();")
            H204613.Attributes.Add("onfocus", "this.select();")
            H204713.Attributes.Add("onfocus", "this.select();")
            H204014.Attributes.Add("onfocus", "this.select();")
            H204114.Attributes.Add("onfocus", "this.select();")
            H204214.Attributes.Add("onfocus", "this.select();")
            H204314.Attributes.Add("onfocus", "this.select();")
            H204414.Attributes.Add("onfocus", "this.select();")
            H204814.Attributes.Add("onfocus", "this.select();")
            H204914.Attributes.Add("onfocus", "this.select();")
            H204614.Attributes.Add("onfocus", "this.select();")
            H204714.Attributes.Add("onfocus", "this.select();")
            H204015.Attributes.Add("onfocus", "this.select();")
            H204115.Attributes.Add("onfocus", "this.select();")
            H204215.Attributes.Add("onfocus", "this.select();")
            H204315.Attributes.Add("onfocus", "this.select();")
            H204415.Attributes.Add("onfocus", "this.select();")
            H204815.Attributes.Add("onfocus", "this.select();")
            H204915.Attributes.Add("onfocus", "this.select();")
            H204615.Attributes.Add("onfocus", "this.select();")
            H204715.Attributes.Add("onfocus", "this.select();")
            ' The H2 single fields receive the same script as their H1 counterparts.
            H2201.Attributes.Add("onfocus", "this.select();")
            H2203.Attributes.Add("onfocus", "this.select();")
            H2204.Attributes.Add("onfocus", "this.select();")
            H2208.Attributes.Add("onfocus", "this.select();")
            H2209.Attributes.Add("onfocus", "this.select();")
            H2207.Attributes.Add("onfocus", "this.select();")
            H2211.Attributes.Add("onfocus", "this.select();")
            H2213.Attributes.Add("onfocus", "this.select();")

            ' NENDO holds the full year date as yyyy/MM/dd. It is the only label here built from
            ' the date without passing it through cm.GetWareki.
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険　療養給付費等負担金対象費用額内訳表"
            ' The prefecture number is padded to two digits with "00", which gives the same result
            ' as "d2" in gchkkey for non-negative values. The padded text also forms the condition
            ' passed to cm.Refer on the next line; for example, 7 gives "TCD = 07".
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            ' The insurer number is padded to three digits, and the padded text builds the
            ' condition for cm.Refer in the same way; for example, 12 gives "HCD = 012".
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")
            ' Text001, Text002, Text003 and Text007 all pass the same yyyyMMdd value of gﾈﾝﾄﾞ to
            ' cm.GetWareki and differ only in the fixed month and day text appended after it.
            Text002.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 3月から"
            Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 3月から"
            Text007.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年10月までの実績"
            Text003.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年 4月 1日"
            ' Only Text004 uses the following year. DateAdd("yyyy", 1, ...) shifts gﾈﾝﾄﾞ by one
            ' year before formatting; for example, a date of 2023-04-01 becomes "20240401" before
            ' it is passed to cm.GetWareki.
            Text004.Text = cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年 2月まで"

            見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険　療養給付費等負担金対象費用額内訳表"
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' Data_Set runs after the read-only flags and labels are set and before the focus
            ' search. The focus search therefore checks each box's Visible and ReadOnly state as
            ' it stands after Data_Set returns.
            Data_Set()

            ' 初期フォーカスセット
            Dim ctl, ctl2
            ' ctl and ctl2 are declared without a type, so they are Object and every member access
            ' below is late-bound at run time. Only two levels are searched: the page's top-level
            ' controls and their direct children. A text box nested deeper, such as inside a panel
            ' within the form, is never considered.
            For Each ctl In Me.Page.Controls
                For Each ctl2 In ctl.Controls
                    ' The check compares the exact full type name as a string, so a control of a
                    ' type derived from TextBox does not match.
                    If ctl2.GetType.ToString = "System.Web.UI.WebControls.TextBox" Then
                        ' Read-only boxes and boxes that are not rendered are skipped, so focus
                        ' can land only on a visible, editable box. And evaluates both sides,
                        ' which works here because the type check above has already confirmed that
                        ' ReadOnly exists.
                        If ctl2.Visible = True And ctl2.ReadOnly = False Then
                            ctl2.Focus()
                            ' Exit For leaves only the inner loop. The outer loop then continues
                            ' with the next top-level control and runs the same search over its
                            ' children.
                            Exit For
                        End If
                    End If
                Next
            Next
        End If
    End Sub

End Class
