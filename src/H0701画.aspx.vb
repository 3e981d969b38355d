Option Strict Off

Partial Public Class H0701画
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Reads the session parameters on every request. On the first request only, it also locks and
    ''' hides fields, fills in the period labels and the prefecture and insurer names, loads the
    ''' data and focuses the first editable box.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'セッションより変更
        If Session("Param") Is Nothing Then
            ' Response.Redirect with one argument ends the response, so the reads from pm below
            ' never run while pm is unset.
            Response.Redirect("../KLKYO/login.aspx" & "?mode=timeout") 'タイムアウト
        Else            'ﾊﾟﾗﾒｰﾀ取得
            ' pm is set only in this branch, and every use of it follows, so a missing session
            ' parameter never reaches the reads below.
            pm = Session("Param")
        End If
        ' All of these are copied from pm on every request, postbacks included. They are therefore
        ' set before any postback event handler of the page runs.
        guserid = pm.guserid 'ユーザーID
        ' The prefecture number feeds three places below: the d2 segment of gchkkey, TCD.Text
        ' through the "00" format, and the prefecture filter through TCD.Text. For any value from
        ' 0 to 99 the two formats give the same two digits, so 5 becomes "05" in the key and on
        ' screen alike. If the width changes in one place but not the other, the key and the
        ' displayed code disagree.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' The insurer number follows the same pattern with three digits: d3 in gchkkey and "000"
        ' for HCD.Text. From 0 to 999 the two formats agree, so 7 appears as "007" in both the key
        ' and the insurer filter. Neither format cuts a longer value, so 1234 gives four digits in
        ' both places and also lengthens the key.
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' In Page_Load, gﾈﾝｹﾞﾂ is read only to build gchkkey, and only as yyyyMM. Its day and time
        ' are dropped, so 2020/11/01 and 2020/11/30 both give "202011". The two produce the same
        ' key when the other parts match.
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        ' gﾈﾝﾄﾞ drives the first segment of gchkkey, NENDO, every period label and the heading.
        ' The key takes only its year, but the two 2019 tests further down compare the whole Date.
        ' So 2019/04/01, or 2019/01/01 with a time of day, gives a key starting "2019" yet falls
        ' to the Else branch of both tests.
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        ' gdiv supplies only the last d2 segment of gchkkey. Values 1 and 2 with the same year,
        ' month, prefecture and insurer give keys that differ only in the final two characters,
        ' "01" against "02".
        gdiv = pm.gdiv
        gmenu = pm.gmenu 'ﾒﾆｭｰ情報

        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        ' gchkkey joins fixed-width parts: the year of gﾈﾝﾄﾞ (4), gﾈﾝｹﾞﾂ as yyyyMM (6), prefecture
        ' d2, insurer d3 and gdiv d2. For example 2020/01/01, 2020/11, 13, 5 and 1 give
        ' "20202020111300501", 17 characters. d2 and d3 pad but never cut, so a prefecture or gdiv
        ' above 99, or an insurer above 999, lengthens the key and shifts every later part.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        '更新排他チェックデータが格納されてる場合、配列にセット
        If Session("UpdChk") IsNot Nothing Then
            ' gupdchk is replaced only when the session holds UpdChk. Otherwise it keeps whatever
            ' value it already had, and nothing here clears it.
            gupdchk = Session("UpdChk")
        End If

        ' Everything in this block runs on the first request only. The ReadOnly, Visible and
        ' onfocus settings are not made again on postback. They carry over through ViewState, so a
        ' control that needs them on every request cannot rely on this block.
        If Not IsPostBack Then
            '戻るボタンを押下時
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' The back button's confirm returns false on Cancel, and that stops its postback. When
            ' the processing month is locked (gLock = 1) nothing can be registered. The register
            ' and check buttons are hidden, and the unsaved-data prompt is dropped because there
            ' is nothing to warn about.
            If pm.gLock = 1 Then    '処理年月がロックされていれば
                '各種ボタンを使用できないようにする
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False

                '戻るボタン押下時の確認をスキップ
                戻るボタン.OnClientClick = ""
            End If
            ' NENDO receives the year date as text below but is hidden and locked. It is never
            ' rendered or edited by the user and only carries the value on the server.
            NENDO.ReadOnly = True
            ' Nothing is posted for NENDO, so its Text survives a postback only through ViewState.
            ' If ViewState were turned off for this box, the date written into it on the first
            ' request would be gone on the next request, because this block does not run again.
            NENDO.Visible = False
            ' The W-coded boxes are locked and also hidden. A control with Visible = False renders
            ' no HTML at all, so client script cannot find it by id and the browser posts nothing
            ' for it. Its Text is carried between requests only by ViewState.
            H1043W101.ReadOnly = True
            ' The W boxes share one naming pattern: H, a group digit 1 to 4, then 042 or 043, then
            ' W1 or W2, then a two-digit suffix. Suffixes 01 to 07 have sixteen such boxes each,
            ' all four groups times both kinds times both W rows. Every W box listed gets both
            ' ReadOnly = True and Visible = False. Within a suffix the lines are not sorted, so
            ' search for the full name to check whether a box is handled.
            H1043W101.Visible = False
            H2043W101.ReadOnly = True
            H2043W101.Visible = False
            H1043W201.ReadOnly = True
            H1043W201.Visible = False
            H2043W201.ReadOnly = True
            H2043W201.Visible = False
            H3042W101.ReadOnly = True
            H3042W101.Visible = False
            H4043W101.ReadOnly = True
            H4043W101.Visible = False
            H2042W101.ReadOnly = True
            H2042W101.Visible = False
            H3043W101.ReadOnly = True
            H3043W101.Visible = False
            H1042W101.ReadOnly = True
            H1042W101.Visible = False
            H4042W101.ReadOnly = True
            H4042W101.Visible = False
            H3043W201.ReadOnly = True
            H3043W201.Visible = False
            H1042W201.ReadOnly = True
            H1042W201.Visible = False
            H4043W201.ReadOnly = True
            H4043W201.Visible = False
            H4042W201.ReadOnly = True
            H4042W201.Visible = False
            H3042W201.ReadOnly = True
            H3042W201.Visible = False
            H2042W201.ReadOnly = True
            H2042W201.Visible = False
            ' ASP.NET ignores a posted value for a ReadOnly TextBox, so anything the browser
            ' writes into these locked boxes never reaches Text on postback. The server keeps the
            ' Text it had when it rendered the page.
            H1021.ReadOnly = True
            ' Unlike the W boxes around them, H1021 to H1023 keep the default Visible = True. They
            ' render and show their values, and only ReadOnly stops them from taking input.
            H1022.ReadOnly = True
            H1023.ReadOnly = True
            H2043W102.ReadOnly = True
            H2043W102.Visible = False
            H1043W102.ReadOnly = True
            H1043W102.Visible = False
            H1043W202.ReadOnly = True
            H1043W202.Visible = False
            H2043W202.ReadOnly = True
            H2043W202.Visible = False
            H3043W102.ReadOnly = True
            H3043W102.Visible = False
            H3042W102.ReadOnly = True
            H3042W102.Visible = False
            H4043W102.ReadOnly = True
            H4043W102.Visible = False
            H1042W102.ReadOnly = True
            H1042W102.Visible = False
            H4042W102.ReadOnly = True
            H4042W102.Visible = False
            H2042W102.ReadOnly = True
            H2042W102.Visible = False
            H3042W202.ReadOnly = True
            H3042W202.Visible = False
            H4042W202.ReadOnly = True
            H4042W202.Visible = False
            H2042W202.ReadOnly = True
            H2042W202.Visible = False
            H4043W202.ReadOnly = True
            H4043W202.Visible = False
            H3043W202.ReadOnly = True
            H3043W202.Visible = False
            H1042W202.ReadOnly = True
            H1042W202.Visible = False
            ' H1031 to H1033 are treated like H1021 to H1023: locked but left visible. The same
            ' two sets of three appear later for groups H2, H3 and H4, under the names 021 to 023
            ' and 031 to 033 with the group digit changed.
            H1031.ReadOnly = True
            H1032.ReadOnly = True
            H1033.ReadOnly = True
            H1043W103.ReadOnly = True
            H1043W103.Visible = False
            H2043W103.ReadOnly = True
            H2043W103.Visible = False
            H1043W203.ReadOnly = True
            H1043W203.Visible = False
            H2043W203.ReadOnly = True
            H2043W203.Visible = False
            H3042W103.ReadOnly = True
            H3042W103.Visible = False
            H3043W103.ReadOnly = True
            H3043W103.Visible = False
            H4043W103.ReadOnly = True
            H4043W103.Visible = False
            H4042W103.ReadOnly = True
            H4042W103.Visible = False
            H1042W103.ReadOnly = True
            H1042W103.Visible = False
            H2042W103.ReadOnly = True
            H2042W103.Visible = False
            H4042W203.ReadOnly = True
            H4042W203.Visible = False
            H2042W203.ReadOnly = True
            H2042W203.Visible = False
            H3043W203.ReadOnly = True
            H3043W203.Visible = False
            H3042W203.ReadOnly = True
            H3042W203.Visible = False
            H1042W203.ReadOnly = True
            H1042W203.Visible = False
            H4043W203.ReadOnly = True
            H4043W203.Visible = False
            ' From here on the boxes stay visible but locked, so they show values without taking
            ' input. The H3 and H4 groups stop at suffix 07, while H1 and H2 run to 09.
            H104001.ReadOnly = True
            ' The H104 boxes form rows keyed by the last two digits. Each row holds six boxes
            ' whose fourth digit is 0, 1, 2, 3, 6 or 7. No box with 4 or 5 in that place is locked
            ' or given a handler here. H1 runs from row 01 to row 09, so it has 54 such boxes.
            H104101.ReadOnly = True
            H104201.ReadOnly = True
            H104301.ReadOnly = True
            H104601.ReadOnly = True
            H104701.ReadOnly = True
            ' The W block for suffix 04 follows the visible row 01, and the W block for suffix 05
            ' follows it directly. The W lists and the visible rows therefore do not line up
            ' suffix by suffix. Only the name, not the position in this list, ties a W box to its
            ' suffix.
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
            H4042W104.ReadOnly = True
            H4042W104.Visible = False
            H1042W104.ReadOnly = True
            H1042W104.Visible = False
            H3042W104.ReadOnly = True
            H3042W104.Visible = False
            H2042W104.ReadOnly = True
            H2042W104.Visible = False
            H3043W104.ReadOnly = True
            H3043W104.Visible = False
            H3043W204.ReadOnly = True
            H3043W204.Visible = False
            H4043W204.ReadOnly = True
            H4043W204.Visible = False
            H3042W204.ReadOnly = True
            H3042W204.Visible = False
            H1042W204.ReadOnly = True
            H1042W204.Visible = False
            H2042W204.ReadOnly = True
            H2042W204.Visible = False
            H4042W204.ReadOnly = True
            H4042W204.Visible = False
            H1043W105.ReadOnly = True
            H1043W105.Visible = False
            H2043W105.ReadOnly = True
            H2043W105.Visible = False
            H2043W205.ReadOnly = True
            H2043W205.Visible = False
            H1043W205.ReadOnly = True
            H1043W205.Visible = False
            H4042W105.ReadOnly = True
            H4042W105.Visible = False
            H4043W105.ReadOnly = True
            H4043W105.Visible = False
            H1042W105.ReadOnly = True
            H1042W105.Visible = False
            H2042W105.ReadOnly = True
            H2042W105.Visible = False
            H3043W105.ReadOnly = True
            H3043W105.Visible = False
            H3042W105.ReadOnly = True
            H3042W105.Visible = False
            H2042W205.ReadOnly = True
            H2042W205.Visible = False
            H4043W205.ReadOnly = True
            H4043W205.Visible = False
            H4042W205.ReadOnly = True
            H4042W205.Visible = False
            H3042W205.ReadOnly = True
            H3042W205.Visible = False
            H1042W205.ReadOnly = True
            H1042W205.Visible = False
            H3043W205.ReadOnly = True
            H3043W205.Visible = False
            H104002.ReadOnly = True
            H104102.ReadOnly = True
            H104202.ReadOnly = True
            H104302.ReadOnly = True
            H104602.ReadOnly = True
            H104702.ReadOnly = True
            H2043W106.ReadOnly = True
            H2043W106.Visible = False
            H1043W106.ReadOnly = True
            H1043W106.Visible = False
            H2043W206.ReadOnly = True
            H2043W206.Visible = False
            H1043W206.ReadOnly = True
            H1043W206.Visible = False
            H4042W106.ReadOnly = True
            H4042W106.Visible = False
            H3043W106.ReadOnly = True
            H3043W106.Visible = False
            H4043W106.ReadOnly = True
            H4043W106.Visible = False
            H1042W106.ReadOnly = True
            H1042W106.Visible = False
            H2042W106.ReadOnly = True
            H2042W106.Visible = False
            H3042W106.ReadOnly = True
            H3042W106.Visible = False
            H3043W206.ReadOnly = True
            H3043W206.Visible = False
            H1042W206.ReadOnly = True
            H1042W206.Visible = False
            H3042W206.ReadOnly = True
            H3042W206.Visible = False
            H4043W206.ReadOnly = True
            H4043W206.Visible = False
            H4042W206.ReadOnly = True
            H4042W206.Visible = False
            H2042W206.ReadOnly = True
            H2042W206.Visible = False
            H104003.ReadOnly = True
            H104103.ReadOnly = True
            H104203.ReadOnly = True
            H104303.ReadOnly = True
            H104603.ReadOnly = True
            H104703.ReadOnly = True
            H1043W107.ReadOnly = True
            H1043W107.Visible = False
            H2043W107.ReadOnly = True
            H2043W107.Visible = False
            H2043W207.ReadOnly = True
            H2043W207.Visible = False
            H1043W207.ReadOnly = True
            H1043W207.Visible = False
            H1042W107.ReadOnly = True
            H1042W107.Visible = False
            H3043W107.ReadOnly = True
            H3043W107.Visible = False
            H4042W107.ReadOnly = True
            H4042W107.Visible = False
            H4043W107.ReadOnly = True
            H4043W107.Visible = False
            H2042W107.ReadOnly = True
            H2042W107.Visible = False
            H3042W107.ReadOnly = True
            H3042W107.Visible = False
            H3043W207.ReadOnly = True
            H3043W207.Visible = False
            H4043W207.ReadOnly = True
            H4043W207.Visible = False
            H2042W207.ReadOnly = True
            H2042W207.Visible = False
            H1042W207.ReadOnly = True
            H1042W207.Visible = False
            H4042W207.ReadOnly = True
            H4042W207.Visible = False
            H3042W207.ReadOnly = True
            H3042W207.Visible = False
            H104004.ReadOnly = True
            H104104.ReadOnly = True
            H104204.ReadOnly = True
            H104304.ReadOnly = True
            H104604.ReadOnly = True
            H104704.ReadOnly = True
            ' From suffix 08 on, W boxes exist only for groups H1 and H2. That gives eight per
            ' suffix, against sixteen for suffixes 01 to 07, because H3 and H4 stop at 07.
            H1043W108.ReadOnly = True
            H1043W108.Visible = False
            H2043W108.ReadOnly = True
            H2043W108.Visible = False
            H1043W208.ReadOnly = True
            H1043W208.Visible = False
            H2043W208.ReadOnly = True
            H2043W208.Visible = False
            H1042W108.ReadOnly = True
            H1042W108.Visible = False
            H2042W108.ReadOnly = True
            H2042W108.Visible = False
            H1042W208.ReadOnly = True
            H1042W208.Visible = False
            H2042W208.ReadOnly = True
            H2042W208.Visible = False
            H104005.ReadOnly = True
            H104105.ReadOnly = True
            H104205.ReadOnly = True
            H104305.ReadOnly = True
            H104605.ReadOnly = True
            H104705.ReadOnly = True
            ' Suffix 09 is the last W suffix here. A box added in the markup with a new suffix
            ' needs a lock line in this list and a handler line in the list below. Without the
            ' lock line it keeps the TextBox defaults, visible and editable, and the focus search
            ' at the end could choose it.
            H2043W109.ReadOnly = True
            H2043W109.Visible = False
            H1043W109.ReadOnly = True
            H1043W109.Visible = False
            H2043W209.ReadOnly = True
            H2043W209.Visible = False
            H1043W209.ReadOnly = True
            H1043W209.Visible = False
            H1042W109.ReadOnly = True
            H1042W109.Visible = False
            H2042W109.ReadOnly = True
            H2042W109.Visible = False
            H2042W209.ReadOnly = True
            H2042W209.Visible = False
            H1042W209.ReadOnly = True
            H1042W209.Visible = False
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
            ' Each group has six boxes of this kind: 117 and 118, each followed by 1, 3 or 7. The
            ' same six endings appear below for H2, H3 and H4. They are locked but stay visible.
            H1171.ReadOnly = True
            H1173.ReadOnly = True
            H1177.ReadOnly = True
            H1181.ReadOnly = True
            H1183.ReadOnly = True
            H1187.ReadOnly = True
            ' Group H2 starts here and repeats H1's visible layout: 021 to 023, 031 to 033, the 04
            ' rows from 01 to 09 with fourth digits 0, 1, 2, 3, 6 and 7, 54 boxes in all, and the
            ' six 117 and 118 boxes.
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
            ' Group H3's rows use the same six fourth digits but stop at row 07, which makes 42
            ' boxes. No H3 box with suffix 08 or 09 is locked here, so such a box placed in the
            ' markup would render editable.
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
            ' Group H4's rows mirror H3's: six boxes per row, rows 01 to 07, 42 in all. The 117
            ' and 118 boxes that follow complete the pattern the other groups share.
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
            H4171.ReadOnly = True
            H4173.ReadOnly = True
            H4177.ReadOnly = True
            H4181.ReadOnly = True
            H4183.ReadOnly = True
            H4187.ReadOnly = True
            ' Only group H4 has 420 boxes. They reuse the 1, 3 and 7 endings of the 117 and 118
            ' boxes and are locked but visible like them.
            H4201.ReadOnly = True
            H4203.ReadOnly = True
            H4207.ReadOnly = True
            ' The 191 boxes come one per group number from 1 to 5. H5191 is the only H5 box in
            ' either list. All five stay visible and locked.
            H1191.ReadOnly = True
            H2191.ReadOnly = True
            H3191.ReadOnly = True
            H4191.ReadOnly = True
            ' H5191 is the last box locked. A TextBox left off this list keeps the defaults
            ' ReadOnly = False and Visible = True, so it renders editable and can be chosen by the
            ' focus search once Data_Set has run.
            H5191.ReadOnly = True
            '対象年度
            NENDO.Attributes.Add("onfocus", "this.select();")
            ' This list runs through the same boxes, in the same order, as the lock list above. A
            ' box added to one belongs in the other. Select-on-focus still highlights the text of
            ' a read-only box for copying. On a hidden box the handler has no effect, because the
            ' box is not rendered.
            H1043W101.Attributes.Add("onfocus", "this.select();")
            ' Attributes.Add writes the onfocus attribute into the control's attribute collection,
            ' which a WebControl keeps in ViewState. The handlers are added only on the first
            ' request, yet they are still rendered after a postback, because that state is
            ' restored. Adding the same key again would replace the value rather than add a second
            ' handler.
            H2043W101.Attributes.Add("onfocus", "this.select();")
            H1043W201.Attributes.Add("onfocus", "this.select();")
            H2043W201.Attributes.Add("onfocus", "this.select();")
            H3042W101.Attributes.Add("onfocus", "this.select();")
            H4043W101.Attributes.Add("onfocus", "this.select();")
            H2042W101.Attributes.Add("onfocus", "this.select();")
            H3043W101.Attributes.Add("onfocus", "this.select();")
            H1042W101.Attributes.Add("onfocus", "this.select();")
            H4042W101.Attributes.Add("onfocus", "this.select();")
            H3043W201.Attributes.Add("onfocus", "this.select();")
            H1042W201.Attributes.Add("onfocus", "this.select();")
            H4043W201.Attributes.Add("onfocus", "this.select();")
            H4042W201.Attributes.Add("onfocus", "this.select();")
            H3042W201.Attributes.Add("onfocus", "this.select();")
            H2042W201.Attributes.Add("onfocus", "this.select();")
            ' These are the first visible boxes to get the handler. A read-only input can still
            ' take focus by Tab or by a click, so the handler runs on these locked boxes and
            ' selects their whole value.
            H1021.Attributes.Add("onfocus", "this.select();")
            H1022.Attributes.Add("onfocus", "this.select();")
            H1023.Attributes.Add("onfocus", "this.select();")
            H2043W102.Attributes.Add("onfocus", "this.select();")
            H1043W102.Attributes.Add("onfocus", "this.select();")
            H1043W202.Attributes.Add("onfocus", "this.select();")
            H2043W202.Attributes.Add("onfocus", "this.select();")
            H3043W102.Attributes.Add("onfocus", "this.select();")
            H3042W102.Attributes.Add("onfocus", "this.select();")
            H4043W102.Attributes.Add("onfocus", "this.select();")
            H1042W102.Attributes.Add("onfocus", "this.select();")
            H4042W102.Attributes.Add("onfocus", "this.select();")
            H2042W102.Attributes.Add("onfocus", "this.select();")
            H3042W202.Attributes.Add("onfocus", "this.select();")
            H4042W202.Attributes.Add("onfocus", "this.select();")
            H2042W202.Attributes.Add("onfocus", "this.select();")
            H4043W202.Attributes.Add("onfocus", "this.select();")
            H3043W202.Attributes.Add("onfocus", "this.select();")
            H1042W202.Attributes.Add("onfocus", "this.select();")
            H1031.Attributes.Add("onfocus", "this.select();")
            H1032.Attributes.Add("onfocus", "this.select();")
            H1033.Attributes.Add("onfocus", "this.select();")
            H1043W103.Attributes.Add("onfocus", "this.select();")
            H2043W103.Attributes.Add("onfocus", "this.select();")
            H1043W203.Attributes.Add("onfocus", "this.select();")
            H2043W203.Attributes.Add("onfocus", "this.select();")
            H3042W103.Attributes.Add("onfocus", "this.select();")
            H3043W103.Attributes.Add("onfocus", "this.select();")
            H4043W103.Attributes.Add("onfocus", "this.select();")
            H4042W103.Attributes.Add("onfocus", "this.select();")
            H1042W103.Attributes.Add("onfocus", "this.select();")
            H2042W103.Attributes.Add("onfocus", "this.select();")
            H4042W203.Attributes.Add("onfocus", "this.select();")
            H2042W203.Attributes.Add("onfocus", "this.select();")
            H3043W203.Attributes.Add("onfocus", "this.select();")
            H3042W203.Attributes.Add("onfocus", "this.select();")
            H1042W203.Attributes.Add("onfocus", "this.select();")
            H4043W203.Attributes.Add("onfocus", "this.select();")
            ' Each lock line and each handler line refers to its box by the page field of that
            ' name. Renaming or removing a box in the markup therefore breaks the build at both
            ' places until both lists are brought in line.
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
            H4042W104.Attributes.Add("onfocus", "this.select();")
            H1042W104.Attributes.Add("onfocus", "this.select();")
            H3042W104.Attributes.Add("onfocus", "this.select();")
            H2042W104.Attributes.Add("onfocus", "this.select();")
            H3043W104.Attributes.Add("onfocus", "this.select();")
            H3043W204.Attributes.Add("onfocus", "this.select();")
            H4043W204.Attributes.Add("onfocus", "this.select();")
            H3042W204.Attributes.Add("onfocus", "this.select();")
            H1042W204.Attributes.Add("onfocus", "this.select();")
            H2042W204.Attributes.Add("onfocus", "this.select();")
            H4042W204.Attributes.Add("onfocus", "this.select();")
            H1043W105.Attributes.Add("onfocus", "this.select();")
            H2043W105.Attributes.Add("onfocus", "this.select();")
            H2043W205.Attributes.Add("onfocus", "this.select();")
            H1043W205.Attributes.Add("onfocus", "this.select();")
            H4042W105.Attributes.Add("onfocus", "this.select();")
            H4043W105.Attributes.Add("onfocus", "this.select();")
            H1042W105.Attributes.Add("onfocus", "this.select();")
            H2042W105.Attributes.Add("onfocus", "this.select();")
            H3043W105.Attributes.Add("onfocus", "this.select();")
            H3042W105.Attributes.Add("onfocus", "this.select();")
            H2042W205.Attributes.Add("onfocus", "this.select();")
            H4043W205.Attributes.Add("onfocus", "this.select();")
            H4042W205.Attributes.Add("onfocus", "this.select();")
            H3042W205.Attributes.Add("onfocus", "this.select();")
            H1042W205.Attributes.Add("onfocus", "this.select();")
            H3043W205.Attributes.Add("onfocus", "this.select();")
            H104002.Attributes.Add("onfocus", "this.select();")
            H104102.Attributes.Add("onfocus", "this.select();")
            H104202.Attributes.Add("onfocus", "this.select();")
            H104302.Attributes.Add("onfocus", "this.select();")
            H104602.Attributes.Add("onfocus", "this.select();")
            H104702.Attributes.Add("onfocus", "this.select();")
            H2043W106.Attributes.Add("onfocus", "this.select();")
            H1043W106.Attributes.Add("onfocus", "this.select();")
            H2043W206.Attributes.Add("onfocus", "this.select();")
            H1043W206.Attributes.Add("onfocus", "this.select();")
            H4042W106.Attributes.Add("onfocus", "this.select();")
            H3043W106.Attributes.Add("onfocus", "this.select();")
            H4043W106.Attributes.Add("onfocus", "this.select();")
            H1042W106.Attributes.Add("onfocus", "this.select();")
            H2042W106.Attributes.Add("onfocus", "this.select();")
            H3042W106.Attributes.Add("onfocus", "this.select();")
            H3043W206.Attributes.Add("onfocus", "this.select();")
            H1042W206.Attributes.Add("onfocus", "this.select();")
            H3042W206.Attributes.Add("onfocus", "this.select();")
            H4043W206.Attributes.Add("onfocus", "this.select();")
            H4042W206.Attributes.Add("onfocus", "this.select();")
            H2042W206.Attributes.Add("onfocus", "this.select();")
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
            H1042W107.Attributes.Add("onfocus", "this.select();")
            H3043W107.Attributes.Add("onfocus", "this.select();")
            H4042W107.Attributes.Add("onfocus", "this.select();")
            H4043W107.Attributes.Add("onfocus", "this.select();")
            H2042W107.Attributes.Add("onfocus", "this.select();")
            H3042W107.Attributes.Add("onfocus", "this.select();")
            H3043W207.Attributes.Add("onfocus", "this.select();")
            H4043W207.Attributes.Add("onfocus", "this.select();")
            H2042W207.Attributes.Add("onfocus", "this.select();")
            H1042W207.Attributes.Add("onfocus", "this.select();")
            H4042W207.Attributes.Add("onfocus", "this.select();")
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
            H1042W108.Attributes.Add("onfocus", "this.select();")
            H2042W108.Attributes.Add("onfocus", "this.select();")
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
            H1042W109.Attributes.Add("onfocus", "this.select();")
            H2042W109.Attributes.Add("onfocus", "this.select();")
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
            ' The H4-only 420 boxes get the handler as well, matching their lock lines above.
            H4201.Attributes.Add("onfocus", "this.select();")
            H4203.Attributes.Add("onfocus", "this.select();")
            H4207.Attributes.Add("onfocus", "this.select();")
            H1191.Attributes.Add("onfocus", "this.select();")
            H2191.Attributes.Add("onfocus", "this.select();")
            H3191.Attributes.Add("onfocus", "this.select();")
            H4191.Attributes.Add("onfocus", "this.select();")
            ' This is the last handler line. TCD, HCD, TNM, HNM and the text labels get no onfocus
            ' handler here. Of the boxes listed above, NENDO and every box in the lock list get
            ' one.
            H5191.Attributes.Add("onfocus", "this.select();")

            '"対象年度"付与
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' NENDO.Text, set just above, uses "/" as the current culture's date separator, not a
            ' literal slash. Text002 and Text007 both read the year of gﾈﾝﾄﾞ followed by 3月から.
            ' Text004 and Text009 both read the following year followed by 2月まで. Each period
            ' therefore runs from March to the next February.
            Text002.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 3月から"
            ' gﾈﾝﾄﾞ is a Date compared with a string literal. Under Option Strict Off the literal
            ' is converted to a Date using the current culture, and only a value equal to that
            ' date takes this branch. The same test is repeated for the heading below, and both
            ' must change together.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                ' 2019 is the year the era changed from Heisei to Reiwa on 1 May, so March and
                ' October of that year fall in different eras. The end of the range is therefore
                ' written out as 令和1年10月 instead of reusing the start year.
                Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年3月から令和1年10月までの実績"
            Else
                ' Outside 2019 the same converted year appears at both ends, so the range is March
                ' to October of one calendar year.
                Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年10月までの実績"
            End If
            ' Text003 is 1 April of the year of gﾈﾝﾄﾞ, one month after the March start of the
            ' period.
            Text003.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 4月 1日"
            ' Text005 and Text014 get a blank date frame, spaces with 年, 月 and 日 in place, on
            ' every first load.
            Text005.Text = "  年  月  日"

            ' Text014 gets the same blank frame as Text005. Both are set before Data_Set runs, so
            ' anything Data_Set writes into either one replaces the frame. On a postback the frame
            ' is not written again, because this block is skipped.
            Text014.Text = "  年  月  日"

            ' The period ends in February of the following calendar year, hence the one-year
            ' DateAdd. For gﾈﾝﾄﾞ 2020/01/01 this end label is built from "20210101" while the
            ' start labels use "20200101".
            Text004.Text = cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年 2月まで"
            ' Text007 repeats the call that builds Text002 instead of copying Text002.Text. Both
            ' are built from the same input string, "20200101" for gﾈﾝﾄﾞ 2020/01/01. A change to
            ' one start label needs the same change here.
            Text007.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 3月から"
            ' DateAdd adds calendar years and keeps the month and day where it can. 2020/01/01
            ' becomes 2021/01/01, and a leap day 2020/02/29 becomes 2021/02/28. In the usual
            ' first-of-January case only the year differs from gﾈﾝﾄﾞ, so the end labels are built
            ' from "20210101" while the start labels use "20200101".
            Text009.Text = cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年 2月まで"
            ' For 2019 the heading year is taken from gﾈﾝﾄﾞ plus five months, 2019/06/01, a date
            ' after the era change. Every other year uses gﾈﾝﾄﾞ itself.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費等補助金対象費用額内訳表（従来分）"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費等補助金対象費用額内訳表（従来分）"
            End If


            ' The codes are zero-padded before use: prefecture 5 gives "05" and insurer 7 gives
            ' "007". A longer value is not cut, so 123 stays "123". TCD.Text and HCD.Text must be
            ' set before the cm.Refer calls, because the filters read them back.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The filter is built by joining the padded code into text such as "TCD = 05", with
            ' the value unquoted.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            ' HCD.Text has to be assigned before the next line, which joins it into the insurer
            ' filter. For insurer 7 the filter becomes "HCD = 007". Prefecture 5 gave "TCD = 05"
            ' the same way.
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' TNM and HNM are looked up only on the first request. A postback repeats neither
            ' lookup, so a name changed in the tables named here appears only when the page is
            ' loaded anew.
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            'データセット
            Data_Set()
            '------------------------------------------------------------------
            'テキストボックスフォーカス
            '------------------------------------------------------------------
            For Each Ct0 As Object In Page.Controls
                ' The search looks only two levels deep: the page's direct children and their
                ' children. A TextBox nested further down, for example inside a panel within the
                ' form, is never considered.
                For Each Ct As Object In Ct0.Controls
                    ' The type is matched by its full name, so a control of a class derived from
                    ' TextBox does not match. ReadOnly and Focus are called late-bound on Object,
                    ' which works only because the match has already ensured a TextBox.
                    If Ct.GetType.ToString = "System.Web.UI.WebControls.TextBox" Then
                        ' Boxes hidden or locked above are skipped, as is any box Data_Set hides
                        ' or locks. That works because the search runs after Data_Set and sees the
                        ' state it leaves.
                        If Ct.Visible = True And Ct.ReadOnly = False Then
                            ' Focus runs on the server and only records this box. The rendered
                            ' page then moves the cursor to it in the browser. Visible reads False
                            ' also when a parent container is hidden, so a box inside a hidden
                            ' container is skipped just like one hidden directly.
                            Ct.Focus()
                            ' Exit For leaves only the inner loop, and the outer loop goes on. If
                            ' a later top-level container also held an eligible box, its Focus
                            ' call would replace this one, because the last call wins.
                            Exit For
                        End If
                    End If
                Next
            Next
        End If
    End Sub

End Class
