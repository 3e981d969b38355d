Partial Public Class H0702画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request. The session check and the copy of session settings happen on
    ''' postbacks too; field setup, labels and data loading happen only on the first load.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Every field below is read through pm, so a missing Param entry has to be caught here
        ' before any of it is touched.
        If Session("Param") Is Nothing Then
            ' Response.Redirect with only a URL ends the response, so the assignments after this
            ' If never run without a session.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' pm is taken straight from the session, so the values copied below reflect whatever
            ' the session holds at the start of this request.
            pm = Session("Param")
        End If
        ' The redirect above stops the request when there is no session, so these copies only run
        ' with pm set. From here on the method reads these page fields rather than pm, with one
        ' exception: the lock test further down reads pm.gLock directly. The copies repeat on
        ' every postback, so the fields hold what the session holds at the start of the current
        ' request.
        guserid = pm.guserid
        ' Used twice below: with "d2" in the check key and with "00" in TCD. For a non-negative
        ' integer both formats give the same text, so 1 becomes "01" and 13 stays "13", and the
        ' key and the TCD box show the same digits. "d2" is a standard integer format, so the key
        ' build throws a FormatException if this field is not an integral type.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' Used twice below: with "d3" in the check key and with "000" in HCD. For a non-negative
        ' integer the two formats agree, so 5 becomes "005", 123 stays "123" and 1234 stays "1234"
        ' in both places. Like the prefecture number, this field must be an integral type for "d3"
        ' to succeed.
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ

        ' The year and month values feed the check key built just below. The key is fixed-width:
        ' "yyyy" from gﾈﾝﾄﾞ, "yyyyMM" from gﾈﾝｹﾞﾂ, then the prefecture number padded to 2 digits,
        ' the insurer number to 3, and gdiv to 2. For example, year 2020, month 2020/04,
        ' prefecture 1, insurer 5 and div 3 give "20202020040100503", which is 17 characters. The
        ' "d" widths are minimums, not limits, so a prefecture number of 100 or an insurer number
        ' of 1000 makes the key longer and shifts every later part.
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        ' Only the year of gﾈﾝﾄﾞ enters the key, so 2020/01/01 and 2020/12/31 give the same first
        ' four characters. gﾈﾝｹﾞﾂ, copied just above, supplies year and month for the next six
        ' characters. The labels built at the end of the first-load block use the full gﾈﾝﾄﾞ
        ' value, and the two special branches there depend on its exact date.
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        ' gdiv fills the last part of the key. Under "d2", 3 becomes "03" and 12 stays "12". A
        ' negative value keeps its sign, so -3 becomes "-03": the key grows by one character at
        ' its end, and the parts before it do not move.
        gdiv = pm.gdiv
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        'キー情報設定
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") &
                  gﾈﾝｹﾞﾂ.ToString("yyyyMM") &
                  gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") &
                  gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") &
                  gdiv.ToString("d2")

        ' UpdChk is restored only when the session holds it; otherwise gupdchk keeps the value it
        ' already had.
        If Not Session("UpdChk") Is Nothing Then
            ' Session returns Object, so this assignment converts the stored value to gupdchk's
            ' type at run time. A stored value that cannot be converted raises an exception here,
            ' before any first-load setup. Because this line runs on every request, a value that
            ' an earlier request put in UpdChk is picked up again on each postback.
            gupdchk = Session("UpdChk")
        End If

        ' Everything in this block runs on the first request only. ReadOnly, Visible and the added
        ' attributes are set during Load, after view state tracking has started, so they are saved
        ' in view state and come back on postbacks. That relies on view state staying enabled for
        ' these controls.
        If Not IsPostBack Then

            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            ' When the data is locked, the register and check buttons are hidden and the back
            ' button's unsaved-data confirmation is cleared, because nothing can be registered.
            ' This must come after the confirmation is assigned above, or the confirmation would
            ' be set again.
            If pm.gLock = 1 Then '更新禁止はボタンを消す
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' Visible = False means NENDO is not rendered to the browser at all. Its text lives
            ' only on the server side, through view state.
            NENDO.ReadOnly = True
            ' NENDO still gets its onfocus attribute and its Text later in this block. Both
            ' assignments work on a hidden control and both are kept in view state, so making
            ' NENDO visible again would show that text and carry the handler without further
            ' setup.
            NENDO.Visible = False

            ' The W fields are both read-only and hidden. Like NENDO they are never sent to the
            ' browser, so client script cannot read or fill them. Anything shown for them has to
            ' be computed on the server.
            H1043W101.ReadOnly = True
            ' Each W field gets the same pair of settings, ReadOnly and then Visible = False, and
            ' the order between the two lines does not matter. A hidden box posts nothing, and a
            ' TextBox keeps its Text in view state when it is hidden or read-only, so on a
            ' postback these fields hold whatever the server last set. Making one visible again
            ' would still leave ReadOnly blocking typing.
            H1043W101.Visible = False
            H2043W101.ReadOnly = True
            H2043W101.Visible = False
            H1043W201.ReadOnly = True
            H1043W201.Visible = False
            H2043W201.ReadOnly = True
            H2043W201.Visible = False
            H3043W101.ReadOnly = True
            H3043W101.Visible = False
            H1042W101.ReadOnly = True
            H1042W101.Visible = False
            H4043W101.ReadOnly = True
            H4043W101.Visible = False
            H4042W101.ReadOnly = True
            H4042W101.Visible = False
            H3042W101.ReadOnly = True
            H3042W101.Visible = False
            H2042W101.ReadOnly = True
            H2042W101.Visible = False
            H4043W201.ReadOnly = True
            H4043W201.Visible = False
            H4042W201.ReadOnly = True
            H4042W201.Visible = False
            H3042W201.ReadOnly = True
            H3042W201.Visible = False
            H3043W201.ReadOnly = True
            H3043W201.Visible = False
            H1042W201.ReadOnly = True
            H1042W201.Visible = False
            H2042W201.ReadOnly = True
            H2042W201.Visible = False
            ' These fields stay visible but read-only, so the user sees the value and cannot type
            ' into it. ASP.NET does not load posted text into a read-only TextBox, so a value
            ' changed in the browser (for example by script) does not reach the server's Text on
            ' postback.
            H1021.ReadOnly = True
            ' H1022 and H1023 follow the same visible, read-only rule as H1021. Because posted
            ' text is ignored for them, their Text on a postback is restored from view state, so a
            ' value the server sets stays until the server changes it.
            H1022.ReadOnly = True
            H1023.ReadOnly = True

            ' This set of sixteen W fields, with names ending in 102 and 202, repeats the setup of
            ' the first set. The same controls are named again in the onfocus list further down,
            ' so a control added to or removed from this set needs a matching change there.
            H2043W102.ReadOnly = True
            H2043W102.Visible = False
            H1043W102.ReadOnly = True
            H1043W102.Visible = False
            H2043W202.ReadOnly = True
            H2043W202.Visible = False
            H1043W202.ReadOnly = True
            H1043W202.Visible = False
            H4042W102.ReadOnly = True
            H4042W102.Visible = False
            H1042W102.ReadOnly = True
            H1042W102.Visible = False
            H3042W102.ReadOnly = True
            H3042W102.Visible = False
            H3043W102.ReadOnly = True
            H3043W102.Visible = False
            H4043W102.ReadOnly = True
            H4043W102.Visible = False
            H2042W102.ReadOnly = True
            H2042W102.Visible = False
            H3042W202.ReadOnly = True
            H3042W202.Visible = False
            H2042W202.ReadOnly = True
            H2042W202.Visible = False
            H1042W202.ReadOnly = True
            H1042W202.Visible = False
            H3043W202.ReadOnly = True
            H3043W202.Visible = False
            H4043W202.ReadOnly = True
            H4043W202.Visible = False
            H4042W202.ReadOnly = True
            H4042W202.Visible = False

            ' H1031 to H1033 are the second visible, read-only trio after H1021 to H1023, and they
            ' also get the select-on-focus handler below. A read-only input can still take focus
            ' in the browser, so the handler selects its value, which allows copying but not
            ' typing.
            H1031.ReadOnly = True
            H1032.ReadOnly = True
            H1033.ReadOnly = True

            ' The third W set, with names ending in 103 and 203, holds sixteen controls: nine here
            ' and seven after the blank line below. Each line touches only its own control, so the
            ' lines within a set can be reordered without any effect.
            H1043W103.ReadOnly = True
            H1043W103.Visible = False
            H2043W103.ReadOnly = True
            H2043W103.Visible = False
            H1043W203.ReadOnly = True
            H1043W203.Visible = False
            H2043W203.ReadOnly = True
            H2043W203.Visible = False
            H3043W103.ReadOnly = True
            H3043W103.Visible = False
            H1042W103.ReadOnly = True
            H1042W103.Visible = False
            H3042W103.ReadOnly = True
            H3042W103.Visible = False
            H4042W103.ReadOnly = True
            H4042W103.Visible = False
            H4043W103.ReadOnly = True
            H4043W103.Visible = False

            H2042W103.ReadOnly = True
            H2042W103.Visible = False
            H4042W203.ReadOnly = True
            H4042W203.Visible = False
            H4043W203.ReadOnly = True
            H4043W203.Visible = False
            H3043W203.ReadOnly = True
            H3043W203.Visible = False
            H2042W203.ReadOnly = True
            H2042W203.Visible = False
            H3042W203.ReadOnly = True
            H3042W203.Visible = False
            H1042W203.ReadOnly = True
            H1042W203.Visible = False

            ' These visible fields follow the same read-only rule: their Text on the server is
            ' whatever the server last set, not what the browser posts.
            H104001.ReadOnly = True
            ' H104001 starts the first of the six-box rows. Each row uses the same middle digits
            ' 0, 1, 2, 3, 6 and 7, and only the last two digits change from row to row, from 01 up
            ' to 09 in the H1 rows. Every box in these rows stays visible and read-only.
            H104101.ReadOnly = True
            H104201.ReadOnly = True
            H104301.ReadOnly = True
            H104601.ReadOnly = True
            H104701.ReadOnly = True

            ' The fourth W set, with names ending in 104 and 204, has sixteen controls like the
            ' first three. The fifth set follows directly after it, with no row of six in between.
            H2043W104.ReadOnly = True
            H2043W104.Visible = False
            H1043W104.ReadOnly = True
            H1043W104.Visible = False
            H1043W204.ReadOnly = True
            H1043W204.Visible = False
            H2043W204.ReadOnly = True
            H2043W204.Visible = False
            H4043W104.ReadOnly = True
            H4043W104.Visible = False
            H2042W104.ReadOnly = True
            H2042W104.Visible = False
            H4042W104.ReadOnly = True
            H4042W104.Visible = False
            H3042W104.ReadOnly = True
            H3042W104.Visible = False
            H1042W104.ReadOnly = True
            H1042W104.Visible = False
            H3043W104.ReadOnly = True
            H3043W104.Visible = False
            H4042W204.ReadOnly = True
            H4042W204.Visible = False
            H3042W204.ReadOnly = True
            H3042W204.Visible = False
            H2042W204.ReadOnly = True
            H2042W204.Visible = False
            H3043W204.ReadOnly = True
            H3043W204.Visible = False
            H1042W204.ReadOnly = True
            H1042W204.Visible = False
            H4043W204.ReadOnly = True
            H4043W204.Visible = False

            ' The fifth W set, with names ending in 105 and 205, again has sixteen controls.
            ' Page_Load itself only hides these controls and makes them read-only; it assigns Text
            ' to no W field.
            H2043W105.ReadOnly = True
            H2043W105.Visible = False
            H1043W105.ReadOnly = True
            H1043W105.Visible = False
            H1043W205.ReadOnly = True
            H1043W205.Visible = False
            H2043W205.ReadOnly = True
            H2043W205.Visible = False
            H4042W105.ReadOnly = True
            H4042W105.Visible = False
            H4043W105.ReadOnly = True
            H4043W105.Visible = False
            H3042W105.ReadOnly = True
            H3042W105.Visible = False
            H3043W105.ReadOnly = True
            H3043W105.Visible = False
            H1042W105.ReadOnly = True
            H1042W105.Visible = False
            H2042W105.ReadOnly = True
            H2042W105.Visible = False
            H4042W205.ReadOnly = True
            H4042W205.Visible = False
            H3043W205.ReadOnly = True
            H3043W205.Visible = False
            H2042W205.ReadOnly = True
            H2042W205.Visible = False
            H1042W205.ReadOnly = True
            H1042W205.Visible = False
            H3042W205.ReadOnly = True
            H3042W205.Visible = False
            H4043W205.ReadOnly = True
            H4043W205.Visible = False

            ' The second row of six, ending in 02, uses the same middle digits as the first. These
            ' boxes are visible and read-only, so the user sees their values but the server
            ' ignores any posted change to them.
            H104002.ReadOnly = True
            H104102.ReadOnly = True
            H104202.ReadOnly = True
            H104302.ReadOnly = True
            H104602.ReadOnly = True
            H104702.ReadOnly = True

            ' The sixth W set, with names ending in 106 and 206, has sixteen controls and is
            ' followed by the third row of six.
            H2043W106.ReadOnly = True
            H2043W106.Visible = False
            H1043W106.ReadOnly = True
            H1043W106.Visible = False
            H1043W206.ReadOnly = True
            H1043W206.Visible = False
            H2043W206.ReadOnly = True
            H2043W206.Visible = False
            H4043W106.ReadOnly = True
            H4043W106.Visible = False
            H2042W106.ReadOnly = True
            H2042W106.Visible = False
            H3042W106.ReadOnly = True
            H3042W106.Visible = False
            H3043W106.ReadOnly = True
            H3043W106.Visible = False
            H1042W106.ReadOnly = True
            H1042W106.Visible = False
            H4042W106.ReadOnly = True
            H4042W106.Visible = False
            H4042W206.ReadOnly = True
            H4042W206.Visible = False
            H3043W206.ReadOnly = True
            H3043W206.Visible = False
            H1042W206.ReadOnly = True
            H1042W206.Visible = False
            H2042W206.ReadOnly = True
            H2042W206.Visible = False
            H4043W206.ReadOnly = True
            H4043W206.Visible = False
            H3042W206.ReadOnly = True
            H3042W206.Visible = False

            ' The third row of six, ending in 03. Like the rows before it, it has a matching block
            ' of onfocus lines further down, in the same position relative to the W sets.
            H104003.ReadOnly = True
            H104103.ReadOnly = True
            H104203.ReadOnly = True
            H104303.ReadOnly = True
            H104603.ReadOnly = True
            H104703.ReadOnly = True

            ' The seventh W set, with names ending in 107 and 207, is the last set with sixteen
            ' controls. The sets after it set up only eight controls each.
            H1043W107.ReadOnly = True
            H1043W107.Visible = False
            H2043W107.ReadOnly = True
            H2043W107.Visible = False
            H2043W207.ReadOnly = True
            H2043W207.Visible = False
            H1043W207.ReadOnly = True
            H1043W207.Visible = False
            H3042W107.ReadOnly = True
            H3042W107.Visible = False
            H3043W107.ReadOnly = True
            H3043W107.Visible = False
            H4042W107.ReadOnly = True
            H4042W107.Visible = False
            H2042W107.ReadOnly = True
            H2042W107.Visible = False
            H1042W107.ReadOnly = True
            H1042W107.Visible = False
            H4043W107.ReadOnly = True
            H4043W107.Visible = False
            H4042W207.ReadOnly = True
            H4042W207.Visible = False
            H4043W207.ReadOnly = True
            H4043W207.Visible = False
            H1042W207.ReadOnly = True
            H1042W207.Visible = False
            H2042W207.ReadOnly = True
            H2042W207.Visible = False
            H3043W207.ReadOnly = True
            H3043W207.Visible = False
            H3042W207.ReadOnly = True
            H3042W207.Visible = False

            ' The fourth row of six, ending in 04, follows the seventh W set in both this section
            ' and the onfocus section.
            H104004.ReadOnly = True
            H104104.ReadOnly = True
            H104204.ReadOnly = True
            H104304.ReadOnly = True
            H104604.ReadOnly = True
            H104704.ReadOnly = True

            ' From this eighth set on, each W set has eight controls, all of them starting with H1
            ' or H2. No H3 or H4 W control ending in 108, 208, 109 or 209 is set up anywhere in
            ' this method, either here or in the onfocus list.
            H1043W108.ReadOnly = True
            H1043W108.Visible = False
            H2043W108.ReadOnly = True
            H2043W108.Visible = False
            H1043W208.ReadOnly = True
            H1043W208.Visible = False
            H2043W208.ReadOnly = True
            H2043W208.Visible = False
            H2042W108.ReadOnly = True
            H2042W108.Visible = False
            H1042W108.ReadOnly = True
            H1042W108.Visible = False
            H1042W208.ReadOnly = True
            H1042W208.Visible = False
            H2042W208.ReadOnly = True
            H2042W208.Visible = False

            ' The fifth row of six, ending in 05, sits between the eighth and ninth W sets.
            H104005.ReadOnly = True
            H104105.ReadOnly = True
            H104205.ReadOnly = True
            H104305.ReadOnly = True
            H104605.ReadOnly = True
            H104705.ReadOnly = True

            ' The ninth and last W set, with names ending in 109 and 209, again has eight
            ' controls, all H1 or H2.
            H2043W109.ReadOnly = True
            H2043W109.Visible = False
            H1043W109.ReadOnly = True
            H1043W109.Visible = False
            H2043W209.ReadOnly = True
            H2043W209.Visible = False
            H1043W209.ReadOnly = True
            H1043W209.Visible = False
            H2042W109.ReadOnly = True
            H2042W109.Visible = False
            H1042W109.ReadOnly = True
            H1042W109.Visible = False
            H2042W209.ReadOnly = True
            H2042W209.Visible = False
            H1042W209.ReadOnly = True
            H1042W209.Visible = False


            ' Rows 06 to 09 come one after another with no W set between them, because the W sets
            ' end with the ninth set above. These four rows finish the H1 rows. The H2 rows below
            ' also run to 09, while the H3 and H4 rows stop at 07.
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
            ' The same rule applies to the summary fields of the later blocks; none of the fields
            ' listed in this block is left editable. Editable fields are the ones not named here.
            H1171.ReadOnly = True
            H1173.ReadOnly = True
            H1177.ReadOnly = True
            H1181.ReadOnly = True
            H1183.ReadOnly = True
            H1187.ReadOnly = True
            H2021.ReadOnly = True
            H2022.ReadOnly = True
            H2023.ReadOnly = True
            H2031.ReadOnly = True
            H2032.ReadOnly = True
            H2033.ReadOnly = True

            ' The H2 rows run from 01 to 09 like the H1 rows, each with the same six middle
            ' digits, and they are listed without blank lines between rows. Each of these
            ' fifty-four boxes is visible and read-only.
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

            ' H2171 to H2187 use the same last digits as H1171 to H1187: 71, 73, 77, 81, 83 and
            ' 87. They are paired with H3021 to H3033 in the same way that the H1 group was paired
            ' with the H2 trios.
            H2171.ReadOnly = True
            H2173.ReadOnly = True
            H2177.ReadOnly = True
            H2181.ReadOnly = True
            H2183.ReadOnly = True
            H2187.ReadOnly = True
            H3021.ReadOnly = True
            H3022.ReadOnly = True
            H3023.ReadOnly = True
            H3031.ReadOnly = True
            H3032.ReadOnly = True
            H3033.ReadOnly = True

            ' The H3 rows stop at 07, so there are seven rows of six here. No H3 row ending in 08
            ' or 09 is set up in either section.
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

            ' H3171 to H3187 repeat the same six last digits and are paired with H4021 to H4033,
            ' following the pattern of the previous prefixes.
            H3171.ReadOnly = True
            H3173.ReadOnly = True
            H3177.ReadOnly = True
            H3181.ReadOnly = True
            H3183.ReadOnly = True
            H3187.ReadOnly = True
            H4021.ReadOnly = True
            H4022.ReadOnly = True
            H4023.ReadOnly = True
            H4031.ReadOnly = True
            H4032.ReadOnly = True
            H4033.ReadOnly = True

            ' The H4 rows, like the H3 rows, run only from 01 to 07.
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

            ' H4171 to H4187 repeat the six last digits once more. No further pair of trios
            ' follows them, because no H5 rows or trios are set up.
            H4171.ReadOnly = True
            H4173.ReadOnly = True
            H4177.ReadOnly = True
            H4181.ReadOnly = True
            H4183.ReadOnly = True
            H4187.ReadOnly = True

            ' Only the H4 prefix has this extra group of three, H4201, H4203 and H4207. They are
            ' read-only and get the onfocus attribute like the rest.
            H4201.ReadOnly = True
            H4203.ReadOnly = True
            H4207.ReadOnly = True

            ' The H*191 fields are read-only too; the server sets them and posted input into them
            ' is ignored.
            H1191.ReadOnly = True
            ' H5191 is the only control with the H5 prefix that this method touches. It is
            ' read-only like the other H*191 boxes.
            H2191.ReadOnly = True
            H3191.ReadOnly = True
            H4191.ReadOnly = True
            H5191.ReadOnly = True

            ' Selecting the whole value on focus lets typing replace a number instead of appending
            ' to it. Attributes on hidden controls are never rendered, because those controls are
            ' not sent to the page.
            NENDO.Attributes.Add("onfocus", "this.select();")
            ' The onfocus list names the controls set up above in nearly the same order and
            ' grouping. Attributes.Add stores the script under its key, so adding "onfocus" to the
            ' same control a second time would replace the earlier script rather than add another
            ' one.
            H1043W101.Attributes.Add("onfocus", "this.select();")
            H2043W101.Attributes.Add("onfocus", "this.select();")
            H1043W201.Attributes.Add("onfocus", "this.select();")
            H2043W201.Attributes.Add("onfocus", "this.select();")
            H3043W101.Attributes.Add("onfocus", "this.select();")
            H1042W101.Attributes.Add("onfocus", "this.select();")
            H4043W101.Attributes.Add("onfocus", "this.select();")
            H4042W101.Attributes.Add("onfocus", "this.select();")
            H3042W101.Attributes.Add("onfocus", "this.select();")
            H2042W101.Attributes.Add("onfocus", "this.select();")
            H4043W201.Attributes.Add("onfocus", "this.select();")
            H4042W201.Attributes.Add("onfocus", "this.select();")
            H3042W201.Attributes.Add("onfocus", "this.select();")
            H3043W201.Attributes.Add("onfocus", "this.select();")
            H1042W201.Attributes.Add("onfocus", "this.select();")
            H2042W201.Attributes.Add("onfocus", "this.select();")

            ' H1021 to H1023 are visible, so this attribute is rendered for them. A read-only
            ' input can still take focus, and select() then highlights its value.
            H1021.Attributes.Add("onfocus", "this.select();")
            H1022.Attributes.Add("onfocus", "this.select();")
            H1023.Attributes.Add("onfocus", "this.select();")

            ' While the W fields stay hidden, this attribute never reaches the browser. It is
            ' still kept in view state, so a W field that is made visible later already carries
            ' the handler.
            H2043W102.Attributes.Add("onfocus", "this.select();")
            H1043W102.Attributes.Add("onfocus", "this.select();")
            H2043W202.Attributes.Add("onfocus", "this.select();")
            H1043W202.Attributes.Add("onfocus", "this.select();")
            H4042W102.Attributes.Add("onfocus", "this.select();")
            H1042W102.Attributes.Add("onfocus", "this.select();")
            H3042W102.Attributes.Add("onfocus", "this.select();")
            H3043W102.Attributes.Add("onfocus", "this.select();")
            H4043W102.Attributes.Add("onfocus", "this.select();")
            H2042W102.Attributes.Add("onfocus", "this.select();")
            H3042W202.Attributes.Add("onfocus", "this.select();")
            H2042W202.Attributes.Add("onfocus", "this.select();")
            H1042W202.Attributes.Add("onfocus", "this.select();")
            H3043W202.Attributes.Add("onfocus", "this.select();")
            H4043W202.Attributes.Add("onfocus", "this.select();")
            H4042W202.Attributes.Add("onfocus", "this.select();")

            ' H1031 to H1033 get the same handler as H1021 to H1023. For these read-only boxes it
            ' only selects the value.
            H1031.Attributes.Add("onfocus", "this.select();")
            H1032.Attributes.Add("onfocus", "this.select();")
            H1033.Attributes.Add("onfocus", "this.select();")

            H1043W103.Attributes.Add("onfocus", "this.select();")
            H2043W103.Attributes.Add("onfocus", "this.select();")
            H1043W203.Attributes.Add("onfocus", "this.select();")
            H2043W203.Attributes.Add("onfocus", "this.select();")
            H3043W103.Attributes.Add("onfocus", "this.select();")
            H1042W103.Attributes.Add("onfocus", "this.select();")
            H3042W103.Attributes.Add("onfocus", "this.select();")
            H4042W103.Attributes.Add("onfocus", "this.select();")
            H4043W103.Attributes.Add("onfocus", "this.select();")
            H2042W103.Attributes.Add("onfocus", "this.select();")
            H4042W203.Attributes.Add("onfocus", "this.select();")
            H4043W203.Attributes.Add("onfocus", "this.select();")
            H3043W203.Attributes.Add("onfocus", "this.select();")
            H2042W203.Attributes.Add("onfocus", "this.select();")
            H3042W203.Attributes.Add("onfocus", "this.select();")
            H1042W203.Attributes.Add("onfocus", "this.select();")

            ' From here on, the onfocus groups follow the same row and set order as the ReadOnly
            ' section above. A control added to a row there should get its line here, in the
            ' matching group.
            H104001.Attributes.Add("onfocus", "this.select();")
            H104101.Attributes.Add("onfocus", "this.select();")
            H104201.Attributes.Add("onfocus", "this.select();")
            H104301.Attributes.Add("onfocus", "this.select();")
            H104601.Attributes.Add("onfocus", "this.select();")
            H104701.Attributes.Add("onfocus", "this.select();")

            H2043W104.Attributes.Add("onfocus", "this.select();")
            H1043W104.Attributes.Add("onfocus", "this.select();")
            H1043W204.Attributes.Add("onfocus", "this.select();")
            H2043W204.Attributes.Add("onfocus", "this.select();")
            H4043W104.Attributes.Add("onfocus", "this.select();")
            H2042W104.Attributes.Add("onfocus", "this.select();")
            H4042W104.Attributes.Add("onfocus", "this.select();")
            H3042W104.Attributes.Add("onfocus", "this.select();")
            H1042W104.Attributes.Add("onfocus", "this.select();")
            H3043W104.Attributes.Add("onfocus", "this.select();")
            H4042W204.Attributes.Add("onfocus", "this.select();")
            H3042W204.Attributes.Add("onfocus", "this.select();")
            H2042W204.Attributes.Add("onfocus", "this.select();")
            H3043W204.Attributes.Add("onfocus", "this.select();")
            H1042W204.Attributes.Add("onfocus", "this.select();")
            H4043W204.Attributes.Add("onfocus", "this.select();")

            H2043W105.Attributes.Add("onfocus", "this.select();")
            H1043W105.Attributes.Add("onfocus", "this.select();")
            H1043W205.Attributes.Add("onfocus", "this.select();")
            H2043W205.Attributes.Add("onfocus", "this.select();")
            H4042W105.Attributes.Add("onfocus", "this.select();")
            H4043W105.Attributes.Add("onfocus", "this.select();")
            H3042W105.Attributes.Add("onfocus", "this.select();")
            H3043W105.Attributes.Add("onfocus", "this.select();")
            H1042W105.Attributes.Add("onfocus", "this.select();")
            H2042W105.Attributes.Add("onfocus", "this.select();")
            H4042W205.Attributes.Add("onfocus", "this.select();")
            H3043W205.Attributes.Add("onfocus", "this.select();")
            H2042W205.Attributes.Add("onfocus", "this.select();")
            H1042W205.Attributes.Add("onfocus", "this.select();")
            H3042W205.Attributes.Add("onfocus", "this.select();")
            H4043W205.Attributes.Add("onfocus", "this.select();")

            H104002.Attributes.Add("onfocus", "this.select();")
            H104102.Attributes.Add("onfocus", "this.select();")
            H104202.Attributes.Add("onfocus", "this.select();")
            H104302.Attributes.Add("onfocus", "this.select();")
            H104602.Attributes.Add("onfocus", "this.select();")
            H104702.Attributes.Add("onfocus", "this.select();")

            H2043W106.Attributes.Add("onfocus", "this.select();")
            H1043W106.Attributes.Add("onfocus", "this.select();")
            H1043W206.Attributes.Add("onfocus", "this.select();")
            H2043W206.Attributes.Add("onfocus", "this.select();")
            H4043W106.Attributes.Add("onfocus", "this.select();")
            H2042W106.Attributes.Add("onfocus", "this.select();")
            H3042W106.Attributes.Add("onfocus", "this.select();")
            H3043W106.Attributes.Add("onfocus", "this.select();")
            H1042W106.Attributes.Add("onfocus", "this.select();")
            H4042W106.Attributes.Add("onfocus", "this.select();")
            H4042W206.Attributes.Add("onfocus", "this.select();")
            H3043W206.Attributes.Add("onfocus", "this.select();")
            H1042W206.Attributes.Add("onfocus", "this.select();")
            H2042W206.Attributes.Add("onfocus", "this.select();")
            H4043W206.Attributes.Add("onfocus", "this.select();")
            H3042W206.Attributes.Add("onfocus", "this.select();")

            H104003.Attributes.Add("onfocus", "this.select();")
            H104103.Attributes.Add("onfocus", "this.select();")
            H104203.Attributes.Add("onfocus", "this.select();")
            H104303.Attributes.Add("onfocus", "this.select();")
            H104603.Attributes.Add("onfocus", "this.select();")
            H104703.Attributes.Add("onfocus", "this.select();")

            H1043W107.Attributes.Add("onfocus", "this.select();")
            H2043W107.Attributes.Add("onfocus", "this.select();")
            H2043W207.Attributes.Add("onfocus", "this.select();")
            H1043W207.Attributes.Add("onfocus", "this.select();")
            H3042W107.Attributes.Add("onfocus", "this.select();")
            H3043W107.Attributes.Add("onfocus", "this.select();")
            H4042W107.Attributes.Add("onfocus", "this.select();")
            H2042W107.Attributes.Add("onfocus", "this.select();")
            H1042W107.Attributes.Add("onfocus", "this.select();")
            H4043W107.Attributes.Add("onfocus", "this.select();")
            H4042W207.Attributes.Add("onfocus", "this.select();")
            H4043W207.Attributes.Add("onfocus", "this.select();")
            H1042W207.Attributes.Add("onfocus", "this.select();")
            H2042W207.Attributes.Add("onfocus", "this.select();")
            H3043W207.Attributes.Add("onfocus", "this.select();")
            H3042W207.Attributes.Add("onfocus", "this.select();")

            H104004.Attributes.Add("onfocus", "this.select();")
            H104104.Attributes.Add("onfocus", "this.select();")
            H104204.Attributes.Add("onfocus", "this.select();")
            H104304.Attributes.Add("onfocus", "this.select();")
            H104604.Attributes.Add("onfocus", "this.select();")
            H104704.Attributes.Add("onfocus", "this.select();")

            H1043W108.Attributes.Add("onfocus", "this.select();")
            H2043W108.Attributes.Add("onfocus", "this.select();")
            H1043W208.Attributes.Add("onfocus", "this.select();")
            H2043W208.Attributes.Add("onfocus", "this.select();")
            H2042W108.Attributes.Add("onfocus", "this.select();")
            H1042W108.Attributes.Add("onfocus", "this.select();")
            H1042W208.Attributes.Add("onfocus", "this.select();")
            H2042W208.Attributes.Add("onfocus", "this.select();")

            H104005.Attributes.Add("onfocus", "this.select();")
            H104105.Attributes.Add("onfocus", "this.select();")
            H104205.Attributes.Add("onfocus", "this.select();")
            H104305.Attributes.Add("onfocus", "this.select();")
            H104605.Attributes.Add("onfocus", "this.select();")
            H104705.Attributes.Add("onfocus", "this.select();")

            H2043W109.Attributes.Add("onfocus", "this.select();")
            H1043W109.Attributes.Add("onfocus", "this.select();")
            H2043W209.Attributes.Add("onfocus", "this.select();")
            H1043W209.Attributes.Add("onfocus", "this.select();")
            H2042W109.Attributes.Add("onfocus", "this.select();")
            H1042W109.Attributes.Add("onfocus", "this.select();")
            H2042W209.Attributes.Add("onfocus", "this.select();")
            H1042W209.Attributes.Add("onfocus", "this.select();")

            H104006.Attributes.Add("onfocus", "this.select();")
            H104106.Attributes.Add("onfocus", "this.select();")
            H104206.Attributes.Add("onfocus", "this.select();")
            H104306.Attributes.Add("onfocus", "this.select();")
            H104606.Attributes.Add("onfocus", "this.select();")
            H104706.Attributes.Add("onfocus", "this.select();")

            H104007.Attributes.Add("onfocus", "this.select();")
            H104107.Attributes.Add("onfocus", "this.select();")
            H104207.Attributes.Add("onfocus", "this.select();")
            H104307.Attributes.Add("onfocus", "this.select();")
            H104607.Attributes.Add("onfocus", "this.select();")
            H104707.Attributes.Add("onfocus", "this.select();")

            H104008.Attributes.Add("onfocus", "this.select();")
            H104108.Attributes.Add("onfocus", "this.select();")
            H104208.Attributes.Add("onfocus", "this.select();")
            H104308.Attributes.Add("onfocus", "this.select();")
            H104608.Attributes.Add("onfocus", "this.select();")
            H104708.Attributes.Add("onfocus", "this.select();")


            H104009.Attributes.Add("onfocus", "this.select();")
            H104109.Attributes.Add("onfocus", "this.select();")
            H104209.Attributes.Add("onfocus", "this.select();")
            H104309.Attributes.Add("onfocus", "this.select();")
            H104609.Attributes.Add("onfocus", "this.select();")
            H104709.Attributes.Add("onfocus", "this.select();")

            ' Each of these twelve controls is read-only, so here the handler only selects text.
            ' None of them accepts typed input.
            H1171.Attributes.Add("onfocus", "this.select();")
            H1173.Attributes.Add("onfocus", "this.select();")
            H1177.Attributes.Add("onfocus", "this.select();")
            H1181.Attributes.Add("onfocus", "this.select();")
            H1183.Attributes.Add("onfocus", "this.select();")
            H1187.Attributes.Add("onfocus", "this.select();")
            H2021.Attributes.Add("onfocus", "this.select();")
            H2022.Attributes.Add("onfocus", "this.select();")
            H2023.Attributes.Add("onfocus", "this.select();")
            H2031.Attributes.Add("onfocus", "this.select();")
            H2032.Attributes.Add("onfocus", "this.select();")
            H2033.Attributes.Add("onfocus", "this.select();")

            ' The H2 rows get the handler in the same 01 to 09 order as their ReadOnly lines
            ' above. A row added there needs its six lines here too.
            H204001.Attributes.Add("onfocus", "this.select();")
            H204101.Attributes.Add("onfocus", "this.select();")
            H204201.Attributes.Add("onfocus", "this.select();")
            H204301.Attributes.Add("onfocus", "this.select();")
            H204601.Attributes.Add("onfocus", "this.select();")
            H204701.Attributes.Add("onfocus", "this.select();")
            H204002.Attributes.Add("onfocus", "this.select();")
            H204102.Attributes.Add("onfocus", "this.select();")
            H204202.Attributes.Add("onfocus", "this.select();")
            H204302.Attributes.Add("onfocus", "this.select();")
            H204602.Attributes.Add("onfocus", "this.select();")
            H204702.Attributes.Add("onfocus", "this.select();")
            H204003.Attributes.Add("onfocus", "this.select();")
            H204103.Attributes.Add("onfocus", "this.select();")
            H204203.Attributes.Add("onfocus", "this.select();")
            H204303.Attributes.Add("onfocus", "this.select();")
            H204603.Attributes.Add("onfocus", "this.select();")
            H204703.Attributes.Add("onfocus", "this.select();")
            H204004.Attributes.Add("onfocus", "this.select();")
            H204104.Attributes.Add("onfocus", "this.select();")
            H204204.Attributes.Add("onfocus", "this.select();")
            H204304.Attributes.Add("onfocus", "this.select();")
            H204604.Attributes.Add("onfocus", "this.select();")
            H204704.Attributes.Add("onfocus", "this.select();")
            H204005.Attributes.Add("onfocus", "this.select();")
            H204105.Attributes.Add("onfocus", "this.select();")
            H204205.Attributes.Add("onfocus", "this.select();")
            H204305.Attributes.Add("onfocus", "this.select();")
            H204605.Attributes.Add("onfocus", "this.select();")
            H204705.Attributes.Add("onfocus", "this.select();")
            H204006.Attributes.Add("onfocus", "this.select();")
            H204106.Attributes.Add("onfocus", "this.select();")
            H204206.Attributes.Add("onfocus", "this.select();")
            H204306.Attributes.Add("onfocus", "this.select();")
            H204606.Attributes.Add("onfocus", "this.select();")
            H204706.Attributes.Add("onfocus", "this.select();")
            H204007.Attributes.Add("onfocus", "this.select();")
            H204107.Attributes.Add("onfocus", "this.select();")
            H204207.Attributes.Add("onfocus", "this.select();")
            H204307.Attributes.Add("onfocus", "this.select();")
            H204607.Attributes.Add("onfocus", "this.select();")
            H204707.Attributes.Add("onfocus", "this.select();")
            H204008.Attributes.Add("onfocus", "this.select();")
            H204108.Attributes.Add("onfocus", "this.select();")
            H204208.Attributes.Add("onfocus", "this.select();")
            H204308.Attributes.Add("onfocus", "this.select();")
            H204608.Attributes.Add("onfocus", "this.select();")
            H204708.Attributes.Add("onfocus", "this.select();")


            H204009.Attributes.Add("onfocus", "this.select();")
            H204109.Attributes.Add("onfocus", "this.select();")
            H204209.Attributes.Add("onfocus", "this.select();")
            H204309.Attributes.Add("onfocus", "this.select();")
            H204609.Attributes.Add("onfocus", "this.select();")
            H204709.Attributes.Add("onfocus", "this.select();")

            ' H2171 to H2187 and the H3 trios below get the handler. They are the same twelve
            ' controls that are grouped together in the ReadOnly section.
            H2171.Attributes.Add("onfocus", "this.select();")
            H2173.Attributes.Add("onfocus", "this.select();")
            H2177.Attributes.Add("onfocus", "this.select();")
            H2181.Attributes.Add("onfocus", "this.select();")
            H2183.Attributes.Add("onfocus", "this.select();")
            H2187.Attributes.Add("onfocus", "this.select();")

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
            H304601.Attributes.Add("onfocus", "this.select();")
            H304701.Attributes.Add("onfocus", "this.select();")
            H304002.Attributes.Add("onfocus", "this.select();")
            H304102.Attributes.Add("onfocus", "this.select();")
            H304202.Attributes.Add("onfocus", "this.select();")
            H304302.Attributes.Add("onfocus", "this.select();")
            H304602.Attributes.Add("onfocus", "this.select();")
            H304702.Attributes.Add("onfocus", "this.select();")
            H304003.Attributes.Add("onfocus", "this.select();")
            H304103.Attributes.Add("onfocus", "this.select();")
            H304203.Attributes.Add("onfocus", "this.select();")
            H304303.Attributes.Add("onfocus", "this.select();")
            H304603.Attributes.Add("onfocus", "this.select();")
            H304703.Attributes.Add("onfocus", "this.select();")
            H304004.Attributes.Add("onfocus", "this.select();")
            H304104.Attributes.Add("onfocus", "this.select();")
            H304204.Attributes.Add("onfocus", "this.select();")
            H304304.Attributes.Add("onfocus", "this.select();")
            H304604.Attributes.Add("onfocus", "this.select();")
            H304704.Attributes.Add("onfocus", "this.select();")
            H304005.Attributes.Add("onfocus", "this.select();")
            H304105.Attributes.Add("onfocus", "this.select();")
            H304205.Attributes.Add("onfocus", "this.select();")
            H304305.Attributes.Add("onfocus", "this.select();")
            H304605.Attributes.Add("onfocus", "this.select();")
            H304705.Attributes.Add("onfocus", "this.select();")
            H304006.Attributes.Add("onfocus", "this.select();")
            H304106.Attributes.Add("onfocus", "this.select();")
            H304206.Attributes.Add("onfocus", "this.select();")
            H304306.Attributes.Add("onfocus", "this.select();")
            H304606.Attributes.Add("onfocus", "this.select();")
            H304706.Attributes.Add("onfocus", "this.select();")
            H304007.Attributes.Add("onfocus", "this.select();")
            H304107.Attributes.Add("onfocus", "this.select();")
            H304207.Attributes.Add("onfocus", "this.select();")
            H304307.Attributes.Add("onfocus", "this.select();")
            H304607.Attributes.Add("onfocus", "this.select();")
            H304707.Attributes.Add("onfocus", "this.select();")


            H3171.Attributes.Add("onfocus", "this.select();")
            H3173.Attributes.Add("onfocus", "this.select();")
            H3177.Attributes.Add("onfocus", "this.select();")
            H3181.Attributes.Add("onfocus", "this.select();")
            H3183.Attributes.Add("onfocus", "this.select();")
            H3187.Attributes.Add("onfocus", "this.select();")

            H4021.Attributes.Add("onfocus", "this.select();")
            H4022.Attributes.Add("onfocus", "this.select();")
            H4023.Attributes.Add("onfocus", "this.select();")
            H4031.Attributes.Add("onfocus", "this.select();")
            H4032.Attributes.Add("onfocus", "this.select();")
            H4033.Attributes.Add("onfocus", "this.select();")

            ' The H4 rows stop at 07 here as well, matching the ReadOnly section.
            H404001.Attributes.Add("onfocus", "this.select();")
            H404101.Attributes.Add("onfocus", "this.select();")
            H404201.Attributes.Add("onfocus", "this.select();")
            H404301.Attributes.Add("onfocus", "this.select();")
            H404601.Attributes.Add("onfocus", "this.select();")
            H404701.Attributes.Add("onfocus", "this.select();")
            H404002.Attributes.Add("onfocus", "this.select();")
            H404102.Attributes.Add("onfocus", "this.select();")
            H404202.Attributes.Add("onfocus", "this.select();")
            H404302.Attributes.Add("onfocus", "this.select();")
            H404602.Attributes.Add("onfocus", "this.select();")
            H404702.Attributes.Add("onfocus", "this.select();")
            H404003.Attributes.Add("onfocus", "this.select();")
            H404103.Attributes.Add("onfocus", "this.select();")
            H404203.Attributes.Add("onfocus", "this.select();")
            H404303.Attributes.Add("onfocus", "this.select();")
            H404603.Attributes.Add("onfocus", "this.select();")
            H404703.Attributes.Add("onfocus", "this.select();")

            H404004.Attributes.Add("onfocus", "this.select();")
            H404104.Attributes.Add("onfocus", "this.select();")
            H404204.Attributes.Add("onfocus", "this.select();")
            H404304.Attributes.Add("onfocus", "this.select();")
            H404604.Attributes.Add("onfocus", "this.select();")
            H404704.Attributes.Add("onfocus", "this.select();")

            H404005.Attributes.Add("onfocus", "this.select();")
            H404105.Attributes.Add("onfocus", "this.select();")
            H404205.Attributes.Add("onfocus", "this.select();")
            H404305.Attributes.Add("onfocus", "this.select();")
            H404605.Attributes.Add("onfocus", "this.select();")
            H404705.Attributes.Add("onfocus", "this.select();")
            H404006.Attributes.Add("onfocus", "this.select();")
            H404106.Attributes.Add("onfocus", "this.select();")
            H404206.Attributes.Add("onfocus", "this.select();")
            H404306.Attributes.Add("onfocus", "this.select();")
            H404606.Attributes.Add("onfocus", "this.select();")
            H404706.Attributes.Add("onfocus", "this.select();")
            H404007.Attributes.Add("onfocus", "this.select();")
            H404107.Attributes.Add("onfocus", "this.select();")
            H404207.Attributes.Add("onfocus", "this.select();")
            H404307.Attributes.Add("onfocus", "this.select();")
            H404607.Attributes.Add("onfocus", "this.select();")
            H404707.Attributes.Add("onfocus", "this.select();")

            H4171.Attributes.Add("onfocus", "this.select();")
            H4173.Attributes.Add("onfocus", "this.select();")
            H4177.Attributes.Add("onfocus", "this.select();")
            H4181.Attributes.Add("onfocus", "this.select();")
            H4183.Attributes.Add("onfocus", "this.select();")
            H4187.Attributes.Add("onfocus", "this.select();")

            ' H4201, H4203 and H4207 also get the handler, so the three controls of that extra H4
            ' group behave alike on focus.
            H4201.Attributes.Add("onfocus", "this.select();")
            H4203.Attributes.Add("onfocus", "this.select();")
            H4207.Attributes.Add("onfocus", "this.select();")

            ' The H*191 boxes, H5191 included, are the last to get the handler. After them, the
            ' method moves from control setup to filling labels.
            H1191.Attributes.Add("onfocus", "this.select();")
            H2191.Attributes.Add("onfocus", "this.select();")
            H3191.Attributes.Add("onfocus", "this.select();")
            H4191.Attributes.Add("onfocus", "this.select();")
            H5191.Attributes.Add("onfocus", "this.select();")

            ' The "/" in a custom date format is replaced by the current culture's date separator,
            ' so this text follows the thread culture and not a fixed "/".
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' The label is the value cm.GetWareki returns for the fiscal date, with the month text
            ' appended after it.
            Text002.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年 3月から"
            ' Comparing the Date with a string literal converts the string to a Date using the
            ' current culture. Only that exact date and time take the special branch; any other
            ' day in the same year uses the general label below.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                ' In this branch the end of the period is fixed literal text instead of being
                ' derived from gﾈﾝﾄﾞ.
                Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年3月から令和1年10月までの実績"
            Else
                ' Both ends of the period come from the same input date, so the March start and
                ' the October end always carry the same year label.
                Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年 3月から" + cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年10月までの実績"
            End If

            ' The start date is April 1 of the same year as gﾈﾝﾄﾞ.
            Text003.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年 4月 1日"
            ' Spaces keep the layout of a date for the user to fill in on paper; no date value is
            ' put here.
            Text005.Text = "  年  月  日"
            ' Text008 gets the same blank date pattern as Text005. Neither of them is filled with
            ' a computed date anywhere in this method.
            Text008.Text = "  年  月  日"
            ' DateAdd("yyyy", 1, ...) moves to the following year; for example, 2020/01/01 becomes
            ' 2021/01/01. The March start and February end therefore span two calendar years. A
            ' Feb 29 input would become Feb 28 of the following year.
            Text004.Text = cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年 2月まで"
            ' Text006 gets exactly the same string as Text002, and Text007 the same as Text004.
            ' Each pair is built separately, so a wording change to one label has to be repeated
            ' in its twin.
            Text006.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年 3月から"
            ' For gﾈﾝﾄﾞ 2020/01/01, DateAdd gives 2021/01/01, so cm.GetWareki receives "20210101",
            ' the same argument that Text004 used.
            Text007.Text = cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年 2月まで"
            ' For this single date the heading uses the date five months later. For example,
            ' 2019/01/01 plus 5 months is 2019/06/01, and that date is what cm.GetWareki receives.
            ' Every other date uses gﾈﾝﾄﾞ itself.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度　国民健康保険組合　療養給付費等補助金対象費用額内訳表（新規分）"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度　国民健康保険組合　療養給付費等補助金対象費用額内訳表（新規分）"
            End If
            ' TCD.Text must be filled before the next line, which reads it back to build the
            ' lookup condition. The "00" format pads to at least two digits; for example, 1
            ' becomes "01".
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The condition text is built by concatenation from the padded number, for example
            ' "TCD = 01". The leading zero is part of the text that cm.Refer receives.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " + TCD.Text, "")
            ' The "000" format pads to at least three digits; for example, 5 becomes "005".
            ' HCD.Text must be set before the next line reads it.
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' This lookup is built like the TNM one above: the table name, the column to return, a
            ' condition text made from the padded HCD, for example "HCD = 005", and an empty last
            ' argument. HNM shows whatever cm.Refer returns for that condition.
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " + HCD.Text, "")

            ' Data_Set runs only on the first load and only after the labels, TCD and HCD are
            ' filled. Postbacks do not reload the data here.
            Data_Set()

            ' The search goes only two levels deep: the page's top-level controls and their direct
            ' children. A TextBox nested deeper, for example inside a panel within the form, is
            ' not considered.
            For Each ctl As Object In Me.Page.Controls
                ' ctl is typed As Object, so its Controls collection is resolved at run time.
                ' Every control has a Controls collection, and a plain literal control just yields
                ' an empty one. The And in the test below does not short-circuit, so ReadOnly is
                ' read even for a hidden box; this works because only TextBox controls reach that
                ' test.
                For Each ctl2 As Object In ctl.Controls
                    ' The exact type name is compared, so a control derived from TextBox does not
                    ' match. The type check must come before the ReadOnly access, because the
                    ' late-bound call would fail on a control that has no ReadOnly property.
                    If ctl2.GetType.ToString = "System.Web.UI.WebControls.TextBox" Then
                        ' Visible also returns False when a parent is hidden, so the read-only and
                        ' hidden fields set up above are skipped. The first remaining editable box
                        ' gets the focus.
                        If ctl2.Visible = True And ctl2.ReadOnly = False Then
                            ' Focus only records the control with the page. The script that moves
                            ' the focus is written out when the page renders, so it takes effect
                            ' once the response reaches the browser. The whole loop sits inside
                            ' the first-load block, so on postbacks this method sets no focus.
                            ctl2.Focus()
                            ' Exit For leaves only the inner loop. The outer loop then moves on to
                            ' the next top-level control, so a visible, editable TextBox directly
                            ' under another top-level control would also get Focus, and the page
                            ' uses whichever control was recorded last.
                            Exit For
                        End If
                    End If
                Next ctl2
            Next ctl
        End If

    End Sub

End Class
