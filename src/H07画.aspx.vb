Option Strict Off
Option Explicit On

Imports System.Web.UI.WebControls
Imports System.Data.SqlClient

Partial Public Class H07画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request. The session check and the copy of login values happen on each
    ''' postback as well; the screen setup inside Not IsPostBack happens only on the first request.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'ログインチェック
        If Session("Param") Is Nothing Then
            ' The one-argument Redirect ends the response. None of the code below runs for an
            ' expired session, so pm is never read while unset.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' Session("Param") must hold a ClsCommon.Param_Struct; any other type makes this cast
            ' throw.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        'ログインユーザー情報更新
        guserid = pm.guserid
        ' These fields are refreshed from the session on every request, including postbacks. Event
        ' handlers therefore work with the current login's values.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' This number is padded twice in Page_Load: with "d3" when gchkkey is built and with "000"
        ' for HCD. For values 0 to 999 both give the same three digits, so 12 becomes "012" in the
        ' key and in the header box alike. The "d" standard format is accepted only by integral
        ' types. If this field were changed to Decimal or Double, the gchkkey line would throw a
        ' FormatException on every request, including postbacks.
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ           '保険者番号
        ' On this page gﾈﾝｹﾞﾂ is read when gchkkey is built, where "yyyyMM" turns it into six
        ' characters: the four-digit year, then a zero-padded month. A value in January 2020
        ' contributes "202001" and one in October 2019 contributes "201910". The day and the time
        ' of day never reach the key.
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        ' gﾈﾝﾄﾞ is the single date behind the key's leading year, the hidden NENDO text and every
        ' caption filled on the first request. It is formatted with "yyyy", "yyyy/MM/dd" and
        ' "yyyyMMdd", and DateAdd shifts it one year forward and two years back, so it has to hold
        ' a real date. For 1 April 2019, NENDO shows "2019/04/01", the key starts with "2019", and
        ' most captions pass "20190401".
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        ' gdiv closes gchkkey through "d2", so a gdiv of 1 adds "01" and a gdiv of 0 adds "00".
        ' Like the insurer number, it has to be an integral type for the "d" format to be
        ' accepted.
        gdiv = pm.gdiv
        ' With Option Strict Off, each of these assignments compiles even when a pm member and its
        ' page field have different types. Any narrowing conversion is done at run time. A type
        ' change in Param_Struct that no longer fits the field therefore shows up as an
        ' InvalidCastException or OverflowException on the next request, not as a build error.
        gmenu = pm.gmenu
        ' The ikbn and skbn values are copied as two sets of three, member by member. Only the
        ' listed members reach the page fields, so a new member added to Param_Struct has no
        ' effect on this page until a matching line is added here.
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        ' gchkkey is built only after all these copies, so it reads the values just taken from pm
        ' for this request. Moving the key line above them would format whatever the fields held
        ' beforehand. That could be a date from an earlier assignment or a type's default value,
        ' and the key would no longer match the current login.
        gskbn3 = pm.gskbn3
        ' The key is the fiscal-year date's year, the year-month, the prefecture number padded to
        ' 2 digits, the insurer number padded to 3 and gdiv padded to 2. For example, 2019,
        ' 2019-10, 5, 12 and 1 give "2019" + "201910" + "05" + "012" + "01" = "20192019100501201",
        ' 17 characters. The widths are minimums, so a prefecture number above 99, an insurer
        ' number above 999 or a gdiv above 99 makes the key longer and shifts every later part.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' gupdchk is replaced only when UpdChk exists; otherwise it keeps the value it starts with
        ' on this page instance. The session entry must be a String array, or the cast throws.
        If Not Session("UpdChk") Is Nothing Then
            ' CType converts the reference and does not copy the array. For the rest of this
            ' request, gupdchk and Session("UpdChk") are therefore the same array, and writing an
            ' element through gupdchk changes the session entry as well. An entry stored as a
            ' List(Of String) or as an Object array fails this cast, because only a String array
            ' converts to String().
            gupdchk = CType(Session("UpdChk"), String())
        End If

        ' Everything in this block runs on the first request only. The ReadOnly flags, onfocus
        ' attributes and label texts set here carry over to postbacks through view state. Turning
        ' view state off for these controls would lose them after the first postback.
        If Not IsPostBack Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            '精算済なら登録ボタンは押せない
            If pm.gLock = 1 Then
                '登録ボタンを使用不可にする
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            '項目属性
            NENDO.ReadOnly = True
            ' A control with Visible set to False is not rendered at all, so NENDO never posts a
            ' value from the browser. Its text lives only in view state, and the focus search
            ' below skips it because it checks Visible.
            NENDO.Visible = False
            ' A read-only TextBox ignores the value posted back from the browser, so server code
            ' sees only the Text kept in view state. A figure written into one of these boxes by
            ' script in the browser never reaches the server, and server code must set these
            ' values itself.
            H1021.ReadOnly = True
            ' The 02 and 03 groups have three boxes each, ending 1, 2 and 3. All six are locked in
            ' every block from H1 to H4: the same six lines are repeated for H2, H3 and H4 below,
            ' and each of these boxes also appears in the onfocus list further down.
            H1022.ReadOnly = True
            ' Every box locked in these lists is also passed over by the focus search at the end
            ' of this method, which calls Focus only on a TextBox whose ReadOnly is False. Taking
            ' a box out of these lists therefore makes it editable. Depending on where it sits in
            ' the markup, it also becomes a candidate for the first cursor position.
            H1023.ReadOnly = True
            H1031.ReadOnly = True
            H1032.ReadOnly = True
            H1033.ReadOnly = True
            ' In the H?04 names, the digit after 04 is locked here for 0, 1, 2, 3, 6 and 7 and
            ' left open for 4, 8 and 9. The last two digits run 01 to 15 in the H1 and H2 blocks
            ' and 01 to 09 in the H3 and H4 blocks. Adding a row means adding its boxes here and
            ' to the onfocus list below.
            H104001.ReadOnly = True
            ' Row 01 of H1 locks six boxes in the column order 0, 1, 2, 3, 6, 7, and each later
            ' row is written as one run of six in that same order. A box dropped from its run
            ' keeps whatever ReadOnly setting the markup gives it. It can then take typed input
            ' and post it back, with no other line changing.
            H104101.ReadOnly = True
            H104201.ReadOnly = True
            H104301.ReadOnly = True
            H104601.ReadOnly = True
            H104701.ReadOnly = True
            ' Row 02 repeats row 01 with only the last two digits changed, and rows 03 to 15
            ' follow the same way. Comparing the runs line by line is the quickest check that
            ' every row locks the same columns.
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
            ' Of the H?2 boxes, 214, 218 and 219 are missing from this list and stay editable in
            ' every block. The others are locked.
            H1201.ReadOnly = True
            ' The H12 numbers used by either list are 01, 03, 04, 07, 08, 09, 11, 13, 14, 17, 18,
            ' 19 and 21. Numbers such as 02, 05 and 06 appear in neither list, and H22, H32 and
            ' H42 use the same set.
            H1203.ReadOnly = True
            H1204.ReadOnly = True
            H1208.ReadOnly = True
            H1209.ReadOnly = True
            ' H1207 is set after H1208 and H1209. Each line touches only its own box, so this
            ' order has no effect. The H22, H32 and H42 runs keep the same order, which makes the
            ' four groups easy to compare side by side.
            H1207.ReadOnly = True
            H1211.ReadOnly = True
            H1213.ReadOnly = True
            H1217.ReadOnly = True
            H1221.ReadOnly = True
            ' H2 starts here and repeats H1's layout exactly: the six 02 and 03 boxes, fifteen
            ' rows with the same six locked columns, then the same ten H22 boxes. Each block has
            ' its own lines, so a change to which columns are locked has to be repeated in every
            ' block.
            H2021.ReadOnly = True
            H2022.ReadOnly = True
            H2023.ReadOnly = True
            H2031.ReadOnly = True
            H2032.ReadOnly = True
            H2033.ReadOnly = True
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
            H2201.ReadOnly = True
            H2203.ReadOnly = True
            H2204.ReadOnly = True
            H2208.ReadOnly = True
            H2209.ReadOnly = True
            H2207.ReadOnly = True
            H2211.ReadOnly = True
            H2213.ReadOnly = True
            H2217.ReadOnly = True
            H2221.ReadOnly = True
            ' H3 starts with the same six 02 and 03 boxes. Its row lines run from H304001 to
            ' H304709, nine rows of six. An H3 name with a row number above 09 would refer to a
            ' box that this method never locks and never gives a handler.
            H3021.ReadOnly = True
            H3022.ReadOnly = True
            H3023.ReadOnly = True
            H3031.ReadOnly = True
            H3032.ReadOnly = True
            H3033.ReadOnly = True
            H304001.ReadOnly = True
            H304101.ReadOnly = True
            H304201.ReadOnly = True
            H304301.ReadOnly = True
            H304601.ReadOnly = True
            H304701.ReadOnly = True
            H304002.ReadOnly = True
            H304102.ReadOnly = True
            H304202.ReadOnly = True
            H304302.ReadOnly = True
            H304602.ReadOnly = True
            H304702.ReadOnly = True
            H304003.ReadOnly = True
            H304103.ReadOnly = True
            H304203.ReadOnly = True
            H304303.ReadOnly = True
            H304603.ReadOnly = True
            H304703.ReadOnly = True
            H304004.ReadOnly = True
            H304104.ReadOnly = True
            H304204.ReadOnly = True
            H304304.ReadOnly = True
            H304604.ReadOnly = True
            H304704.ReadOnly = True
            H304005.ReadOnly = True
            H304105.ReadOnly = True
            H304205.ReadOnly = True
            H304305.ReadOnly = True
            H304605.ReadOnly = True
            H304705.ReadOnly = True
            H304006.ReadOnly = True
            H304106.ReadOnly = True
            H304206.ReadOnly = True
            H304306.ReadOnly = True
            H304606.ReadOnly = True
            H304706.ReadOnly = True
            H304007.ReadOnly = True
            H304107.ReadOnly = True
            H304207.ReadOnly = True
            H304307.ReadOnly = True
            H304607.ReadOnly = True
            H304707.ReadOnly = True
            H304008.ReadOnly = True
            H304108.ReadOnly = True
            H304208.ReadOnly = True
            H304308.ReadOnly = True
            H304608.ReadOnly = True
            H304708.ReadOnly = True
            H304009.ReadOnly = True
            H304109.ReadOnly = True
            H304209.ReadOnly = True
            H304309.ReadOnly = True
            H304609.ReadOnly = True
            H304709.ReadOnly = True
            ' The H32 run uses the same numbers, in the same order, as H12 and H22. It follows row
            ' 09 directly because no H3 row after 09 is locked here.
            H3201.ReadOnly = True
            H3203.ReadOnly = True
            H3204.ReadOnly = True
            H3208.ReadOnly = True
            H3209.ReadOnly = True
            H3207.ReadOnly = True
            H3211.ReadOnly = True
            H3213.ReadOnly = True
            H3217.ReadOnly = True
            H3221.ReadOnly = True
            ' H4 opens like the other blocks with its six 02 and 03 boxes. After its rows and its
            ' H42 run, it goes on to an H43 group that no other block has in either list.
            H4021.ReadOnly = True
            H4022.ReadOnly = True
            H4023.ReadOnly = True
            H4031.ReadOnly = True
            H4032.ReadOnly = True
            H4033.ReadOnly = True
            H404001.ReadOnly = True
            H404101.ReadOnly = True
            H404201.ReadOnly = True
            H404301.ReadOnly = True
            H404601.ReadOnly = True
            H404701.ReadOnly = True
            H404002.ReadOnly = True
            H404102.ReadOnly = True
            H404202.ReadOnly = True
            H404302.ReadOnly = True
            H404602.ReadOnly = True
            H404702.ReadOnly = True
            H404003.ReadOnly = True
            H404103.ReadOnly = True
            H404203.ReadOnly = True
            H404303.ReadOnly = True
            H404603.ReadOnly = True
            H404703.ReadOnly = True
            H404004.ReadOnly = True
            H404104.ReadOnly = True
            H404204.ReadOnly = True
            H404304.ReadOnly = True
            H404604.ReadOnly = True
            H404704.ReadOnly = True
            H404005.ReadOnly = True
            H404105.ReadOnly = True
            H404205.ReadOnly = True
            H404305.ReadOnly = True
            H404605.ReadOnly = True
            H404705.ReadOnly = True
            H404006.ReadOnly = True
            H404106.ReadOnly = True
            H404206.ReadOnly = True
            H404306.ReadOnly = True
            H404606.ReadOnly = True
            H404706.ReadOnly = True
            H404007.ReadOnly = True
            H404107.ReadOnly = True
            H404207.ReadOnly = True
            H404307.ReadOnly = True
            H404607.ReadOnly = True
            H404707.ReadOnly = True
            H404008.ReadOnly = True
            H404108.ReadOnly = True
            H404208.ReadOnly = True
            H404308.ReadOnly = True
            H404608.ReadOnly = True
            H404708.ReadOnly = True
            H404009.ReadOnly = True
            H404109.ReadOnly = True
            H404209.ReadOnly = True
            H404309.ReadOnly = True
            H404609.ReadOnly = True
            H404709.ReadOnly = True
            H4201.ReadOnly = True
            H4203.ReadOnly = True
            H4204.ReadOnly = True
            H4208.ReadOnly = True
            H4209.ReadOnly = True
            H4207.ReadOnly = True
            H4211.ReadOnly = True
            H4213.ReadOnly = True
            H4217.ReadOnly = True
            H4221.ReadOnly = True
            ' Only the H4 block has H43 boxes, and all of them are locked.
            H4301.ReadOnly = True
            ' The H43 numbers in this run are 01, 03, 04, 05, 07, 08, 09, 10 and 11, written out
            ' of numeric order; 02 and 06 do not occur. The onfocus list uses exactly these nine
            ' boxes, so none of them takes typed input.
            H4303.ReadOnly = True
            H4304.ReadOnly = True
            H4308.ReadOnly = True
            H4310.ReadOnly = True
            H4307.ReadOnly = True
            H4305.ReadOnly = True
            H4309.ReadOnly = True
            H4311.ReadOnly = True
            ' The 191 box is locked in all five blocks, H1 to H5.
            H1191.ReadOnly = True
            ' The 191 boxes are locked together here rather than inside each block's run. H5191 is
            ' one of only five H5 boxes locked on this page; the other four are set just below.
            H2191.ReadOnly = True
            H3191.ReadOnly = True
            H4191.ReadOnly = True
            H5191.ReadOnly = True
            ' Only these four H5 boxes are locked. H5241, H5252, H5211, H5272, H5301, H5302, H5311
            ' and H5312 stay editable, as the onfocus list shows.
            H5244.ReadOnly = True
            H5214.ReadOnly = True
            H5303.ReadOnly = True
            ' H5313 is the last ReadOnly assignment. Everything from here to the Data_Set call
            ' only adds attributes or sets label text, so by this point the set of locked boxes
            ' that the focus search will test is already fixed.
            H5313.ReadOnly = True

            'カーソルの自動移動
            NENDO.Attributes.Add("onfocus", "this.select();")
            ' Selecting the whole text on focus means a typed amount replaces the old one instead
            ' of being appended to it. Read-only boxes get the handler too, which still lets their
            ' contents be selected and copied.
            H0012.Attributes.Add("onfocus", "this.select();")
            ' The H00 boxes, 0012, 0013, 0016, 0020 and 0023, are never set read-only in this
            ' method. They keep the input posted from the browser and pass the ReadOnly test in
            ' the focus search. Apart from NENDO, they are the only boxes in this list outside the
            ' H1 to H5 blocks.
            H0013.Attributes.Add("onfocus", "this.select();")
            H0016.Attributes.Add("onfocus", "this.select();")
            H0020.Attributes.Add("onfocus", "this.select();")
            H0023.Attributes.Add("onfocus", "this.select();")
            ' A read-only input still takes focus and stays in the tab order, unlike a disabled
            ' one. Tabbing across H1 therefore stops on these locked boxes too, and the handler
            ' selects their text each time. Without the handler, the caret would land in the box
            ' without selecting anything.
            H1021.Attributes.Add("onfocus", "this.select();")
            H1022.Attributes.Add("onfocus", "this.select();")
            H1023.Attributes.Add("onfocus", "this.select();")
            H1031.Attributes.Add("onfocus", "this.select();")
            H1032.Attributes.Add("onfocus", "this.select();")
            H1033.Attributes.Add("onfocus", "this.select();")
            ' From here each row appears as nine entries in the order 0, 1, 2, 3, 4, 8, 9, 6, 7,
            ' which puts the three open columns between the locked 3 and 6 columns. Each line sets
            ' the attribute on one box only, so this order does not change what the browser
            ' receives for any box.
            H104001.Attributes.Add("onfocus", "this.select();")
            H104101.Attributes.Add("onfocus", "this.select();")
            H104201.Attributes.Add("onfocus", "this.select();")
            H104301.Attributes.Add("onfocus", "this.select();")
            ' The 4, 8 and 9 boxes of each row appear only in this list and never in the read-only
            ' list above. They are the editable cells of the row.
            H104401.Attributes.Add("onfocus", "this.select();")
            ' On a postback, the browser's value for an open box such as H104801 replaces the Text
            ' restored from view state, and TextChanged is raised for that box when the two
            ' differ. Locked boxes in the same row keep their view-state Text instead.
            H104801.Attributes.Add("onfocus", "this.select();")
            H104901.Attributes.Add("onfocus", "this.select();")
            ' The 6 and 7 boxes end every row in this list, just as they do in the read-only runs,
            ' so a row's entries are complete once its 7 box has been added.
            H104601.Attributes.Add("onfocus", "this.select();")
            H104701.Attributes.Add("onfocus", "this.select();")
            ' Row 02 starts here. Every row of every block takes nine onfocus lines against six
            ' read-only lines. The difference of three is the 4, 8 and 9 boxes, which stay open.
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
            ' The H12 entries follow H1's fifteen rows in the same order as the H12 read-only run.
            ' The open boxes 1214, 1218 and 1219 are placed between 1213 and 1217, making thirteen
            ' entries in all.
            H1201.Attributes.Add("onfocus", "this.select();")
            H1203.Attributes.Add("onfocus", "this.select();")
            H1204.Attributes.Add("onfocus", "this.select();")
            H1208.Attributes.Add("onfocus", "this.select();")
            H1209.Attributes.Add("onfocus", "this.select();")
            H1207.Attributes.Add("onfocus", "this.select();")
            H1211.Attributes.Add("onfocus", "this.select();")
            H1213.Attributes.Add("onfocus", "this.select();")
            ' H1214, H1218 and H1219 get the focus handler but are not locked. They are typed in,
            ' unlike their neighbours in this group.
            H1214.Attributes.Add("onfocus", "this.select();")
            H1218.Attributes.Add("onfocus", "this.select();")
            H1219.Attributes.Add("onfocus", "this.select();")
            ' H1217 and H1221 belong to the locked part of the group again. The handler on them
            ' lets the user select what server code wrote there, but not change it.
            H1217.Attributes.Add("onfocus", "this.select();")
            H1221.Attributes.Add("onfocus", "this.select();")
            ' H2's entries follow the same order as H1's: the six 02 and 03 boxes, nine entries
            ' per row for rows 01 to 15, then thirteen H22 entries.
            H2021.Attributes.Add("onfocus", "this.select();")
            H2022.Attributes.Add("onfocus", "this.select();")
            H2023.Attributes.Add("onfocus", "this.select();")
            H2031.Attributes.Add("onfocus", "this.select();")
            H2032.Attributes.Add("onfocus", "this.select();")
            H2033.Attributes.Add("onfocus", "this.select();")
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
            H2201.Attributes.Add("onfocus", "this.select();")
            H2203.Attributes.Add("onfocus", "this.select();")
            H2204.Attributes.Add("onfocus", "this.select();")
            H2208.Attributes.Add("onfocus", "this.select();")
            H2209.Attributes.Add("onfocus", "this.select();")
            H2207.Attributes.Add("onfocus", "this.select();")
            H2211.Attributes.Add("onfocus", "this.select();")
            H2213.Attributes.Add("onfocus", "this.select();")
            H2214.Attributes.Add("onfocus", "this.select();")
            H2218.Attributes.Add("onfocus", "this.select();")
            H2219.Attributes.Add("onfocus", "this.select();")
            H2217.Attributes.Add("onfocus", "this.select();")
            H2221.Attributes.Add("onfocus", "this.select();")
            ' H3's entries follow the same sequence, but with rows 01 to 09 only, matching its
            ' read-only run. The 4, 8 and 9 boxes of those nine rows are the open row cells of H3.
            H3021.Attributes.Add("onfocus", "this.select();")
            H3022.Attributes.Add("onfocus", "this.select();")
            H3023.Attributes.Add("onfocus", "this.select();")
            H3031.Attributes.Add("onfocus", "this.select();")
            H3032.Attributes.Add("onfocus", "this.select();")
            H3033.Attributes.Add("onfocus", "this.select();")
            H304001.Attributes.Add("onfocus", "this.select();")
            H304101.Attributes.Add("onfocus", "this.select();")
            H304201.Attributes.Add("onfocus", "this.select();")
            H304301.Attributes.Add("onfocus", "this.select();")
            H304401.Attributes.Add("onfocus", "this.select();")
            H304801.Attributes.Add("onfocus", "this.select();")
            H304901.Attributes.Add("onfocus", "this.select();")
            H304601.Attributes.Add("onfocus", "this.select();")
            H304701.Attributes.Add("onfocus", "this.select();")
            H304002.Attributes.Add("onfocus", "this.select();")
            H304102.Attributes.Add("onfocus", "this.select();")
            H304202.Attributes.Add("onfocus", "this.select();")
            H304302.Attributes.Add("onfocus", "this.select();")
            H304402.Attributes.Add("onfocus", "this.select();")
            H304802.Attributes.Add("onfocus", "this.select();")
            H304902.Attributes.Add("onfocus", "this.select();")
            H304602.Attributes.Add("onfocus", "this.select();")
            H304702.Attributes.Add("onfocus", "this.select();")
            H304003.Attributes.Add("onfocus", "this.select();")
            H304103.Attributes.Add("onfocus", "this.select();")
            H304203.Attributes.Add("onfocus", "this.select();")
            H304303.Attributes.Add("onfocus", "this.select();")
            H304403.Attributes.Add("onfocus", "this.select();")
            H304803.Attributes.Add("onfocus", "this.select();")
            H304903.Attributes.Add("onfocus", "this.select();")
            H304603.Attributes.Add("onfocus", "this.select();")
            H304703.Attributes.Add("onfocus", "this.select();")
            H304004.Attributes.Add("onfocus", "this.select();")
            H304104.Attributes.Add("onfocus", "this.select();")
            H304204.Attributes.Add("onfocus", "this.select();")
            H304304.Attributes.Add("onfocus", "this.select();")
            H304404.Attributes.Add("onfocus", "this.select();")
            H304804.Attributes.Add("onfocus", "this.select();")
            H304904.Attributes.Add("onfocus", "this.select();")
            H304604.Attributes.Add("onfocus", "this.select();")
            H304704.Attributes.Add("onfocus", "this.select();")
            H304005.Attributes.Add("onfocus", "this.select();")
            H304105.Attributes.Add("onfocus", "this.select();")
            H304205.Attributes.Add("onfocus", "this.select();")
            H304305.Attributes.Add("onfocus", "this.select();")
            H304405.Attributes.Add("onfocus", "this.select();")
            H304805.Attributes.Add("onfocus", "this.select();")
            H304905.Attributes.Add("onfocus", "this.select();")
            H304605.Attributes.Add("onfocus", "this.select();")
            H304705.Attributes.Add("onfocus", "this.select();")
            H304006.Attributes.Add("onfocus", "this.select();")
            H304106.Attributes.Add("onfocus", "this.select();")
            H304206.Attributes.Add("onfocus", "this.select();")
            H304306.Attributes.Add("onfocus", "this.select();")
            H304406.Attributes.Add("onfocus", "this.select();")
            H304806.Attributes.Add("onfocus", "this.select();")
            H304906.Attributes.Add("onfocus", "this.select();")
            H304606.Attributes.Add("onfocus", "this.select();")
            H304706.Attributes.Add("onfocus", "this.select();")
            H304007.Attributes.Add("onfocus", "this.select();")
            H304107.Attributes.Add("onfocus", "this.select();")
            H304207.Attributes.Add("onfocus", "this.select();")
            H304307.Attributes.Add("onfocus", "this.select();")
            H304407.Attributes.Add("onfocus", "this.select();")
            H304807.Attributes.Add("onfocus", "this.select();")
            H304907.Attributes.Add("onfocus", "this.select();")
            H304607.Attributes.Add("onfocus", "this.select();")
            H304707.Attributes.Add("onfocus", "this.select();")
            H304008.Attributes.Add("onfocus", "this.select();")
            H304108.Attributes.Add("onfocus", "this.select();")
            H304208.Attributes.Add("onfocus", "this.select();")
            H304308.Attributes.Add("onfocus", "this.select();")
            H304408.Attributes.Add("onfocus", "this.select();")
            H304808.Attributes.Add("onfocus", "this.select();")
            H304908.Attributes.Add("onfocus", "this.select();")
            H304608.Attributes.Add("onfocus", "this.select();")
            H304708.Attributes.Add("onfocus", "this.select();")
            H304009.Attributes.Add("onfocus", "this.select();")
            H304109.Attributes.Add("onfocus", "this.select();")
            H304209.Attributes.Add("onfocus", "this.select();")
            H304309.Attributes.Add("onfocus", "this.select();")
            H304409.Attributes.Add("onfocus", "this.select();")
            H304809.Attributes.Add("onfocus", "this.select();")
            H304909.Attributes.Add("onfocus", "this.select();")
            H304609.Attributes.Add("onfocus", "this.select();")
            H304709.Attributes.Add("onfocus", "this.select();")
            ' The H32 entries are the same thirteen numbers as in H12 and H22. 3214, 3218 and 3219
            ' are the only ones without a read-only line.
            H3201.Attributes.Add("onfocus", "this.select();")
            H3203.Attributes.Add("onfocus", "this.select();")
            H3204.Attributes.Add("onfocus", "this.select();")
            H3208.Attributes.Add("onfocus", "this.select();")
            H3209.Attributes.Add("onfocus", "this.select();")
            H3207.Attributes.Add("onfocus", "this.select();")
            H3211.Attributes.Add("onfocus", "this.select();")
            H3213.Attributes.Add("onfocus", "this.select();")
            H3214.Attributes.Add("onfocus", "this.select();")
            H3218.Attributes.Add("onfocus", "this.select();")
            H3219.Attributes.Add("onfocus", "this.select();")
            H3217.Attributes.Add("onfocus", "this.select();")
            H3221.Attributes.Add("onfocus", "this.select();")
            ' H4's entries start here. Like H3, H4 stops at row 09. After its thirteen H42 entries
            ' come the nine H43 entries, and then the 191 boxes of all five blocks.
            H4021.Attributes.Add("onfocus", "this.select();")
            H4022.Attributes.Add("onfocus", "this.select();")
            H4023.Attributes.Add("onfocus", "this.select();")
            H4031.Attributes.Add("onfocus", "this.select();")
            H4032.Attributes.Add("onfocus", "this.select();")
            H4033.Attributes.Add("onfocus", "this.select();")
            H404001.Attributes.Add("onfocus", "this.select();")
            H404101.Attributes.Add("onfocus", "this.select();")
            H404201.Attributes.Add("onfocus", "this.select();")
            H404301.Attributes.Add("onfocus", "this.select();")
            H404401.Attributes.Add("onfocus", "this.select();")
            H404801.Attributes.Add("onfocus", "this.select();")
            H404901.Attributes.Add("onfocus", "this.select();")
            H404601.Attributes.Add("onfocus", "this.select();")
            H404701.Attributes.Add("onfocus", "this.select();")
            H404002.Attributes.Add("onfocus", "this.select();")
            H404102.Attributes.Add("onfocus", "this.select();")
            H404202.Attributes.Add("onfocus", "this.select();")
            H404302.Attributes.Add("onfocus", "this.select();")
            H404402.Attributes.Add("onfocus", "this.select();")
            H404802.Attributes.Add("onfocus", "this.select();")
            H404902.Attributes.Add("onfocus", "this.select();")
            H404602.Attributes.Add("onfocus", "this.select();")
            H404702.Attributes.Add("onfocus", "this.select();")
            H404003.Attributes.Add("onfocus", "this.select();")
            H404103.Attributes.Add("onfocus", "this.select();")
            H404203.Attributes.Add("onfocus", "this.select();")
            H404303.Attributes.Add("onfocus", "this.select();")
            H404403.Attributes.Add("onfocus", "this.select();")
            H404803.Attributes.Add("onfocus", "this.select();")
            H404903.Attributes.Add("onfocus", "this.select();")
            H404603.Attributes.Add("onfocus", "this.select();")
            H404703.Attributes.Add("onfocus", "this.select();")
            H404004.Attributes.Add("onfocus", "this.select();")
            H404104.Attributes.Add("onfocus", "this.select();")
            H404204.Attributes.Add("onfocus", "this.select();")
            H404304.Attributes.Add("onfocus", "this.select();")
            H404404.Attributes.Add("onfocus", "this.select();")
            H404804.Attributes.Add("onfocus", "this.select();")
            H404904.Attributes.Add("onfocus", "this.select();")
            H404604.Attributes.Add("onfocus", "this.select();")
            H404704.Attributes.Add("onfocus", "this.select();")
            H404005.Attributes.Add("onfocus", "this.select();")
            H404105.Attributes.Add("onfocus", "this.select();")
            H404205.Attributes.Add("onfocus", "this.select();")
            H404305.Attributes.Add("onfocus", "this.select();")
            H404405.Attributes.Add("onfocus", "this.select();")
            H404805.Attributes.Add("onfocus", "this.select();")
            H404905.Attributes.Add("onfocus", "this.select();")
            H404605.Attributes.Add("onfocus", "this.select();")
            H404705.Attributes.Add("onfocus", "this.select();")
            H404006.Attributes.Add("onfocus", "this.select();")
            H404106.Attributes.Add("onfocus", "this.select();")
            H404206.Attributes.Add("onfocus", "this.select();")
            H404306.Attributes.Add("onfocus", "this.select();")
            H404406.Attributes.Add("onfocus", "this.select();")
            H404806.Attributes.Add("onfocus", "this.select();")
            H404906.Attributes.Add("onfocus", "this.select();")
            H404606.Attributes.Add("onfocus", "this.select();")
            H404706.Attributes.Add("onfocus", "this.select();")
            H404007.Attributes.Add("onfocus", "this.select();")
            H404107.Attributes.Add("onfocus", "this.select();")
            H404207.Attributes.Add("onfocus", "this.select();")
            H404307.Attributes.Add("onfocus", "this.select();")
            H404407.Attributes.Add("onfocus", "this.select();")
            H404807.Attributes.Add("onfocus", "this.select();")
            H404907.Attributes.Add("onfocus", "this.select();")
            H404607.Attributes.Add("onfocus", "this.select();")
            H404707.Attributes.Add("onfocus", "this.select();")
            H404008.Attributes.Add("onfocus", "this.select();")
            H404108.Attributes.Add("onfocus", "this.select();")
            H404208.Attributes.Add("onfocus", "this.select();")
            H404308.Attributes.Add("onfocus", "this.select();")
            H404408.Attributes.Add("onfocus", "this.select();")
            H404808.Attributes.Add("onfocus", "this.select();")
            H404908.Attributes.Add("onfocus", "this.select();")
            H404608.Attributes.Add("onfocus", "this.select();")
            H404708.Attributes.Add("onfocus", "this.select();")
            H404009.Attributes.Add("onfocus", "this.select();")
            H404109.Attributes.Add("onfocus", "this.select();")
            H404209.Attributes.Add("onfocus", "this.select();")
            H404309.Attributes.Add("onfocus", "this.select();")
            H404409.Attributes.Add("onfocus", "this.select();")
            H404809.Attributes.Add("onfocus", "this.select();")
            H404909.Attributes.Add("onfocus", "this.select();")
            H404609.Attributes.Add("onfocus", "this.select();")
            H404709.Attributes.Add("onfocus", "this.select();")
            H4201.Attributes.Add("onfocus", "this.select();")
            H4203.Attributes.Add("onfocus", "this.select();")
            H4204.Attributes.Add("onfocus", "this.select();")
            H4208.Attributes.Add("onfocus", "this.select();")
            H4209.Attributes.Add("onfocus", "this.select();")
            H4207.Attributes.Add("onfocus", "this.select();")
            H4211.Attributes.Add("onfocus", "this.select();")
            H4213.Attributes.Add("onfocus", "this.select();")
            H4214.Attributes.Add("onfocus", "this.select();")
            H4218.Attributes.Add("onfocus", "this.select();")
            H4219.Attributes.Add("onfocus", "this.select();")
            H4217.Attributes.Add("onfocus", "this.select();")
            H4221.Attributes.Add("onfocus", "this.select();")
            ' These nine entries are the same nine H43 boxes locked above, so in H4's extra group
            ' every box can be selected and none can be typed into.
            H4301.Attributes.Add("onfocus", "this.select();")
            H4303.Attributes.Add("onfocus", "this.select();")
            H4304.Attributes.Add("onfocus", "this.select();")
            H4308.Attributes.Add("onfocus", "this.select();")
            H4310.Attributes.Add("onfocus", "this.select();")
            H4307.Attributes.Add("onfocus", "this.select();")
            H4305.Attributes.Add("onfocus", "this.select();")
            H4309.Attributes.Add("onfocus", "this.select();")
            H4311.Attributes.Add("onfocus", "this.select();")
            ' The 191 boxes of all five blocks are listed together here, as in the read-only list.
            ' Their position in the list has no effect; only the attribute set on each box
            ' matters.
            H1191.Attributes.Add("onfocus", "this.select();")
            H2191.Attributes.Add("onfocus", "this.select();")
            H3191.Attributes.Add("onfocus", "this.select();")
            H4191.Attributes.Add("onfocus", "this.select();")
            ' H5191 is the first H5 entry and is locked, so the first H5 box that takes input is
            ' H5241, on the next statement.
            H5191.Attributes.Add("onfocus", "this.select();")
            ' Of these H5 boxes, only 5244, 5214, 5303 and 5313 are read-only. The rest are the H5
            ' entry cells.
            H5241.Attributes.Add("onfocus", "this.select();")
            H5252.Attributes.Add("onfocus", "this.select();")
            H5244.Attributes.Add("onfocus", "this.select();")
            H5211.Attributes.Add("onfocus", "this.select();")
            H5272.Attributes.Add("onfocus", "this.select();")
            H5214.Attributes.Add("onfocus", "this.select();")
            ' H5301 and H5302 are open, and H5303 after them is locked. H5311, H5312 and H5313 at
            ' the end split the same way. The groups above, 5241, 5252, 5244 and 5211, 5272, 5214,
            ' likewise each end with their locked box.
            H5301.Attributes.Add("onfocus", "this.select();")
            H5302.Attributes.Add("onfocus", "this.select();")
            H5303.Attributes.Add("onfocus", "this.select();")
            H5311.Attributes.Add("onfocus", "this.select();")
            H5312.Attributes.Add("onfocus", "this.select();")
            ' H5313 is the last entry. The handler is attached box by box, so a new input box
            ' added to the page gets select-on-focus only if a line for it is added to this list.
            H5313.Attributes.Add("onfocus", "this.select();")

            '年度
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")

            ' GetWareki receives the whole eight-digit date of gﾈﾝﾄﾞ, not the month written in the
            ' label. The day and month text after it are fixed strings.
            Text017.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年 4月 1日"
            ' Text002 and Text017 pass GetWareki the same string; for a gﾈﾝﾄﾞ of 1 April 2019,
            ' both pass "20190401". Only the fixed text after the year differs: "3月から" here
            ' against "4月 1日" for Text017.
            Text002.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年 3月から"
            ' Both ends use gﾈﾝﾄﾞ's own year, so this span covers March to October within that one
            ' calendar year.
            Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年 3月から" + cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年10月までの実績"
            ' Text003 is built exactly like Text017, with the same argument and the same fixed
            ' text. An edit to either line has to be copied to the other to keep the two labels
            ' equal.
            Text003.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年 4月 1日"
            ' DateAdd with "yyyy" adds whole calendar years. For a gﾈﾝﾄﾞ in 2019 this passes a
            ' 2020 date, and the label names February of that following year.
            Text005.Text = cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年 2月まで"
            ' Text004 differs from Text002 only in the month after 年: "4月" here, "3月" there. With
            ' gﾈﾝﾄﾞ on 1 April 2019, it passes "20190401", and Text009 on the next statement
            ' passes "20200401".
            Text004.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年 4月から"
            ' The period shown runs from April of gﾈﾝﾄﾞ's year (Text004) to March of the next
            ' year. A gﾈﾝﾄﾞ in 2019 gives April 2019 to March 2020.
            Text009.Text = cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年 3月まで"

            ' Text011 opens the first of four caption pairs: Text011 with Text012, Text006 with
            ' Text008, Text015 with Text013, and Text016 with Text014. In each pair, the first
            ' label gets gﾈﾝﾄﾞ's own date and the second gets the date two years earlier. With
            ' gﾈﾝﾄﾞ on 1 April 2021, the two calls receive "20210401" and "20190401".
            Text011.Text = "(" + cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度単年度分)"
            ' The settlement and adjustment captions use a date two calendar years before gﾈﾝﾄﾞ
            ' and go through GetWarekiR, not GetWareki. A gﾈﾝﾄﾞ in 2020 passes a 2018 date.
            Text012.Text = "(" + cm.GetWarekiR(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度精算額･調整金額)"
            ' Each of the four caption pairs gets the same wording. A change to one caption has to
            ' be made in all four.
            Text006.Text = "(" + cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度単年度分)"
            ' DateAdd with "yyyy" keeps the month and day where the target year allows. A gﾈﾝﾄﾞ of
            ' 29 February 2020 becomes 28 February 2018 here, because 2018 has no 29 February. The
            ' one-year shifts for Text005 and Text009 clip the same way and give 28 February 2021.
            Text008.Text = "(" + cm.GetWarekiR(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度精算額･調整金額)"
            ' The third pair fills Text015 before Text013, the reverse of the first pair's order.
            ' Each assignment sets one label on its own, so this order has no effect on the
            ' result.
            Text015.Text = "(" + cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度単年度分)"
            ' With gﾈﾝﾄﾞ on 1 October 2020, Text013 passes "20181001" to GetWarekiR, the same
            ' string that Text012 and Text008 receive.
            Text013.Text = "(" + cm.GetWarekiR(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度精算額･調整金額)"
            ' Text016 and Text014 complete the pairs. 見出し, on the next statement, takes its year
            ' from the same unshifted gﾈﾝﾄﾞ as the single-year captions.
            Text016.Text = "(" + cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度単年度分)"
            Text014.Text = "(" + cm.GetWarekiR(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度精算額･調整金額)"

            見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度　国民健康保険　療養給付費等負担金対象費用額内訳表"

            'ヘッダ-部
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The condition is built from the padded code without quotes. Prefecture 5 gives "TCD
            ' = 05", so the master lookup depends on that text form.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " + TCD.Text, "")
            ' The padding matches the 3-digit width used for the insurer in gchkkey. Insurer 12
            ' shows as "012".
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' The same unquoted form is used here. Insurer 12 gives the condition "HCD = 012".
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " + HCD.Text, "")


            ' Data_Set runs after the header codes are filled in and before the focus search. The
            ' search therefore sees the controls as Data_Set leaves them.
            Data_Set()

            'フォーカ位置設定
            Dim ctl As Object
            ' With Option Strict Off, these are late bound. Controls, Visible and ReadOnly are
            ' resolved at run time, and ReadOnly is only read after the type check has matched a
            ' TextBox.
            Dim ctlChild As Object
            ' The search walks only two levels: the page's direct controls and their immediate
            ' children. A TextBox nested deeper, for example inside a panel within the form, is
            ' never considered for focus.
            For Each ctl In Me.Page.Controls
                ' On a page, Me.Page is the page itself, so the outer loop visits the page's
                ' top-level controls and this loop visits their direct children. Every control has
                ' a Controls collection, so no check is needed before reading it; a literal
                ' control simply yields nothing. Enumerating a ControlCollection fails if the
                ' collection changes during the loop, so nothing inside these loops may add or
                ' remove controls.
                For Each ctlChild In ctl.Controls
                    ' The comparison is on the exact type name. A control of a class derived from
                    ' TextBox does not match and is never focused.
                    If ctlChild.GetType().ToString() = "System.Web.UI.WebControls.TextBox" Then
                        ' The first visible, editable TextBox in control-tree order gets the
                        ' focus. That order follows the markup, not the position on screen. If
                        ' every box is hidden or locked, no focus is set.
                        If ctlChild.Visible = True And ctlChild.ReadOnly = False Then
                            ' Focus only records the control; the script that moves the cursor is
                            ' written out when the page renders.
                            ctlChild.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next

        End If

    End Sub

End Class
