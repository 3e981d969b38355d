' Prepares one screen of the 療養給付費補助金対象給付費算出表（内訳表） for a single prefecture, insurer and year,
' taking every selector from the parameter object held in session state. Page_Load is the only
' handler here. On every request it copies the parameter fields into page fields and rebuilds the
' key string gchkkey. Only on the first request does it configure the textboxes, write the heading
' and the prefecture and insurer names, call Data_Set and choose the control that gets focus.
' Postbacks therefore depend on view state to keep the read-only flags, hidden controls and
' onfocus attributes set on that first request.
Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H093F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, first load and postback alike. The session check and the field copies
    ''' must come first, because every later step reads the page fields filled here instead of pm.
    ''' The only exception is the lock flag, which is read from pm directly.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' When Session("Param") is absent, nothing can be read from it. Response.Redirect with
        ' only a URL argument ends the current response, so the field copies below never run
        ' against an empty pm.
        If Session("Param") Is Nothing Then
            ' The path is relative to this page's folder, and the mode=timeout query value is
            ' passed to the login page exactly as written.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' The session value is taken as it stands, with no type check. If something of another
            ' kind was stored under this key, the assignment or the member reads below fail at run
            ' time.
            pm = Session("Param")
        End If

        ' Copies each selector into a page field on every request, postbacks included, so the
        ' copies always match the session object as it is now. By contrast, gupdchk just below is
        ' replaced only when Session("UpdChk") holds a value; otherwise it keeps whatever value
        ' the field already had.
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
        ' Concatenates five fixed-width pieces: the year of gﾈﾝﾄﾞ (4 characters), the year and
        ' month of gﾈﾝｹﾞﾂ (6), the prefecture number padded to 2 digits, the insurer number padded
        ' to 3 and gdiv padded to 2. For example, gﾈﾝﾄﾞ 2020/04/01, gﾈﾝｹﾞﾂ 2020/05/01, prefecture
        ' 13, insurer 5 and gdiv 1 give 2020 + 202005 + 13 + 005 + 01 = 20202020051300501, 17
        ' characters. The d formats only pad, so a wider number such as insurer 1234 lengthens the
        ' key instead of being cut.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")
        '更新チェック用
        If Not Session("UpdChk") Is Nothing Then gupdchk = Session("UpdChk")

        ' Everything in this block runs only on the first request for the page. ReadOnly, Visible
        ' and Attributes of these controls are kept in view state, so postbacks keep them without
        ' repeating this setup; turning view state off would lose them after the first postback.
        ' The confirm script makes a click on 戻るボタン return false when the user cancels, so no
        ' postback happens. Only a gLock of exactly 1 clears that script and hides the two
        ' buttons, and a hidden button is not rendered, so its click cannot be posted from this
        ' page.
        If Not IsPostBack Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            'Lock時は更新ボタン及び確認ボタン使用不可
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' All 28 boxes, DIV01 to DIV28, are made read-only and hidden. A control with Visible
            ' false is not rendered to the browser, so these boxes can be neither seen nor edited,
            ' yet their Text stays on the server for any code that reads or writes it.
            DIV15.ReadOnly = True : DIV15.Visible = False
            DIV01.ReadOnly = True : DIV01.Visible = False
            DIV22.ReadOnly = True : DIV22.Visible = False
            DIV08.ReadOnly = True : DIV08.Visible = False
            DIV23.ReadOnly = True : DIV23.Visible = False
            DIV02.ReadOnly = True : DIV02.Visible = False
            DIV16.ReadOnly = True : DIV16.Visible = False
            DIV09.ReadOnly = True : DIV09.Visible = False
            DIV10.ReadOnly = True : DIV10.Visible = False
            DIV03.ReadOnly = True : DIV03.Visible = False
            DIV17.ReadOnly = True : DIV17.Visible = False
            DIV24.ReadOnly = True : DIV24.Visible = False
            DIV04.ReadOnly = True : DIV04.Visible = False
            DIV11.ReadOnly = True : DIV11.Visible = False
            DIV18.ReadOnly = True : DIV18.Visible = False
            DIV25.ReadOnly = True : DIV25.Visible = False
            DIV12.ReadOnly = True : DIV12.Visible = False
            DIV26.ReadOnly = True : DIV26.Visible = False
            DIV05.ReadOnly = True : DIV05.Visible = False
            DIV19.ReadOnly = True : DIV19.Visible = False
            DIV06.ReadOnly = True : DIV06.Visible = False
            DIV27.ReadOnly = True : DIV27.Visible = False
            DIV20.ReadOnly = True : DIV20.Visible = False
            DIV13.ReadOnly = True : DIV13.Visible = False
            DIV21.ReadOnly = True : DIV21.Visible = False
            DIV07.ReadOnly = True : DIV07.Visible = False
            DIV28.ReadOnly = True : DIV28.Visible = False
            DIV14.ReadOnly = True : DIV14.Visible = False

            ' NENDO gets the same treatment; its Text is written later in this block from gﾈﾝﾄﾞ,
            ' so the date sits on the control without being shown.
            NENDO.ReadOnly = True : NENDO.Visible = False
            ' H0151 stays visible but cannot be changed. On a postback the server ignores a posted
            ' value for a read-only TextBox and keeps the text it already had.
            H0151.ReadOnly = True

            ' Rows 01 to 14 follow one pattern: the boxes whose third and fourth digits are 10,
            ' 13, 17, 18 and 19 are set read-only, while the 11, 12, 14, 15 and 16 boxes of the
            ' same row stay editable. For row 01, H001001, H001301, H001701, H001801 and H001901
            ' are locked, while H001101, H001201, H001401, H001501 and H001601 accept input.
            H001001.ReadOnly = True
            H001301.ReadOnly = True
            H001701.ReadOnly = True
            H001801.ReadOnly = True
            H001901.ReadOnly = True

            H001002.ReadOnly = True
            H001302.ReadOnly = True
            H001702.ReadOnly = True
            H001802.ReadOnly = True
            H001902.ReadOnly = True

            H001003.ReadOnly = True
            H001303.ReadOnly = True
            H001703.ReadOnly = True
            H001803.ReadOnly = True
            H001903.ReadOnly = True

            H001004.ReadOnly = True
            H001304.ReadOnly = True
            H001704.ReadOnly = True
            H001804.ReadOnly = True
            H001904.ReadOnly = True

            H001005.ReadOnly = True
            H001305.ReadOnly = True
            H001705.ReadOnly = True
            H001805.ReadOnly = True
            H001905.ReadOnly = True

            H001006.ReadOnly = True
            H001306.ReadOnly = True
            H001706.ReadOnly = True
            H001806.ReadOnly = True
            H001906.ReadOnly = True

            H001007.ReadOnly = True
            H001307.ReadOnly = True
            H001707.ReadOnly = True
            H001807.ReadOnly = True
            H001907.ReadOnly = True

            ' H1141 to H1149, except H1147, are read-only. The group follows row 07, just as the
            ' H2, H3 and H4 groups follow rows 14, 21 and 28.
            H1141.ReadOnly = True
            H1142.ReadOnly = True
            H1143.ReadOnly = True
            H1144.ReadOnly = True
            H1145.ReadOnly = True
            H1146.ReadOnly = True
            H1148.ReadOnly = True
            H1149.ReadOnly = True

            H001008.ReadOnly = True
            H001308.ReadOnly = True
            H001708.ReadOnly = True
            H001808.ReadOnly = True
            H001908.ReadOnly = True

            H001009.ReadOnly = True
            H001309.ReadOnly = True
            H001709.ReadOnly = True
            H001809.ReadOnly = True
            H001909.ReadOnly = True

            H001010.ReadOnly = True
            H001310.ReadOnly = True
            H001710.ReadOnly = True
            H001810.ReadOnly = True
            H001910.ReadOnly = True

            H001011.ReadOnly = True
            H001311.ReadOnly = True
            H001711.ReadOnly = True
            H001811.ReadOnly = True
            H001911.ReadOnly = True

            H001012.ReadOnly = True
            H001312.ReadOnly = True
            H001712.ReadOnly = True
            H001812.ReadOnly = True
            H001912.ReadOnly = True

            H001013.ReadOnly = True
            H001313.ReadOnly = True
            H001713.ReadOnly = True
            H001813.ReadOnly = True
            H001913.ReadOnly = True

            H001014.ReadOnly = True
            H001314.ReadOnly = True
            H001714.ReadOnly = True
            H001814.ReadOnly = True
            H001914.ReadOnly = True

            H2141.ReadOnly = True
            H2142.ReadOnly = True
            H2143.ReadOnly = True
            H2144.ReadOnly = True
            H2145.ReadOnly = True
            H2146.ReadOnly = True
            H2148.ReadOnly = True
            H2149.ReadOnly = True

            ' From row 15 on, the ids of the hidden 16 boxes no longer carry the row number. Row
            ' 15 hides H001615, H001616 and H001617, row 16 hides H001618 and H001619, and row 17
            ' hides H001620 and H001621. Rows 15 to 17 still leave their 11, 12, 14 and 15 boxes
            ' editable.
            H001015.ReadOnly = True
            H001315.ReadOnly = True
            H001715.ReadOnly = True
            H001815.ReadOnly = True
            H001915.ReadOnly = True
            ' These are only hidden, not made read-only. Since they are not rendered, the browser
            ' has no field to post for them, so ReadOnly would make no difference to input.
            H001615.Visible = False
            H001616.Visible = False
            H001617.Visible = False

            H001016.ReadOnly = True
            H001316.ReadOnly = True
            H001716.ReadOnly = True
            H001816.ReadOnly = True
            H001916.ReadOnly = True
            H001618.Visible = False
            H001619.Visible = False

            H001017.ReadOnly = True
            H001317.ReadOnly = True
            H001717.ReadOnly = True
            H001817.ReadOnly = True
            H001917.ReadOnly = True
            H001620.Visible = False
            H001621.Visible = False

            H001018.ReadOnly = True
            H001318.ReadOnly = True
            H001718.ReadOnly = True
            H001818.ReadOnly = True
            H001918.ReadOnly = True

            ' The H0001xx boxes are both read-only and hidden. Four are set just ahead of each of
            ' rows 19, 20 and 21, and a pair (H000107 and H000114) follows row 21, covering
            ' H000101 to H000114. The same layout repeats around rows 26 to 28 with H000115 to
            ' H000128.
            H000101.ReadOnly = True : H000101.Visible = False
            H000108.ReadOnly = True : H000108.Visible = False
            H000102.ReadOnly = True : H000102.Visible = False
            H000109.ReadOnly = True : H000109.Visible = False
            H001019.ReadOnly = True
            H001319.ReadOnly = True
            H001719.ReadOnly = True
            H001819.ReadOnly = True
            H001919.ReadOnly = True

            H000103.ReadOnly = True : H000103.Visible = False
            H000110.ReadOnly = True : H000110.Visible = False
            H000104.ReadOnly = True : H000104.Visible = False
            H000111.ReadOnly = True : H000111.Visible = False
            H001020.ReadOnly = True
            H001320.ReadOnly = True
            H001720.ReadOnly = True
            H001820.ReadOnly = True
            H001920.ReadOnly = True

            H000105.ReadOnly = True : H000105.Visible = False
            H000112.ReadOnly = True : H000112.Visible = False
            H000106.ReadOnly = True : H000106.Visible = False
            H000113.ReadOnly = True : H000113.Visible = False
            H001021.ReadOnly = True
            H001321.ReadOnly = True
            H001721.ReadOnly = True
            H001821.ReadOnly = True
            H001921.ReadOnly = True

            H000107.ReadOnly = True : H000107.Visible = False
            H000114.ReadOnly = True : H000114.Visible = False

            ' The H3 group leaves out H3146 as well as H3147, so only seven boxes are set here;
            ' the H4 group below has the same gap, while the H1 and H2 groups set eight each.
            H3141.ReadOnly = True
            H3142.ReadOnly = True
            H3143.ReadOnly = True
            H3144.ReadOnly = True
            H3145.ReadOnly = True
            H3148.ReadOnly = True
            H3149.ReadOnly = True

            ' Rows 22 to 24 repeat the layout of rows 15 to 17, hiding H001622 to H001628 in
            ' groups of three, two and two.
            H001022.ReadOnly = True
            H001322.ReadOnly = True
            H001722.ReadOnly = True
            H001822.ReadOnly = True
            H001922.ReadOnly = True
            H001622.Visible = False
            H001623.Visible = False
            H001624.Visible = False

            H001023.ReadOnly = True
            H001323.ReadOnly = True
            H001723.ReadOnly = True
            H001823.ReadOnly = True
            H001923.ReadOnly = True
            H001625.Visible = False
            H001626.Visible = False

            H001024.ReadOnly = True
            H001324.ReadOnly = True
            H001724.ReadOnly = True
            H001824.ReadOnly = True
            H001924.ReadOnly = True
            H001627.Visible = False
            H001628.Visible = False

            H001025.ReadOnly = True
            H001325.ReadOnly = True
            H001725.ReadOnly = True
            H001825.ReadOnly = True
            H001925.ReadOnly = True

            H000115.ReadOnly = True : H000115.Visible = False
            H000122.ReadOnly = True : H000122.Visible = False
            H000116.ReadOnly = True : H000116.Visible = False
            H000123.ReadOnly = True : H000123.Visible = False
            H001026.ReadOnly = True
            H001326.ReadOnly = True
            H001726.ReadOnly = True
            H001826.ReadOnly = True
            H001926.ReadOnly = True

            H000117.ReadOnly = True : H000117.Visible = False
            H000124.ReadOnly = True : H000124.Visible = False
            H000118.ReadOnly = True : H000118.Visible = False
            H000125.ReadOnly = True : H000125.Visible = False
            H001027.ReadOnly = True
            H001327.ReadOnly = True
            H001727.ReadOnly = True
            H001827.ReadOnly = True
            H001927.ReadOnly = True

            H000119.ReadOnly = True : H000119.Visible = False
            H000126.ReadOnly = True : H000126.Visible = False
            H000120.ReadOnly = True : H000120.Visible = False
            H000127.ReadOnly = True : H000127.Visible = False
            H001028.ReadOnly = True
            H001328.ReadOnly = True
            H001728.ReadOnly = True
            H001828.ReadOnly = True
            H001928.ReadOnly = True

            H000121.ReadOnly = True : H000121.Visible = False
            H000128.ReadOnly = True : H000128.Visible = False

            ' Closes the read-only setup with the H4 group. Any control not named in the lines
            ' above keeps whatever ReadOnly and Visible values it had before this point.
            H4141.ReadOnly = True
            H4142.ReadOnly = True
            H4143.ReadOnly = True
            H4144.ReadOnly = True
            H4145.ReadOnly = True
            H4148.ReadOnly = True
            H4149.ReadOnly = True

            'テキストボックスにフォーカス・カーソル・セット
            DIV15.Attributes.Add("onfocus", "this.select();") : DIV01.Attributes.Add("onfocus", "this.select();") : DIV22.Attributes.Add("onfocus", "this.select();")
            ' Each onfocus handler selects the box's whole text when it gains focus, so typing
            ' replaces the value instead of adding to it. The attribute is also added to read-only
            ' boxes, where it only highlights the text, and to hidden boxes, where it has no
            ' effect because they are not rendered. Attributes.Add stores the script under the
            ' onfocus key, so adding it again to the same control replaces it rather than stacking
            ' a second copy.
            DIV08.Attributes.Add("onfocus", "this.select();") : DIV23.Attributes.Add("onfocus", "this.select();") : DIV02.Attributes.Add("onfocus", "this.select();")
            DIV16.Attributes.Add("onfocus", "this.select();") : DIV09.Attributes.Add("onfocus", "this.select();") : DIV10.Attributes.Add("onfocus", "this.select();")
            DIV03.Attributes.Add("onfocus", "this.select();") : DIV17.Attributes.Add("onfocus", "this.select();") : DIV24.Attributes.Add("onfocus", "this.select();")
            DIV04.Attributes.Add("onfocus", "this.select();") : DIV11.Attributes.Add("onfocus", "this.select();") : DIV18.Attributes.Add("onfocus", "this.select();")
            DIV25.Attributes.Add("onfocus", "this.select();") : DIV12.Attributes.Add("onfocus", "this.select();") : DIV26.Attributes.Add("onfocus", "this.select();")
            DIV05.Attributes.Add("onfocus", "this.select();") : DIV19.Attributes.Add("onfocus", "this.select();") : DIV06.Attributes.Add("onfocus", "this.select();")
            DIV27.Attributes.Add("onfocus", "this.select();") : DIV20.Attributes.Add("onfocus", "this.select();") : DIV13.Attributes.Add("onfocus", "this.select();")
            DIV21.Attributes.Add("onfocus", "this.select();") : DIV07.Attributes.Add("onfocus", "this.select();") : DIV28.Attributes.Add("onfocus", "this.select();")
            DIV14.Attributes.Add("onfocus", "this.select();") : NENDO.Attributes.Add("onfocus", "this.select();")
            ' H0151 is read-only yet still gets the script, so focusing it selects all of its
            ' text.
            H0151.Attributes.Add("onfocus", "this.select();")
            ' The editable 11, 12, 14, 15 and 16 boxes appear only in this list, not in the
            ' read-only list above, which is what leaves them open for input. A new box needs its
            ' own entry here to get the same select-on-focus behaviour.
            H001001.Attributes.Add("onfocus", "this.select();") : H001101.Attributes.Add("onfocus", "this.select();") : H001201.Attributes.Add("onfocus", "this.select();")
            H001301.Attributes.Add("onfocus", "this.select();") : H001401.Attributes.Add("onfocus", "this.select();") : H001501.Attributes.Add("onfocus", "this.select();")
            H001601.Attributes.Add("onfocus", "this.select();") : H001701.Attributes.Add("onfocus", "this.select();") : H001801.Attributes.Add("onfocus", "this.select();")
            H001901.Attributes.Add("onfocus", "this.select();") : H001002.Attributes.Add("onfocus", "this.select();") : H001102.Attributes.Add("onfocus", "this.select();")
            H001202.Attributes.Add("onfocus", "this.select();") : H001302.Attributes.Add("onfocus", "this.select();") : H001402.Attributes.Add("onfocus", "this.select();")
            H001502.Attributes.Add("onfocus", "this.select();") : H001602.Attributes.Add("onfocus", "this.select();") : H001702.Attributes.Add("onfocus", "this.select();")
            H001802.Attributes.Add("onfocus", "this.select();") : H001902.Attributes.Add("onfocus", "this.select();") : H001003.Attributes.Add("onfocus", "this.select();")
            H001103.Attributes.Add("onfocus", "this.select();") : H001203.Attributes.Add("onfocus", "this.select();") : H001303.Attributes.Add("onfocus", "this.select();")
            H001403.Attributes.Add("onfocus", "this.select();") : H001503.Attributes.Add("onfocus", "this.select();") : H001603.Attributes.Add("onfocus", "this.select();")
            H001703.Attributes.Add("onfocus", "this.select();") : H001803.Attributes.Add("onfocus", "this.select();") : H001903.Attributes.Add("onfocus", "this.select();")
            H001004.Attributes.Add("onfocus", "this.select();") : H001104.Attributes.Add("onfocus", "this.select();") : H001204.Attributes.Add("onfocus", "this.select();")
            H001304.Attributes.Add("onfocus", "this.select();") : H001404.Attributes.Add("onfocus", "this.select();") : H001504.Attributes.Add("onfocus", "this.select();")
            H001604.Attributes.Add("onfocus", "this.select();") : H001704.Attributes.Add("onfocus", "this.select();") : H001804.Attributes.Add("onfocus", "this.select();")
            H001904.Attributes.Add("onfocus", "this.select();") : H001005.Attributes.Add("onfocus", "this.select();") : H001105.Attributes.Add("onfocus", "this.select();")
            H001205.Attributes.Add("onfocus", "this.select();") : H001305.Attributes.Add("onfocus", "this.select();") : H001405.Attributes.Add("onfocus", "this.select();")
            H001505.Attributes.Add("onfocus", "this.select();") : H001605.Attributes.Add("onfocus", "this.select();") : H001705.Attributes.Add("onfocus", "this.select();")
            H001805.Attributes.Add("onfocus", "this.select();") : H001905.Attributes.Add("onfocus", "this.select();") : H001006.Attributes.Add("onfocus", "this.select();")
            H001106.Attributes.Add("onfocus", "this.select();") : H001206.Attributes.Add("onfocus", "this.select();") : H001306.Attributes.Add("onfocus", "this.select();")
            H001406.Attributes.Add("onfocus", "this.select();") : H001506.Attributes.Add("onfocus", "this.select();") : H001606.Attributes.Add("onfocus", "this.select();")
            H001706.Attributes.Add("onfocus", "this.select();") : H001806.Attributes.Add("onfocus", "this.select();") : H001906.Attributes.Add("onfocus", "this.select();")
            H001007.Attributes.Add("onfocus", "this.select();") : H001107.Attributes.Add("onfocus", "this.select();") : H001207.Attributes.Add("onfocus", "this.select();")
            H001307.Attributes.Add("onfocus", "this.select();") : H001407.Attributes.Add("onfocus", "this.select();") : H001507.Attributes.Add("onfocus", "this.select();")
            H001607.Attributes.Add("onfocus", "this.select();") : H001707.Attributes.Add("onfocus", "this.select();") : H001807.Attributes.Add("onfocus", "this.select();")
            ' The H1 group after row 07 gets the script as well, even though all eight of its
            ' boxes were set read-only above.
            H001907.Attributes.Add("onfocus", "this.select();") : H1141.Attributes.Add("onfocus", "this.select();") : H1142.Attributes.Add("onfocus", "this.select();")
            H1143.Attributes.Add("onfocus", "this.select();") : H1144.Attributes.Add("onfocus", "this.select();") : H1145.Attributes.Add("onfocus", "this.select();")
            H1146.Attributes.Add("onfocus", "this.select();") : H1148.Attributes.Add("onfocus", "this.select();") : H1149.Attributes.Add("onfocus", "this.select();")
            H001008.Attributes.Add("onfocus", "this.select();") : H001108.Attributes.Add("onfocus", "this.select();") : H001208.Attributes.Add("onfocus", "this.select();")
            H001308.Attributes.Add("onfocus", "this.select();") : H001408.Attributes.Add("onfocus", "this.select();") : H001508.Attributes.Add("onfocus", "this.select();")
            H001608.Attributes.Add("onfocus", "this.select();") : H001708.Attributes.Add("onfocus", "this.select();") : H001808.Attributes.Add("onfocus", "this.select();")
            H001908.Attributes.Add("onfocus", "this.select();") : H001009.Attributes.Add("onfocus", "this.select();") : H001109.Attributes.Add("onfocus", "this.select();")
            H001209.Attributes.Add("onfocus", "this.select();") : H001309.Attributes.Add("onfocus", "this.select();") : H001409.Attributes.Add("onfocus", "this.select();")
            H001509.Attributes.Add("onfocus", "this.select();") : H001609.Attributes.Add("onfocus", "this.select();") : H001709.Attributes.Add("onfocus", "this.select();")
            H001809.Attributes.Add("onfocus", "this.select();") : H001909.Attributes.Add("onfocus", "this.select();") : H001010.Attributes.Add("onfocus", "this.select();")
            H001110.Attributes.Add("onfocus", "this.select();") : H001210.Attributes.Add("onfocus", "this.select();") : H001310.Attributes.Add("onfocus", "this.select();")
            H001410.Attributes.Add("onfocus", "this.select();") : H001510.Attributes.Add("onfocus", "this.select();") : H001610.Attributes.Add("onfocus", "this.select();")
            H001710.Attributes.Add("onfocus", "this.select();") : H001810.Attributes.Add("onfocus", "this.select();") : H001910.Attributes.Add("onfocus", "this.select();")
            H001011.Attributes.Add("onfocus", "this.select();") : H001111.Attributes.Add("onfocus", "this.select();") : H001211.Attributes.Add("onfocus", "this.select();")
            H001311.Attributes.Add("onfocus", "this.select();") : H001411.Attributes.Add("onfocus", "this.select();") : H001511.Attributes.Add("onfocus", "this.select();")
            H001611.Attributes.Add("onfocus", "this.select();") : H001711.Attributes.Add("onfocus", "this.select();") : H001811.Attributes.Add("onfocus", "this.select();")
            H001911.Attributes.Add("onfocus", "this.select();") : H001012.Attributes.Add("onfocus", "this.select();") : H001112.Attributes.Add("onfocus", "this.select();")
            H001212.Attributes.Add("onfocus", "this.select();") : H001312.Attributes.Add("onfocus", "this.select();") : H001412.Attributes.Add("onfocus", "this.select();")
            H001512.Attributes.Add("onfocus", "this.select();") : H001612.Attributes.Add("onfocus", "this.select();") : H001712.Attributes.Add("onfocus", "this.select();")
            H001812.Attributes.Add("onfocus", "this.select();") : H001912.Attributes.Add("onfocus", "this.select();") : H001013.Attributes.Add("onfocus", "this.select();")
            H001113.Attributes.Add("onfocus", "this.select();") : H001213.Attributes.Add("onfocus", "this.select();") : H001313.Attributes.Add("onfocus", "this.select();")
            H001413.Attributes.Add("onfocus", "this.select();") : H001513.Attributes.Add("onfocus", "this.select();") : H001613.Attributes.Add("onfocus", "this.select();")
            H001713.Attributes.Add("onfocus", "this.select();") : H001813.Attributes.Add("onfocus", "this.select();") : H001913.Attributes.Add("onfocus", "this.select();")
            H001014.Attributes.Add("onfocus", "this.select();") : H001114.Attributes.Add("onfocus", "this.select();") : H001214.Attributes.Add("onfocus", "this.select();")
            H001314.Attributes.Add("onfocus", "this.select();") : H001414.Attributes.Add("onfocus", "this.select();") : H001514.Attributes.Add("onfocus", "this.select();")
            H001614.Attributes.Add("onfocus", "this.select();") : H001714.Attributes.Add("onfocus", "this.select();") : H001814.Attributes.Add("onfocus", "this.select();")
            H001914.Attributes.Add("onfocus", "this.select();") : H2141.Attributes.Add("onfocus", "this.select();") : H2142.Attributes.Add("onfocus", "this.select();")
            H2143.Attributes.Add("onfocus", "this.select();") : H2144.Attributes.Add("onfocus", "this.select();") : H2145.Attributes.Add("onfocus", "this.select();")
            H2146.Attributes.Add("onfocus", "this.select();") : H2148.Attributes.Add("onfocus", "this.select();") : H2149.Attributes.Add("onfocus", "this.select();")
            H001015.Attributes.Add("onfocus", "this.select();") : H001115.Attributes.Add("onfocus", "this.select();") : H001215.Attributes.Add("onfocus", "this.select();")
            H001315.Attributes.Add("onfocus", "this.select();") : H001415.Attributes.Add("onfocus", "this.select();") : H001515.Attributes.Add("onfocus", "this.select();")
            H001715.Attributes.Add("onfocus", "this.select();") : H001815.Attributes.Add("onfocus", "this.select();") : H001915.Attributes.Add("onfocus", "this.select();")
            ' H001615 to H001617 receive the attribute like the rest, but with Visible false it
            ' never reaches the browser unless the box is made visible later in the request.
            H001615.Attributes.Add("onfocus", "this.select();") : H001616.Attributes.Add("onfocus", "this.select();") : H001617.Attributes.Add("onfocus", "this.select();")
            H001016.Attributes.Add("onfocus", "this.select();") : H001116.Attributes.Add("onfocus", "this.select();") : H001216.Attributes.Add("onfocus", "this.select();")
            H001316.Attributes.Add("onfocus", "this.select();") : H001416.Attributes.Add("onfocus", "this.select();") : H001516.Attributes.Add("onfocus", "this.select();")
            H001716.Attributes.Add("onfocus", "this.select();") : H001816.Attributes.Add("onfocus", "this.select();") : H001916.Attributes.Add("onfocus", "this.select();")
            H001618.Attributes.Add("onfocus", "this.select();") : H001619.Attributes.Add("onfocus", "this.select();") : H001017.Attributes.Add("onfocus", "this.select();")
            H001117.Attributes.Add("onfocus", "this.select();") : H001217.Attributes.Add("onfocus", "this.select();") : H001317.Attributes.Add("onfocus", "this.select();")
            H001417.Attributes.Add("onfocus", "this.select();") : H001517.Attributes.Add("onfocus", "this.select();") : H001717.Attributes.Add("onfocus", "this.select();")
            H001817.Attributes.Add("onfocus", "this.select();") : H001917.Attributes.Add("onfocus", "this.select();") : H001620.Attributes.Add("onfocus", "this.select();")
            H001621.Attributes.Add("onfocus", "this.select();") : H001018.Attributes.Add("onfocus", "this.select();") : H001118.Attributes.Add("onfocus", "this.select();")
            H001218.Attributes.Add("onfocus", "this.select();") : H001318.Attributes.Add("onfocus", "this.select();") : H001418.Attributes.Add("onfocus", "this.select();")
            H001518.Attributes.Add("onfocus", "this.select();") : H001718.Attributes.Add("onfocus", "this.select();") : H001818.Attributes.Add("onfocus", "this.select();")
            H001918.Attributes.Add("onfocus", "this.select();") : H000101.Attributes.Add("onfocus", "this.select();") : H000108.Attributes.Add("onfocus", "this.select();")
            H000102.Attributes.Add("onfocus", "this.select();") : H000109.Attributes.Add("onfocus", "this.select();") : H001019.Attributes.Add("onfocus", "this.select();")
            H001119.Attributes.Add("onfocus", "this.select();") : H001219.Attributes.Add("onfocus", "this.select();") : H001319.Attributes.Add("onfocus", "this.select();")
            H001419.Attributes.Add("onfocus", "this.select();") : H001519.Attributes.Add("onfocus", "this.select();") : H001719.Attributes.Add("onfocus", "this.select();")
            H001819.Attributes.Add("onfocus", "this.select();") : H001919.Attributes.Add("onfocus", "this.select();") : H000103.Attributes.Add("onfocus", "this.select();")
            H000110.Attributes.Add("onfocus", "this.select();") : H000104.Attributes.Add("onfocus", "this.select();") : H000111.Attributes.Add("onfocus", "this.select();")
            H001020.Attributes.Add("onfocus", "this.select();") : H001120.Attributes.Add("onfocus", "this.select();") : H001220.Attributes.Add("onfocus", "this.select();")
            H001320.Attributes.Add("onfocus", "this.select();") : H001420.Attributes.Add("onfocus", "this.select();") : H001520.Attributes.Add("onfocus", "this.select();")
            H001720.Attributes.Add("onfocus", "this.select();") : H001820.Attributes.Add("onfocus", "this.select();") : H001920.Attributes.Add("onfocus", "this.select();")
            H000105.Attributes.Add("onfocus", "this.select();") : H000112.Attributes.Add("onfocus", "this.select();") : H000106.Attributes.Add("onfocus", "this.select();")
            H000113.Attributes.Add("onfocus", "this.select();") : H001021.Attributes.Add("onfocus", "this.select();") : H001121.Attributes.Add("onfocus", "this.select();")
            H001221.Attributes.Add("onfocus", "this.select();") : H001321.Attributes.Add("onfocus", "this.select();") : H001421.Attributes.Add("onfocus", "this.select();")
            H001521.Attributes.Add("onfocus", "this.select();") : H001721.Attributes.Add("onfocus", "this.select();") : H001821.Attributes.Add("onfocus", "this.select();")
            ' H000107 and H000114, the pair after row 21, close the rows 19 to 21 part of the
            ' list. Like the other H0001xx boxes they are hidden, so their script stays on the
            ' server.
            H001921.Attributes.Add("onfocus", "this.select();") : H000107.Attributes.Add("onfocus", "this.select();") : H000114.Attributes.Add("onfocus", "this.select();")
            H3141.Attributes.Add("onfocus", "this.select();") : H3142.Attributes.Add("onfocus", "this.select();") : H3143.Attributes.Add("onfocus", "this.select();")
            H3144.Attributes.Add("onfocus", "this.select();") : H3145.Attributes.Add("onfocus", "this.select();") : H3148.Attributes.Add("onfocus", "this.select();")
            H3149.Attributes.Add("onfocus", "this.select();") : H001022.Attributes.Add("onfocus", "this.select();") : H001122.Attributes.Add("onfocus", "this.select();")
            H001222.Attributes.Add("onfocus", "this.select();") : H001322.Attributes.Add("onfocus", "this.select();") : H001422.Attributes.Add("onfocus", "this.select();")
            H001522.Attributes.Add("onfocus", "this.select();") : H001722.Attributes.Add("onfocus", "this.select();") : H001822.Attributes.Add("onfocus", "this.select();")
            H001922.Attributes.Add("onfocus", "this.select();") : H001622.Attributes.Add("onfocus", "this.select();") : H001623.Attributes.Add("onfocus", "this.select();")
            H001624.Attributes.Add("onfocus", "this.select();") : H001023.Attributes.Add("onfocus", "this.select();") : H001123.Attributes.Add("onfocus", "this.select();")
            H001223.Attributes.Add("onfocus", "this.select();") : H001323.Attributes.Add("onfocus", "this.select();") : H001423.Attributes.Add("onfocus", "this.select();")
            H001523.Attributes.Add("onfocus", "this.select();") : H001723.Attributes.Add("onfocus", "this.select();") : H001823.Attributes.Add("onfocus", "this.select();")
            H001923.Attributes.Add("onfocus", "this.select();") : H001625.Attributes.Add("onfocus", "this.select();") : H001626.Attributes.Add("onfocus", "this.select();")
            H001024.Attributes.Add("onfocus", "this.select();") : H001124.Attributes.Add("onfocus", "this.select();") : H001224.Attributes.Add("onfocus", "this.select();")
            H001324.Attributes.Add("onfocus", "this.select();") : H001424.Attributes.Add("onfocus", "this.select();") : H001524.Attributes.Add("onfocus", "this.select();")
            H001724.Attributes.Add("onfocus", "this.select();") : H001824.Attributes.Add("onfocus", "this.select();") : H001924.Attributes.Add("onfocus", "this.select();")
            H001627.Attributes.Add("onfocus", "this.select();") : H001628.Attributes.Add("onfocus", "this.select();") : H001025.Attributes.Add("onfocus", "this.select();")
            H001125.Attributes.Add("onfocus", "this.select();") : H001225.Attributes.Add("onfocus", "this.select();") : H001325.Attributes.Add("onfocus", "this.select();")
            H001425.Attributes.Add("onfocus", "this.select();") : H001525.Attributes.Add("onfocus", "this.select();") : H001725.Attributes.Add("onfocus", "this.select();")
            H001825.Attributes.Add("onfocus", "this.select();") : H001925.Attributes.Add("onfocus", "this.select();") : H000115.Attributes.Add("onfocus", "this.select();")
            H000122.Attributes.Add("onfocus", "this.select();") : H000116.Attributes.Add("onfocus", "this.select();") : H000123.Attributes.Add("onfocus", "this.select();")
            H001026.Attributes.Add("onfocus", "this.select();") : H001126.Attributes.Add("onfocus", "this.select();") : H001226.Attributes.Add("onfocus", "this.select();")
            H001326.Attributes.Add("onfocus", "this.select();") : H001426.Attributes.Add("onfocus", "this.select();") : H001526.Attributes.Add("onfocus", "this.select();")
            H001726.Attributes.Add("onfocus", "this.select();") : H001826.Attributes.Add("onfocus", "this.select();") : H001926.Attributes.Add("onfocus", "this.select();")
            H000117.Attributes.Add("onfocus", "this.select();") : H000124.Attributes.Add("onfocus", "this.select();") : H000118.Attributes.Add("onfocus", "this.select();")
            H000125.Attributes.Add("onfocus", "this.select();") : H001027.Attributes.Add("onfocus", "this.select();") : H001127.Attributes.Add("onfocus", "this.select();")
            H001227.Attributes.Add("onfocus", "this.select();") : H001327.Attributes.Add("onfocus", "this.select();") : H001427.Attributes.Add("onfocus", "this.select();")
            H001527.Attributes.Add("onfocus", "this.select();") : H001727.Attributes.Add("onfocus", "this.select();") : H001827.Attributes.Add("onfocus", "this.select();")
            H001927.Attributes.Add("onfocus", "this.select();") : H000119.Attributes.Add("onfocus", "this.select();") : H000126.Attributes.Add("onfocus", "this.select();")
            H000120.Attributes.Add("onfocus", "this.select();") : H000127.Attributes.Add("onfocus", "this.select();") : H001028.Attributes.Add("onfocus", "this.select();")
            H001128.Attributes.Add("onfocus", "this.select();") : H001228.Attributes.Add("onfocus", "this.select();") : H001328.Attributes.Add("onfocus", "this.select();")
            H001428.Attributes.Add("onfocus", "this.select();") : H001528.Attributes.Add("onfocus", "this.select();") : H001728.Attributes.Add("onfocus", "this.select();")
            H001828.Attributes.Add("onfocus", "this.select();") : H001928.Attributes.Add("onfocus", "this.select();") : H000121.Attributes.Add("onfocus", "this.select();")
            ' The H4 group ends the list. The seven read-only H4 boxes and the hidden H000128 get
            ' the handler even though none of them can be typed into.
            H000128.Attributes.Add("onfocus", "this.select();") : H4141.Attributes.Add("onfocus", "this.select();") : H4142.Attributes.Add("onfocus", "this.select();")
            H4143.Attributes.Add("onfocus", "this.select();") : H4144.Attributes.Add("onfocus", "this.select();") : H4145.Attributes.Add("onfocus", "this.select();")
            H4148.Attributes.Add("onfocus", "this.select();") : H4149.Attributes.Add("onfocus", "this.select();")

            ' NENDO holds the full date with slashes, such as 2020/04/01, not just the year used
            ' in gchkkey.
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' gﾈﾝﾄﾞ is compared with the string "2019/01/01", which Visual Basic converts to a
            ' date under the current culture, so only that exact date takes the first branch. In
            ' that branch the date passed on is five months later: 2019/01/01 becomes 2019/06/01,
            ' formatted as 20190601. Any other date is passed as itself, so 2020/04/01 becomes
            ' 20200401. The result of cm.GetWareki is placed in front of the fixed title text.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費補助金対象給付費算出表（内訳表）"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費補助金対象給付費算出表（内訳表）"
            End If

            ' TCD and HCD hold the codes as zero-padded text, with widths 00 and 000 matching
            ' those in gchkkey, so prefecture 5 becomes 05 and insurer 7 becomes 007.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The condition is plain text built from the padded code, so prefecture 5 gives "TCD =
            ' 05". This lookup depends on TCD.Text having been set on the line above.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' The same pattern applies to the insurer: insurer 7 gives "HCD = 007", so this line
            ' must stay after HCD.Text is set.
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' Data_Set runs only here: after the read-only, visibility and attribute settings and
            ' the heading, and before the focus search. The focus search therefore sees the
            ' controls in whatever state Data_Set leaves them.
            Data_Set()

            'テキストボックス・フォーカスセット
            Dim ct As Object, cts As Object
            ' Searches only two levels, the page's top-level controls and their direct children. A
            ' TextBox nested any deeper, for example inside a panel within the form, is never
            ' considered.
            For Each ct In Page.Controls
                ' ct and cts are declared as Object, so Controls, Visible, ReadOnly and Focus are
                ' resolved at run time rather than checked at compile time.
                For Each cts In ct.Controls
                    ' The type name must match exactly, so a class derived from TextBox is
                    ' skipped. AndAlso ensures ReadOnly is never read on controls that lack it,
                    ' such as literal text, where the late-bound call would fail. Visible is also
                    ' false when a parent is hidden, so the hidden DIV and H0001xx boxes and all
                    ' read-only boxes are passed over.
                    If cts.GetType().ToString() = "System.Web.UI.WebControls.TextBox" AndAlso (cts.Visible = True And cts.ReadOnly = False) Then
                        ' Focus only records the control with the page. A later call replaces the
                        ' earlier one, and the choice takes effect when the page is rendered.
                        cts.Focus()
                        ' Exit For leaves only the inner loop, so the outer loop moves on to the
                        ' next top-level control, and a later match there wins. When all boxes sit
                        ' directly inside one form, the first editable box in that form gets
                        ' focus.
                        Exit For
                    End If
                Next
            Next

        End If

    End Sub


End Class
